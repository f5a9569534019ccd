Imports ErrorHandler
Imports System.Threading.Thread

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Write Command/Config to module"

    ''' <summary>
    ''' Copies the configuration fields of the screen into a config object in display units:
    ''' temperatures in ° F (converted when the screen shows ° C), times in minutes, coefficients as
    ''' entered, low voltage in hundredths. Short cycling and the open-circuit delay are halved, as
    ''' the ECT frame holds them.
    ''' A temperature set or reset point shown as "NA" or blank is left Nothing.
    ''' </summary>
    Private Function ConfigFromScreen_R1011() As clsR1011_Config
        Dim objR1011Config As New clsR1011_Config
        Dim blnCelsius As Boolean = lblThermisterTemp.Text.Contains("° C")

        With objR1011Config
            ' Single.Parse throws on blank or non-numeric text. The exception reaches the calling
            ' write routine's Catch, which only logs it, so nothing is sent and no message is
            ' shown.
            .DLTWaitTime = CStr(Single.Parse(txtDLTWaittime.Text))
            ' For example, 30 on screen becomes "15" here.
            .OpenCircuitWarningDelayTime = CStr(Single.Parse(txtOpenCircuitAlarmDelayTime.Text) / 2)
            ' The encoder sends the low-voltage value as it is and the decoder divides it by 100.
            .LowVoltageTripSetPoint = CStr(CInt(Single.Parse(txtLowVoltageTripSetPoint.Text) * 100))
            ' For example, 5 on screen becomes "2.5" here, since the halved Single keeps its
            ' fraction.
            .ShortCycling = CStr(Single.Parse(txtShortCycling.Text) / 2)
            .MinONTime = CStr(Single.Parse(txtMinOnTime.Text))
            .MinOFFTime = CStr(Single.Parse(txtMinOffTime.Text))
            ' IIf evaluates both branches, so CDbl and ConvertToFarenheit both run whichever unit
            ' is shown, and text that CDbl cannot read throws even in Fahrenheit mode.
            .DLTTripPoint = CStr(IIf(blnCelsius, ConvertToFarenheit(CDbl(txtDLTTripPoint.Text)), CDbl(txtDLTTripPoint.Text)))
            ' DLTResetTime is filled from the DLT set point box.
            .DLTResetTime = CStr(IIf(blnCelsius, ConvertToFarenheit(CDbl(txtDLTSetPoint.Text)), CDbl(txtDLTSetPoint.Text)))
            If IsNumeric(txtTempSetPoint.Text) Then
                .TemperatureSetPoint = CStr(IIf(blnCelsius, ConvertToFarenheit(CDbl(txtTempSetPoint.Text)), CDbl(txtTempSetPoint.Text)))
            End If
            If IsNumeric(txtTempResetPoint.Text) Then
                .TemperatureResetPoint = CStr(IIf(blnCelsius, ConvertToFarenheit(CDbl(txtTempResetPoint.Text)), CDbl(txtTempResetPoint.Text)))
            End If
            ' The debounce texts are stored exactly as typed, without parsing or conversion; a
            ' non-numeric entry leaves the property unset instead of throwing.
            If IsNumeric(txtDebounceTimeAboveSetPoint.Text) Then
                .DebounceTimeAboveSetpointBeforeTakingAction = txtDebounceTimeAboveSetPoint.Text
            End If
            If IsNumeric(txtDebounceTimeBelowResetpoint.Text) Then
                .DebounceTimeCompressorIsBelowResetSetpoint = txtDebounceTimeBelowResetpoint.Text
            End If
            ' When this box is ticked, the Standard Modbus builder sends the manual position in
            ' register 119; when it is not ticked, it sends zeros there.
            .EXVControlType = chkEXVPositionForManualControl.Checked
            ' Val reads only the leading digits and gives 0 for blank text, so "12x" stores "12"
            ' and "abc" stores "0", without an exception.
            .EXVPositonForManualControl = CStr(Val(txtEXVPositionForManualControl.Text))
            ' The coefficients are kept as text. The Standard Modbus path later applies CDbl and
            ' scales them by 100, so a blank box throws there.
            .ProportionalityCoefficientSet = txtProportionalityCoeffiecientSet.Text
            .IntegralCoefficientSet = txtIntegralCoeffiecientSet.Text
            .DifferentialCoefficientSet = txtDiffrentialCoeffiecientSet.Text
            .PIDSampleTime = txtPIDSampleTime.Text
            ' A SelectedIndex of -1 means nothing is chosen, and the direction then stays Nothing.
            If cmbPIDDirectionsOfTheMovement.SelectedIndex >= 0 Then
                .PIDDirectionsoftheMovement = CStr(cmbPIDDirectionsOfTheMovement.SelectedItem)
            End If
            ' Unlike the temperature set and reset points, this has no IsNumeric guard, so "NA" or
            ' a blank here throws.
            .PIDSetpointValueSet = CStr(IIf(blnCelsius, ConvertToFarenheit(CDbl(txtPIDSetpointValueSet.Text)), CDbl(txtPIDSetpointValueSet.Text)))
            .UnloaderPeriod = CStr(CInt(numUnloaderPeriod.Value))
            .EnableHighDischargeTemperatureForR1011 = chkHighDischargeLineTemperature.Checked
            .EnableLockedRotorForR1011 = chkLockOutonLockRotor.Checked
            .EnableMissingPhaseForR1011 = chkMissingPhase.Checked
            .EnableReversePhaseForR1011 = chkReversePhase.Checked
            ' The four lockout values use Val, so blank text becomes "0" instead of failing.
            .HighDischargeLineTemp = CStr(Val(txtHighDischargeLineTemperature.Text))
            .LockOutonLockRotor = CStr(Val(txtLockOutonLockRotor.Text))
            .MissingPhase = CStr(Val(txtMissingPhase.Text))
            .ReversePhase = CStr(Val(txtReversePhase.Text))
        End With
        Return objR1011Config
    End Function

    ''' <summary>
    ''' Write Configuration (module and lockout) in the ECT protocol: the lockout block is read from
    ''' the module, the screen values are packed into it, checked, and written back.
    ''' </summary>
    Private Sub WriteToModule_FunctionalConfig()
        Dim objR1011_New As New clsR1011
        Dim objR1011Config As clsR1011_Config
        Dim byteConfig() As Byte
        Dim strFlag As String
        Try
            ' All exits from here on pass through Finally, which restores the cursor and sets the
            ' button to the edit box's state.
            If _blnReadModBus(SelectedDeviceNo) = False Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If MessageBox.Show("Do you wish to update with new values?", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> DialogResult.Yes Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            btnWriteConfig.Enabled = False
            ' Sleep blocks the UI thread for one second before the device is contacted.
            Sleep(1000)

            objR1011Comm.DeviceAddress = SelectedDeviceNo
            ' The current block is read from the device first, so bytes the screen does not carry
            ' are written back with the values the device already holds.
            byteConfig = objR1011Comm.ReadConfig_Module_Lockout("")
            If byteConfig Is Nothing OrElse byteConfig.Length < 45 Then
                MessageBox.Show("Error in saving the information", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            objR1011Config = ConfigFromScreen_R1011()
            ' Byte 8 holds the enable bits, read by the decoder at Bin positions 7 (high discharge),
            ' 4 (locked rotor), 2 (missing phase) and 1 (reverse phase). The other bits are kept.
            strFlag = Bin(byteConfig(8))
            strFlag = Mid(strFlag, 1, 1) & IIf(chkReversePhase.Checked, "1", "0") & IIf(chkMissingPhase.Checked, "1", "0") & Mid(strFlag, 4, 1) & _
                      IIf(chkLockOutonLockRotor.Checked, "1", "0") & Mid(strFlag, 6, 2) & IIf(chkHighDischargeLineTemperature.Checked, "1", "0")
            ' CByte throws if the rebuilt value exceeds 255, and Catch logs it.
            byteConfig(8) = CByte(Bin2Dec(strFlag))

            ' A Nothing result ends the write with no message to the user.
            byteConfig = objR1011_New.Structure_ConfigId_Module_LockoutR1011_ToDevice(byteConfig, objR1011Config)
            If byteConfig Is Nothing Then Exit Sub
            ' Validation runs on the packed bytes, so limits are checked in device units, after
            ' halving and scaling.
            If Not Validate_R1011_Data(byteConfig) Then
                MessageBox.Show("Invalid Input! Please check Input Values.", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            objR1011Comm.InData = byteConfig
            objR1011Comm.DeviceAddress = SelectedDeviceNo
            ' A return of 0 is success. Only then are the sent and received frames kept in the
            ' module fields.
            If objR1011Comm.WriteConfig("") = 0 Then
                m_W_Tx_FunctionalConfig = objR1011Comm.InData
                m_W_Rx_FunctionalConfig = objR1011Comm.OutData
                MessageBox.Show("Configuration Values are updated Successfully.", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Error in saving the information", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            Me.Cursor = Cursors.Default
            btnWriteConfig.Enabled = chkEditValues.Checked
        End Try
    End Sub

    ''' <summary>
    ''' Write Configuration (module and lockout) in Standard Modbus: the screen values are checked
    ''' in the ECT layout, then sent as registers 118-154, 180-186 and 214.
    ''' </summary>
    Private Sub WriteToModule_StandardModbus_R1011()
        ' This packer is used only to validate the screen values in the ECT layout; its bytes are
        ' never sent.
        Dim objR1011_New As New clsR1011
        Dim objR1011_SModbus As New clsR1011_StandardModbus
        Dim objScreen, objRegisters As clsR1011_Config
        Dim byteCheck() As Byte
        Dim blnRead, blnUpdated As Boolean
        Try
            ' WritableModule names the device for the whole write and is cleared to 0 in Finally
            ' on every exit.
            WritableModule = SelectedDeviceNo
            If _blnReadModBus(SelectedDeviceNo) = False Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            objR1011_SModbus.DeviceAddress = SelectedDeviceNo
            If MessageBox.Show("Do you wish to update with new values?", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> DialogResult.Yes Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            btnWriteConfig.Enabled = False
            Sleep(1000)

            objScreen = ConfigFromScreen_R1011()
            ' A fresh 52-byte zero block is packed only so that Validate_R1011_Data can check the
            ' screen values.
            byteCheck = objR1011_New.Structure_ConfigId_Module_LockoutR1011_ToDevice(New Byte(51) {}, objScreen)
            If byteCheck Is Nothing Then Exit Sub
            If Not Validate_R1011_Data(byteCheck) Then
                MessageBox.Show("Invalid Input! Please check Input Values.", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The registers hold the raw values the Standard Modbus decoder reads: hundredths with
            ' the 70 offset for temperatures, tenths for minutes, hundredths for coefficients and
            ' voltage, and short cycling and open-circuit delay as shown.
            objRegisters = New clsR1011_Config
            With objRegisters
                .EXVControlType = objScreen.EXVControlType
                .EXVPositonForManualControl = objScreen.EXVPositonForManualControl
                ' For example, a coefficient of 1.25 becomes 125.
                .ProportionalityCoefficientSet = CStr(CInt(CDbl(objScreen.ProportionalityCoefficientSet) * 100))
                .IntegralCoefficientSet = CStr(CInt(CDbl(objScreen.IntegralCoefficientSet) * 100))
                .DifferentialCoefficientSet = CStr(CInt(CDbl(objScreen.DifferentialCoefficientSet) * 100))
                .PIDSampleTime = objScreen.PIDSampleTime
                ' For example, 40 °F becomes (40 + 70) × 100 = 11000, so -70 °F maps to 0.
                .PIDSetpointValueSet = CStr(CInt((CDbl(objScreen.PIDSetpointValueSet) + 70) * 100))
                ' For example, 2.5 minutes becomes 25.
                .MinONTime = CStr(CInt(CDbl(objScreen.MinONTime) * 10))
                .MinOFFTime = CStr(CInt(CDbl(objScreen.MinOFFTime) * 10))
                .DLTTripPoint = CStr(CInt((CDbl(objScreen.DLTTripPoint) + 70) * 100))
                .DLTResetTime = CStr(CInt((CDbl(objScreen.DLTResetTime) + 70) * 100))
                ' These two are read again from the boxes rather than from objScreen, which holds
                ' halved values, so the registers get the value as shown. CInt throws on blank
                ' text.
                .ShortCycling = CStr(CInt(txtShortCycling.Text))
                .OpenCircuitWarningDelayTime = CStr(CInt(txtOpenCircuitAlarmDelayTime.Text))
                ' This is already in hundredths from ConfigFromScreen_R1011.
                .LowVoltageTripSetPoint = objScreen.LowVoltageTripSetPoint
                .DLTWaitTime = objScreen.DLTWaitTime
                .EnableHighDischargeTemperatureForR1011 = objScreen.EnableHighDischargeTemperatureForR1011
                .EnableLockedRotorForR1011 = objScreen.EnableLockedRotorForR1011
                .EnableMissingPhaseForR1011 = objScreen.EnableMissingPhaseForR1011
                .HighDischargeLineTemp = objScreen.HighDischargeLineTemp
                .LockOutonLockRotor = objScreen.LockOutonLockRotor
                .MissingPhase = objScreen.MissingPhase
                .ReversePhase = objScreen.ReversePhase
                .UnloaderPeriod = objScreen.UnloaderPeriod
            End With

            WritableModule = SelectedDeviceNo
            ' The read must come before the chain because it replaces InData. Each builder then
            ' refills InData just before its own write.
            blnRead = objR1011_SModbus.ReadConfig_ModuleAndLockOutInfo_StandardModbus_R1011("")
            blnUpdated = False
            If blnRead Then
                ' AndAlso stops at the first False, so register groups already written stay
                ' written and later groups are skipped. Each block's frames go to a different pair
                ' of Tx/Rx fields.
                blnUpdated = objR1011_SModbus.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_R1011_1(objRegisters) _
                    AndAlso objR1011_SModbus.Write_Config_ModuleAndLockOutInfo_StandardModbus_R1011(m_W_Tx_ConfigMessage, m_W_Rx_ConfigMessage) _
                    AndAlso objR1011_SModbus.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_R1011_2(objRegisters) _
                    AndAlso objR1011_SModbus.Write_Config_ModuleAndLockOutInfo_StandardModbus_R1011(m_W_Tx_FunctionalConfig, m_W_Rx_FunctionalConfig) _
                    AndAlso objR1011_SModbus.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_R1011_3(objRegisters) _
                    AndAlso objR1011_SModbus.Write_Config_ModuleAndLockOutInfo_StandardModbus_R1011(m_W_Tx_WriteRequest, m_W_Rx_WriteResponse)
                ' The flag is set whenever the read succeeded, even if a step in the chain failed.
                blnWriteFlag = True
            End If
            ' A failed read leaves blnUpdated False, so the error message is shown.
            If blnUpdated Then
                MessageBox.Show("Configuration Values are updated Successfully.", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Error in saving the information", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            Me.Cursor = Cursors.Default
            btnWriteConfig.Enabled = chkEditValues.Checked
            WritableModule = 0
        End Try
    End Sub

    ''' <summary>
    ''' Command byte of the ECT command frame, most significant bit first: bit 7 clear history, bit
    ''' 6 remote reset (both from ORing), bit 5 compressor run (32).
    ''' </summary>
    Private Function CommandByte_R1011() As Byte
        Return CByte(Bin2Dec(ORing(Bin(IIf(chkCompressorRunStop.Checked, 32, 0)))))
    End Function

    ''' <summary>
    ''' Sets the command values from the command group. The capacity is sent only while its box is
    ''' ticked; otherwise the value from the device is kept.
    ''' </summary>
    Private Sub SetCommandValues_R1011()
        CompressorRunStatus = chkCompressorRunStop.Checked
        If chkCapacityRequest.Checked Then
            ' CByte rounds the spinner value and throws above 255.
            ModulationPercent = CByte(numModulationPercentage.Value)
        Else
            ' With the box unticked, the earlier capacity is resent rather than the spinner value.
            ModulationPercent = ModulationPercent_Initial
        End If
        ' UnloaderPeriod goes out only in the ECT command frame. The Standard Modbus command does
        ' not send it; that protocol carries it in register 214 during the config write.
        UnloaderPeriod = CByte(numUnloaderPeriod.Value)
    End Sub

    ''' <summary>
    ''' Write the command message (run/stop, capacity, remote reset, clear history) in the ECT
    ''' protocol.
    ''' </summary>
    Private Sub WriteToModule_Command()
        Try
            If _blnReadModBus(SelectedDeviceNo) = False Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to continue update operation?", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> DialogResult.Yes Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Values must be set before CommandByte_R1011 and the write read them.
            SetCommandValues_R1011()
            objR1011Comm.DeviceAddress = SelectedDeviceNo
            ' A return of 0 is success. Unlike the Standard Modbus command, no frames are kept
            ' here.
            If objR1011Comm.WriteCommand(CommandByte_R1011(), ModulationPercent, UnloaderPeriod, "") = 0 Then
                MessageBox.Show("Configuration Values are updated Successfully.", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Error in saving the information", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Write the command in Standard Modbus: run/stop and capacity to registers 208-212; remote
    ''' reset and clear history, when ticked, as the reset value in register 230 (bit 7 clear
    ''' history, bit 6 remote reset).
    ''' </summary>
    Private Sub WriteToModule_Command_StandardModbus()
        Dim objR1011_SModbus As New clsR1011_StandardModbus
        Dim blnUpdated As Boolean
        Try
            If _blnReadModBus(SelectedDeviceNo) = False Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to continue update operation?", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> DialogResult.Yes Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            SetCommandValues_R1011()
            objR1011_SModbus.DeviceAddress = SelectedDeviceNo
            ' Run status is sent as 1 or 0, and capacity as set by SetCommandValues_R1011.
            blnUpdated = objR1011_SModbus.WriteCommand_StandardModbus(CByte(IIf(CompressorRunStatus, 1, 0)), ModulationPercent, m_W_Tx_Command, m_W_Rx_Command)
            ' The reset write happens only after a successful command write and only if a reset
            ' box is ticked, so otherwise one frame is sent.
            If blnUpdated And (chkClearHistory.Checked Or chkRemoteReset.Checked) Then
                ' ORing starts from all zeros here, so the value holds only the reset bits, never
                ' the run bit.
                blnUpdated = objR1011_SModbus.WriteConfig_ResetInfo_StandardModbus_R1011(CByte(Bin2Dec(ORing("00000000"))))
            End If
            If blnUpdated Then
                MessageBox.Show("Configuration Values are updated Successfully.", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Error in saving the information", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
