' Rules the program's jobs rest on: the port names it turns into "COMn", the settings that carry
' choices to the next start, the troubleshooting gate and the mail path without a server.
Imports CALROVIA.P47
Imports FenvoLio
Imports Xunit

Public Class Rules

    ''' <summary>
    ''' Each case pins the expected name: the digits after the first three characters are kept, so
    ''' "COM 07x" gives "COM7", three characters with nothing after give "COM0", and fewer than
    ''' three give just "COM".
    ''' </summary>
    <Theory>
    <InlineData("/dev/ttyS9", "COM9")>
    <InlineData("COM12", "COM12")>
    <InlineData("COM 07x", "COM7")>
    <InlineData("USB", "COM0")>
    <InlineData("ab", "COM")>
    Public Sub ValidatePortNames_KeepsTheDigitsAfterTheFirstThreeCharacters(ByVal name As String, ByVal expected As String)
        Assert.Equal(expected, ValidatePortNames(name))
    End Sub

    <Fact>
    Public Sub Settings_RoundTripKeepsWrittenValuesAndTheDefaultsOfUnreadOnes()
        ' Starts from the base settings so the values written next are the only changes, with the
        ' globals loaded from them by ReadUserSettings.
        BaseSettings()
        GUI_BaudRate = 9600 : GUI_Parity = 1 : GUI_PortNumber = 5 : GUI_Location = "EU"
        GUI_CommunicationProtocol = "ECTModbus" : LastDetectedModule = "CPA"
        Settings.SMTPPort = 2525
        ' Expected to carry the GUI_ globals and LastDetectedModule into the stored settings;
        ' SMTPPort was set on Settings directly and is checked only after the later save cycle.
        WriteUserSettings()
        ' Reload drops the values held in memory, so the asserts below see only what was stored.
        Settings.Reload()
        Assert.Equal(9600, Settings.app_BaudRate)
        Assert.Equal(CByte(1), Settings.app_Parity)
        Assert.Equal(CByte(5), Settings.app_COMPort)
        Assert.Equal("EU", Settings.app_Location)
        Assert.Equal("ECTModbus", Settings.app_CommunicationProtocol)
        Assert.Equal("CPA", Settings.app_SelectedModule)
        ' Saved without being read first: the saved values must come back, not empty ones.
        Settings.Reload()
        Settings.Save()
        Settings.Reload()
        Assert.Equal("CPA", Settings.app_SelectedModule)
        Assert.Equal(2525, Settings.SMTPPort)
        ' Puts the base settings back for the tests after this one, which share the same settings
        ' and globals.
        BaseSettings()
    End Sub

    <Fact>
    Public Sub TroubleshootingGate_WithoutAuthenticationTheLinkIsHiddenAndNoFramesAreCopied()
        Dim frm As New XtraFinalMainMenuForm
        blnIsAuthenticated = False
        frm.blnIsPwdValidated = True
        frm.ShowTroubleShootingInNavBar()
        Assert.False(frm.navBarItmTroubleShoot.Visible)
        Assert.False(frm.blnIsPwdValidated)
        lstCoreP47Device.Clear()
        lstCoreP47Device.Add(New clsCoreP47_Device)
        P470_Frames = "Request Send (10:00:00) -> 05 03 00 00"
        frm.blnCommunicationStarted = True
        ' With the countdown at zero, this tick is the one that starts a poll of the single P47
        ' device added above.
        frm.intCntDwnTm = 0
        Run(frm, "tmrCountDown_Tick", frm.tmrCountDown, EventArgs.Empty)
        ' The request frame stored in P470_Frames must not reach the troubleshooting box while
        ' unauthenticated.
        Assert.DoesNotContain("05 03 00 00", frm.XtraTroubleshooting1.rtxtFrames.Text)
        ' The poll the tick started restarts the countdown when it ends: stop it after that, or this
        ' unshown form polls on through the later tests.
        Assert.True(WaitFor(Function() Not frm.BackgroundWorker1.IsBusy, 30000))
        lstCoreP47Device.Clear()
        frm.tmrCountDown.Stop()
    End Sub

    <Fact>
    Public Sub Registration_WithoutAReachableServerIsKeptForLater()
        ' DeleteSetting throws when the key does not exist, so a missing RegInfo section is
        ' ignored.
        Try
            DeleteSetting("P55", "RegInfo")
        Catch
        End Try
        ' Port 0 lets the system pick a free port; stopping the listener at once leaves nothing
        ' answering there, so the mail cannot be delivered.
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Settings.SMTPServer = "127.0.0.1"
        Settings.SMTPPort = port
        Assert.False(CheckInetConnection())
        Using d = Dialogs.Answer(DialogResult.OK)
            Dim f As New frmUserInformation
            f.Show()
            f.txtUserFirstName.Text = "Ann" : f.txtUserLastName.Text = "Lee"
            f.txtUserEmail.Text = "ann.lee@example.org"
            f.txtStreet.Text = "1 Main St" : f.txtUserCity.Text = "Springfield" : f.txtUserState.Text = "OH"
            f.txtUserPriPhone.Text = "555-0100"
            f.cmdSubmitRequest.PerformClick()
            Assert.Contains("Registration will not be Sent", d.All)
        End Using
        Assert.Equal(mdlCommon.IsMailSend.NOT_SENT, blnMailSend)
        ' The registration stays stored for a later send: MailSend is "1", and Name joins the
        ' first and last names.
        Assert.Equal("1", GetSetting("P55", "RegInfo", "MailSend", ""))
        Assert.Equal("Ann Lee", GetSetting("P55", "RegInfo", "Name", ""))
        DeleteSetting("P55", "RegInfo")
    End Sub

End Class
