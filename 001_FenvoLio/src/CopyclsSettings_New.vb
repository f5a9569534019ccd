Imports System
Imports System.IO
Imports System.Threading.Thread
Imports Microsoft.VisualBasic.ControlChars
Imports PCI.ComLib
Imports System.Data.OleDb
Imports System.Net.Mail
Imports ErrorHandler.clsErrorHandler
Imports Microsoft.VisualBasic
Imports DevExpress.XtraEditors
Imports FenvoLio.mdlCommon

#Region "simplified settings"
Public Class CopyclsSettings_New
#Region "Public Function"

    Public Sub CheckForCommError()
        Dim blnCommError As Boolean
        Try
            If bytScannedDevice Is Nothing Then Exit Sub
            Dim i As Integer
            For i = 0 To UBound(bytScannedDevice)
                ' The loop stops at the first scanned device whose read fails, so later devices
                ' are not read in that pass.
                If Not CBool(_blnReadModBus(bytScannedDevice(i))) Then
                    blnCommError = True
                    Exit For
                End If
            Next
            If Not blnCommError Then
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This function loads a default settings.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadDefault_P470()
        Try
            With XtraFinalMainMenuForm
                .uctrlAppConfig.Visible = False
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This function loads a default settings.
    ''' It calls a LoadDefault_P470 function to load some default
    ''' settings.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadDefaults()
        LoadDefault_P470()
        Try
            With XtraFinalMainMenuForm
                .uctrlAppConfig.Visible = False
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This function calls a DisplaySettings function
    ''' It displays mostly application settings.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DisplaySettings()
        Try
            With XtraFinalMainMenuForm
                ' From here on, cross-thread access to controls no longer throws.
                Control.CheckForIllegalCrossThreadCalls = False
                ' UserType is reset to 0 in the registry every time settings are displayed.
                SaveSetting("P55", "UserInformation", "UserType", 0)
                
                OldResolutionX = Screen.PrimaryScreen.Bounds.Width
                OldResolutionY = Screen.PrimaryScreen.Bounds.Height
                Call SetToolTip()
                objSettings.LoadDefaults()

               
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This sub routine displays active alarms
    ''' to the user when application is start.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetToolTip()
        Try
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This sub routine stopes the timer for troubleShooting setting
    ''' for manual set up and common set up
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CommanConfigSelected()

        Try
            With XtraFinalMainMenuForm
                If .blnTroubleShootingVisible = True Then
                    .blnTroubleShootingVisible = False
                End If
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    '''<summary>
    '''This function checks whether the mail has to be sent again. 
    '''This is applicable only when the device shows a communication error
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub MailSendRetry()

        Try
            If Not blnMailSend = IsMailSend.SENT And Not blnMailSend = IsMailSend.SENDING And Not blnMailSend = IsMailSend.CANCEL Then
                Try
                    ' A missing registry value gives "", so CInt throws and the state becomes
                    ' CANCEL. No mail is then sent.
                    blnMailSend = CInt(GetSetting("P55", "RegInfo", "MailSend", ""))
                Catch ex As Exception
                    blnMailSend = IsMailSend.CANCEL
                End Try

                'Check for send definition for different Enumeration
                If blnMailSend = IsMailSend.NOT_SENT Then
                    CheckInetConnection()
                    If Not CheckInetConnection() Then Exit Sub
                    Call GetMailDetails()
                    Call SendMail()
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This sub Disables the start and stop button
    ''' and stop the communication with Modules.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AutoScanningofCPAModules()
        Try
            With XtraFinalMainMenuForm
                .tmrCountDown.Enabled = True
                .Cursor = Cursors.WaitCursor
                Try
                    .blnAutoScanningFinished = True
                    .blnAutoScanDevice = False ' make false to start count down timer 
                    .boolDoneCntDn = False
                Catch ex As Exception
                    blnManualScan = False
                End Try
                .Cursor = Cursors.Default
                If Not (IsNothing(bytScannedDevice)) Then
                End If
            End With
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub
    ''' <summary>
    '''This function Reads the settings for the PC210 from
    ''' from a file
    ''' </summary>
    ''' <returns>True/False</returns>
    ''' <remarks></remarks>
    Public Function ReadDataFromDeviceID() As Boolean

        Dim blnStatusUpdate As Boolean = False
        Dim strFileContent As String = Nothing
        Dim csrReadFile As New OpenFileDialog()
        Dim strGetFilePath As String
        Dim blnReadFailed As Boolean = False
        Try
            csrReadFile.Title = "Select Network Configuration File"
            csrReadFile.Filter = "(*.ini)|*.ini"
            ' If the dialog is cancelled, FileName is blank, so nothing is read and the function
            ' returns False. The flags below and ModuleFound are still updated, and ModuleFound
            ' keeps the previous intread value.
            csrReadFile.ShowDialog()
            strGetFilePath = csrReadFile.FileName
            If (strGetFilePath <> "") Then
                Dim DIDRFile As New StreamReader(strGetFilePath)
                intread = 0
                Try
                    ' The file is read in pairs of lines: a device ID, then a date-time line that
                    ' is discarded. intread counts pairs, including pairs whose ID line is empty.
                    Do While DIDRFile.Peek <> -1
                        ReDim Preserve strEntirefileTemp(intread)
                        strFileContent = DIDRFile.ReadLine()
                        If (strFileContent <> "") Then
                            strEntirefileTemp(intread) = strFileContent
                            ' Each ID doubles as its own index into arrDeviceId. A non-numeric or
                            ' out-of-range ID throws, which ends the read and is logged. Entries stored
                            ' before that point are kept.
                            arrDeviceId(CInt(strFileContent)) = strFileContent
                        End If
                        strFileContent = DIDRFile.ReadLine() 'datetime
                        intread = intread + 1
                    Loop
                Catch ex As Exception
                    LogError(ex)
                    blnReadFailed = True
                End Try

                DIDRFile.Close()
                DIDRFile = Nothing

                Try
                    blnStatusUpdate = Not blnReadFailed
                Catch ex As Exception
                End Try

            End If
            ReadDataFromDeviceID = blnStatusUpdate
            XtraFinalMainMenuForm.blnReadModuleInfo = False
            blnReadHistoryConfigInfo = True
        Catch ex As Exception
            LogError(ex)
            blnStatusUpdate = False
        End Try
        ModuleFound = intread
    End Function
    ''' <summary>
    ''' Its kill p55 if process is running.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Killp55()
        Dim exArray() As System.Diagnostics.Process
        Dim pr As Process
        Try
            exArray = Process.GetProcessesByName("P55")
            For Each pr In exArray
                ' If one Kill throws, for example because the process has already exited, the
                ' error is logged and the remaining P55 processes are still killed.
                Try
                    pr.Kill()
                Catch ex As Exception
                    LogError(ex)
                End Try
            Next pr
        Catch ex As Exception

        End Try

    End Sub

    Public Sub WriteTesterPresentSettings()
        Try
            ' The timer is stopped first, so an out-of-range DeviceNo still leaves the countdown
            ' stopped.
            XtraFinalMainMenuForm.tmrCountDown.Stop()
            XtraFinalMainMenuForm.blnTesterPresentModule(CInt(DeviceNo)) = True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Function ORing(ByVal strBinTesterPresent As String) As String
        ORing = ""
        Try
            Dim strOred As String = "00"
            ' Example: "10110100" gives "00" + "1101" + ("0" Or 1 = "1") + "0" = "00110110". The
            ' first two bits are always cleared and bit 7 is always set. A non-numeric seventh
            ' character returns "".
            strOred = strOred + Mid(strBinTesterPresent, 3, 4)
            strOred = strOred + CStr(CLng(Mid(strBinTesterPresent, 7, 1)) Or 1)
            strOred = strOred + Mid(strBinTesterPresent, 8, 1)
            ORing = strOred
        Catch ex As Exception

        End Try
    End Function
    Public Function B2D(ByVal BinVal As String) As String

        Dim dblCurr, DblPower As Double
        Dim intloop As Integer

        Dim intlength As Integer
        Dim strConvert As Double

        B2D = CStr(0) 'that is initialize the function to 0

        Try
            intlength = Len(BinVal)
            For intloop = 0 To intlength - 1
                ' Digits are weighted from the right. For example, "1011" gives 1 + 2 + 0 + 8 =
                ' 11. An empty string gives "0". A character CInt cannot parse returns the initial
                ' "0".
                dblCurr = CInt(Mid(BinVal, intlength - intloop, 1))
                DblPower = 2 ^ intloop
                strConvert = strConvert + (dblCurr * DblPower)
            Next
            B2D = CStr(strConvert)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' 5 retries NAK do this distance means no writing take place To the 
    ''' module for writing settings 
    ''' </summary>
    ''' <param name="bytWriteData"></param>
    ''' <remarks></remarks>
    Public Sub WriteTesterPresentToModuleP55(ByVal bytWriteData As Byte)
        Dim intRetry As Integer = 0
        Try
            If WritableModule <= 0 Then Exit Sub
            Try
                Dim blnWriteToModuleStatus As Integer = -1
                ' blnWriteToModuleStatus is never changed inside the loop, so it always waits six
                ' 200 ms steps (about 1.2 s) before flagging the module.
                Do While Not blnWriteToModuleStatus = 0
                    Sleep(200)
                    intRetry += 1
                    If blnWriteToModuleStatus = 0 Or intRetry > 5 Then
                        Exit Do
                    End If
                Loop
                bytWriteData = 0
                blnWriteToModule(WritableModule) = True
            Catch ex As Exception
                LogError(ex)
            End Try
            ' Clearing WritableModule means each pending module is flagged only once. It is
            ' cleared even if the inner block failed.
            WritableModule = 0
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This sub routine is to remove the sheet  number entry from the arrsheet
    ''' if the devices deleted from the lookout 
    ''' </summary>
    ''' <param name="intDeviceNo"></param>
    ''' <remarks></remarks>
    Public Sub RemoveDeviceFromSheetArr(ByVal intDeviceNo As Integer)
        Dim intIndX As Integer

        Try
            ' Only the first matching slot is cleared, and slot 0 is never checked. If
            ' DeleteSetting throws, the slot keeps its value.
            For intIndX = 1 To MaxDevice
                If ArrSheetNo(intIndX) = intDeviceNo Then
                    DeleteSetting("P55", "SheetInformation", CStr(intDeviceNo))
                    ArrSheetNo(intIndX) = 0
                    Exit Sub
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
#End Region
