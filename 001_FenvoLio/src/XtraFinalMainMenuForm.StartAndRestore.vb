' Drives the main form's start-up: when the form is first shown it checks for a serial adapter and
' offers demo mode, asks for a location if none is saved, and sets up the navigation groups for
' that location through HideNavBarLinks. It then either restores the previous session's devices
' after an unexpected close or shows module selection and runs an auto-scan.
' RestoreLastSavedDetails rebuilds the shared per-module device lists from saved addresses and
' fills the configuration grid. It then picks the Modbus variant, opens one serial port, hands it
' to every module's communication object and starts the countdown timer. IsCrashed is saved as
' True on each start, so the next start offers a restore while the flag is still True.
Imports ErrorHandler
Imports DevExpress.XtraNavBar
Partial Public Class XtraFinalMainMenuForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Hide the Navigation bar items as per the selected location in the add Modules form
    ''' </summary>
    Public Sub HideNavBarLinks()
        ' Three cases: US shows the CPA group and uses English units; EU hides CPA and uses metric
        ' units; any other location shows every group, including P47, and calls no unit
        ' configuration on the user controls.
        Try
            If selectedLocation.Equals(LocationInfo.US) Then
                Me.navBarGrpCSP.Visible = True
                Me.navBarGrpCSP.Caption = CALROVIA.P47.mdlP47Common.P47USTitle
                Me.navBarGrpPrj510.Visible = True
                Me.navBarGrpCPA.Visible = True
                Me.XtraUserControl_4701.ConfigureUI_US()
                Me.XtraUserControl_4701.ConfigureUI_EnglishUnits()
                XtraUserControl_5101.ConfigureUI_EnglishUnits_P510()
                XtraUserControl_CPA1.ConfigureUI_EnglishUnits_CPA()
                XtraUserControl_R10111.ConfigureUI_EnglishUnits()
                ' The shared R1011 title is set along with the group caption, so any other code
                ' that reads R1011Title gets the current location's title.
                CALROVIA.R1011.mdlR1011Common.R1011Title = CALROVIA.R1011.mdlR1011Common.R1011USTitle
                Me.navBarGrpR1011.Visible = True
                Me.navBarGrpR1011.Caption = CALROVIA.R1011.mdlR1011Common.R1011USTitle
                ' Every CSP link tag is overwritten with "CSP", so links retagged "Stream" by an
                ' earlier EU call are switched back.
                For intCnt As Integer = 0 To Me.navBarGrpCSP.ItemLinks.Count - 1
                    Me.navBarGrpCSP.ItemLinks(intCnt).Item.Tag = "CSP"
                Next
            ElseIf selectedLocation.Equals(LocationInfo.EU) Then
                Me.navBarGrpCSP.Visible = True
                Me.navBarGrpCSP.Caption = CALROVIA.P47.mdlP47Common.P47EURTitle
                Me.navBarGrpPrj510.Visible = True
                Me.navBarGrpCPA.Visible = False
                Me.XtraUserControl_4701.ConfigureUI_EUR()
                Me.XtraUserControl_4701.ConfigureUI_MetricUnits()
                XtraUserControl_5101.ConfigureUI_MetricUnits_P510()
                XtraUserControl_CPA1.ConfigureUI_MetricUnits_CPA()
                XtraUserControl_R10111.ConfigureUI_MetricUnits()
                CALROVIA.R1011.mdlR1011Common.R1011Title = CALROVIA.R1011.mdlR1011Common.R1011EURTitle
                Me.navBarGrpR1011.Visible = True
                Me.navBarGrpR1011.Caption = CALROVIA.R1011.mdlR1011Common.R1011EURTitle
                For intCnt As Integer = 0 To Me.navBarGrpCSP.ItemLinks.Count - 1
                    ' The comparison ignores case, so tags "CSP" and "csp" both become "Stream";
                    ' links with any other tag keep it.
                    If Me.navBarGrpCSP.ItemLinks(intCnt).Item.Tag.ToString.ToLower = "csp" Then
                        Me.navBarGrpCSP.ItemLinks(intCnt).Item.Tag = "Stream"
                    End If
                Next
            Else
                ' The CSP group caption is left as it was, and the R1011 caption falls back to the
                ' US title.
                Me.navBarGrpCSP.Visible = True
                Me.navBarGrpPrj510.Visible = True
                Me.navBarGrpCPA.Visible = True
                Me.navBarGrpP47.Visible = True
                Me.navBarGrpR1011.Visible = True
                Me.navBarGrpR1011.Caption = CALROVIA.R1011.mdlR1011Common.R1011USTitle
            End If

        Catch ex As Exception
            ' Any exception is logged, and the groups and controls keep whatever settings were
            ' applied before the failure.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' To show the Troubleshooting link at the navigation bar based on the validation result
    ''' </summary>
    Public Sub ShowTroubleShootingInNavBar()
        Try

            ' When authenticated, the icon index is set on every call, but the control is shown
            ' and docked only when the link was hidden. Otherwise the link is hidden and
            ' blnIsPwdValidated is reset, so password validation must pass again.
            If FenvoLio.blnIsAuthenticated = True Then
                Me.navBarItmTroubleShoot.SmallImageIndex = 25
                If Me.navBarItmTroubleShoot.Visible = False Then
                    Me.navBarItmTroubleShoot.Visible = True
                    Me.XtraTroubleshooting1.Visible = True
                    Me.XtraTroubleshooting1.Dock = DockStyle.Fill
                End If
            Else
                Me.navBarItmTroubleShoot.Visible = False
                blnIsPwdValidated = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub XtraFinalMainMenuForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Layout is held while groups, captions and expansion change; ResumeLayout(False)
            ' below resumes it without forcing an immediate layout pass.
            Me.SuspendLayout()

            ' With no adapter, Yes turns on demo mode, changes the title and puts the P47 control
            ' in simulation, and No continues normally. When an adapter is found,
            ' blnSimulationMode keeps its current value.
            If Not DetectUSBCOMPort() Then
                Dim intChoose As Boolean = MessageBox.Show("Serial Adapter not detected. Would you like the application to run in Demo mode?", "FenvoLio - PC Communication Software", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes
                If intChoose Then
                    blnSimulationMode = True
                    Me.Text = "FenvoLio - PC Communication Software Version 3.00F01 ( DEMO MODE ) "
                    Me.XtraUserControl_4701.SimulationMode = True
                Else
                    blnSimulationMode = False
                End If
            End If
            ' The location dialog runs modally before HideNavBarLinks, so a location chosen here
            ' is in place when the navigation groups are configured.
            If My.Settings.app_Location = "" Then
                Dim objXtraLocation As New FenvoLio.XtraFrmLocation
                objXtraLocation.ShowDialog()
            End If

            Me.HideNavBarLinks()
            'Checks whether the application is Crashed or started normally

            Dim objXtraFrmSelectModulesToScan As New XtraFrmSelectModulesToScan

            ' Demo mode skips the module selection dialog and goes straight to the auto-scan.
            ' Otherwise a restore is offered only after an unexpected close with saved devices;
            ' every other case shows module selection and then scans, passing on the Shown event's
            ' sender and arguments.
            If blnSimulationMode <> True Then
                If My.Settings.IsCrashed = True Then
                    ' Restore is offered only when at least one P470, P510, CPA or R1011 address
                    ' was saved; Galtatro addresses are not counted, so a session with only Galtatro
                    ' devices goes straight to a fresh scan.
                    If (My.Settings.P470Count + My.Settings.P510Count + My.Settings.CPACount + My.Settings.R1011Count) > 0 Then

                        'Checks Whether the application previous saved module has to be restored or not
                        Dim dlgRes As Windows.Forms.DialogResult = MessageBox.Show("Application has closed unexpectedly, Do you want to continue with the previous settings?", "FenvoLio - PC Communication Software", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If dlgRes = Windows.Forms.DialogResult.Yes Then
                            'This methods restores the setting of the application with the previous saved details , and try to connects
                            RestoreLastSavedDetails()
                            ' tmrShowTime is started only on the restore path; the fresh-scan
                            ' paths do not start it here.
                            tmrShowTime.Start()
                        Else
                            'Restart the application and set the details of the application and scan the Device
                            objXtraFrmSelectModulesToScan.ShowDialog()
                            AutoScan_Click(sender, e)
                        End If
                    Else
                        'Restart the application and set the details of the application and scan the Device
                        objXtraFrmSelectModulesToScan.ShowDialog()
                        AutoScan_Click(sender, e)
                    End If
                Else
                    'Restart the application and set the details of the application and scan the Device
                    objXtraFrmSelectModulesToScan.ShowDialog()
                    AutoScan_Click(sender, e)
                End If
            Else
                'Restart the application and set the details of the application and scan the Device
                AutoScan_Click(sender, e)
            End If

            ' The flag is set and saved after the restore-or-scan choice, on every start including
            ' demo mode, so an exception earlier in this handler skips it.
            My.Settings.IsCrashed = True
            My.Settings.Save()

            ' This reads the stored location string rather than selectedLocation. US and an empty
            ' value get the same layout; any other value leaves expansion, help and the location
            ' radio as they were.
            If My.Settings.app_Location = "US" Then
                navBarGrpPrj510.Expanded = True
                navBarGrpCSP.Expanded = True
                navBarGrpCPA.Expanded = True
                uctrlAppConfig.rdGrpLocation.SelectedIndex = 0
                navBarItmHelp.Visible = True
            ElseIf My.Settings.app_Location = "EU" Then
                navBarGrpPrj510.Expanded = True
                navBarGrpCSP.Expanded = True
                ' In EU these lines overwrite the captions HideNavBarLinks set: the CSP group gets
                ' this fixed text and the R1011 caption is emptied.
                navBarGrpCSP.Caption = "FenvoLio Protection For Valrerix Stream Compressors"
                navBarGrpCPA.Expanded = False
                navBarGrpR1011.Expanded = True
                navBarGrpR1011.Caption = ""
                ' Index 1 selects EU in the configuration screen's location radio group, and index
                ' 0 selects US for both the US and empty cases.
                uctrlAppConfig.rdGrpLocation.SelectedIndex = 1
                navBarItmHelp.Visible = False
            ElseIf My.Settings.app_Location = "" Then
                navBarGrpPrj510.Expanded = True
                navBarGrpCSP.Expanded = True
                navBarGrpCPA.Expanded = True
                uctrlAppConfig.rdGrpLocation.SelectedIndex = 0
                navBarItmHelp.Visible = True
            End If
            Me.ResumeLayout(False)
            Me.uctrlAppConfig.GroupControl2.Visible = True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Connecting all devices those are as per user's last usage
    ''' </summary>
    Private Sub RestoreLastSavedDetails()
        Try
            ' Devices are added in a fixed order (CSP, P510, CPA, R1011, Galtatro), and
            ' strDevicesFound follows that order, so entry N fills grid row N in the loop further
            ' down.
            Me.MakeScreenVisible(uctrlAppConfig)
            uctrlAppConfig.LoadCombo()
            strDevicesFound.Clear()
            Dim intDeviceCnt As Integer

            ' CSP
            For intDeviceCnt = 0 To My.Settings.P470DeviceAddress.Count - 1
                ' Each saved address gets its own device object with ReadConfigStatus True, added
                ' to that module's shared list and to the list view through AddModuleToList.
                Dim objCSP As New CALROVIA.P47.clsCoreP47_Device
                AddModuleToList("CSP", My.Settings.P470DeviceAddress.Item(intDeviceCnt))
                objCSP = New CALROVIA.P47.clsCoreP47_Device
                objCSP.P47_Status.DeviceID = My.Settings.P470DeviceAddress.Item(intDeviceCnt)
                objCSP.P47_Config.ReadConfigStatus = True
                CALROVIA.P47.mdlP47Common.lstCoreP47Device.Add(objCSP)
                ' Entries are stored as "type - address"; the grid loop below recovers the address
                ' from the text after the first dash.
                strDevicesFound.Add("CSP - " & My.Settings.P470DeviceAddress.Item(intDeviceCnt))

            Next intDeviceCnt

            ' P510
            For intDeviceCnt = 0 To My.Settings.P510DeviceAddress.Count - 1
                Dim objCore510 As New CALROVIA.P510.clsCoreP510_Device
                AddModuleToList("P510", My.Settings.P510DeviceAddress.Item(intDeviceCnt))
                objCore510 = New CALROVIA.P510.clsCoreP510_Device
                objCore510.P510_Status.DeviceID = My.Settings.P510DeviceAddress.Item(intDeviceCnt)
                objCore510.P510_Config.ReadConfigStatus = True
                objCore510.P510_Status.ProductName = "P510"
                objCore510.P510_Device.ProductName = "P510"
                CALROVIA.P510.mdlP510Common.lstCoreP510Device.Add(objCore510)
                strDevicesFound.Add("P510 - " & My.Settings.P510DeviceAddress.Item(intDeviceCnt))

            Next intDeviceCnt


            ' CPA
            For intDeviceCnt = 0 To My.Settings.CPADeviceAddress.Count - 1
                Dim objCoreCPA As New CALROVIA.CPA.clsCoreCPA_Device
                AddModuleToList("CPA", My.Settings.CPADeviceAddress.Item(intDeviceCnt))
                objCoreCPA = New CALROVIA.CPA.clsCoreCPA_Device
                objCoreCPA.CPA_Status.DeviceID = My.Settings.CPADeviceAddress.Item(intDeviceCnt)
                objCoreCPA.CPA_Config.ReadConfigStatus = True
                objCoreCPA.CPA_Status.ProductName = "CPA"
                objCoreCPA.CPA_Device.ProductName = "CPA"
                CALROVIA.CPA.mdlCPACommon.lstCoreCPADevice.Add(objCoreCPA)
                strDevicesFound.Add("CPA - " & My.Settings.CPADeviceAddress.Item(intDeviceCnt))

            Next intDeviceCnt

            ' R1011
            For intDeviceCnt = 0 To My.Settings.R1011DeviceAddress.Count - 1
                Dim objR1011 As New CALROVIA.R1011.clsCoreR1011_Device
                AddModuleToList("R1011", My.Settings.R1011DeviceAddress.Item(intDeviceCnt))
                objR1011 = New CALROVIA.R1011.clsCoreR1011_Device
                objR1011.R1011_Status.DeviceID = My.Settings.R1011DeviceAddress.Item(intDeviceCnt)
                objR1011.R1011_Config.ReadConfigStatus = True
                objR1011.R1011_Status.ProductName = "R1011"
                CALROVIA.R1011.mdlR1011Common.lstCoreR1011Device.Add(objR1011)
                strDevicesFound.Add("R1011 - " & My.Settings.R1011DeviceAddress.Item(intDeviceCnt))

            Next intDeviceCnt
            ' Galtatro
            For intDeviceCnt = 0 To My.Settings.GaltatroDeviceAddress.Count - 1
                Dim objDexell As New CALROVIA.Galtatro.clsCoreGaltatro_Device
                AddModuleToList("Galtatro", My.Settings.GaltatroDeviceAddress.Item(intDeviceCnt))
                objDexell = New CALROVIA.Galtatro.clsCoreGaltatro_Device
                ' Galtatro devices set DeviceID and ProductName directly on the device object
                ' rather than through Status and Config members.
                objDexell.DeviceID = My.Settings.GaltatroDeviceAddress.Item(intDeviceCnt)
                objDexell.ProductName = "Galtatro"
                CALROVIA.Galtatro.mdlGaltatroCommon.lstCoreGaltatroDevice.Add(objDexell)
                strDevicesFound.Add("Galtatro - " & My.Settings.GaltatroDeviceAddress.Item(intDeviceCnt))
            Next intDeviceCnt
            ' The last grid row index is the combined size of the five shared device lists minus
            ' one; with no devices it is -1 and the loop does not run.
            Dim intLstVewCnt As Integer = CALROVIA.P510.mdlP510Common.lstCoreP510Device.Count + CALROVIA.P47.mdlP47Common.lstCoreP47Device.Count + CALROVIA.R1011.mdlR1011Common.lstCoreR1011Device.Count + CALROVIA.CPA.mdlCPACommon.lstCoreCPADevice.Count + CALROVIA.Galtatro.mdlGaltatroCommon.lstCoreGaltatroDevice.Count - 1

            For intDeviceCnt = 0 To intLstVewCnt

                ' For "P510 - 7" the text after the first dash is " 7"; Integer.Parse accepts the
                ' leading space and gives 7, written as "Address - 07". An address of 12 becomes
                ' "Address - 12". A non-numeric address raises an exception that the Catch logs,
                ' stopping the restore before the port opens.
                Dim str As String = strDevicesFound.Item(intDeviceCnt).ToString.Substring(strDevicesFound.Item(intDeviceCnt).ToString.IndexOf("-") + 1)

                If Integer.Parse(str) <= 9 Then
                    uctrlAppConfig.fpuContApplicationConfig.Sheets(0).Cells(intDeviceCnt, 0).Text = "Address - 0" & Integer.Parse(str)
                Else
                    uctrlAppConfig.fpuContApplicationConfig.Sheets(0).Cells(intDeviceCnt, 0).Text = "Address - " & Integer.Parse(str)
                End If
            Next

            strDevicesFound.Clear()
            ' Only the exact value "StandardModbus" selects standard Modbus; anything else,
            ' including an empty setting, selects ECT Modbus. The flags are set on the form and in
            ' the P47, P510, CPA and R1011 modules, but not for Galtatro or MCU.
            If My.Settings.app_CommunicationProtocol = "StandardModbus" Then
                ECTModbus = False
                StandardModbus = True
                CALROVIA.P47.mdlP47Common.ECTModbus = False
                CALROVIA.P510.mdlP510Common.ECTModbus = False
                CALROVIA.CPA.mdlCPACommon.ECTModbus = False
                CALROVIA.R1011.mdlR1011Common.ECTModbus = False
                StandardModbus = True
                CALROVIA.P47.mdlP47Common.StandardModbus = True
                CALROVIA.P510.mdlP510Common.StandardModbus = True
                CALROVIA.CPA.mdlCPACommon.StandardModbus = True
                CALROVIA.R1011.mdlR1011Common.StandardModbus = True
            Else
                ECTModbus = True
                StandardModbus = False
                CALROVIA.P47.mdlP47Common.ECTModbus = True
                CALROVIA.P510.mdlP510Common.ECTModbus = True
                CALROVIA.R1011.mdlR1011Common.ECTModbus = True
                CALROVIA.CPA.mdlCPACommon.ECTModbus = True
                StandardModbus = False
                CALROVIA.P47.mdlP47Common.StandardModbus = False
                CALROVIA.P510.mdlP510Common.StandardModbus = False
                CALROVIA.R1011.mdlR1011Common.StandardModbus = False
                CALROVIA.CPA.mdlCPACommon.StandardModbus = False
            End If

            objPort = New ECTSerialPortComm.SerialPortCommunication
            ' A stored port of 3 gives "COM3"; the baud rate is copied from settings unchanged.
            objPort.PortName = "COM" & My.Settings.app_COMPort
            objPort.BaudRate = My.Settings.app_BaudRate

            ' Parity is on only when the setting is exactly "1"; any other value turns it off.
            If My.Settings.app_Parity = "1" Then
                objPort.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.ON
            Else
                objPort.COMParity = ECTSerialPortComm.SerialPortCommunication.ParitySettings.OFF
            End If

            ' herr is cleared before the call and receives the connection error text, which is
            ' shown in the status bar on failure.
            herr = ""
            ' iRetVal is 0 on success and -1 on failure, but either way the port is still handed
            ' to the modules and the countdown still starts.
            If objPort.COMConnect(objPort.PortName, objPort.BaudRate, objPort.COMParity, herr) = True Then
                iRetVal = 0
            Else
                iRetVal = -1
                Me.BarStaticItmSelected.Caption = herr
            End If

            ' All module types share this one port object.
            CALROVIA.P47.mdlP47Common.objP47Comm.obj_Communication1 = objPort
            CALROVIA.P510.mdlP510Common.objP510Comm.obj_Communication1 = objPort
            CALROVIA.CPA.mdlCPACommon.objCPAComm.obj_Communication1 = objPort
            CALROVIA.R1011.mdlR1011Common.objR1011Comm.obj_Communication1 = objPort
            ' The Galtatro module takes the port through its PortCommunication member, and the MCU
            ' module gets the same object even though no MCU devices are restored here.
            CALROVIA.Galtatro.mdlGaltatroCommon.PortCommunication = objPort
            CALROVIA.MCU.mdlMCUCommon.objMCUComm.obj_Communication1 = objPort

            ' The restore flag is cleared before the countdown starts.
            blnRestoreLastSession = False
            ' Two countdown ticks per device, minus one. For example, 3 devices give 5. Galtatro
            ' devices are not counted, and with no devices the value is -1.
            intCntDwnTm = ((CALROVIA.P510.mdlP510Common.lstCoreP510Device.Count + CALROVIA.P47.mdlP47Common.lstCoreP47Device.Count + CALROVIA.R1011.mdlR1011Common.lstCoreR1011Device.Count + CALROVIA.CPA.mdlCPACommon.lstCoreCPADevice.Count) * 2) - 1

            ' Communication is marked as started and the countdown begins only after the lists,
            ' grid, protocol flags and shared port are all set.
            blnCommunicationStarted = True
            tmrCountDown.Start()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both handlers open the same PDF from the application's startup folder with the program
    ''' Windows associates with .pdf files; with no Try block here, a failure to start it is not
    ''' logged.
    ''' </summary>
    Private Sub btnCSPAEB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start(Application.StartupPath + "\AE-1367.pdf")
    End Sub
    Private Sub btnP510AEB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start(Application.StartupPath + "\AE-1367.pdf")
    End Sub
End Class
