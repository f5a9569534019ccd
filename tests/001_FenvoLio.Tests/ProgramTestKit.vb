' Shared helpers of the program's tests: message pumping, answering the modal dialogs a user would
' answer, the serial line port and a one-connection SMTP listener on 127.0.0.1.
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Security.Cryptography.X509Certificates
Imports FenvoLio
Imports Xunit

' Every test shares the program's globals (mdlCommon, Settings) and one serial line.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Ui

    ''' <summary>COM9, or COM(SERIAL_LINE_PORT) when run.sh was given another port.</summary>
    Public ReadOnly Property PortNumber As Integer
        Get
            Return CInt(If(Environment.GetEnvironmentVariable("SERIAL_LINE_PORT"), "9"))
        End Get
    End Property

    ''' <summary>The program's My.Settings.</summary>
    Public ReadOnly Property Settings As FenvoLio.My.MySettings
        Get
            Return FenvoLio.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Pumps messages until cond holds or the time runs out.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If cond() Then Return True
            Threading.Thread.Sleep(10)
        Loop While sw.ElapsedMilliseconds < ms
        Return cond()
    End Function

    ''' <summary>Calls a member that is not public (an event handler).</summary>
    Public Function Run(ByVal o As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            Return m.Invoke(o, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Settings as on a machine where the location is chosen and the line is the stand-in's.</summary>
    Public Sub BaseSettings()
        With Settings
            .app_Location = "US"
            .app_COMPort = CByte(PortNumber)
            .app_BaudRate = 19200
            .app_Parity = 0
            .app_CommunicationProtocol = "StandardModbus"
            .IsCrashed = False
            .P470Count = 0 : .P510Count = 0 : .CPACount = 0 : .R1011Count = 0
            .P470DeviceAddress = New Specialized.StringCollection
            .P510DeviceAddress = New Specialized.StringCollection
            .CPADeviceAddress = New Specialized.StringCollection
            .R1011DeviceAddress = New Specialized.StringCollection
            .GaltatroDeviceAddress = New Specialized.StringCollection
        End With
        ReadUserSettings()
    End Sub

End Module

''' <summary>
''' While alive, acts on every modal window the program opens, as a user would: the handler gets the
''' form and the message text (message boxes) and answers or fills it in.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Private WithEvents m_Timer As New System.Windows.Forms.Timer With {.Interval = 50}
    Private ReadOnly m_Handler As Action(Of Form, String)
    Private ReadOnly m_Seen As New HashSet(Of Form)
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(ByVal handler As Action(Of Form, String))
        m_Handler = handler
        m_Timer.Start()
    End Sub

    ''' <summary>Answers every message box with the given result.</summary>
    Public Shared Function Answer(ByVal result As DialogResult) As Dialogs
        Return New Dialogs(Sub(f, t) f.DialogResult = result)
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso Not m_Seen.Contains(f) Then
                m_Seen.Add(f)
                Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Dim text As String = If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
                Texts.Add(text)
                m_Handler(f, text)
            End If
        Next
    End Sub

    Public ReadOnly Property All As String
        Get
            Return String.Join(" | ", Texts)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Stop()
        m_Timer.Dispose()
    End Sub

End Class

''' <summary>
''' A minimal SMTP server on 127.0.0.1 (any free port) that accepts every message and keeps its data.
''' It offers STARTTLS, with its own self-signed certificate (localhost.pfx, no password) that the
''' client trusts while the listener lives, and AUTH PLAIN, noting an account sent before STARTTLS.
''' </summary>
Friend Class SmtpListener
    Implements IDisposable

    Private ReadOnly m_Listener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly m_Certificate As X509Certificate2
    Public ReadOnly Messages As New List(Of String)
    Public AccountInClear As Boolean

    Public Sub New()
        m_Certificate = New X509Certificate2(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "localhost.pfx"), "")
        ServicePointManager.ServerCertificateValidationCallback = Function(o, c, ch, e) c IsNot Nothing AndAlso c.GetCertHashString() = m_Certificate.GetCertHashString()
        m_Listener.Start()
        Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(m_Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        Try
            Do
                Using c As TcpClient = m_Listener.AcceptTcpClient()
                    Dim s As IO.Stream = c.GetStream(), secure As Boolean = False
                    Dim r As New IO.StreamReader(s), w As New IO.StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
                    w.WriteLine("220 localhost")
                    Dim data As Text.StringBuilder = Nothing
                    Do
                        Dim line As String = r.ReadLine()
                        If line Is Nothing Then Exit Do
                        If data IsNot Nothing Then
                            If line = "." Then
                                SyncLock Messages
                                    Messages.Add(data.ToString())
                                End SyncLock
                                data = Nothing
                                w.WriteLine("250 OK")
                            Else
                                data.AppendLine(line)
                            End If
                        ElseIf line.StartsWith("DATA", StringComparison.OrdinalIgnoreCase) Then
                            data = New Text.StringBuilder
                            w.WriteLine("354 go on")
                        ElseIf line.StartsWith("QUIT", StringComparison.OrdinalIgnoreCase) Then
                            w.WriteLine("221 bye")
                            Exit Do
                        ElseIf line.StartsWith("EHLO", StringComparison.OrdinalIgnoreCase) Then
                            w.WriteLine("250-localhost")
                            w.WriteLine("250-STARTTLS")
                            w.WriteLine("250 AUTH PLAIN")
                        ElseIf line.StartsWith("STARTTLS", StringComparison.OrdinalIgnoreCase) Then
                            w.WriteLine("220 go on")
                            Dim ssl As New Net.Security.SslStream(s)
                            ssl.AuthenticateAsServer(m_Certificate)
                            s = ssl : secure = True
                            r = New IO.StreamReader(s) : w = New IO.StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
                        ElseIf line.StartsWith("AUTH", StringComparison.OrdinalIgnoreCase) Then
                            If Not secure Then AccountInClear = True
                            w.WriteLine("235 OK")
                        Else
                            w.WriteLine("250 OK")
                        End If
                    Loop
                    s.Dispose()
                End Using
            Loop
        Catch
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Listener.Stop()
        ServicePointManager.ServerCertificateValidationCallback = Nothing
    End Sub

End Class
