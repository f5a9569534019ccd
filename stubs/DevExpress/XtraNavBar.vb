' Stand-in for the DevExpress navigation bar (XtraNavBar), mapping onto Windows Forms: a
' scrollable control that draws its visible groups (caption headers) and, under each expanded
' group, the links of its visible items. A click on a header opens or closes the group; a click
' on a link (or NavBarItemLink.PerformClick) raises LinkClicked on the item and on the control.
' CustomDrawLink lets the handler draw a link itself. Skin and view settings change nothing.

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraNavBar.ViewInfo

Namespace DevExpress.XtraNavBar

    Public Enum NavBarImage
        [Default]
        Large
        Small
    End Enum

    Public Enum NavBarGroupStyle
        [Default]
        LargeIconsList
        SmallIconsList
        LargeIconsText
        SmallIconsText
        ControlContainer
    End Enum

    Public Enum NavBarDragDrop
        [Default]
        None
        AllowDrag
        AllowDrop
        AllowOuterDrop
    End Enum

    Partial Public Class NavBarLinkEventArgs
        Inherits EventArgs
        Public ReadOnly Property Link As NavBarItemLink
        Public Sub New(link As NavBarItemLink)
            Me.Link = link
        End Sub
    End Class

    ''' <summary>What groups and items share: caption, visibility, appearance, tag.</summary>
    Partial Public Class NavElement
        Inherits Component
        Private _caption As String = ""
        Private _visible As Boolean = True
        Public Property Name As String
        Public Property Tag As Object
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' AppearanceHotTracked and AppearancePressed are never read when this stub draws, unlike
        ''' DevExpress, where they style an element while it is under the mouse or pressed.
        ''' </summary>
        Public ReadOnly Property AppearanceHotTracked As New AppearanceObject
        Public ReadOnly Property AppearancePressed As New AppearanceObject
        Public Sub New()
            AddHandler Appearance.Changed, Sub() Changed()
        End Sub
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(v As String)
                _caption = If(v, "") : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v : Changed()
            End Set
        End Property
        ''' <summary>Tells the nav bar(s) showing this element to lay out and draw again.</summary>
        Protected Friend Overridable Sub Changed()
        End Sub
        Public Overrides Function ToString() As String
            Return Caption
        End Function
    End Class

    Partial Public Class NavBarItem
        Inherits NavElement
        Public Event LinkClicked As EventHandler(Of NavBarLinkEventArgs)
        Private _img As Image, _imgIndex As Integer = -1
        Public ReadOnly Property Links As New List(Of NavBarItemLink)
        Public Sub New()
        End Sub
        Public Sub New(caption As String)
            Me.Caption = caption
        End Sub
        Public Property SmallImage As Image
            Get
                Return _img
            End Get
            Set(v As Image)
                _img = v : Changed()
            End Set
        End Property
        Public Property SmallImageIndex As Integer
            Get
                Return _imgIndex
            End Get
            Set(v As Integer)
                _imgIndex = v : Changed()
            End Set
        End Property
        Protected Friend Overrides Sub Changed()
            For Each l In Links
                If l.Group IsNot Nothing AndAlso l.Group.NavBar IsNot Nothing Then l.Group.NavBar.Relayout()
            Next
        End Sub
        Friend Sub RaiseLinkClicked(e As NavBarLinkEventArgs)
            RaiseEvent LinkClicked(Me, e)
        End Sub
    End Class

    Partial Public Class NavBarItemLink
        Public ReadOnly Property Item As NavBarItem
        Public Property Group As NavBarGroup
        Public Sub New(item As NavBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property
        Public ReadOnly Property Visible As Boolean
            Get
                Return Item.Visible
            End Get
        End Property
        Public ReadOnly Property NavBar As NavBarControl
            Get
                Return Group?.NavBar
            End Get
        End Property
        ''' <summary>Acts as a click on the link: LinkClicked is raised on the item and the nav bar.</summary>
        Public Sub PerformClick()
            If NavBar IsNot Nothing Then
                NavBar.ClickLink(Me)
            Else
                Item.RaiseLinkClicked(New NavBarLinkEventArgs(Me))
            End If
        End Sub
    End Class

    Partial Public Class NavLinkCollection
        Inherits System.Collections.ObjectModel.Collection(Of NavBarItemLink)
        Private ReadOnly _group As NavBarGroup
        Friend Sub New(group As NavBarGroup)
            _group = group
        End Sub
        Public Overloads Function Add(item As NavBarItem) As NavBarItemLink
            Dim l As New NavBarItemLink(item)
            Add(l)
            Return l
        End Function
        Public Sub AddRange(links As NavBarItemLink())
            For Each l In links
                Add(l)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, link As NavBarItemLink)
            MyBase.InsertItem(index, link)
            link.Group = _group
            If Not link.Item.Links.Contains(link) Then link.Item.Links.Add(link)
            _group.Changed()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Dim l = Me(index)
            MyBase.RemoveItem(index)
            l.Item.Links.Remove(l)
            If _group.NavBar IsNot Nothing AndAlso _group.NavBar.SelectedLink Is l Then _group.NavBar.SelectedLink = Nothing
            l.Group = Nothing
            _group.Changed()
        End Sub
        Protected Overrides Sub ClearItems()
            While Count > 0
                RemoveItem(Count - 1)
            End While
        End Sub
    End Class

    Partial Public Class NavBarGroup
        Inherits NavElement
        Private _expanded As Boolean
        Private _container As NavBarGroupControlContainer
        Public ReadOnly Property ItemLinks As NavLinkCollection
        Public Property NavBar As NavBarControl
        ''' <summary>
        ''' DragDropFlags and GroupCaptionUseImage are only stored: this stub supports no dragging
        ''' or dropping of links and draws no image on group headers, unlike DevExpress.
        ''' </summary>
        Public Property DragDropFlags As NavBarDragDrop
        Public Property GroupCaptionUseImage As NavBarImage
        Public Property GroupClientHeight As Integer = 100
        ''' <summary>
        ''' Every style except ControlContainer is drawn the same way, as a list of links with a
        ''' 16-pixel image beside each caption, so the large-icon and small-icon styles look alike
        ''' here, unlike DevExpress.
        ''' </summary>
        Public Property GroupStyle As NavBarGroupStyle
        Public Sub New()
            ItemLinks = New NavLinkCollection(Me)
        End Sub
        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(v As Boolean)
                _expanded = v : Changed()
            End Set
        End Property
        Public Property ControlContainer As NavBarGroupControlContainer
            Get
                Return _container
            End Get
            Set(v As NavBarGroupControlContainer)
                _container = v : Changed()
            End Set
        End Property
        Protected Friend Overrides Sub Changed()
            If NavBar IsNot Nothing Then NavBar.Relayout()
        End Sub
    End Class

    Partial Public Class NavBarGroupCollection
        Inherits System.Collections.ObjectModel.Collection(Of NavBarGroup)
        Private ReadOnly _bar As NavBarControl
        Friend Sub New(bar As NavBarControl)
            _bar = bar
        End Sub
        Public Sub AddRange(groups As NavBarGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub
        ''' <summary>
        ''' No RemoveItem override exists here, so a removed group keeps its NavBar reference and
        ''' the bar does not lay out again, unlike DevExpress, where removing a group updates the
        ''' control.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, g As NavBarGroup)
            MyBase.InsertItem(index, g)
            g.NavBar = _bar
            _bar.Relayout()
        End Sub
    End Class

    Partial Public Class NavItemCollection
        Inherits List(Of NavBarItem)
    End Class

    Partial Public Class NavBarGroupControlContainer
        Inherits Panel
    End Class

    Partial Public Class NavBarAppearances
        Public ReadOnly Property Background As New AppearanceObject
        Public ReadOnly Property GroupHeader As New AppearanceObject
        Public ReadOnly Property Item As New AppearanceObject
        ''' <summary>
        ''' Only some of these are read: Background, ItemActive, ItemHotTracked and ItemPressed for
        ''' their back colors, and GroupHeader for its font. Item and NavigationPaneHeader are never
        ''' read, and no fore color is used; header and link text is always black, unlike
        ''' DevExpress.
        ''' </summary>
        Public ReadOnly Property ItemActive As New AppearanceObject
        Public ReadOnly Property ItemHotTracked As New AppearanceObject
        Public ReadOnly Property ItemPressed As New AppearanceObject
        Public ReadOnly Property NavigationPaneHeader As New AppearanceObject
    End Class

    Partial Public Class OptionsNavPane
        ''' <summary>
        ''' ExpandedWidth is stored but never read by this stub.
        ''' </summary>
        Public Property ExpandedWidth As Integer
    End Class

    Partial Public Class NavBarControl
        Inherits ScrollableControl
        Implements ISupportInitialize
        Public Event LinkClicked As EventHandler(Of NavBarLinkEventArgs)
        Public Event CustomDrawLink As EventHandler(Of CustomDrawNavBarElementEventArgs)
        Private ReadOnly _groups As NavBarGroupCollection
        Private _hot As NavBarItemLink, _pressed As NavBarItemLink, _selected As NavBarItemLink
        Private _boxes As New List(Of Tuple(Of Rectangle, Object))
        Public ReadOnly Property Items As New NavItemCollection
        Public ReadOnly Property Appearance As New NavBarAppearances
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property OptionsNavPane As New OptionsNavPane
        ''' <summary>
        ''' ActiveGroup is only stored; clicking a header toggles Expanded and never changes
        ''' ActiveGroup.
        ''' </summary>
        Public Property ActiveGroup As NavBarGroup
        Public Property AllowSelectedLink As Boolean
        Public Property View As BaseViewInfoRegistrator
        ''' <summary>
        ''' Only an ImageList held here supplies images by SmallImageIndex. DevExpress also accepts
        ''' an ImageCollection, which this stub ignores, so an item then shows no image unless
        ''' SmallImage is set.
        ''' </summary>
        Public Property SmallImages As Object

        Public Sub New()
            _groups = New NavBarGroupCollection(Me)
            AutoScroll = True
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Groups As NavBarGroupCollection
            Get
                Return _groups
            End Get
        End Property

        Public Property SelectedLink As NavBarItemLink
            Get
                Return _selected
            End Get
            Set(v As NavBarItemLink)
                _selected = v : Invalidate()
            End Set
        End Property

        Friend Sub Relayout()
            Dim y = 0
            Dim w = ClientSize.Width
            _boxes.Clear()
            Dim used As New HashSet(Of Control)
            For Each g In _groups
                If Not g.Visible Then Continue For
                Dim hf = HeaderFont(g)
                Dim h = Math.Max(24, TextRenderer.MeasureText(g.Caption, hf, New Size(w - 12, 0), TextFormatFlags.WordBreak).Height + 8)
                _boxes.Add(Tuple.Create(New Rectangle(0, y, w, h), CObj(g)))
                y += h
                If Not g.Expanded Then Continue For
                If g.GroupStyle = NavBarGroupStyle.ControlContainer AndAlso g.ControlContainer IsNot Nothing Then
                    g.ControlContainer.SetBounds(0, y + AutoScrollPosition.Y, w, g.GroupClientHeight)
                    g.ControlContainer.Visible = True
                    used.Add(g.ControlContainer)
                    y += g.GroupClientHeight
                Else
                    For Each l In g.ItemLinks
                        If Not l.Visible Then Continue For
                        Dim lh = Math.Max(22, LinkFont(l).Height + 8)
                        _boxes.Add(Tuple.Create(New Rectangle(0, y, w, lh), CObj(l)))
                        y += lh
                    Next
                End If
                y += 4
            Next
            For Each c As Control In Controls
                If TypeOf c Is NavBarGroupControlContainer AndAlso Not used.Contains(c) Then c.Visible = False
            Next
            AutoScrollMinSize = New Size(0, y)
            Invalidate()
        End Sub

        Private Function HeaderFont(g As NavBarGroup) As Font
            If g.Appearance.Options.UseFont Then Return g.Appearance.Font
            If Appearance.GroupHeader.Options.UseFont Then Return Appearance.GroupHeader.Font
            Return New Font(Font, FontStyle.Bold)
        End Function

        Private Function LinkFont(l As NavBarItemLink) As Font
            Return If(l.Item.Appearance.Options.UseFont, l.Item.Appearance.Font, Font)
        End Function

        Private Function LinkImage(l As NavBarItemLink) As Image
            If l.Item.SmallImage IsNot Nothing Then Return l.Item.SmallImage
            Dim il = TryCast(SmallImages, ImageList)
            If il IsNot Nothing AndAlso l.Item.SmallImageIndex >= 0 AndAlso l.Item.SmallImageIndex < il.Images.Count Then Return il.Images(l.Item.SmallImageIndex)
            Return Nothing
        End Function

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e) : Relayout()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim back = If(Appearance.Background.Options.UseBackColor, Appearance.Background.BackColor, BackColor)
            g.Clear(back)
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            For Each b In _boxes
                Dim r = b.Item1
                Dim grp = TryCast(b.Item2, NavBarGroup)
                If grp IsNot Nothing Then
                    Using br As New Drawing2D.LinearGradientBrush(r, Color.FromArgb(235, 240, 248), Color.FromArgb(200, 212, 230), Drawing2D.LinearGradientMode.Vertical)
                        g.FillRectangle(br, r)
                    End Using
                    TextRenderer.DrawText(g, If(grp.Expanded, "▾ ", "▸ ") & grp.Caption, HeaderFont(grp), Rectangle.Inflate(r, -4, -2), Color.Black, TextFormatFlags.WordBreak Or TextFormatFlags.VerticalCenter)
                    Continue For
                End If
                Dim l = CType(b.Item2, NavBarItemLink)
                Dim state = If(l Is _pressed, ObjectState.Pressed, If(l Is _hot, ObjectState.Hot, ObjectState.Normal))
                Dim app As New AppearanceObject
                app.Font = LinkFont(l)
                app.ForeColor = Color.Black
                Dim a As New CustomDrawNavBarElementEventArgs(g, New NavLinkInfoArgs(l, r, state), r, l.Caption, app, LinkImage(l))
                RaiseEvent CustomDrawLink(Me, a)
                If a.Handled Then Continue For
                Dim fill = Color.White
                If AllowSelectedLink AndAlso l Is _selected AndAlso Appearance.ItemActive.Options.UseBackColor Then fill = Appearance.ItemActive.BackColor
                If state = ObjectState.Hot AndAlso Appearance.ItemHotTracked.Options.UseBackColor Then fill = Appearance.ItemHotTracked.BackColor
                If state = ObjectState.Pressed AndAlso Appearance.ItemPressed.Options.UseBackColor Then fill = Appearance.ItemPressed.BackColor
                Using br As New SolidBrush(fill)
                    g.FillRectangle(br, r)
                End Using
                Dim img = a.Image
                If img IsNot Nothing Then g.DrawImage(img, New Rectangle(r.X + 8, r.Y + (r.Height - 16) \ 2, 16, 16))
                Dim f = If(state = ObjectState.Hot, New Font(app.Font, app.Font.Style Or FontStyle.Underline), app.Font)
                TextRenderer.DrawText(g, l.Caption, f, New Rectangle(r.X + 30, r.Y, r.Width - 32, r.Height), app.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        Private Function HitTest(p As Point) As Object
            Dim q As New Point(p.X - AutoScrollPosition.X, p.Y - AutoScrollPosition.Y)
            For Each b In _boxes
                If b.Item1.Contains(q) Then Return b.Item2
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim l = TryCast(HitTest(e.Location), NavBarItemLink)
            If l IsNot _hot Then
                _hot = l
                Cursor = If(l Is Nothing, Cursors.Default, Cursors.Hand)
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _hot = Nothing : _pressed = Nothing
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _pressed = TryCast(HitTest(e.Location), NavBarItemLink)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim hit = HitTest(e.Location)
            Dim p = _pressed
            _pressed = Nothing
            Invalidate()
            If e.Button <> MouseButtons.Left Then Return
            Dim g = TryCast(hit, NavBarGroup)
            If g IsNot Nothing Then
                g.Expanded = Not g.Expanded
            ElseIf hit IsNot Nothing AndAlso hit Is p Then
                ClickLink(p)
            End If
        End Sub

        ''' <summary>Selects the link (when allowed) and raises LinkClicked on its item and on this control.</summary>
        Friend Sub ClickLink(l As NavBarItemLink)
            If AllowSelectedLink Then SelectedLink = l
            Dim a As New NavBarLinkEventArgs(l)
            l.Item.RaiseLinkClicked(a)
            RaiseEvent LinkClicked(Me, a)
        End Sub

        ''' <summary>
        ''' BeginInit does nothing, so each change made during initialization lays out and redraws
        ''' at once, unlike DevExpress, which holds updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Relayout()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraNavBar.ViewInfo

    Partial Public Class BaseViewInfoRegistrator
    End Class

    Partial Public Class StandardSkinExplorerBarViewInfoRegistrator
        Inherits BaseViewInfoRegistrator
        Public Property SkinName As String
        Public Sub New()
        End Sub
        Public Sub New(skinName As String)
            Me.SkinName = skinName
        End Sub
    End Class

    Partial Public Class ObjectInfoArgs
        Public Property State As ObjectState
        Public Property Bounds As Rectangle
    End Class

    Partial Public Class NavLinkInfoArgs
        Inherits ObjectInfoArgs
        Public ReadOnly Property Link As NavBarItemLink
        Public Sub New(link As NavBarItemLink, bounds As Rectangle, state As ObjectState)
            Me.Link = link
            Me.Bounds = bounds
            Me.State = state
        End Sub
    End Class

    Partial Public Class CustomDrawNavBarElementEventArgs
        Inherits EventArgs
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property ObjectInfo As ObjectInfoArgs
        Public ReadOnly Property RealBounds As Rectangle
        Public ReadOnly Property Caption As String
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property Image As Image
        Public Property Handled As Boolean
        Public Sub New(graphics As Graphics, info As ObjectInfoArgs, bounds As Rectangle, caption As String, appearance As AppearanceObject, image As Image)
            Me.Graphics = graphics
            ObjectInfo = info
            RealBounds = bounds
            Me.Caption = caption
            Me.Appearance = appearance
            Me.Image = image
        End Sub
    End Class

End Namespace
