' Stand-in for the framework's System.Management (WMI), which Mono does not implement. Built as
' assembly SystemManagement under the namespace System.Management. It answers the one query the
' program makes, "SELECT * FROM MSSerial_PortName" in root\WMI, from the machine's serial ports:
' the names SerialPort.GetPortNames gives (plus /dev/ttyUSB*, /dev/ttyACM*), each with
'   PortName     "COM" & the digits of the device name (as the program's ValidatePortNames does)
'   InstanceName the kernel driver and sysfs device path from /sys/class/tty/<name>/device
'                (a USB adapter's path holds "usb", an FTDI one's driver "ftdi_sio"), or
'                "SERIAL\" & the device's real path when sysfs knows no device (a pty).
' Any other query throws ManagementException, as WMI does for a class it does not have.
Imports System.IO
Imports System.IO.Ports

Namespace System.Management

    Public Class ManagementException
        Inherits Exception
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly m_Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public Property Item(ByVal propertyName As String) As Object
            Get
                If Not m_Properties.ContainsKey(propertyName) Then Throw New ManagementException("Not found: " & propertyName)
                Return m_Properties(propertyName)
            End Get
            Set(ByVal value As Object)
                m_Properties(propertyName) = value
            End Set
        End Property
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable(Of ManagementObject)

        Private ReadOnly m_Items As New List(Of ManagementObject)

        Friend Sub New(ByVal items As IEnumerable(Of ManagementObject))
            m_Items.AddRange(items)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly m_Scope As String
        Private ReadOnly m_Query As String

        Public Sub New(ByVal scope As String, ByVal queryString As String)
            m_Scope = scope
            m_Query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim q As String = System.Text.RegularExpressions.Regex.Replace(m_Query.Trim(), "\s+", " ")
            If Not m_Scope.Replace("/", "\").EndsWith("WMI", StringComparison.OrdinalIgnoreCase) OrElse
               Not q.Equals("SELECT * FROM MSSerial_PortName", StringComparison.OrdinalIgnoreCase) Then
                Throw New ManagementException("Invalid class")
            End If
            Return New ManagementObjectCollection(SerialPorts())
        End Function

        Private Shared Function SerialPorts() As List(Of ManagementObject)
            Dim names As New List(Of String)(SerialPort.GetPortNames())
            If Directory.Exists("/dev") Then
                For Each pattern As String In {"ttyUSB*", "ttyACM*"}
                    For Each f As String In Directory.GetFiles("/dev", pattern)
                        If Not names.Contains(f) Then names.Add(f)
                    Next
                Next
            End If
            Dim result As New List(Of ManagementObject)
            For Each name As String In names
                Dim obj As New ManagementObject()
                Dim baseName As String = Path.GetFileName(name)
                Dim digits As String = ""
                For Each c As Char In baseName
                    If Char.IsDigit(c) Then digits &= c
                Next
                obj("PortName") = If(name.StartsWith("COM", StringComparison.OrdinalIgnoreCase), name, "COM" & If(digits = "", "0", CInt(digits).ToString()))
                obj("InstanceName") = InstanceName(name, baseName)
                obj("Active") = True
                result.Add(obj)
            Next
            Return result
        End Function

        Private Shared Function InstanceName(ByVal name As String, ByVal baseName As String) As String
            Try
                Dim device As String = "/sys/class/tty/" & baseName & "/device"
                If Directory.Exists(device) Then
                    Dim real As String = RealPath(device)
                    Dim driver As String = "SERIAL"
                    If Directory.Exists(device & "/driver") Then driver = Path.GetFileName(RealPath(device & "/driver")).ToUpperInvariant()
                    Return driver & "\" & real & "\" & baseName
                End If
                Return "SERIAL\" & RealPath(name)
            Catch ex As Exception
                Return "SERIAL\" & name
            End Try
        End Function

        ''' <summary>Follows symbolic links, as readlink -f does.</summary>
        Private Shared Function RealPath(ByVal p As String) As String
            Try
                Dim psi As New ProcessStartInfo("readlink", "-f """ & p & """")
                psi.UseShellExecute = False
                psi.RedirectStandardOutput = True
                psi.CreateNoWindow = True
                Using pr As Process = Process.Start(psi)
                    Dim s As String = pr.StandardOutput.ReadToEnd().Trim()
                    pr.WaitForExit()
                    If s <> "" Then Return s
                End Using
            Catch
            End Try
            Return p
        End Function
    End Class

End Namespace
