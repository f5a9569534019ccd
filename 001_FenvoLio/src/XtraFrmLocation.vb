''' <summary>
''' Shows a US/EU choice in a radio group, preselected on load from the shared GUI_Location value.
''' The add button then writes the choice to GUI_Location, selectedLocation and the saved
''' app_Location setting, and closes the form.
''' </summary>
Public Class XtraFrmLocation
    Private Sub btnAddModule_Click(sender As System.Object, e As System.EventArgs) Handles btnAddModule.Click
        ' Any index other than 0 or 1 matches no case, so the existing GUI_Location is saved as it
        ' is.
        Select Case rdGrpLocation.SelectedIndex
            Case 0
                GUI_Location = "US"
                selectedLocation = LocationInfo.US
            Case 1
                GUI_Location = "EU"
                selectedLocation = LocationInfo.EU
        End Select

        My.Settings.app_Location = GUI_Location
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub XtraFrmLocation_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        CenterToParent()
        LocationSettings()
    End Sub

    Private Sub LocationSettings()
        ' A missing value defaults both the radio group and GUI_Location to US.
        If GUI_Location Is Nothing Then
            rdGrpLocation.SelectedIndex = 0
            GUI_Location = "US"
        Else
            ' Case and surrounding spaces are ignored, so " Eu " selects index 1. An unrecognized
            ' value shows US but keeps GUI_Location unchanged.
            If GUI_Location.Trim.ToLower() = "us" Then
                rdGrpLocation.SelectedIndex = 0
            ElseIf GUI_Location.Trim.ToLower() = "eu" Then
                rdGrpLocation.SelectedIndex = 1
            Else
                rdGrpLocation.SelectedIndex = 0
            End If
        End If
    End Sub
End Class
