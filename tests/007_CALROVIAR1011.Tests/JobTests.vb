Imports System.Windows.Forms
Imports CALROVIA.R1011
Imports DevExpress.XtraEditors
Imports Xunit

''' <summary>
''' One test a job of the R1011 screen, through the part's own classes against the device
''' stand-in on COM9 (address 4, data in stubs/DeviceStandIn/data/R1011.txt). Writes stay in the
''' stand-in for the run, so a read test never checks a field that a write test changes (the DLT
''' trip point, the compressor serial number).
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' The message a confirmed write ends with. Each write test compares it with the last message
    ''' box shown.
    ''' </summary>
    Private Const Saved As String = "Configuration Values are updated Successfully."

    ''' <summary>
    ''' A short form for finding a named CheckEdit on the screen.
    ''' </summary>
    Private Shared Function Check(ByVal uc As XtraUserControl_R1011, ByVal strName As String) As CheckEdit
        Return Ctl(Of CheckEdit)(uc, strName)
    End Function

    <Fact>
    Public Sub EctPoll_ReadsStatusConfigurationLockoutHistoryDiagnosticsAndDeviceId()
        ' The Ect tests connect with False and the standard Modbus tests with True.
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Dim strFrames As String = ""
            ' The frames exchanged during the poll come back in strFrames and are checked at the
            ' end of the test.
            Assert.True(Poll(uc, strFrames))
            ' A successful poll marks the device's address as read.
            Assert.True(_blnReadModBus(Address))
            With lstCoreR1011Device(0)
                Assert.Equal("12.5", .R1011_Status.CurrentCT1)
                Assert.Equal("180", .R1011_Status.TempDLT)
                Assert.Equal("Short Cycling", .R1011_Status.AlertBeingDisplayed)
                Assert.Equal("ON", .R1011_Status.CompressorStatus)
                ' The ECT serial number comes padded with NUL or spaces and is trimmed before
                ' comparing. The standard Modbus test compares it untrimmed.
                Assert.Equal("1906R1011A04", .R1011_Config.ModuleSerialNumber.Trim(ChrW(0), " "c))
                Assert.Equal("2.5", .R1011_Config.MinONTime)
                Assert.Equal("185", .R1011_Config.LowVoltageTripSetPoint)
                Assert.Equal("1234", .R1011_History.TotalCompStarts)
                Assert.Equal("7", .R1011_DebugInfo.UnknownReset)
                Assert.Equal("K5DC", .R1011_Device.ProductName)
                Assert.Equal("1.02.03", .R1011_Device.FirmwareVersion)
            End With
            Assert.Contains("Request Send", strFrames)
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub StandardModbusPoll_ReadsStatusIdentityAssetAndSettings()
        Connect(True)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Dim strFrames As String = ""
            Assert.True(Poll(uc, strFrames))
            Assert.True(_blnReadModBus(Address))
            With lstCoreR1011Device(0)
                Assert.Equal("12.5", .R1011_Status.CurrentCT2)
                Assert.Equal("230", .R1011_Status.ModuleVoltage)
                Assert.Equal("Short Cycling", .R1011_Status.AlertBeingDisplayed)
                Assert.Equal("1.02.03", .R1011_Device.FirmwareVersion)
                Assert.Equal("1906R1011A04", .R1011_Config.ModuleSerialNumber)
                Assert.Equal("2.5", .R1011_Config.MinONTime)
                Assert.Equal("185", .R1011_Config.LowVoltageTripSetPoint)
                Assert.True(.R1011_Config.EnableMissingPhaseForR1011)
                ' The counter is a Long, hence 9L.
                Assert.Equal(9L, .R1011_History.ShortCycleCounters)
            End With
            Assert.Contains("Request Send", strFrames)
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub StatusScreen_ShowsTheReadingsAndClearsWhenTheDeviceIsNotRead()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Assert.True(Poll(uc))
            ' StatusSelected fills the status page from the polled values.
            uc.StatusSelected("")
            Assert.Equal("12.5", GetText(uc, "txtCT1"))
            Assert.Equal("230", GetText(uc, "txtPowerSupplyVoltage"))
            Assert.Contains("Short Cycling", GetText(uc, "txtAlarmDisplayed"))
            ' Once the device counts as unread, refreshing the page blanks the readings instead of
            ' leaving the old ones.
            _blnReadModBus(Address) = False
            uc.UpdateUI_StatusR1011()
            Assert.Equal("", GetText(uc, "txtCT1"))
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub ConfigurationScreen_EnglishAndMetricUnitsEditModeAndInputChecks()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Assert.True(Poll(uc))
            uc.UpdateUI_ConfigIDR1011()
            ' In English units the set point shows as 230.0 F, with one decimal.
            Assert.Equal("230.0", GetText(uc, "txtDLTSetPoint"))
            Assert.Equal("240", GetText(uc, "txtShortCycling"))
            Assert.Equal("1906R1011A04", GetText(uc, "txtModuleSerialNumber").Trim(ChrW(0), " "c))

            ' After switching to metric, 230 F shows as (230 - 32) × 5 / 9 = 110 C, as a whole
            ' number.
            uc.ConfigureUI_MetricUnits()
            uc.UpdateUI_ConfigIDR1011()
            Assert.Equal("110", GetText(uc, "txtDLTSetPoint"))

            ' In edit mode a poll must not overwrite typed values: the device still holds 2.5, yet
            ' the box keeps 3.
            Check(uc, "chkEditValues").Checked = True
            SetText(uc, "txtMinOnTime", "3")
            Assert.True(Poll(uc))
            uc.UpdateUI_ConfigIDR1011()
            Assert.Equal("3", GetText(uc, "txtMinOnTime"))

            ' One CancelEventArgs is reused. The False after the second call shows that the
            ' handler clears Cancel itself and does not only set it.
            Dim e As New System.ComponentModel.CancelEventArgs
            ' 16 is refused and 15 accepted, so 15 is the top of the allowed range.
            SetText(uc, "txtMinOnTime", "16")
            CallPrivate(uc, "txtMinONTime_Validating", uc, e)
            Assert.True(e.Cancel)
            SetText(uc, "txtMinOnTime", "15")
            CallPrivate(uc, "txtMinONTime_Validating", uc, e)
            Assert.False(e.Cancel)
        Finally
            Close(uc)
        End Try
    End Sub

    ''' <summary>Polls, fills the configuration screen and switches it to edit mode.</summary>
    Private Shared Function EditScreen(ByVal blnStandard As Boolean) As XtraUserControl_R1011
        ' Shared setup for the write tests. The screen is filled from a poll before edit mode, so
        ' fields the test does not change keep their polled values.
        Connect(blnStandard)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Assert.True(Poll(uc))
        uc.UpdateUI_ConfigIDR1011()
        Check(uc, "chkEditValues").Checked = True
        Return uc
    End Function

    <Theory>
    <InlineData(False, "260.0")>
    <InlineData(True, "260")>
    Public Sub WriteConfiguration_ReachesTheDevice(ByVal blnStandard As Boolean, ByVal strExpected As String)
        ' The same write runs over both protocols. ECT reads the trip point back as 260.0 and
        ' standard Modbus as 260.
        Dim uc As XtraUserControl_R1011 = EditScreen(blnStandard)
        Try
            SetText(uc, "txtDLTTripPoint", "260")
            ' Answering replies Yes to each confirmation box raised by the click and returns the
            ' texts shown, in order.
            Dim lstShown As List(Of String) = Answering(DialogResult.Yes, Sub() Click(uc, "btnWriteConfig_Click"))
            Assert.Equal(Saved, lstShown.Last())
            ' The write must leave WriteCommandInitialized cleared once it finishes.
            Assert.False(WriteCommandInitialized)
            Assert.True(Poll(uc))
            ' Writing one field must leave the other settings at their polled values after a fresh
            ' read.
            With lstCoreR1011Device(0).R1011_Config
                Assert.Equal(strExpected, .DLTTripPoint)
                Assert.Equal("2.5", .MinONTime)
                Assert.Equal("185", .LowVoltageTripSetPoint)
                Assert.Equal("240", .ShortCycling)
            End With
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub WriteConfiguration_RefusesAnOutOfRangeValue()
        Dim uc As XtraUserControl_R1011 = EditScreen(False)
        Try
            ' txtDLTSetPoint shows DLTResetTime, which is 230.0 on the configuration page, and 300
            ' lies outside its range.
            SetText(uc, "txtDLTSetPoint", "300")
            Dim lstShown As List(Of String) = Answering(DialogResult.Yes, Sub() Click(uc, "btnWriteConfig_Click"))
            Assert.Contains("Invalid Input", lstShown.Last())
            Assert.True(Poll(uc))
            ' The refused value never reaches the device: a fresh poll still reads 230.0.
            Assert.Equal("230.0", lstCoreR1011Device(0).R1011_Config.DLTResetTime)
        Finally
            Close(uc)
        End Try
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub WriteAssetInformation_ReachesTheDevice(ByVal blnStandard As Boolean)
        Dim uc As XtraUserControl_R1011 = EditScreen(blnStandard)
        Try
            ' The asset write goes through the lockout-enable button. The compressor serial number
            ' changes while the module serial number must stay as it was.
            SetText(uc, "txtCompressorSerialNumber", "20K7654321")
            Dim lstShown As List(Of String) = Answering(DialogResult.Yes, Sub() Click(uc, "btnWriteLockOutEnable_Click"))
            Assert.Equal(Saved, lstShown.Last())
            Assert.True(Poll(uc))
            Assert.Equal("20K7654321", lstCoreR1011Device(0).R1011_Config.SerialNumber.Trim(ChrW(0), " "c))
            Assert.Equal("1906R1011A04", lstCoreR1011Device(0).R1011_Config.ModuleSerialNumber.Trim(ChrW(0), " "c))
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub EctCommand_SendsRunResetAndCapacity()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Assert.True(Poll(uc))
            Check(uc, "chkCompressorRunStop").Checked = True
            Check(uc, "chkRemoteReset").Checked = True
            Check(uc, "chkCapacityRequest").Checked = True
            Ctl(Of SpinEdit)(uc, "numModulationPercentage").Value = 60
            Dim lstShown As List(Of String) = Answering(DialogResult.Yes, Sub() Click(uc, "btnWriteToModuleTrans_Click"))
            Assert.Equal(Saved, lstShown.Last())
            ' The command registers are read back directly. Byte 8 must read 96 with these boxes
            ' ticked, and byte 9 must hold the modulation, 60.
            Dim reply() As Byte = Raw(Address, &H65, 1, &H31, 0, 0)
            Assert.Equal(96, CInt(reply(8)))
            Assert.Equal(60, CInt(reply(9)))
            Assert.True(PerformedCommandWrite)
            ' Remote reset is one-shot: its box is cleared after the write.
            Assert.False(Check(uc, "chkRemoteReset").Checked)
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub StandardModbusCommand_WritesRunCapacityAndResetRegisters()
        Connect(True)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Assert.True(Poll(uc))
            Check(uc, "chkCompressorRunStop").Checked = False
            Check(uc, "chkClearHistory").Checked = True
            Check(uc, "chkCapacityRequest").Checked = True
            Ctl(Of SpinEdit)(uc, "numModulationPercentage").Value = 70
            Dim lstShown As List(Of String) = Answering(DialogResult.Yes, Sub() Click(uc, "btnWriteToModuleTrans_Click"))
            Assert.Equal(Saved, lstShown.Last())
            ' A function 3 read of five registers starting at 208. Data starts at reply byte 3, so
            ' byte 4 is the low byte of register 208 (0, as run is unticked) and byte 12 the low
            ' byte of register 212, the modulation 70.
            Dim reply() As Byte = Raw(Address, 3, 0, 208, 0, 5)
            Assert.Equal(0, CInt(reply(4)))
            Assert.Equal(70, CInt(reply(12)))
            ' Register 230 holds 128 after the clear-history request, and that box is also cleared
            ' after the write.
            reply = Raw(Address, 3, 0, 230, 0, 1)
            Assert.Equal(128, CInt(reply(4)))
            Assert.False(Check(uc, "chkClearHistory").Checked)
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub FactoryReset_GoesOutOnceInTheNextDiagnosticFrame()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Assert.True(Poll(uc))
            ' The button only sets ClearEPROM and unticks the checkbox; the flag is sent with the
            ' next poll.
            Answering(DialogResult.Yes, Sub() Click(uc, "btnFactorySettings_Click"))
            Assert.True(lstCoreR1011Device(0).R1011_DebugInfo.ClearEPROM)
            Assert.False(Check(uc, "chkClearEPROM").Checked)
            Dim strFrames As String = ""
            Assert.True(Poll(uc, strFrames))
            ' The next poll carries 80 in the last byte of the diagnostic frame and clears the
            ' flag. The poll after that sends 00, so the reset goes out once.
            Assert.Contains("04 65 01 40 00 00 00 80", strFrames)
            Assert.False(lstCoreR1011Device(0).R1011_DebugInfo.ClearEPROM)
            Assert.True(Poll(uc, strFrames))
            Assert.Contains("04 65 01 40 00 00 00 00", strFrames)
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub DiagnosisScreen_ShowsCountersAndSendsTheInputs()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Assert.True(Poll(uc))
            uc.UpdateUI_DiagnosisInfoR1011(False)
            Assert.Equal("7", GetText(uc, "txtUnKnownReset"))
            Assert.Equal("SWITCH 3", GetText(uc, "txtCommBoardDipSwitch"))
            Assert.Equal("4", GetText(uc, "txtCRCErrors"))

            Check(uc, "chkLED").Checked = True
            Check(uc, "chkRED").Checked = True
            ' Setting the inputs stores them for the next poll's diagnostic frame, where LED and
            ' RED give 03.
            Click(uc, "btnSetDiagnosisInput_Click")
            Dim strFrames As String = ""
            Assert.True(Poll(uc, strFrames))
            Assert.Contains("04 65 01 40 00 00 03 00", strFrames)
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub DeviceInformationScreen_ShowsNameCodeFirmwareAndPort()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Assert.True(Poll(uc))
            uc.UpdateUI_DeviceInfoR1011()
            ' Product name and code are shown with two leading spaces.
            Assert.Equal("  K5DC", GetText(uc, "txtProductName"))
            Assert.Equal("  R1011K5D", GetText(uc, "txtProductCode"))
            Assert.Equal("1.02.03", GetText(uc, "txtFirmwareVer"))
            Assert.Equal("Baud Rate = 9600 ; Parity = None", GetText(uc, "txtCommSettings"))
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub HistoryScreen_FillsStartsRunTimesAndRecentAlarms()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Assert.True(Poll(uc))
            uc.HistorySelected()
            uc.UpdateUI_Comp_HistoryR1011()
            Dim fpCompHis = Ctl(Of FarPoint.Win.Spread.FpSpread)(uc, "FpCompHis")
            ' Grid cells are 0-based: row 0 holds the values, with starts at column 1 and the
            ' total of 1234 at column 9.
            Assert.Equal("10", fpCompHis.Sheets(0).GetText(0, 1))
            Assert.Equal("91", fpCompHis.Sheets(0).GetText(0, 8))
            Assert.Equal("1234", fpCompHis.Sheets(0).GetText(0, 9))
            Dim fpRecent = Ctl(Of FarPoint.Win.Spread.FpSpread)(uc, "FpRecentAlarms")
            Assert.Equal("Short Cycling", fpRecent.Sheets(0).GetText(0, 1))
            Assert.Equal("High Discharge Temp. Trip", fpRecent.Sheets(0).GetText(1, 1))
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub SaveHistory_WritesTheReportFromTheTemplate()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        ' A unique temporary file name keeps repeated runs apart. The file is deleted in Finally.
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "R1011_History_" & Guid.NewGuid().ToString("N") & ".xls")
        Try
            Assert.True(Poll(uc))
            uc.HistorySelected()
            uc.UpdateUI_Comp_HistoryR1011()
            ' Answering replies OK to the message box that reports the save.
            Dim lstShown As List(Of String) = Answering(DialogResult.OK, Sub() uc.GenerateReport_R1011(strFile, R1011Title))
            Assert.Equal("File Saved Successfully", lstShown.Last())
            Dim xls As New FlexCel.XlsAdapter.XlsFile(strFile)
            ' The sheet is named after the device address.
            Assert.Equal("Address - 4", xls.SheetName)
            Assert.Equal("12.5", CStr(xls.GetCellValue(7, 10)))
            ' FlexCel cells are 1-based. The part number is trimmed of NUL and space padding.
            Assert.Equal("543-0011-00", CStr(xls.GetCellValue(36, 5)).Trim(ChrW(0), " "c))
            Assert.Equal("1234", CStr(xls.GetCellValue(64, 11)))
        Finally
            Close(uc)
            IO.File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub DataLogging_LogsARowSavesItAndBuildsThe24HourReport()
        Connect(False)
        ' Resets the shared file-opened flag that other tests may have left set.
        blnDataLoggingFileOpened = False
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "R1011Log_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strDir)
        Try
            Assert.True(Poll(uc))
            SetText(uc, "txtCurrentPath", strDir)
            Check(uc, "chkLoggingEnable").Checked = True
            ' Ticking the box turns logging on in the device status.
            Assert.True(lstCoreR1011Device(0).R1011_Status.DataLoggingEnabled)
            ' Opening the "Data Logging" page shows the device's logging state on the page.
            Check(uc, "chkLoggingEnable").Checked = False
            ' The box is unticked and the device flag set directly, so a tick can only come from
            ' the tab page reading the device.
            lstCoreR1011Device(0).R1011_Status.DataLoggingEnabled = True
            Ctl(Of DevExpress.XtraTab.XtraTabControl)(uc, "XtraTabControl").SelectedTabPage = Ctl(Of DevExpress.XtraTab.XtraTabPage)(uc, "XtratbDataLog")
            Assert.True(Check(uc, "chkLoggingEnable").Checked)
            ' One logging step adds one row. FarPoint cells are 0-based, so row 2, column 8 here
            ' is row 3, column 9 in the saved FlexCel file.
            uc.UpdateUI_DataLogR1011(Address, 0)
            Assert.Equal(1, lstCoreR1011Device(0).R1011_DataLogParameters.LoggedDate.Count)
            Dim fp = Ctl(Of FarPoint.Win.Spread.FpSpread)(uc, "FpDataLogging")
            Assert.Contains("12.5", fp.Sheets("LogReport4").GetText(2, 8))

            ' Saving writes one R1011_DataLogging_ file and empties LoggedDate.
            CallPrivate(uc, "SaveDataLoggingFile")
            Dim strSaved() As String = IO.Directory.GetFiles(strDir, "R1011_DataLogging_*.xlsx")
            Assert.Single(strSaved)
            Dim xls As New FlexCel.XlsAdapter.XlsFile(strSaved(0))
            xls.ActiveSheet = Address
            Assert.Equal("12.5", CStr(xls.GetCellValue(3, 9)))
            Assert.Equal(0, lstCoreR1011Device(0).R1011_DataLogParameters.LoggedDate.Count)

            ' The daily report is built from the day's saved files and named with day-month-year
            ' without padding.
            CallPrivate(uc, "Generate24HoursReport")
            Dim strReport As String = IO.Path.Combine(strDir, "R1011_24Hours_DataLogging_" & Today.Day & "-" & Today.Month & "-" & Today.Year & ".xlsx")
            Assert.True(IO.File.Exists(strReport))
            xls = New FlexCel.XlsAdapter.XlsFile(strReport)
            xls.ActiveSheet = Address
            Assert.Equal("12.5", CStr(xls.GetCellValue(3, 9)))
        Finally
            ' Turning logging off in Finally keeps the shared device from logging in later tests.
            Check(uc, "chkLoggingEnable").Checked = False
            Close(uc)
            IO.Directory.Delete(strDir, True)
        End Try
    End Sub

    ''' <summary>Polls and turns data logging on for the one device, saving into strDir.</summary>
    Private Shared Function LoggingScreen(ByVal strDir As String) As XtraUserControl_R1011
        ' Shared setup for the logging tests. strDir is not created here, so each test decides
        ' whether the folder exists.
        Connect(False)
        blnDataLoggingFileOpened = False
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Assert.True(Poll(uc))
        SetText(uc, "txtCurrentPath", strDir)
        Check(uc, "chkLoggingEnable").Checked = True
        Return uc
    End Function

    <Fact>
    Public Sub DataLogging_AutoLogAddsARowWhenTheDeviceTrips()
        Dim uc As XtraUserControl_R1011 = LoggingScreen(IO.Path.GetTempPath())
        Try
            ' Ticking the box leaves the device in automatic logging.
            Assert.True(lstCoreR1011Device(0).R1011_Status.AutoLog)
            uc.UpdateUI_DataLogR1011(Address, 0)
            ' A second step with nothing changed adds no row in automatic mode.
            uc.UpdateUI_DataLogR1011(Address, 0)
            Assert.Equal(1, lstCoreR1011Device(0).R1011_DataLogParameters.LoggedDate.Count)
            ' A trip is a change that forces a new row, shown as TRIP in column 3.
            lstCoreR1011Device(0).R1011_Status.Trip = "Yes"
            uc.UpdateUI_DataLogR1011(Address, 0)
            Assert.Equal(2, lstCoreR1011Device(0).R1011_DataLogParameters.LoggedDate.Count)
            Assert.Equal("TRIP", Ctl(Of FarPoint.Win.Spread.FpSpread)(uc, "FpDataLogging").Sheets("LogReport4").GetText(2, 3))
        Finally
            Check(uc, "chkLoggingEnable").Checked = False
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub DataLogging_AFailedSaveKeepsTheLoggedRows()
        ' The folder is never created, so the save has nowhere to write and throws.
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "R1011Log_" & Guid.NewGuid().ToString("N"))
        Dim uc As XtraUserControl_R1011 = LoggingScreen(strDir)
        Try
            uc.UpdateUI_DataLogR1011(Address, 0)
            Assert.ThrowsAny(Of Exception)(Sub() CallPrivate(uc, "SaveDataLoggingFile"))
            ' A failed save keeps the logged row rather than clearing LoggedDate.
            Assert.Equal(1, lstCoreR1011Device(0).R1011_DataLogParameters.LoggedDate.Count)
        Finally
            Check(uc, "chkLoggingEnable").Checked = False
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub DataLogging_The24HourReportHoldsTheRowsOfEveryFileOfTheDay()
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "R1011Log_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strDir)
        Dim uc As XtraUserControl_R1011 = LoggingScreen(strDir)
        Try
            For i As Integer = 1 To 2
                uc.UpdateUI_DataLogR1011(Address, 0)
                CallPrivate(uc, "SaveDataLoggingFile")
                ' The test waits over a second between the two saves, and the assert below expects
                ' two separate files.
                If i = 1 Then Threading.Thread.Sleep(1100)
            Next
            Assert.Equal(2, IO.Directory.GetFiles(strDir, "R1011_DataLogging_*.xlsx").Length)
            CallPrivate(uc, "Generate24HoursReport")
            Dim xls As New FlexCel.XlsAdapter.XlsFile(IO.Path.Combine(strDir, "R1011_24Hours_DataLogging_" & Today.Day & "-" & Today.Month & "-" & Today.Year & ".xlsx"))
            xls.ActiveSheet = Address
            ' The report holds one row per saved file, starting at row 3.
            Assert.Equal("12.5", CStr(xls.GetCellValue(3, 9)))
            Assert.Equal("12.5", CStr(xls.GetCellValue(4, 9)))
        Finally
            Check(uc, "chkLoggingEnable").Checked = False
            Close(uc)
            IO.Directory.Delete(strDir, True)
        End Try
    End Sub

    <Fact>
    Public Sub ConfigurationScreen_RefusesAFractionalWaitTime()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Dim e As New System.ComponentModel.CancelEventArgs
            ' The wait time takes whole numbers only.
            SetText(uc, "txtDLTWaittime", "45.5")
            CallPrivate(uc, "txtDLTWaittime_Validating", uc, e)
            Assert.True(e.Cancel)
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub DiagnosisScreen_RefusesAPositionWithACommaOrOver255()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            For Each strText As String In {"1,0", "300", "50"}
                Dim e As New System.ComponentModel.CancelEventArgs
                SetText(uc, "txtEXVOpenPosition_Debug", strText)
                ' This box validates through the control's own Validating event, so the test
                ' raises it through OnValidating.
                CallPrivate(Ctl(Of Control)(uc, "txtEXVOpenPosition_Debug"), "OnValidating", e)
                ' A comma, and 300 as a value over 255, are refused; 50 passes.
                Assert.Equal(strText <> "50", e.Cancel)
            Next
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub TechnicalInformation_LoadsThePictureAndTheBulletinIsBesideTheProgram()
        Connect(False)
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Dim pic As PictureBox = Ctl(Of PictureBox)(uc, "picAEB")
            ' The image is cleared first so the assert proves the update loads the picture.
            pic.Image = Nothing
            uc.UpdateUI_TechnicalInformationR1011()
            Assert.NotNull(pic.Image)
            ' The bulletin file has to ship in the program's folder.
            Assert.True(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "R1011_AEB.pdf")))
        Finally
            Close(uc)
        End Try
    End Sub

End Class
