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
    ''' (UpdateScannedResultsinUI), which starts polling. A listed device that no longer answers is
    ''' removed. An address that gives no reply at all is passed over after one request, so each
    ''' empty address costs one reply time-out.
    ''' </summary>
    Private Sub AutoScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimple.Click, navbarAutoScan.LinkClicked
        Dim frmScan As New XtraFrmScanning
        Try
            Me.Cursor = Cursors.WaitCursor
            tmrCountDown.Stop()
            ' A poll still running finishes before the port is opened again.
            Do While BackgroundWorker1.IsBusy
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
            frmScan.Show()
            frmScan.Refresh()
            ConnectPortFromSettings()
            strDevicesFound.Clear()
            If blnSimulationMode Then
                ' Demo mode: no line to ask; one CSP device is listed so its screen can be shown.
                strDevicesFound.Add("CSP - 1")
            Else
                For intAddress As Integer = 1 To MaxDevice
                    frmScan.lblScanning.Text = "Scanning for devices... Address " & Format(intAddress, "00")
                    frmScan.Refresh()
                    Application.DoEvents()
                    If CheckDeviceNoInList(intAddress) Then
                        If Not IsAddressAnswering(CByte(intAddress)) Then RemoveListedDevice(intAddress)
                        Continue For
                    End If
                    If Not IsAddressAnswering(CByte(intAddress)) Then Continue For
                    ' The entries are read back by UpdateScannedResultsinUI with Mid: the number
                    ' starts at character 7 (9 for Galtatro).
                    If My.Settings.ScanCPA AndAlso objCPA_StandardModbus.Is_CPA_Detected(CByte(intAddress)) Then
                        strDevicesFound.Add("CPA - " & intAddress)
                    ElseIf My.Settings.ScanP510 AndAlso objP510_StandardModbus.Is_P510_Detected(CByte(intAddress)) Then
                        strDevicesFound.Add("P510 - " & intAddress)
                    ElseIf My.Settings.ScanGaltatro AndAlso objGaltatro_StandardModbus.IsGaltatroDetected(CByte(intAddress)) Then
                        strDevicesFound.Add("Galtatro " & intAddress)
                    ElseIf My.Settings.ScanP470 AndAlso IsP47Detected(CByte(intAddress)) Then
                        strDevicesFound.Add("CSP - " & intAddress)
                    ElseIf My.Settings.ScanR1011 AndAlso IsR1011Detected(CByte(intAddress)) Then
                        strDevicesFound.Add("R1011 " & intAddress)
                    ElseIf IsMCUDetected(CByte(intAddress)) Then
                        ' The module selection has no MCU entry: a unit that answers its read is
                        ' always listed.
                        strDevicesFound.Add("MCU - " & intAddress)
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
    ''' True when anything answers at the address, a Modbus exception included (one read of input
    ''' register 0).
    ''' </summary>
    Private Function IsAddressAnswering(ByVal bytAddress As Byte) As Boolean
        objCPA_StandardModbus.CheckDeviceStatus(bytAddress)
        Return objCPA_StandardModbus.OutData IsNot Nothing AndAlso objCPA_StandardModbus.OutData.Length > 0
    End Function

    ''' <summary>
    ''' P47 has no detection of its own: its device information read, whose product name must be
    ''' the P47's. The device object is only lent for the read.
    ''' </summary>
    Private Function IsP47Detected(ByVal bytAddress As Byte) As Boolean
        Dim objDev As New clsCoreP47_Device
        mdlP47Common.lstCoreP47Device.Add(objDev)
        Try
            Return objP470_StandardModbus.ReadDeviceInformation_StandardModbus_P47(bytAddress, CByte(mdlP47Common.lstCoreP47Device.Count - 1)) AndAlso
                ("" & objDev.P47_Status.ProductName).ToUpper.Contains("P47")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Return False
        Finally
            mdlP47Common.lstCoreP47Device.Remove(objDev)
        End Try
    End Function

    ''' <summary>
    ''' R1011 has no detection of its own: its whole read (status, identity, configuration) must
    ''' succeed. The device object is only lent for the read.
    ''' </summary>
    Private Function IsR1011Detected(ByVal bytAddress As Byte) As Boolean
        Dim objDev As New clsCoreR1011_Device
        mdlR1011Common.lstCoreR1011Device.Add(objDev)
        Try
            Return objR1011_StandardModbus.ReadInputRegister_StandardModbusR1011(bytAddress, CByte(mdlR1011Common.lstCoreR1011Device.Count - 1))
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Return False
        Finally
            mdlR1011Common.lstCoreR1011Device.Remove(objDev)
        End Try
    End Function

    ''' <summary>
    ''' MCU has no detection of its own: its whole read (status, history, configuration) must
    ''' succeed. The device object is only lent for the read.
    ''' </summary>
    Private Function IsMCUDetected(ByVal bytAddress As Byte) As Boolean
        Dim objDev As New CALROVIA.MCU.clsCoreMCU_Device
        CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.Add(objDev)
        Try
            Return objMCU_StandardModbus.ReadInputRegister_StandardModbus_MCU(bytAddress, CByte(CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.Count - 1))
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Return False
        Finally
            CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.Remove(objDev)
        End Try
    End Function

    ''' <summary>
    ''' Takes a device that no longer answers off the grid (RemoveDevice), the navigation bar and
    ''' its part's device list.
    ''' </summary>
    Private Sub RemoveListedDevice(ByVal intAddress As Integer)
        RemoveDevice(Format(intAddress, "00"))
        RemoveDeviceFromNavBar("Address - " & Format(intAddress, "00"))
        mdlP47Common.lstCoreP47Device.RemoveAll(Function(d) Integer.Parse(d.P47_Status.DeviceID) = intAddress)
        mdlP510Common.lstCoreP510Device.RemoveAll(Function(d) Integer.Parse(d.P510_Status.DeviceID) = intAddress)
        mdlCPACommon.lstCoreCPADevice.RemoveAll(Function(d) Integer.Parse(d.CPA_Status.DeviceID) = intAddress)
        mdlR1011Common.lstCoreR1011Device.RemoveAll(Function(d) Integer.Parse(d.R1011_Status.DeviceID) = intAddress)
        mdlGaltatroCommon.lstCoreGaltatroDevice.RemoveAll(Function(d) Integer.Parse(d.DeviceID) = intAddress)
        CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.RemoveAll(Function(d) Integer.Parse(d.MCU_Status.DeviceID) = intAddress)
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
        CALROVIA.MCU.mdlMCUCommon.StandardModbus = StandardModbus
        mdlP47Common.ECTModbus = ECTModbus
        mdlP510Common.ECTModbus = ECTModbus
        mdlCPACommon.ECTModbus = ECTModbus
        mdlR1011Common.ECTModbus = ECTModbus
        CALROVIA.MCU.mdlMCUCommon.ECTModbus = ECTModbus

        mdlP47Common.objP47Comm.obj_Communication1 = objPort
        mdlP510Common.objP510Comm.obj_Communication1 = objPort
        mdlCPACommon.objCPAComm.obj_Communication1 = objPort
        mdlR1011Common.objR1011Comm.obj_Communication1 = objPort
        mdlGaltatroCommon.PortCommunication = objPort
        objGaltatro_StandardModbus.obj_Communication = objPort
        CALROVIA.MCU.mdlMCUCommon.objMCUComm.obj_Communication1 = objPort
    End Sub

#End Region

#Region "Polling"

    ''' <summary>
    ''' One poll (started by tmrCountDown_Tick): every listed device is read through its part's read
    ''' function for the protocol setting, its frames kept for the troubleshooting page. The
    ''' addresses and whether each answered go to RunWorkerCompleted, which shows them. A part
    ''' whose screen is writing to a module is not read.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim lstResults As New List(Of KeyValuePair(Of Integer, Boolean))
        Dim sbFrames As System.Text.StringBuilder
        Dim strFrame As String
        Dim bytAddress As Byte
        Dim blnRead As Boolean
        Dim i As Integer
        e.Result = lstResults
        Try
            sbFrames = New System.Text.StringBuilder
            For i = 0 To mdlP47Common.lstCoreP47Device.Count - 1
                If mdlP47Common.WritableModule > 0 Then Exit For
                bytAddress = CByte(mdlP47Common.lstCoreP47Device(i).P47_Status.DeviceID)
                strFrame = ""
                ' The P47 part has one read (standard Modbus), whatever the protocol.
                blnRead = XtraUserControl_4701.ReadModbus_StandardModbus(objP470_StandardModbus, bytAddress, i, "P47", "", strFrame)
                sbFrames.Append(strFrame)
                lstResults.Add(New KeyValuePair(Of Integer, Boolean)(bytAddress, blnRead))
            Next
            P470_Frames = sbFrames.ToString

            sbFrames = New System.Text.StringBuilder
            For i = 0 To mdlP510Common.lstCoreP510Device.Count - 1
                If mdlP510Common.WritableModule > 0 Then Exit For
                bytAddress = CByte(mdlP510Common.lstCoreP510Device(i).P510_Status.DeviceID)
                strFrame = ""
                If StandardModbus Then
                    blnRead = XtraUserControl_5101.ReadModbus_StandardModbusP510(objP510_StandardModbus, bytAddress, CByte(i), "P510", strFrame)
                Else
                    blnRead = XtraUserControl_5101.ReadModbus(objP510, bytAddress, i, "P510", strFrame)
                End If
                sbFrames.Append(strFrame)
                lstResults.Add(New KeyValuePair(Of Integer, Boolean)(bytAddress, blnRead))
            Next
            P510_Frames = sbFrames.ToString

            sbFrames = New System.Text.StringBuilder
            For i = 0 To mdlCPACommon.lstCoreCPADevice.Count - 1
                If mdlCPACommon.WritableModule > 0 Then Exit For
                bytAddress = CByte(mdlCPACommon.lstCoreCPADevice(i).CPA_Status.DeviceID)
                strFrame = ""
                If StandardModbus Then
                    blnRead = XtraUserControl_CPA1.ReadModbus_StandardModbusCPA(objCPA_StandardModbus, bytAddress, CByte(i), "CPA", strFrame)
                Else
                    blnRead = XtraUserControl_CPA1.ReadModbus(objCPA, bytAddress, i, "CPA", strFrame)
                End If
                sbFrames.Append(strFrame)
                lstResults.Add(New KeyValuePair(Of Integer, Boolean)(bytAddress, blnRead))
            Next
            CPA_Frames = sbFrames.ToString

            sbFrames = New System.Text.StringBuilder
            For i = 0 To mdlR1011Common.lstCoreR1011Device.Count - 1
                If mdlR1011Common.WritableModule > 0 Then Exit For
                bytAddress = CByte(mdlR1011Common.lstCoreR1011Device(i).R1011_Status.DeviceID)
                strFrame = ""
                If StandardModbus Then
                    blnRead = XtraUserControl_R10111.ReadModbus_StandardModbus(objR1011_StandardModbus, bytAddress, i, "R1011", strFrame)
                Else
                    blnRead = XtraUserControl_R10111.ReadModbus(objR1011, bytAddress, i, "R1011", strFrame)
                End If
                sbFrames.Append(strFrame)
                lstResults.Add(New KeyValuePair(Of Integer, Boolean)(bytAddress, blnRead))
            Next
            R1011_Frames = sbFrames.ToString

            ' Galtatro and MCU have one read each (standard Modbus).
            For i = 0 To mdlGaltatroCommon.lstCoreGaltatroDevice.Count - 1
                If mdlGaltatroCommon.WritableModule > 0 Then Exit For
                bytAddress = CByte(mdlGaltatroCommon.lstCoreGaltatroDevice(i).DeviceID)
                blnRead = XtraUserControl_Galtatro1.ReadModbus_StandardModbus(bytAddress, CByte(i), "Galtatro", Galtatro_Frames)
                lstResults.Add(New KeyValuePair(Of Integer, Boolean)(bytAddress, blnRead))
            Next

            For i = 0 To CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.Count - 1
                bytAddress = CByte(CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice(i).MCU_Status.DeviceID)
                blnRead = XtraUserControl_MCU1.ReadModbus_StandardModbus(objMCU_StandardModbus, bytAddress, i, "MCU")
                lstResults.Add(New KeyValuePair(Of Integer, Boolean)(bytAddress, blnRead))
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After a poll: each polled address shows whether it answered in the grid and the navigation
    ''' bar (ShowCommunicationStatus), and the selected screen shows the new values (UpdateUI).
    ''' </summary>
    Private Sub ShowPollResults(ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error Is Nothing AndAlso TypeOf e.Result Is List(Of KeyValuePair(Of Integer, Boolean)) Then
            For Each objResult As KeyValuePair(Of Integer, Boolean) In CType(e.Result, List(Of KeyValuePair(Of Integer, Boolean)))
                ShowCommunicationStatus(objResult.Key, IIf(objResult.Value, Communication_Status.ResponseReceived, Communication_Status.ErrorInReply))
            Next
        End If
        UpdateUI()
    End Sub

#End Region

End Class
