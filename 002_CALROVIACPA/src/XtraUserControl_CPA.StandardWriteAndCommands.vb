' Sends configuration and reset commands to the selected CPA module, manages per-device data
' logging, and lays out header rows for the data-logging sheet. A write button handler sets
' WriteCommandInitialized, chooses a protocol path from the StandardModbus and ECTModbus flags,
' and clears the flag in its Finally block. The standard Modbus path uses a clsCPA_StandardModbus
' object; the ECT path goes through WriteToModule_CPA. Each standard Modbus write first checks
' _blnReadModBus for the selected device and asks the user to confirm. WritableModule holds
' SelectedDeviceNo while the write runs and is set back to 0 on every exit. Reset commands are
' packed as a bit string and turned into a number before they are sent.
Option Explicit On
Imports System.Math
Imports BRISATIXSerialPortComm.SerialPortProgram
Imports Microsoft.VisualBasic
Imports FlexCel.Core
Imports FlexCel.Render

Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl


    ''' <summary>
    ''' Write Configuration to MudBus, Standard Modbus,CPA
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteToModule_StandardModbus_CPA()

        Dim blnUpdated As Boolean
        Dim blnUpdated_Config As Boolean
        ' A new protocol object is made for each call; its DeviceAddress is set from
        ' SelectedDeviceNo below, before any read or write is issued on it.
        Dim clsCPAprotocol_SModbus As New clsCPA_StandardModbus
        Dim clsCPA As clsCPA
        Dim clsCPAConfig As New clsCPA_Config

        blnUpdated = False
        blnUpdated_Config = False

        clsCPA = New clsCPA
        Try
            'New Protocol
            WritableModule = SelectedDeviceNo

            ' Exit Sub inside the Try still runs the Finally block, so WritableModule returns to 0
            ' and the cursor is reset even on this early exit.
            If (_blnReadModBus(SelectedDeviceNo) = False) Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", CPATitle & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            clsCPAprotocol_SModbus.DeviceAddress = CInt(SelectedDeviceNo)
            Dim Result As DialogResult = MessageBox.Show("Do you wish to update with new values?", CPATitle & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            If Result = DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor
                btnWriteConfig.Enabled = False
                ' Blocks the UI thread for one second with the wait cursor shown, before the
                ' configuration read below.
                System.Threading.Thread.Sleep(1000)

                WritableModule = SelectedDeviceNo

                ' Reads the module's current configuration and lockout information first. The
                ' Boolean result gates the StructureToDevice call below, so a failed read leaves
                ' blnUpdated False and ends in the error message, even though the form values are
                ' still parsed.
                blnUpdated_Config = clsCPAprotocol_SModbus.ReadConfig_ModuleAndLockOutInfo_StandardModbus_CPA("")

                'Structure modify for DLT trip point when value is changed 
                clsCPAConfig.MinONTime = Single.Parse(txtMinONTime.Text) * 10
                ' Both minimum times are scaled by 10, e.g. "1.5" becomes 15. Single.Parse throws
                ' on empty or non-numeric text (culture-dependent), which jumps to the Catch:
                ' nothing is written and the error message is shown.
                clsCPAConfig.MinOFFTime = Single.Parse(txtMinOFFTime.Text) * 10
                ' The wait time and the low-voltage set point are copied without scaling. CSng on
                ' the open-circuit delay throws on empty text, just like Single.Parse.
                clsCPAConfig.DLTWaitTime = Single.Parse(txtDLTWaittime.Text)
                clsCPAConfig.OpenCircuitWarningDelayTime = CSng(txtOpenCircuitAlarmDelayTime.Text)
                clsCPAConfig.LowVoltageTripSetPoint = Single.Parse(txtLowVoltageTripSetPoint.Text)

                ' The unit suffix in the thermistor label decides how the DLT entry is handled.
                ' With "° C", a non-blank entry goes through ConvertToFarenheit; with "° F", the
                ' text is assigned directly. If the label shows neither unit, or the Celsius entry
                ' is blank, DLTTripPoint keeps the value from New clsCPA_Config.
                If lblThermisterTemp.Text.Contains("° C") Then

                    If txtDLTTripPoint.Text.Trim <> "" Then
                        clsCPAConfig.DLTTripPoint = ConvertToFarenheit(txtDLTTripPoint.Text)
                    End If
                ElseIf lblThermisterTemp.Text.Contains("° F") Then
                    clsCPAConfig.DLTTripPoint = txtDLTTripPoint.Text
                End If

                ' Short cycling is halved before sending, e.g. an entry of 10 becomes 5.
                clsCPAConfig.ShortCycling = Single.Parse(txtShortCycling.Text) / 2

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''' integer 255 = 0x0FF by default it has to go as disabled
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                clsCPAConfig.HighDischargeLineTemp = IIf(txtHighDischargeLineTemperatureForCPA.Text = "DISABLED" Or txtHighDischargeLineTemperatureForCPA.Text = "", 255, txtHighDischargeLineTemperatureForCPA.Text)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''' integer 255 = 0x0FF by default it has to go as disabled
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                clsCPAConfig.MissingPhase = IIf(txtMissingPhaseForCPA.Text = "DISABLED" Or txtMissingPhaseForCPA.Text = "", 255, txtMissingPhaseForCPA.Text)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''' integer 255 = 0x0FF by default it has to go as disabled
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                clsCPAConfig.LockOutonLockRotor = IIf(txtLockOutonLockRotorForCPA.Text = "DISABLED" Or txtLockOutonLockRotorForCPA.Text = "", 255, txtLockOutonLockRotorForCPA.Text)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''' integer 255 = 0x0FF by default it has to go as disabled
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                clsCPAConfig.ReversePhase = IIf(txtReversePhaseForCPA.Text = "DISABLED" Or txtReversePhaseForCPA.Text = "", 255, txtReversePhaseForCPA.Text)

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''' integer 255 = 0x0FF by default it has to go as disabled
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                clsCPAConfig.SystemPressureTrip = IIf(txtSystemTripForCPA.Text = "DISABLED" Or txtSystemTripForCPA.Text = "", 255, txtSystemTripForCPA.Text)

                ' Skipped when the read failed. The write in the next If runs only when this step
                ' returns True, because AndAlso short-circuits; a failed read, structure step or
                ' write all give the same message.
                If blnUpdated_Config Then
                    blnUpdated = clsCPAprotocol_SModbus.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_CPA(clsCPAConfig)
                End If
                'Writing the Values to Device
                If (blnUpdated AndAlso clsCPAprotocol_SModbus.Write_Config_ModuleAndLockOutInfo_StandardModbus_CPA()) Then
                    MessageBox.Show("Configuration Values are updated Successfully.", CPATitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Error in saving the information", CPATitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Leaves through the Finally block, which restores the cursor and clears
                    ' WritableModule.
                    Exit Sub
                End If

            Else
                Exit Sub
            End If
        Catch ex As Exception
            ' Any exception, including the parse errors above, is logged and reported with the
            ' same message as a failed write.
            ErrorHandler.clsErrorHandler.LogError(ex) 'Log Error
            Cursor = Cursors.Default
            MessageBox.Show("Error in saving the information", CPATitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
            ' Clears the write target on every path out of the method, including the early exits.
            WritableModule = 0
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same existence check and confirmation as the configuration write, but sends only
    ''' the single reset value InVal, with no prior read of the module's configuration. Exceptions
    ''' are logged without a message box.
    ''' </summary>
    Private Sub WriteToModule_ResetConfig_StandardModbus_CPA(ByVal InVal As Byte)
        Dim blnUpdated As Boolean
        Dim clsCPAprotocol_SModbus As New clsCPA_StandardModbus
        blnUpdated = False

        Try
            'New Protocol
            WritableModule = SelectedDeviceNo

            If (_blnReadModBus(SelectedDeviceNo) = False) Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", CPATitle & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            clsCPAprotocol_SModbus.DeviceAddress = CInt(SelectedDeviceNo)
            Dim Result As DialogResult = MessageBox.Show("Do you wish to update with new values?", CPATitle & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            If Result = DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor
                btnWriteConfig.Enabled = False
                System.Threading.Thread.Sleep(1000)

                'For CPA Module
                WritableModule = SelectedDeviceNo
                ' InVal is the value built by ResetConfigurationForCPA, which decides its bit
                ' layout.
                blnUpdated = clsCPAprotocol_SModbus.WriteConfig_ResetInfo_StandardModbus_CPA(InVal)

                If blnUpdated Then
                    MessageBox.Show("Configuration Values are updated Successfully.", CPATitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Error in saving the information", CPATitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

            Else
                Exit Sub
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Log Error
            Me.Cursor = Cursors.Default
        Finally
            Me.Cursor = Cursors.Default
            WritableModule = 0
        End Try
    End Sub
    ''' <summary>
    ''' BinToDec
    ''' </summary>
    ''' <param name="BinVal">BinVal</param>
    ''' <returns>BinToDec</returns>
    ''' <remarks></remarks>
    Public Function B2D(ByVal BinVal As String) As String
        ' Weights each character by its position from the right, so character i from the right
        ' counts 2^i. E.g. "101" gives 1*1 + 0*2 + 1*4 = 5. An empty string gives 0. A non-digit
        ' character makes CInt throw, and digits above 1 are weighted as they stand. The Double
        ' total is returned as a String by implicit conversion.
        Dim i As Integer
        Dim PowVal As Integer
        Dim PowNum As Double
        Dim NewNum As Double
        PowVal = Len(BinVal)
        NewNum = 0 : PowNum = 0
        For i = 0 To PowVal - 1
            NewNum = CInt(Mid(BinVal, PowVal - i, 1))
            PowNum = PowNum + (NewNum * (2 ^ i))
        Next i
        Return PowNum
    End Function

    ''' <summary>
    ''' Builds an eight-character bit string, most significant bit first. Bit 7 is clear history,
    ''' bit 6 is remote reset, bits 5 to 3 are copied from characters 3 to 5 of strBumpStart, bit 2
    ''' is 0, bit 1 is bump start, and the last character of strBumpStart follows.
    ''' </summary>
    Private Function ORing(ByVal strBumpStart As String, Optional ByVal Flag As Integer = 0) As String
        Dim strSendCommand As String
        strSendCommand = ""
        Dim strTemp As String = ""
        If chkClearHistory.Checked Then
            strTemp = "1"
        Else
            strTemp = "0"
        End If

        If chkRemoteReset.Checked Then
            strTemp = strTemp & "1"
        Else
            strTemp = strTemp & "0"
        End If

        ' Characters 3 to 5 of strBumpStart are kept in place. E.g. with strBumpStart "00101101",
        ' clear history and bump start checked and remote reset clear, the result is "10101011". A
        ' shorter input makes Mid return fewer characters, so the result is shorter than eight.
        strTemp = strTemp & Mid(strBumpStart, 3, 3)

        strTemp = strTemp & "0"

        If chkBumpStart.Checked Then
            strTemp = strTemp & "1"
        Else
            strTemp = strTemp & "0"
        End If

        strTemp = strTemp & Mid(strBumpStart, 8, 1)
        strSendCommand = strTemp

        Return strSendCommand
    End Function
    ''' <summary>
    ''' Checks a configuration byte array by index and returns False at the first out-of-range
    ''' entry, moving focus to its text box. Bytes 15, 16, 18, 20 and 21 are checked only when their
    ''' check boxes are ticked, and the remaining checks run only after all of those pass. Reaching
    ''' the last check reads index 29, so the array then needs at least 30 elements.
    ''' </summary>
    Private Function Validate_CPA_Data(ByVal strConfig() As Byte) As Boolean
        Dim InVal As String
        Dim strSecondByte As String
        Dim dblDLT As Double
        Validate_CPA_Data = True

        ' Because of the ElseIf order, only the first failing field gets focus. VB's And does not
        ' short-circuit, so the byte is compared even when the box is unchecked.
        If (strConfig(15) < 2 Or strConfig(15) > 6) And chkHighDischargeLineTemperatureForCPA.Checked = True Then
            txtHighDischargeLineTemperatureForCPA.Focus()
            Validate_CPA_Data = False
        ElseIf (strConfig(16) < 2 Or strConfig(16) > 10) And chkSystemTrpForCPA.Checked = True Then
            Validate_CPA_Data = False
            txtSystemTripForCPA.Focus()
        ElseIf (strConfig(18) < 2 Or strConfig(18) > 10) And chkLockOutonLockRotorForCPA.Checked = True Then
            Validate_CPA_Data = False
            txtLockOutonLockRotorForCPA.Focus()
        ElseIf (strConfig(20) < 1 Or strConfig(20) > 10) And chkMissingPhaseForCPA.Checked = True Then
            Validate_CPA_Data = False
            txtMissingPhaseForCPA.Focus()
        ElseIf (strConfig(21) <> 1) And chkReversePhaseForCPA.Checked = True Then
            Validate_CPA_Data = False
            txtReversePhaseForCPA.Focus()
        Else
            ' Bytes 12 and 13 form a 16-bit value, high byte first. The high byte's hex has no
            ' padding but the low byte is padded to two digits, e.g. 0x00 and 0xC8 give "0" & "C8"
            ' = "0C8". That is 200, which passes the 170 to 280 range.
            InVal = Hex(strConfig(12))
            strSecondByte = Hex(strConfig(13))
            If Len(strSecondByte) < 2 Then strSecondByte = "0" & strSecondByte
            InVal = InVal & strSecondByte
            ' FormatNumber with one decimal turns 200 into "200.0", and CDbl reads it back for the
            ' range test.
            InVal = FormatNumber(HexToDec(InVal), 1)
            If CDbl(InVal) < 170 Or CDbl(InVal) > 280 Then
                Validate_CPA_Data = False
                txtDLTTripPoint.Focus()
            ElseIf (strConfig(14) < 10 Or strConfig(14) > 40) Then          'The value must be between 10 and 40...
                Validate_CPA_Data = False
                txtDLTWaittime.Focus()
            ElseIf (strConfig(27) < 60 Or strConfig(27) > 180) Then
                Validate_CPA_Data = False
                txtOpenCircuitAlarmDelayTime.Focus()
            ElseIf (strConfig(28) < 1 Or strConfig(28) > 150) Then
                Validate_CPA_Data = False
                txtMinONTime.Focus()
            ElseIf (strConfig(29) < 1 Or strConfig(29) > 150) Then
                Validate_CPA_Data = False
                txtMinOFFTime.Focus()
            Else

            End If
        End If
    End Function

    Public Function HexToDec(ByVal HexNum As String) As String
        Try
            ' Parses the text as base 16 into an Int64, returned as a String by implicit
            ' conversion, e.g. "0C8" gives "200". Text that does not parse returns Nothing instead
            ' of throwing.
            Return Convert.ToInt64(HexNum, 16)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Private Function Bin2Dec(ByVal Num As String) As Long

        Dim temp As String, i As Integer, total As Long = 0

        ' Counts i down from Len-1 to 0 while reading characters left to right, so the first
        ' character carries weight 2^(Len-1). E.g. "110" gives 4 + 2 + 0 = 6. Only "1" adds
        ' weight; any other character counts as 0, unlike B2D, where non-digits throw. An empty
        ' string skips the loop and gives 0.
        For i = Len(Num) - 1 To 0 Step -1

            temp = Mid(Num, Len(Num) - i, 1)

            total = total + IIf(temp = "1", (2 ^ i), 0)

        Next

        Bin2Dec = total

    End Function

    Private Sub chkLoggingEnable_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkLoggingEnable.CheckedChanged
        Try
            ' The device list is indexed by log ID, while the sheet below is indexed by device
            ' number minus one, so the same device is reached through two different numberings.
            Dim logId As Integer = ReturnDeviceLogID(SelectedDeviceNo)
            If chkLoggingEnable.Checked = True Then
                chkAutoSave.Visible = True
                lblAutoSave.Visible = True
                cmbAutoSaveInterval.Visible = True
                ' On the first enable for a device with no logging type chosen, the first type is
                ' selected and AutoLog is switched on. A device that is already logging keeps its
                ' settings.
                If Not lstCoreCPADevice(logId).CPA_Status.DataLoggingEnabled And rbtnLoggingType.SelectedIndex = -1 Then
                    rbtnLoggingType.SelectedIndex = 0
                    rbtnLoggingType.SelectedIndex = 0
                    lstCoreCPADevice(logId).CPA_Status.AutoLog = True
                End If

                ' Set before the scan below, so the current device counts when deciding whether
                ' the timer runs.
                lstCoreCPADevice(logId).CPA_Status.DataLoggingEnabled = True
                pnlLoggingData.Visible = True
                ' Sheet rows are sized to the stored row count plus one, e.g. DataLogRowNo 10
                ' gives 11 rows.
                FpDataLogging.Sheets(SelectedDeviceNo - 1).RowCount = lstCoreCPADevice(logId).CPA_Status.DataLogRowNo + 1
                MakeSheetsVisible(SelectedDeviceNo, logId)
                blnDataLoggingEnabled = True
            Else
                lstCoreCPADevice(logId).CPA_Status.DataLoggingEnabled = False
                'Disabling the logging info
                chkAutoSave.Visible = False
                lblAutoSave.Visible = False
                cmbAutoSaveInterval.Visible = False
                blnDataLoggingEnabled = False
            End If

            ' ORs the logging flag over every device. The timer runs at 100 ms while any device
            ' logs; when none do, it stops and a busy background worker is asked to cancel.
            Dim checkIfAnyDeviceToLog As Boolean = False
            For i As Integer = 0 To lstCoreCPADevice.Count - 1
                checkIfAnyDeviceToLog = checkIfAnyDeviceToLog Or lstCoreCPADevice(i).CPA_Status.DataLoggingEnabled
            Next
            If Not checkIfAnyDeviceToLog Then
                TimerForDataLogging.Enabled = False
                TimerForDataLogging.Stop()
                ' CancelAsync only sets CancellationPending; the worker has to check it in order
                ' to stop.
                If BackgroundWorkerForDataLogging.IsBusy Then
                    BackgroundWorkerForDataLogging.CancelAsync()
                End If
            Else
                TimerForDataLogging.Interval = 100
                TimerForDataLogging.Enabled = True
                TimerForDataLogging.Start()
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Log Error
        End Try
    End Sub

    Private Sub chkLoggingEnable_Click(sender As System.Object, e As System.EventArgs) Handles chkLoggingEnable.Click
    End Sub

    ''' <summary>
    ''' Right click handled
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtCurrentPath_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCurrentPath.MouseDown
        ' Assigning a new, empty ContextMenu on a right click leaves the path box with no menu
        ' items to show.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Cmenu As New ContextMenu
            Me.txtCurrentPath.ContextMenu = Cmenu
        End If
    End Sub
    ''' <summary>
    ''' Folder Browser clicking button - btnbrowse
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try

            ' Cancel leaves the current path untouched.
            Dim Result As DialogResult = FBDialog.ShowDialog
            If Result = DialogResult.Cancel Then
                Exit Sub
            End If
            Dim strCurrentpath As String = ""
            Dim strSFolderName As String = ""
            Dim strDirektory As String = ""

            strDirektory = FBDialog.SelectedPath
            'removing the trailing '\' char if it is available
            If (Mid(strDirektory, Len(strDirektory)) = "\") Then
                ' Strips one trailing backslash, e.g. a drive root "D:\" becomes "D:".
                strDirektory = Mid(strDirektory, 1, Len(strDirektory) - 1)
            End If
            If txtCurrentPath.Text <> FBDialog.SelectedPath Then
            End If
            ' The text box receives the stripped path, not the raw SelectedPath.
            txtCurrentPath.Text = strDirektory
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Log Error
        End Try
    End Sub
    Public Sub populateFpsGrid()
        Try
            ' Lays out a header row on the active sheet: 12 rows of height 15 and 2500 columns,
            ' with titles in row 0 for columns 1 to 13. The titles of columns 7 to 10 depend on
            ' the selected device's Phase, read through its log ID.
            With FpDataLogging.ActiveSheet

                .RowCount = 12
                .ColumnCount = 2500
                Dim i As Integer
                For i = 0 To 11
                    .SetRowHeight(i, 15)
                Next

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
                ' The device list is indexed here by log ID, not by device number. A
                ' Phase starting with "S" selects start/run labels; anything else selects T1/T3.
                Dim logId As Integer = ReturnDeviceLogID(SelectedDeviceNo)
                If Mid(lstCoreCPADevice(logId).CPA_Status.Phase, 1, 1) = "S" Then
                    .Cells(0, 7).Text = "CURRENT START"
                Else
                    .Cells(0, 7).Text = "CURRENT T1"
                End If
                .SetColumnWidth(8, 13)
                If Mid(lstCoreCPADevice(logId).CPA_Status.Phase.ToString, 1, 1) = "S" Then
                    .Cells(0, 8).Text = "CURRENT RUN"
                Else
                    .Cells(0, 8).Text = "CURRENT T3"
                End If
                .SetColumnWidth(9, 13)
                ' This text is replaced straight away by the If below, so the cell ends up with
                ' the START or T1 title; the same happens in column 10.
                .Cells(0, 9).Text = "CURRENT VALUES"
                If Mid(lstCoreCPADevice(logId).CPA_Status.Phase, 1, 1) = "S" Then
                    .Cells(0, 9).Text = "START CURRENT"
                Else
                    .Cells(0, 9).Text = "T1 CURRENT"
                End If
                .SetColumnWidth(10, 13)
                .Cells(0, 10).Text = "CURRENT VALUES"
                If Mid(lstCoreCPADevice(logId).CPA_Status.Phase, 1, 1) = "S" Then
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
            ErrorHandler.clsErrorHandler.LogError(ex) 'Log Error
        End Try
    End Sub
    Private Sub FormatDataLogGrid()
        Try
            ' Sets up the per-row log layout: 2500 rows, with titles in row 0 for columns 0 to 11,
            ' each with its own width.
            With FpDataLogging.ActiveSheet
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
            ErrorHandler.clsErrorHandler.LogError(ex) 'Log Error
        End Try
    End Sub
    Public Sub PopulateDataLoggingInfoInGrid()

        Try
            ' Acts only while blnDeviceRead is False; once the flag is set, later calls do nothing
            ' here.
            If blnDeviceRead = False Then
                Dim filePath As String = Application.StartupPath & "\Templates\DataLogging.xls"
                blnDeviceRead = True
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Log Error
        End Try
    End Sub
    Private Sub btnWriteConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnWriteConfig.Click
        Try
            ' Marks a write in progress; the Finally block clears it however the handler ends.
            WriteCommandInitialized = True
            'For New Protocol
            If StandardModbus Then
                ' StandardModbus is tested before ECTModbus, so if both flags are set the standard
                ' path is taken.
                If SelectedDevice = "CPA" Then
                    WriteToModule_StandardModbus_CPA()
                End If
            ElseIf ECTModbus Then
                'For Device Changing
                WritableModule = SelectedDeviceNo
                If SelectedDevice = "CPA" Then
                    ' The ECT path receives 999 and the confirmation text. WritableModule is set
                    ' around this call here, rather than inside a standard Modbus method.
                    WriteToModule_CPA(999, "Do you wish to update with new values?")
                    WritableModule = 0
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Log Error
        Finally
            WriteCommandInitialized = False
        End Try
    End Sub
    Private Sub btnWriteToModuleTrans_Click(sender As System.Object, e As System.EventArgs) Handles btnWriteToModuleTrans.Click
        Dim InVal As Single
        Dim Result As DialogResult
        Try
            WriteCommandInitialized = True
            'For Reset Configurations
            WritableModule = SelectedDeviceNo
            If SelectedDevice = "CPA" Then
                ' The reset value comes from the check boxes. Under standard Modbus this Single is
                ' narrowed to the Byte parameter of the reset write.
                InVal = ResetConfigurationForCPA()
                If StandardModbus Then
                    WriteToModule_ResetConfig_StandardModbus_CPA(InVal)
                ElseIf ECTModbus Then
                    WriteToModule_CPA(InVal, "Are you sure you want to continue update operation?")
                End If
            End If

            ' Reached only when no exception was thrown. The write target, the remote reset and
            ' clear history boxes, and blnEditBaudRate are reset after either protocol path,
            ' whether or not the write succeeded.
            WritableModule = 0
            chkRemoteReset.Checked = False
            chkClearHistory.Checked = False
            blnEditBaudRate = False

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Log Error
        Finally
            WriteCommandInitialized = False
        End Try
    End Sub
    ''' <summary>
    ''' Builds a bit string, most significant first: clear history, remote reset, 0, baud rate, 0,
    ''' bump start, 0, 0, then converts it with B2D. E.g. clear history and remote reset checked at
    ''' 19200 baud without bump start gives "11010000" = 128 + 64 + 16 = 208.
    ''' </summary>
    Private Function ResetConfigurationForCPA() As Integer
        Dim InVal As Integer = 0
        Dim strSendCommand As String = ""
        Try
            If chkClearHistory.Checked Then
                strSendCommand = "1"
            Else
                strSendCommand = "0"
            End If
            If chkRemoteReset.Checked Then
                strSendCommand = strSendCommand & "1"
            Else
                strSendCommand = strSendCommand & "0"
            End If
            strSendCommand = strSendCommand & "0"
            ' The baud bit is 1 for the first option (or a port at 19200) and 0 for the second
            ' option (or 9600). If no case matches, nothing is appended and the string has seven
            ' characters, so the later bits move one place lower.
            If chkSetBaudRate.Checked = True Then
                If rdoBaudRate.SelectedIndex = 0 Then
                    strSendCommand = strSendCommand & "1"
                ElseIf rdoBaudRate.SelectedIndex = 1 Then
                    strSendCommand = strSendCommand & "0"
                End If
            Else
                If PortCommunication1.BaudRate = 19200 Then
                    strSendCommand = strSendCommand & "1"
                ElseIf PortCommunication1.BaudRate = 9600 Then
                    strSendCommand = strSendCommand & "0"
                End If
            End If
            strSendCommand = strSendCommand & "0"
            If chkBumpStart.Checked Then
                strSendCommand = strSendCommand & "1"
            Else
                strSendCommand = strSendCommand & "0"
            End If
            strSendCommand = strSendCommand & "0"
            strSendCommand = strSendCommand & "0"
            InVal = B2D(strSendCommand)
        Catch ex As Exception
            ' On an exception the returned value is whatever InVal held, which is 0 if B2D did not
            ' finish.
            Return InVal
        End Try
        Return InVal
    End Function
    Private Sub picAEB_MouseHover(sender As Object, e As System.EventArgs) Handles picAEB.MouseHover
        ' Shows the hand cursor while hovering over the picture; MouseLeave restores the default.
        Me.Cursor = Windows.Forms.Cursors.Hand
    End Sub

    Private Sub picAEB_MouseLeave(sender As Object, e As System.EventArgs) Handles picAEB.MouseLeave
        Me.Cursor = Windows.Forms.Cursors.Default

    End Sub
End Class
