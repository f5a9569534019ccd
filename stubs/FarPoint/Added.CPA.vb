' Stand-in for the FarPoint Spread control (FarPoint.Win.Spread): members part 002 (CALROVIA.CPA) uses
' that Sheet.vb and Spread.vb do not have: a sheet's Visible flag, sheets found by name, a block of
' cells (Cells(row, column, row2, column2)), FpSpread.AllowSheetMove, and the designer's
' BeginInit/EndInit calls on FpSpread and SheetView (ISupportInitialize).
Namespace FarPoint.Win.Spread

    Partial Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>Whether the sheet's tab is shown (the stand-in shows only the active sheet).</summary>
        Public Property Visible As Boolean = True

        Private Sub SheetBeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Private Sub SheetEndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Partial Public Class SheetViewCollection
        ''' <summary>The sheet with this name (case ignored), Nothing when there is none.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As SheetView
            Get
                For Each s As SheetView In Me
                    If String.Equals(s.SheetName, name, StringComparison.OrdinalIgnoreCase) Then Return s
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Partial Public Class Cells
        ''' <summary>The block of cells from (row, column) to (row2, column2), both corners included.</summary>
        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer, ByVal row2 As Integer, ByVal column2 As Integer) As CellBlock
            Get
                Return New CellBlock(Me, row, column, row2, column2)
            End Get
        End Property
    End Class

    ''' <summary>A rectangle of cells: setting a property sets it on every cell in it.</summary>
    Public Class CellBlock
        Private ReadOnly m_Cells As Cells
        Private ReadOnly m_Row, m_Column, m_Row2, m_Column2 As Integer

        Friend Sub New(ByVal cells As Cells, ByVal row As Integer, ByVal column As Integer, ByVal row2 As Integer, ByVal column2 As Integer)
            m_Cells = cells : m_Row = row : m_Column = column : m_Row2 = row2 : m_Column2 = column2
        End Sub

        Private Iterator Function All() As IEnumerable(Of Cell)
            For r = m_Row To m_Row2
                For c = m_Column To m_Column2
                    Yield m_Cells.Get(r, c)
                Next
            Next
        End Function

        ''' <summary>Empties the text of every cell in the block.</summary>
        Public Sub ResetText()
            For Each c In All()
                c.Value = Nothing
            Next
        End Sub

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return m_Cells.Get(m_Row, m_Column).HorizontalAlignment
            End Get
            Set(ByVal value As CellHorizontalAlignment)
                For Each c In All()
                    c.HorizontalAlignment = value
                Next
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return m_Cells.Get(m_Row, m_Column).VerticalAlignment
            End Get
            Set(ByVal value As CellVerticalAlignment)
                For Each c In All()
                    c.VerticalAlignment = value
                Next
            End Set
        End Property
    End Class

    Partial Public Class FpSpread
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>Whether the user may drag sheet tabs (the stand-in has no tabs to drag).</summary>
        Public Property AllowSheetMove As Boolean = True

        Private Sub SpreadBeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Private Sub SpreadEndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
