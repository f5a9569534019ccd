' Once the splash form has appeared, it is forced to paint, held on screen for about a second, and
' then _objfrmMain is shown and the splash hidden. Failures are logged through clsErrorHandler
' rather than raised.
Imports System.Threading
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Public Class frmSplashScreen
    Private Sub WaitToShowSplash()
        Try
            Me.Opacity = 100
            Refresh()
            ' The sleep runs on the UI thread, so the splash stays painted but cannot respond
            ' during the pause.
            System.Threading.Thread.Sleep(1000)

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        Finally
            ' Runs whether or not the pause failed.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmSplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = " Version: 3.00F01"
    End Sub

    Private Sub frmSplashScreen_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            Refresh()
            ' The window is drawn once its first messages are handled, then shown for a second.
            Application.DoEvents()
            WaitToShowSplash()
            ' The main form is shown before the splash is hidden, so the two are never both off
            ' screen.
            _objfrmMain.Show()
            Me.Hide()
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
End Class
