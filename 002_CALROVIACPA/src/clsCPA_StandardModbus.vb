' Talks to a device over Modbus using input-register reads (0x04), holding-register reads (0x03)
' and write-multiple-registers requests (0x10). Every request is built in the shared m_Indata
' buffer and sent through objCPAComm.obj_Communication1.SendFrame, and the reply is then read from
' m_Outdata. The detection calls read a few registers and compare characters from their low bytes
' with fixed text. ReadInputRegister_StandardModbusCPA runs the status, history and config reads
' in turn; each one strips the reply's three header bytes and two trailing bytes and hands the
' data bytes to a DeviceToStructure_ method, which decodes fixed offsets into the lstCoreCPADevice
' entry. Configuration writes are read-modify-write: a ReadConfig_ method turns a read reply into
' a 0x10 frame in m_Indata, a StructureToDevice_ method patches values into it, and the matching
' Write_ method sends it and checks the echo.
Imports ErrorHandler.clsErrorHandler

Public Class clsCPA_StandardModbus

    'Init variable
    Dim m_Indata(7) As Byte
    ''' <summary>
    ''' m_Outdata receives each reply and m_Indata holds each request. Every call overwrites both,
    ''' so a ReadConfig_, StructureToDevice_ and Write_ sequence depends on no other call of this
    ''' class running between its steps.
    ''' </summary>
    Dim m_Outdata(7) As Byte
    ''' <summary>
    ''' Used as the target by the ReadConfig_ and write methods; the detection and status reads take
    ''' their address as a parameter instead.
    ''' </summary>
    Dim m_bytDeviceAddress As Byte = 0
    Dim m_iStartAdd As Integer = 0 'P100 address
    ''' <summary>
    ''' Passed as the last argument of SendFrame by most sends here; the two ReadConfig_ methods
    ''' pass -1 instead.
    ''' </summary>
    Dim m_iNoofRegs As Integer = 0

    ' use to store value of selected of tab index. When user open P100 form
    Dim m_intSelectedTabIndex As Integer = 0

    'Init property
    Public Property InData() As Byte()
        Get
            Return Me.m_Indata
        End Get
        Set(ByVal value As Byte())
            Me.m_Indata = value
        End Set
    End Property


    'Init property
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

    Public Property StartAddressOfRegister() As Integer
        Get
            Return Me.m_iStartAdd
        End Get
        Set(ByVal value As Integer)
            Me.m_iStartAdd = value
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

    'Send Input Regiser Command (0x04 command use to check device status
    Public Function CheckDeviceStatus(ByVal DeviceAddress As Byte) As Boolean
        ' Reads one input register at address 0. Any reply longer than five bytes that echoes the
        ' address and function 0x04 counts as a present device; the register's value is not
        ' examined. Any exception counts as not present.
        Try

            Dim OutDataLength As Integer = 0
            Me.m_Indata = New Byte(7) {}
            Dim arrOutData(7) As Byte

            ' Request layout used by every read here: byte 0 is the address, byte 1 the function,
            ' bytes 2 and 3 the start register (high, low) and bytes 4 and 5 the register count
            ' (high, low). Here the start is 0 and the count is 1.
            Me.m_Indata(0) = DeviceAddress

            ' Function Code  ( 04 = read input register)
            Me.m_Indata(1) = &H4

            ' Mbap Header
            Me.m_Indata(2) = &H0
            Me.m_Indata(3) = &H0

            Me.m_Indata(4) = &H0
            Me.m_Indata(5) = 1

            ' The two trailing bytes stay zero, in the place where a Modbus RTU frame carries its
            ' CRC.
            Me.m_Indata(6) = &H0 ' lo byte
            Me.m_Indata(7) = &H0 ' hi byte

            objCPAComm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Me.NoofRegisters)
            OutDataLength = Me.m_Outdata.Length
            ' A reply of five bytes or fewer is taken as no answer. A one-register reply normally
            ' has seven bytes: address, function, byte count, two data bytes and two trailing
            ' bytes.
            If Me.m_Outdata.Length <= 5 Then
                Return False
            End If
            ' Matching the echoed address rules out a reply from another unit. Function 0x04
            ' without its high bit rules out a Modbus exception reply.
            If Me.m_Outdata(0) = DeviceAddress And Me.m_Outdata(1) = &H4 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads three input registers starting at 0x0009 and treats the low byte of each as one
    ''' character. In the reply these are bytes 4, 6 and 8, after the address, function and byte
    ''' count and after each register's high byte.
    ''' </summary>
    Public Function Is_P510_Detected(ByVal DeviceAddress As Byte) As Boolean
        Try
            Dim OutDataLength As Integer = 0
            Me.m_Indata = New Byte(7) {}
            Dim arrOutData(7) As Byte

            Me.m_Indata(0) = DeviceAddress

            ' Function Code  ( 04 = read input register)
            Me.m_Indata(1) = &H4

            ' Mbap Header
            Me.m_Indata(2) = &H0
            Me.m_Indata(3) = &H9

            Me.m_Indata(4) = &H0
            Me.m_Indata(5) = &H3

            Me.m_Indata(6) = &H0 ' lo byte
            Me.m_Indata(7) = &H0 ' hi byte

            objCPAComm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Me.NoofRegisters)
            OutDataLength = Me.m_Outdata.Length
            If Me.m_Outdata.Length <= 5 Then
                Return False
            End If
            If Me.m_Outdata(0) = DeviceAddress And Me.m_Outdata(1) = &H4 Then

                ' Accepts 'lrs' in any letter case, or exactly '510'. When the address and
                ' function match but the text does not, no Return is reached and the function ends
                ' with its default False.
                If (Chr(Me.m_Outdata(4)) & Chr(Me.m_Outdata(6)) & Chr(Me.m_Outdata(8))).ToLower = "lrs" Or Chr(Me.m_Outdata(4)) & Chr(Me.m_Outdata(6)) & Chr(Me.m_Outdata(8)) = "510" Then
                    Return True
                End If

            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same check as the P510 detection, reading three input registers from 0x0017 and comparing
    ''' their low-byte characters.
    ''' </summary>
    Public Function Is_CPA_Detected(ByVal DeviceAddress As Byte) As Boolean
        Try

            Dim OutDataLength As Integer = 0
            Me.m_Indata = New Byte(7) {}
            Dim arrOutData(7) As Byte

            Me.m_Indata(0) = DeviceAddress

            ' Function Code  ( 04 = read input register)
            Me.m_Indata(1) = &H4

            ' Mbap Header
            Me.m_Indata(2) = &H0
            Me.m_Indata(3) = &H17

            Me.m_Indata(4) = &H0
            Me.m_Indata(5) = &H3

            Me.m_Indata(6) = &H0 ' lo byte
            Me.m_Indata(7) = &H0 ' hi byte

            objCPAComm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Me.NoofRegisters)
            OutDataLength = Me.m_Outdata.Length
            If Me.m_Outdata.Length <= 5 Then
                Return False
            End If
            If Me.m_Outdata(0) = DeviceAddress And Me.m_Outdata(1) = &H4 Then

                ' Only a case-insensitive 'cpa' returns True; any other text ends the function
                ' with its default False.
                If (Chr(Me.m_Outdata(4)) & Chr(Me.m_Outdata(6)) & Chr(Me.m_Outdata(8))).ToLower = "cpa" Then
                    Return True
                End If

            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Points objCPAComm and the list entry's DeviceID at the given address, then reads the status,
    ''' history and config blocks. All three reads always run, because each result is stored in its
    ''' own variable before they are combined.
    ''' </summary>
    Public Function ReadInputRegister_StandardModbusCPA(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "", Optional ByRef TransmittedFrame As String = "") As Boolean
        Try

            With objCPAComm
                .DeviceAddress = DeviceAddress
            End With
            lstCoreCPADevice(iIndex).CPA_Device.DeviceID = DeviceAddress   'Added for the timebeing for field testing

            Dim blnSendStatus3 As Boolean = ReadStatusInformation_StandardModbus_CPA(DeviceAddress, iIndex)
            Dim blnSendStatus1 As Boolean = ReadHistoryInformation_StandardModbus_CPA(DeviceAddress, iIndex)
            Dim blnSendStatus2 As Boolean = ReadConfigInformation_StandardModbus_CPA(DeviceAddress, iIndex)
            ' The per-address flag in _blnReadModBus and the return value are True only when all
            ' three reads decoded their blocks.
            _blnReadModBus(DeviceAddress) = blnSendStatus3 And blnSendStatus2 And blnSendStatus1
            ReadInputRegister_StandardModbusCPA = blnSendStatus3 And blnSendStatus2 And blnSendStatus1

            lstCoreCPADevice(iIndex).CPA_Device.DeviceID = DeviceAddress   'Added for the timebeing for field testing

            ' Each read saved its request and reply in the m_Tx_ and m_Rx_ fields, with a reply
            ' field set to Nothing when its SendFrame returned False. They go to Make_Tx_frame and
            ' Make_Rx_Frame in status, history, config order against a fresh Tx_Frame, whose text
            ' is returned through the ByRef TransmittedFrame.
            Tx_Frame = New System.Text.StringBuilder
            Make_Tx_frame(m_Tx_Status)
            Make_Rx_Frame(m_Rx_Status, "")
            Make_Tx_frame(m_Tx_History)
            Make_Rx_Frame(m_Rx_History, "")
            Make_Tx_frame(m_Tx_Config)
            Make_Rx_Frame(m_Rx_Config, "")

            TransmittedFrame = Tx_Frame.ToString
            ' The six fields are reset to Nothing once their text is in TransmittedFrame, so they
            ' hold nothing between calls.
            m_Tx_Status = Nothing
            m_Rx_Status = Nothing
            m_Tx_History = Nothing
            m_Rx_History = Nothing
            m_Tx_Config = Nothing
            m_Rx_Config = Nothing

        Catch ex As Exception
            ' Inside the Catch, the function's name reads its own return value: False if the
            ' failure came before that value was assigned, otherwise the combined result.
            _blnReadModBus(DeviceAddress) = ReadInputRegister_StandardModbusCPA
            Return False
        End Try
    End Function

#Region " Reading from device related sub and functions "

    ''' <summary>
    ''' Reads 49 (0x31) input registers from address 0. The status decoder needs exactly twice that,
    ''' 98 data bytes, and reads up to data index 97.
    ''' </summary>
    Public Function ReadStatusInformation_StandardModbus_CPA(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            Dim blnSendStatus As Boolean = False
            Dim OutDataLength As Integer = 0
            Me.m_Indata = New Byte(7) {}
            Dim arrOutData(7) As Byte
            Dim i As Integer
            Me.m_Indata(0) = DeviceAddress

            'Function Code (04 = read input register)
            Me.m_Indata(1) = &H4

            ' Mbap Header
            Me.m_Indata(2) = &H0
            Me.m_Indata(3) = 0

            Me.m_Indata(4) = &H0

            'Larger arrays set have to check Max value = 125
            Me.m_Indata(5) = &H31

            Me.m_Indata(6) = &H0 ' lo byte
            Me.m_Indata(7) = &H0 ' hi byte

            ' The return value of SendFrame only decides whether the reply is kept for the frame
            ' log; the checks below go by the reply bytes themselves.
            blnSendStatus = objCPAComm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Me.NoofRegisters)
            OutDataLength = Me.m_Outdata.Length
            ' Arrays are references, so m_Tx_Status keeps this very request array. The later reads
            ' allocate new m_Indata arrays and leave it as it is.
            m_Tx_Status = Me.m_Indata
            If blnSendStatus Then
                m_Rx_Status = Me.m_Outdata
            Else
                m_Rx_Status = Nothing
            End If
            If Me.m_Outdata.Length <= 5 Then
                Return False
            End If

            If Me.m_Outdata(0) = DeviceAddress And Me.m_Outdata(1) = &H4 Then
                ' Reply bytes 50, 52 and 54 are data bytes 47, 49 and 51, the same low bytes the
                ' decoder turns into the product name. A True set here is replaced by the length
                ' and decode result further down unless an exception comes first.
                If (Chr(Me.m_Outdata(50)) & Chr(Me.m_Outdata(52)) & Chr(Me.m_Outdata(54))).ToLower = "cpa" Then
                    ReadStatusInformation_StandardModbus_CPA = True
                End If
            Else
                ' A wrong address or function code also clears this address's _blnReadModBus flag
                ' and returns False without decoding.
                ReadStatusInformation_StandardModbus_CPA = False
                _blnReadModBus(DeviceAddress) = False
                Exit Function
            End If

            ' Copies out the data bytes without the three header bytes and the two trailing bytes.
            ' For a reply of L bytes, ReDim to L-6 gives L-5 elements, filled from reply bytes 3
            ' to L-3. With 49 registers the reply has 103 bytes and the data has 98.
            ReDim arrOutData(OutDataLength - 6)
            For i = 3 To OutDataLength - 3

                arrOutData(i - 3) = Me.m_Outdata(i)
            Next
            ' Byte.Parse receives the count byte converted to text, so this compares the data
            ' length with twice the requested register count. A reply of any other size skips
            ' decoding and returns False.
            If arrOutData.Length = (2 * Byte.Parse(Me.m_Indata(5))) Then
                If DeviceToStructure_StatusInformation(iIndex, arrOutData) Then
                    ReadStatusInformation_StandardModbus_CPA = True
                Else
                    ReadStatusInformation_StandardModbus_CPA = False
                End If
            Else
                ReadStatusInformation_StandardModbus_CPA = False
            End If
        Catch Ex As Exception
            ' After a logged exception the function returns whatever was assigned so far, which is
            ' False by default.
            LogError(Ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads 96 input registers from 0x0036 and passes 192 data bytes to the history decoder.
    ''' Unlike the status read, any reply over eight bytes whose first byte echoes the address is
    ''' accepted; the function code is not checked.
    ''' </summary>
    Public Function ReadHistoryInformation_StandardModbus_CPA(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            ReadHistoryInformation_StandardModbus_CPA = False
            Dim blnSendStatus As Boolean = False
            Dim OutDataLength As Integer = 0
            Me.m_Indata = New Byte(7) {}
            Dim arrOutData(7) As Byte
            Dim i As Integer
            Me.m_Indata(0) = DeviceAddress

            'Function Code (04 = read input register)
            Me.m_Indata(1) = &H4

            ' Mbap Header
            Me.m_Indata(2) = &H0
            Me.m_Indata(3) = &H36

            Me.m_Indata(4) = &H0

            'Larger arrays set have to check Max value = 125
            Me.m_Indata(5) = 96

            Me.m_Indata(6) = &H0 ' lo byte
            Me.m_Indata(7) = &H0 ' hi byte


            blnSendStatus = objCPAComm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Me.NoofRegisters)

            OutDataLength = Me.m_Outdata.Length
            m_Tx_History = Me.m_Indata
            If blnSendStatus Then
                m_Rx_History = Me.m_Outdata
            Else
                m_Rx_History = Nothing
            End If
            If Me.m_Outdata.Length > 8 Then
                ' The value set by this address test is overwritten by the length and decode
                ' result below.
                If Me.m_Outdata(0) = DeviceAddress Then
                    ReadHistoryInformation_StandardModbus_CPA = True
                Else
                    ReadHistoryInformation_StandardModbus_CPA = False
                End If

                ' Same header and trailer strip as the status read: 96 registers give a 197-byte
                ' reply and 192 data bytes.
                ReDim arrOutData(OutDataLength - 6)
                For i = 3 To OutDataLength - 3

                    arrOutData(i - 3) = Me.m_Outdata(i)
                Next
                If arrOutData.Length = (2 * Byte.Parse(Me.m_Indata(5))) Then
                    If DeviceToStructure_HistoryInformation(iIndex, arrOutData) Then
                        ReadHistoryInformation_StandardModbus_CPA = True
                    Else
                        ReadHistoryInformation_StandardModbus_CPA = False
                    End If
                Else
                    ReadHistoryInformation_StandardModbus_CPA = False
                End If
            Else
                ReadHistoryInformation_StandardModbus_CPA = False
            End If

        Catch Ex As Exception
            LogError(Ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads 65 (0x41) holding registers from 0x00D4 with function 0x03, giving 130 data bytes. The
    ''' module and lockout write targets the same block start.
    ''' </summary>
    Public Function ReadConfigInformation_StandardModbus_CPA(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            Dim blnSendStatus As Boolean = False
            Dim OutDataLength As Integer = 0
            Me.m_Indata = New Byte(7) {}
            Dim arrOutData(7) As Byte
            Dim i As Integer

            Me.m_Indata(0) = DeviceAddress

            'Function Code (03 = read holding register)
            Me.m_Indata(1) = &H3

            ' Mbap Header
            Me.m_Indata(2) = &H0
            Me.m_Indata(3) = &HD4


            Me.m_Indata(4) = &H0
            Me.m_Indata(5) = &H41

            Me.m_Indata(6) = &H0 ' lo byte
            Me.m_Indata(7) = &H0 ' hi byte

            blnSendStatus = objCPAComm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Me.NoofRegisters)

            OutDataLength = Me.m_Outdata.Length
            m_Tx_Config = Me.m_Indata
            If blnSendStatus Then
                m_Rx_Config = Me.m_Outdata
            Else
                m_Rx_Config = Nothing
            End If
            If Me.m_Outdata.Length > 8 Then
                If Me.m_Outdata(0) = DeviceAddress Then
                    ReadConfigInformation_StandardModbus_CPA = True
                Else
                    ReadConfigInformation_StandardModbus_CPA = False
                End If

                ' 65 registers give a 135-byte reply and 130 data bytes, which must equal twice
                ' the count byte before decoding.
                ReDim arrOutData(OutDataLength - 6)
                For i = 3 To OutDataLength - 3

                    arrOutData(i - 3) = Me.m_Outdata(i)
                Next
                If arrOutData.Length = (2 * Byte.Parse(Me.m_Indata(5))) Then

                    If DeviceToStructure_ConfigInformation_CPA(iIndex, arrOutData) Then
                        ReadConfigInformation_StandardModbus_CPA = True
                    Else
                        ReadConfigInformation_StandardModbus_CPA = False
                    End If
                Else
                    ReadConfigInformation_StandardModbus_CPA = False
                End If
            Else
                ReadConfigInformation_StandardModbus_CPA = False
            End If
        Catch Ex As Exception
            LogError(Ex)
        End Try
    End Function

    ''' <summary>
    ''' Decodes the 98 status data bytes and reads only odd indexes. Data byte 2n is the high byte
    ''' of register n and 2n+1 its low byte, so every value here comes from a register's low byte.
    ''' The highest index used is 97.
    ''' </summary>
    Public Function DeviceToStructure_StatusInformation(ByVal iIndex As Byte, ByVal _OutData As Array) As Boolean
        Try
            If iIndex < 0 Then
                Return False
            End If
            ' The flag registers are 43, 44, 47 and 48 (data 87, 89, 95 and 97). Each is turned
            ' into text by Bin, whose result is read below as characters 0 to 7 holding '1' or
            ' '0'.
            Dim StrFw_Month As String = Bin(_OutData(87))
            Dim StrFw_Day As String = Bin(_OutData(89))

            Dim StrIRMS As String = Bin(_OutData(91))
            Dim StrIVal As String = Bin(_OutData(93))

            Dim StrTag As String = Bin(_OutData(95))

            Dim StrPValue As String = Bin(_OutData(97))


            Dim str_Fw_Month As String = New String(StrFw_Month.ToCharArray)
            Dim str_Fw_Day As String = New String(StrFw_Day.ToCharArray)
            Dim str_IRMS As String = New String(StrIRMS.ToCharArray)
            Dim str_IVal As String = New String(StrIVal.ToCharArray)
            Dim str_TAG As String = New String(StrTag.ToCharArray)
            Dim str_P_Val As String = New String(StrPValue.ToCharArray)

            With lstCoreCPADevice(iIndex).CPA_Status
                ' Each text flag is set only on a '1' or a '0'; any other character leaves the
                ' field's earlier value in place. ISVal and IR take the character itself.
                If str_Fw_Month(0) = "1" Then
                    .LineFrequency = "50"
                ElseIf str_Fw_Month(0) = "0" Then
                    .LineFrequency = "60"
                End If

                If str_Fw_Month(1) = "1" Then
                    .OperatingVoltage = "230"
                Else
                    If str_Fw_Month(1) = "0" Then
                        .OperatingVoltage = "110"
                    End If
                End If
                If str_Fw_Month(3) = "0" Then
                    .DemandForced = "NOT PRESENT"
                Else
                    If str_Fw_Month(3) = "1" Then
                        .DemandForced = "PRESENT"
                    End If
                End If
                .ISVal = str_Fw_Month(4)
                .IR = str_Fw_Month(5)

                If str_Fw_Month(7) = "0" Then
                    .DemandInput = "NOT PRESENT"
                Else
                    If str_Fw_Month(7) = "1" Then
                        .DemandInput = "PRESENT"
                    End If
                End If

                ' Relay state comes from the last character of register 44's flags. Trip and
                ' lockout come from characters 7 and 4 of register 47's flags.
                If str_Fw_Day(7) = "0" Then
                    .RelayStatus = "OPEN"
                Else
                    If str_Fw_Day(7) = "1" Then
                        .RelayStatus = "CLOSED"
                    End If
                End If

                If str_TAG(7) = "1" Then
                    .Trip = "YES"
                ElseIf str_TAG(7) = "0" Then
                    .Trip = "NO"
                End If

                If str_TAG(4) = "1" Then
                    .LockOut = "YES"
                ElseIf str_TAG(4) = "0" Then
                    .LockOut = "NO"
                End If


                ' Warning collects one line per set character of register 48's flags, checked from
                ' 7 down to 1, each line starting with a space and ending in CR LF. With no
                ' character set, Warning is empty. For example, characters 7 and 4 set give High
                ' DLT and Low Voltage on two lines.
                Dim strTemp As String = ""
                If str_P_Val(7) = "1" Then
                    strTemp = strTemp & " High DLT Warning" & vbCrLf
                End If
                If str_P_Val(6) = "1" Then
                    strTemp = strTemp & " Locked Rotor 1st Trip Warning" & vbCrLf
                End If
                If str_P_Val(5) = "1" Then
                    strTemp = strTemp & " Open Circuit Warning" & vbCrLf
                End If
                If str_P_Val(4) = "1" Then
                    strTemp = strTemp & " Low Voltage Warning" & vbCrLf
                End If
                If str_P_Val(3) = "1" Then
                    strTemp = strTemp & " MCC Warning" & vbCrLf
                End If
                If str_P_Val(2) = "1" Then
                    strTemp = strTemp & " DLT Open Sensor Warning" & vbCrLf
                End If
                If str_P_Val(1) = "1" Then
                    strTemp = strTemp & " DLT Short Sensor Warning" & vbCrLf
                End If

                .Warning = strTemp

                ' Text fields take one character per register low byte: firmware version from
                ' registers 2 to 9, product code from 10 to 17 plus 18 when nonzero, product name
                ' from 23 to 25 plus 26 and 27 when nonzero. Zero bytes inside the fixed parts
                ' become NUL characters in the text.
                .FirmwareVersion = String.Concat(Chr(_OutData(5)), Chr(_OutData(7)), Chr(_OutData(9)), Chr(_OutData(11)), Chr(_OutData(13)), Chr(_OutData(15)), Chr(_OutData(17)), Chr(_OutData(19)))
                .ProductCode = String.Concat(Chr(_OutData(21)), Chr(_OutData(23)), Chr(_OutData(25)), Chr(_OutData(27)), Chr(_OutData(29)), Chr(_OutData(31)), Chr(_OutData(33)), Chr(_OutData(35)))

                If _OutData(37) <> 0 Then
                    .ProductCode = .ProductCode & Chr(_OutData(37))
                End If
                .ProductName = Chr(_OutData(47)) & Chr(_OutData(49)) & Chr(_OutData(51))

                If _OutData(53) <> 0 Then
                    .ProductName = .ProductName & Chr(_OutData(53))
                End If
                If _OutData(55) <> 0 Then
                    .ProductName = .ProductName & Chr(_OutData(55))
                End If

                ' Two low bytes make one 16-bit value, the first as the high byte, and voltage and
                ' currents are stored in hundredths. For example, 0x5A and 0x0A give 90*256+10 =
                ' 23050, stored as 230.5.
                Dim ibyteH, ibyteL As Byte
                ibyteH = _OutData(63)
                ibyteL = _OutData(65)

                .ModuleVoltage = CStr(Convert2BytesToInt(ibyteH, ibyteL) / 100)

                ibyteH = _OutData(67)
                ibyteL = _OutData(69)
                .CurrentCT1 = CStr(Convert2BytesToInt(ibyteH, ibyteL) / 100)

                ibyteH = _OutData(71)
                ibyteL = _OutData(73)
                .CurrentCT2 = CStr(Convert2BytesToInt(ibyteH, ibyteL) / 100)

                ibyteH = _OutData(75)
                ibyteL = _OutData(77)
                .CurrentLRA = CStr(Convert2BytesToInt(ibyteH, ibyteL) / 100)

                ibyteH = _OutData(79)
                ibyteL = _OutData(81)
                .RMS = CStr(Convert2BytesToInt(ibyteH, ibyteL) / 100)

                ibyteH = _OutData(83)
                ibyteL = _OutData(85)

                ' TempDLT keeps the raw 16-bit value, with no scaling.
                .TempDLT = CStr(Convert2BytesToInt(ibyteH, ibyteL))

            End With

            ' The device record gets the division name from registers 19 to 22 and repeats the
            ' firmware, product code and product name decoding done for the status record.
            With lstCoreCPADevice(iIndex).CPA_Device
                .DivisionName = String.Concat(Chr(_OutData(39)), Chr(_OutData(41)), Chr(_OutData(43)), Chr(_OutData(45)))

                .FirmwareVersion = String.Concat(Chr(_OutData(5)), Chr(_OutData(7)), Chr(_OutData(9)), Chr(_OutData(11)), Chr(_OutData(13)), Chr(_OutData(15)), Chr(_OutData(17)), Chr(_OutData(19)))
                .ProductCode = String.Concat(Chr(_OutData(21)), Chr(_OutData(23)), Chr(_OutData(25)), Chr(_OutData(27)), Chr(_OutData(29)), Chr(_OutData(31)), Chr(_OutData(33)), Chr(_OutData(35)))
                If _OutData(37) <> 0 Then
                    .ProductCode = .ProductCode & Chr(_OutData(37))
                End If
                .ProductName = Chr(_OutData(47)) & Chr(_OutData(49)) & Chr(_OutData(51))

                If _OutData(53) <> 0 Then
                    .ProductName = .ProductName & Chr(_OutData(53))
                End If
                If _OutData(55) <> 0 Then
                    .ProductName = .ProductName & Chr(_OutData(55))
                End If

            End With

            Return True
        Catch Ex As Exception
            LogError(Ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Decodes the 192 history data bytes into the status alert fields and the history record.
    ''' bytepos adds 2 to every offset after the first two registers, so each literal offset plus 2
    ''' is the data index. All reads are low bytes at odd indexes.
    ''' </summary>
    Public Function DeviceToStructure_HistoryInformation(ByVal iIndex As Byte, ByVal _Outdata As Array) As Boolean
        Try
            If iIndex < 0 Then
                Return False
            End If
            Dim ibyteH, ibyteL, ibyteLL As Byte
            Dim bytepos As Byte = 2

            With lstCoreCPADevice(iIndex).CPA_Status

                ' Registers 0 and 1 hold the alert and active alarm codes. GetAlarmAndAlert turns
                ' them into text, which is empty for codes above 17.
                .AlertBeingDisplayed = GetAlarmAndAlert(Val(_Outdata(1)))
                .ActiveAlarm = GetAlarmAndAlert(Val(_Outdata(3)))

            End With

            With lstCoreCPADevice(iIndex).CPA_History
                ' ReDim Preserve sizes RecentAlarm to indexes 0 to 10 and keeps existing entries;
                ' index 0 is not written here. The ten recent alarm codes are the low bytes of
                ' registers 4 to 13 (data 9 to 27).
                ReDim Preserve .RecentAlarm(10)
                .RecentAlarm(1) = _Outdata(7 + bytepos)
                .RecentAlarm(2) = _Outdata(9 + bytepos)
                .RecentAlarm(3) = _Outdata(11 + bytepos)
                .RecentAlarm(4) = _Outdata(13 + bytepos)
                .RecentAlarm(5) = _Outdata(15 + bytepos)
                .RecentAlarm(6) = _Outdata(17 + bytepos)
                .RecentAlarm(7) = _Outdata(19 + bytepos)
                .RecentAlarm(8) = _Outdata(21 + bytepos)
                .RecentAlarm(9) = _Outdata(23 + bytepos)
                .RecentAlarm(10) = _Outdata(25 + bytepos)

                ' Three low bytes in a row make one 24-bit counter, the first as most significant:
                ' registers 14 to 16 for run time and 17 to 19 for starts. For example, 0x01, 0x02
                ' and 0x03 give 65536+512+3 = 66051.
                ibyteH = _Outdata(27 + bytepos)
                ibyteL = _Outdata(29 + bytepos)
                ibyteLL = _Outdata(31 + bytepos)
                .TotalCompRunTime = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(33 + bytepos)
                ibyteL = _Outdata(35 + bytepos)
                ibyteLL = _Outdata(37 + bytepos)

                .TotalCompStarts = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(47 + bytepos)
                ibyteL = _Outdata(49 + bytepos)
                ibyteLL = _Outdata(51 + bytepos)

                ' Register 23 carries the trip code and registers 24 to 26 its 24-bit total.
                .Trip = _Outdata(45 + bytepos)
                .TotTrip = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(55 + bytepos)
                ibyteL = _Outdata(57 + bytepos)
                ibyteLL = _Outdata(59 + bytepos)

                ' From register 27 on, each of ten four-register groups holds a code followed by a
                ' 24-bit count, filling indexes 1 to 10 of ArrCode1To16 and ArrTotCode1To16. Group
                ' k starts at data index 55+8(k-1), so the tenth group runs from 127 to 133.
                .ArrCode1To16(1) = _Outdata(53 + bytepos)
                .ArrTotCode1To16(1) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(63 + bytepos)
                ibyteL = _Outdata(65 + bytepos)
                ibyteLL = _Outdata(67 + bytepos)

                .ArrCode1To16(2) = _Outdata(61 + bytepos)
                .ArrTotCode1To16(2) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(71 + bytepos)
                ibyteL = _Outdata(73 + bytepos)
                ibyteLL = _Outdata(75 + bytepos)

                .ArrCode1To16(3) = _Outdata(69 + bytepos)
                .ArrTotCode1To16(3) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(79 + bytepos)
                ibyteL = _Outdata(81 + bytepos)
                ibyteLL = _Outdata(83 + bytepos)

                .ArrCode1To16(4) = _Outdata(77 + bytepos)
                .ArrTotCode1To16(4) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(87 + bytepos)
                ibyteL = _Outdata(89 + bytepos)
                ibyteLL = _Outdata(91 + bytepos)

                .ArrCode1To16(5) = _Outdata(85 + bytepos)
                .ArrTotCode1To16(5) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(95 + bytepos)
                ibyteL = _Outdata(97 + bytepos)
                ibyteLL = _Outdata(99 + bytepos)

                .ArrCode1To16(6) = _Outdata(93 + bytepos)
                .ArrTotCode1To16(6) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(103 + bytepos)
                ibyteL = _Outdata(105 + bytepos)
                ibyteLL = _Outdata(107 + bytepos)

                .ArrCode1To16(7) = _Outdata(101 + bytepos)
                .ArrTotCode1To16(7) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(111 + bytepos)
                ibyteL = _Outdata(113 + bytepos)
                ibyteLL = _Outdata(115 + bytepos)

                .ArrCode1To16(8) = _Outdata(109 + bytepos)
                .ArrTotCode1To16(8) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(119 + bytepos)
                ibyteL = _Outdata(121 + bytepos)
                ibyteLL = _Outdata(123 + bytepos)

                .ArrCode1To16(9) = _Outdata(117 + bytepos)
                .ArrTotCode1To16(9) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ibyteH = _Outdata(127 + bytepos)
                ibyteL = _Outdata(129 + bytepos)
                ibyteLL = _Outdata(131 + bytepos)

                .ArrCode1To16(10) = _Outdata(125 + bytepos)
                .ArrTotCode1To16(10) = CStr(Convert3BytesToInt(ibyteH, ibyteL, ibyteLL))

                ' Each of the seven daily start counts joins the low bytes of two registers into a
                ' 16-bit value, covering data 135 to 161.
                .SevenDayCompStarts(1) = CStr(Convert2BytesToInt(_Outdata(133 + bytepos), _Outdata(135 + bytepos)))
                .SevenDayCompStarts(2) = CStr(Convert2BytesToInt(_Outdata(137 + bytepos), _Outdata(139 + bytepos)))
                .SevenDayCompStarts(3) = CStr(Convert2BytesToInt(_Outdata(141 + bytepos), _Outdata(143 + bytepos)))
                .SevenDayCompStarts(4) = CStr(Convert2BytesToInt(_Outdata(145 + bytepos), _Outdata(147 + bytepos)))
                .SevenDayCompStarts(5) = CStr(Convert2BytesToInt(_Outdata(149 + bytepos), _Outdata(151 + bytepos)))
                .SevenDayCompStarts(6) = CStr(Convert2BytesToInt(_Outdata(153 + bytepos), _Outdata(155 + bytepos)))
                .SevenDayCompStarts(7) = CStr(Convert2BytesToInt(_Outdata(157 + bytepos), _Outdata(159 + bytepos)))

                ' The seven daily run values use the next 28 bytes (data 163 to 189) and are
                ' stored in tenths, so 0x01 and 0x2C give 300 and then 30. Index 189 is the
                ' highest read, inside the 192 data bytes.
                .SevenDayCompRun(1) = CStr(Convert2BytesToInt(_Outdata(161 + bytepos), _Outdata(163 + bytepos)) / 10)
                .SevenDayCompRun(2) = CStr(Convert2BytesToInt(_Outdata(165 + bytepos), _Outdata(167 + bytepos)) / 10)
                .SevenDayCompRun(3) = CStr(Convert2BytesToInt(_Outdata(169 + bytepos), _Outdata(171 + bytepos)) / 10)
                .SevenDayCompRun(4) = CStr(Convert2BytesToInt(_Outdata(173 + bytepos), _Outdata(175 + bytepos)) / 10)
                .SevenDayCompRun(5) = CStr(Convert2BytesToInt(_Outdata(177 + bytepos), _Outdata(179 + bytepos)) / 10)
                .SevenDayCompRun(6) = CStr(Convert2BytesToInt(_Outdata(181 + bytepos), _Outdata(183 + bytepos)) / 10)
                .SevenDayCompRun(7) = CStr(Convert2BytesToInt(_Outdata(185 + bytepos), _Outdata(187 + bytepos)) / 10)
            End With
            Return True

        Catch Ex As Exception
            LogError(Ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Decodes the 130 config data bytes, again from each register's low byte. Register n here is
    ''' holding register 0x00D4+n. The module and lockout write puts data index d at frame index
    ''' 7+d, so both sides use the same offsets; for example, the trip point at data 1 and 3 is
    ''' written at frame indexes 8 and 10.
    ''' </summary>
    Public Function DeviceToStructure_ConfigInformation_CPA(ByVal iIndex As Byte, ByVal _Outdata As Array) As Boolean
        Try
            If iIndex < 0 Then
                Return False
            End If
            With lstCoreCPADevice(iIndex).CPA_Config
                ' The trip point and, further down, the low-voltage set point (data 25 and 27)
                ' each join two low bytes, the first as the high byte. The single-byte settings
                ' are stored as decimal text through Val.
                .DLTTripPoint = CStr(Convert2BytesToInt(_Outdata(1), _Outdata(3)))
                .DLTWaitTime = CStr(Val(_Outdata(5)))
                .HighDischargeLineTemp = CStr(Val(_Outdata(7)))
                .SystemPressureTrip = CStr(Val(_Outdata(9)))
                .ShortCycling = CStr(Val(_Outdata(11)))
                .LockOut = CStr(Val(_Outdata(13)))

                ' LockOut and LockOutonLockRotor are both filled from data index 13, the low byte
                ' of register 6.
                .LockOutonLockRotor = CStr(Val(_Outdata(13)))
                .MissingPhase = CStr(Val(_Outdata(17)))
                .ReversePhase = CStr(Val(_Outdata(19)))

                .LowVoltageTripSetPoint = CStr(Convert2BytesToInt(_Outdata(25), _Outdata(27)))
                .OpenCircuitWarningDelayTime = CStr(Val(_Outdata(31)))
                .MinONTime = CStr(Val(_Outdata(33)))
                .MinOFFTime = CStr(Val(_Outdata(35)))

                ' The model number is built in three parts from registers 20 to 36 (data 41 to
                ' 73). Zero bytes are skipped, so NUL padding drops out of the text.
                Dim strModelNumber As String = ""
                Dim byte1, byte2, byte3 As String
                byte1 = "" : byte2 = "" : byte3 = ""

                If _Outdata(41) <> 0 Then
                    byte1 = Chr(_Outdata(41))
                End If

                If _Outdata(43) <> 0 Then
                    byte1 = byte1 & Chr(_Outdata(43))
                End If
                If _Outdata(45) <> 0 Then
                    byte1 = byte1 & Chr(_Outdata(45))
                End If
                If _Outdata(47) <> 0 Then
                    byte1 = byte1 & Chr(_Outdata(47))
                End If
                If _Outdata(49) <> 0 Then
                    byte1 = byte1 & Chr(_Outdata(49))
                End If
                If _Outdata(51) <> 0 Then
                    byte1 = byte1 & Chr(_Outdata(51))
                End If
                If _Outdata(53) <> 0 Then
                    byte1 = byte1 & Chr(_Outdata(53))
                End If
                If _Outdata(55) <> 0 Then
                    byte1 = byte1 & Chr(_Outdata(55))
                End If
                If _Outdata(57) <> 0 Then
                    byte1 = byte1 & Chr(_Outdata(57))
                End If

                ' A first part that is exactly '0' is emptied before register 29's character is
                ' added. For example, '0' followed by zeros becomes empty, and a nonzero register
                ' 29 then supplies the only character.
                If byte1 = "0" Then byte1 = ""

                If _Outdata(59) <> 0 Then
                    byte1 = byte1 & Chr(_Outdata(59))
                End If
                If _Outdata(61) <> 0 Then
                    byte2 = Chr(_Outdata(61))
                End If
                If _Outdata(63) <> 0 Then
                    byte2 = byte2 & Chr(_Outdata(63))
                End If
                If _Outdata(65) <> 0 Then
                    byte2 = byte2 & Chr(_Outdata(65))
                End If

                ' The second part gets the same '0' test before register 33's character is added,
                ' and the third part gets it after registers 34 to 36.
                If byte2 = "0" Then byte2 = ""

                If _Outdata(67) <> 0 Then
                    byte2 = byte2 & Chr(_Outdata(67))
                End If
                If _Outdata(69) <> 0 Then
                    byte3 = byte3 & Chr(_Outdata(69))
                End If
                If _Outdata(71) <> 0 Then
                    byte3 = byte3 & Chr(_Outdata(71))
                End If
                If _Outdata(73) <> 0 Then
                    byte3 = byte3 & Chr(_Outdata(73))
                End If

                If byte3 = "0" Then byte3 = ""

                .ModelNumber1 = byte1
                .ModelNumber2 = byte2
                .ModelNumber3 = byte3

                strModelNumber = .ModelNumber1 & .ModelNumber2 & .ModelNumber3
                .ModelNumber = strModelNumber

                ' The serial number takes ten characters from registers 38 to 47 with no zero
                ' skipping, so NUL padding stays in the text.
                Dim strSerialNumber As String = ""
                strSerialNumber = Chr(_Outdata(77))
                strSerialNumber = strSerialNumber & Chr(_Outdata(79))
                strSerialNumber = strSerialNumber & Chr(_Outdata(81))
                strSerialNumber = strSerialNumber & Chr(_Outdata(83))
                strSerialNumber = strSerialNumber & Chr(_Outdata(85))
                strSerialNumber = strSerialNumber & Chr(_Outdata(87))
                strSerialNumber = strSerialNumber & Chr(_Outdata(89))
                strSerialNumber = strSerialNumber & Chr(_Outdata(91))
                strSerialNumber = strSerialNumber & Chr(_Outdata(93))
                strSerialNumber = strSerialNumber & Chr(_Outdata(95))

                If strSerialNumber = "0" Then strSerialNumber = ""
                .SerialNumber = strSerialNumber

                ' The rack number is register 49; the year comes from registers 50 to 53, the
                ' month from 55 and 56 and the day from 58 and 59. Data index 119 is the highest
                ' read, inside the 130 bytes.
                .RackNumber = CStr(Val(_Outdata(99)))
                .ConfigYear = String.Concat(Chr(_Outdata(101)), Chr(_Outdata(103)), Chr(_Outdata(105)), Chr(_Outdata(107)))

                .ConfigMonth = String.Concat(Chr(_Outdata(111)), Chr(_Outdata(113)))
                .ConfigDate = String.Concat(Chr(_Outdata(117)), Chr(_Outdata(119)))

            End With
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False

        End Try
    End Function

#End Region

    ''' <summary>
    ''' Maps alarm and alert codes to display text. Codes 16 and 17 both give System Fault, and any
    ''' code outside 0 to 17 gives an empty string.
    ''' </summary>
    Public Function GetAlarmAndAlert(ByVal iCode As Integer) As String

        Try
            Select Case iCode

                Case 0
                    Return "NONE"
                Case 1
                    Return "High Discharge Temp. Trip"
                Case 2
                    Return "System Trip"
                Case 3
                    Return "Short Cycling"
                Case 4
                    Return "Locked Rotor Trip"
                Case 5
                    Return "Open Circuit"
                Case 6
                    Return "Missing Phase"
                Case 7
                    Return "Reverse Phase Lockout"
                Case 8
                    Return "Welded Contactor Phase"
                Case 9
                    Return "Low Voltage"
                Case 10
                    Return "Loss of Communication"
                Case 11
                    Return "DLT Sensor Failure"
                Case 12
                    Return "CT Fault"
                Case 13
                    Return "DLT Lockout"
                Case 14
                    Return "Locked Rotor Lockout"
                Case 15
                    Return "Missing Phase Lockout"
                Case 16
                    Return "System Fault"
                Case 17
                    Return "System Fault"
                Case Else
                    Return ""
            End Select



        Catch ex As Exception

        End Try
    End Function

#Region " Write Config asset info in device"
    'Send 0x10 command and write string command

    Public Function ReadConfig_AssetInfo_StandardModbus_CPA(Optional ByVal ErrorStatus As String = "") As Boolean
        ' First step of the asset write: reads 41 (0x29) holding registers from 0x00E8 and
        ' rebuilds m_Indata as a 0x10 write of the same block. It returns False without sending
        ' when the port is closed, and False when SendFrame fails.
        Try
            ReadConfig_AssetInfo_StandardModbus_CPA = False

            If objCPAComm.obj_Communication1.COMPORT.IsOpen = False Then
                Exit Function
            End If


            Dim OutDataLength As Integer = 0

            Me.m_Indata = New Byte(7) {}
            ' m_Outdata starts as a six-byte array; the length used below is that of whatever
            ' m_Outdata holds after SendFrame.
            Me.m_Outdata = New Byte(5) {}

            Dim arrOutData(7) As Byte

            Dim i As Integer

            Me.m_Indata(0) = Me.DeviceAddress

            'Function Code (03 = read holding register)
            Me.m_Indata(1) = &H3

            ' Mbap Header
            Me.m_Indata(2) = &H0
            'Starting Address = &H00E8
            Me.m_Indata(3) = &HE8

            Me.m_Indata(4) = &H0
            'Larger arrays set have to check Max value = 125
            Me.m_Indata(5) = &H29


            Me.m_Indata(6) = &H0 ' lo byte
            Me.m_Indata(7) = &H0 ' hi byte


            If objCPAComm.obj_Communication1.SendFrame(m_Indata, m_Outdata, ErrorStatus, -1) Then
                OutDataLength = Me.m_Outdata.Length
                ' The read reply is turned into the write request in place. For a reply of L bytes
                ' the new frame has L+4 bytes, and reply byte 3+k (data byte k) lands at index
                ' 7+k, right after the seven header bytes set below. With 41 registers, an 87-byte
                ' reply (3 header, 82 data, 2 CRC) gives a 91-byte frame. Every register not
                ' changed later is therefore written back with the value just read.
                ReDim m_Indata(OutDataLength + 1 + 2)
                ' The loop stops at Length-3, so the reply's own two trailing bytes are not copied
                ' and the frame's last two bytes stay zero. For the 91-byte frame, reply bytes 3
                ' to 84 land at indexes 7 to 88.
                For i = 7 To Me.m_Indata.Length - 3
                    Me.m_Indata(i) = Me.m_Outdata(i - 4)
                Next
                ' The header is written after the copy, over indexes 0 to 6, which the loop never
                ' touches. Byte 6 is the byte count: 82 (0x52), which is 2 times 41 registers.
                Me.m_Indata(0) = Me.DeviceAddress

                'Function Code (10 = write multiple registers)
                Me.m_Indata(1) = &H10

                ' Mbap Header
                Me.m_Indata(2) = &H0
                'Starting Address = &H00E8
                Me.m_Indata(3) = &HE8

                Me.m_Indata(4) = &H0
                'Larger arrays set have to check Max value = 125
                Me.m_Indata(5) = &H29

                'Number of bytes
                Me.m_Indata(6) = &H52


                ReadConfig_AssetInfo_StandardModbus_CPA = True
            Else
                OutDataLength = Me.m_Outdata.Length
                ReadConfig_AssetInfo_StandardModbus_CPA = False
            End If


        Catch Ex As Exception
            LogError(Ex)
        End Try
    End Function


    ''' <summary>
    ''' Patches the asset fields into the frame built by ReadConfig_AssetInfo_StandardModbus_CPA,
    ''' which must run first. Only low bytes at even frame indexes from 8 are written, one character
    ''' per register, so the high bytes keep the values read back. Frame index 8+2k is data byte
    ''' 1+2k, the low byte of register 0x00E8+k.
    ''' </summary>
    Public Function StructureToDevice_AssetInfo_StandardModbus_CPA(ByVal objP510Config As clsCPA_Config) As Boolean


        Try

            Dim k As Integer
            Dim y As Integer
            Dim l As Integer
            Dim z As Integer

            ' Model number characters go to registers 0 to 17 (indexes 8 to 42). The registers
            ' after the text are set to zero, so a 5-character number fills indexes 8 to 16 and
            ' zeroes 18 to 42, leaving no old characters.
            For k = 0 To objP510Config.ModelNumber.Length - 1
                l = 2 * k
                m_Indata(8 + l) = Asc(objP510Config.ModelNumber.ToString.Substring(k, 1))
            Next
            For z = objP510Config.ModelNumber.Length To 17
                y = 2 * z
                m_Indata(8 + y) = &H0
            Next

            ' The serial number uses registers 18 to 28 (indexes 44 to 64) with the same zero
            ' fill.
            For k = 0 To objP510Config.SerialNumber.Length - 1
                l = 2 * k
                m_Indata(44 + l) = Asc(objP510Config.SerialNumber.ToString.Substring(k, 1))
            Next

            For z = objP510Config.SerialNumber.Length To 10
                y = 2 * z
                m_Indata(44 + y) = &H0
            Next
            ' The rack number goes to register 29 at index 66 and is parsed as an integer. Text
            ' that is not a number, or a value above 255, raises an error that is logged and
            ' returns False.
            m_Indata(66) = Int32.Parse(objP510Config.RackNumber)

            ' Year, month and day go to registers 30, 35 and 38 (indexes 68, 78 and 84) with no
            ' zero fill, so only as many registers change as the text has characters. These are
            ' registers 50, 55 and 58 of the 0x00D4 block, where the config decoder reads them
            ' back. A frame shortened by a short read reply makes these indexes fail, and the
            ' error returns False.
            For k = 0 To objP510Config.ConfigYear.Length - 1
                l = 2 * k
                m_Indata(68 + l) = Asc(objP510Config.ConfigYear.ToString.Substring(k, 1))
            Next
            For k = 0 To objP510Config.ConfigMonth.Length - 1
                l = 2 * k
                m_Indata(78 + l) = Asc(objP510Config.ConfigMonth.ToString.Substring(k, 1))
            Next

            For k = 0 To objP510Config.ConfigDate.Length - 1
                l = 2 * k
                m_Indata(84 + l) = Asc(objP510Config.ConfigDate.ToString.Substring(k, 1))
            Next

            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends the prepared frame. It succeeds only on an eight-byte reply whose first six bytes echo
    ''' the request's address, function, start register and register count, as a Modbus 0x10 reply
    ''' does. An eight-byte reply that differs ends with the False set at the start.
    ''' </summary>
    Public Function Write_Config_AssetInfo_StandardModbus_CPA() As Boolean
        Try
            Write_Config_AssetInfo_StandardModbus_CPA = False

            objCPAComm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Me.NoofRegisters)

            If Me.m_Outdata.Length = 8 Then
                If Me.m_Outdata(0) = Me.m_Indata(0) And Me.m_Outdata(1) = Me.m_Indata(1) And Me.m_Outdata(2) = Me.m_Indata(2) And Me.m_Outdata(3) = Me.m_Indata(3) And Me.m_Outdata(4) = Me.m_Indata(4) And Me.m_Outdata(5) = Me.m_Indata(5) Then
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
            Write_Config_AssetInfo_StandardModbus_CPA = False
        End Try
    End Function

#End Region
#Region " Write Config_Modeuleinfo_contactor_lockout "

    ''' <summary>
    ''' First step of the module and lockout write: reads 18 (0x12) holding registers from 0x00D4,
    ''' the start of the block the config decoder reads. It then rebuilds m_Indata as a 0x10 write
    ''' of them, with a byte count of 36 (0x24). It returns False without sending when the port is
    ''' closed.
    ''' </summary>
    Public Function ReadConfig_ModuleAndLockOutInfo_StandardModbus_CPA(Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            ReadConfig_ModuleAndLockOutInfo_StandardModbus_CPA = False
            If objCPAComm.obj_Communication1.COMPORT.IsOpen = False Then
                Exit Function
            End If
            Dim OutDataLength As Integer = 0

            Me.m_Indata = New Byte(7) {}
            Me.m_Outdata = New Byte(5) {}

            Dim arrOutData(7) As Byte

            Dim i As Integer

            Me.m_Indata(0) = Me.DeviceAddress

            'Function Code (03 = read holding register)
            Me.m_Indata(1) = &H3

            ' Mbap Header
            Me.m_Indata(2) = &H0

            'Starting Address = &H00D4
            Me.m_Indata(3) = &HD4

            Me.m_Indata(4) = &H0
            'Larger arrays set have to check Max value = 125
            Me.m_Indata(5) = &H12


            Me.m_Indata(6) = &H0 ' lo byte
            Me.m_Indata(7) = &H0 ' hi byte


            If objCPAComm.obj_Communication1.SendFrame(m_Indata, m_Outdata, ErrorStatus, -1) Then
                OutDataLength = Me.m_Outdata.Length

                ' Same copy as in the asset read: a reply of L bytes gives a frame of L+4 bytes,
                ' with data byte k at index 7+k. 18 registers give a 41-byte reply and a 45-byte
                ' frame.
                ReDim m_Indata(OutDataLength + 1 + 2)
                ' As in the asset read, the last two frame bytes stay zero, and reply bytes 3 to
                ' 38 fill indexes 7 to 42.
                For i = 7 To Me.m_Indata.Length - 3
                    Me.m_Indata(i) = Me.m_Outdata(i - 4)
                Next
                Me.m_Indata(0) = Me.DeviceAddress

                'Function Code (10 = write multiple registers)
                Me.m_Indata(1) = &H10

                ' Mbap Header
                Me.m_Indata(2) = &H0

                'Starting Address = &H00D4
                Me.m_Indata(3) = &HD4

                Me.m_Indata(4) = &H0
                'Larger arrays set have to check Max value = 125
                Me.m_Indata(5) = &H12

                'Number of bytes
                Me.m_Indata(6) = &H24


                ReadConfig_ModuleAndLockOutInfo_StandardModbus_CPA = True
            Else
                OutDataLength = Me.m_Outdata.Length
                ReadConfig_ModuleAndLockOutInfo_StandardModbus_CPA = True


            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Writes the editable settings into the low bytes of the frame built by
    ''' ReadConfig_ModuleAndLockOutInfo_StandardModbus_CPA, which must run first. Index 7+d matches
    ''' config data index d, so these are registers 0 to 17 of the 0x00D4 block. Indexes 22, 28, 30
    ''' and 36 are not written and keep the values read back.
    ''' </summary>
    Public Function StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_CPA(ByVal objP510Config As clsCPA_Config) As Boolean

        Dim str4ByteHEx As String
        Dim str4ByteHEx1 As String

        Try
            With objP510Config

                ' Hex text of the trip point is split by digit count over indexes 8 and 10
                ' (registers 0 and 1), high byte in register 0 as the read decodes it.
                str4ByteHEx = Hex(.DLTTripPoint)

                ' Four hex digits split two and two, three digits split one and two, and up to two
                ' digits go to the low byte alone. For example, 300 is '12C', giving 0x01 at index
                ' 8 and 0x2C at index 10, and 200 is 'C8', giving 0 and 200. Five or more digits
                ' match no branch and leave both bytes as read.
                If str4ByteHEx.ToString.Trim.Length = 4 Then
                    m_Indata(10) = Val("&H" & str4ByteHEx.ToString.Trim.Substring(2))
                    m_Indata(8) = Val("&H" & str4ByteHEx.ToString.Trim.Substring(0, 2))
                ElseIf str4ByteHEx.ToString.Trim.Length = 3 Then ' for value 256
                    m_Indata(10) = Val("&H" & str4ByteHEx.ToString.Trim.Substring(1))
                    m_Indata(8) = Val("&H" & str4ByteHEx.ToString.Trim.Substring(0, 1))
                    '-------i.e. 256 = 0100
                ElseIf str4ByteHEx.ToString.Trim.Length <= 2 Then
                    m_Indata(10) = Val("&H" & str4ByteHEx)
                    m_Indata(8) = 0
                End If
                ' Each single-byte setting is converted to a byte. A value above 255 raises an
                ' error that is logged and returns False, after the earlier indexes have already
                ' been changed.
                m_Indata(12) = .DLTWaitTime
                m_Indata(14) = .HighDischargeLineTemp
                m_Indata(16) = .SystemPressureTrip
                m_Indata(18) = .ShortCycling
                m_Indata(20) = .LockOutonLockRotor

                m_Indata(24) = .MissingPhase
                m_Indata(26) = .ReversePhase

                str4ByteHEx1 = Hex(.LowVoltageTripSetPoint)

                ' The low-voltage set point uses the same split over indexes 32 and 34, which are
                ' data bytes 25 and 27.
                If str4ByteHEx1.ToString.Trim.Length = 4 Then
                    m_Indata(34) = Val("&H" & str4ByteHEx1.ToString.Trim.Substring(2))
                    m_Indata(32) = Val("&H" & str4ByteHEx1.ToString.Trim.Substring(0, 2))
                ElseIf str4ByteHEx1.ToString.Trim.Length = 3 Then ' for value 256
                    m_Indata(34) = Val("&H" & str4ByteHEx1.ToString.Trim.Substring(1))
                    m_Indata(32) = Val("&H" & str4ByteHEx1.ToString.Trim.Substring(0, 1))
                    '-------i.e. 256 = 0100
                ElseIf str4ByteHEx1.ToString.Trim.Length <= 2 Then
                    m_Indata(34) = Val("&H" & str4ByteHEx1)
                    m_Indata(32) = 0
                End If


                m_Indata(38) = .OpenCircuitWarningDelayTime
                m_Indata(40) = .MinONTime
                m_Indata(42) = .MinOFFTime
            End With
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same send and echo check as the asset write, applied to the module and lockout frame.
    ''' </summary>
    Public Function Write_Config_ModuleAndLockOutInfo_StandardModbus_CPA() As Boolean
        Try
            Write_Config_ModuleAndLockOutInfo_StandardModbus_CPA = False

            objCPAComm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Me.NoofRegisters)

            If Me.m_Outdata.Length = 8 Then
                If Me.m_Outdata(0) = Me.m_Indata(0) And Me.m_Outdata(1) = Me.m_Indata(1) And Me.m_Outdata(2) = Me.m_Indata(2) And Me.m_Outdata(3) = Me.m_Indata(3) And Me.m_Outdata(4) = Me.m_Indata(4) And Me.m_Outdata(5) = Me.m_Indata(5) Then
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
            Write_Config_ModuleAndLockOutInfo_StandardModbus_CPA = False
        End Try
    End Function

#End Region

#Region " Write config reset info"
    'Send 0x10 command / write single register for reset info

    Public Function WriteConfig_ResetInfo_StandardModbus_CPA(ByVal WriteVal As Byte) As Boolean
        ' Builds a complete 11-byte write of the single register 0x00E6 and needs no prior read.
        ' Success requires the same eight-byte echo of the first six request bytes as the other
        ' writes.
        Try
            WriteConfig_ResetInfo_StandardModbus_CPA = False
            If objCPAComm.obj_Communication1.COMPORT.IsOpen = False Then
                Exit Function
            End If

            Me.m_Indata = New Byte(10) {}
            Me.m_Outdata = New Byte(5) {}

            Me.m_Indata(0) = Me.DeviceAddress

            'Function Code (10 = Write multiple register)
            Me.m_Indata(1) = &H10

            ' Mbap Header
            Me.m_Indata(2) = &H0

            'Starting Address = &H00E6
            Me.m_Indata(3) = &HE6

            Me.m_Indata(4) = &H0
            'Number of registers = 1
            'Larger arrays set have to check Max value = 125
            Me.m_Indata(5) = &H1

            'Number of byte = 2
            Me.m_Indata(6) = &H2

            ' The register value follows the byte count, high byte first: 0x00 then WriteVal, so
            ' WriteVal 3 writes 0x0003.
            Me.m_Indata(7) = &H0

            'Index of code want to write
            Me.m_Indata(8) = WriteVal

            Me.m_Indata(9) = &H0 ' lo byte
            Me.m_Indata(10) = &H0 ' hi byte

            objCPAComm.obj_Communication1.SendFrame(m_Indata, m_Outdata, "", NoofRegisters)

            If m_Outdata.Length = 8 Then
                If m_Outdata(0) = m_Indata(0) And m_Outdata(1) = m_Indata(1) And m_Outdata(2) = m_Indata(2) And m_Outdata(3) = m_Indata(3) And m_Outdata(4) = m_Indata(4) And m_Outdata(5) = m_Indata(5) Then
                    Return True
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            LogError(ex)
            WriteConfig_ResetInfo_StandardModbus_CPA = False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Joins a high and a low byte into a value from 0 to 65535; for example, 0x12 and 0x34 give
    ''' 4660.
    ''' </summary>
    Private Function Convert2BytesToInt(ByVal HB As Byte, ByVal LB As Byte) As Integer
        Dim xHB As Integer = CInt(HB)
        Dim xLB As Integer = CInt(LB)
        Dim xi As Integer = (xHB << 8) + xLB

        Return xi
    End Function

    ''' <summary>
    ''' Joins three bytes, the first as most significant, into a Long from 0 to 16777215; for
    ''' example, 0x01, 0x00 and 0x00 give 65536.
    ''' </summary>
    Private Function Convert3BytesToInt(ByVal Byte1 As Byte, ByVal Byte2 As Byte, ByVal Byte3 As Byte) As Long

        Dim xByte1 As Long = CLng(Byte1)
        Dim xByte2 As Long = CLng(Byte2)
        Dim xByte3 As Long = CLng(Byte3)
        Dim xi As Long = (xByte1 << 16) + (xByte2 << 8) + xByte3

        Return xi

    End Function
End Class
