' Stand-in for the DevExpress tab control (XtraTab), mapping onto the Windows Forms TabControl:
' TabPages holds every page, the Windows Forms control shows those with PageVisible set, and a
' page change raises SelectedPageChanging (which may cancel it) and SelectedPageChanged.

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraTab

    Partial Public Class TabPageChangingEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Page As XtraTabPage
        Public ReadOnly Property PrevPage As XtraTabPage
        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub
    End Class

    Partial Public Class TabPageChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Page As XtraTabPage
        Public ReadOnly Property PrevPage As XtraTabPage
        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub
    End Class

    Partial Public Class PageAppearance
        ''' <summary>
        ''' No handler applies Header or HeaderActive in this stub, so changing them alters nothing
        ''' on screen, unlike DevExpress, which draws a page's tab header with these appearances;
        ''' only PageClient is applied to the page.
        ''' </summary>
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
        Public ReadOnly Property PageClient As New AppearanceObject
    End Class

    Partial Public Class XtraTabPage
        Inherits TabPage
        Private _visible As Boolean = True
        Friend Owner As XtraTabControl
        Public ReadOnly Property Appearance As New PageAppearance
        Public Property AlwaysScrollActiveControlIntoView As Boolean = True
        Public Sub New()
            UseVisualStyleBackColor = True
            AddHandler Appearance.PageClient.Changed, Sub() Appearance.PageClient.ApplyTo(Me)
        End Sub
        Public Property PageVisible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v
                If Owner IsNot Nothing Then Owner.ShowPages()
            End Set
        End Property
        Public Property PageEnabled As Boolean
            Get
                Return Enabled
            End Get
            Set(v As Boolean)
                Enabled = v
            End Set
        End Property
    End Class

    Partial Public Class XtraTabPageCollection
        Inherits System.Collections.ObjectModel.Collection(Of XtraTabPage)
        Private ReadOnly _owner As XtraTabControl
        Friend Sub New(owner As XtraTabControl)
            _owner = owner
        End Sub
        Public Sub AddRange(pages As XtraTabPage())
            For Each p In pages
                Items.Add(p)
                p.Owner = _owner
            Next
            _owner.ShowPages()
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.ShowPages()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _owner.ShowPages()
        End Sub
    End Class

    Partial Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        Public Event SelectedPageChanging As EventHandler(Of TabPageChangingEventArgs)
        Public Event SelectedPageChanged As EventHandler(Of TabPageChangedEventArgs)
        Private ReadOnly _pages As XtraTabPageCollection
        Private _pending As XtraTabPage
        Private _prev As XtraTabPage
        Private _syncing As Boolean
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Shadows ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            _pages = New XtraTabPageCollection(Me)
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me, False)
        End Sub

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return _pages
            End Get
        End Property

        ''' <summary>Puts the visible pages, in order, on the Windows Forms control.</summary>
        Friend Sub ShowPages()
            _syncing = True
            Try
                Dim shown = 0
                For Each p In _pages
                    Dim at = MyBase.TabPages.IndexOf(p)
                    If p.PageVisible Then
                        If at < 0 Then
                            MyBase.TabPages.Insert(shown, p)
                        ElseIf at <> shown Then
                            MyBase.TabPages.Remove(p)
                            MyBase.TabPages.Insert(shown, p)
                        End If
                        shown += 1
                    ElseIf at >= 0 Then
                        MyBase.TabPages.Remove(p)
                    End If
                Next
                For i = MyBase.TabPages.Count - 1 To 0 Step -1
                    Dim x = TryCast(MyBase.TabPages(i), XtraTabPage)
                    If x Is Nothing OrElse Not _pages.Contains(x) Then MyBase.TabPages.RemoveAt(i)
                Next
                If _pending IsNot Nothing AndAlso MyBase.TabPages.Contains(_pending) Then
                    SelectedTab = _pending
                    _pending = Nothing
                End If
            Finally
                _syncing = False
            End Try
            _prev = SelectedTabPage
        End Sub

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(v As XtraTabPage)
                If v IsNot Nothing AndAlso MyBase.TabPages.Contains(v) Then
                    If v Is SelectedTab Then Return
                    If Not _syncing AndAlso Not CanSelect(v) Then Return
                    Dim was = _syncing
                    _syncing = True
                    Try
                        SelectedTab = v
                    Finally
                        _syncing = was
                    End Try
                    If Not was Then RaiseChanged()
                ElseIf v Is Nothing OrElse Not _pages.Contains(v) Then
                    _pending = v
                End If
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return _pages.IndexOf(SelectedTabPage)
            End Get
            Set(v As Integer)
                If v >= 0 AndAlso v < _pages.Count Then SelectedTabPage = _pages(v)
            End Set
        End Property

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If _syncing OrElse e.Cancel Then Return
            e.Cancel = Not CanSelect(TryCast(e.TabPage, XtraTabPage))
        End Sub

        ''' <summary>Raises SelectedPageChanging for a move to page; False when it is cancelled or the page is disabled.</summary>
        Private Function CanSelect(page As XtraTabPage) As Boolean
            If page IsNot Nothing AndAlso Not page.PageEnabled Then Return False
            Dim a As New TabPageChangingEventArgs(_prev, page)
            RaiseEvent SelectedPageChanging(Me, a)
            Return Not a.Cancel
        End Function

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not _syncing Then RaiseChanged()
        End Sub

        Private Sub RaiseChanged()
            Dim prev = _prev
            _prev = SelectedTabPage
            If prev IsNot _prev Then RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prev, _prev))
        End Sub

        ''' <summary>
        ''' BeginInit does nothing in this stub, so pages and settings changed between BeginInit and
        ''' EndInit take effect at once. DevExpress instead holds back the control's updates until
        ''' EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
