Imports ErrorHandler.clsErrorHandler

''' <summary>
''' Reads and writes one module over standard Modbus RTU and decodes the replies into
''' lstCoreP47Device. Request bytes are 0 address, 1 function, 2-3 start register high/low, 4-5
''' register count high/low and 6-7 left zero for the CRC that SendFrame writes. Register map (the
''' reply layouts of TestOfflineDevice; the start addresses are this class's own):
'''   device information input   0x0000, 109 registers (ReadStatusAssetInformationResponse): text
'''                      one character per register, then product type and DIP switch
'''   status             input   0x0070,   6 registers (ReadInputOutputInformationResponse)
'''   history 1          input   0x0100,  60 registers: alarm index, ten alarms of (run hours
'''                      high, run hours low, code), then starts, runs and short cycles, each 8
'''                      days and a total
'''   history 2          input   0x013C,  90 registers: codes 1-10, each 8 days and a total
'''   history 3          input   0x0196,  63 registers: codes 11-17, each 8 days and a total
'''   configuration      holding 0x0000,  92 registers (ReadConfigInformationResponse): compressor
'''                      and customer text (registers 0-81), then the ten settings (82-91)
'''   command            holding 0x0060,   1 register: bit 7 clear history, bit 6 module reset,
'''                      bit 5 clear alarm
''' Temperatures: the status scroll temperature is in °F; the configured trip and reset points
''' are in °C on the module and kept in P47_Config in the units on screen.
''' </summary>
Public Class clsP47_StandardModbus

    Dim m_Indata(7) As Byte
    Dim m_Outdata(7) As Byte
    Dim m_bytDeviceAddress As Byte = 0

    Public Const ConfigStartAddress As Integer = &H0
    Public Const ConfigSettingsStartAddress As Integer = 82
    Public Const CommandAddress As Integer = &H60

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

    ''' <summary>
    ''' Runs the status, device information, history and configuration reads in that order. All of
    ''' them always run, and success needs all of them. The combined result is also stored per
    ''' address in _blnReadModBus_P47, which the screens check before they show anything.
    ''' </summary>
    Public Function ReadInputRegister_StandardModbus_P47(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "", Optional ByRef TransmittedFrame As String = "") As Boolean
        Try
            Me.DeviceAddress = DeviceAddress
            lstCoreP47Device(iIndex).P47_Status.DeviceID = DeviceAddress

            Dim blnSendStatus1 As Boolean = ReadStatusInformation_StandardModbus_P47(DeviceAddress, iIndex)
            Dim blnSendStatus2 As Boolean = ReadDeviceInformation_StandardModbus_P47(DeviceAddress, iIndex)
            Dim blnSendStatus3 As Boolean = ReadHistoryInformation_StandardModbus_P47(DeviceAddress, iIndex)
            Dim blnSendStatus4 As Boolean = ReadConfigInformation_StandardModbus_P47(DeviceAddress, iIndex)
            _blnReadModBus_P47(DeviceAddress) = blnSendStatus1 And blnSendStatus2 And blnSendStatus3 And blnSendStatus4
            ReadInputRegister_StandardModbus_P47 = _blnReadModBus_P47(DeviceAddress)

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
            _blnReadModBus_P47(DeviceAddress) = False
            Return False
        End Try
    End Function

#Region " Reading from device related sub and functions "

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

        blnSendStatus = objP47Comm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", NoofRegisters)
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

    Public Function ReadStatusInformation_StandardModbus_P47(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            Dim arrOutData() As Byte = ReadRegisters(DeviceAddress, &H4, &H70, 6, Tx_Frame_I, Rx_Frame_I)
            If arrOutData Is Nothing Then
                Return False
            End If
            Return DeviceToStructure_StatusInformation(iIndex, arrOutData)
        Catch Ex As Exception
            LogError(Ex)
            Return False
        End Try
    End Function

    Public Function ReadDeviceInformation_StandardModbus_P47(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            Dim arrOutData() As Byte = ReadRegisters(DeviceAddress, &H4, &H0, 109, Tx_Frame_II, Rx_Frame_II)
            If arrOutData Is Nothing Then
                Return False
            End If
            Return DeviceToStructure_DeviceInformation(iIndex, DeviceAddress, arrOutData)
        Catch Ex As Exception
            LogError(Ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the three history blocks. All three must arrive before anything is decoded.
    ''' </summary>
    Public Function ReadHistoryInformation_StandardModbus_P47(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            Dim arrHistory1() As Byte = ReadRegisters(DeviceAddress, &H4, &H100, 60, Tx_Frame_III, Rx_Frame_III)
            Dim arrHistory2() As Byte = ReadRegisters(DeviceAddress, &H4, &H13C, 90, Tx_Frame_IV, Rx_Frame_IV)
            Dim arrHistory3() As Byte = ReadRegisters(DeviceAddress, &H4, &H196, 63, Tx_Frame_V, Rx_Frame_V)
            If arrHistory1 Is Nothing Or arrHistory2 Is Nothing Or arrHistory3 Is Nothing Then
                Return False
            End If
            Return DeviceToStructure_HistoryInformation(iIndex, arrHistory1, arrHistory2, arrHistory3)
        Catch Ex As Exception
            LogError(Ex)
            Return False
        End Try
    End Function

    Public Function ReadConfigInformation_StandardModbus_P47(ByVal DeviceAddress As Byte, ByVal iIndex As Byte, Optional ByVal ErrorStatus As String = "") As Boolean
        Try
            Dim arrOutData() As Byte = ReadRegisters(DeviceAddress, &H3, ConfigStartAddress, 92, Tx_Frame_VI, Rx_Frame_VI)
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
    ''' Register 0 holds one status bit each, in the order of clsP47_Status: 0 PTC, 1 scroll NTC,
    ''' 2 spare NTC, 3 line phase voltage, 4 pilot voltage (set = Open), 5-8 L1, L2, L3 and line
    ''' reverse voltage (set = Present), 9 output contactor relay (set = Close), 10 compressor
    ''' (set = Running), 11-14 warning, trip, lockout, configuration (set = Present). Register 1 is
    ''' the scroll temperature (°F), 2 the spare temperature (°F), 3 the pilot voltage in tenths of
    ''' a volt and 4 the alert code.
    ''' </summary>
    Public Function DeviceToStructure_StatusInformation(ByVal iIndex As Byte, ByVal _OutData As Byte()) As Boolean
        Try
            Dim intBits As Integer = Register(_OutData, 0)
            With lstCoreP47Device(iIndex).P47_Status
                .PTCStatus = IIf((intBits And 1) <> 0, "Open", "Close")
                .ScrollHighTempNTCStatus = IIf((intBits And 2) <> 0, "Open", "Close")
                .SpareTempNTCStatus = IIf((intBits And 4) <> 0, "Open", "Close")
                .LinePhaseVoltageStatus = IIf((intBits And 8) <> 0, "Open", "Close")
                .PilotVoltageStatus = IIf((intBits And 16) <> 0, "Open", "Close")
                .L1Voltage = IIf((intBits And 32) <> 0, "Present", "Absent")
                .L2Voltage = IIf((intBits And 64) <> 0, "Present", "Absent")
                .L3Voltage = IIf((intBits And 128) <> 0, "Present", "Absent")
                .LineReverseVoltageStatus = IIf((intBits And 256) <> 0, "Present", "Absent")
                .OutputContactorRelayStatus = IIf((intBits And 512) <> 0, "Close", "Open")
                .CompressorStatus = IIf((intBits And 1024) <> 0, "Running", "Not Running")
                .WarningStatus = IIf((intBits And 2048) <> 0, "Present", "Absent")
                .TripStatus = IIf((intBits And 4096) <> 0, "Present", "Absent")
                .LockoutStatus = IIf((intBits And 8192) <> 0, "Present", "Absent")
                .ConfigurationStatus = IIf((intBits And 16384) <> 0, "Present", "Absent")
                .ScrollHighTemp = CStr(Convert2BytesToShort(_OutData(2), _OutData(3)))
                .SpareTempValue = CStr(Convert2BytesToShort(_OutData(4), _OutData(5)))
                .PilotVoltage = Format(Register(_OutData, 3) / 10, "0.0")
                .AlertCode = GetAlertCode(Register(_OutData, 4))
            End With
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Registers 0-106 are text fields, one character per register low byte and each ended by a
    ''' zero; 107 is the product type and 108 the DIP switch: bit 0 baud rate (set = 19200), bit 1
    ''' parity (set = Even), bit 2 network (set = Enable), bit 3 short cycle (set = Lockout), bit 4
    ''' NTC protection (set = Enable).
    ''' </summary>
    Public Function DeviceToStructure_DeviceInformation(ByVal iIndex As Byte, ByVal DeviceAddress As Byte, ByVal _OutData As Byte()) As Boolean
        Try
            Dim intDIP As Integer = Register(_OutData, 108)
            With lstCoreP47Device(iIndex).P47_Status
                .FirmwareVersion = RegistersToText(_OutData, 0, 8)
                .ModuleModelNumber = RegistersToText(_OutData, 8, 12)
                .AssetSerialNumber = RegistersToText(_OutData, 20, 12)
                .AssetModelNumber = RegistersToText(_OutData, 32, 18)
                .ModuleSerialNumber = RegistersToText(_OutData, 50, 11)
                .DivisionName = RegistersToText(_OutData, 61, 29)
                .ProductCode = RegistersToText(_OutData, 90, 9)
                .ProductName = RegistersToText(_OutData, 99, 8)
                .ProductType = CStr(Register(_OutData, 107))
                .DIPSwitchSetting = Bin(intDIP)
                .SlaveAddress = CStr(DeviceAddress)
                .BaudRate = IIf((intDIP And 1) <> 0, "19200", "9600")
                .Parity = IIf((intDIP And 2) <> 0, "Even", "None")
                .Network = IIf((intDIP And 4) <> 0, "Enable", "Disable")
                .ShortCycleWarningLockout = IIf((intDIP And 8) <> 0, "Lockout", "Warning")
                .NTCProtection = IIf((intDIP And 16) <> 0, "Enable", "Disable")
                .CommSettings = .BaudRate & ", " & .Parity
            End With
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The text fields are customer ID (registers 0-3), customer name (4-20), customer location
    ''' (21-37), compressor model number (38-55), compressor serial number (56-67), application code
    ''' (68-70), temperature code (71-74) and refrigerant code (75-81). Registers 82-91 are the
    ''' phase lockout events, the runtime counted as a short cycle (minutes), the scroll high
    ''' temperature trip and reset (°C), the scroll high temperature lockout events, the short
    ''' cycle warning events, the oil lubrication trip and reset (°C), the oil lubrication lockout
    ''' events, and the enables (bit 4 scroll high temperature, bit 5 remote alarm, bit 6 debug
    ''' monitoring, bit 7 oil lubrication temperature lockout).
    ''' </summary>
    Public Function DeviceToStructure_ConfigInformation(ByVal iIndex As Byte, ByVal _OutData As Byte()) As Boolean
        Try
            Dim intEnable As Integer = Register(_OutData, 91)
            With lstCoreP47Device(iIndex).P47_Config
                .CustomerID = RegistersToText(_OutData, 0, 4)
                .CustomerName = RegistersToText(_OutData, 4, 17)
                .CustomerLocation = RegistersToText(_OutData, 21, 17)
                .ModelNumber = RegistersToText(_OutData, 38, 18)
                .SeriallNumber = RegistersToText(_OutData, 56, 12)
                .ApplicationCode = RegistersToText(_OutData, 68, 3)
                .TemperatureCode = RegistersToText(_OutData, 71, 4)
                .RefrigerantCode = RegistersToText(_OutData, 75, 7)
                .NoOfEventsForPhaseLockout = CStr(Register(_OutData, 82))
                .CompressorRuntimeAsShortCycle = CStr(Register(_OutData, 83))
                .ScrollHighTempTrip = CStr(TemperatureFromDevice(Register(_OutData, 84)))
                .ScrollHighTempReset = CStr(TemperatureFromDevice(Register(_OutData, 85)))
                .NoOfEventsForSHTLockout = CStr(Register(_OutData, 86))
                .NoOfEventsForShortCycleWarning = CStr(Register(_OutData, 87))
                .OilLubricationTempTrip = CStr(TemperatureFromDevice(Register(_OutData, 88)))
                .OilLubricationTempReset = CStr(TemperatureFromDevice(Register(_OutData, 89)))
                .NoOfEventsForOilLubricationTempLockout = CStr(Register(_OutData, 90))
                .EnableScrollHighTemp = (intEnable And 16) <> 0
                .EnableRemoteAlarm = (intEnable And 32) <> 0
                .EnableDebugMonitoringFeature = (intEnable And 64) <> 0
                .EnableOilLubricationTempLockout = (intEnable And 128) <> 0
                .ReadConfigStatus = True
            End With
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    Public Function DeviceToStructure_HistoryInformation(ByVal iIndex As Byte, ByVal _History1 As Byte(), ByVal _History2 As Byte(), ByVal _History3 As Byte()) As Boolean
        Try
            Dim k As Integer
            Dim d As Integer
            Dim c As Integer
            With lstCoreP47Device(iIndex).P47_History
                For k = 1 To 10
                    .TenMostRecentAlarmsTimeStamp(k) = CStr(Register(_History1, 3 * k - 2) * 65536L + Register(_History1, 3 * k - 1))
                    .TenMostRecentAlarms(k) = CStr(Register(_History1, 3 * k))
                Next
                For d = 1 To 8
                    .SevenDayCompressorStarts(d) = CStr(Register(_History1, 30 + d))
                    .SevenDayCompressorRuns(d) = CStr(Register(_History1, 39 + d))
                    .SevenDayCompressorShortCycle(d) = CStr(Register(_History1, 48 + d))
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

#End Region

#Region " Writing to device related sub and functions "

    ''' <summary>
    ''' Writes the ten settings (holding registers 82-91) from objP47Config, which holds them in the
    ''' units on screen; the temperatures go to the module in °C.
    ''' </summary>
    Public Function WriteConfig_StandardModbus_P47(ByVal objP47Config As clsP47_Config) As Boolean
        Try
            Dim intEnable As Integer = 0
            If objP47Config.EnableScrollHighTemp Then intEnable = intEnable Or 16
            If objP47Config.EnableRemoteAlarm Then intEnable = intEnable Or 32
            If objP47Config.EnableDebugMonitoringFeature Then intEnable = intEnable Or 64
            If objP47Config.EnableOilLubricationTempLockout Then intEnable = intEnable Or 128
            Dim arrValues() As Integer = {CInt(Val(objP47Config.NoOfEventsForPhaseLockout)),
                                          CInt(Val(objP47Config.CompressorRuntimeAsShortCycle)),
                                          TemperatureToDevice(Val(objP47Config.ScrollHighTempTrip)),
                                          TemperatureToDevice(Val(objP47Config.ScrollHighTempReset)),
                                          CInt(Val(objP47Config.NoOfEventsForSHTLockout)),
                                          CInt(Val(objP47Config.NoOfEventsForShortCycleWarning)),
                                          TemperatureToDevice(Val(objP47Config.OilLubricationTempTrip)),
                                          TemperatureToDevice(Val(objP47Config.OilLubricationTempReset)),
                                          CInt(Val(objP47Config.NoOfEventsForOilLubricationTempLockout)),
                                          intEnable}
            Return WriteRegisters(ConfigSettingsStartAddress, arrValues)
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the compressor and customer text (holding registers 0-81), each field cut to its
    ''' width and ended by a zero.
    ''' </summary>
    Public Function WriteConfig_AssetInfo_StandardModbus_P47(ByVal objP47Config As clsP47_Config) As Boolean
        Try
            Dim arrValues(81) As Integer
            TextToRegisters(objP47Config.CustomerID, arrValues, 0, 4)
            TextToRegisters(objP47Config.CustomerName, arrValues, 4, 17)
            TextToRegisters(objP47Config.CustomerLocation, arrValues, 21, 17)
            TextToRegisters(objP47Config.ModelNumber, arrValues, 38, 18)
            TextToRegisters(objP47Config.SeriallNumber, arrValues, 56, 12)
            TextToRegisters(objP47Config.ApplicationCode, arrValues, 68, 3)
            TextToRegisters(objP47Config.TemperatureCode, arrValues, 71, 4)
            TextToRegisters(objP47Config.RefrigerantCode, arrValues, 75, 7)
            Return WriteRegisters(ConfigStartAddress, arrValues)
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the command register (bit 7 clear history, bit 6 module reset, bit 5 clear alarm).
    ''' </summary>
    Public Function WriteConfig_ResetInfo_StandardModbus_P47(ByVal WriteVal As Byte) As Boolean
        Try
            Return WriteRegisters(CommandAddress, New Integer() {WriteVal})
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Function 16 (write multiple registers) to DeviceAddress. True when the module echoes the
    ''' address and the function code.
    ''' </summary>
    Private Function WriteRegisters(ByVal StartAddress As Integer, ByVal Values() As Integer) As Boolean
        Dim i As Integer
        If objP47Comm.obj_Communication1.COMPORT.IsOpen = False Then
            Return False
        End If
        Me.m_Indata = New Byte(8 + 2 * Values.Length) {}
        Me.m_Outdata = New Byte(7) {}
        Me.m_Indata(0) = Me.DeviceAddress
        'Function Code (10 = write multiple registers)
        Me.m_Indata(1) = &H10
        Me.m_Indata(2) = CByte(StartAddress \ 256)
        Me.m_Indata(3) = CByte(StartAddress Mod 256)
        Me.m_Indata(4) = CByte(Values.Length \ 256)
        Me.m_Indata(5) = CByte(Values.Length Mod 256)
        'Number of bytes
        Me.m_Indata(6) = CByte(2 * Values.Length)
        For i = 0 To Values.Length - 1
            Me.m_Indata(7 + 2 * i) = CByte((Values(i) \ 256) And &HFF)
            Me.m_Indata(8 + 2 * i) = CByte(Values(i) And &HFF)
        Next
        If objP47Comm.obj_Communication1.SendFrame(Me.m_Indata, Me.m_Outdata, "", Values.Length) = False Then
            Return False
        End If
        If Me.m_Outdata Is Nothing OrElse Me.m_Outdata.Length < 2 Then
            Return False
        End If
        Return Me.m_Outdata(0) = Me.DeviceAddress And Me.m_Outdata(1) = &H10
    End Function

#End Region

    ''' <summary>
    ''' Register n of a data block, high byte first, as an unsigned value.
    ''' </summary>
    Private Function Register(ByVal _OutData As Byte(), ByVal n As Integer) As Integer
        Return CInt(_OutData(2 * n)) * 256 + _OutData(2 * n + 1)
    End Function

    ''' <summary>
    ''' Text of Count registers from register Start, one character per low byte, up to the first
    ''' zero.
    ''' </summary>
    Private Function RegistersToText(ByVal _OutData As Byte(), ByVal Start As Integer, ByVal Count As Integer) As String
        Dim sb As New System.Text.StringBuilder
        For n As Integer = Start To Start + Count - 1
            If _OutData(2 * n + 1) = 0 Then
                Exit For
            End If
            sb.Append(Chr(_OutData(2 * n + 1)))
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Puts Text into Count registers from Start, one character per register, cut to Count - 1
    ''' characters so a zero always ends it.
    ''' </summary>
    Private Sub TextToRegisters(ByVal Text As String, ByVal Values() As Integer, ByVal Start As Integer, ByVal Count As Integer)
        Dim strText As String = Left(Text & "", Count - 1)
        For n As Integer = 0 To Count - 1
            If n < strText.Length Then
                Values(Start + n) = Asc(strText(n)) And &HFF
            Else
                Values(Start + n) = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' A module temperature (°C) in the units on screen.
    ''' </summary>
    Public Function TemperatureFromDevice(ByVal intCelsius As Integer) As Double
        If SelectedUnits = Units.Metric Then
            Return intCelsius
        End If
        Return ConvertToFarenheit(intCelsius)
    End Function

    ''' <summary>
    ''' A temperature in the units on screen as the module takes it (°C).
    ''' </summary>
    Public Function TemperatureToDevice(ByVal dblValue As Double) As Integer
        If SelectedUnits = Units.Metric Then
            Return CInt(dblValue)
        End If
        Return CInt(ConvertToCelsius(dblValue))
    End Function

    ''' <summary>
    ''' Alert code text: 0 is normal operation; 1-17 are the codes of the history charts.
    ''' </summary>
    Public Function GetAlertCode(ByVal Code As Integer) As String
        Select Case Code
            Case 0
                Return "Normal Operation"
            Case 1
                Return "Loss of Communication"
            Case 2
                Return "Open or Short Spare Thermister Warning"
            Case 3
                Return "Open or Short Scroll Thermister Warning"
            Case 4
                Return "Short Cycle Warning"
            Case 5
                Return "Module Low Voltage Trip"
            Case 6
                Return "Spare High Temperature Trip"
            Case 7
                Return "Missing Phase Trip"
            Case 8
                Return "Scroll High Temperature Trip"
            Case 9
                Return "Motor Thermister Open or Short Trip"
            Case 10
                Return "Motor High Temperature Trip"
            Case 11
                Return "Short cycle Lockout"
            Case 12
                Return "Spare High Temperature Lockout"
            Case 13
                Return "Motor High Temperature Open or Short Lockout"
            Case 14
                Return "Reverse Phase Lockout"
            Case 15
                Return "Missing Phase Lockout"
            Case 16
                Return "Scroll High Temperature Lockout"
            Case 17
                Return "Motor High Temperature Lockout"
            Case Else
                Return "None"
        End Select
    End Function
End Class
