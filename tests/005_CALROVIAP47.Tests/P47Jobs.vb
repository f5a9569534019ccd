' One test per job of the P47 screen, through the part's own code (its handlers as the screen joins
' them), against the device stand-in.
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports CALROVIA.P47
Imports DevExpress.XtraEditors
Imports Xunit

Public Class P47Jobs

    <Fact>
    Public Sub ReadDevice_DecodesEveryBlock()
        ' Disconnect runs in Finally so the shared line is closed for the next test even when an
        ' assertion fails.
        Try
            Dim c = NewScreen()
            Dim frames As String = ""
            Connect()
            ' The read is called directly rather than through Poll so that the frame log can be
            ' checked for a received response.
            Assert.True(c.ReadModbus_StandardModbus(New clsP47_StandardModbus, Addr, 0, "P47", "", frames))
            Assert.True(_blnReadModBus_P47(Addr))
            Assert.Contains("Response received", frames)
            With lstCoreP47Device(0)
                Assert.Equal("P47", .P47_Status.ProductName)
                Assert.Equal("199", .P47_Status.ScrollHighTemp)
                Assert.Equal("15", .P47_Config.NoOfEventsForPhaseLockout)
                ' TotalCode1to17 is indexed by code starting at 1.
                Assert.Equal("6", .P47_History.TotalCode1to17(7))
            End With
        Finally
            Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub StatusScreen_ShowsTheStatusInEitherUnit()
        Try
            Dim c = NewScreen()
            Assert.True(Poll(c))
            ' NewScreen set English units, so the status first shows 199 for the scroll
            ' temperature.
            c.UpdateUI_Status()
            Assert.Equal("199", Text(c, "lblScrollHighTempValue"))
            Assert.Equal("Running", Text(c, "lblCompressorStatusValue"))
            Assert.Equal("Present", Text(c, "lblL1VoltageStatusValue"))
            Assert.Equal("Close", Text(c, "lblPTCStatusValue"))
            Assert.Equal("24.0", Text(c, "lblPilotVoltageValue"))
            ' The alert text starts with a space, and the comparison keeps it.
            Assert.Equal(" Normal Operation", Text(c, "lblAlertCodeValue"))
            c.ConfigureUI_MetricUnits()
            c.UpdateUI_Status()
            ' After switching to metric, the same reading is converted: (199 − 32) × 5/9 = 92.78,
            ' shown as 92.8.
            Assert.Equal("92.8", Text(c, "lblScrollHighTempValue"))
        Finally
            Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub Configuration_ReadEditAndWrite()
        Try
            Dim c = NewScreen()
            Assert.True(Poll(c))
            c.UpdateUI_Config()
            ' The module holds 140 °C, shown in English units as 140 × 9/5 + 32 = 284.
            Assert.Equal("284", Text(c, "txtScrollHighTempTrip"))            ' 140 deg C on the module
            Assert.Equal("3", Text(c, "txtCompressorRuntimeAsShortCycle"))
            Assert.True(Ctl(Of CheckEdit)(c, "chkScrollHighTemp").Checked)

            Dim edit = Ctl(Of CheckEdit)(c, "chkEditValues")
            ' Ticking Edit values makes the fields writable and enables the write button.
            edit.Checked = True
            Assert.False(Ctl(Of TextEdit)(c, "txtScrollHighTempTrip").Properties.ReadOnly)
            Assert.True(Ctl(Of SimpleButton)(c, "btnWriteConfig").Enabled)
            Dim key As New KeyPressEventArgs("x"c)
            ' The key handler is called with the SHT events box as sender. A letter must be
            ' swallowed, so Handled must come back True.
            Run(c, "txtNoOfEvents_KeyPress", Member(c, "txtNoOfEventsForSHTLockout"), key)
            Assert.True(key.Handled)

            Ctl(Of TextEdit)(c, "txtScrollHighTempTrip").Text = "280"
            Ctl(Of TextEdit)(c, "txtNoOfEventsForSHTLockout").Text = "12"
            ' DialogAnswers answers Yes to the confirmation and records the success message that
            ' follows.
            Using answers As New DialogAnswers(DialogResult.Yes)
                Run(c, "btnWriteConfig_Click", Nothing, EventArgs.Empty)
                Assert.Contains("updated Successfully", answers.All)
            End Using
            ' A completed write unticks Edit values, which locks the fields again.
            Assert.False(edit.Checked)
            ' Registers 84 to 86 hold the trip, its reset and the SHT event count, in °C. 280 °F
            ' gives (280 − 32) × 5/9 = 137.8, written as 138. The reset keeps 110, and 12 is
            ' stored as typed.
            Assert.Equal(New Integer() {138, 110, 12}, Holding(84, 3))                 ' deg C on the module
            ' Re-reading converts 138 °C back as 138 × 9/5 + 32 = 280.4, which is shown as 280.
            Assert.True(Poll(c))
            c.UpdateUI_Config()
            Assert.Equal("280", Text(c, "txtScrollHighTempTrip"))
            Assert.Equal("12", Text(c, "txtNoOfEventsForSHTLockout"))
        Finally
            ' RestoreConfig writes over the line, so it runs before Disconnect closes it.
            RestoreConfig()
            Disconnect()
        End Try
    End Sub

    ''' <summary>Puts back the stand-in's configuration values the write test changed.</summary>
    Private Sub RestoreConfig()
        ' Both configuration blocks are written back with the data file's values, asset
        ' information included.
        Dim m As New clsP47_StandardModbus With {.DeviceAddress = Addr}
        Dim cfg As New clsP47_Config With {.NoOfEventsForPhaseLockout = "15", .CompressorRuntimeAsShortCycle = "3", .ScrollHighTempTrip = "140",
            .ScrollHighTempReset = "110", .NoOfEventsForSHTLockout = "10", .NoOfEventsForShortCycleWarning = "20", .OilLubricationTempTrip = "140",
            .OilLubricationTempReset = "110", .NoOfEventsForOilLubricationTempLockout = "20", .EnableScrollHighTemp = True, .EnableRemoteAlarm = True,
            .CustomerID = "C01", .CustomerName = "Example Customer", .CustomerLocation = "Example City", .ModelNumber = "ZX-EXAMPLE-01",
            .SeriallNumber = "SN000012345", .ApplicationCode = "AC", .TemperatureCode = "TC1", .RefrigerantCode = "R410A"}
        ' The writes convert from the selected units, as the 280 to 138 case shows. The 140 and
        ' 110 here are °C, so metric is selected for the writes and the caller's units are set
        ' back afterwards.
        Dim units = SelectedUnits
        SelectedUnits = Units.Metric
        m.WriteConfig_StandardModbus_P47(cfg)
        m.WriteConfig_AssetInfo_StandardModbus_P47(cfg)
        SelectedUnits = units
    End Sub

    <Fact>
    Public Sub DeviceInformation_ShowsAndWritesTheCompressorInformation()
        Try
            Dim c = NewScreen()
            Assert.True(Poll(c))
            c.UpdateUI_DeviceInfo()
            Assert.Equal("PC-47001", Text(c, "txtProductCode"))
            Assert.Equal("P47-MOD-01", Text(c, "txtModuleModelNumber"))
            Assert.Equal("19200", Text(c, "txtBaudRate"))
            Assert.Equal("Example Customer", Text(c, "txtCustomerName"))
            Assert.Equal("ZX-EXAMPLE-01", Text(c, "txtCompressorModelNo"))

            ' Ticking the compressor-information edit box enables its write button.
            Ctl(Of CheckEdit)(c, "chkEditCompressorInformation").Checked = True
            Assert.True(Ctl(Of SimpleButton)(c, "btnAssetInfoConfig").Enabled)
            Ctl(Of TextEdit)(c, "txtCustomerName").Text = "Site Seven"
            Using answers As New DialogAnswers(DialogResult.Yes)
                Run(c, "btnAssetInfoConfig_Click", Nothing, EventArgs.Empty)
                Assert.Contains("updated Successfully", answers.All)
            End Using
            Assert.True(Poll(c))
            ' Only the name was typed. CustomerID still reads C01, so the asset write keeps the
            ' other fields as they were read.
            Assert.Equal("Site Seven", lstCoreP47Device(0).P47_Config.CustomerName)
            Assert.Equal("C01", lstCoreP47Device(0).P47_Config.CustomerID)
        Finally
            RestoreConfig()
            Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub DeviceInformation_AFailedReadBlanksTheDeviceFields()
        ' There is no Try here because the test closes the line itself partway through.
        Dim c = NewScreen()
        Assert.True(Poll(c))
        c.UpdateUI_DeviceInfo()
        Assert.Equal("PC-47001", Text(c, "txtProductCode"))
        Disconnect()                                                            ' the line drops
        ' With the port closed the read fails. UpdateUI_DeviceInfo then blanks the fields instead
        ' of keeping the values from the earlier good read.
        Assert.False(c.ReadModbus_StandardModbus(New clsP47_StandardModbus, Addr, 0, "P47", "", ""))
        c.UpdateUI_DeviceInfo()
        Assert.Equal("", Text(c, "txtProductCode"))
        Assert.Equal("", Text(c, "txtCompressorModelNo"))
    End Sub

    <Fact>
    Public Sub Commands_ResetClearAlarmAndClearHistory()
        Try
            Dim c = NewScreen()
            Assert.True(Poll(c))
            Ctl(Of CheckEdit)(c, "chkModuleReset").Checked = True
            Ctl(Of CheckEdit)(c, "chkClearAlarm").Checked = True
            Using answers As New DialogAnswers(DialogResult.Yes)
                Run(c, "btnWriteCommand_Click", Nothing, EventArgs.Empty)
            End Using
            ' With both commands ticked, command register 0x60 holds 0x60, and the handler unticks
            ' its boxes once written.
            Assert.Equal(&H60, Holding(&H60, 1)(0))
            Assert.False(Ctl(Of CheckEdit)(c, "chkModuleReset").Checked)

            Ctl(Of CheckEdit)(c, "chkClearHistory").Checked = True
            Using answers As New DialogAnswers(DialogResult.Yes)
                Run(c, "btnClearHistory_Click", Nothing, EventArgs.Empty)
            End Using
            ' Clear history on its own leaves 0x80, which replaces the earlier bits rather than
            ' adding to them.
            Assert.Equal(&H80, Holding(&H60, 1)(0))
            Assert.False(Ctl(Of CheckEdit)(c, "chkClearHistory").Checked)
        Finally
            Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub History_ShowsTheModulesHistoryInTheCharts()
        Try
            Dim c = NewScreen()
            Assert.True(Poll(c))
            c.UpdateUI_History()
            Dim charts = Member(c, "XtraUserControl_HistoryCharts1")
            Dim events = Ctl(Of Chart)(charts, "chartEventCounts")
            ' Points start at code 1, so point 6 is code 7 and point 13 is code 14.
            Assert.Equal(6.0, events.Series(0).Points(6).YValues(0))            ' code 7 total
            Assert.Equal(1.0, events.Series(0).Points(13).YValues(0))           ' code 14 total
            Assert.Equal("50541", CType(Member(charts, "txtCompressorStarts"), Control).Text)
        Finally
            Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub DataLogging_LogsReadingsAndSavesThemToExcel()
        ' The control is made outside Try so that Finally can untick its logging box.
        Dim c = NewScreen()
        Try
            Assert.True(Poll(c))
            Ctl(Of CheckEdit)(c, "chkLoggingEnable").Checked = True
            ' Ticking logging sets both the enabled and auto-log flags on the listed device and
            ' starts the logging timer.
            Assert.True(lstCoreP47Device(0).P47_Status.DataLoggingEnabled)
            Assert.True(lstCoreP47Device(0).P47_Status.AutoLog)
            Assert.True(Ctl(Of System.Windows.Forms.Timer)(c, "TimerForDataLogging").Enabled)
            c.UpdateUI_DataLogP47(Addr, 0)
            c.UpdateUI_DataLogP47(Addr, 0)                                       ' nothing changed: no second row
            ' The sheets run one per address from 1, so address 5 is sheet 4.
            Dim sheet = Ctl(Of FarPoint.Win.Spread.FpSpread)(c, "FpDataLogging").Sheets(Addr - 1)
            ' There are two rows after two calls, so the unchanged second reading added nothing.
            ' The logged reading sits in row 1, where column 11 carries the compressor status.
            Assert.Equal(2, sheet.RowCount)
            Assert.Equal("Running", sheet.GetText(1, 11))

            ' The log folder is given without a trailing separator.
            Ctl(Of TextEdit)(c, "txtCurrentPath").Text = Path.GetTempPath().TrimEnd("/"c)
            Dim file As String = c.SaveDataLoggingFile()
            Assert.True(IO.File.Exists(file))
            IO.File.Delete(file)
        Finally
            ' Logging is unticked so that it is not left on for later tests.
            Ctl(Of CheckEdit)(c, "chkLoggingEnable").Checked = False
            Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub DataLogging_StaysOffForADeviceNoLongerListed()
        Dim c = NewScreen()
        ' The selected number now matches no listed device. Ticking logging must then leave the
        ' device's flag off and the timer stopped.
        SelectedDeviceNo = Addr + 1                                             ' taken off the list
        Ctl(Of CheckEdit)(c, "chkLoggingEnable").Checked = True
        Assert.False(lstCoreP47Device(0).P47_Status.DataLoggingEnabled)
        Assert.False(Ctl(Of System.Windows.Forms.Timer)(c, "TimerForDataLogging").Enabled)
    End Sub

    <Fact>
    Public Sub TechnicalInformation_TheBulletinShipsBesideThePart()
        ' The bulletin must sit in the folder of the part's assembly and begin with a PDF header.
        Dim pdf As String = Path.Combine(Path.GetDirectoryName(GetType(XtraUserControl_P47).Assembly.Location), "P47_AEB.pdf")
        Assert.True(File.Exists(pdf))
        Assert.Equal("%PDF", File.ReadAllText(pdf).Substring(0, 4))
    End Sub

    <Fact>
    Public Sub DemoMode_ShowsTheSampleValues()
        Dim c = NewScreen()
        ' Demo mode fills the screen from sample values, and no Connect or read comes first.
        c.SimulationMode = True
        c.UpdateUIForSimulationMode()
        Assert.Equal("Not Running", Text(c, "lblCompressorStatusValue"))
        Assert.Equal(" Normal Operation", Text(c, "lblAlertCodeValue"))
    End Sub

End Class
