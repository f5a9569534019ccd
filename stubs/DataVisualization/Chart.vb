' Stand-in for System.Windows.Forms.DataVisualization.Charting (the .NET Framework's chart control):
' Mono's build of that assembly throws NotImplementedException from Chart.BeginInit, so the MCU
' history charts could not even be created. Only the members the parts use. The chart keeps its
' areas, series and points as the real one does, and paints each series of its first area as
' columns (Column) or as a line with markers (Line), with the point labels under the plot, the
' titles above it and the value labels when asked for; it also paints into DrawToBitmap.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point = 0
        Line = 3
        Column = 10
        Bar = 7
    End Enum

    Public Enum ChartValueType
        Auto
        [Double]
        [Single]
        Int32
        Int64
        UInt32
        UInt64
        [String]
    End Enum

    Public Enum MarkerStyle
        None
        Square
        Circle
        Diamond
        Triangle
        Cross
        Star4
        Star5
        Star6
        Star10
    End Enum

    <Flags>
    Public Enum LabelAutoFitStyles
        None = 0
        IncreaseFont = 1
        DecreaseFont = 2
        StaggeredLabels = 4
        LabelsAngleStep30 = 8
        LabelsAngleStep45 = 16
        LabelsAngleStep90 = 32
        WordWrap = 64
    End Enum

    <Flags>
    Public Enum AreaAlignmentOrientations
        None = 0
        Vertical = 1
        Horizontal = 2
        All = 3
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
        DashDot
        DashDotDot
        Dot
        Solid
    End Enum

    Public Enum TickMarkStyle
        None
        OutsideArea
        InsideArea
        AcrossAxis
    End Enum

    Public Enum TextOrientation
        Auto
        Horizontal
        Rotated90
        Rotated270
        Stacked
    End Enum

    Public Enum DateTimeIntervalType
        Auto
        Number
        Years
        Months
        Weeks
        Days
        Hours
        Minutes
        Seconds
        Milliseconds
        NotSet
    End Enum

    ''' <summary>A collection whose items can also be found by Name, as the chart's collections can.</summary>
    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each x As T In Me
                    If x.Name = name Then Return x
                Next
                Throw New ArgumentException("No element named " & name)
            End Get
        End Property
    End Class

    Public Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class TickMark
        Public Property TickMarkStyle As TickMarkStyle = TickMarkStyle.OutsideArea
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property TruncatedLabels As Boolean
        Public Property Font As Font
    End Class

    Public Class AxisScaleView
        Public Property Size As Double = Double.NaN
        Public Property SmallScrollSize As Double
        Public Property SmallScrollMinSizeType As DateTimeIntervalType
    End Class

    Public Class StripLine
        Public Property Text As String = ""
        Public Property TextAlignment As StringAlignment
        Public Property TextOrientation As TextOrientation
    End Class

    Public Class Axis
        Public Property IsLabelAutoFit As Boolean = True
        Public Property LabelAutoFitStyle As LabelAutoFitStyles
        Public Property LabelAutoFitMaxFontSize As Integer = 10
        Public Property LabelAutoFitMinFontSize As Integer = 6
        Public Property Maximum As Double = Double.NaN
        Public Property Minimum As Double = Double.NaN
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property ScaleView As New AxisScaleView
        Public ReadOnly Property StripLines As New Collection(Of StripLine)
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property InnerPlotPosition As New ElementPosition
        Public Property AlignmentOrientation As AreaAlignmentOrientations
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Black
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double() = {0}
        Public Property AxisLabel As String = ""
        Public Property Color As Color = Color.Empty
        Public Property ToolTip As String = ""
        Public Property MarkerColor As Color = Color.Empty
        Public Property IsValueShownAsLabel As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal xValue As Double, ByVal yValue As Double)
            Me.XValue = xValue
            Me.YValues = New Double() {yValue}
        End Sub
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public ReadOnly Property Points As New Collection(Of DataPoint)
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property Color As Color = Color.Empty
        Public Property CustomProperties As String = ""
        Public Property IsValueShownAsLabel As Boolean
        Public Property IsXValueIndexed As Boolean
        Public Property MarkerBorderColor As Color = Color.Empty
        Public Property MarkerColor As Color = Color.Empty
        Public Property MarkerSize As Integer = 5
        Public Property MarkerStyle As MarkerStyle
        Public Property YValueType As ChartValueType

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Series As New NamedCollection(Of Series)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)
        Public ReadOnly Property Titles As New NamedCollection(Of Title)
        Public Property BorderlineColor As Color = Color.Empty

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Paint(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Paints the chart into g within bounds.</summary>
        Private Overloads Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle)
            g.Clear(BackColor)
            ' A border is drawn whenever BorderlineColor is set, whereas the real chart draws none
            ' until BorderlineDashStyle is also set, because that defaults to NotSet.
            If BorderlineColor <> Color.Empty Then
                Using p As New Pen(BorderlineColor)
                    g.DrawRectangle(p, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
                End Using
            End If
            Dim top As Integer = bounds.Y + 4
            For Each t As Title In Titles
                Dim f As Font = If(t.Font, Font)
                Using b As New SolidBrush(t.ForeColor)
                    Dim sz As SizeF = g.MeasureString(t.Text, f)
                    g.DrawString(t.Text, f, b, bounds.X + (bounds.Width - sz.Width) / 2, top)
                    top += CInt(sz.Height) + 2
                End Using
            Next
            If ChartAreas.Count = 0 Then Return
            ' Only the first area is painted, and every series goes into it whatever its ChartArea
            ' says. Legends, grid lines, tick marks, axis labels and strip lines are not drawn
            ' here, though the real chart draws them.
            Dim area As ChartArea = ChartAreas(0)
            Dim plot As New Rectangle(bounds.X + 30, top + 4, Math.Max(1, bounds.Width - 40), Math.Max(1, bounds.Bottom - top - 44))
            If Not area.InnerPlotPosition.Auto AndAlso area.InnerPlotPosition.Width > 0 Then
                plot = New Rectangle(bounds.X + CInt(bounds.Width * area.InnerPlotPosition.X / 100), bounds.Y + CInt(bounds.Height * area.InnerPlotPosition.Y / 100),
                                     Math.Max(1, CInt(bounds.Width * area.InnerPlotPosition.Width / 100)), Math.Max(1, CInt(bounds.Height * area.InnerPlotPosition.Height / 100)))
            End If
            g.DrawRectangle(Pens.Gray, plot)

            Dim yMax As Double = area.AxisY.Maximum
            ' With no fixed Maximum the top is simply the largest Y value, at least 1, so values 3
            ' and 7 give a scale of 0 to 7. The real chart rounds its automatic range out to an
            ' interval.
            If Double.IsNaN(yMax) Then
                yMax = 1
                For Each s As Series In Series
                    For Each p As DataPoint In s.Points
                        yMax = Math.Max(yMax, p.YValues(0))
                    Next
                Next
            End If
            Dim yMin As Double = If(Double.IsNaN(area.AxisY.Minimum), 0, area.AxisY.Minimum)
            Dim shown As Integer = 0
            For Each s As Series In Series
                shown = Math.Max(shown, s.Points.Count)
            Next
            ' ScaleView.Size only cuts the plot down to the first points, with no scroll bar,
            ' where the real chart shows a scrollable view of that width.
            If Not Double.IsNaN(area.AxisX.ScaleView.Size) AndAlso area.AxisX.ScaleView.Size > 0 Then shown = Math.Min(shown, CInt(area.AxisX.ScaleView.Size))
            If shown = 0 Then Return
            Dim slot As Single = CSng(plot.Width / shown)

            For Each s As Series In Series
                Dim last As PointF = PointF.Empty
                For i As Integer = 0 To Math.Min(shown, s.Points.Count) - 1
                    Dim p As DataPoint = s.Points(i)
                    Dim v As Double = Math.Max(yMin, Math.Min(yMax, p.YValues(0)))
                    Dim y As Single = CSng(plot.Bottom - (v - yMin) / Math.Max(1.0E-9, yMax - yMin) * plot.Height)
                    ' Points sit in equal slots by their index, so XValue is ignored. The real
                    ' chart does that only when IsXValueIndexed is set.
                    Dim x As Single = plot.X + slot * i + slot / 2
                    Dim col As Color = If(p.Color <> Color.Empty, p.Color, If(s.Color <> Color.Empty, s.Color, Color.SteelBlue))
                    If s.ChartType = SeriesChartType.Line OrElse s.ChartType = SeriesChartType.Point Then
                        If s.ChartType = SeriesChartType.Line AndAlso i > 0 Then
                            Using pen As New Pen(col, 2)
                                g.DrawLine(pen, last, New PointF(x, y))
                            End Using
                        End If
                        ' A marker is drawn only when a marker color is set, and it is always a
                        ' circle whatever MarkerStyle says, so a Point series without MarkerColor
                        ' shows nothing. The real chart falls back to the series color and draws
                        ' the chosen MarkerStyle.
                        Dim mc As Color = If(p.MarkerColor <> Color.Empty, p.MarkerColor, s.MarkerColor)
                        If mc <> Color.Empty AndAlso mc <> Color.Transparent Then
                            Using b As New SolidBrush(mc)
                                g.FillEllipse(b, x - s.MarkerSize / 2.0F, y - s.MarkerSize / 2.0F, s.MarkerSize, s.MarkerSize)
                            End Using
                        End If
                        last = New PointF(x, y)
                    Else
                        Using b As New SolidBrush(col)
                            ' Bar series are painted as vertical columns too, unlike the real
                            ' chart, which draws them horizontally. The width is a fixed 70% of
                            ' the slot, and CustomProperties such as PointWidth are ignored.
                            g.FillRectangle(b, x - slot * 0.35F, y, slot * 0.7F, plot.Bottom - y)
                        End Using
                    End If
                    If s.IsValueShownAsLabel OrElse p.IsValueShownAsLabel Then
                        g.DrawString(p.YValues(0).ToString(), Font, Brushes.Black, x - 6, y - 14)
                    End If
                    If p.AxisLabel <> "" Then
                        Dim r As New RectangleF(plot.X + slot * i, plot.Bottom + 2, slot, bounds.Bottom - plot.Bottom - 2)
                        Using sf As New StringFormat With {.Alignment = StringAlignment.Center}
                            g.DrawString(p.AxisLabel.Replace("\n", vbLf), Font, Brushes.Black, r, sf)
                        End Using
                    End If
                Next
            Next
        End Sub

        ''' <summary>Paints the chart into bitmap within targetBounds (used for the report images).</summary>
        Public Shadows Sub DrawToBitmap(ByVal bitmap As Bitmap, ByVal targetBounds As Rectangle)
            Using g As Graphics = Graphics.FromImage(bitmap)
                g.SetClip(targetBounds)
                g.TranslateTransform(targetBounds.X, targetBounds.Y)
                Paint(g, New Rectangle(0, 0, targetBounds.Width, targetBounds.Height))
            End Using
        End Sub
    End Class

End Namespace
