' Turns pairs of status bytes from the device into readable form. Two functions test each bit of a
' high and a low byte and build a text with one alarm message per set bit, each message ending in
' CR LF. The VisibilityStatus_ subs split each byte into four 2-bit fields, from bits 1-0 up to
' bits 7-6. Each field holds a value from 0 to 3 and is passed to GetVisibilityStatus with a fixed
' parameter code, eight codes per sub, with the high byte's codes first. Each method wraps its
' work in Try/Catch and sends any exception to clsErrorHandler.LogError instead of passing it to
' the caller.
Imports System.Windows.Forms
Imports ECTSerialPortComm
Imports ErrorHandler

Partial Public Class clsGaltatroComm


    ''' <summary>
    ''' Returns the alarm messages for every set bit, high byte first, then low byte. Within each
    ''' byte the bits are tested from bit 0 up to bit 7. Each message is followed by CR LF, so the
    ''' result is an empty string when both bytes are 0 and otherwise ends with a line break.
    ''' Example: HigherByte 129 (binary 10000001) and LowerByte 0 give "Current Frequency Error" and
    ''' then "High DLT Alarm", each on its own line.
    ''' </summary>
    Private Function GetAlarmForReg2(HigherByte As Byte, LowerByte As Byte) As [String]
        Dim sAlarm As [String] = ""
        Try
            ' Convert.ToString with base 2 drops leading zeros, so PadLeft restores a fixed
            ' 8-character string; without it, Bin(7) would be out of range for small values such
            ' as 5 ("101"). The string is written most significant bit first, so Bin(0) is bit 7
            ' and Bin(7) is bit 0. Example: 5 becomes "00000101", where Bin(7) and Bin(5) are "1".
            Dim Bin As [String] = Convert.ToString(HigherByte, 2).PadLeft(8, "0"c)
            ' Character 7 is bit 0, the least significant bit, with weight 1.
            If Bin(7) = "1" Then
                sAlarm = sAlarm & "Current Frequency Error" & Chr(13) & Chr(10)
            End If
            If Bin(6) = "1" Then
                sAlarm = sAlarm & "Suction Pressure Switch Open" & Chr(13) & Chr(10)
            End If
            If Bin(5) = "1" Then
                sAlarm = sAlarm & "High Pressure Switch Open" & Chr(13) & Chr(10)
            End If
            If Bin(4) = "1" Then
                sAlarm = sAlarm & "Low Pressure Switch Open" & Chr(13) & Chr(10)
            End If
            If Bin(3) = "1" Then
                sAlarm = sAlarm & "Flood Back Alarm" & Chr(13) & Chr(10)
            End If
            If Bin(2) = "1" Then
                sAlarm = sAlarm & "High Suction Pressure Alarm" & Chr(13) & Chr(10)
            End If
            If Bin(1) = "1" Then
                sAlarm = sAlarm & "Low Suction Pressure Alarm" & Chr(13) & Chr(10)
            End If
            ' Character 0 is bit 7, the most significant bit, with weight 128.
            If Bin(0) = "1" Then
                sAlarm = sAlarm & "High DLT Alarm" & Chr(13) & Chr(10)
            End If


            ' The low byte is converted the same way, so its messages always follow all of the
            ' high byte's messages in the result.
            Dim Bin2 As [String] = Convert.ToString(LowerByte, 2).PadLeft(8, "0"c)
            If Bin2(7) = "1" Then
                sAlarm = sAlarm & "Open Start Circuit Error" & Chr(13) & Chr(10)
            End If
            If Bin2(6) = "1" Then
                sAlarm = sAlarm & "Over Current 1 Alarm" & Chr(13) & Chr(10)
            End If
            If Bin2(5) = "1" Then
                sAlarm = sAlarm & "Over Current 2 Alarm" & Chr(13) & Chr(10)
            End If
            If Bin2(4) = "1" Then
                sAlarm = sAlarm & "Open Run Circuit" & Chr(13) & Chr(10)
            End If
            If Bin2(3) = "1" Then
                sAlarm = sAlarm & "Open Start Circuit" & Chr(13) & Chr(10)
            End If
            If Bin2(2) = "1" Then
                sAlarm = sAlarm & "Compressor Built-in Thermal" & Chr(13) & Chr(10)
            End If
            If Bin2(1) = "1" Then
                sAlarm = sAlarm & "Under Voltage Alarm" & Chr(13) & Chr(10)
            End If
            If Bin2(0) = "1" Then
                sAlarm = sAlarm & "Over Voltage Alarm" & Chr(13) & Chr(10)
            End If
        Catch ex As Exception
            ' Whatever was appended before the failure is still returned below, so the caller gets
            ' a possibly partial list rather than an exception.
            Call clsErrorHandler.LogError(ex)
        End Try

        Return sAlarm
    End Function

    ''' <summary>
    ''' Builds the alarm text for the second byte pair the same way as GetAlarmForReg2: one CR
    ''' LF-terminated message per set bit, high byte first, and an empty string when no mapped bit
    ''' is set.
    ''' </summary>
    Private Function GetAlarmForReg3(HigherByte As Byte, LowerByte As Byte) As [String]
        Dim sAlarm As [String] = ""
        Try
            ' Only characters 7 down to 1 of this string are tested. Character 0, which is bit 7,
            ' produces no message, so HigherByte 128 with LowerByte 0 returns an empty string.
            Dim Bin As [String] = Convert.ToString(HigherByte, 2).PadLeft(8, "0"c)

            If Bin(7) = "1" Then
                sAlarm = sAlarm & "EEPROM R/W Error" & Chr(13) & Chr(10)
            End If
            If Bin(6) = "1" Then
                sAlarm = sAlarm & "HotKey R/W Error" & Chr(13) & Chr(10)
            End If
            If Bin(5) = "1" Then
                sAlarm = sAlarm & "RTC Alarm" & Chr(13) & Chr(10)
            End If
            If Bin(4) = "1" Then
                sAlarm = sAlarm & "RTF Alarm" & Chr(13) & Chr(10)
            End If
            If Bin(3) = "1" Then
                sAlarm = sAlarm & "Probe Configuration Error" & Chr(13) & Chr(10)
            End If
            If Bin(2) = "1" Then
                sAlarm = sAlarm & "Digital Input Configuration" & Chr(13) & Chr(10)
            End If
            If Bin(1) = "1" Then
                sAlarm = sAlarm & "Compressor Configuration" & Chr(13) & Chr(10)
            End If


            ' All eight bits of the low byte map to messages, from bit 0 ("High Condensor
            ' Pressure") to bit 7 ("Door Open Alarm").
            Dim Bin2 As [String] = Convert.ToString(LowerByte, 2).PadLeft(8, "0"c)
            If Bin2(7) = "1" Then
                sAlarm = sAlarm & "High Condensor Pressure" & Chr(13) & Chr(10)
            End If
            If Bin2(6) = "1" Then
                sAlarm = sAlarm & "High Condensor Temperature" & Chr(13) & Chr(10)
            End If
            If Bin2(5) = "1" Then
                sAlarm = sAlarm & "EXV Fully Open Alarm In EVI" & Chr(13) & Chr(10)
            End If
            If Bin2(4) = "1" Then
                sAlarm = sAlarm & "EVI High Superheating Alarm" & Chr(13) & Chr(10)
            End If
            If Bin2(3) = "1" Then
                sAlarm = sAlarm & "EVI Low Superheating Alarm" & Chr(13) & Chr(10)
            End If
            If Bin2(2) = "1" Then
                sAlarm = sAlarm & "High Room Temperature" & Chr(13) & Chr(10)
            End If
            If Bin2(1) = "1" Then
                sAlarm = sAlarm & "Low Room Temperature" & Chr(13) & Chr(10)
            End If
            If Bin2(0) = "1" Then
                sAlarm = sAlarm & "Door Open Alarm" & Chr(13) & Chr(10)
            End If
        Catch ex As Exception
            ' As in GetAlarmForReg2, the messages gathered so far are returned after logging.
            Call clsErrorHandler.LogError(ex)
        End Try

        Return sAlarm
    End Function

    ''' <summary>
    ''' Splits HigherByte and LowerByte into eight 2-bit fields and calls GetVisibilityStatus once
    ''' per field with a code. The calls run in fixed order: the high byte's pairs from bits 1-0 to
    ''' bits 7-6, then the low byte's pairs in the same order. The following VisibilityStatus_ subs
    ''' repeat this exact layout and differ only in the codes they pass.
    ''' </summary>
    Private Sub VisibilityStatus_370(HigherByte As Byte, LowerByte As Byte)
        Try
            ' A BitArray built from a one-byte array holds eight Booleans, with index 0 as the
            ' least significant bit. This is the reverse of the string indexing used in the alarm
            ' functions.
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            ' Convert.ToByte turns True into 1 and False into 0. Weighting the higher bit of each
            ' pair by 2 gives a value from 0 to 3 (at most 1 + 1*2), which fits in a Byte.
            ' Example: HigherByte 180 (binary 10110100) gives Bit1And0 = 0, Bit3And2 = 1, Bit5And4
            ' = 3 and Bit7And6 = 2.
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            ' Each code is tied to a fixed bit pair. Swapping two lines here would pair a code
            ' with another code's field.
            GetVisibilityStatus(Bit1And0, "P1C")
            GetVisibilityStatus(Bit3And2, "P1i")
            GetVisibilityStatus(Bit5And4, "P1E")
            GetVisibilityStatus(Bit7And6, "P1F")

            ' The low byte is split exactly like the high byte, and its four fields go to the next
            ' four codes.
            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "P1d")
            GetVisibilityStatus(Bit3And2L, "P2C")
            GetVisibilityStatus(Bit5And4L, "P2i")
            GetVisibilityStatus(Bit7And6L, "P2E")
        Catch ex As Exception
            ' If one GetVisibilityStatus call throws, the calls before it have already run and
            ' those after it are skipped. The exception is only logged.
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same 2-bit split as VisibilityStatus_370. Bits 1-0 through 7-6 of HigherByte go to "P2F",
    ''' "P2d", "P3C" and "P3F", and those of LowerByte go to "P4C", "P4F", "P5C" and "P5F".
    ''' </summary>
    Private Sub VisibilityStatus_371(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            ' Each pair value is bit(n) + 2 * bit(n+1). Example: with HigherByte 2 only bit 1 is
            ' set, so Bit1And0 is 2 and the other three fields are 0.
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "P2F")
            GetVisibilityStatus(Bit3And2, "P2d")
            GetVisibilityStatus(Bit5And4, "P3C")
            GetVisibilityStatus(Bit7And6, "P3F")

            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "P4C")
            GetVisibilityStatus(Bit3And2L, "P4F")
            GetVisibilityStatus(Bit5And4L, "P5C")
            GetVisibilityStatus(Bit7And6L, "P5F")
        Catch ex As Exception
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same split as VisibilityStatus_370. This sub carries the codes from "P6C" to "Lod", high
    ''' byte first.
    ''' </summary>
    Private Sub VisibilityStatus_372(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "P6C")
            GetVisibilityStatus(Bit3And2, "P6F")
            GetVisibilityStatus(Bit5And4, "P7C")
            GetVisibilityStatus(Bit7And6, "P7F")

            ' The low byte fields go to "dPE", "Unt", "CF" and "Lod". Codes have two or three
            ' characters, and each is passed exactly as written.
            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "dPE")
            GetVisibilityStatus(Bit3And2L, "Unt")
            GetVisibilityStatus(Bit5And4L, "CF")
            GetVisibilityStatus(Bit7And6L, "Lod")
        Catch ex As Exception
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same split as VisibilityStatus_370, mapping eight fields to the codes from "FiL" to "CoM" in
    ''' high-then-low, low-pair-first order.
    ''' </summary>
    Private Sub VisibilityStatus_373(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "FiL")
            GetVisibilityStatus(Bit3And2, "FiC")
            GetVisibilityStatus(Bit5And4, "Cin")
            GetVisibilityStatus(Bit7And6, "CoU")

            ' Example: LowerByte 64 (binary 01000000) sets only bit 6, so Bit7And6L is 1 for "CoM"
            ' and the other three low fields are 0.
            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "LS")
            GetVisibilityStatus(Bit3And2L, "US")
            GetVisibilityStatus(Bit5And4L, "CPb")
            GetVisibilityStatus(Bit7And6L, "CoM")
        Catch ex As Exception
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same split as VisibilityStatus_370. The eight fields map to "rEF", "SPo", "LAI", "LAO", then
    ''' "LAd", "LAS", "LAT" and "LMO".
    ''' </summary>
    Private Sub VisibilityStatus_374(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "rEF")
            GetVisibilityStatus(Bit3And2, "SPo")
            GetVisibilityStatus(Bit5And4, "LAI")
            GetVisibilityStatus(Bit7And6, "LAO")

            ' Example: LowerByte 255 sets every bit, so all four low fields equal 3.
            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "LAd")
            GetVisibilityStatus(Bit3And2L, "LAS")
            GetVisibilityStatus(Bit5And4L, "LAT")
            GetVisibilityStatus(Bit7And6L, "LMO")
        Catch ex As Exception
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same split as VisibilityStatus_370. The codes run from "LAP" to "SPi", high byte first.
    ''' </summary>
    Private Sub VisibilityStatus_375(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "LAP")
            GetVisibilityStatus(Bit3And2, "StC")
            GetVisibilityStatus(Bit5And4, "Pbd")
            GetVisibilityStatus(Bit7And6, "rS")

            ' Example: LowerByte 0 gives 0 for all four low fields. GetVisibilityStatus is still
            ' called for each one, so a zero byte produces four calls and not none.
            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "inC")
            GetVisibilityStatus(Bit3And2L, "SUt")
            GetVisibilityStatus(Bit5And4L, "tdG")
            GetVisibilityStatus(Bit7And6L, "SPi")
        Catch ex As Exception
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same split as VisibilityStatus_370. The high byte feeds "SPr", "PMi", "PMA" and "ton", and
    ''' the low byte feeds "toF", "Er0", "Er1" and "Er2".
    ''' </summary>
    Private Sub VisibilityStatus_376(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "SPr")
            GetVisibilityStatus(Bit3And2, "PMi")
            GetVisibilityStatus(Bit5And4, "PMA")
            GetVisibilityStatus(Bit7And6, "ton")

            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "toF")
            GetVisibilityStatus(Bit3And2L, "Er0")
            GetVisibilityStatus(Bit5And4L, "Er1")
            GetVisibilityStatus(Bit7And6L, "Er2")
        Catch ex As Exception
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same split as VisibilityStatus_370. The codes continue the "Er" sequence from "Er3" to "Er9"
    ''' and end with "dEU" on bits 7-6 of LowerByte.
    ''' </summary>
    Private Sub VisibilityStatus_377(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "Er3")
            GetVisibilityStatus(Bit3And2, "Er4")
            GetVisibilityStatus(Bit5And4, "Er5")
            GetVisibilityStatus(Bit7And6, "Er6")

            ' Example: LowerByte 12 (binary 00001100) sets bits 2 and 3, so Bit3And2L is 1 + 2 = 3
            ' for "Er8" and the other low fields are 0.
            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "Er7")
            GetVisibilityStatus(Bit3And2L, "Er8")
            GetVisibilityStatus(Bit5And4L, "Er9")
            GetVisibilityStatus(Bit7And6L, "dEU")
        Catch ex As Exception
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same split as VisibilityStatus_370. The high byte feeds "odS", "Con", "CoF" and "2on", and
    ''' the low byte feeds "2oF", "don", "doF" and "dnF".
    ''' </summary>
    Private Sub VisibilityStatus_378(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "odS")
            GetVisibilityStatus(Bit3And2, "Con")
            GetVisibilityStatus(Bit5And4, "CoF")
            GetVisibilityStatus(Bit7And6, "2on")

            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "2oF")
            GetVisibilityStatus(Bit3And2L, "don")
            GetVisibilityStatus(Bit5And4L, "doF")
            GetVisibilityStatus(Bit7And6L, "dnF")
        Catch ex As Exception
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same split as VisibilityStatus_370. The eight fields map to the codes from "MAo" to "bMP",
    ''' high byte first.
    ''' </summary>
    Private Sub VisibilityStatus_379(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "MAo")
            GetVisibilityStatus(Bit3And2, "dn1")
            GetVisibilityStatus(Bit5And4, "dF1")
            GetVisibilityStatus(Bit7And6, "LPd")

            ' Example: LowerByte 128 sets only bit 7, so Bit7And6L is 2 for "bMP".
            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "LPE")
            GetVisibilityStatus(Bit3And2L, "HPF")
            GetVisibilityStatus(Bit5And4L, "HPn")
            GetVisibilityStatus(Bit7And6L, "bMP")
        Catch ex As Exception
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same split as VisibilityStatus_370. It covers the codes from "bMA" to "dLd" and is the last
    ''' sub in this sequence.
    ''' </summary>
    Private Sub VisibilityStatus_380(HigherByte As Byte, LowerByte As Byte)
        Try
            Dim BitArrayHigherByte As New BitArray(New Byte() {HigherByte})
            Dim Bit1And0 As Byte = Convert.ToByte(BitArrayHigherByte(0)) + Convert.ToByte(BitArrayHigherByte(1)) * 2
            Dim Bit3And2 As Byte = Convert.ToByte(BitArrayHigherByte(2)) + Convert.ToByte(BitArrayHigherByte(3)) * 2
            Dim Bit5And4 As Byte = Convert.ToByte(BitArrayHigherByte(4)) + Convert.ToByte(BitArrayHigherByte(5)) * 2
            Dim Bit7And6 As Byte = Convert.ToByte(BitArrayHigherByte(6)) + Convert.ToByte(BitArrayHigherByte(7)) * 2

            GetVisibilityStatus(Bit1And0, "bMA")
            GetVisibilityStatus(Bit3And2, "bMi")
            GetVisibilityStatus(Bit5And4, "bon")
            GetVisibilityStatus(Bit7And6, "boF")

            ' Example: LowerByte 3 sets bits 0 and 1, so Bit1And0L is 3 for "bMn" and the three
            ' fields for "dLt", "dLr" and "dLd" are 0.
            Dim BitArrayLowerByte As New BitArray(New Byte() {LowerByte})
            Dim Bit1And0L As Byte = Convert.ToByte(BitArrayLowerByte(0)) + Convert.ToByte(BitArrayLowerByte(1)) * 2
            Dim Bit3And2L As Byte = Convert.ToByte(BitArrayLowerByte(2)) + Convert.ToByte(BitArrayLowerByte(3)) * 2
            Dim Bit5And4L As Byte = Convert.ToByte(BitArrayLowerByte(4)) + Convert.ToByte(BitArrayLowerByte(5)) * 2
            Dim Bit7And6L As Byte = Convert.ToByte(BitArrayLowerByte(6)) + Convert.ToByte(BitArrayLowerByte(7)) * 2

            GetVisibilityStatus(Bit1And0L, "bMn")
            GetVisibilityStatus(Bit3And2L, "dLt")
            GetVisibilityStatus(Bit5And4L, "dLr")
            GetVisibilityStatus(Bit7And6L, "dLd")
        Catch ex As Exception
            ' As in the other subs, a failure stops the remaining calls and is only logged, so the
            ' caller cannot tell whether all eight fields were handled.
            Call clsErrorHandler.LogError(ex)
        End Try

    End Sub

End Class
