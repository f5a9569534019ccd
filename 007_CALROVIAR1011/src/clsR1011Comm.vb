' Builds fixed-layout byte frames for the device at DeviceAddress, sends each one through
' obj_Communication1.SendFrame, and reports 0 for success or -1 for failure. Each request method
' first checks that the serial port is already open. It then fills InData, whose byte 0 is always
' the device address, and lets SendFrame place the reply in OutData. Most methods accept the reply
' only if it echoes bytes of the request, and several store the request and reply per device
' address in module-level arrays. InData and OutData are instance state that every method
' overwrites, so calls on one instance must run one at a time.
Option Explicit On

Imports ECTSerialPortComm
Imports ECTSerialPortComm.SerialPortCommunication
Imports ECTSerialPortComm.SerialPortCommunication.enumParity


Public Class clsR1011Comm

    Private Const LOWER_LIMIT_NUMBER_OF_REGISTER As Integer = 1
    Private Const UPPER_LIMIT_WRITE_BLOCK As Integer = 123
    Private Const UPPER_LIMIT_HOLDING_INPUT As Integer = 125
    Private Const UPPER_LIMIT_BINARY_REGISTER As Integer = 2000
    Private Const LOWER_LIMIT_ADDRESSOF_DEVICE As Integer = 1
    Private Const UPPER_LIMIT_ADDRESSOF_DEVICE As Integer = 255

    Private Const REGISTER_START_ADDRESS As Integer = &H0
    Private Const REGISTER_HIGH_ADDRESS As Integer = &HFF
    Private Const LOWER_FUNCTION_CODE As Integer = &H0
    Private Const UPPER_FUNCTION_CODE As Integer = &HF7
    Private Const FAILURE As Integer = 17
    Private Const WRITE_COUNT As Integer = &H1
    Private Const READ_HOLD_REGISTER As Integer = &H3
    Private Const READ_INPUT_REGISTER As Integer = &H4
    Private Const BINARY_INPUT As Integer = &H2
    Private Const ADDRESS_HI As Integer = &H0
    Private Const NO_REGISTER_HI As Integer = &H0
    Private Const WRITE_P55 As Integer = &H6
    Private Const WRITEBLOCK As Integer = &H10

    ''' <summary>
    ''' Public status codes numbered from 15000 upward, with SUCCESS as 0; the request methods below
    ''' report plain 0 for success and -1 for failure.
    ''' </summary>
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
    Public Const SUCCESS As Integer = 0

    Private m_bytDeviceAddress As Byte = &H0 'length 1
    Private m_bytFunCode As Byte = &H0 'Length 1
    'Start Address of register to read from device
    Private m_iStartAdd As Integer = &H0 'Length 2
    'Number of block to be read
    Private m_iNoofRegs As Integer = &H0 'Length 2
    Private m_iReadTimeout As Integer = 0

    ''' <summary>
    ''' Initial 8-element request buffer behind InData. Most request methods replace it with a new
    ''' zeroed array sized for their own frame, but WriteConfig and WriteConfig_Asset write into
    ''' whatever array it holds at the time.
    ''' </summary>
    Private m_Indata(7) As Byte
    ''' <summary>
    ''' Reply buffer behind OutData; each request hands it to SendFrame and then reads its Length
    ''' and bytes as the device's response.
    ''' </summary>
    Private m_Outdata(7) As Byte
    Private m_WriteData As Byte = &H0
    Private m_intFileNumber As Integer
    Private m_intRecordNumber As Integer


    ''<summary>
    ''Index of the Refrence to the collection
    ''</summary>
    ''<value>Index of the Refrence</value>
    ''<returns>Index of the Refrence</returns>
    ''<remarks></remarks>
    Public Property Index() As Integer
        Get
            Return m_Index
        End Get
        Set(ByVal Value As Integer)
            m_Index = Value
        End Set
    End Property

    ''<summary>
    ''Address of the device to read
    ''</summary>
    ''<value>Address of the device to read</value>
    ''<remarks></remarks>
    Public Property DeviceAddress() As Byte
        Get
            Return m_bytDeviceAddress
        End Get
        Set(ByVal Value As Byte)
            m_bytDeviceAddress = Value
        End Set
    End Property

    ''<summary>
    ''Function code used for the operation
    ''</summary>
    ''<value>Function code used for the operation</value>
    ''<remarks></remarks>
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

    ''<summary>
    ''Starting Address od register/Coil/Input
    ''</summary>
    ''<value>Starting Address od register/Coil/Input</value>
    ''<remarks></remarks>
    Public Property StartAddressOfRegister() As Integer
        Get
            Return m_iStartAdd
        End Get
        Set(ByVal Value As Integer)
            m_iStartAdd = Value
        End Set
    End Property

    ''<summary>
    ''Number of register/Coil/Input
    ''</summary>
    ''<value>Number of register/Coil/Input</value>
    ''<remarks></remarks>
    Public Property NoofRegisters() As Integer
        Get
            Return m_iNoofRegs
        End Get
        Set(ByVal Value As Integer)
            m_iNoofRegs = Value
        End Set
    End Property
  
    ''<summary>
    ''Waiting time ofr Response in millisecond
    ''</summary>
    ''<value>Waiting time ofr Response in millisecond</value>
    ''<remarks></remarks>
    Public Property ReadTimeOut() As Integer
        Get
            Return m_iReadTimeout
        End Get
        Set(ByVal Value As Integer)
            m_iReadTimeout = Value
        End Set
    End Property

    Public Property InData() As Byte()
        Get
            Return m_Indata
        End Get
        Set(ByVal Value As Byte())
            m_Indata = Value
        End Set
    End Property

    ''<summary>
    ''Raw response data from device
    ''</summary>
    ''<value>Array of response</value>
    ''<returns>Array of response</returns>
    ''<remarks></remarks>
    Public Property OutData() As Byte()
        Get
            Return m_Outdata
        End Get
        Set(ByVal Value As Byte())
            m_Outdata = Value
        End Set
    End Property

    ''<summary>
    ''Write data
    ''</summary>
    ''<value>Write data in byte</value>
    ''<returns>Write data in byte</returns>
    ''<remarks></remarks>
    Public Property WriteData() As Byte
        Get
            Return m_WriteData
        End Get
        Set(ByVal Value As Byte)
            m_WriteData = Value
        End Set
    End Property

    ''<summary>
    ''Instance to the communication class
    ''</summary>
    ''<remarks></remarks>
    Public obj_Communication1 As New SerialPortCommunication

    ''' <summary>
    ''' Backing field for the Index property; a class-level Dim makes it Private.
    ''' </summary>
    Dim m_Index As Integer

    ''' <summary>
    ''' Every new instance sets the shared mdlR1011Common.MaxDevice to 32, overwriting any value set
    ''' earlier.
    ''' </summary>
    Public Sub New()

        'Set maximum number of devices to 32
        mdlR1011Common.MaxDevice = 32
       
    End Sub

    ''' <summary>
    ''' Sends the same 101/1/&amp;H2F request as R1011_Config_Read, but passes -1 as SendFrame's
    ''' last argument and does no echo check or storage, so a result of 0 only means that SendFrame
    ''' returned True.
    ''' </summary>
    Public Function ReadConfig(Optional ByVal ErrorStatus As String = "") As Integer
        Try
            ' Preset so that both the closed-port exit and any exception raised before a later
            ' assignment return -1; the Catch logs the exception and does not rethrow it.
            ReadConfig = -1

            ' No method in this class opens the port, so it must already be open on
            ' obj_Communication1; otherwise nothing is sent.
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(7) As Byte
            Dim Rxdata(7) As Byte
            Dim ByteRcv As Integer = 0
            ' Layout shared by the 101-type reads: byte 0 holds the address, byte 1 holds 101,
            ' byte 2 holds 1, and byte 3 selects the data. Bytes 4 and up are left zero.
            Txdata(0) = DeviceAddress
            Txdata(1) = 101
            Txdata(2) = 1
            'Setting 
            Txdata(3) = &H2F
            Txdata(4) = 0
            Txdata(5) = 0
            If (obj_Communication1.SendFrame(Txdata, OutData, ErrorStatus, -1) = True) Then


                ReadConfig = 0
                ByteRcv = OutData.Length

            Else
                ByteRcv = OutData.Length
                ReadConfig = -1

            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reuses the current InData array instead of allocating one, so that array needs at least 8
    ''' elements. After a DeviceID request has left a 7-element array, InData(7) throws, the
    ''' exception is logged and -1 is returned. The frame's length, and any bytes past index 7, come
    ''' from whichever request last set InData.
    ''' </summary>
    Public Function WriteConfig(Optional ByVal ErrorStatus As String = "") As Integer
        Try
            WriteConfig = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            InData(0) = DeviceAddress
            InData(1) = 102
            InData(2) = 42
            ' The &H30 placed in byte 5 is the same selector that R1011_Module_Lockout_Config_Read
            ' puts in byte 3.
            InData(3) = &H6
            InData(4) = &H1
            ' Setting 
            InData(5) = &H30
            InData(6) = 0
            InData(7) = 0
            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, -1) = True) Then
                WriteConfig = 0
            Else
                WriteConfig = -1
            End If

            ' The request and reply go into module-level fields and blnWriteFlag is raised whether
            ' or not SendFrame succeeded.
            m_W_Tx_WriteRequest = InData
            m_W_Rx_WriteResponse = OutData
            blnWriteFlag = True

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds the 14-byte &amp;H31 frame with the caller's command, modulation percentage and
    ''' unloader period in bytes 8-10. R1011_ControlMessage sends the same layout filled from
    ''' module-level values instead.
    ''' </summary>
    Public Function WriteCommand(ByVal bytCommand As Byte, ByVal bytModulationPercent As Byte, ByVal bytUnloaderPeriod As Byte, Optional ByVal ErrorStatus As String = "") As Integer

        Try
            WriteCommand = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try
            Dim Txdata(13) As Byte
            Txdata(0) = DeviceAddress
            Txdata(1) = 102
            Txdata(2) = 9
            Txdata(3) = &H6
            Txdata(4) = &H1
            ' Command
            Txdata(5) = &H31
            Txdata(6) = 0
            Txdata(7) = 0
            Txdata(8) = bytCommand

            'Percentage of modulation
            Txdata(9) = bytModulationPercent

            'Unloader Period
            Txdata(10) = bytUnloaderPeriod

            'Set O impulse width
            Txdata(11) = 0

            'set c impulse weight
            Txdata(12) = 0

            Txdata(13) = 0 'Status

            If (obj_Communication1.SendFrame(Txdata, OutData, ErrorStatus, -1) = True) Then
                WriteCommand = 0
            Else
                WriteCommand = -1
            End If

            'store the tx and rx frames in array
            Make_Tx_frame(m_W_Tx_WriteRequest)
            Make_Rx_Frame(m_W_Rx_WriteResponse, "")
            blnWriteFlag = True


        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Follows the same steps as WriteConfig, including the reuse of the current InData array. Here
    ''' byte 2 is 60, and byte 5 holds &amp;H2F, the selector that the config reads put in byte 3.
    ''' </summary>
    Public Function WriteConfig_Asset(Optional ByVal ErrorStatus As String = "") As Integer
        Try
            WriteConfig_Asset = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            InData(0) = DeviceAddress
            InData(1) = 102
            InData(2) = 60
            InData(3) = &H6
            InData(4) = &H1
            ' Setting 
            InData(5) = &H2F
            InData(6) = 0
            InData(7) = 0
            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, -1) = True) Then
                WriteConfig_Asset = 0
            Else
                WriteConfig_Asset = -1
            End If
            m_W_Tx_WriteRequest = InData
            m_W_Rx_WriteResponse = OutData
            blnWriteFlag = True

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sends the &amp;H2C read and stores the request and reply in ArrTramsmittedData1 and
    ''' ArrReceivedData1 under DeviceAddress. It hands the request back through Tx_Status. Unless an
    ''' exception intervenes, the value taken from SendFrame's result is replaced by the outcome of
    ''' the echo check below.
    ''' </summary>
    Public Function R1011_Status(ByRef Tx_Status() As Byte, Optional ByVal ErrorStatus As String = "") As Integer
        Try
            R1011_Status = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(7) As Byte
            ' A fresh zeroed 8-element array replaces InData, so bytes 6-7 are zero and nothing
            ' from an earlier, longer frame is sent.
            InData = Txdata
            Dim Rxtxdata(34) As Byte
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = 101
            InData(2) = 1
            InData(3) = &H2C
            InData(4) = 0
            InData(5) = 0

            ' Every R1011_ method passes NoofRegisters as SendFrame's last argument, whereas
            ' ReadConfig and ReadConfig_Module_Lockout pass -1.
            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = True) Then
                R1011_Status = 0
            Else
                R1011_Status = -1
            End If
            ByteRcv = OutData.Length
            ReDim Rxtxdata(ByteRcv)
            ArrTramsmittedData1(DeviceAddress) = InData
            ArrReceivedData1(DeviceAddress) = OutData
            Tx_Status = InData


            'Response Less
            If OutData.Length <= 5 Then
                ' A reply of 5 bytes or fewer triggers one resend. If that resend reports failure,
                ' control jumps to FlagTake and -1 is returned; otherwise the new OutData goes
                ' through the check below.
                If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = False) Then
                    GoTo FlagTake
                End If
               
            End If
            'Response Save
            If OutData.Length > 8 Then
                ' Acceptance needs a reply longer than 8 bytes, an empty ErrorStatus, byte 0
                ' echoing the address, and bytes 4-5 echoing request bytes 2-3. For this frame,
                ' the reply must begin with DeviceAddress and hold 1 and &H2C at indexes 4 and 5.
                ' VB's And evaluates every operand, so the length test is what keeps indexes 4-5
                ' in range. ErrorStatus is ByVal, so its value is only seen here and never reaches
                ' the caller.
                If (ErrorStatus = "") Then
                    If ((InData(0) = OutData(0)) And (InData(2) = OutData(4)) And (InData(3) = OutData(5))) Then
                        R1011_Status = 0
                        Exit Function
                    End If
                End If
            End If

' Every path that fails the echo check, and a failed resend, end here with -1.
FlagTake:
            R1011_Status = -1

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills indexes 0-4 of a fresh 7-element buffer with the address, &amp;H2B, &amp;HE, level 2
    ''' and 0. It returns 0 only if the reply echoes the address at index 0 and &amp;HE and the
    ''' level at indexes 2-3, the same positions they hold in the request. Unlike R1011_Status, it
    ''' ignores the resend's result and simply checks the retried reply.
    ''' </summary>
    Public Function R1011_DeviceID_Regular(ByRef Tx_DeviceInfo() As Byte, Optional ByVal ErrorStatus As String = "") As Integer
        Try
            R1011_DeviceID_Regular = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(6) As Byte
            InData = Txdata
            Dim Rxtxdata(13) As Byte
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = &H2B
            InData(2) = &HE
            InData(3) = &H2
            InData(4) = &H0
           
            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = True) Then
                R1011_DeviceID_Regular = 0
            Else
                R1011_DeviceID_Regular = -1
            End If
            ByteRcv = OutData.Length
            ReDim Rxtxdata(ByteRcv)
            ' Tx_DeviceInfo receives the request even when the reply later fails the check;
            ' nothing is stored in the per-device arrays.
            Tx_DeviceInfo = InData

            'Response Less
            If OutData.Length <= 5 Then
                ' The resend's Boolean result is discarded; the checks below decide the return
                ' value from whatever OutData now holds.
                obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters)
            End If

            'Response Save
            If OutData.Length > 8 Then
                If (ErrorStatus = "") Then
                    ' Example: the request {addr, &H2B, &HE, 2, 0, 0, 0} is accepted by a reply
                    ' longer than 8 bytes that has addr at index 0, &HE at index 2 and 2 at index
                    ' 3; index 1 is not compared.
                    If ((InData(0) = OutData(0)) And (InData(2) = OutData(2)) And (InData(3) = OutData(3))) Then
                        R1011_DeviceID_Regular = 0
                        Exit Function
                    End If
                End If
            End If
            R1011_DeviceID_Regular = -1

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Same exchange as R1011_DeviceID_Regular, with level 1 in index 3, but the request is not
    ''' handed back to the caller.
    ''' </summary>
    Public Function R1011_DeviceID_Basic(Optional ByVal ErrorStatus As String = "") As Integer
        Try
            R1011_DeviceID_Basic = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(6) As Byte
            InData = Txdata
            Dim Rxtxdata(13) As Byte
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = &H2B
            InData(2) = &HE
            InData(3) = &H1
            InData(4) = &H0

            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = True) Then
                R1011_DeviceID_Basic = 0
            Else
                R1011_DeviceID_Basic = -1
            End If
            ByteRcv = OutData.Length
            ReDim Rxtxdata(ByteRcv)

            'Response Less
            If OutData.Length <= 5 Then
                obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters)
            End If

            'Response Save
            If OutData.Length > 8 Then
                If (ErrorStatus = "") Then
                    If ((InData(0) = OutData(0)) And (InData(2) = OutData(2)) And (InData(3) = OutData(3))) Then
                        R1011_DeviceID_Basic = 0
                        Exit Function
                    End If
                End If
            End If
            R1011_DeviceID_Basic = -1

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Same exchange with level 3 in index 3; like R1011_DeviceID_Basic, it has no ByRef output.
    ''' </summary>
    Public Function R1011_DeviceID_Extended(Optional ByVal ErrorStatus As String = "") As Integer
        Try
            R1011_DeviceID_Extended = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(6) As Byte
            InData = Txdata
            Dim Rxtxdata(13) As Byte
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = &H2B
            InData(2) = &HE
            InData(3) = &H3
            InData(4) = &H0

            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = True) Then
                R1011_DeviceID_Extended = 0
            Else
                R1011_DeviceID_Extended = -1
            End If
            ByteRcv = OutData.Length
            ReDim Rxtxdata(ByteRcv)

            'Response Less
            If OutData.Length <= 5 Then
                obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters)
            End If

            'Response Save
            If OutData.Length > 8 Then
                If (ErrorStatus = "") Then
                    If ((InData(0) = OutData(0)) And (InData(2) = OutData(2)) And (InData(3) = OutData(3))) Then
                        R1011_DeviceID_Extended = 0
                        Exit Function
                    End If
                End If
            End If
            R1011_DeviceID_Extended = -1

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sends the &amp;H2D read and stores the request and reply in ArrTramsmittedData2 and
    ''' ArrReceivedData2. Unlike R1011_Status, it does not resend after a short reply, so a reply of
    ''' 5 bytes or fewer fails the length check and gives -1.
    ''' </summary>
    Public Function R1011_History(ByRef Tx_History() As Byte, Optional ByVal ErrorStatus As String = "") As Integer
        Try
            R1011_History = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(7) As Byte
            InData = Txdata
            Dim Rxtxdata(107) As Byte
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = 101
            InData(2) = 1
            InData(3) = &H2D
            InData(4) = 0
            InData(5) = 0

            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = True) Then
                R1011_History = 0
            Else
                R1011_History = -1
            End If
            ByteRcv = OutData.Length
            ReDim Rxtxdata(ByteRcv)
            ArrTramsmittedData2(DeviceAddress) = InData
            ArrReceivedData2(DeviceAddress) = OutData
            Tx_History = InData

            'Response Save
            If OutData.Length > 8 Then
                If (ErrorStatus = "") Then
                    ' Accepted when a reply longer than 8 bytes has the address at index 0, 1 at
                    ' index 4 and &H2D at index 5.
                    If ((InData(0) = OutData(0)) And (InData(2) = OutData(4)) And (InData(3) = OutData(5))) Then
                        R1011_History = 0
                        Exit Function
                    End If
                End If
            End If

            R1011_History = -1

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The &amp;H2F read, with the same echo check; its request and reply are saved in
    ''' ArrTramsmittedData3 and ArrReceivedData3.
    ''' </summary>
    Public Function R1011_Config_Read(ByRef Tx_Config() As Byte, Optional ByVal ErrorStatus As String = "") As Integer
        Try
            R1011_Config_Read = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(7) As Byte
            InData = Txdata
            Dim Rxtxdata(64) As Byte
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = 101
            InData(2) = 1
            InData(3) = &H2F
            InData(4) = 0
            InData(5) = 0

            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = True) Then
                R1011_Config_Read = 0
            Else
                R1011_Config_Read = -1
            End If
            ByteRcv = OutData.Length
            ReDim Rxtxdata(ByteRcv)
            ArrTramsmittedData3(DeviceAddress) = InData
            ArrReceivedData3(DeviceAddress) = OutData
            Tx_Config = InData

            'Response Save
            If OutData.Length > 8 Then
                If (ErrorStatus = "") Then
                    If ((InData(0) = OutData(0)) And (InData(2) = OutData(4)) And (InData(3) = OutData(5))) Then
                        R1011_Config_Read = 0
                        Exit Function
                    End If
                End If
            End If

            R1011_Config_Read = -1

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The &amp;H30 read writes to the same ArrTramsmittedData3 and ArrReceivedData3 slots as
    ''' R1011_Config_Read, so those slots hold whichever of the two ran last for a device address.
    ''' Tx_ConfigFunction is optional; when a caller omits it, the request is assigned to a
    ''' temporary that is discarded.
    ''' </summary>
    Public Function R1011_Module_Lockout_Config_Read(Optional ByRef Tx_ConfigFunction() As Byte = Nothing, Optional ByVal ErrorStatus As String = "") As Integer
        Try
            R1011_Module_Lockout_Config_Read = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(7) As Byte
            InData = Txdata
            Dim Rxtxdata(64) As Byte
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = 101
            InData(2) = 1
            InData(3) = &H30
            InData(4) = 0
            InData(5) = 0

            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = True) Then
                R1011_Module_Lockout_Config_Read = 0
            Else
                R1011_Module_Lockout_Config_Read = -1
            End If
            ByteRcv = OutData.Length
            ReDim Rxtxdata(ByteRcv)
            ArrTramsmittedData3(DeviceAddress) = InData
            ArrReceivedData3(DeviceAddress) = OutData
            Tx_ConfigFunction = InData

            'Response Save
            If OutData.Length > 8 Then
                If (ErrorStatus = "") Then
                    If ((InData(0) = OutData(0)) And (InData(2) = OutData(4)) And (InData(3) = OutData(5))) Then
                        R1011_Module_Lockout_Config_Read = 0
                        Exit Function
                    End If
                End If
            End If

            R1011_Module_Lockout_Config_Read = -1

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sends the &amp;H31 command frame filled from module-level state rather than from parameters.
    ''' There is no length or echo check, so 0 means only that SendFrame returned True.
    ''' </summary>
    Public Function R1011_ControlMessage(ByRef Tx_ControlMessage() As Byte, Optional ByVal ErrorStatus As String = "") As Integer
        Try
            R1011_ControlMessage = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(13) As Byte
            InData = Txdata
            Dim Rxtxdata(13) As Byte
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = 102
            InData(2) = 9
            InData(3) = &H6
            InData(4) = &H1
            InData(5) = &H31
            InData(6) = 0
            InData(7) = 0

            ' PerformedCommandWrite chooses between the current values and their _Initial
            ' counterparts. In either case, byte 8 is 32 when the run status is True and 0
            ' otherwise. For example, running with 60 percent and period 10 gives bytes 8-10 of
            ' 32, 60, 10.
            If (PerformedCommandWrite) Then
                InData(8) = IIf(CompressorRunStatus = True, 32, 0) 'This is COMMAND DATA 
                InData(9) = ModulationPercent 'This is modulation percentage
                InData(10) = UnloaderPeriod  ' this is unloader period
            Else
                InData(8) = IIf(CompressorRunStatus_Initial = True, 32, 0) 'This is COMMAND DATA 
                InData(9) = ModulationPercent_Initial 'This is modulation percentage
                InData(10) = UnloaderPeriod_Initial  ' this is unloader period

            End If


            InData(11) = 0 'this is set high percentage PCTHI
            InData(12) = 0 'this is the status
            InData(13) = 0


            If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = True) Then
                R1011_ControlMessage = 0
            Else
                R1011_ControlMessage = -1
            End If

            ' The request and reply are stored in ArrTramsmittedData5 and ArrReceivedData5 even
            ' when SendFrame failed.
            ArrTramsmittedData5(DeviceAddress) = InData
            ArrReceivedData5(DeviceAddress) = OutData
            Tx_ControlMessage = InData


        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Builds the 14-byte &amp;H40 frame, whose bytes 6-11 carry the LED, relay, EXV and solenoid
    ''' settings from lstCoreR1011Device(Index).R1011_DebugInfo. With an empty list, nothing is sent
    ''' and -1 is returned. An Index outside the list throws, the exception is logged, and -1 is
    ''' returned. Inside this method, the Index parameter hides the class's Index property.
    ''' </summary>
    Public Function R1011_Diagnostic(ByRef Tx_Debug() As Byte, Optional ByVal Index As Integer = 0, Optional ByVal ErrorStatus As String = "") As Integer
        Try
            R1011_Diagnostic = -1
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try

            Dim Txdata(13) As Byte
            InData = Txdata
            Dim Rxtxdata(76) As Byte
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = 101
            InData(2) = 1
            InData(3) = &H40
            InData(4) = 0
            InData(5) = 0

            If (lstCoreR1011Device.Count >= 1) Then
                ' When ModifySettings is False, bytes 6-11 stay zero and no settings are encoded.
                If (lstCoreR1011Device(Index).R1011_DebugInfo.ModifySettings = True) Then
                    InData(6) = Diagnostic_ReadLED(Index) '20_Jan_2014
                    ' Diagnostic_ReadRelay clears EnableWatchDog and ClearEPROM once it has
                    ' encoded them, so each of those requests goes out in one frame only and must
                    ' be set again to repeat.
                    InData(7) = Diagnostic_ReadRelay(Index)
                    If (lstCoreR1011Device(Index).R1011_DebugInfo.EXVControlCommand = True) Then
                        InData(8) = 1
                        ' Byte 8 flags that a position is being sent, and byte 9 caps it at 100: a
                        ' stored 150 is sent as 100, while 40 is sent as 40.
                        InData(9) = IIf((lstCoreR1011Device(Index).R1011_DebugInfo.EXVOpenPosition > 100), 100, lstCoreR1011Device(Index).R1011_DebugInfo.EXVOpenPosition)
                    Else
                        InData(8) = 0
                        InData(9) = 0
                    End If
                    If (lstCoreR1011Device(Index).R1011_DebugInfo.SolenoidControlCommand = True) Then
                        ' Byte 10 flags solenoid control and byte 11 holds the requested
                        ' operation; both stay zero unless SolenoidControlCommand is set.
                        InData(10) = 1
                        If (lstCoreR1011Device(Index).R1011_DebugInfo.SolenoidControlOperation = True) Then
                            InData(11) = 1
                        Else
                            InData(11) = 0
                        End If
                    Else
                        InData(10) = 0
                        InData(11) = 0
                    End If
                Else
                    InData(6) = 0 ' LED
                    InData(7) = 0 ' Relay
                    InData(8) = 0
                    InData(9) = 0
                    InData(10) = 0
                    InData(11) = 0
                End If
                If (obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) = True) Then
                    R1011_Diagnostic = 0
                Else
                    R1011_Diagnostic = -1
                End If
                ByteRcv = OutData.Length
                ReDim Rxtxdata(ByteRcv)
                ArrTramsmittedData4(DeviceAddress) = InData
                ArrReceivedData4(DeviceAddress) = OutData
                Tx_Debug = InData

                'Response Save
                If OutData.Length > 8 Then
                    If (ErrorStatus = "") Then
                        ' Same acceptance rule as R1011_Status, with 1 expected at index 4 and
                        ' &H40 at index 5.
                        If ((InData(0) = OutData(0)) And (InData(2) = OutData(4)) And (InData(3) = OutData(5))) Then
                            R1011_Diagnostic = 0
                            Exit Function
                        End If
                    End If
                End If
            End If

            R1011_Diagnostic = -1

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sends the same &amp;H30 request as R1011_Module_Lockout_Config_Read but returns OutData as
    ''' received, with no success test and no storage. A closed port or an exception returns
    ''' Nothing, because the function value is never assigned on those paths.
    ''' </summary>
    Public Function ReadConfig_Module_Lockout(Optional ByVal ErrorStatus As String = "") As Byte()
        Try
            If (obj_Communication1.COMPORT.IsOpen = False) Then Exit Try
            Dim Txdata(7) As Byte
            InData = Txdata
            Dim ByteRcv As Integer = 0

            InData(0) = DeviceAddress
            InData(1) = 101
            InData(2) = 1
            InData(3) = &H30
            InData(4) = 0
            InData(5) = 0
            ' SendFrame's Boolean result is ignored, so callers must judge the returned bytes
            ' themselves.
            obj_Communication1.SendFrame(InData, OutData, ErrorStatus, -1)
            ByteRcv = OutData.Length
            Return OutData
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Packs the LED flags into one byte through an 8-character binary string whose index 0 is the
    ''' most significant bit. Bit 0 is set whenever EnableLED is True, then RED adds 2, GREEN 4,
    ''' AMBER 8 and BLUE 16, and the top three bits stay zero. For example, EnableLED with RED and
    ''' BLUE gives "00010011" = 19, and EnableLED off gives 0 whatever the colours are.
    ''' </summary>
    Private Function Diagnostic_ReadLED(ByVal Index As Integer) As Integer
        With lstCoreR1011Device(Index).R1011_DebugInfo
            If .EnableLED Then

                Dim m_Array1(7) As String
                m_Array1(7) = "1"
                If .RED Then
                    m_Array1(6) = "1"
                Else
                    m_Array1(6) = "0"
                End If
                If .GREEN Then
                    m_Array1(5) = "1"
                Else
                    m_Array1(5) = "0"
                End If
                If .AMBER Then
                    m_Array1(4) = "1"
                Else
                    m_Array1(4) = "0"
                End If
                If .BLUE Then
                    m_Array1(3) = "1"
                Else
                    m_Array1(3) = "0"
                End If
                m_Array1(2) = "0"
                m_Array1(1) = "0"
                m_Array1(0) = "0"
                Dim m_String1 As String = ""
                For i = 0 To UBound(m_Array1)
                    m_String1 = m_String1 & m_Array1(i)
                Next
                ' baseN2dec returns a String, which is converted implicitly to this Integer
                ' result.
                Return baseN2dec(m_String1, 2)
            Else
                Return 0
            End If
        End With

    End Function

    ''' <summary>
    ''' Converts a digit string written in base inBase to its value by summing digit ×
    ''' inBase^position. After upper-casing, a non-numeric character counts as a letter digit, where
    ''' 'A' = 10, 'B' = 11 and so on. For example, "1F" in base 16 gives 15 × 1 + 1 × 16 = 31. The
    ''' untyped locals make the arithmetic late-bound, and the number is returned as a String.
    ''' </summary>
    Public Function baseN2dec(ByVal value As Object, ByVal inBase As Object) As String
        Dim position, revValue, digit, result
        ' Reversing the string lets position serve directly as the exponent, so the last character
        ' of the input becomes the units digit.
        revValue = StrReverse(UCase(value))
        For position = 0 To Len(revValue) - 1
            digit = Mid(revValue, position + 1, 1)
            If Not IsNumeric(digit) Then
                result = result + (Asc(digit) - 65 + 10) * inBase ^ position
            Else
                result = result + inBase ^ position * CInt(digit)
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Packs the relay and maintenance flags into one byte, most significant bit first. Bit 0 is
    ''' Relay, bit 1 is Energized (set only when Relay is set), bit 6 is EnableWatchDog and bit 7 is
    ''' ClearEPROM; bits 2-5 stay zero. For example, an energized relay with the watchdog request
    ''' gives "01000011" = 67.
    ''' </summary>
    Private Function Diagnostic_ReadRelay(ByVal Index As Integer) As Decimal

        Dim m_Array1(7) As String
        With lstCoreR1011Device(Index).R1011_DebugInfo
            If .Relay Then
                m_Array1(7) = "1"
                If .Energized Then
                    m_Array1(6) = "1"
                Else
                    m_Array1(6) = "0"
                End If
            Else
                m_Array1(7) = "0"
                m_Array1(6) = "0"
            End If
            m_Array1(5) = "0"
            m_Array1(4) = "0"
            m_Array1(3) = "0"
            m_Array1(2) = "0"
            If .EnableWatchDog Then
                m_Array1(1) = "1"
                ' Cleared as soon as it is encoded, which makes the watchdog request one-shot.
                .EnableWatchDog = False
            Else
                m_Array1(1) = "0"
            End If
            If .ClearEPROM Then
                m_Array1(0) = "1"
                ' Cleared as soon as it is encoded, which makes the ClearEPROM request one-shot as
                ' well.
                .ClearEPROM = False
            Else
                m_Array1(0) = "0"
            End If
        End With
        Dim m_String1 As String = ""
        For i = 0 To UBound(m_Array1)
            m_String1 = m_String1 & m_Array1(i)
        Next
        ' The value is at most 255, so R1011_Diagnostic can store it in InData(7) as a Byte.
        Return CDec(baseN2dec(m_String1, 2))

    End Function


End Class
