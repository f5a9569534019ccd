' Decodes an R1011 configuration reply into the device's clsR1011_Config, reads and maps device
' data, and builds the Modbus frames that write identity strings to the device.
' ReadConfig_AssetInfo_StandardModbus_R1011 sends a function-3 read through objR1011Comm and
' leaves the reply in OutData. DeviceToStructure_ConfigInformation_R1011_3 scales fixed byte pairs
' of a reply array into strings and flags, and stores them on the device chosen by index. The
' StructureToDevice string builders each fill the shared InData buffer with a function-16 frame,
' so a caller must send one frame before building the next.
Imports ECTSerialPortComm
Imports ErrorHandler.clsErrorHandler

Partial Public Class clsR1011_StandardModbus

    ''' <summary>
    ''' iIndex selects the entry of lstCoreR1011Device to update, and _Outdata is the raw reply,
    ''' read at fixed offsets up to index 193. Values are stored as strings, so the scaling chosen
    ''' here decides the text the configuration holds.
    ''' </summary>
    Public Function DeviceToStructure_ConfigInformation_R1011_3(ByVal iIndex As Byte, ByVal _Outdata As Array) As Boolean
        Dim f, g, h, i, k, l, m, n, QCRM As Boolean
        Dim TempDouble As Double
        Dim t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, TempSingle, EXVManualControlPosition As String
        Dim bin1, bin2 As String
        Dim Config_Asset As clsR1011_Config

        Try

            If iIndex < 0 Then
                Return False
            End If
            ' The highest offset read is 193, so a shorter array is turned away before any index
            ' could fail.
            If _Outdata.Length < 194 Then
                Return False
            End If


            TempDouble = 0.0
            ' Only 0 or 1 set the flag; any other byte leaves f at its default False, which also
            ' makes the manual position below fall back to "0".
            If _Outdata(1) = 0 Then
                f = False
            ElseIf _Outdata(1) = 1 Then
                f = True
            End If

            If f = True Then
                TempDouble = Convert2BytesToInt(_Outdata(2), _Outdata(3))
                EXVManualControlPosition = CStr(TempDouble)
            Else
                EXVManualControlPosition = CStr(0)
            End If

            ' The three PID coefficients carry two implied decimals, for example a raw 150 becomes
            ' 1.50 and is stored as "1.50".
            TempDouble = Convert2BytesToInt(_Outdata(4), _Outdata(5)) / 100
            t1 = Format(TempDouble, "0.00")
            TempDouble = Convert2BytesToInt(_Outdata(6), _Outdata(7)) / 100
            t2 = Format(TempDouble, "0.00")
            TempDouble = Convert2BytesToInt(_Outdata(8), _Outdata(9)) / 100
            t3 = Format(TempDouble, "0.00")
            TempDouble = Convert2BytesToInt(_Outdata(10), _Outdata(11))
            t18 = CStr(TempDouble)

            ' Temperatures are stored as hundredths offset by 70: a raw 9500 gives 9500/100 - 70 =
            ' 25, formatted here as "25.00".
            TempDouble = (Convert2BytesToInt(_Outdata(14), _Outdata(15)) / 100) - 70
            TempSingle = Format(TempDouble, "0.00")

            ' On and off times carry one implied decimal, so a raw 35 becomes "3.5".
            TempDouble = Convert2BytesToInt(_Outdata(20), _Outdata(21)) / 10
            t9 = CStr(TempDouble)
            TempDouble = Convert2BytesToInt(_Outdata(22), _Outdata(23)) / 10
            t8 = CStr(TempDouble)

            ' These use the same offset of 70 as the setpoint but go through CStr rather than
            ' Format, so a raw 9500 is stored as "25", not "25.00".
            TempDouble = (Convert2BytesToInt(_Outdata(30), _Outdata(31)) / 100) - 70
            t5 = CStr(TempDouble)
            TempDouble = (Convert2BytesToInt(_Outdata(32), _Outdata(33)) / 100) - 70
            t4 = CStr(TempDouble)

            TempDouble = Convert2BytesToInt(_Outdata(36), _Outdata(37))
            t12 = CStr(TempDouble)

            TempDouble = Convert2BytesToInt(_Outdata(38), _Outdata(39))
            t10 = CStr(TempDouble)
            TempDouble = Convert2BytesToInt(_Outdata(40), _Outdata(41)) / 100
            t16 = CStr(TempDouble)
            TempDouble = Convert2BytesToInt(_Outdata(72), _Outdata(73))
            t6 = CStr(TempDouble)
            ' Bin turns byte 125 into a string that is indexed by character position. Positions 7,
            ' 4, 2 and 1 feed the high-discharge, locked-rotor, missing-phase and reverse-phase
            ' enables. Any character other than "0" counts as enabled.
            bin1 = Bin(_Outdata(125))

            If CStr(bin1(7)) = "0" Then
                g = False
            Else
                g = True
            End If
            If CStr(bin1(4)) = "0" Then
                h = False
            Else
                h = True
            End If
            If CStr(bin1(2)) = "0" Then
                i = False
            Else
                i = True
            End If
            If CStr(bin1(1)) = "0" Then
                k = False
            Else
                k = True
            End If

            TempDouble = Convert2BytesToInt(_Outdata(128), _Outdata(129))
            t7 = CStr(TempDouble)
            TempDouble = Convert2BytesToInt(_Outdata(132), _Outdata(133))
            t14 = CStr(TempDouble)
            TempDouble = Convert2BytesToInt(_Outdata(134), _Outdata(135))
            t11 = CStr(TempDouble)
            TempDouble = Convert2BytesToInt(_Outdata(136), _Outdata(137))
            t17 = CStr(TempDouble)


            bin2 = Bin(_Outdata(181))
            If CStr(bin2(7)) = "0" Then
                l = False
            Else
                l = True
            End If

            If CStr(bin2(6)) = "0" Then
                m = False
            Else
                m = True
            End If

            If CStr(bin2(5)) = "0" Then
                n = False
            Else
                n = True
            End If

            If CStr(bin2(4)) = "0" Then
                QCRM = False
            Else
                QCRM = True
            End If

            TempDouble = Convert2BytesToInt(_Outdata(188), _Outdata(189))
            t15 = CStr(TempDouble)
            TempDouble = Convert2BytesToInt(_Outdata(192), _Outdata(193))
            t13 = CStr(TempDouble)

            ' An iIndex past the end of the list throws here, and the Catch logs it and returns
            ' False.
            Config_Asset = lstCoreR1011Device(iIndex).R1011_Config
            With Config_Asset
                .DLTWaitTime = t6
                .OpenCircuitWarningDelayTime = t10
                .LowVoltageTripSetPoint = t16
                .ShortCycling = t12
                .DLTTripPoint = t5
                .DLTResetTime = t4
                .MinONTime = t9
                .MinOFFTime = t8
                ' The temperature setpoint and reset fields and their debounce times are not read
                ' from this reply, so they are set to the fixed text "NA".
                .TemperatureSetPoint = "NA"
                .TemperatureResetPoint = "NA"
                .DebounceTimeAboveSetpointBeforeTakingAction = "NA"
                .DebounceTimeCompressorIsBelowResetSetpoint = "NA"
                .ProportionalityCoefficientSet = t1
                .IntegralCoefficientSet = t2
                .DifferentialCoefficientSet = t3
                .PIDSampleTime = t18
                .PIDSetpointValueSet = TempSingle
                ' Stores the control-type flag decoded from byte 1, which also decided whether
                ' bytes 2-3 were used as the manual position.
                .EXVControlType = f
                .EXVPositonForManualControl = EXVManualControlPosition
                .UnloaderPeriod = t13
                .EnableHighDischargeTemperatureForR1011 = g
                .EnableMissingPhaseForR1011 = i
                .EnableLockedRotorForR1011 = h
                .EnableReversePhaseForR1011 = k
                .HighDischargeLineTemp = t7
                .MissingPhase = t11
                .LockOutonLockRotor = t14
                .ReversePhase = t17

            End With


            Config_Asset = Nothing

            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps a device alarm or alert code to its display text. Codes 0 to 16 have fixed labels, with
    ''' 0 meaning "NONE", and any other code gives an empty string.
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
                Case Else
                    Return ""
            End Select
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Sends one function-3 (read holding registers) request and reports success only when a long
    ''' enough reply comes back. ErrorStatus is passed to SendFrame by reference for it to fill.
    ''' </summary>
    Public Function ReadConfig_AssetInfo_StandardModbus_R1011(Optional ByVal ErrorStatus As String = "") As Boolean
        Dim ilength As Integer
        Dim TempArry(7) As Byte


        Try
            ' The result starts as False, so each early Exit Function below reports failure.
            ReadConfig_AssetInfo_StandardModbus_R1011 = False

            ' A closed port fails at once, without building a frame.
            If objR1011Comm.obj_Communication1.COMPORT.IsOpen = False Then
                Exit Function
            End If

            ' InData and OutData are shared buffers; the reply replaces OutData, and callers
            ' decode it afterwards.
            ReDim InData(7)
            ReDim OutData(5)
            ilength = 0
            'Request Config 1 Data

            InData(0) = DeviceAddress
            ' Function code 3 reads holding registers, starting at register 0x0025, which is 37.
            InData(1) = &H3

            InData(2) = &H0
            InData(3) = &H25

            'Registers start with 37

            InData(4) = &H0
            ' Requests 0x0045, which is 69 registers, so the data alone is 138 bytes.
            InData(5) = &H45

            InData(6) = &H0
            ' The last two bytes are left zero; the frame is handed to SendFrame in this form.
            InData(7) = 0


            If objR1011Comm.obj_Communication1.SendFrame(InData, OutData, ErrorStatus, -1) = False Then Exit Function
            ' Only a reply of more than 140 bytes counts as success, enough for the 138 data bytes
            ' plus header.
            If OutData.Length > 140 Then
                ReadConfig_AssetInfo_StandardModbus_R1011 = True
                Exit Function
            End If

            ilength = OutData.Length
            ReadConfig_AssetInfo_StandardModbus_R1011 = False
        Catch Ex As Exception
            LogError(Ex)

        End Try

    End Function
    Public Function StructureToDevice_AssetInfo_StandardModbus_R1011(ByVal objR1011Config As clsR1011_Config) As Boolean

        Try

        Catch Ex As Exception
            LogError(Ex)
            StructureToDevice_AssetInfo_StandardModbus_R1011 = False
        End Try
    End Function


    '*********************************************************************
    '*Function Name      : StructureToDevice_CompressorModelNumber
    '*Function Description: This function builds the frame that writes
    '*CompressorModelNumber to EEPROM in Standard Modbus Protocol
    '*Returns            : True/False
    '**********************************************************************
    Public Function StructureToDevice_CompressorModelNumber(ByVal objR1011Config As clsR1011_Config) As Boolean
        Dim StartAddress, Ic As Integer
        Dim SingleCharacter As Char
        Dim RegisterStartAddress, EvenOddNumber1 As Integer
        Dim EvenOddNumber As Integer

        Try
            ' Function code 16 writes 18 registers from address 37, with a byte count of 36, twice
            ' the register count.
            ReDim InData(44)
            InData(0) = DeviceAddress
            InData(1) = 16
            'Starting address 37

            InData(2) = 0
            InData(3) = 37

            'No of registers 18
            InData(4) = 0
            InData(5) = 18

            'No of bytes 36
            InData(6) = 36

            StartAddress = 0

            ' Each character goes to index 8 + 2*Ic, the low byte of its register; the high byte
            ' at 7 + 2*Ic keeps the zero from ReDim. For example, "AB" puts Asc("A") at 8 and
            ' Asc("B") at 10.
            For Ic = StartAddress To objR1011Config.ModelNumber.Length - 1


                EvenOddNumber = 2 * Ic
                SingleCharacter = CChar(objR1011Config.ModelNumber.ToString.Substring(Ic, 1))
                InData(8 + EvenOddNumber) = Asc(SingleCharacter)
            Next

            ' Registers past the end of the string get a zero low byte, so a shorter name
            ' overwrites stale characters. A string long enough to index past InData throws, and
            ' the Catch returns False.
            For RegisterStartAddress = objR1011Config.ModelNumber.Length To 17
                EvenOddNumber1 = 2 * RegisterStartAddress
                InData(8 + EvenOddNumber1) = 0
            Next
            ' Only InData is built here; the frame is not sent, so the caller must send it before
            ' another builder refills InData.
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function
    '*********************************************************************
    '*Function Name      : StructureToDevice_CompressorSerialNumber
    '*Function Description: This function builds the frame that writes
    '*CompressorSerialNumber to EEPROM in Standard Modbus Protocol
    '*Returns            : True/False
    '**********************************************************************
    Public Function StructureToDevice_CompressorSerialNumber(ByVal objR1011Config As clsR1011_Config) As Boolean
        Dim StartAddress, Ic As Integer
        Dim SingleCharacter As Char
        Dim RegisterStartAddress, EvenOddNumber1 As Integer
        Dim EvenOddNumber As Integer

        Try
            'From first byte to 32nd byte

            ReDim InData(32)
            ' Same layout as the model number, but 12 registers from address 55, with a byte count
            ' of 24.
            InData(0) = DeviceAddress

            'Function Code
            InData(1) = 16

            'Starting address 55
            InData(2) = 0
            InData(3) = 55


            'No of registers 12
            InData(4) = 0
            InData(5) = 12

            'No of bytes 24
            InData(6) = 24

            StartAddress = 0

            ' Characters again go to the low byte of each register at 8 + 2*Ic.
            For Ic = StartAddress To objR1011Config.SerialNumber.Length - 1


                EvenOddNumber = 2 * Ic
                SingleCharacter = CChar(objR1011Config.SerialNumber.ToString.Substring(Ic, 1))
                InData(8 + EvenOddNumber) = Asc(SingleCharacter)

            Next

            ' Zeroes the low bytes of the remaining registers up to the twelfth, which is index
            ' 30.
            For RegisterStartAddress = objR1011Config.SerialNumber.Length To 11
                EvenOddNumber1 = 2 * RegisterStartAddress
                InData(8 + EvenOddNumber1) = 0
            Next

            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function
    '*********************************************************************
    '*Function Name      : StructureToDevice_ModulePartNumber
    '*Function Description: This function builds the frame that writes
    '*ModulePartNumber to EEPROM in Standard Modbus Protocol
    '*Returns            : True/False
    '**********************************************************************
    Public Function StructureToDevice_ModulePartNumber(ByVal objR1011Config As clsR1011_Config) As Boolean
        Dim StartAddress, Ic As Integer
        Dim SingleCharacter As Char
        Dim RegisterStartAddress, EvenOddNumber1 As Integer
        Dim EvenOddNumber As Integer

        Try
            'From first byte to 32nd byte

            ReDim InData(32)
            ' Writes 12 registers starting at address 81, with a byte count of 24.
            InData(0) = DeviceAddress

            'Function Code
            InData(1) = 16

            'Starting address 81
            InData(2) = 0
            InData(3) = 81


            'No of registers 12
            InData(4) = 0
            InData(5) = 12

            'No of bytes 24
            InData(6) = 24

            StartAddress = 0

            ' One character per register, low byte first at index 8.
            For Ic = StartAddress To objR1011Config.ModulePartNumber.Length - 1


                EvenOddNumber = 2 * Ic
                SingleCharacter = CChar(objR1011Config.ModulePartNumber.ToString.Substring(Ic, 1))
                InData(8 + EvenOddNumber) = Asc(SingleCharacter)
            Next

            ' Pads the rest of the 12 registers with zero low bytes.
            For RegisterStartAddress = objR1011Config.ModulePartNumber.Length To 11
                EvenOddNumber1 = 2 * RegisterStartAddress
                InData(8 + EvenOddNumber1) = 0
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function
    '*********************************************************************
    '*Function Name      : StructureToDevice_ModuleSerialNumber
    '*Function Description: This function builds the frame that writes
    '*ModuleSerialNumber to EEPROM in Standard Modbus Protocol
    '*Returns            : True/False
    '**********************************************************************
    Public Function StructureToDevice_ModuleSerialNumber(ByVal objR1011Config As clsR1011_Config) As Boolean
        Dim StartAddress, ic As Integer
        Dim SingleCharacter As Char
        Dim RegisterStartAddress, EvenOddNumber1 As Integer
        Dim EvenOddNumber As Integer

        Try
            ReDim InData(34)
            ' Writes 13 registers starting at address 93, with a byte count of 26, so the buffer
            ' is two bytes longer than the 12-register frames.
            InData(0) = DeviceAddress

            'Function Code
            InData(1) = 16

            'Starting address 93
            InData(2) = 0
            InData(3) = 93


            'No of registers 13
            InData(4) = 0
            InData(5) = 13

            'No of bytes 26
            InData(6) = 26

            StartAddress = 0

            ' Same per-register placement: character ic goes to index 8 + 2*ic.
            For ic = StartAddress To objR1011Config.ModuleSerialNumber.Length - 1


                EvenOddNumber = 2 * ic
                SingleCharacter = CChar(objR1011Config.ModuleSerialNumber.ToString.Substring(ic, 1))
                InData(8 + EvenOddNumber) = Asc(SingleCharacter)
            Next

            ' Pads up to the thirteenth register, whose low byte is index 32.
            For RegisterStartAddress = objR1011Config.ModuleSerialNumber.Length To 12
                EvenOddNumber1 = 2 * RegisterStartAddress
                InData(8 + EvenOddNumber1) = 0
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function
End Class
