' Fills and serves the status screen of the selected CPA module and exports it as an Excel history
' report. UpdateUI_Status_CPA copies the matching CPA_Status entry of lstCoreCPADevice into the
' screen's text boxes, labels and check boxes. GenerateReport_CPA calls it first, then copies
' those controls, config fields and three history grids into a FlexCel template, and
' btnSaveHistory_Click picks the file and hands off to it. The report reads control text rather
' than the device list, so the screen must be refreshed before the cells are written. The
' remaining handlers poll the device, check the minimum ON/OFF times and fill alarm settings from
' config, all keyed on SelectedDeviceNo and _blnReadModBus.
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.IO
Imports ErrorHandler.clsErrorHandler
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports System.Reflection

Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Writes the report to strFilePath: it refreshes the screen, finds the device entry, opens the
    ''' template for the unit in use, sets cells, copies the three grids, then replaces any file at
    ''' the path. Title is only the caption of the message boxes. Any exception ends the report
    ''' early through the Catch.
    ''' </summary>
    Sub GenerateReport_CPA(ByVal strFilePath As String, ByVal Title As String)
        Dim i As Integer
        Dim xlsfile As New FlexCel.XlsAdapter.XlsFile
        Dim intDeviceIndex, p, q, a, b, intcol1, introw1 As Integer
        Try

            ' The cells below take their text from the on-screen controls, so these must hold
            ' current values before anything is copied.
            Call UpdateUI_Status_CPA()
            UpdateUI_ConfigID_CPA()
            For i = 0 To lstCoreCPADevice.Count - 1
                ' This scans the whole list, so the last entry with a matching ID wins; if none
                ' matches, intDeviceIndex keeps its default of 0. Byte.Parse throws for IDs that are not
                ' numbers from 0 to 255, which ends the report in the Catch.
                If Byte.Parse(lstCoreCPADevice(i).CPA_Status.DeviceID) = SelectedDeviceNo Then
                    intDeviceIndex = i
                End If
            Next
            With xlsfile
                ' The template is chosen from the unit shown in the thermistor label: "° C" opens
                ' the metric template and "° F" opens the other one.
                If lblThermisterTemp.Text.Contains("° C") Then
                    .Open(System.Windows.Forms.Application.StartupPath & "\Templates\History_CPA_Metric.xls")
                ElseIf lblThermisterTemp.Text.Contains("° F") Then
                    .Open(System.Windows.Forms.Application.StartupPath & "\Templates\History_CPA.xls")
                End If
                ' FlexCel numbers sheets from 1, so this is the first sheet. Its name carries the
                ' address unpadded: address 2 gives "Address - 2", while the screen header shows
                ' "02".
                .ActiveSheet = 1
                .SheetName = "Address - " & SelectedDeviceNo

                ' FlexCel rows and columns are 1-based, so column 5 is E and column 10 is J. The
                ' status values go to E6:E10, and the readings to J6:J13.
                .SetCellValue(6, 5, txtCompressorONOFF.Text)
                .SetCellValue(7, 5, txtAlertStatus.Text)
                .SetCellValue(8, 5, txtRelayStatus.Text)
                .SetCellValue(9, 5, txtDemandInput.Text)
                .SetCellValue(10, 5, txtdemandForce.Text)

                .SetCellValue(6, 10, lblSensorTemp.Text)
                .SetCellValue(7, 10, txtCT1.Text)
                .SetCellValue(8, 10, txtCT2.Text)

                .SetCellValue(9, 10, txtRMS.Text)
                .SetCellValue(10, 10, txtLRA.Text)
                .SetCellValue(11, 10, txtPowerSupplyVoltage.Text)
                ' If neither check box is ticked, J12 keeps whatever the template holds. The same
                ' applies to J13 below.
                If chk110Volts.Checked Then
                    .SetCellValue(12, 10, "110 V")
                ElseIf chk208V.Checked Then
                    .SetCellValue(12, 10, "208/230 V")
                End If

                If chk50Hz.Checked Then
                    .SetCellValue(13, 10, "50 Hz")
                ElseIf chk60Hz.Checked Then
                    .SetCellValue(13, 10, "60 Hz")
                End If

                ' The trims remove the two leading spaces that UpdateUI_Status_CPA puts before the
                ' alarm texts, such as "  None".
                .SetCellValue(19, 8, txtAlarmDisplayed.Text.Trim)
                .SetCellValue(20, 8, txtActiveAlarm.Text.Trim()) : .SetCellValue(21, 8, txtWarning.Text.Trim())
                .SetCellValue(33, 5, txtCompressorModelNo.Text.Trim.Substring(0, txtCompressorModelNo.Text.Trim.Length).Trim)
                .SetCellValue(34, 5, txtCompressorSerialNumber.Text.Trim.Substring(0, txtCompressorSerialNumber.Text.Trim.Length).Trim)
                ' These cells come from CPA_Config of the entry found by the loop above, not from
                ' controls.
                .SetCellValue(35, 5, lstCoreCPADevice(intDeviceIndex).CPA_Config.RackNumber.ToString().Trim)
                ' Month, date and year are joined with single spaces. For example, values 3, 14
                ' and 20 give "3 14 20".
                .SetCellValue(36, 5, lstCoreCPADevice(intDeviceIndex).CPA_Config.ConfigMonth.ToString().Trim & " " & lstCoreCPADevice(intDeviceIndex).CPA_Config.ConfigDate.ToString().Trim & " " & lstCoreCPADevice(intDeviceIndex).CPA_Config.ConfigYear.ToString().Trim)
                .SetCellValue(37, 5, txtFirmwareVer.Text)
                .SetCellValue(38, 5, txtCommSettings.Text.Trim) : .SetCellValue(33, 10, txtDLTWaittime.Text)
                .SetCellValue(34, 10, txtOpenCircuitAlarmDelayTime.Text) : .SetCellValue(35, 10, txtLowVoltageTripSetPoint.Text)
                .SetCellValue(36, 10, txtShortCycling.Text) : .SetCellValue(37, 10, txtDLTTripPoint.Text) : .SetCellValue(38, 10, txtMinONTime.Text)
                .SetCellValue(39, 10, txtMinOFFTime.Text)

                ' Grid cell (r, c) goes to sheet row r + 58, column c + 2. Grid cell (0, 0)
                ' therefore lands in B58.
                For introw1 = 0 To FpCompHis.Sheets(0).RowCount - 1
                    For intcol1 = 0 To FpCompHis.Sheets(0).ColumnCount - 1
                        .SetCellValue(introw1 + 58, intcol1 + 2, FpCompHis.Sheets(0).GetText(introw1, intcol1).ToString())
                    Next
                Next

                ' The recent alarms grid starts at D62, since cell (0, 0) maps to row 62, column
                ' 4.
                For p = 0 To FpRecentAlarms.Sheets(0).RowCount - 1
                    For q = 0 To FpRecentAlarms.Sheets(0).ColumnCount - 1
                        .SetCellValue(p + 62, q + 4, FpRecentAlarms.Sheets(0).GetText(p, q).ToString())
                    Next
                Next

                ' The alarm history grid starts at B76, since cell (0, 0) maps to row 76, column
                ' 2.
                For a = 0 To FpAlarmHis.Sheets(0).RowCount - 1
                    For b = 0 To FpAlarmHis.Sheets(0).ColumnCount - 1
                        .SetCellValue(a + 76, b + 2, FpAlarmHis.Sheets(0).GetText(a, b).ToString())
                    Next
                Next
                ' The save dialog handler has already created this file through OpenFile, so it is
                ' removed before FlexCel writes the report.
                If File.Exists(strFilePath) Then File.Delete(strFilePath)
                .Save(strFilePath)
                MessageBox.Show("File Saved Successfully", Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End With
        Catch ex As Exception
            ' Errors are logged. The success message is skipped and the user is told the report
            ' was not saved.
            clsErrorHandler.LogError(ex)
            ' The error message is reached from any step above, including a failed parse, template
            ' open or save.
            MessageBox.Show("History could not be Saved!", Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the dialog title from SelectedDevice, refuses modules that were not read, asks for a
    ''' path and passes it to the report generator for the device type. If SelectedDevice is neither
    ''' "CPA" nor "P510", no report is made.
    ''' </summary>
    Private Sub btnSaveHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveHistory.Click
        Try

            Dim myStream As System.IO.Stream

            Dim strDevice As String = ""
            If SelectedDevice = "CPA" Then
                strDevice = CPATitle
            ElseIf SelectedDevice = "P510" Then
                strDevice = P510Title
            End If

            ' _blnReadModBus is indexed by device address and tells whether that module has been
            ' read.
            If Not _blnReadModBus(SelectedDeviceNo) Then
                ' Format pads the address to two digits, so address 2 shows as "02".
                MessageBox.Show("History cannot be Saved as Module does not Exist!", strDevice & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.Filter = "Excel File (*.xls)|*.xls|All files (*.*)|*.*"
            saveFileDialog1.FilterIndex = 1
            saveFileDialog1.RestoreDirectory = True
            ' FilterIndex 1 selects the .xls filter, so the default name becomes Report.xls.
            saveFileDialog1.FileName = "Report"

            If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' OpenFile creates or truncates the chosen file, which fails here if the path
                ' cannot be opened for writing. The stream is then closed at once so the generator
                ' can delete and rewrite the file.
                myStream = saveFileDialog1.OpenFile()
                If (myStream IsNot Nothing) Then
                    myStream.Close()


                    If SelectedDevice = "P510" Then
                        GenerateReport_P510(saveFileDialog1.FileName, strDevice)
                    ElseIf SelectedDevice = "CPA" Then
                        GenerateReport_CPA(saveFileDialog1.FileName, strDevice)
                    End If

                End If
            End If


        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 means automatic logging and index 1 means manual logging. The flags are set on every
    ''' entry whose ID matches the selected address, because the loop does not stop at the first
    ''' match.
    ''' </summary>
    Private Sub rbtnLoggingType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnLoggingType.SelectedIndexChanged
        Dim iCounter As Integer
        For iCounter = 0 To lstCoreCPADevice.Count - 1
            If Integer.Parse(lstCoreCPADevice(iCounter).CPA_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                If rbtnLoggingType.SelectedIndex = 0 Then
                    lstCoreCPADevice(iCounter).CPA_Status.AutoLog = True
                    lstCoreCPADevice(iCounter).CPA_Status.ManualLog = False
                ElseIf rbtnLoggingType.SelectedIndex = 1 Then
                    lstCoreCPADevice(iCounter).CPA_Status.AutoLog = False
                    lstCoreCPADevice(iCounter).CPA_Status.ManualLog = True
                End If
            End If
        Next


        ' The interval controls are visible only for manual logging.
        If rbtnLoggingType.SelectedIndex = 0 Then
            lblDatalogTimeInterval.Visible = False
            cboDataLogTimeInterval.Visible = False

        ElseIf rbtnLoggingType.SelectedIndex = 1 Then
            lblDatalogTimeInterval.Visible = True
            cboDataLogTimeInterval.Visible = True

        End If
    End Sub
    ''' <summary>
    ''' Sizes the alarm history group to the screen and, unless values are being edited, turns on
    ''' baud-rate selection and shows the port's current rate. A working area at least 994 pixels
    ''' high gets height 270 and a top-left anchor; smaller screens get 248.
    ''' </summary>
    Public Sub ActiveDeviceUIDesign_CPA()
        If My.Computer.Screen.WorkingArea.Height >= 994 Then
            grpAlarmHistory.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            grpAlarmHistory.Height = 270
        Else
            grpAlarmHistory.Height = 248
        End If
        If Not chkEditValues.Checked Then
            ' Setting Checked raises chkSetBaudRate_CheckedChanged only when the value changes.
            ' That handler shows rdoBaudRate and sets blnEditBaudRate.
            chkSetBaudRate.Checked = True
            ' Index 0 stands for 19200 and index 1 for 9600. Any other rate leaves the selection
            ' as it was.
            If PortCommunication1.BaudRate = 19200 Then
                rdoBaudRate.SelectedIndex = 0
            ElseIf PortCommunication1.BaudRate = 9600 Then
                rdoBaudRate.SelectedIndex = 1
            End If
        End If
        chkSetBaudRate.Visible = True
    End Sub
    ''' <summary>
    ''' The header is set before the read check, so it shows the address even when the screen is
    ''' cleared. Only the first matching device entry is used, because the loop exits after it.
    ''' </summary>
    Public Sub UpdateUI_Status_CPA()
        Call ActiveDeviceUIDesign_CPA()

        Dim strDevice As String = ""
        strDevice = "Valrerix PerformanceAlert™"
        ' Address 2 gives "Address - 02(" followed by the device text and ")".
        lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & "(" & strDevice & ")"


        Try
            ' A module that has not been read gets an empty screen, and the method returns without
            ' looking at the list.
            If Not _blnReadModBus(SelectedDeviceNo) Then
                Clear_StatusScreen()
                Exit Sub
            End If

            Dim intCounter As Integer
            Dim blnStartRunWindings As Boolean = False ' CPA


            If lstCoreCPADevice.Count = 0 Then Exit Sub
            For intCounter = 0 To lstCoreCPADevice.Count - 1
                If Integer.Parse(lstCoreCPADevice(intCounter).CPA_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    With lstCoreCPADevice(intCounter).CPA_Status
                        'UPDATE FIELDS WITH DATA
                        'REAL TIME INFO
                        If .PhaseNo = 1 Or Val(.PhaseNo) = 3 Then blnStartRunWindings = True
                        ' blnStartRunWindings is set when PhaseNo reads 1 or 3. The CTs are then labelled
                        ' start/run windings, otherwise T1/T3.
                        If blnStartRunWindings Then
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

                        ' An empty alert shows "  None" with two leading spaces, which the report
                        ' trims.
                        If .AlertBeingDisplayed = "" Then
                            txtAlarmDisplayed.Text = "  None"
                        Else
                            txtAlarmDisplayed.Text = "  " & .AlertBeingDisplayed
                        End If

                        txtdemandForce.Text = .DemandForced
                        txtDemandInput.Text = .DemandInput

                        txtLRA.Text = .CurrentLRA
                        txtPowerSupplyVoltage.Text = .ModuleVoltage
                        txtRelayStatus.Text = .RelayStatus
                        txtActiveAlarm.Text = "  " & .ActiveAlarm
                        ' An empty warning shows "  NONE". A non-empty warning is shown as stored,
                        ' without padding.
                        If .Warning = "" Then
                            txtWarning.Text = "  NONE"
                        Else
                            txtWarning.Text = .Warning

                        End If
                        ' Only "50" and "60" change the check boxes. Any other value leaves both
                        ' as they were.
                        If .LineFrequency = "50" Then
                            chk50Hz.Checked = True
                            chk60Hz.Checked = False
                        ElseIf .LineFrequency = "60" Then
                            chk60Hz.Checked = True
                            chk50Hz.Checked = False
                        End If
                        ' "110" selects 110 V, while "208/230" and "230" both select the
                        ' higher-voltage box. Other values leave the boxes unchanged.
                        If .OperatingVoltage = "110" Then
                            chk110Volts.Checked = True
                            chk208V.Checked = False
                        ElseIf .OperatingVoltage = "208/230" Or .OperatingVoltage = "230" Then
                            chk110Volts.Checked = False
                            chk208V.Checked = True
                        End If
                        txtRMS.Text = .RMS


                        ' The alert status is chosen in priority order: a trip wins over a
                        ' lockout, and both win over a warning that contains "DLT". Trip and
                        ' LockOut are compared to "yes" in any letter case, but "DLT" must match
                        ' in capitals.
                        If .Trip.ToLower.ToString = "yes" Then
                            txtAlertStatus.Text = "TRIP"
                        ElseIf .LockOut.ToLower.ToString = "yes" Then
                            txtAlertStatus.Text = "LOCKOUT"
                        ElseIf .Warning.Contains("DLT") Then
                            txtAlertStatus.Text = "WARNING"
                        Else
                            txtAlertStatus.Text = "NONE"

                        End If
                        ' The compressor shows as ON only when IR or ISVal is "1" and the relay
                        ' reads "CLOSED". The result is also written back to CompressorStatus in
                        ' the shared device entry.
                        If (.IR = "1" Or .ISVal = "1") And .RelayStatus = "CLOSED" Then
                            txtCompressorONOFF.Text = "ON"
                            .CompressorStatus = "ON"
                        Else
                            txtCompressorONOFF.Text = "OFF"
                            .CompressorStatus = "OFF"
                        End If
                        ' Readings at or below -10 show "NONE". For example, "-10" gives NONE,
                        ' while "-9.5" is shown, and converted to Celsius when the label shows "°
                        ' C". Text that does not parse as a number throws and is logged.
                        If Double.Parse(.TempDLT) > -10 Then
                            If lblThermisterTemp.Text.Contains("° C") Then
                                lblSensorTemp.Text = ConvertToCelsius(CDbl(.TempDLT))
                            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                                lblSensorTemp.Text = .TempDLT
                            End If
                        Else
                            lblSensorTemp.Text = "NONE"
                        End If

                    End With
                ' This stops at the first matching ID. GenerateReport_CPA's loop instead keeps the
                ' last match.
                Exit For
                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Cancelling Validating keeps the value from being accepted and makes the editor raise
    ''' InvalidValue, which shows the range below. OrElse keeps CSng from running on text that is
    ''' not numeric. For example, "0.05" and "15.5" are refused, while "0.1" and "15" pass.
    ''' </summary>
    Private Sub txtMinONTime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMinONTime.Validating
        If txtMinONTime.Text <> "" Then
            ' The accepted range is at least 0.1 and at most 15. Empty text is
            ' not checked.
            If Not IsNumeric(txtMinONTime.Text) OrElse CSng(txtMinONTime.Text) > 15 Then
                e.Cancel = True
            ElseIf CSng(txtMinONTime.Text) < 0.1 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If


    End Sub

    Private Sub txtMinOFFTime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMinOFFTime.Validating
        If txtMinOFFTime.Text <> "" Then
            ' This uses the same bounds as minimum ON time: at least 0.1 and at most 15.
            If Not IsNumeric(txtMinOFFTime.Text) OrElse CSng(txtMinOFFTime.Text) > 15 Then
                e.Cancel = True
            ElseIf CSng(txtMinOFFTime.Text) < 0.1 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Polls one CPA through objCPA. While WriteCommandInitialized is set, it returns False, the
    ''' default, without polling. Index and SelectedTabIndex are recorded before the read. Any
    ''' device type other than "CPA", or an exception, also gives False.
    ''' </summary>
    Public Function ReadModbus(ByRef objCPA As clsCPA, ByVal bytDeviceNo As Byte, ByVal iIndex As Integer, ByVal strDevice As String, Optional ByRef TransmittedFrame As String = "") As Boolean
        If WriteCommandInitialized = True Then Exit Function
        ReadModbus = False
        If strDevice = "CPA" Then
            Try
                Index = iIndex
                SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
                ReadModbus = objCPA.ReadModbusInputRegister(bytDeviceNo, iIndex, TransmittedFrame)
            Catch ex As Exception
                clsErrorHandler.LogError(ex)
            End Try
        End If


    End Function

    ''' <summary>
    ''' Polls through the standard Modbus object. Unlike ReadModbus, it does not check
    ''' WriteCommandInitialized, and it records SelectedTabIndex after the read instead of before.
    ''' An exception is logged and the result stays False.
    ''' </summary>
    Public Function ReadModbus_StandardModbusCPA(ByRef objCPA_StandardModbus As clsCPA_StandardModbus, ByVal bytDeviceNo As Byte, ByVal iIndex As Byte, ByVal strDevice As String, Optional ByRef TransmittedFrame As String = "") As Boolean

        ReadModbus_StandardModbusCPA = False
        If strDevice = "CPA" Then
            Try
                Index = iIndex
                ReadModbus_StandardModbusCPA = objCPA_StandardModbus.ReadInputRegister_StandardModbusCPA(bytDeviceNo, iIndex, "", TransmittedFrame)

                SelectedTabIndex = XtraTabControl.SelectedTabPageIndex

            Catch ex As Exception
                clsErrorHandler.LogError(ex)
            End Try
        End If

    End Function

    ''' <summary>
    ''' Ignore suppresses the editor's own error display, so only this range message is shown.
    ''' </summary>
    Private Sub txtMinONTime_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtMinONTime.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Minimum ON Time Range - 0.1 to 15 Minutes", CPATitle)
    End Sub

    Private Sub txtMinOFFTime_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtMinOFFTime.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Minimum OFF Time Range - 0.1 to 15 Minutes", CPATitle)
    End Sub

    ''' <summary>
    ''' Beyond showing or hiding the choice, the selection is always re-synced to the open port's
    ''' rate: 9600 gives index 1 and 19200 gives index 0.
    ''' </summary>
    Private Sub chkSetBaudRate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSetBaudRate.CheckedChanged
        If chkSetBaudRate.Checked Then
            blnEditBaudRate = True
            rdoBaudRate.Visible = True
        ElseIf Not chkSetBaudRate.Checked Then
            blnEditBaudRate = False
            rdoBaudRate.Visible = False
        End If
        If PortCommunication1.BaudRate = 9600 Then
            rdoBaudRate.SelectedIndex = 1
        ElseIf PortCommunication1.BaudRate = 19200 Then
            rdoBaudRate.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The text box is editable only while the box is ticked. On ticking, an empty or "0" value is
    ''' filled from the matching device's config; because the loop does not stop, the last matching
    ''' entry wins. Unticking clears the text. CByte throws for IDs outside 0 to 255.
    ''' </summary>
    Private Sub chkHighDischargeLineTemperatureForCPA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkHighDischargeLineTemperatureForCPA.CheckedChanged
        txtHighDischargeLineTemperatureForCPA.Enabled = chkHighDischargeLineTemperatureForCPA.Checked
        If chkHighDischargeLineTemperatureForCPA.Checked = True Then


            If txtHighDischargeLineTemperatureForCPA.Text.Trim = "" Or txtHighDischargeLineTemperatureForCPA.Text.Trim = "0" Then
                For intCounter As Integer = 0 To lstCoreCPADevice.Count - 1
                    If CByte(lstCoreCPADevice(intCounter).CPA_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                        txtHighDischargeLineTemperatureForCPA.Text = lstCoreCPADevice(intCounter).CPA_Config.HighDischargeLineTemp
                    End If
                Next
            End If

        Else
            txtHighDischargeLineTemperatureForCPA.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the discharge line temperature handler, using the config's
    ''' MissingPhase value.
    ''' </summary>
    Private Sub chkMissingPhaseForCPA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkMissingPhaseForCPA.CheckedChanged
        txtMissingPhaseForCPA.Enabled = chkMissingPhaseForCPA.Checked
        If chkMissingPhaseForCPA.Checked = True Then


            If txtMissingPhaseForCPA.Text.Trim = "" Or txtMissingPhaseForCPA.Text.Trim = "0" Then
                For intCounter As Integer = 0 To lstCoreCPADevice.Count - 1
                    If CByte(lstCoreCPADevice(intCounter).CPA_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                        txtMissingPhaseForCPA.Text = lstCoreCPADevice(intCounter).CPA_Config.MissingPhase
                    End If
                Next
            End If

        Else
            txtMissingPhaseForCPA.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the handlers above, using the config's LockOutonLockRotor
    ''' value.
    ''' </summary>
    Private Sub chkLockOutonLockRotorForCPA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkLockOutonLockRotorForCPA.CheckedChanged
        txtLockOutonLockRotorForCPA.Enabled = chkLockOutonLockRotorForCPA.Checked
        If chkLockOutonLockRotorForCPA.Checked = True Then


            If txtLockOutonLockRotorForCPA.Text.Trim = "" Or txtLockOutonLockRotorForCPA.Text.Trim = "0" Then
                For intCounter As Integer = 0 To lstCoreCPADevice.Count - 1
                    If CByte(lstCoreCPADevice(intCounter).CPA_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                        txtLockOutonLockRotorForCPA.Text = lstCoreCPADevice(intCounter).CPA_Config.LockOutonLockRotor
                    End If
                Next
            End If

        Else
            txtLockOutonLockRotorForCPA.Text = ""
        End If
    End Sub
End Class
