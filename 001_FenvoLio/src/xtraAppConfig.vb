''' <summary>
''' The configuration page: the device communication grid (fpuContApplicationConfig, one row per
''' device address) and the application settings (COM port, location, protocol, polling interval).
''' </summary>
Public Class xtraAppConfig

    ''' <summary>
    ''' Fills the port list through the main form's CheckAvailablePorts and shows the settings in use.
    ''' </summary>
    Public Sub LoadCombo()
        Try
            Dim frmMain As XtraFinalMainMenuForm = TryCast(FindForm(), XtraFinalMainMenuForm)
            If frmMain Is Nothing Then frmMain = _objfrmMain
            frmMain.CheckAvailablePorts()
            If GUI_CommunicationProtocol = "StandardModbus" Then
                rdGrpProtocol.SelectedIndex = 0
            Else
                rdGrpProtocol.SelectedIndex = 1
            End If
            SetNewPollingInterval()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the polling interval in use (PollingTimeInterval is in milliseconds).
    ''' </summary>
    Public Sub SetNewPollingInterval()
        lblPollingInterval.Text = CInt(PollingTimeInterval / 1000) & " Seconds"
    End Sub

    ''' <summary>
    ''' Saves the chosen port, location and protocol (WriteUserSettings) and shows the navigation
    ''' bar for the location.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If cmbPortNumber.SelectedIndex >= 0 Then
                GUI_PortNumber = CByte(Mid(cmbPortNumber.Text, 4))
                objPort.PortName = "COM" & GUI_PortNumber
            End If
            If rdGrpLocation.SelectedIndex = 1 Then
                GUI_Location = "EU"
                selectedLocation = LocationInfo.EU
            Else
                GUI_Location = "US"
                selectedLocation = LocationInfo.US
            End If
            If rdGrpProtocol.SelectedIndex = 0 Then
                GUI_CommunicationProtocol = "StandardModbus"
            Else
                GUI_CommunicationProtocol = "ECTModbus"
            End If
            WriteUserSettings()
            blnLocationChanged = True
            Dim frmMain As XtraFinalMainMenuForm = TryCast(FindForm(), XtraFinalMainMenuForm)
            If frmMain IsNot Nothing Then frmMain.ResetDatalog()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
