' Handles the lockout-count, date and identification inputs on the configuration screen, fills
' that screen from the device list, and drives periodic data logging. Each lockout field pairs a
' KeyPress filter through mdlCPACommon.NumericOnly with a Validating range check that cancels on
' bad text and an InvalidValue handler that shows the range message. DisplayConfigInfo finds the
' entry in lstCoreCPADevice whose DeviceID equals SelectedDeviceNo and writes its values into the
' text boxes. It then ticks or unticks the matching check boxes, which runs the CheckedChanged
' handlers here. TimerForDataLogging_Tick walks the same list to auto-save, produce the nightly
' report, and start or cancel the shared background worker.
Imports DevExpress.XtraEditors.DXErrorProvider
Imports CALROVIA.CPA.mdlCPACommon

Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Variables"

    ' Variable used to control the 24 hours report Generation.

#End Region

#Region "CheckBoxEvents"

    ''' <summary>
    ''' Ticking enables the field. If the field is empty or "0", it is seeded with 1 and then with
    ''' the stored ReversePhase of the device whose DeviceID matches SelectedDeviceNo; with no match
    ''' the 1 stays. Any other text already in the field is kept. Unticking disables and clears the
    ''' field. DisplayConfigInfo writes the text before it sets Checked, so a stored value of 1 to
    ''' 10 survives the tick.
    ''' </summary>
    Private Sub chkReversePhaseForCPA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReversePhaseForCPA.CheckedChanged

        txtReversePhaseForCPA.Enabled = chkReversePhaseForCPA.Checked

        If chkReversePhaseForCPA.Checked Then

            If txtReversePhaseForCPA.Text.Trim = "" Or txtReversePhaseForCPA.Text.Trim = "0" Then
                txtReversePhaseForCPA.Text = 1
                For iCounter As Integer = 0 To lstCoreCPADevice.Count - 1
                    ' The loop does not stop at a match, so with duplicate DeviceIDs the last one
                    ' wins. CByte throws for text that is not numeric or that falls outside 0 to
                    ' 255.
                    If CByte(lstCoreCPADevice.Item(iCounter).CPA_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                        txtReversePhaseForCPA.Text = lstCoreCPADevice.Item(iCounter).CPA_Config.ReversePhase
                    End If
                Next
            End If
        Else
            ' Because of this clear, a ticked box that DisplayConfigInfo unticks for a stored 12
            ' ends up with empty text instead of 12.
            txtReversePhaseForCPA.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as chkReversePhaseForCPA_CheckedChanged, seeded from the matching device's
    ''' SystemPressureTrip. DisplayConfigInfo ticks this box only for 2 to 10. A stored 1 therefore
    ''' leaves it unticked, and if the box was ticked, this handler blanks the text.
    ''' </summary>
    Private Sub chkSystemTrpForCPA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSystemTrpForCPA.CheckedChanged

        txtSystemTripForCPA.Enabled = chkSystemTrpForCPA.Checked

        If chkSystemTrpForCPA.Checked Then

            If txtSystemTripForCPA.Text.Trim = "" Or txtSystemTripForCPA.Text.Trim = "0" Then
                txtSystemTripForCPA.Text = 1
                For iCounter As Integer = 0 To lstCoreCPADevice.Count - 1
                    If CByte(lstCoreCPADevice.Item(iCounter).CPA_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                        txtSystemTripForCPA.Text = lstCoreCPADevice.Item(iCounter).CPA_Config.SystemPressureTrip
                    End If
                Next
            End If
        Else
            txtSystemTripForCPA.Text = ""
        End If

    End Sub

#End Region

#Region "TextBoxInputValueKeyPress"

#Region "Checked Edit for txtHighDischargeLineTemperatureForCPA"

    Private Sub txtHighDischargeLineTemperatureForCPA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHighDischargeLineTemperatureForCPA.KeyPress
        ' A True return from NumericOnly marks the key as handled, so it never reaches the editor.
        ' All five lockout-count fields use this same filter.
        e.Handled = mdlCPACommon.NumericOnly(e.KeyChar, txtHighDischargeLineTemperatureForCPA)
    End Sub

    ''' <summary>
    ''' Raised after the Validating handler below cancels. Setting Ignore keeps the editor from
    ''' showing an error of its own, and the message box states the 2 to 6 range that the check
    ''' enforces.
    ''' </summary>
    Private Sub txtHighDischargeLineTemperatureForCPA_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtHighDischargeLineTemperatureForCPA.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("High Discharge Line Temperature - Number of Events to Lockout should be between 2 and 6.", CPATitle)
    End Sub

    ''' <summary>
    ''' Empty and "DISABLED" skip the check. Text that is not an Integer, or a value outside 2 to
    ''' 6, cancels, which raises InvalidValue.
    ''' </summary>
    Private Sub txtHighDischargeLineTemperatureForCPA_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHighDischargeLineTemperatureForCPA.Validating
        ' Worked cases: "4" passes; "7", "1" and "-3" cancel; text too long for an Integer fails
        ' TryParse and cancels. When the outer test is false, e.Cancel is left as it arrived.
        If txtHighDischargeLineTemperatureForCPA.Text <> "" And txtHighDischargeLineTemperatureForCPA.Text <> "DISABLED" Then
            If Not Integer.TryParse(txtHighDischargeLineTemperatureForCPA.Text, Nothing) OrElse Integer.Parse(txtHighDischargeLineTemperatureForCPA.Text) > 6 Then
                e.Cancel = True
            ElseIf Integer.Parse(txtHighDischargeLineTemperatureForCPA.Text) < 2 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub

#End Region

#Region "Checked Edit for txtSystemTripForCPA"

    Private Sub txtSystemTripForCPA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSystemTripForCPA.KeyPress
        e.Handled = mdlCPACommon.NumericOnly(e.KeyChar, txtSystemTripForCPA)
    End Sub

    ''' <summary>
    ''' The range in the message matches the 2 to 10 bound of txtSystemTripForCPA_Validating.
    ''' </summary>
    Private Sub txtSystemTripForCPA_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtSystemTripForCPA.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("System Trip - Number of Events to Lockout should be between 2 and 10.", CPATitle)
    End Sub

    ''' <summary>
    ''' Same rule as the high discharge check but with an upper bound of 10: "10" passes, while "11"
    ''' and "1" cancel. Empty text and "DISABLED" skip the check.
    ''' </summary>
    Private Sub txtSystemTripForCPA_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSystemTripForCPA.Validating
        If txtSystemTripForCPA.Text <> "" And txtSystemTripForCPA.Text <> "DISABLED" Then
            If Not Integer.TryParse(txtSystemTripForCPA.Text, Nothing) OrElse Integer.Parse(txtSystemTripForCPA.Text) > 10 Then
                e.Cancel = True
            ElseIf Integer.Parse(txtSystemTripForCPA.Text) < 2 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub


#End Region

#Region "Checked Edit for txtLockOutonLockRotorForCPA"

    Private Sub txtLockOutonLockRotorForCPA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLockOutonLockRotorForCPA.KeyPress
        e.Handled = mdlCPACommon.NumericOnly(e.KeyChar, txtLockOutonLockRotorForCPA)
    End Sub

    ''' <summary>
    ''' The range in the message matches the 2 to 10 bound of
    ''' txtLockOutonLockRotorForCPA_Validating.
    ''' </summary>
    Private Sub txtLockOutonLockRotorForCPA_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtLockOutonLockRotorForCPA.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Locked Rotor - Number of Events to Lockout should be between 2 and 10.", CPATitle)
    End Sub

    ''' <summary>
    ''' Accepts 2 to 10, the same range DisplayConfigInfo uses to tick chkLockOutonLockRotorForCPA.
    ''' "2" passes, "1" cancels, and non-integer text fails TryParse and cancels.
    ''' </summary>
    Private Sub txtLockOutonLockRotorForCPA_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLockOutonLockRotorForCPA.Validating
        If txtLockOutonLockRotorForCPA.Text <> "" And txtLockOutonLockRotorForCPA.Text <> "DISABLED" Then
            If Not Integer.TryParse(txtLockOutonLockRotorForCPA.Text, Nothing) OrElse Integer.Parse(txtLockOutonLockRotorForCPA.Text) > 10 Then
                e.Cancel = True
            ElseIf Integer.Parse(txtLockOutonLockRotorForCPA.Text) < 2 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub

#End Region

#Region "Checked Edit for txtReversePhaseForCPA"

    Private Sub txtReversePhaseForCPA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReversePhaseForCPA.KeyPress
        e.Handled = mdlCPACommon.NumericOnly(e.KeyChar, txtReversePhaseForCPA)
    End Sub

    Private Sub txtReversePhaseForCPA_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtReversePhaseForCPA.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Reverse Phase - Number of Events to Lockout should be between 1 and 10.", CPATitle)
    End Sub

    ''' <summary>
    ''' The accepted range is 1 to 10. DisplayConfigInfo ticks the box for a stored 1 to 10.
    ''' </summary>
    Private Sub txtReversePhaseForCPA_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtReversePhaseForCPA.Validating
        If txtReversePhaseForCPA.Text <> "" And txtReversePhaseForCPA.Text <> "DISABLED" Then
            If Not Integer.TryParse(txtReversePhaseForCPA.Text, Nothing) OrElse Integer.Parse(txtReversePhaseForCPA.Text) > 10 Then
                e.Cancel = True
            ElseIf Integer.Parse(txtReversePhaseForCPA.Text) < 1 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub

#End Region

#Region "Checked Edit for txtMissingPhaseForCPA"

    Private Sub txtMissingPhaseForCPA_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtMissingPhaseForCPA.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        ' DisplayConfigInfo sets this label from PhaseNo, so the message names "Open Start" or
        ' "Missing Phase" to match what the screen shows.
        MessageBox.Show(lblMissingPhaseForCPA.Text & " - Number of Events to Lockout should be between 1 and 10.", CPATitle)
    End Sub

    Private Sub txtMissingPhaseForCPA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMissingPhaseForCPA.KeyPress
        e.Handled = mdlCPACommon.NumericOnly(e.KeyChar, txtMissingPhaseForCPA)
    End Sub

    ''' <summary>
    ''' Same 1 to 10 rule as the reverse phase check. DisplayConfigInfo ticks chkMissingPhaseForCPA
    ''' for the same range.
    ''' </summary>
    Private Sub txtMissingPhaseForCPA_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMissingPhaseForCPA.Validating
        If txtMissingPhaseForCPA.Text <> "" And txtMissingPhaseForCPA.Text <> "DISABLED" Then
            If Not Integer.TryParse(txtMissingPhaseForCPA.Text, Nothing) OrElse Integer.Parse(txtMissingPhaseForCPA.Text) > 10 Then
                e.Cancel = True
            ElseIf Integer.Parse(txtMissingPhaseForCPA.Text) < 1 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub

#End Region

#Region "Checked Edit for Mon"

    ''' <summary>
    ''' IsNumeric is tested first, and OrElse keeps CSng from running on text it cannot convert.
    ''' </summary>
    Private Sub txtMM_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMM.Validating
        If txtMM.Text <> "" Then
            ' CSng accepts fractions, so 12.5 is rejected but 2.5 passes. Non-numeric text
            ' cancels.
            If Not IsNumeric(txtMM.Text) OrElse CSng(txtMM.Text) > 12 Then
                e.Cancel = True
            ElseIf CSng(txtMM.Text) < 1 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The range in the message matches the 1 to 12 bound of txtMM_Validating.
    ''' </summary>
    Private Sub txtMM_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtMM.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Month Range Should be from 1 to 12", CPATitle)
    End Sub

#End Region

#Region "Checked Edit for Date"

    ''' <summary>
    ''' Checks only 1 to 31 and does not look at the month: "31" passes with any month, "0" and "32"
    ''' cancel, and a fraction such as 3.5 passes because CSng is used.
    ''' </summary>
    Private Sub txtDD_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDD.Validating
        If txtDD.Text <> "" Then
            If Not IsNumeric(txtDD.Text) OrElse CSng(txtDD.Text) > 31 Then
                e.Cancel = True
            ElseIf CSng(txtDD.Text) < 1 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub txtDD_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtDD.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Date Range Should be from 1 to 31", CPATitle)
    End Sub

#End Region

#Region "Checked Edit for txtIdentificationNo"

    ''' <summary>
    ''' Allows 0 to 255: "0" and "255" pass, while "256" and "-1" cancel. A fraction such as 12.5
    ''' passes, since the text goes through CSng and not an integer parse.
    ''' </summary>
    Private Sub txtIdentificationNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtIdentificationNo.Validating
        If txtIdentificationNo.Text <> "" Then
            If Not IsNumeric(txtIdentificationNo.Text) OrElse CSng(txtIdentificationNo.Text) > 255 Then
                e.Cancel = True
            ElseIf CSng(txtIdentificationNo.Text) < 0 Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub txtIdentificationNo_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles txtIdentificationNo.InvalidValue
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Identification Number Range Should be from 0 to 255", CPATitle)
    End Sub

#End Region

#End Region

#Region "DisplayInfo"

    ''' <summary>
    ''' Fills the configuration and device-info fields from the first list entry whose DeviceID
    ''' parses to the same Integer as SelectedDeviceNo. Any exception, such as a DeviceID that
    ''' Integer.Parse cannot read, is logged and ends the fill part way through, leaving the later
    ''' fields unchanged.
    ''' </summary>
    Sub DisplayConfigInfo()
        Dim iCounter As Integer
        Try
            'IF the device is not available; clear the COnfig screen
            If _blnReadModBus(SelectedDeviceNo) = False Then
                Clear_ConfigScreen()
                Clear_DeviceScreen()
                Exit Sub
            End If

            ' An empty list returns with the screen left as it was.
            If lstCoreCPADevice.Count = 0 Then Exit Sub

            For iCounter = 0 To lstCoreCPADevice.Count - 1
                'Load corresponding data into Config screen.
                If Integer.Parse(lstCoreCPADevice.Item(iCounter).CPA_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    Dim CurrDevice As clsCPA_Config = lstCoreCPADevice.Item(iCounter).CPA_Config

                    chkEditValues.Checked = CurrDevice.EditConfigurationInfo

                    txtCompressorModelNo.Text = Trim(CurrDevice.ModelNumber)
                    ' A null SerialNumber leaves the previous text in place; ModelNumber gets no
                    ' such test.
                    If CurrDevice.SerialNumber IsNot Nothing Then
                        txtCompressorSerialNumber.Text = Trim(CurrDevice.SerialNumber.Trim) & ""
                    End If

                    ' Every field from here to the short-cycling update is filled only when
                    ' SelectedDevice is "CPA". For any other type, those fields keep whatever they
                    ' held.
                    If SelectedDevice = "CPA" Then
                        txtDD.Text = CurrDevice.ConfigDate.ToString().Trim()
                        txtMM.Text = CurrDevice.ConfigMonth.ToString().Trim()
                        txtYYYY.Text = CurrDevice.ConfigYear.ToString().Trim()
                        txtIdentificationNo.Text = CurrDevice.RackNumber.ToString().Trim()
                        txtOpenCircuitAlarmDelayTime.Text = CurrDevice.OpenCircuitWarningDelayTime.ToString()
                        txtLowVoltageTripSetPoint.Text = CurrDevice.LowVoltageTripSetPoint

                        ' The device stores these times in tenths, so a stored 25 displays as 2.5.
                        ' Empty text is shown as it is, without being parsed.
                        txtMinONTime.Text = If(CurrDevice.MinONTime.ToString().Trim() <> "", Single.Parse(CurrDevice.MinONTime) / 10, CurrDevice.MinONTime)
                        txtMinOFFTime.Text = If(CurrDevice.MinOFFTime.ToString().Trim <> "", Single.Parse(CurrDevice.MinOFFTime) / 10, CurrDevice.MinOFFTime)
                        txtDLTTripPoint.Text = CurrDevice.DLTTripPoint.Trim()

                        ' A stored 255 is shown as empty text. Empty stored text leaves the field
                        ' unchanged, so it may still hold a previous device's value. The same rule
                        ' applies to the four lockout counts that follow, and Single.Parse throws
                        ' into the Catch on non-numeric text.
                        If CurrDevice.HighDischargeLineTemp.ToString().Trim <> "" Then
                            If Single.Parse(CurrDevice.HighDischargeLineTemp) = 255 Then
                                txtHighDischargeLineTemperatureForCPA.Text = ""
                            Else
                                txtHighDischargeLineTemperatureForCPA.Text = CurrDevice.HighDischargeLineTemp
                            End If
                        End If

                        If CurrDevice.MissingPhase.ToString().Trim <> "" Then
                            If Single.Parse(CurrDevice.MissingPhase) = 255 Then
                                txtMissingPhaseForCPA.Text = ""
                            Else
                                txtMissingPhaseForCPA.Text = CurrDevice.MissingPhase
                            End If
                        End If

                        If CurrDevice.LockOutonLockRotor.ToString().Trim <> "" Then
                            If Single.Parse(CurrDevice.LockOutonLockRotor) = 255 Then
                                txtLockOutonLockRotorForCPA.Text = ""
                            Else
                                txtLockOutonLockRotorForCPA.Text = CurrDevice.LockOutonLockRotor
                            End If
                        End If

                        If CurrDevice.ReversePhase.ToString().Trim <> "" Then
                            If Single.Parse(CurrDevice.ReversePhase) = 255 Then
                                txtReversePhaseForCPA.Text = ""
                            Else
                                txtReversePhaseForCPA.Text = CurrDevice.ReversePhase
                            End If
                        End If

                        If CurrDevice.SystemPressureTrip.ToString().Trim <> "" Then
                            If Single.Parse(CurrDevice.SystemPressureTrip) = 255 Then
                                txtSystemTripForCPA.Text = ""
                            Else
                                txtSystemTripForCPA.Text = CurrDevice.SystemPressureTrip
                            End If
                        End If

                        ' Check boxes are set only after all five texts are written. Empty or zero
                        ' text leaves the box as it was. Otherwise the box is ticked only inside
                        ' the range its field's Validating handler accepts: for example, 4 ticks
                        ' this one and 8 unticks it.
                        If txtHighDischargeLineTemperatureForCPA.Text <> "" AndAlso CDbl(txtHighDischargeLineTemperatureForCPA.Text) <> 0 Then
                            If CInt(txtHighDischargeLineTemperatureForCPA.Text) >= 2 And CInt(txtHighDischargeLineTemperatureForCPA.Text) <= 6 Then
                                chkHighDischargeLineTemperatureForCPA.Checked = True
                            Else
                                chkHighDischargeLineTemperatureForCPA.Checked = False
                            End If
                        End If

                        ' Changing this box runs chkSystemTrpForCPA_CheckedChanged. The text is
                        ' already nonzero, so ticking keeps it, while unticking a ticked box
                        ' blanks it.
                        If txtSystemTripForCPA.Text <> "" AndAlso CDbl(txtSystemTripForCPA.Text) <> 0 Then
                            If CInt(txtSystemTripForCPA.Text) >= 2 And CInt(txtSystemTripForCPA.Text) <= 10 Then
                                chkSystemTrpForCPA.Checked = True
                            Else
                                chkSystemTrpForCPA.Checked = False
                            End If
                        End If

                        If txtLockOutonLockRotorForCPA.Text <> "" AndAlso CDbl(txtLockOutonLockRotorForCPA.Text) <> 0 Then
                            If CInt(txtLockOutonLockRotorForCPA.Text) >= 2 And CInt(txtLockOutonLockRotorForCPA.Text) <= 10 Then
                                chkLockOutonLockRotorForCPA.Checked = True
                            Else
                                chkLockOutonLockRotorForCPA.Checked = False
                            End If
                        End If

                        If txtMissingPhaseForCPA.Text <> "" AndAlso CDbl(txtMissingPhaseForCPA.Text) <> 0 Then
                            ' Uses 1 to 10, like the missing phase validation, so a stored 1 ticks
                            ' this box where it would not tick the three boxes above.
                            If CInt(txtMissingPhaseForCPA.Text) >= 1 And CInt(txtMissingPhaseForCPA.Text) <= 10 Then
                                chkMissingPhaseForCPA.Checked = True
                            Else
                                chkMissingPhaseForCPA.Checked = False
                            End If
                        End If

                        If txtReversePhaseForCPA.Text <> "" AndAlso CDbl(txtReversePhaseForCPA.Text) <> 0 Then
                            ' A stored count of 1 to 10 ticks this box, the range validation
                            ' accepts. Changing the tick fires
                            ' chkReversePhaseForCPA_CheckedChanged, and unticking clears the text.
                            If CInt(txtReversePhaseForCPA.Text) >= 1 And CInt(txtReversePhaseForCPA.Text) <= 10 Then
                                chkReversePhaseForCPA.Checked = True
                            Else
                                chkReversePhaseForCPA.Checked = False
                            End If
                        End If

                        ' PhaseNo 0, 1 or 3 renames the last two lockout rows.
                        ' txtMissingPhaseForCPA_InvalidValue reads this label, so its message
                        ' follows the rename. Any other PhaseNo restores the default names.
                        If lstCoreCPADevice.Item(iCounter).CPA_Status.PhaseNo = 0 Or lstCoreCPADevice.Item(iCounter).CPA_Status.PhaseNo = 1 Or lstCoreCPADevice.Item(iCounter).CPA_Status.PhaseNo = 3 Then
                            lblMissingPhaseForCPA.Text = "Open Start"
                            lblReversePhaseForCPA.Text = "Open Run"
                        Else
                            lblMissingPhaseForCPA.Text = "Missing Phase"
                            lblReversePhaseForCPA.Text = "Reverse Phase"
                        End If

                        txtDLTWaittime.Text = CurrDevice.DLTWaitTime.Trim()
                        ' ShortCycling is shown doubled, so a stored 5 displays as 10. CSng throws
                        ' on empty text, and the Catch then skips the communication and product
                        ' fields below.
                        txtShortCycling.Text = CSng(CurrDevice.ShortCycling.Trim()) * 2
                    End If

                    ' Drops only this local reference; the config object stays in
                    ' lstCoreCPADevice.
                    CurrDevice = Nothing

                    Dim ConnectionString As String = ""

                    ' Only 9600 or 19200 baud with None, Odd or Even parity produce a description.
                    ' Any other setting leaves txtCommSettings empty.
                    If PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.None Then
                        ConnectionString = "Baud Rate = 9600 ; Parity = None"
                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Odd Then
                        ConnectionString = "Baud Rate = 9600 ; Parity = Odd"
                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Even Then
                        ConnectionString = "Baud Rate = 9600 ; Parity = Even"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.None Then
                        ConnectionString = "Baud Rate = 19200 ; Parity = None"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Odd Then
                        ConnectionString = "Baud Rate = 19200 ; Parity = Odd"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Even Then
                        ConnectionString = "Baud Rate = 19200 ; Parity = Even"
                    End If

                    ' The product fields come from CPA_Device of the same list entry and are
                    ' written for every device type. The name and code get two leading spaces.
                    Dim data As clsCPA_DeviceInfo = lstCoreCPADevice.Item(iCounter).CPA_Device
                    txtProductName.Text = "  " + data.ProductName
                    txtProductCode.Text = "  " + data.ProductCode
                    txtCommSettings.Text = ConnectionString
                    txtFirmwareVer.Text = data.FirmwareVersion
                    data = Nothing
                    ' Stops at the first matching entry, so a later duplicate DeviceID is never
                    ' shown.
                    Exit For
                End If
            Next
            ' Control.Update repaints the invalidated areas at once, before the method returns.
            Me.Update()
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

        ' Runs after the Try whether or not an exception was logged. The two early Exit Sub
        ' returns above leave WritableModule unchanged.
        WritableModule = 0

    End Sub

#End Region

#Region "DataLogging"

    ''' <summary>
    ''' Each tick walks every device. A device with logging on may trigger an auto-save, the nightly
    ''' save and report, and a worker start. A device with logging off may cancel the worker. The
    ''' report flag and the worker are shared by all devices, not held per device.
    ''' </summary>
    Private Sub TimerForDataLogging_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerForDataLogging.Tick

        Dim iCounter As Integer

        For iCounter = 0 To lstCoreCPADevice.Count - 1
            If lstCoreCPADevice.Item(iCounter).CPA_Status.DataLoggingEnabled = True Then

                'Auto Save Logged Data
                If lstCoreCPADevice.Item(iCounter).CPA_Status.AutoSaveLoggedData = True Then
                    ' The test is >=, so a save happens on the first tick at or after that elapsed
                    ' second. SaveDataLoggingFile takes no device argument
                    ' and is called once for each device that matches.
                    If DateDiff(DateInterval.Second, lstCoreCPADevice.Item(iCounter).CPA_Status.AutoSaveStartTime, DateTime.Now) >= lstCoreCPADevice.Item(iCounter).CPA_Status.AutoSaveTime Then
                        SaveDataLoggingFile()
                        ' Restarts the interval from this tick, not from the old start time. With
                        ' AutoSaveTime 60, a tick 62 seconds after the start saves, and the next
                        ' save falls due 60 seconds after that tick.
                        lstCoreCPADevice.Item(iCounter).CPA_Status.AutoSaveStartTime = DateTime.Now
                    End If
                End If

                'Generation 24 Hours report.
                'Auto save logged data for 24 hours.

                If System.DateTime.Now.Hour = 23 And System.DateTime.Now.Minute >= 55 And System.DateTime.Now.Second >= 0 And blnSaveLoggedDataFor24Hours = False Then
                    ' The test above fires on the first tick from 23:55 on while
                    ' blnSaveLoggedDataFor24Hours is False. Setting it True stops later ticks, and
                    ' other devices in the same tick, from repeating the save and report. The
                    ' Second >= 0 part always holds. For example, a tick at 23:56:10 saves and
                    ' reports, and ticks up to 23:59:59 do nothing.
                    SaveDataLoggingFile()
                    blnSaveLoggedDataFor24Hours = True
                    Generate24HoursReport()
                End If

                ' Re-arms the shared flag for any tick that reaches here between 23:00:00 and
                ' 23:00:59, so the 23:55 window can run again.
                If System.DateTime.Now.Hour = 23 And System.DateTime.Now.Minute = 0 And System.DateTime.Now.Second >= 0 Then
                    blnSaveLoggedDataFor24Hours = False
                End If

                ' Starts the worker only when it is idle, since RunWorkerAsync throws
                ' InvalidOperationException while the worker is busy.
                If Not BackgroundWorkerForDataLogging.IsBusy = True Then
                    BackgroundWorkerForDataLogging.RunWorkerAsync()
                End If
            Else
                If BackgroundWorkerForDataLogging.IsBusy = True AndAlso Not AnyDeviceLoggingEnabled() Then
                    ' CancelAsync throws InvalidOperationException unless
                    ' WorkerSupportsCancellation is True, so the flag is set first. CancelAsync
                    ' only requests a stop. The shared worker is cancelled only when no device
                    ' has logging enabled.
                    BackgroundWorkerForDataLogging.WorkerSupportsCancellation = True
                    BackgroundWorkerForDataLogging.CancelAsync()
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns True at the first device with logging enabled. An empty list gives False.
    ''' </summary>
    Private Function AnyDeviceLoggingEnabled() As Boolean
        For iIndex As Integer = 0 To lstCoreCPADevice.Count - 1
            If lstCoreCPADevice.Item(iIndex).CPA_Status.DataLoggingEnabled = True Then Return True
        Next
        Return False
    End Function

#End Region

End Class
