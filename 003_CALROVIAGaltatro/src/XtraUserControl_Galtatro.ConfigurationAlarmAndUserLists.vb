' Fills the device page's spreadsheet grids from parameter and alarm lists, and sets the Export to
' Excel button from an alarm read. Update_GaltatroConfiguration looks up named parameters in
' objCoreGaltatroDevice.lstGaltatroParameters and writes their values, units and combo selections
' into the setup, lockout and defrost grids. ShowUserList shows one row per parameter whose
' visibility status is PR1, and ShowAlarmList sorts lstLatest50Alarms newest first and lists it.
' The class-level cb combo cell type is shared: Update_GaltatroConfiguration assigns it for each
' defrost combo row, and ShowUserList reads its Items without assigning it, so the user list's Ld1
' to Ld6 text depends on what cb last held. The three display methods log exceptions through
' clsErrorHandler.LogError instead of rethrowing, so a failure leaves a grid partly filled.
Imports ECTSerialPortComm
Imports FarPoint.Win.Spread
Imports ErrorHandler
Imports FarPoint.Win.Spread.CellType
Imports System.IO.Ports
Partial Public Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Updates the Galtatro Set Up section on receiving the response after reading the registers in the Galtatro
    ''' </summary>
    ''' <param name="lstGaltatroParameters">Latest List of Galtatro Parameter objects in the Galtatro</param>
    ''' <remarks>This method helps in updating the Galtatro set up section on the device page</remarks>
    ''' <history>
    '''     03-Dec-2014     Initial Version
    ''' </history>
    Public Sub Update_GaltatroConfiguration(ByVal lstGaltatroParameters As List(Of clsGaltatroParameters))

        Try
            Dim lstGaltatroParametersNew As List(Of clsGaltatroParameters) = New List(Of clsGaltatroParameters)

            ' The grids are filled from objCoreGaltatroDevice.lstGaltatroParameters, so that list
            ' has to be current before this method runs.
            lstGaltatroParametersNew = objCoreGaltatroDevice.lstGaltatroParameters

            ' Each .Single lookup needs exactly one parameter with that name, matched exactly and
            ' case-sensitively (for example "CoU" with its mixed case). A missing or
            ' duplicated name throws, and the rest of the update is skipped.
            With lstGaltatroParametersNew
                ' Setup grid: rows 2 to 5 take Cin, CoU, rEF and SEt in that order, with the value
                ' in column 2 and the unit in column 3. When the grid has no sheet, none of these
                ' lookups run, so those four names are then not required to exist.
                If fpSpreadSetupSection.Sheets.Count > 0 Then
                    fpSpreadSetupSection.Sheets(0).Cells(2, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Cin").ParameterValue()
                    fpSpreadSetupSection.Sheets(0).Cells(3, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "CoU").ParameterValue()
                    fpSpreadSetupSection.Sheets(0).Cells(4, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "rEF").ParameterValue()
                    fpSpreadSetupSection.Sheets(0).Cells(5, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "SEt").ParameterValue()

                    ' Units are looked up again by name rather than reusing the earlier lookups,
                    ' so each name is searched twice per update and must still resolve to exactly
                    ' one entry.
                    fpSpreadSetupSection.Sheets(0).Cells(2, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Cin").Unit()
                    fpSpreadSetupSection.Sheets(0).Cells(3, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "CoU").Unit()
                    fpSpreadSetupSection.Sheets(0).Cells(4, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "rEF").Unit()
                    fpSpreadSetupSection.Sheets(0).Cells(5, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "SEt").Unit()
                End If

                ' Lockout grid: rows 2 to 6 hold the oCn, PEn, Utn, dLn and HPn values only; this
                ' method writes nothing to the lockout grid's column 3.
                If fpLockoutControl.Sheets.Count > 0 Then
                    fpLockoutControl.Sheets(0).Cells(2, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "oCn").ParameterValue()
                    fpLockoutControl.Sheets(0).Cells(3, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "PEn").ParameterValue()
                    fpLockoutControl.Sheets(0).Cells(4, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Utn").ParameterValue()
                    fpLockoutControl.Sheets(0).Cells(5, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "dLn").ParameterValue()
                    fpLockoutControl.Sheets(0).Cells(6, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "HPn").ParameterValue()

                End If

                ' Defrost grid layout: rows 2 to 5 are plain text (EdF, Hd1, Hd2, idF), rows 6 to
                ' 11 are combos for Ld1 to Ld6, row 12 is plain text MdF, rows 13 to 18 are combos
                ' for Sd1 to Sd6, and column 3 of rows 2 to 18 holds the units.
                If fpSpreadDefrostSection.Sheets.Count > 0 Then
                    fpSpreadDefrostSection.Sheets(0).Cells(2, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "EdF").ParameterValue()
                    fpSpreadDefrostSection.Sheets(0).Cells(3, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Hd1").ParameterValue()
                    fpSpreadDefrostSection.Sheets(0).Cells(4, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Hd2").ParameterValue()
                    fpSpreadDefrostSection.Sheets(0).Cells(5, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "idF").ParameterValue()

                    ' Each combo row follows one pattern: cb takes the cell's type, the stored
                    ' value string is converted with CInt and used as a zero-based index into
                    ' cb.Items, and that item becomes the cell value. For example, a stored "2"
                    ' selects cb.Items(2), the third entry. Non-numeric text, an index outside
                    ' Items, or a cell type that cannot be assigned to cb throws, and the Catch
                    ' then ends the whole update.
                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(6, 2).CellType()
                    Dim defrostMode As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld1").ParameterValue()
                    ' An empty or Nothing value leaves the cell's previous selection in place
                    ' rather than clearing it, so stale selections can survive a read that returns
                    ' nothing for that parameter.
                    If Not String.IsNullOrEmpty(defrostMode) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(6, 2).Value = cb.Items(CInt(defrostMode))
                    End If

                    ' Combo cell types and values are read and written through ActiveSheet, while
                    ' the Sheets.Count guard and the Tag use Sheets(0); they address the same cell
                    ' only while sheet 0 is the active sheet.
                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(7, 2).CellType()
                    Dim lastDefrost As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld2").ParameterValue()
                    If Not String.IsNullOrEmpty(lastDefrost) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(7, 2).Value = cb.Items(CInt(lastDefrost))
                    End If
                    ' The Tag keeps the raw index string next to the displayed item, and it is set
                    ' even when the value is empty. Ld1 in row 6 gets no Tag, unlike Ld2 to Ld6
                    ' and Sd1 to Sd6.
                    fpSpreadDefrostSection.Sheets(0).Cells(7, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld2").ParameterValue()

                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(8, 2).CellType()
                    Dim defrostInterval As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld3").ParameterValue()
                    If Not String.IsNullOrEmpty(defrostInterval) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(8, 2).Value = cb.Items(CInt(defrostInterval))
                    End If
                    fpSpreadDefrostSection.Sheets(0).Cells(8, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld3").ParameterValue()

                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(9, 2).CellType()
                    Dim strDefrostTermination As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld4").ParameterValue()
                    If Not String.IsNullOrEmpty(strDefrostTermination) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(9, 2).Value = cb.Items(CInt(strDefrostTermination))
                    End If
                    fpSpreadDefrostSection.Sheets(0).Cells(9, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld4").ParameterValue()

                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(10, 2).CellType()
                    Dim strMaxDefrostDuration As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld5").ParameterValue()
                    If Not String.IsNullOrEmpty(strMaxDefrostDuration) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(10, 2).Value = cb.Items(CInt(strMaxDefrostDuration))
                    End If
                    fpSpreadDefrostSection.Sheets(0).Cells(10, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld5").ParameterValue()

                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(11, 2).CellType()
                    Dim strDefrostDisplay As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld6").ParameterValue()
                    If Not String.IsNullOrEmpty(strDefrostDisplay) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(11, 2).Value = cb.Items(CInt(strDefrostDisplay))
                    End If
                    fpSpreadDefrostSection.Sheets(0).Cells(11, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld6").ParameterValue()

                    ' MdF (maximum length for defrost) is shown as plain text, not through a combo, so its raw
                    ' value is written directly.
                    fpSpreadDefrostSection.Sheets(0).Cells(12, 2).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "MdF").ParameterValue()
                    ' Sd1 to Sd6 in rows 13 to 18 repeat the combo pattern of Ld2 to Ld6,
                    ' including the Tag holding the raw value.
                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(13, 2).CellType()
                    Dim strDefrostPriority As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd1").ParameterValue()
                    If Not String.IsNullOrEmpty(strDefrostPriority) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(13, 2).Value = cb.Items(CInt(strDefrostPriority))
                    End If
                    fpSpreadDefrostSection.Sheets(0).Cells(13, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd1").ParameterValue()

                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(14, 2).CellType()
                    Dim strEvaporatorDrainagePriority As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd2").ParameterValue()
                    If Not String.IsNullOrEmpty(strEvaporatorDrainagePriority) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(14, 2).Value = cb.Items(CInt(strEvaporatorDrainagePriority))
                    End If
                    fpSpreadDefrostSection.Sheets(0).Cells(14, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd2").ParameterValue()

                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(15, 2).CellType()
                    Dim strCompressorTimeMaskPriority As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd3").ParameterValue()
                    If Not String.IsNullOrEmpty(strCompressorTimeMaskPriority) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(15, 2).Value = cb.Items(CInt(strCompressorTimeMaskPriority))
                    End If
                    fpSpreadDefrostSection.Sheets(0).Cells(15, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd3").ParameterValue()

                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(16, 2).CellType()
                    Dim strLockoutTempPriority As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd4").ParameterValue()
                    If Not String.IsNullOrEmpty(strLockoutTempPriority) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(16, 2).Value = cb.Items(CInt(strLockoutTempPriority))
                    End If
                    fpSpreadDefrostSection.Sheets(0).Cells(16, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd4").ParameterValue()

                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(17, 2).CellType()
                    Dim strLowerTMPriority As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd5").ParameterValue()
                    If Not String.IsNullOrEmpty(strLowerTMPriority) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(17, 2).Value = cb.Items(CInt(strLowerTMPriority))
                    End If
                    fpSpreadDefrostSection.Sheets(0).Cells(17, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd5").ParameterValue()

                    cb = fpSpreadDefrostSection.ActiveSheet.Cells(18, 2).CellType()
                    Dim strDoorOpendPriority As String = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd6").ParameterValue()
                    If Not String.IsNullOrEmpty(strDoorOpendPriority) Then
                        fpSpreadDefrostSection.ActiveSheet.Cells(18, 2).Value = cb.Items(CInt(strDoorOpendPriority))
                    End If
                    ' After this row, cb is left holding row 18's cell type, and that is what
                    ' ShowUserList indexes when it later fills Ld1 to Ld6.
                    fpSpreadDefrostSection.Sheets(0).Cells(18, 2).Tag = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd6").ParameterValue()

                    ' Units for every defrost row, combo or plain text alike, go into column 3 as
                    ' text and are written after all values, so a failed value lookup above also
                    ' leaves the units unwritten.
                    fpSpreadDefrostSection.Sheets(0).Cells(2, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "EdF").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(3, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Hd1").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(4, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Hd2").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(5, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "idF").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(6, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld1").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(7, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld2").Unit()

                    fpSpreadDefrostSection.Sheets(0).Cells(8, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld3").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(9, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld4").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(10, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld5").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(11, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Ld6").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(12, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "MdF").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(13, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd1").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(14, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd2").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(15, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd3").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(16, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd4").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(17, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd5").Unit()
                    fpSpreadDefrostSection.Sheets(0).Cells(18, 3).Text() = .Single(Function(objGaltatroParameters) objGaltatroParameters.ParameterName = "Sd6").Unit()

                End If

            End With

        Catch Ex As Exception
            ' Because the exception is only logged, the caller never learns that the update
            ' failed. Cells written before the exception keep their new contents, and the rest
            ' keep their previous ones.
            clsErrorHandler.LogError(Ex)
        End Try

    End Sub


    ''' <summary>
    ''' There is no Try here, so a failed read throws to the caller and leaves the button state
    ''' unchanged. A new clsGaltatroComm is created on every call.
    ''' </summary>
    Public Function ReadModbus_StandardModbus_Alarm()
        ' The function has no As clause, so the Boolean below is returned as a boxed Object.
        Dim GaltatroCommObject As clsGaltatroComm
        GaltatroCommObject = New clsGaltatroComm()
        ' The single result of this read drives both the button and the return value, so the two
        ' agree after every call that returns.
        Dim blnisAlarmExists As Boolean = GaltatroCommObject.ReadModbusInputRegisterAlarm()

        '' if Alarm exists, enable the Export to Excel button on the device page
        btnExportToExcel.Enabled = blnisAlarmExists
        Return blnisAlarmExists

    End Function

    ''' <summary>
    ''' Updating AlarmList on Galtatro parameters page
    ''' </summary>
    ''' <history>
    '''     25 Nov 2014      Created
    ''' </history>
    Private Sub ShowAlarmList()
        Dim i As Integer
        ' Reassigning the field keeps the newest-first order for later readers of
        ' lstLatest50Alarms. OrderByDescending is stable, so alarms with equal DateTime keep their
        ' original relative order. A Nothing list throws here, and the Catch only logs it.
        Try
            'sort list by descending order based on datetime
            lstLatest50Alarms = lstLatest50Alarms.OrderByDescending(Function(Alarms) Alarms.DateTime).ToList

            ' Alarm i lands in row 2 + i, so rows 0 and 1 are never written; with 50 alarms, the
            ' rows used are 2 to 51. Rows beyond the current count are not cleared and keep their
            ' earlier text, and an empty list writes nothing.
            For i = 0 To lstLatest50Alarms.Count - 1
                ' The sheet check is repeated for every alarm, but the writes go to ActiveSheet,
                ' so they land on whichever sheet is active.
                If fpSpreadLatest50Alarms.Sheets.Count > 0 Then
                    fpSpreadLatest50Alarms.ActiveSheet.Cells(2 + i, 0).Text = lstLatest50Alarms(i).AlarmNumber
                    fpSpreadLatest50Alarms.ActiveSheet.Cells(2 + i, 1).Text = lstLatest50Alarms(i).AlarmDescription
                    fpSpreadLatest50Alarms.ActiveSheet.Cells(2 + i, 2).Text = lstLatest50Alarms(i).DateTime
                End If
            Next
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updating UserList on Galtatro parameters page
    ''' </summary>
    ''' <history>
    '''     05 Dec 2014      Created
    ''' </history>
    Private Function ShowUserList(ByVal lstGaltatroParameters As List(Of clsGaltatroParameters)) As Boolean

        Try
            Dim lstUserList As New List(Of clsGaltatroParameters)
            ' The enum member's ToString gives its name, PR1, which is the same literal tested in
            ' the loop below, so this count and the loop select the same parameters.
            lstUserList = lstGaltatroParameters.FindAll(Function(clsGaltatroPara) clsGaltatroPara.VisibilityStatus = GaltatroEnums.GaltatroUserListParameterVisibilityStatus.PR1.ToString()).ToList

            ' With no PR1 parameters, the grid is hidden and the not-available label is shown;
            ' Exit Function then returns False, the default Boolean value.
            If (lstUserList.Count = 0) Then
                fpSpreadUserList.Visible = False
                lblUserListNotAvailableMessage.Visible = True
                Exit Function
            Else
                fpSpreadUserList.Visible = True
                lblUserListNotAvailableMessage.Visible = False

                If fpSpreadUserList.Sheets.Count > 0 Then
                    Dim count As Integer
                    ' The loop walks the full list, not the filtered one, so each parameter keeps
                    ' a fixed row: row 2 plus its position in the full list. For example, with
                    ' three parameters where only the second is PR1, row 3 is shown and rows 2 and
                    ' 4 are hidden.
                    For Each UserListGaltatroParameterObject In lstGaltatroParameters
                        ' IndexOf searches from the start using Equals on every iteration, so an
                        ' item equal to an earlier one is given the earlier item's row.
                        count = lstGaltatroParameters.IndexOf(UserListGaltatroParameterObject)
                        If UserListGaltatroParameterObject.VisibilityStatus = "PR1" Then

                            ' The switch is on Code, whereas Update_GaltatroConfiguration matches
                            ' parameters by ParameterName.
                            Select Case UserListGaltatroParameterObject.Code


                                Case "Ld1"
                                    ' ParameterValue is converted implicitly to an integer and
                                    ' used as a zero-based index into cb.Items. cb is not set in
                                    ' this method, so it holds whatever cell type was last
                                    ' assigned; after a full Update_GaltatroConfiguration, that is
                                    ' defrost row 18's. An empty or non-numeric value, an index
                                    ' past Items, or an unassigned cb throws, and the Catch stops
                                    ' the loop.
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 2).Text() = cb.Items(UserListGaltatroParameterObject.ParameterValue)
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 3).Text() = UserListGaltatroParameterObject.Unit()
                                    fpSpreadUserList.Sheets(0).Rows(2 + count).Visible = True

                                Case "Ld2"
                                    ' Ld2 to Ld6 repeat the Ld1 branch unchanged, all indexing the
                                    ' same shared cb, so they all draw their text from one combo's
                                    ' item list.
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 2).Text() = cb.Items(UserListGaltatroParameterObject.ParameterValue)
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 3).Text() = UserListGaltatroParameterObject.Unit()
                                    fpSpreadUserList.Sheets(0).Rows(2 + count).Visible = True

                                Case "Ld3"
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 2).Text() = cb.Items(UserListGaltatroParameterObject.ParameterValue)
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 3).Text() = UserListGaltatroParameterObject.Unit()
                                    fpSpreadUserList.Sheets(0).Rows(2 + count).Visible = True

                                Case "Ld4"
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 2).Text() = cb.Items(UserListGaltatroParameterObject.ParameterValue)
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 3).Text() = UserListGaltatroParameterObject.Unit()
                                    fpSpreadUserList.Sheets(0).Rows(2 + count).Visible = True

                                Case "Ld5"
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 2).Text() = cb.Items(UserListGaltatroParameterObject.ParameterValue)
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 3).Text() = UserListGaltatroParameterObject.Unit()
                                    fpSpreadUserList.Sheets(0).Rows(2 + count).Visible = True

                                Case "Ld6"
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 2).Text() = cb.Items(UserListGaltatroParameterObject.ParameterValue)
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 3).Text() = UserListGaltatroParameterObject.Unit()
                                    fpSpreadUserList.Sheets(0).Rows(2 + count).Visible = True
                                Case Else
                                    ' Every other PR1 code shows its raw value as text, with no
                                    ' conversion, so non-numeric values are safe on this path.
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 2).Text() = UserListGaltatroParameterObject.ParameterValue
                                    fpSpreadUserList.Sheets(0).Cells(2 + count, 3).Text() = UserListGaltatroParameterObject.Unit()
                                    fpSpreadUserList.Sheets(0).Rows(2 + count).Visible = True
                            End Select
                        Else
                            ' Non-PR1 parameters have their row hidden, so visibility is set again
                            ' on every call rather than left from the previous one.
                            fpSpreadUserList.Sheets(0).Rows(2 + count).Visible = False
                        End If

                    Next

                End If
            End If

        Catch ex As Exception
            ' Errors are only logged: rows filled before the failure keep their new text, later
            ' rows keep their old contents and visibility, and the function returns False.
            clsErrorHandler.LogError(ex)
        End Try

    End Function

End Class
