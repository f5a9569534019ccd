' Shows the selected device's status and configuration from lstCoreMCUDevice, refreshes its
' history charts, and gates the write buttons on the edit checkbox. Each UpdateUI_ method first
' checks the _blnReadModBus_MCU flag for SelectedDeviceNo and bails out, clearing its screen for
' status and configuration, when that flag is False. Status and configuration then copy fields
' from list entries whose status DeviceID parses to the same integer as SelectedDeviceNo, while
' history hands off to the embedded chart control. Load clears every screen first so nothing shows
' before the first update. The UpdateUI_ and Clear_ methods and EnableDisableButton log exceptions
' through clsErrorHandler.LogError rather than rethrowing them.
Imports ErrorHandler

Partial Public Class XtraUserControl_MCU
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' A True request enables the three write buttons only while chkEditValues is checked, and
    ''' False always disables them. For example, True with the box unchecked is downgraded to False,
    ''' so all three stay disabled.
    ''' </summary>
    Public Sub EnableDisableButton(ByVal blnVal As Boolean)
        Try
            If blnVal = True Then
                If chkEditValues.Checked = False Then
                    blnVal = False
                End If
            End If
            btnWriteConfig.Enabled = blnVal
            btnWriteToModuleTrans.Enabled = blnVal
            btnFactorySettings.Enabled = blnVal

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub btnWriteToModuleTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteToModuleTrans.Click

    End Sub
    Private Sub pnlCtrlStatus_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlCtrlStatus.Paint

    End Sub

    Private Sub XtraUserControl_MCU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starts the control with empty labels and text boxes and with the edit box unchecked.
        Call Clear_StatusScreen()
        Call Clear_ConfigScreen()
        Call Clear_HistoryScreen()

    End Sub
    ''' <summary>
    '''  Update UI to see updated status of the MCU device
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateUI_Status()
        Try
            Dim i As Integer
            Dim objStatus As clsMCU_Status

            lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & " (Modulating Condensing Unit)"

            ' When the flag for this device is False, the status labels are blanked so values from
            ' an earlier read do not stay on screen.
            If _blnReadModBus_MCU(SelectedDeviceNo) = False Then
                Clear_StatusScreen()
                Exit Sub
            End If

            ' With an empty list the labels keep whatever they showed before.
            If lstCoreMCUDevice.Count = 0 Then
                Exit Sub
            End If

            For i = 0 To lstCoreMCUDevice.Count - 1
                ' Comparing parsed integers lets "05" and "5" match, since both parse to 5. A
                ' non-numeric ID makes Integer.Parse throw, which is logged and stops the loop.
                ' The loop never breaks early, so if several entries match, the last one's values
                ' stay on screen.
                If (Integer.Parse(lstCoreMCUDevice.Item(i).MCU_Status.DeviceID) = Integer.Parse(SelectedDeviceNo)) Then
                    objStatus = lstCoreMCUDevice.Item(i).MCU_Status

                    lblCompRunStatusValue.Text = objStatus.CompressorRunStatus
                    lblCrankCaseHeaderValue.Text = objStatus.CrankcaseHeaterStatus
                    lblOATSensorStatusValue.Text = objStatus.OATSensorStatus
                    lblDimandYValue.Text = objStatus.DemandY
                    lblDemandY2Value.Text = objStatus.DemandY2
                    lblAlertCodeValue.Text = objStatus.AlertCode
                    lblDCSOLStatusValue.Text = objStatus.DCSOLStatus
                    lblAmbTempValue.Text = objStatus.AmbTemp
                    lblCompCurrValue.Text = objStatus.CompressorCurrent
                    lblAlertBeingDispValue.Text = objStatus.AlertBeingDisp

                    objStatus = Nothing
                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    '''  Update UI to see updated Configuration of the MCU device
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateUI_Config()
        Dim i As Integer
        Dim objConfig As clsMCU_Config

        Try
            If _blnReadModBus_MCU(SelectedDeviceNo) = False Then
                Clear_ConfigScreen()
                Exit Sub
            End If

            If lstCoreMCUDevice.Count = 0 Then
                Exit Sub
            End If

            ' While the user is editing, the refresh stops here so device values do not overwrite
            ' the text boxes.
            If chkEditValues.Checked = True Then
                Exit Sub
            End If

            For i = 0 To lstCoreMCUDevice.Count - 1
                ' The match uses the entry's status DeviceID, the same key UpdateUI_Status uses,
                ' not a field of the configuration object.
                If (Integer.Parse(lstCoreMCUDevice.Item(i).MCU_Status.DeviceID) = Integer.Parse(SelectedDeviceNo)) Then
                    objConfig = lstCoreMCUDevice.Item(i).MCU_Config

                    ' Mirrors the device's edit flag into the checkbox, so a True flag makes the
                    ' next refresh stop at the edit check above.
                    chkEditValues.Checked = objConfig.EditConfigurationInfo

                    ' The firmware and time-table boxes are filled only when the device is not in
                    ' edit mode.
                    If objConfig.EditConfigurationInfo = False Then
                        txtFirmwareVer.Text = objConfig.FirmWareVer
                        txtAlgrthmTimeTable.Text = objConfig.AlgorithmTimeTable
                    End If

                    objConfig = Nothing
                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    '''  Update UI to see updated History of the MCU device
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateUI_History()
        Dim i As Integer
        Dim objHistory As clsMCU_History

        Try
            ' When the read flag is False, the loop only fetches and releases each history object,
            ' so the charts are left as they were before the method exits.
            If _blnReadModBus_MCU(SelectedDeviceNo) = False Then
                For i = 0 To lstCoreMCUDevice.Count - 1
                    objHistory = lstCoreMCUDevice.Item(i).MCU_History

                    objHistory = Nothing
                Next
                Exit Sub
            End If

            ' Only with a successful read and a non-empty list are the history charts refreshed.
            If lstCoreMCUDevice.Count = 0 Then
                Exit Sub
            End If

            'Show history charts
            XtraUserControl_HistoryCharts1.UpdateUI_History()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    '''  Clear the Status screen of the MCU device
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_StatusScreen()
        Try
            lblCompRunStatusValue.Text = ""
            lblCrankCaseHeaderValue.Text = ""
            lblOATSensorStatusValue.Text = ""
            lblDimandYValue.Text = ""
            lblDemandY2Value.Text = ""
            lblAlertCodeValue.Text = ""
            lblDCSOLStatusValue.Text = ""
            lblAmbTempValue.Text = ""
            lblCompCurrValue.Text = ""
            lblAlertBeingDispValue.Text = ""

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    '''  Clear the Configuration screen of the MCU device
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_ConfigScreen()
        Try
            txtFirmwareVer.Text = ""
            txtAlgrthmTimeTable.Text = ""

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    '''  Clear the History screen of the MCU device
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_HistoryScreen()
        Try
            ' Unchecking the edit box also means later UpdateUI_Config calls are no longer stopped
            ' by its edit check.
            chkEditValues.Checked = False

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Read the standard modbus registers based on current tab
    ''' </summary>
    ''' <param name="objMCU_StandardModbus">Standard modes class object </param>
    ''' <param name="intDeviceNo">Device address </param>
    ''' <param name="Device">Device Name </param>
    ''' <param name="ErrorMessege">Error message string</param>
    ''' <param name="TransmittedFrame">Only Display Purpose</param>
    ''' <returns>True/False</returns>
    ''' <remarks></remarks>
    Public Function ReadModbus_StandardModbus(ByVal objMCU_StandardModbus As clsMCU_StandardModbus,
                                     ByVal intDeviceNo As Integer,
                                     ByVal intMCUIndex As Integer,
                                     ByVal Device As String,
                                     Optional ByRef ErrorMessege As String = "",
                                     Optional ByRef TransmittedFrame As String = "") As Boolean
        ' Records the active tab before the read, so SelectedTabIndex reflects the tab at the time
        ' of the request.
        SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
        ' CByte throws OverflowException for a device number or index outside 0 to 255. Nothing
        ' here catches it, so it reaches the caller, unlike the logged errors elsewhere in this
        ' control.
        Return objMCU_StandardModbus.ReadInputRegister_StandardModbus_MCU(CByte(intDeviceNo), CByte(intMCUIndex), ErrorMessege, TransmittedFrame)
    End Function
End Class
