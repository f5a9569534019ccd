''' <summary>
''' Message box that closes itself: Shown records the start time and starts the timer, and each tick
''' compares the elapsed seconds against that time.
''' </summary>
Public Class frmCustomMessageBox

    '=== define for Time Elapse Feature ====
    Dim CurrentTime As Date

    Private Sub frmCustomMessageBox_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            CurrentTime = Date.Now
            tmrAutoClose.Enabled = True
            tmrAutoClose.Start()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub tmrAutoClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoClose.Tick
        Try
            ' Closing needs a count above 2, so the form stays up for at least two seconds before
            ' any tick can close it.
            If DateDiff(DateInterval.Second, CurrentTime, Date.Now) > 2 Then
                Me.Close()
            Else

            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
