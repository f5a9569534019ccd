' Stand-in for the FarPoint Spread control (FarPoint.Win.Spread, FarPoint.Win): the sheet model.
' A SheetView keeps its cells, rows, columns, headers and styles; FpSpread (Spread.vb) shows the active sheet.
Imports System.Drawing

Namespace FarPoint.Win

    Public Enum ComplexBorderSideStyle
        None = 0
        ThinLine = 1
        MediumLine = 2
        ThickLine = 3
        DoubleStandard = 13
    End Enum

    Public Enum ButtonAlign
        Left
        Right
    End Enum

    Partial Public Class ComplexBorderSide
        Public Property Style As ComplexBorderSideStyle

        Public Sub New(style As ComplexBorderSideStyle)
            Me.Style = style
        End Sub
    End Class

    Partial Public Class ComplexBorder
        Public ReadOnly Left, Top, Right, Bottom As ComplexBorderSide

        Public Sub New(side As ComplexBorderSide)
            Me.New(side, side, side, side)
        End Sub

        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
    End Class

End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.CellType

    Partial Public MustInherit Class BaseCellType
    End Class

    Partial Public Class TextCellType
        Inherits BaseCellType
        Public Property WordWrap As Boolean
    End Class

    Partial Public Class ComboBoxCellType
        Inherits BaseCellType
        Public Property Items As String() = New String() {}
        Public Property ButtonAlign As FarPoint.Win.ButtonAlign
    End Class

    Partial Public Class NumberCellType
        Inherits BaseCellType
        Public Property DecimalPlaces As Integer = -1
        Public Property FractionDenominatorDigits As Integer
        Public Property MaximumValue As Double = Double.MaxValue
        Public Property MinimumValue As Double = Double.MinValue
    End Class

    Partial Public Class DateTimeCellType
        Inherits BaseCellType
        Public Property Calendar As Globalization.Calendar
        Public Property CalendarSurroundingDaysColor As Color
        Public Property DateDefault As DateTime
        Public Property TimeDefault As DateTime
        Public Property MaximumTime As TimeSpan
    End Class

End Namespace

Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum OperationMode
        Normal
        [ReadOnly]
        RowMode
        SingleSelect
        MultiSelect
        ExtendedSelect
    End Enum

    Public Enum HeaderAutoText
        Blank
        Numbers
        Letters
    End Enum

    ''' <summary>Formatting shared by cells, rows, columns and the default style; unset values fall back to the next level.</summary>
    Partial Public Class StyleInfo
        Friend Owner As SheetView
        Private _back, _fore As Color
        Private _font As Font
        Private _h As CellHorizontalAlignment
        Private _v As CellVerticalAlignment
        Private _locked As Boolean?
        Private _cellType As CellType.BaseCellType

        Public Property NoteIndicatorColor As Color
        Public Property Parent As String
        Public Property Tag As Object

        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.OnChanged()
        End Sub

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value : Changed()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value : Changed()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Changed()
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return _h
            End Get
            Set(value As CellHorizontalAlignment)
                _h = value : Changed()
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return _v
            End Get
            Set(value As CellVerticalAlignment)
                _v = value : Changed()
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return _locked.GetValueOrDefault()
            End Get
            Set(value As Boolean)
                _locked = value : Changed()
            End Set
        End Property

        Friend ReadOnly Property LockedSet As Boolean?
            Get
                Return _locked
            End Get
        End Property

        Public Property CellType As CellType.BaseCellType
            Get
                Return _cellType
            End Get
            Set(value As CellType.BaseCellType)
                _cellType = value : Changed()
            End Set
        End Property
    End Class

    Partial Public Class Cell
        Inherits StyleInfo
        Private _value As Object

        Public Property Border As FarPoint.Win.ComplexBorder
        Public Property ColumnSpan As Integer = 1
        Public Property RowSpan As Integer = 1

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value : Changed()
            End Set
        End Property

        Public Property Text As String
            Get
                If _value Is Nothing OrElse TypeOf _value Is DBNull Then Return ""
                Dim n = TryCast(CellType, CellType.NumberCellType)
                If n IsNot Nothing AndAlso n.DecimalPlaces >= 0 AndAlso IsNumeric(_value) Then Return CDbl(_value).ToString("F" & n.DecimalPlaces)
                Return Convert.ToString(_value)
            End Get
            Set(value As String)
                Me.Value = value
            End Set
        End Property
    End Class

    Partial Public Class Row
        Inherits StyleInfo
        Private _height As Single = 20
        Private _visible As Boolean = True

        Public Property Resizable As Boolean = True

        Public Property Height As Single
            Get
                Return _height
            End Get
            Set(value As Single)
                _height = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property
    End Class

    Partial Public Class Column
        Inherits StyleInfo
        Private _width As Single = 60
        Private _visible As Boolean = True
        Private _label As String

        Public Property Resizable As Boolean = True

        Public Property Width As Single
            Get
                Return _width
            End Get
            Set(value As Single)
                _width = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property

        Public Property Label As String
            Get
                Return _label
            End Get
            Set(value As String)
                _label = value : Changed()
            End Set
        End Property
    End Class

    ''' <summary>The cells of one area (data area or a header), created on first use.</summary>
    Partial Public Class Cells
        Friend ReadOnly Owner As SheetView
        Friend Store As New Dictionary(Of Long, Cell)

        Friend Sub New(owner As SheetView)
            Me.Owner = owner
        End Sub

        Friend Shared Function Key(row As Integer, column As Integer) As Long
            Return (CLng(row) << 24) Or column
        End Function

        Friend Function Peek(row As Integer, column As Integer) As Cell
            Dim c As Cell = Nothing
            Store.TryGetValue(Key(row, column), c)
            Return c
        End Function

        Public Function [Get](row As Integer, column As Integer) As Cell
            Dim c = Peek(row, column)
            If c Is Nothing Then
                c = New Cell With {.Owner = Owner}
                Store(Key(row, column)) = c
            End If
            Return c
        End Function

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return [Get](row, column)
            End Get
        End Property

        ''' <summary>Moves rows at or after index by delta (negative deletes the rows it covers).</summary>
        Friend Sub ShiftRows(index As Integer, delta As Integer)
            Dim moved As New Dictionary(Of Long, Cell)
            For Each kv In Store
                Dim r = CInt(kv.Key >> 24), c = CInt(kv.Key And &HFFFFFF)
                If r >= index Then
                    If delta < 0 AndAlso r < index - delta Then Continue For
                    r += delta
                End If
                moved(Key(r, c)) = kv.Value
            Next
            Store = moved
        End Sub

    End Class

    Partial Public Class Rows
        Private ReadOnly Owner As SheetView
        Private ReadOnly IsHeader As Boolean
        Friend Store As New Dictionary(Of Integer, Row)
        Public ReadOnly Property [Default] As Row

        Friend Sub New(owner As SheetView, isHeader As Boolean)
            Me.Owner = owner : Me.IsHeader = isHeader
            _Default = New Row With {.Owner = owner}
        End Sub

        ''' <summary>The row's settings if any were made, else the default row.</summary>
        Friend Function Peek(index As Integer) As Row
            Dim r As Row = Nothing
            Return If(Store.TryGetValue(index, r), r, _Default)
        End Function

        Public Function [Get](index As Integer) As Row
            Dim r As Row = Nothing
            If Not Store.TryGetValue(index, r) Then
                r = New Row With {.Height = _Default.Height, .Owner = Owner}
                Store(index) = r
            End If
            Return r
        End Function

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return [Get](index)
            End Get
        End Property

        Public Property Count As Integer
            Get
                ' For the column footer, which is also built as a column header, Count reads and
                ' writes the column header's RowCount. In Spread, the footer keeps its own row
                ' count.
                Return If(IsHeader, Owner.ColumnHeader.RowCount, Owner.RowCount)
            End Get
            Set(value As Integer)
                If IsHeader Then Owner.ColumnHeader.RowCount = value Else Owner.RowCount = value
            End Set
        End Property

        Public Sub Add(index As Integer, count As Integer)
            Owner.AddRows(index, count)
        End Sub

        Public Sub Remove(index As Integer, count As Integer)
            Owner.RemoveRows(index, count)
        End Sub

        Friend Sub Shift(index As Integer, delta As Integer)
            Dim moved As New Dictionary(Of Integer, Row)
            For Each kv In Store
                Dim i = kv.Key
                If i >= index Then
                    If delta < 0 AndAlso i < index - delta Then Continue For
                    i += delta
                End If
                moved(i) = kv.Value
            Next
            Store = moved
        End Sub
    End Class

    Partial Public Class Columns
        Private ReadOnly Owner As SheetView
        Private ReadOnly IsHeader As Boolean
        Friend Store As New Dictionary(Of Integer, Column)
        Public ReadOnly Property [Default] As Column

        Friend Sub New(owner As SheetView, isHeader As Boolean)
            Me.Owner = owner : Me.IsHeader = isHeader
            _Default = New Column With {.Owner = owner}
        End Sub

        ''' <summary>The column's settings if any were made, else the default column.</summary>
        Friend Function Peek(index As Integer) As Column
            Dim c As Column = Nothing
            Return If(Store.TryGetValue(index, c), c, _Default)
        End Function

        Public Function [Get](index As Integer) As Column
            Dim c As Column = Nothing
            If Not Store.TryGetValue(index, c) Then
                c = New Column With {.Width = _Default.Width, .Owner = Owner}
                Store(index) = c
            End If
            Return c
        End Function

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return [Get](index)
            End Get
        End Property

        Public Property Count As Integer
            Get
                Return If(IsHeader, Owner.RowHeader.ColumnCount, Owner.ColumnCount)
            End Get
            Set(value As Integer)
                If IsHeader Then Owner.RowHeader.ColumnCount = value Else Owner.ColumnCount = value
            End Set
        End Property

    End Class

    ''' <summary>A column header (rows of header cells over the data columns) or a row header (columns of header cells beside the data rows).</summary>
    Partial Public Class SheetHeader
        Private ReadOnly Owner As SheetView
        Private _visible As Boolean = True
        Private _autoText As HeaderAutoText
        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Rows As Rows
        Public ReadOnly Property Columns As Columns
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public Property RowCount As Integer = 1
        Public Property ColumnCount As Integer = 1

        Friend Sub New(owner As SheetView, isColumnHeader As Boolean)
            Me.Owner = owner
            _Cells = New Cells(owner)
            _Rows = New Rows(owner, isColumnHeader)
            _Columns = New Columns(owner, Not isColumnHeader)
            _autoText = If(isColumnHeader, HeaderAutoText.Letters, HeaderAutoText.Numbers)
        End Sub

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Owner.OnChanged()
            End Set
        End Property

        Public Property AutoText As HeaderAutoText
            Get
                Return _autoText
            End Get
            Set(value As HeaderAutoText)
                _autoText = value : Owner.OnChanged()
            End Set
        End Property
    End Class

    Partial Public Class SheetView
        Private _rowCount As Integer = 500
        Private _columnCount As Integer = 500
        Private _operationMode As OperationMode
        Friend Spread As FpSpread

        Public Property SheetName As String = "Sheet1"
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property FrozenRowCount As Integer
        Public Property FrozenTrailingRowCount As Integer
        Public Property FrozenTrailingColumnCount As Integer
        Public Property Protect As Boolean = True

        Public Property Cells As Cells
        Public Property Rows As Rows
        Public Property Columns As Columns
        Public Property ColumnHeader As SheetHeader
        Public Property RowHeader As SheetHeader
        Public Property ColumnFooter As SheetHeader
        Public Property DefaultStyle As StyleInfo
        Public Property SheetCornerStyle As StyleInfo
        Public Property ColumnFooterSheetCornerStyle As StyleInfo

        Public Sub New()
            Reset()
        End Sub

        ''' <summary>Back to an empty 500 x 500 sheet with default headers and styles.</summary>
        Public Sub Reset()
            _rowCount = 500 : _columnCount = 500
            Cells = New Cells(Me)
            Rows = New Rows(Me, False)
            Columns = New Columns(Me, False)
            ColumnHeader = New SheetHeader(Me, True)
            RowHeader = New SheetHeader(Me, False)
            ColumnFooter = New SheetHeader(Me, True)
            DefaultStyle = New StyleInfo With {.Owner = Me}
            SheetCornerStyle = New StyleInfo
            ColumnFooterSheetCornerStyle = New StyleInfo
            OnChanged()
        End Sub

        Friend Sub OnChanged()
            If Spread IsNot Nothing Then Spread.RefreshView(Me)
        End Sub

        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(value As Integer)
                _rowCount = Math.Max(0, value) : OnChanged()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _columnCount
            End Get
            Set(value As Integer)
                _columnCount = Math.Max(0, value) : OnChanged()
            End Set
        End Property

        Public Property OperationMode As OperationMode
            Get
                Return _operationMode
            End Get
            Set(value As OperationMode)
                _operationMode = value : OnChanged()
            End Set
        End Property

        Friend Sub AddRows(index As Integer, count As Integer)
            Cells.ShiftRows(index, count) : Rows.Shift(index, count) : RowHeader.Cells.ShiftRows(index, count)
            RowCount = _rowCount + count
        End Sub

        Friend Sub RemoveRows(index As Integer, count As Integer)
            Cells.ShiftRows(index, -count) : Rows.Shift(index, -count) : RowHeader.Cells.ShiftRows(index, -count)
            RowCount = _rowCount - count
        End Sub

        Public Function GetText(row As Integer, column As Integer) As String
            Dim c = Cells.Peek(row, column)
            Return If(c Is Nothing, "", c.Text)
        End Function

        Public Sub SetText(row As Integer, column As Integer, value As String)
            Cells.Get(row, column).Text = value
        End Sub

        Public Sub SetRowHeight(row As Integer, height As Single)
            Rows.Get(row).Height = height
        End Sub

        Public Sub SetColumnWidth(column As Integer, width As Single)
            Columns.Get(column).Width = width
        End Sub

        Public Sub ClearSelection()
            If Spread IsNot Nothing Then Spread.ClearGridSelection()
        End Sub

        ''' <summary>
        ''' The four arguments are ignored and the whole selection is cleared, whereas Spread's
        ''' RemoveSelection takes only the given block of cells out of the selection and leaves any
        ''' other selected ranges.
        ''' </summary>
        Public Sub RemoveSelection(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            If Spread IsNot Nothing Then Spread.ClearGridSelection()
        End Sub

        ''' <summary>Text shown for a column header: the column label, else the last header row's cell, else the auto text.</summary>
        Friend Function ColumnHeaderText(column As Integer) As String
            Dim label = Columns.Peek(column).Label
            If Not String.IsNullOrEmpty(label) Then Return label
            For r = ColumnHeader.RowCount - 1 To 0 Step -1
                Dim c = ColumnHeader.Cells.Peek(r, column)
                If c IsNot Nothing AndAlso c.Text <> "" Then Return c.Text
            Next
            Select Case ColumnHeader.AutoText
                Case HeaderAutoText.Blank : Return ""
                Case HeaderAutoText.Numbers : Return CStr(column + 1)
            End Select
            Dim s = "", n = column + 1
            Do While n > 0
                s = ChrW(65 + (n - 1) Mod 26) & s : n = (n - 1) \ 26
            Loop
            Return s
        End Function

        Friend Function RowHeaderText(row As Integer) As String
            For c = RowHeader.ColumnCount - 1 To 0 Step -1
                Dim cell = RowHeader.Cells.Peek(row, c)
                If cell IsNot Nothing AndAlso cell.Text <> "" Then Return cell.Text
            Next
            Return If(RowHeader.AutoText = HeaderAutoText.Blank, "", CStr(row + 1))
        End Function
    End Class

    ''' <summary>A block of cells (Cells(row, column, row2, column2), declared beside this file): colours set on it go to every cell.</summary>
    Partial Public Class CellBlock
        Public Property BackColor As Color
            Get
                Return All().First().BackColor
            End Get
            Set(value As Color)
                For Each c In All()
                    c.BackColor = value
                Next
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return All().First().ForeColor
            End Get
            Set(value As Color)
                For Each c In All()
                    c.ForeColor = value
                Next
            End Set
        End Property
    End Class

End Namespace
