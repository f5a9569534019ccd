' Stand-in for the FarPoint Spread control (FarPoint.Win.Spread, FarPoint.Excel): the FpSpread control.
' It shows its active sheet in a DataGridView (virtual mode, so the grid reads the sheet's cells), and opens
' and saves Excel workbooks through ClosedXML.
Imports System.Drawing
Imports System.Windows.Forms
Imports ClosedXML.Excel

Namespace FarPoint.Excel
    <Flags>
    Public Enum ExcelOpenFlags
        ''' <summary>
        ''' Only NoFlagsSet is defined in this stub, while the library's ExcelOpenFlags has further
        ''' members that change how a workbook is read.
        ''' </summary>
        NoFlagsSet = 0
    End Enum

    <Flags>
    Public Enum ExcelSaveFlags
        ''' <summary>
        ''' Only NoFlagsSet is defined in this stub, while the library's ExcelSaveFlags has further
        ''' members that change what a save writes.
        ''' </summary>
        NoFlagsSet = 0
    End Enum
End Namespace

Namespace FarPoint.Win.Spread

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum SplitBoxPolicy
        AsNeeded
        Always
        Never
    End Enum

    <Flags>
    Public Enum SearchFoundFlags
        None = 0
        CellText = 1
        CellNote = 2
        CellTag = 4
    End Enum

    Partial Public Class SpreadSkin
        Public ReadOnly Property Name As String

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Partial Public Class DefaultSpreadSkins
        Public Shared ReadOnly Property Metallic As New SpreadSkin("Metallic")
    End Class

    Partial Public Class FpScrollBarButtonCollection
        Public ReadOnly Property Buttons As String

        Public Sub New(buttons As String)
            Me.Buttons = buttons
        End Sub
    End Class

    Partial Public Class EnhancedScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property ArrowHoveredColor As Color
        Public Property ArrowSelectedColor As Color
        Public Property ButtonBackgroundColor As Color
        Public Property ButtonBorderColor As Color
        Public Property ButtonHoveredBackgroundColor As Color
        Public Property ButtonHoveredBorderColor As Color
        Public Property ButtonSelectedBackgroundColor As Color
        Public Property ButtonSelectedBorderColor As Color
        Public Property TrackBarBackgroundColor As Color
        Public Property TrackBarSelectedBackgroundColor As Color
    End Class

    ''' <summary>Scroll bar settings; the grid's own scroll bars follow the spread's scroll bar policies.</summary>
    Partial Public Class SpreadScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As EnhancedScrollBarRenderer
        Public Property TabIndex As Integer
    End Class

    Public Delegate Sub CellClickEventHandler(sender As Object, e As CellClickEventArgs)

    Partial Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SheetView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public Property Cancel As Boolean

        Public Sub New(view As SheetView, row As Integer, column As Integer, button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean)
            Me.View = view : Me.Row = row : Me.Column = column : Me.Button = button
            Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader
        End Sub
    End Class

    Partial Public Class SheetViewCollection
        Inherits System.Collections.ObjectModel.Collection(Of SheetView)
        Private ReadOnly Owner As FpSpread

        Friend Sub New(owner As FpSpread)
            Me.Owner = owner
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As SheetView)
            MyBase.InsertItem(index, item)
            item.Spread = Owner
            Owner.RefreshView(item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As SheetView)
            MyBase.SetItem(index, item)
            item.Spread = Owner
            Owner.RefreshView(item)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each s In Me
                s.Spread = Nothing
            Next
            MyBase.ClearItems()
        End Sub

        Public Shadows Property Count As Integer
            Get
                Return MyBase.Count
            End Get
            Set(value As Integer)
                Do While MyBase.Count < value
                    Add(New SheetView With {.SheetName = "Sheet" & (MyBase.Count + 1)})
                Loop
                Do While MyBase.Count > value
                    RemoveAt(MyBase.Count - 1)
                Loop
            End Set
        End Property
    End Class

    Partial Public Class FpSpread
        Inherits UserControl

        Private ReadOnly Grid As New DataGridView()
        Private _activeSheetIndex As Integer
        Private _syncPending As Boolean
        ' Every cell under a span (its first cell included) to that first cell, as Cells.Key values.
        Private ReadOnly _spanOf As New Dictionary(Of Long, Long)

        Public ReadOnly Property Sheets As SheetViewCollection
        ''' <summary>
        ''' Nothing in this stub reads the Buttons, Renderer, Name or TabIndex set on these scroll
        ''' bar objects, so the grid's bars keep their standard look, unlike Spread, where the
        ''' renderer colours and button layout restyle the bars.
        ''' </summary>
        Public ReadOnly Property HorizontalScrollBar As New SpreadScrollBar
        Public ReadOnly Property VerticalScrollBar As New SpreadScrollBar
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        ''' <summary>
        ''' The split box policies are stored but never read here, and the grid shows no split boxes
        ''' at all, whereas Spread shows or hides its split boxes by these values.
        ''' </summary>
        Public Property ColumnSplitBoxPolicy As SplitBoxPolicy
        Public Property RowSplitBoxPolicy As SplitBoxPolicy
        ''' <summary>
        ''' Assigning a skin only stores it here, whereas in Spread assigning a skin restyles the
        ''' control.
        ''' </summary>
        Public Property Skin As SpreadSkin
        ''' <summary>
        ''' AllowUserZoom, AutoClipboard, EditModeReplace, TabStripInsertTab and TabStripRatio are
        ''' stored but never read in this stub. In Spread they control zooming, clipboard keys,
        ''' whether typing replaces the cell text, and the sheet tab strip.
        ''' </summary>
        Public Property AllowUserZoom As Boolean = True
        Public Property AutoClipboard As Boolean = True
        Public Property EditModeReplace As Boolean
        Public Property TabStripInsertTab As Boolean = True
        Public Property TabStripRatio As Double = 0.5

        Public Event CellClick As CellClickEventHandler

        Public Sub New()
            _Sheets = New SheetViewCollection(Me)
            With Grid
                .Dock = DockStyle.Fill
                .VirtualMode = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .AllowUserToOrderColumns = False
                .BackgroundColor = SystemColors.Window
                .RowHeadersWidth = 40
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            End With
            AddHandler Grid.CellValueNeeded, AddressOf Grid_CellValueNeeded
            AddHandler Grid.CellValuePushed, AddressOf Grid_CellValuePushed
            AddHandler Grid.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler Grid.CellPainting, AddressOf Grid_CellPainting
            AddHandler Grid.CellBeginEdit, AddressOf Grid_CellBeginEdit
            AddHandler Grid.CellMouseClick, AddressOf Grid_CellMouseClick
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            Controls.Add(Grid)
        End Sub

        Public Property ActiveSheetIndex As Integer
            Get
                Return _activeSheetIndex
            End Get
            Set(value As Integer)
                _activeSheetIndex = value : RefreshView(ActiveSheet)
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                If _activeSheetIndex < 0 OrElse _activeSheetIndex >= Sheets.Count Then Return Nothing
                Return Sheets(_activeSheetIndex)
            End Get
            Set(value As SheetView)
                ActiveSheetIndex = Sheets.IndexOf(value)
            End Set
        End Property

        ''' <summary>
        ''' The body is empty, so this stub ignores both indexes and nothing changes, whereas Spread
        ''' makes the given viewport the active one.
        ''' </summary>
        Public Sub SetActiveViewport(rowViewportIndex As Integer, columnViewportIndex As Integer)
        End Sub

        ''' <summary>Scrolls the view so that the given row is the first one shown.</summary>
        Public Sub SetViewportTopRow(viewportIndex As Integer, row As Integer)
            ' viewportIndex is ignored because the grid has a single viewport, unlike Spread,
            ' which scrolls the viewport it is given.
            If row >= 0 AndAlso row < Grid.RowCount AndAlso Grid.Rows(row).Visible Then
                Try
                    Grid.FirstDisplayedScrollingRowIndex = row
                Catch ex As InvalidOperationException
                End Try
            End If
        End Sub

        Friend Sub ClearGridSelection()
            Grid.ClearSelection()
        End Sub

        ''' <summary>Looks for searchString in the cells' text or tags of a sheet range, row by row (cells keep no notes); the found cell goes to rowFound/columnFound (-1 when none).</summary>
        Public Function Search(sheetIndex As Integer, searchString As String, matchCase As Boolean, matchWord As Boolean, useWildCards As Boolean, searchNotes As Boolean, searchCellText As Boolean, searchTags As Boolean, rowStart As Integer, columnStart As Integer, rowEnd As Integer, columnEnd As Integer, ByRef rowFound As Integer, ByRef columnFound As Integer) As SearchFoundFlags
            Dim sheet = Sheets(sheetIndex)
            Dim cmp = If(matchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim hit = Function(s As String) As Boolean
                          If s Is Nothing Then Return False
                          If useWildCards Then Return s Like If(matchCase, searchString, searchString.ToUpper()) OrElse (Not matchCase AndAlso s.ToUpper() Like searchString.ToUpper())
                          If matchWord Then Return String.Equals(s, searchString, cmp)
                          Return s.IndexOf(searchString, cmp) >= 0
                      End Function
            For r = rowStart To Math.Min(rowEnd, sheet.RowCount - 1)
                For c = columnStart To Math.Min(columnEnd, sheet.ColumnCount - 1)
                    Dim cell = sheet.Cells.Peek(r, c)
                    If cell Is Nothing Then Continue For
                    Dim found = SearchFoundFlags.None
                    If searchCellText AndAlso hit(cell.Text) Then found = found Or SearchFoundFlags.CellText
                    If searchTags AndAlso cell.Tag IsNot Nothing AndAlso hit(Convert.ToString(cell.Tag)) Then found = found Or SearchFoundFlags.CellTag
                    If found <> SearchFoundFlags.None Then
                        rowFound = r : columnFound = c
                        Return found
                    End If
                Next
            Next
            rowFound = -1 : columnFound = -1
            Return SearchFoundFlags.None
        End Function

        ''' <summary>Replaces the sheets with the worksheets of an Excel workbook: cell values, column widths, row heights.</summary>
        Public Function OpenExcel(fileName As String, openFlags As FarPoint.Excel.ExcelOpenFlags) As Boolean
            ' openFlags is never read in this stub, and only values, column widths and merges are
            ' brought in. Spread also imports cell formatting such as colours, fonts and
            ' alignment.
            Using wb As New XLWorkbook(fileName)
                Sheets.Clear()
                For Each ws In wb.Worksheets
                    Dim sheet As New SheetView With {.SheetName = ws.Name}
                    Dim used = ws.RangeUsed()
                    Dim lastRow = If(used Is Nothing, 0, used.LastRow().RowNumber())
                    Dim lastCol = If(used Is Nothing, 0, used.LastColumn().ColumnNumber())
                    For Each mr In ws.MergedRanges
                        lastRow = Math.Max(lastRow, mr.RangeAddress.LastAddress.RowNumber)
                        lastCol = Math.Max(lastCol, mr.RangeAddress.LastAddress.ColumnNumber)
                    Next
                    sheet.RowCount = lastRow
                    sheet.ColumnCount = lastCol
                    For c = 1 To lastCol
                        sheet.Columns.Get(c - 1).Width = CSng(ws.Column(c).Width * 7)
                    Next
                    For Each xc In ws.CellsUsed()
                        sheet.Cells.Get(xc.Address.RowNumber - 1, xc.Address.ColumnNumber - 1).Value = xc.Value
                    Next
                    For Each mr In ws.MergedRanges
                        Dim cell = sheet.Cells.Get(mr.RangeAddress.FirstAddress.RowNumber - 1, mr.RangeAddress.FirstAddress.ColumnNumber - 1)
                        cell.RowSpan = mr.RowCount()
                        cell.ColumnSpan = mr.ColumnCount()
                    Next
                    Sheets.Add(sheet)
                Next
            End Using
            _activeSheetIndex = 0
            RefreshView(ActiveSheet)
            Return True
        End Function

        ''' <summary>Writes every sheet to an Excel workbook: cell values, spans, column widths.</summary>
        Public Function SaveExcel(fileName As String, Optional saveFlags As FarPoint.Excel.ExcelSaveFlags = FarPoint.Excel.ExcelSaveFlags.NoFlagsSet) As Boolean
            ' saveFlags is ignored in this stub, and styles and row heights are not written.
            ' Spread's Excel export also writes cell formatting.
            Using wb As New XLWorkbook()
                For Each sheet In Sheets
                    Dim ws = wb.Worksheets.Add(sheet.SheetName)
                    For Each kv In sheet.Columns.Store
                        ws.Column(kv.Key + 1).Width = kv.Value.Width / 7
                    Next
                    For Each kv In sheet.Cells.Store
                        Dim r = CInt(kv.Key >> 24) + 1, c = CInt(kv.Key And &HFFFFFF) + 1
                        Dim v = kv.Value.Value
                        If TypeOf v Is String Then
                            ws.Cell(r, c).SetValue(Of String)(CStr(v)) ' text stays text
                        ElseIf v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then
                            ws.Cell(r, c).Value = v
                        End If
                        If kv.Value.RowSpan > 1 OrElse kv.Value.ColumnSpan > 1 Then
                            ws.Range(r, c, r + kv.Value.RowSpan - 1, c + kv.Value.ColumnSpan - 1).Merge()
                        End If
                    Next
                Next
                wb.SaveAs(fileName)
            End Using
            Return True
        End Function

        ''' <summary>Asks for the grid to be brought in line with the sheet once the current work is done.</summary>
        Friend Sub RefreshView(sheet As SheetView)
            If sheet IsNot ActiveSheet OrElse _syncPending OrElse Not IsHandleCreated Then Return
            _syncPending = True
            BeginInvoke(New MethodInvoker(AddressOf SyncGrid))
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            SyncGrid()
        End Sub

        Private Sub SyncGrid()
            Dim sheet = ActiveSheet
            If sheet Is Nothing Then
                Grid.RowCount = 0 : Grid.ColumnCount = 0
                _syncPending = False
                Return
            End If
            If Grid.ColumnCount <> sheet.ColumnCount Then
                If Grid.ColumnCount > sheet.ColumnCount Then Grid.RowCount = 0
                Grid.ColumnCount = sheet.ColumnCount
            End If
            Dim rowCount = If(Grid.ColumnCount = 0, 0, sheet.RowCount)
            If Grid.RowCount <> rowCount Then Grid.RowCount = rowCount
            Grid.ColumnHeadersVisible = sheet.ColumnHeader.Visible
            Grid.RowHeadersVisible = sheet.RowHeader.Visible
            Grid.ReadOnly = sheet.OperationMode = OperationMode.ReadOnly
            Grid.SelectionMode = If(sheet.OperationMode = OperationMode.RowMode, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            ' AsNeeded and Always both turn on the grid's own bars, which a DataGridView shows
            ' only when its content overflows. So, unlike Spread, Always does not keep a bar
            ' visible.
            Grid.ScrollBars = If(HorizontalScrollBarPolicy = ScrollBarPolicy.Never, ScrollBars.None, ScrollBars.Horizontal) Or
                              If(VerticalScrollBarPolicy = ScrollBarPolicy.Never, ScrollBars.None, ScrollBars.Vertical)
            If Font IsNot Nothing Then Grid.Font = Font
            For c = 0 To sheet.ColumnCount - 1
                Dim col = sheet.Columns.Peek(c), gc = Grid.Columns(c)
                gc.SortMode = DataGridViewColumnSortMode.NotSortable
                gc.HeaderText = sheet.ColumnHeaderText(c)
                gc.Width = Math.Max(2, CInt(col.Width))
                gc.Visible = col.Visible
            Next
            For r = 0 To rowCount - 1
                Dim row As Row = Nothing
                Dim gr = Grid.Rows(r)
                If sheet.Rows.Store.TryGetValue(r, row) Then
                    If gr.Height <> Math.Max(2, CInt(row.Height)) Then gr.Height = Math.Max(2, CInt(row.Height))
                    If gr.Visible <> row.Visible Then gr.Visible = row.Visible
                End If
                If r < sheet.FrozenRowCount AndAlso Not gr.Frozen Then gr.Frozen = True
                If sheet.RowHeader.Visible Then gr.HeaderCell.Value = sheet.RowHeaderText(r)
            Next
            _spanOf.Clear()
            For Each kv In sheet.Cells.Store
                Dim r = CInt(kv.Key >> 24), c = CInt(kv.Key And &HFFFFFF)
                If kv.Value.ColumnSpan > 1 OrElse kv.Value.RowSpan > 1 Then
                    For sr = r To r + kv.Value.RowSpan - 1
                        For sc = c To c + kv.Value.ColumnSpan - 1
                            _spanOf(Cells.Key(sr, sc)) = kv.Key
                        Next
                    Next
                End If
                If r >= Grid.RowCount OrElse c >= Grid.ColumnCount Then Continue For
                Dim combo = TryCast(If(kv.Value.CellType, sheet.Columns.Peek(c).CellType), CellType.ComboBoxCellType)
                If combo IsNot Nothing AndAlso Not TypeOf Grid.Rows(r).Cells(c) Is DataGridViewComboBoxCell Then
                    Dim gc As New DataGridViewComboBoxCell With {.FlatStyle = FlatStyle.Flat}
                    gc.Items.AddRange(combo.Items)
                    If Not combo.Items.Contains(kv.Value.Text) AndAlso kv.Value.Text <> "" Then gc.Items.Add(kv.Value.Text)
                    Grid.Rows(r).Cells(c) = gc
                End If
            Next
            Grid.Invalidate()
            _syncPending = False
        End Sub

        Private Function SheetCell(r As Integer, c As Integer) As Cell
            Dim sheet = ActiveSheet
            Return If(sheet Is Nothing, Nothing, sheet.Cells.Peek(r, c))
        End Function

        Private Sub Grid_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
            Dim cell = SheetCell(e.RowIndex, e.ColumnIndex)
            e.Value = If(cell Is Nothing, "", cell.Text)
        End Sub

        Private Sub Grid_CellValuePushed(sender As Object, e As DataGridViewCellValueEventArgs)
            Dim sheet = ActiveSheet
            If sheet IsNot Nothing Then sheet.Cells.Get(e.RowIndex, e.ColumnIndex).Text = Convert.ToString(e.Value)
        End Sub

        Private Sub Grid_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
            Dim sheet = ActiveSheet
            If sheet Is Nothing Then Return
            Dim cell = sheet.Cells.Peek(e.RowIndex, e.ColumnIndex)
            Dim locked = If(If(cell?.LockedSet, sheet.Rows.Peek(e.RowIndex).LockedSet), If(sheet.Columns.Peek(e.ColumnIndex).LockedSet, sheet.DefaultStyle.LockedSet))
            If sheet.Protect AndAlso locked.GetValueOrDefault() Then e.Cancel = True
        End Sub

        Private Sub Grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            Dim sheet = ActiveSheet
            If sheet Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            ApplyStyle(sheet, e.RowIndex, e.ColumnIndex, e.CellStyle)
        End Sub

        ''' <summary>Puts the cell's colours, font and alignment (cell, else row, else column, else sheet default) into a grid style.</summary>
        Private Sub ApplyStyle(sheet As SheetView, row As Integer, column As Integer, style As DataGridViewCellStyle)
            Dim levels As StyleInfo() = {sheet.Cells.Peek(row, column), sheet.Rows.Peek(row), sheet.Columns.Peek(column), sheet.DefaultStyle}
            Dim back = Color.Empty, fore = Color.Empty, fnt As Font = Nothing
            Dim h = CellHorizontalAlignment.General, v = CellVerticalAlignment.General, wrap = False
            For Each s In levels
                If s Is Nothing Then Continue For
                If back.IsEmpty Then back = s.BackColor
                If fore.IsEmpty Then fore = s.ForeColor
                If fnt Is Nothing Then fnt = s.Font
                If h = CellHorizontalAlignment.General Then h = s.HorizontalAlignment
                If v = CellVerticalAlignment.General Then v = s.VerticalAlignment
                If TypeOf s.CellType Is CellType.TextCellType Then wrap = wrap Or DirectCast(s.CellType, CellType.TextCellType).WordWrap
            Next
            If Not back.IsEmpty Then style.BackColor = back
            If Not fore.IsEmpty Then style.ForeColor = fore
            If fnt IsNot Nothing Then style.Font = fnt
            If wrap Then style.WrapMode = DataGridViewTriState.True
            Dim hi = If(h = CellHorizontalAlignment.Center, 1, If(h = CellHorizontalAlignment.Right, 2, 0))
            Dim vi = If(v = CellVerticalAlignment.Top, 0, If(v = CellVerticalAlignment.Bottom, 2, 1))
            style.Alignment = CType(New Integer(,) {{1, 2, 4}, {16, 32, 64}, {256, 512, 1024}}(vi, hi), DataGridViewContentAlignment)
            ' The active cell keeps its colours (the spread marks it with the focus frame only).
            style.SelectionBackColor = style.BackColor
            style.SelectionForeColor = style.ForeColor
        End Sub

        ''' <summary>Cells under a row or column span: each paints its part of the span's first cell (background, text, outer grid lines).</summary>
        Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            Dim sheet = ActiveSheet
            Dim anchor As Long
            If sheet Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not _spanOf.TryGetValue(Cells.Key(e.RowIndex, e.ColumnIndex), anchor) Then Return
            Dim ar = CInt(anchor >> 24), ac = CInt(anchor And &HFFFFFF)
            Dim cell = sheet.Cells.Peek(ar, ac)
            Dim area = e.CellBounds
            For c = ac To ac + cell.ColumnSpan - 1
                If c < Grid.ColumnCount AndAlso Grid.Columns(c).Visible Then
                    If c < e.ColumnIndex Then area.X -= Grid.Columns(c).Width
                    If c <> e.ColumnIndex Then area.Width += Grid.Columns(c).Width
                End If
            Next
            For r = ar To ar + cell.RowSpan - 1
                If r < Grid.RowCount AndAlso Grid.Rows(r).Visible Then
                    If r < e.RowIndex Then area.Y -= Grid.Rows(r).Height
                    If r <> e.RowIndex Then area.Height += Grid.Rows(r).Height
                End If
            Next
            Dim style As New DataGridViewCellStyle(Grid.DefaultCellStyle)
            ApplyStyle(sheet, ar, ac, style)
            Dim g = e.Graphics, saved = g.Clip
            g.SetClip(e.CellBounds)
            Using b As New SolidBrush(style.BackColor), pen As New Pen(Grid.GridColor)
                g.FillRectangle(b, e.CellBounds)
                g.DrawLine(pen, area.Right - 1, area.Top, area.Right - 1, area.Bottom - 1)
                g.DrawLine(pen, area.Left, area.Bottom - 1, area.Right - 1, area.Bottom - 1)
            End Using
            Dim a = CInt(style.Alignment)
            Dim flags = If(style.WrapMode = DataGridViewTriState.True, TextFormatFlags.WordBreak, TextFormatFlags.EndEllipsis) Or
                        If((a And &H444) <> 0, TextFormatFlags.Right, If((a And &H222) <> 0, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left)) Or
                        If(a >= 256, TextFormatFlags.Bottom, If(a >= 16, TextFormatFlags.VerticalCenter, TextFormatFlags.Top))
            TextRenderer.DrawText(g, cell.Text, If(style.Font, Grid.Font), Rectangle.Inflate(area, -2, -1), style.ForeColor, flags)
            g.Clip = saved
            e.Handled = True
        End Sub

        Private Sub Grid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim args As New CellClickEventArgs(ActiveSheet, Math.Max(e.RowIndex, 0), Math.Max(e.ColumnIndex, 0), e.Button, e.RowIndex < 0, e.ColumnIndex < 0)
            RaiseEvent CellClick(Me, args)
        End Sub
    End Class

End Namespace
