' Drives the tabbed screens of the P47 user control. It fills labels and text boxes from the
' shared lstCoreP47Device list for the address in SelectedDeviceNo, and blanks them when the
' per-address flag in _blnReadModBus_P47 is False. XtraTabControl_SelectedPageChanging routes each
' tab change to a refresh method, chosen by the caption of the incoming page. The two edit
' checkboxes, chkEditValues and chkEditCompressorInformation, act as shared locks: while one is
' checked, the matching refresh leaves the user's typed values alone, and most clear and
' tab-change paths uncheck them again. EnableDisableButton combines a caller's flag with those
' same checkboxes to decide which write buttons can be used, and many routines catch errors and
' hand them to LogError.
Imports ECTSerialPortComm
Imports FarPoint.Excel
Imports DevExpress.XtraEditors
Imports ErrorHandler.clsErrorHandler

Partial Public Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Configure UI EnglishUnits"

    ''' <summary>
    ''' Configure UI for English Units.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ConfigureUI_EnglishUnits()
        Try
            ' UpdateUI_Status compares this exact text to decide whether to convert, so it must
            ' stay "°F".
            ' The configuration read and write convert temperatures by this.
            SelectedUnits = Units.English
            lblScrollHighTempUnits.Text = "°F"
            lblScrollHighTempTripUnits.Text = "(°F)"
            lblScrollHighTempResetUnits.Text = "(°F)"

            ' The range hints are display text only; this method does not check any typed value
            ' against them.
            lblScrollHighTempTripRange.Text = "(230 - 302°F)"
            lblScrollHighTempResetRange.Text = "(176 - 248°F)"

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Clear Status Screen"

    ''' <summary>
    '''Clear Status Screen.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_StatusScreen()
        ' Runs when the status read for the selected address fails, so that no stale reading stays
        ' on screen.
        Try
            'Display a blank space

            lblPTCStatusValue.Text = ""
            lblScrollHighTempNTCStatusValue.Text = ""
            lblSpareTempNTCStatusValue.Text = ""
            lblLinePhaseVoltageStatusValue.Text = ""
            lblPilotVoltageStatusValue.Text = ""

            lblL1VoltageStatusValue.Text = ""
            lblL2VoltageStatusValue.Text = ""
            lblL3VoltageStatusValue.Text = ""
            lblLineReverseVoltageStatusValue.Text = ""
            lblOutputContactorRelayStatusValue.Text = ""

            lblCompressorStatusValue.Text = ""
            lblWarningStatusValue.Text = ""
            lblTripStatusValue.Text = ""
            lblLockoutStatusValue.Text = ""
            lblConfigurationStatusValue.Text = ""

            lblScrollHighTempValue.Text = ""
            lblPilotVoltageValue.Text = ""
            lblAlertCodeValue.Text = ""

            ' Unchecking both edit boxes matters because UpdateUI_Config and UpdateUI_DeviceInfo
            ' skip reloading from the device while either box is checked.
            chkEditValues.Checked = False
            chkEditCompressorInformation.Checked = False

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Clear Config Screen"

    ''' <summary>
    ''' Clear Config Screen.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_ConfigScreen()
        ' Runs when the configuration read fails. Only chkEditCompressorInformation is unchecked
        ' here; chkEditValues keeps its state.
        Try
            'Display a blank space

            txtScrollHighTempTrip.Text = ""
            txtScrollHighTempReset.Text = ""
            txtNoOfEventsForPhaseLockout.Text = ""
            txtNoOfEventsForSHTLockout.Text = ""
            txtCompressorRuntimeAsShortCycle.Text = ""
            txtNoOfEventsForShortCycleWarning.Text = ""

            ' Unchecking a box that was checked raises its CheckedChanged handler, so its
            ' companion text falls back to "Disable". A box that was already unchecked raises
            ' nothing, and its text stays as it was.
            chkScrollHighTemp.Checked = False
            chkRemoteAlarm.Checked = False
            chkDebugMonitoringFeature.Checked = False

            chkEditCompressorInformation.Checked = False

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Enable/Disable Button"

    ''' <summary>
    ''' Enable/Disable Button
    ''' </summary>
    ''' <param name="blnVal"></param>
    ''' <remarks></remarks>
    Public Sub EnableDisableButton(ByVal blnVal As Boolean)
        ' The write-command button follows the caller's flag alone; the other three buttons also
        ' depend on the edit checkboxes.
        btnWriteCommand.Enabled = blnVal

        Dim blnVal1 As Boolean = blnVal

        ' blnVal stays True only if chkEditValues is checked, and the narrowed value then gates
        ' WriteConfig and ClearHistory.
        If blnVal Then
            If chkEditValues.Checked = False Then
                blnVal = False
            End If

        End If

        ' blnVal1 is taken from the narrowed blnVal, so AssetInfoConfig needs the caller's flag
        ' and both checkboxes. Example: flag True, chkEditValues checked,
        ' chkEditCompressorInformation unchecked enables WriteCommand, WriteConfig and
        ' ClearHistory, and disables AssetInfoConfig.
        blnVal1 = blnVal

        If blnVal Then
            If chkEditCompressorInformation.Checked = False Then
                blnVal1 = False
            End If
        End If

        btnWriteConfig.Enabled = blnVal

        btnClearHistory.Enabled = blnVal

        btnAssetInfoConfig.Enabled = blnVal1
    End Sub

#End Region

#Region "Clear Device Information Screen"

    ''' <summary>
    ''' Clear History Screen.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_HistoryScreen()
        ' Only the two edit boxes are unchecked; no history content is cleared here.
        Try
            chkEditValues.Checked = False
            chkEditCompressorInformation.Checked = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the Device information screen fields.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_DeviceInfoScreen()
        ' Runs when the device-information read fails. It blanks the compressor, customer and
        ' sensor fields and unchecks chkEditValues.
        Try
            'Blank space for technical information
            txtCompressorModelNo.Text = ""
            txtCompressorSerialNumber.Text = ""
            txtApplicationCode.Text = ""
            txtTemperatureCode.Text = ""
            txtRefrigerantCode.Text = ""

            txtCustomerID.Text = ""
            txtCustomerName.Text = ""
            txtCustomerLocation.Text = ""
            txtDivisionName.Text = ""
            txtProductCode.Text = ""
            txtFirmwareVersion1.Text = ""
            txtProductName.Text = ""
            txtProductType.Text = ""

            txtModuleSerialNumber.Text = ""
            txtAssetModelNumber.Text = ""
            txtAssetSerialNumber.Text = ""
            txtModuleModelNumber.Text = ""
            txtSlaveAddress.Text = ""
            txtParity.Text = ""
            txtShortCycleWarningOrLockout.Text = ""
            txtBaudRate.Text = ""
            txtNetwork.Text = ""
            txtNTCProtection.Text = ""

            chkEditValues.Checked = False

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Set Demo"

    ''' <summary>
    ''' Set Demo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDemo()
        ' Fills every status label with placeholder readings, blanks the technical fields and
        ' zeroes the configuration values, without reading anything from the bus.
        lblPTCStatusValue.Text = "Close"
        lblScrollHighTempNTCStatusValue.Text = "Close"
        lblSpareTempNTCStatusValue.Text = "Close"
        lblLinePhaseVoltageStatusValue.Text = "Close"
        lblPilotVoltageStatusValue.Text = "Close"

        lblL1VoltageStatusValue.Text = "Absent"
        lblL2VoltageStatusValue.Text = "Absent"
        lblL3VoltageStatusValue.Text = "Absent"
        lblLineReverseVoltageStatusValue.Text = "Absent"
        lblOutputContactorRelayStatusValue.Text = "Open"

        lblCompressorStatusValue.Text = "Not Running"
        lblWarningStatusValue.Text = "Absent"
        lblTripStatusValue.Text = "Absent"
        lblLockoutStatusValue.Text = "Absent"
        lblConfigurationStatusValue.Text = "Absent"

        lblScrollHighTempValue.Text = "0000"
        lblPilotVoltageValue.Text = "00.00"
        ' The leading space matches the prefix that UpdateUI_Status adds before a live alert code.
        lblAlertCodeValue.Text = " Normal Operation"

        txtCompressorModelNo.Text = ""
        txtCompressorSerialNumber.Text = ""
        txtApplicationCode.Text = ""
        txtTemperatureCode.Text = ""
        txtRefrigerantCode.Text = ""

        txtCustomerID.Text = ""
        txtCustomerName.Text = ""
        txtCustomerLocation.Text = ""

        txtScrollHighTempTrip.Text = "0000"
        txtScrollHighTempReset.Text = "0000"
        txtNoOfEventsForPhaseLockout.Text = "0"
        txtNoOfEventsForSHTLockout.Text = "0"
        txtCompressorRuntimeAsShortCycle.Text = "00"
        txtNoOfEventsForShortCycleWarning.Text = "00"

        ' The text is set before the checkboxes are unchecked. If a box was checked, its handler
        ' rewrites the same "Disable" text; if it was not, no event fires.
        txtScrollHighTemp.Text = "Disable"
        txtRemoteAlarm.Text = "Disable"
        txtDebugMonitoringFeature.Text = "Disable"

        chkScrollHighTemp.Checked = False
        chkRemoteAlarm.Checked = False
        chkDebugMonitoringFeature.Checked = False
    End Sub

#End Region

#Region "Read modbus Data"

    ''' <summary>
    ''' Read modbus data for one device.
    ''' </summary>
    ''' <param name="objP47"></param>
    ''' <param name="intDeviceNo"></param>
    ''' <param name="intP47Index"></param>
    ''' <param name="Device"></param>
    ''' <param name="ErrorMessage"></param>
    ''' <param name="TransmittedFrame"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadModbus(ByVal objP47 As clsP47, ByVal intDeviceNo As Integer, ByVal intP47Index As Integer, ByVal Device As String, Optional ByVal ErrorMessage As String = "", Optional ByRef TransmittedFrame As String = "") As Boolean
        ' Stores the visible tab index in SelectedTabIndex and then reports False without any
        ' read.
        SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
        Return False
    End Function

    ''' <summary>
    ''' Modbus Read function for stamdard Modbus Devices
    ''' </summary>
    ''' <param name="objP47_StandardModbus"></param>
    ''' <param name="intDeviceNo"></param>
    ''' <param name="intP47Index"></param>
    ''' <param name="Device"></param>
    ''' <param name="ErrorMessege"></param>
    ''' <param name="TransmittedFrame"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadModbus_StandardModbus(ByVal objP47_StandardModbus As clsP47_StandardModbus, ByVal intDeviceNo As Integer, ByVal intP47Index As Integer, ByVal Device As String, Optional ByVal ErrorMessege As String = "", Optional ByRef TransmittedFrame As String = "") As Boolean
        ' Does the same tab bookkeeping as ReadModbus, then returns the result of the
        ' input-register read. CByte raises OverflowException for an address or index outside 0 to
        ' 255, and with no Try here that exception reaches the caller. TransmittedFrame is passed
        ' ByRef into the read, so the caller receives the frame.
        SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
        Return objP47StandardModbus.ReadInputRegister_StandardModbus_P47(CByte(intDeviceNo), CByte(intP47Index), ErrorMessege, TransmittedFrame)
    End Function


#End Region

#Region "CheckedChanged Event"

    ' Toggle the Scroll High Temp from textbox to checkbox

    Private Sub chkScrollHighTemp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkScrollHighTemp.CheckedChanged, chkClearAlarm.CheckedChanged
        'Synchronize the Scroll High Temp between the textbox and the checkbox

        If chkScrollHighTemp.Checked = True Then
            ' Also wired to chkClearAlarm, but the text is always taken from chkScrollHighTemp, so
            ' a change on chkClearAlarm just rewrites the current state.
            txtScrollHighTemp.Text = "Enable"
        ElseIf chkScrollHighTemp.Checked = False Then
            txtScrollHighTemp.Text = "Disable"
        End If
    End Sub

    ''' <summary>
    ''' Also raised by chkModuleReset, but only chkRemoteAlarm decides the text, so the text always
    ''' mirrors that box.
    ''' </summary>
    Private Sub chkRemoteAlarm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemoteAlarm.CheckedChanged, chkModuleReset.CheckedChanged
        'Synchronize the Remote Alarm between the textbox and the checkbox

        If chkRemoteAlarm.Checked = True Then
            txtRemoteAlarm.Text = "Enable"
        ElseIf chkRemoteAlarm.Checked = False Then
            txtRemoteAlarm.Text = "Disable"
        End If
    End Sub

    ''' <summary>
    ''' Also raised by chkClearHistory, but only chkDebugMonitoringFeature decides the text.
    ''' </summary>
    Private Sub chkDebugMonitoringFeature_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDebugMonitoringFeature.CheckedChanged, chkClearHistory.CheckedChanged
        'Synchronize the  Debug Monitoring Feature between the textbox and the checkbox

        If chkDebugMonitoringFeature.Checked = True Then
            txtDebugMonitoringFeature.Text = "Enable"
        ElseIf chkDebugMonitoringFeature.Checked = False Then
            txtDebugMonitoringFeature.Text = "Disable"
        End If
    End Sub
#End Region

#Region "Update UI Information for selected Device"

    ''' <summary>
    ''' Updates the UI with live values for the selected device on Status Tab.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateUI_Status()
        Try

            ' The header is rewritten on every refresh, so it always names the address being
            ' shown.
            lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & " (Example Compressor® with DiagLink™ Communications)"

            Dim intLoopCounter As Integer

            'Read Modbus Configuration Parameter
            If _blnReadModBus_P47(SelectedDeviceNo) = False Then
                ' A False read flag for this address blanks the status screen and also drops both
                ' edit modes.
                Clear_StatusScreen()
                Exit Sub
            End If
            ' With an empty device list the labels keep whatever they last showed.
            If lstCoreP47Device.Count = 0 Then
                Exit Sub
            End If

            For intLoopCounter = 0 To lstCoreP47Device.Count - 1 Step 1
                ' Both sides are parsed to integers, so "5" and "05" match. A non-numeric value
                ' throws; the Catch logs it, and any labels already filled stay filled. The loop
                ' does not stop at a match, so if two entries share an address, the later one
                ' wins.
                If Integer.Parse(lstCoreP47Device(intLoopCounter).P47_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    Dim P47Status As clsP47_Status = lstCoreP47Device(intLoopCounter).P47_Status

                    'Status Page
                    lblPTCStatusValue.Text = P47Status.PTCStatus
                    lblScrollHighTempNTCStatusValue.Text = P47Status.ScrollHighTempNTCStatus
                    lblSpareTempNTCStatusValue.Text = P47Status.SpareTempNTCStatus

                    lblLinePhaseVoltageStatusValue.Text = P47Status.LinePhaseVoltageStatus
                    lblPilotVoltageStatusValue.Text = P47Status.PilotVoltageStatus
                    lblL1VoltageStatusValue.Text = P47Status.L1Voltage
                    lblL2VoltageStatusValue.Text = P47Status.L2Voltage
                    lblL3VoltageStatusValue.Text = P47Status.L3Voltage

                    lblLineReverseVoltageStatusValue.Text = P47Status.LineReverseVoltageStatus
                    lblOutputContactorRelayStatusValue.Text = P47Status.OutputContactorRelayStatus
                    lblCompressorStatusValue.Text = P47Status.CompressorStatus

                    lblWarningStatusValue.Text = P47Status.WarningStatus
                    lblTripStatusValue.Text = P47Status.TripStatus
                    lblLockoutStatusValue.Text = P47Status.LockoutStatus
                    lblConfigurationStatusValue.Text = P47Status.ConfigurationStatus

                    ' The temperature is shown as stored when the units label reads °F. Under °C
                    ' it goes through ConvertToCelsius, and a blank value is skipped so the label
                    ' keeps its previous text. Any other label text leaves the value untouched.
                    If lblScrollHighTempUnits.Text = ("°F") Then
                        lblScrollHighTempValue.Text = P47Status.ScrollHighTemp
                    ElseIf lblScrollHighTempUnits.Text = ("°C") Then
                        If P47Status.ScrollHighTemp.Trim <> "" Then
                            lblScrollHighTempValue.Text = ConvertToCelsius(Convert.ToDouble(P47Status.ScrollHighTemp)).ToString
                        End If
                    End If

                    lblPilotVoltageValue.Text = P47Status.PilotVoltage
                    ' The space before the code keeps the same layout as the demo text.
                    lblAlertCodeValue.Text = " " & P47Status.AlertCode

                    P47Status = Nothing
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the UI with live values for the selected device on Configuration Tab.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateUI_Config()
        Try

            ' A failed read blanks the configuration fields and returns before any flag or
            ' checkbox is loaded from the device.
            If _blnReadModBus_P47(SelectedDeviceNo) = False Then
                Clear_ConfigScreen()
                Exit Sub
            End If
            If lstCoreP47Device.Count = 0 Then
                Exit Sub
            End If
            ' While the user has edit mode on, the refresh stops here so that typed values are not
            ' overwritten by the device's values.
            If chkEditValues.Checked = True Then
                Exit Sub
            End If

            Dim intLoopCounter As Integer
            For intLoopCounter = 0 To lstCoreP47Device.Count - 1 Step 1

                If Integer.Parse(lstCoreP47Device(intLoopCounter).P47_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    Dim P47Config As clsP47_Config = lstCoreP47Device(intLoopCounter).P47_Config
                    ' The checkbox follows the device's EditConfigurationInfo flag. When that flag
                    ' is True, the fields are left as the user has them.
                    chkEditValues.Checked = P47Config.EditConfigurationInfo
                    If P47Config.EditConfigurationInfo = False Then
                        txtScrollHighTempTrip.Text = P47Config.ScrollHighTempTrip
                        txtScrollHighTempReset.Text = P47Config.ScrollHighTempReset
                        txtNoOfEventsForPhaseLockout.Text = P47Config.NoOfEventsForPhaseLockout
                        txtNoOfEventsForSHTLockout.Text = P47Config.NoOfEventsForSHTLockout
                        txtCompressorRuntimeAsShortCycle.Text = P47Config.CompressorRuntimeAsShortCycle
                        txtNoOfEventsForShortCycleWarning.Text = P47Config.NoOfEventsForShortCycleWarning

                        txtNoOfEventsToOilLubricationTempLockout.Text = P47Config.NoOfEventsForOilLubricationTempLockout
                        txtOilLubricationTempTrip.Text = P47Config.OilLubricationTempTrip
                        txtOilLubricationTempReset.Text = P47Config.OilLubricationTempReset

                        ' Setting Checked raises CheckedChanged only when the value actually
                        ' changes, so the text boxes are also set explicitly below to cover a box
                        ' whose state did not change.
                        chkScrollHighTemp.Checked = P47Config.EnableScrollHighTemp
                        chkRemoteAlarm.Checked = P47Config.EnableRemoteAlarm
                        chkDebugMonitoringFeature.Checked = P47Config.EnableDebugMonitoringFeature

                        If chkScrollHighTemp.Checked = True Then
                            txtScrollHighTemp.Text = "Enable"
                        ElseIf chkScrollHighTemp.Checked = False Then
                            txtScrollHighTemp.Text = "Disable"
                        End If

                        If chkRemoteAlarm.Checked = True Then
                            txtRemoteAlarm.Text = "Enable"
                        ElseIf chkRemoteAlarm.Checked = False Then
                            txtRemoteAlarm.Text = "Disable"
                        End If

                        If chkDebugMonitoringFeature.Checked = True Then
                            txtDebugMonitoringFeature.Text = "Enable"
                        ElseIf chkDebugMonitoringFeature.Checked = False Then
                            txtDebugMonitoringFeature.Text = "Disable"
                        End If
                    End If
                    P47Config = Nothing

                End If
            Next

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the UI with live values for the selected device on Device History Tab.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateUI_History()
        Try

            ' Unlike the other refreshes, a failed read clears nothing here, so the history tab
            ' keeps what it last showed.
            If _blnReadModBus_P47(SelectedDeviceNo) = False Then
                Exit Sub
            End If
            If lstCoreP47Device.Count = 0 Then
                Exit Sub
            End If

            'Show history charts
            XtraUserControl_HistoryCharts1.UpdateUI_History()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''  Updates the UI with live values for the selected device on Datalog Tab.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateDatalogSettings()
        Try

            lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & " (Example Compressor® with DiagLink™ Communications)"

            Dim intLoopCounter As Integer

            'Read Modbus Configuration Parameter
            If _blnReadModBus_P47(SelectedDeviceNo) = False Then
                ' A failed read blanks the status labels and unchecks both edit boxes through
                ' Clear_StatusScreen.
                Clear_StatusScreen()
                Exit Sub
            End If
            If lstCoreP47Device.Count = 0 Then
                Exit Sub
            End If

            For intLoopCounter = 0 To lstCoreP47Device.Count - 1 Step 1

                If Integer.Parse(lstCoreP47Device(intLoopCounter).P47_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    Dim clsObject As clsCoreP47_Device = lstCoreP47Device(intLoopCounter)
                    clsObject = Nothing
                End If
            Next

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the Device & accordingly updates the current settings on Datalogging Tab.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DataLogSelected()
        Dim intLoopCounter As Integer
        Dim SelectedIndex As Integer
        Try
            ' Moving to the Data Logging tab drops both edit modes, so the configuration and
            ' device-information tabs reload from the device next time.
            chkEditValues.Checked = False
            chkEditCompressorInformation.Checked = False

            For intLoopCounter = 0 To lstCoreP47Device.Count - 1 Step 1
                If lstCoreP47Device(intLoopCounter).P47_Status.DeviceID = Integer.Parse(SelectedDeviceNo) Then
                    ' The interval combo is set from the device's LogIntervalSetting only when
                    ' AutoLog is False; otherwise the combo keeps its current choice.
                    If lstCoreP47Device(intLoopCounter).P47_Status.AutoLog = False Then
                        cboDataLogTimeInterval.SelectedIndex = GetSelectedIndexForLoggingTimeInterval(lstCoreP47Device(intLoopCounter).P47_Status.LogIntervalSetting)
                    End If
                End If
            Next
            SelectedIndex = ReturnDeviceLogID(SelectedDeviceNo)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''Sets combo box index for LoggingIntervalSetting.
    ''' </summary>
    ''' <param name="Interval"> Logging Interval </param>
    ''' <returns> index </returns>
    ''' <remarks></remarks>
    Private Function GetSelectedIndexForLoggingTimeInterval(ByVal Interval As Integer) As Integer
        ' Maps each supported interval value to its position in cboDataLogTimeInterval, so the
        ' combo items must be listed in this same order. Example: 300 gives index 8. Any value not
        ' in the table, including 0, falls back to 7, the same position as 60.
        Select Case Interval
            Case 2
                Return 0
            Case 5
                Return 1
            Case 10
                Return 2
            Case 20
                Return 3
            Case 30
                Return 4
            Case 40
                Return 5
            Case 50
                Return 6
            Case 60
                Return 7
            Case 300
                Return 8
            Case 600
                Return 9
            Case 900
                Return 10
            Case 1200
                Return 11
            Case 1500
                Return 12
            Case 1800
                Return 13
            Case 2100
                Return 14
            Case 2400
                Return 15
            Case 2700
                Return 16
            Case 3000
                Return 17
            Case 3300
                Return 18
            Case 3600
                Return 19
            Case Else
                Return 7
        End Select
    End Function

    ''' <summary>
    ''' Updates the UI with live values for the selected device on Device information Tab.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateUI_DeviceInfo()
        Try

            lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & " (Example Compressor® with DiagLink™ Communications)"

            Dim intLoopCounter As Integer

            'Read Modbus Configuration Parameter
            If _blnReadModBus_P47(SelectedDeviceNo) = False Then
                ' A failed read blanks the sensor, compressor and customer fields.
                Clear_DeviceInfoScreen()
                Exit Sub
            End If
            If lstCoreP47Device.Count = 0 Then
                Exit Sub
            End If

            For intLoopCounter = 0 To lstCoreP47Device.Count - 1 Step 1
                If Integer.Parse(lstCoreP47Device(intLoopCounter).P47_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then

                    Dim P47Status As clsP47_Status = lstCoreP47Device(intLoopCounter).P47_Status
                    'Sensor Information
                    txtDivisionName.Text = P47Status.DivisionName
                    txtProductCode.Text = P47Status.ProductCode
                    txtFirmwareVersion1.Text = P47Status.FirmwareVersion
                    txtProductName.Text = P47Status.ProductName
                    txtProductType.Text = P47Status.ProductType

                    'Sensor Configuration
                    txtModuleSerialNumber.Text = P47Status.ModuleSerialNumber
                    ' The sensor fields are refreshed on every pass, even while compressor
                    ' information is being edited.
                    txtAssetModelNumber.Text = P47Status.AssetModelNumber
                    txtAssetSerialNumber.Text = P47Status.AssetSerialNumber
                    txtModuleModelNumber.Text = P47Status.ModuleModelNumber
                    txtSlaveAddress.Text = P47Status.SlaveAddress
                    txtParity.Text = P47Status.Parity
                    txtShortCycleWarningOrLockout.Text = P47Status.ShortCycleWarningLockout
                    txtBaudRate.Text = P47Status.BaudRate
                    txtNetwork.Text = P47Status.Network
                    txtNTCProtection.Text = P47Status.NTCProtection

                    P47Status = Nothing

                    'Technical information
                    If chkEditCompressorInformation.Checked = True Then
                        ' Exit Sub leaves the whole refresh, not just this entry. The typed
                        ' compressor and customer values are kept, and later list entries are not
                        ' visited.
                        Exit Sub
                    End If

                    Dim P47Config As clsP47_Config = lstCoreP47Device(intLoopCounter).P47_Config

                    ' The device's EditCompressorInformation flag drives the checkbox. When that
                    ' flag is True, the compressor and customer fields are left alone.
                    chkEditCompressorInformation.Checked = P47Config.EditCompressorInformation
                    If P47Config.EditCompressorInformation = False Then

                        txtCompressorModelNo.Text = P47Config.ModelNumber
                        txtCompressorSerialNumber.Text = P47Config.SeriallNumber
                        txtApplicationCode.Text = P47Config.ApplicationCode
                        txtTemperatureCode.Text = P47Config.TemperatureCode
                        txtRefrigerantCode.Text = P47Config.RefrigerantCode

                        txtCustomerID.Text = P47Config.CustomerID
                        txtCustomerName.Text = P47Config.CustomerName
                        txtCustomerLocation.Text = P47Config.CustomerLocation

                        ' txtFirmwareVersion and txtFirmwareVersion1 are separate boxes fed from
                        ' the same FirmwareVersion value. This one updates only while compressor
                        ' editing is off.
                        txtFirmwareVersion.Text = lstCoreP47Device(intLoopCounter).P47_Status.FirmwareVersion
                        txtCommunicationSettings.Text = lstCoreP47Device(intLoopCounter).P47_Status.CommSettings

                    End If

                    P47Config = Nothing


                End If

            Next

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the UI with live values for the selected device on Technical Information Tab.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateUI_TechnicalInformation()
        Try

            lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & " (Example Compressor® with DiagLink™ Communications)"

            Dim intLoopCounter As Integer

            'Read Modbus Configuration Parameter
            If _blnReadModBus_P47(SelectedDeviceNo) = False Then
                ' A failed read blanks the status labels and unchecks both edit boxes.
                Clear_StatusScreen()
                Exit Sub
            End If

            If lstCoreP47Device.Count = 0 Then
                Exit Sub
            End If

            For intLoopCounter = 0 To lstCoreP47Device.Count - 1 Step 1
                If Integer.Parse(lstCoreP47Device(intLoopCounter).P47_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then

                    Dim CorP47 As clsCoreP47_Device = lstCoreP47Device(intLoopCounter)
                    CorP47 = Nothing

                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Page Index Changed"

    ''' <summary>
    ''' SelectedPageChanging fires before the new page is shown, so each page is filled before it
    ''' appears. Pages are matched by their trimmed caption text, so renaming a tab caption stops
    ''' its refresh without any error.
    ''' </summary>
    Private Sub XtraTabControl_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles XtraTabControl.SelectedPageChanging
        Try
            If e.Page.Text.Trim = "Configuration" Then
                ' Layout is suspended around each refresh so the many text changes are not laid
                ' out one by one. ResumeLayout(False) resumes layout without forcing an immediate
                ' layout pass.
                Me.SuspendLayout()
                UpdateUI_Config()
                Me.ResumeLayout(False)
            ElseIf e.Page.Text.Trim = "Device Information" Then
                Me.SuspendLayout()
                UpdateUI_DeviceInfo()
                Me.ResumeLayout(False)
            ElseIf e.Page.Text.Trim = "Device History" Then
                Me.SuspendLayout()
                UpdateUI_History()
                Me.ResumeLayout(False)
            ElseIf e.Page.Text.Trim = "Data Logging" Then
                Me.SuspendLayout()
                DataLogSelected()
                Me.ResumeLayout(False)
            ElseIf e.Page.Text.Trim = "Diagnosis" Then
                Me.SuspendLayout()
                ' The Diagnosis tab runs no refresh; it only drops both edit modes so the other
                ' tabs reload from the device later.
                chkEditValues.Checked = False
                chkEditCompressorInformation.Checked = False
                Me.ResumeLayout(False)
            ElseIf e.Page.Text.Trim = "Status" Then
                Me.SuspendLayout()
                'During performance test note : updating UI for various tab will redrawing the Particular USer Control.
                'So for doing status button defined, we have previted the redrwaing the entire user control but redrawing only that particular usercontrol iself.
                UpdateUI_Status()
                Me.ResumeLayout(False)
            ElseIf e.Page.Text.Trim = "Technical Information" Then
                ' Like Diagnosis, this tab only drops both edit modes, but it does so without
                ' suspending layout.
                chkEditValues.Checked = False
                chkEditCompressorInformation.Checked = False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

End Class
