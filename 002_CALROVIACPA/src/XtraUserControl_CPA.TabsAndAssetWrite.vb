' Partial code of the CPA device control that sets up the form on load, refreshes each tab as it
' is selected, writes asset information (model, serial, rack number and date) to the selected
' module, and clears the status screen. The write path first reads the device configuration over
' one of two protocols, chosen by the StandardModbus or ECTModbus flag. It then merges the text
' box values into that configuration and writes it back. While a write runs, WritableModule and
' WriteCommandInitialized are set, and the Finally block resets both on every exit.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports Statements "

Imports ECTSerialPortComm.CPA.clsCPA
Imports ECTSerialPortComm.CPA.clsCPA_StandardModbus
Imports ECTSerialPortComm.CPA.clsCPA_Config

#End Region


Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Controls "

#End Region

#Region " Variables Declaration "


#End Region

#Region " Properties "

    Public Property Index() As Integer
        Get
            Return m_Index
        End Get
        Set(ByVal value As Integer)
            m_Index = value
        End Set
    End Property
#End Region

#Region " Methods "

#Region " Common to both Device Types "

    ''' <summary>
    ''' Disabling always applies, but enabling only takes effect when chkEditValues is checked. For
    ''' example, EnableDisableButton(True) with the box unchecked disables all three write buttons.
    ''' </summary>
    Public Sub EnableDisableButton(ByVal blnVal As Boolean)
        If blnVal = True Then
            If chkEditValues.Checked = False Then
                blnVal = False
            End If
        End If
        btnWriteConfig.Enabled = blnVal
        btnWriteLockOutEnable.Enabled = blnVal
        btnWriteToModuleTrans.Enabled = blnVal
    End Sub

#End Region

#Region " Methods Of P510 "
#End Region

#Region " Methods of CPA "

    Private Sub XtraUserControl_CPA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim strTitle As String = CPATitle
            ' Format "00" pads the device number, so device 5 with title T gives "Address -
            ' 05(T)".
            lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & "(" & strTitle & ")"
            Call EnableDisableText_ForEditing(True)
            cboDataLogTimeInterval.SelectedIndex = 7
            ' An index of -1 leaves no logging type selected.
            rbtnLoggingType.SelectedIndex = -1
            ReadConfig = True
            ' A path already set before load is kept; only an empty box falls back to My
            ' Documents.
            If txtCurrentPath.Text = "" Then
                txtCurrentPath.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
            Call InitDataLog()
            Call FormatGrid()
            pnlCtrlStatus.Contains(pnlStatus)
        Catch Ex As Exception
            ' Errors during setup are logged and not rethrown, so the control still shows even if
            ' a later step such as FormatGrid fails.
            ErrorHandler.clsErrorHandler.LogError(Ex)
        End Try
    End Sub

    Private Sub XtraTabControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XtraTabControl.KeyDown
        ' KeyData includes modifier keys, so only plain Left or Right is swallowed; this stops the
        ' arrow keys from switching tabs.
        If e.KeyData = Keys.Left Or e.KeyData = Keys.Right Then
            e.Handled = True
        End If
    End Sub

    Private Sub XtraTabControl_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles XtraTabControl.SelectedPageChanging
        ' Dispatch runs in the Changing event, before the new page is shown, and matches on the
        ' trimmed caption text. Renaming a tab breaks its refresh, and captions that match nothing
        ' trigger no refresh.
        If e.Page.Text.Trim() = "Configuration" Then
            Call ConfigSelected()
        ElseIf e.Page.Text.Trim() = "Device Info" Then
            Call DeviceInfoSelected()
        ElseIf e.Page.Text.Trim() = "Device History" Then
            Call HistorySelected()
            Call AlarmHistorySelected()
        ElseIf e.Page.Text.Trim() = "Data Logging" Then
            Call UpdateDatalogSettings()
            Call DataLogSelected()
        ElseIf e.Page.Text.Trim() = "Status" Then
            Call StatusSelected(PasswordEntered)
        ElseIf e.Page.Text.Trim() = "Technical Information" Then
            Call UpdateUI_TechnicalInformationP510()
        End If
    End Sub

    Private Sub btnWriteLockOutEnable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWriteLockOutEnable.Click
        Try
            ' This flag stays True for the whole write; the Finally block clears it even after an
            ' early Exit Sub.
            WriteCommandInitialized = True
            Dim objConfig As New clsCPA_Config
            Dim objCPA As New clsCPA
            Dim objStandardModbus As New clsCPA_StandardModbus
            Dim blnReadConfig As Boolean = False
            Dim blnStructureToDevice As Boolean = False
            Dim strTitle As String = ""
            Dim bytInData() As Byte

            If SelectedDevice = "CPA" Then
                ' For any device other than CPA the title stays empty, so the message captions
                ' read " - 05".
                strTitle = CPATitle
            End If

            ' The device number indexes _blnReadModBus. A False entry aborts before the user is
            ' asked to confirm.
            If _blnReadModBus(SelectedDeviceNo) = False Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", strTitle & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If

            Dim dlgResult As DialogResult = MessageBox.Show("Do you wish to update with new values?", strTitle & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
            ' The wait cursor is set before the answer is checked, so the No branch must restore
            ' it.
            Cursor = Cursors.WaitCursor
            If dlgResult = DialogResult.Yes Then
                WritableModule = SelectedDeviceNo
                btnWriteLockOutEnable.Enabled = False
                ' The one-second sleep blocks the UI thread. WritableModule is assigned before and
                ' after it.
                System.Threading.Thread.Sleep(1000)
                WritableModule = SelectedDeviceNo
                ' StandardModbus is tested first, so if both protocol flags are set only the
                ' standard path runs.
                If StandardModbus Then
                    If SelectedDevice = "CPA" Then
                        objStandardModbus.DeviceAddress = CByte(SelectedDeviceNo)
                        blnReadConfig = objStandardModbus.ReadConfig_AssetInfo_StandardModbus_CPA("")
                    End If
                ElseIf ECTModbus Then
                    If SelectedDevice = "CPA" Then
                        objCPAComm.DeviceAddress = CByte(SelectedDeviceNo)
                    End If
                    objCPAComm.ReadConfig("")
                    ' ReDim takes an upper bound, so an OutData length of 10 gives an 11-byte
                    ' zeroed array.
                    ReDim bytInData(objCPAComm.OutData.Length)
                    objCPAComm.InData = bytInData
                End If

                If SelectedDevice = "CPA" Then
                    objConfig.ModelNumber = txtCompressorModelNo.Text
                    objConfig.SerialNumber = txtCompressorSerialNumber.Text
                    objConfig.RackNumber = txtIdentificationNo.Text
                    ' The date is passed as three separate text parts, taken straight from the
                    ' boxes without validation.
                    objConfig.ConfigDate = txtDD.Text
                    objConfig.ConfigMonth = txtMM.Text
                    objConfig.ConfigYear = txtYYYY.Text
                    If StandardModbus Then
                        ' The config is structured only if the read succeeded, so a failed read
                        ' leaves blnStructureToDevice False and reports an error.
                        If blnReadConfig Then
                            blnStructureToDevice = objStandardModbus.StructureToDevice_AssetInfo_StandardModbus_CPA(objConfig)
                        End If
                        ' AndAlso short-circuits, so the write is attempted only when structuring
                        ' succeeded. Success is reported only when both the write and the
                        ' structuring returned True.
                        If blnStructureToDevice AndAlso objStandardModbus.Write_Config_AssetInfo_StandardModbus_CPA() Then
                            MessageBox.Show("Configuration Values are updated Successfully.", CPATitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Else
                            MessageBox.Show("Error in saving the information", CPATitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    ElseIf ECTModbus Then
                        ' The bytes read from the device are loaded into objCPA, overlaid with
                        ' objConfig, and copied back into the comm object's InData for the write.
                        ' A return value of 0 from WriteConfig_Asset_CPA is treated as success.
                        objCPA.InData = objCPAComm.OutData
                        objCPA.Structure_ConfigId_CPA_ToDevice(objConfig)
                        objCPAComm.InData = objCPA.InData
                        objCPAComm.DeviceAddress = CByte(SelectedDeviceNo)
                        If objCPAComm.WriteConfig_Asset_CPA("") = 0 Then
                            MessageBox.Show("Configuration Values are updated Successfully.", CPATitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Else
                            MessageBox.Show("Error in saving the information", CPATitle, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    End If
                    Cursor = Cursors.Default
                    WritableModule = 0
                End If
            Else
                WritableModule = 0
                Cursor = Cursors.Default
                Exit Sub
            End If
            ' This is reached only on the Yes path; the No branch has already exited.
            btnWriteLockOutEnable.Enabled = True
            btnWriteLockOutEnable.Focus()
            WritableModule = 0
        Catch Ex As Exception
            ErrorHandler.clsErrorHandler.LogError(Ex)
            ' On an exception the cursor and button are restored here, because the normal reset
            ' lines were skipped.
            Cursor = Cursors.Default
            btnWriteLockOutEnable.Enabled = True
        Finally
            WritableModule = 0
            WriteCommandInitialized = False
        End Try
    End Sub

    Public Sub StatusSelected(ByVal strPassword As String)
        Try
            ' Unchecking the edit box means later calls to EnableDisableButton(True) leave the
            ' write buttons disabled.
            chkEditValues.Checked = False
            If SelectedDevice = "CPA" Then
                Call UpdateUI_Status_CPA()
            End If

            ' The tab handler passes PasswordEntered itself, so in that case this stores the same
            ' value again; the value is also copied into Password.
            PasswordEntered = strPassword
            Password = strPassword
            Cursor = Cursors.Default
        Catch Ex As Exception
            ErrorHandler.clsErrorHandler.LogError(Ex)
        End Try
    End Sub

    Public Sub Clear_StatusScreen()
        Try
            txtCompressorONOFF.Text = ""
            txtAlertStatus.Text = ""
            txtDemandInput.Text = ""
            txtRelayStatus.Text = ""
            lblSensorTemp.Text = ""
            txtCT1.Text = ""
            txtCT2.Text = ""
            txtRMS.Text = ""
            txtLRA.Text = ""
            txtPowerSupplyVoltage.Text = ""
            txtAlarmDisplayed.Text = ""
            txtWarning.Text = ""
            txtActiveAlarm.Text = ""
            ' The four supply voltage and frequency boxes are unchecked along with the text
            ' fields.
            chk110Volts.Checked = False
            chk50Hz.Checked = False
            chk208V.Checked = False
            chk60Hz.Checked = False
            lblSensorTemp.Text = ""
        Catch Ex As Exception
            ErrorHandler.clsErrorHandler.LogError(Ex)
        End Try
    End Sub

    Public Function SearchForSelectedDeviceID(ByVal objP510 As clsCoreCPA_Device) As Boolean
        Try
            ' If CInt cannot convert DeviceID, the exception is logged and the function ends
            ' without a Return, so it yields False.
            If CInt(objP510.CPA_Status.DeviceID) = SelectedDeviceNo Then
                Return True
            Else
                Return False
            End If
        Catch Ex As Exception
            ErrorHandler.clsErrorHandler.LogError(Ex)
        End Try
    End Function
#End Region

#End Region

End Class
