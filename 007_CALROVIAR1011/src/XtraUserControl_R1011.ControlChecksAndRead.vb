' Handles the R1011 device page's editing and reading. It covers range checks for each numeric
' setting box, the messages shown when a check fails, the logging-type switch, a layout adjustment
' for the alarm-history area and two read entry points. Each Validating handler sets e.Cancel from
' fixed inclusive bounds. When it cancels, the DevExpress editor raises InvalidValue, and the
' paired handler here turns off the editor's own error display and shows the allowed range in a
' message box. Temperature bounds and messages depend on whether lblThermisterTemp shows Celsius
' or Fahrenheit. The read functions record the selected tab and Index in class fields around the
' device read calls, and every event handler passes exceptions to LogError instead of letting them
' escape.
Imports ErrorHandler.clsErrorHandler

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "MODULE Read Properties and Write Commmands"
    ''' <summary>
    ''' Logging Type Method
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks> 
    Private Sub rbtnLoggingType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbtnLoggingType.SelectedIndexChanged
        ' Walks the whole device list rather than stopping at the first match, so every entry
        ' whose DeviceID parses to the same integer as SelectedDeviceNo gets the new AutoLog
        ' value. Comparing parsed integers makes "01" and "1" match. If either string fails to
        ' parse, the exception leaves the loop at that entry, later entries keep their old
        ' AutoLog, and the visibility step below is skipped.
        Dim Cntr As Integer
        Try
            For Cntr = 0 To lstCoreR1011Device.Count - 1
                If Integer.Parse(lstCoreR1011Device.Item(Cntr).R1011_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    ' Index 0 turns AutoLog on, and any other index, including -1 when nothing is
                    ' selected, turns it off.
                    If rbtnLoggingType.SelectedIndex = 0 Then
                        lstCoreR1011Device.Item(Cntr).R1011_Status.AutoLog = True
                    Else
                        lstCoreR1011Device.Item(Cntr).R1011_Status.AutoLog = False
                    End If
                End If
            Next

            ' Dis/Enable Data Log Time Interval control when logging type selection changed
            If rbtnLoggingType.SelectedIndex = 0 Then
                lblDatalogTimeInterval.Visible = False
                cboDataLogTimeInterval.Visible = False
            ElseIf rbtnLoggingType.SelectedIndex = 1 Then
                lblDatalogTimeInterval.Visible = True
                cboDataLogTimeInterval.Visible = True
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adapts the alarm-history grid and layout for an R1011. The sheet is resized to 16 rows, and
    ''' rows 11 to 15 get R1011 fault names in column 0, while rows 0 to 10 keep their existing
    ''' text. It writes into FpAlarmHis.ActiveSheet directly, so the grid must already have an
    ''' active sheet when this runs.
    ''' </summary>
    Public Sub ActiveDeviceUIDesign_R1011()
        Try
            ' Change faults rows
            Dim rSheet As FarPoint.Win.Spread.SheetView = FpAlarmHis.ActiveSheet
            ' Setting RowCount first makes sure rows up to index 15 exist before SetText writes to
            ' them. Any rows past the sixteenth are removed.
            rSheet.RowCount = 16
            rSheet.SetText(11, 0, "CT Fault")
            rSheet.SetText(12, 0, "DLT Lockout")
            rSheet.SetText(13, 0, "Locked Rotor Lockout")
            rSheet.SetText(14, 0, "Missing Phase Lockout")
            rSheet.SetText(15, 0, "System Fault")
            ' Clearing the local variable leaves the sheet and its new text in place.
            rSheet = Nothing
            ' Control adjust forr alarm history group height
            If My.Computer.Screen.WorkingArea.Height >= 994 Then
                grpAlarmHistory.Anchor = AnchorStyles.Left Or AnchorStyles.Top
                grpAlarmHistory.Height = 375
            Else
                grpAlarmHistory.Height = 248
            End If
            ' The factory-settings button is shown whichever height branch ran.
            btnFactorySettings.Visible = True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Validating Min on time
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtMinONTime_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtMinOnTime.Validating
        Try
            ' Empty text leaves e.Cancel as it was, so a blank box passes. The bounds are
            ' inclusive: 0.1 and 15 pass, while 15.5 or 0.05 cancel and lead to
            ' txtMinONTime_InvalidValue. Text that cannot convert to Single throws, is logged, and
            ' also leaves e.Cancel unchanged.
            If txtMinOnTime.Text <> "" Then
                If (CType(txtMinOnTime.Text, Single) > 15) Then
                    e.Cancel = True
                ElseIf (CType(txtMinOnTime.Text, Single) < 0.1) Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Validating Min off time
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtMinOFFTime_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtMinOffTime.Validating
        Try
            ' Uses the same inclusive 0.1 to 15 range as the minimum ON time, checked as Single. A
            ' blank box or unconvertible text leaves e.Cancel unchanged.
            If txtMinOffTime.Text <> "" Then
                If (CType(txtMinOffTime.Text, Single) > 15) Then
                    e.Cancel = True
                ElseIf (CType(txtMinOffTime.Text, Single) < 0.1) Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Validating Temp Setpoint
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtTempSetPoint_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtTempSetPoint.Validating
        Try
            If txtTempSetPoint.Text <> "" Then
                ' The unit comes from the thermistor label text. With "° C" the range is -56.66 to
                ' 307.41, and with "° F" it is -70 to 585.35, both inclusive. For example, 400
                ' cancels in Celsius but passes in Fahrenheit. If the label contains neither
                ' marker, e.Cancel is left untouched and any numeric value passes.
                If lblThermisterTemp.Text.Contains("° C") = True Then
                    If (CType(txtTempSetPoint.Text, Double) > 307.41) Then
                        e.Cancel = True
                    ElseIf (CType(txtTempSetPoint.Text, Double) < -56.66) Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                ElseIf lblThermisterTemp.Text.Contains("° F") = True Then
                    If (CType(txtTempSetPoint.Text, Double) > 585.35) Then
                        e.Cancel = True
                    ElseIf (CType(txtTempSetPoint.Text, Double) < -70) Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Validating Temp Resetpoint
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtTempResetPoint_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtTempResetPoint.Validating
        Try
            If txtTempResetPoint.Text <> "" Then
                ' Uses the same unit-dependent bounds as the setpoint box, read from the same
                ' label. The resetpoint is only checked against that range and is not compared
                ' with the setpoint.
                If lblThermisterTemp.Text.Contains("° C") = True Then
                    If (CType(txtTempResetPoint.Text, Double) > 307.41) Then
                        e.Cancel = True
                    ElseIf (CType(txtTempResetPoint.Text, Double) < -56.66) Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                ElseIf lblThermisterTemp.Text.Contains("° F") = True Then
                    If (CType(txtTempResetPoint.Text, Double) > 585.35) Then
                        e.Cancel = True
                    ElseIf (CType(txtTempResetPoint.Text, Double) < -70) Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Validating Debounce time above setpoint
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtDebounceTimeAboveSetPoint_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtDebounceTimeAboveSetPoint.Validating
        Try
            If txtDebounceTimeAboveSetPoint.Text <> "" Then
                ' Accepts 0 to 255 inclusive after conversion to Single, so fractional values such
                ' as 12.5 also pass, while negative input cancels.
                If (CType(txtDebounceTimeAboveSetPoint.Text, Single) > 255) Then
                    e.Cancel = True
                ElseIf (CType(txtDebounceTimeAboveSetPoint.Text, Single) < 0) Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Validating Debounce time below setpoint
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtDebounceTimeBelowResetpoint_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtDebounceTimeBelowResetpoint.Validating
        Try
            If txtDebounceTimeBelowResetpoint.Text <> "" Then
                ' Applies the same 0 to 255 check as the above-setpoint debounce to the
                ' below-resetpoint box.
                If (CType(txtDebounceTimeBelowResetpoint.Text, Single) > 255) Then
                    e.Cancel = True
                ElseIf (CType(txtDebounceTimeBelowResetpoint.Text, Single) < 0) Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 Proportionality Coeffiecient Set Validated Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtProportionalityCoeffiecientSet_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtProportionalityCoeffiecientSet.Validating
        Try
            If txtProportionalityCoeffiecientSet.Text <> "" Then
                ' Double.Parse uses the current culture and throws on unparsable text, which is
                ' logged and leaves e.Cancel as it was. Values from 0 to 655.35 inclusive pass,
                ' and 655.36 cancels.
                If (Double.Parse(txtProportionalityCoeffiecientSet.Text) > 655.35) Then
                    e.Cancel = True
                ElseIf (Double.Parse(txtProportionalityCoeffiecientSet.Text) < 0) Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 Integral Coeffiecient Set Validated Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtIntegralCoeffiecientSet_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtIntegralCoeffiecientSet.Validating
        Try
            If txtIntegralCoeffiecientSet.Text <> "" Then
                ' Uses the same 0 to 655.35 inclusive range as the proportionality coefficient.
                If (Double.Parse(txtIntegralCoeffiecientSet.Text) > 655.35) Then
                    e.Cancel = True
                ElseIf (Double.Parse(txtIntegralCoeffiecientSet.Text) < 0) Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 Diffrential Coeffiecient Set Validated Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtDiffrentialCoeffiecientSet_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiffrentialCoeffiecientSet.Validating
        Try
            If txtDiffrentialCoeffiecientSet.Text <> "" Then
                ' The third coefficient box has the same 0 to 655.35 bounds as the other two.
                If (Double.Parse(txtDiffrentialCoeffiecientSet.Text) > 655.35) Then
                    e.Cancel = True
                ElseIf (Double.Parse(txtDiffrentialCoeffiecientSet.Text) < 0) Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 PID Sample Time Validated Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtPIDSampleTime_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtPIDSampleTime.Validating
        Try
            If txtPIDSampleTime.Text <> "" Then
                ' Accepts 1 to 50 inclusive. A value of 0.5 cancels, but a fractional value inside
                ' the range, such as 2.5, passes because the check is on a Double.
                If (Double.Parse(txtPIDSampleTime.Text) > 50) Then
                    e.Cancel = True
                ElseIf (Double.Parse(txtPIDSampleTime.Text) < 1) Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 PID Setpoint Value Validated Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtPIDSetpointValueSet_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtPIDSetpointValueSet.Validating
        Try
            If txtPIDSetpointValueSet.Text <> "" Then
                ' Uses the same unit-dependent bounds as the temperature setpoint and resetpoint,
                ' chosen from the thermistor label. With neither unit marker in the label,
                ' e.Cancel is not set.
                If lblThermisterTemp.Text.Contains("° C") = True Then
                    If (Double.Parse(txtPIDSetpointValueSet.Text) > 307.41) Then
                        e.Cancel = True
                    ElseIf (Double.Parse(txtPIDSetpointValueSet.Text) < -56.66) Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                ElseIf lblThermisterTemp.Text.Contains("° F") = True Then
                    If (Double.Parse(txtPIDSetpointValueSet.Text) > 585.35) Then
                        e.Cancel = True
                    ElseIf (Double.Parse(txtPIDSetpointValueSet.Text) < -70) Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 EXV Position For Manual Control Validated Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">System.ComponentModel.CancelEventArgs</param>
    ''' <remarks></remarks>
    Private Sub txtEXVPositionForManualControl_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtEXVPositionForManualControl.Validating
        Try
            If txtEXVPositionForManualControl.Text <> "" Then
                ' Accepts 0 to 100 inclusive, so 100.1 or -1 cancels.
                If (Double.Parse(txtEXVPositionForManualControl.Text) > 100) Then
                    e.Cancel = True
                ElseIf (Double.Parse(txtEXVPositionForManualControl.Text) < 0) Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads one R1011 device unless a write is pending. With WriteCommandInitialized set, the
    ''' function returns at once with its default False and nothing is read. For any strDevice other
    ''' than "R1011" it also returns False without reading. Otherwise the selected tab index is
    ''' stored both before and after the reads, and Index is set to iIndex before either read call
    ''' runs.
    ''' </summary>
    Public Function ReadModbus(ByRef objR1011 As clsR1011, bytDeviceNo As Byte, iIndex As Integer, strDevice As String, Optional ByRef TransmittedFrame As String = "") As Boolean
        Dim blnReadStatus As Boolean
        If WriteCommandInitialized = True Then
            Exit Function
        Else
            blnReadStatus = False
            If strDevice = "R1011" Then
                Try
                    SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
                    Index = iIndex
                    ' Both reads run in order with the same TransmittedFrame passed ByRef, so the
                    ' caller sees whatever the later call leaves in it. The returned value is the
                    ' input-register read's result, because the next assignment replaces the
                    ' status read's result. An exception in either call is logged and the function
                    ' returns False.
                    blnReadStatus = objR1011.ReadModbus_Status(bytDeviceNo, iIndex, TransmittedFrame)
                    blnReadStatus = objR1011.ReadModbusInputRegister(bytDeviceNo, iIndex, TransmittedFrame)
                    SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
                    Return blnReadStatus
                Catch ex As Exception
                    LogError(ex)
                End Try
            End If
        End If
    End Function

    ''' <summary>
    ''' Reads through the standard-Modbus object instead, and unlike ReadModbus it does not check
    ''' WriteCommandInitialized first. Index is set before the read. The third argument of
    ''' ReadInputRegister_StandardModbusR1011 is left out, so that call uses its optional default.
    ''' </summary>
    Public Function ReadModbus_StandardModbus(ByRef objR1011_StandardModbus As clsR1011_StandardModbus, bytDeviceNo As Byte, iIndex As Integer, _
                                              strDevice As String, Optional ByRef TransmittedFrame As String = "") As Boolean
        Dim blnReadStatus As Boolean = False
        Try
            Index = iIndex
            blnReadStatus = objR1011_StandardModbus.ReadInputRegister_StandardModbusR1011(bytDeviceNo, iIndex, , TransmittedFrame)
            ' Here the tab index is stored only after a read that didn't throw. On an exception
            ' the function logs it and returns False.
            SelectedTabIndex = XtraTabControl.SelectedTabPageIndex
            Return blnReadStatus
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    '''     R1011 Invalid Min on time
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtMinONTime_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtMinOnTime.InvalidValue
        Try
            ' The editor raises this event when txtMinONTime_Validating cancels. Setting
            ' ExceptionMode to Ignore stops the editor's built-in error display, so only the
            ' message box below reports the range.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("Minimum ON Time Range - 0.1 to 15 Minutes", R1011Title)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Invalid Min off time
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtMinOFFTime_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtMinOffTime.InvalidValue
        Try
            ' Paired with txtMinOFFTime_Validating, and the stated range matches its 0.1 to 15
            ' bounds.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("Minimum OFF Time Range - 0.1 to 15 Minutes", R1011Title)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Invalid Temp Setpoint
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtTempSetPoint_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtTempSetPoint.InvalidValue
        Try
            ' The message is chosen by the same label test as the validator, so the range shown
            ' matches the bounds that rejected the value. With neither unit marker in the label,
            ' no message appears.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            If lblThermisterTemp.Text.Contains("° C") = True Then
                MessageBox.Show("Temperature Setpoint Range - -56.66 to 307.41 °C", R1011Title)
            ElseIf lblThermisterTemp.Text.Contains("° F") = True Then
                MessageBox.Show("Temperature Setpoint Range - -70 to 585.35 °F", R1011Title)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Invalid Temp Resetpoint
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtTempResetPoint_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtTempResetPoint.InvalidValue
        Try
            ' Mirrors the setpoint message, because the resetpoint validator uses identical
            ' bounds.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            If lblThermisterTemp.Text.Contains("° C") = True Then
                MessageBox.Show("Temperature Resetpoint Range - -56.66 to 307.41 °C", R1011Title)
            ElseIf lblThermisterTemp.Text.Contains("° F") = True Then
                MessageBox.Show("Temperature Resetpoint Range - -70 to 585.35 °F", R1011Title)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Invalid Debounce time above setpoint
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtDebounceTimeAboveSetPoint_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDebounceTimeAboveSetPoint.InvalidValue
        Try
            ' Shown when txtDebounceTimeAboveSetPoint_Validating rejects a value outside 0 to 255.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("Debounce time above Setpoint Range - 0 to 255 Seconds", R1011Title)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    '''     R1011 Invalid Debounce time below setpoint
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtDebounceTimeBelowResetpoint_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDebounceTimeBelowResetpoint.InvalidValue
        Try
            ' Shown when txtDebounceTimeBelowResetpoint_Validating rejects a value outside the
            ' same 0 to 255 range.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("Debounce time below Reset Setpoint Range - 0 to 255 Seconds", R1011Title)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 Proportionality Coeffiecient Set Invalided Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtProportionalityCoeffiecientSet_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtProportionalityCoeffiecientSet.InvalidValue
        Try
            ' Each coefficient box has its own message, matching the 0 to 655.35 range its
            ' Validating handler enforces.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("Proportionality Coeffiecient Set Range - 0 to 655.35", R1011Title)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 Integral Coeffiecient Set Invalided Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtIntegralCoeffiecientSet_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtIntegralCoeffiecientSet.InvalidValue
        Try
            ' Matches the 0 to 655.35 bounds in txtIntegralCoeffiecientSet_Validating.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("Integral Coeffiecient Set Range - 0 to 655.35", R1011Title)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 Diffrential Coeffiecient Set Invalided Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtDiffrentialCoeffiecientSet_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDiffrentialCoeffiecientSet.InvalidValue
        Try
            ' Matches the 0 to 655.35 bounds in txtDiffrentialCoeffiecientSet_Validating.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("Diffrential Coeffiecient Set Range - 0 to 655.35", R1011Title)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 PID Sample Time Invalided Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtPIDSampleTime_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtPIDSampleTime.InvalidValue
        Try
            ' Reports the 1 to 50 range enforced by txtPIDSampleTime_Validating.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("PID Sample Time Range - 1 to 50 Seconds", R1011Title)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 PID Setpoint Value Invalided Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtPIDSetpointValueSet_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtPIDSetpointValueSet.InvalidValue
        Try
            ' Picks the Celsius or Fahrenheit range from the thermistor label, the same way
            ' txtPIDSetpointValueSet_Validating chooses its bounds.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            If lblThermisterTemp.Text.Contains("° C") = True Then
                MessageBox.Show("PID Setpoint Value Set Range - -56.66 to 307.41 °C", R1011Title)
            ElseIf lblThermisterTemp.Text.Contains("° F") = True Then
                MessageBox.Show("PID Setpoint Value Set Range - -70 to 585.35", R1011Title)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' R1011 EXV Position For Manual Contro Invalided Event
    ''' </summary>
    ''' <param name="sender">DevExpress.XtraEditors.TextEdit</param>
    ''' <param name="e">DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs</param>
    ''' <remarks></remarks> 
    Private Sub txtEXVPositionForManualControl_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtEXVPositionForManualControl.InvalidValue
        Try
            ' Reports the 0 to 100 range enforced by txtEXVPositionForManualControl_Validating.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("EXV Position for Manual Control Range - 0 to 100", R1011Title)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

End Class
