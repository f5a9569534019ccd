' Builds and exchanges Modbus frames that read and write the R1011 configuration registers over
' the serial link in objR1011Comm.obj_Communication1. Every method works on the shared InData and
' OutData byte arrays. The StructureToDevice builders only fill InData with a function-16 (write
' multiple registers) frame taken from a clsR1011_Config, and a Write_Config method then passes
' that InData to SendFrame and checks the reply. Each build must be followed by its write before
' the next build runs, because every builder re-dimensions InData and discards the frame before
' it. The read and reset-write methods build and send their own frames in one call, so they also
' replace any frame waiting in InData.
Imports ECTSerialPortComm

Partial Public Class clsR1011_StandardModbus

#Region "Write Configuration  Information MODBUS Communication from Module 1 "

#Region "Write Configuration Information"

    ''' <summary>
    ''' Sends the frame currently in InData, such as one made by a StructureToDevice builder, and
    ''' hands the sent and received arrays back through the ByRef parameters. A function-16 reply
    ''' echoes the address, function code, start register and register count. So the write counts as
    ''' accepted only when the reply is exactly 8 bytes and its first six bytes equal InData's first
    ''' six; after builder _1 the reply must begin DeviceAddress, 16, 0, 118, 0, 37.
    ''' </summary>
    Public Function Write_Config_Info_StandardModbus_R1011(ByRef TransmittedData() As Byte, ByRef ReceivedData() As Byte) As Boolean
        Dim blnRes As Boolean
        Try
            blnRes = False
            ' The result is judged only from OutData afterwards; any value SendFrame itself
            ' returns is not used here.
            Call objR1011Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)
            ' The ByRef parameters get the arrays InData and OutData refer to after the send even
            ' when the check below fails, so a caller also sees short or wrong replies.
            TransmittedData = InData
            ReceivedData = OutData
            If OutData.Length = 8 Then
                ' The two bytes after the echoed header are not compared.
                If OutData(0) = InData(0) And OutData(1) = InData(1) And OutData(2) = InData(2) And OutData(3) = InData(3) And OutData(4) = InData(4) And OutData(5) = InData(5) Then
                    blnRes = True
                End If
            Else
                blnRes = False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            blnRes = False
        End Try
        Return blnRes
    End Function

#End Region


#Region "Read Configuration  Information in MODBUS Communication from Module 1 "

    ''' <summary>
    ''' Reads 124 holding registers starting at register 120 (function 3). Returns True only when
    ''' the reply is longer than 148 bytes; otherwise, or when the port is closed or an exception is logged, it returns False.
    ''' This replaces InData and OutData, so a frame that was built but not yet written is lost.
    ''' </summary>
    Public Function ReadConfig_ModuleAndLockOutInfo_StandardModbus_R1011(Optional ByVal ErrorStatus As String = "") As Boolean

        Dim blnRes As Boolean
        Dim InData_Temp() As Byte

        Try

            blnRes = False
            ' A closed port leaves at once with the default result, False, without touching InData
            ' or OutData.
            If objR1011Comm.obj_Communication1.COMPORT.IsOpen = False Then Exit Function
            ' ReDim gives an 8-byte request: address, function 3 (read holding registers), start
            ' register 120 as high/low bytes, count 124 as high/low bytes, then two bytes set to
            ' zero.
            ReDim InData(7)
            ' OutData is reset to a 6-byte array first, so if SendFrame leaves it as it is, the
            ' length test below fails and the result is False.
            ReDim OutData(5)
            InData_Temp = New Byte(7) {}
            InData(0) = DeviceAddress
            InData(1) = 3
            InData(2) = 0
            InData(3) = 120
            InData(4) = 0
            InData(5) = 124
            InData(6) = 0
            InData(7) = 0
            ' The caller's ErrorStatus text is passed through, and -1 is given where the write
            ' methods pass NoofRegisters.
            Call objR1011Comm.obj_Communication1.SendFrame(InData, OutData, ErrorStatus, -1)

            ' 124 registers carry 248 data bytes, so a full function-3 reply with address,
            ' function, byte count and two check bytes is 253 bytes; this test accepts any reply
            ' longer than 148 bytes and does not look at its contents.
            If OutData.Length > 148 Then
                blnRes = True
                Return blnRes
            End If
            blnRes = False

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
        ' Reached after a short reply or a logged exception, both of which give False.
        Return blnRes
    End Function

#End Region

#Region "StructureToDevice_Config_StandardModbus_Format"
    '1. ‘82’ – 84 – 85 ‘87
    Public Function StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_R1011_1(ByVal objR1011Config As clsR1011_Config) As Boolean
        ' Builds, but does not send, the frame for registers 118–154 in InData;
        ' Write_Config_Info_StandardModbus_R1011 sends it. Returns False only when an exception is
        ' logged.
        Dim blnRes As Boolean
        Dim strOpenCircuitWarningDelayTimeBinary As String
        Dim strDLTTripPointBinary, strDLTResetTimeBinary As String
        Dim strMinOFFTimeBinary As String
        Dim strMinONTimeBinary As String
        Dim strHexVal As String
        Dim strLowVoltageTripSetPointBinary As String '28/6
        Dim strProportionalityCoefficientSetBinary As String
        Dim strIntegralCoefficientSetBinary As String
        Dim strDifferentialCoefficientSetBinary As String
        Dim strPIDSampleTimeBinary As String
        Dim strPIDSetpointValueSetBinary As String


        Try

            ' ReDim zero-fills an 83-byte frame: 7 header bytes, 74 data bytes for registers
            ' 118–154 (register n at InData(7 + 2 × (n − 118)), high byte first), and two trailing
            ' zero bytes. Registers not assigned below (124, 126–127, 130–132, 135 and 139–153) go
            ' out as zero.
            ReDim InData(82)
            InData(0) = DeviceAddress
            ' Function 16, start 118, count 37, byte count 74 = 37 × 2; these first six bytes are
            ' what the write methods expect to see echoed back.
            InData(1) = 16
            InData(2) = 0
            InData(3) = 118
            InData(4) = 0
            InData(5) = 37
            InData(6) = 74

            With objR1011Config

                ' Register 118 (InData(7), InData(8)) is a flag: 1 when EXVControlType is True,
                ' else 0.
                If .EXVControlType = True Then    'M-5 & M-6
                    InData(8) = 1
                Else
                    InData(8) = 0
                End If

                ' Register 119 carries EXVPositonForManualControl only when EXVControlType is
                ' True; otherwise both bytes are forced to zero and the position is not sent.
                If .EXVControlType = True Then         'M1- M2
                    ' Every 16-bit field is split with Hex and Val. Hex has no leading zeros, so 4
                    ' digits put the first two in the high byte and the last two in the low byte,
                    ' and 3 digits put one digit in the high byte. With 1–2 digits only the low
                    ' byte is set and the high byte keeps the zero from ReDim. Example: 1000 gives
                    ' "3E8", so high 3 and low 232, and 3 × 256 + 232 = 1000. More than four hex
                    ' digits matches no branch, and both bytes stay zero.
                    strHexVal = Hex(.EXVPositonForManualControl)
                    If strHexVal.ToString.Trim.Length = 4 Then
                        InData(9) = Val("&H" & strHexVal.ToString.Trim.Substring(0, 2))
                        InData(10) = Val("&H" & strHexVal.ToString.Trim.Substring(2))
                    ElseIf strHexVal.ToString.Trim.Length = 3 Then
                        InData(9) = Val("&H" & strHexVal.ToString.Trim.Substring(0, 1))
                        InData(10) = Val("&H" & strHexVal.ToString.Trim.Substring(1))
                    ElseIf strHexVal.ToString.Trim.Length <= 2 Then
                        InData(10) = Val("&H" & strHexVal)
                    End If
                Else
                    InData(9) = 0      'M-5 & M-6
                    InData(10) = 0  'M-5 & M-6
                End If

                ' Registers 120–123 take the proportionality, integral and differential
                ' coefficients and PIDSampleTime, in that order, with the same split.
                strProportionalityCoefficientSetBinary = Hex(.ProportionalityCoefficientSet)
                If strProportionalityCoefficientSetBinary.ToString.Trim.Length = 4 Then
                    InData(11) = Val("&H" & strProportionalityCoefficientSetBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(12) = Val("&H" & strProportionalityCoefficientSetBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strProportionalityCoefficientSetBinary.ToString.Trim.Length = 3 Then
                    InData(11) = Val("&H" & strProportionalityCoefficientSetBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(12) = Val("&H" & strProportionalityCoefficientSetBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strProportionalityCoefficientSetBinary.ToString.Trim.Length <= 2 Then
                    InData(12) = Val("&H" & strProportionalityCoefficientSetBinary) 'M-5 & M-6
                End If

                strIntegralCoefficientSetBinary = Hex(.IntegralCoefficientSet)
                If strIntegralCoefficientSetBinary.ToString.Trim.Length = 4 Then
                    InData(13) = Val("&H" & strIntegralCoefficientSetBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(14) = Val("&H" & strIntegralCoefficientSetBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strIntegralCoefficientSetBinary.ToString.Trim.Length = 3 Then
                    InData(13) = Val("&H" & strIntegralCoefficientSetBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(14) = Val("&H" & strIntegralCoefficientSetBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strIntegralCoefficientSetBinary.ToString.Trim.Length <= 2 Then
                    InData(14) = Val("&H" & strIntegralCoefficientSetBinary) 'M-5 & M-6
                End If

                strDifferentialCoefficientSetBinary = Hex(.DifferentialCoefficientSet)
                If strDifferentialCoefficientSetBinary.ToString.Trim.Length = 4 Then
                    InData(15) = Val("&H" & strDifferentialCoefficientSetBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(16) = Val("&H" & strDifferentialCoefficientSetBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strDifferentialCoefficientSetBinary.ToString.Trim.Length = 3 Then
                    InData(15) = Val("&H" & strDifferentialCoefficientSetBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(16) = Val("&H" & strDifferentialCoefficientSetBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strDifferentialCoefficientSetBinary.ToString.Trim.Length <= 2 Then
                    InData(16) = Val("&H" & strDifferentialCoefficientSetBinary)    'M-5 & M-6
                End If

                strPIDSampleTimeBinary = Hex(.PIDSampleTime)
                If strPIDSampleTimeBinary.ToString.Trim.Length = 4 Then
                    InData(17) = Val("&H" & strPIDSampleTimeBinary.ToString.Trim.Substring(0, 2))   'M-5 & M-6
                    InData(18) = Val("&H" & strPIDSampleTimeBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strPIDSampleTimeBinary.ToString.Trim.Length = 3 Then
                    InData(17) = Val("&H" & strPIDSampleTimeBinary.ToString.Trim.Substring(0, 1))   'M-5 & M-6
                    InData(18) = Val("&H" & strPIDSampleTimeBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strPIDSampleTimeBinary.ToString.Trim.Length <= 2 Then
                    InData(18) = Val("&H" & strPIDSampleTimeBinary)    'M-5 & M-6
                End If


                ' PIDSetpointValueSet goes to register 125 (InData(21), InData(22)); register 124
                ' in InData(19), InData(20) is never set and stays zero.
                strPIDSetpointValueSetBinary = Hex(.PIDSetpointValueSet)
                If strPIDSetpointValueSetBinary.ToString.Trim.Length = 4 Then
                    InData(21) = Val("&H" & strPIDSetpointValueSetBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(22) = Val("&H" & strPIDSetpointValueSetBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strPIDSetpointValueSetBinary.ToString.Trim.Length = 3 Then
                    InData(21) = Val("&H" & strPIDSetpointValueSetBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(22) = Val("&H" & strPIDSetpointValueSetBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strPIDSetpointValueSetBinary.ToString.Trim.Length <= 2 Then
                    InData(22) = Val("&H" & strPIDSetpointValueSetBinary) 'M-5 & M-6
                End If

                ' MinONTime and MinOFFTime fill registers 128 and 129; registers 126 and 127
                ' before them stay zero.
                strMinONTimeBinary = Hex(.MinONTime)
                If strMinONTimeBinary.ToString.Trim.Length = 4 Then
                    InData(27) = Val("&H" & strMinONTimeBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(28) = Val("&H" & strMinONTimeBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strMinONTimeBinary.ToString.Trim.Length = 3 Then
                    InData(27) = Val("&H" & strMinONTimeBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(28) = Val("&H" & strMinONTimeBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strMinONTimeBinary.ToString.Trim.Length <= 2 Then
                    InData(28) = Val("&H" & strMinONTimeBinary) 'M-5 & M-6
                End If



                strMinOFFTimeBinary = Hex(.MinOFFTime)
                If strMinOFFTimeBinary.ToString.Trim.Length = 4 Then
                    InData(29) = Val("&H" & strMinOFFTimeBinary.ToString.Trim.Substring(0, 2))
                    InData(30) = Val("&H" & strMinOFFTimeBinary.ToString.Trim.Substring(2))
                ElseIf strMinOFFTimeBinary.ToString.Trim.Length = 3 Then
                    InData(29) = Val("&H" & strMinOFFTimeBinary.ToString.Trim.Substring(0, 1))
                    InData(30) = Val("&H" & strMinOFFTimeBinary.ToString.Trim.Substring(1))
                ElseIf strMinOFFTimeBinary.ToString.Trim.Length <= 2 Then
                    InData(30) = Val("&H" & strMinOFFTimeBinary)
                End If


                ' DLTTripPoint and DLTResetTime go to registers 133 and 134, after the zero
                ' registers 130–132.
                strDLTTripPointBinary = Hex(.DLTTripPoint)
                If strDLTTripPointBinary.ToString.Trim.Length = 4 Then
                    InData(37) = Val("&H" & strDLTTripPointBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(38) = Val("&H" & strDLTTripPointBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strDLTTripPointBinary.ToString.Trim.Length = 3 Then
                    InData(37) = Val("&H" & strDLTTripPointBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(38) = Val("&H" & strDLTTripPointBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strDLTTripPointBinary.ToString.Trim.Length <= 2 Then
                    InData(38) = Val("&H" & strDLTTripPointBinary) 'M-5 & M-6
                End If


                strDLTResetTimeBinary = Hex(.DLTResetTime)
                If strDLTResetTimeBinary.ToString.Trim.Length = 4 Then
                    InData(39) = Val("&H" & strDLTResetTimeBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(40) = Val("&H" & strDLTResetTimeBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strDLTResetTimeBinary.ToString.Trim.Length = 3 Then
                    InData(39) = Val("&H" & strDLTResetTimeBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(40) = Val("&H" & strDLTResetTimeBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strDLTResetTimeBinary.ToString.Trim.Length <= 2 Then
                    InData(40) = Val("&H" & strDLTResetTimeBinary) 'M-5 & M-6
                End If


                ' ShortCycling goes into register 136 through the string named for the
                ' open-circuit delay. That string is fully used here before it is filled again
                ' with OpenCircuitWarningDelayTime for register 137, so the two values do not mix;
                ' register 135 stays zero.
                strOpenCircuitWarningDelayTimeBinary = Hex(.ShortCycling)
                If strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Length = 4 Then
                    InData(43) = Val("&H" & strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(44) = Val("&H" & strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Length = 3 Then
                    InData(43) = Val("&H" & strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(44) = Val("&H" & strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Length <= 2 Then
                    InData(44) = Val("&H" & strOpenCircuitWarningDelayTimeBinary) 'M-5 & M-6
                End If


                strOpenCircuitWarningDelayTimeBinary = Hex(.OpenCircuitWarningDelayTime)
                If strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Length = 4 Then
                    InData(45) = Val("&H" & strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(46) = Val("&H" & strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Length = 3 Then
                    InData(45) = Val("&H" & strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(46) = Val("&H" & strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strOpenCircuitWarningDelayTimeBinary.ToString.Trim.Length <= 2 Then
                    InData(46) = Val("&H" & strOpenCircuitWarningDelayTimeBinary) 'M-5& M-6
                End If

                ' LowVoltageTripSetPoint fills register 138, the last one set before the zero
                ' block 139–153.
                strLowVoltageTripSetPointBinary = Hex(.LowVoltageTripSetPoint) '28/6
                If strLowVoltageTripSetPointBinary.ToString.Trim.Length = 4 Then
                    InData(47) = Val("&H" & strLowVoltageTripSetPointBinary.ToString.Trim.Substring(0, 2)) '28/6
                    InData(48) = Val("&H" & strLowVoltageTripSetPointBinary.ToString.Trim.Substring(2)) '28/6
                ElseIf strLowVoltageTripSetPointBinary.ToString.Trim.Length = 3 Then
                    InData(47) = Val("&H" & strLowVoltageTripSetPointBinary.ToString.Trim.Substring(0, 1)) '28/6
                    InData(48) = Val("&H" & strLowVoltageTripSetPointBinary.ToString.Trim.Substring(1)) '28/6
                ElseIf strLowVoltageTripSetPointBinary.ToString.Trim.Length <= 2 Then
                    InData(48) = Val("&H" & strLowVoltageTripSetPointBinary) '28/6
                End If


                ' DLTWaitTime goes to register 154 (InData(79), InData(80)), the last of the 37
                ' registers; strHexVal is reused here because the EXV position has already been
                ' stored.
                strHexVal = Hex(.DLTWaitTime)
                If strHexVal.ToString.Trim.Length = 4 Then
                    InData(79) = Val("&H" & strHexVal.ToString.Trim.Substring(0, 2))
                    InData(80) = Val("&H" & strHexVal.ToString.Trim.Substring(2))
                ElseIf strHexVal.ToString.Trim.Length = 3 Then
                    InData(79) = Val("&H" & strHexVal.ToString.Trim.Substring(0, 1))
                    InData(80) = Val("&H" & strHexVal.ToString.Trim.Substring(1))
                ElseIf strHexVal.ToString.Trim.Length <= 2 Then
                    InData(80) = Val("&H" & strHexVal)
                End If

                ' Reaching here means no exception occurred. A value that matched no branch still
                ' gives True, with its two bytes left at zero.
                blnRes = True
            End With

        Catch ex As Exception
            ' An exception leaves InData partly filled, with later fields still zero; the False
            ' result is the only sign of this.
            ErrorHandler.clsErrorHandler.LogError(ex)
            blnRes = False

        End Try
        Return blnRes

    End Function

    ''' <summary>
    ''' Builds, without sending, the function-16 frame for registers 180–186 in InData from the
    ''' lockout enables and limits of objR1011Config. A write method must send it before another
    ''' builder runs. Returns False only when an exception is logged.
    ''' </summary>
    Public Function StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_R1011_2(ByVal objR1011Config As clsR1011_Config) As Boolean
        Dim blnRes As Boolean
        Dim bytResetVal As Byte
        Dim strHighDischargeTempBinary As String
        Dim strss As String
        Dim strLockOutonLockotorBinary As String
        Dim strMissingPhaseBinary As String
        Dim strReversePhaseBinary As String
        Try

            ' 23 bytes: 7 header bytes, 14 data bytes for 7 registers from 180 (register n at
            ' InData(7 + 2 × (n − 180))), and two trailing zero bytes. Registers 181 and 183 are
            ' never set and go out as zero.
            ReDim InData(22)
            InData(0) = DeviceAddress
            InData(1) = 16
            InData(2) = 0
            InData(3) = 180
            InData(4) = 0
            InData(5) = 7
            InData(6) = 14

            With objR1011Config


                Dim strTempDischargeHighTempBinary As String
                Dim strTempDischargeLowTempBinary As String
                Dim strEnableLockedRotorBinary As String
                Dim strEnableMissingPhaseBinary As String
                Dim strEnableReversePhaseBinary As String
                Dim strspare As String


                ' Only three enables come from the configuration; the low-temperature, spare and
                ' reverse-phase positions of the bit string are fixed at 0.
                If .EnableHighDischargeTemperatureForR1011 = True Then
                    strTempDischargeHighTempBinary = "1"
                Else
                    strTempDischargeHighTempBinary = "0"
                End If

                strTempDischargeLowTempBinary = "0"
                strspare = "0"

                If .EnableLockedRotorForR1011 = True Then
                    strEnableLockedRotorBinary = "1"
                Else
                    strEnableLockedRotorBinary = "0"
                End If


                strEnableReversePhaseBinary = "0"

                If .EnableMissingPhaseForR1011 = True Then
                    strEnableMissingPhaseBinary = "1"
                Else
                    strEnableMissingPhaseBinary = "0"
                End If


                ' strss is always 1, and strEnableReversePhaseBinary fills two positions of the
                ' string, both 0.
                strss = "1"
                strEnableReversePhaseBinary = "0"

                ' Characters join left to right as reverse phase, strss, missing phase, reverse
                ' phase, locked rotor, spare, low temp, high discharge temp. With all three
                ' enables True the string is "01101001", and with all False it is "01000000".
                ' Bin2Dec turns this string into the byte.
                bytResetVal = Bin2Dec(strEnableReversePhaseBinary & strss & strEnableMissingPhaseBinary & strEnableReversePhaseBinary & strEnableLockedRotorBinary & strspare & strTempDischargeLowTempBinary & strTempDischargeHighTempBinary)

                ' Register 180 carries that byte in its low half; the high byte is 0.
                InData(7) = 0
                InData(8) = bytResetVal


                ' HighDischargeLineTemp fills register 182, split into bytes as in the first
                ' builder.
                strHighDischargeTempBinary = Hex(.HighDischargeLineTemp)
                If strHighDischargeTempBinary.ToString.Trim.Length = 4 Then
                    InData(11) = Val("&H" & strHighDischargeTempBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(12) = Val("&H" & strHighDischargeTempBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strHighDischargeTempBinary.ToString.Trim.Length = 3 Then
                    InData(11) = Val("&H" & strHighDischargeTempBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(12) = Val("&H" & strHighDischargeTempBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strHighDischargeTempBinary.ToString.Trim.Length <= 2 Then
                    InData(12) = Val("&H" & strHighDischargeTempBinary) 'M-5 & M-6
                End If

                ' LockOutonLockRotor, MissingPhase and ReversePhase fill registers 184, 185 and
                ' 186.
                strLockOutonLockotorBinary = Hex(.LockOutonLockRotor)
                If strLockOutonLockotorBinary.ToString.Trim.Length = 4 Then
                    InData(15) = Val("&H" & strLockOutonLockotorBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(16) = Val("&H" & strLockOutonLockotorBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strLockOutonLockotorBinary.ToString.Trim.Length = 3 Then
                    InData(15) = Val("&H" & strLockOutonLockotorBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(16) = Val("&H" & strLockOutonLockotorBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strLockOutonLockotorBinary.ToString.Trim.Length <= 2 Then
                    InData(16) = Val("&H" & strLockOutonLockotorBinary) 'M-5 & M-6
                End If

                strMissingPhaseBinary = Hex(.MissingPhase)
                If strMissingPhaseBinary.ToString.Trim.Length = 4 Then
                    InData(17) = Val("&H" & strMissingPhaseBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(18) = Val("&H" & strMissingPhaseBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strMissingPhaseBinary.ToString.Trim.Length = 3 Then
                    InData(17) = Val("&H" & strMissingPhaseBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(18) = Val("&H" & strMissingPhaseBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strMissingPhaseBinary.ToString.Trim.Length <= 2 Then
                    InData(18) = Val("&H" & strMissingPhaseBinary) 'M-5 & M-6
                End If

                strReversePhaseBinary = Hex(.ReversePhase)
                If strReversePhaseBinary.ToString.Trim.Length = 4 Then
                    InData(19) = Val("&H" & strReversePhaseBinary.ToString.Trim.Substring(0, 2)) 'M-5 & M-6
                    InData(20) = Val("&H" & strReversePhaseBinary.ToString.Trim.Substring(2)) 'M-5 & M-6
                ElseIf strReversePhaseBinary.ToString.Trim.Length = 3 Then
                    InData(19) = Val("&H" & strReversePhaseBinary.ToString.Trim.Substring(0, 1)) 'M-5 & M-6
                    InData(20) = Val("&H" & strReversePhaseBinary.ToString.Trim.Substring(1)) 'M-5 & M-6
                ElseIf strReversePhaseBinary.ToString.Trim.Length <= 2 Then
                    InData(20) = Val("&H" & strReversePhaseBinary) 'M-5 & M-6
                End If

                blnRes = True
            End With

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            blnRes = False

        End Try
        Return blnRes

    End Function

    ''' <summary>
    ''' Builds, without sending, a one-register function-16 frame that writes UnloaderPeriod;
    ''' returns False only on a logged exception.
    ''' </summary>
    Public Function StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_R1011_3(ByVal objR1011Config As clsR1011_Config) As Boolean
        Dim blnRes As Boolean
        Dim strUnloaderPeriodBinary As String
        Try

            ' 11 bytes: header for start 214, count 1, byte count 2, the value in InData(7) and
            ' InData(8), then two trailing zero bytes.
            ReDim InData(10)
            InData(0) = DeviceAddress
            InData(1) = 16
            InData(2) = 0
            InData(3) = 214
            InData(4) = 0
            InData(5) = 1
            InData(6) = 2

            With objR1011Config


                ' UnloaderPeriod, sent as register 214.
                strUnloaderPeriodBinary = Hex(.UnloaderPeriod)
                ' Same Hex split as the other builders: 300 gives "12C", so high byte 1 and low
                ' byte 44 (1 × 256 + 44 = 300).
                If strUnloaderPeriodBinary.ToString.Trim.Length = 4 Then
                    InData(7) = Val("&H" & strUnloaderPeriodBinary.ToString.Trim.Substring(0, 2))
                    InData(8) = Val("&H" & strUnloaderPeriodBinary.ToString.Trim.Substring(2))
                ElseIf strUnloaderPeriodBinary.ToString.Trim.Length = 3 Then
                    InData(7) = Val("&H" & strUnloaderPeriodBinary.ToString.Trim.Substring(0, 1))
                    InData(8) = Val("&H" & strUnloaderPeriodBinary.ToString.Trim.Substring(1))
                ElseIf strUnloaderPeriodBinary.ToString.Trim.Length <= 2 Then
                    InData(8) = Val("&H" & strUnloaderPeriodBinary)
                End If


                blnRes = True
            End With

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            blnRes = False

        End Try
        Return blnRes

    End Function

#End Region

#Region "Write Configuration Information"

    ''' <summary>
    ''' Runs the same send-and-echo check as Write_Config_Info_StandardModbus_R1011 on whatever
    ''' frame InData holds, so each builder can be followed by either method.
    ''' </summary>
    Public Function Write_Config_ModuleAndLockOutInfo_StandardModbus_R1011(ByRef TransmittedData() As Byte, ByRef ReceivedData() As Byte) As Boolean
        Dim blnRes As Boolean
        Try
            blnRes = False
            Call objR1011Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)
            TransmittedData = InData
            ReceivedData = OutData
            ' Only an 8-byte reply that echoes InData's first six bytes is accepted. Any other
            ' length, including an empty reply, gives False, and an OutData of Nothing raises an
            ' exception that is logged and returns False.
            If OutData.Length = 8 Then
                If OutData(0) = InData(0) And OutData(1) = InData(1) And OutData(2) = InData(2) And OutData(3) = InData(3) And OutData(4) = InData(4) And OutData(5) = InData(5) Then
                    blnRes = True
                End If
            Else
                blnRes = False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            blnRes = False
        End Try
        Return blnRes
    End Function

#End Region

#Region "Write Config Error ResetInfo"

    ''' <summary>
    ''' Builds and sends in one step a function-16 write of WriteVal into the low byte of register
    ''' 230, replacing any frame waiting in InData. Unlike the Write_Config methods it does not hand
    ''' the frames back to the caller.
    ''' </summary>
    Public Function WriteConfig_ResetInfo_StandardModbus_R1011(ByVal WriteVal As Byte) As Boolean
        Dim blnRes As Boolean
        Try
            blnRes = False
            ' A closed port gives False before InData is touched.
            If objR1011Comm.obj_Communication1.COMPORT.IsOpen = False Then Exit Function

            ' 11-byte frame: address, 16, start 230, count 1, byte count 2, high byte 0 and
            ' WriteVal, then two zero bytes; WriteVal 5 sends register 230 = 5.
            ReDim InData(10)
            ReDim OutData(5)
            InData(0) = DeviceAddress
            InData(1) = 16
            InData(2) = 0
            InData(3) = 230
            InData(4) = 0
            InData(5) = 1
            InData(6) = 2
            InData(7) = 0
            InData(8) = WriteVal
            InData(9) = 0
            InData(10) = 0
            Call objR1011Comm.obj_Communication1.SendFrame(InData, OutData, "", NoofRegisters)
            ' Same acceptance rule as the other writes: an 8-byte reply whose first six bytes echo
            ' DeviceAddress, 16, 0, 230, 0, 1.
            If OutData.Length = 8 Then
                If OutData(0) = InData(0) And OutData(1) = InData(1) And OutData(2) = InData(2) And OutData(3) = InData(3) And OutData(4) = InData(4) And OutData(5) = InData(5) Then
                    blnRes = True
                End If
            Else
                blnRes = False
            End If
            ' This return ends the normal path; the final return is reached only after a logged
            ' exception.
            Return blnRes
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
            blnRes = False
        End Try
        Return blnRes
    End Function

#End Region

#End Region

End Class
