' Sets up the device panel on load, switches the unit labels between Fahrenheit and Celsius
' ranges, sends tab changes to per-tab refresh routines and writes asset identification text to
' the selected device. The write handler first reads the device's current configuration over
' either the standard Modbus path or the ECT Modbus path. It then writes the four text fields
' back, as a chain of frames or as one merged buffer. Shared state such as SelectedDeviceNo,
' WritableModule, WriteCommandInitialized and the StandardModbus and ECTModbus flags links these
' steps. Each routine except the Index property catches exceptions and logs them through
' clsErrorHandler instead of rethrowing.
Imports ECTSerialPortComm
Imports FarPoint.Win.Spread
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Math
Imports ErrorHandler
Imports FarPoint.Excel
Imports System.Threading.Thread

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Plain wrapper over m_Index with no range check.
    ''' </summary>
    Public Property Index() As Integer
        Get
            Index = m_Index
        End Get
        Set(value As Integer)
            m_Index = value
        End Set
    End Property

    ''' <summary>
    ''' A True request only takes effect when chkEditValues is ticked, otherwise it is turned into
    ''' False. A False request always disables all four write buttons.
    ''' </summary>
    Public Sub EnableDisableButton(blnVal As Boolean)
        Try
            If (blnVal = True) Then
                If (chkEditValues.Checked = False) Then
                    blnVal = False
                End If
            End If
            btnWriteConfig.Enabled = blnVal
            btnWriteLockOutEnable.Enabled = blnVal
            btnWriteToModuleTrans.Enabled = blnVal
            btnFactorySettings.Enabled = blnVal
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub XtraUserControl_R1011_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim strTitle As String

            strTitle = R1011Title

            ' The "00" format pads the address, so device 3 shows as "Address - 03(" followed by
            ' the title and ")".
            lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & "(" & strTitle & ")"
            EnableDisableText_ForEditing(True)

            ' The interval list starts at index 7, and the logging type starts with no selection
            ' (-1).
            cboDataLogTimeInterval.SelectedIndex = 7
            rbtnLoggingType.SelectedIndex = -1
            ''ResetFlag for Reading the device.

            ReadConfig = True

            ' Only an empty path is replaced with the user's Documents folder, so a path already
            ' set is kept.
            If (txtCurrentPath.Text = "") Then
                txtCurrentPath.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If

            InitDataLog()

            FormatGrid()

            If (pnlCtrlStatus.Contains(pnlStatus) = True) Then

            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets SelectedLocation to EU and rewrites the labels with Celsius ranges. The -56.66 to
    ''' 307.41 bounds are the Celsius clamp values that ConvertToCelsius returns for inputs outside
    ''' about -70 to 585.35 °F.
    ''' </summary>
    Public Sub ConfigureUI_MetricUnits()
        Try

            SelectedLocation = Selected_Location.EU           'Select the Metric Units on GUI Form
            lblThermisterTemp.Text = "Thermistor Temperature (" & Chr(176) & " C)"
            chk250Valve.Properties.Caption = "121.11" & Chr(176) & " C DTC Valve "
            lblDLTTripPoint.Text = "Discharge Temperature Threshold: " & vbCrLf & "(76.67 to 141.11 " & Chr(176) & " C)"
            lblDLTResetPoint.Text = "Discharge Temperature Reset Threshold " & vbCrLf & "(85 to 135" & Chr(176) & " C)"
            lblTempSetPoint.Text = "Temperature Setpoint " & vbCrLf & "(-56.66 to 307.41 " & Chr(176) & " C)"
            lblTempResetPoint.Text = "Temperature Resetpoint " & vbCrLf & "(-56.66 to 307.41 " & Chr(176) & " C)"
            lblPIDSetpointValueSet.Text = "PID Setpoint Value Set " & vbCrLf & "(-56.66 to 307.41 " & Chr(176) & " C)"

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
        Return
    End Sub
    ''' <summary>
    ''' Fahrenheit counterpart of ConfigureUI_MetricUnits. It sets SelectedLocation to US and shows
    ''' the -70 to 585.35 °F ranges.
    ''' </summary>
    Public Sub ConfigureUI_EnglishUnits()
        Try
            SelectedLocation = Selected_Location.US           'Select the English Units on GUI Form
            lblThermisterTemp.Text = "Thermistor Temperature (" & Chr(176) & " F)"
            chk250Valve.Properties.Caption = "250" & Chr(176) & " F DTC Valve "
            lblDLTTripPoint.Text = "Discharge Temperature Threshold: " & vbCrLf & "(170 to 286 " & Chr(176) & " F)"
            lblDLTResetPoint.Text = "Discharge Temperature Reset Threshold " & vbCrLf & "(185 to 275" & Chr(176) & " F)"
            lblTempSetPoint.Text = "Temperature Setpoint (-70 to 585.35 " & Chr(176) & " F)"
            lblTempResetPoint.Text = "Temperature Resetpoint (-70 to 585.35 " & Chr(176) & " F)"
            lblPIDSetpointValueSet.Text = "PID Setpoint Value Set (-70 to 585.35 " & Chr(176) & " F)"

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
        Return
    End Sub
    ''' <summary>
    ''' Inputs below -69.99 are clamped to -56.66 and inputs above 585.34 to 307.41. Other inputs
    ''' are converted and rounded to one decimal, for example 212 gives (5/9)*180 = 100.0.
    ''' Math.Round uses round-half-to-even.
    ''' </summary>
    Private Function ConvertToCelsius(ByVal dblFarenTemp As Double) As Double
        Try
            If (dblFarenTemp < -69.99) Then
                Return -56.66
            End If

            If (dblFarenTemp > 585.34) Then
                Return 307.41
            End If

            Return Round(((5 / 9) * (dblFarenTemp - 32)), 1)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Converts without clamping and rounds to one decimal. For example, 100 gives 212.0, and
    ''' -56.66 gives -69.988, which rounds to -70.0.
    ''' </summary>
    Private Function ConvertToFarenheit(ByVal dblTempInCelsi As Double) As Double
        Try
            Return Round(((1.8 * dblTempInCelsi) + 32), 1)

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Marks plain Left and Right as handled so arrow keys do not move between tab pages. KeyData
    ''' includes modifier flags, so a combination such as Shift+Left does not match.
    ''' </summary>
    Private Sub XtraTabControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XtraTabControl.KeyDown
        Try
            If (e.KeyData = Keys.Left Or e.KeyData = Keys.Right) Then
                e.Handled = True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs before the page switches and picks the refresh routine by the page's trimmed caption. A
    ''' caption that does not match exactly triggers nothing.
    ''' </summary>
    Private Sub XtraTabControl_SelectedPageChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles XtraTabControl.SelectedPageChanging
        Try
            If (e.Page.Text.Trim() = "Configuration") Then
               ConfigSelected()
            ElseIf (e.Page.Text.Trim() = "Device Info") Then
               DeviceInfoSelected()
            ElseIf (e.Page.Text.Trim() = "Device History") Then
                ' The history page refreshes the load history first and then the alarm history.
                HistorySelected()                ' Update the load history pages event here
                AlarmHistorySelected()           ' Display Alarm 
            ElseIf (e.Page.Text.Trim() = "Data Logging") Then
                ' Data logging settings are updated before the page's own refresh runs.
                UpdateDatalogSettings()
                DataLogSelected()
            ElseIf (e.Page.Text.Trim() = "Diagnosis") Then
                DiagnosisInfoSelected()
            ElseIf (e.Page.Text.Trim() = "Status") Then
                StatusSelected(PasswordEntered)                  ' Update the status page event here
            ElseIf (e.Page.Text.Trim() = "Technical Information") Then
                UpdateUI_TechnicalInformationR1011()


            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#Region "LockOut & Enable"

    Private Sub btnWriteLockOutEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteLockOutEnable.Click
        Try
            Dim ObjR1011Config As clsR1011_Config
            Dim blnReadUnit As Boolean
            Dim blnWriteUnit As Boolean
            Dim blnData As Boolean
            Dim dlgRes As DialogResult
            ' Raised for the whole write and cleared in the Finally block, so it is reset on every
            ' exit, including the early Exit Sub paths.
            WriteCommandInitialized = True

            ObjR1011Config = New clsR1011_Config

            Dim objR1011_New As New clsR1011
            Dim objR1011_6SModbus As New clsR1011_StandardModbus
            Dim byteBundled() As Byte

            blnReadUnit = False
            blnWriteUnit = False

            ' Writing is refused when the selected address's entry in _blnReadModBus is False.
            If _blnReadModBus(SelectedDeviceNo) = False Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            dlgRes = MessageBox.Show("Do you wish to update with new values?", R1011Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            ' The wait cursor is set before the answer is checked, and both the Yes and No
            ' branches restore it.
            Me.Cursor = Cursors.WaitCursor
            If (dlgRes = DialogResult.Yes) Then 'User selects yes.
                WritableModule = SelectedDeviceNo
                btnWriteLockOutEnable.Enabled = False
                ' Blocks the UI thread for one second before the device is read.
                Sleep(1000)
                WritableModule = SelectedDeviceNo
                If (StandardModbus) Then
                    objR1011_6SModbus.DeviceAddress = SelectedDeviceNo

                    ' The standard path reads the current configuration first. Its result gates
                    ' all four asset writes below.
                    blnReadUnit = objR1011_6SModbus.ReadConfig_AssetInfo_StandardModbus_R1011("")
                ElseIf (ECTModbus) Then
                    objR1011Comm.DeviceAddress = SelectedDeviceNo
                    objR1011Comm.ReadConfig("")
                    ' ReDim takes an upper bound, so this buffer holds OutData.Length + 1 zeroed
                    ' bytes. The bytes just read are given to objR1011_New as the base for the
                    ' merge.
                    ReDim byteBundled(objR1011Comm.OutData.Length)
                    objR1011Comm.InData = byteBundled
                    objR1011_New.InData = objR1011Comm.OutData
                End If

                ' The same config object carries the four text values for both protocol paths.
                ObjR1011Config.ModulePartNumber = txtModulePartNumber.Text
                ObjR1011Config.ModuleSerialNumber = txtModuleSerialNumber.Text
                ObjR1011Config.ModelNumber = txtCompressorModelNo.Text
                ObjR1011Config.SerialNumber = txtCompressorSerialNumber.Text

                If (StandardModbus) Then
                    blnData = False
                    If (blnReadUnit = True) Then
                        blnWriteUnit = objR1011_6SModbus.StructureToDevice_CompressorModelNumber(ObjR1011Config)
                        If (blnWriteUnit) Then

                            blnData = objR1011_6SModbus.Write_Config_Info_StandardModbus_R1011(m_W_Tx_Config_1, m_W_Rx_Config_1) ' Write'

                        End If

                        ' Each write runs only if the previous frame succeeded. Because And does
                        ' not short-circuit, the StructureToDevice call still runs after a
                        ' failure, but its write is skipped. If the second write fails, blnData
                        ' becomes False, the third and fourth writes are skipped and the error
                        ' message is shown.
                        blnWriteUnit = blnData And objR1011_6SModbus.StructureToDevice_CompressorSerialNumber(ObjR1011Config)
                        If (blnWriteUnit) Then
                            blnData = objR1011_6SModbus.Write_Config_Info_StandardModbus_R1011(m_W_Tx_Config_2, m_W_Rx_Config_2) ' Write'

                        End If
                        blnWriteUnit = blnData And objR1011_6SModbus.StructureToDevice_ModulePartNumber(ObjR1011Config)

                        If (blnWriteUnit) Then
                            blnData = objR1011_6SModbus.Write_Config_Info_StandardModbus_R1011(m_W_Tx_Config_3, m_W_Rx_Config_3) ' Write'

                        End If

                        blnWriteUnit = blnData And objR1011_6SModbus.StructureToDevice_ModuleSerialNumber(ObjR1011Config)

                        If (blnWriteUnit) Then
                            blnData = objR1011_6SModbus.Write_Config_Info_StandardModbus_R1011(m_W_Tx_Config_4, m_W_Rx_Config_4) ' Write'


                        End If

                    End If
                    ' Set whatever the write outcome was.
                    blnWriteFlag = True ' Added to send the config ID
                    ' Success needs both the last structure step and the last write. When the
                    ' initial read failed, blnData stays False and the error message appears.
                    If (blnData And blnWriteUnit) Then
                        MessageBox.Show("Configuration Values are updated Successfully.", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Error in saving the information", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf (ECTModbus) Then
                    ' The read buffer is reloaded as the base, the config IDs are merged into it,
                    ' and the result is sent back. A return of 0 from WriteConfig_Asset counts as
                    ' success.
                    objR1011_New.InData = objR1011Comm.OutData
                    objR1011_New.Structure_ConfigIdR1011_ToDevice(ObjR1011Config)
                    objR1011Comm.InData = objR1011_New.InData
                    objR1011Comm.DeviceAddress = SelectedDeviceNo
                    If (objR1011Comm.WriteConfig_Asset("") = 0) Then
                        MessageBox.Show("Configuration Values are updated Successfully.", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Error in saving the information", R1011Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
                Me.Cursor = Cursors.Default
                WritableModule = 0
            Else 'Do not perform any write operation
                ' The button was not disabled on this path, so it keeps its current state.
                WritableModule = 0
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            btnWriteLockOutEnable.Enabled = True
            btnWriteLockOutEnable.Focus()
            WritableModule = 0
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Me.Cursor = Cursors.Default
            ' Restores the cursor and the button after a failure partway through the write.
            btnWriteLockOutEnable.Enabled = True
        Finally
            ' Clearing these here keeps another write from seeing a stale module or an in-progress
            ' flag.
            WritableModule = 0
            WriteCommandInitialized = False
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Unticks the edit checkbox before refreshing the status view, then restores the default
    ''' cursor.
    ''' </summary>
    Public Sub StatusSelected(ByVal strPassword As String)
        Try

            Me.chkEditValues.Checked = False

            UpdateUI_StatusR1011()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#Region "StatusTab"
#End Region
End Class
