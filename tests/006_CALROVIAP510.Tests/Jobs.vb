' One test a job of the P510 part, through the part's own code against the device stand-in.
Imports System.ComponentModel
Imports CALROVIA.P510
Imports Xunit

Public Class Jobs

    '--- 1. Read a device (the poll that fills lstCoreP510Device) and detection for the scan
    <Fact>
    Public Sub ReadDeviceStandardModbus()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        Assert.True(_blnReadModBus(Addr))
        With Device
            ' NewScreen set the product name to P510, so LRS510 shows that the poll replaced it
            ' with what the device reports.
            Assert.Equal("LRS510", .P510_Status.ProductName)
            Assert.Equal("ON", .P510_Status.CompressorStatus)
            Assert.Equal("567", .P510_History.TotalCompStarts)
            Assert.Equal("SN510000123", .P510_Config.SerialNumber)
        End With
        ' Detection is a separate probe by a fresh decoder at the same address, apart from the
        ' screen.
        Assert.True(New clsP510_StandardModbus().Is_P510_Detected(Addr))
    End Sub

    <Fact>
    Public Sub ReadDeviceEct()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        Assert.True(_blnReadModBus(Addr))
        With Device
            Assert.Equal("CLOSED", .P510_Status.RelayStatus)
            Assert.Equal("180", .P510_Status.TempDLT)
            Assert.Equal("P510-MODEL-01", .P510_Config.ModelNumber)
            ' The ECT poll stores the DLT trip point with one decimal, 200.0, as the configuration
            ' screen later shows it.
            Assert.Equal("200.0", .P510_Config.DLTTripPoint)
            Assert.Equal("567", .P510_History.TotalCompStarts)
            Assert.Equal("230", .P510_DebugInfo.PilotVoltage)
            Assert.Equal("P510", .P510_Device.ProductName)
        End With
    End Sub

    '--- 2. Status screen, English and metric units
    <Fact>
    Public Sub StatusScreenEnglishAndMetric()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        ' An empty password fills the status boxes from what the poll stored in the device list.
        c.StatusSelected("")
        Assert.Equal("ON", c.txtCompressorONOFF.Text)
        Assert.Equal("CLOSED", c.txtRelayStatus.Text)
        Assert.Equal("NONE", c.txtAlertStatus.Text)
        Assert.Equal("12.5", c.txtCT1.Text)
        Assert.Equal("189", c.txtDLTTemp.Text)          ' top cap thermistor: reading + 9
        Assert.Equal("180", c.lblSensorTemp.Text)
        Assert.True(c.chk208V.Checked)
        Assert.True(c.chk60Hz.Checked)
        c.ConfigureUI_MetricUnits_P510()
        c.StatusSelected("")
        ' StatusSelected runs again after the switch so the boxes are refilled; the 180 °F sensor
        ' reading becomes (180 − 32) × 5/9 = 82.2 °C.
        Assert.Equal("82.2", c.lblSensorTemp.Text)
    End Sub

    '--- 3. Configuration screen, edit mode and its input checks
    <Fact>
    Public Sub ConfigurationScreenAndEditMode()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        ' ConfigSelected is private, so Run calls it by reflection; it copies the read
        ' configuration into boxes that stay read-only until edit mode.
        Run(c, "ConfigSelected")
        Assert.Equal("P510-MODEL-01", c.txtCompressorModelNo.Text)
        Assert.Equal("200.0", c.txtDLTTripPoint.Text)
        Assert.Equal("225.0", c.txtDLTSetPoint.Text)
        Assert.Equal("108", c.txtLowVoltageTripSetPoint.Text)
        Assert.Equal("240", c.txtShortCycling.Text)
        Assert.True(c.chkHighDischargeLineTemperature.Checked)
        Assert.True(c.txtDLTWaittime.Properties.ReadOnly)
        ' Checking Edit Values unlocks the boxes and also sets EditConfigurationInfo on the device
        ' entry.
        c.chkEditValues.Checked = True
        Assert.False(c.txtDLTWaittime.Properties.ReadOnly)
        Assert.True(Device.P510_Config.EditConfigurationInfo)
        c.txtHighDischargeLineTemperature.Text = "7"
        Dim e As New CancelEventArgs
        ' The Validating handler is called directly with a fresh CancelEventArgs; Cancel coming
        ' back True means 7 is refused.
        Run(c, "txtHighDischargeLineTemperature_Validating", c.txtHighDischargeLineTemperature, e)
        Assert.True(e.Cancel)
    End Sub

    <Fact>
    Public Sub WaitTimeBoxRefusesALoneSign()
        Dim c = NewScreen(False)
        c.txtDLTWaittime.Text = "-"                     ' the key filter lets a lone sign through
        Dim e As New CancelEventArgs
        ' A lone minus sign is caught at validation with Cancel set to True.
        Run(c, "txtDLTWaittime_Validating", c.txtDLTWaittime, e)
        Assert.True(e.Cancel)
    End Sub

    '--- 4. Write module and lockout configuration, both protocols
    <Fact>
    Public Sub LockoutReadOfASilentModuleFails()
        Connect(False)
        ' Only the line is opened, with no screen or device list. With nothing answering at
        ' address 9, the read returns False rather than throwing.
        Dim p As New clsP510_StandardModbus With {.DeviceAddress = 9}      ' nothing answers at 9
        Assert.False(p.ReadConfig_ModuleAndLockOutInfo_StandardModbus_P510())
    End Sub

    <Fact>
    Public Sub WriteConfigurationStandardModbus()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        Run(c, "ConfigSelected")
        c.chkEditValues.Checked = True
        c.txtDLTWaittime.Text = "25"
        Using answers As New DialogAnswers
            Click(c, "btnWriteConfig_Click")
            Assert.Contains("Configuration Values are updated Successfully.", answers.All)
        End Using
        ' Holding reads register 557 straight off the device, which shows the write reached it.
        ' The poll that follows shows the decoder reads it back as "25".
        Assert.Equal(25, Holding(557, 1)(0))
        Assert.True(Poll(c))
        Assert.Equal("25", Device.P510_Config.DLTWaitTime)
        c.txtDLTWaittime.Text = "20"
        Using New DialogAnswers
            Click(c, "btnWriteConfig_Click")
        End Using
        Assert.Equal(20, Holding(557, 1)(0))
    End Sub

    <Fact>
    Public Sub WriteConfigurationEct()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        Run(c, "ConfigSelected")
        c.chkEditValues.Checked = True
        c.txtDLTWaittime.Text = "25"
        c.chkMissingPhase.Checked = False
        Using answers As New DialogAnswers
            Click(c, "btnWriteConfig_Click")
            Assert.Contains("Configuration Values are updated Successfully.", answers.All)
        End Using
        Dim lockout = EctObject(&H30)
        ' In the object's reply, byte 14 holds the wait time and byte 8 the lockout enable flags:
        ' 0x49 is 0100 1001, with bit 5 clear.
        Assert.Equal(25, lockout(14))
        Assert.Equal(&H49, lockout(8))                 ' missing phase (bit 5) no longer enabled
        Assert.True(Poll(c))
        Assert.Equal("25", Device.P510_Config.DLTWaitTime)
        Assert.False(Device.P510_Config.EnableMissingPhaseForP510)
        c.txtDLTWaittime.Text = "20"
        c.chkMissingPhase.Checked = True
        c.txtMissingPhase.Text = "3"
        Using New DialogAnswers
            Click(c, "btnWriteConfig_Click")
        End Using
        ' Enabling missing phase again sets bit 5: 0x49 OR 0x20 = 0x69.
        Assert.Equal(&H69, EctObject(&H30)(8))
    End Sub

    '--- 5. Write the four identification strings
    <Fact>
    Public Sub WriteIdentificationStandardModbus()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        Run(c, "ConfigSelected")
        c.chkEditValues.Checked = True
        ' Model and module serial are changed and then written through
        ' btnWriteLockOutEnable_Click; the following poll reads both back.
        c.txtCompressorModelNo.Text = "P510-MODEL-02"
        c.txtModuleSerialNumber.Text = "MS-510-000099"
        Using answers As New DialogAnswers
            Click(c, "btnWriteLockOutEnable_Click")
            Assert.Contains("Configuration Values are updated Successfully.", answers.All)
        End Using
        Assert.True(Poll(c))
        Assert.Equal("P510-MODEL-02", Device.P510_Config.ModelNumber)
        Assert.Equal("MS-510-000099", Device.P510_Config.ModuleSerialNumber)
        ' Restores the identification other tests assert, such as P510-MODEL-01.
        c.txtCompressorModelNo.Text = "P510-MODEL-01"
        c.txtModuleSerialNumber.Text = "MS-510-000042"
        Using New DialogAnswers
            Click(c, "btnWriteLockOutEnable_Click")
        End Using
    End Sub

    <Fact>
    Public Sub WriteIdentificationEct()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        Run(c, "ConfigSelected")
        c.chkEditValues.Checked = True
        ' Only the compressor serial changes; the model read back unchanged shows the other
        ' strings are sent as they stood.
        c.txtCompressorSerialNumber.Text = "SN51000099"
        Using answers As New DialogAnswers
            Click(c, "btnWriteLockOutEnable_Click")
            Assert.Contains("Configuration Values are updated Successfully.", answers.All)
        End Using
        Assert.True(Poll(c))
        Assert.Equal("SN51000099", Device.P510_Config.SerialNumber)
        Assert.Equal("P510-MODEL-01", Device.P510_Config.ModelNumber)
        ' Restores the serial number for later tests.
        c.txtCompressorSerialNumber.Text = "SN51000012"
        Using New DialogAnswers
            Click(c, "btnWriteLockOutEnable_Click")
        End Using
    End Sub

    '--- 6. Clear history and remote reset (the maker's frames carry them in the command byte)
    <Fact>
    Public Sub ClearHistoryAndRemoteReset()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        Run(c, "ConfigSelected")
        ' Both boxes checked together give command byte 192 = 0x80 + 0x40, found at reply byte 23
        ' of object 0x30.
        c.chkClearHistory.Checked = True
        c.chkRemoteReset.Checked = True
        Using answers As New DialogAnswers
            Click(c, "btnWriteToModuleTrans_Click")
            Assert.Contains("Configuration Values are updated Successfully.", answers.All)
        End Using
        Assert.Equal(192, EctObject(&H30)(23))
        ' The write unchecks Clear History itself, so a clear is sent again only when the box is
        ' checked again.
        Assert.False(c.chkClearHistory.Checked)
        c.chkClearHistory.Checked = True
        Using New DialogAnswers
            Click(c, "btnWriteToModuleTrans_Click")
        End Using
        ' With only Clear History checked again the byte is 128, so clear history is 0x80 and the
        ' remote reset bit is not sent a second time.
        Assert.Equal(128, EctObject(&H30)(23))
        Using New DialogAnswers                         ' a plain configuration write clears the command
            Click(c, "btnWriteConfig_Click")
        End Using
        Assert.Equal(0, EctObject(&H30)(23))
    End Sub

    '--- 7. Factory defaults: the next diagnostic frame carries clear EPROM (relay byte bit 7)
    <Fact>
    Public Sub FactoryDefaults()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        Using New DialogAnswers
            Click(c, "btnFactorySettings_Click")
        End Using
        ' After the click, ClearEPROM is flagged on the device entry and its box is unchecked.
        Assert.True(Device.P510_DebugInfo.ClearEPROM)
        Assert.False(c.chkClearEPROM.Checked)
        ' Passing its own clsP510 to Poll lets the test read the diagnostic frame that was sent,
        ' Tx_Debug, whose byte 7 is the relay byte.
        Dim p As New clsP510
        Assert.True(Poll(c, p))
        Assert.Equal(&H80, p.Tx_Debug(7))
        ' After that frame ModifySettings is cleared, and byte 7 of the next poll is back to 0.
        Assert.False(Device.P510_DebugInfo.ModifySettings)
        Assert.True(Poll(c, p))
        Assert.Equal(0, p.Tx_Debug(7))                 ' sent once only
    End Sub

    '--- 8. Device information screen
    <Fact>
    Public Sub DeviceInformationScreen()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        Run(c, "DeviceInfoSelected")
        ' Product name and code are shown with two leading spaces.
        Assert.Equal("  P510", c.txtProductName.Text)
        Assert.Equal("  P510-001", c.txtProductCode.Text)
        Assert.Equal("1.05.00", c.txtFirmwareVer.Text)
        ' The settings shown match the 19200 baud and no parity the port was opened with.
        Assert.Equal("Baud Rate = 19200 ; Parity = None", c.txtCommSettings.Text)
    End Sub

    '--- 9. History screen
    <Fact>
    Public Sub HistoryScreen()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        c.HistorySelected()
        With c.FpCompHis.Sheets(0)
            ' Sheet cells are (row, column) and zero-based. Row 0 holds compressor starts, and
            ' column 9 holds the total 567 the poll also stored.
            Assert.Equal("10", .GetText(0, 1))
            Assert.Equal("72", .GetText(0, 8))          ' seven days' starts added up
            Assert.Equal("567", .GetText(0, 9))
            Assert.Equal("12.0", .GetText(1, 1))
        End With
        Assert.Equal("Short Cycling", c.FpRecentAlarms.Sheets(0).GetText(0, 1))
        Assert.Equal("NONE", c.FpRecentAlarms.Sheets(0).GetText(3, 1))
        With c.FpAlarmHis.Sheets(0)
            ' An X marks each alarm counted in the history grid; an empty cell means none.
            Assert.Equal("X", .GetText(0, 1))
            Assert.Equal("X", .GetText(0, 2))
            Assert.Equal("", .GetText(0, 3))
            Assert.Equal("4", .GetText(0, 9))
            Assert.Equal("X", .GetText(2, 1))
        End With
    End Sub

    '--- 10. Save the history to Excel over its template
    <Fact>
    Public Sub SaveHistoryToExcel()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        c.HistorySelected()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "P510_History_Test.xls")
        ' Deleted first so the check reads the file this save makes, not one left from an earlier
        ' run.
        If IO.File.Exists(path) Then IO.File.Delete(path)
        Using answers As New DialogAnswers
            c.GenerateReport_P510(path, P510Title)
            Assert.Contains("File Saved Successfully", answers.All)
        End Using
        Dim xls As New FlexCel.XlsAdapter.XlsFile(path)
        ' The sheet is named after the device address, and FlexCel cells are (row, column),
        ' one-based.
        Assert.Equal("Address - 3", xls.SheetName)
        Assert.Equal("ON", CStr(xls.GetCellValue(6, 5)))
        Assert.Equal("P510-MODEL-01", CStr(xls.GetCellValue(33, 5)))
        Assert.Equal("Compressor Starts", CStr(xls.GetCellValue(57, 2)))
        Assert.Equal("567", CStr(xls.GetCellValue(57, 11)))
        Assert.Equal("Short Cycling", CStr(xls.GetCellValue(61, 5)))
    End Sub

    '--- 11. Data logging: enable, timer and worker, save to Excel, the 24-hour report
    <Fact>
    Public Sub DataLogging()
        Dim c = NewScreen(False)
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "p510log")
        ' A fresh empty folder, so the later Assert.Single counts only this run's file.
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        c.txtCurrentPath.Text = folder
        Assert.True(Poll(c))
        c.chkLoggingEnable.Checked = True
        Assert.True(Device.P510_Status.DataLoggingEnabled)
        Assert.True(Device.P510_Status.AutoLog)
        Assert.True(c.TimerForDataLogging.Enabled)
        Dim until As DateTime = DateTime.Now.AddSeconds(5)
        ' The test runs on the window's thread, so DoEvents is needed for the logging timer to
        ' fire; the loop waits up to 5 seconds for the first logged row.
        Do While Device.P510_DataLogParameters.LoggedDate.Count = 0 AndAlso DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' Logging stops as soon as the first row appears, so no second row is added before the
        ' count is checked.
        c.chkLoggingEnable.Checked = False
        Assert.Equal(1, Device.P510_DataLogParameters.LoggedDate.Count)
        With c.FpDataLogging.Sheets("LogReport" & Addr)
            Assert.Equal("ON", .GetText(2, 2))
            ' The temperature cell carries its unit, ° F in English units.
            Assert.Equal("180 ° F", .GetText(2, 13))
        End With
        Using answers As New DialogAnswers
            Click(c, "btnSavetoExcel_Click")
            Assert.Contains("File Saved Successfully", answers.All)
        End Using
        Dim saved = IO.Directory.GetFiles(folder, "P510_DataLogging_*.xlsx")
        Assert.Single(saved)
        Dim xls As New FlexCel.XlsAdapter.XlsFile(saved(0))
        xls.ActiveSheet = Addr
        Assert.Equal("ON", CStr(xls.GetCellValue(3, 3)))
        ' A successful save empties LoggedDate.
        Assert.Equal(0, Device.P510_DataLogParameters.LoggedDate.Count)
        ' The 24-hour report is named with the day, month and year unpadded and joined by hyphens.
        ' Like the save, it holds the device on sheet index Addr.
        Run(c, "Generate24HoursReport")
        Dim report = IO.Path.Combine(folder, "P510_24Hours_DataLogging_" & Date.Today.Day & "-" & Date.Today.Month & "-" & Date.Today.Year & ".xlsx")
        Assert.True(IO.File.Exists(report))
        xls = New FlexCel.XlsAdapter.XlsFile(report)
        xls.ActiveSheet = Addr
        Assert.Equal("ON", CStr(xls.GetCellValue(3, 3)))
    End Sub

    <Fact>
    Public Sub AFailedLogSaveKeepsTheLoggedRows()
        Dim c = NewScreen(False)
        ' A unique folder name that is never created, so the save fails.
        c.txtCurrentPath.Text = IO.Path.Combine(IO.Path.GetTempPath(), "p510-no-folder-" & Guid.NewGuid().ToString("N"))
        Assert.True(Poll(c))
        c.chkLoggingEnable.Checked = True
        ' UpdateUI_DataLogP510 logs one row at once, without waiting for the timer.
        c.UpdateUI_DataLogP510(Addr, 0)
        c.chkLoggingEnable.Checked = False
        Assert.ThrowsAny(Of Exception)(Sub() Run(c, "SaveDataLoggingFile"))
        ' The failed save does not clear LoggedDate, unlike a successful one.
        Assert.Equal(1, Device.P510_DataLogParameters.LoggedDate.Count)
    End Sub

    <Fact>
    Public Sub AutoSaveRunsOnALateTick()
        Dim c = NewScreen(False)
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "p510-log-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Try
            c.txtCurrentPath.Text = folder
            Assert.True(Poll(c))
            c.chkLoggingEnable.Checked = True
            c.chkAutoSave.Checked = True
            c.cmbAutoSaveInterval.SelectedIndex = 0     ' every hour
            ' The tick that fell on the hour itself was missed.
            Device.P510_Status.AutoSaveStartTime = DateTime.Now.AddSeconds(-3605)
            ' A start time 3605 s back puts this tick 5 s past the hour, and that one tick must
            ' still save a file.
            Run(c, "TimerForDataLogging_Tick", c, EventArgs.Empty)
            Assert.Single(IO.Directory.GetFiles(folder, "P510_DataLogging_*.xlsx"))
        Finally
            ' Stops logging and removes the folder even when an assertion failed, so the timer
            ' does not run on into later tests.
            c.chkLoggingEnable.Checked = False
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    '--- 12. Diagnosis tab, shown for password 1
    <Fact>
    Public Sub DiagnosisTab()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        ' Password 1 shows the Diagnosis tab; the empty password at the end hides it again.
        c.StatusSelected("1")
        Assert.True(c.XtratbDiagnosis.PageVisible)
        ' The diagnosis boxes are filled from P510_DebugInfo, which the ECT poll above stored.
        c.UpdateUI_DiagnosisInfoP510()
        Assert.Equal("230", c.txtPilotVoltage.Text)
        Assert.Equal("600", c.txtDLTRawReading.Text)
        Assert.Equal("SWITCH 5", c.txtLogicBoardDipSwitch.Text)
        c.StatusSelected("")
        Assert.False(c.XtratbDiagnosis.PageVisible)
    End Sub

    '--- 13. Technical information: picture and bulletin beside the program
    <Fact>
    Public Sub TechnicalInformation()
        Dim c = NewScreen(False)
        ' Loads the picture from the program folder, where FilesBesideProgram copied it and the
        ' bulletin checked next.
        c.UpdateUI_TechnicalInformationP510()
        Assert.NotNull(c.picAEB.Image)
        Assert.True(My.Computer.FileSystem.FileExists(Application.StartupPath & "\P510_AEB.pdf"))
    End Sub

End Class
