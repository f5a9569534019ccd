' Records device status readings as rows in a per-device spreadsheet and saves that log on
' request. UpdateUI_DataLogP510 runs on the UI thread and reads the device's current CPA_Status.
' It decides whether a new row is due, then inserts it at row index 2 of the sheet named
' "LogReport" plus the device number. It also appends the same values to the device's
' CPA_DataLogParameters lists. Each new row goes in at index 2, so the change checks always
' compare against the newest entry. The Save to Excel button passes the export to
' SaveDataLoggingFile and then reports success.
Imports DevExpress.Data.Filtering.Helpers
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports System.ComponentModel
Imports ErrorHandler.clsErrorHandler
Imports System.Drawing.Drawing2D
Imports System.Drawing

Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Data Logging"
    ''' <summary>
    ''' Update UI for Data logging for P510
    ''' </summary>
    Public Sub UpdateUI_DataLogP510(ByVal bytDeviceNo As Byte, ByVal intIndex As Integer)
        ' Each str variable holds the text of one sheet column for the row being logged. Columns 0
        ' to 14 are: time, alert, compressor status, alert status, demand, demand forced, relay,
        ' IR, ISVal, CT1, CT2, LRA, module voltage, DLT temperature and, for CPA products only,
        ' warning.
        Dim strCompressorStatus As String
        Dim strCompressorAlertStatus As String
        Dim strDemandStatus As String
        Dim strDemandForced As String
        Dim strRunCurrent As String
        Dim strStartCurrent As String
        Dim strDLTStatus As String

        Dim strModuleVoltage As String
        Dim strRunCurrent1 As String
        Dim strRunCurrent2 As String
        Dim strLRACurrent As String
        Dim strCpaWarningBeingDisplayed As String

        Dim strAlert As String
        Dim strRelayStatus As String
        Dim dtLoggedDate As DateTime
        Dim myDelegate As UpdateUI_DataLogP510Delegate
        Dim strDemandPresent As String = ""
        Dim strRelayClose As String = ""
        ' bnDLOK decides whether a row is written. It starts false and becomes true for the first
        ' entry, for any detected change in AutoLog mode, or once the interval has passed in
        ' ManualLog mode.
        Dim bnDLOK As Boolean = False
        Dim dblTemp As Double
        Dim objSheet As FarPoint.Win.Spread.SheetView
        Dim objSheet_1 As FarPoint.Win.Spread.SheetView

        Try
            ' When called from a non-UI thread, the method calls itself again through Invoke with
            ' the same arguments and does nothing more on the calling thread. Invoke blocks until
            ' the UI thread has finished the call.
            If Me.FpDataLogging.InvokeRequired Then
                myDelegate = New UpdateUI_DataLogP510Delegate(AddressOf UpdateUI_DataLogP510)
                Me.FpDataLogging.Invoke(myDelegate, New Object() {bytDeviceNo, intIndex})
            Else

                ' These early exits happen before SuspendLayout, so they need no ResumeLayout. A
                ' device with logging off, or one whose Modbus read flag is false, gets no row.
                If Not lstCoreCPADevice(intIndex).CPA_Status.DataLoggingEnabled Then Exit Sub
                Call MakeSheetsVisible(bytDeviceNo, intIndex)
                If lstCoreCPADevice.Count = 0 Then Exit Sub
                If Not _blnReadModBus(bytDeviceNo) Then Exit Sub
                ' Layout stays suspended from here on. Every later exit calls ResumeLayout and
                ' PerformLayout so the grid is not left frozen.
                Me.FpDataLogging.SuspendLayout()
                ' A DataLogRowNo of 1 means no data row exists yet. It is raised to 2 so data
                ' starts at index 2. intBlankrow copies the counter and is later compared with 2
                ' to see whether any row has been logged.
                If lstCoreCPADevice(intIndex).CPA_Status.DataLogRowNo = 1 Then
                    lstCoreCPADevice(intIndex).CPA_Status.DataLogRowNo = 2
                    intBlankrow = 2
                Else
                    intBlankrow = CInt(lstCoreCPADevice(intIndex).CPA_Status.DataLogRowNo)
                End If
                ' blnDataLoggingEnabled works as a one-time flag. When set, it can reset the sheet
                ' to 4 rows for a fresh log. It is then cleared, so later calls skip this block.
                If blnDataLoggingEnabled Then
                    If lstCoreCPADevice(intIndex).CPA_Status.DataLogRowNo = 1 Then
                        lstCoreCPADevice(intIndex).CPA_Status.DataLogRowNo = 2
                        intBlankrow = 2
                        Me.FpDataLogging.Sheets("LogReport" & bytDeviceNo).RowCount = 4
                    End If
                    blnDataLoggingEnabled = False
                End If

2222:           If intBlankrow > 2 Then

                    ' An intBlankrow above 2 means at least one row exists, so the current status
                    ' is compared with row 2. Otherwise the else branch sets bnDLOK and the first
                    ' row is written without any check.
                    objSheet_1 = Me.FpDataLogging.Sheets("LogReport" & bytDeviceNo)

                    objSheet_1.ColumnCount = 15

                    ' Column 14 holds the CPA warning. It is shown when CPA is selected and hidden
                    ' for P510; any other selection leaves its visibility as it was.
                    If SelectedDevice = "CPA" Then
                        objSheet_1.Columns(14).Visible = True
                    ElseIf SelectedDevice = "P510" Then
                        objSheet_1.Columns(14).Visible = False
                    End If

                    If lstCoreCPADevice(intIndex).CPA_Status.DemandInput.ToString = "PRESENT" Then
                        strDemandPresent = 1
                    Else
                        strDemandPresent = 0
                    End If
                    If lstCoreCPADevice(intIndex).CPA_Status.RelayStatus.Trim = "CLOSED" Then
                        strRelayClose = 1
                    Else
                        strRelayClose = 0
                    End If
                    ' With no active sheet, the method resumes layout and leaves without writing a
                    ' row.
                    If FpDataLogging.ActiveSheetIndex = -1 Then
                        FpDataLogging.ResumeLayout(False)
                        FpDataLogging.PerformLayout()
                        Exit Sub
                    End If
                    ' In AutoLog mode, columns are compared one by one and the first mismatch sets
                    ' bnDLOK. Empty status values are compared as "0", the same way they were
                    ' stored. Example: if row 2 column 8 holds "4.2" and ISVal now reads "4.3", a
                    ' row is logged; if ISVal is empty and the cell holds "0", nothing changes.
                    If lstCoreCPADevice(intIndex).CPA_Status.AutoLog Then
                        If objSheet_1.GetText(2, 1).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.AlertBeingDisplayed.Trim <> "", lstCoreCPADevice(intIndex).CPA_Status.AlertBeingDisplayed.Trim, "0") Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 2).Trim <> lstCoreCPADevice(intIndex).CPA_Status.CompressorStatus.Trim Then
                            bnDLOK = True
                        ElseIf strPrevCompressorAlertStatus(CInt(bytDeviceNo)) <> "" AndAlso objSheet_1.GetText(2, 3).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.Trip.ToLower.ToString = "yes", "TRIP", IIf(lstCoreCPADevice(intIndex).CPA_Status.LockOut.ToLower.ToString = "yes", "LOCKOUT", IIf(lstCoreCPADevice(intIndex).CPA_Status.Warning.Contains("DLT"), "WARNING", "NONE"))) Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 4).Trim <> lstCoreCPADevice(intIndex).CPA_Status.DemandInput Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 5).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.DemandForced.Trim <> "", lstCoreCPADevice(intIndex).CPA_Status.DemandForced.Trim, "0") Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 6).Trim <> lstCoreCPADevice(intIndex).CPA_Status.RelayStatus.Trim Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 7).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.IR.Trim <> "", lstCoreCPADevice(intIndex).CPA_Status.IR.Trim, "0") Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 8).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.ISVal.Trim <> "", lstCoreCPADevice(intIndex).CPA_Status.ISVal.Trim, "0") Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 9).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.CurrentCT1.Trim <> "", lstCoreCPADevice(intIndex).CPA_Status.CurrentCT1.Trim, "0") Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 10).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.CurrentCT2.Trim <> "", lstCoreCPADevice(intIndex).CPA_Status.CurrentCT2.Trim, "0") Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 11).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.CurrentLRA.Trim <> "", lstCoreCPADevice(intIndex).CPA_Status.CurrentLRA.Trim, "0") Then
                            bnDLOK = True
                        ElseIf objSheet_1.GetText(2, 13).Trim = "None" Then
                            ' A previous DLT of "None" means the reading was below -10. A new row
                            ' is logged once it rises above -10 or is empty.
                            If lstCoreCPADevice(intIndex).CPA_Status.TempDLT.Trim = "" OrElse CSng(lstCoreCPADevice(intIndex).CPA_Status.TempDLT.Trim) > -10 Then bnDLOK = True
                        ElseIf lblThermisterTemp.Text.Contains("° C") Then
                            ' The temperature is compared in the unit shown on lblThermisterTemp,
                            ' unit suffix included. Switching the displayed unit therefore counts
                            ' as a change and logs a new row.
                            If objSheet_1.GetText(2, 13).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.TempDLT.Trim <> "", ConvertToCelsius(lstCoreCPADevice(intIndex).CPA_Status.TempDLT.Trim).ToString & " ° C", 0) Then
                                bnDLOK = True
                            End If
                        ElseIf lblThermisterTemp.Text.Contains("° F") Then
                            If objSheet_1.GetText(2, 13).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.TempDLT.Trim <> "", lstCoreCPADevice(intIndex).CPA_Status.TempDLT.Trim & " ° F", 0) Then
                                bnDLOK = True
                            End If
                        End If
                        ' The warning column is checked only when nothing else differed, and only
                        ' for CPA product names, since only their rows fill column 14.
                        If Not bnDLOK AndAlso objSheet_1.GetText(2, 14).Trim <> IIf(lstCoreCPADevice(intIndex).CPA_Status.Warning.Trim = "", "NONE", lstCoreCPADevice(intIndex).CPA_Status.Warning.Trim) Then
                            If lstCoreCPADevice(intIndex).CPA_Device.ProductName.Contains("CPA") Then

                                bnDLOK = True
                            End If
                        End If

                    Else
                        ' In ManualLog mode, logging is time-based. Example: with
                        ' LogIntervalSetting 60 and row 2 stamped 10:00:00, a call at 10:00:59
                        ' gives 59 seconds and no row, while a call at 10:01:00 gives 60 and logs
                        ' one. An empty time cell never logs. With neither AutoLog nor ManualLog
                        ' set, bnDLOK stays false.
                        If lstCoreCPADevice(intIndex).CPA_Status.ManualLog Then
                            If objSheet_1.GetText(2, 0) <> "" Then
                                dtLoggedDate = DateTime.Parse(objSheet_1.GetText(2, 0))
                                If DateDiff(DateInterval.Second, dtLoggedDate, DateTime.Now) >= lstCoreCPADevice(intIndex).CPA_Status.LogIntervalSetting Then
                                    bnDLOK = True
                                End If
                            End If
                        End If
                    End If
                    objSheet_1 = Nothing
                Else
                    bnDLOK = True
                End If
                ' With nothing to log, the method resumes layout and returns without touching the
                ' sheet or the lists.
                If Not bnDLOK Then
                    FpDataLogging.ResumeLayout(False)
                    FpDataLogging.PerformLayout()
                    Exit Sub
                End If
1111:           objSheet = Me.FpDataLogging.Sheets("LogReport" & bytDeviceNo)
                ' The read-only mode stops users from editing logged cells, which later calls read
                ' back for the change checks.
                objSheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly

                ' Rows.Add(2, 1) inserts one row at index 2 and pushes earlier entries down, so
                ' the newest entry always sits where the checks above read it. DataLogRowNo grows
                ' by one with each inserted row.
                lstCoreCPADevice(intIndex).CPA_Status.DataLogRowNo += 1
                objSheet.Rows.Add(2, 1)
                objSheet.ColumnHeader.Visible = True
                objSheet.RowHeader.Visible = False
                objSheet.FrozenTrailingColumnCount = 0
                objSheet.FrozenTrailingRowCount = 0
                objSheet.ColumnCount = 15
                objSheet.SetRowHeight(2, 30)

                dtLoggedDate = DateTime.Now

                ' When the status text is empty, IIf returns the number 0, which becomes "0" when
                ' assigned to the String. The other readings below use the same fallback, so an
                ' empty reading is logged as "0".
                strAlert = IIf(lstCoreCPADevice(intIndex).CPA_Status.AlertBeingDisplayed.ToString <> "", lstCoreCPADevice(intIndex).CPA_Status.AlertBeingDisplayed, 0)
                strCompressorStatus = lstCoreCPADevice(intIndex).CPA_Status.CompressorStatus.ToString
                ' The alert status uses this priority: trip, then lockout, then a warning
                ' containing DLT, then NONE. The result is also saved for this device in
                ' strPrevCompressorAlertStatus, which turns on the alert-status check in later
                ' calls.
                If lstCoreCPADevice(intIndex).CPA_Status.Trip.ToLower.ToString = "yes" Then
                    strCompressorAlertStatus = "TRIP"
                    strPrevCompressorAlertStatus(CInt(bytDeviceNo)) = "TRIP"
                ElseIf lstCoreCPADevice(intIndex).CPA_Status.LockOut.ToLower.ToString = "yes" Then
                    strCompressorAlertStatus = "LOCKOUT"
                    strPrevCompressorAlertStatus(CInt(bytDeviceNo)) = "LOCKOUT"
                ElseIf lstCoreCPADevice(intIndex).CPA_Status.Warning.Contains("DLT") Then
                    strCompressorAlertStatus = "WARNING"
                    strPrevCompressorAlertStatus(CInt(bytDeviceNo)) = "WARNING"
                Else
                    strCompressorAlertStatus = "NONE"
                    strPrevCompressorAlertStatus(CInt(bytDeviceNo)) = "NONE"
                End If

                strDemandStatus = lstCoreCPADevice(intIndex).CPA_Status.DemandInput
                strDemandForced = IIf(lstCoreCPADevice(intIndex).CPA_Status.DemandForced.ToString <> "", lstCoreCPADevice(intIndex).CPA_Status.DemandForced, 0)
                strRelayStatus = lstCoreCPADevice(intIndex).CPA_Status.RelayStatus.Trim

                strStartCurrent = IIf(lstCoreCPADevice(intIndex).CPA_Status.IR.ToString <> "", lstCoreCPADevice(intIndex).CPA_Status.IR, 0)
                strRunCurrent = IIf(lstCoreCPADevice(intIndex).CPA_Status.ISVal <> "", lstCoreCPADevice(intIndex).CPA_Status.ISVal, 0)
                strRunCurrent1 = IIf(lstCoreCPADevice(intIndex).CPA_Status.CurrentCT1.ToString <> "", lstCoreCPADevice(intIndex).CPA_Status.CurrentCT1, 0)
                strRunCurrent2 = IIf(lstCoreCPADevice(intIndex).CPA_Status.CurrentCT2.ToString <> "", lstCoreCPADevice(intIndex).CPA_Status.CurrentCT2, 0)

                strLRACurrent = IIf(lstCoreCPADevice(intIndex).CPA_Status.CurrentLRA.ToString <> "", lstCoreCPADevice(intIndex).CPA_Status.CurrentLRA, 0)
                strModuleVoltage = IIf(lstCoreCPADevice(intIndex).CPA_Status.ModuleVoltage.ToString <> "", lstCoreCPADevice(intIndex).CPA_Status.ModuleVoltage, 0)

                ' The DLT text is chosen in this order. Empty gives "0". Below -10 gives "None",
                ' which the change check treats specially. Otherwise the label's unit applies:
                ' "120" under ° F becomes "120 ° F", and under ° C the ConvertToCelsius result
                ' gets " ° C" added.
                If lstCoreCPADevice(intIndex).CPA_Status.TempDLT.Trim = "" Then
                    strDLTStatus = "0"
                ElseIf CInt(lstCoreCPADevice(intIndex).CPA_Status.TempDLT) < -10 Then
                    strDLTStatus = "None"
                ElseIf lblThermisterTemp.Text.Contains("° C") Then
                    dblTemp = ConvertToCelsius(lstCoreCPADevice(intIndex).CPA_Status.TempDLT.Trim)
                    strDLTStatus = dblTemp.ToString & " ° C"
                Else
                    strDLTStatus = lstCoreCPADevice(intIndex).CPA_Status.TempDLT.Trim & " ° F"
                End If

                ' These SetText calls fill the new row using the same column order that the change
                ' checks read from row 2.
                objSheet.SetText(2, 0, CStr(dtLoggedDate))
                objSheet.SetText(2, 1, strAlert)
                objSheet.SetText(2, 2, strCompressorStatus)
                objSheet.SetText(2, 3, strCompressorAlertStatus)
                objSheet.SetText(2, 4, strDemandStatus)
                objSheet.SetText(2, 5, strDemandForced)

                objSheet.SetText(2, 6, strRelayStatus)
                objSheet.SetText(2, 7, strStartCurrent)
                objSheet.SetText(2, 8, strRunCurrent)
                objSheet.SetText(2, 9, strRunCurrent1)
                objSheet.SetText(2, 10, strRunCurrent2)
                objSheet.SetText(2, 11, strLRACurrent)
                objSheet.SetText(2, 12, strModuleVoltage)
                objSheet.SetText(2, 13, strDLTStatus)

                ' Each value is appended to its CPA_DataLogParameters list in step with the sheet,
                ' so index n in every list describes the same logged row.
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.LoggedDate.Add(dtLoggedDate)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.Alarm.Add(strAlert)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.CompressorRunStatus.Add(strCompressorStatus)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.CompressorAlertStatus.Add(strCompressorAlertStatus)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.DemandStatus.Add(strDemandStatus)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.DemandForced.Add(strDemandForced)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.RelayStatus.Add(strRelayStatus)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.CurrentStart.Add(strStartCurrent)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.CurrentRun.Add(strRunCurrent)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.StartCurrent.Add(strRunCurrent1)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.RunCurrent.Add(strRunCurrent2)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.PeakCurrentAtStartUp.Add(strLRACurrent)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.ModuleVoltage.Add(strModuleVoltage)
                lstCoreCPADevice(intIndex).CPA_DataLogParameters.ThermistorTemperature.Add(strDLTStatus)

                ' Only CPA product names write column 14 and grow the WarningBeingDisplayed list.
                ' For other products that list stays shorter than the others.
                If lstCoreCPADevice(intIndex).CPA_Device.ProductName.Contains("CPA") Then
                    strCpaWarningBeingDisplayed = IIf(lstCoreCPADevice(intIndex).CPA_Status.Warning.Trim = "", "NONE", lstCoreCPADevice(intIndex).CPA_Status.Warning.Trim)
                    objSheet.SetText(2, 14, strCpaWarningBeingDisplayed)
                    lstCoreCPADevice(intIndex).CPA_DataLogParameters.WarningBeingDisplayed.Add(strCpaWarningBeingDisplayed)
                End If

                ' The whole new row, across all columns, is centred both vertically and
                ' horizontally.
                objSheet.Cells.Item(2, 0, 2, objSheet.ColumnCount - 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                objSheet.Cells.Item(2, 0, 2, objSheet.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ' RowCount is copied from the active sheet, not from the sheet looked up by device
                ' number.
                lstCoreCPADevice(intIndex).CPA_Status.RowCount = Me.FpDataLogging.ActiveSheet.RowCount
                objSheet = Nothing
                FpDataLogging.ResumeLayout(False)
                FpDataLogging.PerformLayout()
            End If
        Catch ex As System.Reflection.TargetParameterCountException
            LogError(ex)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Save to Excel -> DataLogging
    ''' </summary>
    Private Sub btnSavetoExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavetoExcel.Click
        Try
            Dim strTitle As String = ""
            ' The message-box title follows SelectedDevice. Any value other than CPA or P510
            ' leaves the title empty.
            If SelectedDevice = "CPA" Then
                strTitle = CPATitle
            ElseIf SelectedDevice = "P510" Then
                strTitle = P510Title
            End If
            ' The success message appears only if SaveDataLoggingFile returns without throwing.
            ' Otherwise the exception is logged and no message is shown.
            SaveDataLoggingFile()
            MessageBox.Show("File Saved Successfully", strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            LogError(ex)
        Finally
            ' The cursor is reset to the default whether the save succeeds or fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
End Class
