' The partial class handles operator input for the selected device. It opens help resources,
' filters keystrokes in numeric editors, checks timing and temperature fields against limits that
' depend on the device and unit, switches the editors between read-only and editable, stores the
' chosen log interval, and writes a spreadsheet report. Each DevExpress editor's Validating
' handler sets e.Cancel for out-of-range text, and the paired InvalidValue handler replaces the
' editor's default error with a message box giving the allowed range. Most handlers branch on
' SelectedDevice ("P510" or "CPA") and find the device's entry in lstCoreCPADevice by matching its
' DeviceID against SelectedDeviceNo. Temperature limits and the report template depend on whether
' lblThermisterTemp shows "° C" or "° F".
Imports System.IO
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports ECTSerialPortComm.clsSerialComm

Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

   ''' <summary>
   ''' Opens the product page for the selected device in the default browser; any SelectedDevice
   ''' value other than the two handled does nothing.
   ''' </summary>
   Private Sub lblWebsite_Click(sender As Object, e As EventArgs) Handles lblWebsite.Click
      If SelectedDevice = "P510" Then
         System.Diagnostics.Process.Start("http://www.compressor-vendor.example/products/p510.aspx")
      ElseIf SelectedDevice = "CPA" Then
         System.Diagnostics.Process.Start("http://www.compressor-vendor.example/products/performancealert.aspx")
      End If

   End Sub

   ''' <summary>
   ''' Opens the device's PDF from the application folder with the shell's default viewer, only when
   ''' the file exists; a missing file is silently ignored.
   ''' </summary>
   Private Sub lblP510AEB_Click(sender As Object, e As EventArgs) Handles lblP510AEB.Click
      If SelectedDevice = "P510" Then
         If My.Computer.FileSystem.FileExists(Application.StartupPath & "\P510_AEB.pdf") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\P510_AEB.pdf")
         End If
      ElseIf SelectedDevice = "CPA" Then
         If My.Computer.FileSystem.FileExists(Application.StartupPath & "\CPA_AEB.pdf") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\CPA_AEB.pdf")
         End If
      End If

   End Sub

   ''' <summary>
   ''' Shared keystroke filter for every numeric editor; setting Handled to True discards the key
   ''' before it reaches the text.
   ''' </summary>
   Private Sub txtDLTWaittime_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLTWaittime.KeyPress, txtDLTTripPoint.KeyPress, txtOpenCircuitAlarmDelayTime.KeyPress, txtShortCycling.KeyPress,
      txtYYYY.KeyPress, txtMM.KeyPress, txtDD.KeyPress, txtMinONTime.KeyPress, txtMinOFFTime.KeyPress
      e.Handled = IsNonNumeric(sender, e)
   End Sub

   ''' <summary>
   ''' Tests the text as it would read after the key is appended, plus a trailing "0", so partial
   ''' entries such as "12." still count as numeric. Example: text "7" with key "a" gives "7a0",
   ''' which is not numeric, so the function returns True. Text "7" with key "5" gives "750", so it
   ''' returns False. When the result is never assigned, the function returns the default False.
   ''' </summary>
   Private Function IsNonNumeric(ByVal cont As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) As Boolean
      ' KeyAscii 8 is Backspace
      If Not IsNumeric(DirectCast(cont, Control).Text & e.KeyChar & "0") Then
         ' Backspace (character 8) is exempt, so deleting stays possible even though the combined
         ' text would fail the numeric test.
         If e.KeyChar <> Chr(8) Then IsNonNumeric = True
      End If
   End Function

   ''' <summary>
   ''' Accepts whole numbers from 10 to 40 inclusive. An empty box is skipped and e.Cancel keeps its
   ''' incoming value. Example: "9" cancels, "40" passes, and "41" or "12.5" cancel.
   ''' </summary>
   Private Sub txtDLTWaittime_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDLTWaittime.Validating
      If txtDLTWaittime.Text <> "" Then
         ' TryParse runs first so that Integer.Parse is reached only for valid integers; OrElse
         ' short-circuits, so non-integer text never throws.
         If Not Integer.TryParse(txtDLTWaittime.Text, Nothing) OrElse Integer.Parse(txtDLTWaittime.Text) > 40 Then
            e.Cancel = True
         ElseIf Integer.Parse(txtDLTWaittime.Text) < 10 Then
            e.Cancel = True
         Else
            e.Cancel = False
         End If
      End If
   End Sub

   ''' <summary>
   ''' Raised after the Validating handler cancels. The title stays empty when the device is neither
   ''' CPA nor P510.
   ''' </summary>
   Private Sub txtDLTWaittime_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDLTWaittime.InvalidValue
      Dim strTitle As String = ""
      If SelectedDevice = "CPA" Then
         strTitle = CPATitle
      ElseIf SelectedDevice = "P510" Then
         strTitle = P510Title
      End If

      ' Ignore suppresses the editor's built-in error display; the message box below takes its
      ' place.
      e.ExceptionMode = ExceptionMode.Ignore
      MessageBox.Show("Severe Alert OFF Time Range - 10 to 40 minutes.", strTitle)
   End Sub

   ''' <summary>
   ''' The limits depend on the device: P510 allows 180 to 360 and CPA allows 90 to 180, both
   ''' inclusive. For any other device the text is not checked at all.
   ''' </summary>
   Private Sub txtOpenCircuitAlarmDelayTime_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtOpenCircuitAlarmDelayTime.Validating
      If txtOpenCircuitAlarmDelayTime.Text <> "" Then
         If SelectedDevice = "P510" Then
            If Not Integer.TryParse(txtOpenCircuitAlarmDelayTime.Text, Nothing) OrElse Integer.Parse(txtOpenCircuitAlarmDelayTime.Text) > 360 Then
               e.Cancel = True
            ElseIf Integer.Parse(txtOpenCircuitAlarmDelayTime.Text) < 180 Then
               e.Cancel = True
            Else
               e.Cancel = False
            End If
         ElseIf SelectedDevice = "CPA" Then
            If Not Integer.TryParse(txtOpenCircuitAlarmDelayTime.Text, Nothing) OrElse Integer.Parse(txtOpenCircuitAlarmDelayTime.Text) > 180 Then
               e.Cancel = True
            ElseIf Integer.Parse(txtOpenCircuitAlarmDelayTime.Text) < 90 Then
               e.Cancel = True
            Else
               e.Cancel = False
            End If
         End If
      End If
   End Sub

   ''' <summary>
   ''' The message mirrors the device-specific ranges in the Validating handler above. If a range
   ''' changes, both places must be edited together.
   ''' </summary>
   Private Sub txtOpenCircuitAlarmDelayTime_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtOpenCircuitAlarmDelayTime.InvalidValue
      e.ExceptionMode = ExceptionMode.Ignore
      If SelectedDevice = "P510" Then
         MessageBox.Show("Open Circuit Warning Delay Time Range - 180 to 360 minutes.", P510Title)
      ElseIf SelectedDevice = "CPA" Then
         MessageBox.Show("Open Circuit Warning Delay Time Range - 90 to 180 minutes.", CPATitle)
      End If

   End Sub

   ''' <summary>
   ''' The same 2 to 480 inclusive limit applies to both devices. Example: "1" and "481" cancel,
   ''' while "2" passes.
   ''' </summary>
   Private Sub txtShortCycling_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtShortCycling.Validating
      If txtShortCycling.Text <> "" Then
         If Not Integer.TryParse(txtShortCycling.Text, Nothing) OrElse Integer.Parse(txtShortCycling.Text) > 480 Then
            e.Cancel = True
         ElseIf Integer.Parse(txtShortCycling.Text) < 2 Then
            e.Cancel = True
         Else
            e.Cancel = False
         End If
      End If
   End Sub

   ''' <summary>
   ''' Shows the single shared range; only the title differs by device.
   ''' </summary>
   Private Sub txtShortCycling_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtShortCycling.InvalidValue
      Dim strTitle As String = ""
      If SelectedDevice = "CPA" Then
         strTitle = CPATitle
      ElseIf SelectedDevice = "P510" Then
         strTitle = P510Title
      End If

      e.ExceptionMode = ExceptionMode.Ignore
      MessageBox.Show("Short Cycling Range - 2 to 480 Compressor Starts per 24 hours.", strTitle)
   End Sub

   ''' <summary>
   ''' Limits depend on both the device and the unit shown in lblThermisterTemp. The Celsius bounds
   ''' are the Fahrenheit bounds converted, for example (286 − 32) × 5/9 = 141.11 and (170 − 32) ×
   ''' 5/9 = 76.67. If the label shows neither unit, the text is not checked.
   ''' </summary>
   Private Sub txtDLTTripPoint_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDLTTripPoint.Validating
      If txtDLTTripPoint.Text <> "" Then
         If SelectedDevice = "P510" Then
            If lblThermisterTemp.Text.Contains("° C") Then
               ' IsNumeric accepts decimals here, unlike the integer-only checks on the timing
               ' fields. Celsius values are compared as Double and Fahrenheit values as Single.
               If Not IsNumeric(txtDLTTripPoint.Text) OrElse CType(txtDLTTripPoint.Text, Double) > 141.11 Then
                  e.Cancel = True
               ElseIf CType(txtDLTTripPoint.Text, Double) < 76.67 Then
                  e.Cancel = True
               Else
                  e.Cancel = False
               End If
            ElseIf lblThermisterTemp.Text.Contains("° F") Then
               If Not IsNumeric(txtDLTTripPoint.Text) OrElse CType(txtDLTTripPoint.Text, Single) > 286 Then
                  e.Cancel = True
               ElseIf CType(txtDLTTripPoint.Text, Single) < 170 Then
                  e.Cancel = True
               Else
                  e.Cancel = False
               End If
            End If
         ElseIf SelectedDevice = "CPA" Then
            If lblThermisterTemp.Text.Contains("° C") Then
               If Not IsNumeric(txtDLTTripPoint.Text) OrElse CType(txtDLTTripPoint.Text, Double) > 137.78 Then
                  e.Cancel = True
               ElseIf CType(txtDLTTripPoint.Text, Double) < 76.67 Then
                  e.Cancel = True
               Else
                  e.Cancel = False
               End If
            ElseIf lblThermisterTemp.Text.Contains("° F") Then
               If Not IsNumeric(txtDLTTripPoint.Text) OrElse CType(txtDLTTripPoint.Text, Single) > 280 Then
                  e.Cancel = True
               ElseIf CType(txtDLTTripPoint.Text, Single) < 170 Then
                  e.Cancel = True
               Else
                  e.Cancel = False
               End If
            End If
         End If
      End If
   End Sub

   ''' <summary>
   ''' Message text repeats the four device and unit ranges tested in txtDLTTripPoint_Validating;
   ''' keep the two in step.
   ''' </summary>
   Private Sub txtDLTTripPoint_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDLTTripPoint.InvalidValue
      e.ExceptionMode = ExceptionMode.Ignore
      If SelectedDevice = "P510" Then
         If lblThermisterTemp.Text.Contains("° C") Then
            MessageBox.Show("Discharge Temperature Threshold Range - 76.67°C to 141.11°C.", P510Title)
         ElseIf lblThermisterTemp.Text.Contains("° F") Then
            MessageBox.Show("Discharge Temperature Threshold Range - 170°F to 286°F.", P510Title)
         End If

      ElseIf SelectedDevice = "CPA" Then
         If lblThermisterTemp.Text.Contains("° C") Then
            MessageBox.Show("Discharge Temperature Threshold Range - 76.67°C to 137.78°C.", CPATitle)
         ElseIf lblThermisterTemp.Text.Contains("° F") Then
            MessageBox.Show("Discharge Temperature Threshold Range - 170°F to 280°F.", CPATitle)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Checking the box makes the editors writable (ReadOnly False) and marks the selected device's
   ''' configuration as being edited. Unchecking reverses both.
   ''' </summary>
   Private Sub chkEditValues_CheckedChanged(sender As Object, e As EventArgs) Handles chkEditValues.CheckedChanged
      If chkEditValues.Checked Then
         EnableDisableText_ForEditing(False)
      Else
         EnableDisableText_ForEditing(True)
      End If
      For R1 As Integer = 0 To lstCoreCPADevice.Count - 1
         ' DeviceID text is parsed to a Byte and compared with SelectedDeviceNo; every matching
         ' entry is updated.
         If Byte.Parse(lstCoreCPADevice(R1).CPA_Status.DeviceID) = SelectedDeviceNo Then
            If chkEditValues.Checked Then
               lstCoreCPADevice(R1).CPA_Config.EditConfigurationInfo = True
            Else
               lstCoreCPADevice(R1).CPA_Config.EditConfigurationInfo = False
            End If
         End If
      Next
   End Sub

   ''' <summary>
   ''' blnValue is written directly to ReadOnly, so passing True locks every listed editor and False
   ''' unlocks them.
   ''' </summary>
   Private Sub EnableDisableText_ForEditing(ByVal blnValue As Boolean)
      txtCompressorModelNo.Properties.ReadOnly = blnValue
      txtCompressorSerialNumber.Properties.ReadOnly = blnValue
      txtIdentificationNo.Properties.ReadOnly = blnValue
      txtDD.Properties.ReadOnly = blnValue
      txtMM.Properties.ReadOnly = blnValue
      txtYYYY.Properties.ReadOnly = blnValue
      txtMinONTime.Properties.ReadOnly = blnValue
      txtMinOFFTime.Properties.ReadOnly = blnValue
      txtDLTWaittime.Properties.ReadOnly = blnValue
      txtOpenCircuitAlarmDelayTime.Properties.ReadOnly = blnValue
      txtShortCycling.Properties.ReadOnly = blnValue

      txtDLTTripPoint.Properties.ReadOnly = blnValue
      chkHighDischargeLineTemperatureForCPA.Properties.ReadOnly = blnValue
      chkMissingPhaseForCPA.Properties.ReadOnly = blnValue
      chkLockOutonLockRotorForCPA.Properties.ReadOnly = blnValue
      chkReversePhaseForCPA.Properties.ReadOnly = blnValue
      chkSystemTrpForCPA.Properties.ReadOnly = blnValue

      txtHighDischargeLineTemperatureForCPA.Properties.ReadOnly = blnValue
      txtMissingPhaseForCPA.Properties.ReadOnly = blnValue
      txtLockOutonLockRotorForCPA.Properties.ReadOnly = blnValue
      txtSystemTripForCPA.Properties.ReadOnly = blnValue
      txtReversePhaseForCPA.Properties.ReadOnly = blnValue

      chkRemoteReset.Properties.ReadOnly = blnValue
      chkBumpStart.Properties.ReadOnly = blnValue
      chkClearHistory.Properties.ReadOnly = blnValue

   End Sub


   ''' <summary>
   ''' The selected item is split on spaces into a number and a unit. Example: "5 Minutes" yields 5
   ''' × 60 = 300, while "30 Seconds" stores 30 unchanged. Minute items are therefore scaled into
   ''' the unit of the other items.
   ''' </summary>
   Private Sub cboDataLogTimeInterval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDataLogTimeInterval.SelectedIndexChanged
      Try
         Dim strTemp As String() = Split(cboDataLogTimeInterval.SelectedItem, " ")

         For R1 As Integer = 0 To lstCoreCPADevice.Count - 1
            If Integer.Parse(lstCoreCPADevice(R1).CPA_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
               If strTemp(1).ToLower.Contains("minute") Then
                  lstCoreCPADevice(R1).CPA_Status.LogIntervalSetting = CInt(Trim(strTemp(0))) * 60
               Else
                  ' Assigns the trimmed text and relies on implicit conversion to the property's
                  ' type.
                  lstCoreCPADevice(R1).CPA_Status.LogIntervalSetting = Trim(strTemp(0))
               End If
            End If
         Next
      Catch ex As Exception
         ' Any failure lands here, such as an item without a space (so strTemp(1) is out of range)
         ' or a non-numeric ID. This path sets dtLogIntervalSetting to 30 and leaves the device
         ' entry unchanged.
         dtLogIntervalSetting = 30
      End Try
   End Sub

   ''' <summary>
   ''' Fills a FlexCel Excel template with the current on-screen values, device configuration and
   ''' the three history grids, then saves it to strFilePath. Title is used only for the success
   ''' message. Errors are logged, not shown to the user.
   ''' </summary>
   Public Sub GenerateReport_P510(ByVal strFilePath As String, ByVal Title As String)

      Dim DeviceIndex As Integer
      Dim R1 As Integer

      Dim CompressorHistoryRow As Integer
      Dim CompressorHistoryCol As Integer

      Dim RecentAlarmRow As Integer
      Dim RecentAlarmCol As Integer

      Dim AlarmHistoryRow As Integer
      Dim AlarmHistoryCol As Integer
      Dim xls As New FlexCel.XlsAdapter.XlsFile
      Try
         UpdateUI_ConfigID_CPA()

         ' The loop does not stop early, so the last matching entry wins. If none matches,
         ' DeviceIndex stays 0 and the first device's data is used.
         For R1 = 0 To lstCoreCPADevice.Count - 1
            If Byte.Parse(lstCoreCPADevice(R1).CPA_Status.DeviceID) = SelectedDeviceNo Then
               DeviceIndex = R1
            End If
         Next
         With xls
            ' The template is chosen by temperature unit; if the label shows neither, no template
            ' is opened before writing.
            If lblThermisterTemp.Text.Contains("° C") Then
               .Open(Application.StartupPath & "\Templates\History_Scroll_Metric.xls")
            ElseIf lblThermisterTemp.Text.Contains("° F") Then
               .Open(Application.StartupPath & "\Templates\History_Scroll.xls")
            End If

            ' FlexCel sheet, row and column numbers are 1-based. The first sheet is renamed with
            ' the device address, and the cell coordinates below are fixed positions in the
            ' template.
            .ActiveSheet = 1
            .SheetName = "Address - " & SelectedDeviceNo
            .SetCellValue(6, 5, txtCompressorONOFF.Text)
            .SetCellValue(7, 5, txtAlertStatus.Text)
            .SetCellValue(8, 5, txtDemandInput.Text)
            .SetCellValue(9, 5, txtRelayStatus.Text)
            ' Thermistor flags are written as the literal text "True" or "False", not as Boolean
            ' cells.
            If lstCoreCPADevice(DeviceIndex).CPA_Status.Thermistor_TopCap Then
               .SetCellValue(19, 5, "True")
            Else
               .SetCellValue(19, 5, "False")
            End If
            If lstCoreCPADevice(DeviceIndex).CPA_Status.Thermistor_193F Then
               .SetCellValue(20, 5, "True")
            Else
               .SetCellValue(20, 5, "False")
            End If
            If lstCoreCPADevice(DeviceIndex).CPA_Status.Thermistor_250F Then
               .SetCellValue(21, 5, "True")
            Else
               .SetCellValue(21, 5, "False")
            End If

            .SetCellValue(6, 10, lblSensorTemp.Text)
            .SetCellValue(7, 10, txtCT1.Text)
            .SetCellValue(8, 10, txtCT2.Text)
            .SetCellValue(9, 10, txtRMS.Text)
            .SetCellValue(10, 10, txtLRA.Text)
            .SetCellValue(11, 10, txtPowerSupplyVoltage.Text)

            ' If neither voltage box is checked, the cell keeps whatever the template holds; the
            ' frequency cell below follows the same rule.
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
            .SetCellValue(19, 10, txtAlarmDisplayed.Text.Trim)
            .SetCellValue(20, 10, txtActiveAlarm.Text.Trim)

            ' Configuration identity comes from the stored device entry rather than the editors,
            ' so unsaved edits in those boxes are not reported. The timing fields at column 10, by
            ' contrast, are read from the editors.
            .SetCellValue(33, 5, lstCoreCPADevice(DeviceIndex).CPA_Config.ModelNumber.ToString.Trim)
            .SetCellValue(34, 5, lstCoreCPADevice(DeviceIndex).CPA_Config.SerialNumber.ToString.Trim)
            .SetCellValue(35, 5, lstCoreCPADevice(DeviceIndex).CPA_Config.ModulePartNumber.ToString.Trim)
            .SetCellValue(36, 5, lstCoreCPADevice(DeviceIndex).CPA_Config.ModuleSerialNumber.ToString.Trim)
            .SetCellValue(37, 5, txtFirmwareVer.Text.Trim)
            .SetCellValue(38, 5, txtCommSettings.Text.Trim)
            .SetCellValue(33, 10, txtDLTWaittime.Text)
            .SetCellValue(34, 10, txtOpenCircuitAlarmDelayTime.Text)
            .SetCellValue(35, 10, txtLowVoltageTripSetPoint.Text)
            .SetCellValue(36, 10, txtShortCycling.Text)
            .SetCellValue(37, 10, txtDLTTripPoint.Text)

            ' Each grid is copied cell by cell as text into a fixed block. Grid cell (0,0) of
            ' compressor history goes to row 57, column 2; recent alarms start at row 61, column
            ' 4; alarm history starts at row 75, column 2.
            For CompressorHistoryRow = 0 To FpCompHis.Sheets(0).RowCount - 1
               For CompressorHistoryCol = 0 To FpCompHis.Sheets(0).ColumnCount - 1
                  .SetCellValue(CompressorHistoryRow + 57, CompressorHistoryCol + 2, FpCompHis.Sheets(0).GetText(CompressorHistoryRow, CompressorHistoryCol).ToString)
               Next
            Next

            For RecentAlarmRow = 0 To FpRecentAlarms.Sheets(0).RowCount - 1
               For RecentAlarmCol = 0 To FpRecentAlarms.Sheets(0).ColumnCount - 1
                  .SetCellValue(RecentAlarmRow + 61, RecentAlarmCol + 4, FpRecentAlarms.Sheets(0).GetText(RecentAlarmRow, RecentAlarmCol).ToString)
               Next
            Next
            For AlarmHistoryRow = 0 To FpAlarmHis.Sheets(0).RowCount - 1
               For AlarmHistoryCol = 0 To FpAlarmHis.Sheets(0).ColumnCount - 1
                  .SetCellValue(AlarmHistoryRow + 75, AlarmHistoryCol + 2, FpAlarmHis.Sheets(0).GetText(AlarmHistoryRow, AlarmHistoryCol).ToString)
               Next
            Next

            ' The existing file is deleted first so that Save writes a fresh file at the same
            ' path.
            If File.Exists(strFilePath) Then
               File.Delete(strFilePath)
            End If
            .Save(strFilePath)

            MessageBox.Show("File Saved Successfully", Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
         End With
      Catch ex As Exception
         ' Any exception, including a failed open or save, is logged and the success message is
         ' skipped.
         ErrorHandler.clsErrorHandler.LogError(ex)
      End Try
   End Sub

End Class
