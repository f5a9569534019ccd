' One test a job of the program, through the main form's own code: the nav link, button or key a user
' would press, then the state, setting, file or mail that results.
Imports CALROVIA.P47
Imports CALROVIA.CPA
Imports FenvoLio
Imports Xunit

''' <summary>
''' Each test starts from the base settings with scanning off for every device type, simulation and
''' troubleshooting authentication off, and no stored registration. Dispose closes whatever the test
''' left open apart from the main form and the splash.
''' </summary>
Public Class Jobs
    Implements IDisposable

    Public Sub New()
        BaseSettings()
        Settings.ScanP470 = False : Settings.ScanP510 = False : Settings.ScanCPA = False
        Settings.ScanR1011 = False : Settings.ScanGaltatro = False
        blnSimulationMode = False
        blnIsAuthenticated = False
        DeleteRegistration()
    End Sub

    ''' <summary>
    ''' DeleteSetting throws when the section does not exist, which is the normal case when no
    ''' registration was stored, so the error is ignored.
    ''' </summary>
    Private Shared Sub DeleteRegistration()
        Try
            DeleteSetting("P55", "RegInfo")
        Catch
        End Try
    End Sub

    ''' <summary>Closes the windows a test left open (About box, registration form, dialogs).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScannedForm()
        ' The open forms are copied to a list first, because closing a form changes
        ' Application.OpenForms while it is being enumerated.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f IsNot _objfrmMain AndAlso Not TypeOf f Is XtraFinalMainMenuForm AndAlso Not TypeOf f Is frmSplashScreen Then f.Close()
        Next
        ' DoEvents lets the pending close messages run before the next test starts.
        Application.DoEvents()
        DeleteRegistration()
    End Sub

    <Fact>
    Public Sub Start_ShowsTheSplashThenTheMainFormWithItsNavigationBar()
        ' Every message box is answered No. The text collected in d.All is shown if the wait
        ' fails, and it must include the missing-adapter message.
        Using d As New Dialogs(Sub(f, t) f.DialogResult = DialogResult.No)
            Dim splash As New frmSplashScreen
            splash.Show()
            Assert.True(WaitFor(Function() _objfrmMain.Visible AndAlso Not splash.Visible AndAlso
                                           _objfrmMain.BarStaticItmSelected.Caption = "Network Configuration is selected", 30000), d.All)
            Assert.Equal(" Version: 3.00F01", splash.lblVersion.Text)
            Assert.True(_objfrmMain.navBarCtrlViewDevices.Visible)
            Assert.True(_objfrmMain.uctrlAppConfig.Visible)
            Assert.True(_objfrmMain.uctrlAppConfig.GroupControl2.Visible)
            Assert.Contains("Serial Adapter not detected", d.All)
            ' IsCrashed is True while the program runs. The crash-restore test shows that a normal
            ' closing clears it.
            Assert.True(Settings.IsCrashed)
            Assert.True(WaitFor(Function() Not _objfrmMain.BackgroundWorker1.IsBusy, 30000))
            ' The timers are stopped so that the countdown starts no more polls after this test
            ' ends.
            _objfrmMain.tmrCountDown.Stop()
            _objfrmMain.tmrShowTime.Stop()
        End Using
    End Sub

    <Fact>
    Public Sub Location_ChoiceIsSavedAndReadBackOnTheNextStart()
        ' The location is preset to US, so an EU result can only come from the form's choice.
        GUI_Location = "US"
        Dim f As New XtraFrmLocation
        f.Show()
        f.rdGrpLocation.SelectedIndex = 1
        f.btnAddModule.PerformClick()
        ' Reload reads the settings back from storage, which proves the choice was saved and not
        ' only held in memory.
        Settings.Reload()
        Assert.Equal("EU", Settings.app_Location)
        ' selectedLocation is reset to US before ReadUserSettings, so the EU that follows is
        ' derived from the saved app_Location.
        selectedLocation = LocationInfo.US
        ReadUserSettings()
        Assert.Equal(LocationInfo.EU, selectedLocation)
        Assert.Equal("EU", GUI_Location)
    End Sub

    <Fact>
    Public Sub SelectModulesToScan_SavesTheCheckedTypes()
        ' Unchecking item 2 turns ScanCPA off, and checking item 3 turns ScanR1011 on. ScanP510 is
        ' left alone and must stay True.
        Settings.ScanCPA = True : Settings.ScanP510 = True
        Dim f As New XtraFrmSelectModulesToScan
        f.Show()
        f.cmbSelectModuleToScan.Properties.Items(2).CheckState = CheckState.Unchecked
        f.cmbSelectModuleToScan.Properties.Items(3).CheckState = CheckState.Checked
        f.btnSetScanDevices.PerformClick()
        Settings.Reload()
        Assert.False(Settings.ScanCPA)
        Assert.True(Settings.ScanP510)
        Assert.True(Settings.ScanR1011)
    End Sub

    <Fact>
    Public Sub SetPollingInterval_LinkOpensTheDialogAndSetsEveryPart()
        Dim frm = ScannedForm()
        ' The handler fills the interval dialog in place of a user. "10 Seconds" must reach each
        ' module's PollingTimeInterval as 10000 ms.
        Using d As New Dialogs(Sub(f, t)
                                   Dim fi = DirectCast(f, XtraFrmTimeInterval)
                                   fi.cmbLogInterval.Text = "10 Seconds"
                                   fi.btnSetValue.PerformClick()
                               End Sub)
            frm.navbarSetInterval.Links(0).PerformClick()
        End Using
        ' The main window takes input again once the dialog is gone.
        Assert.True(frm.Enabled)
        Assert.Equal(10000, mdlCommon.PollingTimeInterval)
        Assert.Equal(10000, mdlP47Common.PollingTimeInterval)
        Assert.Equal(10000, mdlCPACommon.PollingTimeInterval)
    End Sub

    <Fact>
    Public Sub About_LinkShowsTheVersion()
        ' An unscanned main form is enough here. The About box is closed through its non-public
        ' picClose_Click once its two labels have been read.
        Dim frm As New XtraFinalMainMenuForm
        Dim version As String = ""
        Using d As New Dialogs(Sub(f, t)
                                   Dim a = DirectCast(f, frmNewABout)
                                   version = a.lblVersion.Text & a.lblInstallation.Text
                                   Run(a, "picClose_Click", a.picClose, EventArgs.Empty)
                               End Sub)
            frm.navbarAbout.Links(0).PerformClick()
        End Using
        Assert.Equal("Version 3.00F01 Installation Date: Dec-01-2017", version)
    End Sub

    <Fact>
    Public Sub Registration_SendsTheMailsThroughTheServerOfTheSettings()
        ' A loopback SMTP listener receives the mail at the port it chose, and every message box
        ' is answered OK. Two messages are expected: the first to the registration address and the
        ' second to the user.
        Using smtp As New SmtpListener, d = Dialogs.Answer(DialogResult.OK)
            Settings.SMTPServer = "127.0.0.1"
            Settings.SMTPPort = smtp.Port
            Dim f As New frmUserInformation
            f.Show()
            f.txtUserFirstName.Text = "Ann" : f.txtUserLastName.Text = "Lee"
            f.txtUserEmail.Text = "ann.lee@example.org"
            f.txtStreet.Text = "1 Main St" : f.txtUserCity.Text = "Springfield" : f.txtUserState.Text = "OH"
            f.txtUserPriPhone.Text = "555-0100"
            f.cmdSubmitRequest.PerformClick()
            Assert.True(WaitFor(Function() smtp.Messages.Count = 2), d.All)
            Assert.Contains("Name: Ann Lee;", smtp.Messages(0))
            Assert.Contains("To: sw.registration@vendor.example", smtp.Messages(0))
            Assert.Contains("To: ann.lee@example.org", smtp.Messages(1))
            ' AccountInClear False means the listener saw no account sent in plain text.
            Assert.False(smtp.AccountInClear)
            Assert.Equal(mdlCommon.IsMailSend.SENT, blnMailSend)
            ' The stored MailSend value "2" goes with IsMailSend.SENT; the failed case below
            ' stores "1" for NOT_SENT.
            Assert.Equal("2", GetSetting("P55", "RegInfo", "MailSend", ""))
        End Using
    End Sub

    <Fact>
    Public Sub Registration_ThatCannotBeMailedIsKeptUnsent()
        Using smtp As New SmtpListener, d = Dialogs.Answer(DialogResult.OK)
            Settings.SMTPServer = "127.0.0.1"
            Settings.SMTPPort = smtp.Port
            Dim f As New frmUserInformation
            f.Show()
            f.txtUserFirstName.Text = "Ann" : f.txtUserLastName.Text = "Lee"
            ' The comma makes the address invalid, so no message may reach the listener and the
            ' "being sent" text must not appear.
            f.txtUserEmail.Text = "ann.lee@example,org"
            f.txtStreet.Text = "1 Main St" : f.txtUserCity.Text = "Springfield" : f.txtUserState.Text = "OH"
            f.txtUserPriPhone.Text = "555-0100"
            f.cmdSubmitRequest.PerformClick()
            Assert.Contains("Unable to Send E-Mail!", d.All)
            Assert.DoesNotContain("being sent", d.All)
            Assert.Empty(smtp.Messages)
            Assert.Equal(mdlCommon.IsMailSend.NOT_SENT, blnMailSend)
            Assert.Equal("1", GetSetting("P55", "RegInfo", "MailSend", ""))
        End Using
    End Sub

    <Fact>
    Public Sub GaltatroAdmin_KeyOpensTheLoginThatShowsTheAdminList()
        Dim frm = ScannedForm()
        Using d As New Dialogs(Sub(f, t)
                                   Dim p = DirectCast(f, XtrafrmGaltatroPassword)
                                   p.txtUsername.Text = "Administrator"
                                   p.txtPassword.Text = "admin"
                                   p.btnSubmit.PerformClick()
                               End Sub)
            ' Ctrl+Shift+A is sent through the form's non-public KeyDown handler. Assert.Single
            ' checks that the login box was the only dialog shown.
            Run(frm, "XtraFinalMainMenuForm_KeyDown", frm, New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.A))
            Assert.Single(d.Texts)
        End Using
        Assert.True(frm.Enabled)
        Assert.Equal("1", GaltatroPassword)
        ' A successful administrator login sets GaltatroPassword to "1" and makes the fifth tab of
        ' the Galtatro screen visible.
        Assert.True(_objfrmMain.XtraUserControl_Galtatro1.XtraTabControl.TabPages(4).PageVisible)
    End Sub

    <Fact>
    Public Sub Configuration_PageListsThePortsAndSavesPortLocationAndProtocol()
        ' The protocol is preset to ECTModbus and read in, so the page must show protocol index 1.
        ' The test then picks index 0 and expects StandardModbus to be saved.
        Settings.app_CommunicationProtocol = "ECTModbus"
        ReadUserSettings()
        Dim frm As New XtraFinalMainMenuForm
        frm.navBarItemConfig.Links(0).PerformClick()
        Assert.Equal("Network Configuration is selected", frm.BarStaticItmSelected.Caption)
        Dim items = frm.uctrlAppConfig.cmbPortNumber.Properties.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToList()
        Assert.Contains("COM" & PortNumber, items)
        Assert.Equal(1, frm.uctrlAppConfig.rdGrpProtocol.SelectedIndex)
        frm.uctrlAppConfig.cmbPortNumber.SelectedIndex = items.IndexOf("COM" & PortNumber)
        frm.uctrlAppConfig.rdGrpLocation.SelectedIndex = 1
        frm.uctrlAppConfig.rdGrpProtocol.SelectedIndex = 0
        ' btnSave_Click is called through Run with no sender; the saved port, location and
        ' protocol are then checked after Reload.
        Run(frm.uctrlAppConfig, "btnSave_Click", Nothing, EventArgs.Empty)
        Settings.Reload()
        Assert.Equal(PortNumber, CInt(Settings.app_COMPort))
        Assert.Equal("EU", Settings.app_Location)
        Assert.Equal("StandardModbus", Settings.app_CommunicationProtocol)
        Assert.Equal(LocationInfo.EU, selectedLocation)
    End Sub

    <Fact>
    Public Sub Troubleshooting_KeyShowsTheLinkAndThePageGetsTheFrames()
        Dim frm As New XtraFinalMainMenuForm
        ' Ctrl+Shift+T sets blnIsAuthenticated and shows the troubleshooting link.
        Run(frm, "XtraFinalMainMenuForm_KeyDown", frm, New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.T))
        Assert.True(blnIsAuthenticated)
        Assert.True(frm.navBarItmTroubleShoot.Visible)
        frm.navBarItmTroubleShoot.Links(0).PerformClick()
        Assert.Equal("Troubleshooting is selected", frm.BarStaticItmSelected.Caption)
        lstCoreP47Device.Clear()
        lstCoreP47Device.Add(New clsCoreP47_Device)
        ' Frames are placed in the P47 log and the countdown is set to 0 with communication
        ' started, so a single tick copies the log to the troubleshooting page. The test then
        ' waits for any poll that the tick started.
        P470_Frames = "Request Send (10:00:00) -> 05 03 00 00" & vbNewLine & "Response received (10:00:00) <- 05 03 02"
        frm.blnCommunicationStarted = True
        frm.intCntDwnTm = 0
        Run(frm, "tmrCountDown_Tick", frm.tmrCountDown, EventArgs.Empty)
        Assert.Contains("05 03 00 00", frm.XtraTroubleshooting1.rtxtFrames.Text)
        Assert.True(WaitFor(Function() Not frm.BackgroundWorker1.IsBusy, 30000))
        lstCoreP47Device.Clear()
        frm.tmrCountDown.Stop()
    End Sub

    <Fact>
    Public Sub Units_DialogSwitchesTheDeviceScreensToMetric()
        Dim frm As New XtraFinalMainMenuForm
        Using d As New Dialogs(Sub(f, t)
                                   Dim u = DirectCast(f, XtraFrmUnits)
                                   ' Index 1 of the units group selects Metric.
                                   u.rdGrpUnits.SelectedIndex = 1
                                   u.btnSetUnits.PerformClick()
                               End Sub)
            frm.navbarUnits.Links(0).PerformClick()
        End Using
        Assert.Equal(mdlP47Common.Units.Metric, mdlP47Common.SelectedUnits)
    End Sub

    <Fact>
    Public Sub CheckForUpdate_MissingUpdaterIsLogged()
        Dim log As String = ErrorHandler.clsErrorHandler.LogFile
        ' The log's length before the click is recorded, so only the text appended by this click
        ' is searched.
        Dim before As Long = If(IO.File.Exists(log), New IO.FileInfo(log).Length, 0)
        Dim frm As New XtraFinalMainMenuForm
        frm.NavBarItemUpdates.Links(0).PerformClick()
        Dim text As String = IO.File.ReadAllText(log)
        Assert.Contains("FileNotFoundException", text.Substring(CInt(before)))
        Assert.Contains("Shell", text.Substring(CInt(before)))
    End Sub

    <Fact>
    Public Sub Help_ForAnR1011TheManualIsReportedMissing()
        Dim frm As New XtraFinalMainMenuForm
        ' An R1011 selection has no help manual. The selection is set back to CSP afterwards for
        ' the tests that follow.
        SelectedDeviceType = Device_Type.R1011
        Using d = Dialogs.Answer(DialogResult.OK)
            frm.navBarItmHelp.Links(0).PerformClick()
            Assert.Contains("Help Manual not available", d.All)
        End Using
        SelectedDeviceType = Device_Type.CSP
    End Sub

    <Fact>
    Public Sub CrashRestore_PromptRestoresTheSavedDevicesAndAClosingSavesThem()
        ' Settings are seeded as after a crash, with one CPA at address 2. The port is closed so
        ' that the test can see the form open it.
        Settings.IsCrashed = True
        Settings.CPACount = 1
        Settings.CPADeviceAddress.Add("2")
        mdlCPACommon.lstCoreCPADevice.Clear()
        If objPort.COMPORT IsNot Nothing AndAlso objPort.COMPORT.IsOpen Then objPort.COMPORT.Close()
        Dim frm As New XtraFinalMainMenuForm
        ' Only the restore prompt is answered Yes; every other box is answered No.
        Using d As New Dialogs(Sub(f, t) f.DialogResult = If(t.Contains("closed unexpectedly"), DialogResult.Yes, DialogResult.No))
            frm.Show()
            Assert.True(WaitFor(Function() frm.navBarGrpCPA.ItemLinks.Count = 1, 15000), d.All)
            Assert.Contains("closed unexpectedly", d.All)
        End Using
        Assert.Equal("Address - 02", frm.navBarGrpCPA.ItemLinks(0).Caption)
        Assert.Equal("2", mdlCPACommon.lstCoreCPADevice(0).CPA_Status.DeviceID)
        Assert.Equal("Address - 02", frm.uctrlAppConfig.fpuContApplicationConfig.Sheets(0).Cells(0, 0).Text)
        Assert.True(objPort.COMPORT.IsOpen, frm.BarStaticItmSelected.Caption)
        Assert.True(Settings.IsCrashed)
        ' A normal closing must clear IsCrashed, save the one CPA address and close the port, as
        ' the asserts after Reload check.
        frm.Close()
        Settings.Reload()
        Assert.False(Settings.IsCrashed)
        Assert.Equal(1, Settings.CPACount)
        Assert.Equal("2", Settings.CPADeviceAddress(0))
        Assert.False(objPort.COMPORT.IsOpen)
        mdlCPACommon.lstCoreCPADevice.Clear()
    End Sub

End Class
