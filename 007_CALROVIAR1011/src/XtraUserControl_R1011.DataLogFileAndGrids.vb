' Exports the per-device data-logging history to an Excel workbook, resets the logging state, and
' sets up the layout of several spread grids on the control. SaveDataLoggingFile loads a template
' workbook and writes each device's logged values to the sheet that matches its device ID. It
' saves the workbook under the current path with a timestamped name. Only after that save does it
' clear the data-logging grid headings, empty each device's logged collections, reset its row
' counter and call InitDataLog. FormatGrid sizes the alarm history group from the screen height,
' then sets row labels, headers, fonts and proportional column widths for the compressor history,
' alarm history, recent alarms and short cycle counter grids.
Imports System.ComponentModel

Imports ECTSerialPortComm

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Imports FarPoint.Win.Spread

Imports FlexCel.XlsAdapter
Imports FlexCel.Core
Imports FlexCel.Render

Imports ErrorHandler


Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    'This part contains the procedures written to allow the user to save data associated with the Data Logging tab
    Private Sub SaveDataLoggingFile()
        ' The file name starts with a backslash because it is appended directly to
        ' txtCurrentPath.Text when the workbook is saved.
        Dim strFileName As String
        Dim strCurrentDateTime As String
        Try
            'Get current date and time
            'ddMMMyy_HH.mm.ss
            strCurrentDateTime = Format(DateTime.Now, "ddMMMyy_HH.mm.ss")
            Me.Cursor = Cursors.WaitCursor 'Set the cursor symbol to a "wait cursor"
            'strFileName contains the filename (currentdate&time) into which data is saved
            strFileName = "\R1011_DataLogging_" & strCurrentDateTime & ".xlsx"

            ' The template is reloaded on every save, so its own heading rows come with it and
            ' logged data starts at row 3; if the template is missing, the exception reaches the
            ' Catch and is rethrown.
            Dim objWorkBook As New FlexCel.XlsAdapter.XlsFile(Application.StartupPath & "\Templates\R1011_DataLogging.xlsx")
            For R1011Dev As Integer = 0 To lstCoreR1011Device.Count - 1 'Save the data logged parameters for each device in the CALROVIA
                ' Entries with an empty DeviceID have no sheet and are skipped, here and in the
                ' reset loop below.
                If lstCoreR1011Device(R1011Dev).R1011_Device.DeviceID <> "" Then
                    ' FlexCel sheet indexes start at 1, so device ID n writes to the nth sheet; a
                    ' DeviceID that is not numeric makes CInt throw and aborts the save.
                    objWorkBook.ActiveSheet = CInt(lstCoreR1011Device(R1011Dev).R1011_Device.DeviceID)
                    ' The loop length comes from LoggedDate alone, so every other parameter
                    ' collection must hold at least as many entries at the same index; FlexCel
                    ' rows and columns are 1-based, so entry 0 lands in row 3 and entry 4 in row
                    ' 7, across columns 1 to 19.
                    For DataRowNo As Integer = 0 To lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.LoggedDate.Count - 1
                        objWorkBook.SetCellValue(DataRowNo + 3, 1, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.LoggedDate(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 2, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.Alarm(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 3, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.CompressorRunStatus(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 4, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.CompressorAlertStatus(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 5, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.RelayStatus(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 6, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.DemandStatus(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 7, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.SolenoidStatus(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 8, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.SolenoidWorkStatus(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 9, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.StartCurrent(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 10, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.RunCurrent(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 11, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.PeakCurrentAtStartUp(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 12, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.ModuleVoltage(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 13, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.EXVOpenPosition(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 14, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.ThermistorTemperature(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 15, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.AnalogInputVoltage(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 16, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.MinimumCapacity(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 17, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.CompressorRunningCapacity(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 18, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.CapacityRequestedByAnalogInput(DataRowNo).ToString)
                        objWorkBook.SetCellValue(DataRowNo + 3, 19, lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.WarningBeingDisplayed(DataRowNo).ToString)
                    Next

                Else
                    'No device associated with this slave ID
                End If
            Next

            ' Saving happens before any clearing, so if the save throws, the logged collections
            ' are left intact and can be exported again.
            objWorkBook.Save(txtCurrentPath.Text & strFileName)

            'Clear the column headings in the Grid
            For ClearFpColHeading As Integer = 0 To 18
                FpDataLogging.ActiveSheet.ColumnHeader.Cells.Item(0, ClearFpColHeading).Text = ""
            Next
            FpDataLogging.ResumeLayout(False)

            'Reset every device's data log row number to 2.
            For R1011Dev As Integer = 0 To lstCoreR1011Device.Count - 1
                If lstCoreR1011Device(R1011Dev).R1011_Device.DeviceID <> "" Then
                    ' FarPoint sheet indexes start at 0, so a device's grid sheet is its ID minus
                    ' one, unlike the 1-based workbook sheet above; after the loop, the last
                    ' device with an ID has the active sheet.
                    FpDataLogging.ActiveSheetIndex = lstCoreR1011Device(R1011Dev).R1011_Device.DeviceID - 1
                    ' The counter goes back to 2 to match the first two grid rows that the
                    ' trimming step below keeps.
                    lstCoreR1011Device(R1011Dev).R1011_Status.DataLogRowNo = 2

                    'Clear each R1011 device Data Logged Parameters collection
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.LoggedDate.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.Alarm.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.CompressorRunStatus.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.CompressorAlertStatus.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.RelayStatus.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.DemandStatus.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.SolenoidStatus.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.SolenoidWorkStatus.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.StartCurrent.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.RunCurrent.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.PeakCurrentAtStartUp.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.ModuleVoltage.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.EXVOpenPosition.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.ThermistorTemperature.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.AnalogInputVoltage.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.MinimumCapacity.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.CompressorRunningCapacity.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.CapacityRequestedByAnalogInput.Clear()
                    lstCoreR1011Device(R1011Dev).R1011_DataLogParameters.WarningBeingDisplayed.Clear()
                End If
            Next
            ' InitDataLog runs only after every device's collections and row counters have been
            ' reset.
            InitDataLog()

            ' Rows are removed from index 2 onward, leaving the first two rows and the last one;
            ' for example, 10 rows lose 7 (indexes 2 to 8), and exactly 3 rows lose none; only the
            ' active sheet is trimmed.
            If FpDataLogging.ActiveSheet.Rows.Count >= 3 Then
                FpDataLogging.ActiveSheet.Rows.Remove(2, FpDataLogging.ActiveSheet.Rows.Count - 3)
            End If

        Catch ex As Exception
            ' The error goes back to the caller, and the Finally block still restores the cursor
            ' whether or not the save succeeded.
            Throw ex
        Finally
            Me.Cursor = Cursors.Default 'Set the cursor back to a normal cursor symbol for the entire form
        End Try
    End Sub

    'This part contains stuff associated with the initial setup of each of the controls.
    Public Sub FormatGrid()
        Dim RowCnt As Integer
        Try

            ' On a working area at least 994 pixels tall, the alarm history group is anchored
            ' top-left and made 375 high; otherwise it is 248 high and keeps its existing anchor.
            If My.Computer.Screen.WorkingArea.Height >= 994 Then
                grpAlarmHistory.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                grpAlarmHistory.Height = 375
            Else
                grpAlarmHistory.Height = 248
            End If


            '*****************Code pertaining to the Compressor History grid******************
            With FpCompHis.Sheets(0)
                ' Two parameter rows; the ten columns are the label, seven daily columns (Today to
                ' Today-6), a weekly total and a cumulative total.
                .RowCount = 2
                .ColumnCount = 10

                ' The first column is shaded differently and uses a smaller regular font, which
                ' sets the row labels apart from the bold daily values.
                .Columns(0).BackColor = System.Drawing.Color.FromArgb(235, 234, 219)
                .Columns(0).Width = 220

                .Columns(0).Font = New Font("Arial", 8.25, FontStyle.Regular)

                .Columns(1).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(2).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(3).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(4).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(5).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(6).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(7).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(8).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(9).Font = New Font("Arial", 9, FontStyle.Regular)

                .SetText(0, 0, "Compressor Starts")
                .SetText(1, 0, "Compressor Run Time (Hours)")

                .ColumnHeader.Cells.Item(0, 0).Text = "Parameters"
                .ColumnHeader.Cells.Item(0, 1).Text = "Today"
                .ColumnHeader.Cells.Item(0, 2).Text = "Today-1"
                .ColumnHeader.Cells.Item(0, 3).Text = "Today-2"
                .ColumnHeader.Cells.Item(0, 4).Text = "Today-3"
                .ColumnHeader.Cells.Item(0, 5).Text = "Today-4"
                .ColumnHeader.Cells.Item(0, 6).Text = "Today-5"
                .ColumnHeader.Cells.Item(0, 7).Text = "Today-6"
                .ColumnHeader.Cells.Item(0, 8).Text = "Weekly Total"
                .ColumnHeader.Cells.Item(0, 9).Text = "Cumulative Total"

                ' The widths are sixteenths of the group width (5 + 7×1 + 2 + 2 = 16), so they
                ' override the fixed 220 set earlier; for a width of 800 that gives 250, 50 per
                ' day, 95 and 100, totalling 795 after the 5-pixel deduction on column 8; the
                ' Double results are converted implicitly to integers.
                .SetColumnWidth(0, (grpCompressorHistory.Width * 5) / 16)
                .SetColumnWidth(1, grpCompressorHistory.Width / 16)
                .SetColumnWidth(2, grpCompressorHistory.Width / 16)
                .SetColumnWidth(3, grpCompressorHistory.Width / 16)
                .SetColumnWidth(4, grpCompressorHistory.Width / 16)
                .SetColumnWidth(5, grpCompressorHistory.Width / 16)
                .SetColumnWidth(6, grpCompressorHistory.Width / 16)
                .SetColumnWidth(7, grpCompressorHistory.Width / 16)
                .SetColumnWidth(8, (grpCompressorHistory.Width * 2) / 16 - 5)
                .SetColumnWidth(9, (grpCompressorHistory.Width * 2) / 16)
            End With

            '*****************Code pertaining to the Alarm History grid*********************
            With FpAlarmHis.Sheets(0)
                ' Sixteen alarm rows, each labelled in column 0; the ten columns are the label,
                ' eight daily columns (Today to Today-7) and a cumulative total, with no weekly
                ' total as in the compressor grid.
                .RowCount = 16
                .ColumnCount = 10

                .Columns(0).BackColor = System.Drawing.Color.FromArgb(235, 234, 219)
                .Columns(0).Width = 220

                .Columns(0).Font = New Font("Arial", 8.25, FontStyle.Regular)

                .Columns(1).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(2).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(3).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(4).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(5).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(6).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(7).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(8).Font = New Font("Arial", 9, FontStyle.Bold)
                .Columns(9).Font = New Font("Arial", 9, FontStyle.Regular)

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

                .ColumnHeader.Cells.Item(0, 0).Text = "Parameters"
                .ColumnHeader.Cells.Item(0, 1).Text = "Today"
                .ColumnHeader.Cells.Item(0, 2).Text = "Today-1"
                .ColumnHeader.Cells.Item(0, 3).Text = "Today-2"
                .ColumnHeader.Cells.Item(0, 4).Text = "Today-3"
                .ColumnHeader.Cells.Item(0, 5).Text = "Today-4"
                .ColumnHeader.Cells.Item(0, 6).Text = "Today-5"
                .ColumnHeader.Cells.Item(0, 7).Text = "Today-6"
                .ColumnHeader.Cells.Item(0, 8).Text = "Today-7"
                .ColumnHeader.Cells.Item(0, 9).Text = "Cumulative Total"

                ' The sixteenths again add up to 16 (5 + 8×1 + 3), with 5 pixels taken off the
                ' last column; for a width of 960 that gives 300, 60 per day and 175.
                .SetColumnWidth(0, (grpAlarmHistory.Width * 5) / 16)
                .SetColumnWidth(1, grpAlarmHistory.Width / 16)
                .SetColumnWidth(2, grpAlarmHistory.Width / 16)
                .SetColumnWidth(3, grpAlarmHistory.Width / 16)
                .SetColumnWidth(4, grpAlarmHistory.Width / 16)
                .SetColumnWidth(5, grpAlarmHistory.Width / 16)
                .SetColumnWidth(6, grpAlarmHistory.Width / 16)
                .SetColumnWidth(7, grpAlarmHistory.Width / 16)
                .SetColumnWidth(8, grpAlarmHistory.Width / 16)
                .SetColumnWidth(9, (grpAlarmHistory.Width * 3) / 16 - 5)
            End With


            '*****************Code pertaining to the Recent Alarms grid******************
            With FpRecentAlarms.Sheets(0)

                ' Ten ranked rows with their labels in the shaded first column; read-only mode
                ' stops the user from editing the list.
                .RowCount = 10
                .ColumnCount = 2

                .Columns.Item(0).BackColor = Color.FromArgb(235, 234, 219)
                .SetText(0, 0, "1 (Most Recent)")
                .OperationMode = OperationMode.ReadOnly

                ' The label column takes a quarter of GroupControl9's width and the second column
                ' takes the remaining three quarters.
                .Columns.Item(0).Width = GroupControl9.Width / 4
                .Columns.Item(1).Width = (GroupControl9.Width * 3) / 4

                ' Rows 1 to 8 get the plain labels "2" to "9"; rows 0 and 9 carry the most-recent
                ' and least-recent wording instead.
                For RowCnt = 1 To 8
                    .SetText(RowCnt, 0, (RowCnt + 1).ToString)
                Next RowCnt
                .SetText(9, 0, "10 (Least Recent)")
            End With

            '***************************Code pertaining to the Short Cycle Counters grid*******************
            With fpShortCycleCounters.Sheets(0)
                ' The two columns split the group width equally.
                .Columns(0).Width = grpShortCycleCounters.Width / 2
                .Columns(1).Width = grpShortCycleCounters.Width / 2
            End With
        Catch ex As Exception
            ' Unlike SaveDataLoggingFile, a failure here is logged and not rethrown, so grid setup
            ' stops at the failing step but the caller continues.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
End Class
