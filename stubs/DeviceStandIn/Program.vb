' Device stand-in (not product code): plays one or more of the devices the program talks to
' (CPA, Galtatro, MCU, P47, P510, R1011) at given addresses on one serial line, the device end of
' the pty pair that stubs/serial-line/run.sh makes.
'
'   mono DeviceStandIn.exe <device-end> <Type:address,Type:address,...> [data-dir]
'   e.g. mono DeviceStandIn.exe /tmp/ttyDEV "Galtatro:1,CPA:2" stubs/DeviceStandIn/data
'
' A request is taken once the bytes received end in a good Modbus CRC-16 (poly 0xA001, start
' 0xFFFF, low byte first) over all earlier bytes; bytes that never make a good CRC (a bad CRC) are
' dropped after 100 ms of silence and get no reply. Requests for an address no device has get no
' reply. Every reply gets the CRC added. Answers:
'   3 / 4   read holding / input registers:  [addr, fc, 2n, hi, lo, ..., crc]
'   6 / 16  write holding register(s), stored: reply [addr, fc, start, count|value, crc]
'   43/14   read device identification, code 1 = objects 0-2, 2 = objects 3-127, 3 = objects
'           128-255, 4 = the one object asked for: [addr, 2B, 0E, code, 83, 00, 00, n, (id, len,
'           value)..., crc]
'   0x65    the maker's read [addr, 65, 01, obj, ...]: reply [addr, 65, count, 06, 01, obj, 00, 00,
'           data..., crc] where count = data length + 5 (the frame is count + 5 bytes long)
'   0x66    the maker's write [addr, 66, len, 06, 01, obj, 00, 00, data..., crc]: the data bytes
'           overwrite the object's data from its start; reply [addr, 66, 03, 06, 01, obj, crc]
' In a read block, registers the data file does not name read 0; a read of registers/objects none
' of which the data file defines, or any other function, gets the Modbus exception reply
' [addr, fc Or 0x80, 02 (or 01 for an unknown function), crc]. The register tables and the 0x65
' objects are kept apart: a 0x66 write shows in 0x65 reads only, a 6/16 write in 3 reads only.
'
' Data files: <data-dir>/<Type>.txt, one per device type; every device of that type starts from
' it, and writes are kept in memory for the run. No file for a type = that type answers nothing.
' Format, one entry a line, '#' starts a comment, words separated by blanks:
'   input   <start-register> <value> <value> ...   function 4 registers, from start upwards
'   holding <start-register> <value> <value> ...   function 3 registers (6/16 write these)
'   ect     <object> <value> <value> ...           0x65 data of object (reply bytes 8, 9, ...);
'                                                  more lines for one object carry on its data
'   ident   <object-id> <value> <value> ...        43/14 identification object value (whole)
' Numbers are decimal or 0x-hex; registers are 16-bit, ect/ident values bytes.
' A value may also be   N*v   (N copies of v)   or   "text"   (one value per character, so in a
' register table each character fills the low byte of one register, high byte 0).
' Register lines that overlap: the later line wins.
Imports System.IO
Imports System.Text

Module Program

    Class Device
        Public Type As String
        Public Address As Byte
        Public Input As New Dictionary(Of Integer, Integer)
        Public Holding As New Dictionary(Of Integer, Integer)
        Public Ect As New Dictionary(Of Integer, List(Of Byte))
        Public Ident As New SortedDictionary(Of Integer, Byte())
    End Class

    Private ReadOnly Devices As New Dictionary(Of Byte, Device)

    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: DeviceStandIn.exe <device-end> <Type:address,...> [data-dir]")
            Return 2
        End If
        Dim dataDir As String = If(args.Length > 2, args(2), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"))
        For Each spec As String In args(1).Split(","c)
            If spec.Trim() = "" Then Continue For
            Dim parts() As String = spec.Trim().Split(":"c)
            Dim dev As New Device With {.Type = parts(0), .Address = CByte(parts(1))}
            Dim file As String = Path.Combine(dataDir, dev.Type & ".txt")
            If IO.File.Exists(file) Then
                Load(dev, file)
                Devices(dev.Address) = dev
                Log("device " & dev.Type & " at address " & dev.Address & " from " & file)
            Else
                Log("device " & dev.Type & " at address " & dev.Address & ": no " & file & ", answers nothing")
            End If
        Next
        Using line As New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            Log("listening on " & args(0))
            Serve(line)
        End Using
        Return 0
    End Function

    Sub Log(ByVal text As String)
        Console.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff") & " " & text)
        Console.Out.Flush()
    End Sub

    Function Hex(ByVal b As IEnumerable(Of Byte)) As String
        Return String.Join(" ", b.Select(Function(x) x.ToString("X2")))
    End Function

#Region "Data file"

    Sub Load(ByVal dev As Device, ByVal file As String)
        Dim n As Integer = 0
        For Each raw As String In IO.File.ReadAllLines(file)
            n += 1
            Dim text As String = StripComment(raw).Trim()
            If text = "" Then Continue For
            Dim words As List(Of String) = Split(text)
            Try
                Dim kind As String = words(0).ToLowerInvariant()
                Dim key As Integer = Number(words(1))
                Dim values As New List(Of Integer)
                For i As Integer = 2 To words.Count - 1
                    values.AddRange(Values_(words(i)))
                Next
                Select Case kind
                    Case "input", "holding"
                        Dim table = If(kind = "input", dev.Input, dev.Holding)
                        For i As Integer = 0 To values.Count - 1
                            table(key + i) = values(i) And &HFFFF
                        Next
                    Case "ect"
                        If Not dev.Ect.ContainsKey(key) Then dev.Ect(key) = New List(Of Byte)
                        dev.Ect(key).AddRange(values.Select(Function(v) CByte(v And &HFF)))
                    Case "ident"
                        dev.Ident(key) = values.Select(Function(v) CByte(v And &HFF)).ToArray()
                    Case Else
                        Throw New FormatException("unknown entry " & words(0))
                End Select
            Catch ex As Exception
                Log(file & " line " & n & ": " & ex.Message)
            End Try
        Next
    End Sub

    Function StripComment(ByVal s As String) As String
        Dim quoted As Boolean = False
        For i As Integer = 0 To s.Length - 1
            If s(i) = """"c Then quoted = Not quoted
            If s(i) = "#"c AndAlso Not quoted Then Return s.Substring(0, i)
        Next
        Return s
    End Function

    ''' <summary>Splits on blanks, keeping "quoted text" (with its blanks) as one word.</summary>
    Function Split(ByVal s As String) As List(Of String)
        Dim words As New List(Of String)
        Dim i As Integer = 0
        While i < s.Length
            If Char.IsWhiteSpace(s(i)) Then i += 1 : Continue While
            Dim j As Integer = i
            If s(i) = """"c Then
                j = s.IndexOf(""""c, i + 1)
                If j < 0 Then Throw New FormatException("unclosed quote")
                j += 1
            Else
                While j < s.Length AndAlso Not Char.IsWhiteSpace(s(j))
                    j += 1
                End While
            End If
            words.Add(s.Substring(i, j - i))
            i = j
        End While
        Return words
    End Function

    Function Values_(ByVal word As String) As List(Of Integer)
        Dim result As New List(Of Integer)
        If word.StartsWith("""") Then
            For Each c As Char In word.Substring(1, word.Length - 2)
                result.Add(AscW(c))
            Next
        ElseIf word.Contains("*") Then
            Dim p() As String = word.Split("*"c)
            For k As Integer = 1 To Number(p(0))
                result.Add(Number(p(1)))
            Next
        Else
            result.Add(Number(word))
        End If
        Return result
    End Function

    Function Number(ByVal word As String) As Integer
        If word.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt32(word.Substring(2), 16)
        Return Integer.Parse(word)
    End Function

#End Region

#Region "Line"

    Function CRC16(ByVal data As IList(Of Byte), ByVal count As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To count - 1
            crc = crc Xor data(i)
            For b As Integer = 1 To 8
                If (crc And 1) <> 0 Then crc = (crc >> 1) Xor &HA001 Else crc = crc >> 1
            Next
        Next
        Return crc
    End Function

    Function CrcOk(ByVal f As List(Of Byte)) As Boolean
        If f.Count < 4 Then Return False
        Dim crc As Integer = CRC16(f, f.Count - 2)
        Return f(f.Count - 2) = (crc And &HFF) AndAlso f(f.Count - 1) = (crc >> 8)
    End Function

    Sub Serve(ByVal line As Stream)
        Dim buf(1023) As Byte
        Dim frame As New List(Of Byte)
        Dim last As DateTime = DateTime.Now
        Do
            Dim n As Integer = line.Read(buf, 0, buf.Length)
            If n <= 0 Then Threading.Thread.Sleep(10) : Continue Do
            If frame.Count > 0 AndAlso (DateTime.Now - last).TotalMilliseconds > 100 Then
                Log("dropped (bad CRC or incomplete): " & Hex(frame))
                frame.Clear()
            End If
            last = DateTime.Now
            For i As Integer = 0 To n - 1
                frame.Add(buf(i))
            Next
            If CrcOk(frame) Then
                Dim reply As List(Of Byte) = Answer(frame)
                Log("rx " & Hex(frame))
                frame.Clear()
                If reply IsNot Nothing Then
                    Dim crc As Integer = CRC16(reply, reply.Count)
                    reply.Add(CByte(crc And &HFF))
                    reply.Add(CByte(crc >> 8))
                    line.Write(reply.ToArray(), 0, reply.Count)
                    line.Flush()
                    Log("tx " & Hex(reply))
                End If
            End If
        Loop
    End Sub

#End Region

#Region "Answers"

    ''' <summary>The reply without its CRC, or Nothing for no reply.</summary>
    Function Answer(ByVal f As List(Of Byte)) As List(Of Byte)
        Dim dev As Device = Nothing
        If Not Devices.TryGetValue(f(0), dev) Then Return Nothing
        Dim fc As Byte = f(1)
        Dim r As New List(Of Byte) From {f(0), fc}
        Select Case fc
            Case 3, 4
                If f.Count < 8 Then Return Nothing
                Dim table = If(fc = 3, dev.Holding, dev.Input)
                Dim start As Integer = f(2) * 256 + f(3), count As Integer = f(4) * 256 + f(5)
                If count < 1 OrElse count > 125 OrElse Not Enumerable.Range(start, count).Any(Function(a) table.ContainsKey(a)) Then Return Fault(f, 2)
                r.Add(CByte(count * 2))
                For a As Integer = start To start + count - 1
                    Dim v As Integer = 0
                    table.TryGetValue(a, v)
                    r.Add(CByte(v >> 8)) : r.Add(CByte(v And &HFF))
                Next
            Case 6
                If f.Count < 8 Then Return Nothing
                dev.Holding(f(2) * 256 + f(3)) = f(4) * 256 + f(5)
                r.AddRange(f.GetRange(2, 4))
            Case 16
                If f.Count < 9 Then Return Nothing
                Dim start As Integer = f(2) * 256 + f(3), count As Integer = f(4) * 256 + f(5)
                If f.Count < 7 + count * 2 + 2 Then Return Fault(f, 3)
                For i As Integer = 0 To count - 1
                    dev.Holding(start + i) = f(7 + 2 * i) * 256 + f(8 + 2 * i)
                Next
                r.AddRange(f.GetRange(2, 4))
            Case &H2B
                If f.Count < 7 OrElse f(2) <> &HE Then Return Fault(f, 1)
                Dim code As Integer = f(3), obj As Integer = f(4)
                Dim ids = dev.Ident.Keys.Where(Function(k) (code = 1 AndAlso k <= 2) OrElse (code = 2 AndAlso k >= 3 AndAlso k <= &H7F) OrElse (code = 3 AndAlso k >= &H80) OrElse (code = 4 AndAlso k = obj)).ToList()
                If ids.Count = 0 Then Return Fault(f, 2)
                r.AddRange({CByte(&HE), CByte(code), CByte(&H83), CByte(0), CByte(0), CByte(ids.Count)})
                For Each k As Integer In ids
                    r.Add(CByte(k)) : r.Add(CByte(dev.Ident(k).Length)) : r.AddRange(dev.Ident(k))
                Next
            Case &H65
                If f.Count < 6 OrElse Not dev.Ect.ContainsKey(f(3)) Then Return Fault(f, 2)
                Dim data As List(Of Byte) = dev.Ect(f(3))
                r.AddRange({CByte(data.Count + 5), CByte(6), CByte(1), f(3), CByte(0), CByte(0)})
                r.AddRange(data)
            Case &H66
                If f.Count < 10 Then Return Nothing
                Dim obj As Byte = f(5)
                If Not dev.Ect.ContainsKey(obj) Then dev.Ect(obj) = New List(Of Byte)
                Dim data As List(Of Byte) = dev.Ect(obj)
                For i As Integer = 8 To f.Count - 3
                    If i - 8 < data.Count Then data(i - 8) = f(i) Else data.Add(f(i))
                Next
                r.AddRange({CByte(3), CByte(6), CByte(1), obj})
            Case Else
                Return Fault(f, 1)
        End Select
        Return r
    End Function

    Function Fault(ByVal f As List(Of Byte), ByVal code As Byte) As List(Of Byte)
        Return New List(Of Byte) From {f(0), CByte(f(1) Or &H80), code}
    End Function

#End Region

End Module
