' Decodes the controller's alarm data into text for display and logging. Alarm codes are mapped
' through dicTbALmId to a fixed description table, and a 24-bit packed timestamp is split into
' minute, hour, year, month and day. AddAlarmToList uses both to fill one slot of the 50-slot
' lstLatest50Alarms list, and it appends a hex dump of the request and response to a text file.
' The FillByte_ routines turn status register bytes into messages in lstActiveAlarms.
' FillByte_ActiveAlarmHardwareErrors is the only one that clears that list, so calling it first
' and the others after collects every message from one refresh, while calling it later drops
' messages added before it. Each method except GetAlarmTimeStamp catches exceptions and logs them
' through clsErrorHandler instead of passing them on.
Partial Public Class clsGaltatroComm

    ''' <summary>
    ''' Turns a raw alarm code into text in two steps: dicTbALmId maps the code to a table position
    ''' from 0 to 48, and the Select picks the text for that position. Positions 49 to 255 all give
    ''' "No Alarm". The final Return "" is reached only after a caught exception, because every
    ''' Select branch returns.
    ''' </summary>
    Private Function GetAlarmDescription(ByVal Index As Byte) As String
        Try
            Dim AlarmIndex As Byte = 255
            ' A code missing from dicTbALmId leaves AlarmIndex at its starting value of 255, so it
            ' falls to Case Else.
            If dicTbALmId.ContainsKey(Index) Then
                AlarmIndex = dicTbALmId.Item(Index)
            End If
            Select Case AlarmIndex
                Case 0
                    Return "Error Probe 1"
                Case 1
                    Return "Error Probe 2"
                Case 2
                    Return "Error Probe 3"
                Case 3
                    Return "Error Probe 4"
                Case 4
                    Return "Error Probe 5"
                Case 5
                    Return "Error Probe 6"
                Case 6
                    Return "Error Probe 7"
                Case 7
                    Return "Error Detection Voltage Battery"
                Case 8
                    Return "Error Current 1 Detection"
                Case 9
                    Return "Error Current 2 Detection"
                Case 10
                    Return "Error Voltage 1 Detection"
                Case 11
                    Return "Error Voltage 2 Detection"
                Case 12
                    Return "Error Voltage 3 Detection"
                Case 13
                    Return "Detect Phase Error"
                Case 14
                    Return "Detect Sequences Error of Three Phase Supply Lines"
                Case 15
                    Return "Phase Imbalance"
                Case 16
                    Return "Over Current"
                Case 17
                    Return "Open Run circuit"
                Case 18
                    Return "Open Start Circuit"
                Case 19
                    Return "Under Voltage"
                Case 20
                    Return "Over Voltage"
                Case 21
                    Return "Compressor Build-In Thermal Protector Trip Warning"
                Case 22
                    Return "Error Detection Frequency Current"
                Case 23
                    Return "Not Detect the Main Power Supply"
                Case 24
                    Return "High Pressure Switch"
                Case 25
                    Return "Low Pressure Switch"
                Case 26
                    Return "High Suction Pressure"
                Case 27
                    Return "Low Suction Pressure"
                Case 28
                    Return "High DLT Alarm"
                Case 29
                    Return "High Condenser Pressure"
                Case 30
                    Return "High Condenser Temperature"
                Case 31
                    Return "EVI EXV Fully Open"
                Case 32
                    Return "EVI High Differential Between Vapor In and Out"
                Case 33
                    Return "Pump Down Alarm"
                Case 34
                    Return "High Side Flood Back"
                Case 35
                    Return "MOP Alarm"
                Case 36
                    Return "LOP Alarm"
                Case 37
                    Return "High Superheat Alarm"
                Case 38
                    Return "Low Superheat Alarm"
                Case 39
                    Return "Case Control High Temperature"
                Case 40
                    Return "Case Control Low Temperature"
                Case 41
                    Return "Door Open Alarm"
                Case 42
                    Return "Data Clock May Not be Correct"
                Case 43
                    Return "Error Comunication with Clock"
                Case 44
                    Return "Probes Configuration Error"
                Case 45
                    Return "Digital Inputs Configuration Error"
                Case 46
                    Return "Compressor Configureation Error"
                Case 47
                    Return "Injection Probe Configuration Error"
                Case 48
                    Return "Error Write/Read into EEProm"
                Case Else
                    Return "No Alarm"
            End Select
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Unpacks a timestamp packed into 24 bits. The bytes are joined as LBWord2, HBWord2, HBWord1,
    ''' most significant bit first, and read as fields: bits 0-5 minute, 6-10 hour, 11-14 years
    ''' after 2013, 15-18 month, 19-23 day. Example: LBWord2 0x79, HBWord2 0xCA and HBWord1 0x71
    ''' give 011110 01110 0101 0011 10001, which is "3/17/2018 14:30". Fields are not zero-padded or
    ''' range-checked, so minute 5 shows as "14:5", and the 4-bit year field only reaches 2028.
    ''' </summary>
    Private Function GetAlarmTimeStamp(ByVal HBWord1 As Byte, ByVal HBWord2 As Byte, ByVal LBWord2 As Byte) As String
        Dim Min As Byte
        Dim Hour As Byte
        Dim Year As UInt16
        Dim Month As Byte
        Dim Day As Byte
        Dim BWordTemp As String

        ' PadLeft keeps each byte at 8 characters so the field offsets below stay fixed; without
        ' it 0x05 would give "101" and shift every later field.
        Dim BWord11 As String = Convert.ToString(LBWord2, 2).PadLeft(8, "0")
        Dim BWord12 As String = Convert.ToString(HBWord2, 2).PadLeft(8, "0")
        Dim BWord13 As String = Convert.ToString(HBWord1, 2).PadLeft(8, "0")

        BWordTemp = BWord11 & BWord12 & BWord13
        ' No field is wider than 6 bits, so Convert.ToByte cannot overflow here.
        Min = Convert.ToByte(BWordTemp.Substring(0, 6), 2)
        Hour = Convert.ToByte(BWordTemp.Substring(6, 5), 2)
        Year = 2013 + Convert.ToByte(BWordTemp.Substring(11, 4), 2)
        Month = Convert.ToByte(BWordTemp.Substring(15, 4), 2)
        Day = Convert.ToByte(BWordTemp.Substring(19, 5), 2)

        ' AddAlarmToList searches this text for "0/0/", so the month/day order also matters to
        ' that check.
        Return Month & "/" & Day & "/" & Year & " " & Hour & ":" & Min

    End Function

    ''' <summary>
    ''' Stores the alarm from one response in slot AlarmNumber - 1 of lstLatest50Alarms and appends
    ''' a report to "Alarm Details.txt". OutData(3) holds the alarm code and OutData(4) to
    ''' OutData(6) the packed timestamp. InData must hold at least 8 bytes and OutData at least 9
    ''' for the dump lines. AlarmNumber must be 1 to 50: 0 or any value above 50 throws on the list
    ''' index, which is caught and logged, and then nothing is written to the file.
    ''' </summary>
    Private Sub AddAlarmToList(ByVal AlarmNumber As Byte, ByVal InData() As Byte, ByVal OutData() As Byte)
        Try
            ' A list with fewer than 50 entries is rebuilt as 50 slots so any AlarmNumber from 1
            ' to 50 can be assigned by index. All 50 slots refer to one shared clsLatest50Alarms
            ' object until each is replaced.
            If lstLatest50Alarms.Count < 50 Then
                lstLatest50Alarms.Clear()
                Dim TempAlarm As New clsLatest50Alarms()
                For Index As Integer = 0 To 49
                    lstLatest50Alarms.Add(TempAlarm)
                Next
            End If
            Dim WordBinaryByte1 As String
            WordBinaryByte1 = Convert.ToString(OutData(6), 2).PadLeft(8, "0")

            Dim WordBinaryByte2 As String
            WordBinaryByte2 = Convert.ToString(OutData(5), 2).PadLeft(8, "0")

            Dim WordBinaryByte3 As String
            WordBinaryByte3 = Convert.ToString(OutData(4), 2).PadLeft(8, "0")
            ' This uses the same byte order as GetAlarmTimeStamp(OutData(4), OutData(5),
            ' OutData(6)), with OutData(6) as the high bits, so it is the same 24-bit value kept
            ' as text for the file log.
            Dim BinaryString As String = WordBinaryByte1 & WordBinaryByte2 & WordBinaryByte3
            Dim AlarmObj As New clsLatest50Alarms
            AlarmObj.AlarmNumber = AlarmNumber
            AlarmObj.AlarmIndex = OutData(3)
            AlarmObj.AlarmDescription = GetAlarmDescription(AlarmObj.AlarmIndex)
            ' The current time is used instead when the text contains "0/0/", which happens when
            ' the day field is 0 and the month is 0 or 10. Other out-of-range fields, such as
            ' month 13, make Convert.ToDateTime throw, so the alarm is logged as an error and is
            ' not stored.
            If Not GetAlarmTimeStamp(OutData(4), OutData(5), OutData(6)).Contains("0/0/") Then
                ' The text is in month/day/year order and is parsed with the invariant culture's
                ' date settings.
                AlarmObj.DateTime = Convert.ToDateTime(GetAlarmTimeStamp(OutData(4), OutData(5), OutData(6)), System.Globalization.CultureInfo.InvariantCulture)
            Else
                AlarmObj.DateTime = Date.Now()
            End If

            ' AlarmNumber - 1 is computed as an Integer, so AlarmNumber 1 goes to index 0 and
            ' AlarmNumber 0 gives -1 instead of wrapping.
            lstLatest50Alarms.Item(AlarmNumber - 1) = AlarmObj

            Dim Min As Byte
            Dim Hour As Byte
            Dim Year As UInt16
            Dim Month As Byte
            Dim Day As Byte

            ' Repeats GetAlarmTimeStamp's field split so the log can show each field on its own
            ' line.
            Min = Convert.ToByte(BinaryString.Substring(0, 6), 2)
            Hour = Convert.ToByte(BinaryString.Substring(6, 5), 2)
            Year = 2013 + Convert.ToByte(BinaryString.Substring(11, 4), 2)
            Month = Convert.ToByte(BinaryString.Substring(15, 4), 2)
            Day = Convert.ToByte(BinaryString.Substring(19, 5), 2)

            Dim writer As System.IO.StreamWriter
            Dim rootpath As String = Application.StartupPath & "\Alarm Details.txt"
            ' With append set to True, each call adds one block to the end of the file, and the
            ' file is created if it does not exist.
            writer = My.Computer.FileSystem.OpenTextFileWriter(rootpath, True)
            writer.WriteLine("Alarm " & CStr(AlarmNumber))
            writer.WriteLine(" ")
            writer.WriteLine("Request")
            writer.WriteLine("-------")

            ' Dumps request bytes 0 to 7 as hex separated by spaces; every byte after the first is
            ' padded to two digits.
            writer.WriteLine(Hex(InData(0)) & " " & Hex(InData(1)).ToString().PadLeft(2, "0") & " " & Hex(InData(2)).ToString().PadLeft(2, "0") & " " & Hex(InData(3)).ToString().PadLeft(2, "0") & " " & Hex(InData(4)).ToString().PadLeft(2, "0") & " " & Hex(InData(5)).ToString().PadLeft(2, "0") & " " & Hex(InData(6)).ToString().PadLeft(2, "0") & " " & Hex(InData(7)).ToString().PadLeft(2, "0"))
            writer.WriteLine(" ")
            writer.WriteLine("Response")
            writer.WriteLine("---------")
            ' Dumps response bytes 0 to 8, each as two hex digits.
            writer.WriteLine(Hex(OutData(0)).ToString().PadLeft(2, "0") & " " & Hex(OutData(1)).ToString().PadLeft(2, "0") & " " & Hex(OutData(2)).ToString().PadLeft(2, "0") & " " & Hex(OutData(3)).ToString().PadLeft(2, "0") & " " & Hex(OutData(4)).ToString().PadLeft(2, "0") & " " & Hex(OutData(5)).ToString().PadLeft(2, "0") & " " & Hex(OutData(6)).ToString().PadLeft(2, "0") & " " & Hex(OutData(7)).ToString().PadLeft(2, "0") & " " & Hex(OutData(8)).ToString().PadLeft(2, "0"))
            writer.WriteLine(" ")
            writer.WriteLine("Alarm Index - " & CStr(AlarmObj.AlarmIndex))
            writer.WriteLine("Alarm Description - " & GetAlarmDescription(AlarmObj.AlarmIndex))
            ' WordBinaryByte1 holds OutData(6), which is printed under the Word2_LB label.
            writer.WriteLine("Binary (Word2_LB Word2_HB Word1_LB) - " & WordBinaryByte1 & " " & WordBinaryByte2 & " " & WordBinaryByte3)
            writer.WriteLine("Minute - " & CStr(Min))
            writer.WriteLine("Hour - " & CStr(Hour))
            writer.WriteLine("Month - " & CStr(Month))
            writer.WriteLine("Day - " & CStr(Day))
            writer.WriteLine("Year - " & CStr(Year))
            writer.WriteLine("")
            writer.WriteLine("***********************************************************************")
            writer.WriteLine("***********************************************************************")
            writer.WriteLine("")
            writer.Close()

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets lstActiveAlarms, then adds a message for each set bit of the hardware error register.
    ''' StrReverse puts the least significant bit at Chars(0). Example: HighByte 0x05 is 00000101,
    ''' reversed to 10100000, which adds "Current sensor 1 Error" and "Voltage sensor 1 Error". Bits
    ''' 5 to 7 of HighByte add nothing.
    ''' </summary>
    Private Sub FillByte_ActiveAlarmHardwareErrors(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            lstActiveAlarms.Clear()

            Dim ByteString As String
            ByteString = Convert.ToString(HighByte, 2).PadLeft(8, "0")
            ByteString = StrReverse(ByteString)
            If ByteString.Chars(0) = "1" Then lstActiveAlarms.Add("Current sensor 1 Error")
            If ByteString.Chars(1) = "1" Then lstActiveAlarms.Add("Current sensor 2 Error")
            If ByteString.Chars(2) = "1" Then lstActiveAlarms.Add("Voltage sensor 1 Error")
            If ByteString.Chars(3) = "1" Then lstActiveAlarms.Add("Voltage sensor 2 Error")
            If ByteString.Chars(4) = "1" Then lstActiveAlarms.Add("Voltage sensor 3 Error")

            ' All eight bits of LowByte have messages: bits 0 to 6 are probes P1 to P7 and bit 7
            ' is the battery.
            ByteString = Convert.ToString(LowByte, 2).PadLeft(8, "0")
            ByteString = StrReverse(ByteString)
            If ByteString.Chars(0) = "1" Then lstActiveAlarms.Add("P1 Error")
            If ByteString.Chars(1) = "1" Then lstActiveAlarms.Add("P2 Error")
            If ByteString.Chars(2) = "1" Then lstActiveAlarms.Add("P3 Error")
            If ByteString.Chars(3) = "1" Then lstActiveAlarms.Add("P4 Error")
            If ByteString.Chars(4) = "1" Then lstActiveAlarms.Add("P5 Error")
            If ByteString.Chars(5) = "1" Then lstActiveAlarms.Add("P6 Error")
            If ByteString.Chars(6) = "1" Then lstActiveAlarms.Add("P7 Error")
            If ByteString.Chars(7) = "1" Then lstActiveAlarms.Add("Battery Error")
        Catch costEx As Exception
            ErrorHandler.clsErrorHandler.LogError(costEx)
        End Try
    End Sub

    ''' <summary>
    ''' Only appends to lstActiveAlarms, so its messages join whatever earlier calls added. Every
    ''' bit of both bytes has a message, and an alarm or error state and its lockout usually sit in
    ''' adjacent bits.
    ''' </summary>
    Private Sub FillByte_ElectricalErrors(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try

            Dim ByteString As String
            ByteString = Convert.ToString(HighByte, 2).PadLeft(8, "0")
            ByteString = StrReverse(ByteString)
            If ByteString.Chars(0) = "1" Then lstActiveAlarms.Add("Open start circuit Error")
            If ByteString.Chars(1) = "1" Then lstActiveAlarms.Add("Open start circuit Lockout")
            If ByteString.Chars(2) = "1" Then lstActiveAlarms.Add("Under voltage Alarm")
            If ByteString.Chars(3) = "1" Then lstActiveAlarms.Add("Under voltage Lockout")
            If ByteString.Chars(4) = "1" Then lstActiveAlarms.Add("Over voltage Alarm")
            If ByteString.Chars(5) = "1" Then lstActiveAlarms.Add("Over voltage Lockout")
            If ByteString.Chars(6) = "1" Then lstActiveAlarms.Add("Build-in thermal protector")
            If ByteString.Chars(7) = "1" Then lstActiveAlarms.Add("Current Frequency Error Lockout")

            ByteString = Convert.ToString(LowByte, 2).PadLeft(8, "0")
            ByteString = StrReverse(ByteString)
            If ByteString.Chars(0) = "1" Then lstActiveAlarms.Add("Phase Error")
            If ByteString.Chars(1) = "1" Then lstActiveAlarms.Add("Phase Error Lockout")
            If ByteString.Chars(2) = "1" Then lstActiveAlarms.Add("Phase sequence Error Lockout")
            If ByteString.Chars(3) = "1" Then lstActiveAlarms.Add("Phase Imbalance")
            If ByteString.Chars(4) = "1" Then lstActiveAlarms.Add("Over current alarm")
            If ByteString.Chars(5) = "1" Then lstActiveAlarms.Add("Over current Lockout")
            If ByteString.Chars(6) = "1" Then lstActiveAlarms.Add("Open run circuit Error")
            If ByteString.Chars(7) = "1" Then lstActiveAlarms.Add("Open run circuit Lockout")

        Catch costEx As Exception
            ErrorHandler.clsErrorHandler.LogError(costEx)
        End Try
    End Sub

    ''' <summary>
    ''' HighByte is not read; only bits 0 and 1 of LowByte add messages.
    ''' </summary>
    Private Sub FillByte_ElectricalErrorsReg2(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim ByteString As String
            ByteString = Convert.ToString(LowByte, 2).PadLeft(8, "0")
            ByteString = StrReverse(ByteString)
            If ByteString.Chars(0) = "1" Then lstActiveAlarms.Add("Power Supply Error")
            If ByteString.Chars(1) = "1" Then lstActiveAlarms.Add("Current Imbalance Lockout")
        Catch costEx As Exception
            ErrorHandler.clsErrorHandler.LogError(costEx)
        End Try
    End Sub

    ''' <summary>
    ''' Appends operating error messages. Bit 7 of HighByte has no message, while all eight bits of
    ''' LowByte do.
    ''' </summary>
    Private Sub FillByte_OperatingErrorRegister(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try

            Dim ByteString As String
            ByteString = Convert.ToString(HighByte, 2).PadLeft(8, "0")
            ByteString = StrReverse(ByteString)
            If ByteString.Chars(0) = "1" Then lstActiveAlarms.Add("High condenser temperature alarm")
            If ByteString.Chars(1) = "1" Then lstActiveAlarms.Add("EXV fully open alarm in EVI")
            If ByteString.Chars(2) = "1" Then lstActiveAlarms.Add("Refrigent shortage alarm in EVI")
            If ByteString.Chars(3) = "1" Then lstActiveAlarms.Add("Pump Down Alarm")
            If ByteString.Chars(4) = "1" Then lstActiveAlarms.Add("High side Flood back alarm")
            If ByteString.Chars(5) = "1" Then lstActiveAlarms.Add("cold start alarm")
            If ByteString.Chars(6) = "1" Then lstActiveAlarms.Add("cold start lock out alarm")

            ByteString = Convert.ToString(LowByte, 2).PadLeft(8, "0")
            ByteString = StrReverse(ByteString)
            If ByteString.Chars(0) = "1" Then lstActiveAlarms.Add("High pressure switch open")
            If ByteString.Chars(1) = "1" Then lstActiveAlarms.Add("High pressure switch Lockout")
            If ByteString.Chars(2) = "1" Then lstActiveAlarms.Add("Low pressure switch open")
            If ByteString.Chars(3) = "1" Then lstActiveAlarms.Add("High suction pressure alarm")
            If ByteString.Chars(4) = "1" Then lstActiveAlarms.Add("Low suction pressure alarm")
            If ByteString.Chars(5) = "1" Then lstActiveAlarms.Add("High DLT alarm")
            If ByteString.Chars(6) = "1" Then lstActiveAlarms.Add("High DLT Lockout")
            If ByteString.Chars(7) = "1" Then lstActiveAlarms.Add("High condenser pressure alarm")
        Catch costEx As Exception
            ErrorHandler.clsErrorHandler.LogError(costEx)
        End Try
    End Sub

    ''' <summary>
    ''' HighByte is not read; bits 0 to 6 of LowByte add messages and bit 7 is ignored.
    ''' </summary>
    Private Sub FillByte_LowSideAlarmRegister(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim ByteString As String
            ByteString = Convert.ToString(LowByte, 2).PadLeft(8, "0")
            ByteString = StrReverse(ByteString)
            If ByteString.Chars(0) = "1" Then lstActiveAlarms.Add("MOP Alarm")
            If ByteString.Chars(1) = "1" Then lstActiveAlarms.Add("LOP Alarm")
            If ByteString.Chars(2) = "1" Then lstActiveAlarms.Add("High Superheating Alarm")
            If ByteString.Chars(3) = "1" Then lstActiveAlarms.Add("Low Superheating Alarm")
            If ByteString.Chars(4) = "1" Then lstActiveAlarms.Add("High room temperature")
            If ByteString.Chars(5) = "1" Then lstActiveAlarms.Add("Low room temperature")
            If ByteString.Chars(6) = "1" Then lstActiveAlarms.Add("Door open alarm")
        Catch costEx As Exception
            ErrorHandler.clsErrorHandler.LogError(costEx)
        End Try
    End Sub

End Class
