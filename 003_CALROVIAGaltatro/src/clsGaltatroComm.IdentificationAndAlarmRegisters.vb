' Decodes raw device response frames into the shared device object and the active-alarm list. Each
' DeviceToStructure_ function takes a whole response buffer, reads payload bytes from index 3
' onward, and passes them to FillByte_ routines. Those routines turn register bytes into model,
' serial, family, firmware version, date and time strings, or into alarm text. For alarm
' registers, each tested bit that is set appends one message to lstActiveAlarms, and digital input
' bits become "ON"/"OFF" values in objCoreGaltatroDevice.lstGaltatroParameters. A
' DeviceToStructure_ function returns True once its decoders finish, and False when it catches and
' logs an exception, such as a frame too short for the indexes it reads. The public helpers
' convert between hexadecimal, binary and decimal text and format byte arrays for the log.
Imports ECTSerialPortComm
Imports ErrorHandler
Partial Public Class clsGaltatroComm
    ''' <summary>
    ''' Only the low byte is expanded. Alarm text is only ever appended to lstActiveAlarms, so
    ''' decoding the same register twice without emptying the list first yields duplicate entries.
    ''' </summary>
    Private Sub FillByte_MiscAlarmRegister(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' The binary string is reversed so that string index n equals bit n, with bit 0 as the
            ' least significant bit. For LowByte = 5: "00000101" becomes "10100000", so RTC alarm
            ' and Probe configuration Error are added.
            Dim strBinByteValue As String = Convert.ToString(LowByte, 2).PadLeft(8, "0"c)
            strBinByteValue = StrReverse(strBinByteValue)

            If (strBinByteValue(0) = "1") Then lstActiveAlarms.Add("RTC alarm")                    'Bit 0: RTC alarm
            If (strBinByteValue(1) = "1") Then lstActiveAlarms.Add("RTF alarm")                 'Bit 1: RTF alarm
            If (strBinByteValue(2) = "1") Then lstActiveAlarms.Add("Probe configuration Error")   'Bit 2 - Probe configuration Error
            If (strBinByteValue(3) = "1") Then lstActiveAlarms.Add("Digital Input configuration Error") 'Bit 3 - Digital Input configuration Error
            If (strBinByteValue(4) = "1") Then lstActiveAlarms.Add("Compressor configuration Error")    'Bit 4 - Compressor configuration Error
            If (strBinByteValue(5) = "1") Then lstActiveAlarms.Add("EVI configuration Error")        'Bit 5 - EVI configuration Error
            ' Bit 7 of the low byte is not tested, so it never produces a message.
            If (strBinByteValue(6) = "1") Then lstActiveAlarms.Add("EEPROM failure Lockout")       'Bit 6 - EEPROM failure Lockout
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same bit-to-text expansion over both bytes. High-byte bits give the "state" messages and
    ''' low-byte bits give the matching "enable" messages, with all eight bits of each byte tested.
    ''' </summary>
    Private Sub FillByte_ResetLockoutAlarmRegister1(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim strBinByteValue As String = Convert.ToString(HighByte, 2).PadLeft(8, "0"c)  'High Byte
            strBinByteValue = StrReverse(strBinByteValue)

            If (strBinByteValue(0) = "1") Then lstActiveAlarms.Add("Reset L20  state bit")                  'Bit 0: Reset L20 state bit
            If (strBinByteValue(1) = "1") Then lstActiveAlarms.Add("Reset L23 state bit")                    'Bit 1 - Reset L23 state bit
            If (strBinByteValue(2) = "1") Then lstActiveAlarms.Add("Reset L24 state bit")                   'Bit 2 - Reset L24 state bit
            If (strBinByteValue(3) = "1") Then lstActiveAlarms.Add("Reset L25 state bit")    'Bit 3 - Reset L25 state bit
            If (strBinByteValue(4) = "1") Then lstActiveAlarms.Add("Reset L26 state bit")    'Bit 4 - Reset L26 state bit
            If (strBinByteValue(5) = "1") Then lstActiveAlarms.Add("Reset L27 state bit")       'Bit 5 - Reset L27 state bit
            If (strBinByteValue(6) = "1") Then lstActiveAlarms.Add("Reset L29 state bit")   'Bit 6 - Reset L29 state bit
            If (strBinByteValue(7) = "1") Then lstActiveAlarms.Add("Reset L40 state bit")        'Bit 7 - Reset L40 state bit

            strBinByteValue = Convert.ToString(LowByte, 2).PadLeft(8, "0"c) 'Low Byte
            strBinByteValue = StrReverse(strBinByteValue)

            If (strBinByteValue(0) = "1") Then lstActiveAlarms.Add("Reset L20 enable bit")  'Bit 0: Reset L20 enable bit
            If (strBinByteValue(1) = "1") Then lstActiveAlarms.Add("Reset L23 enable bit")   'Bit 1 - Reset L23 enable bit
            If (strBinByteValue(2) = "1") Then lstActiveAlarms.Add("Reset L24 enable bit")    'Bit 2 - Reset L24 enable bit
            If (strBinByteValue(3) = "1") Then lstActiveAlarms.Add("Reset L25 enable bit")    'Bit 3 - Reset L25 enable bit
            If (strBinByteValue(4) = "1") Then lstActiveAlarms.Add("Reset L26 enable bit")    'Bit 4 - Reset L26 enable bit
            If (strBinByteValue(5) = "1") Then lstActiveAlarms.Add("Reset L27 enable bit")   'Bit 5 - Reset L27 enable bit
            If (strBinByteValue(6) = "1") Then lstActiveAlarms.Add("Reset L29 enable bit")    'Bit 6 - Reset L29 enable bit
            If (strBinByteValue(7) = "1") Then lstActiveAlarms.Add("Reset L40 enable bit")      'Bit 7 - Reset L40 enable bit

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Only bits 0 to 2 of each byte are tested here; higher bits produce no message.
    ''' </summary>
    Private Sub FillByte_ResetLockoutAlarmRegister2(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim strBinByteValue As String = Convert.ToString(HighByte, 2).PadLeft(8, "0"c)  'High Byte
            strBinByteValue = StrReverse(strBinByteValue)

            If (strBinByteValue(0) = "1") Then lstActiveAlarms.Add("Reset L44 state bit")   'Bit 0: Reset L44 state bit
            If (strBinByteValue(1) = "1") Then lstActiveAlarms.Add("Reset L86 state bit")    'Bit 1 - Reset L86 state bit
            If (strBinByteValue(2) = "1") Then lstActiveAlarms.Add("Reset L22 state bit")   'Bit 2 - Reset L22 state bit
            strBinByteValue = Convert.ToString(LowByte, 2).PadLeft(8, "0"c) 'Low Byte
            strBinByteValue = StrReverse(strBinByteValue)

            If (strBinByteValue(0) = "1") Then lstActiveAlarms.Add("Reset L44 enable bit")  'Bit 0: Reset L44 enable bit
            If (strBinByteValue(1) = "1") Then lstActiveAlarms.Add("Reset L86 enable bit")  'Bit 1 - Reset L86 enable bit
            If (strBinByteValue(2) = "1") Then lstActiveAlarms.Add("Reset L22 enable bit") 'Bit 2 - Reset L22 enable bit


        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Has no declared return type, so it returns Object. The result is fourteen dashes followed by
    ''' the hyphen-separated hex pairs, e.g. {1, 171} gives "--------------01-AB". It serves as a
    ''' log marker.
    ''' </summary>
    Public Function WriteByteArray(ByVal bytes() As Byte)
        Dim strbyteval = "--------------"

        strbyteval += BitConverter.ToString(bytes)
        Return strbyteval
    End Function
    ''' <summary>
    ''' Parses base-16 text into Int64 and returns its decimal text, e.g. "1F" gives "31". Any parse
    ''' failure, including characters outside 0-9/A-F, returns Nothing instead of throwing.
    ''' </summary>
    Public Function HexToDec(ByVal HexNum As String) As String
        Try
            Return Convert.ToInt64(HexNum, 16).ToString
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Combines a big-endian byte pair into 0 to 65535, e.g. HB = 18, LB = 52 gives 18 * 256 + 52 =
    ''' 4660.
    ''' </summary>
    Private Function Convert2BytesToInt(ByVal HB As Byte, ByVal LB As Byte) As Integer
        Dim intHighByte As Integer = HB
        Dim intLowByte As Integer = LB
        Dim intInputData = (intHighByte << 8) + intLowByte
        Return intInputData
    End Function
    ''' <summary>
    ''' Decodes three digital inputs from bit masks 16, 32 and 64 of the value built from OutData(3)
    ''' and OutData(4). Each result is written to the parameter whose Bit_Position is 0, 1 or 2.
    ''' </summary>
    Private Sub FillByte_DigitalInputData(ByVal OutData() As Byte)
        Try

            Dim di1 As Integer = 16
            Dim di2 As Integer = 32
            Dim di3 As Integer = 64
            Dim strLightByte As String = String.Empty
            Dim strHightByte As String = String.Empty

            ' These hex strings are used only in the log line below. Only the high byte is padded
            ' to two digits.
            strLightByte = Hex(OutData(3))
            strHightByte = Hex(OutData(4))

            If strHightByte.Length < 2 Then
                strHightByte = "0" & strHightByte
            End If

            Dim intIP As Integer = BytesToInt(OutData(3), OutData(4))
            LogInfo("Inside FillByte_DigitalInputData OutData in Hex" + WriteByteArray(OutData))
            LogInfo("Inside FillByte_DigitalInputData InputData in Hex" + strLightByte + strHightByte)
            LogInfo("Inside FillByte_DigitalInputData IP " & Convert.ToString(intIP))
            If (di1 And intIP) = di1 Then
                ' Single throws unless exactly one parameter has the given Bit_Position. The catch
                ' then logs it, and the remaining inputs stay unset.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Bit_Position = 0).ParameterValue = "ON"
                LogInfo("Inside FillByte_DigitalInputData (16 And IP) = 16 so DI1 is ON")
            Else
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Bit_Position = 0).ParameterValue = "OFF"
                LogInfo("Inside FillByte_DigitalInputData (16 And IP) != 16 so DI1 isOFF")
            End If

            ' DI2 and DI3 use the opposite polarity to DI1: a set bit means "OFF". For example,
            ' intIP = 48 gives DI1 ON, DI2 OFF and DI3 ON.
            If (di2 And intIP) = di2 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Bit_Position = 1).ParameterValue = "OFF"
                LogInfo("Inside FillByte_DigitalInputData (32 And IP) = 32 so DI2 is OFF")
            Else
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Bit_Position = 1).ParameterValue = "ON"
                LogInfo("Inside FillByte_DigitalInputData (32 And IP) != 32 so DI2 isON")
            End If

            If (di3 And intIP) = di3 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Bit_Position = 2).ParameterValue = "OFF"
                LogInfo("Inside FillByte_DigitalInputData (64 And IP) = 64 so DI3 is OFF")
            Else
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Bit_Position = 2).ParameterValue = "ON"
                LogInfo("Inside FillByte_DigitalInputData (64 And IP) != 64 so DI3 isON")
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True after the filler runs. If indexing OutData throws, the catch falls through to
    ''' the function end, which yields the Boolean default False. The sibling DeviceToStructure_
    ''' functions below follow the same pattern.
    ''' </summary>
    Private Function DeviceToStructure_ModelCode(ByVal OutData() As Byte) As Boolean
        Try
            FillByte_ModelCode(OutData(3), OutData(4), OutData(5), OutData(6))
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    Private Function DeviceToStructure_SerialNumber(ByVal OutData() As Byte) As Boolean
        Try
            FillByte_SerialNumber(OutData(3), OutData(4), OutData(5), OutData(6))
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    Private Function DeviceToStructure_FamilyCode(ByVal OutData() As Byte) As Boolean
        Try
            FillByte_FamilyCode(OutData(3), OutData(4))
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' FillByte_CurrentDate has no handler of its own, so its conversion errors surface here, are
    ''' logged, and give False.
    ''' </summary>
    Private Function DeviceToStructure_CurrentDate(ByVal OutData() As Byte) As Boolean
        Try
            FillByte_CurrentDate(OutData(3), OutData(4), OutData(5), OutData(6), OutData(7), OutData(8))
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    Private Function DeviceToStructure_FirmwareDate(ByVal OutData() As Byte) As Boolean
        Try
            FillByte_FirmwareDate(OutData(3), OutData(4))
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    Private Function DeviceToStructure_FirmwareTime(ByVal OutData() As Byte) As Boolean
        Try
            FillByte_FirmwareTime(OutData(3), OutData(4), OutData(5), OutData(6), OutData(7), OutData(8))
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Concatenates the decimal text of the first two bytes, e.g. 1 and 23 give "123"; the second
    ''' byte pair is not read.
    ''' </summary>
    Private Sub FillByte_ModelCode(ByVal HighByte As Byte, ByVal LowByte As Byte, ByVal HighByte1 As Byte, ByVal LowByte1 As Byte)
        Try
            objCoreGaltatroDevice.ModelCode = CStr(HighByte) & CStr(LowByte)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub FillByte_SerialNumber(ByVal HighByte As Byte, ByVal LowByte As Byte, ByVal HighByte1 As Byte, ByVal LowByte1 As Byte)
        Try
            objCoreGaltatroDevice.SerialNumber = CStr(HighByte) & CStr(LowByte)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub FillByte_FamilyCode(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            objCoreGaltatroDevice.FamilyCode = CStr(HighByte)
            ' The / operator divides as Double, so LowByte 25 gives "2.5" and 20 gives "2". The
            ' decimal separator follows the current culture.
            objCoreGaltatroDevice.FirmwareVersion = CStr(LowByte / 10)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each field starts as the decimal text of its high byte followed by its low byte. The result
    ''' is stored as MM/dd/yyyy with the year offset from 2000.
    ''' </summary>
    Private Sub FillByte_CurrentDate(ByVal DayHighByte As Byte, ByVal DayLowByte As Byte, ByVal MonthHighByte As Byte, ByVal MonthLowByte As Byte, ByVal YearHighByte As Byte, ByVal YearLowByte As Byte)
        Dim strCurrentDate As String
        Dim strDay As String
        Dim intYear As Integer = 2000
        Dim strMonth As String
        Dim strYear As String = CStr(YearHighByte) & CStr(YearLowByte)
        strMonth = CStr(MonthHighByte) & CStr(MonthLowByte)
        strDay = CStr(DayHighByte) & CStr(DayLowByte)
        ' A low byte above 9 replaces the concatenation outright. For example, year bytes 0 and 24
        ' first give "024" and then "24", which becomes 2024. Month bytes 0 and 5 stay "05".
        If YearLowByte > 9 Then strYear = CStr(YearLowByte)
        If MonthLowByte > 9 Then strMonth = CStr(MonthLowByte)
        If DayLowByte > 9 Then strDay = CStr(DayLowByte)
        If strMonth.Length = 1 Then strMonth = "0" & strMonth
        If strDay.Length = 1 Then strDay = "0" & strDay
        ' Convert.ToInt16 throws on text it cannot parse; with no Try here, the exception
        ' propagates to the caller.
        intYear += Convert.ToInt16(strYear)
        strCurrentDate = strMonth & "/" & strDay & "/" & intYear
        objCoreGaltatroDevice.CurrentDate = strCurrentDate


    End Sub
    ''' <summary>
    ''' Unpacks a 16-bit packed date with month in bits 15-12, day in bits 11-7 and year in bits
    ''' 6-0. For example, HighByte 55 and LowByte 152 give "0011011110011000", which yields month 3,
    ''' day 15 and year 24, logged as "15/03/24".
    ''' </summary>
    Private Sub FillByte_FirmwareDate(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim strCurrentDate As String
            Dim strDay As String
            Dim strMonth As String
            Dim strBin As String
            Dim strArray As String
            Dim strYear As String
            strArray = String.Empty
            strBin = String.Empty
            LogInfo("Inside FillByte_FirmwareDate : HighByte: " & Convert.ToString(HighByte) & " LowByte : " & Convert.ToString(LowByte))
            ' Each byte's binary form is padded to 8 digits and appended. PadLeft then extends the
            ' string to at least 15 characters and never truncates, so 16 digits stay 16.
            strBin = Convert.ToString(Convert.ToInt32(Hex(HighByte), 16), 2).PadLeft(8, "0"c)
            ' Hex followed by parsing as base 16 round-trips the byte to the same value, so each
            ' half is just the byte's 8-digit binary form.
            strBin = strBin + Convert.ToString(Convert.ToInt32(Hex(LowByte), 16), 2).PadLeft(8, "0"c)

            LogInfo("Inside FillByte_FirmwareDate : strBinary: " & strBin)
            strArray = strBin.PadLeft(15, CChar("0"))
            LogInfo("Inside FillByte_FirmwareDate : strArray: " & strArray)

            ' Fields are cut by position: year is the last 7 characters, day the 5 characters just
            ' before them, and month the first 4.
            strYear = Bin_To_Dec(Right(strArray, 7))
            strDay = Bin_To_Dec(Left(Right(strArray, 12), 5))
            strMonth = Bin_To_Dec(Left(strArray, 4))

            ' Bin_To_Dec returns a Double boxed as Object, so single-digit results such as 3
            ' become "3" and are padded here to two digits.
            If strDay.Length = 1 Then strDay = "0" & strDay
            If strMonth.Length = 1 Then strMonth = "0" & strMonth

            strCurrentDate = strDay & "/" & strMonth & "/" & strYear

            LogInfo("Inside FillByte_FirmwareDate : CurrentDate: " & strCurrentDate)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the low bytes of the minute and hour pairs are read. The minute is zero-padded but the
    ''' hour is not, e.g. hour 9 and minute 5 give "9:05".
    ''' </summary>
    Private Sub FillByte_FirmwareTime(ByVal HighByteSec As Byte, ByVal LowByteSec As Byte, ByVal HighByte1Min As Byte, ByVal LowByte2Min As Byte, ByVal HighByte3Hr As Byte, ByVal LowByte4Hr As Byte)
        Try

            Dim strMinute As String = CStr(LowByte2Min)
            If strMinute.Length = 1 Then
                strMinute = "0" & strMinute
            End If
            objCoreGaltatroDevice.CurrentTime = CStr(LowByte4Hr) & ":" & strMinute

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the value as a boxed Double. Any character whose Val is non-zero counts as a 1 bit,
    ''' and an empty string gives 0.
    ''' </summary>
    Public Function Bin_To_Dec(ByVal Bin As String)
        Dim Dec As Double = 0
        Dim i As Int32
        Dim Cnt As Integer
        Dim Value As Integer

        'Count string number
        i = Len(Bin)

        Cnt = 0

        ' The loop bound is fixed when the For starts, so decrementing i inside only moves the
        ' read position leftward. Cnt is the bit weight counting from the right, e.g. "101" sums
        ' 2^0 + 2^2 = 5.
        For Cnt = 1 To i
            Value = Val(Mid$(Bin, i, 1))
            i = i - 1

            If Value = "0" Then Continue For

            Dec = Dec + 2 ^ (Cnt - 1)
        Next
        Return Dec
    End Function
    ''' <summary>
    ''' Builds binary text by repeated Mod 2 and integer division. This yields digits
    ''' least-significant first, which the array passes then reverse.
    ''' </summary>
    Function Bin(ByVal num As Single) As String
        Dim strBin As String = ""
        Dim intCounter As Integer, intPosition As Integer

        Do
            ' For num = 6 the loop gives "0", then "01", then "011", and stops once num reaches 0,
            ' with intCounter = 3.
            strBin = strBin & num Mod 2
            num = num \ 2
            intCounter = intCounter + 1
        Loop While num >= 1

        ' Both arrays are used from index 1 to intCounter, matching Mid$'s 1-based positions;
        ' index 0 stays empty.
        Dim arrItems(intCounter) As String
        Dim arrBack(intCounter) As String
        strBin = Trim(strBin)

        For intPosition = 1 To intCounter
            arrItems(intPosition) = Mid$(strBin, intPosition, 1)
        Next

        strBin = ""

        For intPosition = 1 To intCounter
            arrBack(intPosition) = arrItems(intCounter + 1 - intPosition)
        Next

        For intPosition = 1 To intCounter
            strBin = strBin & arrBack(intPosition)
        Next


        ' Results shorter than 8 digits are zero-padded to 8, e.g. "110" becomes "00000110".
        ' Results of 8 to 15 digits are returned as they are.
        If Len(strBin) < 16 Then
            Do While Len(strBin) < 8
                'pad strBin with leading zeroes
                strBin = "0" & strBin
            Loop
        End If
        Return strBin
    End Function
    ''' <summary>
    ''' Validates every character as 0-9 or A-F in either case. An invalid character sets the result
    ''' to "" and raises an error, and the handler label then exits with that empty string.
    ''' </summary>
    Public Function HexToBin(ByVal HexNum As String) As String

        On Error GoTo Err_HandleHexToBin

        Dim i, tempnr As Long
        For i = 1 To Len(HexNum)
            If Asc(Mid$(HexNum, i, 1)) < 48 _
                  Or ((Asc(Mid$(HexNum, i, 1)) > 57) And (Asc(UCase(Mid$(HexNum, i, 1))) < 65)) _
                  Or (Asc(UCase(Mid$(HexNum, i, 1))) > 70) Then
                HexToBin = ""
                Err.Raise(1016, "HexToBin", "Invalid Input")
            End If
        Next i
        i = 0
        ' The "&h" prefix makes Val read the text as hexadecimal.
        tempnr = Val("&h" & HexNum)
        Do
            ' Tests bit i and prepends its digit, so the most significant bit ends up first. The
            ' loop stops once 2^i exceeds the value. For "A" (10) this gives "1010", and "0" gives
            ' "0", with no padding.
            If (tempnr And 2 ^ i) <> 0 Then
                HexToBin = "1" & HexToBin
            Else
                HexToBin = "0" & HexToBin
            End If
            i = i + 1
        Loop Until (2 ^ i) > tempnr
        Exit Function
Err_HandleHexToBin:
    End Function
    ''' <summary>
    ''' Passes five consecutive byte pairs, OutData(3)/(4) through OutData(11)/(12), to the five
    ''' register decoders in order. A short frame throws part-way through, after the earlier
    ''' registers have already been decoded.
    ''' </summary>
    Private Function DeviceToStructure_ActiveAlarmReg1To5(ByVal OutData() As Byte) As Boolean
        Try
            FillByte_ActiveAlarmHardwareErrors(OutData(3), OutData(4))
            FillByte_ElectricalErrors(OutData(5), OutData(6))
            FillByte_ElectricalErrorsReg2(OutData(7), OutData(8))
            FillByte_OperatingErrorRegister(OutData(9), OutData(10))
            FillByte_LowSideAlarmRegister(OutData(11), OutData(12))
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Only OutData(4) affects the result, since FillByte_MiscAlarmRegister reads just its low
    ''' byte.
    ''' </summary>
    Private Function DeviceToStructure_ActiveAlarmReg6(ByVal OutData() As Byte) As Boolean
        Try

            FillByte_MiscAlarmRegister(OutData(3), OutData(4))
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

End Class
