' Fills the control's status, configuration and diagnosis screens for the device at the selected
' address, or clears a screen when the read flag _blnReadModBus for that address is False. Each
' UpdateUI method scans lstCoreR1011Device for the first entry whose status DeviceID parses to
' SelectedDeviceNo. It then copies one record group into text boxes and check boxes: status,
' configuration plus device, or debug information. Temperatures are passed through
' ConvertToCelsius when the caption of lblThermisterTemp contains "° C" and shown as read when it
' contains "° F". The methods also write shared state used elsewhere (CompressorRunStatus_Initial,
' ModulationPercent_Initial, WritableModule, blnEditMode), and each logs exceptions through
' clsErrorHandler.LogError instead of rethrowing.
Imports ErrorHandler
Imports ECTSerialPortComm

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Returns the status screen to its no-data state: text boxes blank, option check boxes
    ''' cleared, and the three alarm fields set to " NONE" instead of blank. UpdateUI_StatusR1011
    ''' calls it when the read flag for the selected address is False.
    ''' </summary>
    Public Sub Clear_StatusScreen()
        Try
            txtCompressorONOFF.Text = ""
            txtAlertStatus.Text = ""
            txtRelayStatus.Text = ""
            txtDemandInput.Text = ""
            txtSolenoid.Text = ""
            txtSolenoidWorkStatus.Text = ""
            txtSensorTemp.Text = ""
            txtCT1.Text = ""
            txtCT2.Text = ""
            txtRMS.Text = ""
            txtLRA.Text = ""
            txtPowerSupplyVoltage.Text = ""
            txtExvOpenPosition.Text = ""
            txtAnalogInpuVoltage.Text = ""
            txtMinimumCapacity.Text = ""
            txtCompressorRunningCapacity.Text = ""
            txtCapacityRequestedByAnalogInput.Text = ""
            ' Both boxes of each pair are unchecked here, while UpdateUI_StatusR1011 only checks
            ' one box per pair, so neither frequency nor voltage is marked until the next good
            ' read.
            chk110Volts.Checked = False
            chk208V.Checked = False
            chk50Hz.Checked = False
            chk60Hz.Checked = False
            chkTopCap.Checked = False
            chk250Valve.Checked = False
            txtAlarmDisplayed.Text = " NONE"
            txtActiveAlarm.Text = " NONE"
            txtWarning.Text = " NONE"
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the record's status DeviceID, converted with CInt, equals
    ''' SelectedDeviceNo; DeviceID "07" matches address 7. If the conversion throws, for example on
    ''' a blank DeviceID, the error is logged and the function ends without a Return, so VB yields
    ''' the default False.
    ''' </summary>
    Public Function SearchForSelectedDeviceID(ByVal objR1011 As clsCoreR1011_Device) As Boolean
        Try
            If CInt(objR1011.R1011_Status.DeviceID) = SelectedDeviceNo Then
                Return True
            End If
            Return False
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Copies the status record of the selected address into the status screen. If the read flag
    ''' for that address is False, the screen is cleared through Clear_StatusScreen. Otherwise the
    ''' fields are updated from the first matching list entry.
    ''' </summary>
    Public Sub UpdateUI_StatusR1011()

        Dim i As Integer
        Dim r1011_Model As String
        Dim blnStatus As Boolean
        r1011_Model = R1011Title
        ' The address label is set before the Try, so it changes even when the read fails; a
        ' numeric address such as 5 is padded by the "00" pattern to give "Address - 05(" followed
        ' by the title and ")".
        lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & "(" & r1011_Model & ")"
        Try
            ' A failed read clears the screen so values from an earlier poll do not remain on
            ' display.
            If Not _blnReadModBus(SelectedDeviceNo) Then Clear_StatusScreen() : Exit Sub
            ' blnStatus is reset before the search; its only use is to choose between the two
            ' caption sets for the winding-current fields.
            blnStatus = False
            ' With an empty list the screen keeps whatever it showed before; it is not cleared on
            ' this path.
            If lstCoreR1011Device.Count = 0 Then Exit Sub

            For i = 0 To lstCoreR1011Device.Count - 1
                ' Both sides go through Integer.Parse, so "05" and "5" both become 5 and match. A
                ' non-numeric DeviceID throws, which ends the whole update in the Catch with the
                ' remaining entries unchecked.
                If Integer.Parse(lstCoreR1011Device.Item(i).R1011_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then

                    With lstCoreR1011Device.Item(i).R1011_Status
                        '------------------------ Flag for changing BIT labels based on R1131 type -----------------------//
                        If .PhaseNo = 1 Or Val(.PhaseNo) = 3 Then blnStatus = True
                        If blnStatus Then
                            lblCT1.Text = "Start Winding Current (RMS):"
                            lblCT2.Text = "Run Winding Current (RMS):"
                            lblMaximumCurrent.Text = "Maximum Running Current (Start/Run)(RMS):"
                        Else
                            lblCT1.Text = "T1 Winding Current (RMS):"
                            lblCT2.Text = "T3 Winding Current (RMS):"
                            lblMaximumCurrent.Text = "Maximum Running Current (T1/T3)(RMS):"
                        End If
                        '-------------- CurrentCT1 ------------------//
                        txtCT1.Text = .CurrentCT1
                        '-------------- CurrentCT2 ------------------//
                        txtCT2.Text = .CurrentCT2
                        '-------------- AlertBeingDisplayed ------------------//
                        If .AlertBeingDisplayed = "" Then
                            ' A blank AlertBeingDisplayed shows "  None"; otherwise the text gets
                            ' the same two-space indent used for ActiveAlarm.
                            txtAlarmDisplayed.Text = "  None"
                        Else
                            txtAlarmDisplayed.Text = "  " & .AlertBeingDisplayed
                        End If
                        '-------------- DemandInput ------------------//
                        txtDemandInput.Text = .DemandInput
                        '-------------- CurrentLRA ------------------//
                        txtLRA.Text = .CurrentLRA
                        '-------------- ModuleVoltage ------------------//
                        txtPowerSupplyVoltage.Text = .ModuleVoltage
                        '-------------- RelayStatus ------------------//
                        txtRelayStatus.Text = .RelayStatus
                        '-------------- ActiveAlarm ------------------//
                        txtActiveAlarm.Text = "  " & .ActiveAlarm
                        '-------------- LineFrequency ------------------//
                        If .LineFrequency = "50" Then
                            ' Only the exact strings "50" and "60" touch the frequency boxes; any
                            ' other value leaves both boxes as the previous update or clear left
                            ' them.
                            chk50Hz.Checked = True
                            chk60Hz.Checked = False
                        ElseIf .LineFrequency = "60" Then
                            chk60Hz.Checked = True
                            chk50Hz.Checked = False
                        End If
                        '-------------- OperatingVoltage ------------------//
                        If .OperatingVoltage = "110" Then
                            ' "110" checks the 110 V box, and "208/230" or "230" checks the 208 V
                            ' box; any other text keeps the previous state of both boxes.
                            chk110Volts.Checked = True
                            chk208V.Checked = False
                        ElseIf .OperatingVoltage = "208/230" Or .OperatingVoltage = "230" Then
                            chk110Volts.Checked = False
                            chk208V.Checked = True
                        End If
                        '-------------- RMS ------------------//
                        txtRMS.Text = .RMS
                        '-------------- Alert Status ------------------//
                        If .Trip.ToLower.ToString = "yes" Then
                            ' Alert status takes the first match in a fixed priority: trip, then
                            ' lockout, then a warning containing "DLT", then a warning equal to "
                            ' NA" with two leading spaces, else NONE. Trip "Yes" with LockOut
                            ' "Yes" gives TRIP, because ToLower makes the test case-insensitive
                            ' and trip is tested first.
                            txtAlertStatus.Text = " TRIP"
                        ElseIf .LockOut.ToLower.ToString = "yes" Then
                            txtAlertStatus.Text = " LOCKOUT"
                        ElseIf .Warning.Contains("DLT") Then
                            txtAlertStatus.Text = " WARNING"
                        ElseIf .Warning = "  NA" Then
                            txtAlertStatus.Text = "NA"
                        Else
                            txtAlertStatus.Text = "NONE"
                        End If
                        '--------------  Compressor ON/OFF Status ------------------//
                        txtCompressorONOFF.Text = .CompressorStatus

                        If .CompressorStatus = "ON" Then
                            ' The running state is also kept in
                            ' mdlR1011Common.CompressorRunStatus_Initial, and only the exact text
                            ' "ON" counts as running, so "On" sets it False.
                            mdlR1011Common.CompressorRunStatus_Initial = True
                        Else
                            mdlR1011Common.CompressorRunStatus_Initial = False
                        End If
                        '--------------  Valve @ 193 ------------------//
                        If .Thermistor_193F = True Then
                            ' chk250Valve simply mirrors the Thermistor_193F flag of the record.
                            chk250Valve.Checked = True
                        Else
                            chk250Valve.Checked = False
                        End If

                        '--------------  Top Cap ------------------
                        If .Thermistor_TopCap = True Then
                            ' chkTopCap mirrors Thermistor_TopCap in the same way.
                            chkTopCap.Checked = True
                        Else
                            chkTopCap.Checked = False
                            If .Thermistor_193F = True Then
                            Else
                            End If

                        End If

                        '--------------  temperature (Thermistor) ------------------//
                        If Not .TempDLT.Trim = "" AndAlso .TempDLT > -10 Then
                            If lblThermisterTemp.Text.Contains("° C") Then
                                If Not .TempDLT.Trim = "" Then
                                    txtSensorTemp.Text = ConvertToCelsius(.TempDLT)
                                End If
                            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                                txtSensorTemp.Text = .TempDLT
                            End If

                        Else
                            txtSensorTemp.Text = "NONE"
                        End If
                        '--R1011_STATUS_SCRREN   
                        '--------------  solenoid ------------------//
                        txtSolenoid.Text = .Solenoid
                        '--------------  solenoid healthy status ------------------//
                        txtSolenoidWorkStatus.Text = .SolenoidWorkStatus
                        '--------------  solenoid action status ------------------//
                        txtExvOpenPosition.Text = .EXVOpenPosition
                        '--------------  analog to voltage value ------------------//
                        txtAnalogInpuVoltage.Text = .AnalogInputVoltageValue
                        '--------------  minimum capacity value ------------------//
                        txtMinimumCapacity.Text = .MinimumCapacity
                        '--------------  compressor running capacity value ------------------//
                        txtCompressorRunningCapacity.Text = .CompressorRunningCapacity
                        ' The running capacity is also stored in ModulationPercent_Initial, state
                        ' shared beyond this method.
                        ModulationPercent_Initial = .CompressorRunningCapacity
                        '--------------  capacity requested by analog input ------------------//
                        txtCapacityRequestedByAnalogInput.Text = .CapacityRequestedByAnalogInput
                        '-------------- Warning ------------------//
                        txtWarning.Text = .Warning

                    End With


                    ' Stopping at the first match means a later entry with the same DeviceID is
                    ' never shown.
                    Exit For
                Else
                End If
            Next
            ' Me.Update repaints the invalidated parts of the control at once, so the new values
            ' appear before the caller continues.
            Me.Update()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the configuration and device records of the selected address into the configuration
    ''' screen. Nothing happens while chkEditValues is checked, so a poll does not overwrite values
    ''' being edited. A failed read clears both screens, and after a full pass or a logged error
    ''' WritableModule is reset to 0.
    ''' </summary>
    Public Sub UpdateUI_ConfigIDR1011()
        Dim i As Integer
        Dim strBaudRate As String

        ' This exit lies outside the Try and, like the Exit Sub calls below, skips the
        ' WritableModule reset at the end.
        If chkEditValues.Checked = True Then Exit Sub
        Try
            ' A failed read clears the configuration and device screens together.
            If Not _blnReadModBus(SelectedDeviceNo) Then Clear_ConfigScreen() : Clear_DeviceScreen() : Exit Sub

            If lstCoreR1011Device.Count = 0 Then Exit Sub

            For i = 0 To lstCoreR1011Device.Count - 1
                If Integer.Parse(lstCoreR1011Device.Item(i).R1011_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    With lstCoreR1011Device.Item(i).R1011_Config
                        ' The check box takes the record's EditConfigurationInfo flag. While that
                        ' flag is True, the configuration fields keep their current text and only
                        ' the communication settings and device fields are refreshed. Because
                        ' chkEditValues is then checked, the next call returns at the top.
                        chkEditValues.Checked = .EditConfigurationInfo
                        If .EditConfigurationInfo = False Then
                            '-------------- models Number-------------------//
                            txtCompressorModelNo.Text = Trim(.ModelNumber)
                            '-------------- serial Number ------------------//
                            If Not (.SerialNumber Is Nothing) Then
                                txtCompressorSerialNumber.Text = Trim(.SerialNumber.Trim) & ""
                            End If
                            '-------------- ModulePartNumber ------------------//
                            txtModulePartNumber.Text = Trim(.ModulePartNumber)
                            '-------------- ModuleSerialNumber ------------------//
                            txtModuleSerialNumber.Text = Trim(.ModuleSerialNumber)
                            '-------------- DLT wait time DLTWaitTime ------------------//
                            txtDLTWaittime.Text = .DLTWaitTime.Trim
                            '-------------- OpenCircuitWarningDelayTime CLR1 Alarm Delay Time) ------------------//
                            txtOpenCircuitAlarmDelayTime.Text = .OpenCircuitWarningDelayTime.Trim
                            '-------------- LowVoltageTripSetPoint CLR2 Alarm Initial Set Point) ------------------//
                            txtLowVoltageTripSetPoint.Text = .LowVoltageTripSetPoint.Trim
                            '-------------- DLT TRIP Point ------------------//
                            If lblThermisterTemp.Text.Contains("° C") Then
                                ' In Celsius mode a blank trip or reset value leaves its box
                                ' unchanged, while in Fahrenheit mode the trimmed values are
                                ' copied even when blank. The DLTResetTime value is what fills
                                ' txtDLTSetPoint.
                                If Not .DLTTripPoint.Trim = "" Then
                                    txtDLTTripPoint.Text = ConvertToCelsius(.DLTTripPoint.Trim)
                                End If
                                If Not .DLTResetTime.Trim = "" Then
                                    txtDLTSetPoint.Text = ConvertToCelsius(.DLTResetTime.Trim)
                                End If
                            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                                txtDLTTripPoint.Text = .DLTTripPoint.Trim
                                txtDLTSetPoint.Text = .DLTResetTime.Trim
                            End If
                            '-------------- Short Cycling Time ------------------//
                            txtShortCycling.Text = .ShortCycling.Trim
                            '-------------- UnloaderPeriod (Unloader Period Set) --By Default = "14" :ReadOnly--------------//
                            numUnloaderPeriod.Value = .UnloaderPeriod
                            '-------------- temperature (Thermistor) ------------------//
                            txtMinOnTime.Text = .MinONTime.Trim
                            txtMinOffTime.Text = .MinOFFTime.Trim
                            If lblThermisterTemp.Text.Contains("° C") Then
                                ' An empty or "NA" set point or reset point is copied as it is
                                ' instead of being passed to ConvertToCelsius, so "NA" shows
                                ' unchanged in either unit.
                                If Not .TemperatureSetPoint.Trim = "" And Not .TemperatureSetPoint.Trim = "NA" Then
                                    txtTempSetPoint.Text = ConvertToCelsius(.TemperatureSetPoint.Trim)
                                Else
                                    txtTempSetPoint.Text = .TemperatureSetPoint.Trim
                                End If

                                If Not .TemperatureResetPoint.Trim = "" And Not .TemperatureResetPoint.Trim = "NA" Then
                                    txtTempResetPoint.Text = ConvertToCelsius(.TemperatureResetPoint.Trim)
                                Else
                                    txtTempResetPoint.Text = .TemperatureResetPoint.Trim
                                End If
                            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                                txtTempSetPoint.Text = .TemperatureSetPoint.Trim
                                txtTempResetPoint.Text = .TemperatureResetPoint.Trim
                            End If

                            '-------------- DebounceTimeAboveSetpointBeforeTakingAction ------------------//
                            txtDebounceTimeAboveSetPoint.Text = .DebounceTimeAboveSetpointBeforeTakingAction
                            '-------------- DebounceTimeCompressorIsBelowResetSetpoint ------------------//
                            txtDebounceTimeBelowResetpoint.Text = .DebounceTimeCompressorIsBelowResetSetpoint
                            '-------------- ProportionalityCoefficientSet  ------------------//
                            chkEXVPositionForManualControl.Checked = .EXVControlType
                            ' The manual EXV position is filled whether or not
                            ' chkEXVPositionForManualControl, which takes EXVControlType, ends up
                            ' checked.
                            txtEXVPositionForManualControl.Text = .EXVPositonForManualControl
                            txtProportionalityCoeffiecientSet.Text = .ProportionalityCoefficientSet
                            '-------------- IntegralCoefficientSet  ------------------//
                            txtIntegralCoeffiecientSet.Text = .IntegralCoefficientSet
                            '-------------- DifferentialCoefficientSet  ------------------//
                            txtDiffrentialCoeffiecientSet.Text = .DifferentialCoefficientSet
                            '-------------- PIDSampleTime------------------//
                            txtPIDSampleTime.Text = .PIDSampleTime

                            ' Direction text maps to the combo index: "Negative" gives 0,
                            ' "Positive" gives 1, and any other text, including a different letter
                            ' case, gives -1, which clears the selection.
                            If .PIDDirectionsoftheMovement = "Negative" Then
                                cmbPIDDirectionsOfTheMovement.SelectedIndex = 0
                            ElseIf .PIDDirectionsoftheMovement = "Positive" Then
                                cmbPIDDirectionsOfTheMovement.SelectedIndex = 1
                            Else
                                cmbPIDDirectionsOfTheMovement.SelectedIndex = -1
                            End If


                            '-------------- PIDSetpointValueSet------------------//
                            If lblThermisterTemp.Text.Contains("° C") Then
                                ' As with the DLT points, a blank PID setpoint leaves the box
                                ' unchanged in Celsius mode.
                                If Not .PIDSetpointValueSet.Trim = "" Then
                                    txtPIDSetpointValueSet.Text = ConvertToCelsius(.PIDSetpointValueSet)
                                End If
                            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                                txtPIDSetpointValueSet.Text = .PIDSetpointValueSet
                            End If

                            '================================= Status ==================================//
                            If .EnableHighDischargeTemperatureForR1011 = False Then
                                chkHighDischargeLineTemperature.Checked = False
                                txtHighDischargeLineTemperature.Text = "0"
                            Else
                                chkHighDischargeLineTemperature.Checked = True
                                txtHighDischargeLineTemperature.Text = .HighDischargeLineTemp.Trim
                            End If
                            txtHighDischargeLineTemperature.Enabled = chkHighDischargeLineTemperature.Checked
                            '-------------- Display the LocketRotor ------------------//
                            If .EnableLockedRotorForR1011 = False Then
                                chkLockOutonLockRotor.Checked = False
                                txtLockOutonLockRotor.Text = "0"
                            Else
                                chkLockOutonLockRotor.Checked = True
                                txtLockOutonLockRotor.Text = .LockOutonLockRotor.Trim
                            End If
                            txtLockOutonLockRotor.Enabled = chkLockOutonLockRotor.Checked
                            '-------------- Display the MissingPhase ------------------//
                            If .EnableMissingPhaseForR1011 = False Then
                                chkMissingPhase.Checked = False
                                txtMissingPhase.Text = "0"
                            Else
                                chkMissingPhase.Checked = True
                                txtMissingPhase.Text = .MissingPhase.Trim
                            End If
                            txtMissingPhase.Enabled = chkMissingPhase.Checked
                            '-------------- Display the ReversePhase ------------------//
                            If .EnableReversePhaseForR1011 = False Then
                                chkReversePhase.Checked = False
                                txtReversePhase.Text = "0"
                            Else
                                chkReversePhase.Checked = True
                                txtReversePhase.Text = .ReversePhase.Trim
                            End If
                            ' Unlike the three protections above, the reverse-phase value stays
                            ' read-only whatever its check box shows.
                            txtReversePhase.Enabled = False
                            '========================================================================//
                        End If
                        ' strBaudRate is built from the port settings outside the
                        ' EditConfigurationInfo branch and is used in the device block below. Only
                        ' 9600 or 19200 with None, Odd or Even parity produce text; for example,
                        ' 19200 with Even gives "Baud Rate = 19200 ; Parity = Even". Any other
                        ' combination leaves it empty and blanks txtCommSettings.
                        strBaudRate = ""
                        If PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then

                            strBaudRate = "Baud Rate = 9600 ; Parity = None"

                        ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
                            strBaudRate = "Baud Rate = 9600 ; Parity = Odd"

                        ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then
                            strBaudRate = "Baud Rate = 9600 ; Parity = Even"

                        ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then

                            strBaudRate = "Baud Rate = 19200 ; Parity = None"

                        ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
                            strBaudRate = "Baud Rate = 19200 ; Parity = Odd"

                        ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then

                            strBaudRate = "Baud Rate = 19200 ; Parity = Even"
                        End If 'PortCommunication.BaudRate

                    End With
                    ' Product name, product code and firmware come from R1011_Device of the same
                    ' list entry; name and code get two leading spaces.
                    With lstCoreR1011Device.Item(i).R1011_Device
                        '-------------- product Name ------------------//
                        txtProductName.Text = "  " & .ProductName
                        '-------------- Product Code ------------------//
                        txtProductCode.Text = "  " & .ProductCode
                        '-------------- Baud Rate ------------------//
                        txtCommSettings.Text = strBaudRate
                        '-------------- Firmware Version ------------------//
                        txtFirmwareVer.Text = .FirmwareVersion

                    End With
                    Exit For
                Else

                End If
            Next

            ' Repaints at once, as in the status update.
            Me.Update()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
        ' Reached after the loop or after a logged error, but not after any of the early Exit Sub
        ' statements above.
        WritableModule = 0
    End Sub
    '-------------------------------------------------------------------//

    Public Sub Clear_ConfigScreen()
        ' Blanks every configuration text box, deselects the PID direction with index -1 and
        ' unchecks all option boxes; the Enabled state set on the protection value boxes is not
        ' changed here.
        Try
            txtCompressorModelNo.Text = ""
            txtCompressorSerialNumber.Text = ""
            txtModulePartNumber.Text = ""
            txtModuleSerialNumber.Text = ""
            txtFirmwareVer.Text = ""
            txtCommSettings.Text = ""
            txtDLTWaittime.Text = ""
            txtOpenCircuitAlarmDelayTime.Text = ""
            txtLowVoltageTripSetPoint.Text = ""
            txtShortCycling.Text = ""
            txtDLTTripPoint.Text = ""
            txtDLTSetPoint.Text = ""
            txtMinOnTime.Text = ""
            txtMinOffTime.Text = ""
            txtTempSetPoint.Text = ""
            txtTempResetPoint.Text = ""
            txtDebounceTimeAboveSetPoint.Text = ""
            txtDebounceTimeBelowResetpoint.Text = ""
            txtProportionalityCoeffiecientSet.Text = ""
            txtIntegralCoeffiecientSet.Text = ""
            txtDiffrentialCoeffiecientSet.Text = ""
            txtPIDSampleTime.Text = ""

            cmbPIDDirectionsOfTheMovement.SelectedIndex = -1
            txtPIDSetpointValueSet.Text = ""
            chkEXVPositionForManualControl.Checked = False
            txtEXVPositionForManualControl.Text = ""
            txtHighDischargeLineTemperature.Text = ""
            txtMissingPhase.Text = ""
            txtLockOutonLockRotor.Text = ""
            txtReversePhase.Text = ""
            chkHighDischargeLineTemperature.Checked = False
            chkMissingPhase.Checked = False
            chkLockOutonLockRotor.Checked = False
            chkReversePhase.Checked = False
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub ConfigSelected()
        ' Because this goes straight to UpdateUI_ConfigIDR1011, it also returns at once while
        ' chkEditValues is checked.
        UpdateUI_ConfigIDR1011()

    End Sub

    Private Sub DiagnosisInfoSelected()

        ' ActivateUI keeps its default False here, so ActiveDeviceUIDesign_R1011 is not called on
        ' this path.
        UpdateUI_DiagnosisInfoR1011()
    End Sub


    Public Sub Clear_DiagnosisScreen()
        ' Blanks the diagnosis text boxes, including the twelve rolling-average boxes, when the
        ' selected address has no good read.
        Try

            txtDLTRawReading.Text = ""
            txtAnalogInputRawReading.Text = ""
            txtLineFreqDiag.Text = ""
            txtPilotVoltage.Text = ""
            txtCT1Current.Text = ""
            txtCT3Current.Text = ""

            txtMCLRReset.Text = ""
            txtBORReset.Text = ""
            txtRIReset.Text = ""
            txtWDTResetInformation.Text = ""
            txtStackOverflow.Text = ""
            txtStackUnderFlow.Text = ""
            txtCRCErrors.Text = ""
            txtFraingErrors.Text = ""
            txtOverburnErrors.Text = ""

            txtCommBoardDipSwitch.Text = ""
            txtSpare.Text = ""
            txtLogicBoardDipSwitch.Text = ""
            txtCommBoardDipSwitch.Text = ""

            txtRollingAverageBuffer0.Text = ""
            txtRollingAverageBuffer1.Text = ""
            txtRollingAverageBuffer2.Text = ""
            txtRollingAverageBuffer3.Text = ""
            txtRollingAverageBuffer4.Text = ""
            txtRollingAverageBuffer5.Text = ""
            txtRollingAverageBuffer6.Text = ""
            txtRollingAverageBuffer7.Text = ""
            txtRollingAverageBuffer8.Text = ""
            txtRollingAverageBuffer9.Text = ""
            txtRollingAverageBuffer10.Text = ""
            txtRollingAverageBuffer11.Text = ""
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the diagnosis screen from R1011_DebugInfo of the selected address. With ActivateUI
    ''' True it first calls ActiveDeviceUIDesign_R1011. blnEditMode is set False before the read
    ''' flag is checked, so a failed read also leaves edit mode off. Unlike the other two update
    ''' methods, this one ends without Me.Update.
    ''' </summary>
    Public Sub UpdateUI_DiagnosisInfoR1011(Optional ByVal ActivateUI As Boolean = False)

        Dim i As Integer
        Try
            If ActivateUI = True Then ActiveDeviceUIDesign_R1011()
            blnEditMode = False

            If Not _blnReadModBus(SelectedDeviceNo) Then Clear_DiagnosisScreen() : Exit Sub

            ' An empty list keeps the values already on the diagnosis screen.
            If lstCoreR1011Device.Count = 0 Then Exit Sub

            For i = 0 To lstCoreR1011Device.Count - 1
                ' Matching uses the same Integer.Parse comparison as the status update, and the
                ' first match wins.
                If Integer.Parse(lstCoreR1011Device.Item(i).R1011_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then


                    With lstCoreR1011Device.Item(i).R1011_DebugInfo
                        '-------------- DLTRawReading ------------------//
                        txtDLTRawReading.Text = .DLTRawReading
                        '-------------- AnalogInputRawReading ------------------//
                        txtAnalogInputRawReading.Text = .AnalogInputRawReading
                        '-------------- Line Frequency ------------------//
                        txtLineFreqDiag.Text = .LineFrequency
                        '-------------- PilotVoltage ------------------//
                        txtPilotVoltage.Text = .PilotVoltage
                        '-------------- CurrentCT1-------------------//
                        txtCT1Current.Text = .CT1Current
                        '-------------- CurrentCT3-------------------//
                        txtCT3Current.Text = .CT3Current
                        '-------------- MCLRReset ------------------//
                        txtMCLRReset.Text = .MCLRReset
                        '-------------- BORReset ------------------//
                        txtBORReset.Text = .BORReset
                        '-------------- RIReset ------------------//
                        txtRIReset.Text = .RIReset
                        '-------------- WDT Reset Information ------------------//
                        txtWDTResetInformation.Text = .WDTReset
                        '-------------- Stack Over Flow Reset ------------------//
                        txtStackOverflow.Text = .StackOverFlowReset
                        '-------------- Stack UnderFlow Reset ------------------//
                        txtStackUnderFlow.Text = .StackUnderFlowReset
                        '-------------- CRCErrors ------------------//
                        txtCRCErrors.Text = .CRCErrors
                        '-------------- FramingErrors ------------------//
                        txtFraingErrors.Text = .FramingErrors
                        '-------------- OverrunErrors ------------------//
                        txtOverburnErrors.Text = .OverrunErrors
                        '-------------- UnknownReset ------------------//
                        txtUnKnownReset.Text = .UnknownReset
                        '-------------- Spare ------------------//
                        txtSpare.Text = .Spare
                        '-------------- Logic Board Dip Switch Configuration ------------------//
                        txtLogicBoardDipSwitch.Text = "SWITCH " & .LogicBoardDipSwitch
                        '-------------- Comm Board Dip Switch Configuration ------------------//
                        txtCommBoardDipSwitch.Text = "SWITCH " & .CommBoardDipSwitch
                        '----------------------------- RollingAverageBuffers -------------------------------//
                        txtRollingAverageBuffer0.Text = .RollingAverageBuffer(0).ToString
                        ' RollingAverageBuffer is read at indexes 0 to 11, so it must hold at
                        ' least twelve items. A shorter buffer throws and the error is logged,
                        ' while the boxes written before the failure keep their new values.
                        txtRollingAverageBuffer1.Text = .RollingAverageBuffer(1).ToString
                        txtRollingAverageBuffer2.Text = .RollingAverageBuffer(2).ToString
                        txtRollingAverageBuffer3.Text = .RollingAverageBuffer(3).ToString
                        txtRollingAverageBuffer4.Text = .RollingAverageBuffer(4).ToString
                        txtRollingAverageBuffer5.Text = .RollingAverageBuffer(5).ToString
                        txtRollingAverageBuffer6.Text = .RollingAverageBuffer(6).ToString
                        txtRollingAverageBuffer7.Text = .RollingAverageBuffer(7).ToString
                        txtRollingAverageBuffer8.Text = .RollingAverageBuffer(8).ToString
                        txtRollingAverageBuffer9.Text = .RollingAverageBuffer(9).ToString
                        txtRollingAverageBuffer10.Text = .RollingAverageBuffer(10).ToString
                        txtRollingAverageBuffer11.Text = .RollingAverageBuffer(11).ToString
                    End With
                    Exit For
                Else

                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub



    ''' <summary>
    ''' pnlLED is visible only while chkLED is checked; the next three handlers apply the same rule
    ''' to the relay, valve and EXV open-position panels.
    ''' </summary>
    Private Sub chkLED_CheckedChanged(sender As Object, e As EventArgs) Handles chkLED.CheckedChanged
        Try

            If chkLED.Checked = True Then
                pnlLED.Visible = True
            Else
                pnlLED.Visible = False
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub chkEnableRelay_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableRelay.CheckedChanged
        Try
            ' pnlRelay follows chkEnableRelay.
            If chkEnableRelay.Checked = True Then
                pnlRelay.Visible = True
            Else
                pnlRelay.Visible = False
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub chkValvePosition_CheckedChanged(sender As Object, e As EventArgs) Handles chkValvePosition.CheckedChanged
        Try
            ' pnlValve follows chkValvePosition.
            If chkValvePosition.Checked = True Then
                pnlValve.Visible = True
            Else
                pnlValve.Visible = False
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub chkEXVOpenPosition_CheckedChanged(sender As Object, e As EventArgs) Handles chkEXVOpenPosition.CheckedChanged
        Try
            ' Hiding a panel only changes its visibility; the values inside it stay as they were.
            If chkEXVOpenPosition.Checked = True Then
                pnlEXVOpenPosition.Visible = True
            Else
                pnlEXVOpenPosition.Visible = False
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub


End Class
