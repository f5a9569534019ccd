' Drives the R1011 control's debug, device-information, history and data-logging screens for the
' device chosen by SelectedDeviceNo. Most methods scan lstCoreR1011Device for the entry whose
' status DeviceID equals SelectedDeviceNo. They then either copy the operator's debug choices into
' that entry's debug record, or copy its device, history and alarm records into text boxes and
' FarPoint grids. When _blnReadModBus reports no read for the selected device, the screens are
' blanked instead. Exceptions are caught and passed to clsErrorHandler.LogError, so a failing
' update stops partway without reaching the caller.
Imports DevExpress
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports System.Drawing.Printing
Imports ErrorHandler
Imports CALROVIA.R1011.mdlR1011Common

Partial Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Shows the operation choice only while solenoid control is ticked; btnSetDiagnosisInput_Click
    ''' reads that choice only in the same case.
    ''' </summary>
    Private Sub chkSolenoidControl_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSolenoidControl.CheckedChanged
        Try
            If chkSolenoidControl.Checked Then
                pnlSolenoidControlOperation.Visible = True
            Else
                pnlSolenoidControlOperation.Visible = False
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the stepper and EXV position boxes: any key outside digits, '$' and ',' is
    ''' swallowed by setting e.Handled. The filter works on key presses only, so text placed in the
    ''' box by other means is not checked here.
    ''' </summary>
    Private Sub txtStepperPosition_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtStepperPosition.KeyPress, txtEXVOpenPosition_Debug.KeyPress
        Try
            Dim strTemp = "0123456789$,"
            If strTemp.IndexOf(e.KeyChar) = -1 Then
                e.Handled = True
            End If
            ' Backspace is not in strTemp, so the first test rejects it; this second test lets it
            ' through again.
            If Asc(e.KeyChar) = CType(Keys.Back, Integer) Then
                e.Handled = False
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Leave runs before Validating, so any value above 100 is already cut to "100" when the Byte
    ''' check runs, e.g. "180" becomes "100". Empty or comma-containing text makes Integer.Parse
    ''' throw; the exception is logged and the text is left as typed.
    ''' </summary>
    Private Sub txtEXVOpenPosition_Debug_Properties_Leave(sender As System.Object, e As System.EventArgs) Handles txtEXVOpenPosition_Debug.Leave
        Try
            If Integer.Parse(txtEXVOpenPosition_Debug.Text.Trim) > 100 Then
                txtEXVOpenPosition_Debug.Text = "100"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub txtEXVOpenPosition_Debug_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtEXVOpenPosition_Debug.Validating
        Try
            ' A position that is not a whole number from 0 to 255 (a comma, or a value over 255
            ' that Leave has not cut back) is refused, so Set never marks it for sending. Empty
            ' text passes and is sent as 0.
            If txtEXVOpenPosition_Debug.Text <> "" Then
                ' Only the success of the parse matters; the parsed value is discarded. Cancel
                ' keeps focus in the box until the text is acceptable.
                e.Cancel = Not Byte.TryParse(txtEXVOpenPosition_Debug.Text, Nothing)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the operator's debug choices into R1011_DebugInfo of the first device whose DeviceID
    ''' matches SelectedDeviceNo and raises ModifySettings on it. If no device matches, nothing
    ''' changes. A DeviceID that is not a whole number makes Integer.Parse throw, and the loop stops
    ''' at that entry.
    ''' </summary>
    Private Sub btnSetDiagnosisInput_Click(sender As System.Object, e As System.EventArgs) Handles btnSetDiagnosisInput.Click
        Try


            For i As Integer = 0 To lstCoreR1011Device.Count - 1
                If Integer.Parse(lstCoreR1011Device(i).R1011_Status.DeviceID) = Integer.Parse(CStr(SelectedDeviceNo)) Then
                    With lstCoreR1011Device(i).R1011_DebugInfo

                        ' Every command is cleared first, so a section whose box is unticked ends
                        ' up with its command False and its data at the reset value.
                        .EnableLED = False
                        .RED = False
                        .BLUE = False
                        .AMBER = False
                        .GREEN = False
                        .Relay = False
                        .Energized = False
                        .EnableWatchDog = False
                        .ClearEPROM = False
                        ' No branch below sets StepperPosition, so it always stays False after
                        ' this reset.
                        .StepperPosition = False
                        .EnableValve = False
                        .EXVControlCommand = False
                        .EXVOpenPosition = 0
                        .SolenoidControlCommand = False
                        .SolenoidControlOperation = False
                        .ModifySettings = True

                        ' Colour bits are written only when LED control is ticked; otherwise they
                        ' keep the False from the reset, whatever the colour boxes show.
                        If chkLED.Checked Then
                            .EnableLED = True
                            If chkRED.Checked Then
                                .RED = True
                            Else
                                .RED = False
                            End If
                            If chkBlue.Checked Then
                                .BLUE = True
                            Else
                                .BLUE = False
                            End If
                            If chkAmber.Checked Then
                                .AMBER = True
                            Else
                                .AMBER = False
                            End If
                            If chkGreen.Checked Then
                                .GREEN = True
                            Else
                                .GREEN = False
                            End If
                        Else
                            .EnableLED = False

                        End If

                        ' Energized follows its box only when the relay is enabled.
                        If chkEnableRelay.Checked Then
                            .Relay = True
                            If chkEnergized.Checked Then
                                .Energized = True
                            Else
                                .Energized = False
                            End If
                        Else
                            .Relay = False
                        End If

                        If chkWatchDog.Checked Then
                            .EnableWatchDog = True
                        Else
                            .EnableWatchDog = False
                        End If

                        If chkClearEPROM.Checked Then
                            .ClearEPROM = True
                        Else
                            .ClearEPROM = False
                        End If

                        ' The position is used only with the EXV command; with the box unticked it
                        ' is forced to 0.
                        If chkEXVOpenPosition.Checked Then
                            .EXVControlCommand = True
                            If txtEXVOpenPosition_Debug.Text <> "" Then
                                ' Text that CType to Byte would throw on is refused by
                                ' txtEXVOpenPosition_Debug_Validating before Set is clicked.
                                .EXVOpenPosition = CType(txtEXVOpenPosition_Debug.Text, Byte)
                            Else
                                .EXVOpenPosition = 0
                            End If
                        Else
                            .EXVControlCommand = False
                            .EXVOpenPosition = 0
                        End If


                        If chkSolenoidControl.Checked Then
                            .SolenoidControlCommand = True
                            ' Index 0 of the radio group maps to operation True; any other index,
                            ' including none selected (-1), maps to False.
                            If rbtnSolenoidControlOperation.SelectedIndex = 0 Then
                                .SolenoidControlOperation = True
                            Else
                                .SolenoidControlOperation = False
                            End If
                        Else
                            .SolenoidControlCommand = False
                            .SolenoidControlOperation = False
                        End If
                    End With
                    Exit For
                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the four device-information boxes; UpdateUI_DeviceInfoR1011 calls this when the
    ''' selected device has not been read.
    ''' </summary>
    Public Sub Clear_DeviceScreen()
        Try
            txtProductName.Text = ""
            txtProductCode.Text = ""
            txtFirmwareVer.Text = ""
            txtCommSettings.Text = ""
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub DeviceInfoSelected()
        UpdateUI_DeviceInfoR1011()
    End Sub

    ''' <summary>
    ''' Reloads the product picture from the Images folder under the application directory on every
    ''' call, replacing the shown image.
    ''' </summary>
    Public Sub UpdateUI_TechnicalInformationR1011()
        Try

            ' A missing or unreadable file throws, is logged, and leaves the previous image in
            ' place.
            ' Path.Combine: the picture is read by native GDI+, which (under Mono) does not take "\".
            picAEB.Image = System.Drawing.Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "Images", "R1011.png"))

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the device-information boxes for the selected device. blnEditMode is reset to False on
    ''' every call, even when the screen is then cleared.
    ''' </summary>
    Public Sub UpdateUI_DeviceInfoR1011()
        Try
            Dim strCommSetting As String
            blnEditMode = False
            ' The read check comes before the empty-list check, so an unread device blanks the
            ' screen even when the list is empty.
            If _blnReadModBus(SelectedDeviceNo) = False Then

                Clear_DeviceScreen()
                Exit Sub
            End If

            If lstCoreR1011Device.Count = 0 Then Exit Sub

            strCommSetting = ""
            ' Only 9600 or 19200 baud with None, Odd or Even parity produce text. For example,
            ' 19200 with Even gives "Baud Rate = 19200 ; Parity = Even". Any other combination
            ' leaves the box empty.
            If PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.None Then
                strCommSetting = "Baud Rate = 9600 ; Parity = None"
            ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Odd Then
                strCommSetting = "Baud Rate = 9600 ; Parity = Odd"
            ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Even Then
                strCommSetting = "Baud Rate = 9600 ; Parity = Even"
            ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.None Then
                strCommSetting = "Baud Rate = 19200 ; Parity = None"
            ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Odd Then
                strCommSetting = "Baud Rate = 19200 ; Parity = Odd"
            ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Even Then
                strCommSetting = "Baud Rate = 19200 ; Parity = Even"
            End If
            For I As Integer = 0 To lstCoreR1011Device.Count - 1
                If Integer.Parse(lstCoreR1011Device(I).R1011_Status.DeviceID) = Integer.Parse(CStr(SelectedDeviceNo)) Then
                    With lstCoreR1011Device(I).R1011_Device
                        ' Product name and code get two leading spaces; the firmware version is
                        ' shown as stored.
                        txtProductName.Text = "  " & .ProductName
                        txtProductCode.Text = "  " & .ProductCode
                        txtCommSettings.Text = strCommSetting
                        txtFirmwareVer.Text = .FirmwareVersion
                    End With
                    Exit For
                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Column 0 is left alone in all three grids, since j starts at 1, so the row labels survive
    ''' while every data cell is emptied.
    ''' </summary>
    Public Sub Clear_HistoryScreen()
        Try


            With FpCompHis.Sheets(0)
                For i As Integer = 0 To .RowCount - 1
                    For j As Integer = 1 To .ColumnCount - 1
                        .SetText(i, j, "")
                    Next
                Next
            End With


            With FpRecentAlarms.Sheets(0)
                For i As Integer = 0 To .RowCount - 1
                    For j As Integer = 1 To .ColumnCount - 1
                        .SetText(i, j, "")
                    Next
                Next
            End With


            With FpAlarmHis.Sheets(0)
                For i As Integer = 0 To .RowCount - 1
                    For j As Integer = 1 To .ColumnCount - 1
                        .SetText(i, j, "")
                    Next
                Next
            End With

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empties columns 1 onward of the alarm-history grid for rows 1 to the last row; row 0 and
    ''' column 0 keep their text.
    ''' </summary>
    Public Sub Clear_AlarmHistoryScreen()
        Try

            With FpAlarmHis.Sheets(0)
                For i As Integer = 1 To .RowCount - 1
                    For j As Integer = 1 To .ColumnCount - 1
                        .SetText(i, j, "")
                    Next
                Next
            End With
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills compressor history, recent alarms, the alarm bit grid and the short-cycle counter for
    ''' the selected device. An unread device blanks the screens instead; Clear_HistoryScreen also
    ''' covers the alarm-history grid.
    ''' </summary>
    Public Sub UpdateUI_Comp_HistoryR1011()
        Try


            If _blnReadModBus(SelectedDeviceNo) = False Then

                Clear_AlarmHistoryScreen()

                Clear_HistoryScreen()

                Exit Sub
            End If

            If lstCoreR1011Device.Count <= 0 Then Exit Sub
            Dim j As Integer = 0

            ' Recent alarms are blanked before the device search, so no old entries remain if no
            ' device matches.
            For j = 0 To 9
                FpRecentAlarms.Sheets(0).SetText(j, 1, "")
            Next

            Dim dblTotCompStarts As Double = CDbl(0)
            Dim dblTotCompRunTime As Double = CDbl(0)
            For i As Integer = 0 To lstCoreR1011Device.Count - 1
                If Integer.Parse(lstCoreR1011Device(i).R1011_Status.DeviceID) = Integer.Parse(CStr(SelectedDeviceNo)) Then
                    With lstCoreR1011Device(i).R1011_History
                        ' Row 0 holds starts and row 1 holds run time. Columns 1 to 7 come from
                        ' the seven daily slots (index 1 to 7), column 8 holds their sum, and
                        ' column 9 holds the device's overall total. A missing day shows 0.
                        For j = 1 To 7
                            FpCompHis.Sheets(0).SetText(0, j, IIf(Not .SevenDayCompStarts(j) Is Nothing, .SevenDayCompStarts(j), 0))
                            ' Sums are read back from the cells, so run time adds the one-decimal
                            ' text, not the raw values. Days of 2.36 and 1.26 show 2.4 and 1.3,
                            ' giving 3.7 rather than the 3.6 of the exact sum.
                            dblTotCompStarts = dblTotCompStarts + CDbl(FpCompHis.Sheets(0).GetText(0, j))
                            FpCompHis.Sheets(0).SetText(1, j, IIf(Not .SevenDayCompRun(j) Is Nothing, FormatNumber(CDbl(.SevenDayCompRun(j)), 1), 0))
                            dblTotCompRunTime = dblTotCompRunTime + CDbl(FpCompHis.Sheets(0).GetText(1, j))
                        Next
                        FpCompHis.Sheets(0).SetText(0, 9, .TotalCompStarts)
                        ' An empty TotalCompRunTime is shown as 0.0.
                        FpCompHis.Sheets(0).SetText(1, 9, FormatNumber(CDbl(IIf(.TotalCompRunTime = "", 0, .TotalCompRunTime)), 1))
                        FpCompHis.Sheets(0).SetText(0, 8, dblTotCompStarts)
                        FpCompHis.Sheets(0).SetText(1, 8, FormatNumber(dblTotCompRunTime, 1))
                        FpCompHis.Sheets(0).ClearSelection()
                        Dim n As Integer
                        ' Exceptions from here to the end of this block are swallowed without
                        ' logging. Filling stops at the failing cell, and the device loop still
                        ' ends normally.
                        Try


                            For j = 0 To 9
                                ' RecentAlarm is read from index 1, so grid row j shows entry j +
                                ' 1.
                                FpRecentAlarms.Sheets(0).SetText(j, 1, .RecentAlarm(j + 1))
                            Next
                            FpRecentAlarms.Sheets(0).ClearSelection()

                            Dim strBinary1 As String = Bin(.Trip)
                            Dim strBinaryAddress As String = New String(strBinary1.ToCharArray)
                            Dim ValBit As String

                            For j = 0 To 7
                                ' Character 7 - j of the string goes to column j + 1, so character
                                ' 7 lands in column 1 and character 0 in column 8; a "1" shows as
                                ' "X". Fewer than eight characters makes the indexing throw into
                                ' the silent catch above.
                                ValBit = strBinaryAddress(7 - j)
                                FpAlarmHis.Sheets(0).SetText(1, j + 1, IIf(ValBit = "1", "X", ""))
                            Next
                            FpAlarmHis.Sheets(0).SetText(1, 9, .TotTrip)

                            With FpAlarmHis.Sheets(0)
                                ' Sixteen labelled rows, one per alarm code; row j is filled from
                                ' ArrCode1To16(j + 1) and its count from ArrTotCode1To16(j + 1).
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

                            For j = 0 To 15

                                strBinary1 = Bin(.ArrCode1To16(j + 1))
                                strBinaryAddress = New String(strBinary1.ToCharArray)

                                ' Same bit-to-column mapping as the trip row: character 7 - n to
                                ' column n + 1, with column 9 holding the count.
                                For n = 0 To 7
                                    ValBit = strBinaryAddress(7 - n)
                                    FpAlarmHis.Sheets(0).SetText(j, n + 1, IIf(ValBit = "1", "X", ""))
                                Next

                                FpAlarmHis.Sheets(0).SetText(j, 9, .ArrTotCode1To16(j + 1))
                            Next
                            FpAlarmHis.Sheets(0).ClearSelection()

                            fpShortCycleCounters.Sheets(0).SetText(0, 1, .ShortCycleCounters.ToString)
                            fpShortCycleCounters.Sheets(0).ClearSelection()
                        Catch exp As Exception
                        End Try
                    End With
                    Exit For
                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' FormatGrid runs only while the compressor grid has no rows, so the grids are built once
    ''' before the first fill.
    ''' </summary>
    Public Sub HistorySelected()
        Try
            If FpCompHis.Sheets(0).RowCount = 0 Then FormatGrid()

            UpdateUI_Comp_HistoryR1011()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only makes sure the grids are built; it does not load any data.
    ''' </summary>
    Public Sub AlarmHistorySelected()
        Try
            If FpCompHis.Sheets(0).RowCount = 0 Then FormatGrid()

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Prepares the data-logging sheet. The Excel template is opened only while
    ''' blnDataLoggingFileOpened is False, and every sheet is hidden right after that first open.
    ''' Later calls only reapply the layout: read-only, 19 columns and 3 frozen header rows.
    ''' </summary>
    Public Sub InitDataLog()
        Try
            Dim strFileName As String
            strFileName = Application.StartupPath & "\Templates\R1011_DataLogging.xlsx"
            With FpDataLogging
                If Not blnDataLoggingFileOpened Then
                    .OpenExcel(strFileName, FarPoint.Excel.ExcelOpenFlags.NoFlagsSet)
                End If

                .Sheets(0).OperationMode = OperationMode.ReadOnly
                .Sheets(0).ColumnHeader.Visible = True
                .Sheets(0).RowHeader.Visible = False
                .Sheets(0).FrozenRowCount = 3
                .Sheets(0).FrozenTrailingColumnCount = 0
                .Sheets(0).FrozenTrailingRowCount = 0
                .Sheets(0).ColumnCount = 19
                .TabStripInsertTab = False
                ' Cutting to 3 rows drops all logged rows; the cells of row 2, columns 0 to 18,
                ' are then emptied.
                .Sheets(0).RowCount = 3
                .Sheets(0).Cells(2, 0, 2, 18).ResetText()


                If Not blnDataLoggingFileOpened Then
                    For i As Integer = 0 To .Sheets.Count - 1
                        .Sheets(i).Visible = False
                    Next
                End If

                blnDataLoggingFileOpened = True
                'Setting compressor status to ""
                For I As Integer = 0 To 32
                    strPrevCompressorAlertStatus(I) = ""
                Next
            End With
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For a device not on automatic logging, sets the interval combo from its stored setting.
    ''' Unlike the other searches, this loop does not stop at the first match, so the last matching
    ''' device wins. It then passes the selected device and its ReturnDeviceLogID result to
    ''' MakeSheetsVisible.
    ''' </summary>
    Public Sub DataLogSelected()
        Try
            Dim i As Integer

            For i = 0 To lstCoreR1011Device.Count - 1
                If CDbl(lstCoreR1011Device(i).R1011_Status.DeviceID) = Integer.Parse(CStr(SelectedDeviceNo)) Then
                    If Not lstCoreR1011Device(i).R1011_Status.AutoLog Then
                        cboDataLogTimeInterval.SelectedIndex = GetSelectedIndexForLoggingTimeInterval(lstCoreR1011Device(i).R1011_Status.LogIntervalSetting)
                    End If
                End If
            Next
            Dim DeviceLogID As Integer
            DeviceLogID = ReturnDeviceLogID(SelectedDeviceNo)
            MakeSheetsVisible(SelectedDeviceNo, DeviceLogID)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a stored interval to its combo position: 2, 5, 10, 20, 30, 40, 50 and 60 give 0 to 7,
    ''' and 300 to 3600 in steps of 300 give 8 to 19. Any other value, e.g. 45, gives 7, the same as
    ''' 60. If an exception were logged, the function would fall through and return 0.
    ''' </summary>
    Private Function GetSelectedIndexForLoggingTimeInterval(ByVal Interval As Integer) As Integer
        Try
            Select Case Interval
                Case Is = 2
                    Return 0
                Case Is = 5
                    Return 1
                Case Is = 10
                    Return 2
                Case Is = 20
                    Return 3
                Case Is = 30
                    Return 4
                Case Is = 40
                    Return 5
                Case Is = 50
                    Return 6
                Case Is = 60
                    Return 7

                Case Is = 300
                    Return 8
                Case Is = 600
                    Return 9
                Case Is = 900
                    Return 10
                Case Is = 1200
                    Return 11
                Case Is = 1500
                    Return 12
                Case Is = 1800
                    Return 13
                Case Is = 2100
                    Return 14
                Case Is = 2400
                    Return 15
                Case Is = 2700
                    Return 16
                Case Is = 3000
                    Return 17
                Case Is = 3300
                    Return 18
                Case Is = 3600
                    Return 19
                Case Else
                    Return 7
            End Select
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Uses the ReturnDeviceLogID result directly as a list index. With logging enabled, automatic
    ''' logging selects radio index 0 and manual selects 1; with logging disabled, the selection is
    ''' left unchanged.
    ''' </summary>
    Public Sub UpdateDatalogSettings()
        Try
            Dim iDeviceLogID As Integer
            iDeviceLogID = ReturnDeviceLogID(SelectedDeviceNo)
            If lstCoreR1011Device(iDeviceLogID).R1011_Status.DataLoggingEnabled Then
                If lstCoreR1011Device(iDeviceLogID).R1011_Status.AutoLog Then
                    rbtnLoggingType.SelectedIndex = 0
                Else
                    rbtnLoggingType.SelectedIndex = 1
                End If
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Tests whether a device's DeviceID equals SelectedDeviceNo, matching the signature of a
    ''' Predicate(Of clsCoreR1011_Device). A DeviceID that CDbl cannot convert is logged, and the
    ''' function then falls through to the default False.
    ''' </summary>
    Public Function FindR1011_StatusLog_New(ByVal objR1011Core As clsCoreR1011_Device) As Boolean
        Try


            If CDbl(objR1011Core.R1011_Status.DeviceID) = SelectedDeviceNo Then
                Return True
            End If
            Return False
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

End Class
