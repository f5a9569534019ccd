' Lets the user check and edit threshold settings for the selected R1011 device, send a
' factory-defaults command, set the data-log interval and export an Excel report. Each range check
' and the report template depend on whether lblThermisterTemp shows "° C" or "° F", so that label
' must be set before any of them runs. State is shared through lstCoreR1011Device, whose entries
' are matched to SelectedDeviceNo by parsing their DeviceID. A report runs this way:
' btnSaveHistory_Click checks that the module exists and gets a path, then GenerateReport_R1011
' refreshes the UI, fills a template from text boxes, the device entry and grids, and saves it.
Imports ErrorHandler

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Accepts whole numbers from 2 to 480 inclusive, the same bounds the InvalidValue message
    ''' states. An empty box is not checked. Text that is not an integer throws into the Catch,
    ''' which logs it and sets e.Cancel.
    ''' </summary>
    Private Sub txtShortCycling_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtShortCycling.Validating
        Try
            If txtShortCycling.Text <> "" Then
                ' Worked values: "480" passes, "481" and "1" set e.Cancel, and "12.5" fails
                ' Integer.Parse and goes to the Catch.
                If Integer.Parse(txtShortCycling.Text) > 480 Then
                    e.Cancel = True
                ElseIf Integer.Parse(txtShortCycling.Text) < 2 Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Fires after a Validating handler has cancelled. Setting ExceptionMode to NoAction stops the
    ''' editor's own error handling, so this message box is the only feedback the user gets.
    ''' </summary>
    Private Sub txtShortCycling_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtShortCycling.InvalidValue
        Try
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
            MessageBox.Show("Short Cycling Range - 2 to 480 Compressor Starts per 24 hours.", R1011Title)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The allowed range depends on the unit shown in lblThermisterTemp. If the label shows neither
    ''' unit, nothing is checked and e.Cancel keeps its incoming value. Text that cannot be
    ''' converted is only logged here, because the Catch does not set e.Cancel.
    ''' </summary>
    Private Sub txtDLTTripPoint_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDLTTripPoint.Validating
        Try
            If txtDLTTripPoint.Text <> "" Then
                ' The Celsius bounds match the Fahrenheit ones: (170 - 32) × 5/9 = 76.67 and (286
                ' - 32) × 5/9 = 141.11.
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
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The message must state the same bounds as txtDLTTripPoint_Validating; if either handler
    ''' changes, update the other.
    ''' </summary>
    Private Sub txtDLTTripPoint_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDLTTripPoint.InvalidValue
        Try
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
            If lblThermisterTemp.Text.Contains("° C") Then
                MessageBox.Show("Discharge Temperature Threshold Range - 76.67°C to 141.11°C.", R1011Title)
            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                MessageBox.Show("Discharge Temperature Threshold Range - 170°F to 286°F.", R1011Title)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the trip point, with its own bounds: 85°C equals 85 × 9/5 + 32 = 185°F, and
    ''' 135°C equals 275°F.
    ''' </summary>
    Private Sub txtDLTSetPoint_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDLTSetPoint.Validating
        Try
            If txtDLTSetPoint.Text <> "" Then
                If lblThermisterTemp.Text.Contains("° C") Then
                    If CDbl(txtDLTSetPoint.Text) > 135 Then
                        e.Cancel = True
                    ElseIf CDbl(txtDLTSetPoint.Text) < 85 Then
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
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The text in each branch must match the bounds in txtDLTSetPoint_Validating for the same
    ''' unit.
    ''' </summary>
    Private Sub txtDLTSetPoint_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDLTSetPoint.InvalidValue
        Try
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
            If lblThermisterTemp.Text.Contains("° C") Then
                MessageBox.Show("Discharge Temperature Reset Threshold Range - 85°C to 135°C.", R1011Title)
            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                MessageBox.Show("Discharge Temperature Reset Threshold Range - 185°F to 275°F.", R1011Title)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box makes the configuration fields editable and sets EditConfigurationInfo on
    ''' the device entry for SelectedDeviceNo. Unchecking locks the fields and clears that flag.
    ''' </summary>
    Private Sub chkEditValues_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEditValues.CheckedChanged
        Try
            ' The argument is the ReadOnly value, so it is the opposite of Checked: checked passes
            ' False, which unlocks the fields.
            If chkEditValues.Checked = True Then
                EnableDisableText_ForEditing(False)
            Else
                EnableDisableText_ForEditing(True)
            End If
            For j As Integer = 0 To lstCoreR1011Device.Count - 1
                ' Byte.Parse throws on a DeviceID that is not a number from 0 to 255. That ends
                ' the loop and goes to the Catch, so later devices are not updated.
                If Byte.Parse(lstCoreR1011Device.Item(j).R1011_Status.DeviceID) = SelectedDeviceNo Then
                    If chkEditValues.Checked = True Then
                        lstCoreR1011Device.Item(j).R1011_Config.EditConfigurationInfo = True
                    Else
                        lstCoreR1011Device.Item(j).R1011_Config.EditConfigurationInfo = False
                    End If
                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' blnValue is written straight to each control's ReadOnly property, so True locks every listed
    ''' field and False unlocks them. A new editable field has to be added here, or it will ignore
    ''' chkEditValues.
    ''' </summary>
    Private Sub EnableDisableText_ForEditing(ByVal blnValue As Boolean)
        Try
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

            txtHighDischargeLineTemperature.Properties.ReadOnly = blnValue
            txtMissingPhase.Properties.ReadOnly = blnValue
            txtLockOutonLockRotor.Properties.ReadOnly = blnValue

            txtMinOnTime.Properties.ReadOnly = blnValue
            txtMinOffTime.Properties.ReadOnly = blnValue

            txtTempSetPoint.Properties.ReadOnly = blnValue
            txtTempResetPoint.Properties.ReadOnly = blnValue
            txtDebounceTimeAboveSetPoint.Properties.ReadOnly = blnValue
            txtDebounceTimeBelowResetpoint.Properties.ReadOnly = blnValue
            txtProportionalityCoeffiecientSet.Properties.ReadOnly = blnValue
            txtIntegralCoeffiecientSet.Properties.ReadOnly = blnValue
            txtDiffrentialCoeffiecientSet.Properties.ReadOnly = blnValue
            txtPIDSampleTime.Properties.ReadOnly = blnValue
            cmbPIDDirectionsOfTheMovement.Properties.ReadOnly = blnValue
            txtPIDSetpointValueSet.Properties.ReadOnly = blnValue

            chkEXVPositionForManualControl.Properties.ReadOnly = blnValue
            chkCompressorRunStop.Properties.ReadOnly = blnValue
            chkRemoteReset.Properties.ReadOnly = blnValue
            chkClearHistory.Properties.ReadOnly = blnValue
            chkCapacityRequest.Properties.ReadOnly = blnValue

            chkUnloaderPeriod.Properties.ReadOnly = blnValue
            numUnloaderPeriod.Properties.ReadOnly = blnValue
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' WriteCommandInitialized is raised before the confirmation prompt. It is lowered in Finally,
    ''' so it is reset on every path, including the Exit Sub taken when the user answers No.
    ''' </summary>
    Private Sub btnFactorySettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFactorySettings.Click
        Try
            WriteCommandInitialized = True
            If MessageBox.Show("Are you sure you want to set all parameters to factory defaults now?", R1011Title, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' chkClearEPROM is checked only while btnSetDiagnosisInput_Click runs and is unchecked
            ' right after, so it is not left on for later writes.
            chkClearEPROM.Checked = True
            btnSetDiagnosisInput_Click(sender, e)
            chkClearEPROM.Checked = False
            ' If the box was checked, this fires chkEditValues_CheckedChanged, which locks the
            ' fields again and clears EditConfigurationInfo for the selected device.
            chkEditValues.Checked = False
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            WriteCommandInitialized = False
        End Try
    End Sub

    ''' <summary>
    ''' The selected item is split on spaces into a number and a unit word. For example, "5 Minutes"
    ''' gives 5 × 60 = 300 and "30 Seconds" gives 30, so LogIntervalSetting is kept in seconds.
    ''' </summary>
    Private Sub cboDataLogTimeInterval_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDataLogTimeInterval.SelectedIndexChanged
        Dim vtValues() As String

        Try
            ' An item with no space yields a one-element array. vtValues(1) then throws when a
            ' device matches, and control goes to the Catch.
            vtValues = Split(CStr(cboDataLogTimeInterval.SelectedItem), " ")

            For i As Integer = 0 To lstCoreR1011Device.Count - 1
                ' The DeviceID is compared here as an Integer, while the other handlers in this
                ' class parse it as a Byte.
                If Integer.Parse(lstCoreR1011Device.Item(i).R1011_Status.DeviceID) = Integer.Parse(CStr(SelectedDeviceNo)) Then
                    If vtValues(1).ToLower.Contains("minute") Then
                        lstCoreR1011Device.Item(i).R1011_Status.LogIntervalSetting = CInt(Trim(vtValues(0))) * 60
                    Else
                        lstCoreR1011Device.Item(i).R1011_Status.LogIntervalSetting = CInt(Trim(vtValues(0)))
                    End If
                End If
            Next

        Catch ex As Exception
            ' On any failure, only dtLogIntervalSetting is set to 30. The device entry's
            ' LogIntervalSetting keeps whatever value it had.
            dtLogIntervalSetting = 30
        End Try
    End Sub

    ''' <summary>
    ''' Builds the report from a unit-specific template and saves it to strFilePath, replacing any
    ''' existing file. Most cells come from the form's text boxes, so the UI is refreshed first.
    ''' Identity fields and thermistor flags come straight from the device entry.
    ''' </summary>
    Public Sub GenerateReport_R1011(ByVal strFilePath As String, ByVal Title As String)
        Dim lngFound As Integer
        Dim xls As New FlexCel.XlsAdapter.XlsFile

        Try
            ' These refreshes must run before the cells are filled, because most report values are
            ' read from the text boxes they update.
            UpdateUI_StatusR1011()
            UpdateUI_ConfigIDR1011()

            ' lngFound ends up as the last matching index. If no entry matches, it stays 0 and the
            ' first device's data is used.
            For j As Integer = 0 To lstCoreR1011Device.Count - 1
                If Byte.Parse(lstCoreR1011Device.Item(j).R1011_Status.DeviceID) = SelectedDeviceNo Then
                    lngFound = j
                End If
            Next

            With xls
                If lblThermisterTemp.Text.Contains("° C") Then
                    .Open(Application.StartupPath & "\Templates\History_R1011_Metric.xls")
                ElseIf lblThermisterTemp.Text.Contains("° F") Then
                    .Open(Application.StartupPath & "\Templates\History_R1011.xls")
                End If


                ' FlexCel sheet, row and column indexes start at 1. So (6, 5) below is cell E6 and
                ' (6, 10) is J6.
                .ActiveSheet = 1
                .SheetName = "Address - " & SelectedDeviceNo

                .SetCellValue(6, 5, txtCompressorONOFF.Text)
                .SetCellValue(7, 5, txtAlertStatus.Text)
                .SetCellValue(8, 5, txtDemandInput.Text)
                .SetCellValue(9, 5, txtRelayStatus.Text)
                .SetCellValue(10, 5, txtSolenoid.Text)
                .SetCellValue(11, 5, txtSolenoidWorkStatus.Text)

                ' The thermistor flags are written as the strings "True" or "False" in E24 and
                ' E25.
                If lstCoreR1011Device.Item(lngFound).R1011_Status.Thermistor_TopCap = True Then
                    .SetCellValue(24, 5, "True")
                Else
                    .SetCellValue(24, 5, "False")
                End If

                If lstCoreR1011Device.Item(lngFound).R1011_Status.Thermistor_193F = True Then
                    .SetCellValue(25, 5, "True")
                Else
                    .SetCellValue(25, 5, "False")
                End If

                .SetCellValue(6, 10, txtSensorTemp.Text)
                .SetCellValue(7, 10, txtCT1.Text)
                .SetCellValue(8, 10, txtCT2.Text)
                .SetCellValue(9, 10, txtRMS.Text)
                .SetCellValue(10, 10, txtLRA.Text)
                .SetCellValue(11, 10, txtPowerSupplyVoltage.Text)
                .SetCellValue(12, 10, txtExvOpenPosition.Text)
                .SetCellValue(13, 10, txtAnalogInpuVoltage.Text)
                .SetCellValue(14, 10, txtMinimumCapacity.Text)
                .SetCellValue(15, 10, txtCompressorRunningCapacity.Text)
                .SetCellValue(16, 10, txtCapacityRequestedByAnalogInput.Text)

                ' If neither option in a pair is checked, the cell keeps whatever the template
                ' holds.
                If chk110Volts.Checked = True Then
                    .SetCellValue(17, 10, "110 V")
                ElseIf chk208V.Checked = True Then
                    .SetCellValue(17, 10, "208/230 V")
                End If
                If chk50Hz.Checked = True Then
                    .SetCellValue(18, 10, "50 Hz")
                ElseIf chk60Hz.Checked = True Then
                    .SetCellValue(18, 10, "60 Hz")
                End If

                .SetCellValue(24, 10, txtAlarmDisplayed.Text.Trim)
                .SetCellValue(25, 10, txtActiveAlarm.Text.Trim)
                .SetCellValue(26, 10, txtWarning.Text.Trim)

                .SetCellValue(34, 5, lstCoreR1011Device.Item(lngFound).R1011_Config.ModelNumber.ToString.Trim)
                .SetCellValue(35, 5, lstCoreR1011Device.Item(lngFound).R1011_Config.SerialNumber.ToString.Trim)
                .SetCellValue(36, 5, lstCoreR1011Device.Item(lngFound).R1011_Config.ModulePartNumber.ToString.Trim)
                .SetCellValue(37, 5, lstCoreR1011Device.Item(lngFound).R1011_Config.ModuleSerialNumber.ToString.Trim)
                .SetCellValue(38, 5, txtFirmwareVer.Text.Trim)
                .SetCellValue(39, 5, txtCommSettings.Text.Trim)

                .SetCellValue(34, 10, txtDLTWaittime.Text)
                .SetCellValue(35, 10, txtOpenCircuitAlarmDelayTime.Text)
                .SetCellValue(36, 10, txtLowVoltageTripSetPoint.Text)
                .SetCellValue(37, 10, txtShortCycling.Text)
                .SetCellValue(38, 10, txtDLTTripPoint.Text)
                .SetCellValue(39, 10, txtDLTSetPoint.Text)
                .SetCellValue(40, 10, txtMinOnTime.Text)
                .SetCellValue(41, 10, txtMinOffTime.Text)
                .SetCellValue(42, 10, txtTempSetPoint.Text)
                .SetCellValue(43, 10, txtTempResetPoint.Text)
                .SetCellValue(44, 10, txtDebounceTimeAboveSetPoint.Text)
                .SetCellValue(45, 10, txtDebounceTimeBelowResetpoint.Text)
                .SetCellValue(46, 10, txtProportionalityCoeffiecientSet.Text)
                .SetCellValue(47, 10, txtIntegralCoeffiecientSet.Text)
                .SetCellValue(48, 10, txtDiffrentialCoeffiecientSet.Text)
                .SetCellValue(49, 10, txtPIDSampleTime.Text)
                .SetCellValue(50, 10, txtPIDSetpointValueSet.Text)
                ' J51 shows the EXV control mode as text, and J52 holds the manual position value.
                .SetCellValue(51, 10, IIf(chkEXVPositionForManualControl.Checked = True, "Manual", "Automatic"))
                .SetCellValue(52, 10, txtEXVPositionForManualControl.Text)

                .SetCellValue(50, 5, txtHighDischargeLineTemperature.Text)
                .SetCellValue(51, 5, txtMissingPhase.Text)
                .SetCellValue(52, 5, txtLockOutonLockRotor.Text)
                .SetCellValue(53, 5, txtReversePhase.Text)

                ' Each grid cell (j, i) goes to row j + 64 and column i + 2, so grid cell (0, 0)
                ' lands in B64.
                For j As Integer = 0 To FpCompHis.Sheets(0).RowCount - 1
                    For i As Integer = 0 To FpCompHis.Sheets(0).ColumnCount - 1
                        .SetCellValue(j + 64, i + 2, FpCompHis.Sheets(0).GetText(j, i).ToString)
                    Next
                Next

                ' Recent alarms start at D68: grid cell (0, 0) goes to row 68, column 4.
                For j As Integer = 0 To FpRecentAlarms.Sheets(0).RowCount - 1
                    For i As Integer = 0 To FpRecentAlarms.Sheets(0).ColumnCount - 1
                        .SetCellValue(j + 68, i + 4, FpRecentAlarms.Sheets(0).GetText(j, i).ToString)
                    Next
                Next

                ' Only the short-cycle counters cell at grid row 0, column 1 is copied, into K69.
                .SetCellValue(69, 11, fpShortCycleCounters.Sheets(0).GetText(0, 1).ToString)

                ' Alarm history starts at B82 with the same offset pattern as the compressor
                ' history.
                For j As Integer = 0 To FpAlarmHis.Sheets(0).RowCount - 1
                    For i As Integer = 0 To FpAlarmHis.Sheets(0).ColumnCount - 1
                        .SetCellValue(j + 82, i + 2, FpAlarmHis.Sheets(0).GetText(j, i).ToString)
                    Next
                Next

                ' The save dialog's OpenFile has usually created this file already, so it is
                ' deleted before FlexCel writes a new one.
                If System.IO.File.Exists(strFilePath) Then
                    System.IO.File.Delete(strFilePath)
                End If

                .Save(strFilePath)

                ' This success message is shown only if Save did not throw; any exception skips it
                ' and is logged instead.
                MessageBox.Show("File Saved Successfully", Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End With
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the output path and then delegates the writing to GenerateReport_R1011.
    ''' </summary>
    Private Sub btnSaveHistory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveHistory.Click
        Dim myStream As System.IO.Stream
        Dim saveFileDialog1 As SaveFileDialog

        Try
            ' _blnReadModBus is indexed by device number, and False means the module was not
            ' found. Format with "00" pads the number, so device 3 shows as "03" in the title.
            If _blnReadModBus.Item(SelectedDeviceNo) = False Then
                MessageBox.Show("History cannot be Saved as Module does not Exist!", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            saveFileDialog1 = New SaveFileDialog()
            saveFileDialog1.Filter = "Excel File (*.xls)|*.xls|All files (*.*)|*.*"
            saveFileDialog1.FilterIndex = 1
            saveFileDialog1.RestoreDirectory = True
            saveFileDialog1.FileName = "Report"

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' OpenFile creates or truncates the chosen file, which confirms the path can be
                ' written. The stream is closed before the report is generated, because
                ' GenerateReport_R1011 deletes the file and saves it again.
                myStream = saveFileDialog1.OpenFile()

                If (myStream IsNot Nothing) Then
                    myStream.Close()

                    ' The report title comes from R1011Title. If the dialog is cancelled, nothing
                    ' is written.
                    GenerateReport_R1011(saveFileDialog1.FileName, R1011Title)
                End If
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub


End Class
