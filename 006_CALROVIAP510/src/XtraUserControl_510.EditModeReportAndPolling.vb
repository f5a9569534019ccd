' Backs the edit, report and polling parts of the P510/CPA device panel. The Validating and
' InvalidValue handlers enforce discharge-temperature ranges that depend on the selected device
' and on the unit shown in lblThermisterTemp. The edit, logging and interval handlers write the
' user's choices into whichever entry of lstCoreP510Device has a DeviceID matching
' SelectedDeviceNo. GenerateReport_P510 first refreshes the UI from that entry and then copies the
' on-screen values and grids into an Excel template. While WriteCommandInitialized is True,
' ReadModbus returns at once, so the factory reset raises that flag to keep polling out of its
' write.
Imports CALROVIA.Core
Imports CALROVIA.ECTModbusMaster.clsModBusUINT16
Imports CALROVIA.Message
Imports ErrorHandler
Imports System.Threading.Thread
Imports System.IO

Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Validate Validating Event - Datalog settings"
    ''' <summary>
    ''' Empty text is accepted. Non-numeric text is rejected. The allowed range depends on the
    ''' device and on whether the thermistor label shows °C or °F. If the device is neither P510 nor
    ''' CPA, or the label has no unit, e.Cancel is left as it is and the value passes.
    ''' </summary>
    Private Sub txtDLTTripPoint_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDLTTripPoint.Validating
        If txtDLTTripPoint.Text <> "" Then
            If Not IsNumeric(txtDLTTripPoint.Text) Then
                e.Cancel = True
            ElseIf SelectedDevice = "P510" Then
                ' P510 allows 76.67–141.11 °C or 170–286 °F. Both limits are inclusive, so 141.11
                ' passes and 141.12 is cancelled.
                If lblThermisterTemp.Text.Contains("° C") Then
                    If CDbl(txtDLTTripPoint.Text) > 141.11 Then
                        e.Cancel = True
                    ElseIf CDbl(txtDLTTripPoint.Text) < 76.67 Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                ElseIf lblThermisterTemp.Text.Contains("° F") Then
                    If CSng(txtDLTTripPoint.Text) > 286 Then
                        e.Cancel = True
                    ElseIf CSng(txtDLTTripPoint.Text) < 170 Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            ElseIf SelectedDevice = "CPA" Then
                ' CPA has a lower upper limit than P510: 137.78 °C or 280 °F. The lower limits are
                ' the same.
                If lblThermisterTemp.Text.Contains("° C") Then
                    If CDbl(txtDLTTripPoint.Text) > 137.78 Then
                        e.Cancel = True
                    ElseIf CDbl(txtDLTTripPoint.Text) < 76.67 Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                ElseIf lblThermisterTemp.Text.Contains("° F") Then
                    If CSng(txtDLTTripPoint.Text) > 280 Then
                        e.Cancel = True
                    ElseIf CSng(txtDLTTripPoint.Text) < 170 Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The editor raises this after Validating cancels. Setting ExceptionMode to Ignore suppresses
    ''' the editor's own error display, so only the range message below is shown. The ranges in the
    ''' text must be kept in step with the limits in txtDLTTripPoint_Validating.
    ''' </summary>
    Private Sub txtDLTTripPoint_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDLTTripPoint.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        If SelectedDevice = "P510" Then
            If lblThermisterTemp.Text.Contains("° C") Then
                MessageBox.Show("Discharge Temperature Threshold Range - 76.67°C to 141.11°C.", P510Title)
            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                MessageBox.Show("Discharge Temperature Threshold Range - 170°F to 286°F.", P510Title)
            End If
        ElseIf SelectedDevice = "CPA" Then
            If lblThermisterTemp.Text.Contains("° C") Then
                MessageBox.Show("Discharge Temperature Threshold Range - 76.67°C to 137.78°C.", CPATitle)
            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                MessageBox.Show("Discharge Temperature Threshold Range - 170°F to 280°F.", CPATitle)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the trip point, the reset threshold uses one range for every device: 85–135 °C or
    ''' 185–275 °F, inclusive. Empty text is accepted, and so is any value when the label shows
    ''' neither unit.
    ''' </summary>
    Private Sub txtDLTSetPoint_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDLTSetPoint.Validating
        If txtDLTSetPoint.Text <> "" Then
            If Not IsNumeric(txtDLTSetPoint.Text) Then
                e.Cancel = True
            ElseIf lblThermisterTemp.Text.Contains("° C") Then
                If CSng(txtDLTSetPoint.Text) > 135 Then
                    e.Cancel = True
                ElseIf CSng(txtDLTSetPoint.Text) < 85 Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                If CSng(txtDLTSetPoint.Text) > 275 Then
                    e.Cancel = True
                ElseIf CSng(txtDLTSetPoint.Text) < 185 Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        End If
    End Sub
    Private Sub txtDLTSetPoint_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDLTSetPoint.InvalidValue
        ' The title stays empty for any device other than CPA or P510. The range message is still
        ' shown in that case.
        Dim strDeviceTitle As String = ""
        If SelectedDevice = "CPA" Then
            strDeviceTitle = CPATitle
        ElseIf SelectedDevice = "P510" Then
            strDeviceTitle = P510Title
        End If
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        If lblThermisterTemp.Text.Contains("° C") Then
            MessageBox.Show("Discharge Temperature Reset Threshold Range - 85°C to 135°C.", strDeviceTitle)
        ElseIf lblThermisterTemp.Text.Contains("° F") Then
            MessageBox.Show("Discharge Temperature Reset Threshold Range - 185°F to 275°F.", strDeviceTitle)
        End If
    End Sub
#End Region

#Region "Edit Values Checkbox, Btnset enable/disable for text, selected index changed of combobox"
    ''' <summary>
    ''' When the box is checked, the fields become editable: ReadOnly is set to the inverse of
    ''' Checked. The matching device's EditConfigurationInfo flag mirrors Checked.
    ''' </summary>
    Private Sub chkEditValues_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEditValues.CheckedChanged
        Dim i As Integer
        If chkEditValues.Checked = True Then
            EnableDisableText_ForEditing(False)
        Else
            EnableDisableText_ForEditing(True)
        End If
        For i = 0 To lstCoreP510Device.Count - 1
            ' DeviceID is held as text and parsed to a Byte, so a non-numeric or out-of-range ID
            ' throws here. This handler does not catch that exception.
            If Byte.Parse(lstCoreP510Device.Item(i).P510_Status.DeviceID) = SelectedDeviceNo Then
                If chkEditValues.Checked = True Then
                    lstCoreP510Device.Item(i).P510_Config.EditConfigurationInfo = True
                Else
                    lstCoreP510Device.Item(i).P510_Config.EditConfigurationInfo = False
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' The parameter is applied directly as ReadOnly, so passing False unlocks the fields for
    ''' editing. txtReversePhase, txtLowVoltageTripSetPoint and chkClearEPROM are not toggled here.
    ''' </summary>
    Private Sub EnableDisableText_ForEditing(ByVal blnValue As Boolean)
        txtCompressorModelNo.Properties.ReadOnly = blnValue
        txtCompressorSerialNumber.Properties.ReadOnly = blnValue
        txtModulePartNumber.Properties.ReadOnly = blnValue
        txtModuleSerialNumber.Properties.ReadOnly = blnValue
        txtDLTWaittime.Properties.ReadOnly = blnValue
        txtOpenCircuitAlarmDelayTime.Properties.ReadOnly = blnValue
        txtShortCycling.Properties.ReadOnly = blnValue
        txtDLTTripPoint.Properties.ReadOnly = blnValue
        txtDLTSetPoint.Properties.ReadOnly = blnValue
        chkHighDischargeLineTemperature.Properties.ReadOnly = blnValue
        chkMissingPhase.Properties.ReadOnly = blnValue
        chkLockOutonLockRotor.Properties.ReadOnly = blnValue
        chkReversePhase.Properties.ReadOnly = blnValue
        chkSystemTrp.Properties.ReadOnly = blnValue
        txtHighDischargeLineTemperature.Properties.ReadOnly = blnValue
        txtMissingPhase.Properties.ReadOnly = blnValue
        txtLockOutonLockRotor.Properties.ReadOnly = blnValue
        txtSystemTrip.Properties.ReadOnly = blnValue
        chkRemoteReset.Properties.ReadOnly = blnValue
        chkBumpStart.Properties.ReadOnly = blnValue
        chkClearHistory.Properties.ReadOnly = blnValue
    End Sub
    Private Sub btnFactorySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFactorySettings.Click
        Try
            ' The flag is raised before the confirmation prompt. The Finally block lowers it again
            ' on every path, including the "No" answer, because Exit Sub inside a Try still runs
            ' Finally.
            WriteCommandInitialized = True
            If MessageBox.Show("Are you sure you want to set all parameters to factory defaults now?", P510Title, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then Exit Sub
            ' chkClearEPROM is checked only for the duration of the btnSetDiagnosisInput_Click
            ' call and is cleared right after. Unchecking chkEditValues then makes the fields
            ' read-only again.
            chkClearEPROM.Checked = True
            btnSetDiagnosisInput_Click(sender, e)
            chkClearEPROM.Checked = False
            chkEditValues.Checked = False
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            WriteCommandInitialized = False
        End Try
    End Sub
    Private Sub cboDataLogTimeInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDataLogTimeInterval.SelectedIndexChanged
        Try
            ' The item text is split on spaces into a number and a unit. For example, "5 Minutes"
            ' becomes 5 * 60 = 300, while "30 Seconds" stays 30. Any unit that does not contain
            ' "minute" is taken as seconds.
            Dim strLogIntervalSelectedItem() As String = Split(cboDataLogTimeInterval.SelectedItem, " ")
            For i As Integer = 0 To lstCoreP510Device.Count - 1
                If Integer.Parse(lstCoreP510Device.Item(i).P510_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    ' An item without a space has no element 1. Such an item, or a non-numeric
                    ' first word, throws and lands in the Catch block.
                    If strLogIntervalSelectedItem(1).ToLower.Contains("minute") Then
                        lstCoreP510Device.Item(i).P510_Status.LogIntervalSetting = CInt(Trim(strLogIntervalSelectedItem(0))) * 60
                    Else
                        lstCoreP510Device.Item(i).P510_Status.LogIntervalSetting = CInt(Trim(strLogIntervalSelectedItem(0)))
                    End If
                End If
            Next
        Catch ex As Exception
            ' The Catch block does not touch the device entry; it only sets dtLogIntervalSetting
            ' to 30. The device keeps whatever LogIntervalSetting it already had.
            dtLogIntervalSetting = 30
        End Try
    End Sub
#End Region

#Region "Save P510/CPA History"
    ''' <summary>
    ''' The screen is refreshed from the device data before any values are copied. The report mixes
    ''' textbox contents with fields read directly from the selected device entry. FlexCel rows and
    ''' columns are 1-based, and the cell positions must match the layout of the template files. Any
    ''' exception is logged, and no failure message is shown.
    ''' </summary>
    Public Sub GenerateReport_P510(ByVal strFilePath As String, ByVal Title As String)
        Dim i As Integer, j As Integer
        Dim xlsReport As New FlexCel.XlsAdapter.XlsFile
        Try
            Dim intModuleIndex As Integer
            ' These updates must run first so that the textboxes and grids copied below describe
            ' the current device rather than a previously shown one.
            UpdateUI_StatusP510()
            UpdateUI_ConfigIDP510()


            ' There is no Exit For, so if several entries share the ID, the last one wins. If none
            ' match, intModuleIndex stays 0 and the first entry is used.
            For l As Integer = 0 To lstCoreP510Device.Count - 1
                If Byte.Parse(lstCoreP510Device.Item(l).P510_Status.DeviceID) = SelectedDeviceNo Then
                    intModuleIndex = l
                End If
            Next

            With xlsReport
                ' Metric and imperial reports use separate templates. The choice follows the unit
                ' currently shown on the thermistor label.
                If lblThermisterTemp.Text.Contains("° C") Then
                    .Open(Application.StartupPath & "\Templates\History_Scroll_Metric.xls")
                ElseIf lblThermisterTemp.Text.Contains("° F") Then
                    .Open(Application.StartupPath & "\Templates\History_Scroll.xls")
                End If
                ' Every value below is written to sheet 1, which is renamed after the device
                ' address, for example "Address - 5".
                .ActiveSheet = 1
                .SheetName = "Address - " & SelectedDeviceNo

                'copying current status
                .SetCellValue(6, 5, txtCompressorONOFF.Text)
                .SetCellValue(7, 5, txtAlertStatus.Text)
                .SetCellValue(8, 5, txtDemandInput.Text)
                .SetCellValue(9, 5, txtRelayStatus.Text)
                ' The three thermistor flags are written as the literal text "True" or "False",
                ' not as Excel booleans.
                If lstCoreP510Device.Item(intModuleIndex).P510_Status.Thermistor_TopCap = True Then
                    .SetCellValue(19, 5, "True")
                Else
                    .SetCellValue(19, 5, "False")
                End If
                If lstCoreP510Device.Item(intModuleIndex).P510_Status.Thermistor_193F = True Then
                    .SetCellValue(20, 5, "True")
                Else
                    .SetCellValue(20, 5, "False")
                End If
                If lstCoreP510Device.Item(intModuleIndex).P510_Status.Thermistor_250F = True Then
                    .SetCellValue(21, 5, "True")
                Else
                    .SetCellValue(21, 5, "False")
                End If

                .SetCellValue(6, 10, lblSensorTemp.Text)
                .SetCellValue(7, 10, txtCT1.Text)
                .SetCellValue(8, 10, txtCT2.Text)
                .SetCellValue(9, 10, txtRMS.Text)
                .SetCellValue(10, 10, txtLRA.Text)
                .SetCellValue(11, 10, txtPowerSupplyVoltage.Text)
                ' If neither voltage option is checked, cell (12,10) keeps whatever the template
                ' holds. The frequency cell (13,10) works the same way.
                If chk110Volts.Checked = True Then
                    .SetCellValue(12, 10, "110 V")
                ElseIf chk208V.Checked = True Then
                    .SetCellValue(12, 10, "208/230 V")
                End If
                If chk50Hz.Checked = True Then
                    .SetCellValue(13, 10, "50 Hz")
                ElseIf chk60Hz.Checked = True Then
                    .SetCellValue(13, 10, "60 Hz")
                End If
                .SetCellValue(19, 10, txtAlarmDisplayed.Text.Trim)
                .SetCellValue(20, 10, txtActiveAlarm.Text.Trim)

                'copying configuration info

                .SetCellValue(33, 5, lstCoreP510Device.Item(intModuleIndex).P510_Config.ModelNumber.ToString().Trim)
                .SetCellValue(34, 5, lstCoreP510Device.Item(intModuleIndex).P510_Config.SerialNumber.ToString().Trim)
                .SetCellValue(35, 5, lstCoreP510Device.Item(intModuleIndex).P510_Config.ModulePartNumber.ToString().Trim)
                .SetCellValue(36, 5, lstCoreP510Device.Item(intModuleIndex).P510_Config.ModuleSerialNumber.ToString().Trim)
                .SetCellValue(37, 5, txtFirmwareVer.Text.Trim)
                .SetCellValue(38, 5, txtCommSettings.Text.Trim)
                .SetCellValue(33, 10, txtDLTWaittime.Text)
                .SetCellValue(34, 10, txtOpenCircuitAlarmDelayTime.Text)
                .SetCellValue(35, 10, txtLowVoltageTripSetPoint.Text)
                .SetCellValue(36, 10, txtShortCycling.Text)
                .SetCellValue(37, 10, txtDLTTripPoint.Text)
                .SetCellValue(38, 10, txtDLTSetPoint.Text)

                .SetCellValue(43, 7, txtHighDischargeLineTemperature.Text)
                .SetCellValue(44, 7, txtMissingPhase.Text)
                .SetCellValue(45, 7, txtLockOutonLockRotor.Text)
                .SetCellValue(46, 7, txtReversePhase.Text)


                '------------- Compressor History
                For i = 0 To FpCompHis.Sheets(0).RowCount - 1
                    For j = 0 To FpCompHis.Sheets(0).ColumnCount - 1
                        .SetCellValue(i + 57, j + 2, FpCompHis.Sheets(0).GetText(i, j).ToString())
                    Next
                Next

                '------------- Recent Alarms
                For i = 0 To FpRecentAlarms.Sheets(0).RowCount - 1
                    For j = 0 To FpRecentAlarms.Sheets(0).ColumnCount - 1
                        .SetCellValue(i + 61, j + 4, FpRecentAlarms.Sheets(0).GetText(i, j).ToString())
                    Next
                Next

                '------------- Alarm History
                For i = 0 To FpAlarmHis.Sheets(0).RowCount - 1
                    For j = 0 To FpAlarmHis.Sheets(0).ColumnCount - 1
                        .SetCellValue(i + 75, j + 2, FpAlarmHis.Sheets(0).GetText(i, j).ToString())
                    Next
                Next


                ' Deleting the file first means the workbook is saved into a fresh file. This
                ' includes the empty file that btnSaveHistory_Click creates when it probes the
                ' chosen path.
                If File.Exists(strFilePath) = True Then
                    File.Delete(strFilePath)
                End If

                .Save(strFilePath)
                MessageBox.Show("File Saved Successfully", Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End With
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The report is produced only when the selected device is P510. For any other device, the
    ''' dialog still runs and the file is created, but no workbook is written.
    ''' </summary>
    Private Sub btnSaveHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveHistory.Click
        Try
            Dim strModuleTypeTitle As String = ""
            Dim str As System.IO.Stream
            If SelectedDevice = "P510" Then
                strModuleTypeTitle = P510Title
            End If
            '---------- If module comm doesn't exist then history cannot be saved as it could save data from another module in the grid


            If _blnReadModBus(SelectedDeviceNo) = False Then
                MessageBox.Show("History cannot be Saved as Module does not Exist!", strModuleTypeTitle & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim SaveFileDialog1 As New SaveFileDialog
            SaveFileDialog1.Filter = "Excel File (*.xls)|*.xls|All files (*.*)|*.*"
            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.RestoreDirectory = True
            SaveFileDialog1.FileName = "Report"
            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' OpenFile creates or truncates the chosen file and returns a stream. The stream
                ' is closed at once and is used only as a check that the path can be written,
                ' before GenerateReport_P510 recreates the file.
                str = SaveFileDialog1.OpenFile()
                If Not (str Is Nothing) Then
                    str.Close()
                    If SelectedDevice = "P510" Then
                        GenerateReport_P510(SaveFileDialog1.FileName, strModuleTypeTitle)
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region
 
#Region "Radiobutton Selected Index Changed - Manual Logging"
    ''' <summary>
    ''' Index 0 selects automatic logging and index 1 selects manual logging; the two flags are
    ''' always set as opposite values. Any other index leaves the flags and the visibility
    ''' unchanged.
    ''' </summary>
    Private Sub rbtnLoggingType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtnLoggingType.SelectedIndexChanged
        For i As Integer = 0 To lstCoreP510Device.Count - 1
            If Integer.Parse(lstCoreP510Device.Item(i).P510_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                If rbtnLoggingType.SelectedIndex = 0 Then
                    lstCoreP510Device.Item(i).P510_Status.AutoLog = True
                    lstCoreP510Device.Item(i).P510_Status.ManualLog = False
                ElseIf rbtnLoggingType.SelectedIndex = 1 Then
                    lstCoreP510Device.Item(i).P510_Status.AutoLog = False
                    lstCoreP510Device.Item(i).P510_Status.ManualLog = True
                End If
            End If
        Next
        ' The interval selector is shown only in manual mode. In automatic mode,
        ' LogIntervalSetting is left as it was but cannot be changed from here.
        If rbtnLoggingType.SelectedIndex = 0 Then
            lblDatalogTimeInterval.Visible = False
            cboDataLogTimeInterval.Visible = False
        ElseIf rbtnLoggingType.SelectedIndex = 1 Then
            lblDatalogTimeInterval.Visible = True
            cboDataLogTimeInterval.Visible = True
        End If

    End Sub
#End Region

#Region "System Trip checkbox"
    ''' <summary>
    ''' Only CPA uses this handler. txtReversePhase is enabled to match the checkbox, and unchecking
    ''' clears the box.
    ''' </summary>
    Private Sub chkSystemTrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSystemTrp.CheckedChanged
        If SelectedDevice = "CPA" Then
            txtReversePhase.Enabled = chkSystemTrp.Checked
            If chkSystemTrp.Checked = True Then
                ' When checked with an empty or "0" value, the field is first set to 1. The value
                ' is then replaced by the stored ReversePhase of the matching device, so 1 remains
                ' only when no entry matches.
                If txtReversePhase.Text.Trim = "" Or txtReversePhase.Text.Trim = "0" Then
                    txtReversePhase.Text = 1
                    For i As Integer = 0 To lstCoreP510Device.Count - 1
                        If CByte(lstCoreP510Device.Item(i).P510_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                            txtReversePhase.Text = lstCoreP510Device.Item(i).P510_Config.ReversePhase
                        End If
                    Next
                End If
            Else
                txtReversePhase.Text = ""
            End If
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Returns False without reading anything while a write command is in progress, for non-P510
    ''' devices, or when either read throws. The status read runs before the input-register read,
    ''' and the value returned is the input-register read's result. Index and SelectedTabIndex are
    ''' set here so that state shared with the rest of the control reflects the current poll.
    ''' </summary>
    Public Function ReadModbus(ByRef objP510 As clsP510, ByVal bytDeviceNo As Byte, ByVal iIndex As Integer, ByVal strDevice As String, Optional ByRef TransmittedFrame As String = "") As Boolean
        If WriteCommandInitialized Then Exit Function
        Dim blnReadResult As Boolean = False
        If strDevice = "P510" Then
            Try
                ' SelectedTabIndex is captured before the reads and again after them, so it holds
                ' the page that is active once the reads finish.
                SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
                Index = iIndex

                blnReadResult = objP510.ReadModbus_Status(bytDeviceNo, iIndex, TransmittedFrame)
                blnReadResult = objP510.ReadModbusInputRegister(bytDeviceNo, iIndex, TransmittedFrame)
                SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
                Return blnReadResult
            Catch ex As Exception

            End Try
        End If
    End Function
    ''' <summary>
    ''' Performs one input-register read through the standard-Modbus object. It passes an empty
    ''' string as the third argument and forwards TransmittedFrame by reference. For non-P510
    ''' devices, or when the read throws, it returns False.
    ''' </summary>
    Public Function ReadModbus_StandardModbusP510(ByRef objP510_StandardModbus As clsP510_StandardModbus, ByVal bytDeviceNo As Byte, ByVal iIndex As Byte, ByVal strDevice As String, Optional ByRef TransmittedFrame As String = "") As Boolean
        Dim blnReadResult As Boolean = False
        If strDevice = "P510" Then
            Try
                Index = iIndex
                blnReadResult = objP510_StandardModbus.ReadInputRegister_StandardModbusP510(bytDeviceNo, iIndex, "", TransmittedFrame)
                SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
                Return blnReadResult
            Catch ex As Exception

            End Try
        End If
    End Function

    ''' <summary>
    ''' This handler shows the CPA minimum-ON-time range of 0.1 to 15 minutes. It suppresses the
    ''' editor's own error in the same way as the other InvalidValue handlers.
    ''' </summary>
    Private Sub txtMinONTime_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Minimum ON Time Range - 0.1 to 15 Minutes", CPATitle)
    End Sub

    ''' <summary>
    ''' This handler is the counterpart of the one above and uses the same 0.1 to 15 minute range
    ''' for the minimum OFF time.
    ''' </summary>
    Private Sub txtMinOFFTime_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Minimum OFF Time Range - 0.1 to 15 Minutes", CPATitle)
    End Sub
End Class
