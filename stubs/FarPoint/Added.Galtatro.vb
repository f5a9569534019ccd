' Stand-in for the FarPoint Spread control (FarPoint.Win.Spread): members part 003 (CALROVIA.Galtatro) uses
' that Sheet.vb and Spread.vb do not have: the three-argument viewport calls of its designer
' (row viewport, column viewport, row or column).
Namespace FarPoint.Win.Spread

    Partial Public Class FpSpread

        ''' <summary>Scrolls the given row viewport so that the row is the first one shown.</summary>
        Public Sub SetViewportTopRow(rowViewportIndex As Integer, columnViewportIndex As Integer, row As Integer)
            SetViewportTopRow(rowViewportIndex, row)
        End Sub

        Public Sub SetActiveViewport(sheetIndex As Integer, rowViewportIndex As Integer, columnViewportIndex As Integer)
            SetActiveViewport(rowViewportIndex, columnViewportIndex)
        End Sub

    End Class

End Namespace
