' Holds the application-wide state that the forms and communication code share: connection
' settings, the selected device, per-device arrays indexed by device number, registration details,
' and the byte buffers for each kind of request and response. The properties are plain wrappers
' over module fields, so a caller that sets SelectedDeviceNo, PortNumber or BaudRate changes what
' every other caller reads. Helper functions turn numbers into binary text, map Modbus error codes
' to names, check e-mail text, filter numeric keystrokes and measure time spans. Make_Tx_frame and
' Make_Rx_Frame add hex dumps of sent and received frames to the shared Tx_Frame builder, which
' must be created before either is called.
Imports CALROVIA.CPA.P510.Main
Imports ECTSerialPortComm

Public Module mdlCPACommon

#Region "Common Variables"

    Public ReadConfig As Boolean = False
    Dim _intWritableModule As Integer
    Dim _intSelectedDeviceNo As Integer
    Dim _bytDevice As Byte
    Dim strPassword As String
    Dim _intOldResolutionX As Integer
    Dim _intOldResolutionY As Integer
    Dim _byPortNumber As Byte
    Dim _intBaudRate As Integer
    Dim _byParity As Byte
    Dim strScanning As String
    Dim _intTimeInterval As Integer
    Dim _strUsermode As String
    Public blnWriteBaudRatePending As Boolean = False
    Dim blnWriteCommandInitialized As Boolean

    Dim _ECTModbus As Boolean
    Dim _StandardModbus As Boolean
    ''' <summary>
    ''' The tab index is kept as text and converted with CInt on each read through SelectedTabIndex.
    ''' </summary>
    Dim m_intSelectedTabIndex As String

    Public _SelectedDevice As String
    Public blnDataLoggingEnabled As Boolean

    ''' <summary>
    ''' Declared with an upper bound of 32, these per-device arrays have slots 0 through 32, so
    ''' device numbers 1 to 32 can index them directly.
    ''' </summary>
    Public strPrevCompressorAlertStatus(32) As String

    Public CommuncationMode As Communication = Communication.ECT

    ''' <summary>
    ''' Each element is itself an Array, so each device number can hold one whole received array in
    ''' each of the four sets.
    ''' </summary>
    Public ArrReceivedData1(32) As Array
    Public ArrReceivedData2(32) As Array
    Public ArrReceivedData3(32) As Array
    Public ArrReceivedData4(32) As Array

    Public ArrTramsmittedData1(32) As Array
    Public ArrTramsmittedData2(32) As Array
    Public ArrTramsmittedData3(32) As Array
    Public ArrTramsmittedData4(32) As Array

    Public intHistConfigTimr As Integer = 0
    Public intLastModuleScanned As Integer = 1
    Public blnShowStatusColumn As Boolean = False

    Public _blnReadModBus(32) As Boolean

    Public _intMFound As Integer = 0
    ''' <summary>
    ''' This matches the upper bound of 32 on the per-device arrays. SaveSheetInformation loops 1 To
    ''' MaxDevice over ArrSheetNo, so MaxDevice must stay at or below 32.
    ''' </summary>
    Public _intMaxDevice As Integer = 32


    ''' <summary>
    ''' Starts at 10000, and callers read and change it only through PollingTimeInterval.
    ''' </summary>
    Private _intPollingTimeInterval As Integer = 10000
    Public intPollingIntervalIndex As Integer = -1

    Property SelectedDevice() As String
        Get
            Return _SelectedDevice
        End Get
        Set(ByVal value As String)
            _SelectedDevice = value
        End Set
    End Property

    Property WritableModule() As Integer
        Get
            Return _intWritableModule
        End Get
        Set(ByVal value As Integer)
            _intWritableModule = value
        End Set
    End Property

    Property SelectedDeviceNo() As Integer
        Get
            Return _intSelectedDeviceNo
        End Get
        Set(ByVal value As Integer)
            _intSelectedDeviceNo = value
        End Set
    End Property

    Property DeviceNo() As Byte
        Get
            Return _bytDevice
        End Get
        Set(ByVal value As Byte)
            _bytDevice = value
        End Set
    End Property


    Property Password() As String
        Get
            Return strPassword
        End Get
        Set(ByVal value As String)
            strPassword = value
        End Set
    End Property


    Property OldResolutionX() As Integer
        Get
            Return _intOldResolutionX
        End Get
        Set(ByVal value As Integer)
            _intOldResolutionX = value
        End Set
    End Property


    Property OldResolutionY() As Integer
        Get
            Return _intOldResolutionY
        End Get
        Set(ByVal value As Integer)
            _intOldResolutionY = value
        End Set
    End Property

    Property PortNumber() As Byte
        Get
            Return _byPortNumber
        End Get
        Set(ByVal value As Byte)
            _byPortNumber = CByte(value)
        End Set
    End Property

    Property BaudRate() As Integer
        Get
            Return _intBaudRate
        End Get
        Set(ByVal value As Integer)
            _intBaudRate = value
        End Set
    End Property

    Property Parity() As Byte
        Get
            Return _byParity
        End Get
        Set(ByVal value As Byte)
            _byParity = value
        End Set
    End Property

    Property Scanning() As String
        Get
            Return strScanning
        End Get
        Set(value As String)
            strScanning = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns arrDeviceId, declared further down. The setter replaces that String array
    ''' with the given Array, so the value must convert to a String array.
    ''' </summary>
    Property DeviceId() As Array
        Get
            Return arrDeviceId
        End Get
        Set(ByVal value As Array)
            arrDeviceId = value
        End Set
    End Property

    Property ModuleFound() As Integer
        Get
            Return _intMFound
        End Get
        Set(ByVal value As Integer)
            _intMFound = value
        End Set
    End Property

    Property MaxDevice() As Integer
        Get
            Return _intMaxDevice
        End Get
        Set(ByVal value As Integer)
            _intMaxDevice = value
        End Set
    End Property

    Property TimeInterval() As Integer
        Get
            Return _intTimeInterval
        End Get
        Set(ByVal value As Integer)
            _intTimeInterval = value
        End Set
    End Property

    Property PollingTimeInterval() As Integer
        Get
            Return _intPollingTimeInterval
        End Get
        Set(ByVal value As Integer)
            _intPollingTimeInterval = value
        End Set
    End Property

    Public iTryCount As Integer

    Property UserMode() As String
        Get
            Return _strUsermode
        End Get
        Set(ByVal value As String)
            _strUsermode = value
        End Set
    End Property

    Property WriteCommandInitialized() As Boolean
        Get
            Return blnWriteCommandInitialized
        End Get
        Set(ByVal value As Boolean)
            blnWriteCommandInitialized = value
        End Set
    End Property

    Property ECTModbus As Boolean
        Get
            Return _ECTModbus
        End Get
        Set(ByVal value As Boolean)
            _ECTModbus = value
        End Set
    End Property

    Property StandardModbus As Boolean
        Get
            Return _StandardModbus
        End Get
        Set(ByVal value As Boolean)
            _StandardModbus = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the integer in a String field, and the getter converts it back with CInt.
    ''' </summary>
    Property SelectedTabIndex() As Integer
        Get
            Return CInt(m_intSelectedTabIndex)
        End Get
        Set(ByVal value As Integer)
            m_intSelectedTabIndex = value
        End Set
    End Property

    Public Enum Communication
        Standard
        ECT
    End Enum

    ''' <summary>
    ''' NONE is pinned to 0, and the rest follow as 1 to 4 in declaration order, so stored integers
    ''' map back to these names.
    ''' </summary>
    Public Enum IsMailSend
        NONE = 0
        NOT_SENT
        SENT
        SENDING
        CANCEL
    End Enum

    Public Enum Units
        English
        Metric
    End Enum

    'Form Shared variables
    Public Tx_Frame As System.Text.StringBuilder
    Public strEntirefileTemp() As String
    Public gblnAddModule As Boolean = False
    Public blnStartupScan As Boolean = False
    Public arrDeviceId(32) As String
    Public bytScannedDevice() As Byte
    Public bytAvailableDevice() As Byte
    Public blnWriteToModule(32) As Boolean
    Public bytArray(100) As Byte
    Public blnManualScan As Boolean = False
    ''' <summary>
    ''' A grid of 33 by 4 cells: the first index is a device number from 0 to 32, the second runs 0
    ''' to 3.
    ''' </summary>
    Public intLogRowNo(32, 3) As Integer
    Public intCPALogRowNo(32, 3) As Integer
    Public ArrCOMPort(10) As Integer
    Public iNoOfCOMPorts As Integer = 0
    'Registration Variables
    Public strStartDirectory As String = ""
    Public iRetVal As Integer                'RETURN Value of commands
    Public intread As Integer            'DATA read from Serial port
    Public intActiveSheetNo As Integer
    ''' <summary>
    ''' Slot i holds the device number assigned to sheet slot i, and 0 marks a free slot.
    ''' SaveSheetInformation fills this array.
    ''' </summary>
    Public ArrSheetNo(32) As Integer
    Public blnSwapValues(32) As Boolean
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
    'Constants
    Public Const SCAN_INTERVAL = 60 'In Seconds
    'This controls how often we save the datalogging to the hard drive. Initially ,It's been set up to save every 5 minutes. Taking into consideration, the number of different sensors we remotely connected at one time,the original idea was to save every 1 minutes, which is time consuming while there are many files been saved. 
    Public Const DATALOG_SAVE_INTERVAL As Integer = 5

    Public Const strSoftwareVersion As String = "1.01.11"

    Public Const strSoftwareName As String = "FenvoLio - PC Communication Software"

    'This is intended to store all the status byte data over the interval
    Public m_Tx_Status As Byte()
    Public m_Rx_Status As Byte()
    'This is intended to store all the configrations
    Public m_Tx_Config As Byte()
    Public m_Rx_Config As Byte()
    'This is intended to store all the function configrations
    Public m_Tx_ConfigFunction As Byte()
    Public m_Rx_ConfigFunction As Byte()
    'This is intended to store the device information
    Public m_Tx_DeviceInfo As Byte()
    Public m_Rx_DeviceInfo As Byte()
    'This is intended to store the history information
    Public m_Tx_History As Byte()
    Public m_Rx_History As Byte()
    'This is intended to store debug data
    Public m_Tx_Debug As Byte()
    Public m_Rx_Debug As Byte()


    Public dtLogIntervalSetting As Integer
    'Remote Reset
    Public pntRemoteReset As Point
    Public pntClearHistory As Point
    Public blnReadHistoryConfigInfo As Boolean
    Public blnDataLoggingFileOpened As Boolean
    Public blnFirstClick As Boolean
    Public strApplicationStartTime As String
    Public strApplicationStartDtTime As String
#End Region


    Public ReadOnly Property P510Title() As String
        Get
            Return "Valrerix K5 Scroll® Compressor with FenvoLio™ Diagnostics"
        End Get
    End Property

    Public ReadOnly Property CPATitle() As String
        Get
            Return "Valrerix PerformanceAlert™"
        End Get
    End Property

    ''' <summary>
    ''' objCPAComm is created when the module initialises, so this getter only depends on
    ''' obj_Communication1 inside it.
    ''' </summary>
    Public ReadOnly Property PortCommunication1() As SerialPortCommunication
        Get
            Return objCPAComm.obj_Communication1
        End Get
    End Property

    ''' <summary>
    ''' ReturnDeviceIndex and ReturnDeviceLogID search this list. The positions they return are list
    ''' indexes, not device numbers.
    ''' </summary>
    Public lstCoreCPADevice As New List(Of clsCoreCPA_Device)
    Public objCoreCPADevice As New clsCoreCPA_Device
    Public objCPAComm As New clsCPAComm

    ''' <summary>
    ''' Builds the binary digits least significant first, then reverses them. For 6 the loop gives
    ''' "011", the reversal gives "110", and padding gives "00000110". An input of 0 runs the loop
    ''' once and returns "00000000".
    ''' </summary>
    Public Function Bin(ByVal Num As Single) As String
        Dim i As Integer
        Dim BinString As String = ""        'String containing binary equivalent
        Dim BinChar As String
        Dim BinChArr() As String    'Array to store present binary digit
        Dim BinArr() As String      'Array to store converted binary value
        Dim iLength As Integer

        ' The loop body runs at least once, so iLength is never 0 and BinString always has one
        ' digit per halving step.
        Do
            BinString = BinString & (Num Mod 2)
            Num = CLng(Num) \ 2
            iLength = iLength + 1
        Loop While Num >= 1

        ' The arrays are sized iLength + 1 so the 1-based loops below can use indexes 1 to
        ' iLength, leaving index 0 unused.
        ReDim BinChArr(iLength)
        ReDim BinArr(iLength)
        BinString = Trim(BinString)
        'Get the present binary digit first
        For i = 1 To iLength
            BinChArr(i) = Mid(BinString, i, 1)
        Next i
        BinString = ""
        'Reverse the binary digit array
        For i = 1 To iLength
            BinArr(i) = BinChArr(iLength + 1 - i)
        Next i
        For i = 1 To iLength
            BinString = BinString & (BinArr(i))
        Next i
        ' Only results shorter than 8 digits are padded, and only up to 8. Results of 9 or more
        ' digits come back unpadded.
        If Len(BinString) < 16 Then
            'Add the zero's here
            Do While Len(BinString) < 8
                BinString = "0" & BinString
            Loop
        End If
        Return (BinString)
    End Function

    ''' <summary>
    ''' Maps a numeric Modbus error code from 15000 to 15011 to its constant name, for display.
    ''' </summary>
    Public Function DisplayMODBUS_ErrMsg(ByVal errNo As Integer) As String
        Try
            Select Case errNo
                Case 15000
                    Return "PORT_NOT_FOUND"
                Case 15001
                    Return "INVALID_CRC"

                Case 15003
                    Return "WRONG_FUNCTION_CODE"
                Case 15004
                    Return "WRONG_REGISTER_NO"
                Case 15005
                    Return "WRONG_REGISTER_ADDRESS"
                Case 15006
                    Return "INVALID_FRAME_SIZE"
                Case 15007
                    Return "INVALID_RESPONSE"
                Case 15008
                    Return "INVALID_SLAVE_ADDRESS"
                Case 15009
                    Return "INVALID_FUNCTION_RECEIVED"
                Case 15010
                    Return "PORT_NOT_CONFIGURED"
                Case 15011
                    Return "FRAME_NOT_RECEIVED"
            End Select
            ' The function name is read here as its own return value, which is Nothing at this
            ' point. Codes not listed above, 15002 included, therefore return Nothing.
            Return DisplayMODBUS_ErrMsg
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    Public Function ValidEmail(ByVal strCheck As String) As Boolean
        Dim iCntr As Integer
        Dim blnCheck As Boolean
        Dim strHold As String
        Try
            strHold = ""

            ' Any double-quote character rejects the address outright.
            blnCheck = InStr(1, strCheck, Chr(34)) <= 0
            If blnCheck = False Then
                ValidEmail = blnCheck
                Exit Function
            End If
            blnCheck = InStr(1, strCheck, "..") <= 0
            If blnCheck = False Then
                ValidEmail = blnCheck
                Exit Function
            End If
            ' The two branches make the same test from opposite sides. Whichever string is shorter
            ' is walked character by character and searched for in the longer one. Either way, a
            ' space or any listed symbol rejects the address.
            If Len(strCheck) > Len("!#$%^&*()=+{}[]|\;:'/?>,<" & " ") Then
                For iCntr = 1 To Len("!#$%^&*()=+{}[]|\;:'/?>,<" & " ")
                    If InStr(strCheck, Mid$("!#$%^&*()=+{}[]|\;:'/?>,<" & " ", iCntr, 1)) > 0 Then
                        blnCheck = False
                        ValidEmail = blnCheck
                        Exit Function
                    End If
                Next
            Else
                For iCntr = 1 To Len(strCheck)
                    If InStr("!#$%^&*()=+{}[]|\;:'/?>,<" & " ", Mid$(strCheck, iCntr, 1)) > 0 Then
                        blnCheck = False
                        ValidEmail = blnCheck
                        Exit Function
                    End If
                Next
            End If
            ' The "@" must be present and not the first character, so at least one character comes
            ' before it.
            If InStr(1, strCheck, "@") > 1 Then
                blnCheck = Len(Mid(strCheck, InStr(1, strCheck, "@") - 1)) > 0
            Else
                blnCheck = False
            End If
            If blnCheck = False Then
                ValidEmail = blnCheck
                Exit Function
            End If
            ' From here on, strCheck holds only the part after the first "@", and a second "@" in
            ' it fails the check.
            strCheck = Mid(strCheck, InStr(1, strCheck, "@") + 1)
            blnCheck = InStr(1, strCheck, "@") <= 0
            If blnCheck = False Then
                ValidEmail = blnCheck
                Exit Function
            End If
            ' The domain part needs a "." that is not its first character, so "a@.com" fails.
            If InStr(1, strCheck, ".") > 1 Then
                strHold = Mid(strCheck, InStr(1, strCheck, ".") + 1)
            Else
                blnCheck = False
            End If
            If blnCheck = False Then
                ValidEmail = blnCheck
                Exit Function
            End If
            blnCheck = Len(strHold) > 0 And InStr(1, strCheck, ".") < Len(strCheck)
            If blnCheck = False Then
                ValidEmail = blnCheck
                Exit Function
            End If
            ValidEmail = blnCheck
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Stores the device number in the first free slot of ArrSheetNo and records the slot number in
    ''' the registry under the device number as key. There is no check for a slot already held by
    ''' the same device, so a repeated call gives that device a second slot. Any exception is
    ''' swallowed.
    ''' </summary>
    Public Sub SaveSheetInformation(ByVal intDeviceNo As Integer)
        Try
            Dim i As Integer
            For i = 1 To MaxDevice
                If ArrSheetNo(i) = 0 Then
                    SaveSetting("P55", "SheetInformation", intDeviceNo, i)
                    ArrSheetNo(i) = intDeviceNo
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the registration fields from the per-user settings store, with an empty string when a
    ''' key is missing. The "CellPh" key fills strCallPh. An exception stops loading and leaves the
    ''' remaining fields as they were.
    ''' </summary>
    Public Sub GetMailDetails()
        Try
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
    ''' Its signature fits a Predicate(Of clsCoreCPA_Device). It matches a device whose history
    ''' DeviceID equals the shared SelectedDeviceNo. If an exception occurs, it is logged and the
    ''' result is False.
    ''' </summary>
    Public Function FindCPA_History(ByVal objCPA As clsCoreCPA_Device) As Boolean
        Try
            If objCPA.CPA_History.DeviceID = SelectedDeviceNo Then
                FindCPA_History = True
            Else
                FindCPA_History = False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Searches lstCoreCPADevice for a matching CPA_Status.DeviceID and returns its list position.
    ''' When nothing matches, it returns -1.
    ''' </summary>
    Public Function ReturnDeviceIndex(ByVal bytDeviceNo As Integer) As Integer
        For i As Integer = 0 To lstCoreCPADevice.Count - 1
            ' The first match wins, so if two devices share a DeviceID, only the earlier list
            ' position is ever returned.
            If bytDeviceNo = CInt(lstCoreCPADevice.Item(i).CPA_Status.DeviceID) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Runs the same search as ReturnDeviceIndex on CPA_Status.DeviceID and returns the list
    ''' position, or -1 when there is no match.
    ''' </summary>
    Public Function ReturnDeviceLogID(ByVal bytDeviceNo As Integer) As Integer
        For i As Integer = 0 To lstCoreCPADevice.Count - 1
            If bytDeviceNo = CInt(lstCoreCPADevice.Item(i).CPA_Status.DeviceID) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns True when a keystroke should be rejected. A second "." in the box is rejected, and
    ''' so is any non-digit other than "." and backspace. Typing "5" returns False, "a" returns
    ''' True, and "." into "3.2" returns True. A first "." or a backspace falls through every branch
    ''' and returns the default, False, so it is allowed.
    ''' </summary>
    Public Function NumericOnly(ByVal pstrChar As Char, ByVal oTextBox As DevExpress.XtraEditors.TextEdit) As Boolean

        If ((Convert.ToString(pstrChar) = "." And InStr(oTextBox.Text, ".") > 0)) Then
            Return True
        ElseIf ((Convert.ToString(pstrChar) <> ".") And (CStr(pstrChar) <> Chr(8))) Then
            Return IIf(IsNumeric(pstrChar), False, True)
        End If
    End Function

    ''' <summary> 
    ''' Calculates time difference in minutes between 2 date and times 
    ''' </summary> 
    ''' <param name="t1">earlier time (date)</param> 
    ''' <param name="t2">later time (date)</param> 
    ''' <returns>Difference in specified format</returns> 
    ''' <remarks></remarks> 
    Public Function TimeDiff(ByVal t1, ByVal t2) As String
        ' The seconds between the times of day, plus a day for each day between the dates, are
        ' turned into whole minutes. For 10:15:30 to 11:47:10 the difference is 5500 s, which is
        ' 1 h and 1900 s, giving "91".
        Dim lngHourDiff, lngMinDiff, lngMinstotSec, lngHrstotSec As Object
        Dim lngTemptime As Object

        Try
            lngHrstotSec = CInt(Hour(t1) * 3600) + CInt(Minute(t1) * 60) + CInt(Second(t1))
            lngMinstotSec = CInt(Hour(t2) * 3600) + CInt(Minute(t2) * 60) + CInt(Second(t2))
            lngTemptime = lngMinstotSec - lngHrstotSec + DateDiff(DateInterval.Day, CDate(t1).Date, CDate(t2).Date) * 86400
            ' Int rounds down, so when t2 is earlier the hour count goes negative. For example,
            ' -90 s gives -1 hour and 58 minutes, and returns "-02".
            lngHourDiff = Int(lngTemptime / 3600)
            lngTemptime = lngTemptime - (lngHourDiff * 3600)
            lngMinDiff = Int(lngTemptime / 60)
            lngTemptime = lngTemptime - (lngMinDiff * 60)


            ' Leftover seconds are dropped, and the "00" format pads to at least two digits. 5500
            ' s gives "91" and 300 s gives "05". Any exception returns Nothing.
            Return Format(lngHourDiff * 60 + lngMinDiff, "00")

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Writes a timestamped line with each request byte in two-digit hex, separated by spaces. The
    ''' bytes {1, 3, 0, 10} give "01 03 00 0A". A Nothing array writes nothing.
    ''' </summary>
    Public Sub Make_Tx_frame(ByVal Tx() As Byte)
        Dim i As Integer
        Dim strTemp As String
        Dim outstring As String
        Dim Temp As String
        Dim TimeFormat As Date

        If Tx Is Nothing Then
            Exit Sub
        End If
        outstring = ""
        Try

            For i = 0 To Tx.Length - 1
                ' Hex gives no leading zero, so single-digit results get one. Byte 10 gives "A",
                ' which becomes "0A".
                If Len(Hex(Tx(i))) <= 1 Then
                    strTemp = "0" & Hex(Tx(i))
                Else
                    strTemp = Hex(Tx(i))
                End If
                If outstring <> "" Then
                    outstring = outstring & " "
                End If
                outstring = outstring & strTemp
            Next i
            TimeFormat = Date.Now
            Temp = "Request Send (" & FormatDateTime(TimeFormat, DateFormat.LongTime) & ")" & " -> " & outstring
            'Transmitted data

            Try
                ' If Tx_Frame has not been assigned, the append fails and the inner Catch drops
                ' the line without logging it.
                Tx_Frame.Append(Temp).AppendLine()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Writes to the same Tx_Frame builder as Make_Tx_frame, so requests and responses appear in
    ''' one log in call order. A Nothing frame writes ErrorMessage, or a default notice when
    ''' ErrorMessage is empty.
    ''' </summary>
    Public Sub Make_Rx_Frame(ByVal ReceivedFrame() As Byte, Optional ByVal ErrorMessage As String = "")

        Dim Temp As String
        Dim strTemp As String
        Dim outstring As String
        outstring = ""
        Try
            Dim i As Integer
            If ReceivedFrame IsNot Nothing Then
                Temp = "Response received"
                For i = 0 To ReceivedFrame.Length - 1
                    If Len(Hex(ReceivedFrame(i))) <= 1 Then
                        If (Hex(ReceivedFrame(i)) & "") = "" Then
                            ReceivedFrame(i) = "00"
                        End If
                        strTemp = "0" & Hex(ReceivedFrame(i))
                    Else
                        strTemp = Hex(ReceivedFrame(i))
                    End If
                    ' A space goes before each byte, not between bytes, so the dump starts with an
                    ' extra space. {1, 3} gives " 01 03" after the arrow.
                    outstring = outstring & " " & strTemp
                Next i

                Temp = Temp & " (" & FormatDateTime(Now, DateFormat.LongTime) & ") <- " & outstring

                Try
                    Tx_Frame.Append(Temp).AppendLine()
                Catch ex As Exception
                End Try
            Else
                If ErrorMessage <> "" Then
                    Temp = ErrorMessage
                Else
                    Temp = "No Response received..."
                End If

                Try
                    Tx_Frame.Append(Temp).AppendLine()
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

End Module
