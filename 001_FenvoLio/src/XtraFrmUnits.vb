''' <summary>
''' Units preference: English or Metric for every device screen of the main form.
''' </summary>
Public Class XtraFrmUnits

    ''' <summary>
    ''' The radio group is preset from the saved location: EU selects Metric, and any other location
    ''' selects English.
    ''' </summary>
    Private Sub XtraFrmUnits_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If selectedLocation = LocationInfo.EU Then
            rdGrpUnits.SelectedIndex = Units.Metric
        Else
            rdGrpUnits.SelectedIndex = Units.English
        End If
    End Sub

    Private Sub btnSetUnits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetUnits.Click
        Try
            With _objfrmMain
                ' Any index other than Metric, including no selection, switches all four device
                ' controls to English units.
                If rdGrpUnits.SelectedIndex = Units.Metric Then
                    .XtraUserControl_4701.ConfigureUI_MetricUnits()
                    .XtraUserControl_5101.ConfigureUI_MetricUnits_P510()
                    .XtraUserControl_CPA1.ConfigureUI_MetricUnits_CPA()
                    .XtraUserControl_R10111.ConfigureUI_MetricUnits()
                Else
                    .XtraUserControl_4701.ConfigureUI_EnglishUnits()
                    .XtraUserControl_5101.ConfigureUI_EnglishUnits_P510()
                    .XtraUserControl_CPA1.ConfigureUI_EnglishUnits_CPA()
                    .XtraUserControl_R10111.ConfigureUI_EnglishUnits()
                End If
            End With
            ' The form closes only when all four calls succeed; if one throws, the error is
            ' logged, later controls keep their old units and the form stays open.
            Me.Close()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
