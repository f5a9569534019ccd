' Builds the command bit string, checks the configuration byte block before it is written, and
' manages data logging and the logging grid layout for the R1011 module screen. It also handles
' the write buttons and two protection checkboxes. Validate_R1011_Data reads fixed offsets of the
' config array and rebuilds 16-bit values through HexToDec, and the protection checkboxes decide
' whether their bytes are range-checked at all. The logging checkbox sets the selected device's
' DataLoggingEnabled flag, then runs or stops TimerForDataLogging depending on whether any device
' still logs. Both write handlers raise WriteCommandInitialized for the length of a write and test
' StandardModbus before ECTModbus.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports System.IO.Ports
Imports System.Math
Imports System.IO
Imports FarPoint.Win.Spread
Imports System.Threading.Thread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports System.ComponentModel.ByteConverter
Imports System.Data.OleDb
Imports System.Globalization.CultureInfo
Imports System.Convert
Imports System.Runtime.Serialization.FormatterServices
Imports System
Imports ErrorHandler

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "fuction for setting the command"
    ''' <summary>
    ''' Method returning the OR-ing value for all the command 
    ''' </summary>
    Private Function ORing(ByVal strBumpStart As String, Optional ByVal Flag As Integer = 0) As String
        ' Builds an 8-character bit string from the input and the two command checkboxes, for
        ' example input "10110101" with Clear History ticked and Remote Reset unticked gives "1" +
        ' "0" + "110" + "0" + "0" + "1" = "10110001".
        Dim strBumpedStart As String = ""
        Dim strValue As String
        ' The first character comes from Clear History and the second from Remote Reset, replacing
        ' the first two characters of strBumpStart.
        If chkClearHistory.Checked = True Then
            strValue = "1"
        Else
            strValue = "0"
        End If
        If chkRemoteReset.Checked = True Then
            strValue = strValue & "1"
        Else
            strValue = strValue & "0"
        End If
        ' Characters 3 to 5 of the input are kept, character 6 is always forced to "0", and
        ' characters 7 and 8 are kept; an input shorter than 8 characters gives a shorter result,
        ' since Mid returns an empty string past the end.
        strValue = strValue & Mid(strBumpStart, 3, 3)
        strValue = strValue & "0"
        strValue = strValue & Mid(strBumpStart, 7, 1)
        strValue = strValue & Mid(strBumpStart, 8, 1)
        strBumpedStart = strValue
        Return strBumpedStart
    End Function
#End Region

#Region ""
    ''' <summary>
    ''' Check the value of all the config byte when write config button is clicked
    ''' </summary>
    Private Function Validate_R1011_Data(ByVal strConfig() As Byte) As Boolean
        Dim strDLTSetPoint As String
        Dim strDLTClearPoint As String
        Dim strProportionalityCoeffiecientSet As String
        Dim strIntegralCoeffiecientSet As String
        Dim strDiffrentialCoeffiecientSet As String
        Dim strPIDSetpointValueSet As String
        Dim strTempSetPoint As String
        Dim strResetPoint As String
        Dim strTemp As String
        Dim Temp As Single
        '00 - Verify config byte before writing 
        Validate_R1011_Data = True
        ' The protection checks on bytes 15, 18, 19 and 17 apply only while their checkbox is
        ' ticked; an unticked protection is not range-checked.
        If (strConfig(15) < 2 Or strConfig(15) > 6) And chkHighDischargeLineTemperature.Checked = True Then
            txtHighDischargeLineTemperature.Focus()
            Validate_R1011_Data = False
        ElseIf (strConfig(18) < 1 Or strConfig(18) > 10) And chkMissingPhase.Checked = True Then
            Validate_R1011_Data = False
            txtMissingPhase.Focus()
        ElseIf (strConfig(19) <> 1) And chkReversePhase.Checked = True Then
            Validate_R1011_Data = False
            txtReversePhase.Focus()
        ElseIf (strConfig(17) < 2 Or strConfig(17) > 10) And chkLockOutonLockRotor.Checked = True Then
            Validate_R1011_Data = False
            txtLockOutonLockRotor.Focus()
        ElseIf strConfig(22) < 90 Or strConfig(22) > 180 Then
            Validate_R1011_Data = False
            txtOpenCircuitAlarmDelayTime.Focus()
        Else
            ''Validation for DLT SetPoint
            strDLTSetPoint = Hex(strConfig(10))
            ' Bytes 10 and 11 form a big-endian 16-bit value as hex text; only the low byte is
            ' padded to two digits, because a missing leading zero on the high byte does not
            ' change the number.
            strTemp = Hex(strConfig(11))
            If Len(strTemp) < 2 Then
                strTemp = "0" & strTemp
            End If
            strDLTSetPoint = strDLTSetPoint + strTemp
            ' The raw value is in hundredths with an offset of 70, for example bytes &H75,&H30
            ' give "7530", which is 30000, then 300 - 70 = 230.0, inside 170 to 286. The formatted
            ' string is compared against numbers, so VB converts it back to a number.
            strDLTSetPoint = FormatNumber(((HexToDec(strDLTSetPoint) / 100) - 70), 1)
            If strDLTSetPoint < 170 Or strDLTSetPoint > 286 Then
                Validate_R1011_Data = False
                txtDLTTripPoint.Focus()
            Else
                ''Validation for DLT clear point
                strDLTClearPoint = Hex(strConfig(12))
                strTemp = Hex(strConfig(13))
                If Len(strTemp) < 2 Then
                    strTemp = "0" & strTemp
                End If
                strDLTClearPoint = strDLTClearPoint + strTemp
                strDLTClearPoint = FormatNumber(((HexToDec(strDLTClearPoint) / 100) - 70), 1)
                ' The clear point uses the same scaling as the trip point, so 185 to 275
                ' corresponds to raw values 25500 to 34500.
                If strDLTClearPoint < 185 Or strDLTClearPoint > 275 Then
                    Validate_R1011_Data = False
                    txtDLTSetPoint.Focus()
                ElseIf strConfig(24) < 1 Or strConfig(24) > 150 Then
                    Validate_R1011_Data = False
                    txtMinOnTime.Focus()
                ElseIf strConfig(25) < 1 Or strConfig(25) > 150 Then
                    Validate_R1011_Data = False
                    txtMinOffTime.Focus()
                Else
                    ''Validation for temp set point
                    strTempSetPoint = Hex(strConfig(26))
                    strTemp = Hex(strConfig(27))
                    If Len(strTemp) < 2 Then
                        strTemp = "0" & strTemp
                    End If
                    strTempSetPoint = strTempSetPoint + strTemp
                    ' Same hundredths-minus-70 scaling, so the bounds -70 and 585.35 match raw
                    ' values 0 and 65535.
                    strTempSetPoint = FormatNumber(((HexToDec(strTempSetPoint) / 100) - 70), 1)
                    If strTempSetPoint < -70 Or strTempSetPoint > 585.35 Then
                        Validate_R1011_Data = False
                        txtTempSetPoint.Focus()
                    ElseIf strConfig(28) < 0 Or strConfig(28) > 255 Then
                        Validate_R1011_Data = False
                        txtDebounceTimeAboveSetPoint.Focus()
                    Else
                        ''Validation for temp reset point
                        strResetPoint = Hex(strConfig(29))
                        strTemp = Hex(strConfig(30))
                        If Len(strTemp) < 2 Then
                            strTemp = "0" & strTemp
                        End If
                        strResetPoint = strResetPoint + strTemp
                        strResetPoint = FormatNumber(((HexToDec(strResetPoint) / 100) - 70), 1)
                        If strResetPoint < -70 Or strResetPoint > 585.35 Then
                            Validate_R1011_Data = False
                            txtTempResetPoint.Focus()
                        ElseIf strConfig(31) < 0 Or strConfig(31) > 255 Then
                            Validate_R1011_Data = False
                            txtDebounceTimeBelowResetpoint.Focus()
                        Else
                            ''Validation for Proportionality Coeffiecient set
                            strProportionalityCoeffiecientSet = Hex(strConfig(35))
                            strTemp = Hex(strConfig(36))
                            If Len(strTemp) < 2 Then
                                strTemp = "0" & strTemp
                            End If
                            strProportionalityCoeffiecientSet = strProportionalityCoeffiecientSet + strTemp
                            ' The PID coefficients and setpoint are unscaled big-endian 16-bit
                            ' values, so the check is against the full 0 to 65535 range.
                            strProportionalityCoeffiecientSet = HexToDec(strProportionalityCoeffiecientSet)
                            If strProportionalityCoeffiecientSet < 0 Or strProportionalityCoeffiecientSet > 65535 Then
                                Validate_R1011_Data = False
                                txtProportionalityCoeffiecientSet.Focus()
                            Else
                                ''Validation for Integral Coeffiecient set
                                strIntegralCoeffiecientSet = Hex(strConfig(37))
                                strTemp = Hex(strConfig(38))
                                If Len(strTemp) < 2 Then
                                    strTemp = "0" & strTemp
                                End If
                                strIntegralCoeffiecientSet = strIntegralCoeffiecientSet + strTemp
                                strIntegralCoeffiecientSet = HexToDec(strIntegralCoeffiecientSet)
                                If strIntegralCoeffiecientSet < 0 Or strIntegralCoeffiecientSet > 65535 Then
                                    Validate_R1011_Data = False
                                    txtIntegralCoeffiecientSet.Focus()
                                Else
                                    ''Validation for Diffrential Coeffiecient set
                                    strDiffrentialCoeffiecientSet = Hex(strConfig(39))
                                    strTemp = Hex(strConfig(40))
                                    If Len(strTemp) < 2 Then
                                        strTemp = "0" & strTemp
                                    End If
                                    strDiffrentialCoeffiecientSet = strDiffrentialCoeffiecientSet + strTemp
                                    strDiffrentialCoeffiecientSet = HexToDec(strDiffrentialCoeffiecientSet)
                                    If strDiffrentialCoeffiecientSet < 0 Or strDiffrentialCoeffiecientSet > 65535 Then
                                        Validate_R1011_Data = False
                                        txtDiffrentialCoeffiecientSet.Focus()
                                    ElseIf strConfig(41) < 0 Or strConfig(41) > 50 Then
                                        Validate_R1011_Data = False
                                        txtMinOffTime.Focus()
                                    ElseIf strConfig(42) < 0 Or strConfig(42) > 1 Then
                                        Validate_R1011_Data = False
                                        cmbPIDDirectionsOfTheMovement.Focus()
                                    Else
                                        ''Validation for PID Setpoint value set
                                        strPIDSetpointValueSet = Hex(strConfig(43))
                                        strTemp = Hex(strConfig(44))
                                        If Len(strTemp) < 2 Then
                                            strTemp = "0" & strTemp
                                        End If
                                        strPIDSetpointValueSet = strPIDSetpointValueSet + strTemp
                                        strPIDSetpointValueSet = HexToDec(strPIDSetpointValueSet)
                                        If strPIDSetpointValueSet < 0 Or strPIDSetpointValueSet > 65535 Then
                                            Validate_R1011_Data = False
                                            txtPIDSetpointValueSet.Focus()
                                        ElseIf strConfig(14) < 10 Or strConfig(14) > 40 Then
                                            Validate_R1011_Data = False
                                            txtDLTWaittime.Focus()
                                        Else
                                            ' Byte 16 is stored in units of two, so 2 to 480
                                            ' accepts raw bytes 1 to 240, for example byte 30
                                            ' gives 60.
                                            Temp = strConfig(16) * 2
                                            If Temp < 2 Or Temp > 480 Then
                                                Validate_R1011_Data = False
                                                txtShortCycling.Focus()
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function
#End Region
    Public Function HexToDec(ByVal HexNum As String) As String
        Try
            ' Parses the text as base 16 into a 64-bit integer and returns its decimal text, for
            ' example "2710" gives "10000".
            HexToDec = CStr(Convert.ToInt64(HexNum, 16))
        Catch ex As Exception
            ' Any parse failure, such as non-hex characters or empty text, yields Nothing instead
            ' of raising.
            HexToDec = Nothing
        End Try
    End Function
    Private Function Bin2Dec(ByVal Num As String) As Long
        Dim i As Integer
        Bin2Dec = 0
        ' Walks weights from 2^(len-1) down to 2^0 while reading characters left to right, for
        ' example "101" gives 4 + 0 + 1 = 5.
        For i = Len(Num) - 1 To 0 Step -1
            Dim s As String
            ' Any character other than "1" adds nothing, so "0" and stray characters both count as
            ' zero bits.
            s = Mid(Num, Len(Num) - i, 1)
            Bin2Dec = IIf(s = "1", Bin2Dec + 2 ^ i, Bin2Dec)
        Next i
    End Function
#Region "Log the Data in grid and save the file"
    Private Sub chkLoggingEnable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLoggingEnable.CheckedChanged
        Dim lRet As Boolean
        Dim intDeviceIndex As Integer
        Dim intCount As Integer
        Try
            'logging enable is checked
            intDeviceIndex = ReturnDeviceLogID(SelectedDeviceNo)
            If chkLoggingEnable.Checked = True Then
                ' The first time logging is enabled with no logging type chosen, the first type is
                ' selected and AutoLog is set, so the timer always has a mode to log in.
                If lstCoreR1011Device(intDeviceIndex).R1011_Status.DataLoggingEnabled = False And rbtnLoggingType.SelectedIndex = -1 Then
                    rbtnLoggingType.SelectedIndex = 0
                    lstCoreR1011Device(intDeviceIndex).R1011_Status.AutoLog = True
                End If
                'DataLogingEnabled Property Of device is true
                lstCoreR1011Device(intDeviceIndex).R1011_Status.DataLoggingEnabled = True
                pnlLoggingData.Visible = True
                MakeSheetsVisible(SelectedDeviceNo, intDeviceIndex)
                chkAutoSave.Visible = True
                lblAutoSave.Visible = True
                cmbAutoSaveInterval.Visible = True
                blnDataLoggingEnabled = True

            Else           ' logging enable is not checked
                'DataLogingEnabled Property Of device is false
                lstCoreR1011Device(intDeviceIndex).R1011_Status.DataLoggingEnabled = False
                chkAutoSave.Visible = False
                lblAutoSave.Visible = False
                cmbAutoSaveInterval.Visible = False
                blnDataLoggingEnabled = False
            End If
            'Check if data logging enabled is ture for any device
            lRet = False
            ' OR-ing every device's flag lets the shared timer keep running while any other device
            ' still logs, even after this device is switched off.
            For intCount = 0 To lstCoreR1011Device.Count - 1
                lRet = lRet Or lstCoreR1011Device(intCount).R1011_Status.DataLoggingEnabled
            Next
            If lRet = False Then
                ' With no device logging, the timer is stopped and a running background logging
                ' pass is asked to cancel.
                TimerForDataLogging.Enabled = False
                TimerForDataLogging.Stop()
                If (BackgroundWorkerForDataLogging.IsBusy = True) Then
                    BackgroundWorkerForDataLogging.CancelAsync()
                End If
            Else
                ' The timer ticks every 100 ms while at least one device has logging enabled.
                TimerForDataLogging.Interval = 100
                TimerForDataLogging.Enabled = True
                TimerForDataLogging.Start()
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    Private Sub chkLoggingEnable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLoggingEnable.Click
    End Sub
    Private Sub txtCurrentPath_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCurrentPath.MouseDown
        'Following code executes if righth mouse button is pressed in the textbox.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Assigning an empty ContextMenu on right-button down replaces the text box's default
            ' edit menu, so a right-click shows no copy or paste options.
            Dim mymnu As New ContextMenu()
            txtCurrentPath.ContextMenu = mymnu
        End If
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlgResult As DialogResult
        Dim strFileName, strCurrentPath, strPath, strPassPath As String
        Try
            dlgResult = FBDialog.ShowDialog()
            If (dlgResult = Windows.Forms.DialogResult.Cancel) Then 'If user clicks on cancel button
                Exit Sub
            End If
            strFileName = ""
            strPath = ""
            strCurrentPath = ""
            strPassPath = FBDialog.SelectedPath    ' to set the selected path to txtfilepath
            ' A selected root such as "D:\" loses its trailing backslash, giving "D:", so a later
            ' "\" + file name does not double the separator.
            If Mid(strPassPath, Len(strPassPath)) = "\" Then
                strPassPath = Mid(strPassPath, 1, Len(strPassPath) - 1)
            End If
            If txtCurrentPath.Text <> FBDialog.SelectedPath Then

                ' The name combines the device number, the date as dd-MM-yy and the application
                ' start time; colons are replaced with underscores because Windows file names
                ' cannot contain them.
                strFileName = "\DataLogging_" & SelectedDeviceNo & "_" & Convert.ToString(Format(Now, "dd-MM-yy")) & strApplicationStartTime & ".xls"
                strFileName = Replace(strFileName, ":", "_")
                strCurrentPath = strPassPath & strFileName
            End If
            ' The text box always receives the trimmed folder, whether or not it changed.
            txtCurrentPath.Text = strPassPath
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Public Sub populateFpsGrid()
        'code for grid populating

        Dim Index As Integer
        Dim intDeviceIndex As Integer
        Try
            intDeviceIndex = ReturnDeviceLogID(SelectedDeviceNo)

            With FpDataLogging.ActiveSheet
                ' The sheet is reset to 12 rows and 2500 columns, with headers written into row 0
                ' and each row set to height 15.
                .RowCount = 12
                .ColumnCount = 2500
                For Index = 0 To 11
                    .SetRowHeight(Index, 15)
                Next Index

                ' Several header cells span two columns, so they overlap the neighbouring header
                ' cells that are also written below.
                .Cells(0, 1).Text = "MM:DD:YYYY"
                .SetColumnWidth(1, 10)
                .Cells(0, 1).ColumnSpan = 2
                .Cells(0, 2).Text = "ALERT"
                .SetColumnWidth(2, 8)
                .Cells(0, 2).ColumnSpan = 2
                .Cells(0, 3).Text = "WARNING"
                .SetColumnWidth(3, 8)
                .Cells(0, 3).ColumnSpan = 2
                .Cells(0, 4).Text = "STATUS"
                .SetColumnWidth(4, 8)
                .SetColumnWidth(5, 8)
                .Cells(0, 5).Text = "DEMAND"
                .SetColumnWidth(6, 13)
                .Cells(0, 6).Text = "FORCED DEMAND"
                .Cells(0, 7).Text = ""
                .SetColumnWidth(7, 13)
                ' lstCoreR1011Device is indexed by the list position found for SelectedDeviceNo.
                ' A Phase starting with "S" gives
                ' start/run labels in columns 7 to 10; any other value gives T1/T3 labels.
                If Mid(lstCoreR1011Device(intDeviceIndex).R1011_Status.Phase, 1, 1) = "S" Then
                    .Cells(0, 7).Text = "CURRENT START"
                Else
                    .Cells(0, 7).Text = "CURRENT T1"
                End If
                .SetColumnWidth(8, 13)
                If Mid(lstCoreR1011Device(intDeviceIndex).R1011_Status.Phase.ToString, 1, 1) = "S" Then
                    .Cells(0, 8).Text = "CURRENT RUN"
                Else
                    .Cells(0, 8).Text = "CURRENT T3"
                End If
                .SetColumnWidth(9, 13)
                .Cells(0, 9).Text = "CURRENT VALUES"
                If Mid(lstCoreR1011Device(intDeviceIndex).R1011_Status.Phase, 1, 1) = "S" Then
                    .Cells(0, 9).Text = "START CURRENT"
                Else
                    .Cells(0, 9).Text = "T1 CURRENT"
                End If
                .SetColumnWidth(10, 13)
                .Cells(0, 10).Text = "CURRENT VALUES"
                If Mid(lstCoreR1011Device(intDeviceIndex).R1011_Status.Phase, 1, 1) = "S" Then
                    .Cells(0, 10).Text = "RUN CURRENT"
                Else
                    .Cells(0, 10).Text = "T3 CURRENT"
                End If
                .SetColumnWidth(11, 8)
                .Cells(0, 11).Text = "PEAK LRA"
                .SetColumnWidth(12, 8)
                .Cells(0, 12).Text = "MODULE VOLTAGE"
                .SetColumnWidth(13, 14)
                .Cells(0, 13).Text = "DISCHARGE LINE TEMP"

            End With

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    Private Sub FormatDataLogGrid()
        'code for grid formating for data logging
        Try
            With FpDataLogging.ActiveSheet
                ' Only RowCount is changed here, so the column count stays at whatever the sheet
                ' already holds, for example 2500 after populateFpsGrid; row 0 then gets twelve
                ' headers in columns 0 to 11.
                .RowCount = 2500
                .SetRowHeight(0, 20)
                .Cells(0, 0).Text = "MM-DD-YYYY HH:MN:SC"
                .SetColumnWidth(0, 10)
                .Cells(0, 1).Text = "RELAY_STS"
                .SetColumnWidth(1, 6)
                .Cells(0, 2).Text = "Y"
                .SetColumnWidth(2, 3)
                .Cells(0, 3).Text = "IS"
                .SetColumnWidth(3, 3)
                .Cells(0, 4).Text = "IR"
                .SetColumnWidth(4, 3)
                .Cells(0, 5).Text = "START_I"
                .SetColumnWidth(5, 6)
                .Cells(0, 6).Text = "RUN_I"
                .SetColumnWidth(6, 6)
                .Cells(0, 7).Text = "PK_LRA"
                .SetColumnWidth(7, 6)
                .Cells(0, 8).Text = "MOD_VOLTAGE"
                .SetColumnWidth(8, 6)
                .Cells(0, 9).Text = "DLT"
                .SetColumnWidth(9, 6)
                .Cells(0, 10).Text = "ALERT"
                .SetColumnWidth(10, 5)
                .Cells(0, 11).Text = "WARNINGS"
                .SetColumnWidth(11, 12)

            End With
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Public Sub PopulateDataLoggingInfoInGrid()
        Dim strFilePath As String
        'code for grid populating 
        Try
            ' blnDeviceRead acts as a once-only guard: only a call made while it is False sets it
            ' to True.
            If blnDeviceRead = False Then

                strFilePath = Application.StartupPath & "\Templates\DataLogging.xls"

                blnDeviceRead = True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
#End Region
#Region "Write Command/Config to module"
    Private Sub btnWriteConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWriteConfig.Click
        'Write Config button is clicked
        Try
            ' WriteCommandInitialized stays True for the whole write and is cleared in Finally,
            ' even when the write raises.
            WriteCommandInitialized = True
            ' If both protocol flags are set, Standard Modbus wins; with neither set, nothing is
            ' written.
            If StandardModbus = True Then
                WriteToModule_StandardModbus_R1011()
            ElseIf ECTModbus = True Then
                ' For ECT Modbus, WritableModule names the target device during the functional
                ' config write and goes back to 0 afterwards.
                WritableModule = SelectedDeviceNo
                WriteToModule_FunctionalConfig()
                WritableModule = 0
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            WriteCommandInitialized = False
        End Try
    End Sub

    Private Sub btnWriteToModuleTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWriteToModuleTrans.Click
        Dim i As Integer
        Try
            WriteCommandInitialized = True
            ' WritableModule is set before either command write, unlike the config write where
            ' only the ECT path sets it.
            WritableModule = SelectedDeviceNo
            If StandardModbus = True Then
                WriteToModule_Command_StandardModbus()
            ElseIf ECTModbus = True Then
                WriteToModule_Command()
            End If
            ' Looks up the selected device by parsing each DeviceID as a byte; non-numeric IDs
            ' raise and end up in the error log.
            For i = 0 To lstCoreR1011Device.Count - 1
                If Byte.Parse(lstCoreR1011Device(i).R1011_Status.DeviceID) = SelectedDeviceNo Then
                    ' In network mode only Remote Reset and Clear History are cleared, and Exit
                    ' Sub leaves WritableModule on the selected device and keeps Compressor
                    ' Run/Stop and Capacity Request ticked; Finally still runs.
                    If lstCoreR1011Device(i).R1011_Status.NetworkMode = "Network Mode" Then
                        chkRemoteReset.Checked = False
                        chkClearHistory.Checked = False
                        PerformedCommandWrite = True
                        blnEditBaudRate = False
                        Exit Sub
                    End If
                End If
            Next
            ' Outside network mode every command checkbox is cleared and WritableModule returns to
            ' 0, so the next click starts from a blank command.
            WritableModule = 0
            chkCompressorRunStop.Checked = False
            chkRemoteReset.Checked = False
            chkClearHistory.Checked = False
            chkCapacityRequest.Checked = False
            PerformedCommandWrite = True
            blnEditBaudRate = False

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        Finally
            WriteCommandInitialized = False
        End Try

    End Sub
#End Region
#Region "Ckecbox_chagehendler for the text box on the screen"
#Region "High Discharge Line Temperture "
    Private Sub chkHighDischargeLineTemperature_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHighDischargeLineTemperature.CheckedChanged
        Dim ConfigIndex As Integer
        Try
            ' Enabling the editor follows the checkbox, which also decides whether
            ' Validate_R1011_Data range-checks byte 15.
            txtHighDischargeLineTemperature.Enabled = chkHighDischargeLineTemperature.Checked
            If chkHighDischargeLineTemperature.Checked = True Then
                ' Only an empty or "0" entry is refilled from the stored config, so a value the
                ' user typed survives an untick and retick only if it was not reset to "0".
                If txtHighDischargeLineTemperature.Text.Trim = "" Or txtHighDischargeLineTemperature.Text.Trim = "0" Then
                    For ConfigIndex = 0 To lstCoreR1011Device.Count - 1
                        ' The loop does not stop at a match, so if several entries share the
                        ' device number, the last one's value is shown.
                        If CByte(lstCoreR1011Device(ConfigIndex).R1011_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                            txtHighDischargeLineTemperature.Text = lstCoreR1011Device(ConfigIndex).R1011_Config.HighDischargeLineTemp
                        End If
                    Next ConfigIndex
                End If
            Else
                ' Unticking writes "0", which makes the next tick reload the stored config value.
                txtHighDischargeLineTemperature.Text = 0
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region
#Region "Missing Phase "
    Private Sub chkMissingPhase_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMissingPhase.CheckedChanged
        Dim ConfigIndex As Integer
        Try
            ' Same pattern as the discharge line temperature handler; this checkbox gates the 1 to
            ' 10 range check on byte 18.
            txtMissingPhase.Enabled = chkMissingPhase.Checked
            If chkMissingPhase.Checked = True Then
                ' Refills from the matching device's stored MissingPhase only when the box is
                ' empty or "0".
                If txtMissingPhase.Text.Trim = "" Or txtMissingPhase.Text.Trim = "0" Then
                    For ConfigIndex = 0 To lstCoreR1011Device.Count - 1
                        If CByte(lstCoreR1011Device(ConfigIndex).R1011_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                            txtMissingPhase.Text = lstCoreR1011Device(ConfigIndex).R1011_Config.MissingPhase
                        End If
                    Next ConfigIndex
                End If
            Else
                ' Setting "0" on untick lets the next tick reload the stored value instead of
                ' keeping the old entry.
                txtMissingPhase.Text = 0
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
#End Region
#End Region

End Class
