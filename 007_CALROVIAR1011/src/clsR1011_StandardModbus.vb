' Decodes one raw status read from an R1011 device into the text and flag fields of that device's
' status record, plus its short-cycle history counter. The caller passes a device index and a
' buffer of at least 188 entries. Fixed offsets are read as single bytes, as bit strings from Bin,
' or as 2- and 4-byte values combined by Convert2BytesToInt and Convert4BytesToInt, often divided
' by 100. Every value is parsed into a local first and written to lstCoreR1011Device(iIndex) only
' after all parsing succeeds, so an exception during parsing leaves the record unchanged. The
' method also sets the class-level CompressorRunStatus_Initial flag, and it logs any exception and
' returns False.
Imports ErrorHandler

Partial Public Class clsR1011_StandardModbus

#Region "FullRead(ReadStatus)Function"
    Public Function DeviceToStructure_StatusInformation(ByVal iIndex As Byte, ByVal _OutData As Array) As Boolean
        '-----------------------------------------------------------------
        ' NAME:     DeviceToStructure_StatusInformation
        ' INPUT:    iIndex - the device index to be checked
        '           _OutData - the full data read from the device
        ' OUTPUT:   Boolean - True if successful or False if failure
        ' ASSUMES:  NIL
        ' WHAT IT DOES: 1. Check the input parameter is valid.
        '               2. Convert out data to the status structure.
        '-----------------------------------------------------------------
        Try
            If iIndex < 0 Then
                'The device index is out of range
                Return False
            End If

            ' The highest offset read is 187, at the end of the short-cycle counter, so 188
            ' entries is the smallest buffer that will not throw on indexing.
            If _OutData.Length < 188 Then
                Return False
            End If

            ' Numeric results pass through the Double fTempResult before CStr, so a value divided
            ' by 100 keeps its fraction, for example 1234 / 100 gives "12.34".
            Dim fTempResult As Double
            Dim iTempResult As Integer
            Dim Alert As String
            Dim ErroneousEEPROM As String
            Dim ErroneousFlash As String
            Dim ErroneousRAM As String
            Dim RelayStatus As String
            Dim CrankCase As String
            Dim CurrentCT1 As String
            Dim CurrentCT2 As String
            Dim RunCap As String
            Dim MinCap As String
            Dim LRA As String
            Dim RMS As String
            Dim EXV As String
            Dim EXVOpenPosition As String
            Dim AnalogInputVolt As String
            Dim AnalogInputValue As String
            Dim AnalogInputSelected As String
            Dim ModuleVoltage As String
            Dim LineFrequency As String
            Dim OperatingVoltage As String
            Dim ERS_193F_status As Boolean
            Dim Thermistor_TopCap As Boolean
            Dim BinaryData As String
            Dim ControlSetting As String
            Dim ExvOpenStatus As String
            Dim ActiveAlarm As String
            Dim TempTopIn, SolenoidWorkStatus, ShortCycleCounters As String
            Dim fAlertCounter_DeviceStart, fAlertCounter_TripOff, fTotalCompRunHour As String
            Dim fTotalCompOnOffCyc, fUnitRunHourForShortCycle, fTotalUnitCycles As String
            Dim fHPCutoutCounters As String
            Dim SerialNumber As String
            Dim iTempBitSet As Integer

            ' Bytes 0-1 hold the alert being displayed and bytes 2-3 the active alarm. Both pass
            ' through GetAlarmAndAlert, so they share one code table.
            Alert = GetAlarmAndAlert(Convert2BytesToInt(_OutData(0), _OutData(1)))
            ActiveAlarm = GetAlarmAndAlert(Convert2BytesToInt(_OutData(2), _OutData(3)))

            ' Only character 0 of the bit string for byte 11 is tested: "0" means stand-alone
            ' control, and any other character means network mode.
            BinaryData = Bin(_OutData(11))
            If BinaryData(0) = "0" Then
                ControlSetting = "Stand Alone"
            Else
                ControlSetting = "Network Mode"
            End If

            ' The module voltage is stored in hundredths, so a raw value of 1200 becomes "12".
            fTempResult = Convert2BytesToInt(_OutData(22), _OutData(23)) / 100
            ModuleVoltage = CStr(fTempResult)

            ' Each of the eight characters of byte 25's bit string is a separate flag, read by
            ' position 0 to 7. Each one maps "0" to the first value and any other character to the
            ' second.
            iTempBitSet = CInt(_OutData(25))
            BinaryData = Bin(iTempBitSet)
            If BinaryData(0) = "0" Then
                LineFrequency = "60"
            Else
                LineFrequency = "50"
            End If
            If BinaryData(1) = "0" Then
                OperatingVoltage = "110"
            Else
                OperatingVoltage = "230"
            End If
            If BinaryData(2) = "0" Then
                SolenoidWorkStatus = "CLOSED"
            Else
                SolenoidWorkStatus = "OPEN"
            End If
            If BinaryData(3) = "0" Then
                ERS_193F_status = False
            Else
                ERS_193F_status = True
            End If
            If BinaryData(4) = "0" Then
                Thermistor_TopCap = False
            Else
                Thermistor_TopCap = True
            End If
            If BinaryData(5) = "0" Then
                RelayStatus = "NOT PRESENT"
            Else
                RelayStatus = "PRESENT"
            End If
            If BinaryData(6) = "0" Then
                CrankCase = "OFF"
            Else
                CrankCase = "ON"
            End If
            If BinaryData(7) = "0" Then
                EXV = "NOT PRESENT"
            Else
                EXV = "PRESENT"
            End If

            ' Only position 7 of byte 31's bit string is used here, and "0" means the EXV reports
            ' OPEN.
            iTempResult = _OutData(31)
            BinaryData = Bin(iTempResult)
            If BinaryData(7) = "0" Then
                ExvOpenStatus = "OPEN"
            Else
                ExvOpenStatus = "CLOSED"
            End If

            ' Bytes 36-37 carry an offset of 70 after the divide by 100, so a raw 9000 gives 90 -
            ' 70 = "20", and any raw value below 7000 gives a negative reading.
            fTempResult = Convert2BytesToInt(_OutData(36), _OutData(37)) / 100 - 70
            TempTopIn = CStr(fTempResult)

            ' LRA, the serial number, the EEPROM, Flash and RAM error counts and the counters
            ' below are stored unscaled, unlike the /100 fields around them.
            fTempResult = Convert2BytesToInt(_OutData(46), _OutData(47))
            LRA = CStr(fTempResult)

            fTempResult = Convert2BytesToInt(_OutData(48), _OutData(49)) / 100
            RMS = CStr(fTempResult)
            fTempResult = Convert2BytesToInt(_OutData(50), _OutData(51)) / 100
            CurrentCT2 = CStr(fTempResult)
            fTempResult = Convert2BytesToInt(_OutData(54), _OutData(55)) / 100
            CurrentCT1 = CStr(fTempResult)

            fTempResult = Convert2BytesToInt(_OutData(56), _OutData(57)) / 100
            AnalogInputVolt = CStr(fTempResult)

            fTempResult = Convert2BytesToInt(_OutData(58), _OutData(59)) / 100
            MinCap = CStr(fTempResult)

            fTempResult = _OutData(69)

            ' Byte 69 is a mode code. Only 0, 1 and 2 have text, and any other value leaves
            ' AnalogInputSelected as an empty string.
            If fTempResult = 0 Then
                AnalogInputSelected = "Not Used"
            ElseIf fTempResult = 1 Then
                AnalogInputSelected = "Used for EXV"
            ElseIf fTempResult = 2 Then
                AnalogInputSelected = "Used for Digital Modulation"
            Else
                AnalogInputSelected = ""
            End If


            fTempResult = Convert2BytesToInt(_OutData(70), _OutData(71))
            EXVOpenPosition = CStr(fTempResult)

            fTempResult = Convert2BytesToInt(_OutData(72), _OutData(73)) / 100
            AnalogInputValue = CStr(fTempResult)

            fTempResult = Convert2BytesToInt(_OutData(74), _OutData(75))
            SerialNumber = CStr(fTempResult)

            fTempResult = Convert2BytesToInt(_OutData(76), _OutData(77))
            ErroneousEEPROM = CStr(fTempResult)

            fTempResult = Convert2BytesToInt(_OutData(78), _OutData(79))
            ErroneousFlash = CStr(fTempResult)

            fTempResult = Convert2BytesToInt(_OutData(88), _OutData(89))
            RunCap = CStr(fTempResult)

            fTempResult = Convert2BytesToInt(_OutData(90), _OutData(91))
            fAlertCounter_DeviceStart = CStr(fTempResult)
            fTempResult = Convert2BytesToInt(_OutData(92), _OutData(93))
            fAlertCounter_TripOff = CStr(fTempResult)


            fTempResult = Convert2BytesToInt(_OutData(94), _OutData(95))
            ErroneousRAM = CStr(fTempResult)
            fTempResult = Convert2BytesToInt(_OutData(96), _OutData(97))
            fTotalCompRunHour = CStr(fTempResult)
            fTempResult = Convert2BytesToInt(_OutData(98), _OutData(99))
            fTotalCompOnOffCyc = CStr(fTempResult)
            fTempResult = Convert2BytesToInt(_OutData(100), _OutData(101))
            fUnitRunHourForShortCycle = CStr(fTempResult)


            ' Bytes 106-109 and 110-113 are combined by Convert4BytesToInt into single counters
            ' rather than read as 2-byte pairs.
            fTempResult = Convert4BytesToInt(_OutData(106), _OutData(107), _OutData(108), _OutData(109))
            fTotalUnitCycles = CStr(fTempResult)


            fTempResult = Convert4BytesToInt(_OutData(110), _OutData(111), _OutData(112), _OutData(113))
            fHPCutoutCounters = CStr(fTempResult)


            ' Bytes 184-187 are the last values read from the buffer and feed the history record,
            ' not the status record.
            fTempResult = Convert4BytesToInt(_OutData(184), _OutData(185), _OutData(186), _OutData(187))
            ShortCycleCounters = CStr(fTempResult)

            ' iIndex must be a valid position in lstCoreR1011Device. Otherwise the indexing
            ' throws, the Catch logs it, and the method returns False.
            With lstCoreR1011Device(iIndex).R1011_Status
                .CompressorStatus = CrankCase
                If .CompressorStatus = "ON" Then
                    ' This class-level flag follows position 6 of byte 25's bit string, through
                    ' CrankCase, and is set on every successful decode.
                    CompressorRunStatus_Initial = True
                Else
                    CompressorRunStatus_Initial = False
                End If

                .DemandInput = EXV
                .Solenoid = SolenoidWorkStatus
                .SolenoidWorkStatus = AnalogInputSelected
                .Warning = "  NA"
                .RelayStatus = ExvOpenStatus
                .TempDLT = TempTopIn
                ' The status fields are filled from the locals as written here: CurrentCT1 takes
                ' the bytes 50-51 value, CurrentCT2 takes bytes 54-55, RMS takes bytes 58-59,
                ' CurrentLRA takes bytes 56-57, and ModuleVoltage takes bytes 48-49.
                .CurrentCT1 = CurrentCT2
                .CurrentCT2 = CurrentCT1
                .RMS = MinCap
                .CurrentLRA = AnalogInputVolt
                .ModuleVoltage = RMS
                .EXVOpenPosition = EXVOpenPosition
                .AnalogInputVoltageValue = AnalogInputValue
                ' MinimumCapacity, CompressorRunningCapacity and CapacityRequestedByAnalogInput
                ' receive the unscaled values from bytes 74-75, 78-79 and 76-77 in that order.
                .MinimumCapacity = SerialNumber
                .CompressorRunningCapacity = ErroneousFlash
                .CapacityRequestedByAnalogInput = ErroneousEEPROM
                .OperatingVoltage = OperatingVoltage
                .LineFrequency = LineFrequency
                .Thermistor_TopCap = Thermistor_TopCap

                .Thermistor_193F = ERS_193F_status

                .AlertBeingDisplayed = CStr(Alert)
                .ActiveAlarm = CStr(ActiveAlarm)
                .NetworkMode = ControlSetting

            End With

            ' The counter text comes from CStr of a Double, so CLng converts it back to a whole
            ' number for the history record.
            lstCoreR1011Device(iIndex).R1011_History.ShortCycleCounters = CLng(ShortCycleCounters)

            Return True

        Catch ex As Exception
            ' Failures from indexing, the conversion helpers or the CLng conversion all end up
            ' here, and the caller sees only False.
            clsErrorHandler.LogError(ex)
            Return False
        End Try
    End Function
#End Region

End Class
