' Polling: the countdown starts a poll that reads every listed device through its part and shows
' the outcome; a configuration written from a device screen is read back by the next poll.
Imports CALROVIA.CPA
Imports FenvoLio
Imports Xunit

''' <summary>
''' xUnit makes a new instance for each test and calls Dispose afterwards, so the form from
''' ScannedForm is closed even when an assert fails.
''' </summary>
Public Class Poll
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScannedForm()
    End Sub

    <Fact>
    Public Sub Poll_ReadsEveryDeviceFillsTheGridAndTheSelectedStatusScreen()
        Dim frm = ScannedForm()
        ' The CPA screen is opened first so the poll also fills its status boxes. Clearing the
        ' read flag and the frame log lets the asserts prove that this poll, not an earlier one,
        ' read the CPA and logged its frames.
        frm.navBarGrpCPA.ItemLinks(0).PerformClick()
        mdlCPACommon._blnReadModBus(CPAAddr) = False
        CPA_Frames = ""
        Assert.True(NextPoll(frm), "no poll")
        ' GridRow finds each address's row in the configuration grid, and column index 2 holds the
        ' outcome of that device's last read.
        For Each a In {1, 2, 3, 4, 5, 6}
            With frm.uctrlAppConfig.fpuContApplicationConfig.Sheets(0)
                Assert.Equal("Response Received", .Cells(GridRow(frm, a), 2).Text)
            End With
        Next
        Assert.True(mdlCPACommon._blnReadModBus(CPAAddr), "CPA not read")
        Assert.Equal("230", frm.XtraUserControl_CPA1.txtPowerSupplyVoltage.Text)
        ' The frames of the poll, for the troubleshooting page.
        Assert.Contains("02 04 00", CPA_Frames)
        Assert.Equal(13, frm.navBarGrpCPA.ItemLinks(0).Item.SmallImageIndex)
    End Sub

    <Fact>
    Public Sub Poll_WithTheMakersProtocolReadsThroughTheMakersFrames()
        ' The test asks ScannedForm for the other protocol, so StandardModbus must be False and
        ' each part's frame log must show the maker's request frames instead of standard ones.
        Dim frm = ScannedForm("ECTModbus")
        Assert.False(mdlCommon.StandardModbus)
        CPA_Frames = ""
        Assert.True(NextPoll(frm), "no poll")
        Assert.Contains("02 65 01", CPA_Frames)
        Assert.Contains("03 65 01", P510_Frames)
        Assert.Contains("04 65 01", R1011_Frames)
        ' All three devices must still answer under this protocol, shown by the same grid column
        ' as in the standard case.
        For Each a In {CPAAddr, P510Addr, R1011Addr}
            Assert.Equal("Response Received", frm.uctrlAppConfig.fpuContApplicationConfig.Sheets(0).Cells(GridRow(frm, a), 2).Text)
        Next
    End Sub

    <Fact>
    Public Sub Poll_WithTheMakersProtocolReadsTheP47AndFillsItsScreen()
        Dim frm = ScannedForm("ECTModbus")
        ' The P47 screen is selected before the poll so that the poll has a visible screen to fill
        ' with its labels.
        frm.navBarGrpCSP.ItemLinks(0).PerformClick()
        Assert.True(NextPoll(frm), "no poll")
        Assert.Equal("Response Received", frm.uctrlAppConfig.fpuContApplicationConfig.Sheets(0).Cells(GridRow(frm, P47Addr), 2).Text)
        Assert.Equal("199", frm.XtraUserControl_4701.Controls.Find("lblScrollHighTempValue", True).First().Text)
    End Sub

    <Theory>
    <InlineData("CPA", "txtMinONTime", "3")>
    <InlineData("P510", "txtDLTTripPoint", "200.0")>
    <InlineData("R1011", "txtMinONTime", "2.5")>
    Public Sub Poll_InStandardModbusRefreshesTheDevicePageOpenedAfterTheLink(ByVal device As String, ByVal boxName As String, ByVal shown As String)
        Dim frm = ScannedForm()
        ' The screen and the nav group are picked by the theory's device name. CObj gives the
        ' nested If a common type of Object, so c is late-bound, and c.XtraTabControl resolves at
        ' run time for any of the three screen types.
        Dim c As Object = If(device = "CPA", frm.XtraUserControl_CPA1, If(device = "P510", frm.XtraUserControl_5101, CObj(frm.XtraUserControl_R10111)))
        CType(If(device = "CPA", frm.navBarGrpCPA, If(device = "P510", frm.navBarGrpPrj510, frm.navBarGrpR1011)), DevExpress.XtraNavBar.NavBarGroup).ItemLinks(0).PerformClick()
        Assert.True(NextPoll(frm), "no poll")
        ' The Configuration page opened between polls; a box left stale shows what the poll refreshes.
        ' (A page switched by code leaves the focus in a box, whose range check may speak on closing.)
        Using d = Dialogs.Answer(DialogResult.OK)
            Try
                c.XtraTabControl.SelectedTabPageIndex = 1
                Dim box As Control = CType(c, Control).Controls.Find(boxName, True).First()
                ' Blanking the box means the expected text can only come from the second poll.
                box.Text = ""
                Assert.True(NextPoll(frm), "no poll")
                Assert.Equal(shown, box.Text)
            Finally
                ' The form is closed inside the Using so that any range-check message raised as
                ' the focused box loses focus is answered OK by the dialog handler. Dispose's
                ' later close then has nothing left to do.
                CloseScannedForm()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The helper writes a configuration the way a user would. It waits up to 30 s for no poll to
    ''' be running and for the CPA to have answered once, so the write does not overlap a poll on
    ''' the port. The confirmation text containing "wish" is answered Yes; every other box gets OK.
    ''' </summary>
    Private Shared Sub WriteConfig(ByVal frm As XtraFinalMainMenuForm, ByVal minOn As String, ByVal wait As String)
        Dim c As XtraUserControl_CPA = frm.XtraUserControl_CPA1
        ' As a user would, between polls, with the device answering.
        Assert.True(WaitFor(Function() Not frm.BackgroundWorker1.IsBusy AndAlso mdlCPACommon._blnReadModBus(CPAAddr), 30000))
        c.XtraTabControl.SelectedTabPageIndex = 1
        ' Run reaches the screen's non-public members. ConfigSelected prepares the Configuration
        ' page before editing is switched on.
        Run(c, "ConfigSelected")
        c.chkEditValues.Checked = True
        c.txtMinONTime.Text = minOn
        c.txtDLTWaittime.Text = wait
        Using d As New Dialogs(Sub(f, t) f.DialogResult = If(t.Contains("wish"), DialogResult.Yes, DialogResult.OK))
            Run(c, "btnWriteConfig_Click", c, EventArgs.Empty)
            Assert.Contains("Configuration Values are updated Successfully.", d.All)
        End Using
        c.chkEditValues.Checked = False
    End Sub

    <Fact>
    Public Sub ConfigurationWrittenFromTheScreenIsReadBackOnTheNextPoll()
        Dim frm = ScannedForm()
        frm.navBarGrpCPA.ItemLinks(0).PerformClick()
        Assert.True(NextPoll(frm), "no poll")
        Try
            WriteConfig(frm, "4.5", "25")
            Assert.True(NextPoll(frm))
            ' The 4.5 typed on the screen comes back as 45 in the device's stored configuration,
            ' while the wait time 25 comes back as typed.
            Assert.Equal("45", lstCoreCPADevice(0).CPA_Config.MinONTime)
            Assert.Equal("25", lstCoreCPADevice(0).CPA_Config.DLTWaitTime)
            Assert.Equal("25", frm.XtraUserControl_CPA1.txtDLTWaittime.Text)
        Finally
            ' The Finally writes back 3 and 20 so that later tests, such as the theory expecting
            ' "3" in txtMinONTime, see the device's usual values. It also returns the screen to
            ' its first tab.
            WriteConfig(frm, "3", "20")
            frm.XtraUserControl_CPA1.XtraTabControl.SelectedTabPageIndex = 0
        End Try
    End Sub

End Class
