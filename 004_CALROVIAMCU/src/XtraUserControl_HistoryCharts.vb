' Shows one device's stored history in three views that a radio group switches between: a
' seven-day grid, an event-count chart and a chart of the ten most recent alarms. ViewHistory
' finds the entry of lstCoreMCUDevice whose DeviceID equals SelectedDeviceNo and passes its
' history to ShowHistory. ShowHistory fills the grid cells and text boxes, then rebuilds each
' chart's points before writing values into them. GenerateReport captures the three views as
' bitmaps through SaveImages and ResizeImage. It then builds a MigraDoc document with the status,
' configuration and history sections first and the three picture sections last, and renders it to
' PDF. The history arrays are read from index 1, so element 1 lands in grid column 0, chart point
' 0 and PDF column 1.
Imports System.Windows.Forms.DataVisualization
Imports System.IO
Imports ECTSerialPortComm
Imports ErrorHandler
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.Rendering
Imports Color = System.Drawing.Color
Imports Orientation = MigraDoc.DocumentObjectModel.Orientation


''' <summary>
''' The control keeps no history of its own. Every fill reads lstCoreMCUDevice and SelectedDeviceNo
''' at the moment of the call, so the views change only when ViewHistory or ShowHistory runs again.
''' </summary>
Public Class XtraUserControl_HistoryCharts
    ''' <summary>
    ''' The renderer, the document and the three chart sections are created in New and created again
    ''' by every GenerateReport call (NewReport).
    ''' </summary>
    Dim pdfRenderer As PdfDocumentRenderer
    Dim report As Document
    Dim SevenDayHistorySection As MigraDoc.DocumentObjectModel.Section
    Dim EventCountersSection As MigraDoc.DocumentObjectModel.Section
    Dim TenMostRecentAlarmsSection As MigraDoc.DocumentObjectModel.Section

    ''' <summary>
    ''' Working handle for one built-in MigraDoc style at a time. New points it first at Heading1
    ''' and then at Heading2, and the edits land in report's style table, which AddParagraph(text,
    ''' "Heading2") later looks up by name.
    ''' </summary>
    Dim mystyle As Style


#Region " Constructor "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' InitializeComponent must run first, because it creates the grid, charts and text boxes
        ' that these helpers touch.
        DataGridInitialize()
        ' The designer series must already hold at least 18 event points and 10 alarm points.
        ' These helpers have no Try, so fewer points would make New itself throw.
        EventsCountChartsInitialize()
        TenMostRecentAlarmsChartsInitialize()
        ' Index 0 makes the seven-day grid the view selected at start; the handler below sets the
        ' visibility for each index.
        rbtnChartType.SelectedIndex = 0

        pdfRenderer = New PdfDocumentRenderer
        report = New Document
        SevenDayHistorySection = New MigraDoc.DocumentObjectModel.Section
        EventCountersSection = New MigraDoc.DocumentObjectModel.Section
        TenMostRecentAlarmsSection = New MigraDoc.DocumentObjectModel.Section

        ' Styles(name) returns the document's own style object, so these edits apply to every
        ' paragraph that later names Heading1 in this document: 20-point, bold, centred titles.
        mystyle = report.Styles("Heading1")
        mystyle.Font.Size = 20
        mystyle.Font.Bold = True
        mystyle.ParagraphFormat.Alignment = ParagraphAlignment.Center

        ' Heading2 is used for every table and chart caption, and is set to 10-point, bold and
        ' left-aligned.
        mystyle = report.Styles("Heading2")
        mystyle.Font.Size = 10
        mystyle.Font.Bold = True
        mystyle.ParagraphFormat.Alignment = ParagraphAlignment.Left

    End Sub
#End Region

#Region " Chart Initialization "

    ''' <summary>
    ''' YValues.SetValue(0, 0) writes the value 0 at array index 0, which is the point's first Y
    ''' value. ReInitializeChartTenMostRecentAlarms later replaces these points outright.
    ''' </summary>
    Private Sub TenMostRecentAlarmsChartsInitialize()
        Dim i As Integer

        For i = 0 To 9
            chartTenMostRecentAlarms.Series(0).Points(i).YValues.SetValue(0, 0)
        Next
    End Sub

    ''' <summary>
    ''' Zeroes points 0 to 17 of the event-count series, eighteen in all, and blanks the four total
    ''' boxes so they start empty.
    ''' </summary>
    Private Sub EventsCountChartsInitialize()
        Dim i As Integer

        For i = 0 To 17
            chartEventCounts.Series(0).Points(i).YValues.SetValue(0, 0)
        Next

        txtCompressorStarts.Text = ""
        txtCompressorRuntime.Text = ""
        txtSOLRunHistory.Text = ""
        txtCCHRunHistory.Text = ""
    End Sub
#End Region

#Region "Seven Day History Datagrid Initialize"
    ''' <summary>
    ''' The row indexes set here are what ViewHistory writes to. Rows 0 to 3 take the compressor,
    ''' SOL and CCH series, and rows 4 to 19 take the per-code counts.
    ''' </summary>
    Private Sub DataGridInitialize()
        ' Rows.Add(20) appends twenty blank rows in one call. ShowHistory's second loop takes its
        ' upper bound from Rows.Count, so adding or removing a row here changes which codes that
        ' loop reads.
        dgvSevenDayHistory.Rows.Add(20)
        ' DataGridView1 is an empty grid that lies first in Controls, over all three views, and would
        ' hide them; nothing fills it, so it is kept out of sight.
        DataGridView1.Visible = False

        ' These header texts are labels only. ShowHistory decides by row index what each row
        ' displays, so reordering these lines would not move the data with them.
        dgvSevenDayHistory.Rows(0).HeaderCell.Value = "Compressor Starts"
        dgvSevenDayHistory.Rows(1).HeaderCell.Value = "Compressor Run Time"
        dgvSevenDayHistory.Rows(2).HeaderCell.Value = "SOL Run History"
        dgvSevenDayHistory.Rows(3).HeaderCell.Value = "CCH Run History"
        dgvSevenDayHistory.Rows(4).HeaderCell.Value = "Locked Rotor Trip"
        dgvSevenDayHistory.Rows(5).HeaderCell.Value = "Locked Rotor LockOut"
        dgvSevenDayHistory.Rows(6).HeaderCell.Value = "Welded Contactor"
        dgvSevenDayHistory.Rows(7).HeaderCell.Value = "Trip"
        dgvSevenDayHistory.Rows(8).HeaderCell.Value = "Code1-Long Run Time"
        dgvSevenDayHistory.Rows(9).HeaderCell.Value = "Code2-Compressor(Pressure) Trip"
        dgvSevenDayHistory.Rows(10).HeaderCell.Value = "Code2-Compressor(Pressure) Lockout"
        dgvSevenDayHistory.Rows(11).HeaderCell.Value = "Code3-Pressure Switch Cycling Trip"
        dgvSevenDayHistory.Rows(12).HeaderCell.Value = "Code3-Pressure Switch Cycling Lockout"
        dgvSevenDayHistory.Rows(13).HeaderCell.Value = "Code5-Compressor(Moderate Run) Trip"
        dgvSevenDayHistory.Rows(14).HeaderCell.Value = "Spare High Temperature Lockout"
        dgvSevenDayHistory.Rows(15).HeaderCell.Value = "Motor High Temperature Open or Short Lockout"
        dgvSevenDayHistory.Rows(16).HeaderCell.Value = "Reverse Phase Lockout"
        dgvSevenDayHistory.Rows(17).HeaderCell.Value = "Missing Phase Lockout"
        dgvSevenDayHistory.Rows(18).HeaderCell.Value = "Scroll High Temperature Lockout"
        dgvSevenDayHistory.Rows(19).HeaderCell.Value = "Motor High Temperature Lockout"

    End Sub
#End Region

#Region "Radio Button Chart Changed"
    ''' <summary>
    ''' Each index shows exactly one view and hides the other two. Any index other than 0, 1 or 2
    ''' leaves the visibility as it was.
    ''' </summary>
    Private Sub rbtnChartType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnChartType.SelectedIndexChanged
        Try

            If rbtnChartType.SelectedIndex = 0 Then
                pnlTitleForSevendayHistory.Visible = True
                dgvSevenDayHistory.Visible = True
                chartEventCounts.Visible = False
                pnlEventCouters.Visible = False
                chartTenMostRecentAlarms.Visible = False
                tbl10MostRecentAlarms.Visible = False
            ElseIf rbtnChartType.SelectedIndex = 1 Then
                pnlTitleForSevendayHistory.Visible = False
                dgvSevenDayHistory.Visible = False
                chartEventCounts.Visible = True
                pnlEventCouters.Visible = True
                ' The counter panel is brought to the front so its labels sit above the event
                ' chart that shares its area.
                pnlEventCouters.BringToFront()
                chartTenMostRecentAlarms.Visible = False
                tbl10MostRecentAlarms.Visible = False

            ElseIf rbtnChartType.SelectedIndex = 2 Then
                pnlTitleForSevendayHistory.Visible = False
                dgvSevenDayHistory.Visible = False
                chartEventCounts.Visible = False
                pnlEventCouters.Visible = False
                chartTenMostRecentAlarms.Visible = True
                tbl10MostRecentAlarms.Visible = True
                ' Likewise the alarm label table is raised above the ten-alarm chart.
                tbl10MostRecentAlarms.BringToFront()
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region

#Region "View History"
    ''' <summary>
    ''' The scan covers the whole list rather than stopping at the first hit. If several entries
    ''' share the selected ID, each is shown in turn and the last one stays on screen.
    ''' </summary>
    Private Sub ViewHistory()
        Try
            Dim Index As Integer


            For Index = 0 To lstCoreMCUDevice.Count - 1


                ' Both sides are parsed as integers, so "05" matches "5". A value that is not a
                ' number raises FormatException, which the Catch logs, and the scan ends there.
                If Integer.Parse(lstCoreMCUDevice(Index).MCU_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    ShowHistory(lstCoreMCUDevice(Index).MCU_History)
                End If
            Next

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid, the counters and both charts from one history. ViewHistory passes the
    ''' selected unit's history; a control that derives from this one may pass its own.
    ''' </summary>
    Protected Sub ShowHistory(ByVal MCU_History As clsMCU_History)
        ' A single Try covers every step. An exception partway through leaves the grid and charts
        ' partly updated, mixing new values with those of the previous history.
        Try
            Dim i As Integer
            Dim j As Integer
            Dim AlertCode As Byte

                    'Compressor and CCh Run History for Seven days history grid 
                    For i = 0 To 7
                        ' String.Concat with "" turns a Nothing result into an empty string, so a
                        ' missing value and a zero both clear the cell: no colour and no tooltip.
                        ' Any other text, say "3", turns the cell green with the tooltip "3 no. of
                        ' times". Column i shows element 1 + i, so column 0 holds element 1.
                        If String.Concat(System.Convert.ToString(MCU_History.SevenDayCompressorStarts(1 + i)), "") = "0" Or String.Concat(System.Convert.ToString(MCU_History.SevenDayCompressorStarts(1 + i)), "") = "" Then
                            ' Assigning Nothing to a Color gives Color.Empty, which lets the cell
                            ' fall back to the grid's inherited back colour.
                            dgvSevenDayHistory.Rows(0).Cells(i).Style.BackColor = Nothing
                            dgvSevenDayHistory.Rows(0).Cells(i).ToolTipText = ""
                        Else
                            dgvSevenDayHistory.Rows(0).Cells(i).Style.BackColor = Color.Green
                            dgvSevenDayHistory.Rows(0).Cells(i).ToolTipText = System.Convert.ToString(MCU_History.SevenDayCompressorStarts(1 + i)) & " no. of times"
                        End If

                        ' Rows 1, 2 and 3 repeat the same zero-or-empty test for compressor runs,
                        ' SOL history and CCH history, each with the same one-based shift.
                        If String.Concat(System.Convert.ToString(MCU_History.SevenDayCompressorRuns(1 + i)), "") = "0" Or String.Concat(System.Convert.ToString(MCU_History.SevenDayCompressorRuns(1 + i)), "") = "" Then
                            dgvSevenDayHistory.Rows(1).Cells(i).Style.BackColor = Nothing
                            dgvSevenDayHistory.Rows(1).Cells(i).ToolTipText = ""
                        Else
                            dgvSevenDayHistory.Rows(1).Cells(i).Style.BackColor = Color.Green
                            dgvSevenDayHistory.Rows(1).Cells(i).ToolTipText = System.Convert.ToString(MCU_History.SevenDayCompressorRuns(1 + i)) & " no. of times"
                        End If

                        If String.Concat(System.Convert.ToString(MCU_History.SOLRunHistory(1 + i)), "") = "0" Or String.Concat(System.Convert.ToString(MCU_History.SOLRunHistory(1 + i)), "") = "" Then
                            dgvSevenDayHistory.Rows(2).Cells(i).Style.BackColor = Nothing
                            dgvSevenDayHistory.Rows(2).Cells(i).ToolTipText = ""
                        Else
                            dgvSevenDayHistory.Rows(2).Cells(i).Style.BackColor = Color.Green
                            dgvSevenDayHistory.Rows(2).Cells(i).ToolTipText = MCU_History.SOLRunHistory(1 + i) & " no. of times"
                        End If

                        If String.Concat(System.Convert.ToString(MCU_History.CCHRunHistory(1 + i)), "") = "0" Or String.Concat(System.Convert.ToString(MCU_History.CCHRunHistory(1 + i)), "") = "" Then
                            dgvSevenDayHistory.Rows(3).Cells(i).Style.BackColor = Nothing
                            dgvSevenDayHistory.Rows(3).Cells(i).ToolTipText = ""
                        Else
                            dgvSevenDayHistory.Rows(3).Cells(i).Style.BackColor = Color.Green
                            dgvSevenDayHistory.Rows(3).Cells(i).ToolTipText = MCU_History.CCHRunHistory(1 + i) & " no. of times"
                        End If
                    Next

                    ' Rows 4 to 19 read SevenDayCode1to17(i - 2, j + 1), so row 4 shows code 2 and
                    ' row 19 shows code 17; row 3 keeps the CCH run history. The bound comes from
                    ' Rows.Count, which DataGridInitialize fixes at 20.
                    For i = 4 To dgvSevenDayHistory.Rows.Count - 1
                        ' j walks the eight day columns and reads element j + 1, the same shift as
                        ' in the first loop.
                        For j = 0 To 7
                            If String.Concat(System.Convert.ToString(MCU_History.SevenDayCode1to17(i - 2, j + 1)), "") = "0" Or String.Concat(System.Convert.ToString(MCU_History.SevenDayCode1to17(i - 2, j + 1)), "") = "" Then
                                dgvSevenDayHistory.Rows(i).Cells(j).Style.BackColor = Nothing
                                dgvSevenDayHistory.Rows(i).Cells(j).ToolTipText = ""
                            Else
                                ' The colour bands go by grid row, not by code value: rows 4 to 6
                                ' are green, rows 7 to 12 gold, and rows 13 to 19 red.
                                If i <= 6 Then
                                    dgvSevenDayHistory.Rows(i).Cells(j).Style.BackColor = Color.Green
                                ElseIf i > 6 And i <= 12 Then
                                    dgvSevenDayHistory.Rows(i).Cells(j).Style.BackColor = Color.Gold
                                ElseIf i > 12 And i <= dgvSevenDayHistory.Rows.Count - 1 Then
                                    dgvSevenDayHistory.Rows(i).Cells(j).Style.BackColor = Color.Red
                                End If
                                ' The tooltip carries the raw count. For example, a value of 2 in
                                ' row 9 gives a gold cell with the tooltip "2 no. of times".
                                dgvSevenDayHistory.Rows(i).Cells(j).ToolTipText = System.Convert.ToString(MCU_History.SevenDayCode1to17(i - 2, j + 1)) & " no. of times"
                            End If
                        Next
                    Next

                    ' Of the four total boxes, ShowHistory writes only the starts box and the
                    ' runtime box.
                    txtCompressorStarts.Text = System.Convert.ToString(MCU_History.TotalCompressorStarts)

                    If (MCU_History.TotalCompressorRuns & "") = "" Then
                        txtCompressorRuntime.Text = System.Convert.ToString(MCU_History.TotalCompressorRuns)
                    Else
                        txtCompressorRuntime.Text = System.Convert.ToString(MCU_History.TotalCompressorRuns)
                    End If

                    ' The series is cleared and rebuilt before anything is written. Points(j) for
                    ' j from 0 to 16 then refers to the seventeen freshly labelled points.
                    ReInitializeChartEventCounts()
                    For j = 0 To 16
                        chartEventCounts.Series(0).Points(j).YValues.SetValue(System.Convert.ToDouble(MCU_History.TotalCode1to17(j + 1)), 0)
                    Next

                    ' The alarm series is rebuilt the same way, so Points(0) to Points(9) are the
                    ' ten points labelled Newest to 10th.
                    ReInitializeChartTenMostRecentAlarms()
                    For j = 0 To 9
                        ' CByte throws for a value outside 0 to 255 or for text that is not a
                        ' number. The remaining alarm points then keep the zero value they were
                        ' created with.
                        AlertCode = CByte(MCU_History.TenMostRecentAlarms(1 + j))
                        chartTenMostRecentAlarms.Series(0).Points(j).YValues.SetValue(AlertCode, 0)
                        ' Marker colour goes by alarm code: 1 to 5 green, 6 to 11 gold, 12 to 19
                        ' red, and 0 or anything above 19 transparent. For example, code 7 gives a
                        ' gold marker on a RoyalBlue point.
                        If (AlertCode >= 1 And AlertCode <= 5) Then
                            chartTenMostRecentAlarms.Series(0).Points(j).MarkerColor = Color.Green
                        ElseIf (AlertCode >= 6 And AlertCode <= 11) Then
                            chartTenMostRecentAlarms.Series(0).Points(j).MarkerColor = Color.Gold
                        ElseIf (AlertCode >= 12 And AlertCode <= 19) Then
                            chartTenMostRecentAlarms.Series(0).Points(j).MarkerColor = Color.Red
                        Else
                            chartTenMostRecentAlarms.Series(0).Points(j).MarkerColor = Color.Transparent
                        End If
                        ' Hovering point j shows element 1 + j of the timestamp array, next to the
                        ' alarm value taken from element 1 + j.
                        chartTenMostRecentAlarms.Series(0).Points(j).ToolTip = "Runtime Hours = " & MCU_History.TenMostRecentAlarmsTimeStamp(1 + j)
                    Next

                    ' This clears only the local ByVal parameter; the caller's reference to the
                    ' history object is left as it was.
                    MCU_History = Nothing

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

#Region "ReInitialize ChartTenMostRecentAlarms and TenMostRecentAlarms "
    ''' <summary>
    ''' Clears the series and adds ten new points labelled Newest to 10th, all RoyalBlue with Y = 0.
    ''' Point 0 therefore always carries the Newest label, which ShowHistory fills from element 1.
    ''' </summary>
    Private Sub ReInitializeChartTenMostRecentAlarms()
        Try
            chartTenMostRecentAlarms.Series(0).Points.Clear()
            Dim TenMostRecentAlarms0 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim TenMostRecentAlarms1 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim TenMostRecentAlarms2 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim TenMostRecentAlarms3 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim TenMostRecentAlarms4 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim TenMostRecentAlarms5 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim TenMostRecentAlarms6 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim TenMostRecentAlarms7 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim TenMostRecentAlarms8 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim TenMostRecentAlarms9 As New DataVisualization.Charting.DataPoint(0, 0)


            TenMostRecentAlarms0.AxisLabel = "Newest"
            TenMostRecentAlarms0.Color = Color.RoyalBlue
            TenMostRecentAlarms0.ToolTip = ""

            TenMostRecentAlarms1.AxisLabel = "2nd"
            TenMostRecentAlarms1.Color = Color.RoyalBlue
            TenMostRecentAlarms2.AxisLabel = "3rd"
            TenMostRecentAlarms2.Color = Color.RoyalBlue
            TenMostRecentAlarms3.AxisLabel = "4th"
            TenMostRecentAlarms3.Color = Color.RoyalBlue
            TenMostRecentAlarms4.AxisLabel = "5th"
            TenMostRecentAlarms4.Color = Color.RoyalBlue
            TenMostRecentAlarms5.AxisLabel = "6th"
            TenMostRecentAlarms5.Color = Color.RoyalBlue
            TenMostRecentAlarms6.AxisLabel = "7th"
            TenMostRecentAlarms6.Color = Color.RoyalBlue
            TenMostRecentAlarms7.AxisLabel = "8th"
            TenMostRecentAlarms7.Color = Color.RoyalBlue
            TenMostRecentAlarms8.AxisLabel = "9th"
            TenMostRecentAlarms8.Color = Color.RoyalBlue
            TenMostRecentAlarms9.AxisLabel = "10th"
            TenMostRecentAlarms9.Color = Color.RoyalBlue

            ' A point's index is its position in this Add sequence, so these lines must stay in
            ' label order for Newest to be point 0.
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms0)
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms1)
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms2)
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms3)
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms4)
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms5)
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms6)
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms7)
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms8)
            chartTenMostRecentAlarms.Series(0).Points.Add(TenMostRecentAlarms9)
            ' Declares the series' Y values as unsigned 32-bit integers. The setting covers the
            ' whole series, including the points just added.
            chartTenMostRecentAlarms.Series(0).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.UInt32
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region

#Region "ReInitialize ChartEventCounts and SevenDayHistory "
    ''' <summary>
    ''' Rebuilds the event-count series with seventeen labelled points at indexes 0 to 16. Points
    ''' 0 to 3 are green, 4 to 8 yellow and 9 to 16 red.
    ''' </summary>
    Private Sub ReInitializeChartEventCounts()
        Try
            ' Clearing first means that repeated calls to ShowHistory never stack a second set of
            ' points onto the series.
            chartEventCounts.Series(0).Points.Clear()
            Dim SevenDayHistory0 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory1 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory2 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory3 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory4 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory5 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory6 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory7 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory8 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory9 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory10 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory11 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory12 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory13 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory14 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory15 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory16 As New DataVisualization.Charting.DataPoint(0, 0)
            Dim SevenDayHistory17 As New DataVisualization.Charting.DataPoint(0, 0)

            SevenDayHistory0.AxisLabel = "Welded Contactor"
            SevenDayHistory0.Color = Color.Green
            SevenDayHistory1.AxisLabel = "Trip"
            SevenDayHistory1.Color = Color.Green

            SevenDayHistory2.AxisLabel = "Code1-Long Run Time"
            SevenDayHistory2.Color = Color.Green

            SevenDayHistory3.AxisLabel = "Code2-Compressor(Pressure) Trip"
            SevenDayHistory3.Color = Color.Green

            SevenDayHistory4.AxisLabel = "Code2-Compressor(Pressure) Lockout"
            SevenDayHistory4.Color = Color.Yellow

            SevenDayHistory5.AxisLabel = "Code3-Pressure Switch Cycling Trip"
            SevenDayHistory5.Color = Color.Yellow

            SevenDayHistory6.AxisLabel = "Code3-Pressure Switch Cycling Lockout"
            SevenDayHistory6.Color = Color.Yellow

            SevenDayHistory7.AxisLabel = "Code5-Compressor(Moderate Run) Trip"
            SevenDayHistory7.Color = Color.Yellow

            SevenDayHistory8.AxisLabel = "Code5-Compressor(Moderate Run) Lockout"
            SevenDayHistory8.Color = Color.Yellow

            ' These nine points become indexes 0 to 8 in the order they are added. ShowHistory
            ' relies on that order to pair point j with code j + 1.
            chartEventCounts.Series(0).Points.Add(SevenDayHistory0)
            chartEventCounts.Series(0).Points.Add(SevenDayHistory1)
            chartEventCounts.Series(0).Points.Add(SevenDayHistory2)
            chartEventCounts.Series(0).Points.Add(SevenDayHistory3)
            chartEventCounts.Series(0).Points.Add(SevenDayHistory4)
            chartEventCounts.Series(0).Points.Add(SevenDayHistory5)
            chartEventCounts.Series(0).Points.Add(SevenDayHistory6)
            chartEventCounts.Series(0).Points.Add(SevenDayHistory7)
            chartEventCounts.Series(0).Points.Add(SevenDayHistory8)

            ' ViewHistory writes points 0 to 16, one per code, so the remaining eight codes get
            ' their points here, red like the lockout rows of the grid.
            For Each strLabel As String In New String() {"Locked Rotor Trip", "Locked Rotor LockOut", "Spare High Temperature Lockout", "Motor High Temperature Open or Short Lockout", "Reverse Phase Lockout", "Missing Phase Lockout", "Scroll High Temperature Lockout", "Motor High Temperature Lockout"}
                ' Each pass adds a new red point, so the eight labels become points 9 to 16 in
                ' list order.
                Dim SevenDayHistoryN As New DataVisualization.Charting.DataPoint(0, 0)
                SevenDayHistoryN.AxisLabel = strLabel
                SevenDayHistoryN.Color = Color.Red
                chartEventCounts.Series(0).Points.Add(SevenDayHistoryN)
            Next

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region


#Region "Generate Report"

    ''' <summary>
    ''' The call order is fixed. NewReport runs first so the sections start empty, and SaveImages
    ''' runs before AddImage because it supplies the paths. The detail sections from AddInfoInPDF
    ''' are added before the chart sections, so they come first in the PDF.
    ''' </summary>
    Private Sub GenerateReport(ByVal ReportFilePath As String)
        Try
            NewReport()

            Dim SevenDayHistory_Image_FilePath As String = ""
            Dim EventCounts_Image_FilePath As String = ""
            Dim TenMostRecentAlarms_Image_FilePath As String = ""

            ' The three paths are passed ByRef and come back set to the files under TempImages.
            SaveImages(SevenDayHistory_Image_FilePath, EventCounts_Image_FilePath, TenMostRecentAlarms_Image_FilePath)


            SevenDayHistorySection.AddParagraph("Chart - Seven Day History", "Heading2")
            SevenDayHistorySection.AddParagraph(vbNewLine)
            ' AddImage stores the path, and the file is read when the document is rendered below,
            ' so the bitmap must still be on disk at RenderDocument.
            SevenDayHistorySection.AddImage(SevenDayHistory_Image_FilePath).Left = MigraDoc.DocumentObjectModel.Shapes.ShapePosition.Center


            EventCountersSection.AddParagraph("Chart - Event Counters", "Heading2")
            EventCountersSection.AddParagraph(vbNewLine)
            EventCountersSection.AddImage(EventCounts_Image_FilePath).Left = MigraDoc.DocumentObjectModel.Shapes.ShapePosition.Center

            TenMostRecentAlarmsSection.AddParagraph("Chart - Ten Most Recent Alarms", "Heading2")
            TenMostRecentAlarmsSection.AddParagraph(vbNewLine)
            TenMostRecentAlarmsSection.AddImage(TenMostRecentAlarms_Image_FilePath).Left = MigraDoc.DocumentObjectModel.Shapes.ShapePosition.Center

            ' Each MigraDoc section has its own PageSetup, so the orientation is set on every
            ' section. The detail sections set theirs inside their own builders.
            SevenDayHistorySection.PageSetup.Orientation = Orientation.Landscape
            EventCountersSection.PageSetup.Orientation = Orientation.Landscape
            TenMostRecentAlarmsSection.PageSetup.Orientation = Orientation.Landscape

            AddInfoInPDF(report)


            report.Add(SevenDayHistorySection)
            report.Add(EventCountersSection)
            report.Add(TenMostRecentAlarmsSection)

            ' RenderDocument lays out the whole document into PdfDocument. Save then writes it to
            ' ReportFilePath, and Close ends that PDF document.
            pdfRenderer.Document = report
            pdfRenderer.RenderDocument()
            pdfRenderer.PdfDocument.Save(ReportFilePath)
            pdfRenderer.PdfDocument.Close()

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

#Region "Save Images"

    ''' <summary>
    ''' Writes three bitmaps into TempImages under the application folder with fixed names, so each
    ''' run overwrites the last. The paths come back through the ByRef arguments. This needs write
    ''' access to that folder.
    ''' The paths are joined with Path.Combine, since Bitmap.Save hands its path to GDI+ as it is.
    ''' </summary>
    Private Sub SaveImages(ByRef filePath_SevenDayHistory As String, ByRef filePath_EventCounts As String, ByRef filePath_TenMostRecentAlarms As String)
        Try

            If Directory.Exists(String.Concat(Application.StartupPath, "\TempImages")) = False Then
                Directory.CreateDirectory(String.Concat(Application.StartupPath, "\TempImages"))
            End If

            'Seven Day History
            filePath_SevenDayHistory = Path.Combine(Application.StartupPath, "TempImages", "SevenDayHistory_MCU.bmp")
            ' The canvas is 10 pixels wider and taller than the grid plus the title. For a 400 x
            ' 300 grid under a 40-pixel title it is 410 x 350. The grid is drawn at (5, 40) and
            ' the title at (5, 5) afterwards, so the title's lower 5 pixels cover the grid's top
            ' edge.
            Dim bmp2 As New Bitmap(dgvSevenDayHistory.Width + 10, dgvSevenDayHistory.Height + pnlTitleForSevendayHistory.Height + 10)
            dgvSevenDayHistory.DrawToBitmap(bmp2, New Rectangle(5, pnlTitleForSevendayHistory.Height, dgvSevenDayHistory.Width, dgvSevenDayHistory.Height))
            pnlTitleForSevendayHistory.DrawToBitmap(bmp2, New Rectangle(5, 5, pnlTitleForSevendayHistory.Width, pnlTitleForSevendayHistory.Height))
            ' ResizeImage fits the picture into 700 x 575 without stretching, and Save writes it
            ' over any earlier file of the same name.
            ResizeImage(bmp2, 700, 575).Save(filePath_SevenDayHistory)

            'TenMostRecentAlarms
            filePath_TenMostRecentAlarms = Path.Combine(Application.StartupPath, "TempImages", "TenMostRecentAlarms_MCU.bmp")
            Dim bmp1 As New Bitmap(chartTenMostRecentAlarms.Width + 10, chartTenMostRecentAlarms.Height + 10)
            chartTenMostRecentAlarms.DrawToBitmap(bmp1, New Rectangle(5, 5, chartTenMostRecentAlarms.Width, chartTenMostRecentAlarms.Height))
            Dim Label As Label
            ' For Each casts every child of the table to Label. A child of any other type raises
            ' InvalidCastException, which the Catch logs, and the event-count image is then not
            ' written.
            For Each Label In tbl10MostRecentAlarms.Controls
                ' Each label is drawn at x 10 and at its own Y plus 50 over the chart picture, so
                ' its placement follows the table's layout at the moment of capture.
                Label.DrawToBitmap(bmp1, New Rectangle(10, 50 + Label.Location.Y, Label.Width, Label.Height))
            Next
            ResizeImage(bmp1, 700, 575).Save(filePath_TenMostRecentAlarms)

            'EventCounts
            filePath_EventCounts = Path.Combine(Application.StartupPath, "TempImages", "EventCounts_MCU.bmp")
            Dim bmp As New Bitmap(chartEventCounts.Width + 10, chartEventCounts.Height + 10)
            ' Widening the scale view to 17 puts all seventeen points into the picture, and the
            ' on-screen view goes back to 6 afterwards. If drawing throws in between, the view
            ' stays at 17.
            chartEventCounts.ChartAreas(0).AxisX.ScaleView.Size = 17
            chartEventCounts.DrawToBitmap(bmp, New Rectangle(5, 5, chartEventCounts.Width, chartEventCounts.Height))
            Dim Label_Event As DevExpress.XtraEditors.LabelControl
            For Each Label_Event In TableLayoutPanel1.Controls
                ' Every child of TableLayoutPanel1 must be a DevExpress LabelControl. Each is
                ' drawn at its own position shifted 10 across and 100 down.
                Label_Event.DrawToBitmap(bmp, New Rectangle(10 + Label_Event.Location.X, 100 + Label_Event.Location.Y, Label_Event.Width, Label_Event.Height))
            Next
            chartEventCounts.ChartAreas(0).AxisX.ScaleView.Size = 6
            ResizeImage(bmp, 700, 575).Save(filePath_EventCounts)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region

#Region "ResizeImage"
    ''' <summary>
    ''' Fits the source into a TargetWidth x TargetHeight canvas while keeping its aspect ratio,
    ''' centred with empty bands on the short side. For example, 410 x 350 into 700 x 575 has ratios
    ''' 1.171 and 1.217, so the width becomes floor(1.171 x 575) = 673 and x = floor(27 / 2) = 13. A
    ''' wide 810 x 410 source instead gets height floor(700 / 1.976) = 354 and y = floor(221 / 2) =
    ''' 110.
    ''' </summary>
    Public Shared Function ResizeImage(bmSource As Bitmap, TargetWidth As Integer, TargetHeight As Integer) As Bitmap
        ' A new 32-bit ARGB bitmap starts fully transparent, and that is what the bands around the
        ' drawn image show.
        Dim bmDest As New Bitmap(TargetWidth, TargetHeight, Imaging.PixelFormat.Format32bppArgb)

        Dim nSourceAspectRatio As Double = CDbl(bmSource.Width) / bmSource.Height
        Dim nDestAspectRatio As Double = CDbl(bmDest.Width) / bmDest.Height

        Dim nDrawWidth As Integer = bmDest.Width
        Dim nDrawHeight As Integer = bmDest.Height

        Dim nDrawX As Integer = 0
        Dim nDrawY As Integer = 0

        ' When the ratios are equal, the full canvas size and the origin (0, 0) are kept.
        If nDestAspectRatio = nSourceAspectRatio Then
        ElseIf nDestAspectRatio > nSourceAspectRatio Then
            nDrawWidth = Convert.ToInt32(Math.Floor(nSourceAspectRatio * nDrawHeight))
            nDrawX = Convert.ToInt32(Math.Floor((bmDest.Width - nDrawWidth) / 2.0))
        Else
            nDrawHeight = Convert.ToInt32(Math.Floor(1 / nSourceAspectRatio * nDrawWidth))
            nDrawY = Convert.ToInt32(Math.Floor((bmDest.Height - nDrawHeight) / 2.0))
        End If

        ' The high-quality bicubic settings control how the source is scaled into the computed
        ' rectangle.
        Using graphicsDest As Graphics = Graphics.FromImage(bmDest)
            With graphicsDest
                .CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                .InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                .PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                .SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                .CompositingMode = Drawing2D.CompositingMode.SourceOver
                .DrawImage(bmSource, nDrawX, nDrawY, nDrawWidth, nDrawHeight)
            End With
        End Using

        ' The caller receives a new bitmap, and the source bitmap is left unchanged.
        Return bmDest
    End Function


#End Region

#Region "Add Info in PDF"
    ''' <summary>
    ''' Adds the three detail sections for each list entry whose DeviceID matches SelectedDeviceNo,
    ''' using the same integer comparison as ViewHistory. With no match, the PDF holds only the
    ''' chart sections.
    ''' </summary>
    Private Sub AddInfoInPDF(ByRef report As MigraDoc.DocumentObjectModel.Document)
        Try
            Dim Index As Integer

            For Index = 0 To lstCoreMCUDevice.Count - 1
                If Integer.Parse(lstCoreMCUDevice(Index).MCU_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    ' The sections go in as status, then configuration, then history, ahead of the
                    ' chart sections that GenerateReport adds afterwards.
                    report.Add(StatusInfo(Index))
                    report.Add(ConfigurationInfo(Index))
                    report.Add(HistoryInfo_Data(Index))
                End If
            Next

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the status page for the entry at Index. If anything throws, the Catch logs it and the
    ''' section is returned as far as it got, so the PDF still gets a partial page.
    ''' </summary>
    Private Function StatusInfo(Index As Integer) As MigraDoc.DocumentObjectModel.Section
        Dim StatusSection As MigraDoc.DocumentObjectModel.Section = New MigraDoc.DocumentObjectModel.Section()
        Dim StatusTable As MigraDoc.DocumentObjectModel.Tables.Table

        Try

            Dim MCU_Statuss As clsMCU_Status = lstCoreMCUDevice(Index).MCU_Status
            StatusSection.PageSetup.Orientation = Orientation.Landscape
            StatusSection.AddParagraph("Status Information", "Heading1")
            StatusSection.AddParagraph(vbNewLine)

            StatusSection.AddParagraph("Input Status", "Heading2")
            StatusSection.AddParagraph(vbNewLine)
            StatusTable = StatusSection.AddTable()
            ' Integer widths convert to MigraDoc units in points: 250 for the label column and 300
            ' for the value column. The columns are added before the rows, and Item(row, column)
            ' addresses cells that both kinds of call have created.
            StatusTable.AddColumn(250)
            StatusTable.AddColumn(300)

            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()

            ' Each row pairs a fixed caption in column 0 with the matching status value in column
            ' 1.
            StatusTable.Item(0, 0).AddParagraph("Crankcase Heater status :")
            StatusTable.Item(0, 1).AddParagraph(MCU_Statuss.CrankcaseHeaterStatus)

            StatusTable.Item(1, 0).AddParagraph("OAT Sensor Status :")
            StatusTable.Item(1, 1).AddParagraph(MCU_Statuss.OATSensorStatus)

            StatusTable.Item(2, 0).AddParagraph("Demand (Y) :")
            StatusTable.Item(2, 1).AddParagraph(MCU_Statuss.DemandY)

            StatusTable.Item(3, 0).AddParagraph(" Demand  (Y2) :")
            StatusTable.Item(3, 1).AddParagraph(MCU_Statuss.DemandY2)

            StatusTable.Item(4, 0).AddParagraph("Alert Code :")
            StatusTable.Item(4, 1).AddParagraph(MCU_Statuss.AlertCode)

            StatusTable.Item(5, 0).AddParagraph("DC SOL Status :")
            StatusTable.Item(5, 1).AddParagraph(MCU_Statuss.DCSOLStatus)

            StatusTable.Item(6, 0).AddParagraph("Anti-Short Cycling :")


            StatusSection.AddParagraph("Output Status", "Heading2")
            StatusSection.AddParagraph(vbNewLine)
            StatusTable = StatusSection.AddTable()
            StatusTable.AddColumn(250)
            StatusTable.AddColumn(300)

            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()
            StatusTable.AddRow()

            ' The alert code appears again under its own heading, in a one-row table with the same
            ' column widths.
            StatusSection.AddParagraph("Alert Code", "Heading2")
            StatusSection.AddParagraph(vbNewLine)
            StatusTable = StatusSection.AddTable()
            StatusTable.AddColumn(250)
            StatusTable.AddColumn(300)

            StatusTable.AddRow()
            StatusTable.Item(0, 0).AddParagraph("Alert Code :")
            StatusTable.Item(0, 1).AddParagraph(MCU_Statuss.AlertCode)


            StatusSection.AddParagraph(vbNewLine)

            StatusSection.AddParagraph(vbNewLine)

            MCU_Statuss = Nothing

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
        Return StatusSection
    End Function

    ''' <summary>
    ''' Builds the configuration page: a title, a heading and a two-column table of six rows. Like
    ''' StatusInfo, it returns whatever was built if an exception is logged.
    ''' </summary>
    Private Function ConfigurationInfo(Index As Integer) As MigraDoc.DocumentObjectModel.Section
        Dim ConfigSection As MigraDoc.DocumentObjectModel.Section = New MigraDoc.DocumentObjectModel.Section()
        Dim ConfigTable As MigraDoc.DocumentObjectModel.Tables.Table
        Try

            Dim MCU_Config As clsMCU_Config = lstCoreMCUDevice(Index).MCU_Config
            ConfigSection.PageSetup.Orientation = Orientation.Landscape

            'module configuration
            ConfigSection.AddParagraph("Configuration Information", "Heading1")
            ConfigSection.AddParagraph(vbNewLine)

            ConfigSection.AddParagraph("Module Configuration", "Heading2")
            ConfigSection.AddParagraph(vbNewLine)
            ConfigTable = ConfigSection.AddTable()
            ConfigTable.AddColumn(250)
            ConfigTable.AddColumn(300)
            ConfigTable.AddRow()
            ConfigTable.AddRow()
            ConfigTable.AddRow()
            ConfigTable.AddRow()
            ConfigTable.AddRow()
            ConfigTable.AddRow()

            MCU_Config = Nothing
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
        Return ConfigSection
    End Function

    ''' <summary>
    ''' Builds the history page with three bordered tables: alarm counts per code per day,
    ''' compressor history, and the ten most recent alarms. The arrays are read from index 1, so
    ''' table row i and column k line up directly with element (i, k).
    ''' </summary>
    Private Function HistoryInfo_Data(Index As Integer) As MigraDoc.DocumentObjectModel.Section
        Dim HistorySection As MigraDoc.DocumentObjectModel.Section = New MigraDoc.DocumentObjectModel.Section()
        Dim HistoryTable As MigraDoc.DocumentObjectModel.Tables.Table
        Try
            Dim i As Integer
            Dim k As Integer

            Dim MCU_History As clsMCU_History = lstCoreMCUDevice(Index).MCU_History
            HistorySection.PageSetup.Orientation = Orientation.Landscape

            HistorySection.AddParagraph("History Information", "Heading1")
            HistorySection.AddParagraph(vbNewLine)
            HistorySection.AddParagraph("Alarm History", "Heading2")
            HistorySection.AddParagraph(vbNewLine)

            HistoryTable = HistorySection.AddTable()
            ' Borders.Width = 1 gives every cell of this table a 1-point border.
            HistoryTable.Borders.Width = 1

            ' One 150-point label column, eight 60-point day columns and an 80-point total column
            ' make 710 points across.
            HistoryTable.AddColumn(150)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(80)

            ' Eighteen rows: row 0 holds the day headings and rows 1 to 17 hold one code each.
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()

            HistoryTable.Item(1, 0).AddParagraph("Loss of Communication").Format.Font.Bold = True
            HistoryTable.Item(2, 0).AddParagraph("Open or Short Spare Thermister Warning").Format.Font.Bold = True
            HistoryTable.Item(3, 0).AddParagraph("Open or Short Scroll Thermister Warning").Format.Font.Bold = True
            HistoryTable.Item(4, 0).AddParagraph("Short Cycle Warning").Format.Font.Bold = True
            HistoryTable.Item(5, 0).AddParagraph("Module Low Voltage Trip").Format.Font.Bold = True
            HistoryTable.Item(6, 0).AddParagraph("Spare High Temperature Trip").Format.Font.Bold = True
            HistoryTable.Item(7, 0).AddParagraph("Missing Phase Trip").Format.Font.Bold = True
            HistoryTable.Item(8, 0).AddParagraph("Scroll High Temperature Trip").Format.Font.Bold = True
            HistoryTable.Item(9, 0).AddParagraph("Motor Thermister Open or Short Trip").Format.Font.Bold = True
            HistoryTable.Item(10, 0).AddParagraph("Motor High Temperature Trip").Format.Font.Bold = True
            HistoryTable.Item(11, 0).AddParagraph("Short cycle Lockout").Format.Font.Bold = True
            HistoryTable.Item(12, 0).AddParagraph("Spare High Temperature Lockout").Format.Font.Bold = True
            HistoryTable.Item(13, 0).AddParagraph("Motor High Temperature Open or Short Lockout").Format.Font.Bold = True
            HistoryTable.Item(14, 0).AddParagraph("Reverse Phase Lockout").Format.Font.Bold = True
            HistoryTable.Item(15, 0).AddParagraph("Missing Phase Lockout").Format.Font.Bold = True
            HistoryTable.Item(16, 0).AddParagraph("Scroll High Temperature Lockout").Format.Font.Bold = True
            HistoryTable.Item(17, 0).AddParagraph("Motor High Temperature Lockout").Format.Font.Bold = True

            HistoryTable.Item(0, 1).AddParagraph("Today").Format.Font.Bold = True
            HistoryTable.Item(0, 2).AddParagraph("1 day ago").Format.Font.Bold = True
            HistoryTable.Item(0, 3).AddParagraph("2 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 4).AddParagraph("3 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 5).AddParagraph("4 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 6).AddParagraph("5 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 7).AddParagraph("6 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 8).AddParagraph("7 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 9).AddParagraph("Cummulative Count").Format.Font.Bold = True

            ' Row i takes code i. For example, row 1, column 1 ("Today") shows
            ' SevenDayCode1to17(1, 1), and row 1, column 9 shows TotalCode1to17(1).
            For i = 1 To 17
                For k = 1 To 8
                    HistoryTable.Item(i, k).AddParagraph(MCU_History.SevenDayCode1to17(i, k))
                Next
                HistoryTable.Item(i, 9).AddParagraph(MCU_History.TotalCode1to17(i))
            Next


            HistorySection.AddParagraph(vbNewLine)

            HistorySection.AddParagraph(vbNewLine)

            HistorySection.AddParagraph("Compressor History", "Heading2")
            HistorySection.AddParagraph(vbNewLine)
            HistoryTable = HistorySection.AddTable()
            HistoryTable.Borders.Width = 1

            HistoryTable.AddColumn(150)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(60)
            HistoryTable.AddColumn(80)

            ' Four rows: the headings, starts, runtime and short cycles. Row 3 gets a value only
            ' in the cumulative column.
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()


            HistoryTable.Item(0, 0).AddParagraph("")
            HistoryTable.Item(1, 0).AddParagraph("Compressor Starts").Format.Font.Bold = True
            HistoryTable.Item(2, 0).AddParagraph("Compressor Runtime").Format.Font.Bold = True
            HistoryTable.Item(3, 0).AddParagraph("Compressor Short Cycle").Format.Font.Bold = True

            HistoryTable.Item(0, 1).AddParagraph("Today").Format.Font.Bold = True
            HistoryTable.Item(0, 2).AddParagraph("1 day ago").Format.Font.Bold = True
            HistoryTable.Item(0, 3).AddParagraph("2 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 4).AddParagraph("3 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 5).AddParagraph("4 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 6).AddParagraph("5 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 7).AddParagraph("6 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 8).AddParagraph("7 days ago").Format.Font.Bold = True
            HistoryTable.Item(0, 9).AddParagraph("Cummulative Count").Format.Font.Bold = True


            ' Day columns 1 to 8 take elements 1 to 8 of the starts and runs arrays, the same
            ' elements the screen grid shows in columns 0 to 7.
            For i = 1 To 8
                HistoryTable.Item(1, i).AddParagraph(MCU_History.SevenDayCompressorStarts(i))
                HistoryTable.Item(2, i).AddParagraph(MCU_History.SevenDayCompressorRuns(i))
            Next

            HistoryTable.Item(1, 9).AddParagraph(MCU_History.TotalCompressorStarts)
            HistoryTable.Item(2, 9).AddParagraph(MCU_History.TotalCompressorRuns)
            HistoryTable.Item(3, 9).AddParagraph(MCU_History.TotalCompressorShortCycle)

            HistorySection.AddParagraph(vbNewLine)

            HistorySection.AddParagraph(vbNewLine)

            HistorySection.AddParagraph("Ten Most Recent Alarms", "Heading2")
            HistorySection.AddParagraph(vbNewLine)
            HistoryTable = HistorySection.AddTable()
            HistoryTable.Borders.Width = 1

            HistoryTable.AddColumn(250)
            HistoryTable.AddColumn(150)

            ' Eleven rows: one heading row plus one row per alarm.
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()
            HistoryTable.AddRow()

            HistoryTable.Item(0, 0).AddParagraph("Alarm Description").Format.Font.Bold = True
            HistoryTable.Item(0, 1).AddParagraph("Run Time (Hours)").Format.Font.Bold = True

            ' Row i shows element i, so row 1 matches the chart point labelled Newest. The alarm
            ' value is written exactly as it is stored.
            For i = 1 To 10
                HistoryTable.Item(i, 0).AddParagraph(MCU_History.TenMostRecentAlarms(i))
                HistoryTable.Item(i, 1).AddParagraph(MCU_History.TenMostRecentAlarmsTimeStamp(i))
            Next

            MCU_History = Nothing
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
        Return HistorySection
    End Function

    ''' <summary>
    ''' Maps an alert code byte to its display text. Codes 0 to 13 each have a name, and any other
    ''' value gives "None". If something throws, the error is logged and an empty string is
    ''' returned.
    ''' </summary>
    Private Function GetAlertCode(Code As Byte) As String
        Try
            Select Case Code
                Case 0
                    Return "Normal Off"
                Case 1
                    Return "Normal On"
                Case 2
                    Return "Trip"
                Case 3
                    Return "Defrost Trip"
                Case 4
                    Return "Long Run Time"
                Case 5
                    Return "Compressor(Pressure) Trip"
                Case 6
                    Return "Pressure Switch Cycling"
                Case 7
                    Return "Locked Rotor Trip(Quick)"
                Case 8
                    Return "Compressor(Moderate Run) Trip"
                Case 9
                    Return "Welded Contatctor"
                Case 10
                    Return "Code2 Lockout"
                Case 11
                    Return "Code3 Lockout"
                Case 12
                    Return "Code4 Lockout"
                Case 13
                    Return "Code5 Lockout"
                Case Else
                    Return "None"
            End Select
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Return ""
        End Try
    End Function

#End Region

End Class
