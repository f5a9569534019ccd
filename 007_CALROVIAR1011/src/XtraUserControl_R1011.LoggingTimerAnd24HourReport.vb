' Shows the selected device's configuration, identity and port settings from the in-memory device
' list. It also drives data logging and edits the per-device status fields that the logging timer
' reads. On each tick the timer saves logs per device, makes one end-of-day save with a combined
' 24-hour workbook, and starts or cancels the background worker that pushes logged values to the
' UI. The auto-save checkbox and interval list write AutoSaveLoggedData, AutoSaveStartTime and
' AutoSaveTime, which the tick compares against the clock. A shared flag limits the end-of-day
' report to one run per day.
Imports System.IO
Imports FlexCel
Imports FlexCel.Core
Imports FlexCel.XlsAdapter

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Display Config Info"
    ''' <summary>
    ''' When the Modbus-read flag for the selected device is false, both screens are cleared and the
    ''' method returns. Both early exits skip the reset of WritableModule at the end. Every other
    ''' path, including caught exceptions, sets it to 0.
    ''' </summary>
    Public Sub DisplayConfigInfo()
        Try
            If _blnReadModBus(SelectedDeviceNo) = False Then
                Clear_ConfigScreen()
                Clear_DeviceScreen()
                Exit Sub
            End If
            If lstCoreR1011Device.Count = 0 Then Exit Sub
            For i As Integer = 0 To lstCoreR1011Device.Count - 1
                ' Both IDs are parsed as integers, so "01" matches "1". Non-numeric text throws,
                ' the error is logged, and the fields that follow are left unfilled.
                If Integer.Parse(lstCoreR1011Device.Item(i).R1011_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    With lstCoreR1011Device.Item(i).R1011_Config
                        chkEditValues.Checked = .EditConfigurationInfo
                        txtCompressorModelNo.Text = (Trim(.ModelNumber))
                        ' A Nothing serial number leaves the box showing its previous text rather
                        ' than clearing it.
                        If .SerialNumber IsNot Nothing Then
                            txtCompressorSerialNumber.Text = String.Concat(Trim(.SerialNumber.Trim), "")
                        End If
                        txtModulePartNumber.Text = Trim(.ModulePartNumber)
                        txtModuleSerialNumber.Text = (Trim(.ModuleSerialNumber))
                        txtDLTWaittime.Text = .DLTWaitTime.Trim
                        ' Stored values are scaled for display. A raw delay of 15 shows as 30, and
                        ' a raw trip point of 1150 shows as 11.5. Empty text makes CDbl throw, and
                        ' filling stops here.
                        txtOpenCircuitAlarmDelayTime.Text = CDbl(.OpenCircuitWarningDelayTime.Trim) * 2
                        txtLowVoltageTripSetPoint.Text = CDbl((.LowVoltageTripSetPoint.Trim)) / 100
                        txtDLTTripPoint.Text = .DLTTripPoint.Trim
                        txtDLTSetPoint.Text = .DLTResetTime.Trim
                        txtShortCycling.Text = .ShortCycling.Trim
                        txtHighDischargeLineTemperature.Text = .HighDischargeLineTemp.Trim
                        txtMissingPhase.Text = .MissingPhase.Trim
                        txtReversePhase.Text = .ReversePhase.Trim
                        txtLockOutonLockRotor.Text = .LockOutonLockRotor.Trim
                        ' Each protection counts as on unless its trimmed text is exactly "0", so
                        ' "00" still checks the box. The checkbox then decides whether the value
                        ' box can be edited.
                        If txtHighDischargeLineTemperature.Text = "0" Then
                            chkHighDischargeLineTemperature.Checked = False
                        Else
                            chkHighDischargeLineTemperature.Checked = True
                        End If
                        txtHighDischargeLineTemperature.Enabled = chkHighDischargeLineTemperature.Checked

                        If txtMissingPhase.Text = "0" Then
                            chkMissingPhase.Checked = False
                        Else
                            chkMissingPhase.Checked = True
                        End If
                        txtMissingPhase.Enabled = chkMissingPhase.Checked

                        If txtReversePhase.Text = "0" Then
                            chkReversePhase.Checked = False
                        Else
                            chkReversePhase.Checked = True
                        End If
                        txtReversePhase.Enabled = chkReversePhase.Checked

                        If txtLockOutonLockRotor.Text = "0" Then
                            chkLockOutonLockRotor.Checked = False
                        Else
                            chkLockOutonLockRotor.Checked = True
                        End If
                        txtLockOutonLockRotor.Enabled = chkLockOutonLockRotor.Checked

                    End With

                    ' Only 9600 or 19200 baud combined with None, Odd or Even parity produce a
                    ' description. Any other combination leaves the field blank.
                    Dim strPortSettings As String = ""
                    If PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.None Then
                        strPortSettings = "Baud Rate = 9600 ; Parity = None"
                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Odd Then
                        strPortSettings = "Baud Rate = 9600 ; Parity = Odd"
                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Even Then
                        strPortSettings = "Baud Rate = 9600 ; Parity = Even"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.None Then
                        strPortSettings = "Baud Rate = 19200 ; Parity = None"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Odd Then
                        strPortSettings = "Baud Rate = 19200 ; Parity = Odd"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.Even Then
                        strPortSettings = "Baud Rate = 19200 ; Parity = Even"
                    End If

                    With lstCoreR1011Device.Item(i).R1011_Device
                        txtProductName.Text = "  " & .ProductName
                        txtProductCode.Text = "  " & .ProductCode
                        txtCommSettings.Text = strPortSettings
                        txtFirmwareVer.Text = .FirmwareVersion
                    End With
                    ' Only the first matching device is displayed.
                    Exit For
                End If
            Next
            ' Forces an immediate repaint so the new values appear before further work runs on the
            ' UI thread.
            Me.Update()
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
        WritableModule = 0
    End Sub

#End Region


#Region "Data logging lCode"
    Private Sub TimerForDataLogging_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerForDataLogging.Tick
        Try
            For i As Integer = 0 To lstCoreR1011Device.Count - 1
                If lstCoreR1011Device.Item(i).R1011_Status.DataLoggingEnabled = True Then
                    If lstCoreR1011Device.Item(i).R1011_Status.AutoSaveLoggedData = True Then
                        ' A save happens on the first tick where the whole seconds since
                        ' AutoSaveStartTime reach AutoSaveTime. Resetting the start time
                        ' right after the save makes the next interval count from this save.
                        If DateAndTime.DateDiff(DateInterval.Second, lstCoreR1011Device.Item(i).R1011_Status.AutoSaveStartTime, DateTime.Now) >= lstCoreR1011Device.Item(i).R1011_Status.AutoSaveTime Then
                            SaveDataLoggingFile()
                            lstCoreR1011Device.Item(i).R1011_Status.AutoSaveStartTime = DateTime.Now
                        End If
                    End If
                    ' The seconds test holds for every value, so the window covers the whole of
                    ' 23:55 to 23:59. The flag is shared across devices, so only the first enabled
                    ' device reached in that window triggers the save and the report. The report
                    ' runs after this save, so the current log file is already on disk.
                    If DateTime.Now.Hour = 23 And DateTime.Now.Minute >= 55 And DateTime.Now.Second >= 0 And blnSaveLoggedDataFor24Hours = False Then
                        SaveDataLoggingFile()
                        blnSaveLoggedDataFor24Hours = True
                        Generate24HoursReport()
                    End If
                    ' Only a tick that falls in the 23:00 minute re-arms the flag for the next
                    ' day's report.
                    If DateTime.Now.Hour = 23 And DateTime.Now.Minute = 0 And DateTime.Now.Second >= 0 Then
                        blnSaveLoggedDataFor24Hours = False
                    End If
                    ' A single worker serves all devices. It is started only when idle, so ticks
                    ' never overlap worker runs.
                    If BackgroundWorkerForDataLogging.IsBusy = False Then
                        BackgroundWorkerForDataLogging.RunWorkerAsync()
                    End If
                Else
                    If BackgroundWorkerForDataLogging.IsBusy = True Then
                        ' CancelAsync throws InvalidOperationException unless
                        ' WorkerSupportsCancellation is true, so the flag is set first.
                        BackgroundWorkerForDataLogging.WorkerSupportsCancellation = True
                        BackgroundWorkerForDataLogging.CancelAsync()
                    End If
                End If
            Next
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    Private Delegate Sub MakeSheetsVisibleDelegate(ByVal Device As Integer, ByVal Idx As Integer)

#Region "Generate 24 Hours Report"
    ''' <summary>
    ''' Merges today's data-logging workbooks from the current folder into the 24-hour template and
    ''' saves the result as one dated report. A file name qualifies only when it splits on "_" into
    ''' exactly four parts that start with R1011 and DataLogging. Its third part is read with CDate
    ''' in the current culture, and an unparseable date aborts the whole report through the catch.
    ''' </summary>
    Private Sub Generate24HoursReport()
        Try
            Dim Dinf As New DirectoryInfo(txtCurrentPath.Text)
            Dim FList As List(Of String) = New List(Of String)
            For Each Fi As FileInfo In Dinf.GetFiles("*.xlsx")
                Dim FName() As String = Fi.Name.Split("_")
                If (FName.Length = 4) Then
                    If (FName(0) = "R1011" And FName(1) = "DataLogging") Then
                        If CDate(CStr(FName(2))) = Today() Then FList.Add(Fi.Name)
                    End If
                End If

            Next
            Dim strFileMultipleDevices As String = ""
            ' Sorting and then reversing orders the names by descending string order, which sets
            ' the order in which their rows are appended.
            FList.Sort()
            FList.Reverse()
            Dim _File As String = ""
            Dim Fl As New XlsFile(System.Windows.Forms.Application.StartupPath & "\Templates\24HourLoggedReports\R1011_24Hours_DataLogging.xlsx")
            Dim index As Integer = 3
            For Each fNmae As String In FList
                Dim Fpath As String = txtCurrentPath.Text & "\" & fNmae
                Dim FToOpen As XlsFile = New XlsFile(Fpath)
                ' Each source sheet is copied into the template sheet with the same index.
                For iSheet As Integer = 1 To FToOpen.SheetCount
                    FToOpen.ActiveSheet = iSheet
                    Fl.ActiveSheet = iSheet
                    Dim blnRowWithData As Boolean = True
                    Dim r As Integer = 3
                    ' The first free row in column 1 is found again for each sheet, because every
                    ' sheet fills to a different depth.
                    index = 3
                    Do While Fl.GetCellValue(index, 1) IsNot Nothing
                        index = index + 1
                    Loop
                    ' Rows are copied from row 3 down to the first row whose column 1 is empty, 19
                    ' columns each. For example, source rows 3 to 5 land in template rows 11 to 13
                    ' when template rows 3 to 10 are already filled.
                    Do While blnRowWithData
                        If Not FToOpen.GetCellValue(r, 1) Is Nothing Then
                            For c As Integer = 1 To 19
                                Fl.SetCellValue(index, c, FToOpen.GetCellValue(r, c))
                            Next
                            r = r + 1
                            index = index + 1
                        Else
                            blnRowWithData = False
                        End If
                    Loop
                Next
            Next
            ' The report is saved with its active sheet set to the ID of the last enabled device
            ' that has a non-blank ID.
            For i As Integer = 0 To lstCoreR1011Device.Count - 1
                If lstCoreR1011Device.Item(i).R1011_Status.DataLoggingEnabled = True Then
                    If lstCoreR1011Device.Item(i).R1011_Device.DeviceID = "" Then
                        Continue For
                    End If
                    Dim ID As Integer = CInt(lstCoreR1011Device.Item(i).R1011_Device.DeviceID)
                    Fl.ActiveSheet = ID
                End If
            Next

            ' Day and month are not zero-padded, so single-digit values give one-digit parts of
            ' the file name.
            Dim XlsFileName() As String = {Today.Day, "-", Today.Month, "-", Today.Year}
            Dim strXLSFileName As String = String.Concat(XlsFileName)
            ' Today's old report is deleted before the save. If the delete fails, for example
            ' because the file is open, the error is logged and no report is written.
            If File.Exists(txtCurrentPath.Text & "\R1011_24Hours_DataLogging_" & strXLSFileName & ".xlsx") Then
                File.Delete(txtCurrentPath.Text & "\R1011_24Hours_DataLogging_" & strXLSFileName & ".xlsx")
            End If
            Fl.Save(txtCurrentPath.Text & "\R1011_24Hours_DataLogging_" & strXLSFileName & ".xlsx")
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub
#End Region

#Region " Update UI For Data Logging Idx Implementation "
    ''' <summary>
    ''' Implement Backgroundworker dowork function
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BackgroundWorkerForDataLogging_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerForDataLogging.DoWork
        Try
            ' Cancellation is checked before the loop runs and before each device.
            If BackgroundWorkerForDataLogging.CancellationPending Then
                e.Cancel = True
            End If
            ' Runs off the UI thread. A DeviceID that CInt cannot convert throws, which ends the
            ' pass for the remaining devices.
            For i As Integer = 0 To lstCoreR1011Device.Count - 1
                If BackgroundWorkerForDataLogging.CancellationPending Then
                    e.Cancel = True
                    Exit For
                End If
                If lstCoreR1011Device.Item(i).R1011_Status.DataLoggingEnabled = True Then
                    If lstCoreR1011Device.Item(i).R1011_Device.DeviceID = "" Then Continue For
                    Dim ID As Integer = CInt(lstCoreR1011Device.Item(i).R1011_Device.DeviceID)
                    UpdateUI_DataLogR1011(ID, i)
                End If
            Next
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub


#End Region


#End Region
    Public Delegate Sub UpdateUI_DataLogR1011Delegate(ByVal bytDeviceNo As Byte, ByVal intIndex As Integer)
#Region "PID Control , Compressor Starts cofi Controls"
    Private Sub grpAlarmHistory_Click(sender As System.Object, e As System.EventArgs) Handles grpAlarmHistory.Click

    End Sub

    ''' <summary>
    ''' Only toggles whether the modulation percentage can be edited. The entered value is kept
    ''' either way.
    ''' </summary>
    Private Sub chkModulationPercent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCapacityRequest.CheckedChanged
        Try
            If (chkCapacityRequest.Checked = True) Then
                numModulationPercentage.Properties.ReadOnly = False
            Else
                numModulationPercentage.Properties.ReadOnly = True
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub chkUnloaderPeriod_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUnloaderPeriod.CheckedChanged
    End Sub

    Private Sub chkEXVPositionForManualControl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEXVPositionForManualControl.CheckedChanged
        Try
            ' Unchecking makes the field read-only and resets it to "0", so no stale manual
            ' position stays on screen.
            txtEXVPositionForManualControl.Properties.ReadOnly = Not chkEXVPositionForManualControl.Checked
            If chkEXVPositionForManualControl.Checked = False Then
                txtEXVPositionForManualControl.Text = "0"
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub chkAutoSave_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoSave.CheckedChanged
        Try
            For i As Integer = 0 To lstCoreR1011Device.Count - 1
                ' Updates every device matching the selection, not just the first. Resetting the
                ' start time makes the interval count from this toggle, so with 3600 the first
                ' save comes one hour after enabling.
                If Integer.Parse(lstCoreR1011Device.Item(i).R1011_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    lstCoreR1011Device.Item(i).R1011_Status.AutoSaveLoggedData = chkAutoSave.Checked
                    lstCoreR1011Device.Item(i).R1011_Status.AutoSaveStartTime = DateTime.Now
                End If
            Next
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub cmbAutoSaveInterval_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAutoSaveInterval.SelectedIndexChanged
        Try
            Dim IntervalTimeSeconds As Integer
            For i As Integer = 0 To lstCoreR1011Device.Count - 1
                If Integer.Parse(lstCoreR1011Device.Item(i).R1011_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    ' Indexes 0 to 7 map to 1, 2, 3, 6, 9, 12, 15 and 24 hours. Any other index
                    ' leaves the value at 0, which makes the tick's comparison true every time.
                    ' The start time is not reset here, so a shorter interval can trigger a save
                    ' on the next tick.
                    If cmbAutoSaveInterval.SelectedIndex = 0 Then
                        IntervalTimeSeconds = 3600
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 1 Then
                        IntervalTimeSeconds = 7200
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 2 Then
                        IntervalTimeSeconds = 10800
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 3 Then
                        IntervalTimeSeconds = 21600
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 4 Then
                        IntervalTimeSeconds = 32400
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 5 Then
                        IntervalTimeSeconds = 43200
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 6 Then
                        IntervalTimeSeconds = 54000
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 7 Then
                        IntervalTimeSeconds = 86400
                    End If
                    lstCoreR1011Device.Item(i).R1011_Status.AutoSaveTime = IntervalTimeSeconds
                End If
            Next
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region

#Region " Show Hide Parameters based on Engineering mode "
    ''' <summary>
    ''' Show Or Hide Parameters In Engineering Mode
    ''' </summary>
    ''' <param name="ShowEngineeringMode"></param>
    ''' <remarks></remarks>
    Public Sub ShowOrHideParametersInEngineeringMode(ByVal ShowEngineeringMode As Boolean)
        Try
            ' Each label and its field are toggled together, along with the module-update group,
            ' so that no label is left without its input.
            lblDebounceTimeAboveSetPoint.Visible = ShowEngineeringMode
            txtDebounceTimeAboveSetPoint.Visible = ShowEngineeringMode
            lblDebounceTimeBelowResetpoint.Visible = ShowEngineeringMode
            txtDebounceTimeBelowResetpoint.Visible = ShowEngineeringMode
            lblProportionalityCoeffiecientSet.Visible = ShowEngineeringMode
            txtProportionalityCoeffiecientSet.Visible = ShowEngineeringMode
            lblIntegralCoeffiecientSet.Visible = ShowEngineeringMode
            txtIntegralCoeffiecientSet.Visible = ShowEngineeringMode
            lblDiffrentialCoeffiecientSet.Visible = ShowEngineeringMode
            txtDiffrentialCoeffiecientSet.Visible = ShowEngineeringMode
            lblPIDSampleTime.Visible = ShowEngineeringMode
            txtPIDSampleTime.Visible = ShowEngineeringMode
            lblPIDSetpointValueSet.Visible = ShowEngineeringMode
            txtPIDSetpointValueSet.Visible = ShowEngineeringMode
            chkEXVPositionForManualControl.Visible = ShowEngineeringMode
            txtEXVPositionForManualControl.Visible = ShowEngineeringMode
            lblUnloaderPeriod.Visible = ShowEngineeringMode
            numUnloaderPeriod.Visible = ShowEngineeringMode
            lblTempSetPoint.Visible = ShowEngineeringMode
            txtTempSetPoint.Visible = ShowEngineeringMode
            lblTempResetPoint.Visible = ShowEngineeringMode
            txtTempResetPoint.Visible = ShowEngineeringMode
            grpUpdateConfigModule.Visible = ShowEngineeringMode
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region

End Class
