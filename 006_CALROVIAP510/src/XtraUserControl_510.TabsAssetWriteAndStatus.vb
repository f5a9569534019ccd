' Handles tab switching, the asset-identity write button, and the Status and Configuration screens
' for the selected P510 module, along with unit-label and temperature-conversion helpers. A tab
' change picks a refresh routine by the page caption. The refresh routines find the entry in
' lstCoreP510Device whose status DeviceID matches SelectedDeviceNo and copy its values into the
' controls. The write handler reads the device first, copies four asset text boxes into a config
' object, and writes through the standard Modbus or the ECT Modbus path, chosen by module-wide
' flags. WritableModule and WriteCommandInitialized are shared flags that are set during a write
' and reset in Finally.
Option Strict Off
Imports ECTSerialPortComm
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports ErrorHandler


Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Dispatch keys on the trimmed caption of the page being switched to, before the switch
    ''' completes, so renaming a tab caption stops its refresh. Pages with any other caption run
    ''' nothing here.
    ''' </summary>
    Private Sub XtraTabControl_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles XtraTabControl.SelectedPageChanging
        If e.Page.Text.Trim = "Configuration" Then
            ConfigSelected()
        ElseIf e.Page.Text.Trim = "Device Info" Then
            DeviceInfoSelected()
        ElseIf e.Page.Text.Trim = "Device History" Then
            ' The history page refreshes both the event history and the alarm history, in that
            ' order.
            HistorySelected()
            AlarmHistorySelected()

        ElseIf e.Page.Text.Trim = "Data Logging" Then
            ' Datalog settings are updated before the datalog view is loaded.
            UpdateDatalogSettings()
            DataLogSelected()

        ElseIf e.Page.Text.Trim = "Diagnosis" Then
            DiagnosisInfoSelected()
        ElseIf e.Page.Text.Trim = "Status" Then
            ' The current PasswordEntered is passed back in, so StatusSelected stores it again and
            ' re-decides whether the Diagnosis tab is visible.
            StatusSelected(PasswordEntered)
        ElseIf e.Page.Text.Trim = "Technical Information" Then
            UpdateUI_TechnicalInformationP510()
        End If

    End Sub

    ''' <summary>
    ''' Writes the module part number, module serial number, compressor model number and compressor
    ''' serial number to the selected module after a Yes/No prompt. The device is read first: on the
    ''' standard path the read result gates every write, and on the ECT path the read bytes become
    ''' the buffer that the new fields are laid over.
    ''' </summary>
    Private Sub btnWriteLockOutEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteLockOutEnable.Click
        Try
            Dim blnStatus As Boolean = False
            ' Held True for the whole handler and cleared in Finally, which also runs on each Exit
            ' Sub inside the Try.
            WriteCommandInitialized = True
            Dim objP510Config As New clsP510_Config
            Dim objP510 As New clsP510
            Dim objP510Modbus As New clsP510_StandardModbus
            Dim rsltAddress As DialogResult
            Dim Status As Boolean = False
            Dim strMsgCaption As String = ""

            ' The caption is set only for P510, so for any other device the dialog title starts
            ' with just " - " and the address.
            If SelectedDevice = "P510" Then
                strMsgCaption = P510Title
            End If

            ' A False entry for this address means the module is treated as absent, so the handler
            ' stops before any prompt or bus traffic.
            If _blnReadModBus(SelectedDeviceNo) = False Then

                ' Format pads the address to two digits, so address 5 appears as "05".
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", strMsgCaption & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            rsltAddress = MessageBox.Show("Do you wish to update with new values?", strMsgCaption & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
            ' The wait cursor is set before the answer is checked, so the No branch below has to
            ' restore it.
            Me.Cursor = Cursors.WaitCursor

            If rsltAddress = DialogResult.Yes Then
                ' WritableModule holds the selected address while the write is in progress and
                ' returns to 0 on every exit.
                WritableModule = SelectedDeviceNo
                btnWriteLockOutEnable.Enabled = False
                ' Blocks the UI thread for one second before the device is read.
                Threading.Thread.Sleep(1000)
                WritableModule = SelectedDeviceNo
                ' The protocol flags choose the path. If neither flag is set, nothing is read or
                ' written and no result message appears.
                If mdlP510Common.StandardModbus Then
                    If SelectedDevice = "P510" Then
                        objP510Modbus.DeviceAddress = SelectedDeviceNo
                        ' Status from this read gates all four writes below, so a failed read
                        ' leads straight to the error message.
                        Status = objP510Modbus.ReadConfig_AssetInfo_StandardModbus_P510("") ''Reading the Device
                    End If
                ElseIf mdlP510Common.ECTModbus Then
                    If SelectedDevice = "P510" Then
                        objP510Comm.DeviceAddress = SelectedDeviceNo '' Assigning address for the usage
                    End If
                    ' The ECT read result is not checked here. The response in OutData becomes the
                    ' base buffer for the write.
                    objP510Comm.ReadConfig("") ''Reading the Device
                    ' ReDim gives InData an upper bound of OutData.Length, one element more than
                    ' OutData. It is reassigned before the write.
                    ReDim objP510Comm.InData(objP510Comm.OutData.Length)
                    objP510.InData = objP510Comm.OutData
                End If

                If SelectedDevice = "P510" Then

                    ' Text box contents are copied as typed, without trimming or validation.
                    ' Conversion to bytes happens in the StructureToDevice calls.
                    objP510Config.ModulePartNumber = txtModulePartNumber.Text
                    objP510Config.ModuleSerialNumber = txtModuleSerialNumber.Text
                    objP510Config.ModelNumber = txtCompressorModelNo.Text
                    objP510Config.SerialNumber = txtCompressorSerialNumber.Text

                    If mdlP510Common.StandardModbus Then

                        Dim blnWritten As Boolean = False

                        If Status Then
                            ' Each field is converted and written as its own Modbus write, in this
                            ' order: model number, serial number, module part number, module
                            ' serial number. Each later write runs only after the previous write
                            ' succeeded.
                            blnStatus = objP510Modbus.StructureToDevice_CompressorModelNumber(objP510Config) ''''Converting the data from the object to bytes
                            If blnStatus Then
                                blnWritten = objP510Modbus.Write_Config_AssetInfo_StandardModbus_P510() ''''Writing to the Device
                            End If
                            ' And does not short-circuit, so each StructureToDevice call still
                            ' runs after a failed write. Only the following write is skipped, and
                            ' blnWritten stays False from then on.
                            blnStatus = blnWritten And objP510Modbus.StructureToDevice_CompressorSerialNumber(objP510Config) ''''Converting the data from the object to bytes
                            If blnStatus Then
                                blnWritten = objP510Modbus.Write_Config_AssetInfo_StandardModbus_P510() ''''Writing to the Device
                            End If

                            blnStatus = blnWritten And objP510Modbus.StructureToDevice_ModulePartNumber(objP510Config)
                            If blnStatus Then
                                blnWritten = objP510Modbus.Write_Config_AssetInfo_StandardModbus_P510() ''Writing to the Device
                            End If
                            blnStatus = blnWritten And objP510Modbus.StructureToDevice_ModuleSerialNumber(objP510Config)
                            If blnStatus Then
                                blnWritten = objP510Modbus.Write_Config_AssetInfo_StandardModbus_P510() ''''Writing to the Device
                            End If
                        End If
                        ' Success needs both the last conversion and the last write to be True. If
                        ' the read failed, both stay False and the error message is shown.
                        If blnWritten And blnStatus Then
                            MessageBox.Show("Configuration Values are updated Successfully.", mdlP510Common.P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Error in saving the information", mdlP510Common.P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    ElseIf mdlP510Common.ECTModbus Then
                        ' OutData is reapplied as the base so that Structure_ConfigIdP510_ToDevice
                        ' lays the asset fields over the bytes just read. The result is then
                        ' handed to the comm object as the outgoing data.
                        objP510.InData = objP510Comm.OutData
                        objP510.Structure_ConfigIdP510_ToDevice(objP510Config) '' Converting the data from the object to bytes
                        objP510Comm.InData = objP510.InData
                        objP510Comm.DeviceAddress = SelectedDeviceNo '' Assigning the address for the Write Config - ID Command
                        ' A return of 0 counts as success; any other value shows the error
                        ' message.
                        If (objP510Comm.WriteConfig_Asset("") = 0) Then ''Writing to the Device
                            MessageBox.Show("Configuration Values are updated Successfully.", mdlP510Common.P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Error in saving the information", mdlP510Common.P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Me.Cursor = Cursors.Default
                    WritableModule = 0
                End If
            Else
                ' On No, state is reset and the handler leaves. The button was never disabled on
                ' this path.
                WritableModule = 0
                Me.Cursor = Cursors.Default

                Exit Sub
            End If
            ' Reached after any completed attempt, successful or not, so the button is re-enabled
            ' either way.
            btnWriteLockOutEnable.Enabled = True
            btnWriteLockOutEnable.Focus()
            WritableModule = 0
            Exit Sub
        Catch ex As Exception
            ' Exceptions are only logged, not shown to the user. Cursor and button are restored
            ' here because the normal restore lines were skipped.
            LogError(ex)
            Me.Cursor = Cursors.Default
            btnWriteLockOutEnable.Enabled = True
        Finally
            ''''Resets to initialized state
            WritableModule = 0
            WriteCommandInitialized = False
        End Try
    End Sub


    ''' <summary>
    ''' Stores the password in both the control field and mdlP510Common.Password, and unticks the
    ''' edit checkbox. The Diagnosis tab is shown only when the password converts to the number 1,
    ''' for example "1" or "1.0"; an empty password hides it. A non-numeric password makes CDbl
    ''' throw, which is logged and skips the status refresh.
    ''' </summary>
    Sub StatusSelected(ByVal strPassword As String)
        Try
            chkEditValues.Checked = False
            PasswordEntered = strPassword
            mdlP510Common.Password = strPassword
            If PasswordEntered <> "" Then
                If CDbl(PasswordEntered) = 1 Then
                    XtratbDiagnosis.PageVisible = True
                Else
                    XtratbDiagnosis.PageVisible = False
                End If
            Else
                XtratbDiagnosis.PageVisible = False
            End If
            ' Only P510 has a status refresh.
            If SelectedDevice = "P510" Then
                UpdateUI_StatusP510()
            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks every status text and unticks every status checkbox. Used when the selected module
    ''' has not been read.
    ''' </summary>
    Sub Clear_StatusScreen()
        Try
            txtCompressorONOFF.Text = ""
            txtAlertStatus.Text = ""
            txtLockOut.Text = ""
            txtDemandInput.Text = ""
            txtRelayStatus.Text = ""
            txtDLTTemp.Text = ""
            lblSensorTemp.Text = ""
            txtCT1.Text = ""
            txtCT2.Text = ""
            txtRMS.Text = ""
            txtLRA.Text = ""
            txtPowerSupplyVoltage.Text = ""
            txtAlarmDisplayed.Text = ""
            txtActiveAlarm.Text = ""

            chk110Volts.Checked = False
            chk50Hz.Checked = False
            chk208V.Checked = False
            chk60Hz.Checked = False
            chk193Valve.Checked = False 'Changes for ION-818
            chkTopCap.Checked = False
            chk250Valve.Checked = False 'Changes for ION-818

            ' lblSensorTemp is blanked a second time. Clearing it twice has no further effect.
            lblSensorTemp.Text = ""

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    'Checking the device is selected device or not
    Function SearchForSelectedDeviceID(ByVal objP510 As clsCoreP510_Device) As Boolean
        ' DeviceID is converted with CInt before the comparison. If the conversion throws, the
        ' error is logged and the function falls through to its default result, False.
        Try
            If CInt(objP510.P510_Status.DeviceID) = SelectedDeviceNo Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)

        End Try
    End Function

    'Updating the Status Screen with new Values
    Sub UpdateUI_StatusP510()
        Dim Count As Integer
        Dim IsDualMotor As Boolean
        ' The layout and address label are set before the Try, so the label shows, for example,
        ' "Address - 05(...)" even when the module is unread.
        ActiveDeviceUIDesign_P510()
        Dim DeviceTitle As String = P510Title

        lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & "(" & DeviceTitle & ")"
        Try


            'If either the object list have no element or device not scanned then clear the screen
            If _blnReadModBus(SelectedDeviceNo) = False Then
                ' An unread module gets a blank screen instead of stale values.
                Clear_StatusScreen()
                Exit Sub
            End If
            IsDualMotor = False
            ' With an empty list, whatever was displayed before stays on screen.
            If lstCoreP510Device.Count = 0 Then
                Exit Sub
            End If
            For Count = 0 To lstCoreP510Device.Count - 1

                ' Both sides are parsed as integers, so "05" matches 5. Only the first matching
                ' entry is used, because of the Exit For.
                If Integer.Parse(lstCoreP510Device(Count).P510_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    With lstCoreP510Device(Count).P510_Status

                        ' A PhaseNo of 1 or 3 switches the current labels to start/run winding.
                        ' Any other value uses the T1/T3 labels.
                        If .PhaseNo = 1 Or Val(.PhaseNo) = 3 Then
                            IsDualMotor = True
                        End If

                        If IsDualMotor = True Then
                            lblCT1.Text = "Start Winding Current (RMS):"
                            lblCT2.Text = "Run Winding Current (RMS):"
                            lblMaximumCurrent.Text = "Maximum Running Current (Start/Run)(RMS):"
                        Else
                            lblCT1.Text = "T1 Winding Current (RMS):"
                            lblCT2.Text = "T3 Winding Current (RMS):"
                            lblMaximumCurrent.Text = "Maximum Running Current (T1/T3)(RMS):"
                        End If
                        txtCT1.Text = .CurrentCT1
                        txtCT2.Text = .CurrentCT2

                        ' Display texts are indented by two spaces, and an empty alert shows
                        ' "None".
                        If .AlertBeingDisplayed = "" Then
                            txtAlarmDisplayed.Text = "  None"
                        Else
                            txtAlarmDisplayed.Text = "  " & .AlertBeingDisplayed
                        End If

                        txtDemandInput.Text = .DemandInput

                        txtLRA.Text = .CurrentLRA

                        txtPowerSupplyVoltage.Text = .ModuleVoltage

                        'changes for ION-757 on 07/01/2023
                        txtRelayStatus.Text = .RelayStatus


                        txtActiveAlarm.Text = "  " & .ActiveAlarm

                        ' A frequency other than "50" or "60" leaves both checkboxes as they were.
                        ' The same applies to voltages other than "110", "208/230" or "230".
                        If .LineFrequency = "50" Then
                            chk50Hz.Checked = True
                            chk60Hz.Checked = False
                        ElseIf .LineFrequency = "60" Then
                            chk60Hz.Checked = True
                            chk50Hz.Checked = False
                        End If
                        If .OperatingVoltage = "110" Then
                            chk110Volts.Checked = True
                            chk208V.Checked = False
                        ElseIf .OperatingVoltage = "208/230" Or .OperatingVoltage = "230" Then
                            chk110Volts.Checked = False
                            chk208V.Checked = True
                        End If
                        txtRMS.Text = .RMS
                        'Changes for ION-757 on 04/01/2023
                        If .Trip.ToLower.ToString = "yes" Then
                            txtAlertStatus.Text = "TRIP"
                        ElseIf .LockOut.ToLower.ToString = "yes" Then
                            txtAlertStatus.Text = "LOCKOUT"
                        ElseIf .Warning.Contains("DLT") Then
                            txtAlertStatus.Text = "WARNING"
                        Else
                            txtAlertStatus.Text = "NONE"
                        End If

                        txtCompressorONOFF.Text = .CompressorStatus

                        'changes for ION-818
                        If .Thermistor_193F Then
                            chk193Valve.Checked = True
                        Else
                            chk193Valve.Checked = False
                        End If

                        If .Thermistor_250F Then
                            chk250Valve.Checked = True
                        Else
                            chk250Valve.Checked = False
                        End If

                        ' The DLT text adds an offset that depends on the sensor. Top cap adds 9,
                        ' so a TempDLT of "180" shows 189. Either DTC valve adds 26, so the same
                        ' reading shows 206. With no sensor flag set, it shows "NA". Top cap is
                        ' checked first, so it wins when flags overlap.
                        If .Thermistor_TopCap Then
                            chkTopCap.Checked = True
                            txtDLTTemp.Text = CSng(.TempDLT) + 9
                        Else
                            chkTopCap.Checked = False
                            If (.Thermistor_193F Or .Thermistor_250F) Then
                                txtDLTTemp.Text = CSng(.TempDLT) + 26
                            Else
                                txtDLTTemp.Text = "NA"
                            End If
                        End If
                        ' A raw TempDLT above -10 is shown in the sensor label, converted to
                        ' Celsius when the thermistor label reads "° C" (212 shows 100). Values of
                        ' -10 or below show NONE. If the label has neither unit, the sensor label
                        ' keeps its old text.
                        If Double.Parse(.TempDLT) > -10 Then
                            If lblThermisterTemp.Text.Contains("° C") Then
                                lblSensorTemp.Text = ConvertToCelsius(.TempDLT)
                            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                                lblSensorTemp.Text = .TempDLT
                            End If
                        Else
                            lblSensorTemp.Text = "NONE"
                        End If

                    End With
                    Exit For
                End If
            Next
            ' Forces an immediate repaint of the controls just changed.
            Update()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    'Updating the Configuration Screen with new Values
    Sub UpdateUI_ConfigIDP510()
        ' The device layout is applied even when the refresh below is skipped.
        If SelectedDevice = "P510" Then
            ActiveDeviceUIDesign_P510()
        End If
        ' While the user is editing, the refresh stops here, so values they typed are not
        ' overwritten.
        If chkEditValues.Checked Then
            Exit Sub
        End If

        Dim Count As Integer
        Dim P510_ID As clsP510_Config
        Dim P510_DevInfo As clsP510_DeviceInfo

        Try
            ''If either the object list have no element or device not scanned then clear the screen
            If _blnReadModBus(SelectedDeviceNo) = False Then
                ' An unread module clears both the configuration and the device-info screens.
                Clear_ConfigScreen()
                Clear_DeviceScreen()
                Exit Sub
            End If

            If lstCoreP510Device.Count = 0 Then
                Exit Sub
            End If

            For Count = 0 To lstCoreP510Device.Count - 1

                If Integer.Parse(lstCoreP510Device(Count).P510_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then

                    P510_ID = lstCoreP510Device(Count).P510_Config 'Storing the P510_ID instance of the object to be parsed
                    ' The checkbox mirrors the device object's edit flag. When that flag is True,
                    ' only the comm and product fields further down are refreshed.
                    chkEditValues.Checked = P510_ID.EditConfigurationInfo
                    'If the user is editing the values, then no other values will be set.

                    If P510_ID.EditConfigurationInfo = False Then
                        txtCompressorModelNo.Text = Trim(P510_ID.ModelNumber)
                        ' SerialNumber is the only field guarded against Nothing here.
                        If P510_ID.SerialNumber IsNot Nothing Then txtCompressorSerialNumber.Text = Trim(P510_ID.SerialNumber.Trim) & ""
                        txtModulePartNumber.Text = Trim(P510_ID.ModulePartNumber)
                        txtModuleSerialNumber.Text = Trim(P510_ID.ModuleSerialNumber)
                        If SelectedDevice = "P510" Then
                            txtDLTWaittime.Text = P510_ID.DLTWaitTime.Trim
                            txtOpenCircuitAlarmDelayTime.Text = P510_ID.OpenCircuitWarningDelayTime.Trim
                            ' The stored value is divided by 100 for display, so "1150" shows as
                            ' 11.5.
                            txtLowVoltageTripSetPoint.Text = CDbl(P510_ID.LowVoltageTripSetPoint.Trim) / 100
                            ' DLT trip and reset values are converted to Celsius when the label
                            ' reads "° C". Blank values leave their text boxes unchanged.
                            ' DLTResetTime is shown in txtDLTSetPoint.
                            If lblThermisterTemp.Text.Contains("° C") Then

                                If P510_ID.DLTTripPoint.Trim <> "" Then
                                    txtDLTTripPoint.Text = ConvertToCelsius(P510_ID.DLTTripPoint.Trim)
                                End If
                                If P510_ID.DLTResetTime.Trim <> "" Then
                                    txtDLTSetPoint.Text = ConvertToCelsius(P510_ID.DLTResetTime.Trim)
                                End If
                            ElseIf lblThermisterTemp.Text.Contains("° F") Then

                                If P510_ID.DLTTripPoint.Trim <> "" Then
                                    txtDLTTripPoint.Text = P510_ID.DLTTripPoint.Trim
                                End If
                                If P510_ID.DLTResetTime.Trim <> "" Then
                                    txtDLTSetPoint.Text = P510_ID.DLTResetTime.Trim
                                End If
                            End If
                            txtShortCycling.Text = P510_ID.ShortCycling.Trim

                            ' Each protection follows the same pattern: disabled means unchecked
                            ' with "0", enabled means checked with the device value. The text box
                            ' is enabled to match its checkbox, except reverse phase, which is
                            ' always disabled.
                            If P510_ID.EnableHighDischargeTemperatureForP510 = False Then
                                chkHighDischargeLineTemperature.Checked = False
                                txtHighDischargeLineTemperature.Text = "0"
                            Else
                                chkHighDischargeLineTemperature.Checked = True
                                txtHighDischargeLineTemperature.Text = P510_ID.HighDischargeLineTemp.Trim
                            End If
                            txtHighDischargeLineTemperature.Enabled = chkHighDischargeLineTemperature.Checked

                            If P510_ID.EnableLockedRotorForP510 = False Then
                                chkLockOutonLockRotor.Checked = False
                                txtLockOutonLockRotor.Text = "0"
                            Else
                                chkLockOutonLockRotor.Checked = True
                                txtLockOutonLockRotor.Text = P510_ID.LockOutonLockRotor.Trim
                            End If
                            txtLockOutonLockRotor.Enabled = chkLockOutonLockRotor.Checked

                            If P510_ID.EnableMissingPhaseForP510 = False Then
                                chkMissingPhase.Checked = False
                                txtMissingPhase.Text = "0"
                            Else
                                chkMissingPhase.Checked = True
                                txtMissingPhase.Text = P510_ID.MissingPhase.Trim
                            End If
                            txtMissingPhase.Enabled = chkMissingPhase.Checked

                            If P510_ID.EnableReversePhaseForP510 = False Then
                                chkReversePhase.Checked = False
                                txtReversePhase.Text = "0"
                            Else
                                chkReversePhase.Checked = True
                                txtReversePhase.Text = P510_ID.ReversePhase.Trim
                            End If
                            txtReversePhase.Enabled = False
                        End If

                    End If


                    Dim strCommSettingsStatus As String = ""


                    ' Only 9600 or 19200 baud combined with None, Odd or Even parity produce a
                    ' description. Any other combination leaves the comm settings text empty.
                    If PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then
                        strCommSettingsStatus = "Baud Rate = 9600 ; Parity = None"
                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
                        strCommSettingsStatus = "Baud Rate = 9600 ; Parity = Odd"
                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then
                        strCommSettingsStatus = "Baud Rate = 9600 ; Parity = Even"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then
                        strCommSettingsStatus = "Baud Rate = 19200 ; Parity = None"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
                        strCommSettingsStatus = "Baud Rate = 19200 ; Parity = Odd"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then
                        strCommSettingsStatus = "Baud Rate = 19200 ; Parity = Even"
                    End If

                    ' Product information is refreshed even when the device object is in edit
                    ' mode.
                    P510_DevInfo = lstCoreP510Device(Count).P510_Device


                    txtProductName.Text = "  " & P510_DevInfo.ProductName
                    txtProductCode.Text = "  " & P510_DevInfo.ProductCode
                    txtCommSettings.Text = strCommSettingsStatus
                    txtFirmwareVer.Text = P510_DevInfo.FirmwareVersion
                    Exit For
                End If
            Next
            Me.Update()
        Catch ex As Exception
            LogError(ex)
        End Try
        ' Runs after both the normal and the caught paths, but not after the early Exit Sub
        ' returns above.
        WritableModule = 0 ' Initialize value for other Active tabs
    End Sub

    Sub ConfigureUI_MetricUnits_CPA()
        Try
            ' The unit text set on lblThermisterTemp is what the status and configuration
            ' refreshes test for "° C" or "° F" when they choose a conversion.
            lblThermisterTemp.Text = "Discharge Line Temperature (° C)"
            lblDLTTripPoint.Text = "Discharge Temperature Threshold:" + vbCrLf + "(76.67 to 137.78 ° C)"
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the Fahrenheit wording on the shared thermistor label and the CPA threshold range.
    ''' </summary>
    Sub ConfigureUI_EnglishUnits_CPA()
        Try
            lblThermisterTemp.Text = "Discharge Line Temperature (° F)"
            lblDLTTripPoint.Text = "Discharge Temperature Threshold:" + vbCrLf + "(170 to 280 ° F)"
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Sub ConfigureUI_MetricUnits_P510()
        Try
            ' The metric captions are the Celsius equivalents of the English ones, for example
            ' 193° F → 89.44° C and 286° F → 141.11° C.
            lblThermisterTemp.Text = "Thermistor Temperature (° C)"

            chk193Valve.Properties.Caption = "89.44° C DTC Valve "
            chk250Valve.Properties.Caption = "121.11° C DTC Valve "
            lblDLTTripPoint.Text = "Discharge Temperature Threshold:" + vbCrLf & "(76.67 to 141.11 ° C)"
            lblShortCyclingCode3.Text = "Discharge Temperature Reset Threshold " + vbCrLf + "(85 to 135 ° C)"

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Fahrenheit wording that the refresh methods check for when they display raw device
    ''' temperatures unconverted.
    ''' </summary>
    Sub ConfigureUI_EnglishUnits_P510()
        Try
            lblThermisterTemp.Text = "Thermistor Temperature (° F)"

            chk193Valve.Properties.Caption = "193° F DTC Valve "
            chk250Valve.Properties.Caption = "250° F DTC Valve "
            lblDLTTripPoint.Text = "Discharge Temperature Threshold:" + vbCrLf + "(170 to 286 ° F)"
            lblShortCyclingCode3.Text = "Discharge Temperature Reset Threshold " + vbCrLf + "(185 to 275 ° F)"

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Rounds to one decimal place, for example 250° F → (5/9)×218 = 121.11 → 121.1. Callers pass
    ''' strings, which are converted implicitly under Option Strict Off.
    ''' </summary>
    Private Function ConvertToCelsius(ByVal dblFarenTemp As Double) As Double
        Try
            ' Conversion degree F to degree C. 
            Return Math.Round((5 / 9) * (dblFarenTemp - 32), 1)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Rounds to one decimal place, then CInt gives a whole number using banker's rounding. For
    ''' example, 121.11° C → 249.998 → 250.0 → 250, and 37° C → 98.6 → 99.
    ''' </summary>
    Private Function ConvertToFarenheit(ByVal dblTempInCelsi As Double) As Double
        Try
            ' Conversion degree C to degree F. 
            Return CInt(Math.Round(((9 / 5) * dblTempInCelsi) + 32, 1))

        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

End Class
