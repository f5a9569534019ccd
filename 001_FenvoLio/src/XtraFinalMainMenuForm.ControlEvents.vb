' Handles the main menu form's navigation and timer events. A nav-bar link click is routed by its
' caption, and for address links by the link item's Tag, to one device screen; the last two
' characters of the caption give the device address, which is stored in that family's common
' module and matched against its device list to set the screen's Index and clear the device's edit
' flag. MakeScreenVisible docks the chosen user control into pnlParent and hides the other
' screens, so one screen shows at a time. The countdown timer refreshes the countdown each tick.
' Once the count has dropped below zero, no module is being written and the background worker is
' idle, it disables the device buttons, starts BackgroundWorker1 and stops itself.
Imports System.Management
Imports ErrorHandler
Imports System.Threading
Imports CALROVIA.P47
Imports CALROVIA.P510
Imports CALROVIA.CPA
Imports CALROVIA.R1011
Imports CALROVIA.Galtatro

Partial Public Class XtraFinalMainMenuForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"

#End Region

#Region "Control Event Subroutines"

    ''' <summary>
    ''' Selects the selected node in the navbar control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub navBarCtrlViewDevices_LinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles navBarCtrlViewDevices.LinkClicked
        Dim i As Integer
        Dim P470 As Integer
        Dim P510 As Integer
        Dim CPA As Integer
        Dim GALTATRO As Integer
        Dim R1011 As Integer

        ' The catch blocks below only log. A caption shorter than two characters (Substring
        ' throws) or ending in non-digits (CByte or Integer.Parse throws) ends the handler
        ' partway, after whatever screen change and caption update already ran.
        Try

            'NB Nav Bar Overview Group ....
            If e.Link.Caption.ToString.Contains("Configuration") Then
                ' Captions are tested by substring in this order, so a caption containing both
                ' "Configuration" and "Address" opens the configuration screen. Return skips the
                ' UpdateUI call made for address links.
                MakeScreenVisible(uctrlAppConfig)
                uctrlAppConfig.LoadCombo()
                BarStaticItmSelected.Caption = e.Link.Caption.ToString & " is selected"
                Return
            End If
            'NB Nav Bar Address Group ....
            If e.Link.Caption.ToString.Contains("Address") Then

                ' Tags are tested in order and the first match wins, so a tag holding both "CSP"
                ' and "P47" takes this branch. Only the r1011 and galtatro tests lower-case the
                ' tag first; the others are case-sensitive. A Nothing Tag raises
                ' NullReferenceException, which is caught and logged.
                If CType(e.Link.Item, DevExpress.XtraNavBar.NavElement).Tag.ToString.Contains("CSP") Then
                    MakeScreenVisible(XtraUserControl_4701)
                    BarStaticItmSelected.Caption = e.Link.Caption.ToString & " is selected"

                    ' The address is the caption's last two characters, e.g. "Address 07" gives
                    ' "07" and then 7. CByte takes 0 to 255, and two digits can reach at most 99.
                    mdlP47Common.SelectedDeviceNo = CByte(e.Link.Caption.Substring(Len(e.Link.Caption) - 2))

                    'Clear all the P470 selected addresses
                    For i = 0 To mdlP47Common.lstCoreP47Device.Count - 1
                        ' Each device whose status DeviceID parses to the same number sets Index.
                        ' With duplicate IDs the last match in the list wins. With no match, Index
                        ' keeps its previous value and no edit flag is cleared.
                        If Integer.Parse(mdlP47Common.lstCoreP47Device.Item(i).P47_Status.DeviceID) = Integer.Parse(e.Link.Caption.Substring(Len(e.Link.Caption) - 2)) Then
                            XtraUserControl_4701.Index = i
                            mdlP47Common.lstCoreP47Device.Item(i).P47_Config.EditConfigurationInfo = False
                        End If
                    Next

                    ' Runs after the loop above, so Index already points at the matched device
                    ' when the status is selected.
                    XtraUserControl_4701.StatusSelected(Password)

                    ' This branch takes the layout from the configuration screen's location radio
                    ' group, while the other branches use selectedLocation. Any index other than 0
                    ' or 1 leaves the layout as it was.
                    If uctrlAppConfig.rdGrpLocation.SelectedIndex = 0 Then
                        XtraUserControl_4701.ConfigureUI_US()
                    ElseIf uctrlAppConfig.rdGrpLocation.SelectedIndex = 1 Then
                        XtraUserControl_4701.ConfigureUI_EUR()
                    End If

                    SelectedDeviceType = Device_Type.CSP

                    'Get the selected device tab index 
                    mdlP47Common.SelectedTabIndex = XtraUserControl_4701.XtraTabControl.SelectedTabPageIndex

                ElseIf CType(e.Link.Item, DevExpress.XtraNavBar.NavElement).Tag.ToString.Contains("510") Then
                    ' The 510, CPA and R1011 branches follow the same order: show the screen, pick
                    ' units by location, store the address, match the device, store the type and
                    ' tab index, then StatusSelected last.
                    MakeScreenVisible(XtraUserControl_5101)

                    ' If selectedLocation is neither US nor EU, no unit layout call is made and
                    ' the screen keeps its last units.
                    If selectedLocation = FenvoLio.LocationInfo.US Then
                        XtraUserControl_5101.ConfigureUI_EnglishUnits_P510()
                    ElseIf selectedLocation = FenvoLio.LocationInfo.EU Then
                        XtraUserControl_5101.ConfigureUI_MetricUnits_P510()
                    End If


                    BarStaticItmSelected.Caption = e.Link.Caption.ToString & " is selected"
                    'Get the select device address
                    mdlP510Common.SelectedDeviceNo = CInt(e.Link.Caption.Substring(Len(e.Link.Caption) - 2))

                    For P510 = 0 To mdlP510Common.lstCoreP510Device.Count - 1
                        If Integer.Parse(mdlP510Common.lstCoreP510Device.Item(P510).P510_Status.DeviceID) = Integer.Parse(e.Link.Caption.Substring(Len(e.Link.Caption) - 2)) Then
                            XtraUserControl_5101.Index = P510
                            mdlP510Common.lstCoreP510Device.Item(P510).P510_Config.EditConfigurationInfo = False
                        End If
                    Next

                    SelectedDeviceType = Device_Type.P510
                    'Get the selected device tab index 
                    mdlP510Common.SelectedTabIndex = XtraUserControl_5101.XtraTabControl.SelectedTabPageIndex
                    'Set the selected device name
                    mdlP510Common.SelectedDevice = "P510"

                    ' Here StatusSelected comes after the device type and tab index are stored.
                    ' The CSP branch calls it before storing them.
                    XtraUserControl_5101.StatusSelected(Password)

                ElseIf CType(e.Link.Item, DevExpress.XtraNavBar.NavElement).Tag.ToString.Contains("CPA") Then
                    MakeScreenVisible(XtraUserControl_CPA1)

                    If selectedLocation = FenvoLio.LocationInfo.US Then
                        XtraUserControl_CPA1.ConfigureUI_EnglishUnits_CPA()
                    ElseIf selectedLocation = FenvoLio.LocationInfo.EU Then
                        XtraUserControl_CPA1.ConfigureUI_MetricUnits_CPA()
                    End If

                    BarStaticItmSelected.Caption = e.Link.Caption.ToString & " is selected"
                    'Get the select device address
                    mdlCPACommon.SelectedDeviceNo = CInt(e.Link.Caption.Substring(Len(e.Link.Caption) - 2))

                    For CPA = 0 To mdlCPACommon.lstCoreCPADevice.Count - 1
                        If Integer.Parse(mdlCPACommon.lstCoreCPADevice.Item(CPA).CPA_Status.DeviceID) = Integer.Parse(e.Link.Caption.Substring(Len(e.Link.Caption) - 2)) Then
                            XtraUserControl_CPA1.Index = CPA
                            mdlCPACommon.lstCoreCPADevice.Item(CPA).CPA_Config.EditConfigurationInfo = False
                        End If
                    Next

                    SelectedDeviceType = Device_Type.CPA
                    'Get the selected device tab index 
                    mdlCPACommon.SelectedTabIndex = XtraUserControl_CPA1.XtraTabControl.SelectedTabPageIndex
                    'Set the selected device name
                    mdlCPACommon.SelectedDevice = "CPA"

                    XtraUserControl_CPA1.StatusSelected(Password)

                    'Added June-17-2013

                ElseIf CType(e.Link.Item, DevExpress.XtraNavBar.NavElement).Tag.ToString.Contains("Stream") Then
                    ' "Stream" links reuse the P47 screen and the P47 device list, and are
                    ' recorded as Device_Type.CSP.
                    MakeScreenVisible(XtraUserControl_4701)

                    If selectedLocation = FenvoLio.LocationInfo.US Then
                        XtraUserControl_4701.ConfigureUI_EnglishUnits()
                    ElseIf selectedLocation = FenvoLio.LocationInfo.EU Then
                        XtraUserControl_4701.ConfigureUI_MetricUnits()
                    End If

                    BarStaticItmSelected.Caption = e.Link.Caption.ToString & " is selected"
                    'Get the select device address
                    mdlP47Common.SelectedDeviceNo = CByte(e.Link.Caption.Substring(Len(e.Link.Caption) - 2))

                    For P470 = 0 To mdlP47Common.lstCoreP47Device.Count - 1
                        If Integer.Parse(mdlP47Common.lstCoreP47Device.Item(P470).P47_Status.DeviceID) = Integer.Parse(e.Link.Caption.Substring(Len(e.Link.Caption) - 2)) Then
                            XtraUserControl_4701.Index = P470
                            mdlP47Common.lstCoreP47Device.Item(P470).P47_Config.EditConfigurationInfo = False
                        End If
                    Next

                    XtraUserControl_4701.StatusSelected(Password)
                    SelectedDeviceType = Device_Type.CSP
                    ' Runs unconditionally after the location-based unit call above, so on this
                    ' path the EUR layout call is always the last layout call made on the screen.
                    XtraUserControl_4701.ConfigureUI_EUR()
                    'Get the selected device tab index 
                    mdlP47Common.SelectedTabIndex = XtraUserControl_4701.XtraTabControl.SelectedTabPageIndex

                ElseIf CType(e.Link.Item, DevExpress.XtraNavBar.NavElement).Tag.ToString.Contains("P47") Then
                    ' Unlike the CSP and Stream branches, this one makes no unit or layout call,
                    ' so the P47 screen keeps whatever layout an earlier selection left.
                    MakeScreenVisible(XtraUserControl_4701)
                    BarStaticItmSelected.Caption = e.Link.Caption.ToString & " is selected"
                    mdlP47Common.SelectedDeviceNo = CByte(e.Link.Caption.Substring(Len(e.Link.Caption) - 2))

                    For P470 = 0 To mdlP47Common.lstCoreP47Device.Count - 1
                        If Integer.Parse(mdlP47Common.lstCoreP47Device.Item(P470).P47_Status.DeviceID) = Integer.Parse(e.Link.Caption.Substring(Len(e.Link.Caption) - 2)) Then
                            XtraUserControl_4701.Index = P470
                            mdlP47Common.lstCoreP47Device.Item(P470).P47_Config.EditConfigurationInfo = False
                        End If
                    Next

                    XtraUserControl_4701.StatusSelected(Password)
                    SelectedDeviceType = Device_Type.CSP
                    'Get the selected device tab index 
                    mdlP47Common.SelectedTabIndex = XtraUserControl_4701.XtraTabControl.SelectedTabPageIndex

                ElseIf CType(e.Link.Item, DevExpress.XtraNavBar.NavElement).Tag.ToString.ToLower.Contains("r1011") Then
                    MakeScreenVisible(XtraUserControl_R10111)

                    If selectedLocation = FenvoLio.LocationInfo.US Then
                        XtraUserControl_R10111.ConfigureUI_EnglishUnits()
                        ' The R1011 title follows the location. If the location is neither US nor
                        ' EU, the title keeps its previous value.
                        mdlR1011Common.R1011Title = mdlR1011Common.R1011USTitle
                    ElseIf selectedLocation = FenvoLio.LocationInfo.EU Then
                        XtraUserControl_R10111.ConfigureUI_MetricUnits()
                        mdlR1011Common.R1011Title = mdlR1011Common.R1011EURTitle
                    End If

                    BarStaticItmSelected.Caption = e.Link.Caption.ToString & " is selected"
                    'Get the select device address
                    mdlR1011Common.SelectedDeviceNo = CInt(e.Link.Caption.Substring(Len(e.Link.Caption) - 2))

                    For R1011 = 0 To mdlR1011Common.lstCoreR1011Device.Count - 1
                        If Integer.Parse(mdlR1011Common.lstCoreR1011Device.Item(R1011).R1011_Status.DeviceID) = Integer.Parse(e.Link.Caption.Substring(Len(e.Link.Caption) - 2)) Then
                            XtraUserControl_R10111.Index = R1011
                            mdlR1011Common.lstCoreR1011Device.Item(R1011).R1011_Config.EditConfigurationInfo = False
                        End If
                    Next

                    SelectedDeviceType = Device_Type.R1011
                    'Get the selected device tab index 
                    mdlR1011Common.SelectedTabIndex = XtraUserControl_R10111.XtraTabControl.SelectedTabPageIndex

                    XtraUserControl_R10111.StatusSelected(Password)

                ElseIf CType(e.Link.Item, DevExpress.XtraNavBar.NavElement).Tag.ToString.ToLower.Contains("galtatro") Then
                    ' The Galtatro branch neither clears an edit flag nor calls StatusSelected.
                    ' Its DeviceID is passed through CStr before parsing, and no SelectedDevice
                    ' name is stored.
                    MakeScreenVisible(XtraUserControl_Galtatro1)
                    BarStaticItmSelected.Caption = e.Link.Caption.ToString & " is selected"

                    mdlGaltatroCommon.SelectedDeviceNo = CInt(e.Link.Caption.Substring(Len(e.Link.Caption) - 2))
                    For GALTATRO = 0 To mdlGaltatroCommon.lstCoreGaltatroDevice.Count - 1
                        If Integer.Parse(CStr(mdlGaltatroCommon.lstCoreGaltatroDevice.Item(GALTATRO).DeviceID)) = Integer.Parse(e.Link.Caption.Substring(Len(e.Link.Caption) - 2)) Then
                            XtraUserControl_Galtatro1.Index = GALTATRO
                        End If
                    Next
                    SelectedDeviceType = Device_Type.Galtatro
                    'Get the selected device tab index 
                    mdlGaltatroCommon.SelectedTabIndex = XtraUserControl_Galtatro1.XtraTabControl.SelectedTabPageIndex

                ElseIf CType(e.Link.Item, DevExpress.XtraNavBar.NavElement).Tag.ToString.Contains("MCU") Then
                    ' The MCU branch clears the matched device's edit flag but never sets an Index
                    ' on its screen.
                    MakeScreenVisible(XtraUserControl_MCU1)
                    BarStaticItmSelected.Caption = e.Link.Caption.ToString & " is selected"
                    'Get the select device address
                    CALROVIA.MCU.mdlMCUCommon.SelectedDeviceNo = CInt(e.Link.Caption.Substring(Len(e.Link.Caption) - 2))

                    For i = 0 To CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.Count - 1
                        If Integer.Parse(CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.Item(i).MCU_Status.DeviceID) = Integer.Parse(e.Link.Caption.Substring(Len(e.Link.Caption) - 2)) Then
                            CALROVIA.MCU.mdlMCUCommon.lstCoreMCUDevice.Item(i).MCU_Config.EditConfigurationInfo = False
                        End If
                    Next

                    SelectedDeviceType = Device_Type.MCU
                    'Get the selected device tab index 
                    CALROVIA.MCU.mdlMCUCommon.SelectedTabIndex = XtraUserControl_MCU1.XtraTabControl.SelectedTabPageIndex

                End If

                ' Runs for every address link, including one whose tag matched no branch; in that
                ' case no screen change happens first.
                UpdateUI()

                Exit Sub
            End If

            'NB nav bar troubleshooting group
            If e.Link.Caption.ToString.Contains("Troubleshooting") Then
                MakeScreenVisible(XtraTroubleshooting1)
                ' Uses a fixed caption rather than the link caption used by the other screens.
                BarStaticItmSelected.Caption = "Troubleshooting is selected"
                Exit Sub
            End If

            'Nav bar help group
            If e.Link.Caption.ToString.Contains("About") Or e.Link.Caption.ToString.Contains("Polling") Then
                ' These captions return with the screen and status caption unchanged.
                Exit Sub
            End If

            'Open the help file 
            If CStr(e.Link.Caption.ToString).Contains("Help") Then

                ' With R1011 selected, a message replaces the manual. Otherwise the PDF is opened
                ' from the current directory, and a missing file does nothing.
                If SelectedDeviceType = Device_Type.R1011 Then
                    MessageBox.Show("Help Manual not available for this version", "Fenvolio PC Interface", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    ' The current directory can differ from StartupPath, which the Update path
                    ' below uses to find its program.
                    If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CurrentDirectory & "\" & "FenvoLio PC Communication Software_Help.pdf") Then
                        Process.Start(My.Computer.FileSystem.CurrentDirectory & "\" & "FenvoLio PC Communication Software_Help.pdf")
                    Else
                        Exit Sub
                    End If
                End If

            Else
                If e.Link.Caption.ToString.Contains("Update") Then

                    Dim lngResult As Long
                    Try
                        ' Shell with Wait set to False returns as soon as the updater process has
                        ' started. A launch failure, such as a missing executable, is logged here
                        ' and the form carries on.
                        lngResult = Shell("" & System.Windows.Forms.Application.StartupPath & "\FenvoLioCALROVIA_Updates.exe /TEST=2", AppWinStyle.NormalFocus, False, -1)
                    Catch ex As Exception
                        clsErrorHandler.LogError(ex)
                    End Try
                Else
                    ' Any other caption falls back to the initial screen and clears the status
                    ' caption.
                    MakeScreenVisible(XtraInitialScreen1)
                    BarStaticItmSelected.Caption = ""
                End If
            End If

            Exit Sub


        Catch ex As NullReferenceException
            clsErrorHandler.LogError(ex)
        Catch ex As UnauthorizedAccessException
            clsErrorHandler.LogError(ex)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Show requested screen.. bring it to foreground and hide other screens
    ''' </summary>
    ''' <param name="uctrl"></param>
    ''' <remarks></remarks>
    Private Sub MakeScreenVisible(ByRef uctrl As UserControl)
        Try
            ' Layout is suspended while the control's position, size, parent and visibility
            ' change. ResumeLayout(False) resumes without forcing an immediate layout pass.
            pnlParent.SuspendLayout()

            'Snippet remedies sizing issue of user control clipping whenm minimizing docking panel
            If Me.DockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left Then
                'Left aligned docking panel
                uctrl.Left = Me.DockPanel1.Left
            Else
                'Right aligned docking panel
                uctrl.Left = pnlParent.Left
            End If

            ' Left, Top and Size are set before Dock.Fill. Once docked, the control is sized to
            ' the panel's client area.
            uctrl.Top = pnlParent.Top
            uctrl.Size = pnlParent.Size
            uctrl.Parent = pnlParent
            uctrl.Dock = DockStyle.Fill

            ' Every screen is hidden, including the one passed in, before it is shown on the line
            ' further down. Showing it first would leave it hidden. A new screen must be added to
            ' this list, or it stays visible behind the others.
            uctrlAppConfig.Visible = False
            XtraUserControl_4701.Visible = False
            XtraUserControl_5101.Visible = False
            XtraUserControl_R10111.Visible = False
            XtraUserControl_CPA1.Visible = False
            XtraUserControl_Galtatro1.Visible = False
            XtraUserControl_MCU1.Visible = False
            XtraTroubleshooting1.Visible = False
            XtraInitialScreen1.Visible = False

            ' ResizeRedraw is set on the form itself, so the form repaints whenever it is resized.
            ResizeRedraw = True
            uctrl.Visible = True

            pnlParent.ResumeLayout(False)

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub SetInterval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetInterval.Click, navbarSetInterval.LinkClicked


        Try
            Dim frmtime As New XtraFrmTimeInterval()
            frmtime.Top = Me.Top + 400
            frmtime.Left = Me.Left + 600
            ' ShowDialog blocks this handler until the interval dialog is closed.
            frmtime.ShowDialog()

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click, navbarAbout.LinkClicked

        Try
            Dim frmabt As New frmNewABout()
            ' Modal like the interval dialog; the handler waits until the About form is closed.
            frmabt.ShowDialog()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)

        End Try
    End Sub

    Private Sub tmrCountDown_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCountDown.Tick

        ' Both calls run before any check below, so the countdown text updates even on ticks that
        ' start no poll.
        ConvertToHrsMinSec()
        ShowCountDown()

        ' No poll is started while a module is being written from its screen. The countdown
        ' display above still refreshes on these ticks because it runs before this check.
        If (mdlP510Common.WritableModule > 0) Or (mdlP47Common.WritableModule > 0) Or (mdlCPACommon.WritableModule > 0) Or (mdlR1011Common.WritableModule > 0) Or (mdlGaltatroCommon.WritableModule > 0) Then
            Exit Sub
        End If
        ' A poll starts only when the worker is idle and intCntDwnTm has gone below zero. For
        ' example, with intCntDwnTm at 5 the Else branch runs instead and turns the four screens'
        ' buttons back on at that tick.
        If (BackgroundWorker1.IsBusy <> True) And (intCntDwnTm < 0) Then
            ' Start the asynchronous operation.
            Try

                ' The wait cursor is set for the whole application and is not cleared in this
                ' handler.
                Application.UseWaitCursor = True

                ' The buttons are turned off before the worker starts. The Galtatro screen is not in
                ' this list, so its buttons are left as they are.
                XtraUserControl_4701.EnableDisableButton(False)
                XtraUserControl_5101.EnableDisableButton(False)
                XtraUserControl_CPA1.EnableDisableButton(False)
                XtraUserControl_R10111.EnableDisableButton(False)

                BarStaticItmMsg.Caption = "Communicating...."
                ' RunWorkerAsync returns at once and raises DoWork on a thread-pool thread. The
                ' code after it runs while the poll is under way.
                BackgroundWorker1.RunWorkerAsync()

                'Added Feb-4-2013 update troubleshooting screen with frames

                If blnIsAuthenticated = True Then
                    ' Frames reach the troubleshooting screen only for an authenticated user, and
                    ' only at the moment a poll starts.
                    ShowTxAndRxFramesForTroubleShooting()
                End If
                ' Stopping the timer here means no further countdown or poll ticks occur until the
                ' timer is started again. If an earlier line in this Try throws, Stop is skipped
                ' and the timer keeps ticking.
                tmrCountDown.Stop()
            Catch uax As UnauthorizedAccessException
                clsErrorHandler.LogError(uax)
            Catch ex As Exception
                clsErrorHandler.LogError(ex)
            End Try
        Else
            XtraUserControl_4701.EnableDisableButton(True)
            XtraUserControl_5101.EnableDisableButton(True)
            XtraUserControl_CPA1.EnableDisableButton(True)
            XtraUserControl_R10111.EnableDisableButton(True)


        End If

    End Sub


    Private Sub tmrShowTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrShowTime.Tick
        ' The time of day is turned into a string and parsed back with CDate, giving a Date that
        ' carries only the time. For example, 14:05:09 is shown as "2:05:09", in 12-hour form with
        ' no AM/PM mark.
        Dim sttime As Date = CDate(Date.Now.TimeOfDay.ToString)
        barStaticItmTime.Caption = Format(sttime, "h:mm:ss")
    End Sub

#End Region

    ''' <summary>
    ''' Each family's frames go to the troubleshooting screen only if that family has at least one
    ''' device, in the order P47, P510, CPA, R1011. Galtatro and MCU frames are not sent. Any
    ''' exception ends the method without being logged.
    ''' </summary>
    Private Sub ShowTxAndRxFramesForTroubleShooting()
        Try
            'Added Feb-17-2013
            If mdlP47Common.lstCoreP47Device.Count > 0 Then
                XtraTroubleshooting1.TransmittedFrames_New(P470_Frames)
            End If
            If mdlP510Common.lstCoreP510Device.Count > 0 Then
                XtraTroubleshooting1.TransmittedFrames_New(P510_Frames)
            End If
            If mdlCPACommon.lstCoreCPADevice.Count > 0 Then
                XtraTroubleshooting1.TransmittedFrames_New(CPA_Frames)
            End If

            If mdlR1011Common.lstCoreR1011Device.Count > 0 Then
                XtraTroubleshooting1.TransmittedFrames_New(R1011_Frames)
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
