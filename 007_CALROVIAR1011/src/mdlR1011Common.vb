Imports ECTSerialPortComm

''' <summary>
''' State shared by the R1011 screen, the ECT and Standard Modbus classes and the main program:
''' titles, selection, protocol flags, command values, data-logging state, frame buffers and the
''' frame log. Arrays declared with (32) hold indexes 0 to 32, so bus addresses 1 to 32 index them
''' directly.
''' </summary>
Public Module mdlR1011Common

#Region "Common Variables"

    Public ReadConfig As Boolean = False
    Dim _intWritableModule As Integer
    Dim _intSelectedDeviceNo As Integer
    Dim blnWriteCommandInitialized As Boolean
    Dim _ECTModbus As Boolean
    Dim _StandardModbus As Boolean
    Dim m_intSelectedTabIndex As Integer
    Dim _strR1011Title As String = R1011USTitle

    Public _intMaxDevice As Integer = 32
    Private _intPollingTimeInterval As Integer = 10000
    Public intPollingIntervalIndex As Integer = -1

    Public Enum Selected_Location
        US
        EU
    End Enum

    Public SelectedLocation As Selected_Location = Selected_Location.US

    'Command values: the _Initial forms come from the last status read and are sent in the
    'control message until a command has been written.
    Public CompressorRunStatus As Boolean
    Public CompressorRunStatus_Initial As Boolean
    Public ModulationPercent As Byte
    Public ModulationPercent_Initial As Byte
    Public UnloaderPeriod As Byte
    Public UnloaderPeriod_Initial As Byte
    Public PerformedCommandWrite As Boolean = False
    Public blnWriteFlag As Boolean = False

    'Data logging
    Public blnDataLoggingEnabled As Boolean
    Public blnDataLoggingFileOpened As Boolean
    Public strPrevCompressorAlertStatus(32) As String
    Public dtLogIntervalSetting As Integer
    Public strApplicationStartTime As String

    Public iRetVal As Integer                'RETURN Value of commands
    ''' <summary>
    ''' Read result per bus address, 0 to 32. A list rather than an array, because callers use both
    ''' _blnReadModBus(n) and _blnReadModBus.Item(n).
    ''' </summary>
    Public _blnReadModBus As New List(Of Boolean)(New Boolean(32) {})

    Public ArrReceivedData1(32) As Array
    Public ArrReceivedData2(32) As Array
    Public ArrReceivedData3(32) As Array
    Public ArrReceivedData4(32) As Array
    Public ArrReceivedData5(32) As Array

    Public ArrTramsmittedData1(32) As Array
    Public ArrTramsmittedData2(32) As Array
    Public ArrTramsmittedData3(32) As Array
    Public ArrTramsmittedData4(32) As Array
    Public ArrTramsmittedData5(32) As Array

    Public Tx_Frame As System.Text.StringBuilder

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
    'Control message sent in network mode
    Public m_Tx_ControlMessage As Byte()
    Public m_Rx_ControlMessage As Byte()

    'Write frames
    Public m_W_Tx_ConfigMessage As Byte()
    Public m_W_Rx_ConfigMessage As Byte()
    Public m_W_Tx_FunctionalConfig As Byte()
    Public m_W_Rx_FunctionalConfig As Byte()
    Public m_W_Tx_Command As Byte()
    Public m_W_Rx_Command As Byte()
    Public m_W_Tx_Config_1 As Byte()
    Public m_W_Rx_Config_1 As Byte()
    Public m_W_Tx_Config_2 As Byte()
    Public m_W_Rx_Config_2 As Byte()
    Public m_W_Tx_Config_3 As Byte()
    Public m_W_Rx_Config_3 As Byte()
    Public m_W_Tx_Config_4 As Byte()
    Public m_W_Rx_Config_4 As Byte()
    Public m_W_Tx_WriteRequest As Byte()
    Public m_W_Rx_WriteResponse As Byte()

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

    Property MaxDevice() As Integer
        Get
            Return _intMaxDevice
        End Get
        Set(ByVal value As Integer)
            _intMaxDevice = value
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

    Property SelectedTabIndex() As Integer
        Get
            Return m_intSelectedTabIndex
        End Get
        Set(ByVal value As Integer)
            m_intSelectedTabIndex = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The title in use; the main program sets it to the US or EU title with the location.
    ''' </summary>
    Public Property R1011Title() As String
        Get
            Return _strR1011Title
        End Get
        Set(ByVal value As String)
            _strR1011Title = value
        End Set
    End Property

    Public ReadOnly Property R1011USTitle() As String
        Get
            Return "Valrerix K5 Scroll® with FenvoLio™ Diagnostics + Digital Capacity Control and Liquid Injection"
        End Get
    End Property

    Public ReadOnly Property R1011EURTitle() As String
        Get
            Return "Valrerix K5 Scroll® Digital with FenvoLio™ Diagnostics"
        End Get
    End Property

    ''' <summary>
    ''' Reads through objR1011Comm each time. It returns whatever obj_Communication1 currently holds.
    ''' </summary>
    Public ReadOnly Property PortCommunication1() As SerialPortCommunication
        Get
            Return objR1011Comm.obj_Communication1
        End Get
    End Property

    Public lstCoreR1011Device As New List(Of clsCoreR1011_Device)
    Public objCoreR1011Device As New clsCoreR1011_Device
    Public objR1011Comm As New clsR1011Comm

    Public Function Bin(ByVal Num As Single) As String
        Dim i As Integer
        Dim BinString As String = ""        'String containing binary equivalent
        Dim BinChArr() As String    'Array to store present binary digit
        Dim BinArr() As String      'Array to store converted binary value
        Dim iLength As Integer

        ' Digits come out least significant first and are reversed below. An input of 0 still
        ' makes one pass and yields "0".
        Do
            BinString = BinString & (Num Mod 2)
            Num = CLng(Num) \ 2
            iLength = iLength + 1
        Loop While Num >= 1

        ReDim BinChArr(iLength)
        ReDim BinArr(iLength)
        BinString = Trim(BinString)
        For i = 1 To iLength
            BinChArr(i) = Mid(BinString, i, 1)
        Next i
        BinString = ""
        For i = 1 To iLength
            BinArr(i) = BinChArr(iLength + 1 - i)
        Next i
        For i = 1 To iLength
            BinString = BinString & (BinArr(i))
        Next i
        ' Results shorter than 8 digits are padded to 8, so 5 gives "00000101".
        Do While Len(BinString) < 8
            BinString = "0" & BinString
        Loop
        Return (BinString)
    End Function

    ''' <summary>
    ''' Returns the list position of the device whose R1011_Status.DeviceID equals bytDeviceNo, or -1
    ''' when none matches.
    ''' </summary>
    Public Function ReturnDeviceLogID(ByVal bytDeviceNo As Integer) As Integer
        For i As Integer = 0 To lstCoreR1011Device.Count - 1
            If bytDeviceNo = CInt(lstCoreR1011Device.Item(i).R1011_Status.DeviceID) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns True (reject the key) for a second "." and for any character that is neither
    ''' numeric, ".", nor backspace (Chr(8)).
    ''' </summary>
    Public Function NumericOnly(ByVal pstrChar As Char, ByVal oTextBox As DevExpress.XtraEditors.TextEdit) As Boolean
        If ((Convert.ToString(pstrChar) = "." And InStr(oTextBox.Text, ".") > 0)) Then
            Return True
        ElseIf ((Convert.ToString(pstrChar) <> ".") And (CStr(pstrChar) <> Chr(8))) Then
            Return IIf(IsNumeric(pstrChar), False, True)
        End If
    End Function

    ''' <summary>
    ''' A null frame logs nothing. Bytes {1, 3, 255} are logged as "01 03 FF" after the send time.
    ''' </summary>
    Public Sub Make_Tx_frame(ByVal Tx() As Byte)
        Dim i As Integer
        Dim strTemp As String
        Dim outstring As String

        If Tx Is Nothing Or Tx_Frame Is Nothing Then
            Exit Sub
        End If
        outstring = ""
        Try
            For i = 0 To Tx.Length - 1
                strTemp = Hex(Tx(i)).PadLeft(2, "0"c)
                If outstring <> "" Then
                    outstring = outstring & " "
                End If
                outstring = outstring & strTemp
            Next i
            Tx_Frame.Append("Request Send (" & FormatDateTime(Date.Now, DateFormat.LongTime) & ")" & " -> " & outstring).AppendLine()
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A null frame logs ErrorMessage, or "No Response received..." when ErrorMessage is empty.
    ''' </summary>
    Public Sub Make_Rx_Frame(ByVal ReceivedFrame() As Byte, Optional ByVal ErrorMessage As String = "")
        Dim outstring As String = ""
        If Tx_Frame Is Nothing Then Exit Sub
        Try
            If ReceivedFrame IsNot Nothing Then
                For i As Integer = 0 To ReceivedFrame.Length - 1
                    outstring = outstring & " " & Hex(ReceivedFrame(i)).PadLeft(2, "0"c)
                Next i
                Tx_Frame.Append("Response received (" & FormatDateTime(Now, DateFormat.LongTime) & ") <- " & outstring).AppendLine()
            ElseIf ErrorMessage <> "" Then
                Tx_Frame.Append(ErrorMessage).AppendLine()
            Else
                Tx_Frame.Append("No Response received...").AppendLine()
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

End Module
