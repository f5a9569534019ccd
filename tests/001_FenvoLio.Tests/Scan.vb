' The scan: the main form started as a user starts it finds the devices the stand-in plays on the
' line (one of each type, stubs/serial-line/run.sh) and lists them.
Imports CALROVIA.P47
Imports CALROVIA.P510
Imports CALROVIA.CPA
Imports CALROVIA.R1011
Imports CALROVIA.Galtatro
Imports CALROVIA.MCU
Imports FenvoLio
Imports Xunit

Friend Module ScanKit

    ''' <summary>Addresses the stand-in plays the devices at (run.sh's default STANDIN_DEVICES).</summary>
    Public Const GaltatroAddr As Integer = 1, CPAAddr As Integer = 2, P510Addr As Integer = 3
    Public Const R1011Addr As Integer = 4, P47Addr As Integer = 5, MCUAddr As Integer = 6

    Private m_Form As XtraFinalMainMenuForm
    Public ScanSeconds As Double

    Public Sub ClearDeviceLists()
        mdlP47Common.lstCoreP47Device.Clear()
        mdlP510Common.lstCoreP510Device.Clear()
        mdlCPACommon.lstCoreCPADevice.Clear()
        mdlR1011Common.lstCoreR1011Device.Clear()
        mdlGaltatroCommon.lstCoreGaltatroDevice.Clear()
        mdlMCUCommon.lstCoreMCUDevice.Clear()
    End Sub

    Public Function DeviceCount() As Integer
        Return mdlP47Common.lstCoreP47Device.Count + mdlP510Common.lstCoreP510Device.Count + mdlCPACommon.lstCoreCPADevice.Count +
            mdlR1011Common.lstCoreR1011Device.Count + mdlGaltatroCommon.lstCoreGaltatroDevice.Count + mdlMCUCommon.lstCoreMCUDevice.Count
    End Function

    ''' <summary>
    ''' Closes the scanned form once its poll has ended and empties the device lists, as the other
    ''' tests expect them.
    ''' </summary>
    Public Sub CloseScannedForm()
        If m_Form Is Nothing Then Return
        m_Form.tmrCountDown.Stop()
        WaitFor(Function() Not m_Form.BackgroundWorker1.IsBusy, 30000)
        m_Form.Close()
        m_Form = Nothing
        ClearDeviceLists()
        strDevicesFound.Clear()
        If objPort.COMPORT IsNot Nothing AndAlso objPort.COMPORT.IsOpen Then objPort.COMPORT.Close()
    End Sub

    ''' <summary>The main form after its start-up scan of every module type.</summary>
    Public Function ScannedForm(Optional ByVal strProtocol As String = "StandardModbus") As XtraFinalMainMenuForm
        CloseScannedForm()
        BaseSettings()
        Settings.app_CommunicationProtocol = strProtocol
        Settings.ScanP470 = True : Settings.ScanP510 = True : Settings.ScanCPA = True
        Settings.ScanR1011 = True : Settings.ScanGaltatro = True
        blnSimulationMode = False
        ClearDeviceLists()
        If objPort.COMPORT IsNot Nothing AndAlso objPort.COMPORT.IsOpen Then objPort.COMPORT.Close()
        m_Form = New XtraFinalMainMenuForm
        Dim sw = Diagnostics.Stopwatch.StartNew()
        ' The adapter prompt gets No; the module selection keeps the settings above.
        Using d As New Dialogs(Sub(f, t) f.DialogResult = DialogResult.No)
            m_Form.Show()
            Assert.True(WaitFor(Function() m_Form.blnAutoScanningFinished AndAlso DeviceCount() > 0 AndAlso m_Form.tmrCountDown.Enabled, 120000), d.All)
        End Using
        ScanSeconds = sw.Elapsed.TotalSeconds
        Return m_Form
    End Function

    ''' <summary>Waits for the next poll to end (the worker started by the countdown and finished).</summary>
    Public Function NextPoll(ByVal frm As XtraFinalMainMenuForm, Optional ByVal ms As Integer = 30000) As Boolean
        If Not WaitFor(Function() frm.BackgroundWorker1.IsBusy, ms) Then Return False
        Return WaitFor(Function() Not frm.BackgroundWorker1.IsBusy AndAlso frm.tmrCountDown.Enabled, ms)
    End Function

    ''' <summary>The grid row that shows an address (column 0 "Address - NN"), -1 when none.</summary>
    Public Function GridRow(ByVal frm As XtraFinalMainMenuForm, ByVal intAddress As Integer) As Integer
        With frm.uctrlAppConfig.fpuContApplicationConfig.Sheets(0)
            For r As Integer = 0 To .RowCount - 1
                If .Cells(r, 0).Text = "Address - " & Format(intAddress, "00") Then Return r
            Next
        End With
        Return -1
    End Function

End Module

Public Class Scan
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScannedForm()
    End Sub

    <Fact>
    Public Sub Scan_FindsTheSixDevicesOnTheLineAndListsThem()
        Dim frm = ScannedForm()
        Assert.Equal(CStr(CPAAddr), mdlCPACommon.lstCoreCPADevice.Single().CPA_Status.DeviceID.Trim)
        Assert.Equal(P510Addr, CInt(mdlP510Common.lstCoreP510Device.Single().P510_Status.DeviceID))
        Assert.Equal(GaltatroAddr, CInt(mdlGaltatroCommon.lstCoreGaltatroDevice.Single().DeviceID))
        Assert.Equal(P47Addr, CInt(mdlP47Common.lstCoreP47Device.Single().P47_Status.DeviceID))
        Assert.Equal(R1011Addr, CInt(mdlR1011Common.lstCoreR1011Device.Single().R1011_Status.DeviceID))
        Assert.Equal(MCUAddr, CInt(mdlMCUCommon.lstCoreMCUDevice.Single().MCU_Status.DeviceID))
        ' One link in each device group, captioned with the address.
        Assert.Equal("Address - 02", frm.navBarGrpCPA.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Single().Caption)
        Assert.Equal("Address - 03", frm.navBarGrpPrj510.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Single().Caption)
        Assert.Equal("Address - 01", frm.navBarGrpGaltatro.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Single().Caption)
        Assert.Equal("Address - 05", frm.navBarGrpCSP.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Single().Caption)
        Assert.Equal("Address - 04", frm.navBarGrpR1011.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Single().Caption)
        Assert.Equal("Address - 06", frm.navBarGrpMCU.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Single().Caption)
        Assert.True(frm.navBarGrpMCU.Visible)
        ' A grid row for each address.
        For Each a In {1, 2, 3, 4, 5, 6}
            Assert.True(GridRow(frm, a) >= 0, "no grid row for address " & a)
        Next
        ' 26 empty addresses cost one reply time-out each.
        Assert.True(ScanSeconds < 60, "scan took " & ScanSeconds & " s")
    End Sub

    <Fact>
    Public Sub Scan_SavesTheListedDevicesForTheRestoreAfterACrash()
        ScannedForm()
        ' The settings as the next start reads them, the form never closed.
        Settings.Reload()
        Assert.True(Settings.IsCrashed)
        Assert.Equal(4, Settings.P470Count + Settings.P510Count + Settings.CPACount + Settings.R1011Count)
        Assert.Equal(P47Addr, CInt(Settings.P470DeviceAddress.Cast(Of String).Single()))
        Assert.Equal(CPAAddr, CInt(Settings.CPADeviceAddress.Cast(Of String).Single()))
        Assert.Equal(GaltatroAddr, CInt(Settings.GaltatroDeviceAddress.Cast(Of String).Single()))
    End Sub

    <Fact>
    Public Sub Rescan_RemovesADeviceThatNoLongerAnswers()
        Dim frm = ScannedForm()
        ' A CPA listed at address 7, where nothing answers any more.
        frm.AddModuleToList("CPA", 7)
        Dim dev As New clsCoreCPA_Device
        dev.CPA_Status.DeviceID = "7"
        mdlCPACommon.lstCoreCPADevice.Add(dev)
        frm.uctrlAppConfig.fpuContApplicationConfig.Sheets(0).Cells(6, 0).Text = "Address - 07"
        Using d As New Dialogs(Sub(f, t) f.DialogResult = DialogResult.No)
            frm.navbarAutoScan.Links(0).PerformClick()
        End Using
        Assert.Equal("2", mdlCPACommon.lstCoreCPADevice.Single().CPA_Status.DeviceID.Trim)
        Assert.Equal("Address - 02", frm.navBarGrpCPA.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Single().Caption)
        Assert.Equal(-1, GridRow(frm, 7))
        ' The devices that answer stay listed once.
        Assert.Equal(6, DeviceCount())
        For Each a In {1, 2, 3, 4, 5, 6}
            Assert.True(GridRow(frm, a) >= 0, "no grid row for address " & a)
        Next
    End Sub

End Class
