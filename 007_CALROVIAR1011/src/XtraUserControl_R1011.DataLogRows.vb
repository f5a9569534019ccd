' Decides whether to add a row of R1011 device status readings to that device's "LogReport"
' spreadsheet sheet, and if so writes it and appends the same values to the device's report lists.
' UpdateUI_DataLogR1011 first moves itself onto the UI thread. In AutoLog mode it compares the
' live status against the newest logged row; otherwise it checks how many seconds have passed
' since that row's timestamp. New rows always go in at sheet row 2, so the newest entry stays on
' top. The per-device DataLogRowNo counter and the shared intBlankrow field track how many rows
' exist, and the save button hands the collected data to SaveDataLoggingFile.
Option Explicit On

Imports ErrorHandler
Imports FarPoint.Excel
Imports FlexCel.Core
Imports FlexCel.Report
Imports FlexCel.Pdf
Imports FlexCel.Render

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Data Logging "

    ''' <summary>
    ''' Adds at most one log row per call. bytDeviceNo names the sheet ("LogReport" &amp;
    ''' bytDeviceNo) and indexes the _blnReadModBus and strPrevCompressorAlertStatus arrays, while
    ''' intIndex selects the entry in lstCoreR1011Device, so the two must refer to the same device.
    ''' Errors are logged rather than rethrown.
    ''' </summary>
    Public Sub UpdateUI_DataLogR1011(bytDeviceNo As Byte, intIndex As Integer)
        ' blnLayoutSuspended is True only while FpDataLogging has layout suspended, so the Finally
        ' block resumes layout exactly once on an exception or an early exit.
        Dim IsDataLogReq, blnLayoutSuspended As Boolean
        Dim strRelayStatus, strDemandInput As String

        Try
            strDemandInput = ""
            strRelayStatus = ""
            IsDataLogReq = False
            ' Called from a non-UI thread, the method re-invokes itself on the control's thread
            ' with the same arguments; Invoke blocks until that call finishes, and this thread
            ' does no further work.
            If Me.FpDataLogging.InvokeRequired Then
                Dim d As New UpdateUI_DataLogR1011Delegate(AddressOf UpdateUI_DataLogR1011)
                Me.FpDataLogging.Invoke(d, New Object() {bytDeviceNo, intIndex})
            Else

                'Add Logging Parameters For R1011

                If lstCoreR1011Device(intIndex).R1011_Status.DataLoggingEnabled = False Then Exit Sub
                If lstCoreR1011Device.Count = 0 Then Exit Sub
                ' When the _blnReadModBus flag for this device number is False, nothing is logged
                ' or changed.
                If _blnReadModBus(bytDeviceNo) = False Then Exit Sub

                ' The flag is set right after suspending, so any later Exit Sub or exception still
                ' reaches the ResumeLayout in Finally.
                FpDataLogging.SuspendLayout()
                blnLayoutSuspended = True

                ' A counter of 1 is treated as "no rows yet" and raised to 2. intBlankrow copies
                ' the counter, so a value of 2 sends control to the branch that always logs a row.
                If lstCoreR1011Device(intIndex).R1011_Status.DataLogRowNo = 1 Then
                    lstCoreR1011Device(intIndex).R1011_Status.DataLogRowNo = 2
                    intBlankrow = 2
                Else
                    intBlankrow = lstCoreR1011Device(intIndex).R1011_Status.DataLogRowNo
                End If

                ' blnDataLoggingEnabled acts once: if no data rows exist yet, the sheet is cut
                ' back to three rows (indices 0 to 2), and the flag is then cleared so the
                ' truncation is not repeated.
                If blnDataLoggingEnabled Then
                    If Me.intBlankrow = 2 Then
                        lstCoreR1011Device(intIndex).R1011_Status.DataLogRowNo = 2
                        Me.intBlankrow = 2
                        FpDataLogging.Sheets("LogReport" & bytDeviceNo).RowCount = 3
                    End If
                    blnDataLoggingEnabled = False
                End If

                ' A value above 2 means a data row already sits at row 2 to compare against;
                ' otherwise a row is logged unconditionally.
                If Me.intBlankrow > 2 Then
                    Dim sheet1 As FarPoint.Win.Spread.SheetView
                    sheet1 = Me.FpDataLogging.Sheets("LogReport" & bytDeviceNo)
                    sheet1.ColumnCount = 19
                    If lstCoreR1011Device(intIndex).R1011_Status.DemandInput.ToString = "PRESENT" Then
                        strDemandInput = 1
                    Else
                        strDemandInput = 0
                    End If

                    If lstCoreR1011Device(intIndex).R1011_Status.RelayStatus.Trim = "CLOSED" Then
                        strRelayStatus = 1
                    Else
                        strRelayStatus = 0
                    End If

                    ' This exit happens after layout was suspended, so Finally resumes it.
                    If Me.FpDataLogging.ActiveSheetIndex = -1 Then Exit Sub
                    ' AutoLog logs on any change of status; without AutoLog, rows are logged on a
                    ' fixed interval.
                    If lstCoreR1011Device(intIndex).R1011_Status.AutoLog Then

                        ' Each branch compares a trimmed cell of row 2, the newest logged row,
                        ' with the text this method would write to that column, formatted the same
                        ' way (blank alert becomes "0" as at the Alarm assignment). The first
                        ' mismatch sets IsDataLogReq and ends the ElseIf chain.
                        If (sheet1.GetText(2, 1).Trim <> IIf((lstCoreR1011Device(intIndex).R1011_Status.AlertBeingDisplayed.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.AlertBeingDisplayed.Trim, "0")) Then
                            IsDataLogReq = True

                        ElseIf sheet1.GetText(2, 2).Trim <> lstCoreR1011Device(intIndex).R1011_Status.CompressorStatus.Trim Then
                            IsDataLogReq = True

                        ElseIf sheet1.GetText(2, 3).Trim <> If(lstCoreR1011Device(intIndex).R1011_Status.Trip.ToLower.ToString = "yes", "TRIP", If(lstCoreR1011Device(intIndex).R1011_Status.LockOut.ToLower.ToString = "yes", "LOCKOUT", If(lstCoreR1011Device(intIndex).R1011_Status.Warning.Contains("DLT"), "WARNING", "NONE"))) Then
                            IsDataLogReq = True

                        ElseIf sheet1.GetText(2, 4).Trim <> lstCoreR1011Device(intIndex).R1011_Status.RelayStatus.Trim Then
                            IsDataLogReq = True

                        ElseIf sheet1.GetText(2, 5).Trim <> lstCoreR1011Device(intIndex).R1011_Status.DemandInput Then
                            IsDataLogReq = True

                        ElseIf sheet1.GetText(2, 6).Trim <> IIf(lstCoreR1011Device(intIndex).R1011_Status.Solenoid.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.Solenoid, "0") Then
                            IsDataLogReq = True

                        ElseIf sheet1.GetText(2, 7).Trim <> IIf(lstCoreR1011Device(intIndex).R1011_Status.SolenoidWorkStatus <> "", lstCoreR1011Device(intIndex).R1011_Status.SolenoidWorkStatus, "0") Then
                            IsDataLogReq = True

                        ElseIf (sheet1.GetText(2, 8).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.CurrentCT1.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.CurrentCT1.Trim, "0") Then
                            IsDataLogReq = True

                        ElseIf (sheet1.GetText(2, 9).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.CurrentCT2.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.CurrentCT2.Trim, "0") Then
                            IsDataLogReq = True

                        ElseIf (sheet1.GetText(2, 10).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.CurrentLRA.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.CurrentLRA.Trim, "0") Then
                            IsDataLogReq = True

                        ElseIf (sheet1.GetText(2, 12).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.EXVOpenPosition.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.EXVOpenPosition.Trim, "0") Then
                            IsDataLogReq = True

                        ElseIf (sheet1.GetText(2, 13).Trim) = "None" Then
                            If CSng(lstCoreR1011Device(intIndex).R1011_Status.TempDLT.Trim) > -10 Then
                                IsDataLogReq = True
                            End If
                        ElseIf (Me.lblThermisterTemp.Text.Contains("° C")) Then
                            If (sheet1.GetText(2, 13).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.TempDLT.Trim <> ""), ConvertToCelsius(lstCoreR1011Device(intIndex).R1011_Status.TempDLT.Trim) & " ° C", 0) Then 'CONVERTED C
                                IsDataLogReq = True
                            End If
                        ElseIf (Me.lblThermisterTemp.Text.Contains("° F")) Then
                            If (sheet1.GetText(2, 13).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.TempDLT.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.TempDLT.Trim & " ° F", 0) Then
                                IsDataLogReq = True
                            End If
                        End If

                        ' These columns are checked only when the first chain found no difference,
                        ' which keeps the same first-mismatch behaviour across both blocks.
                        If Not IsDataLogReq Then
                            If (sheet1.GetText(2, 14).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.AnalogInputVoltageValue.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.AnalogInputVoltageValue.Trim, "0") Then
                                IsDataLogReq = True
                            ElseIf (sheet1.GetText(2, 15).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.MinimumCapacity.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.MinimumCapacity.Trim, "0") Then
                                IsDataLogReq = True
                            ElseIf (sheet1.GetText(2, 16).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.CompressorRunningCapacity.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.CompressorRunningCapacity.Trim, "0") Then
                                IsDataLogReq = True
                            ElseIf (sheet1.GetText(2, 17).Trim) <> IIf((lstCoreR1011Device(intIndex).R1011_Status.CapacityRequestedByAnalogInput.Trim <> ""), lstCoreR1011Device(intIndex).R1011_Status.CapacityRequestedByAnalogInput.Trim, "0") Then
                                IsDataLogReq = True
                            ElseIf (sheet1.GetText(2, 18).Trim) <> IIf(lstCoreR1011Device(intIndex).R1011_Status.Warning.Trim = "", "NONE", lstCoreR1011Device(intIndex).R1011_Status.Warning.Trim) Then
                                IsDataLogReq = True

                            End If
                        End If

                    Else
                        ' Column 0 holds the timestamp written by SetText. Date.Parse reads it
                        ' back, and DateDiff counts whole seconds. For example, last row 10:00:00,
                        ' now 10:00:30, setting 30 gives 30 >= 30, so a row is logged. Text that
                        ' fails to parse throws into the Catch.
                        If (DateDiff(DateInterval.Second, Date.Parse(sheet1.GetText(2, 0)), Date.Now)) >= lstCoreR1011Device(intIndex).R1011_Status.LogIntervalSetting Then
                            IsDataLogReq = True
                        End If
                    End If

                    sheet1 = Nothing

                Else
                    IsDataLogReq = True
                End If

                ' With nothing to log, the flag is cleared before resuming so Finally does not
                ' resume layout a second time.
                If Not IsDataLogReq Then
                    blnLayoutSuspended = False
                    Me.FpDataLogging.ResumeLayout(False)
                    Me.FpDataLogging.PerformLayout()
                    Exit Sub
                End If

                Dim sheet As FarPoint.Win.Spread.SheetView

                sheet = Me.FpDataLogging.Sheets("LogReport" & bytDeviceNo)
                ' Read-only mode stops the user from editing logged cells.
                sheet.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                ' TempDLT is read before any row is added or DataLogRowNo raised.
                Dim intTempDLT As Integer = CInt(lstCoreR1011Device(intIndex).R1011_Status.TempDLT)

                ' Incremented once per logged row. After the first row the counter goes from 2 to
                ' 3, so the next call takes the comparison path.
                lstCoreR1011Device(intIndex).R1011_Status.DataLogRowNo = lstCoreR1011Device(intIndex).R1011_Status.DataLogRowNo + 1

                ' Inserts one row at index 2, pushing older rows down while rows 0 and 1 stay in
                ' place, so row 2 always holds the newest entry.
                sheet.Rows.Add(2, 1)
                sheet.ColumnHeader.Visible = True
                sheet.RowHeader.Visible = False
                sheet.FrozenTrailingColumnCount = 0
                sheet.FrozenTrailingRowCount = 0
                sheet.ColumnCount = 19
                sheet.SetRowHeight(2, 30)
                Dim newDate As DateTime = Date.Now

                Dim CompStatus, Alarm, RelayStatus, CompAlertStatus, DemandStatus_1011 As String
                Dim SolenoidWorkStatus_1011 As String
                Dim StratCurrent, RunCurrent, PeakCrt, ModuelVoltage_1011, EXVOpen As String
                Dim Warning_1011, TempThermistor, AnalogInputValue, MinimumCapacity, CompressorRunningCapacity, CapacityRequested As String
                Dim CALROVIASolenoidMode_1011 As String

                ' IIf evaluates both branches and returns Object. The 0 becomes "0" when assigned
                ' to the String, so blank fields are logged as "0".
                Alarm = IIf(lstCoreR1011Device(intIndex).R1011_Status.AlertBeingDisplayed.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.AlertBeingDisplayed, 0)
                CompStatus = lstCoreR1011Device(intIndex).R1011_Status.CompressorStatus.ToString

                ' strPrevCompressorAlertStatus keeps, per device number, the alert status of the
                ' most recently logged row.
                If lstCoreR1011Device(intIndex).R1011_Status.Trip.ToLower.ToString = "yes" Then
                    CompAlertStatus = "TRIP"
                    strPrevCompressorAlertStatus(bytDeviceNo) = "TRIP"
                ElseIf lstCoreR1011Device(intIndex).R1011_Status.LockOut.ToLower.ToString = "yes" Then
                    CompAlertStatus = "LOCKOUT"
                    strPrevCompressorAlertStatus(bytDeviceNo) = "LOCKOUT"
                ElseIf lstCoreR1011Device(intIndex).R1011_Status.Warning.Contains("DLT") Then
                    CompAlertStatus = "WARNING"
                    strPrevCompressorAlertStatus(bytDeviceNo) = "WARNING"
                Else
                    CompAlertStatus = "NONE"
                    strPrevCompressorAlertStatus(bytDeviceNo) = "NONE"
                End If

                RelayStatus = lstCoreR1011Device(intIndex).R1011_Status.RelayStatus.Trim
                DemandStatus_1011 = lstCoreR1011Device(intIndex).R1011_Status.DemandInput
                CALROVIASolenoidMode_1011 = IIf(lstCoreR1011Device(intIndex).R1011_Status.Solenoid.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.Solenoid, 0)
                SolenoidWorkStatus_1011 = IIf(lstCoreR1011Device(intIndex).R1011_Status.SolenoidWorkStatus <> "", lstCoreR1011Device(intIndex).R1011_Status.SolenoidWorkStatus, 0)

                StratCurrent = IIf(lstCoreR1011Device(intIndex).R1011_Status.CurrentCT1.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.CurrentCT1, 0)
                RunCurrent = IIf(lstCoreR1011Device(intIndex).R1011_Status.CurrentCT2.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.CurrentCT2, 0)
                PeakCrt = IIf(lstCoreR1011Device(intIndex).R1011_Status.CurrentLRA.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.CurrentLRA, 0)
                ' Module voltage is logged even though the AutoLog comparison ignores column 11.
                ModuelVoltage_1011 = IIf(lstCoreR1011Device(intIndex).R1011_Status.ModuleVoltage.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.ModuleVoltage, 0)
                EXVOpen = IIf(lstCoreR1011Device(intIndex).R1011_Status.EXVOpenPosition.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.EXVOpenPosition, 0)

                ' CInt throws on a blank or non-numeric TempDLT. The exception reaches the Catch
                ' below before any row has been inserted or DataLogRowNo raised.
                If intTempDLT < -10 Then
                    ' Only readings below -10 become "None"; -10 itself is formatted with its
                    ' unit.
                    TempThermistor = "None"
                ElseIf (Me.lblThermisterTemp.Text.Contains("° C")) Then
                    TempThermistor = ConvertToCelsius(lstCoreR1011Device(intIndex).R1011_Status.TempDLT.Trim) & " ° C" 'CONVERTED C
                ElseIf (Me.lblThermisterTemp.Text.Contains("° F")) Then
                    TempThermistor = lstCoreR1011Device(intIndex).R1011_Status.TempDLT.Trim & " ° F"
                Else
                    ' With no unit on the label, the raw value is labelled Fahrenheit.
                    TempThermistor = lstCoreR1011Device(intIndex).R1011_Status.TempDLT.Trim & " ° F"
                End If

                AnalogInputValue = IIf(lstCoreR1011Device(intIndex).R1011_Status.AnalogInputVoltageValue.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.AnalogInputVoltageValue, 0)
                MinimumCapacity = IIf(lstCoreR1011Device(intIndex).R1011_Status.MinimumCapacity.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.MinimumCapacity, 0)
                CompressorRunningCapacity = IIf(lstCoreR1011Device(intIndex).R1011_Status.CompressorRunningCapacity.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.CompressorRunningCapacity, 0)
                CapacityRequested = IIf(lstCoreR1011Device(intIndex).R1011_Status.CapacityRequestedByAnalogInput.ToString <> "", lstCoreR1011Device(intIndex).R1011_Status.CapacityRequestedByAnalogInput, 0)
                Warning_1011 = IIf(lstCoreR1011Device(intIndex).R1011_Status.Warning.Trim = "", "NONE", lstCoreR1011Device(intIndex).R1011_Status.Warning.Trim)

                ' Columns 0 to 18 are filled in the same order and formats that the AutoLog
                ' comparisons read back from row 2.
                sheet.SetText(2, 0, newDate)
                sheet.SetText(2, 1, Alarm)
                sheet.SetText(2, 2, CompStatus)
                sheet.SetText(2, 3, CompAlertStatus)
                sheet.SetText(2, 4, RelayStatus)
                sheet.SetText(2, 5, DemandStatus_1011)
                sheet.SetText(2, 6, CALROVIASolenoidMode_1011)
                sheet.SetText(2, 7, SolenoidWorkStatus_1011)
                sheet.SetText(2, 8, StratCurrent)
                sheet.SetText(2, 9, RunCurrent)
                sheet.SetText(2, 10, PeakCrt)
                sheet.SetText(2, 11, ModuelVoltage_1011)
                sheet.SetText(2, 12, EXVOpen)
                sheet.SetText(2, 13, TempThermistor)
                sheet.SetText(2, 14, AnalogInputValue)
                sheet.SetText(2, 15, MinimumCapacity)
                sheet.SetText(2, 16, CompressorRunningCapacity)
                sheet.SetText(2, 17, CapacityRequested)
                sheet.SetText(2, 18, Warning_1011)

                'Collect Data in List For Excel Report
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.LoggedDate.Add(newDate)
                ' Each report list gains exactly one entry per logged row, in the same order, so
                ' one index across all lists describes one row. Rows are appended here but
                ' inserted at the top of the sheet, so list order runs oldest-first while the
                ' sheet runs newest-first.
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.Alarm.Add(Alarm)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.CompressorRunStatus.Add(CompStatus)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.CompressorAlertStatus.Add(CompAlertStatus)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.RelayStatus.Add(RelayStatus)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.DemandStatus.Add(DemandStatus_1011)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.SolenoidStatus.Add(CALROVIASolenoidMode_1011)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.SolenoidWorkStatus.Add(SolenoidWorkStatus_1011)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.StartCurrent.Add(StratCurrent)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.RunCurrent.Add(RunCurrent)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.PeakCurrentAtStartUp.Add(PeakCrt)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.ModuleVoltage.Add(ModuelVoltage_1011)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.EXVOpenPosition.Add(EXVOpen)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.ThermistorTemperature.Add(TempThermistor)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.AnalogInputVoltage.Add(AnalogInputValue)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.MinimumCapacity.Add(MinimumCapacity)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.CompressorRunningCapacity.Add(CompressorRunningCapacity)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.CapacityRequestedByAnalogInput.Add(CapacityRequested)
                lstCoreR1011Device(intIndex).R1011_DataLogParameters.WarningBeingDisplayed.Add(Warning_1011)

                ' Centres every column of the new row, 0 through ColumnCount - 1, which is 18.
                sheet.Cells(2, 0, 2, sheet.ColumnCount - 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                sheet.Cells(2, 0, 2, sheet.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                sheet = Nothing

                ' Cleared before resuming so Finally does not resume layout again.
                blnLayoutSuspended = False
                Me.FpDataLogging.ResumeLayout(False)
                Me.FpDataLogging.PerformLayout()
            End If

        Catch ae As Reflection.TargetParameterCountException
            ' A TargetParameterCountException, such as from Invoke's argument array not matching
            ' the delegate, is logged the same way as any other exception.
            clsErrorHandler.LogError(ae)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            ' Reached with the flag still set only after an exception or the early exit on an
            ' inactive sheet.
            If blnLayoutSuspended Then
                Me.FpDataLogging.ResumeLayout(False)
                Me.FpDataLogging.PerformLayout()
            End If
        End Try
    End Sub
#End Region

#Region "Datalogging SaveExcell"

    ''' <summary>
    ''' The success message appears only if SaveDataLoggingFile returns without throwing; a failure
    ''' is logged and no message is shown.
    ''' </summary>
    Private Sub btnSavetoExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnSavetoExcel.Click

        Try

            'Save The Log File

            'R1011
            'Call function which Can save the data collected from Module
            SaveDataLoggingFile()
            'ENDS
            MessageBox.Show("File Saved Successfully", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            ' The cursor is reset to the default whether or not the save succeeded.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region


End Class
