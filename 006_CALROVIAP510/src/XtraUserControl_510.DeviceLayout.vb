Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Applies the P510 layout: the alarm history group height for the screen size and the factory
    ''' settings button.
    ''' </summary>
    Public Sub ActiveDeviceUIDesign_P510()
        Try
            If My.Computer.Screen.WorkingArea.Height >= 994 Then
                grpAlarmHistory.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                grpAlarmHistory.Height = 375
            Else
                grpAlarmHistory.Height = 248
            End If
            btnFactorySettings.Visible = True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
