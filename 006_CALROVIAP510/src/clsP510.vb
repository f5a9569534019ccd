Imports System.Text
Imports ErrorHandler.clsErrorHandler

''' <summary>
''' The maker's own (ECT) frames of a P510, read and written through objP510Comm and decoded into
''' lstCoreP510Device(Index). Replies carry the device address in byte 0 and their data from byte
''' 8; two-byte values are high byte first. Layouts:
''' status 0x2C (at least 26 bytes): 8 input flags, 9 relay, 10 trip/lockout, 11 sensor warnings,
''' 12 active alarm, 13 alert shown, 14-23 voltage, CT1, CT2, LRA, RMS (/100), 24-25 DLT (/100 - 70);
''' config 0x2F (at least 61): model 8-24, serial 26-35, module part 37-47, module serial 49-60;
''' lockout 0x30 (at least 24): 8 enable flags, 10-11 trip and 12-13 reset point ((F + 70) * 100),
''' 14 wait, 15 HDLT, 16 short cycling / 2, 17 locked rotor, 18 missing phase, 19 reverse phase,
''' 20-21 low voltage set point, 22 open circuit delay / 2, 23 command;
''' history 0x2D (at least 124): 9-18 last ten alarms, 19-21 run time (/10), 22-24 starts, 28 trip
''' days, 29-31 trip total, 32-95 sixteen codes (day byte and 3-byte total), 96-109 seven day
''' starts, 110-123 seven day run (/10); diagnostic 0x40 (at least 75).
''' </summary>
Public Class clsP510

    Public InData(8) As Byte
    Public OutData(8) As Byte

    Public Err_Status_Msg As String
    Public Err_AssetConfig_Msg As String
    Public Err_FunctionConfig_Msg As String
    Public Err_History_Msg As String
    Public Err_DebugInfo_Msg As String
    Public Err_DeviceID_Regular_Msg As String
    Public Err_COMStatus_Msg As String

    Public Tx_Status, Rx_Status, Tx_Config, Rx_Config, Tx_ConfigFunction, Rx_ConfigFunction As Byte()
    Public Tx_History, Rx_History, Tx_Debug, Rx_Debug, Tx_DeviceInfo, Rx_DeviceInfo As Byte()

    Public Function HexToDec(ByVal HexNum As String) As String
        Try
            Return Convert.ToInt64(HexNum, 16)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#Region "Read"
    ''' <summary>
    ''' Reads status, config (with lockout config), history, diagnostic and device ID, in that
    ''' order. True when any of the first four reads succeeded; the same value goes to
    ''' _blnReadModBus(bytDeviceNo).
    ''' </summary>
    Public Function ReadModbusInputRegister(ByVal bytDeviceNo As Byte, Optional ByVal Index As Integer = 0, Optional ByRef TransmittedFrame As String = "") As Boolean
        Dim blnStatus As Boolean = False
        Try
            Tx_Frame = New StringBuilder
            With objP510Comm
                .DeviceAddress = bytDeviceNo
                Try
                    If .obj_Communication1.COMPORT.IsOpen = False Then
                        If .obj_Communication1.COMConnect(.obj_Communication1.COMPORT.PortName, .obj_Communication1.COMPORT.BaudRate, .obj_Communication1.COMPORT.Parity, Err_COMStatus_Msg) = False Then
                            Exit Function
                        Else
                            ReadConfig = True
                        End If
                    End If
                Catch ex As Exception
                    Exit Function
                End Try

                'Status
                If .P510_Status(Tx_Status, Err_Status_Msg) = 0 Then
                    Rx_Status = .OutData
                    DeviceToStructureStatusP510(.OutData, Index)
                    blnStatus = True
                Else
                    Rx_Status = Nothing
                End If
                Make_Tx_frame(Tx_Status)
                Make_Rx_Frame(Rx_Status, Err_Status_Msg)

                'Configuration (the decoder reads the lockout configuration too)
                If .P510_Config_Read(Tx_Config, Err_AssetConfig_Msg) = 0 Then
                    Rx_Config = .OutData
                    DeviceToStructureConfigIdP510(.OutData, Index)
                    blnStatus = True
                    ReadConfig = False
                Else
                    Rx_Config = Nothing
                    ReadConfig = True
                End If
                Make_Tx_frame(Tx_Config)
                Make_Rx_Frame(Rx_Config, Err_AssetConfig_Msg)

                'History
                If .P510_History(Tx_History, Err_History_Msg) = 0 Then
                    Rx_History = .OutData
                    DeviceToStructureHistoryP510(.OutData, Index)
                    blnStatus = True
                Else
                    Rx_History = Nothing
                End If
                Make_Tx_frame(Tx_History)
                Make_Rx_Frame(Rx_History, Err_History_Msg)

                'Diagnostic (carries the diagnosis settings once after they are set)
                If .P510_Diagnostic(Tx_Debug, Index, Err_DebugInfo_Msg) = 0 Then
                    Rx_Debug = .OutData
                    DeviceToStructureDiagnosticP510(.OutData, Index)
                    blnStatus = True
                Else
                    Rx_Debug = Nothing
                End If
                Make_Tx_frame(Tx_Debug)
                Make_Rx_Frame(Rx_Debug, Err_DebugInfo_Msg)

                'Device info (regular id; the decoder sends the basic id request)
                If .P510_DeviceID_Regular(Tx_DeviceInfo, Err_DeviceID_Regular_Msg) = 0 Then
                    DeviceToStructureDeviceInfoP510(.OutData, Index)
                    Rx_DeviceInfo = .OutData
                Else
                    Rx_DeviceInfo = Nothing
                End If
                Make_Tx_frame(Tx_DeviceInfo)
                Make_Rx_Frame(Rx_DeviceInfo, Err_DeviceID_Regular_Msg)
            End With

            ReadModbusInputRegister = blnStatus
            _blnReadModBus(bytDeviceNo) = blnStatus
            TransmittedFrame = Tx_Frame.ToString()
        Catch ex As Exception
            _blnReadModBus(bytDeviceNo) = False
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads only the status block.
    ''' </summary>
    Public Function ReadModbus_Status(ByVal bytDeviceNo As Byte, ByVal iIndex As Integer, Optional ByRef TransmittedFrame As String = "") As Boolean
        Try
            Tx_Frame = New StringBuilder
            With objP510Comm
                .DeviceAddress = bytDeviceNo
                Try
                    If .obj_Communication1.COMPORT.IsOpen = False Then
                        If .obj_Communication1.COMConnect(.obj_Communication1.COMPORT.PortName, .obj_Communication1.COMPORT.BaudRate, .obj_Communication1.COMPORT.Parity, Err_COMStatus_Msg) = False Then
                            Exit Function
                        Else
                            ReadConfig = True
                        End If
                    End If
                Catch ex As Exception
                    Exit Function
                End Try

                If .P510_Status(Tx_Status, Err_Status_Msg) = 0 Then
                    Rx_Status = .OutData
                    DeviceToStructureStatusP510(.OutData, iIndex)
                    ReadModbus_Status = True
                Else
                    ReadModbus_Status = False
                    Rx_Status = Nothing
                End If
                _blnReadModBus(bytDeviceNo) = ReadModbus_Status
                Make_Tx_frame(Tx_Status)
                Make_Rx_Frame(Rx_Status, Err_Status_Msg)
                TransmittedFrame = Tx_Frame.ToString()
            End With
        Catch ex As Exception
            _blnReadModBus(bytDeviceNo) = False
            LogError(ex)
        End Try
    End Function
#End Region

#Region "Convert data received into structure"
    Public Sub DeviceToStructureStatusP510(ByVal DataReceived As Array, ByVal Index As Integer)
        Dim strInput, strOutput, strSystem, strWarning, WarningStr As String
        Try
            If DataReceived.Length < 26 Then
                Exit Sub
            End If
            strInput = New String(Bin(DataReceived(8)).ToCharArray())
            strOutput = New String(Bin(DataReceived(9)).ToCharArray())
            strSystem = New String(Bin(DataReceived(10)).ToCharArray())
            strWarning = New String(Bin(DataReceived(11)).ToCharArray())

            With lstCoreP510Device(Index).P510_Status
                .LineFrequency = IIf(strInput(0) = "1", "50", "60")
                .OperatingVoltage = IIf(strInput(1) = "1", "230", "110")
                .Thermistor_250F = (strInput(2) = "1")
                .Thermistor_193F = (strInput(3) = "1")
                .Thermistor_TopCap = (strInput(4) = "1")
                .Injection = IIf(strInput(5) = "1", "ON", "OFF")
                .CompressorStatus = IIf(strInput(6) = "1", "ON", "OFF")
                .DemandInput = IIf(strInput(7) = "1", "PRESENT", "NOT PRESENT")

                If strOutput(6) & strOutput(7) = "01" Then
                    .RelayStatus = "CLOSED"
                ElseIf strOutput(6) & strOutput(7) = "00" Then
                    .RelayStatus = "OPEN"
                ElseIf strOutput(6) & strOutput(7) = "11" Then
                    .RelayStatus = "UNKNOWN"
                Else
                    .RelayStatus = "N/A"
                End If

                .Trip = IIf(strSystem(7) = "1", "YES", "NO")
                .LockOut = IIf(strSystem(4) = "1", "YES", "NO")

                WarningStr = ""
                If strWarning(2) = "1" Then
                    WarningStr &= " DLT Open Sensor Warning" & vbNewLine
                End If
                If strWarning(1) = "1" Then
                    WarningStr &= " DLT Short Sensor Warning" & vbNewLine
                End If
                .Warning = WarningStr

                .ActiveAlarm = GetAlarmAndAlert(Val(DataReceived(12)))
                .AlertBeingDisplayed = GetAlarmAndAlert(Val(DataReceived(13)))

                .ModuleVoltage = ConvertHisHex2Dec(14, 15, DataReceived) / 100
                .CurrentCT1 = ConvertHisHex2Dec(16, 17, DataReceived) / 100
                .CurrentCT2 = ConvertHisHex2Dec(18, 19, DataReceived) / 100
                .CurrentLRA = ConvertHisHex2Dec(20, 21, DataReceived) / 100
                .RMS = ConvertHisHex2Dec(22, 23, DataReceived) / 100
                .TempDLT = (ConvertHisHex2Dec(24, 25, DataReceived) / 100) - 70
                .DeviceID = DataReceived(0)
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the device's own P510_Config with the four identification strings (zero bytes are
    ''' skipped), then reads and decodes the lockout configuration into the same object.
    ''' </summary>
    Public Sub DeviceToStructureConfigIdP510(ByVal DataReceived As Array, ByVal Index As Integer)
        Try
            If DataReceived.Length < 61 Then
                Exit Sub
            End If
            Dim P510Config As clsP510_Config = lstCoreP510Device(Index).P510_Config
            With P510Config
                .ModelNumber = AsciiField(DataReceived, 8, 24)
                .SerialNumber = AsciiField(DataReceived, 26, 35)
                .ModulePartNumber = AsciiField(DataReceived, 37, 47)
                .ModuleSerialNumber = AsciiField(DataReceived, 49, 60)
                .DeviceID = DataReceived(0)
            End With

            If objP510Comm.P510_Module_Lockout_Config_Read(Tx_ConfigFunction, Err_FunctionConfig_Msg) = 0 Then
                Rx_ConfigFunction = objP510Comm.OutData
                DeviceToStructure_Module_Lockout_ConfigIdP510(objP510Comm.OutData, P510Config, Index)
            Else
                Rx_ConfigFunction = Nothing
            End If
            Make_Tx_frame(Tx_ConfigFunction)
            Make_Rx_Frame(Rx_ConfigFunction, Err_FunctionConfig_Msg)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Function AsciiField(ByVal DataReceived As Array, ByVal iFirst As Integer, ByVal iLast As Integer) As String
        Dim strField As String = ""
        For i As Integer = iFirst To iLast
            If DataReceived(i) <> 0 Then
                strField &= Chr(DataReceived(i))
            End If
        Next
        Return strField
    End Function

    ''' <summary>
    ''' Decodes a lockout configuration reply into _P510Config (the caller's object; the poll passes
    ''' the device's own). A protection whose enable bit is clear shows "0".
    ''' </summary>
    Public Sub DeviceToStructure_Module_Lockout_ConfigIdP510(ByVal DataReceived As Array, ByRef _P510Config As clsP510_Config, Optional ByVal Index As Integer = 0)
        Dim strFlag As String
        Try
            If DataReceived.Length < 24 Then
                Exit Sub
            End If
            strFlag = New String(Bin(DataReceived(8)).ToCharArray())
            With _P510Config
                .DLTTripPoint = FormatNumber((ConvertHisHex2Dec(10, 11, DataReceived) / 100) - 70, 1)
                .DLTResetTime = FormatNumber((ConvertHisHex2Dec(12, 13, DataReceived) / 100) - 70, 1)
                .DLTWaitTime = Val(DataReceived(14))
                .ShortCycling = DataReceived(16) * 2
                .LowVoltageTripSetPoint = ConvertHisHex2Dec(20, 21, DataReceived)
                .OpenCircuitWarningDelayTime = DataReceived(22) * 2

                .EnableHighDischargeTemperatureForP510 = (strFlag(7) = "1")
                .HighDischargeLineTemp = IIf(strFlag(7) = "1", DataReceived(15), 0)
                .EnableLockedRotorForP510 = (strFlag(4) = "1")
                .LockOutonLockRotor = IIf(strFlag(4) = "1", DataReceived(17), 0)
                .EnableMissingPhaseForP510 = (strFlag(2) = "1")
                .MissingPhase = IIf(strFlag(2) = "1", DataReceived(18), 0)
                .EnableReversePhaseForP510 = (strFlag(1) = "1")
                .ReversePhase = IIf(strFlag(1) = "1", DataReceived(19), 0)
                .DeviceID = DataReceived(0)
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub DeviceToStructureHistoryP510(ByVal DataReceived As Array, ByVal Index As Integer)
        Try
            If DataReceived.Length < 124 Then
                Exit Sub
            End If
            With lstCoreP510Device(Index).P510_History
                ReDim Preserve .RecentAlarm(10)
                For i As Integer = 1 To 10
                    .RecentAlarm(i) = DataReceived(8 + i)
                Next
                .TotalCompRunTime = ConvertHisHex2Dec(19, 20, DataReceived, 21) / 10
                .TotalCompStarts = ConvertHisHex2Dec(22, 23, DataReceived, 24)
                .Trip = DataReceived(28)
                .TotTrip = ConvertHisHex2Dec(29, 30, DataReceived, 31)
                For i As Integer = 1 To 16
                    .ArrCode1To16(i) = DataReceived(28 + 4 * i)
                    .ArrTotCode1To16(i) = ConvertHisHex2Dec(29 + 4 * i, 30 + 4 * i, DataReceived, 31 + 4 * i)
                Next
                For i As Integer = 1 To 7
                    .SevenDayCompStarts(i) = ConvertHisHex2Dec(94 + 2 * i, 95 + 2 * i, DataReceived)
                    .SevenDayCompRun(i) = ConvertHisHex2Dec(108 + 2 * i, 109 + 2 * i, DataReceived) / 10
                Next
                .DeviceID = DataReceived(0)
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Diagnostic reply, as the CPA's: 16-bit fields from byte 8, line frequency at 10, the DIP
    ''' switch bytes at 17 and 18.
    ''' </summary>
    Public Sub DeviceToStructureDiagnosticP510(ByVal DataReceived As Array, ByVal Index As Integer)
        Try
            If DataReceived.Length < 75 Then
                Exit Sub
            End If
            With lstCoreP510Device(Index).P510_DebugInfo
                .DLTRawReading = ConvertHisHex2Dec(8, 9, DataReceived)
                .LineFrequency = DataReceived(10)
                .PilotVoltage = ConvertHisHex2Dec(11, 12, DataReceived) / 100
                .CT1Current = ConvertHisHex2Dec(13, 14, DataReceived)
                .CT3Current = ConvertHisHex2Dec(15, 16, DataReceived)
                .LogicBoardDipSwitch = CInt(DataReceived(17))
                .CommBoardDipSwitch = CInt(DataReceived(18))
                .UnknownReset = ConvertHisHex2Dec(23, 24, DataReceived)
                .MCLRReset = ConvertHisHex2Dec(25, 26, DataReceived)
                .BORReset = ConvertHisHex2Dec(27, 28, DataReceived)
                .RIReset = ConvertHisHex2Dec(29, 30, DataReceived)
                .WDTReset = ConvertHisHex2Dec(31, 32, DataReceived)
                .StackOverFlowReset = ConvertHisHex2Dec(33, 34, DataReceived)
                .StackUnderFlowReset = ConvertHisHex2Dec(35, 36, DataReceived)
                .CRCErrors = ConvertHisHex2Dec(37, 38, DataReceived)
                .FramingErrors = ConvertHisHex2Dec(39, 40, DataReceived)
                .OverrunErrors = ConvertHisHex2Dec(41, 42, DataReceived)
                .Spare = ConvertHisHex2Dec(43, 44, DataReceived)
                .DeviceID = DataReceived(0)
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Product name from the regular id reply (bytes 10-13); division, product code and firmware
    ''' from the basic id reply, which this sends.
    ''' </summary>
    Public Sub DeviceToStructureDeviceInfoP510(ByVal bytdata As Array, ByVal Index As Integer)
        If bytdata.Length < 14 Then
            Exit Sub
        End If
        With lstCoreP510Device(Index).P510_Device
            .ProductName = Chr(bytdata(10)) & Chr(bytdata(11)) & Chr(bytdata(12)) & Chr(bytdata(13))
            objP510Comm.P510_DeviceID_Basic("")
            bytdata = objP510Comm.OutData
            If bytdata.Length < 34 Then
                Exit Sub
            End If
            .DivisionName = Chr(bytdata(10)) & Chr(bytdata(11)) & Chr(bytdata(12))
            .ProductCode = Chr(bytdata(16)) & Chr(bytdata(17)) & Chr(bytdata(18)) & Chr(bytdata(19)) & Chr(bytdata(20)) & Chr(bytdata(21)) & Chr(bytdata(22)) & Chr(bytdata(23))
            .FirmwareVersion = Chr(bytdata(27)) & Chr(bytdata(28)) & Chr(bytdata(29)) & Chr(bytdata(30)) & Chr(bytdata(31)) & Chr(bytdata(32)) & Chr(bytdata(33))
            .DeviceID = bytdata(0)
        End With
    End Sub

    ''' <summary>
    ''' Joins two or three bytes, high byte first. Any failure gives 0.
    ''' </summary>
    Private Function ConvertHisHex2Dec(ByVal intInd1 As Integer, ByVal intInd2 As Integer, ByVal bytArray As Array, Optional ByVal intInd3 As Integer = -1) As Integer
        Try
            Dim iVal As Integer = (CInt(bytArray(intInd1)) << 8) Or CInt(bytArray(intInd2))
            If intInd3 <> -1 Then
                iVal = (iVal << 8) Or CInt(bytArray(intInd3))
            End If
            Return iVal
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The alarm and alert texts are the part's own table in clsP510_StandardModbus.
    ''' </summary>
    Public Function GetAlarmAndAlert(ByVal iCode As Integer) As String
        Return New clsP510_StandardModbus().GetAlarmAndAlert(iCode)
    End Function
#End Region

#Region "Convert structure values to device"
    ''' <summary>
    ''' Writes the four identification strings as ASCII into InData (the config frame last read),
    ''' each zero-filled to the end of its field: model 8-24, serial 26-35, module part 37-47, module
    ''' serial 49-60. Longer text is cut at the end of its field.
    ''' </summary>
    Public Sub Structure_ConfigIdP510_ToDevice(ByVal objP510Config As clsP510_Config)
        Try
            PutAsciiField(objP510Config.ModelNumber & "", 8, 24)
            PutAsciiField(objP510Config.SerialNumber & "", 26, 35)
            PutAsciiField(objP510Config.ModulePartNumber & "", 37, 47)
            PutAsciiField(objP510Config.ModuleSerialNumber & "", 49, 60)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub PutAsciiField(ByVal strValue As String, ByVal iFirst As Integer, ByVal iLast As Integer)
        strValue = strValue.Trim
        For i As Integer = iFirst To iLast
            If i - iFirst < strValue.Length Then
                InData(i) = Asc(strValue.Chars(i - iFirst))
            Else
                InData(i) = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Packs the lockout settings into Indata1 (the lockout frame last read, flags already in byte
    ''' 8) and returns it, or Nothing when a value does not fit. A field that is Nothing keeps the
    ''' byte read from the module. Temperatures go as (F + 70) * 100; the short cycling and open
    ''' circuit values are passed already halved. Byte 23 (the command) is left to the caller.
    ''' </summary>
    Public Function Structure_ConfigId_Module_LockoutP510_ToDevice(ByVal Indata1 As Byte(), ByRef objP510Config As clsP510_Config) As Byte()
        Dim intValue As Integer
        Try
            With objP510Config
                If .DLTTripPoint <> Nothing Then
                    intValue = (CDbl(.DLTTripPoint) + 70) * 100
                    Indata1(10) = intValue >> 8
                    Indata1(11) = intValue And &HFF
                End If
                If .DLTResetTime <> Nothing Then
                    intValue = (CDbl(.DLTResetTime) + 70) * 100
                    Indata1(12) = intValue >> 8
                    Indata1(13) = intValue And &HFF
                End If
                If .DLTWaitTime <> Nothing Then
                    Indata1(14) = CByte(.DLTWaitTime)
                End If
                If .HighDischargeLineTemp <> Nothing Then
                    Indata1(15) = CByte(.HighDischargeLineTemp)
                End If
                If .ShortCycling <> Nothing Then
                    Indata1(16) = CByte(.ShortCycling)
                End If
                If .LockOutonLockRotor <> Nothing Then
                    Indata1(17) = CByte(IIf(.LockOutonLockRotor = "DISABLED", 0, .LockOutonLockRotor))
                End If
                If .MissingPhase <> Nothing Then
                    Indata1(18) = CByte(.MissingPhase)
                End If
                If .ReversePhase <> Nothing Then
                    Indata1(19) = CByte(.ReversePhase)
                End If
                If .LowVoltageTripSetPoint <> Nothing Then
                    intValue = CDbl(.LowVoltageTripSetPoint)
                    Indata1(20) = intValue >> 8
                    Indata1(21) = intValue And &HFF
                End If
                If .OpenCircuitWarningDelayTime <> Nothing Then
                    Indata1(22) = CByte(.OpenCircuitWarningDelayTime)
                End If
            End With
            Return Indata1
        Catch ex As Exception
            LogError(ex)
            Return Nothing
        End Try
    End Function
#End Region

End Class
