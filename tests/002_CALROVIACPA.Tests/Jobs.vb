' One test a job of the CPA screens, through the part's own code, against the device stand-in
' (stubs/DeviceStandIn, data file CPA.txt) on COM9, in both protocols the part speaks.
Imports System.ComponentModel
Imports CALROVIA.CPA
Imports FlexCel.XlsAdapter
Imports Xunit

Public Class Jobs

    ''' <summary>
    ''' Returns the first CPA in the shared list; the tests take it to be the device at Addr, except
    ''' where another is inserted ahead of it.
    ''' </summary>
    Private Shared Function Dev() As clsCoreCPA_Device
        Return lstCoreCPADevice(0)
    End Function

    ' --- 1. Read a device ---------------------------------------------------------------------

    <Fact>
    Public Sub ReadEctFillsStatusConfigHistoryAndId()
        ' NewScreen's first argument picks the protocol as the theories' ect parameter does, so
        ' True reads over ECT.
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        Assert.True(_blnReadModBus(Addr))
        With Dev()
            ' The third argument rounds both doubles to that many decimals, so 230.004 would still
            ' pass.
            Assert.Equal(230.0, CDbl(.CPA_Status.ModuleVoltage), 2)
            Assert.Equal(12.5, CDbl(.CPA_Status.CurrentCT1), 2)
            Assert.Equal("180", .CPA_Status.TempDLT)
            Assert.Equal("CLOSED", .CPA_Status.RelayStatus)
            Assert.Equal("1.02.03", .CPA_Device.FirmwareVersion)
            ' The ECT product name keeps a trailing space, while the standard read gives "CPA"
            ' without it.
            Assert.Equal("CPA ", .CPA_Device.ProductName)
            Assert.Equal("567", .CPA_History.TotalCompStarts)
            Assert.Equal(12.3, CDbl(.CPA_History.TotalCompRunTime), 1)
            Assert.Equal("20", .CPA_Config.DLTWaitTime)
            Assert.Equal("06", .CPA_Config.ConfigMonth)
        End With
    End Sub

    <Fact>
    Public Sub ReadStandardFillsStatusConfigAndHistory()
        ' False selects standard Modbus, checked for fields the ECT read is not, such as RMS,
        ' ProductCode and the seven-day starts.
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        Assert.True(_blnReadModBus(Addr))
        With Dev()
            Assert.Equal(12.45, CDbl(.CPA_Status.RMS), 2)
            Assert.Equal("PRESENT", .CPA_Status.DemandInput)
            Assert.Equal("PC-10001", .CPA_Device.ProductCode)
            Assert.Equal("CPA", .CPA_Device.ProductName)
            Assert.Equal("12", .CPA_History.SevenDayCompStarts(2))
            Assert.Equal("250", .CPA_Config.DLTTripPoint)
            Assert.Equal("2024", .CPA_Config.ConfigYear)
        End With
    End Sub

    ' --- 2. Status screen, English and metric ---------------------------------------------

    <Fact>
    Public Sub StatusScreenInBothUnits()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        ' English units come first, so the sensor temperature is the stored 180 as it stands.
        c.StatusSelected("")
        Assert.Equal("ON", c.txtCompressorONOFF.Text)
        Assert.Equal("NONE", c.txtAlertStatus.Text)
        Assert.Equal("230", c.txtPowerSupplyVoltage.Text)
        Assert.True(c.chk50Hz.Checked)
        Assert.True(c.chk208V.Checked)
        Assert.Equal("180", c.lblSensorTemp.Text)
        ' After the switch to metric, the same 180 °F is redrawn in Celsius: (180 − 32) × 5 / 9 =
        ' 82.22, shown as "82.2".
        c.ConfigureUI_MetricUnits_CPA()
        c.StatusSelected("")
        Assert.Equal("82.2", c.lblSensorTemp.Text)
    End Sub

    ' --- 3. Configuration screen and edit mode ---------------------------------------------

    <Fact>
    Public Sub ConfigurationScreenAndEditMode()
        ' With metric:=True, the 250 °F trip point appears as (250 − 32) × 5 / 9 = 121.11, shown
        ' as "121.1".
        Dim c = NewScreen(False, metric:=True)
        Assert.True(Poll(c))
        ' ConfigSelected is not public, so Run calls it by reflection to fill the configuration
        ' fields.
        Run(c, "ConfigSelected")
        Assert.Equal("3", c.txtMinONTime.Text)
        Assert.Equal("2", c.txtMinOFFTime.Text)
        Assert.Equal("12", c.txtShortCycling.Text)
        Assert.Equal("121.1", c.txtDLTTripPoint.Text)      ' 250 F
        Assert.Equal("20", c.txtDLTWaittime.Text)
        Assert.True(c.chkHighDischargeLineTemperatureForCPA.Checked)
        Assert.True(c.txtMinONTime.Properties.ReadOnly)

        ' Checking the box both unlocks the fields and flags the device's configuration as being
        ' edited.
        c.chkEditValues.Checked = True
        Assert.False(c.txtMinONTime.Properties.ReadOnly)
        Assert.True(Dev().CPA_Config.EditConfigurationInfo)
        c.txtMinONTime.Text = "16"
        Dim e As New CancelEventArgs
        ' The validating handler is called directly with fresh event args; for "16" it must set
        ' Cancel, refusing the value.
        Run(c, "txtMinONTime_Validating", c.txtMinONTime, e)
        Assert.True(e.Cancel)
        ' While editing, a refresh keeps what was typed.
        c.UpdateUI_ConfigID_CPA()
        Assert.Equal("16", c.txtMinONTime.Text)
    End Sub

    ' --- 4. Write asset information ---------------------------------------------------------

    Private Shared Sub WriteAsset(ByVal c As XtraUserControl_CPA, model As String, serial As String, rack As String)
        ' Fills the three asset fields and the day, month and year boxes, then writes them through
        ' the button's click handler.
        c.txtCompressorModelNo.Text = model
        c.txtCompressorSerialNumber.Text = serial
        c.txtIdentificationNo.Text = rack
        c.txtDD.Text = "15" : c.txtMM.Text = "06" : c.txtYYYY.Text = "2024"
        Using d As New DialogAnswers
            Run(c, "btnWriteLockOutEnable_Click", c, EventArgs.Empty)
            ' The write counts as done only if the success message was among the dialog texts
            ' collected while it ran.
            Assert.Contains("Configuration Values are updated Successfully.", d.All)
        End Using
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub WriteAssetInformation(ByVal ect As Boolean)
        Dim c = NewScreen(ect)
        Assert.True(Poll(c))
        Try
            WriteAsset(c, "ZP54K5E-PFV", "22B1234567", "9")
            Assert.True(Poll(c))
            ' Only the start is compared, so anything stored after the written text does not fail
            ' the test.
            Assert.StartsWith("ZP54K5E-PFV", Dev().CPA_Config.ModelNumber)
            Assert.StartsWith("22B1234567", Dev().CPA_Config.SerialNumber)
            Assert.Equal("9", Dev().CPA_Config.RackNumber)
        Finally
            ' Writes back the values the other tests expect, such as the "MODEL-CPA-100" the
            ' history report must start with, even when an assert above failed.
            WriteAsset(c, "MODEL-CPA-100", "SN00012345", "3")
        End Try
    End Sub

    ' --- 5. Write lockout and timing configuration -----------------------------------------

    Private Shared Sub WriteConfig(ByVal c As XtraUserControl_CPA, minOn As String, wait As String)
        Run(c, "ConfigSelected")
        c.chkEditValues.Checked = True
        c.txtMinONTime.Text = minOn
        c.txtDLTWaittime.Text = wait
        Using d As New DialogAnswers
            Run(c, "btnWriteConfig_Click", c, EventArgs.Empty)
            Assert.Contains("Configuration Values are updated Successfully.", d.All)
        End Using
        c.chkEditValues.Checked = False
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub WriteLockoutConfiguration(ByVal ect As Boolean)
        Dim c = NewScreen(ect)
        Assert.True(Poll(c))
        Try
            ' The minimum ON time is typed as 4.5 and read back as "45", ten times the typed
            ' value.
            WriteConfig(c, "4.5", "25")
            Assert.True(Poll(c))
            Assert.Equal("45", Dev().CPA_Config.MinONTime)
            Assert.Equal("25", Dev().CPA_Config.DLTWaitTime)
            ' The trip point was not written, so it must keep its 250; comparing through CDbl
            ' checks the number, not its text.
            Assert.Equal("250", CDbl(Dev().CPA_Config.DLTTripPoint).ToString())
        Finally
            ' Restores 3 and 20, the values the configuration screen test expects.
            WriteConfig(c, "3", "20")
        End Try
    End Sub

    <Fact>
    Public Sub StandardConfigWriteFramesEndWithTheirData()
        NewScreen(False)
        Dim p As New clsCPA_StandardModbus With {.DeviceAddress = Addr}
        Assert.True(p.ReadConfig_AssetInfo_StandardModbus_CPA())
        ' The reply must be 7 bytes up to and including the count at index 6, then that many data
        ' bytes, then 2 more: a count of 20 means exactly 29 bytes.
        Assert.Equal(7 + p.InData(6) + 2, p.InData.Length)
        Assert.True(p.ReadConfig_ModuleAndLockOutInfo_StandardModbus_CPA())
        Assert.Equal(7 + p.InData(6) + 2, p.InData.Length)
    End Sub

    <Fact>
    Public Sub EctConfigReadBackGoesToTheWrittenDevice()
        Dim c = NewScreen(True)
        Dim other As New clsCoreCPA_Device
        other.CPA_Status.DeviceID = "7"
        ' With a CPA at address 7 placed first, Dev() would no longer return the device at Addr.
        lstCoreCPADevice.Insert(0, other)                ' the CPA is the second device in the list
        Dim frames As String = ""
        Assert.True(c.ReadModbus(New clsCPA, Addr, 1, "CPA", frames))
        Try
            WriteConfig(c, "4.5", "25")
            ' Assert.Same shows that index 0 kept its own configuration object, so the read-back
            ' did not land there; the typed 4.5 appears as "45" on the device at index 1.
            Assert.Same(other.CPA_Config, lstCoreCPADevice(0).CPA_Config)
            Assert.Equal("45", lstCoreCPADevice(1).CPA_Config.MinONTime)
        Finally
            WriteConfig(c, "3", "20")
        End Try
    End Sub

    ' --- 6. Commands: clear history, remote reset, baud rate, bump start -------------------

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub CommandsReachTheDevice(ByVal ect As Boolean)
        Dim c = NewScreen(ect)
        Assert.True(Poll(c))
        Run(c, "ConfigSelected")
        c.chkEditValues.Checked = True
        c.chkClearHistory.Checked = True
        c.chkSetBaudRate.Checked = True
        c.rdoBaudRate.SelectedIndex = 0      ' 19200
        ' Clear history, set baud rate and bump start all go out in one write.
        c.chkBumpStart.Checked = True
        Using d As New DialogAnswers
            Run(c, "btnWriteToModuleTrans_Click", c, EventArgs.Empty)
            Assert.Contains("Configuration Values are updated Successfully.", d.All)
        End Using
        Assert.False(c.chkClearHistory.Checked)      ' the one-shot boxes are cleared after the write
        ' The raw reply is checked at an offset that depends on the protocol, index 30 for ECT and
        ' index 4 for standard, both expected to hold 148.
        Dim rx() As Byte
        If ect Then
            rx = Raw(Addr, &H65, 1, &H30, 0, 0, 0, 0)
            Assert.Equal(148, rx(30))
        Else
            rx = Raw(Addr, 3, 0, &HE6, 0, 1, 0, 0)
            Assert.Equal(148, rx(4))
        End If
    End Sub

    ' --- 7. Device information screen --------------------------------------------------------

    <Fact>
    Public Sub DeviceInformationScreen()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        Run(c, "DeviceInfoSelected")
        Assert.Equal("1.02.03", c.txtFirmwareVer.Text)
        ' The text box shows the device's "CPA " with two leading spaces added.
        Assert.Equal("  CPA ", c.txtProductName.Text)
        ' The baud rate is read from PortCommunication1, so the expected text follows whatever
        ' speed the port uses.
        Assert.Equal("Baud Rate = " & PortCommunication1.BaudRate & " ; Parity = None", c.txtCommSettings.Text)
    End Sub

    ' --- 8. History screen --------------------------------------------------------------------

    <Fact>
    Public Sub HistoryScreen()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        ' Fills the compressor history, recent alarms and alarm history grids from the polled
        ' device.
        c.HistorySelected()
        With c.FpCompHis.Sheets(0)
            Assert.Equal("10", .GetText(0, 1))
            Assert.Equal("72", .GetText(0, 8))      ' weekly total of the seven days
            Assert.Equal("567", .GetText(0, 9))
            Assert.Equal("9.5", .GetText(1, 2))
        End With
        Assert.Equal("System Trip", c.FpRecentAlarms.Sheets(0).GetText(0, 1))
        With c.FpAlarmHis.Sheets(0)
            Assert.Equal("X", .GetText(1, 1))        ' group 1 day bits 00000101
            ' The lowest bit marks column 1 and the third bit column 3, so the clear second bit
            ' leaves column 2 empty.
            Assert.Equal("", .GetText(1, 2))
            Assert.Equal("X", .GetText(1, 3))
            Assert.Equal("2", .GetText(1, 9))
        End With
    End Sub

    ' --- 9. History report --------------------------------------------------------------------

    <Fact>
    Public Sub HistoryReportIsSaved()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        c.HistorySelected()
        ' A new GUID in the name keeps this report apart from any left by other runs; Finally
        ' deletes it whatever the asserts do.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "cpa-history-" & Guid.NewGuid().ToString("N") & ".xls")
        Try
            Using d As New DialogAnswers
                c.GenerateReport_CPA(file, CPATitle)
                Assert.Contains("File Saved Successfully", d.All)
            End Using
            Dim x As New XlsFile(file)
            ' Addr is appended without padding, so address 5 gives "Address - 5", unlike the
            ' two-digit nav bar captions.
            Assert.Equal("Address - " & Addr, x.SheetName)
            Assert.Equal("ON", CStr(x.GetCellValue(6, 5)))
            Assert.Equal("Compressor Model No.", CStr(x.GetCellValue(33, 2)))     ' from the template
            Assert.StartsWith("MODEL-CPA-100", CStr(x.GetCellValue(33, 5)))
            Assert.Equal("567", CStr(x.GetCellValue(58, 11)))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ' --- 10. Data logging --------------------------------------------------------------------

    <Fact>
    Public Sub DataLoggingRowsSaveAnd24HourReport()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "cpa-log-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Try
            ' Logs and reports are saved into this folder, which Finally deletes with everything
            ' in it.
            c.txtCurrentPath.Text = folder
            c.StatusSelected("")
            c.chkLoggingEnable.Checked = True            ' first enable picks automatic logging
            Assert.True(Dev().CPA_Status.AutoLog)
            ' The 100 ms timer starts the worker, which adds the row on the screen's thread.
            Dim pump = Sub(ms As Integer)
                           ' Unlike WaitFor, this pumps for the whole time with no condition,
                           ' since the checks that follow are whether a row did or did not appear.
                           Dim until = DateTime.Now.AddMilliseconds(ms)
                           Do While DateTime.Now < until
                               Application.DoEvents()
                               Threading.Thread.Sleep(10)
                           Loop
                       End Sub
            ' 1.5 s gives the 100 ms timer several ticks to run the worker and add the first row.
            pump(1500)
            Dim sheet = c.FpDataLogging.Sheets("LogReport" & Addr)
            Assert.Equal("ON", sheet.GetText(2, 2))
            Assert.Equal("180 ° F", sheet.GetText(2, 13))
            Assert.Equal(1, Dev().CPA_DataLogParameters.LoggedDate.Count)   ' nothing changed: no second row

            c.rbtnLoggingType.SelectedIndex = 1          ' manual, every 5 minutes
            ' Index 8 of the interval list is five minutes, which the device holds as 300 seconds.
            c.cboDataLogTimeInterval.SelectedIndex = 8
            Assert.Equal(300, Dev().CPA_Status.LogIntervalSetting)
            pump(500)                                    ' the interval has not passed
            Assert.Equal(1, Dev().CPA_DataLogParameters.LoggedDate.Count)

            Using d As New DialogAnswers
                Run(c, "btnSavetoExcel_Click", c, EventArgs.Empty)
                Assert.Contains("File Saved Successfully", d.All)
            End Using
            Dim saved = IO.Directory.GetFiles(folder, "CPA_DataLogging_*.xlsx")
            Assert.Single(saved)
            Dim x As New XlsFile(saved(0))
            ' ActiveSheet takes a sheet index, and the device's sheet is expected at the index
            ' equal to its address.
            x.ActiveSheet = Addr
            Assert.Equal("ON", CStr(x.GetCellValue(3, 3)))
            Assert.Null(x.GetCellValue(4, 1))            ' one logged row, one row in the file

            ' Two of today's logs go one below the other into the 24-hour report.
            IO.File.Copy(saved(0), saved(0).Replace(".xlsx", "") & "b.xlsx")
            Run(c, "Generate24HoursReport")
            ' Day, month and year are joined without padding, so day 5 of month 6 gives "5-6-"
            ' before the year.
            Dim daily = IO.Path.Combine(folder, "CPA_24Hours_DataLogging_" & Today.Day & "-" & Today.Month & "-" & Today.Year & ".xlsx")
            Assert.True(IO.File.Exists(daily))
            x = New XlsFile(daily)
            x.ActiveSheet = Addr
            Assert.Equal("ON", CStr(x.GetCellValue(3, 3)))
            ' Row 3 comes from the first log and row 4 from its copy.
            Assert.Equal("ON", CStr(x.GetCellValue(4, 3)))
        Finally
            ' Switches logging off so the screen does not keep logging into later tests.
            c.chkLoggingEnable.Checked = False
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub AutomaticLoggingAddsARowWhenTheCompressorTrips()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        Try
            c.StatusSelected("")
            c.chkLoggingEnable.Checked = True            ' automatic logging
            ' The first update in automatic mode logs a row; an update with nothing changed would
            ' add none.
            c.UpdateUI_DataLogP510(Addr, 0)
            ' Changing the trip state makes the next update log a second row, with "TRIP" in
            ' column 3.
            Dev().CPA_Status.Trip = "YES"
            c.UpdateUI_DataLogP510(Addr, 0)
            Assert.Equal(2, Dev().CPA_DataLogParameters.LoggedDate.Count)
            Assert.Equal("TRIP", c.FpDataLogging.Sheets("LogReport" & Addr).GetText(2, 3))
        Finally
            c.chkLoggingEnable.Checked = False
        End Try
    End Sub

    <Fact>
    Public Sub AutoSaveRunsOnALateTick()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "cpa-log-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Try
            c.txtCurrentPath.Text = folder
            c.StatusSelected("")
            c.chkLoggingEnable.Checked = True
            c.chkAutoSave.Checked = True
            c.cmbAutoSaveInterval.SelectedIndex = 0      ' every hour
            ' The tick that fell on the hour itself was missed.
            Dev().CPA_Status.AutoSaveStartTime = DateTime.Now.AddSeconds(-3605)
            Run(c, "TimerForDataLogging_Tick", c, EventArgs.Empty)
            Assert.Single(IO.Directory.GetFiles(folder, "CPA_DataLogging_*.xlsx"))
        Finally
            c.chkLoggingEnable.Checked = False
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' --- 11. Technical information ------------------------------------------------------------

    <Fact>
    Public Sub TechnicalInformationPictureAndBulletin()
        Dim c = NewScreen(True)
        c.UpdateUI_TechnicalInformationP510()
        Assert.NotNull(c.picAEB.Image)
        Assert.Equal(8, c.picAEB.Image.Width)               ' Images\CPA.JPG, not the designer's blank
        ' The bulletin must be in the program's start-up folder under the name CPA_AEB.pdf.
        Assert.True(My.Computer.FileSystem.FileExists(Application.StartupPath & "\CPA_AEB.pdf"))
    End Sub

End Class
