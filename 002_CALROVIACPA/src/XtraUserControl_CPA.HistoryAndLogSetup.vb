' Fills the history tabs and the data-logging tab of the compressor control from the device list
' lstCoreCPADevice, picking the entry whose DeviceID equals SelectedDeviceNo. The history routine
' writes seven daily start and run values with their sums into FpCompHis, ten recent alarm codes
' into FpRecentAlarms, and per-bit X marks for trip and alarm codes into FpAlarmHis. The row
' labels in FpAlarmHis depend on whether SelectedDevice is "CPA" or "P510". The logging routines
' load an Excel template into FpDataLogging only once, guarded by blnDataLoggingFileOpened, and
' then show only the sheet whose index is the selected device number minus one.
Imports FarPoint.Excel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports DevExpress
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports ErrorHandler.clsErrorHandler
Imports CALROVIA

Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "History tab Code"

    ''' <summary>
    ''' If the Modbus read flag for the selected device is False, both history screens are cleared
    ''' and nothing else runs. An empty device list leaves the screens as they are. Otherwise the
    ''' first entry whose DeviceID matches is written out and the routine returns.
    ''' </summary>
    Public Sub UpdateUI_Comp_HistoryCPA()
        ' Holds the sum of the seven daily start counts, read back from the grid and shown in row
        ' 0, column 8.
        Dim _dblTotalCompStartANDRunTime As Double
        Dim _dblRunTimeSum As Double
        Dim strBits As String
        Dim strShiftdBit As String

        If SelectedDevice = "CPA" Then
            ActiveDeviceUIDesign_CPA()
        End If

        If _blnReadModBus(SelectedDeviceNo) = False Then
            Clear_AlarmHistoryScreen()
            Clear_HistoryScreen()
            Exit Sub
        End If

        If lstCoreCPADevice.Count <= 0 Then
            Exit Sub
        End If

        ' The recent-alarm column is blanked before the device search, so old codes are not left
        ' on screen when no entry matches.
        For intCnt As Integer = 0 To 9
            FpRecentAlarms.Sheets(0).SetText(intCnt, 1, "")
        Next

        _dblTotalCompStartANDRunTime = 0
        _dblRunTimeSum = 0

        For intloopCnt As Integer = 0 To lstCoreCPADevice.Count - 1
            ' Both sides are parsed as Integer, so "03" matches "3". A non-numeric ID throws here,
            ' outside the Try below.
            If Integer.Parse(lstCoreCPADevice.Item(intloopCnt).CPA_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                With lstCoreCPADevice.Item(intloopCnt).CPA_History
                    For intCount = 1 To 7
                        ' Day n goes to column n. A missing day is shown as 0.
                        FpCompHis.Sheets(0).SetText(0, intCount, IIf(.SevenDayCompStarts(intCount) IsNot Nothing, .SevenDayCompStarts(intCount), 0))
                        ' The cell text is added back as a number, so the sum matches what is
                        ' displayed. For example, starts of 3, 0 and 5 give 8.
                        _dblTotalCompStartANDRunTime = _dblTotalCompStartANDRunTime + FpCompHis.Sheets(0).GetText(0, intCount)

                        ' Run time is shown with one decimal, for example 12.34 becomes 12.3. The
                        ' sum on the next line therefore adds the rounded values.
                        FpCompHis.Sheets(0).SetText(1, intCount, IIf(.SevenDayCompRun(intCount) IsNot Nothing, FormatNumber(CDbl(.SevenDayCompRun(intCount)), 1), 0))
                        _dblRunTimeSum = _dblRunTimeSum + FpCompHis.Sheets(0).GetText(1, intCount)
                    Next
                    ' Column 9 holds the device's lifetime totals, while column 8 holds the
                    ' seven-day sums.
                    FpCompHis.Sheets(0).SetText(0, 9, .TotalCompStarts)

                    ' An empty lifetime run time is shown as 0.0 rather than failing in CDbl.
                    FpCompHis.Sheets(0).SetText(1, 9, FormatNumber(CDbl(IIf(.TotalCompRunTime = "", 0, .TotalCompRunTime)), 1))
                    FpCompHis.Sheets(0).SetText(0, 8, _dblTotalCompStartANDRunTime)
                    FpCompHis.Sheets(0).SetText(1, 8, FormatNumber(_dblRunTimeSum, 1))
                    FpCompHis.Sheets(0).ClearSelection()

                    Try
                        For intloopCnt2 As Integer = 0 To 9
                            ' RecentAlarm is indexed from 1, so grid row n shows entry n+1. A
                            ' blank entry is passed on as code 0.
                            FpRecentAlarms.Sheets(0).SetText(intloopCnt2, 1, GetAlarmAndAlert(IIf(.RecentAlarm(intloopCnt2 + 1).ToString.Trim = "", 0, .RecentAlarm(intloopCnt2 + 1)), 0))
                        Next
                        FpRecentAlarms.Sheets(0).ClearSelection()

                        strBits = Bin(.Trip)
                        Dim strSingleBit As String
                        For cnt = 0 To 7
                            ' Reads the binary string from its last character, so column 1 gets
                            ' the rightmost bit. For example, "00000101" puts X in columns 1 and
                            ' 3. The string must be at least 8 characters long, or the indexing
                            ' throws and the Catch logs it and clears the alarm history.
                            strSingleBit = strBits(7 - cnt)
                            FpAlarmHis.Sheets(0).SetText(1, cnt + 1, IIf(strSingleBit = "1", "X", ""))
                        Next
                        ' For "CPA" and "P510" the loops below overwrite row 1, so these values
                        ' stay only for other device names.
                        FpAlarmHis.Sheets(0).SetText(1, 9, .TotTrip)

                        ' In the CPA layout, row 0 is the trip row and rows 1 to 10 hold alarm
                        ' codes 1 to 10.
                        If SelectedDevice = "CPA" Then
                            With FpAlarmHis.Sheets(0)
                                .SetText(0, 0, "Trip")
                                .SetText(1, 0, "Discharge Temperature")
                                .SetText(2, 0, "System Trip")
                                .SetText(3, 0, "Short Cycling")
                                .SetText(4, 0, "Locked Rotor")
                                .SetText(5, 0, "Open Circuit")
                                .SetText(8, 0, "Welded Contactor")
                                .SetText(9, 0, "Low Voltage")
                                .SetText(10, 0, "Protection By-Passed")

                                ' Phase numbers 0, 1 and 3 get the Open Start and Open Run labels
                                ' in rows 6 and 7. Any other value gets Missing Phase and Reverse
                                ' Phase.
                                If (lstCoreCPADevice.Item(intloopCnt).CPA_Status.PhaseNo = 1 Or lstCoreCPADevice.Item(intloopCnt).CPA_Status.PhaseNo = 3 Or lstCoreCPADevice.Item(intloopCnt).CPA_Status.PhaseNo = 0) Then
                                    .SetText(6, 0, "Open Start")
                                    .SetText(7, 0, "Open Run")
                                Else
                                    .SetText(6, 0, "Missing Phase")
                                    .SetText(7, 0, "Reverse Phase")
                                End If
                            End With

                            ' cntr is both the grid row and the code index, so code n lands in row
                            ' n, with its total in column 9.
                            For cntr = 1 To 10
                                strBits = Bin(.ArrCode1To16(cntr))
                                For cnt = 0 To 7
                                    strSingleBit = strBits(7 - cnt)
                                    FpAlarmHis.Sheets(0).SetText(cntr, cnt + 1, IIf(strSingleBit = "1", "X", ""))
                                Next
                                FpAlarmHis.Sheets(0).SetText(cntr, 9, .ArrTotCode1To16(cntr))
                            Next

                            ' The trip bits are drawn again in row 0, the row labelled "Trip"
                            ' above.
                            strBits = Bin(.Trip)
                            For cnt = 0 To 7
                                strSingleBit = strBits(7 - cnt)
                                FpAlarmHis.Sheets(0).SetText(0, cnt + 1, IIf(strSingleBit = "1", "X", ""))
                            Next
                            FpAlarmHis.Sheets(0).SetText(0, 9, .TotTrip)
                        ElseIf SelectedDevice = "P510" Then
                            'P510 Alarm/Alert/Trip
                            With FpAlarmHis.Sheets(0)
                                ' The P510 layout has 16 rows and no trip row. Code n+1 goes to
                                ' row n, so code 1 ("Discharge Temperature") is in row 0.
                                .RowCount = 16
                                .SetText(0, 0, "Discharge Temperature")
                                .SetText(1, 0, "System Trip")
                                .SetText(2, 0, "Short Cycling")
                                .SetText(3, 0, "Locked Rotor")
                                .SetText(4, 0, "Open Circuit")
                                .SetText(5, 0, "Missing Phase")
                                .SetText(6, 0, "Reverse Phase")
                                .SetText(7, 0, "Welded Contactor")
                                .SetText(8, 0, "Low Voltage")
                                .SetText(9, 0, "Loss of Communication")
                                .SetText(10, 0, "DLT Fault")
                                .SetText(11, 0, "CT Fault")
                                .SetText(12, 0, "DLT Lockout")
                                .SetText(13, 0, "Locked Rotor Lockout")
                                .SetText(14, 0, "Missing Phase Lockout")
                                .SetText(15, 0, "System Fault")
                            End With

                            For cntr As Integer = 0 To 15
                                strBits = Bin(.ArrCode1To16(cntr + 1))
                                For cnt As Integer = 0 To 7
                                    strSingleBit = strBits(7 - cnt)
                                    FpAlarmHis.Sheets(0).SetText(cntr, cnt + 1, IIf(strSingleBit = "1", "X", ""))
                                Next
                                FpAlarmHis.Sheets(0).SetText(cntr, 9, .ArrTotCode1To16(cntr + 1))
                            Next
                        End If

                        FpAlarmHis.Sheets(0).ClearSelection()
                    Catch ex As Exception
                        LogError(ex)
                        Clear_AlarmHistoryScreen()
                    End Try
                End With

                ' Only the first matching device is shown.
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' A row count of zero is taken to mean the grids are not yet laid out, so FormatGrid runs
    ''' before the data is filled in.
    ''' </summary>
    Public Sub HistorySelected()
        If FpCompHis.Sheets(0).RowCount = 0 Then
            FormatGrid()
        End If

        UpdateUI_Comp_HistoryCPA()
    End Sub

    ''' <summary>
    ''' Checks FpCompHis rather than FpAlarmHis and only formats; it does not refresh any data.
    ''' </summary>
    Public Sub AlarmHistorySelected()
        If FpCompHis.Sheets(0).RowCount = 0 Then
            FormatGrid()
        End If
    End Sub


#End Region

#Region "Data Logging"

    ''' <summary>
    ''' The template is expected in a Templates folder under the startup path. If opening it throws,
    ''' the flag stays False, so the next call tries to open it again.
    ''' </summary>
    Public Sub InitDataLog()
        Try
            Dim dataLoggingFileName As String = Application.StartupPath & "\Templates\CPA_DataLogging.xlsx"

            Dim vsNewDataLogging As FpSpread = FpDataLogging
            ' Only the first call loads the workbook. Later calls only reset the layout of sheet
            ' 0.
            If Not blnDataLoggingFileOpened Then
                vsNewDataLogging.OpenExcel(dataLoggingFileName, ExcelOpenFlags.NoFlagsSet)
            End If

            With vsNewDataLogging
                .Sheets(0).OperationMode = OperationMode.ReadOnly
                .Sheets(0).ColumnHeader.Visible = True
                .Sheets(0).RowHeader.Visible = False
                ' The first two rows stay frozen as the header, and a 15-column layout is forced.
                .Sheets(0).FrozenRowCount = 2
                .Sheets(0).FrozenTrailingColumnCount = 0
                .Sheets(0).FrozenTrailingRowCount = 0
                .Sheets(0).ColumnCount = 15
                .TabStripInsertTab = False
                ' Three rows are kept and row 2 is emptied across columns 0 to 14, which leaves
                ' one blank data row under the frozen header.
                .Sheets(0).RowCount = 3

                If SelectedDevice = "CPA" Then
                    ' Column 14 is shown only for CPA. For other device names it keeps its current
                    ' visibility.
                    .Sheets(0).Columns(14).Visible = True
                ElseIf SelectedDevice = "P510" Then
                    .Sheets(0).Columns(14).Visible = False
                End If
                .Sheets(0).Cells(2, 0, 2, 14).ResetText()

                ' Every sheet is hidden only on the first load. MakeSheetsVisible later shows the
                ' sheet of the selected device.
                If Not blnDataLoggingFileOpened Then
                    For intCount As Integer = 0 To .Sheets.Count - 1
                        .Sheets(intCount).Visible = False
                    Next intCount
                End If

                blnDataLoggingFileOpened = True

                ' Resets all 33 entries, indexes 0 to 32.
                For intScn As Integer = 0 To 32
                    strPrevCompressorAlertStatus(intScn) = ""
                Next intScn
            End With

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' For each matching device that has logging enabled and manual mode, the interval combo is set
    ''' from LogIntervalSetting. The device's list index then goes to MakeSheetsVisible.
    ''' </summary>
    Public Sub DataLogSelected()
        Dim idx As Integer

        Try
            'Settings Tab
            For intloopcnt As Integer = 0 To lstCoreCPADevice.Count - 1
                If lstCoreCPADevice.Item(intloopcnt).CPA_Status.DeviceID = Integer.Parse(SelectedDeviceNo) Then
                    If lstCoreCPADevice.Item(intloopcnt).CPA_Status.DataLoggingEnabled Then
                        If lstCoreCPADevice.Item(intloopcnt).CPA_Status.ManualLog Then
                            cboDataLogTimeInterval.SelectedIndex = GetSelectedIndexForLoggingTimeInterval(lstCoreCPADevice.Item(intloopcnt).CPA_Status.LogIntervalSetting)
                        End If
                    End If
                End If
            Next

            idx = ReturnDeviceLogID(SelectedDeviceNo)
            MakeSheetsVisible(SelectedDeviceNo, idx)
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Maps an interval in seconds to its position in the interval combo. For example, 300 gives 8.
    ''' Any unlisted value, such as 45, gives 7, the same as 60.
    ''' </summary>
    Private Function GetSelectedIndexForLoggingTimeInterval(ByVal Interval As Integer) As Integer

        Select Case Interval
            Case 2
                Return 0    '2 Seconds
            Case 5
                Return 1    ' 5 Seconds
            Case 10
                Return 2    '10 Seconds
            Case 20
                Return 3    '20 Seconds
            Case 30
                Return 4    '30 Seconds
            Case 40
                Return 5    '40 Seconds
            Case 50
                Return 6    '50 Seconds
            Case 60
                Return 7    ' 1 Minute (default)
            Case 300
                Return 8    ' 5 Minutes
            Case 600
                Return 9    '10 Minutes
            Case 900
                Return 10   '15 Minutes
            Case 1200
                Return 11   '20 Minutes
            Case 1500
                Return 12   '25 Minutes
            Case 1800
                Return 13   '30 Minutes
            Case 2100
                Return 14   '35 Minutes
            Case 2400
                Return 15   '40 Minutes
            Case 2700
                Return 16   '45 Minutes
            Case 3000
                Return 17   '50 Minutes
            Case 3300
                Return 18   '55 Minutes
            Case 3600
                Return 19   '60 Minutes
            Case Else
                Return 7    ' 1 Minute (default)
        End Select

    End Function

    ''' <summary>
    ''' The result of ReturnDeviceLogID is used directly as a list index, with no Try around it.
    ''' AutoLog wins over ManualLog, and -1 clears the selection. When logging is disabled, the
    ''' radio group is left unchanged.
    ''' </summary>
    Public Sub UpdateDatalogSettings()
        Dim intDeviceCount As Integer
        intDeviceCount = ReturnDeviceLogID(SelectedDeviceNo)

        If lstCoreCPADevice.Item(intDeviceCount).CPA_Status.DataLoggingEnabled Then
            If lstCoreCPADevice.Item(intDeviceCount).CPA_Status.AutoLog Then
                rbtnLoggingType.SelectedIndex = 0
            ElseIf lstCoreCPADevice.Item(intDeviceCount).CPA_Status.ManualLog Then
                rbtnLoggingType.SelectedIndex = 1
            Else
                rbtnLoggingType.SelectedIndex = -1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the entry's DeviceID equals SelectedDeviceNo under Visual Basic's
    ''' implicit conversion, so the function can serve as a match predicate for a search over the
    ''' device list.
    ''' </summary>
    Public Function FindCPA_StatusLog_New(ByVal objCPACore As clsCoreCPA_Device) As Boolean
        If objCPACore.CPA_Status.DeviceID = SelectedDeviceNo Then
            Return True
        Else
            Return False
        End If
    End Function

    '''<summary>To enable data logging.</summary>
    Private Sub MakeSheetsVisible(ByVal Device As Integer, ByVal Idx As Integer)
        Try
            ' When called from another thread, the call is re-run on the control's own thread
            ' through Invoke with the same arguments, and only that run changes the UI.
            If FpDataLogging.InvokeRequired Then
                Dim d As New MakeSheetsVisibleDelegate(AddressOf MakeSheetsVisible)
                FpDataLogging.Invoke(d, New Object() {Device, Idx})
            Else
                Dim intLoggingSheetIdx As Integer
                Dim intLoop As Integer
                ' Returns without changes if the list entry at Idx belongs to a different device.
                If Integer.Parse(lstCoreCPADevice.Item(Idx).CPA_Status.DeviceID) <> Device Then Return
                If lstCoreCPADevice.Item(Idx).CPA_Status.DataLoggingEnabled Then
                    chkLoggingEnable.Checked = True
                    pnlLoggingData.Visible = True
                    FpDataLogging.Visible = True
                Else
                    ' When logging is disabled, only the checkbox is cleared. The panel and grid
                    ' keep their current visibility.
                    chkLoggingEnable.Checked = False
                    Exit Sub
                End If

                With FpDataLogging
                    .AllowSheetMove = False
                    .TabStripInsertTab = False
                    ' Hides sheet DeviceID-1 for every device in the list. Each device ID
                    ' therefore has to lie between 1 and the number of sheets, or the indexing
                    ' throws and is logged.
                    For intCount As Integer = 0 To lstCoreCPADevice.Count - 1
                        intLoggingSheetIdx = Integer.Parse(lstCoreCPADevice.Item(intCount).CPA_Status.DeviceID)
                        .Sheets(intLoggingSheetIdx - 1).Visible = False
                    Next

                    ' Device 4, for example, shows sheet index 3, with the same frozen header and
                    ' 15 columns as the template sheet.
                    .ActiveSheetIndex = Device - 1

                    .Sheets(Device - 1).Visible = True
                    .Sheets(Device - 1).OperationMode = OperationMode.ReadOnly
                    .Sheets(Device - 1).ColumnHeader.Visible = True
                    .Sheets(Device - 1).RowHeader.Visible = False
                    .Sheets(Device - 1).FrozenRowCount = 2
                    .Sheets(Device - 1).FrozenTrailingColumnCount = 0
                    .Sheets(Device - 1).FrozenTrailingRowCount = 0
                    .Sheets(Device - 1).ColumnCount = 15
                    .TabStripInsertTab = False  ''Disable Tab add/delete.
                    .Sheets(Device - 1).OperationMode = OperationMode.ReadOnly
                    .ColumnSplitBoxPolicy = SplitBoxPolicy.Always
                    ' Resumes layout without an immediate pass and then runs one layout pass
                    ' explicitly.
                    .ResumeLayout(False)
                    .PerformLayout()
                End With

            End If
        Catch ex As ArgumentException
            LogError(ex)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Makes sheet Device-1 active and visible. No sheet is removed, and the other sheets keep
    ''' their visibility.
    ''' </summary>
    Private Sub DeleteSheets(ByVal Device As Integer)
        Try
            With FpDataLogging
                .ActiveSheetIndex = Device - 1
                .Sheets(Device - 1).Visible = True
            End With

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

End Class
