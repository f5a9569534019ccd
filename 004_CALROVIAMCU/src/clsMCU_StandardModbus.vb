Imports ErrorHandler.clsErrorHandler

''' <summary>
''' Reads one unit over standard Modbus RTU and decodes the replies into lstCoreMCUDevice. Request
''' bytes are 0 address, 1 function, 2-3 start register high/low, 4-5 register count high/low and
''' 6-7 left zero for the CRC that SendFrame writes. Register map (the reply layouts of
''' TestOfflineDevice; the start addresses are this class's own):
'''   status        input   0x0000,  6 registers (ReadInputOutputInformationResponse)
'''   configuration holding 0x0000,  5 registers (ReadStatusDigitalInformation)
'''   history 1     input   0x0100, 60 registers: alarm index, ten alarms of (run hours high, run
'''                 hours low, code), then starts, runs and short cycles, each 8 days and a total
'''   history 2     input   0x013C, 90 registers: codes 1-10, each 8 days and a total
'''   history 3     input   0x0196, 63 registers: codes 11-17, each 8 days and a total
'''   history 4     input   0x01D5, 16 registers: SOL run history 8 days, CCH run history 8 days
''' </summary>
Public Class clsMCU_StandardModbus

    Dim m_Indata(7) As Byte
    Dim m_Outdata(7) As Byte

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

    ''' <summary>
    ''' Runs the status, history and configuration reads in that order. All of them always run, and
    ''' success needs all of them. The combined result is also stored per address in
    ''' _blnReadModBus_MCU, which the screens check before they show anything.
    ''' </summary>
    Public Function ReadInputRegister_StandardModbus_MCU(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "", Optional ByRef TransmittedFrame As String = "") As Boolean
        Try
            lstCoreMCUDevice(iIndex).MCU_Status.DeviceID = DeviceAddress

            Dim blnSendStatus1 As Boolean = ReadStatusInformation_StandardModbus_MCU(DeviceAddress, iIndex)
            Dim blnSendStatus2 As Boolean = ReadHistoryInformation_StandardModbus_MCU(DeviceAddress, iIndex)
            Dim blnSendStatus3 As Boolean = ReadConfigInformation_StandardModbus_MCU(DeviceAddress, iIndex)
            _blnReadModBus_MCU(DeviceAddress) = blnSendStatus1 And blnSendStatus2 And blnSendStatus3
            ReadInputRegister_StandardModbus_MCU = blnSendStatus1 And blnSendStatus2 And blnSendStatus3

            Tx_Frame = New System.Text.StringBuilder
            Make_Tx_frame(Tx_Frame_I)
            Make_Rx_Frame(Rx_Frame_I, "")
            Make_Tx_frame(Tx_Frame_II)
            Make_Rx_Frame(Rx_Frame_II, "")
            Make_Tx_frame(Tx_Frame_III)
            Make_Rx_Frame(Rx_Frame_III, "")
            Make_Tx_frame(Tx_Frame_IV)
            Make_Rx_Frame(Rx_Frame_IV, "")
            Make_Tx_frame(Tx_Frame_V)
            Make_Rx_Frame(Rx_Frame_V, "")
            Make_Tx_frame(Tx_Frame_VI)
            Make_Rx_Frame(Rx_Frame_VI, "")

            TransmittedFrame = Tx_Frame.ToString
            Tx_Frame_I = Nothing
            Rx_Frame_I = Nothing
            Tx_Frame_II = Nothing
            Rx_Frame_II = Nothing
            Tx_Frame_III = Nothing
            Rx_Frame_III = Nothing
            Tx_Frame_IV = Nothing
            Rx_Frame_IV = Nothing
            Tx_Frame_V = Nothing
            Rx_Frame_V = Nothing
            Tx_Frame_VI = Nothing
            Rx_Frame_VI = Nothing

        Catch ex As Exception
            LogError(ex)
            _blnReadModBus_MCU(DeviceAddress) = False
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends one read (function 3 or 4) and returns the data bytes of the reply, or Nothing when no
    ''' reply came, the reply is from another address or function, or its data length is not two
    ''' bytes per register. The request and the reply are handed back for the frame log.
    ''' </summary>
    Private Function ReadRegisters(ByVal DeviceAddress As Byte, ByVal FunctionCode As Byte, ByVal StartAddress As Integer, ByVal NoofRegisters As Integer, ByRef TxFrame As Byte(), ByRef RxFrame As Byte()) As Byte()
        Dim blnSendStatus As Boolean = False
        Dim arrOutData() As Byte
        Dim i As Integer

        Me.m_Indata = New Byte(7) {}
        Me.m_Outdata = New Byte(7) {}
        Me.m_Indata(0) = DeviceAddress
        Me.m_Indata(1) = FunctionCode
        Me.m_Indata(2) = CByte(StartAddress \ 256)
        Me.m_Indata(3) = CByte(StartAddress Mod 256)
        Me.m_Indata(4) = CByte(NoofRegisters \ 256)
        Me.m_Indata(5) = CByte(NoofRegisters Mod 256)
        Me.m_Indata(6) = &H0 ' lo byte
        Me.m_Indata(7) = &H0 ' hi byte

        blnSendStatus = objMCUComm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", NoofRegisters)
        TxFrame = Me.m_Indata
        If blnSendStatus Then
            RxFrame = Me.m_Outdata
        Else
            RxFrame = Nothing
        End If

        If blnSendStatus = False OrElse Me.m_Outdata Is Nothing OrElse Me.m_Outdata.Length <= 5 Then
            Return Nothing
        End If
        If Me.m_Outdata(0) <> DeviceAddress Or Me.m_Outdata(1) <> FunctionCode Then
            Return Nothing
        End If

        ' Strips the 3 leading bytes (address, function, byte count) and the 2 trailing CRC bytes.
        ReDim arrOutData(Me.m_Outdata.Length - 6)
        For i = 3 To Me.m_Outdata.Length - 3
            arrOutData(i - 3) = Me.m_Outdata(i)
        Next
        If arrOutData.Length <> 2 * NoofRegisters Then
            Return Nothing
        End If
        Return arrOutData
    End Function

    Public Function ReadStatusInformation_StandardModbus_MCU(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            Dim arrOutData() As Byte = ReadRegisters(DeviceAddress, &H4, &H0, 6, Tx_Frame_I, Rx_Frame_I)
            If arrOutData Is Nothing Then
                Return False
            End If
            Return DeviceToStructure_StatusInformation(iIndex, arrOutData)
        Catch Ex As Exception
            LogError(Ex)
            Return False
        End Try
    End Function

    Public Function ReadConfigInformation_StandardModbus_MCU(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            Dim arrOutData() As Byte = ReadRegisters(DeviceAddress, &H3, &H0, 5, Tx_Frame_II, Rx_Frame_II)
            If arrOutData Is Nothing Then
                Return False
            End If
            Return DeviceToStructure_ConfigInformation(iIndex, arrOutData)
        Catch Ex As Exception
            LogError(Ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the four history blocks. All four must arrive before anything is decoded.
    ''' </summary>
    Public Function ReadHistoryInformation_StandardModbus_MCU(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            Dim arrHistory1() As Byte = ReadRegisters(DeviceAddress, &H4, &H100, 60, Tx_Frame_III, Rx_Frame_III)
            Dim arrHistory2() As Byte = ReadRegisters(DeviceAddress, &H4, &H13C, 90, Tx_Frame_IV, Rx_Frame_IV)
            Dim arrHistory3() As Byte = ReadRegisters(DeviceAddress, &H4, &H196, 63, Tx_Frame_V, Rx_Frame_V)
            Dim arrHistory4() As Byte = ReadRegisters(DeviceAddress, &H4, &H1D5, 16, Tx_Frame_VI, Rx_Frame_VI)
            If arrHistory1 Is Nothing Or arrHistory2 Is Nothing Or arrHistory3 Is Nothing Or arrHistory4 Is Nothing Then
                Return False
            End If
            Return DeviceToStructure_HistoryInformation(iIndex, arrHistory1, arrHistory2, arrHistory3, arrHistory4)
        Catch Ex As Exception
            LogError(Ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One byte per field: 0 compressor run, 1 crankcase heater, 2 compressor current in tenths of
    ''' an ampere, 3 OAT sensor (0 normal, else fault), 4 demand Y, 5 demand Y2, 6 alert code,
    ''' 7 ambient temperature (°F), 8 DC SOL, 9 alert being displayed; 10-11 are not used.
    ''' </summary>
    Public Function DeviceToStructure_StatusInformation(ByVal iIndex As Byte, ByVal _OutData As Byte()) As Boolean
        Try
            With lstCoreMCUDevice(iIndex).MCU_Status
                .CompressorRunStatus = IIf(_OutData(0) = 0, "OFF", "ON")
                .CrankcaseHeaterStatus = IIf(_OutData(1) = 0, "OFF", "ON")
                .CompressorCurrent = Format(_OutData(2) / 10, "0.0")
                .OATSensorStatus = IIf(_OutData(3) = 0, "Normal", "Fault")
                .DemandY = IIf(_OutData(4) = 0, "OFF", "ON")
                .DemandY2 = IIf(_OutData(5) = 0, "OFF", "ON")
                .AlertCode = GetAlertCode(_OutData(6))
                .AmbTemp = CStr(_OutData(7))
                .DCSOLStatus = IIf(_OutData(8) = 0, "OFF", "ON")
                .AlertBeingDisp = GetAlertCode(_OutData(9))
            End With
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Register 0 is the firmware version in tenths (20 shows "2.0"); register 3 the algorithm time
    ''' table.
    ''' </summary>
    Public Function DeviceToStructure_ConfigInformation(ByVal iIndex As Byte, ByVal _OutData As Byte()) As Boolean
        Try
            With lstCoreMCUDevice(iIndex).MCU_Config
                .FirmWareVer = Format(Convert2BytesToShort(_OutData(0), _OutData(1)) / 10, "0.0")
                .AlgorithmTimeTable = CStr(CInt(_OutData(6)) * 256 + _OutData(7))
                .ReadConfigStatus = True
            End With
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    Public Function DeviceToStructure_HistoryInformation(ByVal iIndex As Byte, ByVal _History1 As Byte(), ByVal _History2 As Byte(), ByVal _History3 As Byte(), ByVal _History4 As Byte()) As Boolean
        Try
            Dim k As Integer
            Dim d As Integer
            Dim c As Integer
            With lstCoreMCUDevice(iIndex).MCU_History
                For k = 1 To 10
                    .TenMostRecentAlarmsTimeStamp(k) = CStr(Register(_History1, 3 * k - 2) * 65536L + Register(_History1, 3 * k - 1))
                    .TenMostRecentAlarms(k) = CStr(Register(_History1, 3 * k))
                Next
                For d = 1 To 8
                    .SevenDayCompressorStarts(d) = CStr(Register(_History1, 30 + d))
                    .SevenDayCompressorRuns(d) = CStr(Register(_History1, 39 + d))
                    .SevenDayCompressorShortCycle(d) = CStr(Register(_History1, 48 + d))
                    .SOLRunHistory(d) = CStr(Register(_History4, d - 1))
                    .CCHRunHistory(d) = CStr(Register(_History4, 7 + d))
                Next
                .TotalCompressorStarts = CStr(Register(_History1, 39))
                .TotalCompressorRuns = CStr(Register(_History1, 48))
                .TotalCompressorShortCycle = CStr(Register(_History1, 57))
                For c = 1 To 17
                    For d = 1 To 8
                        If c <= 10 Then
                            .SevenDayCode1to17(c, d) = CStr(Register(_History2, (c - 1) * 9 + d - 1))
                        Else
                            .SevenDayCode1to17(c, d) = CStr(Register(_History3, (c - 11) * 9 + d - 1))
                        End If
                    Next
                    If c <= 10 Then
                        .TotalCode1to17(c) = CStr(Register(_History2, (c - 1) * 9 + 8))
                    Else
                        .TotalCode1to17(c) = CStr(Register(_History3, (c - 11) * 9 + 8))
                    End If
                Next
            End With
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Register n of a data block, high byte first, as an unsigned value.
    ''' </summary>
    Private Function Register(ByVal _OutData As Byte(), ByVal n As Integer) As Integer
        Return CInt(_OutData(2 * n)) * 256 + _OutData(2 * n + 1)
    End Function

    ''' <summary>
    ''' Alert code text, the same table the history charts use.
    ''' </summary>
    Public Function GetAlertCode(ByVal Code As Byte) As String
        Select Case Code
            Case 0
                Return "Normal Off"
            Case 1
                Return "Normal On"
            Case 2
                Return "Trip"
            Case 3
                Return "Defrost Trip"
            Case 4
                Return "Long Run Time"
            Case 5
                Return "Compressor(Pressure) Trip"
            Case 6
                Return "Pressure Switch Cycling"
            Case 7
                Return "Locked Rotor Trip(Quick)"
            Case 8
                Return "Compressor(Moderate Run) Trip"
            Case 9
                Return "Welded Contatctor"
            Case 10
                Return "Code2 Lockout"
            Case 11
                Return "Code3 Lockout"
            Case 12
                Return "Code4 Lockout"
            Case 13
                Return "Code5 Lockout"
            Case Else
                Return "None"
        End Select
    End Function
End Class
