' Refreshes the main menu's device views and keeps its list of connected modules and its
' serial-port choice in step with shared state held in mdlCommon and the per-device modules.
' UpdateUI sends a refresh to the user control of the selected device type and, for most types, to
' the page given by that type's own selected tab index. ShowCountDown and ConvertToHrsMinSec share
' the countdown counter: the first counts it down and reloads it from the polling interval, and
' the second shows it beside the application runtime. AddModuleToList relies on
' CheckDeviceNoInList, which reads the address back from the captions that AddModuleToList writes,
' so the caption format and that parsing must change together. CheckAvailablePorts fills the port
' combo and the port array and picks the port name that objPort will use.
#Region " Imports "

Imports CALROVIA
Imports CALROVIA.P47
Imports CALROVIA.CPA
Imports CALROVIA.P510
Imports CALROVIA.R1011
Imports CALROVIA.Galtatro
Imports FenvoLio.mdlCommon
Imports ErrorHandler
Imports System.IO
Imports DevExpress.LookAndFeel

#End Region

Partial Public Class XtraFinalMainMenuForm
    Inherits DevExpress.XtraEditors.XtraForm


#Region "UpdateUI on the Screen "

    ''' <summary>
    ''' Selects Device type and Tab and updates UI 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateUI()
        Try

            ' Layout is suspended for the whole refresh so the many control changes a page makes
            ' do not each lay out this form; the Finally resumes it even when a refresh throws,
            ' and False skips an immediate layout pass.
            Me.SuspendLayout()

            ' In simulation mode only the P47 control is switched and refreshed, whatever device
            ' type is selected.
            If blnSimulationMode Then

                XtraUserControl_4701.SimulationMode = True

                Call XtraUserControl_4701.UpdateUIForSimulationMode()

            Else
                ' The flag is cleared on every refresh outside simulation mode, so the P47 control
                ' follows blnSimulationMode without a separate switch-off step.
                XtraUserControl_4701.SimulationMode = False

                ' Each device type reads the SelectedTabIndex of its own module, so an index only
                ' means something for that type's control; an index with no Case, such as 5 for
                ' CSP, refreshes nothing.
                Select Case SelectedDeviceType
                    Case Device_Type.CSP
                        ' The tab index picks which page of the P47 control is refreshed, in its
                        ' tab order: status, configuration, history, data logging, device information.
                        Select Case mdlP47Common.SelectedTabIndex
                            Case 0
                                XtraUserControl_4701.UpdateUI_Status()
                            Case 1
                                XtraUserControl_4701.UpdateUI_Config()
                            Case 4
                                XtraUserControl_4701.UpdateUI_DeviceInfo()
                            Case 2
                                XtraUserControl_4701.UpdateUI_History()
                            Case 3
                                ' The data-logging page refreshes in two calls, settings first and
                                ' then DataLogSelected; every device type that has a data-log page
                                ' uses the same pair in this order.
                                XtraUserControl_4701.UpdateDatalogSettings()
                                XtraUserControl_4701.DataLogSelected()
                            Case 6
                                XtraUserControl_4701.UpdateUI_DebugInfo()
                            Case 7
                                XtraUserControl_4701.UpdateUI_EOLCommands()
                        End Select

                    Case Device_Type.P510
                        ' P510 numbers its pages differently from CSP: history is index 3 and data
                        ' logging is index 5.
                        Select Case mdlP510Common.SelectedTabIndex
                            Case 0

                                XtraUserControl_5101.UpdateUI_StatusP510()

                            Case 1
                                XtraUserControl_5101.UpdateUI_ConfigIDP510()
                            Case 2
                            ' An empty Case in VB does not fall through, so index 2 runs nothing
                            ' rather than the history refresh under Case 3.
                            Case 3
                                XtraUserControl_5101.UpdateUI_Comp_HistoryP510()
                            Case 5
                                XtraUserControl_5101.UpdateDatalogSettings()
                                XtraUserControl_5101.DataLogSelected()
                            Case 6
                                XtraUserControl_5101.UpdateUI_DiagnosisInfoP510(False)
                            Case 7
                                XtraUserControl_5101.UpdateUI_TechnicalInformationP510()

                        End Select
                    Case Device_Type.CPA
                        Select Case mdlCPACommon.SelectedTabIndex
                            Case 0
                                XtraUserControl_CPA1.UpdateUI_Status_CPA()
                            Case 1
                                XtraUserControl_CPA1.UpdateUI_ConfigID_CPA()
                            Case 2
                            ' As with P510, index 2 runs nothing here.
                            Case 3
                                XtraUserControl_CPA1.UpdateUI_Comp_HistoryCPA()
                            Case 5
                                XtraUserControl_CPA1.UpdateDatalogSettings()
                                XtraUserControl_CPA1.DataLogSelected()
                            Case 6
                                XtraUserControl_CPA1.UpdateUI_TechnicalInformationP510()
                        End Select

                    Case Device_Type.R1011
                        Select Case mdlR1011Common.SelectedTabIndex
                            Case 0

                                XtraUserControl_R10111.UpdateUI_StatusR1011()

                            Case 1
                                XtraUserControl_R10111.UpdateUI_ConfigIDR1011()
                            Case 2
                            ' Index 2 runs nothing here as well.
                            Case 3
                                XtraUserControl_R10111.UpdateUI_Comp_HistoryR1011()
                            Case 5
                                XtraUserControl_R10111.UpdateDatalogSettings()
                                XtraUserControl_R10111.DataLogSelected()
                            Case 6
                                XtraUserControl_R10111.UpdateUI_DiagnosisInfoR1011(False)
                            Case 7
                                XtraUserControl_R10111.UpdateUI_TechnicalInformationR1011()

                        End Select
                        ' Runs after every R1011 refresh, whatever the tab index, including an
                        ' index with no Case.
                        XtraUserControl_R10111.ActiveDeviceUIDesign_R1011()
                    Case Device_Type.Galtatro
                        ' Galtatro ignores the selected tab index and always does a full refresh.
                        XtraUserControl_Galtatro1.UpdateUI_Galtatro()
                    Case Device_Type.MCU
                        ' Tabs in the MCU screen's order: status, configuration, device history.
                        Select Case CALROVIA.MCU.mdlMCUCommon.SelectedTabIndex
                            Case 0
                                XtraUserControl_MCU1.UpdateUI_Status()
                            Case 1
                                XtraUserControl_MCU1.UpdateUI_Config()
                            Case 2
                                XtraUserControl_MCU1.UpdateUI_History()
                        End Select

                End Select
            End If

        Catch ex As Exception
            ' The exception is logged and not rethrown, so a failing page refresh leaves the form
            ' running.
            LogError(ex)
        Finally
            Me.ResumeLayout(False)
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Moves the countdown by one per call. While the counter is 0 or more it only drops once
    ''' communication has started, and after it goes below zero the next call reloads it. Example:
    ''' with a 5000 ms polling interval and communication running, the counter goes 5, 4, 3, 2, 1,
    ''' 0, -1, and the call after -1 sets it back to 5.
    ''' </summary>
    Private Sub ShowCountDown()
        Try
            If intCntDwnTm >= 0 Then
                If blnCommunicationStarted = True Then
                    intCntDwnTm = intCntDwnTm - 1
                End If
            Else
                Cursor = Cursors.WaitCursor

                ' boolDoneCntDn is set only when a countdown expires after auto scanning has
                ' finished, and nothing here clears it again.
                If blnAutoScanningFinished = True Then
                    boolDoneCntDn = True
                End If

                ' The interval is read again on each reload, so a changed polling setting takes
                ' effect at the next countdown and not in the middle of one.
                XtraFrmTimeInterval.GetPollingInterval()
                ' PollingTimeInterval is in milliseconds and the counter is in seconds; the /
                ' operator gives a floating result that is converted when it is stored in the
                ' counter.
                intCntDwnTm = PollingTimeInterval / 1000
                Cursor = Cursors.Default
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#Region "Device Supported UI information"

    ''' <summary>
    ''' Builds the status-bar caption from the seconds elapsed since strApplicationStartDtTime and
    ''' from the current countdown. Integer division splits the seconds: 7385 s gives Hrs = 7385 \
    ''' 3600 = 2 and Min = (7385 - 7200) \ 60 = 3, so the caption reads "Application Runtime : 02 hr
    ''' 03 min" and the leftover seconds are dropped.
    ''' </summary>
    Private Sub ConvertToHrsMinSec()
        Try
            Dim Hrs As Integer
            Dim Min As Integer
            Dim dtDate As Date = Format(Now(), "dd-MMM-yyyy HH:mm")
            ' The start time is held as a string and converted to a Date here using the current
            ' culture; if it cannot be parsed, the Catch logs the error and the caption keeps its
            ' old text.
            Dim AppDate As Date = strApplicationStartDtTime
            Dim DiffDate As Long
            DiffDate = DateDiff(DateInterval.Second, AppDate, Now)
            Hrs = CInt(DiffDate \ 3600)
            Min = CInt((DiffDate - (Hrs * 3600)) \ 60)

            ' Besides updating the caption, each call asks the scanning form to set a new polling
            ' interval, before the caption changes.
            XtraFrmScanning.SetNewPollingInterval()
            ' A negative difference, which happens when the start time is later than the clock,
            ' shows as 00 hr 00 min instead of negative figures.
            If Hrs < 0 Or Min < 0 Then
                BarStaticItmAppTime.Caption = "Application Runtime : " + Format(0, "00") + " hr " + Format(0, "00") + " min"
            Else
                BarStaticItmAppTime.Caption = "Application Runtime : " + Format(Hrs, "00") + " hr " + Format(Min, "00") + " min"
            End If

            ' The counter can sit at -1 for one call before ShowCountDown reloads it; IIf shows
            ' any value that is not above zero as 0.
            BarStaticItmAppTime.Caption = BarStaticItmAppTime.Caption + ", Time Remaining: " & IIf(intCntDwnTm > 0, intCntDwnTm, 0)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region


#Region "Scan Com ports"
    ''' <summary>
    ''' Fills the port combo with the system's serial ports and copies their numbers into
    ''' mdlCommon.ArrCOMPortArray at the same positions. It keeps GUI_PortNumber when that port
    ''' still exists and otherwise falls back to the first port. Combo positions and array positions
    ''' must stay aligned, because the second loop uses the array position as the combo's
    ''' SelectedIndex.
    ''' </summary>
    Public Sub CheckAvailablePorts()
        Try
            ' The combo is cleared first so repeated scans do not pile up entries.
            uctrlAppConfig.cmbPortNumber.Properties.Items.Clear()
            Dim boolGUIPortNumber As Boolean = False
            Dim strAllPorts As String() = IO.Ports.SerialPort.GetPortNames()
            Dim strPortName As String
            Dim i As Integer

            ' The names are sorted as strings, so COM10 comes before COM2, and the combo and the
            ' array share this order.
            Array.Sort(strAllPorts)

            ' With no ports the upper bound is -1 and the array is empty; the fallback below then
            ' reads element 0, which throws, so the error is logged and objPort and intCOMPorts
            ' keep their old values.
            ReDim mdlCommon.ArrCOMPortArray(strAllPorts.Length - 1)

            For i = 0 To strAllPorts.Length - 1

                strPortName = mdlCommon.ValidatePortNames(strAllPorts(i))

                ' Mid from character 4 drops a three-letter prefix, so a name such as COM7 gives
                ' "7", which is compared as text with the saved number.
                If GUI_PortNumber.ToString = Mid(strPortName, 4) Then boolGUIPortNumber = True

                uctrlAppConfig.cmbPortNumber.Properties.Items.Add(strPortName)
                mdlCommon.ArrCOMPortArray(i) = Mid(strPortName, 4)
            Next

            If Not boolGUIPortNumber Then

                ' CByte only takes numbers from 0 to 255; a larger port number throws into the
                ' Catch.
                mdlCommon.GUI_PortNumber = CByte(mdlCommon.ArrCOMPortArray(0))

            End If

            ' Only the port name is set here; nothing in this method opens the port.
            mdlCommon.objPort.PortName = "COM" & mdlCommon.GUI_PortNumber
            mdlCommon.intCOMPorts = strAllPorts.Length

            Dim p As Integer
            Dim boolComPort As Boolean = False

            For p = 0 To mdlCommon.ArrCOMPortArray.Length - 1

                ' The loop does not stop at a match, so if more than one entry matched, the last
                ' matching position would be selected.
                If mdlCommon.GUI_PortNumber = mdlCommon.ArrCOMPortArray(p) Then

                    boolComPort = True
                    uctrlAppConfig.cmbPortNumber.SelectedIndex = p

                End If
            Next
            ' Position 0 is the fallback when the saved number is not in the list, the same choice
            ' made above.
            If Not boolComPort Then
                uctrlAppConfig.cmbPortNumber.SelectedIndex = 0
            End If

            ' intCOMPorts was just set to the port count, so the size does not change and Preserve
            ' keeps every entry before the final sort.
            ReDim Preserve mdlCommon.ArrCOMPortArray(mdlCommon.intCOMPorts - 1)
            Array.Sort(mdlCommon.ArrCOMPortArray)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Add Module - Modify"

    ''' <summary>
    ''' This function is called to check if the Selected Device No is present in the List
    ''' </summary>
    ''' <param name="SelectedDeviceNo"></param>
    ''' <returns>True - Present , False - Not Present</returns>
    ''' <remarks></remarks>
    Public Function CheckDeviceNoInList(ByVal SelectedDeviceNo As Int16) As Boolean
        ' Addresses must be unique across all device groups: a match in any of the seven groups
        ' counts as present, whatever the device type. Each caption's last two characters are read
        ' as the number, so "Address - 05" gives 5, and a three-digit address such as 105 is read
        ' as 5.
        Dim funcReturn As Boolean = False
        Dim CSPNavLinkItms As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpCSP.ItemLinks
        Dim P510NavLinkItms As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpPrj510.ItemLinks
        Dim P47NavLinkItms As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpP47.ItemLinks
        Dim CPANavLinkItms As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpCPA.ItemLinks
        Dim R1011NavLinkItms As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpR1011.ItemLinks
        Dim GaltatroNavLinkItms As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpGaltatro.ItemLinks
        Dim MCUNavLinkItms As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpMCU.ItemLinks

        Try
            ' The first match returns at once. blnIsModulePresent is only ever set to True here,
            ' so callers must clear it before calling, as AddModuleToList does.
            For Each CSPItem As DevExpress.XtraNavBar.NavBarItemLink In CSPNavLinkItms
                If CInt(Strings.Right(CSPItem.Caption.Trim(), 2).Trim()) = SelectedDeviceNo Then
                    blnIsModulePresent = True
                    funcReturn = True
                    Return funcReturn
                End If
            Next

            For Each P510Item As DevExpress.XtraNavBar.NavBarItemLink In P510NavLinkItms
                If CInt(Strings.Right(P510Item.Caption.Trim(), 2).Trim()) = SelectedDeviceNo Then
                    blnIsModulePresent = True
                    funcReturn = True
                    Return funcReturn
                End If
            Next

            For Each CPAItem As DevExpress.XtraNavBar.NavBarItemLink In CPANavLinkItms
                If CInt(Strings.Right(CPAItem.Caption.Trim(), 2).Trim()) = SelectedDeviceNo Then
                    blnIsModulePresent = True
                    funcReturn = True
                    Return funcReturn
                End If
            Next

            For Each P47Item As DevExpress.XtraNavBar.NavBarItemLink In P47NavLinkItms
                If CInt(Strings.Right(P47Item.Caption.Trim(), 2).Trim()) = SelectedDeviceNo Then
                    blnIsModulePresent = True
                    funcReturn = True
                    Return funcReturn
                End If
            Next
            For Each R1011Item As DevExpress.XtraNavBar.NavBarItemLink In R1011NavLinkItms
                If CInt(Strings.Right(R1011Item.Caption.Trim(), 2).Trim()) = SelectedDeviceNo Then
                    blnIsModulePresent = True
                    funcReturn = True
                    Return funcReturn
                End If
            Next

            For Each GaltatroItem As DevExpress.XtraNavBar.NavBarItemLink In GaltatroNavLinkItms
                If CInt(Strings.Right(GaltatroItem.Caption.Trim(), 2).Trim()) = SelectedDeviceNo Then
                    blnIsModulePresent = True
                    funcReturn = True
                    Return funcReturn
                End If
            Next

            For Each MCUItem As DevExpress.XtraNavBar.NavBarItemLink In MCUNavLinkItms
                If CInt(Strings.Right(MCUItem.Caption.Trim(), 2).Trim()) = SelectedDeviceNo Then
                    blnIsModulePresent = True
                    funcReturn = True
                    Return funcReturn
                End If
            Next

        Catch ex As Exception
            ' A caption whose last two characters are not a number makes CInt throw; the search
            ' then stops, the error is logged and False is returned, even if a later group holds
            ' the address.
            LogError(ex)
        End Try
        Return funcReturn
    End Function

    ''' <summary>
    ''' This is used to modify the list of connected devices present in the Navigation bar.
    ''' </summary>
    ''' <param name="strDeviceType">Device Type - CSP / P510 / P47</param>
    ''' <param name="iSelectedDeviceNo">Device address (No)</param>
    ''' <remarks></remarks>
    Public Sub AddModuleToList(ByVal strDeviceType As String, ByVal iSelectedDeviceNo As Integer)
        Dim itemDetails As String
        Dim Deviceaddress As String

        Try
            ' Link selection is turned off while the list changes and turned back on in the
            ' Finally, even if adding fails.
            navBarCtrlViewDevices.AllowSelectedLink = False
            ' Addresses below 10 get a leading zero so every caption ends in the two digits that
            ' CheckDeviceNoInList reads back: 5 becomes "Address - 05" and 12 stays "Address -
            ' 12".
            If iSelectedDeviceNo < 10 Then
                Deviceaddress = "0" & iSelectedDeviceNo
            Else
                Deviceaddress = iSelectedDeviceNo
            End If

            ' Cleared before the check because CheckDeviceNoInList only ever sets it to True;
            ' after this call it shows whether the address was already listed.
            mdlCommon.blnIsModulePresent = False
            If CheckDeviceNoInList(iSelectedDeviceNo) Then

                ' A duplicate address is refused whatever its device type, and nothing is added; a
                ' type string that matches none of the branches below also adds nothing and shows
                ' no message.
                MessageBox.Show("Module already exists", "Fenvolio PC Interface", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                'whether to load CSP or Stream

                If strDeviceType = "CSP" Then
                    itemDetails = "Address - " & Deviceaddress
                    Dim navCSPItem As New DevExpress.XtraNavBar.NavBarItem(itemDetails)
                    With navCSPItem
                        .SmallImageIndex = 14
                        ' The tag follows the location, not the requested type: US gives "CSP" and
                        ' any other location gives "Stream". "Stream" requests below use the same
                        ' rule and the same group.
                        If selectedLocation.Equals(mdlCommon.LocationInfo.US) Then
                            .Tag = "CSP"
                        Else
                            .Tag = "Stream"
                        End If
                        ' UseFont makes the item use this 9 pt Arial instead of the nav bar's
                        ' default font, and the pressed appearance gets the same font so the text
                        ' does not change when the item is clicked.
                        .Appearance.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .Appearance.Options.UseFont = True
                        .AppearancePressed.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .AppearancePressed.Options.UseFont = True
                        ' All three location choices add the item to the same group in the same
                        ' way.
                        If uctrlAppConfig.rdGrpLocation.SelectedIndex = 0 Then
                            navBarGrpCSP.ItemLinks.Add(navCSPItem)
                            navBarGrpCSP.Expanded = True
                        ElseIf uctrlAppConfig.rdGrpLocation.SelectedIndex = 1 Then
                            navBarGrpCSP.ItemLinks.Add(navCSPItem)
                            navBarGrpCSP.Expanded = True
                        Else
                            navBarGrpCSP.ItemLinks.Add(navCSPItem)
                            navBarGrpCSP.Expanded = True
                        End If
                    End With

                ElseIf strDeviceType = "P510" Then
                    itemDetails = "Address - " & Deviceaddress
                    Dim navP510Item As New DevExpress.XtraNavBar.NavBarItem(itemDetails)
                    With navP510Item
                        .SmallImageIndex = 14
                        .Tag = "P510"
                        .Appearance.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .Appearance.Options.UseFont = True
                        .AppearancePressed.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .AppearancePressed.Options.UseFont = True
                        navBarGrpPrj510.ItemLinks.Add(navP510Item)
                        navBarGrpPrj510.Expanded = True
                    End With

                ElseIf strDeviceType = "CPA" Then
                    itemDetails = "Address - " & Deviceaddress
                    Dim navCPAItem As New DevExpress.XtraNavBar.NavBarItem(itemDetails)
                    With navCPAItem
                        .SmallImageIndex = 14
                        .Tag = "CPA"
                        .Appearance.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .Appearance.Options.UseFont = True
                        .AppearancePressed.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .AppearancePressed.Options.UseFont = True
                        navBarGrpCPA.ItemLinks.Add(navCPAItem)
                        navBarGrpCPA.Expanded = True
                    End With

                ElseIf strDeviceType = "Stream" Then
                    ' Stream devices go into the CSP group, not a group of their own.
                    itemDetails = "Address - " & Deviceaddress
                    Dim navDevice As New DevExpress.XtraNavBar.NavBarItem(itemDetails)
                    With navDevice
                        .SmallImageIndex = 14

                        If selectedLocation.Equals(mdlCommon.LocationInfo.US) Then
                            .Tag = "CSP"
                        Else
                            .Tag = "Stream"
                        End If

                        .Appearance.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .Appearance.Options.UseFont = True
                        .AppearancePressed.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .AppearancePressed.Options.UseFont = True
                        navBarGrpCSP.ItemLinks.Add(navDevice)
                        navBarGrpCSP.Expanded = True
                    End With

                ElseIf strDeviceType = "P47" Then
                    itemDetails = "Address - " & Deviceaddress
                    Dim navP47Item As New DevExpress.XtraNavBar.NavBarItem(itemDetails)
                    With navP47Item
                        .SmallImageIndex = 14
                        .Tag = "P47"
                        .Appearance.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .Appearance.Options.UseFont = True
                        .AppearancePressed.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .AppearancePressed.Options.UseFont = True
                        navBarGrpP47.ItemLinks.Add(navP47Item)
                        navBarGrpP47.Expanded = True
                    End With

                ElseIf strDeviceType = "R1011" Then
                    itemDetails = "Address - " & Deviceaddress
                    Dim navR1011Item As New DevExpress.XtraNavBar.NavBarItem(itemDetails)
                    With navR1011Item
                        .SmallImageIndex = 14
                        .Tag = "R1011"
                        .Appearance.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .Appearance.Options.UseFont = True
                        .AppearancePressed.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .AppearancePressed.Options.UseFont = True
                        navBarGrpR1011.ItemLinks.Add(navR1011Item)
                        navBarGrpR1011.Expanded = True
                    End With

                ElseIf strDeviceType = "Galtatro" Then
                    itemDetails = "Address - " & Deviceaddress
                    Dim navGaltatroItem As New DevExpress.XtraNavBar.NavBarItem(itemDetails)
                    With navGaltatroItem
                        .SmallImageIndex = 14
                        .Tag = "Galtatro"
                        .Appearance.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .Appearance.Options.UseFont = True
                        .AppearancePressed.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .AppearancePressed.Options.UseFont = True
                        navBarGrpGaltatro.ItemLinks.Add(navGaltatroItem)
                        navBarGrpGaltatro.Expanded = True
                    End With
                ElseIf strDeviceType = "MCU" Then
                    itemDetails = "Address - " & Deviceaddress
                    Dim navMCUItem As New DevExpress.XtraNavBar.NavBarItem(itemDetails)
                    With navMCUItem
                        .SmallImageIndex = 14
                        .Tag = "MCU"
                        .Appearance.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .Appearance.Options.UseFont = True
                        .AppearancePressed.Font = New Drawing.Font("Arial", 9.0, Drawing.FontStyle.Regular)
                        .AppearancePressed.Options.UseFont = True
                        navBarGrpMCU.ItemLinks.Add(navMCUItem)
                        ' Only the MCU group is also made visible when a module is added; the
                        ' other groups are only expanded.
                        navBarGrpMCU.Visible = True
                        navBarGrpMCU.Expanded = True
                    End With
                End If

            End If
        Catch ex As Exception
            LogError(ex)
        Finally
            navBarCtrlViewDevices.AllowSelectedLink = True
        End Try
    End Sub

#End Region

End Class
