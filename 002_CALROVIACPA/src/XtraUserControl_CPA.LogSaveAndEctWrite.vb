' Exports each device's buffered data-log samples to an Excel workbook built from a template, then
' empties those buffers and resets the on-screen log. It also sizes and labels the
' compressor-history, alarm-history and recent-alarms grids, and writes the selected CPA module's
' lockout configuration back over the serial link. The export and the write share
' lstCoreCPADevice, SelectedDevice and SelectedDeviceNo. The write also uses objCPAComm and
' WritableModule: the flag holds the module number while a confirmed write runs and is set back to
' 0 when it ends. The write follows a fixed sequence: read the module's configuration, apply the
' form values to that byte image, validate, write, then read it back.
Imports ECTSerialPortComm
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports System.Threading.Thread
Imports CALROVIA.CPA.clsCPA
Imports CALROVIA.CPA.clsCPA_Status
Imports CALROVIA.CPA.clsCPA_Config
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports FlexCel.XlsAdapter
Imports FlexCel.Core
Imports FlexCel.Render
Imports System.IO.Ports
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Windows.Forms.Application
Imports CALROVIA.CPA.clsCPA_Previlege
Imports ErrorHandler.clsErrorHandler
Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Rows are copied into the template before each device's buffers are cleared, and the grid is
    ''' reset only after the workbook is saved. Any exception is passed up to the caller, and the
    ''' wait cursor is undone in Finally.
    ''' </summary>
    Private Sub SaveDataLoggingFile()
        ' This constant is used only as a row offset. With it, sample k lands in worksheet row k +
        ' 3, so rows 1 and 2 keep the template's heading rows.
        Const _msDataLogSheet As Integer = 2
        Dim File_Name As String
        Dim _DateStamp As String
        Dim xlsDataLog As XlsFile

        Try
            ' HH is the 24-hour clock, so a 01:xx and a 13:xx save on the same day get
            ' different stamps.
            _DateStamp = Format(DateTime.Now, "ddMMMyy_HH.mm.ss")
            Me.Cursor = Cursors.WaitCursor
            If SelectedDevice = "CPA" Then
                ' The name starts with a backslash because it is appended directly to
                ' txtCurrentPath.Text at save time.
                File_Name = "\CPA_DataLogging_" + _DateStamp + ".xlsx"
            Else
                ' For any non-CPA device the module number is placed in the name as it
                ' concatenates, followed by the same time stamp.
                File_Name = "\Module_" & SelectedDeviceNo & "_DataLogging_" & _DateStamp & ".xlsx"
            End If
            ' Every save starts from a fresh copy of the template in the application's Templates
            ' folder, so nothing from an earlier export is carried over.
            xlsDataLog = New XlsFile(System.Windows.Forms.Application.StartupPath + "\Templates\CPA_DataLogging.xlsx")
            For j = 0 To lstCoreCPADevice.Count - 1

                ' Devices with an empty DeviceID get no rows and keep their buffers. The grid
                ' reset below skips them too.
                If lstCoreCPADevice(j).CPA_Device.DeviceID <> "" Then
                    ' The worksheet is picked by the numeric DeviceID, so DeviceID "4" writes to
                    ' sheet 4. A DeviceID that is not numeric makes CInt throw, and the exception
                    ' is passed up.
                    xlsDataLog.ActiveSheet = CInt(lstCoreCPADevice(j).CPA_Device.DeviceID)

                    ' LoggedDate sets the row count, and every other list is read at the same
                    ' index k. Each parallel list must therefore hold at least as many entries as
                    ' LoggedDate.
                    For k = 0 To lstCoreCPADevice(j).CPA_DataLogParameters.LoggedDate.Count - 1

                        ' Every value is written through ToString, so cells hold text rather than
                        ' numbers. Column 1 is the timestamp and columns 2 to 14 are the readings,
                        ' in the order of the list fields.
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 1, lstCoreCPADevice(j).CPA_DataLogParameters.LoggedDate(k).ToString)

                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 2, lstCoreCPADevice(j).CPA_DataLogParameters.Alarm(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 3, lstCoreCPADevice(j).CPA_DataLogParameters.CompressorRunStatus(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 4, lstCoreCPADevice(j).CPA_DataLogParameters.CompressorAlertStatus(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 5, lstCoreCPADevice(j).CPA_DataLogParameters.DemandStatus(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 6, lstCoreCPADevice(j).CPA_DataLogParameters.DemandForced(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 7, lstCoreCPADevice(j).CPA_DataLogParameters.RelayStatus(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 8, lstCoreCPADevice(j).CPA_DataLogParameters.CurrentStart(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 9, lstCoreCPADevice(j).CPA_DataLogParameters.CurrentRun(k).ToString)


                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 10, lstCoreCPADevice(j).CPA_DataLogParameters.StartCurrent(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 11, lstCoreCPADevice(j).CPA_DataLogParameters.RunCurrent(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 12, lstCoreCPADevice(j).CPA_DataLogParameters.PeakCurrentAtStartUp(k).ToString)


                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 13, lstCoreCPADevice(j).CPA_DataLogParameters.ModuleVoltage(k).ToString)
                        xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 14, lstCoreCPADevice(j).CPA_DataLogParameters.ThermistorTemperature(k).ToString)

                        ' Only a CPA export fills column 15. The P510 branch writes nothing extra.
                        If SelectedDevice = "CPA" Then

                            xlsDataLog.SetCellValue(k + _msDataLogSheet + 1, 15, lstCoreCPADevice(j).CPA_DataLogParameters.WarningBeingDisplayed(k).ToString)
                        ElseIf SelectedDevice = "P510" Then

                        End If

                    Next

                    ' Each device's buffers are emptied as soon as its rows are copied, so the
                    ' next export starts with only new samples. All fourteen lists are cleared
                    ' together, which keeps them aligned by index.
                    lstCoreCPADevice(j).CPA_DataLogParameters.LoggedDate.Clear()

                    lstCoreCPADevice(j).CPA_DataLogParameters.Alarm.Clear()
                    lstCoreCPADevice(j).CPA_DataLogParameters.CompressorRunStatus.Clear()
                    lstCoreCPADevice(j).CPA_DataLogParameters.CompressorAlertStatus.Clear()
                    lstCoreCPADevice(j).CPA_DataLogParameters.DemandStatus.Clear()
                    lstCoreCPADevice(j).CPA_DataLogParameters.DemandForced.Clear()
                    lstCoreCPADevice(j).CPA_DataLogParameters.RelayStatus.Clear()
                    lstCoreCPADevice(j).CPA_DataLogParameters.CurrentStart.Clear()
                    lstCoreCPADevice(j).CPA_DataLogParameters.CurrentRun.Clear()


                    lstCoreCPADevice(j).CPA_DataLogParameters.StartCurrent.Clear()

                    lstCoreCPADevice(j).CPA_DataLogParameters.RunCurrent.Clear()
                    lstCoreCPADevice(j).CPA_DataLogParameters.PeakCurrentAtStartUp.Clear()

                    lstCoreCPADevice(j).CPA_DataLogParameters.ModuleVoltage.Clear()

                    lstCoreCPADevice(j).CPA_DataLogParameters.ThermistorTemperature.Clear()
                    lstCoreCPADevice(j).CPA_DataLogParameters.WarningBeingDisplayed.Clear()
                Else

                End If

            Next
            ' The workbook is written to the folder shown in txtCurrentPath.
            xlsDataLog.Save(txtCurrentPath.Text + File_Name)
            For _i = 0 To lstCoreCPADevice.Count - 1

                If lstCoreCPADevice(_i).CPA_Device.DeviceID <> "" Then

                    ' The grid sheets are 0-based, so DeviceID "4" selects grid sheet 3. The last
                    ' device handled here is left as the active sheet for the row trimming below.
                    FpDataLogging.ActiveSheetIndex = lstCoreCPADevice(_i).CPA_Device.DeviceID - 1
                    ' Setting the next grid row back to 2 makes new samples start again below the
                    ' grid's heading rows.
                    lstCoreCPADevice(_i).CPA_Status.DataLogRowNo = 2
                Else

                End If
            Next
            InitDataLog()
            ' Rows.Remove(2, count - 3) keeps only the first three rows of the active sheet. For
            ' example, ten rows lose seven starting at index 2, and exactly three rows remove
            ' none.
            If FpDataLogging.ActiveSheet.Rows.Count >= 3 Then
                FpDataLogging.ActiveSheet.Rows.Remove(2, FpDataLogging.ActiveSheet.Rows.Count - 3)
            End If

        Catch ex As Exception
            Throw ex
        Finally

            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The alarm-history box gets a taller layout on a working area of at least 994 pixels. Its
    ''' anchor changes only in that case.
    ''' </summary>
    Public Sub FormatGrid()

        If My.Computer.Screen.WorkingArea.Height >= 994 Then
            grpAlarmHistory.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            grpAlarmHistory.Height = 375
        Else
            grpAlarmHistory.Height = 248
        End If


        With FpCompHis.Sheets(0)

            ' Two rows for starts and run hours. The ten columns are the label, seven days from
            ' Today back to Today-6, a weekly total and a cumulative total.
            .RowCount = 2
            .ColumnCount = 10
            .Columns(0).BackColor = Color.FromArgb(235, 234, 219)
            .Columns(0).Width = 220
            .Columns(0).Font = New Drawing.Font("Arial", 8.25, FontStyle.Regular)
            .Columns(1).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(2).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(3).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(4).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(5).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(6).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(7).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(8).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(9).Font = New Drawing.Font("Arial", 9, FontStyle.Regular)
            .SetText(0, 0, "Compressor Starts")
            .SetText(1, 0, "Compressor Run Time (Hours)")

            .ColumnHeader.Cells(0, 0).Text = "Parameters"
            .ColumnHeader.Cells(0, 1).Text = "Today"
            .ColumnHeader.Cells(0, 2).Text = "Today-1"
            .ColumnHeader.Cells(0, 3).Text = "Today-2"
            .ColumnHeader.Cells(0, 4).Text = "Today-3"
            .ColumnHeader.Cells(0, 5).Text = "Today-4"
            .ColumnHeader.Cells(0, 6).Text = "Today-5"
            .ColumnHeader.Cells(0, 7).Text = "Today-6"
            .ColumnHeader.Cells(0, 8).Text = "Weekly Total"
            .ColumnHeader.Cells(0, 9).Text = "Cumulative Total"


            ' The widths are sixteenths of the group box: 5 for the label, 1 for each of the seven
            ' days, and 2 each for the totals, less 5 pixels on column 8. This replaces the 220
            ' set above. At width 800 that gives 250, 50 per day, 95 and 100.
            .SetColumnWidth(0, grpCompressorHistory.Width * 5 / 16)
            .SetColumnWidth(1, grpCompressorHistory.Width / 16)
            .SetColumnWidth(2, grpCompressorHistory.Width / 16)
            .SetColumnWidth(3, grpCompressorHistory.Width / 16)
            .SetColumnWidth(4, grpCompressorHistory.Width / 16)
            .SetColumnWidth(5, grpCompressorHistory.Width / 16)
            .SetColumnWidth(6, grpCompressorHistory.Width / 16)
            .SetColumnWidth(7, grpCompressorHistory.Width / 16)
            .SetColumnWidth(8, grpCompressorHistory.Width * 2 / 16 - 5)

            .SetColumnWidth(9, grpCompressorHistory.Width * 2 / 16)
        End With

        With FpAlarmHis.Sheets(0)
            ' Sixteen alarm rows and ten columns. Unlike the compressor grid, this one shows eight
            ' days from Today back to Today-7 and no weekly total.
            .RowCount = 16
            .ColumnCount = 10
            .Columns(0).BackColor = Color.FromArgb(235, 234, 219)
            .Columns(0).Width = 220
            .Columns(0).Font = New Drawing.Font("Arial", 8.25, FontStyle.Regular)
            .Columns(1).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(2).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(3).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(4).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(5).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(6).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(7).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            .Columns(8).Font = New Drawing.Font("Arial", 9, FontStyle.Bold)

            .Columns(9).Font = New Drawing.Font("Arial", 9, FontStyle.Regular)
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


            .ColumnHeader.Cells(0, 0).Text = "Parameters"
            .ColumnHeader.Cells(0, 1).Text = "Today"
            .ColumnHeader.Cells(0, 2).Text = "Today-1"
            .ColumnHeader.Cells(0, 3).Text = "Today-2"
            .ColumnHeader.Cells(0, 4).Text = "Today-3"
            .ColumnHeader.Cells(0, 5).Text = "Today-4"
            .ColumnHeader.Cells(0, 6).Text = "Today-5"
            .ColumnHeader.Cells(0, 7).Text = "Today-6"
            .ColumnHeader.Cells(0, 8).Text = "Today-7"
            .ColumnHeader.Cells(0, 9).Text = "Cumulative Total"
            ' This split is 5 sixteenths for the label, 1 for each of the eight days, and 3 for
            ' the cumulative column less 5 pixels. At width 800 that gives 250, 50 per day and
            ' 145.
            .SetColumnWidth(0, grpAlarmHistory.Width * 5 / 16)
            .SetColumnWidth(1, grpAlarmHistory.Width / 16)

            .SetColumnWidth(2, grpAlarmHistory.Width / 16)
            .SetColumnWidth(3, grpAlarmHistory.Width / 16)
            .SetColumnWidth(4, grpAlarmHistory.Width / 16)
            .SetColumnWidth(5, grpAlarmHistory.Width / 16)
            .SetColumnWidth(6, grpAlarmHistory.Width / 16)
            .SetColumnWidth(7, grpAlarmHistory.Width / 16)
            .SetColumnWidth(8, grpAlarmHistory.Width / 16)
            .SetColumnWidth(9, grpAlarmHistory.Width * 3 / 16 - 5)

        End With
        ' Ten read-only rows ranked from most to least recent. The label column takes a quarter of
        ' the group width and the text column takes the rest.
        With FpRecentAlarms.Sheets(0)
            .RowCount = 10
            .ColumnCount = 2
            .Columns(0).BackColor = Color.FromArgb(235, 234, 219)
            .SetText(0, 0, "1 (Most Recent)")
            .OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
            .Columns(0).Width = (GroupControl9.Width / 4)
            .Columns(1).Width = (GroupControl9.Width * 3) / 4
            ' This loop fills rows 1 to 8 with "2" to "9" between the two labelled end rows.
            For _i = 1 To 8
                .SetText(_i, 0, (_i + 1).ToString)
            Next
            .SetText(9, 0, "10 (Least Recent)")
        End With


    End Sub

    ''' <summary>
    ''' After the Yes answer, _intFlag is replaced by the result of ResetConfigurationForCPA. When
    ''' that result is not 999, the form values are encoded and the flag goes into byte 30. When it
    ''' is 999, the byte image read from the module is written back unchanged.
    ''' </summary>
    Private Sub WriteToModule_CPA(Optional _intFlag As Integer = 999, Optional strMessage As String = "")

        Dim objCPA As clsCPA
        Dim objCPAConfig As clsCPA_Config
        Dim _msgResult As DialogResult
        Dim _byteTempinData As Byte()
        Dim strEnableVoltageDipWarning As String
        Dim strSysPressureAlarm As String
        Dim strTOCAlarm As String
        Dim strLockOutonLockRotor As String
        Dim strCoolingFanAlarm As String
        Dim strMissingPhase As String
        Dim strReversephase As String
        Dim strWeldedContactorAlarm As String
        Dim _strHex As String
        Dim _strUnit() As String

        Try
            blnEditMode = False
            objCPAConfig = New clsCPA_Config
            objCPA = New clsCPA
            ' If the module is not present, the method returns before the cursor, button or
            ' WritableModule are touched. The Finally block still runs.
            If Not _blnReadModBus(SelectedDeviceNo) Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", P510Title + " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            ' The caller's strMessage is the confirmation text. The wait cursor is set whatever
            ' the answer, so the No branch has to restore it.
            _msgResult = MessageBox.Show(strMessage, CPATitle + " - " + Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            Cursor = Cursors.WaitCursor
            If _msgResult = Windows.Forms.DialogResult.Yes Then
                btnWriteLockOutEnable.Enabled = False
                WritableModule = SelectedDeviceNo

                ' This blocks the UI thread for one second after WritableModule is set and before
                ' the module is read.
                Sleep(1000)


                objCPAComm.DeviceAddress = CByte(SelectedDeviceNo)
                ' The module's current lockout configuration is the base image. Bytes that the
                ' encoding below leaves alone keep the module's own values.
                _byteTempinData = objCPAComm.ReadConfig_Module_Lockout("")

                _intFlag = ResetConfigurationForCPA()

                If _intFlag <> 999 Then


                    ' Both minimum times are sent in tenths, so "1.5" becomes "15". Text that does
                    ' not parse throws, and the catch shows the save-error message.
                    objCPAConfig.MinONTime = CStr(Single.Parse(txtMinONTime.Text) * 10)
                    objCPAConfig.MinOFFTime = CStr(Single.Parse(txtMinOFFTime.Text) * 10)
                    objCPAConfig.DLTWaitTime = CStr(Single.Parse((txtDLTWaittime.Text)))
                    objCPAConfig.OpenCircuitWarningDelayTime = CStr(CSng((txtOpenCircuitAlarmDelayTime.Text)))
                    objCPAConfig.LowVoltageTripSetPoint = CStr(Single.Parse(txtLowVoltageTripSetPoint.Text))

                    ' The trip point is sent in Fahrenheit. With a °C display it is converted, but
                    ' an empty box leaves it unset. With a °F display the text is copied as is. If
                    ' the label shows neither unit, it is not set.
                    If lblThermisterTemp.Text.Contains("° C") Then
                        If txtDLTTripPoint.Text.Trim <> "" Then
                            objCPAConfig.DLTTripPoint = CStr(ConvertToFarenheit(CDbl(txtDLTTripPoint.Text)))
                        End If
                    ElseIf lblThermisterTemp.Text.Contains("° F") Then
                        objCPAConfig.DLTTripPoint = txtDLTTripPoint.Text
                    End If

                    ' The short-cycling entry is halved, so "6" is sent as "3".
                    objCPAConfig.ShortCycling = CStr(Single.Parse(txtShortCycling.Text) / 2)

                    ' "DISABLED" in any of these boxes is sent as 255. Otherwise the box text is
                    ' passed through unchanged.
                    objCPAConfig.HighDischargeLineTemp = IIf(txtHighDischargeLineTemperatureForCPA.Text = "DISABLED", 255, txtHighDischargeLineTemperatureForCPA.Text)
                    objCPAConfig.MissingPhase = IIf(txtMissingPhaseForCPA.Text = "DISABLED", 255, txtMissingPhaseForCPA.Text)
                    objCPAConfig.LockOutonLockRotor = IIf(txtLockOutonLockRotorForCPA.Text = "DISABLED", 255, txtLockOutonLockRotorForCPA.Text)
                    objCPAConfig.ReversePhase = IIf(txtReversePhaseForCPA.Text = "DISABLED", 255, txtReversePhaseForCPA.Text)
                    objCPAConfig.SystemPressureTrip = IIf(txtSystemTripForCPA.Text = "DISABLED", 255, txtSystemTripForCPA.Text)

                    ' Each checked box becomes a "1" bit string. The welded-contactor, TOC and
                    ' cooling-fan bits are always "0".
                    If chkHighDischargeLineTemperatureForCPA.Checked = True Then
                        strEnableVoltageDipWarning = "1"
                    Else
                        strEnableVoltageDipWarning = "0"
                    End If
                    If chkSystemTrpForCPA.Checked = True Then
                        strSysPressureAlarm = "1"
                    Else
                        strSysPressureAlarm = "0"
                    End If
                    strTOCAlarm = "0"
                    If chkLockOutonLockRotorForCPA.Checked = True Then
                        strLockOutonLockRotor = "1"
                    Else
                        strLockOutonLockRotor = "0"
                    End If
                    strCoolingFanAlarm = "0"
                    If chkMissingPhaseForCPA.Checked = True Then
                        strMissingPhase = "1"
                    Else
                        strMissingPhase = "0"
                    End If
                    If chkReversePhaseForCPA.Checked = True Then
                        strReversephase = "1"
                    Else
                        strReversephase = "0"
                    End If
                    strWeldedContactorAlarm = "0"
                    ' The bits are joined in this order from left to right: welded contactor,
                    ' reverse phase, missing phase, cooling fan, lock-out on locked rotor, TOC,
                    ' system pressure, then the high-discharge box. For example, checking reverse
                    ' phase and locked-rotor lockout gives "01001000".
                    _strUnit = {strWeldedContactorAlarm, strReversephase, strMissingPhase, strCoolingFanAlarm, strLockOutonLockRotor, strTOCAlarm, strSysPressureAlarm, strEnableVoltageDipWarning}
                    _strHex = Bin2Dec(_strUnit(0) + _strUnit(1) + _strUnit(2) + _strUnit(3) + _strUnit(4) + _strUnit(5) + _strUnit(6) + _strUnit(7))
                    ' When the mask is 0, byte 8 is cleared, so unchecking every box clears
                    ' those bits.
                    If CInt(_strHex) <> 0 Then
                        ' Bin2Dec's result becomes byte 8 of the image, so CInt and CByte both
                        ' need it to be a whole number from 0 to 255.
                        _byteTempinData(8) = CByte(_strHex)
                    Else
                        _byteTempinData(8) = 0
                    End If
                    ' The form values are merged into the byte image here. If validation rejects
                    ' the result, the method exits without writing, after restoring the cursor,
                    ' the button and WritableModule.
                    _byteTempinData = objCPA.Structure_ConfigId_Module_Lockout_CPA_ToDevice(_byteTempinData, objCPAConfig)
                    If Not Validate_CPA_Data(_byteTempinData) Then
                        MessageBox.Show("Invalid Input! Please check Input Values.", P510Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Cursor = Cursors.Default
                        btnWriteLockOutEnable.Enabled = True
                        btnWriteLockOutEnable.Focus()
                        WritableModule = 0
                        Exit Sub
                    End If
                End If


                If Not _intFlag = 999 Then
                    ' CByte throws if the reset id is outside 0 to 255. The catch then reports a
                    ' save error and nothing is written.
                    _byteTempinData(30) = CByte(_intFlag)  '* 30/32  Reset ID for Module Reset
                End If
                objCPAComm.InData = _byteTempinData

                objCPAComm.DeviceAddress = CByte(SelectedDeviceNo)
                ' A zero return means success. Otherwise an error is shown only when the reply is
                ' not 3 bytes long, so a 3-byte failure reply shows no message.
                If objCPAComm.WriteConfig_CPA("") = 0 Then
                    MessageBox.Show("Configuration Values are updated Successfully.", P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf objCPAComm.OutData.Length <> 3 Then
                    MessageBox.Show("Error in saving the information.", P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If


                ' The configuration is read back after the write and parsed for this device's
                ' index from ReturnDeviceIndex. A nonzero read result skips the parse.
                If objCPAComm.P510_Module_Lockout_Config_Read(Nothing, "") = 0 Then
                    objCPA.DeviceToStructure_Module_Lockout_ConfigId_CPA(objCPAComm.OutData, objCPAConfig, ReturnDeviceIndex(SelectedDeviceNo))
                End If

                Cursor = System.Windows.Forms.Cursors.Default

            Else
                WritableModule = 0
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            btnWriteLockOutEnable.Enabled = True
            btnWriteLockOutEnable.Focus()
            WritableModule = 0
        Catch ex As Exception
            LogError(ex)
            WritableModule = 0
            Me.Cursor = Windows.Forms.Cursors.Default
            MessageBox.Show("Error in saving the information.", P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' This runs on every exit, including the early return and the No answer. It re-enables
            ' the button and sets ReadConfigStatus on the matching device entry.
            btnWriteLockOutEnable.Enabled = True
            For _intCntDevice = 0 To lstCoreCPADevice.Count - 1
                ' A DeviceID that does not parse as a Byte is skipped here.
                Dim _bytDeviceID As Byte
                If Byte.TryParse(lstCoreCPADevice(_intCntDevice).CPA_Status.DeviceID, _bytDeviceID) AndAlso _bytDeviceID = SelectedDeviceNo Then
                    lstCoreCPADevice(_intCntDevice).CPA_Config.ReadConfigStatus = True
                End If
            Next
        End Try

    End Sub


End Class
