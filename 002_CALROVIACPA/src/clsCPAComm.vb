' Builds fixed request frames for the device at DeviceAddress and sends each one through
' obj_Communication1.SendFrame, then reads the reply from OutData. Every command function follows
' the same path: it returns -1 at once if the serial port is closed, fills the shared InData
' buffer with the device address in byte 0 and fixed bytes after it, sends it, and returns SUCCESS
' (0) or -1, passing any exception to LogError. The P510 read commands also file their request and
' reply arrays under the device address and return the request through a ByRef argument. The
' diagnostic request carries LED, relay and valve bytes that private helpers build from
' lstCoreCPADevice settings, by packing flags into a binary string and converting it with
' baseN2dec. InData and OutData are instance state, so a buffer length left by one command carries
' into any later command that does not ReDim it, and overlapping calls on one instance would write
' into the same buffers.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.IO.Ports
Imports ErrorHandler.clsErrorHandler

Imports ECTSerialPortComm
Imports ECTSerialPortComm.SerialPortCommunication
Public Class clsCPAComm
    ''' <summary>
    ''' Range limits for register counts, device addresses, register addresses and function codes,
    ''' grouped here with the protocol constants below.
    ''' </summary>
    Const LOWER_LIMIT_NUMBER_OF_REGISTER As Integer = 1
    Const UPPER_LIMIT_WRITE_BLOCK As Integer = 123
    Const UPPER_LIMIT_HOLDING_INPUT As Integer = 125
    Const UPPER_LIMIT_BINARY_REGISTER As Integer = 2000
    Const LOWER_LIMIT_ADDRESSOF_DEVICE As Integer = 1
    Const UPPER_LIMIT_ADDRESSOF_DEVICE As Integer = 255
    Const REGISTER_START_ADDRESS As Integer = 0
    Const REGISTER_HIGH_ADDRESS As Integer = 255
    Const LOWER_FUNCTION_CODE As Integer = 0
    Const UPPER_FUNCTION_CODE As Integer = 247
    Private Const FAILURE As Integer = &H11
    Private Const WRITE_COUNT As Integer = 1
    Private Const READ_HOLD_REGISTER As Integer = 3 'Holding register function code
    Private Const READ_INPUT_REGISTER As Integer = 4 'Input register function code
    Private Const BINARY_INPUT As Integer = 2
    'Modbus Parameters
    Private Const ADDRESS_HI As Integer = 0
    Private Const NO_REGISTER_HI As Integer = 0
    Private Const WRITE_P55 As Integer = 6
    Private Const WRITEBLOCK As Integer = 16

    'Error Codes
    Public Const ERROR_PORT_NOT_FOUND As Integer = 15000
    Public Const INVALID_CRC As Integer = 15001
    Public Const WRONG_ADDRESSOF_DEVICE As Integer = 15002
    Public Const WRONG_FUNCTION_CODE As Integer = 15003
    Public Const WRONG_REGISTER_NO As Integer = 15004
    Public Const WRONG_REGISTER_ADDRESS As Integer = 15005
    Public Const INVALID_FRAME_SIZE As Integer = 15006
    Public Const INVALID_RESPONSE As Integer = 15007
    Public Const INVALID_SLAVE_ADDRESS As Integer = 15008
    Public Const INVALID_FUNC_RECEIVED As Integer = 15009
    Public Const PORT_NOT_CONFIGURED As Integer = 15010
    Public Const FRAME_NOT_RECEIVED As Integer = 15011
    Public Const INVALID_MASTER_ADDRESS As Integer = 15012
    Public Const INVALID_SUBNET_ADDRESS As Integer = 15013
    Public Const INVALID_NODE_TYPE As Integer = 15014
    Public Const INVALID_PACKET_LENGTH As Integer = 15015
    ''' <summary>
    ''' SUCCESS is the only one of these codes that the command functions below return; their
    ''' failure result is the literal -1, not one of the 15000-range codes.
    ''' </summary>
    Public Const SUCCESS As Integer = 0

    Dim m_bytDeviceAddress As Byte = 0
    Dim m_bytFunCode As Byte = 0
    Dim m_iStartAdd As Integer = 0
    Dim m_iNoofRegs As Integer = 0
    Dim m_iReadTimeout As Integer = 0
    ''' <summary>
    ''' Request buffer shared by every command function; it starts with eight bytes (indices 0 to
    ''' 7), and any function that uses ReDim replaces it with a new zero-filled array of its own
    ''' length.
    ''' </summary>
    Private m_Indata(7) As Byte
    ''' <summary>
    ''' Reply buffer; each command reads its length after SendFrame to decide whether the exchange
    ''' counts as successful.
    ''' </summary>
    Private m_Outdata(7) As Byte
    Private m_WriteData As Byte = 0
    ''' <summary>
    ''' Carries the lstCoreCPADevice index from P510_Diagnostic to Diagnostic_ValvePosition, which
    ''' reads this field instead of taking the index as a parameter, so it must be set before that
    ''' call.
    ''' </summary>
    Private m_DiagIndex As Integer = 0

    Dim m_intFileNumber As Integer
    Dim m_intRecordNumber As Integer
    ''' <summary>
    ''' Serial link used by every command; each function checks COMPORT.IsOpen before touching the
    ''' buffers, so nothing is written when the port is closed.
    ''' </summary>
    Public obj_Communication1 As New SerialPortCommunication


    ''' <summary>
    ''' Sets MaxDevice to 32 each time an instance is created.
    ''' </summary>
    Sub New()
        MaxDevice = 32
    End Sub
    Private m_Index As Integer
    ''' <summary>
    ''' Not read by the command functions shown; P510_Diagnostic has its own Index parameter that
    ''' hides this property inside that method.
    ''' </summary>
    Public Property Index() As Integer
        Get
            Return m_Index
        End Get
        Set(ByVal value As Integer)
            m_Index = value
        End Set
    End Property
    Public Property DeviceAddress() As Byte
        Get
            Return m_bytDeviceAddress
        End Get
        Set(ByVal Value As Byte)
            m_bytDeviceAddress = Value
        End Set
    End Property

    Public Property FunctionCode() As Byte
        Get
            Return m_bytFunCode
        End Get
        Set(ByVal Value As Byte)
            m_bytFunCode = Value

        End Set
    End Property

    Public Property FileNumber() As Integer
        Get
            Return m_intFileNumber
        End Get
        Set(ByVal Value As Integer)
            m_intFileNumber = Value
        End Set
    End Property

    Public Property RecordNumber() As Integer
        Get
            Return m_intRecordNumber
        End Get
        Set(ByVal Value As Integer)
            m_intRecordNumber = Value
        End Set
    End Property

    Public Property StartAddressOfRegister() As Integer
        Get
            Return m_iStartAdd
        End Get
        Set(ByVal Value As Integer)
            m_iStartAdd = Value
        End Set
    End Property

    Public Property NoofRegisters() As Integer
        Get
            Return m_iNoofRegs
        End Get
        Set(ByVal Value As Integer)
            m_iNoofRegs = Value

        End Set
    End Property

    Public Property ReadTimeOut() As Integer
        Get
            Return m_iReadTimeout
        End Get
        Set(ByVal Value As Integer)
            m_iReadTimeout = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands back the array itself, so InData(n) = x writes straight into m_Indata, and
    ''' ReDim InData installs a new array through the setter.
    ''' </summary>
    Public Property InData() As Byte()
        Get
            Return m_Indata
        End Get
        Set(ByVal Value As Byte())
            m_Indata = Value
        End Set
    End Property
    Public Property OutData() As Byte()
        Get
            Return m_Outdata
        End Get
        Set(ByVal Value As Byte())
            m_Outdata = Value
        End Set
    End Property

    Public Property WriteData() As Byte
        Get
            Return m_WriteData
        End Get
        Set(ByVal Value As Byte)
            m_WriteData = Value
        End Set
    End Property


#Region "P510 Configuration Device"
#Region "P510 Configuration Commands"

    ''' <summary>
    ''' Sends a six-byte request padded to eight bytes and reports only whether SendFrame returned
    ''' True; unlike P510_Config_Read, which builds the same bytes, it stores nothing and does not
    ''' check the reply length.
    ''' </summary>
    Public Function ReadConfig(Optional ByVal ErrorStatus As String = "") As Integer

        Try

            ' The result starts at -1, so the closed-port exit and the Catch path both return -1
            ' unless SUCCESS was already assigned.
            ReadConfig = -1
            Dim bytRetVal As Byte
            Dim bytOutByte() As Byte
            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            ' A fresh eight-byte array leaves bytes 6 and 7 at zero.
            ReDim InData(7)
            ReDim bytOutByte(7)

            Dim Index As Integer = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H65
            InData(2) = &H1
            InData(3) = &H2F
            InData(4) = &H0
            InData(5) = &H0

            ' SendFrame is called without the register count argument here, unlike the P510_ read
            ' commands.
            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus) Then

                ReadConfig = SUCCESS
                Index = OutData.Length
                Exit Function
            Else

                Index = OutData.Length
                ReadConfig = -1

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Writes indices 0 to 7 into whatever array InData currently holds, with no ReDim, so it needs
    ''' at least eight bytes: after a DeviceID command leaves seven, the write to index 7 throws,
    ''' LogError runs and -1 is returned; after P510_Diagnostic leaves twelve, bytes 8 to 11 from
    ''' that request are sent as well.
    ''' </summary>
    Public Function WriteConfig(Optional ByVal ErrorStatus As String = "") As Integer

        Try

            WriteConfig = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            InData(0) = Me.DeviceAddress
            InData(1) = &H66
            InData(2) = &H15
            InData(3) = &H6
            InData(4) = &H1
            InData(5) = &H30
            InData(6) = &H0
            InData(7) = &H0

            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus) Then

                WriteConfig = SUCCESS
            Else

                WriteConfig = -1

            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Same path and buffer rules as WriteConfig; only bytes 2 and 5 differ (&amp;H3C and &amp;H2F
    ''' instead of &amp;H15 and &amp;H30).
    ''' </summary>
    Public Function WriteConfig_Asset(Optional ByVal ErrorStatus As String = "") As Integer

        Try

            WriteConfig_Asset = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            InData(0) = Me.DeviceAddress
            InData(1) = &H66
            InData(2) = &H3C
            InData(3) = &H6
            InData(4) = &H1
            InData(5) = &H2F
            InData(6) = &H0
            InData(7) = &H0


            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus) Then

                WriteConfig_Asset = SUCCESS
            Else

                WriteConfig_Asset = -1

            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Same as WriteConfig except byte 2 is &amp;H1D.
    ''' </summary>
    Public Function WriteConfig_CPA(Optional ByVal ErrorStatus As String = "") As Integer

        Try

            WriteConfig_CPA = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            InData(0) = Me.DeviceAddress
            InData(1) = &H66
            InData(2) = &H1D
            InData(3) = &H6
            InData(4) = &H1
            InData(5) = &H30
            InData(6) = &H0
            InData(7) = &H0


            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus) Then

                WriteConfig_CPA = SUCCESS
            Else

                WriteConfig_CPA = -1

            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Same as WriteConfig_Asset except byte 2 is &amp;H33.
    ''' </summary>
    Public Function WriteConfig_Asset_CPA(Optional ByVal ErrorStatus As String = "") As Integer

        Try

            WriteConfig_Asset_CPA = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            InData(0) = Me.DeviceAddress
            InData(1) = &H66
            InData(2) = &H33
            InData(3) = &H6
            InData(4) = &H1
            InData(5) = &H2F
            InData(6) = &H0
            InData(7) = &H0


            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus) Then

                WriteConfig_Asset_CPA = SUCCESS
            Else

                WriteConfig_Asset_CPA = -1

            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Polls the device and hands the request array back through Tx_Status. The first SendFrame
    ''' result is only provisional: the final value comes from the reply length checks below, after
    ''' at most one resend.
    ''' </summary>
    Public Function P510_Status(ByRef Tx_Status As Byte(), Optional ByVal ErrorStatus As String = "") As Integer

        Try

            P510_Status = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            ReDim InData(7)
            Dim Index As Integer
            Dim bytOutData() As Byte

            ReDim bytOutData(34)

            Index = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H65
            InData(2) = &H1
            InData(3) = &H2C
            InData(4) = &H0
            InData(5) = &H0

            ' NoofRegisters is passed as the fourth argument, so its current property value
            ' travels with every P510_ read.
            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                P510_Status = SUCCESS
            Else
                P510_Status = -1
            End If

            Index = OutData.Length


            ReDim bytOutData(Index)
            ' Files the request and reply arrays in slot DeviceAddress, so each device address
            ' keeps only its latest status exchange.
            ArrTramsmittedData1(DeviceAddress) = InData
            ArrReceivedData1(DeviceAddress) = OutData
            Tx_Status = InData

            ' A reply of five bytes or fewer triggers one resend; if that resend returns False,
            ' control jumps to TimeOut and the function returns -1.
            If OutData.Length <= 5 Then
                If Not obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                    GoTo TimeOut
                End If

            End If
            ' Only a reply longer than eight bytes with ErrorStatus still empty returns SUCCESS;
            ' for example a 20-byte reply gives 0, while a 7- or 8-byte reply gives -1 even when
            ' SendFrame returned True. ErrorStatus is ByVal, so whatever it holds here is never
            ' passed back to the caller.
            If OutData.Length > 8 Then
                If ErrorStatus = "" Then
                    P510_Status = SUCCESS
                    Exit Function
                End If
            End If
' Every path that does not exit above ends here and overwrites the result with -1.
TimeOut:
11111:      P510_Status = -1

        Catch ex As Exception
            LogError(ex)
        End Try

    End Function
    ''' <summary>
    ''' Sends a five-byte identification request in a seven-byte buffer and returns the request
    ''' through Tx_DeviceInfo; nothing is filed under the device address.
    ''' </summary>
    Public Function P510_DeviceID_Regular(ByRef Tx_DeviceInfo As Byte(), Optional ByVal ErrorStatus As String = "") As Integer

        Try

            P510_DeviceID_Regular = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            ' Seven bytes (indices 0 to 6) leaves bytes 5 and 6 at zero and makes InData too short
            ' for the WriteConfig functions until another command resizes it.
            ReDim InData(6)

            Dim Index As Integer
            Dim bytOutData() As Byte
            ReDim bytOutData(13)

            Index = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H2B
            InData(2) = &HE
            InData(3) = &H2
            InData(4) = &H0

            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                P510_DeviceID_Regular = SUCCESS
            Else
                P510_DeviceID_Regular = -1
            End If

            Index = OutData.Length

            ReDim bytOutData(Index)

            Tx_DeviceInfo = InData
            ' The resend result is ignored here; only the length check that follows decides
            ' between SUCCESS and -1.
            If OutData.Length <= 5 Then
                obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters)
            End If
            If OutData.Length > 8 Then
                If ErrorStatus = "" Then
                    P510_DeviceID_Regular = SUCCESS
                    Exit Function
                End If
            End If
TimeOut:

            P510_DeviceID_Regular = -1

        Catch ex As Exception
            LogError(ex)
        End Try


    End Function

    ''' <summary>
    ''' Same path as P510_DeviceID_Regular with byte 3 set to 1 instead of 2, and without returning
    ''' the request to the caller.
    ''' </summary>
    Public Function P510_DeviceID_Basic(Optional ByVal ErrorStatus As String = "") As Integer

        Try

            P510_DeviceID_Basic = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            ReDim InData(6)

            Dim Index As Integer
            Dim bytOutData() As Byte
            ReDim bytOutData(13)

            Index = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H2B
            InData(2) = &HE
            InData(3) = &H1
            InData(4) = &H0

            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                P510_DeviceID_Basic = SUCCESS
            Else
                P510_DeviceID_Basic = -1
            End If

            Index = OutData.Length

            ReDim bytOutData(Index)


            If OutData.Length <= 5 Then
                obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters)
            End If
            If OutData.Length > 8 Then
                If ErrorStatus = "" Then
                    P510_DeviceID_Basic = SUCCESS
                    Exit Function
                End If
            End If
TimeOut:

            P510_DeviceID_Basic = -1

        Catch ex As Exception
            LogError(ex)
        End Try


    End Function

    ''' <summary>
    ''' Same path as P510_DeviceID_Basic with byte 3 set to 3.
    ''' </summary>
    Public Function P510_DeviceID_Extended(Optional ByVal ErrorStatus As String = "") As Integer

        Try

            P510_DeviceID_Extended = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            ReDim InData(6)

            Dim Index As Integer
            Dim bytOutData() As Byte
            ReDim bytOutData(13)

            Index = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H2B
            InData(2) = &HE
            InData(3) = &H3
            InData(4) = &H0


            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                P510_DeviceID_Extended = SUCCESS
            Else
                P510_DeviceID_Extended = -1
            End If

            Index = OutData.Length

            ReDim bytOutData(Index)


            If OutData.Length <= 5 Then
                obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters)
            End If
            If OutData.Length > 8 Then
                If ErrorStatus = "" Then
                    P510_DeviceID_Extended = SUCCESS
                    Exit Function
                End If
            End If
TimeOut:

            P510_DeviceID_Extended = -1

        Catch ex As Exception
            LogError(ex)
        End Try


    End Function

    ''' <summary>
    ''' Requests history with byte 3 set to &amp;H2D, files the exchange in the second pair of
    ''' arrays and returns the request through Tx_History.
    ''' </summary>
    Public Function P510_History(ByRef Tx_History As Byte(), Optional ByVal ErrorStatus As String = "") As Integer

        Try

            P510_History = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If
            ReDim InData(7)
            Dim Index As Integer
            Dim bytOutData() As Byte
            ReDim bytOutData(107)

            Index = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H65
            InData(2) = &H1
            InData(3) = &H2D
            InData(4) = &H0
            InData(5) = &H0


            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                P510_History = SUCCESS
            Else
                P510_History = -1
            End If

            Index = OutData.Length

            ReDim bytOutData(Index)

            ArrTramsmittedData2(DeviceAddress) = InData
            ArrReceivedData2(DeviceAddress) = OutData
            Tx_History = InData
            ' No resend is attempted, so a short first reply goes straight to -1.
            If OutData.Length > 8 Then
                If ErrorStatus = "" Then
                    P510_History = SUCCESS
                    Exit Function
                End If
            End If
TimeOut:

            P510_History = -1

        Catch ex As Exception
            LogError(ex)
        End Try


    End Function

    ''' <summary>
    ''' Sends the same bytes as ReadConfig but uses the length and ErrorStatus checks, files the
    ''' exchange in the third pair of arrays and returns the request through Tx_Config.
    ''' </summary>
    Public Function P510_Config_Read(ByRef Tx_Config As Byte(), Optional ByVal ErrorStatus As String = "") As Integer

        Try

            P510_Config_Read = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If
            ReDim InData(7)

            Dim Index As Integer
            Dim bytOutData() As Byte
            ReDim bytOutData(64)

            Index = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H65
            InData(2) = &H1
            InData(3) = &H2F
            InData(4) = &H0
            InData(5) = &H0


            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                P510_Config_Read = SUCCESS
            Else
                P510_Config_Read = -1
            End If

            Index = OutData.Length

            ReDim bytOutData(Index)
            ' This slot is shared with P510_Module_Lockout_Config_Read, so whichever of the two
            ' ran last for a device address is what the slot holds.
            ArrTramsmittedData3(DeviceAddress) = InData
            ArrReceivedData3(DeviceAddress) = OutData
            Tx_Config = InData

            If OutData.Length > 8 Then
                If ErrorStatus = "" Then
                    P510_Config_Read = SUCCESS
                    Exit Function
                End If
            End If
TimeOut:

            P510_Config_Read = -1

        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Same as P510_Config_Read with byte 3 set to &amp;H30; Tx_ConfigFunction is optional, so
    ''' callers may omit it.
    ''' </summary>
    Public Function P510_Module_Lockout_Config_Read(Optional ByRef Tx_ConfigFunction As Byte() = Nothing, Optional ByVal ErrorStatus As String = "") As Integer

        Try

            P510_Module_Lockout_Config_Read = -1

            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If
            ReDim InData(7)

            Dim Index As Integer
            Dim bytOutData() As Byte
            ReDim bytOutData(64)

            Index = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H65
            InData(2) = &H1
            InData(3) = &H30
            InData(4) = &H0
            InData(5) = &H0


            If obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                P510_Module_Lockout_Config_Read = SUCCESS
            Else
                P510_Module_Lockout_Config_Read = -1
            End If

            Index = OutData.Length

            ReDim bytOutData(Index)
            ' Overwrites the slot that P510_Config_Read fills for the same device address.
            ArrTramsmittedData3(DeviceAddress) = InData
            ArrReceivedData3(DeviceAddress) = OutData
            Tx_ConfigFunction = InData

            If OutData.Length > 8 Then
                If ErrorStatus = "" Then
                    P510_Module_Lockout_Config_Read = SUCCESS
                    Exit Function
                End If
            End If
TimeOut:

            P510_Module_Lockout_Config_Read = -1

        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Here Index selects an entry in lstCoreCPADevice, not a device address, and an index out of
    ''' range throws into the Catch, which returns -1. When that entry has ModifySettings set, bytes
    ''' 6 to 9 carry its LED, relay and valve settings; otherwise they are zero, so the request acts
    ''' as a plain poll.
    ''' </summary>
    Public Function P510_Diagnostic(ByRef Tx_Debug As Byte(), Optional ByVal Index As Integer = 0, Optional ByVal ErrorStatus As String = "") As Integer

        Try

            P510_Diagnostic = -1
            Dim bytOutData() As Byte
            Dim bytIndex As Integer
            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If
            ' Twelve bytes: 0 to 5 hold the fixed header, 6 to 9 the settings, and 10 and 11 stay
            ' zero.
            ReDim InData(11)

            ReDim bytOutData(76)

            bytIndex = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H65
            InData(2) = &H1
            InData(3) = &H40
            InData(4) = &H0
            InData(5) = &H0
            ' With an empty device list nothing is sent and the function falls through to TimeOut,
            ' returning -1.
            If lstCoreCPADevice.Count >= 1 Then

                ' Byte 6 takes the packed LED value and byte 7 the packed relay value; both fit in
                ' a byte because each is built from eight binary digits (0 to 255), and Option
                ' Strict Off lets the Integer and Decimal results convert to Byte implicitly.
                If lstCoreCPADevice(Index).CPA_DebugInfo.ModifySettings = True Then
                    InData(6) = Diagnostic_ReadLED(Index)
                    InData(7) = Diagnostic_ReadRelay(Index)
                    If lstCoreCPADevice(Index).CPA_DebugInfo.EnableValve = True Then
                        ' Must be set before the call, because Diagnostic_ValvePosition finds the
                        ' device entry through m_DiagIndex; InData(8) and InData(9) are passed
                        ' ByRef, so its results land directly in the buffer.
                        m_DiagIndex = Index
                        Call Diagnostic_ValvePosition(InData(8), InData(9))
                    Else
                        InData(8) = &H0
                        InData(9) = &H0
                    End If
                Else
                    InData(6) = &H0
                    InData(7) = &H0
                    InData(8) = &H0
                    InData(9) = &H0
                End If


                If obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                    P510_Diagnostic = SUCCESS
                Else
                    P510_Diagnostic = -1
                End If
                ' Cleared after every send, whatever SendFrame returned, so a settings change goes
                ' out once and later polls send zeros until ModifySettings is set again.
                lstCoreCPADevice(Index).CPA_DebugInfo.ModifySettings = False
                bytIndex = OutData.Length
                ReDim bytOutData(bytIndex)
                ArrTramsmittedData4(DeviceAddress) = InData
                ArrReceivedData4(DeviceAddress) = OutData
                Tx_Debug = InData
                If OutData.Length > 8 Then
                    If ErrorStatus = "" Then
                        P510_Diagnostic = SUCCESS
                        Exit Function
                    End If
                End If
            End If
TimeOut:

            P510_Diagnostic = -1

        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sends the same bytes as P510_Module_Lockout_Config_Read and returns the reply array itself
    ''' instead of a status; the SendFrame result is ignored. A closed port or an exception ends the
    ''' function with no value assigned, so the caller gets Nothing.
    ''' </summary>
    Public Function ReadConfig_Module_Lockout(Optional ByVal ErrorStatus As String = "") As Byte()
        Try
            Dim bytRetVal As Byte
            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            ReDim InData(7)

            Dim Index As Integer = 0
            InData(0) = Me.DeviceAddress
            InData(1) = &H65
            InData(2) = &H1
            InData(3) = &H30
            InData(4) = &H0
            InData(5) = &H0
            obj_Communication1.SendFrame(InData, OutData, ErrorStatus)
            Index = OutData.Length
            ' Returns the OutData array reference, so a later command on this instance that
            ' replaces or refills OutData can change what the caller sees.
            Return OutData

        Catch ex As Exception
            LogError(ex)
        End Try
    End Function


#End Region

#End Region

#Region "P510 - Diagnostic"
    ''' <summary>
    ''' Packs the LED flags into one byte read as a binary string whose first character is the most
    ''' significant bit: bit 0 is always 1 when LEDs are enabled, then RED is bit 1, GREEN bit 2,
    ''' AMBER bit 3 and BLUE bit 4. For example RED and BLUE on gives "00010011", which is 19
    ''' (&amp;H13). With EnableLED off the result is 0, so all bits including bit 0 are clear.
    ''' </summary>
    Private Function Diagnostic_ReadLED(ByVal Index As Integer) As Integer


        With lstCoreCPADevice(Index).CPA_DebugInfo
            If .EnableLED = True Then
                Dim arr(7) As String
                arr(7) = "1"
                If .RED = True Then
                    arr(6) = "1"
                Else
                    arr(6) = "0"
                End If
                If .GREEN = True Then
                    arr(5) = "1"
                Else
                    arr(5) = "0"
                End If
                If .AMBER = True Then
                    arr(4) = "1"
                Else
                    arr(4) = "0"
                End If
                If .BLUE = True Then
                    arr(3) = "1"
                Else
                    arr(3) = "0"
                End If
                arr(2) = "0"
                arr(1) = "0"
                arr(0) = "0"
                Dim Val As String = ""
                For i As Integer = 0 To UBound(arr)
                    Val += arr(i)
                Next
                ' baseN2dec returns a String, which Option Strict Off converts to this function's
                ' Integer result.
                Return baseN2dec(Val, 2)
            Else
                Return 0
            End If

        End With
    End Function

    ''' <summary>
    ''' Converts a digit string in base inBase to its value by summing digit times inBase to the
    ''' power of its position. Digits 0 to 9 count at face value and letters from A count as 10
    ''' upward, so "1A" in base 16 gives 10*1 + 1*16 = 26. The sum is built with untyped variables
    ''' and returned as a String.
    ''' </summary>
    Public Function baseN2dec(ByVal value, ByVal inBase) As String
        Dim i
        Dim place, conv, digit
        ' Reversing the upper-cased string puts the least significant digit first, so loop index i
        ' is also that digit's power.
        conv = StrReverse(UCase(value))
        For i = 0 To Len(conv) - 1
            digit = Mid(conv, i + 1, 1)
            If Not IsNumeric(digit) Then
                ' Asc(digit) - 65 + 10 maps A to 10, B to 11 and so on; any non-digit character is
                ' handled this way.
                place = place + (Asc(digit) - 65 + 10) * (inBase ^ i)
            Else
                place = place + (inBase ^ i) * CInt(digit)
            End If
        Next
        Return place
    End Function
    ''' <summary>
    ''' Packs relay settings into one byte, with the last array entry as bit 0: Relay is bit 0,
    ''' Energized bit 1 (only when Relay is on), bits 2 to 5 are zero, EnableWatchDog is bit 6 and
    ''' ClearEPROM bit 7. For example Relay, Energized and ClearEPROM on gives "10000011", which is
    ''' 131.
    ''' </summary>
    Private Function Diagnostic_ReadRelay(ByVal Index As Integer) As Decimal

        Dim arr(7) As String
        With lstCoreCPADevice(Index).CPA_DebugInfo
            If .Relay = True Then
                arr(7) = "1"
                ' Energized is ignored unless Relay is set, so with Relay off bits 0 and 1 are
                ' both zero.
                If .Energized = True Then
                    arr(6) = "1"
                Else
                    arr(6) = "0"
                End If
            Else
                arr(7) = "0"
                arr(6) = "0"
            End If
            arr(5) = "0"
            arr(4) = "0"
            arr(3) = "0"
            arr(2) = "0"
            If .EnableWatchDog = True Then
                arr(1) = "1"
            Else
                arr(1) = "0"
            End If
            If .ClearEPROM = True Then
                arr(0) = "1"
            Else
                arr(0) = "0"
            End If
        End With
        Dim Val As String = ""
        For i As Integer = 0 To UBound(arr)
            Val += arr(i)
        Next
        ' The String from baseN2dec is converted to the Decimal return type, and P510_Diagnostic
        ' converts that again to a Byte.
        Return baseN2dec(Val, 2)

    End Function
    ''' <summary>
    ''' Splits the stepper position of the device at m_DiagIndex into two bytes written through the
    ''' ByRef arguments; the function's own return value is never assigned, so results travel only
    ''' through Data1 and data2.
    ''' </summary>
    Private Function Diagnostic_ValvePosition(ByRef Data1 As Byte, ByRef data2 As Byte) As Decimal
        With lstCoreCPADevice(m_DiagIndex).CPA_DebugInfo
            If .EnableValve = True Then
                Dim strValue As String = .StepperPosition
                Dim strHex As String = Hex(strValue)
                ' Works on the decimal text of the position: with more than two characters, data2
                ' takes the last two and Data1 the first one, so "345" gives Data1 = 3 and data2 =
                ' 45; shorter values go whole into data2 with Data1 set to 0.
                If Len(strValue) > 2 Then
                    data2 = Mid(strValue, Len(strValue) - 1)
                    Data1 = Mid(strValue, 1, 1)
                Else
                    data2 = strValue
                    Data1 = 0
                End If
            End If
        End With
    End Function
#End Region


End Class
