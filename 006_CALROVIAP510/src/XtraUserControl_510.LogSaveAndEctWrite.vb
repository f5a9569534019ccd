' Exports each device's logged samples into a copy of an Excel template, then clears those samples
' and trims the on-screen logging grid. It also lays out the fixed compressor-history,
' alarm-history and recent-alarm grids, and writes lockout configuration to the selected module.
' In the export, the click handler calls the save routine, which rethrows any failure so that the
' handler can log it and skip the success message. In the configuration write, the module's
' current configuration block is read first, so bytes the form does not set keep the module's own
' values. The block is then sent back and read again into a fresh config object.
Imports System.ComponentModel
Imports System.Threading
Imports CALROVIA.P510.clsP510Comm
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports FlexCel.XlsAdapter
Imports FlexCel.Core
Imports ErrorHandler

Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Entry point for the export. The success box appears only when SaveDataLoggingFile returns
    ''' without throwing. Otherwise the exception is logged and no message is shown.
    ''' </summary>
    Private Sub btnSavetoExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnSavetoExcel.Click
        Try
            ' The caption stays empty unless the P510 device is selected.
            Dim strErrorMessageCaption As String = ""
            If SelectedDevice = "P510" Then
                strErrorMessageCaption = P510Title
            End If
            SaveDataLoggingFile()
            MessageBox.Show("File Saved Successfully", strErrorMessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            ' SaveDataLoggingFile also restores the cursor, but this repeats it for the path where
            ' an exception is caught here.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub SaveDataLoggingFile()
        Try
            Dim strFileName As String
            ' The name holds the day, the abbreviated month and a two-digit year, then a 12-hour
            ' time with dots in place of colons. This keeps the text valid in a file name.
            Dim strTime As String = Format(Date.Now, "ddMMMyy_hh.mm.ss")
            Me.Cursor = Cursors.WaitCursor
            If SelectedDevice = "P510" Then
                ' The leading backslash is needed because the name is appended directly to the
                ' folder path in txtCurrentPath when the file is saved.
                strFileName = "\P510_DataLogging_" & strTime & ".xlsx"
            Else
                strFileName = "\Module_" & SelectedDeviceNo & "_DataLogging_" & strTime & ".xlsx"
            End If
            ' Opens the template from the Templates folder beside the executable. Only the
            ' in-memory copy is changed, and it is saved under the new name, so the template file
            ' stays as it is.
            Dim xls As XlsFile = New XlsFile(Application.StartupPath & "\Templates\P510_DataLogging.xlsx")

            For i As Integer = 0 To lstCoreP510Device.Count - 1
                ' Entries with an empty DeviceID are skipped both here and in the reset loop
                ' below.
                If lstCoreP510Device(i).P510_Device.DeviceID <> "" Then

                    ' XlsFile.ActiveSheet takes a 1-based sheet number, so the DeviceID text is
                    ' converted to a number. For example, device "3" writes to the template's
                    ' third sheet.
                    xls.ActiveSheet = (lstCoreP510Device(i).P510_Device.DeviceID)
                    ' Every parameter list is indexed with the count of LoggedDate, so all
                    ' fourteen lists must hold the same number of samples.
                    For j As Integer = 0 To lstCoreP510Device(i).P510_DataLogParameters.LoggedDate.Count - 1
                        ' FlexCel rows and columns start at 1. Sample j goes to row j+3, leaving
                        ' rows 1–2 for the template's headings, and columns 1–14 follow the fixed
                        ' order below.
                        xls.SetCellValue(j + 3, 1, lstCoreP510Device(i).P510_DataLogParameters.LoggedDate(j).ToString)
                        xls.SetCellValue(j + 3, 2, lstCoreP510Device(i).P510_DataLogParameters.Alarm(j).ToString)
                        xls.SetCellValue(j + 3, 3, lstCoreP510Device(i).P510_DataLogParameters.CompressorRunStatus(j).ToString)
                        xls.SetCellValue(j + 3, 4, lstCoreP510Device(i).P510_DataLogParameters.CompressorAlertStatus(j).ToString)
                        xls.SetCellValue(j + 3, 5, lstCoreP510Device(i).P510_DataLogParameters.DemandStatus(j).ToString)
                        xls.SetCellValue(j + 3, 6, lstCoreP510Device(i).P510_DataLogParameters.DemandForced(j).ToString)
                        xls.SetCellValue(j + 3, 7, lstCoreP510Device(i).P510_DataLogParameters.RelayStatus(j).ToString)
                        xls.SetCellValue(j + 3, 8, lstCoreP510Device(i).P510_DataLogParameters.CurrentStart(j).ToString)
                        xls.SetCellValue(j + 3, 9, lstCoreP510Device(i).P510_DataLogParameters.CurrentRun(j).ToString)
                        xls.SetCellValue(j + 3, 10, lstCoreP510Device(i).P510_DataLogParameters.StartCurrent(j).ToString)
                        xls.SetCellValue(j + 3, 11, lstCoreP510Device(i).P510_DataLogParameters.RunCurrent(j).ToString)
                        xls.SetCellValue(j + 3, 12, lstCoreP510Device(i).P510_DataLogParameters.PeakCurrentAtStartUp(j).ToString)
                        xls.SetCellValue(j + 3, 13, lstCoreP510Device(i).P510_DataLogParameters.ModuleVoltage(j).ToString)
                        xls.SetCellValue(j + 3, 14, lstCoreP510Device(i).P510_DataLogParameters.ThermistorTemperature(j).ToString)
                    Next
                End If
            Next
            ' The file is saved before anything is cleared, so a failed save leaves the logged
            ' data in memory for a retry.
            xls.Save(txtCurrentPath.Text & strFileName)

            For k As Integer = 0 To lstCoreP510Device.Count - 1
                If lstCoreP510Device(k).P510_Device.DeviceID <> "" Then
                    ' Spread sheet indexes start at 0, so device 1 maps to sheet 0. This is the
                    ' same device-to-sheet mapping as the workbook, shifted down by one.
                    FpDataLogging.ActiveSheetIndex = CDbl(lstCoreP510Device(k).P510_Device.DeviceID) - 1
                    ' Resets the next grid row for this device to 2, matching the first data row
                    ' kept by the trim below.
                    lstCoreP510Device(k).P510_Status.DataLogRowNo = 2
                    ' Empties all fourteen lists together, which keeps their counts equal for the
                    ' next export.
                    lstCoreP510Device(k).P510_DataLogParameters.LoggedDate.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.Alarm.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.CompressorRunStatus.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.CompressorAlertStatus.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.DemandStatus.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.DemandForced.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.RelayStatus.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.CurrentStart.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.CurrentRun.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.StartCurrent.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.RunCurrent.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.PeakCurrentAtStartUp.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.ModuleVoltage.Clear()
                    lstCoreP510Device(k).P510_DataLogParameters.ThermistorTemperature.Clear()
                End If
            Next
            InitDataLog()
            ' Removes the rows between the first two and the last row of whichever sheet is active
            ' at this point. For example, with 10 rows it removes 7 rows starting at index 2,
            ' leaving rows 0, 1 and the final row.
            If FpDataLogging.ActiveSheet.Rows.Count >= 3 Then
                FpDataLogging.ActiveSheet.Rows.Remove(2, FpDataLogging.ActiveSheet.Rows.Count - 3)
            End If
        Catch ex As Exception
            ' Rethrows to btnSavetoExcel_Click, which logs the error.
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sizes the alarm-history group for the screen, then builds the three history grids. Column
    ''' widths are set in sixteenths of the group width.
    ''' </summary>
    Sub FormatGrid()
        ' Screens with a working area at least 994 pixels tall get the taller 375-pixel group
        ' anchored top-left. Shorter screens get 248 pixels, and the anchor is left as it is.
        If My.Computer.Screen.WorkingArea.Height >= 994 Then
            grpAlarmHistory.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            grpAlarmHistory.Height = 375
        Else
            grpAlarmHistory.Height = 248

        End If


        With FpCompHis.Sheets(0)
            .RowCount = 2
            .ColumnCount = 10
            .Columns(0).BackColor = Color.FromArgb(235, 234, 219)
            ' This fixed width is replaced by SetColumnWidth further down.
            .Columns(0).Width = 220
            .Columns(0).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
            .Columns(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(8).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(9).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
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
            ' The widths add up to 5 + 7 + 2 + 2 = 16 sixteenths, less 5 pixels. For example, a
            ' width of 800 gives 250, seven columns of 50, then 95 and 100, for 795 in total.
            ' Fractional results are rounded when they are converted to whole pixels.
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
            .RowCount = 16
            .ColumnCount = 10
            .Columns(0).BackColor = Color.FromArgb(235, 234, 219)
            .Columns(0).Width = 220
            .Columns(0).Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
            .Columns(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(8).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
            .Columns(9).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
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

            ' Here the widths are 5 + 8 + 3 = 16 sixteenths, less 5 pixels. The extra daily column
            ' takes its width from the cumulative column, which has 2 sixteenths in the compressor
            ' grid and 3 here.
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
        With FpRecentAlarms.Sheets(0)
            .RowCount = 10
            .ColumnCount = 2
            .Columns(0).BackColor = Color.FromArgb(235, 234, 219)

            .SetText(0, 0, "1 (Most Recent)")
            .OperationMode = OperationMode.[ReadOnly]
            .Columns(0).Width = GroupControl9.Width / 4
            .Columns(1).Width = GroupControl9.Width * 3 / 4
            ' Labels rows 1–8 as "2" to "9", between the labelled first and last rows.
            For i As Integer = 1 To 8
                .SetText(i, 0, (i + 1).ToString)
            Next
            .SetText(9, 0, "10 (Least Recent)")
        End With
    End Sub

    ''' <summary>
    ''' With _intFlag 0, all lockout settings are taken from the form, packed and checked. With any
    ''' other value, the configuration read from the module is sent back unchanged except for byte
    ''' 23, which carries the flag. strMessage is the text of the Yes/No confirmation.
    ''' </summary>
    Private Sub WriteToModule(Optional ByVal _intFlag As Integer = 0, Optional ByVal strMessage As String = "")
        Try
            blnEditMode = False
            Dim objP510_DeviceConfig As New clsP510_Config
            Dim objP510 As New clsP510
            ' The module must have answered Modbus reads, or nothing is sent. The Finally block
            ' still runs on this early exit.
            If _blnReadModBus(SelectedDeviceNo) = False Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", P510Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                Dim result As DialogResult = MessageBox.Show(strMessage, P510Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                ' The wait cursor is set before the answer is checked, so the No branch resets it
                ' as well.
                Me.Cursor = Cursors.WaitCursor
                If result = System.Windows.Forms.DialogResult.Yes Then
                    btnWriteLockOutEnable.Enabled = False

                    ' WritableModule holds the target address only for the length of the write.
                    ' Every exit path below sets it back to 0.
                    WritableModule = SelectedDeviceNo
                    Thread.Sleep(1000)
                    objP510Comm.DeviceAddress = SelectedDeviceNo
                    ' Reads the module's current configuration bytes first. The form values are
                    ' then overlaid on them, so the write keeps every byte the form does not set.
                    Dim by() As Byte = objP510Comm.ReadConfig_Module_Lockout("")

                    If _intFlag = 0 Then
                        objP510_DeviceConfig.DLTWaitTime = txtDLTWaittime.Text
                        ' The form shows these values in display units, and the module stores
                        ' different ones. The open-circuit delay and short-cycling values are
                        ' halved, and the low-voltage set point is multiplied by 100, so 2.5
                        ' becomes 250.
                        objP510_DeviceConfig.OpenCircuitWarningDelayTime = CSng(txtOpenCircuitAlarmDelayTime.Text) / 2
                        objP510_DeviceConfig.LowVoltageTripSetPoint = CDbl(txtLowVoltageTripSetPoint.Text) * 100
                        ' The module takes DLT temperatures in Fahrenheit, so Celsius entries are
                        ' converted. If the label shows neither unit, the trip and reset values
                        ' are left unset.
                        If lblThermisterTemp.Text.Contains("° C") = True Then
                            If txtDLTTripPoint.Text.Trim <> "" Then
                                objP510_DeviceConfig.DLTTripPoint = CStr(ConvertToFarenheit(CDbl(txtDLTTripPoint.Text)))
                            End If
                            If txtDLTSetPoint.Text.Trim <> "" Then
                                objP510_DeviceConfig.DLTResetTime = CStr(ConvertToFarenheit(CDbl(txtDLTSetPoint.Text)))
                            End If

                        ElseIf lblThermisterTemp.Text.Contains("° F") = True Then

                            objP510_DeviceConfig.DLTTripPoint = txtDLTTripPoint.Text
                            objP510_DeviceConfig.DLTResetTime = txtDLTSetPoint.Text
                        End If
                        objP510_DeviceConfig.HighDischargeLineTemp = Val(txtHighDischargeLineTemperature.Text)
                        objP510_DeviceConfig.MissingPhase = txtMissingPhase.Text
                        objP510_DeviceConfig.ReversePhase = txtReversePhase.Text
                        objP510_DeviceConfig.LockOutonLockRotor = txtLockOutonLockRotor.Text
                        objP510_DeviceConfig.ShortCycling = CInt(txtShortCycling.Text) / 2
                        Dim strDischargeLineTemperature As String
                        Dim strDLTWaitTime As String = "0"
                        Dim strOpenCircuitAlarmDelayTime As String = "0"
                        Dim strLockoutOnLockRotor As String
                        Dim strMissingPhase As String = "0"
                        Dim strReversePhase As String
                        Dim strFuture As String = "0"
                        If chkHighDischargeLineTemperature.Checked = True Then
                            strDischargeLineTemperature = "1"
                        Else
                            strDischargeLineTemperature = "0"
                        End If
                        If chkLockOutonLockRotor.Checked = True Then
                            strLockoutOnLockRotor = "1"
                        Else
                            strLockoutOnLockRotor = "0"
                        End If
                        If chkMissingPhase.Checked = True Then
                            strMissingPhase = "1"
                        Else
                            strMissingPhase = "0"
                        End If
                        If chkReversePhase.Checked = True Then
                            strReversePhase = "1"
                        Else
                            strReversePhase = "0"
                        End If
                        Dim strFuture8 As String = "0"
                        ' Packs eight flags into byte 8, from reverse phase in the second position
                        ' to discharge line temperature in the last. The DLT wait, open-circuit
                        ' and both spare positions are always "0". For example, with only reverse
                        ' phase and discharge line temperature checked, the string is "01000001".
                        by(8) = Bin2Dec(strFuture8 & strReversePhase & strMissingPhase & strFuture & strLockoutOnLockRotor & strDLTWaitTime & strOpenCircuitAlarmDelayTime & strDischargeLineTemperature)
                        by = objP510.Structure_ConfigId_Module_LockoutP510_ToDevice(by, objP510_DeviceConfig)
                        ' On invalid data, the cursor, the button and WritableModule are restored
                        ' here before returning, because nothing has been written yet.
                        If Not Validate_P510_Data(by) Then
                            MessageBox.Show("Invalid Input! Please check Input Values.", P510Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Me.Cursor = Cursors.Default
                            btnWriteLockOutEnable.Enabled = True
                            btnWriteLockOutEnable.Focus()
                            WritableModule = 0
                            Exit Sub
                        End If

                    End If
                    ' Written on both paths, so a nonzero flag reaches the module even when the
                    ' settings are not rebuilt from the form.
                    by(23) = CByte(_intFlag)
                    objP510Comm.InData = by
                    objP510Comm.DeviceAddress = SelectedDeviceNo
                    ' A return of 0 means the write succeeded. When it fails, the error box is
                    ' skipped if OutData holds exactly 3 bytes.
                    If (objP510Comm.WriteConfig("") = 0) Then
                        MessageBox.Show("Configuration Values are updated Successfully.", P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        If Not objP510Comm.OutData.Length = 3 Then
                            MessageBox.Show("Error in saving the information.", P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If
                    End If


                    ' Reads the configuration back after the write and parses it into the local
                    ' config object, but only when that read returns 0.
                    If objP510Comm.P510_Module_Lockout_Config_Read(Nothing, "") = 0 Then objP510.DeviceToStructure_Module_Lockout_ConfigIdP510(objP510Comm.OutData, objP510_DeviceConfig, 0)
                    Me.Cursor = Cursors.Default
                Else
                    WritableModule = 0
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                btnWriteLockOutEnable.Enabled = True
                btnWriteLockOutEnable.Focus()
                WritableModule = 0
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Me.Cursor = Cursors.Default
        Finally
            ' Runs on every exit, including the "module does not exist" and cancel paths. It marks
            ' the configuration as read for each list entry whose status DeviceID matches the
            ' selected module number.
            btnWriteLockOutEnable.Enabled = True
            For i As Integer = 0 To lstCoreP510Device.Count - 1
                If Byte.Parse(lstCoreP510Device(i).P510_Status.DeviceID) = SelectedDeviceNo Then
                    lstCoreP510Device(i).P510_Config.ReadConfigStatus = True
                End If
            Next
        End Try
    End Sub

End Class
