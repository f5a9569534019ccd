' Shows each device's communication state in the FarPoint status grid of the application config
' control and in the device groups of the nav bar, and removes devices from both.
' ShowCommunicationStatus finds or picks a grid row for a two-digit address label, writes status
' text and colours, and on a reply or an error sets the icon of matching nav bar links.
' RemoveDevice deletes the grid row for a device, clears its per-address read flag and sets the
' flag that triggers a history config read. RemoveDeviceFromNavBar drops a nav bar link by exact
' caption. ResetModulesFoundArray clears two per-address flag arrays.
Imports Microsoft.Win32
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraNavBar
Imports System.IO
Imports ECTSerialPortComm
Imports System.Management
Imports CALROVIA.P510
Imports CALROVIA.P47
Imports CALROVIA.CPA
Imports CALROVIA.R1011
Imports FarPoint.Win.Spread
Imports ErrorHandler
Imports CALROVIA.Galtatro
Imports FenvoLio.mdlDocument

Partial Public Class XtraFinalMainMenuForm
    Inherits XtraForm

#Region "Show Communication Status"

    ''' <summary>
    ''' The grid row is resolved in three steps: search for the "Address - NN" label, override with
    ''' a computed row for a new device, then fall back to the first blank row. The status text and
    ''' colours are written afterwards, and only the ResponseReceived and ErrorInReply cases touch
    ''' the nav bar.
    ''' </summary>
    Public Sub ShowCommunicationStatus(ByVal iDeviceNo As Integer, ByVal Device_Status As Communication_Status, Optional ByVal blnIsNewDevice As Boolean = False)
        Try
            Dim iRowNo As Integer
            Dim strPreText As String = ""
            Dim sCurrentText As String = ""
            Dim strDeviceNo As String = ""

            Dim iCurRowIndx As Integer
            Dim fpsAppConfig As FarPoint.Win.Spread.FpSpread = uctrlAppConfig.fpuContApplicationConfig

            ' Pads single-digit addresses so labels always end in two digits, e.g. 7 becomes "07"
            ' and 12 stays "12". The two-character comparisons further down rely on this.
            If iDeviceNo < 10 Then
                strDeviceNo = "0" & iDeviceNo
            Else
                strDeviceNo = iDeviceNo
            End If

            ' The prefix comes from the currently selected device type, not from the device being
            ' reported. If that type matches no case, strPreText stays empty and the guard below
            ' exits without writing to the grid.
            Select Case SelectedDeviceType

                Case Device_Type.CPA
                    strPreText = "CPA"

                Case Device_Type.CSP
                    strPreText = "CSP"

                Case Device_Type.P510
                    strPreText = "P510"

                Case Device_Type.STREAM
                    strPreText = "STREAM"

                Case Device_Type.R1011
                    strPreText = "R1011"

                Case Device_Type.GALTATRO
                    strPreText = "Galtatro"

                Case Device_Type.MCU
                    strPreText = "MCU"

            End Select

            Dim result As FarPoint.Win.Spread.SearchFoundFlags
            Dim StrAddress As String = ""
            StrAddress = "Address - " & strDeviceNo
            ' Searches rows and columns 0 to 33 of sheet 0 for the label. The first ByRef output
            ' is used as the row index and the second as the column. A label that is not found
            ' leaves the row at -1, which the blank-row fallback below handles.
            result = uctrlAppConfig.fpuContApplicationConfig.Search(0, StrAddress, False, False, False, False, True, False, 0, 0, 33, 33, iCurRowIndx, iRowNo)

            ' For a new device, the row is the total of the five core device lists. For example,
            ' two P47 devices and one CPA device give row 3, the row just after the known devices.
            ' Any search result is discarded.
            If blnIsNewDevice = True Then
                iCurRowIndx = CALROVIA.P47.mdlP47Common.lstCoreP47Device.Count + CALROVIA.P510.mdlP510Common.lstCoreP510Device.Count + CALROVIA.R1011.mdlR1011Common.lstCoreR1011Device.Count + CALROVIA.CPA.mdlCPACommon.lstCoreCPADevice.Count + CALROVIA.Galtatro.mdlGaltatroCommon.lstCoreGaltatroDevice.Count
            End If

            ' If there is still no row, the first row whose column 0 is blank after trimming is
            ' taken. If every row is filled, the index stays -1.
            If iCurRowIndx = -1 Then
                Dim iCount As Integer
                For iCount = 0 To uctrlAppConfig.fpuContApplicationConfig.ActiveSheet.Rows.Count - 1
                    If uctrlAppConfig.fpuContApplicationConfig.ActiveSheet.Cells(iCount, 0).Text.Trim = "" Then
                        iCurRowIndx = iCount
                        Exit For
                    End If
                Next
            End If

            If strPreText.Length <= 0 Or strDeviceNo.Length <= 0 Then
                Exit Sub
            End If

            ' An empty label cell is claimed for this address and tagged with the type prefix. A
            ' filled cell keeps its text in sCurrentText, which the status cases compare against.
            If fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Text.Length = 0 Then
                fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Text = "Address - " & Format(CInt(strDeviceNo), "00")
                fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
                fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Tag = strPreText
            Else
                sCurrentText = fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Text
            End If

            ' One link collection is taken from each of the seven groups (CSP, 510, CPA, P47,
            ' R1011, Galtatro, MCU), so a status update reaches whichever group holds the address.
            Dim navBarLinkDetailsP47 As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpCSP.ItemLinks
            Dim navBarLinkDetailsProjects510 As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpPrj510.ItemLinks
            Dim navBarLinkDetailsCPA As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpCPA.ItemLinks
            Dim navBarLinkDetailsNSC As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpP47.ItemLinks
            Dim navBarLinkDetailsR1011 As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpR1011.ItemLinks
            Dim navBarLinkDetailsGaltatro As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpGaltatro.ItemLinks
            Dim navBarLinkDetailsMCU As DevExpress.XtraNavBar.NavLinkCollection = navBarGrpMCU.ItemLinks

            Select Case Device_Status
                Case Communication_Status.RequestSend
                    ' For a new device whose cell was just claimed, sCurrentText is still "", so
                    ' this is true and only the font is set. The "Sending Request..." text and
                    ' colours are written when the cell already held this address or the device is
                    ' not new.
                    If (sCurrentText.Trim <> "Address - " & strDeviceNo) And blnIsNewDevice = True Then
                        fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
                    Else
                        fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
                        fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 1).Text = "Sending Request..."
                        fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 2).Text = "Waiting For Response"
                        fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0, iCurRowIndx, 2).ForeColor = Color.Black
                        fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0, iCurRowIndx, 2).BackColor = System.Drawing.Color.YellowGreen
                    End If

                Case Communication_Status.ResponseReceived
                    ' Compares the last two characters of the existing label with the address as
                    ' numbers, e.g. "Address - 07" gives 7, which matches device 7, so the label
                    ' is rewritten in padded form. Trailing characters that are not numeric make
                    ' CInt throw, and the remaining updates are skipped through the outer Catch.
                    If Strings.Right(sCurrentText.Trim, 2).Trim <> "" Then
                        If CInt(Strings.Right(sCurrentText.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Value = "Address - " & strDeviceNo
                        End If
                    End If
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 1).Text = "Request Sent"
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 2).Text = "Response Received"
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).ForeColor = Color.Black
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 1, iCurRowIndx, 2).ForeColor = Color.Green
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0, iCurRowIndx, 2).BackColor = System.Drawing.Color.White

                    ' Each group is scanned by the numeric value of the last two caption
                    ' characters. The first matching link in each group gets image index 13, so
                    ' the same address in several groups is updated once per group. A caption not
                    ' ending in digits throws and stops the remaining groups from updating.
                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsP47
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 13
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsProjects510
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 13
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsCPA
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 13
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsNSC
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 13
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsR1011
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 13
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsGaltatro
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 13
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsMCU
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 13
                            Exit For
                        End If
                    Next

                Case Communication_Status.ErrorInReply
                    ' The label is rewritten padded even when the row was found by the blank-row
                    ' fallback, so the cell always names this address after an error.
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Value = "Address - " & Format(CInt(strDeviceNo), "00")
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0).Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 1).Text = "Request Sent"
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 2).Text = "Error: No Response Received !!"
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 2).ForeColor = Color.Red
                    fpsAppConfig.ActiveSheet.Cells(iCurRowIndx, 0, iCurRowIndx, 2).BackColor = System.Drawing.Color.White


                    ' Same per-group scan as for a reply, but the matched link gets image index
                    ' 12.
                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsP47
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 12
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsProjects510
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 12
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsCPA
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 12
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsNSC
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 12
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsR1011
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 12
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsGaltatro
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 12
                            Exit For
                        End If
                    Next

                    For Each navBarLink As DevExpress.XtraNavBar.NavBarItemLink In navBarLinkDetailsMCU
                        If CInt(Strings.Right(navBarLink.Caption.Trim, 2).Trim) = CDbl(strDeviceNo) Then
                            navBarLink.Item.SmallImageIndex = 12
                            Exit For
                        End If
                    Next

            End Select
            fpsAppConfig = Nothing
            blnIsNewDevice = False
        Catch ex As Exception
            ' Exceptions are logged and not rethrown, so a failure can leave the row or the nav
            ' bar icons partly updated.
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

#End Region

#Region "Remove Device"

    ''' <summary>
    ''' The text before the first "-" must be a number. For example, "07-Name" yields "07" and index
    ''' 7. Empty or non-numeric text makes CInt throw inside the inner Try, so the grid, the read
    ''' flag and the countdown flag stay unchanged, while the history timer reset below still runs.
    ''' </summary>
    Public Sub RemoveDevice(ByVal strSelectedDeviceInfo As String)
        Try
            Dim strBIOSNameTemp As String = ""
            Dim strAddress As String = ""
            Dim aryStrText() As String = Nothing

            If strSelectedDeviceInfo.Length > 0 Then
                aryStrText = strSelectedDeviceInfo.Split("-")
                If Not aryStrText Is Nothing Then strAddress = aryStrText(0)
            End If

            Dim intDeviceIndex As Integer
            ' Set before the grid is changed and not cleared within this method.
            bPopulatingData = True
            Try
                Dim iRowNo As Short
                Dim iColNo As Short
                Dim objSearchFlag As FarPoint.Win.Spread.SearchFoundFlags
                Dim strDeviceAddress As String = strAddress

                intDeviceIndex = CInt(strAddress)

                ' Searches for the whole device text, not just the address part. When nothing
                ' matches, no row is removed, but the read flag below is still cleared.
                objSearchFlag = uctrlAppConfig.fpuContApplicationConfig.Search(0, strSelectedDeviceInfo, False, False, False, False, True, False, 0, 0, 33, 33, iRowNo, iColNo)
                If objSearchFlag = FarPoint.Win.Spread.SearchFoundFlags.None Then
                Else
                    uctrlAppConfig.fpuContApplicationConfig.ActiveSheet.Rows.Remove(iRowNo, 1)
                    uctrlAppConfig.fpuContApplicationConfig.ActiveSheet.RemoveSelection(iRowNo, 1, iRowNo, 1)
                    ' After deleting the matched row, one row is inserted at Count - 1, so the
                    ' sheet keeps the same total number of rows and the later blank-row lookup
                    ' still finds free rows.
                    uctrlAppConfig.fpuContApplicationConfig.ActiveSheet.Rows.Add(uctrlAppConfig.fpuContApplicationConfig.ActiveSheet.Rows.Count - 1, 1)
                End If

                ' Indexed by the numeric address. An address beyond the array bounds throws here
                ' and is logged by the inner Catch, skipping the countdown reset.
                _blnReadModBus(intDeviceIndex) = False

                boolDoneCntDn = False

            Catch ex As Exception
                clsErrorHandler.LogError(ex)
            End Try

            ' Sits outside the inner Try, so the history config read is always triggered, even
            ' when the row removal failed.
            intHistConfigTimr = 0
            blnReadHistoryConfigInfo = True

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

#Region "Remove Device From NavBar"

    ''' <summary>
    ''' Groups are searched in a fixed order: CSP, 510, CPA, P47, R1011, Galtatro, MCU. Only the first
    ''' exact caption match is removed, so at most one link goes per call.
    ''' </summary>
    Public Sub RemoveDeviceFromNavBar(ByVal strDeviceName As String)
        ' Short index, used to hold the matching position after each loop ends.
        Dim iIndex As Short
        Dim blnFileFound As Boolean = False
        Dim strAddress As String = ""
        Try
            strAddress = strDeviceName

            ' Compares the stored caption exactly and case-sensitively with the trimmed argument;
            ' the caption itself is not trimmed.
            For iIndex = 0 To Me.navBarGrpCSP.ItemLinks.Count - 1
                If navBarGrpCSP.ItemLinks.Item(iIndex).Caption = strDeviceName.Trim Then
                    blnFileFound = True
                    Exit For
                End If
            Next
            ' Exit For leaves iIndex on the match. Without a match the loop ends with iIndex equal
            ' to Count, but the flag stays False, so RemoveAt is not reached with that
            ' out-of-range value.
            If blnFileFound = True Then
                Me.navBarGrpCSP.ItemLinks.RemoveAt(iIndex)
                Exit Sub
            End If

            ' The flag is reset before each group so a match in an earlier group cannot cause a
            ' removal in this one; each group follows the same pattern.
            blnFileFound = False
            For iIndex = 0 To Me.navBarGrpPrj510.ItemLinks.Count - 1
                If navBarGrpPrj510.ItemLinks.Item(iIndex).Caption = strDeviceName.Trim Then
                    blnFileFound = True
                    Exit For
                End If
            Next
            If blnFileFound = True Then
                Me.navBarGrpPrj510.ItemLinks.RemoveAt(iIndex)
                Exit Sub
            End If

            blnFileFound = False
            For iIndex = 0 To Me.navBarGrpCPA.ItemLinks.Count - 1
                If navBarGrpCPA.ItemLinks.Item(iIndex).Caption = strDeviceName.Trim Then
                    blnFileFound = True
                    Exit For
                End If
            Next
            If blnFileFound = True Then
                Me.navBarGrpCPA.ItemLinks.RemoveAt(iIndex)
                Exit Sub
            End If

            blnFileFound = False
            For iIndex = 0 To Me.navBarGrpP47.ItemLinks.Count - 1
                If navBarGrpP47.ItemLinks.Item(iIndex).Caption = strDeviceName.Trim Then
                    blnFileFound = True
                    Exit For
                End If
            Next

            If blnFileFound = True Then
                Me.navBarGrpP47.ItemLinks.RemoveAt(iIndex)
                Exit Sub
            End If

            blnFileFound = False
            For iIndex = 0 To Me.navBarGrpR1011.ItemLinks.Count - 1
                If navBarGrpR1011.ItemLinks.Item(iIndex).Caption = strDeviceName.Trim Then
                    blnFileFound = True
                    Exit For
                End If
            Next

            If blnFileFound = True Then
                Me.navBarGrpR1011.ItemLinks.RemoveAt(iIndex)
                Exit Sub
            End If

            blnFileFound = False
            For iIndex = 0 To Me.navBarGrpGaltatro.ItemLinks.Count - 1
                If navBarGrpGaltatro.ItemLinks.Item(iIndex).Caption = strDeviceName.Trim Then
                    blnFileFound = True
                    Exit For
                End If
            Next

            If blnFileFound = True Then
                Me.navBarGrpGaltatro.ItemLinks.RemoveAt(iIndex)
                Exit Sub
            End If

            blnFileFound = False
            For iIndex = 0 To Me.navBarGrpMCU.ItemLinks.Count - 1
                If navBarGrpMCU.ItemLinks.Item(iIndex).Caption = strDeviceName.Trim Then
                    blnFileFound = True
                    Exit For
                End If
            Next

            If blnFileFound = True Then
                Me.navBarGrpMCU.ItemLinks.RemoveAt(iIndex)
                Exit Sub
            End If

            ' Reached only when no group held the caption, in which case nothing is removed.
            blnFileFound = False
        Catch ex As Exception
            ' Errors from the collections, such as a RemoveAt failure, are logged rather than
            ' raised to the caller.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

#Region "Reset Modules Found Array"

    ''' <summary>
    ''' Both arrays are addressed from 1 to MaxDevice, so element 0 is never touched and each array
    ''' needs an upper bound of at least MaxDevice.
    ''' </summary>
    Private Sub ResetModulesFoundArray()
        Dim iIndex As Integer
        For iIndex = 1 To MaxDevice
            blnModulesScanned(iIndex) = False
        Next
        ' Runs as a separate pass after blnModulesScanned is cleared; both arrays end up fully
        ' False over the same index range.
        For iIndex = 1 To MaxDevice
            blnTesterPresentModule(iIndex) = False
        Next
    End Sub

#End Region

End Class
