' Turns the device list found by a port scan into one device object per entry, added to the
' module-level list for that product, and labels one row per device with its address in the
' application configuration sheet. It then saves the device lists and settings, clicks the first
' configuration link and starts the clock and countdown timers. The same form also finds a USB
' serial port through WMI and handles two navigation links.
Imports CALROVIA.P47
Imports CALROVIA.P510
Imports CALROVIA.CPA
Imports CALROVIA.Galtatro
Imports CALROVIA.R1011
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports System.Management


Partial Public Class XtraFinalMainMenuForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public Enum Communication_Status
        RequestSend = 0
        ResponseReceived = 1
        ErrorInReply = 2
    End Enum

    ''' <summary>
    ''' Each entry's tag picks the product, the text after the prefix becomes the module number, and
    ''' a device object is built with that ID and marked to read its configuration. The saving, link
    ''' click and timer starts after the loop run even when no devices were found.
    ''' </summary>
    Private Sub UpdateScannedResultsinUI()

        Try
            mdlCommon.blnScanAllPorts = False
            Me.Cursor = Cursors.WaitCursor

            Dim intTotCount As Integer
            ' Layout is suspended while rows are filled, then resumed with ResumeLayout(False) and
            ' applied once by PerformLayout.
            Me.SuspendLayout()
            Me.Refresh()


            ' A missing list and an empty list are treated the same way: no device objects are
            ' built.
            If (mdlCommon.strDevicesFound Is Nothing = False) Then
                If mdlCommon.strDevicesFound.Count > 0 Then
                    Dim objP510Dev As CALROVIA.P510.clsCoreP510_Device
                    Dim objP470Dev As CALROVIA.P47.clsCoreP47_Device
                    Dim objCpaDev As CALROVIA.CPA.clsCoreCPA_Device
                    Dim objDixDev As CALROVIA.Galtatro.clsCoreGaltatro_Device
                    Dim objR1011Dev As CALROVIA.R1011.clsCoreR1011_Device
                    Dim objMCUDev As CALROVIA.MCU.clsCoreMCU_Device

                    Dim intModNumber As String
                    For i As Integer = 0 To mdlCommon.strDevicesFound.Count - 1
                        ' This is reset to "0" on each pass, so Integer.Parse below still gets a
                        ' number when the entry matches no tag.
                        intModNumber = "0"
                        ' Only the first matching tag is used, so an entry is tested against CSP,
                        ' CPA, P510, R1011 and Galtatro in that order.
                        If (mdlCommon.strDevicesFound(i).Contains("CSP") = True) Then

                            ' Mid is 1-based, so Mid(s, 7) drops the first six characters and
                            ' keeps the rest as the module number. Galtatro uses 9, which drops
                            ' eight.
                            intModNumber = Mid(mdlCommon.strDevicesFound(i), 7)
                            AddModuleToList("CSP", intModNumber)

                            objP470Dev = New CALROVIA.P47.clsCoreP47_Device
                            objP470Dev.P47_Status.DeviceID = intModNumber
                            objP470Dev.P47_Config.ReadConfigStatus = True
                            CALROVIA.P47.mdlP47Common.lstCoreP47Device.Add(objP470Dev)

                        ElseIf (mdlCommon.strDevicesFound(i).Contains("CPA") = True) Then
                            ' CPA entries are only taken when the selected location is US; in any
                            ' other location the entry creates no device.
                            If (mdlCommon.selectedLocation = mdlCommon.LocationInfo.US) Then
                                intModNumber = Mid(mdlCommon.strDevicesFound(i), 7)
                                AddModuleToList("CPA", intModNumber)

                                objCpaDev = New CALROVIA.CPA.clsCoreCPA_Device
                                objCpaDev.CPA_Status.DeviceID = intModNumber
                                objCpaDev.CPA_Config.ReadConfigStatus = True
                                objCpaDev.CPA_Status.ProductName = "CPA"
                                objCpaDev.CPA_Device.ProductName = "CPA"

                                CALROVIA.CPA.mdlCPACommon.lstCoreCPADevice.Add(objCpaDev)

                            End If
                        ElseIf (mdlCommon.strDevicesFound(i).Contains("P510") = True) Then
                            intModNumber = Mid(mdlCommon.strDevicesFound(i), 7)
                            AddModuleToList("P510", intModNumber)


                            objP510Dev = New CALROVIA.P510.clsCoreP510_Device
                            objP510Dev.P510_Status.DeviceID = intModNumber
                            objP510Dev.P510_Config.ReadConfigStatus = True
                            objP510Dev.P510_Status.ProductName = "P510"
                            objP510Dev.P510_Device.ProductName = "P510"

                            CALROVIA.P510.mdlP510Common.lstCoreP510Device.Add(objP510Dev)

                        ElseIf (mdlCommon.strDevicesFound(i).Contains("R1011") = True) Then
                            intModNumber = Mid(mdlCommon.strDevicesFound(i), 7)
                            AddModuleToList("R1011", intModNumber)

                            objR1011Dev = New CALROVIA.R1011.clsCoreR1011_Device
                            objR1011Dev.R1011_Status.DeviceID = intModNumber
                            objR1011Dev.R1011_Config.ReadConfigStatus = True

                            objR1011Dev.R1011_Status.ProductName = "R1011"

                            CALROVIA.R1011.mdlR1011Common.lstCoreR1011Device.Add(objR1011Dev)

                        ElseIf (mdlCommon.strDevicesFound(i).Contains("Galtatro") = True) Then
                            intModNumber = Mid(mdlCommon.strDevicesFound(i), 9)
                            AddModuleToList("Galtatro", intModNumber)

                            objDixDev = New CALROVIA.Galtatro.clsCoreGaltatro_Device
                            objDixDev.DeviceID = intModNumber
                            objDixDev.ReadConfigStatus = True
                            objDixDev.ProductName = "Galtatro"
                            CALROVIA.Galtatro.mdlGaltatroCommon.lstCoreGaltatroDevice.Add(objDixDev)

                        ElseIf (mdlCommon.strDevicesFound(i).Contains("MCU") = True) Then
                            intModNumber = Mid(mdlCommon.strDevicesFound(i), 7)
                            AddModuleToList("MCU", intModNumber)

                            objMCUDev = New CALROVIA.MCU.clsCoreMCU_Device
                            objMCUDev.MCU_Status.DeviceID = intModNumber
                            objMCUDev.MCU_Config.ReadConfigStatus = True
                            objMCUDev.MCU_Status.ProductName = "MCU"
                            CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.Add(objMCUDev)

                        End If
                        ''For communicating with pc from unit
                        blnCommunicationStarted = True
                        ' The six product lists are summed and one is taken off to get a
                        ' zero-based row. For example, two P510 devices and one CSP device give 3
                        ' - 1 = 2, the third row.
                        intTotCount = (CALROVIA.P510.mdlP510Common.lstCoreP510Device.Count + CALROVIA.P47.mdlP47Common.lstCoreP47Device.Count + CALROVIA.R1011.mdlR1011Common.lstCoreR1011Device.Count + CALROVIA.CPA.mdlCPACommon.lstCoreCPADevice.Count + CALROVIA.Galtatro.mdlGaltatroCommon.lstCoreGaltatroDevice.Count + CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.Count) - 1


                        ' Numbers up to 9 are padded with a zero, so "7" becomes "Address - 07"
                        ' while "12" stays "Address - 12". A suffix that is not numeric makes
                        ' Integer.Parse throw, and the outer Catch then ends the whole loop.
                        If (Integer.Parse(intModNumber) <= 9) Then
                            uctrlAppConfig.fpuContApplicationConfig.Sheets(0).Cells(intTotCount, 0).Text = "Address - 0" & Trim(intModNumber)
                        Else
                            uctrlAppConfig.fpuContApplicationConfig.Sheets(0).Cells(intTotCount, 0).Text = "Address - " & Trim(intModNumber)
                        End If

                    Next i

                End If
            End If
            ' Saved at once (as the closing does), so the restore after a crash finds these devices.
            SaveDeviceLists()
            My.Settings.Save()


            Me.ResumeLayout(False)
            Me.PerformLayout()

            ' This raises the click on the first link of navBarItemConfig as if the user had
            ' chosen it.
            navBarItemConfig.Links(0).PerformClick()

            uctrlAppConfig.SetNewPollingInterval()
            tmrShowTime.Start()

            ' The countdown restarts from intCntDwnTm = 1, with boolDoneCntDn set to True.
            tmrCountDown.Enabled = True
            tmrCountDown.Start()
            boolDoneCntDn = True
            intCntDwnTm = 1
            Me.Cursor = Cursors.Default

        Catch UnauEx As System.UnauthorizedAccessException
            ErrorHandler.clsErrorHandler.LogError(UnauEx)

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Resetting the datalog only hides the navigation bar links through HideNavBarLinks.
    ''' </summary>
    Public Sub ResetDatalog()
        HideNavBarLinks()
    End Sub


    ''' <summary>
    ''' The result is True when a USB or FTDI serial port was found, with its name stored in
    ''' mdlCommon.strNewComPort.
    ''' </summary>
    Public Function DetectUSBCOMPort() As Boolean
        Try
            ' Cleared first, so the field stays empty when no port matches.
            mdlCommon.strNewComPort = ""
            ' Queries the MSSerial_PortName class in the root\WMI namespace, which lists the
            ' serial ports with their driver instance names.
            Dim searcher As New ManagementObjectSearcher("root\WMI", "SELECT * FROM MSSerial_PortName")

            'Iterate through queried WMI entries and find the COM port name surrounded in the string
            For Each queryObj As ManagementObject In searcher.Get()


                ' The instance name is lower-cased first, so "USB" or "FTDI" in any case matches.
                ' The first match wins and any later ports are ignored.
                If queryObj("InstanceName").ToString().ToLower().Contains("usb") Or queryObj("InstanceName").ToString().ToLower().Contains("ftdi") Then
                    mdlCommon.strNewComPort = queryObj("PortName").ToString()
                    Return True

                End If

            Next
            Return False
        Catch MgtExp As System.Management.ManagementException

            ' After a ManagementException is logged, the function ends without a Return and so
            ' yields False.
            ErrorHandler.clsErrorHandler.LogError(MgtExp)
        End Try

    End Function


    ''' <summary>
    ''' Opens the units dialog modally, 400 pixels below and 600 pixels right of the main form's
    ''' top-left corner.
    ''' </summary>
    Private Sub navbarUnits_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navbarUnits.LinkClicked

        Dim frm As New XtraFrmUnits
        frm.Top = Me.Top + 400
        frm.Left = Me.Left + 600
        frm.ShowDialog()

    End Sub




    Private Sub NavBarItemUpdates_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItemUpdates.LinkClicked

    End Sub
End Class
