''' <summary>
''' Shows fixed version and installation text in two labels on load; clicking the close picture
''' closes the form.
''' </summary>
Public Class frmNewABout 

    ''' <summary>
    ''' Runs on this form's Load through Handles Me.Load, whatever its frmLogo name suggests.
    ''' </summary>
    Private Sub frmLogo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblVersion.Text = "Version 3.00F01"
        lblInstallation.Text = " Installation Date: Dec-01-2017"
    End Sub

    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click
        Me.Close()
    End Sub

End Class
