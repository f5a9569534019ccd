Imports ErrorHandler

Partial Public Class XtraUserControl_MCU
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' The history charts shown on the History tab. They cover the tab's own chart, grid,
    ''' chart-type radio and Save to PDF button, and do their work.
    ''' </summary>
    Friend WithEvents XtraUserControl_HistoryCharts1 As XtraUserControl_HistoryCharts

    ''' <summary>
    ''' Called from New after InitializeComponent: places the history charts on the History tab.
    ''' </summary>
    Private Sub AddHistoryCharts()
        XtraUserControl_HistoryCharts1 = New XtraUserControl_HistoryCharts()
        XtraUserControl_HistoryCharts1.Name = "XtraUserControl_HistoryCharts1"
        XtraUserControl_HistoryCharts1.Dock = System.Windows.Forms.DockStyle.Fill
        PanelControl7.Controls.Add(XtraUserControl_HistoryCharts1)
        XtraUserControl_HistoryCharts1.BringToFront()
    End Sub

    ''' <summary>
    ''' SelectedPageChanging fires before the new page is shown, so each page is filled before it
    ''' becomes visible. Pages are matched by caption text.
    ''' </summary>
    Private Sub XtraTabControl_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles XtraTabControl.SelectedPageChanging
        Try
            If e.Page.Text.Trim = "Status" Then
                UpdateUI_Status()
            ElseIf e.Page.Text.Trim = "Configuration" Then
                UpdateUI_Config()
            ElseIf e.Page.Text.Trim = "Device History" Then
                UpdateUI_History()
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
End Class
