Imports ErrorHandler
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.Rendering

Partial Public Class XtraUserControl_HistoryCharts

    ''' <summary>
    ''' Shows the history of the selected unit (the History tab calls this on every refresh).
    ''' </summary>
    Public Overridable Sub UpdateUI_History()
        ViewHistory()
    End Sub

    ''' <summary>
    ''' Writes the PDF report of what the control shows to ReportFilePath.
    ''' </summary>
    Public Sub SaveToPDF(ByVal ReportFilePath As String)
        GenerateReport(ReportFilePath)
    End Sub

    Private Sub btnSaveToPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveToPDF.Click
        Try
            Dim SFDialog As New SaveFileDialog
            SFDialog.Filter = "PDF Files (*.pdf)|*.pdf"
            SFDialog.FileName = "History_" & Format(Now, "yyyyMMdd_HHmmss") & ".pdf"
            If SFDialog.ShowDialog() = DialogResult.OK Then
                Cursor = Cursors.WaitCursor
                SaveToPDF(SFDialog.FileName)
                Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Cursor = Cursors.Default
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A rendered document cannot take its sections again, so each report starts from a new
    ''' renderer, document and chart sections, styled as in New.
    ''' </summary>
    Private Sub NewReport()
        pdfRenderer = New PdfDocumentRenderer
        report = New Document
        SevenDayHistorySection = New MigraDoc.DocumentObjectModel.Section
        EventCountersSection = New MigraDoc.DocumentObjectModel.Section
        TenMostRecentAlarmsSection = New MigraDoc.DocumentObjectModel.Section

        mystyle = report.Styles("Heading1")
        mystyle.Font.Size = 20
        mystyle.Font.Bold = True
        mystyle.ParagraphFormat.Alignment = ParagraphAlignment.Center

        mystyle = report.Styles("Heading2")
        mystyle.Font.Size = 10
        mystyle.Font.Bold = True
        mystyle.ParagraphFormat.Alignment = ParagraphAlignment.Left
    End Sub
End Class
