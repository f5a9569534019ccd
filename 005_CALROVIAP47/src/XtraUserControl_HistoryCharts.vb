''' <summary>
''' The history charts of the MCU part (CALROVIA.MCU.XtraUserControl_HistoryCharts), shown with the
''' history of the selected P47 module: UpdateUI_History hands the module's P47_History to them.
''' </summary>
Public Class XtraUserControl_HistoryCharts
    Inherits CALROVIA.MCU.XtraUserControl_HistoryCharts

    Public Overrides Sub UpdateUI_History()
        Try
            For Index As Integer = 0 To lstCoreP47Device.Count - 1
                If Integer.Parse(lstCoreP47Device(Index).P47_Status.DeviceID) = SelectedDeviceNo Then
                    ShowHistory(ToChartHistory(lstCoreP47Device(Index).P47_History))
                End If
            Next
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The same history in the charts' own class; the module keeps no SOL or CCH run history.
    ''' </summary>
    Public Shared Function ToChartHistory(ByVal P47_History As clsP47_History) As CALROVIA.MCU.clsMCU_History
        Dim objHistory As New CALROVIA.MCU.clsMCU_History
        objHistory.SevenDayCompressorStarts = P47_History.SevenDayCompressorStarts
        objHistory.SevenDayCompressorRuns = P47_History.SevenDayCompressorRuns
        objHistory.SevenDayCompressorShortCycle = P47_History.SevenDayCompressorShortCycle
        objHistory.TotalCompressorStarts = P47_History.TotalCompressorStarts
        objHistory.TotalCompressorRuns = P47_History.TotalCompressorRuns
        objHistory.TotalCompressorShortCycle = P47_History.TotalCompressorShortCycle
        objHistory.SevenDayCode1to17 = P47_History.SevenDayCode1to17
        objHistory.TotalCode1to17 = P47_History.TotalCode1to17
        objHistory.TenMostRecentAlarms = P47_History.TenMostRecentAlarms
        objHistory.TenMostRecentAlarmsTimeStamp = P47_History.TenMostRecentAlarmsTimeStamp
        Return objHistory
    End Function
End Class
