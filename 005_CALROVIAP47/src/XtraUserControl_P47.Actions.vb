Imports DevExpress.XtraEditors
Imports ErrorHandler.clsErrorHandler

''' <summary>
''' The members the main program calls on this control, and the handlers of its buttons, edit
''' boxes, data logging and technical information links.
''' </summary>
Partial Public Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Members called by the main program"

    Private m_blnSimulationMode As Boolean

    ''' <summary>
    ''' True while the program runs without a serial adapter (demo mode).
    ''' </summary>
    Public Property SimulationMode() As Boolean
        Get
            Return m_blnSimulationMode
        End Get
        Set(ByVal value As Boolean)
            m_blnSimulationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Demo mode: fills the screens with the fixed sample values.
    ''' </summary>
    Public Sub UpdateUIForSimulationMode()
        Try
            SetDemo()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Showing the Status page turns off value editing; the password is kept for later writes.
    ''' </summary>
    Public Sub StatusSelected(ByVal strPassword As String)
        Try
            chkEditValues.Checked = False
            chkEditCompressorInformation.Checked = False
            UpdateUI_Status()
            objP47Comm.Password = strPassword
            Cursor = Cursors.Default
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub ConfigureUI_US()
        mdlP47Common.Location = "US"
    End Sub

    Public Sub ConfigureUI_EUR()
        mdlP47Common.Location = "EUR"
    End Sub

    ''' <summary>
    ''' Diagnosis page: leaves edit mode so that the next poll refreshes the other pages. The module
    ''' reports no diagnosis counters (clsP47_DebugInfo is empty), so the fields stay as they are.
    ''' </summary>
    Public Sub UpdateUI_DebugInfo()
        lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & " (Example Compressor® with DiagLink™ Communications)"
        chkEditValues.Checked = False
        chkEditCompressorInformation.Checked = False
    End Sub

    ''' <summary>
    ''' This control has no end-of-line commands page; the commands live on the Status page, so
    ''' the status is refreshed.
    ''' </summary>
    Public Sub UpdateUI_EOLCommands()
        UpdateUI_Status()
    End Sub

#End Region

#Region "Edit mode"

    Private Sub chkEditValues_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEditValues.CheckedChanged
        Try
            Dim blnReadOnly As Boolean = Not chkEditValues.Checked
            txtScrollHighTempTrip.Properties.ReadOnly = blnReadOnly
            txtScrollHighTempReset.Properties.ReadOnly = blnReadOnly
            txtNoOfEventsForPhaseLockout.Properties.ReadOnly = blnReadOnly
            txtNoOfEventsForSHTLockout.Properties.ReadOnly = blnReadOnly
            txtCompressorRuntimeAsShortCycle.Properties.ReadOnly = blnReadOnly
            txtNoOfEventsForShortCycleWarning.Properties.ReadOnly = blnReadOnly
            chkScrollHighTemp.Properties.ReadOnly = blnReadOnly
            chkRemoteAlarm.Properties.ReadOnly = blnReadOnly
            chkDebugMonitoringFeature.Properties.ReadOnly = blnReadOnly
            chkClearHistory.Properties.ReadOnly = blnReadOnly
            For i As Integer = 0 To lstCoreP47Device.Count - 1
                If Integer.Parse(lstCoreP47Device(i).P47_Status.DeviceID) = SelectedDeviceNo Then
                    lstCoreP47Device(i).P47_Config.EditConfigurationInfo = chkEditValues.Checked
                End If
            Next
            EnableDisableButton(True)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub chkEditCompressorInformation_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEditCompressorInformation.CheckedChanged
        Try
            Dim blnReadOnly As Boolean = Not chkEditCompressorInformation.Checked
            txtCompressorModelNo.Properties.ReadOnly = blnReadOnly
            txtCompressorSerialNumber.Properties.ReadOnly = blnReadOnly
            txtApplicationCode.Properties.ReadOnly = blnReadOnly
            txtTemperatureCode.Properties.ReadOnly = blnReadOnly
            txtRefrigerantCode.Properties.ReadOnly = blnReadOnly
            txtCustomerID.Properties.ReadOnly = blnReadOnly
            txtCustomerName.Properties.ReadOnly = blnReadOnly
            txtCustomerLocation.Properties.ReadOnly = blnReadOnly
            For i As Integer = 0 To lstCoreP47Device.Count - 1
                If Integer.Parse(lstCoreP47Device(i).P47_Status.DeviceID) = SelectedDeviceNo Then
                    lstCoreP47Device(i).P47_Config.EditCompressorInformation = chkEditCompressorInformation.Checked
                End If
            Next
            ' The asset button follows this box only while it is checked.
            btnAssetInfoConfig.Enabled = chkEditCompressorInformation.Checked
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The five numeric settings take digits and backspace only (NumericOnly); the count fields
    ''' also refuse a decimal point.
    ''' </summary>
    Private Sub txtNoOfEvents_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompressorRuntimeAsShortCycle.KeyPress, txtNoOfEventsForPhaseLockout.KeyPress, txtNoOfEventsForSHTLockout.KeyPress, txtNoOfEventsForShortCycleWarning.KeyPress, txtScrollHighTempTrip.KeyPress, txtScrollHighTempReset.KeyPress
        e.Handled = NumericOnly(e.KeyChar, CType(sender, TextEdit)) Or e.KeyChar = "."c
    End Sub

#End Region

#Region "Write configuration, asset information and commands"

    ''' <summary>
    ''' Checks the six settings against the ranges shown beside them, in the units on screen.
    ''' Returns the message for the first one out of range, or "" when all are in range.
    ''' </summary>
    Public Function ValidateConfigValues() As String
        Dim blnMetric As Boolean = lblScrollHighTempTripUnits.Text.Contains("C")
        If Not InRange(txtScrollHighTempTrip.Text, IIf(blnMetric, 110, 230), IIf(blnMetric, 150, 302)) Then
            Return "Scroll High Temperature Trip Range - " & lblScrollHighTempTripRange.Text
        End If
        If Not InRange(txtScrollHighTempReset.Text, IIf(blnMetric, 80, 176), IIf(blnMetric, 120, 248)) Then
            Return "Scroll High Temperature Reset Range - " & lblScrollHighTempResetRange.Text
        End If
        If Not InRange(txtNoOfEventsForPhaseLockout.Text, 4, 24) Then
            Return "Number of Events for Phase Lockout should be between 4 and 24."
        End If
        If Not InRange(txtNoOfEventsForSHTLockout.Text, 4, 36) Then
            Return "Number of Events for Scroll High Temperature Lockout should be between 4 and 36."
        End If
        If Not InRange(txtCompressorRuntimeAsShortCycle.Text, 1, 6) Then
            Return "Compressor Runtime as Short Cycle should be between 1 and 6 minutes."
        End If
        If Not InRange(txtNoOfEventsForShortCycleWarning.Text, 20, 200) Then
            Return "Number of Events for Short Cycle Warning should be between 20 and 200."
        End If
        Return ""
    End Function

    Private Function InRange(ByVal strValue As String, ByVal dblMin As Double, ByVal dblMax As Double) As Boolean
        If Not IsNumeric(strValue) Then
            Return False
        End If
        Return Val(strValue) >= dblMin And Val(strValue) <= dblMax
    End Function

    ''' <summary>
    ''' Copies the settings on screen into the selected module's P47_Config and writes them. On
    ''' success edit mode is left, so the next poll shows what the module holds.
    ''' </summary>
    Public Function WriteConfigToModule() As Boolean
        Dim objP47Config As clsP47_Config = lstCoreP47Device(ReturnDeviceLogID(SelectedDeviceNo)).P47_Config
        objP47Config.ScrollHighTempTrip = txtScrollHighTempTrip.Text
        objP47Config.ScrollHighTempReset = txtScrollHighTempReset.Text
        objP47Config.NoOfEventsForPhaseLockout = txtNoOfEventsForPhaseLockout.Text
        objP47Config.NoOfEventsForSHTLockout = txtNoOfEventsForSHTLockout.Text
        objP47Config.CompressorRuntimeAsShortCycle = txtCompressorRuntimeAsShortCycle.Text
        objP47Config.NoOfEventsForShortCycleWarning = txtNoOfEventsForShortCycleWarning.Text
        objP47Config.EnableScrollHighTemp = chkScrollHighTemp.Checked
        objP47Config.EnableRemoteAlarm = chkRemoteAlarm.Checked
        objP47Config.EnableDebugMonitoringFeature = chkDebugMonitoringFeature.Checked
        objP47StandardModbus.DeviceAddress = CByte(SelectedDeviceNo)
        If objP47StandardModbus.WriteConfig_StandardModbus_P47(objP47Config) Then
            chkEditValues.Checked = False
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Copies the compressor and customer fields into P47_Config and writes them.
    ''' </summary>
    Public Function WriteAssetInfoToModule() As Boolean
        Dim objP47Config As clsP47_Config = lstCoreP47Device(ReturnDeviceLogID(SelectedDeviceNo)).P47_Config
        objP47Config.ModelNumber = txtCompressorModelNo.Text
        objP47Config.SeriallNumber = txtCompressorSerialNumber.Text
        objP47Config.ApplicationCode = txtApplicationCode.Text
        objP47Config.TemperatureCode = txtTemperatureCode.Text
        objP47Config.RefrigerantCode = txtRefrigerantCode.Text
        objP47Config.CustomerID = txtCustomerID.Text
        objP47Config.CustomerName = txtCustomerName.Text
        objP47Config.CustomerLocation = txtCustomerLocation.Text
        objP47StandardModbus.DeviceAddress = CByte(SelectedDeviceNo)
        If objP47StandardModbus.WriteConfig_AssetInfo_StandardModbus_P47(objP47Config) Then
            chkEditCompressorInformation.Checked = False
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The command byte from the checked boxes: bit 7 clear history, bit 6 module reset (or remote
    ''' reset), bit 5 clear alarm. For example clear history with clear alarm gives 160.
    ''' </summary>
    Public Function CommandForP47(ByVal blnClearHistory As Boolean) As Byte
        Dim bytCommand As Byte = 0
        If blnClearHistory And chkClearHistory.Checked Then bytCommand = bytCommand Or &H80
        If Not blnClearHistory And (chkModuleReset.Checked Or chkRemoteReset.Checked) Then bytCommand = bytCommand Or &H40
        If Not blnClearHistory And chkClearAlarm.Checked Then bytCommand = bytCommand Or &H20
        Return bytCommand
    End Function

    ''' <summary>
    ''' Writes the command built from the boxes and clears them afterwards. Nothing is sent when no
    ''' box is checked.
    ''' </summary>
    Public Function WriteCommandToModule(ByVal blnClearHistory As Boolean) As Boolean
        Dim bytCommand As Byte = CommandForP47(blnClearHistory)
        If bytCommand = 0 Then
            Return False
        End If
        objP47StandardModbus.DeviceAddress = CByte(SelectedDeviceNo)
        WriteCommandToModule = objP47StandardModbus.WriteConfig_ResetInfo_StandardModbus_P47(bytCommand)
        If blnClearHistory Then
            chkClearHistory.Checked = False
        Else
            chkModuleReset.Checked = False
            chkClearAlarm.Checked = False
            chkRemoteReset.Checked = False
        End If
    End Function

    ''' <summary>
    ''' Asks, writes and reports, with the checks every write shares: the module must have been read.
    ''' </summary>
    Private Sub WriteWithConfirmation(ByVal dlgWrite As Func(Of Boolean), ByVal strQuestion As String)
        Try
            WritableModule = SelectedDeviceNo
            If _blnReadModBus_P47(SelectedDeviceNo) = False Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", P47Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If MessageBox.Show(strQuestion, P47Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                If dlgWrite() Then
                    MessageBox.Show("Configuration Values are updated Successfully.", P47Title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    MessageBox.Show("Error in saving the information", P47Title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        Finally
            Me.Cursor = Cursors.Default
            WritableModule = 0
        End Try
    End Sub

    Private Sub btnWriteConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteConfig.Click
        Dim strMessage As String = ValidateConfigValues()
        If strMessage <> "" Then
            MessageBox.Show(strMessage, P47Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        WriteWithConfirmation(AddressOf WriteConfigToModule, "Do you wish to update with new values?")
    End Sub

    Private Sub btnAssetInfoConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetInfoConfig.Click
        WriteWithConfirmation(AddressOf WriteAssetInfoToModule, "Do you wish to update with new values?")
    End Sub

    Private Sub btnWriteCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteCommand.Click, btnWriteToModuleTrans.Click
        WriteWithConfirmation(Function() WriteCommandToModule(False), "Are you sure you want to continue update operation?")
    End Sub

    Private Sub btnClearHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearHistory.Click
        WriteWithConfirmation(Function() WriteCommandToModule(True), "Are you sure you want to clear the history?")
    End Sub

#End Region

#Region "Data logging"

    Private Delegate Sub UpdateUI_DataLogP47Delegate(ByVal bytDeviceNo As Byte, ByVal intIndex As Integer)

    ''' <summary>
    ''' Column titles of the log sheets; row 0 of each sheet holds them and readings follow.
    ''' </summary>
    Private ReadOnly strDataLogColumns() As String = {"Date & Time", "PTC", "Scroll High Temp NTC", "Spare Temp NTC", "Line Phase Voltage", "Pilot Voltage", "L1 Voltage", "L2 Voltage", "L3 Voltage", "Line Reverse Voltage", "Output Contactor Relay", "Compressor", "Warning", "Trip", "Lockout", "Configuration", "Scroll High Temp", "Pilot Voltage Value", "Alert Code"}

    ''' <summary>
    ''' One log sheet per address: sheet n - 1 is "LogReport" and n, with the column titles in row 0.
    ''' </summary>
    Private Sub InitDataLog()
        With FpDataLogging
            If .Sheets.Count < 32 Then
                .Sheets.Count = 32
                For i As Integer = 0 To .Sheets.Count - 1
                    .Sheets(i).SheetName = "LogReport" & (i + 1)
                    .Sheets(i).ColumnCount = strDataLogColumns.Length
                    .Sheets(i).RowCount = 1
                    For c As Integer = 0 To strDataLogColumns.Length - 1
                        .Sheets(i).Cells(0, c).Text = strDataLogColumns(c)
                    Next
                Next
            End If
        End With
    End Sub

    Private Sub chkLoggingEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoggingEnable.CheckedChanged
        Try
            If lstCoreP47Device.Count = 0 Then
                Exit Sub
            End If
            Dim logId As Integer = ReturnDeviceLogID(SelectedDeviceNo)
            InitDataLog()
            If chkLoggingEnable.Checked = True Then
                ' The first enable with no logging type chosen selects automatic logging.
                If Not lstCoreP47Device(logId).P47_Status.DataLoggingEnabled And rbtnLoggingType.SelectedIndex = -1 Then
                    rbtnLoggingType.SelectedIndex = 0
                    lstCoreP47Device(logId).P47_Status.AutoLog = True
                End If
                lstCoreP47Device(logId).P47_Status.DataLoggingEnabled = True
                If lstCoreP47Device(logId).P47_Status.DataLogRowNo < 1 Then
                    lstCoreP47Device(logId).P47_Status.DataLogRowNo = 1
                End If
                pnlLoggingData.Visible = True
                FpDataLogging.ActiveSheetIndex = SelectedDeviceNo - 1
                blnDataLoggingEnabled = True
            Else
                lstCoreP47Device(logId).P47_Status.DataLoggingEnabled = False
                blnDataLoggingEnabled = False
            End If

            Dim checkIfAnyDeviceToLog As Boolean = False
            For i As Integer = 0 To lstCoreP47Device.Count - 1
                checkIfAnyDeviceToLog = checkIfAnyDeviceToLog Or lstCoreP47Device(i).P47_Status.DataLoggingEnabled
            Next
            If Not checkIfAnyDeviceToLog Then
                TimerForDataLogging.Enabled = False
                If BackgroundWorkerForDataLogging.IsBusy Then
                    BackgroundWorkerForDataLogging.WorkerSupportsCancellation = True
                    BackgroundWorkerForDataLogging.CancelAsync()
                End If
            Else
                TimerForDataLogging.Interval = 1000
                TimerForDataLogging.Enabled = True
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 is automatic logging (a row whenever a reading changes), 1 is logging at the chosen
    ''' interval, whose selector is shown only then.
    ''' </summary>
    Private Sub rbtnLoggingType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtnLoggingType.SelectedIndexChanged
        Try
            For i As Integer = 0 To lstCoreP47Device.Count - 1
                If Integer.Parse(lstCoreP47Device(i).P47_Status.DeviceID) = SelectedDeviceNo Then
                    lstCoreP47Device(i).P47_Status.AutoLog = (rbtnLoggingType.SelectedIndex = 0)
                End If
            Next
            lblDatalogTimeInterval.Visible = (rbtnLoggingType.SelectedIndex = 1)
            cboDataLogTimeInterval.Visible = (rbtnLoggingType.SelectedIndex = 1)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' "5 minutes" is stored as 300 seconds, "30 seconds" as 30.
    ''' </summary>
    Private Sub cboDataLogTimeInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDataLogTimeInterval.SelectedIndexChanged
        Try
            Dim strItem() As String = Split(CStr(cboDataLogTimeInterval.SelectedItem), " ")
            For i As Integer = 0 To lstCoreP47Device.Count - 1
                If Integer.Parse(lstCoreP47Device(i).P47_Status.DeviceID) = SelectedDeviceNo Then
                    If strItem(1).ToLower.Contains("minute") Then
                        lstCoreP47Device(i).P47_Status.LogIntervalSetting = CInt(strItem(0)) * 60
                    Else
                        lstCoreP47Device(i).P47_Status.LogIntervalSetting = CInt(strItem(0))
                    End If
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub TimerForDataLogging_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerForDataLogging.Tick
        ' RunWorkerAsync throws while the worker is still running, so a busy tick is skipped.
        If BackgroundWorkerForDataLogging.IsBusy <> True Then
            BackgroundWorkerForDataLogging.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorkerForDataLogging_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerForDataLogging.DoWork
        If BackgroundWorkerForDataLogging.CancellationPending = True Then
            e.Cancel = True
            Exit Sub
        End If
        For Cnt As Integer = 0 To lstCoreP47Device.Count - 1
            If lstCoreP47Device(Cnt).P47_Status.DataLoggingEnabled = True Then
                UpdateUI_DataLogP47(CByte(lstCoreP47Device(Cnt).P47_Status.DeviceID), Cnt)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds one row with the module's readings to its log sheet: with automatic logging when a
    ''' reading differs from the last row, otherwise when LogIntervalSetting seconds have passed
    ''' since the last row. Nothing is logged for a module that was not read.
    ''' </summary>
    Public Sub UpdateUI_DataLogP47(ByVal bytDeviceNo As Byte, ByVal intIndex As Integer)
        Try
            If FpDataLogging.InvokeRequired Then
                FpDataLogging.Invoke(New UpdateUI_DataLogP47Delegate(AddressOf UpdateUI_DataLogP47), New Object() {bytDeviceNo, intIndex})
                Exit Sub
            End If
            If _blnReadModBus_P47(bytDeviceNo) = False Then
                Exit Sub
            End If
            InitDataLog()
            Dim objStatus As clsP47_Status = lstCoreP47Device(intIndex).P47_Status
            Dim strValues() As String = {Format(Now, "MM/dd/yyyy HH:mm:ss"), objStatus.PTCStatus, objStatus.ScrollHighTempNTCStatus, objStatus.SpareTempNTCStatus, objStatus.LinePhaseVoltageStatus, objStatus.PilotVoltageStatus, objStatus.L1Voltage, objStatus.L2Voltage, objStatus.L3Voltage, objStatus.LineReverseVoltageStatus, objStatus.OutputContactorRelayStatus, objStatus.CompressorStatus, objStatus.WarningStatus, objStatus.TripStatus, objStatus.LockoutStatus, objStatus.ConfigurationStatus, objStatus.ScrollHighTemp, objStatus.PilotVoltage, objStatus.AlertCode}
            With FpDataLogging.Sheets(bytDeviceNo - 1)
                Dim intRow As Integer = Math.Max(objStatus.DataLogRowNo, 1)
                Dim blnLog As Boolean = (intRow = 1)
                If Not blnLog Then
                    If objStatus.AutoLog Then
                        For c As Integer = 1 To strValues.Length - 1
                            If .GetText(intRow - 1, c) <> strValues(c) Then
                                blnLog = True
                            End If
                        Next
                    Else
                        blnLog = DateDiff(DateInterval.Second, CDate(.GetText(intRow - 1, 0)), Now) >= objStatus.LogIntervalSetting
                    End If
                End If
                If blnLog Then
                    .RowCount = intRow + 1
                    For c As Integer = 0 To strValues.Length - 1
                        .Cells(intRow, c).Text = strValues(c)
                    Next
                    objStatus.DataLogRowNo = intRow + 1
                End If
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            If FBDialog.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            Dim strDirektory As String = FBDialog.SelectedPath
            'removing the trailing '\' char if it is available
            If (Mid(strDirektory, Len(strDirektory)) = "\") Then
                strDirektory = Mid(strDirektory, 1, Len(strDirektory) - 1)
            End If
            txtCurrentPath.Text = strDirektory
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnSavetoExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavetoExcel.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim strFileName As String = SaveDataLoggingFile()
            MessageBox.Show("File Saved Successfully" & vbNewLine & strFileName, P47Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            LogError(ex)
            MessageBox.Show("Error in saving the file", P47Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes every log sheet to P47_DataLogging_(date_time).xlsx in the folder of txtCurrentPath
    ''' and returns the file's path.
    ''' </summary>
    Public Function SaveDataLoggingFile() As String
        InitDataLog()
        Dim strFileName As String = txtCurrentPath.Text & "\P47_DataLogging_" & Format(Date.Now, "ddMMMyy_HH.mm.ss") & ".xlsx"
        FpDataLogging.SaveExcel(strFileName, FarPoint.Excel.ExcelSaveFlags.NoFlagsSet)
        Return strFileName
    End Function

#End Region

#Region "Technical information"

    ''' <summary>
    ''' Opens the application engineering bulletin shipped beside the program; a missing file does
    ''' nothing.
    ''' </summary>
    Private Sub lblP470AEB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblP470AEB.Click
        Try
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\P47_AEB.pdf") Then
                Process.Start(Application.StartupPath & "\P47_AEB.pdf")
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lblP470Website_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblP470Website.Click
        Try
            Process.Start("http://www.vendor-products.example/en-us/products/compressor-electronics/p47-module.aspx")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

End Class
