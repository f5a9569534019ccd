' Stand-in for the device maker's serial library ECTSerialPortComm (not available here).
' Only the members the parts call: COMPORT, PortName, BaudRate, COMParity, ParitySettings,
' COMConnect and SendFrame. It does the real work on a System.IO.Ports.SerialPort:
' "COM" & n is opened as /dev/ttyS<n> on Linux (as is on Windows); SendFrame writes the
' Modbus CRC-16 (polynomial 0xA001, start 0xFFFF, low byte first) into the request's last two
' bytes, sends it and reads the reply until it is complete or the time-out passes.
Imports System.IO.Ports
Imports System.Threading

Namespace ECTSerialPortComm

    Public Class SerialPortCommunication

        ''' <summary>Parity as the callers name it: None/Odd/Even, parNone/parOdd/parEven, and
        ''' OFF/ON for the program's on/off setting (ON is even parity, the Modbus RTU default).</summary>
        Public Enum ParitySettings
            None = Parity.None
            Odd = Parity.Odd
            Even = Parity.Even
            parNone = Parity.None
            parOdd = Parity.Odd
            parEven = Parity.Even
            [OFF] = Parity.None
            [ON] = Parity.Even
        End Enum

        Private ReadOnly m_Port As New SerialPort()
        Private m_PortName As String = ""
        Private m_Parity As ParitySettings = ParitySettings.None
        Private ReadOnly m_Lock As New Object()

        ''' <summary>How long SendFrame waits for a complete reply, in milliseconds.</summary>
        Public Property ReplyTimeout As Integer = 500

        Public Sub New()
            m_Port.BaudRate = 9600
            m_Port.DataBits = 8
            m_Port.StopBits = StopBits.One
            m_Port.Parity = Parity.None
            m_Port.ReadTimeout = 50
        End Sub

        ''' <summary>The underlying port (callers read IsOpen, PortName, BaudRate, Parity).</summary>
        Public ReadOnly Property COMPORT As SerialPort
            Get
                Return m_Port
            End Get
        End Property

        ''' <summary>The port name as the program gives it ("COM9").</summary>
        Public Property PortName As String
            Get
                Return m_PortName
            End Get
            Set(value As String)
                m_PortName = value
                If Not m_Port.IsOpen AndAlso Not String.IsNullOrEmpty(value) Then m_Port.PortName = DeviceName(value)
            End Set
        End Property

        Public Property BaudRate As Integer
            Get
                Return m_Port.BaudRate
            End Get
            Set(value As Integer)
                If value > 0 Then m_Port.BaudRate = value
            End Set
        End Property

        Public Property COMParity As ParitySettings
            Get
                Return m_Parity
            End Get
            Set(value As ParitySettings)
                m_Parity = value
                m_Port.Parity = CType(CInt(value), Parity)
            End Set
        End Property

        ''' <summary>"COMn" is /dev/ttyS(n) on Linux; other names (and every name on Windows) stay as given.</summary>
        Public Shared Function DeviceName(ByVal name As String) As String
            If Environment.OSVersion.Platform = PlatformID.Unix AndAlso name.StartsWith("COM", StringComparison.OrdinalIgnoreCase) Then
                Dim n As Integer
                If Integer.TryParse(name.Substring(3), n) Then Return "/dev/ttyS" & n
            End If
            Return name
        End Function

        ''' <summary>Opens the port (closing it first if it is open). On failure returns False with the reason in ErrorMsg.</summary>
        Public Function COMConnect(ByVal PortName As String, ByVal BaudRate As Integer, ByVal Parity As ParitySettings, ByRef ErrorMsg As String) As Boolean
            Return Connect(PortName, BaudRate, CType(CInt(Parity), Parity), ErrorMsg)
        End Function

        Public Function COMConnect(ByVal PortName As String, ByVal BaudRate As Integer, ByVal Parity As Parity, ByRef ErrorMsg As String) As Boolean
            Return Connect(PortName, BaudRate, Parity, ErrorMsg)
        End Function

        Private Function Connect(ByVal name As String, ByVal baud As Integer, ByVal par As Parity, ByRef ErrorMsg As String) As Boolean
            SyncLock m_Lock
                Try
                    ErrorMsg = ""
                    If m_Port.IsOpen Then m_Port.Close()
                    If name Is Nothing OrElse name = "" Then name = m_PortName
                    If name.StartsWith("/dev/ttyS") Then name = "COM" & name.Substring(9)
                    m_PortName = name
                    m_Port.PortName = DeviceName(name)
                    If baud > 0 Then m_Port.BaudRate = baud
                    m_Port.Parity = par
                    m_Parity = CType(CInt(par), ParitySettings)
                    m_Port.DataBits = 8
                    m_Port.StopBits = StopBits.One
                    m_Port.Handshake = Handshake.None
                    m_Port.ReadTimeout = 50
                    m_Port.WriteTimeout = ReplyTimeout
                    m_Port.Open()
                    Return True
                Catch ex As Exception
                    ErrorMsg = "Unable to open " & name & ": " & ex.Message
                    Return False
                End Try
            End SyncLock
        End Function

        ''' <summary>Modbus CRC-16 of the first count bytes (polynomial 0xA001, start 0xFFFF).</summary>
        Public Shared Function CRC16(ByVal data() As Byte, ByVal count As Integer) As UShort
            Dim crc As Integer = &HFFFF
            For i As Integer = 0 To count - 1
                crc = crc Xor data(i)
                For b As Integer = 1 To 8
                    If (crc And 1) <> 0 Then crc = (crc >> 1) Xor &HA001 Else crc = crc >> 1
                Next
            Next
            Return CUShort(crc)
        End Function

        ''' <summary>
        ''' Puts the CRC into the last two bytes of InData, sends it and hands back the whole reply
        ''' (CRC included) in OutData. True when a complete reply with a good CRC came back that is
        ''' not a Modbus exception; otherwise False with the reason in ErrorStatus, and OutData holds
        ''' whatever arrived (an empty array when nothing did). NoofRegisters is accepted as callers
        ''' pass it; the reply's length is worked out from the reply itself.
        ''' </summary>
        Public Function SendFrame(ByRef InData() As Byte, ByRef OutData() As Byte, Optional ByRef ErrorStatus As String = "", Optional ByVal NoofRegisters As Integer = -1) As Boolean
            SyncLock m_Lock
                ErrorStatus = ""
                Dim reply As New List(Of Byte)
                Try
                    If InData Is Nothing OrElse InData.Length < 3 Then
                        ErrorStatus = "Invalid frame"
                        Return False
                    End If
                    If Not m_Port.IsOpen Then
                        ErrorStatus = "Port not open"
                        Return False
                    End If
                    Dim crc As UShort = CRC16(InData, InData.Length - 2)
                    InData(InData.Length - 2) = CByte(crc And &HFF)
                    InData(InData.Length - 1) = CByte(crc >> 8)

                    m_Port.DiscardInBuffer()
                    m_Port.Write(InData, 0, InData.Length)

                    Dim buf(511) As Byte
                    Dim deadline As DateTime = DateTime.Now.AddMilliseconds(ReplyTimeout)
                    Dim lastByte As DateTime = DateTime.MaxValue
                    Do
                        Dim n As Integer = 0
                        Try
                            n = m_Port.Read(buf, 0, buf.Length)
                        Catch tex As TimeoutException
                            n = 0
                        End Try
                        If n > 0 Then
                            For i As Integer = 0 To n - 1
                                reply.Add(buf(i))
                            Next
                            lastByte = DateTime.Now
                        End If
                        Dim expected As Integer = ExpectedLength(reply)
                        If expected > 0 AndAlso reply.Count >= expected Then
                            If reply.Count > expected Then reply.RemoveRange(expected, reply.Count - expected)
                            Exit Do
                        End If
                        ' A reply whose length can't be told from its header ends at a silence.
                        If expected = 0 AndAlso reply.Count > 0 AndAlso (DateTime.Now - lastByte).TotalMilliseconds > 100 Then Exit Do
                        If DateTime.Now > deadline Then
                            ErrorStatus = If(reply.Count = 0, "Time out: no reply", "Time out: incomplete reply")
                            Return False
                        End If
                    Loop

                    Dim rx() As Byte = reply.ToArray()
                    If rx.Length < 4 Then
                        ErrorStatus = "Invalid frame size"
                        Return False
                    End If
                    Dim rcrc As UShort = CRC16(rx, rx.Length - 2)
                    If rx(rx.Length - 2) <> CByte(rcrc And &HFF) OrElse rx(rx.Length - 1) <> CByte(rcrc >> 8) Then
                        ErrorStatus = "Invalid CRC"
                        Return False
                    End If
                    If (rx(1) And &H80) <> 0 Then
                        ErrorStatus = "Exception " & rx(2)
                        Return False
                    End If
                    Return True
                Catch ex As Exception
                    ErrorStatus = ex.Message
                    Return False
                Finally
                    OutData = reply.ToArray()
                End Try
            End SyncLock
        End Function

        ''' <summary>
        ''' Length of the reply from what has arrived of it: -1 while too little is there to tell,
        ''' 0 when its function gives no length (it then ends at a silence).
        ''' </summary>
        Private Shared Function ExpectedLength(ByVal r As List(Of Byte)) As Integer
            If r.Count < 2 Then Return -1
            Dim fc As Integer = r(1)
            If (fc And &H80) <> 0 Then Return 5                  ' exception: addr, fc|80, code, crc
            Select Case fc
                Case 1, 2, 3, 4, &H65, &H66                       ' byte count, maker's count byte
                    If r.Count < 3 Then Return -1
                    Return r(2) + 5
                Case 5, 6, 15, 16
                    Return 8
                Case &H2B                                        ' 43/14 read device identification
                    If r.Count < 8 Then Return -1
                    Dim p As Integer = 8
                    For o As Integer = 1 To r(7)
                        If r.Count < p + 2 Then Return -1
                        p += 2 + r(p + 1)
                    Next
                    Return p + 2
                Case Else
                    Return 0
            End Select
        End Function

    End Class

End Namespace
