Public Class XtrafrmGaltatroPassword
    Inherits DevExpress.XtraEditors.XtraForm
    Private m_ScreenName As String = ""
    Property ScreenName() As String
        Get
            Return m_ScreenName
        End Get
        Set(ByVal value As String)
            m_ScreenName = value
        End Set
    End Property
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ValidatePassword()
    End Sub

    ''' <summary>
    ''' One handler serves both boxes, so Enter in either field submits.
    ''' </summary>
    Private Sub txtPassword_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress, txtUsername.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ValidatePassword()
        End If
    End Sub

    Private Sub ValidatePassword()
        Try
            ' The username is trimmed and matched in any case, while the password must match
            ' exactly. Both come from the settings (GaltatroAdminUserName, GaltatroAdminPassword).
            If txtUsername.Text.ToLower().Trim() = My.Settings.GaltatroAdminUserName.ToLower() And txtPassword.Text = My.Settings.GaltatroAdminPassword Then
                ' The help screen only closes the form. Other screens also set GaltatroPassword and
                ' unlock admin mode.
                If (m_ScreenName.ToLower() = "help") Then
                    m_ScreenName = ""
                    Me.Close()
                Else
                    Me.Close()
                    GaltatroPassword = "1"
                    mdlCommon._objfrmMain.XtraUserControl_Galtatro1.AdminLoggedin()
                End If

                blnPasswordEntered = True
            Else
                MessageBox.Show("Username or Password is incorrect", "FenvoLio - PC Communication Software", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                ' On failure, clear only the password and return focus to it.
                txtPassword.Text = ""
                txtPassword.Focus()
                blnPasswordEntered = False
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
