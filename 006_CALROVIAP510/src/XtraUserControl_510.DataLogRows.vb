' Builds the per-device data-log grid of the P510 user control. Each device owns a spreadsheet
' sheet, reached either by position Device - 1 or by the name "LogReport" plus the device number,
' with two frozen header rows and the newest reading always inserted at row 2.
' UpdateUI_DataLogP510 is the entry point: it moves itself onto the grid's UI thread, calls
' MakeSheetsVisible to show only the active device's sheet, decides whether a new row is due, and
' then writes one sheet row and one entry into each P510_DataLogParameters list. State is shared
' through mdlP510Common: the device list, each device's P510_Status including its DataLogRowNo
' counter, the per-device previous alert status and the one-shot blnDataLoggingEnabled flag. The
' smaller helpers map device settings onto UI selections.
Imports System.ComponentModel
Imports ECTSerialPortComm
Imports DevExpress.XtraEditors
Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Drawing.Printing
Imports System.Drawing.Graphics
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports CALROVIA.P510.clsErrorHandler
Imports FarPoint.Excel
Imports DevExpress.XtraEditors.TextEdit
Imports FlexCel.Core
Imports FlexCel.Report
Imports FlexCel.Render
Imports FlexCel.Pdf
Imports DevExpress.XtraEditors.Controls


Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Maps a logging interval value to its position in an ordered list of 20 choices, from 2 → 0
    ''' up to 3600 → 19; for example 300 returns 8. Any value not in the list, including 0 or a
    ''' negative number, falls back to 7, the index used for 60.
    ''' </summary>
    Private Function GetSelectedIndexForLoggingTimeInterval(ByVal Interval As Integer) As Integer
        Select Case Interval
            Case 2
                Return 0
            Case 5
                Return 1
            Case 10
                Return 2
            Case 20
                Return 3
            Case 30
                Return 4
            Case 40
                Return 5
            Case 50
                Return 6
            Case 60
                Return 7
            Case 300
                Return 8
            Case 600
                Return 9
            Case 900
                Return 10
            Case 1200
                Return 11
            Case 1500
                Return 12
            Case 1800
                Return 13
            Case 2100
                Return 14
            Case 2400
                Return 15
            Case 2700
                Return 16
            Case 3000
                Return 17
            Case 3300
                Return 18
            Case 3600
                Return 19
            Case Else
                Return 7
        End Select
    End Function

    ''' <summary>
    ''' Syncs the logging-type radio group with the selected device's status. AutoLog wins over
    ''' ManualLog when both are set, and -1 clears the selection when neither is. When the device
    ''' has logging disabled, the radio group keeps whatever selection it already had.
    ''' </summary>
    Public Sub UpdateDatalogSettings()
        ' ReturnDeviceLogID turns the selected device number into that device's position in
        ' lstCoreP510Device; every lookup below uses this position.
        Dim intLogIdx As Integer = mdlP510Common.ReturnDeviceLogID(mdlP510Common.SelectedDeviceNo)
        If mdlP510Common.lstCoreP510Device(intLogIdx).P510_Status.DataLoggingEnabled Then
            If mdlP510Common.lstCoreP510Device(intLogIdx).P510_Status.AutoLog Then
                rbtnLoggingType.SelectedIndex = 0
            ElseIf mdlP510Common.lstCoreP510Device(intLogIdx).P510_Status.ManualLog Then
                rbtnLoggingType.SelectedIndex = 1
            Else
                rbtnLoggingType.SelectedIndex = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shaped as a predicate over clsCoreP510_Device, so it can be passed to list searches such as
    ''' Find. It matches the entry whose DeviceID equals the currently selected device number.
    ''' </summary>
    Public Function FindP510_StatusLog_New(ByVal objP510Core As clsCoreP510_Device) As Boolean
        ' DeviceID goes through CDbl before the compare, so a non-numeric DeviceID raises an
        ' exception instead of returning False.
        If CDbl(objP510Core.P510_Status.DeviceID) = mdlP510Common.SelectedDeviceNo Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Shows only the sheet of Device, configures it for read-only display and mirrors the device's
    ''' logging flag into chkLoggingEnable. Device is 1-based and its sheet sits at position Device
    ''' - 1, so device 3 uses sheet 2.
    ''' </summary>
    Private Sub MakeSheetsVisible(ByVal Device As Integer, ByVal Idx As Integer)
        Dim dlgMakeSheetsVisible As MakeSheetsVisibleDelegate
        Dim intDevice, intCount As Integer
        Try
            ' When called off the UI thread, Invoke re-runs this method synchronously on the
            ' grid's thread with the same arguments, and the calling thread waits for it.
            If FpDataLogging.InvokeRequired Then
                dlgMakeSheetsVisible = New MakeSheetsVisibleDelegate(AddressOf MakeSheetsVisible)
                FpDataLogging.Invoke(dlgMakeSheetsVisible, New Object() {Device, Idx})
            Else
                ' Idx must point at the entry for Device. If the index and the number disagree,
                ' nothing is touched.
                If Integer.Parse(mdlP510Common.lstCoreP510Device(Idx).P510_Status.DeviceID) <> Device Then
                    Exit Sub
                End If
                If mdlP510Common.lstCoreP510Device(Idx).P510_Status.DataLoggingEnabled Then
                    chkLoggingEnable.Checked = True
                    pnlLoggingData.Visible = True
                    FpDataLogging.Visible = True
                Else
                    ' With logging off, the checkbox is cleared but the panel and grid keep their
                    ' current visibility, and no sheet is reconfigured.
                    chkLoggingEnable.Checked = False
                    Exit Sub
                End If
                With FpDataLogging
                    .AllowSheetMove = False
                    .TabStripInsertTab = False
                    ' Hides the sheet of every device in the list first, so after the loop the
                    ' sheet shown below is the only visible device sheet. Each DeviceID must parse
                    ' as an integer and map to an existing sheet; otherwise the loop throws and
                    ' the error is logged.
                    For intCount = 0 To mdlP510Common.lstCoreP510Device.Count - 1
                        intDevice = Integer.Parse(mdlP510Common.lstCoreP510Device(intCount).P510_Status.DeviceID)
                        .Sheets(intDevice - 1).Visible = False
                    Next
                    .ActiveSheetIndex = Device - 1
                    .Sheets(Device - 1).Visible = True
                    .Sheets(Device - 1).OperationMode = OperationMode.ReadOnly
                    .Sheets(Device - 1).ColumnHeader.Visible = True
                    .Sheets(Device - 1).RowHeader.Visible = False
                    ' Freezing rows 0 and 1 keeps the two header rows fixed while log rows,
                    ' inserted from row 2 downward, scroll beneath them.
                    .Sheets(Device - 1).FrozenRowCount = 2
                    .Sheets(Device - 1).FrozenTrailingColumnCount = 0
                    .Sheets(Device - 1).FrozenTrailingRowCount = 0
                    ' Fourteen columns hold positions 0–13, matching the fourteen values written
                    ' per log row in UpdateUI_DataLogP510.
                    .Sheets(Device - 1).ColumnCount = 14
                    .TabStripInsertTab = False
                    .Sheets(Device - 1).OperationMode = OperationMode.ReadOnly
                    .ColumnSplitBoxPolicy = SplitBoxPolicy.Always
                    .ResumeLayout(False)
                    .PerformLayout()
                End With
            End If
        Catch ex As ArgumentException
            ' Both handlers only log the error, so the grid may be left partly configured.
            ErrorHandler.clsErrorHandler.LogError(ex)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes nothing: it activates the sheet of Device at position Device - 1 and makes it
    ''' visible. An out-of-range device number is caught and logged.
    ''' </summary>
    Private Sub DeleteSheets(ByVal Device As Integer)
        Try
            With FpDataLogging
                .ActiveSheetIndex = Device - 1
                .Sheets(Device - 1).Visible = True
            End With
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles one logging tick for device bytDeviceNo, whose entry sits at intIndex in
    ''' lstCoreP510Device. It appends a row only when one is due: the first row always; after that,
    ''' in auto mode when any logged field differs from the newest row, and in manual mode when the
    ''' interval has passed since the newest row's timestamp.
    ''' </summary>
    Public Sub UpdateUI_DataLogP510(ByVal bytDeviceNo As Byte, ByVal intIndex As Integer)
        Dim blnChanged As Boolean
        Dim strRelay, strDemand As String
        Dim dlgUpdateUI As UpdateUI_DataLogP510Delegate
        Dim dtLastLog, dtNow As DateTime
        Dim strRelayStatus, strAlarm, strCompAlertStatus, strCompRunStatus, strISVal, strIR, strDemandForced, strDemandStatus, strModuleVoltage, strLRA, strCT2, strCT1, strThermistorTemp As String
        Try
            strDemand = ""
            strRelay = ""
            blnChanged = False
            ' As in MakeSheetsVisible, Invoke re-runs the call on the grid's thread, so all grid
            ' access below happens on that thread.
            If FpDataLogging.InvokeRequired Then
                dlgUpdateUI = New UpdateUI_DataLogP510Delegate(AddressOf UpdateUI_DataLogP510)
                FpDataLogging.Invoke(dlgUpdateUI, New Object() {bytDeviceNo, intIndex})
            Else
                If Not mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DataLoggingEnabled Then
                    Return
                End If
                ' The sheet is shown before deciding whether to write anything, so a device switch
                ' updates the visible sheet even on ticks that add no row.
                MakeSheetsVisible(bytDeviceNo, intIndex)
                If mdlP510Common.lstCoreP510Device.Count = 0 Then
                    Return
                End If
                ' _blnReadModBus is indexed by device number and gates logging: no row is written
                ' for a device whose flag is False.
                If Not mdlP510Common._blnReadModBus(bytDeviceNo) Then
                    Return
                End If
                ' Batches the grid updates. The no-change path and the append path both resume
                ' layout afterwards.
                FpDataLogging.SuspendLayout()
                ' DataLogRowNo is the device's next-row counter and starts at 2 because rows 0 and
                ' 1 are headers; a value of 1 is raised to 2. intBlankrow copies it: 2 means
                ' nothing has been logged yet, and anything larger means row 2 holds the latest
                ' entry. Example: counter 1 → 2, no comparison, first row written, counter becomes
                ' 3; on the next tick intBlankrow is 3 and the comparisons run.
                If mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DataLogRowNo = 1 Then
                    mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DataLogRowNo = 2
                    intBlankrow = 2
                Else
                    intBlankrow = mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DataLogRowNo
                End If
                ' blnDataLoggingEnabled works as a one-shot signal. On the first tick after it is
                ' set, a sheet with no entries is trimmed to four rows, and the flag is cleared
                ' whether or not trimming happened.
                If mdlP510Common.blnDataLoggingEnabled Then
                    If intBlankrow = 2 Then
                        mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DataLogRowNo = 2
                        intBlankrow = 2
                        FpDataLogging.Sheets("LogReport" & bytDeviceNo).RowCount = 4
                    End If
                    mdlP510Common.blnDataLoggingEnabled = False
                End If
2222:           If intBlankrow > 2 Then
                    With FpDataLogging.Sheets("LogReport" & bytDeviceNo)
                        .ColumnCount = 15
                        ' Column 14 holds the warning text. It is shown only when the selected
                        ' device type is "CPA", hidden for "P510", and left as it is for any other
                        ' value.
                        If mdlP510Common.SelectedDevice = "CPA" Then
                            .Columns(14).Visible = True
                        ElseIf mdlP510Common.SelectedDevice = "P510" Then
                            .Columns(14).Visible = False
                        End If
                        If mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DemandInput.ToString() = "PRESENT" Then
                            strDemand = "1"
                        Else
                            strDemand = "0"
                        End If
                        If mdlP510Common.lstCoreP510Device(intIndex).P510_Status.RelayStatus.Trim() = "CLOSED" Then
                            strRelay = "1"
                        Else
                            strRelay = "0"
                        End If
                        ' Without an active sheet there is nothing to compare against, so the tick
                        ' ends here.
                        If FpDataLogging.ActiveSheetIndex = -1 Then
                            Return
                        End If
                        ' Auto mode compares one column of row 2, the newest entry, at a time with
                        ' the trimmed current status value, and an empty status counts as "0". The
                        ' first difference sets blnChanged and jumps to label 1111, which appends
                        ' the row, so later columns are not checked.
                        If mdlP510Common.lstCoreP510Device(intIndex).P510_Status.AutoLog Then
                            If .GetText(2, 1).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.AlertBeingDisplayed.Trim() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.AlertBeingDisplayed.Trim(), "0") Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            If .GetText(2, 2).Trim() <> mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CompressorStatus.Trim() Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            ' The alert-status column is compared with the value stored when the
                            ' last row was written, not with live status, and only once such a
                            ' value exists.
                            If mdlP510Common.strPrevCompressorAlertStatus(bytDeviceNo) <> "" Then
                                If .GetText(2, 3).Trim() <> mdlP510Common.strPrevCompressorAlertStatus(bytDeviceNo) Then
                                    blnChanged = True
                                    GoTo 1111
                                End If
                            End If
                            If .GetText(2, 4).Trim() <> mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DemandInput Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            If .GetText(2, 5).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DemandForced.Trim() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DemandForced.Trim(), "0") Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            If .GetText(2, 6).Trim() <> mdlP510Common.lstCoreP510Device(intIndex).P510_Status.RelayStatus.Trim() Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            If .GetText(2, 7).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.IR.Trim() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.IR.Trim(), "0") Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            If .GetText(2, 8).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.ISVal.Trim() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.ISVal.Trim(), "0") Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            If .GetText(2, 9).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentCT1.Trim() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentCT1.Trim(), "0") Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            If .GetText(2, 10).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentCT2.Trim() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentCT2.Trim(), "0") Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            If .GetText(2, 11).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentLRA.Trim() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentLRA.Trim(), "0") Then
                                blnChanged = True
                                GoTo 1111
                            End If
                            ' In the temperature column, "None" means the last reading was below
                            ' -10, so a new row is due as soon as the reading rises above -10.
                            ' Otherwise the expected text is rebuilt in the unit shown by
                            ' lblThermisterTemp, such as "77 ° F", so a change of display unit
                            ' alone also produces a new row.
                            If .GetText(2, 13).Trim() = "None" Then
                                If CSng(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.TempDLT.Trim()) > -10 Then
                                    blnChanged = True
                                    GoTo 1111
                                End If
                            ElseIf lblThermisterTemp.Text.Contains("° C") Then
                                If .GetText(2, 13).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.TempDLT.Trim() <> "", ConvertToCelsius(CDbl(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.TempDLT.Trim())).ToString() & " ° C", 0) Then
                                    blnChanged = True
                                    GoTo 1111
                                End If
                            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                                If .GetText(2, 13).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.TempDLT.Trim() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.TempDLT.Trim() & " ° F", 0) Then
                                    blnChanged = True
                                    GoTo 1111
                                End If
                            End If
                            ' The warning text is compared only for devices whose product name
                            ' contains "CPA", and an empty warning counts as "NONE".
                            If .GetText(2, 14).Trim() <> IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.Warning.Trim() = "", "NONE", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.Warning.Trim()) Then
                                If mdlP510Common.lstCoreP510Device(intIndex).P510_Device.ProductName.Contains("CPA") Then
                                    blnChanged = True
                                    GoTo 1111
                                End If
                            End If
                        ElseIf mdlP510Common.lstCoreP510Device(intIndex).P510_Status.ManualLog Then
                            ' Manual mode writes a row once at least LogIntervalSetting seconds
                            ' have passed since the timestamp in row 2, column 0. Example: last
                            ' entry 10:00:00, setting 60, now 10:01:00 gives DateDiff 60 ≥ 60, so
                            ' a row is written; at 10:00:59 none is. An empty timestamp cell, or a
                            ' device in neither auto nor manual mode, never triggers a row.
                            If .GetText(2, 0) <> "" Then
                                dtLastLog = DateTime.Parse(.GetText(2, 0))
                                If DateDiff(DateInterval.Second, dtLastLog, Now) >= mdlP510Common.lstCoreP510Device(intIndex).P510_Status.LogIntervalSetting Then
                                    blnChanged = True
                                End If
                            End If
                        End If
                    End With
                Else
                    ' Nothing has been logged yet (intBlankrow = 2), so the first row is written
                    ' unconditionally.
                    blnChanged = True
                End If
                If Not blnChanged Then
                    FpDataLogging.ResumeLayout(False)
                    FpDataLogging.PerformLayout()
                    Return
                End If
1111:           With FpDataLogging.Sheets("LogReport" & bytDeviceNo)
                    .OperationMode = OperationMode.ReadOnly
                    ' This is the append block at label 1111. The counter advances by one per
                    ' written row, and Rows.Add inserts a single row at index 2, pushing older
                    ' entries down, so the newest entry always sits directly under the headers.
                    mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DataLogRowNo = mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DataLogRowNo + 1
                    .Rows.Add(2, 1)
                    .ColumnHeader.Visible = True
                    .RowHeader.Visible = False
                    .FrozenTrailingColumnCount = 0
                    .FrozenTrailingRowCount = 0
                    .ColumnCount = 14
                    .SetRowHeight(2, 30)
                    dtNow = Now
                    strAlarm = CStr(IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.AlertBeingDisplayed.ToString() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.AlertBeingDisplayed, 0))
                    strCompRunStatus = mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CompressorStatus.ToString()
                    ' Alert status is picked by priority: trip, then lockout, then a warning
                    ' containing "DLT", otherwise "NONE". The chosen text is also stored per
                    ' device number in strPrevCompressorAlertStatus, which the next auto-mode
                    ' comparison reads.
                    If mdlP510Common.lstCoreP510Device(intIndex).P510_Status.Trip.ToLower().ToString() = "yes" Then
                        strCompAlertStatus = "TRIP"
                        mdlP510Common.strPrevCompressorAlertStatus(bytDeviceNo) = "TRIP"
                    ElseIf mdlP510Common.lstCoreP510Device(intIndex).P510_Status.LockOut.ToLower().ToString() = "yes" Then
                        strCompAlertStatus = "LOCKOUT"
                        mdlP510Common.strPrevCompressorAlertStatus(bytDeviceNo) = "LOCKOUT"
                    ElseIf mdlP510Common.lstCoreP510Device(intIndex).P510_Status.Warning.Contains("DLT") Then
                        strCompAlertStatus = "WARNING"
                        mdlP510Common.strPrevCompressorAlertStatus(bytDeviceNo) = "WARNING"
                    Else
                        strCompAlertStatus = "NONE"
                        mdlP510Common.strPrevCompressorAlertStatus(bytDeviceNo) = "NONE"
                    End If
                    strDemandStatus = mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DemandInput
                    strDemandForced = CStr(IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DemandForced.ToString() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.DemandForced, 0))
                    strRelayStatus = mdlP510Common.lstCoreP510Device(intIndex).P510_Status.RelayStatus.Trim()
                    strIR = CStr(IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.IR.ToString() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.IR, 0))
                    strISVal = CStr(IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.ISVal <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.ISVal, 0))
                    strCT1 = CStr(IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentCT1.ToString() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentCT1, 0))
                    strCT2 = CStr(IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentCT2.ToString() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentCT2, 0))
                    strLRA = CStr(IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentLRA.ToString() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.CurrentLRA, 0))
                    strModuleVoltage = CStr(IIf(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.ModuleVoltage.ToString() <> "", mdlP510Common.lstCoreP510Device(intIndex).P510_Status.ModuleVoltage, 0))
                    ' Readings below -10 are logged as "None". Otherwise the text carries the unit
                    ' of lblThermisterTemp, and ConvertToCelsius is applied only in Celsius mode.
                    ' CInt here needs TempDLT to be numeric.
                    If CInt(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.TempDLT) < -10 Then
                        strThermistorTemp = "None"
                    ElseIf lblThermisterTemp.Text.Contains("° C") Then
                        strThermistorTemp = ConvertToCelsius(CDbl(mdlP510Common.lstCoreP510Device(intIndex).P510_Status.TempDLT.Trim())).ToString() & " ° C"
                    Else
                        strThermistorTemp = mdlP510Common.lstCoreP510Device(intIndex).P510_Status.TempDLT.Trim() & " ° F"
                    End If
                    ' Columns 0–13 hold timestamp, alarm, compressor run status, alert status,
                    ' demand, demand forced, relay, IR, IS, CT1, CT2, LRA, module voltage and
                    ' temperature; the auto-mode checks read these same positions.
                    .SetText(2, 0, CStr(dtNow))
                    .SetText(2, 1, strAlarm)
                    .SetText(2, 2, strCompRunStatus)
                    .SetText(2, 3, strCompAlertStatus)
                    .SetText(2, 4, strDemandStatus)
                    .SetText(2, 5, strDemandForced)
                    .SetText(2, 6, strRelayStatus)
                    .SetText(2, 7, strIR)
                    .SetText(2, 8, strISVal)
                    .SetText(2, 9, strCT1)
                    .SetText(2, 10, strCT2)
                    .SetText(2, 11, strLRA)
                    .SetText(2, 12, strModuleVoltage)
                    .SetText(2, 13, strThermistorTemp)
                    ' Each value is also appended to its parallel list in P510_DataLogParameters,
                    ' so each list grows by one entry per written row, and entries at the same
                    ' position belong to the same row. IR and IS go to CurrentStart and
                    ' CurrentRun, and CT1 and CT2 go to StartCurrent and RunCurrent.
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.LoggedDate.Add(dtNow)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.Alarm.Add(strAlarm)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.CompressorRunStatus.Add(strCompRunStatus)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.CompressorAlertStatus.Add(strCompAlertStatus)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.DemandStatus.Add(strDemandStatus)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.DemandForced.Add(strDemandForced)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.RelayStatus.Add(strRelayStatus)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.CurrentStart.Add(strIR)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.CurrentRun.Add(strISVal)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.StartCurrent.Add(strCT1)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.RunCurrent.Add(strCT2)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.PeakCurrentAtStartUp.Add(strLRA)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.ModuleVoltage.Add(strModuleVoltage)
                    mdlP510Common.lstCoreP510Device(intIndex).P510_DataLogParameters.ThermistorTemperature.Add(strThermistorTemp)
                    .Cells(2, 0, 2, .ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Center
                    .Cells(2, 0, 2, .ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Center
                    ' RowCount comes from the active sheet, which MakeSheetsVisible set to this
                    ' device's sheet earlier in the tick.
                    mdlP510Common.lstCoreP510Device(intIndex).P510_Status.RowCount = FpDataLogging.ActiveSheet.RowCount
                End With
                FpDataLogging.ResumeLayout(False)
                FpDataLogging.PerformLayout()
            End If
        Catch ex As TargetParameterCountException
            ' Errors are only logged and the tick ends; nothing is retried.
            ErrorHandler.clsErrorHandler.LogError(ex)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

End Class
