' Handles editor events for the R1011 device panel: checking a lockout box enables its count field
' and loads the count from the selected device's stored configuration, key filters limit what can
' be typed into numeric fields, and paired Validating and InvalidValue handlers keep lockout
' counts and delay times within fixed ranges. Each Validating handler sets e.Cancel when the
' parsed value falls outside its range, and the DevExpress editor then raises the matching
' InvalidValue handler, which replaces the editor's own error display with a message box stating
' the range. A tooltip handler fills the alert help button's title and body from the alarm name
' shown in txtAlarmDisplayed. Most handlers catch exceptions and pass them to
' clsErrorHandler.LogError instead of rethrowing.
Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' The checkbox controls whether the field can be edited. On checking, a blank or "0" field is
    ''' filled from the matching entry in lstCoreR1011Device, and a field the user already filled in
    ''' is kept. If no entry matches, the text is left as it was. If several entries match, the last
    ''' one in the list wins.
    ''' </summary>
    Private Sub chkLockOutonLockRotor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockOutonLockRotor.CheckedChanged
        Try
            txtLockOutonLockRotor.Enabled = chkLockOutonLockRotor.Checked
            If chkLockOutonLockRotor.Checked Then
                ' Trimming makes a whitespace-only field count as blank. "0" counts as unset
                ' because unchecking writes 0, so checking again reloads the stored value and does
                ' not keep the zero.
                If txtLockOutonLockRotor.Text.Trim = "" Or txtLockOutonLockRotor.Text.Trim = "0" Then
                    For i As Integer = 0 To lstCoreR1011Device.Count - 1
                        ' Both sides are converted with CByte before comparing, so DeviceID "7"
                        ' and SelectedDeviceNo 7 both become 7 and match. A value above 255, below
                        ' 0 or not numeric makes CByte throw, and the Catch below logs it and ends
                        ' the scan.
                        If CByte(lstCoreR1011Device(i).R1011_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                            txtLockOutonLockRotor.Text = lstCoreR1011Device(i).R1011_Config.LockOutonLockRotor
                        End If
                    Next i
                End If
            Else
                ' The integer 0 is converted to the text "0", which is the value the check above
                ' treats as unset.
                txtLockOutonLockRotor.Text = 0
            End If
        Catch ex As Exception
            ' Enabled is set before anything that can throw, so even after a logged failure the
            ' field's enabled state still matches the checkbox.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the locked-rotor handler, with one difference: the field is seeded with 1 before
    ''' the device scan.
    ''' </summary>
    Private Sub chkReversePhase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReversePhase.CheckedChanged
        Try
            txtReversePhase.Enabled = chkReversePhase.Checked
            If chkReversePhase.Checked Then
                If txtReversePhase.Text.Trim = "" Or txtReversePhase.Text.Trim = "0" Then
                    ' Seeding with 1 means a checked box never shows blank or 0 when no device in
                    ' the list matches SelectedDeviceNo. A matching device's ReversePhase value
                    ' then overwrites it.
                    txtReversePhase.Text = 1
                    For i As Integer = 0 To lstCoreR1011Device.Count - 1
                        If CByte(lstCoreR1011Device(i).R1011_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                            txtReversePhase.Text = lstCoreR1011Device(i).R1011_Config.ReversePhase
                        End If
                    Next i
                End If
            Else
                ' Unchecking stores 0, so checking again refills the field through the
                ' blank-or-"0" branch above.
                txtReversePhase.Text = 0
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the cursor for the whole user control, not only the picture, so the hand shape lasts
    ''' until MouseLeave restores the default.
    ''' </summary>
    Private Sub picAEB_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAEB.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub picAEB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAEB.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Process.Start hands the address to the shell's default handler. If no handler is available,
    ''' the exception is logged and the user sees nothing.
    ''' </summary>
    Private Sub lblWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWebsite.Click
        Try
            Process.Start("http://www.compressor-modules.example/products/electronics/Pages/Technology.aspx")
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    Private Sub lblR1011AEB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblR1011AEB.Click
        Try
            ' The PDF is looked up only in the application's startup folder. If it is not there,
            ' the click does nothing and shows no message.
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\R1011_AEB.pdf") Then
                ' Starting a document path opens it in whatever viewer is associated with .pdf. A
                ' missing association throws and is logged by the Catch.
                Process.Start(Application.StartupPath & "\R1011_AEB.pdf")
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs just before the tooltip appears, so the help text always follows the alarm currently
    ''' displayed. Text that matches no Case leaves the title and body from the last match in place.
    ''' </summary>
    Private Sub tlpAlert_BeforeShow(ByVal sender As System.Object, ByVal e As DevExpress.Utils.ToolTipControllerShowEventArgs) Handles tlpAlert.BeforeShow
        Try
            ' Lowercasing makes the match ignore case in the displayed text. Each Case label
            ' therefore has to be all lowercase and must match the alarm text character for
            ' character, spaces included.
            Select Case txtAlarmDisplayed.Text.ToLower
                Case "high discharge temperature"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: High Discharge Temperature</color>"
                    ' Sections are joined with Environment.NewLine. The leading spaces on later
                    ' lines line the numbered steps up under the Troubleshooting heading, so keep
                    ' that indentation when adding steps.
                    btnAlertHelp.ToolTip = "<b>Description:</b> Discharge temperature has exceeded maximum allowable value." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Resistance value of NTC probe is compared against a user selesctable threshold. (Steinthart-Hart equation used for curve fit.)" & Environment.NewLine & _
                        "<b>Troubleshooting:</b> 1. Possible loss of refrigerant charge." & Environment.NewLine & _
                        "                2. Blocked condenser." & Environment.NewLine & _
                        "                3. Verify that discharge valve is open." & Environment.NewLine & _
                        "                4. On low temperature scroll compressors check liquid injection."

                Case "excessive system limit trips"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Excessive System Limit Trips</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> Compressor is persistantly being tripped by limit switches." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Four consecutive compressor trips after run time of 1-15 minutes." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> 1. High head pressure." & Environment.NewLine & _
                        "                2. Condenser coil poor air circulation (dirty, blocked, damaged)." & Environment.NewLine & _
                        "                3. Condenser fan is not running." & Environment.NewLine & _
                        "                4. If low pressure switch is open: Refer to Code 3 for troubleshooting."

                Case "excessive demand cycling"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Excessive Demand Cycling</color>"
                    ' The nested lettered items use deeper indentation than the numbered steps so
                    ' they read as sub-items of step 1.
                    btnAlertHelp.ToolTip = "<b>Description:</b> Compresor is cycling an excessive number of times." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> 2 to 480 run cycles in 24 hours ending with normal Shutdown Default set at 240 run cycles." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> 1. If low pressure switch is open:" & Environment.NewLine & _
                        "                       a. Low refrigerant charge." & Environment.NewLine & _
                        "                       b. Evaporator blower is not running." & Environment.NewLine & _
                        "                       c. Evaporator coil is frozen." & Environment.NewLine & _
                        "                       d. Faulty metering device." & Environment.NewLine & _
                        "                       e. Condenser coil is dirty." & Environment.NewLine & _
                        "                       f. Liquid line restriction (filter drier blocked if present)." & Environment.NewLine & _
                        "                2. If high pressure switch is open, go to Flash Code 2 information." & Environment.NewLine & _
                        "                3. Intermittent thermostat demand signal." & Environment.NewLine & _
                        "                4. System or control board defective."

                Case "locked rotor"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Locked Rotor</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> Compressor is not able to start." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Compressor is drawing current without rotating or four consecutive compressor trips after run time of 1-15 seconds / <color=255,0,0>Current signature.</color>" & Environment.NewLine & _
                        "<b>Troubleshooting:</b> 1. Low line voltage to compressor." & Environment.NewLine & _
                        "                2. Excessive liquid refrigerant in compressor." & Environment.NewLine & _
                        "                3. Compressor bearings are seized."

                Case "open curcuit"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Open Curcuit</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> A call for cooling is present, but compressor has not run for a period of 4 hours or longer." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Demand signal is present but no compressor current for four hours." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> 1. Condensing unit power disconnect is open." & Environment.NewLine & _
                        "                2. Compressor circuit breaker or fuses are open." & Environment.NewLine & _
                        "                3. Compressor contactor has failed open." & Environment.NewLine & _
                        "                4. High pressure switch is open and requires manual reset." & Environment.NewLine & _
                        "                5. Broken supply wires or connector is not making contact." & Environment.NewLine & _
                        "                6. Unusually long compressor protector reset time due to extreme ambient temperature." & Environment.NewLine & _
                        "                7. Compressor windings are damaged."

                Case "missing phase"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Missing Phase</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> Current is absent in one phase." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Demand signal is present but current is missing in one phase." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> 1. Compressor fuse is open on one phase." & Environment.NewLine & _
                        "                2. Broken wire or connector on one phase." & Environment.NewLine & _
                        "                3. Compressor motor winding is damaged." & Environment.NewLine & _
                        "                4. Utility supply has dropped one phase."

                Case "reverse phase"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Reverse Phase</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> Compressor is wired such that it would run in reverse rotation." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Demand signal is present but current is not detected in the correct sequence." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> 1. Improper wiring. Correct order of phases in wires." & Environment.NewLine & _
                        "                2. Compressor current could be too low. Refer to specifications." & Environment.NewLine & _
                        "                3. Verify presence of all legs of power line."

                Case "welded contactor"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: welded contactor</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> A call for cooling is not present, but compressor current has been detected." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> No demand signal, but current has been detected in one or both phases." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> 1. Compressor contactor has failed closed." & Environment.NewLine & _
                        "                2. Thermostat demand signal not connected to module."

                Case "low module voltage"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Low Module voltage</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> Pilot voltage is below the threshold." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Control voltage dips below 85V for 110V or 170V for 220V." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> 1. Control circuit transformer is overloaded." & Environment.NewLine & _
                        "                2. Low line voltage to compressor (contact utility if voltage at disconnect is low)." & Environment.NewLine & _
                        "                3. Check wiring connections."

                ' This entry and the two sensor-error entries below have a single troubleshooting
                ' line with no numbering.
                Case "module communications error"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Module Communications Error</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> Module has lost communications with the system controller." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Communication lost between rack controller and module for 10 minutes or more." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> Check communications wiring."

                Case "discharge temperature sensor error"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Discharge Temperature Sensor Error</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> A problem has been detected with the Discharge Temperature probe." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Discharge Temperature Sensor Short or Open Circuit." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> Check discharge temperature sensor wiring and mounting."

                Case "current transducer error"
                    btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Current Transducer Error</color>"
                    btnAlertHelp.ToolTip = "<b>Description:</b> A problem has been detected with the Current Transducer.." & Environment.NewLine & _
                        "<b>Method Of Detection:</b> Current Transducer Sensor Short or Open Circuit." & Environment.NewLine & _
                        "<b>Troubleshooting:</b> Check Current Transducer wiring and mounting."

            End Select
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One filter serves every listed numeric field. Setting e.Handled to True discards the
    ''' keystroke before it reaches the text.
    ''' </summary>
    Private Sub txtDLTWaittime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDebounceTimeBelowResetpoint.KeyPress, txtDLTSetPoint.KeyPress, txtDebounceTimeAboveSetPoint.KeyPress, txtDLTTripPoint.KeyPress, txtTempResetPoint.KeyPress, txtTempSetPoint.KeyPress, txtMinOnTime.KeyPress, txtMinOffTime.KeyPress, txtShortCycling.KeyPress, txtDLTWaittime.KeyPress, txtOpenCircuitAlarmDelayTime.KeyPress, txtPIDSetpointValueSet.KeyPress, txtPIDSampleTime.KeyPress, txtProportionalityCoeffiecientSet.KeyPress, txtIntegralCoeffiecientSet.KeyPress, txtDiffrentialCoeffiecientSet.KeyPress, txtEXVPositionForManualControl.KeyPress
        e.Handled = IsNonNumeric(sender, e)
    End Sub
    ''' <summary>
    ''' Builds the text that would result from appending the key at the end, adds a trailing "0",
    ''' and tests it with IsNumeric. The "0" lets partial entries pass: with text "12", a "." gives
    ''' "12.0", which is numeric, so the key is accepted (the decimal character follows the current
    ''' culture). With text "12", an "a" gives "12a0", which is not numeric, so the function returns
    ''' True and the key is dropped. When no Return is reached, the function returns the Boolean
    ''' default False, which lets the key through.
    ''' </summary>
    Private Function IsNonNumeric(ByVal cont As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) As Boolean
        ' The candidate always appends at the end of the text, whatever the caret position or
        ' selection.
        If Not IsNumeric(CType(cont, Control).Text & e.KeyChar & "0") Then
            ' Backspace (Chr(8)) and minus (Chr(45)) are let through even when the candidate is
            ' not numeric. With text "-5", a second "-" gives "-5-0", which fails IsNumeric but is
            ' still accepted.
            If e.KeyChar <> Chr(8) And e.KeyChar <> Chr(45) Then
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' This field and the two lockout-count fields further down filter keys with NumericOnly, not
    ''' with the shared IsNonNumeric filter above.
    ''' </summary>
    Private Sub txtLockOutonLockRotor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLockOutonLockRotor.KeyPress
        e.Handled = NumericOnly(e.KeyChar, txtLockOutonLockRotor)
    End Sub
    Private Sub txtHighDischargeLineTemperature_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHighDischargeLineTemperature.Validating
        Try
            ' Blank text and the exact word "DISABLED" skip the range check and leave e.Cancel at
            ' its incoming value. The comparison is case-sensitive, so "disabled" reaches
            ' Int32.Parse, throws, and is rejected.
            If txtHighDischargeLineTemperature.Text <> "" And txtHighDischargeLineTemperature.Text <> "DISABLED" Then
                ' Text that Int32.Parse rejects, such as "3.5", "-" or a number too large for
                ' Int32, throws; the Catch logs it and sets e.Cancel. Accepted range is 2 to 6
                ' inclusive; the message in
                ' txtHighDischargeLineTemperature_InvalidValue quotes the same limits, so change
                ' both together.
                If Int32.Parse(txtHighDischargeLineTemperature.Text) > 6 Then
                    e.Cancel = True
                Else
                    If Int32.Parse(txtHighDischargeLineTemperature.Text) < 2 Then
                        e.Cancel = True
                    Else
                        ' Clearing Cancel explicitly lets focus leave once an in-range value
                        ' replaces an earlier rejected one. For example, "7" and "1" are rejected,
                        ' while "4" passes.
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            ' A parse failure also cancels, so non-numeric text raises InvalidValue and shows the
            ' same range message as an out-of-range number.
            e.Cancel = True
        End Try
    End Sub
    ''' <summary>
    ''' ExceptionMode.Ignore turns off the editor's built-in error display, so the message box below
    ''' is the only feedback. R1011Title supplies its caption.
    ''' </summary>
    Private Sub txtHighDischargeLineTemperature_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtHighDischargeLineTemperature.InvalidValue
        Try
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("High Discharge Line Temperature - Number of Events to Lockout should be between 2 and 6.", R1011Title)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    Private Sub txtHighDischargeLineTemperature_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHighDischargeLineTemperature.KeyPress
        Try
            ' Wrapped in Try so an exception from NumericOnly is logged and does not escape the
            ' key event.
            e.Handled = NumericOnly(e.KeyChar, txtHighDischargeLineTemperature)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub txtMissingPhase_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMissingPhase.Validating
        Try
            ' Like the other count fields, blank and exact "DISABLED" are exempt. For example, "1"
            ' and "10" pass, while "0" and "11" are rejected.
            If txtMissingPhase.Text <> "" And txtMissingPhase.Text <> "DISABLED" Then
                ' Accepted range is 1 to 10 inclusive, matching the message in
                ' txtMissingPhase_InvalidValue. Unparseable text is logged and rejected, as for
                ' the discharge-temperature count.
                If Int32.Parse(txtMissingPhase.Text) > 10 Then
                    e.Cancel = True
                Else
                    If Int32.Parse(txtMissingPhase.Text) < 1 Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            e.Cancel = True
        End Try
    End Sub
    Private Sub txtMissingPhase_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtMissingPhase.InvalidValue
        Try
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            ' The range in this message has to match the bounds checked in
            ' txtMissingPhase_Validating.
            MessageBox.Show("Missing Phase - Number of Events to Lockout should be between 1 and 10.", R1011Title)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    Private Sub txtMissingPhase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMissingPhase.KeyPress
        Try
            e.Handled = NumericOnly(e.KeyChar, txtMissingPhase)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Accepts 2 to 10 inclusive, matching the message in txtLockOutonLockRotor_InvalidValue. For
    ''' example, "10" passes, while "11" and "1" are rejected. The "0" that unchecking the lockout
    ''' box writes would also fall below this range if validated. Blank and exact "DISABLED" are
    ''' exempt, and unparseable text is logged and rejected.
    ''' </summary>
    Private Sub txtLockOutonLockRotor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLockOutonLockRotor.Validating
        Try
            If txtLockOutonLockRotor.Text <> "" And txtLockOutonLockRotor.Text <> "DISABLED" Then
                If Int32.Parse(txtLockOutonLockRotor.Text) > 10 Then
                    e.Cancel = True
                Else
                    If Int32.Parse(txtLockOutonLockRotor.Text) < 2 Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            ' Any parse exception leaves Cancel set, so focus stays in the field until valid text
            ' is entered.
            e.Cancel = True
        End Try
    End Sub
    Private Sub txtLockOutonLockRotor_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtLockOutonLockRotor.InvalidValue
        Try
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            ' Keep these bounds in step with the checks in txtLockOutonLockRotor_Validating.
            MessageBox.Show("Locked Rotor - Number of Events to Lockout should be between 2 and 10.", R1011Title)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Accepts 10 to 40 inclusive, in minutes according to the message below. Unlike the count
    ''' fields, only blank text is exempt, so "DISABLED" fails to parse and is rejected. For
    ''' example, "9" and "41" are rejected, while "10" and "40" pass.
    ''' </summary>
    Private Sub txtDLTWaittime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDLTWaittime.Validating
        Try
            If txtDLTWaittime.Text <> "" Then
                If Int32.Parse(txtDLTWaittime.Text) > 40 Then
                    e.Cancel = True
                Else
                    If Int32.Parse(txtDLTWaittime.Text) < 10 Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            e.Cancel = True
        End Try
    End Sub
    Private Sub txtDLTWaittime_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDLTWaittime.InvalidValue
        Try
            ' The range in this message has to match the bounds in txtDLTWaittime_Validating.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            MessageBox.Show("Severe Alert OFF Time Range - 10 to 40 minutes.", R1011Title)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Accepts 180 to 360 inclusive, in minutes according to the message below. Only blank text
    ''' skips the check. For example, "240" passes, while "179" and "361" are rejected. Text too
    ''' large for Int32 throws and is rejected through the Catch.
    ''' </summary>
    Private Sub txtOpenCircuitAlarmDelayTime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOpenCircuitAlarmDelayTime.Validating
        Try
            If txtOpenCircuitAlarmDelayTime.Text <> "" Then
                If Int32.Parse(txtOpenCircuitAlarmDelayTime.Text) > 360 Then
                    e.Cancel = True
                Else
                    If Int32.Parse(txtOpenCircuitAlarmDelayTime.Text) < 180 Then
                        e.Cancel = True
                    Else
                        e.Cancel = False
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            e.Cancel = True
        End Try
    End Sub
    Private Sub txtOpenCircuitAlarmDelayTime_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtOpenCircuitAlarmDelayTime.InvalidValue
        Try
            ' Suppresses the editor's default error display, so the message box is the only
            ' feedback.
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
            ' The range in this message has to match the bounds in
            ' txtOpenCircuitAlarmDelayTime_Validating.
            MessageBox.Show("Open Circuit Warning Delay Time Range - 180 to 360 minutes.", R1011Title)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

End Class
