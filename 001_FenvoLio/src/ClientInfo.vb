''' <summary>
''' Facts about the computer the program runs on, as the registration form reads them.
''' </summary>
Public Class ClientInfo

    ''' <summary>
    ''' Name and version of the operating system, e.g. "Microsoft Windows NT 6.0.6002 Service Pack 2".
    ''' </summary>
    Public ReadOnly Property OsName() As String
        Get
            Return Environment.OSVersion.VersionString
        End Get
    End Property

End Class
