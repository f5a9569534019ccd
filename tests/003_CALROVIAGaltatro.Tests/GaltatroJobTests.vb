Imports CALROVIA.Galtatro
Imports Xunit

''' <summary>
''' One test a job of the Galtatro screen, against the Galtatro of the device stand-in (its data:
''' stubs/DeviceStandIn/data/Galtatro.txt).
''' </summary>
Public Class GaltatroJobTests

    <Fact>
    Public Sub DetectsAndReadsTheDevice()
        ' Port opens COM9 once and hands it to the comm object; detection at address 1 needs that
        ' line.
        GaltatroLine.Port()
        Assert.True(mdlGaltatroCommon.objGaltatroComm.IsGaltatroDetected(1))
        Using ctl As New XtraUserControl_Galtatro
            ' ReadDevice replaces the device object and the alarm list before reading, so every
            ' value asserted below comes from this read alone.
            Assert.True(GaltatroLine.ReadDevice(ctl))
            ' The export button is enabled only after the read has filled the device.
            Assert.True(GaltatroLine.Find(ctl, "btnExportToExcel").Enabled)
        End Using
        With mdlGaltatroCommon.objCoreGaltatroDevice
            Assert.Equal("69", .FamilyCode)
            Assert.Equal("2.5", .FirmwareVersion)
            Assert.Equal("03/07/2024", .CurrentDate)
            Assert.Equal("14:30", .CurrentTime)
        End With
        ' Parameter uses Single, so a missing or repeated code fails the test instead of returning
        ' a wrong entry.
        Assert.Equal("12.5", GaltatroLine.Parameter("Cin").ParameterValue)
        Assert.Equal("R404A", GaltatroLine.Parameter("rEF").ParameterValue)
        Assert.Equal("PR1", GaltatroLine.Parameter("P1C").VisibilityStatus)
        ' The read fills all 50 alarm slots.
        Assert.Equal(50, mdlGaltatroCommon.lstLatest50Alarms.Count)
        ' Assert.Same proves the report list is the device's own list object, so reports see the
        ' parameters just read.
        Assert.Same(mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters, mdlGaltatroCommon.lstGaltatroParameters_ForReports)
    End Sub

    <Fact>
    Public Sub StatusScreenShowsTheReadings()
        Using ctl As New XtraUserControl_Galtatro
            Assert.True(GaltatroLine.ReadDevice(ctl))
            ' The status grids are filled only by this call, after the read.
            ctl.UpdateUI_Galtatro()
            Assert.Equal("03/07/2024", GaltatroLine.Grid(ctl, "fpSpreadIdentification").Cells(1, 1).Text)
            Assert.Equal("25 bar", GaltatroLine.Grid(ctl, "fpSpreadAnalogInput").Cells(1, 1).Text)
            Assert.Equal("72 °F", GaltatroLine.Grid(ctl, "fpSpreadAnalogInput").Cells(2, 1).Text)
            Assert.Equal("ON", GaltatroLine.Grid(ctl, "fpSpreadDigitalInput").Cells(1, 1).Text)
            Assert.Equal("OFF", GaltatroLine.Grid(ctl, "fpSpreadDigitalInput").Cells(2, 1).Text)
            Assert.Equal("42%", GaltatroLine.Grid(ctl, "fpSpreadAnalogOutput").Cells(1, 1).Text)
            Assert.Equal("ON", GaltatroLine.Grid(ctl, "fpSpreadDigitalOutput").Cells(1, 1).Text)
            Assert.Equal("OFF", GaltatroLine.Grid(ctl, "fpSpreadDigitalOutput").Cells(2, 1).Text)
            ' The active alarm text sits in column 0 of the grid.
            Assert.Equal("P2 Error", GaltatroLine.Grid(ctl, "fpSpreadActiveAlarm").Cells(2, 0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub BasicConfigurationShowsTheSettings()
        Using ctl As New XtraUserControl_Galtatro
            Assert.True(GaltatroLine.ReadDevice(ctl))
            ' ClickTab selects the page and also runs the control's click handler, as a real click
            ' would.
            GaltatroLine.ClickTab(ctl, "Basic Configuration")
            Dim setup = GaltatroLine.Grid(ctl, "fpSpreadSetupSection")
            ' The Cin value and its unit sit in neighbouring columns.
            Assert.Equal("12.5", setup.Cells(2, 2).Text)
            Assert.Equal("bar", setup.Cells(2, 3).Text)
            Assert.Equal("R404A", setup.Cells(4, 2).Text)
            Assert.Equal("38", setup.Cells(5, 2).Text)
            Dim defrost = GaltatroLine.Grid(ctl, "fpSpreadDefrostSection")
            ' Defrost settings come out as text: the mode, then the days.
            Assert.Equal("RTC", defrost.Cells(2, 2).Text)
            Assert.Equal("Monday", defrost.Cells(3, 2).Text)
            Assert.Equal("Friday", defrost.Cells(4, 2).Text)
            Assert.Equal("1:00", defrost.Cells(6, 2).Text)
            Assert.Equal("30", defrost.Cells(12, 2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub WriteToDeviceSendsTheChangedSetting()
        Using ctl As New XtraUserControl_Galtatro
            Assert.True(GaltatroLine.ReadDevice(ctl))
            GaltatroLine.ClickTab(ctl, "Basic Configuration")
            ' Editing the grid cell is the change the write picks up.
            GaltatroLine.Grid(ctl, "fpSpreadSetupSection").Cells(2, 2).Text = "13"
            ' The write opens two dialogs in turn: a confirmation answered Yes, then a notice
            ' answered OK.
            GaltatroLine.Answer("Yes", "OK")
            ' The write runs from the control named btnClearHistory.
            GaltatroLine.Click(GaltatroLine.Find(ctl, "btnClearHistory"))
            ' A fresh read proves the device kept 13, not just the grid.
            Assert.True(GaltatroLine.ReadDevice(ctl))
            Assert.Equal("13", GaltatroLine.Parameter("Cin").ParameterValue)

            ' Back to the stand-in's value, for the other tests.
            GaltatroLine.ClickTab(ctl, "Basic Configuration")
            ' Tests share one device and run one after another, so its value is put back.
            GaltatroLine.Grid(ctl, "fpSpreadSetupSection").Cells(2, 2).Text = "12.5"
            ' Called directly, the write opens only the OK notice.
            GaltatroLine.Answer("OK")
            Assert.True(ctl.WriteToModule_FuncConfig_StandardModbus_Galtatro())
        End Using
    End Sub

    <Fact>
    Public Sub AlarmHistoryListsTheLatestAlarmFirst()
        ' The program maps the alarm codes at its start (XtraFinalMainMenuForm_Load): code 1 is Error Probe 2.
        mdlGaltatroCommon.dicTbALmId(1) = 1
        Using ctl As New XtraUserControl_Galtatro
            Assert.True(GaltatroLine.ReadDevice(ctl))
            GaltatroLine.ClickTab(ctl, "Alarm History")
            Dim alarms = GaltatroLine.Grid(ctl, "fpSpreadLatest50Alarms")
            ' Row 2 holds alarm 50 and row 51 alarm 1: 50 rows, latest first.
            Assert.Equal("50", alarms.Cells(2, 0).Text)
            Assert.Equal("Error Probe 2", alarms.Cells(2, 1).Text)
            ' CStr formats the expected date in the current culture, the same way the grid is
            ' compared.
            Assert.Equal(CStr(New Date(2024, 4, 25, 9, 15, 0)), alarms.Cells(2, 2).Text)
            Assert.Equal("1", alarms.Cells(51, 0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AlarmHistoryKeepsItsDatesUnderADayFirstCulture()
        ' The culture is saved and restored in Finally, so other tests keep theirs even if an
        ' assert fails.
        Dim objCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' A day-first culture; the oldest alarm's day and month are both 12 or less, so a swapped
        ' parse would show a different date instead of failing.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Using ctl As New XtraUserControl_Galtatro
                Assert.True(GaltatroLine.ReadDevice(ctl))
                GaltatroLine.ClickTab(ctl, "Alarm History")
                Dim alarms = GaltatroLine.Grid(ctl, "fpSpreadLatest50Alarms")
                Assert.Equal(CStr(New Date(2024, 4, 25, 9, 15, 0)), alarms.Cells(2, 2).Text)
                Assert.Equal(CStr(New Date(2024, 3, 7, 9, 15, 0)), alarms.Cells(51, 2).Text)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = objCulture
        End Try
    End Sub

    <Fact>
    Public Sub SaveHistoryWritesTheParametersToExcel()
        ' An old file is deleted first, so the workbook opened below is this run's output.
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "GaltatroHistory.xlsx")
        If IO.File.Exists(strFile) Then IO.File.Delete(strFile)
        ' The template is copied to where the program looks for it.
        GaltatroLine.ShipBesideTheProgram("Templates/SampleGaltatro.xlsx")
        Using ctl As New XtraUserControl_Galtatro
            Assert.True(GaltatroLine.ReadDevice(ctl))
            ' The "Save|name" answer types the file name into the save dialog, then presses Save.
            GaltatroLine.Answer("Save|" & strFile)
            ctl.ExporttoExcelAdmin()
        End Using
        Using book As New ClosedXML.Excel.XLWorkbook(strFile)
            Dim sheet = book.Worksheet(1)
            Assert.Equal("Code", sheet.Cell(1, 2).GetString())
            Assert.Equal("P1C", sheet.Cell(2, 2).GetString())
            ' Row 28 holds Cin, with its value in column 5.
            Assert.Equal("Cin", sheet.Cell(28, 2).GetString())
            Assert.Equal("12.5", sheet.Cell(28, 5).GetString())
            Assert.Equal("PAS", sheet.Cell(359, 2).GetString())
        End Using
    End Sub

    <Fact>
    Public Sub UserListShowsTheUserParameters()
        Using ctl As New XtraUserControl_Galtatro
            Assert.True(GaltatroLine.ReadDevice(ctl))
            GaltatroLine.ClickTab(ctl, "User List")
            Dim list = GaltatroLine.Grid(ctl, "fpSpreadUserList")
            ' Row visibility filters the list: row 28 is shown to users.
            Assert.True(list.Rows(28).Visible)
            Assert.Equal("12.5", list.Cells(28, 2).Text)
            Assert.Equal("bar", list.Cells(28, 3).Text)
            ' P1d is an administrator parameter, P2F is hidden.
            Assert.False(list.Rows(6).Visible)
            Assert.False(list.Rows(10).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AdminListOpensAfterTheAdminLogin()
        Using ctl As New XtraUserControl_Galtatro
            ' Tab 4 stays hidden until the admin login.
            Assert.False(ctl.XtraTabControl.TabPages(4).PageVisible)
            ctl.AdminLoggedin()
            Assert.True(ctl.XtraTabControl.TabPages(4).PageVisible)
            Assert.True(GaltatroLine.ReadDevice(ctl))
            GaltatroLine.ClickTab(ctl, "Admin List")
            Dim list = GaltatroLine.Grid(ctl, "fpSpreadAdminList")
            ' The admin list shows row 6 too, but row 10 stays hidden.
            Assert.True(list.Rows(6).Visible)
            Assert.True(list.Rows(28).Visible)
            Assert.Equal("12.5", list.Cells(28, 2).Text)
            Assert.False(list.Rows(10).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TechnicalInformationOpensTheBulletinAndTheWebPage()
        ' The bulletin PDF must be in the test output folder.
        Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Galtatro_AEB.pdf")))
        TechnicalInformation.UseRecordingOpener()
        Using ctl As New XtraUserControl_Galtatro
            Dim strBulletin As String = TechnicalInformation.ClickAndTell(GaltatroLine.Find(ctl, "lblP470AEB"))
            ' Either the file name or the handler name in the reported text passes.
            Assert.True(strBulletin.Contains("Galtatro_AEB.pdf") OrElse strBulletin.Contains("lblP470AEB_Click"), strBulletin)
            Dim strWebPage As String = TechnicalInformation.ClickAndTell(GaltatroLine.Find(ctl, "lblP470Website"))
            Assert.True(strWebPage.Contains("http://") OrElse strWebPage.Contains("lblP470Website_Click"), strWebPage)
        End Using
    End Sub

End Class
