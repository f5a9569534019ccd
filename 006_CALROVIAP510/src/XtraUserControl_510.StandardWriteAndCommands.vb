' Writes P510 configuration and command bytes to a module, sets up the data-logging grids, and
' keeps related check boxes and text boxes in step. The write buttons choose a path from the
' class-level StandardModbus and ECTModbus flags. Around each write they set
' WriteCommandInitialized and WritableModule, then clear them in Finally blocks. The standard
' Modbus write reads the module's config block, fills a clsP510_Config from the text boxes, then
' fills and writes the device structure in that order. The ECT path passes a command byte to
' WriteToModule, and helpers build such bytes from check boxes as MSB-first bit strings converted
' by B2D.
Imports CALROVIA
Imports CALROVIA.ECT_Modbus
Imports CALROVIA.P510.MODBUS_PROTOCOL_CONSTANTS
Imports CALROVIA.P510.Device_CommandConstants
Imports System
Imports System.Threading
Imports System.Net.Sockets
Imports System.ComponentModel
Imports System.IO.Ports
Imports ECTSerialPortComm.ECTSerialPortComm
Imports System.Threading.Thread
Imports System.Math
Imports ErrorHandler
Imports FarPoint.Excel
Imports CALROVIA.P510.MultiThreading
Imports System.Reflection


Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    '************************************************************************************************************************************************************
    'Purpose                : Writing configuration data to the Module using standard Modbus
    'Parameters             : Nil
    'Return                 : Nil
    '*************************************************************************************************************************************************************

    Private Sub WriteToModule_StandardModbus_P510()
        Dim DialogResult As DialogResult
        Dim blnCommandSendFlag As Boolean = False            'Indicates the status of writing a command to the Module.
        Dim blnConfigrationSaved As Boolean = False
        Dim blnModuleAndLockoutInfoSaved As Boolean = False
        Dim FunctionCode As Integer
        Dim StartAddress As Integer
        Dim Quantity As Integer
        Dim DataLengthBytes1 As Integer
        Dim DataLengthBytes2 As Integer

        ' Inside this method the local object StandardModbus hides the class-level Boolean of the
        ' same name, so every StandardModbus reference below means this clsP510_StandardModbus
        ' instance.
        Dim StandardModbus As New clsP510_StandardModbus
        Dim P510 As New clsP510
        Dim ConfigData As New clsP510_Config

        Try
            WritableModule = SelectedDeviceNo 'Writable module, so that backgroundworker will not read parameters of selected module
            ' If the module is not marked readable, the method exits early. The Finally block
            ' still runs, so the cursor and WritableModule are reset.
            If Not _blnReadModBus(SelectedDeviceNo) Then
                MessageBox.Show("Operation cannot be performed as Module does not Exist!", P510Title & " - " & Format(SelectedDeviceNo, "00"),
                                    MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            StandardModbus.DeviceAddress = SelectedDeviceNo

            DialogResult = MessageBox.Show("Do you wish to update with new values?", P510Title & " - " & Format(SelectedDeviceNo, "00"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            ' MessageBox returns DialogResult.Yes, and its numeric value equals MsgBoxResult.Yes,
            ' so this comparison detects the Yes button.
            If DialogResult = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                btnWriteConfig.Enabled = False
                ' Blocks the UI thread for one second before the module is contacted.
                Thread.Sleep(1000)


                WritableModule = SelectedDeviceNo
                ' Its result gates the structure fill at the If blnCommandSendFlag test. A failed
                ' read leaves blnConfigrationSaved False, so the write is skipped and the error
                ' message is shown.
                blnCommandSendFlag = StandardModbus.ReadConfig_ModuleAndLockOutInfo_StandardModbus_P510("") 'Getting the Command to be written in the EEROM.


                'load Module and Lock Out info Data
                ConfigData.DLTWaitTime = Single.Parse(txtDLTWaittime.Text)                 'Config 3
                ConfigData.OpenCircuitWarningDelayTime = CSng(txtOpenCircuitAlarmDelayTime.Text) 'Config 6
                ConfigData.ShortCycling = Single.Parse(txtShortCycling.Text)               'Config 7
                ' Trip and reset points are stored as Fahrenheit x 100 + 7000. For example, 200 °F
                ' becomes 200*100+7000 = 27000. Celsius text is first passed through
                ' ConvertToFarenheit. If the label shows neither unit, both properties keep the
                ' values of a new clsP510_Config.
                If lblThermisterTemp.Text.Contains("° C") Then
                    'Config 4
                    If txtDLTTripPoint.Text.Trim <> "" Then
                        ' A blank field in the Celsius branch leaves the property unassigned
                        ' instead of throwing.
                        ConfigData.DLTTripPoint = (((Single.Parse(ConvertToFarenheit(txtDLTTripPoint.Text))) * 100) + 7000) 'Config 5
                    End If
                    'Config 5
                    If txtDLTSetPoint.Text.Trim <> "" Then
                        ' The set-point text box feeds DLTResetTime with the same x100 + 7000
                        ' encoding.
                        ConfigData.DLTResetTime = (((Single.Parse(ConvertToFarenheit(txtDLTSetPoint.Text))) * 100) + 7000) 'Config2

                    End If
                ElseIf lblThermisterTemp.Text.Contains("° F") Then
                    'Config 4
                    ConfigData.DLTTripPoint = ((Single.Parse(txtDLTTripPoint.Text)) * 100) + 7000 'Config 5
                    'Config 5
                    ConfigData.DLTResetTime = ((Single.Parse(txtDLTSetPoint.Text)) * 100) + 7000 'Config2
                End If

                'Config 8
                ConfigData.HighDischargeLineTemp = IIf(txtHighDischargeLineTemperature.Text = "DISABLED", 255, txtHighDischargeLineTemperature.Text)
                'Config 9
                ConfigData.MissingPhase = IIf(txtMissingPhase.Text = "DISABLED", 255, txtMissingPhase.Text)

                'Config 10
                ConfigData.LockOutonLockRotor = IIf(txtLockOutonLockRotor.Text = "DISABLED", 255, txtLockOutonLockRotor.Text)

                'Config 11
                ConfigData.ReversePhase = IIf(txtReversePhase.Text = "DISABLED", 255, txtReversePhase.Text)

                'and corresponding bool flag values
                ConfigData.EnableHighDischargeTemperatureForP510 = chkHighDischargeLineTemperature.Checked
                ConfigData.EnableLockedRotorForP510 = chkLockOutonLockRotor.Checked
                ConfigData.EnableMissingPhaseForP510 = chkMissingPhase.Checked
                ConfigData.EnableReversePhaseForP510 = chkReversePhase.Checked


                If blnCommandSendFlag Then
                    blnConfigrationSaved = StandardModbus.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_P510(ConfigData)   'Getting the Configuration Values from the User Interface.
                End If

                ' The write runs only when the structure was filled. Success is reported only
                ' when both the fill and the write succeed.
                blnModuleAndLockoutInfoSaved = blnConfigrationSaved AndAlso StandardModbus.Write_Config_ModuleAndLockOutInfo_StandardModbus_P510() 'Writing the Configuration data to the EEROM of the Module.
                If blnModuleAndLockoutInfoSaved Then
                    MessageBox.Show("Configuration Values are updated Successfully.", P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Error in saving the information", P510Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Leaves without further steps. The Finally block still restores the cursor
                    ' and clears WritableModule.
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ' Errors are only logged. The cursor is restored and the write button is re-enabled so
            ' the user can retry.
            clsErrorHandler.LogError(ex)
            Me.Cursor = Cursors.Default
            btnWriteConfig.Enabled = True
        Finally
            Me.Cursor = Cursors.Default
            ' Assigning Nothing resets WritableModule to its type's default value.
            WritableModule = Nothing

        End Try

    End Sub

    '****************  END OF FUNCTION *******************


    Public Function B2D(ByVal BinVal As String) As String

        ' Walks the string from its rightmost character, adding digit x 2^i. For "1010" that gives
        ' 0 + 2 + 0 + 8 = 10. An empty string yields "0", and any non-digit character makes CInt
        ' throw. The Double result is returned as a String.
        Dim DecVal As Double = 0 ' the deciaml value
        Dim BitVal As Integer  ' a bit value *BV
        Dim i As Integer ' a loop counter

        ' analyze the binary string using the loop counter
        ' and convert it to an integer that is added to
        ' the deciaml value

        For i = 0 To Len(BinVal) - 1
            BitVal = CInt(Mid(BinVal, Len(BinVal) - i, 1))
            DecVal = DecVal + BitVal * 2 ^ i
        Next i
        ' return the formatted deciaml string
        B2D = DecVal
    End Function
    ''' <summary>
    ''' Builds a bit string: character 1 is Clear History, character 2 is Remote Reset, then
    ''' characters 3-5 of the input, a literal "0", the Bump Start bit, and input characters 7 and
    ''' 8. Input "00101011" with only Clear History checked gives "101010011". An 8-character input
    ''' therefore yields 9 characters. A shorter input makes Mid return empty pieces.
    ''' </summary>
    Private Function ORing(ByVal strBumpStart As String, Optional ByVal Flag As Integer = 0) As String
        Dim strVal As String = ""
        Dim StrReturn As String

        If chkClearHistory.Checked = True Then
            StrReturn = "1"
        Else
            StrReturn = "0"
        End If


        If chkRemoteReset.Checked = True Then
            StrReturn = StrReturn & "1"
        Else
            StrReturn = StrReturn & "0"
        End If

        StrReturn = StrReturn & Mid(strBumpStart, 3, 3)

        StrReturn = StrReturn & "0"

        If chkBumpStart.Checked = True Then
            StrReturn = StrReturn & "1"
        Else
            StrReturn = StrReturn & "0"
        End If
        StrReturn = StrReturn & Mid(strBumpStart, 7, 1)


        StrReturn = StrReturn & Mid(strBumpStart, 8, 1)


        strVal = StrReturn


        ORing = strVal
    End Function
    '    VALIDATION CODES
    '*******************************************************************************
    '*Purpose : Function for validating the data entered in the text box.
    '*Parameters : strConfig -> Configuration bytes.
    '*Return : blnFlag -> True(If data entered are valid),False(If data are invalid.)
    '*
    '*******************************************************************************
    Private Function Validate_P510_Data(ByVal strConfig() As Byte) As Boolean
        ' Checks run in a fixed order, and only the first failing field gets focus. strConfig must
        ' hold at least 23 bytes, or indexing throws. The limits are: byte 15 in 2..6, byte 18 in
        ' 1..10, byte 19 = 1, and byte 17 in 2..10, each checked only while its check box is
        ' ticked. Byte 22 must always be in 90..180.
        Dim blnFlag As Boolean = True
        Dim AlteLRA As Single
        Dim strAlteLRA As String
        Dim strLockOutOnLockRotor As String


        If ((strConfig(15) < 2) Or (strConfig(15) > 6)) And (chkHighDischargeLineTemperature.Checked = True) Then
            txtHighDischargeLineTemperature.Focus()
            blnFlag = False
        ElseIf ((strConfig(18) < 1) Or (strConfig(18) > 10)) And (chkMissingPhase.Checked = True) Then
            blnFlag = False
            txtMissingPhase.Focus()
        ElseIf ((strConfig(19) <> 1)) And (chkReversePhase.Checked = True) Then
            blnFlag = False
            txtReversePhase.Focus()
        ElseIf ((strConfig(17) < 2) Or (strConfig(17) > 10)) And (chkLockOutonLockRotor.Checked = True) Then
            blnFlag = False
            txtLockOutonLockRotor.Focus()
        ElseIf (strConfig(22) < 90 Or (strConfig(22) > 180)) Then
            blnFlag = False
            txtOpenCircuitAlarmDelayTime.Focus()
        Else
            '**************** DLT Trip Point ****************
            strAlteLRA = Hex(strConfig(10))
            strLockOutOnLockRotor = Hex(strConfig(11))
            If Len(strLockOutOnLockRotor) < 2 Then
                strLockOutOnLockRotor = "0" + strLockOutOnLockRotor
            End If

            strAlteLRA = strAlteLRA & strLockOutOnLockRotor
            strAlteLRA = FormatNumber(((HexToDec(strAlteLRA)) / 100) - 70, 1)
            ' strAlteLRA is a String, so VB converts it to a number for these comparisons.
            If (strAlteLRA < 170 Or strAlteLRA > 286) Then
                blnFlag = False
                txtDLTTripPoint.Focus()
            ElseIf (strConfig(14) < 10 Or strConfig(14) > 40) Then
                blnFlag = False
                txtDLTWaittime.Focus()
            Else
                ' Byte 16 is doubled before the range test, so it passes only when it lies between
                ' 1 and 240.
                AlteLRA = strConfig(16) * 2
                If (AlteLRA < 2 Or AlteLRA > 480) Then
                    blnFlag = False
                    txtShortCycling.Focus()
                End If
            End If
        End If


        Return blnFlag
    End Function

    Public Function HexToDec(ByVal HexNum As String) As String
        Try
            ' Parses the text as base-16 Int64 and returns it as a String. Empty or invalid hex
            ' throws inside the Try block, and the function returns Nothing.
            Return Convert.ToInt64(HexNum, 16)
        Catch ex As Exception
            ' return null here or whatever you want to do in the case of
            ' a bad conversion
            Return Nothing
        End Try
    End Function

    Private Function Bin2Dec(ByVal Num As String) As Long
        Dim iCount As Integer
        Dim sTmp As String
        Dim lReturn As Long

        ' Reads the string left to right, giving the leftmost character weight 2^(len-1). Only "1"
        ' adds to the total, so "101" gives 4 + 0 + 1 = 5. Any other character counts as 0 rather
        ' than throwing, which differs from B2D.
        For iCount = Len(Num) - 1 To 0 Step -1
            sTmp = Mid(Num, Len(Num) - iCount, 1)
            lReturn = IIf(sTmp = "1", lReturn + 2 ^ iCount, lReturn)
        Next
        Bin2Dec = lReturn
    End Function

    Private Sub chkLoggingEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoggingEnable.CheckedChanged
        Dim blnAnyLoggingEnabled As Boolean
        Dim iCount As Integer
        Dim iDeviceLogID As Integer
        Try
            ' The logging state lives per device in lstCoreP510Device at the index returned for
            ' the selected device number.
            iDeviceLogID = ReturnDeviceLogID(SelectedDeviceNo)
            'Start logging in to excel sheet when it is checked
            If (chkLoggingEnable.Checked = True) Then
                chkAutoSave.Visible = True
                lblAutoSave.Visible = True
                cmbAutoSaveInterval.Visible = True
                ' On the first enable with no logging type chosen, the first option is selected
                ' and AutoLog is switched on.
                If lstCoreP510Device(iDeviceLogID).P510_Status.DataLoggingEnabled = False And rbtnLoggingType.SelectedIndex = -1 Then
                    rbtnLoggingType.SelectedIndex = 0
                    lstCoreP510Device(iDeviceLogID).P510_Status.AutoLog = True

                End If

                lstCoreP510Device(iDeviceLogID).P510_Status.DataLoggingEnabled = True
                pnlLoggingData.Visible = True
                ' Sheets are indexed from 0 while device numbers start at 1. The row count is one
                ' more than the device's current log row number.
                FpDataLogging.Sheets(SelectedDeviceNo - 1).RowCount = lstCoreP510Device(iDeviceLogID).P510_Status.DataLogRowNo + 1
                MakeSheetsVisible(SelectedDeviceNo, iDeviceLogID)
                blnDataLoggingEnabled = True
            Else
                'End logging in to excel sheet when it is unchecked
                lstCoreP510Device(iDeviceLogID).P510_Status.DataLoggingEnabled = False
                lblAutoSave.Visible = False
                cmbAutoSaveInterval.Visible = False
                blnDataLoggingEnabled = False
            End If

            blnAnyLoggingEnabled = False
            ' ORs the flag over every device, so a single enabled device keeps the shared timer
            ' running. An empty list leaves the flag False and stops logging.
            For iCount = 0 To lstCoreP510Device.Count - 1
                blnAnyLoggingEnabled = blnAnyLoggingEnabled Or lstCoreP510Device(iCount).P510_Status.DataLoggingEnabled
            Next iCount

            If blnAnyLoggingEnabled = False Then
                TimerForDataLogging.Enabled = False
                TimerForDataLogging.Stop()
                If BackgroundWorkerForDataLogging.IsBusy Then
                    BackgroundWorkerForDataLogging.CancelAsync()
                End If
            Else
                ' The shared timer ticks every 100 ms while any device is logging.
                TimerForDataLogging.Interval = 100
                TimerForDataLogging.Enabled = True
                TimerForDataLogging.Start()
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub chkLoggingEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoggingEnable.Click

    End Sub

    Private Sub txtCurrentPath_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCurrentPath.MouseDown
        ' Assigning an empty ContextMenu on right mouse-down replaces the text box's default edit
        ' menu, so the right-click menu has no items.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim menu As New ContextMenu()
            txtCurrentPath.ContextMenu = menu
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dr As DialogResult
        Dim strPath As String
        Dim strBasePath As String
        Dim strCurrentPath As String
        Dim strFBDialogPath As String

        Try
            dr = FBDialog.ShowDialog
            ' Cancel leaves txtCurrentPath unchanged.
            If dr = Windows.Forms.DialogResult.Cancel Then Exit Sub
            strPath = ""
            strBasePath = ""
            strCurrentPath = ""
            strFBDialogPath = FBDialog.SelectedPath

            ' Removes one trailing backslash, so a selected drive root such as "C:\" is stored as
            ' "C:".
            If Mid(strFBDialogPath, Len(strFBDialogPath)) = "\" Then
                strFBDialogPath = Mid(strFBDialogPath, 1, Len(strFBDialogPath) - 1)
            End If
            If txtCurrentPath.Text <> FBDialog.SelectedPath Then
            End If
            txtCurrentPath.Text = strFBDialogPath
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Public Sub populateFpsGrid()
        Dim row As Integer
        Dim col As Integer
        Dim iDeviceLogID As Integer
        Try
            ' Writes headers into row 0 of the active sheet. Column labels for the two current
            ' readings depend on whether the device's Phase text starts with "S".
            iDeviceLogID = ReturnDeviceLogID(SelectedDeviceNo)
            With FpDataLogging.ActiveSheet
                .RowCount = 12
                .ColumnCount = 2500
                'Set All the Rows to Height 15
                For row = 0 To 11
                    .SetRowHeight(row, 15)
                Next
                'Set the Cell Values
                .Cells(0, 1).Text = "MM:DD:YYYY"
                .SetColumnWidth(1, 10)
                'Merge 2 Columns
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
                If Mid(lstCoreP510Device(iDeviceLogID).P510_Status.Phase, 1, 1) = "S" Then
                    .Cells(0, 7).Text = "CURRENT START"
                Else
                    .Cells(0, 7).Text = "CURRENT T1"
                End If

                .SetColumnWidth(8, 13)
                If Mid(lstCoreP510Device(iDeviceLogID).P510_Status.Phase.ToString, 1, 1) = "S" Then
                    .Cells(0, 8).Text = "CURRENT RUN"
                Else
                    .Cells(0, 8).Text = "CURRENT T3"
                End If

                .SetColumnWidth(9, 13)
                ' This text is replaced at once by the phase-dependent label below. The same
                ' happens for column 10.
                .Cells(0, 9).Text = "CURRENT VALUES"
                If Mid(lstCoreP510Device(iDeviceLogID).P510_Status.Phase, 1, 1) = "S" Then
                    .Cells(0, 9).Text = "START CURRENT"
                Else
                    .Cells(0, 9).Text = "T1 CURRENT"
                End If

                .SetColumnWidth(10, 13)
                .Cells(0, 10).Text = "CURRENT VALUES"
                If Mid(lstCoreP510Device(iDeviceLogID).P510_Status.Phase, 1, 1) = "S" Then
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
        Dim column As Integer
        Dim row As Integer
        Try
            With FpDataLogging.ActiveSheet
                ' Row 0 holds the abbreviated headers for columns 0 to 11, and the remaining rows
                ' up to 2500 are for logged samples.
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
        Dim strModuleInfo As String
        Dim strFileLocation As String
        Dim cnt As Integer
        Try

            ' Runs its body only while blnDeviceRead is False. It builds the template path under
            ' the application's startup folder and sets the flag, so later calls do nothing until
            ' the flag is cleared.
            If Not blnDeviceRead Then

                strFileLocation = Application.StartupPath & "\Templates\" & "DataLogging.xls"
                blnDeviceRead = True
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    '***************************************************************************************************************************************
    '*Purpose                : Allow writing of Commands to the Module, If there is no other stuff is been written into the Module.
    '*Parameters             :  1. Nil  
    '*Return                 : Nil
    '*Subs/Functions Called  : Nil
    '***************************************************************************************************************************************


    Private Sub btnWriteConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteConfig.Click
        ' The flag is raised for the whole write and lowered in Finally, even when the write
        ' throws.
        WriteCommandInitialized = True
        Try
            If StandardModbus Then
                If SelectedDevice = "P510" Then
                    WriteToModule_StandardModbus_P510()
                End If
            ElseIf ECTModbus Then
                WritableModule = SelectedDeviceNo

                If SelectedDevice = "P510" Then
                    ' On the ECT path the config write is requested with command value 0.
                    WriteToModule(0, "Do you wish to update with new values?")
                    WritableModule = 0
                End If
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)

        Finally

            WriteCommandInitialized = False
        End Try

    End Sub
    '**************************    END OF CODE    ***************************************


    '******************************************************************************
    '*Purpose : Transfer data to Module...
    '*Parameters :  Nil  
    '*Return : Nil
    '*Functions/subs Called : Nil
    '*******************************************************************************
    Private Sub btnWriteToModuleTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteToModuleTrans.Click
        Try
            WriteCommandInitialized = True
            WritableModule = SelectedDeviceNo

            ' Nothing is sent when neither box is ticked.
            If SelectedDevice = "P510" Then
                If StandardModbus Then
                    'P510 Standard modbus has no transient screen
                ElseIf ECTModbus Then
                    If chkRemoteReset.Checked = True And chkClearHistory.Checked = True Then
                        ' The command values are bit weights: Clear History is 128, Remote Reset
                        ' is 64, and both together are 128 + 64 = 192.
                        WriteToModule(192, "Are you sure you want to perform ""Clear History""and"" Remote Reset"" operation?")

                    ElseIf chkClearHistory.Checked = True Then
                        WriteToModule(128, "Are you sure you want to perform ""Clear History"" operation?")

                    ElseIf chkRemoteReset.Checked = True Then
                        WriteToModule(64, "Are you sure you want to perform ""Remote Reset"" operation?")
                    End If
                End If

            End If

            WritableModule = Nothing           'Resetting the writable module.


            ' Both boxes are cleared after the attempt, whatever the user answered in the prompt.
            chkRemoteReset.Checked = False
            chkClearHistory.Checked = False
            blnEditBaudRate = False

        Catch ex As Exception
            clsErrorHandler.LogError(ex)

        Finally
            WriteCommandInitialized = False
        End Try
    End Sub

    ''' <summary>
    ''' Builds an MSB-first 8-bit string: Clear History (128), Remote Reset (64), 0, 19200 baud
    ''' (16), 0, Bump Start (4), 0, 0. With Clear History, 19200 and Bump Start set, "10010100" =
    ''' 128 + 16 + 4 = 148. Any exception returns 0.
    ''' </summary>
    Private Function ResetConfigurationForCPA() As Integer
        Dim intCommandFlag As Integer = 0
        Dim strCommand As String = ""
        Dim ReturnValue As Integer
        Try
            If chkClearHistory.Checked = True Then
                strCommand = "1"
            Else
                strCommand = "0"
            End If


            If chkRemoteReset.Checked = True Then
                strCommand = strCommand & "1"
            Else
                strCommand = strCommand & "0"
            End If

            strCommand = strCommand & "0"

            ' Any baud but 19200 (9600, another rate, or no radio selection) adds a 0.
            If chkSetBaudRate.Checked Then
                If rdoBaudRate.SelectedIndex = 0 Then
                    strCommand = strCommand & "1"
                Else
                    strCommand = strCommand & "0"
                End If
            Else
                ' Without an explicit baud choice, the bit follows the port's current rate.
                If PortCommunication1.BaudRate = 19200 Then
                    strCommand = strCommand & "1"
                Else
                    strCommand = strCommand & "0"
                End If
            End If

            strCommand = strCommand & "0"

            If chkBumpStart.Checked = True Then
                strCommand = strCommand & "1"
            Else
                strCommand = strCommand & "0"
            End If
            strCommand = strCommand & "0"
            strCommand = strCommand & "0"

            ' B2D returns a String, which is converted implicitly to the Integer result.
            ReturnValue = B2D(strCommand)
        Catch ex As Exception
            Return intCommandFlag
        End Try
        Return ReturnValue
    End Function

    '*******************************************************************************************
    '*Purpose : To disable the High Discharge Line Temperature Text Box depending on the 
    '*          High Discharge Line Temperature Check Box value
    '*Parameters : Nil
    '*Return : Nil
    '*Functions/subs Called : Nil
    '*******************************************************************************************
    Private Sub chkHighDischargeLineTemperature_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHighDischargeLineTemperature.CheckedChanged
        If SelectedDevice = "P510" Then
            ' For P510 the text box is enabled only while its check box is ticked.
            txtHighDischargeLineTemperature.Enabled = chkHighDischargeLineTemperature.Checked
            If chkHighDischargeLineTemperature.Checked = True Then
                ' An empty or "0" field is refilled from the stored config of the device whose
                ' DeviceID matches the selected number. If several rows match, the last one wins.
                ' CByte throws if either number is above 255.
                If txtHighDischargeLineTemperature.Text.Trim = "" Or txtHighDischargeLineTemperature.Text.Trim = "0" Then
                    For iRow As Integer = 0 To lstCoreP510Device.Count - 1
                        If CByte(lstCoreP510Device(iRow).P510_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                            txtHighDischargeLineTemperature.Text = lstCoreP510Device(iRow).P510_Config.HighDischargeLineTemp
                        End If
                    Next
                End If
            Else
                ' Unchecking writes "0". The config write then sends 0, not the 255 used for
                ' "DISABLED", and validation skips this field's range check.
                txtHighDischargeLineTemperature.Text = 0
            End If
            '*************************************************************************************************
            '07/09/2011: CPA And all other devices need to access text box when unchecked. So always
            '            enable textboxes.
            '*************************************************************************************************
        ElseIf SelectedDevice = "CPA" Then

        End If
    End Sub

    '*******************************************************************************************
    '*Purpose : To disable the Missing Phase Text Box depending on the Missing Phase Check Box
    '         : value
    '*Parameters : Nil
    '*Return : Nil
    '*Functions/subs Called : Nil
    '*******************************************************************************************
    Private Sub chkMissingPhase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMissingPhase.CheckedChanged
        If SelectedDevice = "P510" Then
            ' Behaves like the High Discharge Line Temperature handler: it refills from the
            ' matching device's stored MissingPhase when the field is empty or "0", and writes "0"
            ' when the box is unchecked.
            txtMissingPhase.Enabled = chkMissingPhase.Checked
            If chkMissingPhase.Checked = True Then
                If txtMissingPhase.Text.Trim = "" Or txtMissingPhase.Text.Trim = "0" Then
                    For iRow As Integer = 0 To lstCoreP510Device.Count - 1
                        If CByte(lstCoreP510Device(iRow).P510_Status.DeviceID) = CByte(SelectedDeviceNo) Then
                            txtMissingPhase.Text = lstCoreP510Device(iRow).P510_Config.MissingPhase
                        End If
                    Next
                End If
            Else
                txtMissingPhase.Text = 0
            End If
            '*************************************************************************************************
            '07/09/2011: CPA And all other devices need to access text box when unchecked. So always
            '            enable textboxes.
            '*************************************************************************************************
        ElseIf SelectedDevice = "CPA" Then

        End If
    End Sub

End Class
