' Exchanges Modbus request and reply frames with P510 devices through
' objP510Comm.obj_Communication1. Each method builds a request in InData, passes it with OutData
' to SendFrame, and then checks or decodes the reply left in OutData. Function 4 reads the status
' and history blocks and function 3 reads the configuration block, and the decoded fields go into
' the lstCoreP510Device entry at iIndex. Writes use function 16 and succeed only when the reply
' echoes the request header. InData and OutData are shared by every method, so a frame built by
' one call must be sent before any other call rebuilds it.
Imports ErrorHandler.clsErrorHandler
''' <summary>
''' Holds the shared frame buffers and addressing values used by all requests below. The read
''' methods take the device address as an argument, while the asset-info read, the module and
''' lockout read, the StructureToDevice writers and the reset write use the DeviceAddress property.
''' </summary>
Public Class clsP510_StandardModbus

    ''' <summary>
    ''' Backing store for InData, the request frame. Every request method ReDims it to the exact
    ''' frame length it needs: 8 bytes for reads and longer for writes. Its size at any moment
    ''' therefore reflects the last frame that was built.
    ''' </summary>
    Private m_Indata() As Byte = New Byte(7) {}
    ''' <summary>
    ''' Backing store for OutData. The methods read the reply's length and bytes from here after
    ''' each SendFrame call.
    ''' </summary>
    Private m_Outdata() As Byte = New Byte(7) {}
    ''' <summary>
    ''' Address placed in byte 0 of the frames built by the methods that take no address argument.
    ''' </summary>
    Private m_bytDeviceAddress As Byte = 0
    Private m_iStartAdd As Integer = 0
    ''' <summary>
    ''' Forwarded unchanged as the last SendFrame argument by most requests; the asset-info and
    ''' module/lockout reads pass -1 in that position instead.
    ''' </summary>
    Private m_iNoofRegs As Integer = 0
    Private m_intSelectedTabIndex As Integer = 0

    ''' <summary>
    ''' Exposes the request buffer itself rather than a copy, so callers and these methods share one
    ''' array. A ReDim through this property assigns a new array instead of resizing the old one.
    ''' </summary>
    Public Property InData() As Byte()
        Get
            Return (m_Indata)
        End Get
        Set(ByVal value As Byte())
            m_Indata = value
        End Set
    End Property

    Public Property OutData() As Byte()
        Get
            Return (m_Outdata)
        End Get
        Set(ByVal value As Byte())
            m_Outdata = value
        End Set
    End Property

    Public Property DeviceAddress() As Byte
        Get
            Return (Me.m_bytDeviceAddress)
        End Get
        Set(ByVal value As Byte)
            Me.m_bytDeviceAddress = value
        End Set
    End Property
    Public Property StartAddressOfRegister() As Integer
        Get
            Return (Me.m_iStartAdd)
        End Get
        Set(ByVal value As Integer)
            Me.m_iStartAdd = value
        End Set
    End Property
    Public Property NoofRegisters() As Integer
        Get
            Return (Me.m_iNoofRegs)
        End Get
        Set(ByVal value As Integer)
            Me.m_iNoofRegs = value
        End Set
    End Property
    Public Property SelectedTabIndex() As Integer
        Get
            Return (Me.m_intSelectedTabIndex)
        End Get
        Set(ByVal value As Integer)
            Me.m_intSelectedTabIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Probes a device with the smallest possible read: function 4, start register 0, one register.
    ''' It returns True only when a reply longer than 5 bytes echoes the address and function 4 in
    ''' its first two bytes. A Modbus exception reply carries function 0x84, so it gives False, as
    ''' does any exception during the send. The parameter hides the DeviceAddress property, so the
    ''' frame uses the argument.
    ''' </summary>
    Public Function CheckDeviceStatus(ByVal DeviceAddress As Byte) As Boolean
        Dim noOfBytesToRead As Integer
        Dim _OutData() As Byte
        Try
            ReDim InData(7)
            ReDim _OutData(7)
            noOfBytesToRead = 0


            InData(0) = DeviceAddress
            InData(1) = 4

            InData(2) = 0
            InData(3) = 0

            InData(4) = 0
            InData(5) = 1

            ' The last two bytes, where a Modbus CRC belongs, are left at 0 when the frame is
            ' handed to SendFrame.
            InData(6) = 0
            InData(7) = 0

            ' The reply is read back from OutData, so this relies on SendFrame returning the
            ' response through that argument. SendFrame's Boolean result is ignored here, and
            ' success is judged from the reply bytes alone.
            objP510Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)
            noOfBytesToRead = OutData.Length
            ' Five bytes is the size of a Modbus exception reply (address, function, code and two
            ' CRC bytes), so a reply that short counts as no answer. Example: the normal 7-byte
            ' reply to this one-register read is address, function, byte count 2, two data bytes
            ' and two CRC bytes, and it passes.
            If OutData.Length <= 5 Then
                Return (False)
            Else
                If (OutData(0) = DeviceAddress And OutData(1) = 4) Then
                    Return (True)
                Else
                    Return (False)
                End If
            End If

        Catch ex As Exception
            Return (False)
        End Try
    End Function


    ''' <summary>
    ''' Reads a device's three blocks in a fixed order (status, history, configuration) and returns
    ''' True only when all three succeed. Every read runs even when an earlier one fails, because
    ''' each result is stored before they are combined. The combined result is also stored in
    ''' _blnReadModBus at the device address. The frames the reads captured are then passed to
    ''' Make_Tx_frame and Make_Rx_Frame, and TransmittedFrame returns the text built in Tx_Frame.
    ''' </summary>
    Public Function ReadInputRegister_StandardModbusP510(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "", Optional ByRef TransmittedFrame As String = "") As Boolean
        Dim blnSuccess_Status As Boolean
        Dim blnSuccess_Rating As Boolean
        Dim blnSuccess_History As Boolean

        Try

            ' objP510Comm.DeviceAddress is set before the reads, but each read puts its own
            ' argument, not that value, into byte 0 of its frame.
            objP510Comm.DeviceAddress = DeviceAddress
            ' Each read ReDims InData before storing it in its m_Tx_* field. The next read's ReDim
            ' therefore creates a new array, and the frame already captured is not overwritten.
            blnSuccess_Status = ReadStatusInformation_StandardModbus_P510(DeviceAddress, iIndex)
            blnSuccess_History = ReadHistoryInformation_StandardModbus_P510(DeviceAddress, iIndex)
            blnSuccess_Rating = ReadConfigInformation_StandardModbus_P510(DeviceAddress, iIndex)
            _blnReadModBus(DeviceAddress) = blnSuccess_Status And blnSuccess_Rating And blnSuccess_History

            ' The function result is set here, before the frame text is built. If anything below
            ' throws, the Catch can copy this already-known result into _blnReadModBus and still
            ' return False.
            ReadInputRegister_StandardModbusP510 = blnSuccess_Status And blnSuccess_Rating And blnSuccess_History

            ' DeviceID is written whether or not the three reads succeeded.
            lstCoreP510Device(iIndex).P510_Device.DeviceID = DeviceAddress
            ' A new StringBuilder is created for each call, so TransmittedFrame holds only this
            ' call's three request and reply pairs, in status, history, configuration order.
            Tx_Frame = New System.Text.StringBuilder
            Make_Tx_frame(m_Tx_Status)
            Make_Rx_Frame(m_Rx_Status, "")

            Make_Tx_frame(m_Tx_History)
            Make_Rx_Frame(m_Rx_History, "")

            Make_Tx_frame(m_Tx_Config)
            Make_Rx_Frame(m_Rx_Config, "")

            TransmittedFrame = Tx_Frame.ToString()

            ' The six captured frames are cleared once the text is built, so the next call starts
            ' with none from this one. A failed exchange has already recorded Nothing as its
            ' reply.
            m_Tx_Status = Nothing
            m_Rx_Status = Nothing
            m_Tx_History = Nothing
            m_Rx_History = Nothing
            m_Tx_Config = Nothing
            m_Rx_Config = Nothing

        Catch ex As Exception
            ' Reading the function's own name gives the value assigned before the exception, or
            ' False if the exception came before that assignment.
            _blnReadModBus(DeviceAddress) = ReadInputRegister_StandardModbusP510
            Return (False)
        End Try
    End Function


    ''' <summary>
    ''' Reads input registers 9 to 11 and checks that the low bytes of the three data registers,
    ''' frame bytes 4, 6 and 8, spell "lrs" in any letter case or exactly "510". These are the same
    ''' registers whose low bytes ReadStatusInformation_StandardModbus_P510 compares at frame bytes
    ''' 22, 24 and 26, so both methods test the same three characters.
    ''' </summary>
    Public Function Is_P510_Detected(ByVal DeviceAddress As Byte) As Boolean
        Dim noOfBytesToRead As Integer
        Dim _OutData() As Byte
        Try
            ReDim InData(7)
            ReDim _OutData(7)
            noOfBytesToRead = 0


            InData(0) = DeviceAddress
            InData(1) = 4

            InData(2) = 0
            InData(3) = 9

            InData(4) = 0
            InData(5) = 3

            InData(6) = 0
            InData(7) = 0

            objP510Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)
            noOfBytesToRead = OutData.Length
            ' A full reply to this request is 11 bytes: address, function, byte count, six data
            ' bytes and two CRC bytes. A reply of 6 to 8 bytes passes this test but has no byte 8,
            ' so reading it throws and the Catch returns False.
            If OutData.Length <= 5 Then
                Return (False)
            Else
                If (OutData(0) = DeviceAddress And OutData(1) = 4) Then
                    ' When the address and function match but neither text does, no Return runs,
                    ' and the function ends with its default value, False.
                    If ((Chr(OutData(4)) & Chr(OutData(6)) & Chr(OutData(8))).ToLower() = "lrs") _
                    Or ((Chr(OutData(4)) & Chr(OutData(6)) & Chr(OutData(8))) = "510") Then
                        Return (True)
                    End If
                Else
                    Return (False)
                End If
            End If

        Catch ex As Exception
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Reads the 44-register status block (function 4, registers 0 to 43) and keeps the request and
    ''' reply in m_Tx_Status and m_Rx_Status for the frame log. It strips the frame down to its data
    ''' bytes and hands them to DeviceToStructure_StatusInformation. The result is True only when
    ''' there are exactly 88 data bytes and the decode succeeds. On an exception the error is logged
    ''' and the function keeps whatever value it last assigned.
    ''' </summary>
    Public Function ReadStatusInformation_StandardModbus_P510(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Dim noOfBytesToRead As Integer
        Dim _OutData() As Byte
        Dim iCount As Integer
        Dim iSuccess As Boolean

        ReadStatusInformation_StandardModbus_P510 = False
        Try
            iSuccess = False
            ReDim InData(7)
            ReDim _OutData(7)
            noOfBytesToRead = 0

            InData(0) = DeviceAddress
            InData(1) = 4

            InData(2) = 0
            InData(3) = 0

            InData(4) = 0
            InData(5) = 44

            InData(6) = 0
            InData(7) = 0
            ' SendFrame's Boolean decides only whether the reply is recorded; the checks below use
            ' OutData regardless of what SendFrame returned.
            iSuccess = objP510Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)
            noOfBytesToRead = OutData.Length


            ' The request is always recorded, but the reply is kept only on a reported success, so
            ' a failed exchange appears in the log with Nothing as its reply.
            m_Tx_Status = InData
            If Not iSuccess Then
                m_Rx_Status = Nothing
            Else
                m_Rx_Status = OutData
            End If


            If OutData.Length <= 5 Then
                ReadStatusInformation_StandardModbus_P510 = False
                Exit Function
            Else
                ' A reply from another address or with another function code also clears this
                ' device's flag in _blnReadModBus, which the history and configuration reads do
                ' not do.
                If OutData(0) = DeviceAddress And OutData(1) = 4 Then
                    ' Frame bytes 22, 24 and 26 are data bytes 19, 21 and 23, the first three
                    ' ProductName characters. A match sets only an interim True. The final result
                    ' comes from the length check and the decode below, which run whether or not
                    ' the name matched.
                    If (Chr(OutData(22)) & Chr(OutData(24)) & Chr(OutData(26))).ToLower() = "lrs" Then
                        ReadStatusInformation_StandardModbus_P510 = True
                    End If
                Else
                    ReadStatusInformation_StandardModbus_P510 = False
                    _blnReadModBus(DeviceAddress) = False
                    Exit Function
                End If
            End If

            ' The data bytes run from frame index 3 to the third-last byte, skipping the address,
            ' function and byte count at the front and the two CRC bytes at the end. Example: a
            ' 93-byte reply gives an 88-byte array, with indices 3 to 90 copied to 0 to 87.
            ReDim _OutData(noOfBytesToRead - 6)

            For iCount = 3 To noOfBytesToRead - 3
                _OutData(iCount - 3) = OutData(iCount)
            Next

            ' InData(5) is the low byte of the register count, so this requires two data bytes per
            ' requested register: 2 x 44 = 88. A short reply is refused before anything is
            ' decoded, which keeps the decoder's fixed indices in range.
            If _OutData.Length = 2 * Byte.Parse(InData(5)) Then
                If (DeviceToStructure_StatusInformation(iIndex, _OutData) = True) Then
                    ReadStatusInformation_StandardModbus_P510 = True
                Else
                    ReadStatusInformation_StandardModbus_P510 = False
                End If
            Else
                ReadStatusInformation_StandardModbus_P510 = False
            End If

        Catch ex As Exception
            Call LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Reads the 82-register history block (function 4, registers 44 to 125), records the frames
    ''' the same way as the status read, and decodes the data with
    ''' DeviceToStructure_HistoryInformation. Only the reply's address byte is compared, and that
    ''' comparison sets an interim value. The length check and the decode then replace it.
    ''' </summary>
    Public Function ReadHistoryInformation_StandardModbus_P510(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Dim noOfBytesToRead As Integer
        Dim _OutData() As Byte
        Dim iCount As Integer
        Dim iSuccess As Boolean
        ReadHistoryInformation_StandardModbus_P510 = False
        Try
            ReadHistoryInformation_StandardModbus_P510 = False
            iSuccess = False
            ReDim InData(7)
            ReDim _OutData(7)
            noOfBytesToRead = 0

            InData(0) = DeviceAddress
            InData(1) = 4

            InData(2) = 0
            InData(3) = 44

            InData(4) = 0
            InData(5) = 82

            InData(6) = 0
            InData(7) = 0
            iSuccess = objP510Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)
            noOfBytesToRead = OutData.Length


            m_Tx_History = InData
            If Not iSuccess Then
                m_Rx_History = Nothing
            Else
                m_Rx_History = OutData
            End If

            ' The reply must be longer than 8 bytes before any stripping; its exact size is
            ' enforced by the data-length check below.
            If OutData.Length > 8 Then
                If OutData(0) = DeviceAddress Then
                    ReadHistoryInformation_StandardModbus_P510 = True
                Else
                    ReadHistoryInformation_StandardModbus_P510 = False
                End If

                ' Same stripping as the status read. Example: for a 169-byte reply, indices 3 to
                ' 166 become data bytes 0 to 163.
                ReDim _OutData(noOfBytesToRead - 6)

                For iCount = 3 To noOfBytesToRead - 3
                    _OutData(iCount - 3) = OutData(iCount)
                Next

                ' 2 x 82 = 164 data bytes are required, which covers index 163, the highest one
                ' DeviceToStructure_HistoryInformation reads.
                If _OutData.Length = 2 * Byte.Parse(InData(5)) Then
                    If (DeviceToStructure_HistoryInformation(iIndex, _OutData) = True) Then
                        ReadHistoryInformation_StandardModbus_P510 = True
                    Else
                        ReadHistoryInformation_StandardModbus_P510 = False
                    End If
                Else
                    ReadHistoryInformation_StandardModbus_P510 = False
                End If
            Else
                ReadHistoryInformation_StandardModbus_P510 = False
            End If

        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads 64 holding registers with function 3, starting at register 500 because the start bytes
    ''' 1 and 244 give 1 x 256 + 244. The data holds the four text fields and registers 554 to 563,
    ''' which DeviceToStructure_ConfigInformation_P510 decodes. Recording and checks follow the
    ''' history read, with 128 data bytes required.
    ''' </summary>
    Public Function ReadConfigInformation_StandardModbus_P510(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Dim noOfBytesToRead As Integer
        Dim _OutData() As Byte
        Dim iCount As Integer
        Dim iSuccess As Boolean
        ReadConfigInformation_StandardModbus_P510 = False
        Try

            iSuccess = False
            ReDim InData(7)
            ReDim _OutData(7)
            noOfBytesToRead = 0

            InData(0) = DeviceAddress
            InData(1) = 3

            InData(2) = 1
            InData(3) = 244

            InData(4) = 0
            InData(5) = 64

            InData(6) = 0
            InData(7) = 0
            iSuccess = objP510Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)
            noOfBytesToRead = OutData.Length


            m_Tx_Config = InData
            If Not iSuccess Then
                m_Rx_Config = Nothing
            Else
                m_Rx_Config = OutData
            End If

            If OutData.Length > 8 Then
                If OutData(0) = DeviceAddress Then
                    ReadConfigInformation_StandardModbus_P510 = True
                Else
                    ReadConfigInformation_StandardModbus_P510 = False
                End If

                ReDim _OutData(noOfBytesToRead - 6)

                For iCount = 3 To noOfBytesToRead - 3
                    _OutData(iCount - 3) = OutData(iCount)
                Next

                If _OutData.Length = 2 * Byte.Parse(InData(5)) Then
                    If (DeviceToStructure_ConfigInformation_P510(iIndex, _OutData) = True) Then
                        ReadConfigInformation_StandardModbus_P510 = True
                    Else
                        ReadConfigInformation_StandardModbus_P510 = False
                    End If
                Else
                    ReadConfigInformation_StandardModbus_P510 = False
                End If
            Else
                ReadConfigInformation_StandardModbus_P510 = False
            End If
        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Decodes the 88 status data bytes into the P510_Status and P510_Device entries at iIndex.
    ''' Text fields take one character from the low (odd-indexed) byte of each register. Flag bytes
    ''' are turned into strings by Bin and tested character by character. Two-byte values are read
    ''' high byte first and scaled. A flag character other than "0" or "1" leaves its field
    ''' unchanged, since no branch has an Else. Any exception is logged and gives False.
    ''' </summary>
    Public Function DeviceToStructure_StatusInformation(ByVal iIndex As Byte, ByVal _OutData As Array) As Boolean
        Try

            Dim _binaryByte2 As String
            Dim _binaryByte0 As String
            Dim _binaryByte3 As String
            Dim _binaryByte5 As String
            Dim _binaryByte7 As String
            Dim _HighByte10 As Byte
            Dim _LowByte10 As Byte
            Dim WarningStr As String

            If iIndex < 0 Then
                DeviceToStructure_StatusInformation = False
                Exit Function
            End If

            ' Indices 56 and 57 are the high and low bytes of status register 28; 61, 67 and 69
            ' are the low bytes of registers 30, 33 and 34. The tests below read characters 0 to 7
            ' of the strings Bin returns. A shorter string throws, and the decode then returns
            ' False.
            _binaryByte2 = Bin(_OutData(57))
            _binaryByte0 = Bin(_OutData(56))
            _binaryByte3 = Bin(_OutData(61))
            _binaryByte5 = Bin(_OutData(67))
            _binaryByte7 = Bin(_OutData(69))
            _binaryByte2 = New String(_binaryByte2.ToCharArray())
            _binaryByte0 = New String(_binaryByte0.ToCharArray())
            _binaryByte3 = New String(_binaryByte3.ToCharArray())
            _binaryByte5 = New String(_binaryByte5.ToCharArray())
            _binaryByte7 = New String(_binaryByte7.ToCharArray())

            With lstCoreP510Device(iIndex).P510_Status
                ' Example: if Bin returns "11000010" for data byte 57, the results are
                ' LineFrequency "50", OperatingVoltage "230", all three thermistor flags False,
                ' Injection "OFF", CompressorStatus "ON" and DemandInput "NOT PRESENT".
                If _binaryByte2(0) = "1" Then
                    .LineFrequency = "50"
                ElseIf _binaryByte2(0) = "0" Then
                    .LineFrequency = "60"
                End If

                If _binaryByte2(1) = "1" Then
                    .OperatingVoltage = "230"
                ElseIf _binaryByte2(1) = "0" Then
                    .OperatingVoltage = "110"
                End If


                If _binaryByte2(2) = "1" Then
                    .Thermistor_250F = True
                ElseIf _binaryByte2(2) = "0" Then
                    .Thermistor_250F = False
                End If

                If _binaryByte2(3) = "1" Then
                    .Thermistor_193F = True
                ElseIf _binaryByte2(3) = "0" Then
                    .Thermistor_193F = False
                End If

                If _binaryByte2(4) = "1" Then
                    .Thermistor_TopCap = True
                ElseIf _binaryByte2(4) = "0" Then
                    .Thermistor_TopCap = False
                End If


                If _binaryByte2(5) = "1" Then
                    .Injection = "ON"
                ElseIf _binaryByte2(5) = "0" Then
                    .Injection = "OFF"
                End If


                If _binaryByte2(6) = "1" Then
                    .CompressorStatus = "ON"
                ElseIf _binaryByte2(6) = "0" Then
                    .CompressorStatus = "OFF"
                End If


                If _binaryByte2(7) = "0" Then
                    .DemandInput = "NOT PRESENT"
                ElseIf _binaryByte2(7) = "1" Then
                    .DemandInput = "PRESENT"
                End If

                ' The relay state reads the last two characters of byte 56's string together as
                ' one two-character code rather than as two flags. Every combination of 0 and 1 is
                ' mapped, so only a non-binary character leaves RelayStatus unchanged.
                If _binaryByte0(6) & _binaryByte0(7) = "01" Then
                    .RelayStatus = "CLOSED"
                ElseIf _binaryByte0(6) & _binaryByte0(7) = "00" Then
                    .RelayStatus = "OPEN"
                ElseIf _binaryByte0(6) & _binaryByte0(7) = "11" Then
                    .RelayStatus = "UNKNOWN"
                ElseIf _binaryByte0(6) & _binaryByte0(7) = "10" Then
                    .RelayStatus = "N/A"
                End If

                ' Trip and LockOut both come from data byte 67 (characters 7 and 4) and are stored
                ' as "YES" or "NO" strings rather than Booleans.
                If _binaryByte5(7) = "1" Then
                    .Trip = "YES"
                ElseIf _binaryByte5(7) = "0" Then
                    .Trip = "NO"
                End If

                If _binaryByte5(4) = "1" Then
                    .LockOut = "YES"
                ElseIf _binaryByte5(4) = "0" Then
                    .LockOut = "NO"
                End If

                'warning
                WarningStr = ""
                ' Warning gets one line for each set character of byte 69's string, character 2
                ' before character 1, each ending in a newline. It is an empty string when neither
                ' is set, and every decode replaces the previous text.
                If _binaryByte7(2) = "1" Then
                    WarningStr &= " DLT Open Sensor Warning" & vbNewLine
                End If
                If _binaryByte7(1) = "1" Then
                    WarningStr &= " DLT Short Sensor Warning" & vbNewLine
                End If

                .Warning = WarningStr

                ' The status and device entries receive the same firmware, product code and
                ' product name strings. Firmware is eight characters from low bytes 33 to 47. The
                ' first eight code characters and first three name characters are always included,
                ' even when a byte is zero. The ninth code character and name characters four to
                ' seven are appended only when non-zero.
                .FirmwareVersion = String.Concat(New String() {Chr(_OutData(33)), Chr(_OutData(35)), Chr(_OutData(37)), Chr(_OutData(39)), Chr(_OutData(41)), Chr(_OutData(43)), Chr(_OutData(45)), Chr(_OutData(47))})
                .ProductCode = String.Concat(New String() {Chr(_OutData(1)), Chr(_OutData(3)), Chr(_OutData(5)), Chr(_OutData(7)), Chr(_OutData(9)), Chr(_OutData(11)), Chr(_OutData(13)), Chr(_OutData(15))})
                If _OutData(17) <> 0 Then
                    .ProductCode &= Chr(_OutData(17))
                End If

                .ProductName = Chr(_OutData(19)) & Chr(_OutData(21)) & Chr(_OutData(23))
                If _OutData(25) <> 0 Then
                    .ProductName &= Chr(_OutData(25))
                End If
                If _OutData(27) <> 0 Then
                    .ProductName &= Chr(_OutData(27))
                End If
                If _OutData(29) <> 0 Then
                    .ProductName &= Chr(_OutData(29))
                End If
                If _OutData(31) <> 0 Then
                    .ProductName &= Chr(_OutData(31))
                End If

                ' Each measurement is one big-endian register divided by 100. Example: bytes 90
                ' and 60 give 90 x 256 + 60 = 23100, so ModuleVoltage is 231.
                _HighByte10 = _OutData(74)
                _LowByte10 = _OutData(75)
                .ModuleVoltage = Convert2BytesToInt(_HighByte10, _LowByte10) / 100

                _HighByte10 = _OutData(76)
                _LowByte10 = _OutData(77)
                .CurrentCT1 = Convert2BytesToInt(_HighByte10, _LowByte10) / 100

                _HighByte10 = _OutData(78)
                _LowByte10 = _OutData(79)
                .CurrentCT2 = Convert2BytesToInt(_HighByte10, _LowByte10) / 100

                _HighByte10 = _OutData(80)
                _LowByte10 = _OutData(81)
                .CurrentLRA = Convert2BytesToInt(_HighByte10, _LowByte10) / 100

                _HighByte10 = _OutData(82)
                _LowByte10 = _OutData(83)
                .RMS = Convert2BytesToInt(_HighByte10, _LowByte10) / 100


                _HighByte10 = _OutData(86)
                _LowByte10 = _OutData(87)
                ' TempDLT subtracts 70 after scaling, so raw 15000 gives 150 - 70 = 80, and any
                ' raw value under 7000 gives a negative temperature.
                .TempDLT = (Convert2BytesToInt(_HighByte10, _LowByte10) / 100) - 70

                ' The alert and alarm codes are the low bytes 73 and 71, turned into text by
                ' GetAlarmAndAlert; a code above 16 gives an empty string.
                .AlertBeingDisplayed = GetAlarmAndAlert(Val(_OutData(73)))
                .ActiveAlarm = GetAlarmAndAlert(Val(_OutData(71)))

            End With

            With lstCoreP510Device(iIndex).P510_Device
                ' DivisionName is stored only in P510_Device: four characters from low bytes 49 to
                ' 55, taken even when a byte is zero.
                .DivisionName = String.Concat(New String() {Chr(_OutData(49)), Chr(_OutData(51)), Chr(_OutData(53)), Chr(_OutData(55))})

                .FirmwareVersion = String.Concat(New String() {Chr(_OutData(33)), Chr(_OutData(35)), Chr(_OutData(37)), Chr(_OutData(39)), Chr(_OutData(41)), Chr(_OutData(43)), Chr(_OutData(45)), Chr(_OutData(47))})
                .ProductCode = String.Concat(New String() {Chr(_OutData(1)), Chr(_OutData(3)), Chr(_OutData(5)), Chr(_OutData(7)), Chr(_OutData(9)), Chr(_OutData(11)), Chr(_OutData(13)), Chr(_OutData(15))})
                If _OutData(17) <> 0 Then
                    .ProductCode &= Chr(_OutData(17))
                End If

                .ProductName = Chr(_OutData(19)) & Chr(_OutData(21)) & Chr(_OutData(23))
                If _OutData(25) <> 0 Then
                    .ProductName &= Chr(_OutData(25))
                End If
                If _OutData(27) <> 0 Then
                    .ProductName &= Chr(_OutData(27))
                End If
                If _OutData(29) <> 0 Then
                    .ProductName &= Chr(_OutData(29))
                End If
                If _OutData(31) <> 0 Then
                    .ProductName &= Chr(_OutData(31))
                End If
            End With

            Return (True)

        Catch ex As Exception
            Call LogError(ex)
            Return (False)
        End Try

    End Function

    ''' <summary>
    ''' Decodes the 164 history data bytes into P510_History at iIndex, plus one field of
    ''' P510_Config. _Start_Index stays 0, so every field sits at a fixed byte offset. Four-byte
    ''' counters go through Convert4BytesToInt and two-byte values through Convert2BytesToInt, both
    ''' high byte first. An exception is logged and gives False.
    ''' </summary>
    Public Function DeviceToStructure_HistoryInformation(ByVal iIndex As Byte, ByVal _Outdata As Array) As Boolean
        Try
            Dim _Start_Index As Byte = 0
            Dim _HighByte20 As Byte
            Dim _SecondByte20 As Byte
            Dim _thirdByte20 As Byte
            Dim _LowByte20 As Byte
            Dim _HighByte30 As Byte
            Dim _SecondByte30 As Byte
            Dim _thirdByte30 As Byte
            Dim _LowByte30 As Byte

            If iIndex < 0 Then
                Return False
            End If

            With lstCoreP510Device(iIndex).P510_History

                ' RecentAlarm is grown to 11 slots while keeping its entries, and it is filled
                ' from index 1, so slot 0 is left unchanged. Each alarm is the low byte of one of
                ' the first ten registers. ArrCode1To16, ArrTotCode1To16, SevenDayCompStarts and
                ' SevenDayCompRun are not resized here, so they must already reach indices 16 and
                ' 7.
                ReDim Preserve .RecentAlarm(10)

                .RecentAlarm(1) = _Outdata(1 + _Start_Index)
                .RecentAlarm(2) = _Outdata(3 + _Start_Index)
                .RecentAlarm(3) = _Outdata(5 + _Start_Index)
                .RecentAlarm(4) = _Outdata(7 + _Start_Index)
                .RecentAlarm(5) = _Outdata(9 + _Start_Index)
                .RecentAlarm(6) = _Outdata(11 + _Start_Index)
                .RecentAlarm(7) = _Outdata(13 + _Start_Index)
                .RecentAlarm(8) = _Outdata(15 + _Start_Index)
                .RecentAlarm(9) = _Outdata(17 + _Start_Index)
                .RecentAlarm(10) = _Outdata(19 + _Start_Index)

                _HighByte20 = _Outdata(20 + _Start_Index)
                _SecondByte20 = _Outdata(21 + _Start_Index)
                _thirdByte20 = _Outdata(22 + _Start_Index)
                _LowByte20 = _Outdata(23 + _Start_Index)
                ' Example: bytes 0, 1, 134 and 160 give 65536 + 34304 + 160 = 100000 compressor
                ' run time.
                .TotalCompRunTime = Convert4BytesToInt(_HighByte20, _SecondByte20, _thirdByte20, _LowByte20)

                _HighByte20 = _Outdata(24 + _Start_Index)
                _SecondByte20 = _Outdata(25 + _Start_Index)
                _thirdByte20 = _Outdata(26 + _Start_Index)
                _LowByte20 = _Outdata(27 + _Start_Index)
                .TotalCompStarts = Convert4BytesToInt(_HighByte20, _SecondByte20, _thirdByte20, _LowByte20)

                'Last Trip
                _HighByte20 = _Outdata(28 + _Start_Index)
                _LowByte20 = _Outdata(29 + _Start_Index)
                _HighByte30 = _Outdata(30 + _Start_Index)
                _SecondByte30 = _Outdata(31 + _Start_Index)
                _thirdByte30 = _Outdata(32 + _Start_Index)
                _LowByte30 = _Outdata(33 + _Start_Index)
                ' Each trip or code entry is a 6-byte group: a 2-byte last value followed by a
                ' 4-byte total.
                .Trip = Convert2BytesToInt(_HighByte20, _LowByte20)
                .TotTrip = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 1
                _HighByte20 = _Outdata(34 + _Start_Index)
                _LowByte20 = _Outdata(35 + _Start_Index)
                _HighByte30 = _Outdata(36 + _Start_Index)
                _SecondByte30 = _Outdata(37 + _Start_Index)
                _thirdByte30 = _Outdata(38 + _Start_Index)
                _LowByte30 = _Outdata(39 + _Start_Index)
                ' Code k starts at byte 34 + 6 x (k - 1), so code 1 uses bytes 34 to 39 and code
                ' 16 uses bytes 124 to 129.
                .ArrCode1To16(1) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(1) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 2
                _HighByte20 = _Outdata(40 + _Start_Index)
                _LowByte20 = _Outdata(41 + _Start_Index)
                _HighByte30 = _Outdata(42 + _Start_Index)
                _SecondByte30 = _Outdata(43 + _Start_Index)
                _thirdByte30 = _Outdata(44 + _Start_Index)
                _LowByte30 = _Outdata(45 + _Start_Index)
                .ArrCode1To16(2) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(2) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 3
                _HighByte20 = _Outdata(46 + _Start_Index)
                _LowByte20 = _Outdata(47 + _Start_Index)
                _HighByte30 = _Outdata(48 + _Start_Index)
                _SecondByte30 = _Outdata(49 + _Start_Index)
                _thirdByte30 = _Outdata(50 + _Start_Index)
                _LowByte30 = _Outdata(51 + _Start_Index)
                .ArrCode1To16(3) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(3) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 4
                _HighByte20 = _Outdata(52 + _Start_Index)
                _LowByte20 = _Outdata(53 + _Start_Index)
                _HighByte30 = _Outdata(54 + _Start_Index)
                _SecondByte30 = _Outdata(55 + _Start_Index)
                _thirdByte30 = _Outdata(56 + _Start_Index)
                _LowByte30 = _Outdata(57 + _Start_Index)
                .ArrCode1To16(4) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(4) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 5
                _HighByte20 = _Outdata(58 + _Start_Index)
                _LowByte20 = _Outdata(59 + _Start_Index)
                _HighByte30 = _Outdata(60 + _Start_Index)
                _SecondByte30 = _Outdata(61 + _Start_Index)
                _thirdByte30 = _Outdata(62 + _Start_Index)
                _LowByte30 = _Outdata(63 + _Start_Index)
                .ArrCode1To16(5) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(5) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 6
                _HighByte20 = _Outdata(64 + _Start_Index)
                _LowByte20 = _Outdata(65 + _Start_Index)
                _HighByte30 = _Outdata(66 + _Start_Index)
                _SecondByte30 = _Outdata(67 + _Start_Index)
                _thirdByte30 = _Outdata(68 + _Start_Index)
                _LowByte30 = _Outdata(69 + _Start_Index)
                .ArrCode1To16(6) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(6) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 7
                _HighByte20 = _Outdata(70 + _Start_Index)
                _LowByte20 = _Outdata(71 + _Start_Index)
                _HighByte30 = _Outdata(72 + _Start_Index)
                _SecondByte30 = _Outdata(73 + _Start_Index)
                _thirdByte30 = _Outdata(74 + _Start_Index)
                _LowByte30 = _Outdata(75 + _Start_Index)
                .ArrCode1To16(7) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(7) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 8
                _HighByte20 = _Outdata(76 + _Start_Index)
                _LowByte20 = _Outdata(77 + _Start_Index)
                _HighByte30 = _Outdata(78 + _Start_Index)
                _SecondByte30 = _Outdata(79 + _Start_Index)
                _thirdByte30 = _Outdata(80 + _Start_Index)
                _LowByte30 = _Outdata(81 + _Start_Index)
                .ArrCode1To16(8) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(8) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 9
                _HighByte20 = _Outdata(82 + _Start_Index)
                _LowByte20 = _Outdata(83 + _Start_Index)
                _HighByte30 = _Outdata(84 + _Start_Index)
                _SecondByte30 = _Outdata(85 + _Start_Index)
                _thirdByte30 = _Outdata(86 + _Start_Index)
                _LowByte30 = _Outdata(87 + _Start_Index)
                .ArrCode1To16(9) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(9) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 10
                _HighByte20 = _Outdata(88 + _Start_Index)
                _LowByte20 = _Outdata(89 + _Start_Index)
                _HighByte30 = _Outdata(90 + _Start_Index)
                _SecondByte30 = _Outdata(91 + _Start_Index)
                _thirdByte30 = _Outdata(92 + _Start_Index)
                _LowByte30 = _Outdata(93 + _Start_Index)
                .ArrCode1To16(10) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(10) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 11
                _HighByte20 = _Outdata(94 + _Start_Index)
                _LowByte20 = _Outdata(95 + _Start_Index)
                _HighByte30 = _Outdata(96 + _Start_Index)
                _SecondByte30 = _Outdata(97 + _Start_Index)
                _thirdByte30 = _Outdata(98 + _Start_Index)
                _LowByte30 = _Outdata(99 + _Start_Index)
                .ArrCode1To16(11) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(11) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 12
                _HighByte20 = _Outdata(100 + _Start_Index)
                _LowByte20 = _Outdata(101 + _Start_Index)
                _HighByte30 = _Outdata(102 + _Start_Index)
                _SecondByte30 = _Outdata(103 + _Start_Index)
                _thirdByte30 = _Outdata(104 + _Start_Index)
                _LowByte30 = _Outdata(105 + _Start_Index)
                .ArrCode1To16(12) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(12) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 13
                _HighByte20 = _Outdata(106 + _Start_Index)
                _LowByte20 = _Outdata(107 + _Start_Index)
                _HighByte30 = _Outdata(108 + _Start_Index)
                _SecondByte30 = _Outdata(109 + _Start_Index)
                _thirdByte30 = _Outdata(110 + _Start_Index)
                _LowByte30 = _Outdata(111 + _Start_Index)
                .ArrCode1To16(13) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(13) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 14
                _HighByte20 = _Outdata(112 + _Start_Index)
                _LowByte20 = _Outdata(113 + _Start_Index)
                _HighByte30 = _Outdata(114 + _Start_Index)
                _SecondByte30 = _Outdata(115 + _Start_Index)
                _thirdByte30 = _Outdata(116 + _Start_Index)
                _LowByte30 = _Outdata(117 + _Start_Index)
                .ArrCode1To16(14) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(14) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 15
                _HighByte20 = _Outdata(118 + _Start_Index)
                _LowByte20 = _Outdata(119 + _Start_Index)
                _HighByte30 = _Outdata(120 + _Start_Index)
                _SecondByte30 = _Outdata(121 + _Start_Index)
                _thirdByte30 = _Outdata(122 + _Start_Index)
                _LowByte30 = _Outdata(123 + _Start_Index)
                .ArrCode1To16(15) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(15) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last individual Code 16
                _HighByte20 = _Outdata(124 + _Start_Index)
                _LowByte20 = _Outdata(125 + _Start_Index)
                _HighByte30 = _Outdata(126 + _Start_Index)
                _SecondByte30 = _Outdata(127 + _Start_Index)
                _thirdByte30 = _Outdata(128 + _Start_Index)
                _LowByte30 = _Outdata(129 + _Start_Index)
                .ArrCode1To16(16) = Convert2BytesToInt(_HighByte20, _LowByte20)
                .ArrTotCode1To16(16) = Convert4BytesToInt(_HighByte30, _SecondByte30, _thirdByte30, _LowByte30)

                'Last seven day compressor starts
                _HighByte20 = _Outdata(130 + _Start_Index)
                _LowByte20 = _Outdata(131 + _Start_Index)
                .SevenDayCompStarts(1) = Convert2BytesToInt(_HighByte20, _LowByte20)

                _HighByte20 = _Outdata(132 + _Start_Index)
                _LowByte20 = _Outdata(133 + _Start_Index)
                .SevenDayCompStarts(2) = Convert2BytesToInt(_HighByte20, _LowByte20)

                _HighByte20 = _Outdata(134 + _Start_Index)
                _LowByte20 = _Outdata(135 + _Start_Index)
                .SevenDayCompStarts(3) = Convert2BytesToInt(_HighByte20, _LowByte20)

                _HighByte20 = _Outdata(136 + _Start_Index)
                _LowByte20 = _Outdata(137 + _Start_Index)
                .SevenDayCompStarts(4) = Convert2BytesToInt(_HighByte20, _LowByte20)

                _HighByte20 = _Outdata(138 + _Start_Index)
                _LowByte20 = _Outdata(139 + _Start_Index)
                .SevenDayCompStarts(5) = Convert2BytesToInt(_HighByte20, _LowByte20)

                _HighByte20 = _Outdata(140 + _Start_Index)
                _LowByte20 = _Outdata(141 + _Start_Index)
                .SevenDayCompStarts(6) = Convert2BytesToInt(_HighByte20, _LowByte20)

                _HighByte20 = _Outdata(142 + _Start_Index)
                _LowByte20 = _Outdata(143 + _Start_Index)
                .SevenDayCompStarts(7) = Convert2BytesToInt(_HighByte20, _LowByte20)

                _HighByte20 = _Outdata(144 + _Start_Index)
                _LowByte20 = _Outdata(145 + _Start_Index)
                ' Seven-day run values are divided by 10, so raw 125 becomes 12.5; the seven-day
                ' start counts above are stored unscaled.
                .SevenDayCompRun(1) = Convert2BytesToInt(_HighByte20, _LowByte20) / 10

                _HighByte20 = _Outdata(146 + _Start_Index)
                _LowByte20 = _Outdata(147 + _Start_Index)
                .SevenDayCompRun(2) = Convert2BytesToInt(_HighByte20, _LowByte20) / 10

                _HighByte20 = _Outdata(148 + _Start_Index)
                _LowByte20 = _Outdata(149 + _Start_Index)
                .SevenDayCompRun(3) = Convert2BytesToInt(_HighByte20, _LowByte20) / 10

                _HighByte20 = _Outdata(150 + _Start_Index)
                _LowByte20 = _Outdata(151 + _Start_Index)
                .SevenDayCompRun(4) = Convert2BytesToInt(_HighByte20, _LowByte20) / 10

                _HighByte20 = _Outdata(152 + _Start_Index)
                _LowByte20 = _Outdata(153 + _Start_Index)
                .SevenDayCompRun(5) = Convert2BytesToInt(_HighByte20, _LowByte20) / 10

                _HighByte20 = _Outdata(154 + _Start_Index)
                _LowByte20 = _Outdata(155 + _Start_Index)
                .SevenDayCompRun(6) = Convert2BytesToInt(_HighByte20, _LowByte20) / 10

                _HighByte20 = _Outdata(156 + _Start_Index)
                _LowByte20 = _Outdata(157 + _Start_Index)
                .SevenDayCompRun(7) = Convert2BytesToInt(_HighByte20, _LowByte20) / 10

                _HighByte30 = _Outdata(158 + _Start_Index)
                _SecondByte30 = _Outdata(159 + _Start_Index)
                _thirdByte30 = _Outdata(160 + _Start_Index)
                _LowByte30 = _Outdata(161 + _Start_Index)
                _HighByte20 = _Outdata(162 + _Start_Index)
                _LowByte20 = _Outdata(163 + _Start_Index)

                ' Bytes 162 and 163 form the last register of the history block and are stored in
                ' the P510_Config entry, so every successful history decode also updates this
                ' configuration value.
                lstCoreP510Device(iIndex).P510_Config.LowVoltageTripSetPoint = Convert2BytesToInt(_HighByte20, _LowByte20)
            End With
            Return (True)

        Catch ex As Exception
            Call LogError(ex)
            Return (False)
        End Try


    End Function

    ''' <summary>
    ''' Decodes the 128 configuration data bytes into P510_Config at iIndex. Register r of the block
    ''' carries one character in its low byte, at data byte 2 x (r - 500) + 1. The four text fields
    ''' therefore cover registers 500 to 517, 518 to 528, 529 to 540 and 541 to 553, the ranges the
    ''' StructureToDevice text writers target. Registers 554 to 563 follow, in the order the module
    ''' and lockout writer fills them.
    ''' </summary>
    Public Function DeviceToStructure_ConfigInformation_P510(ByVal iIndex As Byte, ByVal _Outdata As Array) As Boolean
        Dim disValue As Integer
        Dim hValue As String
        Dim Trip_lowByte0 As Byte
        Dim Trip_highByte0 As Byte
        Dim LowByte0 As Byte
        Dim highByte0 As Byte
        Dim ModelNumber1 As String
        Dim ModelNumber2 As String
        Dim ModelNumber3 As String
        Dim ModelNumber As String
        Dim ArrAsset1 As String
        Dim ArrAsset2 As String
        Dim ArrAsset3 As String
        Try
            If iIndex < 0 Then
                Return False
            End If
            With lstCoreP510Device(iIndex).P510_Config


                ModelNumber1 = ""
                ModelNumber2 = ""
                ModelNumber3 = ""
                ModelNumber = ""
                ' Zero bytes are skipped rather than ending the text, so a character after a zero
                ' is still appended. The model number is built in three parts from 9, 4 and 5
                ' registers, and each part is stored before ModelNumber joins them.
                If _Outdata(1) <> 0 Then
                    ModelNumber1 = String.Concat(New String() {Chr(_Outdata(1))})
                End If
                If _Outdata(3) <> 0 Then
                    ModelNumber1 &= String.Concat(New String() {Chr(_Outdata(3))})
                End If
                If _Outdata(5) <> 0 Then
                    ModelNumber1 &= String.Concat(New String() {Chr(_Outdata(5))})
                End If
                If _Outdata(7) <> 0 Then
                    ModelNumber1 &= String.Concat(New String() {Chr(_Outdata(7))})
                End If
                If _Outdata(9) <> 0 Then
                    ModelNumber1 &= String.Concat(New String() {Chr(_Outdata(9))})
                End If
                If _Outdata(11) <> 0 Then
                    ModelNumber1 &= String.Concat(New String() {Chr(_Outdata(11))})
                End If
                If _Outdata(13) <> 0 Then
                    ModelNumber1 &= String.Concat(New String() {Chr(_Outdata(13))})
                End If
                If _Outdata(15) <> 0 Then
                    ModelNumber1 &= String.Concat(New String() {Chr(_Outdata(15))})
                End If
                If _Outdata(17) <> 0 Then
                    ModelNumber1 &= String.Concat(New String() {Chr(_Outdata(17))})
                End If

                ' A part that comes out as the single character "0" is stored as empty; the serial
                ' and module text fields below apply the same rule.
                If ModelNumber1 = "0" Then
                    ModelNumber1 = ""
                End If
                If _Outdata(19) <> 0 Then
                    ModelNumber2 = String.Concat(New String() {Chr(_Outdata(19))})
                End If
                If _Outdata(21) <> 0 Then
                    ModelNumber2 &= String.Concat(New String() {Chr(_Outdata(21))})
                End If
                If _Outdata(23) <> 0 Then
                    ModelNumber2 &= String.Concat(New String() {Chr(_Outdata(23))})
                End If
                If _Outdata(25) <> 0 Then
                    ModelNumber2 &= String.Concat(New String() {Chr(_Outdata(25))})
                End If

                If ModelNumber2 = "0" Then
                    ModelNumber2 = ""
                End If
                If _Outdata(27) <> 0 Then
                    ModelNumber3 = String.Concat(New String() {Chr(_Outdata(27))})
                End If
                If _Outdata(29) <> 0 Then
                    ModelNumber3 &= String.Concat(New String() {Chr(_Outdata(29))})
                End If
                If _Outdata(31) <> 0 Then
                    ModelNumber3 &= String.Concat(New String() {Chr(_Outdata(31))})
                End If
                If _Outdata(33) <> 0 Then
                    ModelNumber3 &= String.Concat(New String() {Chr(_Outdata(33))})
                End If
                If _Outdata(35) <> 0 Then
                    ModelNumber3 &= String.Concat(New String() {Chr(_Outdata(35))})
                End If
                If ModelNumber3 = "0" Then
                    ModelNumber3 = ""
                End If

                .ModelNumber1 = ModelNumber1
                .ModelNumber2 = ModelNumber2
                .ModelNumber3 = ModelNumber3

                ModelNumber = .ModelNumber1 & .ModelNumber2 & .ModelNumber3

                .ModelNumber = ModelNumber


                'Serial number
                ArrAsset1 = ""
                If _Outdata(37) <> 0 Then
                    ArrAsset1 = String.Concat(New String() {Chr(_Outdata(37))})
                End If
                If _Outdata(39) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(39))})
                End If
                If _Outdata(41) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(41))})
                End If
                If _Outdata(43) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(43))})
                End If
                If _Outdata(45) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(45))})
                End If
                If _Outdata(47) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(47))})
                End If
                If _Outdata(49) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(49))})
                End If
                If _Outdata(51) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(51))})
                End If
                If _Outdata(53) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(53))})
                End If
                If _Outdata(55) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(55))})
                End If
                If _Outdata(57) <> 0 Then
                    ArrAsset1 &= String.Concat(New String() {Chr(_Outdata(57))})
                End If

                If ArrAsset1 = "0" Then
                    ArrAsset1 = ""
                End If

                .SerialNumber = ArrAsset1

                'Module part number
                ArrAsset2 = ""
                If _Outdata(59) <> 0 Then
                    ArrAsset2 = String.Concat(New String() {Chr(_Outdata(59))})
                End If
                If _Outdata(61) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(61))})
                End If
                If _Outdata(63) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(63))})
                End If
                If _Outdata(65) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(65))})
                End If
                If _Outdata(67) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(67))})
                End If
                If _Outdata(69) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(69))})
                End If
                If _Outdata(71) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(71))})
                End If
                If _Outdata(73) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(73))})
                End If
                If _Outdata(75) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(75))})
                End If
                If _Outdata(77) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(77))})
                End If
                If _Outdata(79) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(79))})
                End If
                If _Outdata(81) <> 0 Then
                    ArrAsset2 &= String.Concat(New String() {Chr(_Outdata(81))})
                End If

                If ArrAsset2 = "0" Then
                    ArrAsset2 = ""
                End If

                .ModulePartNumber = ArrAsset2

                'Module serial number
                ArrAsset3 = ""
                If _Outdata(83) <> 0 Then
                    ArrAsset3 = String.Concat(New String() {Chr(_Outdata(83))})
                End If
                If _Outdata(85) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(85))})
                End If
                If _Outdata(87) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(87))})
                End If
                If _Outdata(89) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(89))})
                End If
                If _Outdata(91) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(91))})
                End If
                If _Outdata(93) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(93))})
                End If
                If _Outdata(95) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(95))})
                End If
                If _Outdata(97) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(97))})
                End If
                If _Outdata(99) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(99))})
                End If
                If _Outdata(101) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(101))})
                End If
                If _Outdata(103) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(103))})
                End If
                If _Outdata(105) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(105))})
                End If
                If _Outdata(107) <> 0 Then
                    ArrAsset3 &= String.Concat(New String() {Chr(_Outdata(107))})
                End If

                If ArrAsset3 = "0" Then
                    ArrAsset3 = ""
                End If

                .ModuleSerialNumber = ArrAsset3

                ' Bytes 108 and 109 form register 554, with byte 108 as the high byte. The padded
                ' string is indexed from the left. If Bin gives the usual most-significant-first
                ' digits, positions 15, 12, 10 and 9 are bits 0, 3, 5 and 6. Example: 41 pads to
                ' "0000000000101001", which enables high discharge temperature, locked rotor and
                ' missing phase but not reverse phase.
                LowByte0 = _Outdata(108)
                highByte0 = _Outdata(109)
                disValue = Convert2BytesToInt(LowByte0, highByte0)
                hValue = Bin(disValue)
                hValue = hValue.PadLeft(16, "0")
                If hValue.Substring(15, 1) = "0" Then
                    .EnableHighDischargeTemperatureForP510 = False
                ElseIf hValue.Substring(15, 1) = "1" Then
                    .EnableHighDischargeTemperatureForP510 = True
                End If

                If hValue.Substring(12, 1) = "0" Then
                    .EnableLockedRotorForP510 = False
                ElseIf hValue.Substring(12, 1) = "1" Then
                    .EnableLockedRotorForP510 = True
                End If

                If hValue.Substring(10, 1) = "0" Then
                    .EnableMissingPhaseForP510 = False
                ElseIf hValue.Substring(10, 1) = "1" Then
                    .EnableMissingPhaseForP510 = True
                End If

                If hValue.Substring(9, 1) = "0" Then
                    .EnableReversePhaseForP510 = False
                ElseIf hValue.Substring(9, 1) = "1" Then
                    .EnableReversePhaseForP510 = True
                End If

                Trip_lowByte0 = _Outdata(110)
                Trip_highByte0 = _Outdata(111)
                ' The trip point and reset time share one scale: subtract 7000, divide by 100, and
                ' format to one decimal place. Example: raw 20000 gives (20000 - 7000) / 100 =
                ' 130, stored as "130.0".
                .DLTTripPoint = Format(((Convert2BytesToInt(Trip_lowByte0, Trip_highByte0) - 7000) / 100), "0.0")

                Trip_lowByte0 = _Outdata(112)
                Trip_highByte0 = _Outdata(113)
                .DLTResetTime = Format(((Convert2BytesToInt(Trip_lowByte0, Trip_highByte0) - 7000) / 100), "0.0")

                Trip_lowByte0 = _Outdata(114)
                Trip_highByte0 = _Outdata(115)
                ' This register and the six after it (557 to 563) are stored as raw big-endian
                ' values without scaling.
                .DLTWaitTime = Convert2BytesToInt(Trip_lowByte0, Trip_highByte0)

                Trip_lowByte0 = _Outdata(116)
                Trip_highByte0 = _Outdata(117)
                .ShortCycling = Convert2BytesToInt(Trip_lowByte0, Trip_highByte0)

                Trip_lowByte0 = _Outdata(118)
                Trip_highByte0 = _Outdata(119)
                .HighDischargeLineTemp = Convert2BytesToInt(Trip_lowByte0, Trip_highByte0)


                Trip_lowByte0 = _Outdata(120)
                Trip_highByte0 = _Outdata(121)
                .LockOutonLockRotor = Convert2BytesToInt(Trip_lowByte0, Trip_highByte0)

                Trip_lowByte0 = _Outdata(122)
                Trip_highByte0 = _Outdata(123)
                .MissingPhase = Convert2BytesToInt(Trip_lowByte0, Trip_highByte0)

                Trip_lowByte0 = _Outdata(124)
                Trip_highByte0 = _Outdata(125)
                .ReversePhase = Convert2BytesToInt(Trip_lowByte0, Trip_highByte0)

                Trip_lowByte0 = _Outdata(126)
                Trip_highByte0 = _Outdata(127)
                .OpenCircuitWarningDelayTime = Convert2BytesToInt(Trip_lowByte0, Trip_highByte0)

            End With

            Return (True)

        Catch ex As Exception
            Call LogError(ex)
            Return (False)
        End Try


    End Function

    ''' <summary>
    ''' Maps an alarm or alert code from the status block to its display text. Code 0 gives "NONE",
    ''' codes 1 to 16 give the names below, and any other code gives an empty string. Example: code
    ''' 9 in data byte 71 makes ActiveAlarm "Low Voltage".
    ''' </summary>
    Public Function GetAlarmAndAlert(ByVal iCode As Integer) As String
        Try
            Select Case iCode
                Case 0
                    Return ("NONE")
                Case 1
                    Return ("High Discharge Temp. Trip")
                Case 2
                    Return ("System Trip")
                Case 3
                    Return ("Short Cycling")
                Case 4
                    Return ("Locked Rotor Trip")
                Case 5
                    Return ("Open Circuit")
                Case 6
                    Return ("Missing Phase")
                Case 7
                    Return ("Reverse Phase Lockout")
                Case 8
                    Return ("Welded Contactor Phase")
                Case 9
                    Return ("Low Voltage")
                Case 10
                    Return ("Loss of Communication")
                Case 11
                    Return ("DLT Sensor Failure")
                Case 12
                    Return ("CT Fault")
                Case 13
                    Return ("DLT Lockout")
                Case 14
                    Return ("Locked Rotor Lockout")
                Case 15
                    Return ("Missing Phase Lockout")
                Case 16
                    Return ("System Fault")
                Case Else
                    Return ("")
            End Select
        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' Sends a function 3 read of 54 holding registers, starting at register 500, to the stored
    ''' DeviceAddress. This covers registers 500 to 553, the four text fields, and returns True as
    ''' soon as SendFrame reports success. The reply is not decoded here. When the port is not open,
    ''' it returns False without sending.
    ''' </summary>
    Public Function ReadConfig_AssetInfo_StandardModbus_P510(Optional ByVal ErrorStatus As String = "") As Boolean
        Dim noOfBytesToRead As Integer
        Dim _OutData() As Byte
        ReadConfig_AssetInfo_StandardModbus_P510 = False
        Try
            If Not objP510Comm.obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            ReDim InData(7)
            ' OutData is replaced with a fresh 6-byte array before the send, so no reply from an
            ' earlier request remains in it.
            ReDim OutData(5)
            ReDim _OutData(7)
            noOfBytesToRead = 0

            InData(0) = DeviceAddress
            InData(1) = 3

            InData(2) = 1
            InData(3) = 244

            InData(4) = 0
            InData(5) = 54

            InData(6) = 0
            InData(7) = 0
            ' The caller's ErrorStatus is forwarded, and -1 takes the place of NoofRegisters in
            ' the last argument.
            If objP510Comm.obj_Communication1.SendFrame(InData, OutData, ErrorStatus, -1) Then
                ReadConfig_AssetInfo_StandardModbus_P510 = True
                Exit Function
            End If
            noOfBytesToRead = OutData.Length
            ReadConfig_AssetInfo_StandardModbus_P510 = False


        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds, but does not send, a function 16 request that writes the model number to 18
    ''' registers from 500 (&amp;H01F4) with byte count 36. InData gets 45 bytes: 7 header bytes, 36
    ''' data bytes and 2 trailing bytes. Each character goes into the low byte of one register,
    ''' while the high bytes stay 0 from the ReDim. Write_Config_AssetInfo_StandardModbus_P510 sends
    ''' the frame.
    ''' </summary>
    Public Function StructureToDevice_CompressorModelNumber(ByVal objP510Config As clsP510_Config) As Boolean
        Try

            ReDim InData(44)
            Dim Loop_count As Integer
            Dim Arr_count As Integer

            InData(0) = DeviceAddress 'DeviceAddress
            InData(1) = &H10
            InData(2) = &H1
            InData(3) = &HF4
            InData(4) = &H0
            InData(5) = &H12
            InData(6) = &H24

            For Loop_count = 0 To objP510Config.ModelNumber.Length - 1
                Arr_count = 2 * Loop_count
                Dim chh As Char = objP510Config.ModelNumber.ToString().Substring(Loop_count, 1)
                ' Asc gives the character code, and CByte throws for a code above 255, which the
                ' Catch turns into False. Example: "AB" puts 65 at index 8 and 66 at index 10.
                InData(8 + Arr_count) = CByte(Asc(chh))

            Next Loop_count

            ' The padding loop writes 0 to the low byte of every register from the text length up
            ' to position 17. With a 10-character model number that is indices 28 to 42.
            For Loop_count = objP510Config.ModelNumber.Length To 17 'Counter start from next value of Structure.Attribute length
                Arr_count = 2 * Loop_count
                InData(8 + Arr_count) = 0
            Next Loop_count

            Return (True)

        Catch Ex As Exception
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Serial number writer with the same layout as the model number writer: 11 registers from 518
    ''' (&amp;H0206), byte count 22, a 31-byte frame, characters at index 8 + 2 x position, and zero
    ''' padding up to position 10.
    ''' </summary>
    Public Function StructureToDevice_CompressorSerialNumber(ByVal objP510Config As clsP510_Config) As Boolean
        Try

            ReDim InData(30)
            Dim Loop_count As Integer
            Dim Arr_count As Integer

            InData(0) = DeviceAddress 'DeviceAddress
            InData(1) = &H10
            InData(2) = &H2
            InData(3) = 6
            InData(4) = &H0
            InData(5) = &HB
            InData(6) = &H16

            For Loop_count = 0 To objP510Config.SerialNumber.Length - 1
                Arr_count = 2 * Loop_count
                Dim chh As Char = objP510Config.SerialNumber.ToString().Substring(Loop_count, 1)
                InData(8 + Arr_count) = CByte(Asc(chh))

            Next Loop_count

            For Loop_count = objP510Config.SerialNumber.Length To 10 'Counter start from next value of Structure.Attribute length
                Arr_count = 2 * Loop_count
                InData(8 + Arr_count) = 0
            Next Loop_count

            Return (True)


        Catch Ex As Exception
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Module part number writer: 12 registers from 529 (2 x 256 + 17), byte count 24, a 33-byte
    ''' frame, and zero padding up to position 11.
    ''' </summary>
    Public Function StructureToDevice_ModulePartNumber(ByVal objP510Config As clsP510_Config) As Boolean
        Try

            ReDim InData(32)
            Dim Loop_count As Integer
            Dim Arr_count As Integer

            InData(0) = DeviceAddress 'DeviceAddress
            InData(1) = &H10
            InData(2) = &H2
            InData(3) = 17
            InData(4) = &H0
            InData(5) = &HC
            InData(6) = &H18
            For Loop_count = 0 To objP510Config.ModulePartNumber.Length - 1
                Arr_count = 2 * Loop_count
                Dim chh As Char = objP510Config.ModulePartNumber.ToString().Substring(Loop_count, 1)
                InData(8 + Arr_count) = CByte(Asc(chh))

            Next Loop_count

            For Loop_count = objP510Config.ModulePartNumber.Length To 11 'Counter start from next value of Structure.Attribute length
                Arr_count = 2 * Loop_count
                InData(8 + Arr_count) = 0
            Next Loop_count

            Return (True)

        Catch Ex As Exception
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Module serial number writer: 13 registers from 541 (2 x 256 + 29), byte count 26, a 35-byte
    ''' frame, and zero padding up to position 12.
    ''' </summary>
    Public Function StructureToDevice_ModuleSerialNumber(ByVal objP510Config As clsP510_Config) As Boolean
        Try
            ReDim InData(34)
            Dim Loop_count As Integer
            Dim Arr_count As Integer

            InData(0) = DeviceAddress 'DeviceAddress
            InData(1) = &H10
            InData(2) = &H2
            InData(3) = 29
            InData(4) = &H0
            InData(5) = &HD
            InData(6) = &H1A

            For Loop_count = 0 To objP510Config.ModuleSerialNumber.Length - 1
                Arr_count = 2 * Loop_count
                Dim chh As Char = objP510Config.ModuleSerialNumber.ToString().Substring(Loop_count, 1)
                InData(8 + Arr_count) = CByte(Asc(chh))

            Next Loop_count

            For Loop_count = objP510Config.ModuleSerialNumber.Length To 12 'Counter start from next value of Structure.Attribute length
                Arr_count = 2 * Loop_count
                InData(8 + Arr_count) = 0
            Next Loop_count

            Return (True)
        Catch Ex As Exception
            Return (False)
        End Try
    End Function


    ''' <summary>
    ''' Sends whatever InData currently holds, normally a frame from one of the StructureToDevice
    ''' text writers. It returns True only when the reply is exactly 8 bytes and its first six bytes
    ''' echo the address, function, start register and register count, the standard Modbus reply to
    ''' a multiple-register write. SendFrame's Boolean is not used.
    ''' </summary>
    Public Function Write_Config_AssetInfo_StandardModbus_P510() As Boolean
        Try
            Write_Config_AssetInfo_StandardModbus_P510 = False

            objP510Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)

            If OutData.Length = 8 Then
                ' The comparisons use And, which in Visual Basic evaluates every operand, so all
                ' six pairs are compared, and any mismatch leaves the result False.
                If OutData(0) = InData(0) And OutData(1) = InData(1) And OutData(2) = InData(2) And OutData(3) = InData(3) And OutData(4) = InData(4) And OutData(5) = InData(5) Then
                    Write_Config_AssetInfo_StandardModbus_P510 = True
                End If
            Else
                Write_Config_AssetInfo_StandardModbus_P510 = False
            End If
        Catch ex As Exception
            Call LogError(ex)
            Write_Config_AssetInfo_StandardModbus_P510 = False
        End Try
    End Function

    ''' <summary>
    ''' Reads the ten module and lockout holding registers 554 to 563 (start 2 x 256 + 42) from the
    ''' stored DeviceAddress, and returns False without sending when the port is closed. The reply
    ''' itself is not decoded; the result follows SendFrame's Boolean.
    ''' </summary>
    Public Function ReadConfig_ModuleAndLockOutInfo_StandardModbus_P510(Optional ByVal ErrorStatus As String = "") As Boolean
        Dim Temp_ModbusData() As Byte
        ReadConfig_ModuleAndLockOutInfo_StandardModbus_P510 = False
        Try
            If Not objP510Comm.obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            ReDim InData(7)
            ReDim OutData(5)
            ReDim Temp_ModbusData(7)

            InData(0) = DeviceAddress
            InData(1) = 3

            InData(2) = 2
            InData(3) = 42

            InData(4) = 0
            InData(5) = 10

            InData(6) = 0
            InData(7) = 0
            If objP510Comm.obj_Communication1.SendFrame(InData, OutData, ErrorStatus, -1) Then
                ' Success path only: InData is rebuilt here as the 29-byte header of a
                ' write-multiple-registers request (function 16) for the same ten registers, 554
                ' to 563, with byte count 20.
                ' StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_P510 then fills
                ' bytes 7 to 26, and Write_Config_ModuleAndLockOutInfo_StandardModbus_P510 sends
                ' it. The three calls must run in that order, with no other read or write in
                ' between, because every method here replaces InData.
                ReDim InData(28)

                InData(0) = DeviceAddress
                InData(1) = &H10

                InData(2) = 2
                InData(3) = 42

                InData(4) = 0
                InData(5) = 10

                InData(6) = 20
                ReadConfig_ModuleAndLockOutInfo_StandardModbus_P510 = True
                Exit Function
            End If

            ReadConfig_ModuleAndLockOutInfo_StandardModbus_P510 = False

        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills data bytes 7 to 26 of the 29-byte frame left by
    ''' ReadConfig_ModuleAndLockOutInfo_StandardModbus_P510 from objP510Config, two bytes per
    ''' register. It writes into InData without resizing it, so if InData is a shorter frame from
    ''' another request, it throws and returns False. A field that takes the two-digit branch sets
    ''' only its low byte, and its high byte keeps whatever InData already holds there.
    ''' </summary>
    Public Function StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_P510(ByVal objP510Config As clsP510_Config) As Boolean
        Dim DLTRetTime As String
        Dim DLTTripPointA As String
        Dim DLTWaitTiming As String
        Dim ShorCycl As String
        Dim Open_CirWarnDeayTime As String
        Dim Bytty1 As String
        Dim Bytty2 As String
        Dim Bytty3 As String
        Dim Bytty4 As String
        Dim Bytty5 As String
        Dim Bytty6 As String
        Dim Bytty7 As String
        Dim Bytty8 As String
        Dim ConfigByte7 As Byte
        Try

            With objP510Config
                If .EnableHighDischargeTemperatureForP510 Then
                    Bytty1 = "1"
                Else
                    Bytty1 = "0"
                End If
                Bytty2 = "0"
                Bytty3 = "0"
                If .EnableLockedRotorForP510 Then
                    Bytty4 = "1"
                Else
                    Bytty4 = "0"
                End If
                Bytty5 = "0"
                If .EnableMissingPhaseForP510 Then
                    Bytty6 = "1"
                Else
                    Bytty6 = "0"
                End If
                Bytty7 = "1"
                Bytty8 = "0"
                ' Bin2Dec reads the string most significant character first, so Bytty8 is bit 7
                ' and Bytty1 is bit 0. Bit 6 is always 1, and bits 1, 2, 4 and 7 are always 0.
                ' Example: with all three options enabled the string is "01101001" = 64 + 32 + 8 +
                ' 1 = 105, and with none it is 64.
                ConfigByte7 = CType(Bin2Dec(Bytty8 & Bytty7 & Bytty6 & Bytty5 & Bytty4 & Bytty3 & Bytty2 & Bytty1), Byte)
                InData(7) = 0  'Hi 
                InData(8) = ConfigByte7  'Lo 

                ' Hex writes the value in hexadecimal with no leading zeros, and the length of
                ' that text decides how it splits into high and low bytes. Example: 300 is "12C",
                ' three digits, so the high byte is &H1 = 1 and the low byte is &H2C = 44. A value
                ' needing five or more digits matches no branch and leaves both bytes unchanged.
                DLTTripPointA = Hex(.DLTTripPoint)

                If DLTTripPointA.ToString().Trim().Length = 4 Then 'if 4 digit value then convert y 
                    InData(9) = CType(Val("&H" & DLTTripPointA.ToString().Trim().Substring(0, 2)), Byte) 'HB with 2 digit
                    InData(10) = CType(Val("&H" & DLTTripPointA.ToString().Trim().Substring(2)), Byte)
                ElseIf DLTTripPointA.ToString().Trim().Length = 3 Then 'if 3 digit value then get 1
                    InData(9) = CType(Val("&H" & DLTTripPointA.ToString().Trim().Substring(0, 1)), Byte) 'HB with 1 digit
                    InData(10) = CType(Val("&H" & DLTTripPointA.ToString().Trim().Substring(1)), Byte)
                ElseIf DLTTripPointA.ToString().Trim().Length <= 2 Then
                    InData(10) = CType(Val("&H" & DLTTripPointA), Byte)
                End If


                DLTRetTime = Hex(.DLTResetTime)
                If DLTRetTime.ToString().Trim().Length = 4 Then 'if 4 digit value then convert y 
                    InData(11) = CType(Val("&H" & DLTRetTime.ToString().Trim().Substring(0, 2)), Byte) 'HB with 2 digit
                    InData(12) = CType(Val("&H" & DLTRetTime.ToString().Trim().Substring(2)), Byte)
                ElseIf DLTRetTime.ToString().Trim().Length = 3 Then 'if 3 digit value then get 1
                    InData(11) = CType(Val("&H" & DLTRetTime.ToString().Trim().Substring(0, 1)), Byte) 'HB with 1 digit
                    InData(12) = CType(Val("&H" & DLTRetTime.ToString().Trim().Substring(1)), Byte)
                ElseIf DLTRetTime.ToString().Trim().Length <= 2 Then
                    InData(12) = CType(Val("&H" & DLTRetTime), Byte)
                End If

                DLTWaitTiming = Hex(.DLTWaitTime)
                If DLTWaitTiming.ToString().Trim().Length = 4 Then 'if 4 digit value then convert y 
                    InData(13) = CType(Val("&H" & DLTWaitTiming.ToString().Trim().Substring(0, 2)), Byte) 'HB with 2 digit
                    InData(14) = CType(Val("&H" & DLTWaitTiming.ToString().Trim().Substring(2)), Byte)
                ElseIf DLTWaitTiming.ToString().Trim().Length = 3 Then 'if 3 digit value then get 1
                    InData(13) = CType(Val("&H" & DLTWaitTiming.ToString().Trim().Substring(0, 1)), Byte) 'HB with 1 digit
                    InData(14) = CType(Val("&H" & DLTWaitTiming.ToString().Trim().Substring(1)), Byte)
                ElseIf DLTWaitTiming.ToString().Trim().Length <= 2 Then
                    InData(14) = CType(Val("&H" & DLTWaitTiming), Byte)
                End If

                ShorCycl = Hex(.ShortCycling)
                If ShorCycl.ToString().Trim().Length = 4 Then 'if 4 digit value then convert y 
                    InData(15) = CType(Val("&H" & ShorCycl.ToString().Trim().Substring(0, 2)), Byte)  'HB with 2 digit
                    InData(16) = CType(Val("&H" & ShorCycl.ToString().Trim().Substring(2)), Byte)
                ElseIf ShorCycl.ToString().Trim().Length = 3 Then 'if 3 digit value then get 1
                    InData(15) = CType(Val("&H" & ShorCycl.ToString().Trim().Substring(0, 1)), Byte) 'HB with 1 digit
                    InData(16) = CType(Val("&H" & ShorCycl.ToString().Trim().Substring(1)), Byte)
                ElseIf ShorCycl.ToString().Trim().Length <= 2 Then
                    InData(16) = CType(Val("&H" & ShorCycl), Byte)
                End If

                ' These four registers get a high byte of 0 and a low byte through CByte, so each
                ' value must be between 0 and 255; a larger value throws, and the method returns
                ' False.
                InData(17) = 0
                InData(18) = CByte(.HighDischargeLineTemp)
                InData(19) = 0
                InData(20) = CByte(.LockOutonLockRotor)
                InData(21) = 0
                InData(22) = CByte(.MissingPhase)
                InData(23) = 0
                InData(24) = CByte(.ReversePhase)


                Open_CirWarnDeayTime = Hex(.OpenCircuitWarningDelayTime)

                If Open_CirWarnDeayTime.ToString().Trim().Length = 4 Then 'if 4 digit value then convert y 
                    InData(25) = CType(Val("&H" & Open_CirWarnDeayTime.ToString().Trim().Substring(0, 2)), Byte) 'HB with 2 digit
                    InData(26) = CType(Val("&H" & Open_CirWarnDeayTime.ToString().Trim().Substring(2)), Byte)
                ElseIf Open_CirWarnDeayTime.ToString().Trim().Length = 3 Then 'if 3 digit value then get 1
                    InData(25) = CType(Val("&H" & Open_CirWarnDeayTime.ToString().Trim().Substring(0, 1)), Byte) 'HB with 1 digit
                    InData(26) = CType(Val("&H" & Open_CirWarnDeayTime.ToString().Trim().Substring(1)), Byte)
                ElseIf Open_CirWarnDeayTime.ToString().Trim().Length <= 2 Then
                    InData(26) = CType(Val("&H" & Open_CirWarnDeayTime), Byte)
                End If

                ' True means only that the bytes were placed; nothing is sent until
                ' Write_Config_ModuleAndLockOutInfo_StandardModbus_P510 runs.
                StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_P510 = True

            End With
        Catch ex As Exception
            Call LogError(ex)
            StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_P510 = False
        End Try
    End Function

    ''' <summary>
    ''' Sends the prepared module and lockout frame and applies the same 8-byte echo check as
    ''' Write_Config_AssetInfo_StandardModbus_P510. The echo is compared against InData, so it
    ''' confirms that the reply matches the header of the frame actually sent.
    ''' </summary>
    Public Function Write_Config_ModuleAndLockOutInfo_StandardModbus_P510() As Boolean
        Try
            Write_Config_ModuleAndLockOutInfo_StandardModbus_P510 = False


            objP510Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)

            If OutData.Length = 8 Then
                If OutData(0) = InData(0) And OutData(1) = InData(1) And OutData(2) = InData(2) And OutData(3) = InData(3) And OutData(4) = InData(4) And OutData(5) = InData(5) Then
                    Write_Config_ModuleAndLockOutInfo_StandardModbus_P510 = True
                End If
            Else
                Write_Config_ModuleAndLockOutInfo_StandardModbus_P510 = False
            End If
        Catch ex As Exception
            Call LogError(ex)
            Write_Config_ModuleAndLockOutInfo_StandardModbus_P510 = False
        End Try
    End Function

    ''' <summary>
    ''' Writes one value to holding register 230 with function 16 and returns True only when the
    ''' 8-byte echo matches. The 11-byte frame is the 7-byte header with byte count 2, then the
    ''' register value (high byte 0, low byte WriteVal), then two trailing bytes. Nothing is sent
    ''' when the port is closed. Example: WriteVal 1 sets register 230 to 1.
    ''' </summary>
    Public Function WriteConfig_ResetInfo_StandardModbus_P510(ByVal WriteVal As Byte) As Boolean
        Try
            WriteConfig_ResetInfo_StandardModbus_P510 = False
            If Not objP510Comm.obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If

            ReDim InData(10)
            ReDim OutData(5)

            InData(0) = DeviceAddress
            InData(1) = &H10

            InData(2) = 0
            InData(3) = 230

            InData(4) = 0
            InData(5) = 1

            InData(6) = 2
            InData(7) = 0
            InData(8) = WriteVal

            InData(9) = 0
            InData(10) = 0
            objP510Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)
            If OutData.Length = 8 Then
                If OutData(0) = InData(0) And OutData(1) = InData(1) And OutData(2) = InData(2) And OutData(3) = InData(3) And OutData(4) = InData(4) And OutData(5) = InData(5) Then
                    WriteConfig_ResetInfo_StandardModbus_P510 = True
                End If
            Else
                WriteConfig_ResetInfo_StandardModbus_P510 = False
            End If
        Catch ex As Exception
            Call LogError(ex)
            WriteConfig_ResetInfo_StandardModbus_P510 = False
        End Try
    End Function

    ''' <summary>
    ''' Joins two bytes high byte first into a value from 0 to 65535. Both bytes are widened to
    ''' Integer before the shift, so the result is never negative. Example: HB 1 and LB 244 give 256
    ''' + 244 = 500.
    ''' </summary>
    Private Function Convert2BytesToInt(ByVal HB As Byte, ByVal LB As Byte) As Integer
        Dim iHigh As Integer = HB
        Dim iLow As Integer = LB
        Dim iResult As Integer = (iHigh << 8) + iLow
        Return (iResult)
    End Function

    ''' <summary>
    ''' Joins four bytes most significant first. They are widened to Long before shifting, so a
    ''' first byte of 128 or more gives a positive result up to 4294967295 instead of the negative
    ''' value a 32-bit Integer shift would produce.
    ''' </summary>
    Private Function Convert4BytesToInt(ByVal Byte1 As Byte, ByVal Byte2 As Byte, ByVal Byte3 As Byte, ByVal Byte4 As Byte) As Long
        Dim lngByte1 As Long = Byte1
        Dim lngByte2 As Long = Byte2
        Dim lngByte3 As Long = Byte3
        Dim lngByte4 As Long = Byte4
        Dim lngResult As Long = (lngByte1 << 24) + (lngByte2 << 16) + (lngByte3 << 8) + lngByte4
        Return (lngResult)
    End Function

    ''' <summary>
    ''' Reads a string as a binary number, first character most significant. Any character other
    ''' than "1" counts as 0, and an empty string gives 0 because the loop does not run. Example:
    ''' "0101" gives 4 + 1 = 5.
    ''' </summary>
    Private Function Bin2Dec(ByVal Num As String) As Long
        Dim iLast As Integer
        Dim lngResult As Long
        iLast = Len(Num) - 1
        For iPos As Integer = iLast To 0 Step -1
            Dim strBit As String = Mid(Num, iLast + 1 - iPos, 1)
            ' IIf evaluates both branches, and 2 ^ iPos is a Double, so each step computes a
            ' Double that is converted back to Long on assignment. This is exact for the
            ' 8-character strings passed in here.
            lngResult = IIf(strBit = "1", lngResult + 2 ^ iPos, lngResult)
        Next
        Return (lngResult)
    End Function
End Class
