Imports ErrorHandler

''' <summary>
''' Core of the Standard Modbus class: the shared request and reply buffers and the read of one
''' device. All requests share InData and OutData, so no other request may run between building a
''' write frame and sending it.
''' Register map read here (each decoder gets the data bytes only, two per register):
'''   input registers 0 to 93 (function 4)      - status, DeviceToStructure_StatusInformation
'''   input registers 94 to 142 (function 4)    - identity strings and firmware, _R1011_1
'''   holding registers 37 to 105 (function 3)  - asset strings, _R1011_2
'''   holding registers 118 to 214 (function 3) - module and lockout settings, _R1011_3
''' </summary>
Partial Public Class clsR1011_StandardModbus

    Dim m_Indata(7) As Byte
    Dim m_Outdata(7) As Byte
    Dim m_bytDeviceAddress As Byte = 0
    Dim m_iNoofRegs As Integer = 0
    Dim m_intSelectedTabIndex As Integer = 0

    Public Property InData() As Byte()
        Get
            Return Me.m_Indata
        End Get
        Set(ByVal value As Byte())
            Me.m_Indata = value
        End Set
    End Property

    Public Property OutData() As Byte()
        Get
            Return Me.m_Outdata
        End Get
        Set(ByVal value As Byte())
            Me.m_Outdata = value
        End Set
    End Property

    Public Property DeviceAddress() As Byte
        Get
            Return Me.m_bytDeviceAddress
        End Get
        Set(ByVal value As Byte)
            Me.m_bytDeviceAddress = value
        End Set
    End Property

    Public Property NoofRegisters() As Integer
        Get
            Return Me.m_iNoofRegs
        End Get
        Set(ByVal value As Integer)
            Me.m_iNoofRegs = value
        End Set
    End Property

    Public Property SelectedTabIndex() As Integer
        Get
            Return Me.m_intSelectedTabIndex
        End Get
        Set(ByVal value As Integer)
            Me.m_intSelectedTabIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Runs the status read and the three configuration reads in that order. All of them run, and
    ''' the device counts as read only when all succeed. The result is also stored per address in
    ''' _blnReadModBus and the frames are handed back through TransmittedFrame.
    ''' </summary>
    Public Function ReadInputRegister_StandardModbusR1011(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "", Optional ByRef TransmittedFrame As String = "") As Boolean
        Dim blnStatus, blnConfig1, blnConfig2, blnConfig3 As Boolean
        Try
            Me.DeviceAddress = DeviceAddress
            objR1011Comm.DeviceAddress = DeviceAddress

            blnStatus = ReadBlock_StandardModbus_R1011(4, 0, 94, m_Tx_Status, m_Rx_Status, iIndex, AddressOf DeviceToStructure_StatusInformation)
            blnConfig1 = ReadBlock_StandardModbus_R1011(4, 94, 49, m_Tx_DeviceInfo, m_Rx_DeviceInfo, iIndex, AddressOf DeviceToStructure_ConfigInformation_R1011_1)
            blnConfig2 = ReadBlock_StandardModbus_R1011(3, 37, 69, m_Tx_Config, m_Rx_Config, iIndex, AddressOf DeviceToStructure_ConfigInformation_R1011_2)
            blnConfig3 = ReadBlock_StandardModbus_R1011(3, 118, 97, m_Tx_ConfigFunction, m_Rx_ConfigFunction, iIndex, AddressOf DeviceToStructure_ConfigInformation_R1011_3)

            ReadInputRegister_StandardModbusR1011 = blnStatus And blnConfig1 And blnConfig2 And blnConfig3
            _blnReadModBus(DeviceAddress) = ReadInputRegister_StandardModbusR1011
            lstCoreR1011Device(iIndex).R1011_Device.DeviceID = DeviceAddress

            Tx_Frame = New System.Text.StringBuilder
            Make_Tx_frame(m_Tx_Status)
            Make_Rx_Frame(m_Rx_Status, "")
            Make_Tx_frame(m_Tx_DeviceInfo)
            Make_Rx_Frame(m_Rx_DeviceInfo, "")
            Make_Tx_frame(m_Tx_Config)
            Make_Rx_Frame(m_Rx_Config, "")
            Make_Tx_frame(m_Tx_ConfigFunction)
            Make_Rx_Frame(m_Rx_ConfigFunction, "")
            ' The write request and response are logged once, on the first poll after a write.
            If blnWriteFlag = True Then
                Make_Tx_frame(m_W_Tx_WriteRequest)
                Make_Rx_Frame(m_W_Rx_WriteResponse, "")
                blnWriteFlag = False
            End If
            TransmittedFrame = Tx_Frame.ToString

            m_Tx_Status = Nothing
            m_Rx_Status = Nothing
            m_Tx_DeviceInfo = Nothing
            m_Rx_DeviceInfo = Nothing
            m_Tx_Config = Nothing
            m_Rx_Config = Nothing
            m_Tx_ConfigFunction = Nothing
            m_Rx_ConfigFunction = Nothing
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            _blnReadModBus(DeviceAddress) = False
            Return False
        End Try
    End Function

    Private Delegate Function DeviceToStructure(ByVal iIndex As Byte, ByVal _OutData As Array) As Boolean

    ''' <summary>
    ''' Reads iCount registers from iStart with function bytFunction, keeps the request and reply in
    ''' TxFrame/RxFrame for the frame log, and hands the data bytes (without address, function, byte
    ''' count and CRC) to the decoder. The reply must echo address and function and carry exactly
    ''' two bytes per register.
    ''' </summary>
    Private Function ReadBlock_StandardModbus_R1011(ByVal bytFunction As Byte, ByVal iStart As Integer, ByVal iCount As Integer, ByRef TxFrame() As Byte, ByRef RxFrame() As Byte, ByVal iIndex As Byte, ByVal Decoder As DeviceToStructure) As Boolean
        Dim blnSend As Boolean
        Dim _OutData() As Byte
        Try
            Me.m_Indata = New Byte(7) {}
            Me.m_Indata(0) = Me.DeviceAddress
            Me.m_Indata(1) = bytFunction
            Me.m_Indata(2) = CByte(iStart \ 256)
            Me.m_Indata(3) = CByte(iStart Mod 256)
            Me.m_Indata(4) = CByte(iCount \ 256)
            Me.m_Indata(5) = CByte(iCount Mod 256)
            Me.m_Indata(6) = 0
            Me.m_Indata(7) = 0
            blnSend = objR1011Comm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Me.NoofRegisters)
            TxFrame = Me.m_Indata
            If blnSend Then
                RxFrame = Me.m_Outdata
            Else
                RxFrame = Nothing
                Return False
            End If
            If Me.m_Outdata.Length < 5 + 2 * iCount Then Return False
            If Me.m_Outdata(0) <> Me.DeviceAddress Or Me.m_Outdata(1) <> bytFunction Or Me.m_Outdata(2) <> 2 * iCount Then Return False

            ReDim _OutData(2 * iCount - 1)
            Array.Copy(Me.m_Outdata, 3, _OutData, 0, 2 * iCount)
            Return Decoder(iIndex, _OutData)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Return False
        End Try
    End Function

End Class
