' Builds and sends plain-text mail over SMTP with STARTTLS and a network credential. Callers set
' the address, subject and body properties, then call one of three send functions. Each send
' function creates a MailMessage and an SmtpClient inside Using blocks, so both are disposed. Each
' returns True only when Send returns without throwing, and reports failures in message boxes
' rather than rethrowing them. The three differ in where the SMTP account comes from: this
' object's SMTP properties, the registration settings, or the command-line settings. The
' command-line variant also takes the recipient, and optionally the sender, from the process
' command line.
Imports System
Imports System.Net.Mail
Imports System.Management
Imports System.Data.SqlClient


Public Class clsMailing
    ''' <summary>
    ''' InternetConnStatus yields FAIL when its last connection check returns False, and SUCCESS
    ''' otherwise.
    ''' </summary>
    Public Enum CONNECTION_STATUS
        SUCCESS = 1
        FAIL = 2
    End Enum
    Private m_From As String = ""
    Private m_To As String = ""
    Private m_Body As String = ""
    Private m_Subject As String = ""
    Private m_IsBodyHTML As Boolean = False
    Private m_IsVistaSystem As Boolean = False
    ''' <summary>
    ''' Server and port are copied from the settings when the instance is constructed, so changing
    ''' the settings later does not reach an existing instance.
    ''' </summary>
    Private m_SMTPServer As String = My.Settings.SMTPServer
    ''' <summary>
    ''' Held as a string but assigned to the Integer SmtpClient.Port at send time, so a non-numeric
    ''' value throws there and lands in the general Exception handler.
    ''' </summary>
    Private m_SMTPPort As String = My.Settings.SMTPPort
    ''' <summary>
    ''' Username and password have no initializer and stay Nothing until set, giving a credential
    ''' built from Nothing.
    ''' </summary>
    Private m_SMTPUserName As String
    Private m_SMTPPassword As String

    Public Property FromAddress() As String
        Get
            Return m_From
        End Get
        Set(ByVal value As String)
            m_From = value
        End Set
    End Property

    Public Property ToAddress() As String
        Get
            Return m_To
        End Get
        Set(ByVal value As String)
            m_To = value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return m_Subject
        End Get
        Set(ByVal value As String)
            m_Subject = value
        End Set
    End Property

    Public Property Body() As String
        Get
            Return m_Body
        End Get
        Set(ByVal value As String)
            m_Body = value
        End Set
    End Property

    Public Property BodyHTML() As Boolean
        Get
            Return m_IsBodyHTML
        End Get
        Set(ByVal value As Boolean)
            m_IsBodyHTML = value
        End Set
    End Property

    Public Property VistaSystem() As Boolean
        Get
            Return m_IsVistaSystem
        End Get
        Set(ByVal value As Boolean)
            m_IsVistaSystem = value
        End Set
    End Property

    Public Property SMTPServer() As String
        Get
            Return m_SMTPServer
        End Get
        Set(ByVal value As String)
            m_SMTPServer = value
        End Set
    End Property

    Public Property SMTPPort() As String
        Get
            Return m_SMTPPort
        End Get
        Set(ByVal value As String)
            m_SMTPPort = value
        End Set
    End Property

    Public Property SMTPUserName() As String
        Get
            Return m_SMTPUserName
        End Get
        Set(ByVal value As String)
            m_SMTPUserName = value
        End Set
    End Property

    Public Property SMTPPassword() As String
        Get
            Return m_SMTPPassword
        End Get
        Set(ByVal value As String)
            m_SMTPPassword = value
        End Set
    End Property

    ''' <summary>
    ''' CheckInetConnection is called three times and the first two results are discarded; only the
    ''' third call decides the status.
    ''' </summary>
    Public ReadOnly Property InternetConnStatus() As CONNECTION_STATUS
        Get
            CheckInetConnection()
            CheckInetConnection()
            If CheckInetConnection() = False Then
                Return CONNECTION_STATUS.FAIL
            Else
                Return CONNECTION_STATUS.SUCCESS
            End If
        End Get
    End Property

    Public Function SendMailToExternalUser() As Boolean
        Try
            ' Presetting False means the SmtpException branch, which never assigns the result,
            ' still returns False.
            SendMailToExternalUser = False
            ' MailMessage rejects a null, empty or malformed address in its constructor, before
            ' any SMTP traffic; that error reaches the general Exception handler.
            Using mail As New MailMessage(m_From, m_To)
                mail.Subject = m_Subject
                mail.Body = m_Body
                mail.IsBodyHtml = False
                Using smtpClient As New SmtpClient()
                    smtpClient.UseDefaultCredentials = False
                    ' Uses this object's SMTPUserName and SMTPPassword, unlike the other two send
                    ' functions, which read their accounts from settings.
                    smtpClient.Credentials = New System.Net.NetworkCredential(SMTPUserName, SMTPPassword)
                    smtpClient.DeliveryMethod = SmtpDeliveryMethod.Network
                    ' STARTTLS before the account is sent; a server that does not offer it fails the send.
                    smtpClient.EnableSsl = True
                    smtpClient.Host = SMTPServer
                    smtpClient.Port = SMTPPort
                    ' Blocks until the server accepts the message or an exception is thrown; only
                    ' a normal return reaches the True assignment.
                    smtpClient.Send(mail)
                End Using
            End Using
            SendMailToExternalUser = True
        Catch ex As SmtpException
            ' An SMTP failure shows only the server's message, in a single box.
            MsgBox(ex.Message.ToString)
        Catch ex As Exception

            ' Any other failure shows the exception text and then the generic helpdesk box, so two
            ' boxes appear.
            MsgBox(ex.Message.ToString)
            SendMailToExternalUser = False
            MsgBox("Unable to Send E-Mail!" & vbNewLine & "Please contact Helpdesk.")
        End Try
    End Function
    ''' <summary>
    ''' Same flow as SendMailToExternalUser, but the account, server and port come from the settings
    ''' (RegistrationMailUserName, RegistrationMailPassword, SMTPServer, SMTPPort). The SMTP
    ''' properties are ignored.
    ''' </summary>
    Public Function SendMailtoVelledexUser() As Boolean
        Try
            ' Same False-until-sent rule as SendMailToExternalUser.
            SendMailtoVelledexUser = False
            Using eml As New MailMessage(m_From, m_To)
                eml.Subject = m_Subject
                eml.Body = m_Body
                eml.IsBodyHtml = False

                Using smtpClient As SmtpClient = New SmtpClient
                    smtpClient.UseDefaultCredentials = False
                    smtpClient.Credentials = New System.Net.NetworkCredential(My.Settings.RegistrationMailUserName, My.Settings.RegistrationMailPassword)
                    smtpClient.DeliveryMethod = SmtpDeliveryMethod.Network
                    smtpClient.EnableSsl = True
                    smtpClient.Host = My.Settings.SMTPServer
                    ' Read directly from settings, so any SMTPServer or SMTPPort property changes
                    ' on this instance have no effect here.
                    smtpClient.Port = My.Settings.SMTPPort
                    smtpClient.Send(eml)
                End Using
            End Using
            SendMailtoVelledexUser = True
        Catch ex As SmtpException
            MsgBox(ex.Message.ToString())
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
            SendMailtoVelledexUser = False
            MsgBox("Unable to Send E-Mail!" & vbNewLine & "Please contact Helpdesk.")

        End Try
    End Function

    Public Function SendMail_CommandLine() As Boolean
        Try
            SendMail_CommandLine = False
            Dim strCmdLn As String
            Dim sCmdLnArr() As String
            Dim strToID As String
            strCmdLn = Command()
            sCmdLnArr = strCmdLn.Split(";")
            ' Split always returns at least one element, so this test always passes. An empty
            ' command line gives an empty recipient, which MailMessage rejects.
            If sCmdLnArr.Length >= 1 Then
                strToID = sCmdLnArr(0)
                ' Overwrites the m_From field itself, so the sender taken from the command line
                ' sticks for later sends on this instance. With only one part, the previously set
                ' FromAddress is kept.
                If sCmdLnArr.Length >= 2 Then m_From = sCmdLnArr(1)
            End If
            Using eml As New MailMessage(m_From, strToID)
                ' UTF-8 body encoding and high priority are set only on this command-line path.
                eml.BodyEncoding = System.Text.Encoding.UTF8
                eml.Subject = m_Subject
                eml.Body = m_Body
                eml.Priority = MailPriority.High
                eml.IsBodyHtml = False
                Using smtpClient As SmtpClient = New SmtpClient
                    smtpClient.UseDefaultCredentials = False
                    smtpClient.Credentials = New System.Net.NetworkCredential(My.Settings.CommandLineMailUserName, My.Settings.CommandLineMailPassword)
                    smtpClient.DeliveryMethod = SmtpDeliveryMethod.Network
                    smtpClient.EnableSsl = True
                    smtpClient.Host = My.Settings.SMTPServer
                    smtpClient.Port = My.Settings.SMTPPort
                    smtpClient.Send(eml)
                End Using
            End Using
            SendMail_CommandLine = True

        Catch ex As Exception
            SendMail_CommandLine = False
            MsgBox("Unable to Send E-Mail!" & vbNewLine & "Please contact Helpdesk.")

        End Try
    End Function

    Public Function IsConnected() As Boolean
        ' True only when the fixed intranet host answers a ping; this says nothing about whether
        ' the SMTP server is reachable.
        IsConnected = My.Computer.Network.Ping("intranet.example")
    End Function
End Class
