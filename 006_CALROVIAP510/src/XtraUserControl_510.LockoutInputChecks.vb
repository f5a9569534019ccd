' Handlers for the lockout and alert controls of a device settings screen, branching on
' SelectedDevice ("P510" or "CPA"). Checkbox handlers enable their linked text box and, when it is
' blank or zero, fill it from the matching entry in lstCoreP510Device. Key-press handlers filter
' typing. Validating handlers enforce numeric ranges, and their paired InvalidValue handlers tell
' the user the allowed range, so each pair must agree on the same limits. The remaining handlers
' show alarm help in a tooltip, change the cursor over a picture, and open a product page or a
' local PDF.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports System.Drawing.Image
Imports DevExpress.XtraEditors.Repository


Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Only the P510 branch does any work. Checking the box enables the text box and, if it holds
    ''' nothing useful, loads the stored setting; unchecking writes 0 as the disabled value.
    ''' </summary>
    Private Sub chkLockOutonLockRotor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkLockOutonLockRotor.CheckedChanged
        If SelectedDevice = "P510" Then
            txtLockOutonLockRotor.Enabled = chkLockOutonLockRotor.Checked

            If chkLockOutonLockRotor.Checked = True Then
                ' A blank box or "0" means nothing has been entered yet, so the configured value
                ' is loaded. Any other entry is left alone, so re-checking the box keeps what the
                ' user typed.
                If txtLockOutonLockRotor.Text.Trim() = "" Or txtLockOutonLockRotor.Text.Trim() = "0" Then
                    ' The loop does not stop at the first match, so if several entries share the
                    ' selected device number, the last one wins. If none match, the box keeps its
                    ' current text.
                    For index As Integer = 0 To lstCoreP510Device.Count - 1
                        ' Both sides are converted with CByte before comparing, so IDs compare by
                        ' number rather than as text. CByte raises an overflow error for values
                        ' outside 0 to 255.
                        If CByte(lstCoreP510Device.Item(index).P510_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                            txtLockOutonLockRotor.Text = lstCoreP510Device.Item(index).P510_Config.LockOutonLockRotor
                        End If
                    Next
                End If
            Else
                ' The integer is converted implicitly to the string "0". The box was disabled just
                ' above, so the user cannot focus it to edit this value.
                txtLockOutonLockRotor.Text = 0 '-- Disabled
            End If
        ElseIf SelectedDevice = "CPA" Then

        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the lock-rotor checkbox, but first writes a default before
    ''' looking up the device's stored ReversePhase value.
    ''' </summary>
    Private Sub chkReversePhase_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkReversePhase.CheckedChanged
        If SelectedDevice = "P510" Then
            txtReversePhase.Enabled = chkReversePhase.Checked

            If chkReversePhase.Checked = True Then
                If txtReversePhase.Text.Trim() = "" Or txtReversePhase.Text.Trim() = "0" Then
                    ' This 1 remains only when no entry in lstCoreP510Device matches
                    ' SelectedDeviceNo. Otherwise the loop below overwrites it with the configured
                    ' value.
                    txtReversePhase.Text = 1 '-- Enabled

                    For index As Integer = 0 To lstCoreP510Device.Count - 1
                        ' Uses the same byte-wise device match as the lock-rotor handler; again
                        ' the last matching entry's value is the one kept.
                        If CByte(lstCoreP510Device.Item(index).P510_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                            txtReversePhase.Text = lstCoreP510Device.Item(index).P510_Config.ReversePhase
                        End If
                    Next
                End If
            Else
                ' Unchecking always forces 0, whatever was typed, so the stored setting reads as
                ' disabled.
                txtReversePhase.Text = 0 '-- Disable
            End If
        ElseIf SelectedDevice = "CPA" Then

        End If
    End Sub


    ''' <summary>
    ''' Sets the cursor on the whole user control, not only on the picture, so the hand shows while
    ''' hovering. MouseLeave below restores it.
    ''' </summary>
    Private Sub picAEB_MouseHover(sender As Object, e As System.EventArgs) Handles picAEB.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Resets the control's cursor to the default, undoing the hover handler above.
    ''' </summary>
    Private Sub picAEB_MouseLeave(sender As Object, e As System.EventArgs) Handles picAEB.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the product page for the selected device type with Process.Start, which hands the URL
    ''' to the system's default handler. Any other device value does nothing.
    ''' </summary>
    Private Sub lblWebsite_Click(sender As System.Object, e As System.EventArgs) Handles lblWebsite.Click

        If SelectedDevice = "P510" Then
            Process.Start("http://www.vendor-products.example/en-US/products/compressor-electronics/p510-module.aspx")
        ElseIf SelectedDevice = "CPA" Then
            Process.Start("http://www.vendor-products.example/en-us/products/compressor-electronics/cpa-module.aspx")
        End If

    End Sub

    ''' <summary>
    ''' Opens a device-specific PDF expected in the application's startup folder. If the file is
    ''' absent, nothing happens and no message is shown.
    ''' </summary>
    Private Sub lblP510AEB_Click(sender As System.Object, e As System.EventArgs) Handles lblP510AEB.Click
        If SelectedDevice = "P510" Then
            ' Checking for the file first avoids the exception Process.Start would raise for a
            ' missing path.
            If (My.Computer.FileSystem.FileExists(Application.StartupPath & "\P510_AEB.pdf")) Then
                Process.Start(Application.StartupPath & "\P510_AEB.pdf")
            End If
        ElseIf SelectedDevice = "CPA" Then
            If (My.Computer.FileSystem.FileExists(Application.StartupPath & "\CPA_AEB.pdf")) Then
                Process.Start(Application.StartupPath & "\CPA_AEB.pdf")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs just before the alert tooltip appears and fills btnAlertHelp's title and text from the
    ''' alarm name shown in txtAlarmDisplayed. If the text matches no case, the button keeps
    ''' whatever tooltip it had before.
    ''' </summary>
    Private Sub tlpAlert_BeforeShow(sender As Object, e As DevExpress.Utils.ToolTipControllerShowEventArgs) Handles tlpAlert.BeforeShow
        ' Lowercasing makes the match case-insensitive. The label must still match a case string
        ' exactly, spelling and spacing included, after lowercasing.
        Select Case txtAlarmDisplayed.Text.ToLower
            Case "high discharge temperature"
                ' The title and body use the tooltip's HTML-like markup, <color=r,g,b> and <b>, so
                ' the title shows in red and the section headings in bold.
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: High Discharge Temperature</color>"
                ' The body is one string joined with Environment.NewLine. The troubleshooting
                ' items are aligned with literal spaces rather than markup, so editing them means
                ' keeping that padding.
                btnAlertHelp.ToolTip = "<b>Description:</b> Discharge temperature has exceeded maximum allowable value." & _
                    Environment.NewLine & "<b>Method Of Detection:</b> Resistance value of NTC probe is compared against a user selesctable threshold. (Steinthart-Hart equation used for curve fit.)" & _
                           Environment.NewLine & "<b>Troubleshooting:</b> 1. Possible loss of refrigerant charge." & _
                           Environment.NewLine & "                2. Blocked condenser." & _
                           Environment.NewLine & "                3. Verify that discharge valve is open." & _
                           Environment.NewLine & "                4. On low temperature scroll compressors check liquid injection."
            ' Help text for the repeated-trip alarm.
            Case "excessive system limit trips"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Excessive System Limit Trips</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> Compressor is persistantly being tripped by limit switches." & _
                    Environment.NewLine & "<b>Method Of Detection:</b> Four consecutive compressor trips after run time of 1-15 minutes." & _
                           Environment.NewLine & "<b>Troubleshooting:</b> 1. High head pressure." & _
                           Environment.NewLine & "                2. Condenser coil poor air circulation (dirty, blocked, damaged)." & _
                           Environment.NewLine & "                3. Condenser fan is not running." & _
                           Environment.NewLine & "                4. If low pressure switch is open: Refer to Code 3 for troubleshooting."
            ' Help text for the cycling alarm. The detection range it quotes, 2 to 480 cycles,
            ' matches the limits enforced in txtShortCycling_Validating.
            Case "excessive demand cycling"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Excessive Demand Cycling</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> Compresor is cycling an excessive number of times." & _
                    Environment.NewLine & "<b>Method Of Detection:</b> 2 to 480 run cycles in 24 hours ending with normal Shutdown Default set at 240 run cycles." & _
                           Environment.NewLine & "<b>Troubleshooting:</b> 1. If low pressure switch is open:" & _
                           Environment.NewLine & "                       a. Low refrigerant charge." & _
                           Environment.NewLine & "                       b. Evaporator blower is not running." & _
                           Environment.NewLine & "                       c. Evaporator coil is frozen." & _
                           Environment.NewLine & "                       d. Faulty metering device." & _
                           Environment.NewLine & "                       e. Condenser coil is dirty." & _
                           Environment.NewLine & "                       f. Liquid line restriction (filter drier blocked if present)." & _
                           Environment.NewLine & "                2. If high pressure switch is open, go to Flash Code 2 information." & _
                           Environment.NewLine & "                3. Intermittent thermostat demand signal." & _
                           Environment.NewLine & "                4. System or control board defective."
            ' Help text for the locked-rotor alarm. The trailing phrase is also colored red inside
            ' the body.
            Case "locked rotor"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Locked Rotor</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> Compressor is not able to start." & _
                    Environment.NewLine & "<b>Method Of Detection:</b> Compressor is drawing current without rotating or four consecutive compressor trips after run time of 1-15 seconds / <color=255,0,0>Current signature.</color>" & _
                           Environment.NewLine & "<b>Troubleshooting:</b> 1. Low line voltage to compressor." & _
                           Environment.NewLine & "                2. Excessive liquid refrigerant in compressor." & _
                           Environment.NewLine & "                3. Compressor bearings are seized."
            ' This case key must equal the lowercased alarm text exactly as the label spells it.
            Case "open curcuit"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Open Curcuit</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> A call for cooling is present, but compressor has not run for a period of 4 hours or longer." & _
                    Environment.NewLine & "<b>Method Of Detection:</b> Demand signal is present but no compressor current for four hours." & _
                           Environment.NewLine & "<b>Troubleshooting:</b> 1. Condensing unit power disconnect is open." & _
                           Environment.NewLine & "                2. Compressor circuit breaker or fuses are open." & _
                           Environment.NewLine & "                3. Compressor contactor has failed open." & _
                           Environment.NewLine & "                4. High pressure switch is open and requires manual reset." & _
                           Environment.NewLine & "                5. Broken supply wires or connector is not making contact." & _
                           Environment.NewLine & "                6. Unusually long compressor protector reset time due to extreme ambient temperature." & _
                           Environment.NewLine & "                7. Compressor windings are damaged."
            ' Help text for a single absent phase.
            Case "missing phase"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Missing Phase</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> Current is absent in one phase." & _
                    Environment.NewLine & "<b>Method Of Detection:</b> Demand signal is present but current is missing in one phase." & _
                           Environment.NewLine & "<b>Troubleshooting:</b> 1. Compressor fuse is open on one phase." & _
                           Environment.NewLine & "                2. Broken wire or connector on one phase." & _
                           Environment.NewLine & "                3. Compressor motor winding is damaged." & _
                           Environment.NewLine & "                4. Utility supply has dropped one phase."
            ' Help text for wrong phase order.
            Case "reverse phase"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Reverse Phase</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> Compressor is wired such that it would run in reverse rotation." & _
                    Environment.NewLine & "<b>Method Of Detection:</b> Demand signal is present but current is not detected in the correct sequence." & _
                           Environment.NewLine & "<b>Troubleshooting:</b> 1. Improper wiring. Correct order of phases in wires." & _
                           Environment.NewLine & "                2. Compressor current could be too low. Refer to specifications." & _
                           Environment.NewLine & "                3. Verify presence of all legs of power line."
            ' Help text for current detected with no demand signal. Unlike the other titles, this
            ' one is written in lowercase.
            Case "welded contactor"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: welded contactor</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> A call for cooling is not present, but compressor current has been detected." & _
                       Environment.NewLine & "<b>Method Of Detection:</b> No demand signal, but current has been detected in one or both phases." & _
                              Environment.NewLine & "<b>Troubleshooting:</b> 1. Compressor contactor has failed closed." & _
                              Environment.NewLine & "                2. Thermostat demand signal not connected to module."
            ' Help text for low control voltage.
            Case "low module voltage"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Low Module voltage</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> Pilot voltage is below the threshold." & _
                       Environment.NewLine & "<b>Method Of Detection:</b> Control voltage dips below 85V for 110V or 170V for 220V." & _
                              Environment.NewLine & "<b>Troubleshooting:</b> 1. Control circuit transformer is overloaded." & _
                              Environment.NewLine & "                2. Low line voltage to compressor (contact utility if voltage at disconnect is low)." & _
                              Environment.NewLine & "                3. Check wiring connections."
            ' Help text for lost controller communication. It has a single troubleshooting line
            ' with no numbered list.
            Case "module communications error"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Module Communications Error</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> Module has lost communications with the system controller." & _
                       Environment.NewLine & "<b>Method Of Detection:</b> Communication lost between rack controller and module for 10 minutes or more." & _
                              Environment.NewLine & "<b>Troubleshooting:</b> Check communications wiring."
            ' Help text for a faulty discharge temperature probe.
            Case "discharge temperature sensor error"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Discharge Temperature Sensor Error</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> A problem has been detected with the Discharge Temperature probe." & _
                       Environment.NewLine & "<b>Method Of Detection:</b> Discharge Temperature Sensor Short or Open Circuit." & _
                              Environment.NewLine & "<b>Troubleshooting:</b> Check discharge temperature sensor wiring and mounting."
            ' Help text for a faulty current transducer.
            Case "current transducer error"
                btnAlertHelp.ToolTipTitle = "<color=255,0,0>Alert: Current Transducer Error</color>"
                btnAlertHelp.ToolTip = "<b>Description:</b> A problem has been detected with the Current Transducer.." & _
                       Environment.NewLine & "<b>Method Of Detection:</b> Current Transducer Sensor Short or Open Circuit." & _
                              Environment.NewLine & "<b>Troubleshooting:</b> Check Current Transducer wiring and mounting."
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves five text boxes, so it relies on sender rather than a named control.
    ''' Setting Handled to True throws the key away before it reaches the box.
    ''' </summary>
    Private Sub txtDLTWaittime_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLTTripPoint.KeyPress, txtDLTWaittime.KeyPress, txtDLTSetPoint.KeyPress, txtShortCycling.KeyPress, txtOpenCircuitAlarmDelayTime.KeyPress
        e.Handled = IsNonNumeric(sender, e)
    End Sub
    ''' <summary>
    ''' Reports whether a key press would make the text non-numeric. The key is treated as if typed
    ''' at the end, regardless of caret position or selection.
    ''' </summary>
    Private Overloads Function IsNonNumeric(ByVal cont As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) As Boolean
        IsNonNumeric = False
        ' A "0" is appended so partial numbers pass the test. For example, text "12" plus "."
        ' gives "12.0", which is numeric, so the key is allowed; "12" plus "a" gives "12a0", which
        ' is rejected.
        If Not IsNumeric(DirectCast(cont, Control).Text & e.KeyChar & "0") Then
            ' Backspace would fail the numeric test, so it is let through explicitly so the user
            ' can still delete characters.
            If e.KeyChar <> ChrW(Keys.Back) Then
                IsNonNumeric = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Delegates the key filter to NumericOnly, passing the key and this editor.
    ''' </summary>
    Private Sub txtLockOutonLockRotor_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLockOutonLockRotor.KeyPress
        e.Handled = NumericOnly(e.KeyChar, txtLockOutonLockRotor)
    End Sub

    ''' <summary>
    ''' Accepts a whole number from 2 to 6. An empty box or the literal "DISABLED" skips the check
    ''' and leaves Cancel unchanged, so focus can leave.
    ''' </summary>
    Private Sub txtHighDischargeLineTemperature_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtHighDischargeLineTemperature.Validating
        If txtHighDischargeLineTemperature.Text <> "" And txtHighDischargeLineTemperature.Text <> "DISABLED" Then
            Dim events As Integer
            ' TryParse rejects text such as "abc" or "3.5", and the value is then cancelled. For
            ' example, "8" passes parsing but fails the upper limit, while "4" is accepted.
            If Not Integer.TryParse(txtHighDischargeLineTemperature.Text, events) Then
                e.Cancel = True
            ElseIf events > 6 Then
                e.Cancel = True
            ElseIf events < 2 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs after the Validating handler cancels. It picks a caption for the selected device type;
    ''' any other value leaves the caption empty.
    ''' </summary>
    Private Sub txtHighDischargeLineTemperature_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtHighDischargeLineTemperature.InvalidValue
        Dim val As String = ""
        If SelectedDevice = "CPA" Then
            val = CPATitle
        ElseIf SelectedDevice = "P510" Then
            val = P510Title
        End If
        ' ExceptionMode.Ignore stops the editor from showing its own error, so only the message
        ' box below is shown.
        e.ExceptionMode = ExceptionMode.Ignore
        ' The 2 and 6 in this message must stay in step with the limits in the Validating handler
        ' above.
        MessageBox.Show("High Discharge Line Temperature - Number of Events to Lockout should be between 2 and 6.", val)
    End Sub
    ''' <summary>
    ''' Same key filter as the lock-rotor box.
    ''' </summary>
    Private Sub txtHighDischargeLineTemperature_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHighDischargeLineTemperature.KeyPress
        e.Handled = NumericOnly(e.KeyChar, txtHighDischargeLineTemperature)
    End Sub

    ''' <summary>
    ''' Accepts 1 to 10 events. Here 1 is valid, unlike the other event counts, which start at 2.
    ''' Empty and "DISABLED" are not checked.
    ''' </summary>
    Private Sub txtMissingPhase_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtMissingPhase.Validating
        If txtMissingPhase.Text <> "" And txtMissingPhase.Text <> "DISABLED" Then
            Dim events As Integer
            ' For example, "0" parses but fails the lower limit, "11" fails the upper limit, and
            ' "10" is accepted.
            If Not Integer.TryParse(txtMissingPhase.Text, events) Then
                e.Cancel = True
            ElseIf events > 10 Then
                e.Cancel = True
            ElseIf events < 1 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the 1-to-10 range under the device caption, after the editor's own error display is
    ''' suppressed.
    ''' </summary>
    Private Sub txtMissingPhase_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtMissingPhase.InvalidValue
        Dim val As String = ""
        If SelectedDevice = "CPA" Then
            val = CPATitle
        ElseIf SelectedDevice = "P510" Then
            val = P510Title
        End If
        e.ExceptionMode = ExceptionMode.Ignore
        MessageBox.Show("Missing Phase - Number of Events to Lockout should be between 1 and 10.", val)
    End Sub
    ''' <summary>
    ''' Typing is filtered through NumericOnly for this box.
    ''' </summary>
    Private Sub txtMissingPhase_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMissingPhase.KeyPress
        e.Handled = NumericOnly(e.KeyChar, txtMissingPhase)
    End Sub

    ''' <summary>
    ''' Accepts 2 to 10 events, skipping empty and "DISABLED". The checkbox handler writes "0" when
    ''' disabling, but the box is disabled at that point and so cannot take focus to be validated.
    ''' </summary>
    Private Sub txtLockOutonLockRotor_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtLockOutonLockRotor.Validating
        If txtLockOutonLockRotor.Text <> "" And txtLockOutonLockRotor.Text <> "DISABLED" Then
            Dim events As Integer
            If Not Integer.TryParse(txtLockOutonLockRotor.Text, events) Then
                e.Cancel = True
            ElseIf events > 10 Then
                e.Cancel = True
            ElseIf events < 2 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The 2 and 10 in the message must match the limits in the Validating handler above.
    ''' </summary>
    Private Sub txtLockOutonLockRotor_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtLockOutonLockRotor.InvalidValue
        Dim val As String = ""
        If SelectedDevice = "CPA" Then
            val = CPATitle
        ElseIf SelectedDevice = "P510" Then
            val = P510Title
        End If
        e.ExceptionMode = ExceptionMode.Ignore
        MessageBox.Show("Locked Rotor - Number of Events to Lockout should be between 2 and 10.", val)
    End Sub

    ''' <summary>
    ''' Accepts 10 to 40 minutes. Only an empty box is exempt; there is no "DISABLED" exemption
    ''' here. Typing is filtered by the shared five-box key handler.
    ''' </summary>
    Private Sub txtDLTWaittime_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtDLTWaittime.Validating
        If txtDLTWaittime.Text <> "" Then
            Dim waitTime As Integer
            ' For example, "5" fails the lower limit, "45" fails the upper limit, and "25" is
            ' accepted.
            If Not Integer.TryParse(txtDLTWaittime.Text, waitTime) Then
                e.Cancel = True
            ElseIf waitTime > 40 Then
                e.Cancel = True
            ElseIf waitTime < 10 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the 10-to-40 minute range; the caption depends on the device type.
    ''' </summary>
    Private Sub txtDLTWaittime_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDLTWaittime.InvalidValue
        Dim val As String = ""
        If SelectedDevice = "CPA" Then
            val = CPATitle
        ElseIf SelectedDevice = "P510" Then
            val = P510Title
        End If
        e.ExceptionMode = ExceptionMode.Ignore
        MessageBox.Show("Severe Alert OFF Time Range - 10 to 40 minutes.", val)
    End Sub

    ''' <summary>
    ''' The allowed range depends on the device: P510 allows 180 to 360 minutes, CPA allows 90 to
    ''' 180. For any other device value, Cancel is not set at all.
    ''' </summary>
    Private Sub txtOpenCircuitAlarmDelayTime_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtOpenCircuitAlarmDelayTime.Validating
        If txtOpenCircuitAlarmDelayTime.Text <> "" Then
            Dim delayTime As Integer
            If SelectedDevice = "P510" Then
                ' For example, 200 is valid on P510 but would be rejected on CPA, while 120 is the
                ' reverse.
                If Not Integer.TryParse(txtOpenCircuitAlarmDelayTime.Text, delayTime) Then
                    e.Cancel = True
                ElseIf delayTime > 360 Then
                    e.Cancel = True
                ElseIf delayTime < 180 Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            ElseIf SelectedDevice = "CPA" Then
                ' The CPA branch repeats the same parse-then-range sequence with its own limits.
                If Not Integer.TryParse(txtOpenCircuitAlarmDelayTime.Text, delayTime) Then
                    e.Cancel = True
                ElseIf delayTime > 180 Then
                    e.Cancel = True
                ElseIf delayTime < 90 Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both the message and the caption depend on the device type, matching the two ranges in the
    ''' Validating handler. Any other device shows no message.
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
    ''' Accepts 2 to 480 starts per 24 hours, the same range quoted in the cycling alarm's tooltip.
    ''' An empty box is exempt.
    ''' </summary>
    Private Sub txtShortCycling_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtShortCycling.Validating
        If txtShortCycling.Text <> "" Then
            Dim cycles As Integer
            ' For example, "1" is rejected, "481" is rejected, and "240" is accepted.
            If Not Integer.TryParse(txtShortCycling.Text, cycles) Then
                e.Cancel = True
            ElseIf cycles > 480 Then
                e.Cancel = True
            ElseIf cycles < 2 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The range in this message must stay in step with the Validating handler above it.
    ''' </summary>
    Private Sub txtShortCycling_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtShortCycling.InvalidValue
        Dim val As String = ""
        If SelectedDevice = "CPA" Then
            val = CPATitle
        ElseIf SelectedDevice = "P510" Then
            val = P510Title
        End If
        e.ExceptionMode = ExceptionMode.Ignore
        MessageBox.Show("Short Cycling Range - 2 to 480 Compressor Starts per 24 hours.", val)
    End Sub

End Class
