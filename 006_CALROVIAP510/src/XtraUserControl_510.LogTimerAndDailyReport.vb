' Handles the P510 data-logging timer, the merged daily report, the auto-save settings and the
' display of the selected device's configuration. TimerForDataLogging_Tick walks
' lstCoreP510Device: it saves logged data when a device's auto-save interval has passed, builds
' the 24-hour report once per evening after 23:55 (guarded by blnSaveLoggedDataFor24Hours), and
' starts BackgroundWorkerForDataLogging, which calls UpdateUI_DataLogP510 for each logging device
' that has an ID. chkAutoSave and cmbAutoSaveInterval write AutoSaveLoggedData, AutoSaveStartTime
' and AutoSaveTime into the matching device's status, which the tick then reads. Exceptions are
' passed to clsErrorHandler.LogError rather than raised.
#Region "Imports"
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports DevExpress.XtraEditors.DXErrorProvider

Imports System.IO

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.IO.Ports
Imports ECTSerialPortComm
Imports ErrorHandler

Imports FlexCel.XlsAdapter
Imports FlexCel.Core

#End Region

Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl



    ''' <summary>
    ''' Shows or hides rdoBaudRate with the check box, then always syncs the radio selection to the
    ''' port's current rate: 9600 selects index 1 and 19200 selects index 0. Any other rate leaves
    ''' the selection as it was.
    ''' </summary>
    Private Sub chkSetBaudRate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSetBaudRate.CheckedChanged
        If chkSetBaudRate.Checked = True Then
            blnEditBaudRate = True

            rdoBaudRate.Visible = True
        ElseIf chkSetBaudRate.Checked = False Then
            blnEditBaudRate = False

            rdoBaudRate.Visible = False
        End If

        If mdlP510Common.PortCommunication1.BaudRate = 9600 Then
            rdoBaudRate.SelectedIndex = 1
        ElseIf mdlP510Common.PortCommunication1.BaudRate = 19200 Then
            rdoBaudRate.SelectedIndex = 0
        End If
    End Sub


    ''' <summary>
    ''' Setting ExceptionMode.Ignore suppresses the editor's own error display, so only this range
    ''' message is shown.
    ''' </summary>
    Private Sub txtIdentificationNo_InvalidValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs)
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.Ignore
        MessageBox.Show("Identification Number Range Should be from 0 to 255", CPATitle)
    End Sub


    ''' <summary>
    ''' Fills the configuration and device-info editors from the first device whose status DeviceID
    ''' parses to the same integer as SelectedDeviceNo. For example, "007" matches "7". If
    ''' _blnReadModBus is False for that device, both screens are cleared and the method returns
    ''' early, before WritableModule is reset.
    ''' </summary>
    Public Sub DisplayConfigInfo()
        Dim intCount As Integer
        Try
            If _blnReadModBus(SelectedDeviceNo) = False Then
                Clear_ConfigScreen()
                Clear_DeviceScreen()
                Exit Sub
            End If

            If lstCoreP510Device.Count = 0 Then
                Exit Sub
            End If

            For intCount = 0 To lstCoreP510Device.Count - 1

                ' A non-numeric ID on either side makes Int32.Parse throw, which ends the whole
                ' display through the Catch.
                If Int32.Parse(lstCoreP510Device(intCount).P510_Status.DeviceID) = Int32.Parse(SelectedDeviceNo) Then

                    Dim pP510_Config As clsP510_Config = lstCoreP510Device(intCount).P510_Config

                    'P510
                    chkEditValues.Checked = pP510_Config.EditConfigurationInfo

                    txtCompressorModelNo.Text = Trim(pP510_Config.ModelNumber)
                    If Not pP510_Config.SerialNumber Is Nothing Then
                        txtCompressorSerialNumber.Text = Trim(pP510_Config.SerialNumber.Trim) & ""
                    End If
                    txtModulePartNumber.Text = Trim(pP510_Config.ModulePartNumber)
                    txtModuleSerialNumber.Text = Trim(pP510_Config.ModuleSerialNumber)
                    'Open CircuitWarning =AlarmDelay

                    If SelectedDevice = "P510" Then
                        ' The open-circuit delay is shown as the stored value times 2, so "15"
                        ' displays as 30. The low-voltage trip point is shown divided by 100, so
                        ' "2080" displays as 20.8. Text that CDbl cannot convert jumps to the
                        ' Catch and leaves the rest of the screen unfilled.
                        txtDLTWaittime.Text = pP510_Config.DLTWaitTime.Trim
                        txtOpenCircuitAlarmDelayTime.Text = CDbl(pP510_Config.OpenCircuitWarningDelayTime.Trim) * 2
                        txtLowVoltageTripSetPoint.Text = CDbl(pP510_Config.LowVoltageTripSetPoint.Trim) / 100

                        txtDLTTripPoint.Text = pP510_Config.DLTTripPoint.Trim
                        txtDLTSetPoint.Text = pP510_Config.DLTResetTime.Trim

                        txtShortCycling.Text = pP510_Config.ShortCycling.Trim

                        txtHighDischargeLineTemperature.Text = pP510_Config.HighDischargeLineTemp.Trim
                        txtMissingPhase.Text = pP510_Config.MissingPhase.Trim
                        txtReversePhase.Text = pP510_Config.ReversePhase.Trim
                        txtLockOutonLockRotor.Text = pP510_Config.LockOutonLockRotor.Trim

                        ' In each of the four protection settings, the exact text "0" means off:
                        ' the check box is cleared and the text box disabled. Any other text,
                        ' including "00" or an empty string, counts as on.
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
                    End If

                    ' Clearing the local reference does not touch the device entry in
                    ' lstCoreP510Device.
                    pP510_Config = Nothing

                    'Commanication Setting
                    Dim strCommSetup As String = ""
                    ' Only six rate/parity combinations are described. Any other combination
                    ' leaves strCommSetup empty, so txtCommSettings is blanked.
                    If PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then
                        strCommSetup = "Baud Rate = 9600 ; Parity = None"

                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
                        strCommSetup = "Baud Rate = 9600 ; Parity = Odd"

                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then
                        strCommSetup = "Baud Rate = 9600 ; Parity = Even"

                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then
                        strCommSetup = "Baud Rate = 19200 ; Parity = None"

                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
                        strCommSetup = "Baud Rate = 19200 ; Parity = Odd"

                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then
                        strCommSetup = "Baud Rate = 19200 ; Parity = Even"

                    End If


                    Dim pP510_Device As clsP510_DeviceInfo = lstCoreP510Device(intCount).P510_Device
                    ' The product name and code are shown with two leading spaces.
                    txtProductName.Text = "  " & pP510_Device.ProductName
                    txtProductCode.Text = "  " & pP510_Device.ProductCode

                    txtCommSettings.Text = strCommSetup
                    txtFirmwareVer.Text = pP510_Device.FirmwareVersion

                    pP510_Device = Nothing
                    ' Only the first matching device is displayed, even if others share the ID.
                    Exit For
                End If
            Next

            Update()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        ' Reached after a normal pass or a logged exception, but not after either early Exit Sub.
        WritableModule = 0

    End Sub


    Private Delegate Sub MakeSheetsVisibleDelegate(ByVal Device As Integer, ByVal Idx As Integer)

    ''' <summary>
    ''' Takes the device number and list index, the same pair that the worker passes to
    ''' UpdateUI_DataLogP510.
    ''' </summary>
    Public Delegate Sub UpdateUI_DataLogP510Delegate(ByVal bytDeviceNo As Byte, ByVal intIndex As Integer)


    ''' <summary>
    ''' For each device with logging enabled, the tick checks auto-save and the daily report, then
    ''' starts the worker if it is idle. For any device with logging off, a busy worker is asked to
    ''' cancel, even when other devices are still logging.
    ''' </summary>
    Private Sub TimerForDataLogging_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerForDataLogging.Tick
        For intCount As Integer = 0 To lstCoreP510Device.Count - 1
            If lstCoreP510Device(intCount).P510_Status.DataLoggingEnabled = True Then
                If lstCoreP510Device(intCount).P510_Status.AutoSaveLoggedData = True Then
                    ' The save fires on the first tick where the elapsed whole seconds reach
                    ' AutoSaveTime; resetting the start time below begins the next interval
                    ' from that moment.
                    If DateDiff(DateInterval.Second, lstCoreP510Device(intCount).P510_Status.AutoSaveStartTime, Date.Now) >= lstCoreP510Device(intCount).P510_Status.AutoSaveTime Then
                        SaveDataLoggingFile()
                        lstCoreP510Device(intCount).P510_Status.AutoSaveStartTime = Date.Now
                    End If

                End If
                ' For example, a tick at 23:57 with the flag False saves the data, sets the flag
                ' and builds the report, and later ticks before midnight skip it. The check sits
                ' inside the device loop, so whichever enabled device comes first triggers it.
                ' Second >= 0 always holds.
                If DateTime.Now.Hour = 23 And DateTime.Now.Minute >= 55 And DateTime.Now.Second >= 0 And blnSaveLoggedDataFor24Hours = False Then
                    SaveDataLoggingFile()
                    blnSaveLoggedDataFor24Hours = True
                    Generate24HoursReport()
                End If
                ' The flag clears only during the 23:00 minute. If no tick runs in that minute,
                ' the next evening's report is not built.
                If DateTime.Now.Hour = 23 And DateTime.Now.Minute = 0 And DateTime.Now.Second >= 0 Then
                    blnSaveLoggedDataFor24Hours = False
                End If
                If BackgroundWorkerForDataLogging.IsBusy <> True Then
                    BackgroundWorkerForDataLogging.RunWorkerAsync()
                End If
            ElseIf BackgroundWorkerForDataLogging.IsBusy Then
                ' CancelAsync throws InvalidOperationException unless WorkerSupportsCancellation
                ' is True, so the flag is set first.
                BackgroundWorkerForDataLogging.WorkerSupportsCancellation = True
                BackgroundWorkerForDataLogging.CancelAsync()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Merges today's P510 data-logging workbooks from txtCurrentPath into a fresh copy of the
    ''' 24-hour template. It saves the result as P510_24Hours_DataLogging_ followed by the unpadded
    ''' day-month-year, replacing any file of that name. Any failure is logged and no report is
    ''' written.
    ''' </summary>
    Private Sub Generate24HoursReport()
        Try

            Dim strDateFileName As String
            Dim di As New IO.DirectoryInfo(txtCurrentPath.Text)
            Dim aryFi As System.IO.FileInfo() = di.GetFiles("*.xlsx")
            Dim fi As System.IO.FileInfo
            Dim Parts() As String
            Dim lstRptFiles As New List(Of String)
            Dim strFileNames As String
            Dim strPath As String
            Dim xls As XlsFile
            Dim existingFile As String

            For Each fi In aryFi
                Parts = fi.Name.Split(New Char() {"_"c})
                ' Only names that split on "_" into exactly four parts, begin with "P510" and
                ' "DataLogging", and carry today's date (ddMMMyy, as SaveDataLoggingFile names them)
                ' in the third part are merged. A third part of another form ends the whole report
                ' through the Catch.
                If Parts.Length = 4 Then
                    If Parts(0) = "P510" And Parts(1) = "DataLogging" Then

                        If Date.ParseExact(Parts(2), "ddMMMyy", Nothing) = Today Then
                            lstRptFiles.Add(fi.Name)
                        End If
                    End If
                End If
                strFileNames = ""
            Next

            strPath = ""
            Dim inn As Integer


            Dim newfile As String
            Dim xls1 As XlsFile
            Dim ShtCnt As Integer
            Dim E_blnEmptyRow As Boolean
            Dim E_intRow As Integer
            Dim E_intColumn As Integer
            Dim P510_Sht As Integer

            ' Sorting and then reversing processes the files in descending name order, so for the
            ' same date the file with the larger fourth part comes first.
            lstRptFiles.Sort()
            lstRptFiles.Reverse()
            existingFile = ""
            ' The template is reloaded from disk on every call, so rows from earlier reports never
            ' carry over. Data rows start at row 3 of each sheet.
            xls = New FlexCel.XlsAdapter.XlsFile(Application.StartupPath & "\Templates\24HourLoggedReports\P510_24Hours_DataLogging.xlsx")
            inn = 3
            For Each strRptFile As String In lstRptFiles
                newfile = txtCurrentPath.Text + "\" + strRptFile
                xls1 = New XlsFile(newfile)
                ' Sheet n of each source goes into sheet n of the template. A source with more
                ' sheets than the template fails when ActiveSheet is set, which aborts the report
                ' through the Catch.
                For ShtCnt = 1 To xls1.SheetCount
                    xls1.ActiveSheet = ShtCnt
                    xls.ActiveSheet = ShtCnt
                    E_blnEmptyRow = True
                    E_intRow = 3
                    ' Rows go below those already copied into this sheet from earlier files.
                    inn = 3
                    ' Finds the first empty cell in column 1 from row 3 down. For example, if rows
                    ' 3 to 7 already hold data from an earlier file, copying starts at row 8.
                    Do While xls.GetCellValue(inn, 1) IsNot Nothing : inn = inn + 1 : Loop
                    ' Copies 19 columns per row from source row 3 down, stopping at the first row
                    ' whose column-1 cell is empty. Any data after that gap is not copied.
                    Do While E_blnEmptyRow = True
                        If Not xls1.GetCellValue(E_intRow, 1) Is Nothing Then
                            For E_intColumn = 1 To 19

                                xls.SetCellValue(inn, E_intColumn, xls1.GetCellValue(E_intRow, E_intColumn))

                            Next E_intColumn
                            E_intRow = E_intRow + 1
                            inn = inn + 1
                        Else
                            E_blnEmptyRow = False
                        End If
                    Loop
                Next
            Next

            ' This loop only changes which sheet is active when saved: the last logging device
            ' with an ID decides it. The string DeviceID is converted to an Integer sheet index,
            ' and a non-numeric ID throws into the Catch.
            For intCount As Integer = 0 To lstCoreP510Device.Count - 1
                If lstCoreP510Device(intCount).P510_Status.DataLoggingEnabled = True Then
                    If lstCoreP510Device(intCount).P510_Device.DeviceID <> "" Then
                        P510_Sht = (lstCoreP510Device(intCount).P510_Device.DeviceID)
                        xls.ActiveSheet = P510_Sht
                    End If
                End If
            Next

            strDateFileName = Date.Today.Day & "-" & Date.Today.Month & "-" & Date.Today.Year
            ' The existing file is deleted first so that the save writes a fresh report.
            If File.Exists(txtCurrentPath.Text & "\P510_24Hours_DataLogging_" & strDateFileName & ".xlsx") Then
                File.Delete(txtCurrentPath.Text & "\P510_24Hours_DataLogging_" & strDateFileName & ".xlsx")
            End If
            xls.Save(txtCurrentPath.Text & "\P510_24Hours_DataLogging_" & strDateFileName & ".xlsx")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. If cancellation is already pending on entry, the result is marked
    ''' cancelled.
    ''' </summary>
    Private Sub BackgroundWorkerForDataLogging_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerForDataLogging.DoWork
        Dim intDevId As Integer
        If BackgroundWorkerForDataLogging.CancellationPending = True Then
            e.Cancel = True
        End If

        For Cnt As Integer = 0 To lstCoreP510Device.Count - 1
            If lstCoreP510Device(Cnt).P510_Status.DataLoggingEnabled = True Then
                If lstCoreP510Device(Cnt).P510_Device.DeviceID <> "" Then
                    ' The string DeviceID is implicitly converted to an Integer. It is then passed
                    ' with the list index so UpdateUI_DataLogP510 can locate the device's entry.
                    intDevId = lstCoreP510Device(Cnt).P510_Device.DeviceID
                    UpdateUI_DataLogP510(intDevId, Cnt)
                End If
            End If
        Next
    End Sub

    Private Sub grpAlarmHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpAlarmHistory.Click
        ' Shows the group box's current height in a message box on each click.
        MsgBox(grpAlarmHistory.Height)
    End Sub

    ''' <summary>
    ''' Updates every device whose numeric ID equals SelectedDeviceNo, because the loop does not
    ''' stop at the first match. Resetting AutoSaveStartTime makes the next auto-save fall one full
    ''' interval after the box is toggled.
    ''' </summary>
    Private Sub chkAutoSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoSave.CheckedChanged
        Try
            For intCount As Integer = 0 To lstCoreP510Device.Count - 1
                If Int32.Parse(lstCoreP510Device(intCount).P510_Status.DeviceID) = Int32.Parse(SelectedDeviceNo) Then
                    lstCoreP510Device(intCount).P510_Status.AutoSaveLoggedData = chkAutoSave.Checked
                    lstCoreP510Device(intCount).P510_Status.AutoSaveStartTime = Date.Now

                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the list index to seconds: 0 to 1 hour, 1 to 2, 2 to 3, 3 to 6, 4 to 9, 5 to 12, 6 to
    ''' 15 and 7 to 24 hours (86400). Any other index, such as -1, stores 0, which makes the tick
    ''' save on every pass. AutoSaveStartTime is not reset here, so the new interval counts from the
    ''' last save or toggle.
    ''' </summary>
    Private Sub cmbAutoSaveInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAutoSaveInterval.SelectedIndexChanged
        Try
            Dim intAutoSaveIntervalTime As Integer
            For intCount As Integer = 0 To lstCoreP510Device.Count - 1
                If Int32.Parse(lstCoreP510Device(intCount).P510_Status.DeviceID) = Int32.Parse(SelectedDeviceNo) Then
                    If cmbAutoSaveInterval.SelectedIndex = 0 Then
                        intAutoSaveIntervalTime = 3600
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 1 Then
                        intAutoSaveIntervalTime = 7200
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 2 Then
                        intAutoSaveIntervalTime = 10800
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 3 Then
                        intAutoSaveIntervalTime = 21600
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 4 Then
                        intAutoSaveIntervalTime = 32400
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 5 Then
                        intAutoSaveIntervalTime = 43200
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 6 Then
                        intAutoSaveIntervalTime = 54000
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 7 Then
                        intAutoSaveIntervalTime = 86400
                    End If
                    lstCoreP510Device(intCount).P510_Status.AutoSaveTime = intAutoSaveIntervalTime
                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

End Class
