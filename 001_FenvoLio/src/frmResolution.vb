''' <summary>
''' Preselects one of two resolution radio buttons on load: the 1024 button when OldResolutionX is
''' exactly 1024, otherwise the 800 button, so any other width falls back to 800. Closing the form
''' disposes it.
''' </summary>
Public Class frmResolution

#Region " Declaration "
    Private intWidth As Integer
    Private intHeight As Integer
#End Region

    Private Sub frmResolution_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()

    End Sub

    Private Sub frmResolution_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If OldResolutionX = 1024 Then
            rdobtn1024.Checked = True
        Else
            rdobtn800.Checked = True
        End If
    End Sub

End Class
