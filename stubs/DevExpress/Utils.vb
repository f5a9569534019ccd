' Stand-in for the DevExpress utility types (appearance, tool tips, skins, look and feel),
' mapping onto Windows Forms. Skin and look-and-feel settings are accepted and change nothing.

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        NoWrap
        Wrap
    End Enum

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum Locations
        [Default]
        Left
        Top
        Right
        Bottom
    End Enum

    Public Enum ToolTipIconType
        None
        Application
        [Error]
        Exclamation
        Hand
        Information
        Question
        Warning
    End Enum

    Public Enum ToolTipIconSize
        Small
        Large
    End Enum

    Public Enum ToolTipType
        [Default]
        Standard
        SuperTip
    End Enum

    ''' <summary>Which appearance values are in use. Setting a value on the appearance turns its flag on.</summary>
    Partial Public Class AppearanceOptions
        Friend Owner As AppearanceObject
        Private _f(5) As Boolean
        Private Function G(i As Integer) As Boolean
            Return _f(i)
        End Function
        Private Sub S(i As Integer, v As Boolean)
            _f(i) = v
            If Owner IsNot Nothing Then Owner.RaiseChanged()
        End Sub
        Public Property UseBackColor As Boolean
            Get
                Return G(0)
            End Get
            Set(v As Boolean)
                S(0, v)
            End Set
        End Property
        Public Property UseForeColor As Boolean
            Get
                Return G(1)
            End Get
            Set(v As Boolean)
                S(1, v)
            End Set
        End Property
        Public Property UseFont As Boolean
            Get
                Return G(2)
            End Get
            Set(v As Boolean)
                S(2, v)
            End Set
        End Property
        Public Property UseBorderColor As Boolean
            Get
                Return G(3)
            End Get
            Set(v As Boolean)
                S(3, v)
            End Set
        End Property
        Public Property UseTextOptions As Boolean
            Get
                Return G(4)
            End Get
            Set(v As Boolean)
                S(4, v)
            End Set
        End Property
        Public Property UseImage As Boolean
            Get
                Return G(5)
            End Get
            Set(v As Boolean)
                S(5, v)
            End Set
        End Property
    End Class

    Partial Public Class TextOptions
        Friend Owner As AppearanceObject
        Private _h As HorzAlignment, _v As VertAlignment, _w As WordWrap
        Public Property HAlignment As HorzAlignment
            Get
                Return _h
            End Get
            Set(v As HorzAlignment)
                _h = v : Changed()
            End Set
        End Property
        Public Property VAlignment As VertAlignment
            Get
                Return _v
            End Get
            Set(v As VertAlignment)
                _v = v : Changed()
            End Set
        End Property
        Public Property WordWrap As WordWrap
            Get
                Return _w
            End Get
            Set(v As WordWrap)
                _w = v : Changed()
            End Set
        End Property
        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.Options.UseTextOptions = True
        End Sub

        ''' <summary>The Windows Forms alignment for these options.</summary>
        Public Function ToContentAlignment(defaultAlign As ContentAlignment) As ContentAlignment
            If _h = HorzAlignment.Default AndAlso _v = VertAlignment.Default Then Return defaultAlign
            Dim col As Integer = If(_h = HorzAlignment.Center, 1, If(_h = HorzAlignment.Far, 2, 0))
            Dim row As Integer = If(_v = VertAlignment.Top, 0, If(_v = VertAlignment.Bottom, 2, 1))
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Function
    End Class

    ''' <summary>Colours, font and text options of one element; Changed tells the owner to apply them.</summary>
    Partial Public Class AppearanceObject
        Public Event Changed As EventHandler
        Private _back As Color = Color.Empty, _back2 As Color = Color.Empty, _fore As Color = Color.Empty, _border As Color = Color.Empty
        Private _font As Font
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property GradientMode As System.Drawing.Drawing2D.LinearGradientMode

        Public Sub New()
            Options.Owner = Me
            TextOptions.Owner = Me
        End Sub

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(v As Color)
                _back = v : Options.UseBackColor = True
            End Set
        End Property
        ''' <summary>
        ''' BackColor2 and GradientMode are stored, but ApplyTo never reads them, so this stub
        ''' paints no gradient. In DevExpress, these two settings give the element a gradient fill.
        ''' </summary>
        Public Property BackColor2 As Color
            Get
                Return _back2
            End Get
            Set(v As Color)
                _back2 = v
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(v As Color)
                _fore = v : Options.UseForeColor = True
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return _border
            End Get
            Set(v As Color)
                _border = v : Options.UseBorderColor = True
            End Set
        End Property
        Public Property Font As Font
            Get
                Return If(_font, Control.DefaultFont)
            End Get
            Set(v As Font)
                _font = v : Options.UseFont = True
            End Set
        End Property

        ''' <summary>Puts the used colours and font on a Windows Forms control. Containers leave out
        ''' the font, which Windows Forms would hand down to the controls inside.</summary>
        Public Sub ApplyTo(c As Control, Optional withFont As Boolean = True)
            If Options.UseBackColor AndAlso Not _back.IsEmpty Then
                Try
                    c.BackColor = _back
                Catch ex As ArgumentException
                    c.BackColor = Color.FromArgb(255, _back)
                End Try
            End If
            If Options.UseForeColor AndAlso Not _fore.IsEmpty Then c.ForeColor = _fore
            If withFont AndAlso Options.UseFont AndAlso _font IsNot Nothing Then c.Font = _font
        End Sub
    End Class

    Partial Public Class ToolTipControllerShowEventArgs
        Inherits EventArgs
        Public Property SelectedControl As Control
        Public Property ToolTip As String
        Public Property Title As String
    End Class

    ''' <summary>Shows the ToolTip/ToolTipTitle of the editors tied to it, raising BeforeShow first.</summary>
    Partial Public Class ToolTipController
        Inherits System.ComponentModel.Component
        Public Event BeforeShow As EventHandler(Of ToolTipControllerShowEventArgs)
        Private ReadOnly _tip As New ToolTip()
        Public Property Appearance As New AppearanceObject
        Public Property AppearanceTitle As New AppearanceObject
        ''' <summary>
        ''' AllowHtmlText, CloseOnClick, IconSize and ToolTipType are stored and ignored here.
        ''' ShowFor always strips tip markup through StripTags, whereas DevExpress renders the
        ''' markup as formatting when AllowHtmlText is on.
        ''' </summary>
        Public Property AllowHtmlText As Boolean
        Public Property CloseOnClick As DefaultBoolean
        Public Property IconSize As ToolTipIconSize
        Public Property ToolTipType As ToolTipType
        Public Property AutoPopDelay As Integer
            Get
                Return _tip.AutoPopDelay
            End Get
            Set(v As Integer)
                _tip.AutoPopDelay = Math.Min(v, 32767)
            End Set
        End Property
        Public Property ReshowDelay As Integer
            Get
                Return _tip.ReshowDelay
            End Get
            Set(v As Integer)
                _tip.ReshowDelay = v
            End Set
        End Property

        Public Sub New()
        End Sub
        Public Sub New(container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Private Shared _default As ToolTipController
        Public Shared ReadOnly Property DefaultController As ToolTipController
            Get
                If _default Is Nothing Then _default = New ToolTipController()
                Return _default
            End Get
        End Property

        ''' <summary>Called as the mouse enters an editor: raises BeforeShow, then shows the editor's
        ''' current tip and title (read after the handlers ran).</summary>
        Public Sub ShowFor(c As Control, getTip As Func(Of String), getTitle As Func(Of String))
            Dim a As New ToolTipControllerShowEventArgs With {.SelectedControl = c, .ToolTip = getTip(), .Title = getTitle()}
            RaiseEvent BeforeShow(Me, a)
            If _default IsNot Nothing AndAlso _default IsNot Me Then _default._tip.SetToolTip(c, Nothing)
            _tip.ToolTipTitle = StripTags(getTitle())
            _tip.SetToolTip(c, StripTags(getTip()))
        End Sub

        ''' <summary>Tool tip markup such as &lt;b&gt; and &lt;color=...&gt; is dropped; the plain text shows.</summary>
        Public Shared Function StripTags(s As String) As String
            If String.IsNullOrEmpty(s) Then Return ""
            Return System.Text.RegularExpressions.Regex.Replace(s, "</?(b|i|u|color|size)(=[^>]*)?>", "")
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils.Drawing
    Public Enum ObjectState
        Normal = 0
        Hot = 1
        Pressed = 2
        Disabled = 4
        Selected = 8
    End Enum
End Namespace

Namespace DevExpress.LookAndFeel
    ''' <summary>Skin settings: kept, change nothing.</summary>
    Partial Public Class UserLookAndFeel
        ''' <summary>
        ''' Both settings are only stored, and no skin is ever applied. In DevExpress, changing them
        ''' restyles the controls that use this look and feel.
        ''' </summary>
        Public Property SkinName As String = "DevExpress Style"
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace

Namespace DevExpress.Skins
    Partial Public Class SkinManager
        ''' <summary>
        ''' Empty in this stub. In DevExpress, this call lets the active skin paint form title bars
        ''' and borders.
        ''' </summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class
End Namespace

Namespace DevExpress.UserSkins
    Partial Public Class BonusSkins
        ''' <summary>
        ''' Empty in this stub. In DevExpress, it registers the bonus skin library so that those
        ''' skin names can be chosen.
        ''' </summary>
        Public Shared Sub Register()
        End Sub
    End Class
End Namespace
