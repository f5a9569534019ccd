' Navigation: each Address link of the scanned devices opens its device's screen, which the polls
' fill with that device's live values.
Imports FenvoLio
Imports Xunit

Public Class Navigation
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScannedForm()
    End Sub

    ''' <summary>A control of a screen by name (the screens keep their controls Friend).</summary>
    Private Shared Function Find(ByVal c As Control, ByVal strName As String) As Control
        Return c.Controls.Find(strName, True).First()
    End Function

    ''' <summary>Clicks the group's one Address link and waits for a poll to refresh the screen.</summary>
    Private Shared Function Open(ByVal frm As XtraFinalMainMenuForm, ByVal grp As DevExpress.XtraNavBar.NavBarGroup) As Control
        grp.ItemLinks(0).PerformClick()
        Assert.True(NextPoll(frm))
        Return frm.pnlParent.Controls.Cast(Of Control).Single(Function(c) c.Visible)
    End Function

    <Fact>
    Public Sub EachAddressLinkOpensItsScreenWithLiveValues()
        Dim frm = ScannedForm()

        Assert.Same(frm.XtraUserControl_CPA1, Open(frm, frm.navBarGrpCPA))
        Assert.Equal("Address - 02 is selected", frm.BarStaticItmSelected.Caption)
        Assert.Equal("230", Find(frm.XtraUserControl_CPA1, "txtPowerSupplyVoltage").Text)
        Assert.Equal("12.5", Find(frm.XtraUserControl_CPA1, "txtCT1").Text)

        Assert.Same(frm.XtraUserControl_5101, Open(frm, frm.navBarGrpPrj510))
        Assert.Equal(3, CALROVIA.P510.mdlP510Common.SelectedDeviceNo)
        Assert.Equal("189", Find(frm.XtraUserControl_5101, "txtDLTTemp").Text)

        Assert.Same(frm.XtraUserControl_R10111, Open(frm, frm.navBarGrpR1011))
        Assert.Equal("45", Find(frm.XtraUserControl_R10111, "txtExvOpenPosition").Text)
        Assert.Equal("11.8", Find(frm.XtraUserControl_R10111, "txtCT1").Text)

        Assert.Same(frm.XtraUserControl_4701, Open(frm, frm.navBarGrpCSP))
        Assert.Equal("199", Find(frm.XtraUserControl_4701, "lblScrollHighTempValue").Text)
        Assert.Equal("Running", Find(frm.XtraUserControl_4701, "lblCompressorStatusValue").Text)

        ' The Galtatro screen's own Index (the branch set the R1011 screen's before).
        frm.XtraUserControl_R10111.Index = 0
        frm.XtraUserControl_Galtatro1.Index = -1
        Assert.Same(frm.XtraUserControl_Galtatro1, Open(frm, frm.navBarGrpGaltatro))
        Assert.Equal(0, frm.XtraUserControl_Galtatro1.Index)
        Assert.Equal(mdlCommon.Device_Type.Galtatro, mdlCommon.SelectedDeviceType)
        Assert.Equal("25 bar", CType(Find(frm.XtraUserControl_Galtatro1, "fpSpreadAnalogInput"), FarPoint.Win.Spread.FpSpread).Sheets(0).Cells(1, 1).Text)

        Assert.Same(frm.XtraUserControl_MCU1, Open(frm, frm.navBarGrpMCU))
        Assert.Equal(6, CALROVIA.MCU.mdlMCUCommon.SelectedDeviceNo)
        Assert.Equal("19.9", Find(frm.XtraUserControl_MCU1, "lblCompCurrValue").Text)
        Assert.Equal("88", Find(frm.XtraUserControl_MCU1, "lblAmbTempValue").Text)
    End Sub

End Class
