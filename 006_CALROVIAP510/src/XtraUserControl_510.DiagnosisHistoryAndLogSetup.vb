' Fills and clears the P510 screens for configuration, diagnosis, device information, compressor
' and alarm history, and data logging. Most UpdateUI methods first check
' _blnReadModBus(SelectedDeviceNo) and, when that fails, blank the matching screen with its Clear_
' method. Otherwise they find the entry in lstCoreP510Device whose status DeviceID parses to the
' same integer as SelectedDeviceNo, and copy its fields into text boxes or Spread grids.
' btnSetDiagnosisInput_Click works the other way: it writes checkbox choices onto the matching
' device's debug-info object. The data-logging part opens an Excel template once, guarded by
' blnDataLoggingFileOpened, and later shows the selected device's sheet.
Imports DevExpress.XtraEditors.Repository
Imports ECTFileOps.clsFileOps
Imports ECTRptReport.clsReport
Imports ErrorHandler.clsErrorHandler
Imports ECTMail.clsMail
Imports FarPoint.Win.Spread
Imports FlexCel.Render
Imports FlexCel.Core
Imports ECTSQLite.clsSQLite
Imports FlexCel.Report
Imports FarPoint.Win.Spread.Model
Imports DevExpress.XtraEditors
Imports System.Math

Imports FarPoint.Win
Imports System.Drawing.Printing
Partial Public Class XtraUserControl_510
    Inherits XtraUserControl

    ''' <summary>
    ''' Empties every configuration text box and unticks the four protection checkboxes; any
    ''' exception is passed to LogError rather than raised to the caller.
    ''' </summary>
    Public Sub Clear_ConfigScreen()
        Try

            txtCompressorModelNo.Text = ""
            txtCompressorSerialNumber.Text = ""
            txtModulePartNumber.Text = ""
            txtModuleSerialNumber.Text = ""
            txtDLTWaittime.Text = ""
            txtOpenCircuitAlarmDelayTime.Text = ""
            txtLowVoltageTripSetPoint.Text = ""
            txtShortCycling.Text = ""
            txtDLTTripPoint.Text = ""
            txtDLTSetPoint.Text = ""
            txtHighDischargeLineTemperature.Text = ""
            txtMissingPhase.Text = ""
            txtLockOutonLockRotor.Text = ""
            txtReversePhase.Text = ""
            chkHighDischargeLineTemperature.Checked = False
            chkMissingPhase.Checked = False
            chkLockOutonLockRotor.Checked = False
            chkReversePhase.Checked = False
            txtFirmwareVer.Text = ""
            txtCommSettings.Text = ""

            txtOpenCircuitAlarmDelayTime.Text = ""
            txtLowVoltageTripSetPoint.Text = ""
            txtHighDischargeLineTemperature.Text = ""
            txtMissingPhase.Text = ""
            txtLockOutonLockRotor.Text = ""
            txtReversePhase.Text = ""
            txtSystemTrip.Text = ""

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each of these "Selected" wrappers refreshes one tab by calling its UpdateUI method.
    ''' </summary>
    Private Sub ConfigSelected()
        UpdateUI_ConfigIDP510()
    End Sub
    Private Sub DiagnosisInfoSelected()
        UpdateUI_DiagnosisInfoP510()
    End Sub
    ''' <summary>
    ''' Has no Try block, so an exception here goes to the caller; UpdateUI_DiagnosisInfoP510 calls
    ''' it inside its own Try.
    ''' </summary>
    Public Sub Clear_DiagnosisScreen()

        txtDLTRawReading.Text = ""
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
    End Sub
    ''' <summary>
    ''' When ActivateUI is True the device UI layout is applied before any data is read; callers
    ''' that omit it get False and skip that step.
    ''' </summary>
    Public Sub UpdateUI_DiagnosisInfoP510(Optional ByVal ActivateUI As Boolean = False)
        Try
            Dim i As Integer
            If ActivateUI Then
                ActiveDeviceUIDesign_P510()
            End If
            blnEditMode = False
            ' Without a ModBus read for the selected device the screen is blanked, so values from
            ' another device are not left showing.
            If Not _blnReadModBus(SelectedDeviceNo) Then
                Call Clear_DiagnosisScreen()
                Exit Sub
            End If

            ' With no devices loaded, the method returns and leaves the current text as it is.
            If lstCoreP510Device.Count = 0 Then
                Exit Sub

            End If

            ' Comparing parsed integers lets IDs such as "05" and "5" match; a non-numeric ID
            ' throws, and the outer Catch ends the update quietly.
            For i = 0 To lstCoreP510Device.Count - 1
                If Integer.Parse(lstCoreP510Device(i).P510_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    With lstCoreP510Device(i).P510_DebugInfo
                        txtDLTRawReading.Text = .DLTRawReading
                        txtLineFreqDiag.Text = .LineFrequency
                        txtPilotVoltage.Text = .PilotVoltage
                        txtCT1Current.Text = .CT1Current
                        txtCT3Current.Text = .CT3Current
                        txtMCLRReset.Text = .MCLRReset
                        txtBORReset.Text = .BORReset
                        txtRIReset.Text = .RIReset
                        txtWDTResetInformation.Text = .WDTReset
                        txtStackOverflow.Text = .StackOverFlowReset
                        txtStackUnderFlow.Text = .StackUnderFlowReset
                        txtCRCErrors.Text = .CRCErrors
                        txtFraingErrors.Text = .FramingErrors
                        txtOverburnErrors.Text = .OverrunErrors
                        txtCommBoardDipSwitch.Text = .UnknownReset
                        txtSpare.Text = .Spare
                        ' Dip-switch values are shown with a "SWITCH " prefix; the other diagnosis
                        ' fields are copied as they stand.
                        txtLogicBoardDipSwitch.Text = "SWITCH " + .LogicBoardDipSwitch
                        txtCommBoardDipSwitch.Text = "SWITCH " + .CommBoardDipSwitch
                    End With

                    ' Only the first device with a matching ID is shown; later entries with the
                    ' same ID are ignored.
                    Exit For
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the LED options panel only while chkLED is ticked; the relay and valve handlers below
    ''' follow the same pattern for their panels.
    ''' </summary>
    Private Sub chkLED_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLED.CheckedChanged
        If chkLED.Checked = True Then
            pnlLED.Visible = True
        Else
            pnlLED.Visible = False
        End If
    End Sub

    Private Sub chkEnableRelay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableRelay.CheckedChanged
        If chkEnableRelay.Checked = True Then
            pnlRelay.Visible = True
        Else
            pnlRelay.Visible = False
        End If
    End Sub

    Private Sub chkValvePosition_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkValvePosition.CheckedChanged
        If chkValvePosition.Checked = True Then
            pnlValve.Visible = True
        Else
            pnlValve.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Allows only digits, '$' and ','. Setting Handled discards any other key, including control
    ''' keys such as Backspace.
    ''' </summary>
    Private Sub txtStepperPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStepperPosition.KeyPress
        Dim allowableChars As String
        allowableChars = "0123456789$,"
        If allowableChars.IndexOf(e.KeyChar) = -1 Then
            ' invalid character, eat keystroke
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Copies the debug checkboxes onto the P510_DebugInfo of the device matching SelectedDeviceNo.
    ''' Every flag is first reset to False, so any option not ticked on this click ends up cleared.
    ''' A sub-option such as a colour or Energized is written only when its parent box is ticked.
    ''' </summary>
    Private Sub btnSetDiagnosisInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDiagnosisInput.Click
        Dim objP510_DebugInfo As clsP510_DebugInfo
        For i = 0 To lstCoreP510Device.Count - 1
            If Integer.Parse(lstCoreP510Device(i).P510_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                objP510_DebugInfo = lstCoreP510Device(i).P510_DebugInfo
                objP510_DebugInfo.EnableLED = False
                objP510_DebugInfo.RED = False
                objP510_DebugInfo.BLUE = False
                objP510_DebugInfo.AMBER = False
                objP510_DebugInfo.GREEN = False
                objP510_DebugInfo.Relay = False
                objP510_DebugInfo.Energized = False
                objP510_DebugInfo.EnableWatchDog = False
                objP510_DebugInfo.ClearEPROM = False
                objP510_DebugInfo.StepperPosition = False
                objP510_DebugInfo.EnableValve = False
                ' ModifySettings is set to True on every click, whatever boxes are ticked.
                objP510_DebugInfo.ModifySettings = True

                ' If chkLED is unticked, the four colour flags keep the False set above, even when
                ' their own boxes are ticked.
                If chkLED.Checked = True Then
                    objP510_DebugInfo.EnableLED = True
                    If chkRED.Checked = True Then
                        objP510_DebugInfo.RED = True
                    Else
                        objP510_DebugInfo.RED = False

                    End If

                    If chkBlue.Checked = True Then
                        objP510_DebugInfo.BLUE = True
                    Else
                        objP510_DebugInfo.BLUE = False
                    End If

                    If chkAmber.Checked = True Then
                        objP510_DebugInfo.AMBER = True
                    Else
                        objP510_DebugInfo.AMBER = False
                    End If

                    If chkGreen.Checked = True Then
                        objP510_DebugInfo.GREEN = True
                    Else
                        objP510_DebugInfo.GREEN = False
                    End If

                Else
                    objP510_DebugInfo.EnableLED = False
                End If

                ' Energized is read only when the relay is enabled; otherwise it stays False from
                ' the reset.
                If chkEnableRelay.Checked = True Then
                    objP510_DebugInfo.Relay = True
                    If chkEnergized.Checked = True Then
                        objP510_DebugInfo.Energized = True
                    Else
                        objP510_DebugInfo.Energized = False
                    End If
                Else
                    objP510_DebugInfo.Relay = False
                End If

                If chkWatchDog.Checked = True Then
                    objP510_DebugInfo.EnableWatchDog = True
                Else
                    objP510_DebugInfo.EnableWatchDog = False
                End If
                If chkClearEPROM.Checked = True Then
                    objP510_DebugInfo.ClearEPROM = True
                Else
                    objP510_DebugInfo.ClearEPROM = False
                End If

                ' With the valve enabled, a non-empty txtStepperPosition supplies StepperPosition;
                ' an empty box, or the valve left off, keeps the reset value.
                If chkValvePosition.Checked = True Then
                    objP510_DebugInfo.EnableValve = True
                    If txtStepperPosition.Text <> "" Then
                        objP510_DebugInfo.StepperPosition = txtStepperPosition.Text
                    Else
                        objP510_DebugInfo.StepperPosition = False
                    End If
                Else
                    objP510_DebugInfo.EnableValve = False
                End If

                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Blanks the device-information fields. The firmware and comm-settings boxes are also cleared
    ''' by Clear_ConfigScreen.
    ''' </summary>
    Public Sub Clear_DeviceScreen()
        Try

            txtProductName.Text = ""
            txtProductCode.Text = ""
            txtFirmwareVer.Text = ""
            txtCommSettings.Text = ""

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub DeviceInfoSelected()
        UpdateUI_DeviceInfoP510()
    End Sub
    ''' <summary>
    ''' Picks the picture by SelectedDevice; any value other than "P510" or "CPA" leaves the picture
    ''' unchanged. Image.FromFile throws if the file is missing, and there is no Try here, so the
    ''' caller receives the exception.
    ''' </summary>
    Public Sub UpdateUI_TechnicalInformationP510()

        If SelectedDevice = "P510" Then
            picAEB.Image = System.Drawing.Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "Images", "P510.png"))
        ElseIf SelectedDevice = "CPA" Then
            picAEB.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "\Images\CPA.JPG")
        End If

    End Sub
    ''' <summary>
    ''' Builds a text description of the serial settings from PortCommunication1 and shows it with
    ''' the product name, product code and firmware of the selected device.
    ''' </summary>
    Public Sub UpdateUI_DeviceInfoP510()
        blnEditMode = False
        If Not _blnReadModBus(SelectedDeviceNo) Then
            Call Clear_DeviceScreen()
            Exit Sub
        End If

        If lstCoreP510Device.Count = 0 Then
            Exit Sub

        End If

        Dim i As Integer
        Dim strCommSetting As String
        strCommSetting = ""
        ' Only 9600 or 19200 baud with None, Odd or Even parity produce text. For example, 19200
        ' with Even gives "Baud Rate = 19200 ; Parity = Even"; any other combination leaves the
        ' box empty.
        If PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.parNone Then
            strCommSetting = "Baud Rate = 9600 ; Parity = None"

        ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.parOdd Then

            strCommSetting = "Baud Rate = 9600 ; Parity = Odd"

        ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.parEven Then
            strCommSetting = "Baud Rate = 9600 ; Parity = Even"

        ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.parNone Then
            strCommSetting = "Baud Rate = 19200 ; Parity = None"

        ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.parOdd Then
            strCommSetting = "Baud Rate = 19200 ; Parity = Odd"

        ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.parEven Then
            strCommSetting = "Baud Rate = 19200 ; Parity = Even"

        End If

        For i = 0 To lstCoreP510Device.Count - 1

            If Integer.Parse(lstCoreP510Device(i).P510_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                With lstCoreP510Device(i).P510_Device
                    ' Product name and code get two leading spaces; the firmware version is shown
                    ' without them.
                    txtProductName.Text = "  " & .ProductName
                    txtProductCode.Text = "  " & .ProductCode
                    txtCommSettings.Text = strCommSetting
                    txtFirmwareVer.Text = .FirmwareVersion
                End With
                Exit For
            End If
        Next


    End Sub
    ''' <summary>
    ''' Clears all three history grids from column 1 onward, so the row labels in column 0 stay in
    ''' place.
    ''' </summary>
    Public Sub Clear_HistoryScreen()
        Try


            Dim i As Integer, j As Integer
            With FpCompHis.Sheets(0)
                For i = 0 To .RowCount - 1
                    For j = 1 To .ColumnCount - 1
                        .SetText(i, j, "")
                    Next
                Next
            End With

            With FpRecentAlarms.Sheets(0)
                For i = 0 To .RowCount - 1
                    For j = 1 To .ColumnCount - 1
                        .SetText(i, j, "")
                    Next

                Next
            End With

            With FpAlarmHis.Sheets(0)
                For i = 0 To .RowCount - 1
                    For j = 1 To .ColumnCount - 1
                        .SetText(i, j, "")
                    Next
                Next
            End With

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Starts at row 1, so row 0 of the alarm grid keeps its marks here; UpdateUI_Comp_HistoryP510
    ''' then calls Clear_HistoryScreen, which clears row 0 as well.
    ''' </summary>
    Public Sub Clear_AlarmHistoryScreen()
        Try


            Dim i As Integer, j As Integer

            With FpAlarmHis.Sheets(0)
                For i = 1 To .RowCount - 1
                    For j = 1 To .ColumnCount - 1
                        .SetText(i, j, "")
                    Next
                Next
            End With

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Maps an alarm code to its display text, for example 4 to "Locked Rotor Trip". Codes 0 to 17
    ''' are named and any other code returns an empty string.
    ''' </summary>
    Function GetAlarmAndAlert(ByVal iCode As Integer, Optional ByVal bytDeviceNo As Byte = 0) As String
        Dim strReturnValue As String
        Try

            Select Case iCode
                Case 0
                    strReturnValue = "NONE"
                Case 1
                    strReturnValue = "High Discharge Temp. Trip"
                Case 2
                    strReturnValue = "System Trip"
                Case 3
                    strReturnValue = "Short Cycling"
                Case 4
                    strReturnValue = "Locked Rotor Trip"
                Case 5
                    strReturnValue = "Open Circuit"
                Case 6
                    strReturnValue = "Missing Phase"
                Case 7
                    strReturnValue = "Reverse Phase Lockout"
                Case 8
                    strReturnValue = "Welded Contactor Phase"
                Case 9
                    strReturnValue = "Low Voltage"
                Case 10
                    strReturnValue = "Loss of Communication"
                Case 11
                    strReturnValue = "DLT Sensor Failure"
                Case 12
                    strReturnValue = "CT Fault"
                Case 13
                    strReturnValue = "DLT Lockout"
                Case 14
                    strReturnValue = "Locked Rotor Lockout"
                Case 15
                    strReturnValue = "Missing Phase Lockout"
                Case 16
                    strReturnValue = "System Trip Lockout"
                Case 17
                    strReturnValue = "System Fault"
                Case Else
                    strReturnValue = ""
            End Select

        Catch ex As Exception
        End Try
        Return strReturnValue
    End Function
    ''' <summary>
    ''' Fills the compressor-history, recent-alarm and alarm-history grids for the selected device.
    ''' Every exception is caught, so a failure leaves the grids partly filled with no message.
    ''' </summary>
    Public Sub UpdateUI_Comp_HistoryP510()
        Try
            Dim strBinaryArray As String
            Dim varField As String

            Dim sArr As String
            Dim j As Integer
            Dim k As Integer
            Dim dblTotalCompStarts As Double
            Dim dblTotalCompRunning As Double
            Dim i As Integer

            If SelectedDevice = "P510" Then
                Call ActiveDeviceUIDesign_P510()
            End If

            ' With no ModBus read, both history screens are blanked before returning.
            If Not _blnReadModBus(SelectedDeviceNo) Then
                Call Clear_AlarmHistoryScreen()
                Call Clear_HistoryScreen()
                Exit Sub
            End If

            If lstCoreP510Device.Count <= 0 Then
                Exit Sub

            End If

            ' Blanks the ten recent-alarm rows before the lookup, so they stay empty if no device
            ' matches.
            For i = 0 To 9
                FpRecentAlarms.Sheets(0).SetText(i, 1, "")
            Next

            dblTotalCompStarts = 0
            dblTotalCompRunning = 0
            For i = 0 To lstCoreP510Device.Count - 1
                If Integer.Parse(lstCoreP510Device(i).P510_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    With lstCoreP510Device(i).P510_History
                        ' Days 1 to 7 go to columns 1 to 7, and a missing day shows 0. The totals
                        ' are summed from the cell text read back from the grid, so run times are
                        ' added after rounding. For example, 1.24 and 1.24 are shown as 1.2 and
                        ' 1.2 and total 2.4, not 2.5.
                        For j = 1 To 7
                            FpCompHis.Sheets(0).SetText(0, j, IIf(.SevenDayCompStarts(j) IsNot Nothing, .SevenDayCompStarts(j), 0))
                            dblTotalCompStarts = dblTotalCompStarts + FpCompHis.Sheets(0).GetText(0, j)
                            FpCompHis.Sheets(0).SetText(1, j, IIf(.SevenDayCompRun(j) IsNot Nothing, FormatNumber(CDbl(.SevenDayCompRun(j)), 1), 0))
                            dblTotalCompRunning = dblTotalCompRunning + FpCompHis.Sheets(0).GetText(1, j)
                        Next

                        ' Column 9 shows the device's own lifetime totals, and an empty run time
                        ' is taken as 0. Column 8 shows the seven-day sums computed above.
                        FpCompHis.Sheets(0).SetText(0, 9, .TotalCompStarts)
                        FpCompHis.Sheets(0).SetText(1, 9, FormatNumber(CDbl(IIf(.TotalCompRunTime = "", 0, .TotalCompRunTime)), 1))


                        FpCompHis.Sheets(0).SetText(0, 8, dblTotalCompStarts)
                        FpCompHis.Sheets(0).SetText(1, 8, FormatNumber(dblTotalCompRunning, 1))

                        FpCompHis.Sheets(0).ClearSelection()
                        Try

                            'Recent Alarm Fields Population
                            For j = 0 To 9
                                ' RecentAlarm entries 1 to 10 fill rows 0 to 9; a blank entry
                                ' becomes code 0 and shows "NONE".
                                FpRecentAlarms.Sheets(0).SetText(j, 1, GetAlarmAndAlert(CInt(IIf(.RecentAlarm(j + 1).ToString.Trim = "", 0, .RecentAlarm(j + 1)))))
                            Next
                            FpRecentAlarms.Sheets(0).ClearSelection()

                            ' The string from Bin is read as at least eight '0'/'1' characters.
                            ' Character 7 goes to column 1 and character 0 to column 8, and each
                            ' '1' is marked "X". For example, "00000101" marks columns 1 and 3. A
                            ' shorter string throws, and the inner Catch skips the rest of the
                            ' alarm grid.
                            varField = Bin(.Trip)
                            strBinaryArray = New String(varField.ToCharArray())

                            For j = 0 To 7
                                sArr = strBinaryArray(7 - j)
                                FpAlarmHis.Sheets(0).SetText(1, j + 1, IIf(sArr = "1", "X", ""))
                            Next


                            ' Column 9 of the trip row shows the trip count.
                            FpAlarmHis.Sheets(0).SetText(1, 9, .TotTrip)

                            ' For P510 the grid is rebuilt with 16 labelled rows, and row k is
                            ' decoded from ArrCode1To16(k + 1) the same way as Trip. Row 1 written
                            ' above is therefore replaced by ArrCode1To16(2) and
                            ' ArrTotCode1To16(2).
                            If SelectedDevice = "P510" Then

                                With FpAlarmHis.Sheets(0)
                                    .RowCount = 16
                                    .SetText(0, 0, "Discharge Temperature")
                                    .SetText(1, 0, "System Trip")
                                    .SetText(2, 0, "Short Cycling")
                                    .SetText(3, 0, "Locked Rotor")
                                    .SetText(4, 0, "Open Circuit")
                                    .SetText(5, 0, "Missing Phase")
                                    .SetText(6, 0, "Reverse Phase")
                                    .SetText(7, 0, "Welded Contactor")
                                    .SetText(8, 0, "Low Voltage")
                                    .SetText(9, 0, "Loss of Communication")
                                    .SetText(10, 0, "DLT Fault")
                                    .SetText(11, 0, "CT Fault")
                                    .SetText(12, 0, "DLT Lockout")
                                    .SetText(13, 0, "Locked Rotor Lockout")
                                    .SetText(14, 0, "Missing Phase Lockout")
                                    .SetText(15, 0, "System Fault")
                                End With


                                For k = 0 To 15
                                    varField = Bin(.ArrCode1To16(k + 1))
                                    strBinaryArray = New String(varField.ToCharArray())

                                    For j = 0 To 7
                                        sArr = strBinaryArray(7 - j)
                                        FpAlarmHis.Sheets(0).SetText(k, j + 1, IIf(sArr = "1", "X", ""))
                                    Next
                                    FpAlarmHis.Sheets(0).SetText(k, 9, .ArrTotCode1To16(k + 1))
                                Next
                            End If
                            FpAlarmHis.Sheets(0).ClearSelection()

                        Catch ex As Exception

                        End Try

                    End With
                    Exit For
                End If
            Next


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The grids are formatted only while the compressor grid still has no rows, which is normally
    ''' the first visit; after that the history is refreshed.
    ''' </summary>
    Public Sub HistorySelected()

        If FpCompHis.Sheets(0).RowCount = 0 Then
            Call FormatGrid()
        End If
        Call UpdateUI_Comp_HistoryP510()

    End Sub
    ''' <summary>
    ''' Formats the grids on first use, as HistorySelected does, but does not load any data.
    ''' </summary>
    Public Sub AlarmHistorySelected()

        If FpCompHis.Sheets(0).RowCount = 0 Then
            Call FormatGrid()

        End If


    End Sub
    ''' <summary>
    ''' Opens the data-logging template only while blnDataLoggingFileOpened is False, then cuts the
    ''' first sheet down to 14 columns and 3 rows with the top 2 rows frozen. It also clears the 33
    ''' saved compressor alert states on every call.
    ''' </summary>
    Public Sub InitDataLog()
        Try
            Dim i As Integer

            Dim strExcelFileName As String
            strExcelFileName = Application.StartupPath & "\Templates\P510_DataLogging.xlsx"


            With FpDataLogging
                If Not blnDataLoggingFileOpened Then
                    Call .OpenExcel(strExcelFileName, FarPoint.Excel.ExcelOpenFlags.NoFlagsSet)
                End If

                .Sheets(0).OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
                .Sheets(0).ColumnHeader.Visible = True
                .Sheets(0).RowHeader.Visible = False
                .Sheets(0).FrozenRowCount = 2
                .Sheets(0).FrozenTrailingColumnCount = 0
                .Sheets(0).FrozenTrailingRowCount = 0
                .Sheets(0).ColumnCount = 14

                .TabStripInsertTab = False


                .Sheets(0).RowCount = 3
                ' Only row 2, columns 0 to 13, is emptied; the two frozen rows keep their text.
                .Sheets(0).Cells(2, 0, 2, 13).ResetText()

                ' Sheets are hidden only on the first open, so sheets shown later by
                ' MakeSheetsVisible stay visible when this runs again.
                If Not blnDataLoggingFileOpened Then
                    For i = 0 To .Sheets.Count - 1

                        .Sheets(i).Visible = False
                    Next i

                End If

                blnDataLoggingFileOpened = True


                For i = 0 To 32
                    strPrevCompressorAlertStatus(i) = ""
                Next

            End With
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' If the selected device has logging enabled in manual mode, the interval combo is set from
    ''' its interval setting. The loop does not stop at the first match, so the last matching device
    ''' sets the combo.
    ''' </summary>
    Public Sub DataLogSelected()

        Try
            Dim i As Integer
            Dim intExcelWorkSheetIndex As Integer

            For i = 0 To lstCoreP510Device.Count - 1
                If CDbl(lstCoreP510Device(i).P510_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    If lstCoreP510Device(i).P510_Status.DataLoggingEnabled Then
                        If lstCoreP510Device(i).P510_Status.ManualLog Then
                            cboDataLogTimeInterval.SelectedIndex = GetSelectedIndexForLoggingTimeInterval(lstCoreP510Device(i).P510_Status.LogIntervalSetting())
                        End If

                    End If
                End If
            Next

            ' The device's log sheet index comes from ReturnDeviceLogID and is shown whether or
            ' not logging is enabled.
            intExcelWorkSheetIndex = ReturnDeviceLogID(SelectedDeviceNo)
            Call MakeSheetsVisible(SelectedDeviceNo, intExcelWorkSheetIndex)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


End Class
