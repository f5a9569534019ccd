Imports ErrorHandler
Imports CALROVIA.P47
Imports CALROVIA.P510
Imports CALROVIA.CPA
Imports CALROVIA.R1011
Imports CALROVIA.Galtatro

''' <summary>
''' The main form's start and end (Load, FormClosing), its keys, the scan it calls for and the
''' joins of the controls that had no handler.
''' </summary>
Partial Public Class XtraFinalMainMenuForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Load / Closing / Keys"

    ''' <summary>
    ''' Stamps the start time the runtime caption reads, fills the Galtatro alarm map, empties the
    ''' device groups and joins the initial screen's bulletin buttons.
    ''' </summary>
    Private Sub XtraFinalMainMenuForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            strApplicationStartTime = Format(Now(), "HH:mm:ss")
            strApplicationStartDtTime = Format(Now(), "dd-MMM-yyyy HH:mm")
            InitialiseTbALmId()
            ' The device groups list only the devices found: the designer's sample links go.
            For Each grp As DevExpress.XtraNavBar.NavBarGroup In New DevExpress.XtraNavBar.NavBarGroup() {navBarGrpCSP, navBarGrpPrj510, navBarGrpCPA, navBarGrpP47, navBarGrpR1011, navBarGrpGaltatro, navBarGrpMCU}
                grp.ItemLinks.Clear()
            Next
            AddHandler XtraInitialScreen1.btnCSPAEB.Click, AddressOf btnCSPAEB_Click
            AddHandler XtraInitialScreen1.btnP510AEB.Click, AddressOf btnP510AEB_Click
            MakeScreenVisible(XtraInitialScreen1)
            ShowTroubleShootingInNavBar()
            ' Registration: the form checks for a second instance, then asks for the user's details
            ' once, or shows the About box when a registration outcome is stored.
            frmUserInformation.Show()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A normal close: stops polling, saves the device lists for the next start, clears the crash
    ''' flag, closes the port and ends the program (the hidden splash is the application's form).
    ''' </summary>
    Private Sub XtraFinalMainMenuForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            blnCloseApp = True
            tmrCountDown.Stop()
            tmrShowTime.Stop()
            SaveDeviceLists()
            My.Settings.IsCrashed = False
            My.Settings.Save()
            If objPort IsNot Nothing AndAlso objPort.COMPORT IsNot Nothing AndAlso objPort.COMPORT.IsOpen Then
                objPort.COMPORT.Close()
                IsPortClosed = True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
        If Me Is _objfrmMain Then Application.ExitThread()
    End Sub

    ''' <summary>
    ''' Writes the addresses of the listed devices to the settings that RestoreLastSavedDetails
    ''' reads.
    ''' </summary>
    Public Sub SaveDeviceLists()
        Dim colP470 As New System.Collections.Specialized.StringCollection
        Dim colP510 As New System.Collections.Specialized.StringCollection
        Dim colCPA As New System.Collections.Specialized.StringCollection
        Dim colR1011 As New System.Collections.Specialized.StringCollection
        Dim colGaltatro As New System.Collections.Specialized.StringCollection
        For Each objDev As clsCoreP47_Device In mdlP47Common.lstCoreP47Device
            colP470.Add(objDev.P47_Status.DeviceID)
        Next
        For Each objDev As clsCoreP510_Device In mdlP510Common.lstCoreP510Device
            colP510.Add(objDev.P510_Status.DeviceID)
        Next
        For Each objDev As clsCoreCPA_Device In mdlCPACommon.lstCoreCPADevice
            colCPA.Add(objDev.CPA_Status.DeviceID)
        Next
        For Each objDev As clsCoreR1011_Device In mdlR1011Common.lstCoreR1011Device
            colR1011.Add(objDev.R1011_Status.DeviceID)
        Next
        For Each objDev As clsCoreGaltatro_Device In mdlGaltatroCommon.lstCoreGaltatroDevice
            colGaltatro.Add(CStr(objDev.DeviceID))
        Next
        My.Settings.P470DeviceAddress = colP470
        My.Settings.P510DeviceAddress = colP510
        My.Settings.CPADeviceAddress = colCPA
        My.Settings.R1011DeviceAddress = colR1011
        My.Settings.GaltatroDeviceAddress = colGaltatro
        My.Settings.P470Count = colP470.Count
        My.Settings.P510Count = colP510.Count
        My.Settings.CPACount = colCPA.Count
        My.Settings.R1011Count = colR1011.Count
    End Sub

    ''' <summary>
    ''' Ctrl+Shift+T authenticates the user for troubleshooting: the Troubleshooting link and the
    ''' frame copies to it follow blnIsAuthenticated (pressed again, it hides them). Ctrl+Shift+A asks
    ''' for the Galtatro administrator login that shows the Galtatro screen's Admin List.
    ''' </summary>
    Private Sub XtraFinalMainMenuForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.Control And e.Shift And e.KeyCode = Keys.T Then
                blnIsAuthenticated = Not blnIsAuthenticated
                blnIsPwdValidated = blnIsAuthenticated
                ShowTroubleShootingInNavBar()
                e.Handled = True
            ElseIf e.Control And e.Shift And e.KeyCode = Keys.A Then
                Dim frmPassword As New XtrafrmGaltatroPassword
                frmPassword.ScreenName = "Admin"
                frmPassword.ShowDialog()
                e.Handled = True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

#Region "Scan"

    ''' <summary>
    ''' Auto scan: opens the port from the settings, asks every address from 1 to MaxDevice for each
    ''' module type chosen in XtraFrmSelectModulesToScan, and lists what answers
    ''' (UpdateScannedResultsinUI), which starts polling.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimple.Click, navbarAutoScan.LinkClicked
        Dim frmScan As New XtraFrmScanning
        Try
            Me.Cursor = Cursors.WaitCursor
            tmrCountDown.Stop()
            frmScan.Show()
            frmScan.Refresh()
            ConnectPortFromSettings()
            strDevicesFound.Clear()
            If blnSimulationMode Then
                ' Demo mode: no line to ask; one CSP device is listed so its screen can be shown.
                strDevicesFound.Add("CSP - 01")
            Else
                For intAddress As Integer = 1 To MaxDevice
                    frmScan.lblScanning.Text = "Scanning for devices... Address " & Format(intAddress, "00")
                    frmScan.Refresh()
                    If CheckDeviceNoInList(intAddress) Then Continue For
                    If My.Settings.ScanCPA AndAlso objCPA_StandardModbus.Is_CPA_Detected(CByte(intAddress)) Then
                        strDevicesFound.Add("CPA - " & Format(intAddress, "00"))
                    ElseIf My.Settings.ScanP510 AndAlso objP510_StandardModbus.Is_P510_Detected(CByte(intAddress)) Then
                        strDevicesFound.Add("P510 - " & Format(intAddress, "00"))
                    ElseIf My.Settings.ScanGaltatro AndAlso objGaltatro_StandardModbus.IsGaltatroDetected(CByte(intAddress)) Then
                        strDevicesFound.Add("Galtatro " & Format(intAddress, "00"))
                    End If
                Next
            End If
            blnAutoScanningFinished = True
            UpdateScannedResultsinUI()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            frmScan.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens objPort with the port, baud rate and parity of the settings, sets the protocol flags and
    ''' hands the port to every device part (as RestoreLastSavedDetails does).
    ''' </summary>
    Private Sub ConnectPortFromSettings()
        If objPort IsNot Nothing AndAlso objPort.COMPORT IsNot Nothing AndAlso objPort.COMPORT.IsOpen Then objPort.COMPORT.Close()
        objPort = New ECTSerialPortComm.SerialPortCommunication
        objPort.PortName = "COM" & My.Settings.app_COMPort
        objPort.BaudRate = My.Settings.app_BaudRate
        If My.Settings.app_Parity = "1" Then
            objPort.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.ON
        Else
            objPort.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.OFF
        End If
        herr = ""
        If objPort.COMConnect(objPort.PortName, objPort.BaudRate, objPort.COMParity, herr) = True Then
            iRetVal = 0
        Else
            iRetVal = -1
            Me.BarStaticItmSelected.Caption = herr
        End If

        StandardModbus = (My.Settings.app_CommunicationProtocol = "StandardModbus")
        ECTModbus = Not StandardModbus
        mdlP47Common.StandardModbus = StandardModbus
        mdlP510Common.StandardModbus = StandardModbus
        mdlCPACommon.StandardModbus = StandardModbus
        mdlR1011Common.StandardModbus = StandardModbus
        mdlP47Common.ECTModbus = ECTModbus
        mdlP510Common.ECTModbus = ECTModbus
        mdlCPACommon.ECTModbus = ECTModbus
        mdlR1011Common.ECTModbus = ECTModbus

        mdlP47Common.objP47Comm.obj_Communication1 = objPort
        mdlP510Common.objP510Comm.obj_Communication1 = objPort
        mdlCPACommon.objCPAComm.obj_Communication1 = objPort
        mdlR1011Common.objR1011Comm.obj_Communication1 = objPort
        mdlGaltatroCommon.PortCommunication = objPort
        objGaltatro_StandardModbus.obj_Communication = objPort
    End Sub

#End Region

End Class
