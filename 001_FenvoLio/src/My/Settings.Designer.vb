Namespace My

    ''' <summary>
    ''' The program's user settings (My.Settings): every setting the forms and modules read and write.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Reads every setting before saving: Mono's settings provider writes a setting that was
        ''' never read as an empty value, which the next start reads back instead of its default.
        ''' </summary>
        Public Overrides Sub Save()
            For Each objProperty As Global.System.Configuration.SettingsProperty In Me.Properties
                Dim objValue As Object = Me(objProperty.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property app_Location() As String
            Get
                Return CType(Me("app_Location"),String)
            End Get
            Set
                Me("app_Location") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("19200")>  _
        Public Property app_BaudRate() As Integer
            Get
                Return CType(Me("app_BaudRate"),Integer)
            End Get
            Set
                Me("app_BaudRate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property app_Parity() As Byte
            Get
                Return CType(Me("app_Parity"),Byte)
            End Get
            Set
                Me("app_Parity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property app_COMPort() As Byte
            Get
                Return CType(Me("app_COMPort"),Byte)
            End Get
            Set
                Me("app_COMPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("StandardModbus")>  _
        Public Property app_CommunicationProtocol() As String
            Get
                Return CType(Me("app_CommunicationProtocol"),String)
            End Get
            Set
                Me("app_CommunicationProtocol") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property app_SelectedModule() As String
            Get
                Return CType(Me("app_SelectedModule"),String)
            End Get
            Set
                Me("app_SelectedModule") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsCrashed() As Boolean
            Get
                Return CType(Me("IsCrashed"),Boolean)
            End Get
            Set
                Me("IsCrashed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P470Count() As Integer
            Get
                Return CType(Me("P470Count"),Integer)
            End Get
            Set
                Me("P470Count") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property P510Count() As Integer
            Get
                Return CType(Me("P510Count"),Integer)
            End Get
            Set
                Me("P510Count") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CPACount() As Integer
            Get
                Return CType(Me("CPACount"),Integer)
            End Get
            Set
                Me("CPACount") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property R1011Count() As Integer
            Get
                Return CType(Me("R1011Count"),Integer)
            End Get
            Set
                Me("R1011Count") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>  _
        Public Property P470DeviceAddress() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("P470DeviceAddress"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("P470DeviceAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>  _
        Public Property P510DeviceAddress() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("P510DeviceAddress"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("P510DeviceAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>  _
        Public Property CPADeviceAddress() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("CPADeviceAddress"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("CPADeviceAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>  _
        Public Property R1011DeviceAddress() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("R1011DeviceAddress"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("R1011DeviceAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>  _
        Public Property GaltatroDeviceAddress() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("GaltatroDeviceAddress"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("GaltatroDeviceAddress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ScanP470() As Boolean
            Get
                Return CType(Me("ScanP470"),Boolean)
            End Get
            Set
                Me("ScanP470") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ScanP510() As Boolean
            Get
                Return CType(Me("ScanP510"),Boolean)
            End Get
            Set
                Me("ScanP510") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ScanCPA() As Boolean
            Get
                Return CType(Me("ScanCPA"),Boolean)
            End Get
            Set
                Me("ScanCPA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ScanR1011() As Boolean
            Get
                Return CType(Me("ScanR1011"),Boolean)
            End Get
            Set
                Me("ScanR1011") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ScanGaltatro() As Boolean
            Get
                Return CType(Me("ScanGaltatro"),Boolean)
            End Get
            Set
                Me("ScanGaltatro") = value
            End Set
        End Property

        ''' <summary>
        ''' Mail server of the registration mail (clsMailing) and its port.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>  _
        Public Property SMTPServer() As String
            Get
                Return CType(Me("SMTPServer"),String)
            End Get
            Set
                Me("SMTPServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property SMTPPort() As Integer
            Get
                Return CType(Me("SMTPPort"),Integer)
            End Get
            Set
                Me("SMTPPort") = value
            End Set
        End Property

        ''' <summary>
        ''' Login of the Galtatro admin mode (XtrafrmGaltatroPassword). Application settings: read-only,
        ''' and saved in no user's settings file.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("administrator")>  _
        Public ReadOnly Property GaltatroAdminUserName() As String
            Get
                Return CType(Me("GaltatroAdminUserName"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("admin")>  _
        Public ReadOnly Property GaltatroAdminPassword() As String
            Get
                Return CType(Me("GaltatroAdminPassword"),String)
            End Get
        End Property

        ''' <summary>
        ''' Mail account of the registration mails (clsMailing.SendMailtoVelledexUser). Application
        ''' settings, like the admin login above.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("mail.user1")>  _
        Public ReadOnly Property RegistrationMailUserName() As String
            Get
                Return CType(Me("RegistrationMailUserName"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("<SMTP_PASSWORD>")>  _
        Public ReadOnly Property RegistrationMailPassword() As String
            Get
                Return CType(Me("RegistrationMailPassword"),String)
            End Get
        End Property

        ''' <summary>
        ''' Mail account of the command-line mail (clsMailing.SendMail_CommandLine). Application
        ''' settings, like the admin login above.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("mail.user2")>  _
        Public ReadOnly Property CommandLineMailUserName() As String
            Get
                Return CType(Me("CommandLineMailUserName"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("<SMTP_PASSWORD>")>  _
        Public ReadOnly Property CommandLineMailPassword() As String
            Get
                Return CType(Me("CommandLineMailPassword"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.FenvoLio.My.MySettings
            Get
                Return Global.FenvoLio.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
