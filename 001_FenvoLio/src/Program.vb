Class Program

    Private Sub New()
    End Sub

    <STAThread()> _
    Shared Sub Main()
        ' Skins and visual styles must be set before the first form exists.
        ' SetCompatibleTextRenderingDefault throws once any window has been created.
        DevExpress.UserSkins.BonusSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.Automatic)
        ReadUserSettings()
        Dim splash As frmSplashScreen
        If splash Is Nothing Then
            splash = New frmSplashScreen()
            Application.Run(splash)
        End If
    End Sub

    ''' <summary>
    ''' Check if the workstation has the location set
    ''' </summary>
    ''' <returns>TRUE if location setting is not empty or FALSE if not</returns>
    Public Shared Function IsLocationSet() As Boolean

        ' A value of only whitespace counts as not set.
        If My.Settings.app_Location.Trim <> String.Empty Then
            Return True
        End If
        Return False

    End Function

End Class
