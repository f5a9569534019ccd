' Shared state and helpers for the serial device communication program. Module-level fields hold
' the per-device arrays indexed by device address up to 32, one communication object per device
' family in both ECT and standard Modbus forms, port and GUI settings, and registration details.
' Port settings move between the GUI_ properties and My.Settings through WriteUserSettings and
' ReadUserSettings. Registration details are loaded from the registry by GetMailDetails and mailed
' by SendMail, which tracks progress in blnMailSend and calls SaveRegistrationToRegistry whenever
' a send does not succeed. The remaining functions are standalone conversions and checks: binary
' text, Modbus error names, e-mail syntax, time scaling and port name normalising.
Option Explicit On

Imports ErrorHandler.clsErrorHandler
Imports System.IO
Imports System.Threading
Imports ECTSerialPortComm
Imports System.Management
Imports CALROVIA.P47
Imports CALROVIA.P510
Imports CALROVIA.CPA
Imports System.Threading.Thread
Imports CALROVIA.R1011
Imports CALROVIA.Galtatro

Module mdlCommon

#Region "Initialize Varibles"
    Public Const SCAN_INTERVAL As Integer = 60
    Public Const strSoftwareVersion As String = "3.00F01"
    Public Const strSoftwareName As String = "FenvoLio - PC Communication Software"
    Public Const strInstallationDate As String = " Installation Date: Dec-01-2017"
    Public iRetVal As Integer
    Public intread As Integer
    Public iTryCount As Integer
    Public blnScanAllPorts As Boolean = False 'Scan ports which are available in the worrker thread to get the devices connected to it.
    Public strNewComPort As String = "" 'Display the new comport at the top of the myComputer window
    Public blnStartupScan As Boolean = False
#End Region

#Region "Background Scanning"

    Public intPollingIntervalIndex As Integer = -1
    ''' <summary>
    ''' Dimensions (32, 3) give 33 rows by 4 columns, so row indices 0 to 32 cover device addresses
    ''' up to MaxDevice's default of 32.
    ''' </summary>
    Public intLogRowNo(32, 3) As Integer
    Public intCPALogRowNo(32, 3) As Integer
    Public gblnAddModule As Boolean = False

    Public blnManualScan As Boolean = False
    Private strScanning As String
    ''' <summary>
    ''' Module-private backing field for the Password property, separate from the Galtatro password
    ''' field.
    ''' </summary>
    Dim strPassword As String
#End Region

    ''' <summary>
    ''' States SendMail moves blnMailSend through: SENDING while it runs, then SENT after the
    ''' confirmation mail succeeds, or NOT_SENT on any failure; NONE is the starting value.
    ''' </summary>
    Public Enum IsMailSend
        NONE
        NOT_SENT
        SENT
        SENDING
        CANCEL
    End Enum

#Region "Public Enums"

    ''' <summary>
    ''' Used in Form GUI
    ''' Information of Location
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum LocationInfo
        US
        EU
        BOTH
    End Enum
    ''' <summary>
    ''' Used in Form GUI
    ''' Used in Status window.  Selected device tab
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Device_Tab
        STATUS
        CONFUGRATION
        DEVICE_INFO
        HISTORY
        DATA_LOG
        DEBUG_INFO
    End Enum

    ''' <summary>
    ''' Used in Form GUI
    ''' Used in form Device Configuration.  Supports English and Metric units.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Units
        English
        Metric
    End Enum

    ''' <summary>
    ''' Used in Form GUI
    ''' Used in Modules/mdlCommon.vb and Modules/TreeViewEvent.vb ONLY!!!
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Device_Type
        CSP
        P510
        CPA
        STREAM
        P47
        R1011
        Galtatro
        MCU
    End Enum

    Public Enum Communication
        Standard
        ECT
    End Enum
#End Region

#Region "Public Variables"
    Private _intWritableModule As Integer
    ''' <summary>
    ''' New String(32) {} has 33 elements, indices 0 to 32, matching the other per-device arrays
    ''' declared with (32).
    ''' </summary>
    Public arrDeviceId() As String = New String(32) {}
    Public bytArray(100) As Byte
    Public objP470 As New clsP47
    Public objP510 As New clsP510
    Public objCPA As New clsCPA
    Public objPort As New SerialPortCommunication()
#End Region

#Region "Variables - Section: Moved from ModuleGlobal.vb "
    ''' <summary>
    ''' One flag per device address from 0 to 32, sized like the other per-device arrays.
    ''' </summary>
    Public blnWriteToModule(32) As Boolean
    Public objR1011 As New clsR1011
    Public strEntirefileTemp() As String
    Public bytScannedDevice() As Byte
    Public bytAvailableDevice() As Byte
    Public intActiveSheetNo As Integer
    Public ArrCOMPortArray() As Integer
    Public strName As String
    Public strEMail As String
    Public strTitle As String
    Public strCompany As String
    Public strStreet As String
    Public strCity As String
    Public strState As String
    Public strPrimaryPh As String
    Public strCallPh As String
    Public strFax As String
    Public strBusiness As String
    Public blnVista As Boolean
    Public blnPortDisconnected As Boolean
    Public blnPasswordEntered As Boolean = False
    Public objSettings As New clsSettings_New

#Region "Public Variables for Form GUI"
    Public selectedLocation As LocationInfo
    Public blnLocationChanged As Boolean
    Public SelectedDeviceType As Device_Type
    Public SelectedTab As Device_Tab
#End Region

#Region "Variables - Section: Background Scanning"
    Public blnFirstClick As Boolean
    ''' <summary>
    ''' Slot table used by SaveSheetInformation: the index is the sheet slot, the value is the
    ''' device address occupying it, and 0 marks a free slot.
    ''' </summary>
    Public ArrSheetNo(32) As Integer
    Public strApplicationStartTime As String
    Public strApplicationStartDtTime As String
    Public blnReadHistoryConfigInfo As Boolean
#End Region

#Region "Variables - Section: Public Variables used for the Modbus Interface Purpose"
    ''' <summary>
    ''' One standard Modbus object per device family, each a single instance shared by every caller
    ''' of this module.
    ''' </summary>
    Public objP470_StandardModbus As New CALROVIA.P47.clsP47_StandardModbus
    Public objCPA_StandardModbus As New CALROVIA.CPA.clsCPA_StandardModbus
    Public objP510_StandardModbus As New CALROVIA.P510.clsP510_StandardModbus
    Public objR1011_StandardModbus As New CALROVIA.R1011.clsR1011_StandardModbus
    Public objGaltatro_StandardModbus As New CALROVIA.Galtatro.clsGaltatroComm
    Public objMCU_StandardModbus As New CALROVIA.MCU.clsMCU_StandardModbus

    Public P510_Frames As String = ""
    Public P470_Frames As String = ""
    Public P47_Frames As String = ""
    Public CPA_Frames As String = ""
    Public R1011_Frames As String = ""
    Public blnSimulationMode As Boolean = False
    Public blnRestoreLastSession As Boolean = False
    Public Galtatro_Frames As String = ""
    Public blnSwapValues(32) As Boolean
    Public blnIsModulePresent As Boolean = False

    Public strDevicesFound As New ArrayList
#End Region

#Region "Public Variables - Section: Display Module Transmitted/Received Data - Developer Purpose Only"
    ''' <summary>
    ''' Selects which of the two Communication values is in use; starts as ECT.
    ''' </summary>
    Public CommuncationMode As Communication = Communication.ECT

    ''' <summary>
    ''' Progress of the registration mail; set by SendMail and stored under MailSend by
    ''' SaveRegistrationToRegistry.
    ''' </summary>
    Public blnMailSend As IsMailSend = IsMailSend.NONE

    ''' <summary>
    ''' Per-device receive and transmit buffers; each slot from 0 to 32 holds an array for one
    ''' device address.
    ''' </summary>
    Public ArrReceivedData1(32) As System.Array
    Public ArrReceivedData2(32) As System.Array
    Public ArrReceivedData3(32) As System.Array
    Public ArrReceivedData4(32) As System.Array

    Public ArrTramsmittedData1(32) As System.Array
    Public ArrTramsmittedData2(32) As System.Array
    Public ArrTramsmittedData3(32) As System.Array
    Public ArrTramsmittedData4(32) As System.Array

    Public ArrTxData_P470Debug(32) As System.Array
    Public ArrRxData_P470Debug(32) As System.Array
    Public ArrTxData_P470DeviceInfo(32) As System.Array
    Public ArrRxData_P470DeviceInfo(32) As System.Array

#End Region

    Public intHistConfigTimr As Integer = 0
    Public intLastModuleScanned As Integer = 1

    Public blnIsAuthenticated As Boolean = False
    Public herr As String = ""

#End Region

    Private _LastDetectedModule As String = ""
    Public _blnReadModBus(32) As Boolean
    ''' <summary>
    ''' Color is a structure, so assigning Nothing gives its default empty value rather than a null
    ''' reference.
    ''' </summary>
    Public _coloBgColor As Color = Nothing
    Public _intMFound As Integer = 0
    ''' <summary>
    ''' Default upper bound for device addresses; SaveSheetInformation walks slots 1 to this value,
    ''' and the per-device arrays have indices up to 32.
    ''' </summary>
    Public _intMaxDevice As Integer = 32
    Private _intPollingTimeInterval As Integer = 100
    Private _intTimeInterval As Integer
    Private _strUsermode As String
    Private _strLocation As String
    Private _byPortNumber As Byte
    Private _intBaudRate As Integer
    Private _byParity As Byte
    Private _intOldResolutionX As Integer
    Private _intOldResolutionY As Integer
    Private _bytDevice As Byte
    Private _CommunicationProtocol As String = ""
    Private _ECTModbus As Boolean
    Private _StandardModbus As Boolean
    Private strGaltatroPassword As String
    Public _objfrmMain As New XtraFinalMainMenuForm

    Public intresult As Integer = 0
    Public intCOMPorts As Integer = 0
    Public strStartDirectory As String = ""

#Region "Public Functions"

    ''' <summary>
    ''' Kept apart from Password; each of the two properties reads and writes only its own backing
    ''' field.
    ''' </summary>
    Public Property GaltatroPassword() As String
        Get
            Return strGaltatroPassword
        End Get
        Set(ByVal value As String)
            strGaltatroPassword = value
        End Set
    End Property

    Public Property WritableModule() As Integer
        Get
            Return _intWritableModule
        End Get
        Set(ByVal value As Integer)
            _intWritableModule = value
        End Set
    End Property

    Public Property DeviceNo() As Byte
        Get
            Return _bytDevice
        End Get
        Set(ByVal value As Byte)
            _bytDevice = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return strPassword
        End Get
        Set(ByVal value As String)
            strPassword = value
        End Set
    End Property

    Public Property OldResolutionX() As Integer
        Get
            Return _intOldResolutionX
        End Get
        Set(ByVal value As Integer)
            _intOldResolutionX = value
        End Set
    End Property

    Public Property OldResolutionY() As Integer
        Get
            Return _intOldResolutionY
        End Get
        Set(ByVal value As Integer)
            _intOldResolutionY = value
        End Set
    End Property

    Public Property GUI_PortNumber() As Byte
        Get
            Return _byPortNumber
        End Get
        Set(ByVal value As Byte)
            _byPortNumber = value
        End Set
    End Property

    Public Property GUI_BaudRate() As Integer
        Get
            Return _intBaudRate
        End Get
        Set(ByVal value As Integer)
            _intBaudRate = value
        End Set
    End Property

    Public Property GUI_Location() As String
        Get
            Return _strLocation
        End Get
        Set(ByVal value As String)
            _strLocation = value
        End Set
    End Property

    Public Property GUI_Parity() As Byte
        Get
            Return _byParity
        End Get
        Set(ByVal value As Byte)
            _byParity = value
        End Set
    End Property

    Public Property Scanning() As String
        Get
            Return strScanning
        End Get
        Set(ByVal value As String)
            strScanning = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes arrDeviceId as System.Array; assigning replaces the whole array, so the value given
    ''' must convert to a String array.
    ''' </summary>
    Public Property DeviceId() As System.Array
        Get
            Return arrDeviceId
        End Get
        Set(ByVal value As System.Array)
            arrDeviceId = value
        End Set
    End Property

    Public Property BkColor() As Color
        Get
            Return _coloBgColor
        End Get
        Set(ByVal value As Color)
            _coloBgColor = value
        End Set
    End Property

    Public Property ModuleFound() As Integer
        Get
            Return _intMFound
        End Get
        Set(ByVal value As Integer)
            _intMFound = value
        End Set
    End Property

    ''' <summary>
    ''' SaveSheetInformation walks slots 1 to this value, while ArrSheetNo has indices only up to
    ''' 32.
    ''' </summary>
    Public Property MaxDevice() As Integer
        Get
            Return _intMaxDevice
        End Get
        Set(ByVal value As Integer)
            _intMaxDevice = value
        End Set
    End Property

    Public Property TimeInterval() As Integer
        Get
            Return _intTimeInterval
        End Get
        Set(ByVal value As Integer)
            _intTimeInterval = value
        End Set
    End Property

    Public Property PollingTimeInterval() As Integer
        Get
            Return _intPollingTimeInterval
        End Get
        Set(ByVal value As Integer)
            _intPollingTimeInterval = value
        End Set
    End Property

    Public Property UserMode() As String
        Get
            Return _strUsermode
        End Get
        Set(ByVal value As String)
            _strUsermode = value
        End Set
    End Property

    ''' <summary>
    ''' This property is used read or write the boolean values for the ECT Modbus enabled or disabled.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ECTModbus() As Boolean
        Get
            Return _ECTModbus
        End Get
        Set(ByVal value As Boolean)
            _ECTModbus = value
        End Set
    End Property

    ''' <summary>
    ''' This property is used to read or write the boolean values for the Standard Modbus enabled or disabled.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property StandardModbus() As Boolean
        Get
            Return _StandardModbus
        End Get
        Set(ByVal value As Boolean)
            _StandardModbus = value
        End Set
    End Property

    Public Property GUI_CommunicationProtocol() As String
        Get
            Return _CommunicationProtocol
        End Get
        Set(ByVal value As String)
            _CommunicationProtocol = value
        End Set
    End Property

    ''' <summary>
    ''' Persisted as app_SelectedModule by WriteUserSettings; ReadUserSettings does not load it
    ''' back.
    ''' </summary>
    Public Property LastDetectedModule() As String
        Get
            Return _LastDetectedModule
        End Get
        Set(ByVal value As String)
            _LastDetectedModule = value
        End Set
    End Property

    ''' <summary>
    ''' Function:       Convert any number to binary
    ''' </summary>
    ''' <param name="Num">Number to convert as float number</param>
    ''' <returns><para>Binary value as string</para></returns>
    ''' <remarks></remarks>
    Public Function Bin(ByVal Num As Single) As String
        Dim n As Integer
        Dim a As String = ""
        Dim i As Integer
        Dim y() As String
        Dim z() As String
        ' Collects remainders least significant first. For 6, the loop appends 0, 1, 1, giving
        ' "011", while Num goes 6, 3, 1, 0 and n counts 3 digits. The loop always runs once, so 0
        ' yields the single digit "0".
        Do
            a = a & (Num Mod 2)
            ' \ is integer division, so each halving drops the remainder.
            Num = CLng(Num \ 2)
            n = n + 1
        Loop Until Num < 1
        ' Both arrays are sized n+1 and filled from index 1, leaving index 0 unused.
        ReDim y(n)
        ReDim z(n)
        a = Trim(a)
        For i = 1 To n
            y(i) = Mid(a, i, 1)
        Next
        a = ""
        ' Reverses the digits: z(1) receives the last remainder, so "011" from 6 becomes "110".
        For i = 1 To n
            z(i) = y(n + 1 - i)
        Next
        For i = 1 To n
            a = a + z(i)
        Next
        ' Results shorter than 8 digits are left-padded with zeros to 8, so "110" becomes
        ' "00000110"; results of 8 or more digits are returned as built.
        If Len(a) < 16 Then
            Do While Len(a) < 8
                a = "0" + a
            Loop
        End If
        Return a
    End Function

    ''' <summary>
    ''' Get the error text of a Modbus error number
    ''' </summary>
    ''' <param name="errNo">Error number</param>
    ''' <returns><para>Error text, or Nothing if the number is unknown</para></returns>
    ''' <remarks></remarks>
    Public Function DisplayMODBUS_ErrMsg(ByVal errNo As Integer) As String
        Try
            ' Codes 15000 to 15011 except 15002 have names. 15002 and any other number fall to
            ' Case Else and give Nothing, so callers must allow for a Nothing result.
            Select Case errNo
                Case 15000
                    DisplayMODBUS_ErrMsg = "PORT_NOT_FOUND"
                Case 15001
                    DisplayMODBUS_ErrMsg = "INVALID_CRC"
                Case 15003
                    DisplayMODBUS_ErrMsg = "WRONG_FUNCTION_CODE"
                Case 15004
                    DisplayMODBUS_ErrMsg = "WRONG_REGISTER_NO"
                Case 15005
                    DisplayMODBUS_ErrMsg = "WRONG_REGISTER_ADDRESS"
                Case 15006
                    DisplayMODBUS_ErrMsg = "INVALID_FRAME_SIZE"
                Case 15007
                    DisplayMODBUS_ErrMsg = "INVALID_RESPONSE"
                Case 15008
                    DisplayMODBUS_ErrMsg = "INVALID_SLAVE_ADDRESS"
                Case 15009
                    DisplayMODBUS_ErrMsg = "INVALID_FUNCTION_RECEIVED"
                Case 15010
                    DisplayMODBUS_ErrMsg = "PORT_NOT_CONFIGURED"
                Case 15011
                    DisplayMODBUS_ErrMsg = "FRAME_NOT_RECEIVED"
                Case Else
                    DisplayMODBUS_ErrMsg = Nothing
            End Select
        Catch ex As Exception
            LogError(ex)
            DisplayMODBUS_ErrMsg = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Validate whether the Email id is correct/valid
    ''' </summary>
    ''' <param name="strCheck">Email id</param>
    ''' <returns><para>True: Valid</para><para>False: Invalid</para></returns>
    ''' <remarks></remarks>
    Public Function ValidEmail(ByVal strCheck As String) As Boolean
        Try
            Dim blnValid As Boolean
            Dim intCount As Integer
            Dim strTemp As String
            strTemp = ""
            ' Checks run in order, and each failure returns False at once. The input must have no
            ' double quote, no "..", and none of the listed special characters (space included).
            ' It needs an "@" after the first character, no second "@", and a dot in the domain
            ' that is neither its first nor its last character.
            blnValid = InStr(1, strCheck, """") <= 0
            If blnValid = False Then ValidEmail = blnValid : Exit Function
            blnValid = InStr(1, strCheck, "..") <= 0
            If blnValid = False Then ValidEmail = blnValid : Exit Function
            ' Both branches test the same thing, whether any listed character occurs in the input.
            ' They differ only in which string is walked, which is always the shorter of the two.
            If Len(strCheck) > Len("!#$%^&*()=+{}[]|\;:'/?>,< ") Then
                For intCount = 1 To Len("!#$%^&*()=+{}[]|\;:'/?>,< ")
                    blnValid = InStr(strCheck, Mid("!#$%^&*()=+{}[]|\;:'/?>,< ", intCount, 1)) > 0
                    If blnValid = True Then
                        blnValid = False
                        ValidEmail = blnValid
                        Exit Function
                    End If
                Next
            Else
                For intCount = 1 To Len(strCheck)
                    blnValid = InStr("!#$%^&*()=+{}[]|\;:'/?>,< ", Mid(strCheck, intCount, 1)) > 0
                    If blnValid = True Then
                        blnValid = False
                        ValidEmail = blnValid
                        Exit Function
                    End If
                Next
            End If
            ' InStr > 1 rejects an address that starts with "@" as well as one with no "@", where
            ' InStr returns 0.
            blnValid = InStr(1, strCheck, "@") > 1
            If blnValid = True Then
                blnValid = Len(Mid(strCheck, InStr(1, strCheck, "@") - 1)) > 0
            Else
                blnValid = False
            End If
            If blnValid = False Then ValidEmail = blnValid : Exit Function
            strCheck = Mid(strCheck, InStr(1, strCheck, "@") + 1)
            blnValid = InStr(1, strCheck, "@") <= 0
            If blnValid = False Then ValidEmail = blnValid : Exit Function
            ' The dot must not be the domain's first character: "a@.com" gives position 1 and
            ' fails.
            blnValid = InStr(1, strCheck, ".") > 1
            If blnValid = True Then
                strTemp = Mid(strCheck, InStr(1, strCheck, ".") + 1)
            Else
                blnValid = False
            End If
            If blnValid = False Then ValidEmail = blnValid : Exit Function
            ' For "b.c" the dot is at 2, below the length 3, and strTemp is "c", so the address
            ' passes. "a@b." fails here because strTemp is empty.
            blnValid = Len(strTemp) > 0 And InStr(1, strCheck, ".") < Len(strCheck)
            If blnValid = False Then ValidEmail = blnValid : Exit Function
            ValidEmail = blnValid

        Catch ex As Exception
            ' An exception leaves the function's default return value, False.
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Convert Time
    ''' </summary>
    ''' <param name="sTime">Time in string format</param>
    ''' <returns><para>Time divided by 10</para></returns>
    ''' <remarks></remarks>
    Public Function ConvertTime(ByVal sTime As String) As String
        Dim CnvTime As String = ""
        Try
            ' Empty input returns an empty string. Otherwise Val reads the leading number, so
            ' "125" becomes "12.5" and text with no leading number becomes "0".
            If sTime = "" Then Exit Try
            CnvTime = Val(sTime) / 10
        Catch ex As Exception
        End Try
        ConvertTime = CnvTime
    End Function

    ''' <summary>
    ''' Save information on sheet Number
    ''' </summary>
    ''' <param name="intDeviceNo">Device address</param>
    ''' <remarks></remarks>
    Public Sub SaveSheetInformation(ByVal intDeviceNo As Integer)
        Try
            Dim intcount As Integer
            ' Takes the first free slot from 1 upward, stores the slot number under the device
            ' address in the registry, and marks the slot with that address. When every slot is
            ' taken, nothing is saved. A second call for the same device takes another slot, since
            ' existing entries are not checked.
            For intcount = 1 To MaxDevice
                If ArrSheetNo(intcount) = 0 Then
                    SaveSetting("P55", "SheetInformation", intDeviceNo, intcount)
                    ArrSheetNo(intcount) = intDeviceNo
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Send mail to sender
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SendMail()
        Try
            Dim ToAddress As String = ""
            Dim FromAddress As String = ""
            Dim strBody As String
            ' Every exit path below replaces SENDING with SENT or NOT_SENT.
            blnMailSend = IsMailSend.SENDING
            strBody = ""
            strBody = vbCrLf & "Name: " & strName & ";" & vbCrLf
            strBody &= "Title: " & strTitle & ";" & vbCrLf
            strBody &= "E-Mail ID: " & strEMail & ";" & vbCrLf
            strBody &= "Company Name: " & strCompany & ";" & vbCrLf
            strBody &= "Street: " & strStreet & ";" & vbCrLf
            strBody &= "City: " & strCity & ";" & vbCrLf
            strBody &= "State: " & strState & ";" & vbCrLf
            strBody &= "Primary Phone: " & strPrimaryPh & ";" & vbCrLf
            strBody &= "Cell Phone: " & strCallPh & ";" & vbCrLf
            strBody &= "Business Type: " & strBusiness & ";" & vbCrLf
            ' The OS line is added only when blnVista is set, and in that case neither mail below
            ' is attempted.
            If blnVista = True Then strBody &= "OS: Vista;" & vbCrLf
            'SEND EMAIL TO CLS FENVOLIO
            Try
                FromAddress = strEMail
                ToAddress = "sw.registration@vendor.example"
                ' The first mail is sent only on this branch. If the send call returns False, the
                ' details go to the registry and the method stops before the confirmation mail.
                If blnVista = False Then
                    Dim objMail_Velledex As New clsMailing
                    With objMail_Velledex
                        .FromAddress = FromAddress
                        .ToAddress = ToAddress
                        .Subject = "Valrerix PerformanceAlert PC Communication Software Registration Information"
                        .Body = strBody
                        .BodyHTML = False
                        If .SendMailtoVelledexUser() = False Then
                            blnMailSend = mdlCommon.IsMailSend.NOT_SENT
                            SaveRegistrationToRegistry()
                            Exit Sub
                        End If
                    End With
                End If
            Catch ex As Exception
                blnMailSend = mdlCommon.IsMailSend.NOT_SENT
                SaveRegistrationToRegistry()
                Exit Sub
            End Try
            'SEND EMAIL TO CUSTOMER
            Try
                ' Second mail: a confirmation addressed to the user's own e-mail, built in a fresh
                ' body.
                strBody = "Dear User," & vbCrLf & vbCrLf
                strBody &= "Your registration sheet has been sent to Velledex Climate Technologies to ensure you receive updates to the software." & vbCrLf & vbCrLf
                strBody &= "Regards," & vbCrLf
                strBody &= "VELLEDEX Climate Technologies" & vbCrLf
                strBody &= "Valrerix PerformanceAlert Team" & vbCrLf
                strBody &= "E-Mail: " & "sw.registration@vendor.example"
                Try
                    FromAddress = "sw.registration@vendor.example"
                    ToAddress = strEMail
                    If blnVista = False Then
                        Dim objMail_User As New clsMailing
                        With objMail_User
                            .FromAddress = FromAddress
                            .ToAddress = ToAddress
                            .Subject = "Confirmation: Valrerix PerformanceAlert PC Communication Software Registration Information"
                            .Body = strBody
                            .BodyHTML = False
                            ' Addresses containing the vendor domain go through
                            ' SendMailtoVelledexUser; all other addresses go through
                            ' SendMailToExternalUser.
                            If ToAddress.ToLower().Contains("vendor.example") Then
                                ' blnMailSend becomes SENT only on a True result. A False result
                                ' leaves it at SENDING, which the check after the Try blocks turns
                                ' into NOT_SENT.
                                If .SendMailtoVelledexUser = True Then
                                    blnMailSend = mdlCommon.IsMailSend.SENT
                                End If
                            Else
                                If .SendMailToExternalUser = True Then
                                    blnMailSend = mdlCommon.IsMailSend.SENT
                                End If
                            End If
                        End With
                    End If
                Catch ex As Exception
                    blnMailSend = mdlCommon.IsMailSend.NOT_SENT
                    SaveRegistrationToRegistry()
                    Exit Sub
                End Try
            Catch ex As Exception
                blnMailSend = mdlCommon.IsMailSend.NOT_SENT
                SaveRegistrationToRegistry()
                Exit Sub
            End Try
            ' Catches every case where no send set SENT, including a False confirmation result and
            ' the blnVista case where no mail is attempted.
            If blnMailSend <> mdlCommon.IsMailSend.SENT Then
                blnMailSend = mdlCommon.IsMailSend.NOT_SENT
                SaveRegistrationToRegistry()
                Exit Sub
            End If
            ' Because the fields are cleared before SaveRegistrationToRegistry, the registry holds
            ' empty registration fields and MailSend SENT after a successful send. Every failed
            ' path keeps the entered details there instead.
            strName = ""
            strEMail = ""
            strTitle = ""
            strCompany = ""
            strStreet = ""
            strCity = ""
            strState = ""
            strPrimaryPh = ""
            strCallPh = ""
            strFax = ""
            strBusiness = ""
            blnMailSend = mdlCommon.IsMailSend.SENT
            ' The same MailSend value is written again inside SaveRegistrationToRegistry.
            SaveSetting("P55", "RegInfo", "MailSend", blnMailSend)
            SaveRegistrationToRegistry()
            MsgBox("This registration sheet is being sent to Velledex Climate Technologies to ensure you receive updates to the software.  A confirmation email will be sent to acknowledge receipt of registration." & vbCrLf & vbCrLf & "If you have questions, please contact us at:  (sw.registration@vendor.example)", MsgBoxStyle.Information, strSoftwareName)
        Catch ex As Exception
            ' Errors from building the body or showing the message box land here. The state
            ' becomes NOT_SENT but, unlike the inner handlers, nothing is saved to the registry.
            blnMailSend = mdlCommon.IsMailSend.NOT_SENT
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' True when the mail server named by the settings (SMTPServer, SMTPPort) accepts a connection
    ''' within three seconds; the registration mail is only sent then.
    ''' </summary>
    Public Function CheckInetConnection() As Boolean
        Try
            Using objClient As New System.Net.Sockets.TcpClient()
                ' BeginConnect with a bounded WaitOne caps the wait at 3000 ms. On timeout, the
                ' Using block disposes the client, abandoning the pending attempt, and the
                ' function falls through to return False.
                Dim objResult As IAsyncResult = objClient.BeginConnect(My.Settings.SMTPServer, My.Settings.SMTPPort, Nothing, Nothing)
                If objResult.AsyncWaitHandle.WaitOne(3000) AndAlso objClient.Connected Then
                    objClient.EndConnect(objResult)
                    Return True
                End If
            End Using
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Save registration information into registry
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveRegistrationToRegistry()
        Try
            GetSetting("P55", "RegInfo", "MailSend", blnMailSend)
            ' Keys match those read by GetMailDetails, with strCallPh stored under CellPh; any
            ' failure is ignored.
            SaveSetting("P55", "RegInfo", "Name", strName)
            SaveSetting("P55", "RegInfo", "Title", strTitle)
            SaveSetting("P55", "RegInfo", "E-Mail", strEMail)
            SaveSetting("P55", "RegInfo", "Company", strCompany)
            SaveSetting("P55", "RegInfo", "Street", strStreet)
            SaveSetting("P55", "RegInfo", "City", strCity)
            SaveSetting("P55", "RegInfo", "State", strState)
            SaveSetting("P55", "RegInfo", "PrimaryPh", strPrimaryPh)
            SaveSetting("P55", "RegInfo", "CellPh", strCallPh)
            SaveSetting("P55", "RegInfo", "Fax", strFax)
            SaveSetting("P55", "RegInfo", "Business", strBusiness)
            ' MailSend is written here, but GetMailDetails does not read it back.
            SaveSetting("P55", "RegInfo", "MailSend", blnMailSend)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Get registry Details
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetMailDetails()
        Try
            ' Missing keys default to empty strings; blnMailSend is not restored here.
            strName = GetSetting("P55", "RegInfo", "Name", "")
            strTitle = GetSetting("P55", "RegInfo", "Title", "")
            strEMail = GetSetting("P55", "RegInfo", "E-Mail", "")
            strCompany = GetSetting("P55", "RegInfo", "Company", "")
            strStreet = GetSetting("P55", "RegInfo", "Street", "")
            strCity = GetSetting("P55", "RegInfo", "City", "")
            strState = GetSetting("P55", "RegInfo", "State", "")
            strPrimaryPh = GetSetting("P55", "RegInfo", "PrimaryPh", "")
            strCallPh = GetSetting("P55", "RegInfo", "CellPh", "")
            strFax = GetSetting("P55", "RegInfo", "Fax", "")
            strBusiness = GetSetting("P55", "RegInfo", "Business", "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Funtion is used to check whether the COM Port Exist in the Computer. 
    ''' </summary>
    ''' <param name="strPortToCheck">Pass the COM Port name with which the computer name needs to be compared.
    ''' </param>
    ''' <returns>Returns True or False accordingly
    ''' </returns>
    ''' <remarks></remarks>
    Public Function CheckPortExists(ByVal strPortToCheck As String)

        ' With no declared return type, the result comes back as a boxed Boolean. The argument
        ' must equal one of the names from SerialPortNames, such as "COM3".
        Dim myPortList As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim strPort As String
        'Returns a list of COM ports available in System
        myPortList = My.Computer.Ports.SerialPortNames()
        For Each strPort In myPortList
            If strPort = strPortToCheck Then
                Return True
            End If
        Next
        Return False

    End Function

    Public Sub WriteUserSettings()
        ' Copies the GUI_ properties and LastDetectedModule into My.Settings and persists them;
        ' any failure is rethrown to the caller rather than logged.
        Try
            My.Settings.app_BaudRate = GUI_BaudRate
            My.Settings.app_Parity = GUI_Parity
            My.Settings.app_COMPort = GUI_PortNumber
            My.Settings.app_Location = GUI_Location
            My.Settings.app_CommunicationProtocol = GUI_CommunicationProtocol
            My.Settings.app_SelectedModule = LastDetectedModule
            My.Settings.Save()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub ReadUserSettings()
        GUI_BaudRate = My.Settings.app_BaudRate
        GUI_Parity = My.Settings.app_Parity
        ' An empty stored location leaves GUI_Location and selectedLocation as they were.
        ' Otherwise only "EU" selects EU and any other text selects US, so BOTH is never chosen
        ' here.
        If My.Settings.app_Location.ToString() = "" Then
        Else
            GUI_Location = My.Settings.app_Location
            selectedLocation = If(GUI_Location = "EU", LocationInfo.EU, LocationInfo.US)
        End If
        GUI_CommunicationProtocol = My.Settings.app_CommunicationProtocol
        If My.Settings.app_COMPort.ToString Is Nothing Then
        Else
            GUI_PortNumber = My.Settings.app_COMPort
        End If
    End Sub

    Public Function ValidatePortNames(ByVal _PortName As String) As String
        ' Rebuilds the name as "COM" plus the digits found after the first three characters, read
        ' as a number: "COM03" gives "COM3" and "COM1x2" gives "COM12".
        Dim _tempPortName As String = "COM"
        Try
            ' The first three characters are dropped without being checked, so "USB5" gives
            ' "COM5". A name shorter than three characters throws here; the error is logged and
            ' the bare "COM" start value is returned.
            Dim strAfterCOM As String = _PortName.Substring(3)
            ' Starting from "0" keeps the digit string non-empty, so a name with no digits after
            ' the prefix, such as "COMx", becomes "COM0".
            Dim strPortNumber As String = "0"
            Dim c As Char
            If strAfterCOM.Length > 0 Then
                For intCount As Integer = 0 To strAfterCOM.Length - 1
                    c = CType(strAfterCOM.Substring(intCount, 1), Char)
                    If (Asc(c) >= 48 And Asc(c) <= 57) Then
                        strPortNumber = strPortNumber & c
                    End If
                Next
            End If
            ' A digit run too large for Int32 throws, and the catch then leaves the plain "COM"
            ' result.
            _tempPortName = _tempPortName & Convert.ToInt32(strPortNumber)
        Catch ex As Exception
            LogError(ex)
        End Try

        Return _tempPortName

    End Function

#End Region

End Module
