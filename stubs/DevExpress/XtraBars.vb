' Stand-in for the DevExpress bars and docking (XtraBars, XtraBars.Docking), mapping onto
' Windows Forms: a bar is drawn inside the bar dock control on its side of the form, showing the
' captions of its items (so the status bar shows its static items); a dock panel is a docked
' panel with a caption. Customisation options are accepted and change nothing.

Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Enum BarCanDockStyle
        None = 0
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarStaticItemSize
        None
        Content
        Spring
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        Glyph = 2
        PaintStyle = 4
        Width = 8
    End Enum

    Partial Public Class BarItem
        Inherits Component
        ''' <summary>
        ''' Items here are only painted as captions by BarDockControl and expose no click event. In
        ''' XtraBars, a BarButtonItem raises ItemClick when pressed.
        ''' </summary>
        Private _caption As String = ""
        Friend Manager As BarManager
        Public Property Id As Integer
        Public Property Name As String
        Public Property Width As Integer
        Public Property TextAlignment As StringAlignment = StringAlignment.Near
        Public Property AutoSize As BarStaticItemSize = BarStaticItemSize.Content
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(v As String)
                _caption = If(v, "")
                If Manager IsNot Nothing Then Manager.RedrawBars()
            End Set
        End Property
    End Class

    Partial Public Class BarStaticItem
        Inherits BarItem
    End Class

    Partial Public Class BarButtonItem
        Inherits BarItem
    End Class

    Partial Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
    End Class

    Partial Public Class BarToolbarsListItem
        Inherits BarItem
    End Class

    Partial Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public Property PaintStyle As BarItemPaintStyle
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.PaintStyle = paintStyle
        End Sub
    End Class

    Partial Public Class LinksInfo
        Inherits List(Of LinkPersistInfo)
    End Class

    Partial Public Class BarOptions
        ''' <summary>
        ''' Stored and ignored. No drag border or quick-customisation button is drawn, unlike
        ''' XtraBars bars.
        ''' </summary>
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    Partial Public Class Bar
        Public Property BarName As String
        Public Property Text As String
        ''' <summary>
        ''' CanDockStyle, DockCol and DockRow are ignored, and bars cannot be dragged. Only
        ''' DockStyle decides which BarDockControl paints the bar, so a bar docked None or
        ''' Standalone is painted nowhere. In XtraBars, bars can be moved between the allowed sides.
        ''' </summary>
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property OptionsBar As New BarOptions
    End Class

    ''' <summary>The strip along one side of the form in which the bars docked there are drawn.</summary>
    Partial Public Class BarDockControl
        Inherits Panel
        Friend Manager As BarManager
        Public Sub New()
            BackColor = SystemColors.Control
            ForeColor = SystemColors.ControlText
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub
        Private Function MyBars() As IEnumerable(Of Bar)
            If Manager Is Nothing Then Return Enumerable.Empty(Of Bar)()
            Return Manager.Bars.Where(Function(b) (b.DockStyle = BarDockStyle.Bottom AndAlso Dock = DockStyle.Bottom) OrElse (b.DockStyle = BarDockStyle.Top AndAlso Dock = DockStyle.Top) OrElse (b.DockStyle = BarDockStyle.Left AndAlso Dock = DockStyle.Left) OrElse (b.DockStyle = BarDockStyle.Right AndAlso Dock = DockStyle.Right))
        End Function
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim x = 2
            For Each b In MyBars()
                For Each l In b.LinksPersistInfo
                    Dim it = l.Item
                    Dim w = If(it.AutoSize = BarStaticItemSize.None AndAlso it.Width > 0, it.Width, TextRenderer.MeasureText(it.Caption, Font).Width + 12)
                    Dim r As New Rectangle(x, 0, w, Height)
                    Dim fl = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or If(it.TextAlignment = StringAlignment.Center, TextFormatFlags.HorizontalCenter, If(it.TextAlignment = StringAlignment.Far, TextFormatFlags.Right, TextFormatFlags.Left))
                    TextRenderer.DrawText(e.Graphics, it.Caption, Font, Rectangle.Inflate(r, -3, 0), ForeColor, fl)
                    ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.SunkenOuter)
                    x += w + 2
                Next
            Next
        End Sub
    End Class

    Partial Public Class BarCollection
        Inherits List(Of Bar)
    End Class

    Partial Public Class BarItemCollection
        Inherits List(Of BarItem)
        Friend Manager As BarManager
        Public Overloads Sub AddRange(items As BarItem())
            MyBase.AddRange(items)
            For Each i In items
                i.Manager = Manager
            Next
        End Sub
    End Class

    Partial Public Class BarDockControlCollection
        Inherits List(Of BarDockControl)
        Friend Manager As BarManager
        Public Overloads Sub Add(c As BarDockControl)
            MyBase.Add(c)
            c.Manager = Manager
        End Sub
    End Class

    Partial Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property Bars As New BarCollection
        Public ReadOnly Property Items As New BarItemCollection
        Public ReadOnly Property DockControls As New BarDockControlCollection
        Public Property DockManager As Docking.DockManager
        Public Property Form As Control
        Public Property MaxItemId As Integer
        Public Property StatusBar As Bar
        Public Sub New()
            Items.Manager = Me
            DockControls.Manager = Me
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Friend Sub RedrawBars()
            For Each c In DockControls
                c.Invalidate()
            Next
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RedrawBars()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking

    Public Enum DockingStyle
        Float
        Top
        Bottom
        Left
        Right
        Fill
    End Enum

    Partial Public Class DockPanelOptions
        Public Property AllowDockBottom As Boolean = True
        Public Property AllowDockTop As Boolean = True
        ''' <summary>
        ''' Stored and ignored, so the caption never shows a close button. DockManager panels in
        ''' DevExpress show one by default.
        ''' </summary>
        Public Property ShowCloseButton As Boolean = True
    End Class

    ''' <summary>Holds a dock panel's content, filling the panel under its caption.</summary>
    Partial Public Class ControlContainer
        Inherits Panel
    End Class

    ''' <summary>A panel docked to one side of the form, with its Text drawn as a caption.</summary>
    Partial Public Class DockPanel
        Inherits Panel
        Private _dock As DockingStyle = DockingStyle.Float
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property Options As New DockPanelOptions
        Public Property ID As Guid
        Public Property OriginalSize As Size
        Public Sub New()
            Padding = New Padding(4, 23, 4, 4)
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub
        Public Shadows Property Dock As DockingStyle
            Get
                Return _dock
            End Get
            Set(v As DockingStyle)
                _dock = v
                ' Float maps to DockStyle.None, so the panel stays inside the form at its own
                ' bounds. In XtraBars.Docking, a floating panel opens in a separate floating
                ' window.
                MyBase.Dock = If(v = DockingStyle.Top, DockStyle.Top, If(v = DockingStyle.Bottom, DockStyle.Bottom, If(v = DockingStyle.Left, DockStyle.Left, If(v = DockingStyle.Right, DockStyle.Right, If(v = DockingStyle.Fill, DockStyle.Fill, DockStyle.None)))))
            End Set
        End Property
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is ControlContainer Then e.Control.Dock = DockStyle.Fill
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e) : Invalidate()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim f = If(Appearance.Options.UseFont, Appearance.Font, Font)
            Dim r As New Rectangle(0, 0, Width, Padding.Top - 2)
            e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, r)
            TextRenderer.DrawText(e.Graphics, Text, f, Rectangle.Inflate(r, -4, 0), SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class

    Partial Public Class DockPanelCollection
        Inherits List(Of DockPanel)
    End Class

    Partial Public Class DockManager
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property RootPanels As New DockPanelCollection
        Public ReadOnly Property TopZIndexControls As New List(Of String)
        Public Property Form As Control
        Public Property MenuManager As Object
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
