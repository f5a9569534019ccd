' Stand-in for the DevExpress editor settings objects ("Properties" of each editor) and the
' small types the editors take, mapping onto Windows Forms: each settings object tells its
' editor when a value changes, and the editor puts it on the Windows Forms control.

Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
        [Default]
    End Enum

    Public Enum CheckStyles
        Standard
        Radio
        Style1
        Style2
        Style3
        Style4
    End Enum

    Public Enum ExceptionMode
        DisplayError
        ThrowException
        NoAction
        Ignore
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum ButtonPredefines
        Glyph
        Ellipsis
        Combo
        DropDown
    End Enum

    ''' <summary>Raised when an editor's Validating handler cancels; ExceptionMode says what follows.</summary>
    Partial Public Class InvalidValueExceptionEventArgs
        Inherits EventArgs
        Public Property ExceptionMode As ExceptionMode = ExceptionMode.DisplayError
        Public Property ErrorText As String = "Invalid Value"
        Public Property Value As Object
        Public Sub New(errorText As String, value As Object)
            Me.ErrorText = errorText
            Me.Value = value
        End Sub
    End Class

    Partial Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Combo
        Public Sub New()
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Partial Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class

    Partial Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String
        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    ''' <summary>The radio group's items; any change rebuilds the group's buttons.</summary>
    Partial Public Class RadioGroupItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadioGroupItem)
        Friend Changed As Action
        Public Sub AddRange(newItems As RadioGroupItem())
            For Each i In newItems
                Items.Add(i)
            Next
            Changed?.Invoke()
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As RadioGroupItem)
            MyBase.InsertItem(index, item) : Changed?.Invoke()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : Changed?.Invoke()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Changed?.Invoke()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As RadioGroupItem)
            MyBase.SetItem(index, item) : Changed?.Invoke()
        End Sub
    End Class

    Partial Public Class CheckedListBoxItem
        Friend Changed As Action
        Private _state As CheckState
        Public Property Value As Object
        Public Property Description As String
        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub
        Public Property CheckState As CheckState
            Get
                Return _state
            End Get
            Set(v As CheckState)
                _state = v : Changed?.Invoke()
            End Set
        End Property
        Public Overrides Function ToString() As String
            Return If(Description, CStr(If(Value, "")))
        End Function
    End Class

    Partial Public Class CheckedListBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of CheckedListBoxItem)
        Friend Changed As Action
        Public Sub AddRange(items As CheckedListBoxItem())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As CheckedListBoxItem)
            ' The item keeps the delegate the collection held when the item was inserted, so items
            ' added before Changed is set never report CheckState changes to the editor.
            item.Changed = Changed
            MyBase.InsertItem(index, item) : Changed?.Invoke()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            ' Clear and replacing an item are not overridden, so they raise no Changed and the
            ' editor is not told of them, while DevExpress updates the editor on any change of
            ' Items.
            MyBase.RemoveItem(index) : Changed?.Invoke()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Enum ExportMode
        [Default]
        Value
        DisplayText
    End Enum

    ''' <summary>Settings of an editor. PropertiesChanged tells the editor to apply them.</summary>
    Partial Public Class RepositoryItem
        Implements System.ComponentModel.ISupportInitialize
        Public Event PropertiesChanged As EventHandler
        Private _ro As Boolean, _border As BorderStyles = BorderStyles.Default
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceFocused As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property AutoHeight As Boolean = True
        Public Property ExportMode As ExportMode

        Public Sub New()
            For Each a In {Appearance, AppearanceReadOnly, AppearanceDisabled, AppearanceFocused}
                AddHandler a.Changed, Sub() OnChanged()
            Next
        End Sub

        Protected Sub OnChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return _ro
            End Get
            Set(v As Boolean)
                _ro = v : OnChanged()
            End Set
        End Property

        Public Property BorderStyle As BorderStyles
            Get
                Return _border
            End Get
            Set(v As BorderStyles)
                _border = v : OnChanged()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            OnChanged()
        End Sub
    End Class

    Partial Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private _max As Integer, _pw As Char
        Public Property MaxLength As Integer
            Get
                Return _max
            End Get
            Set(v As Integer)
                _max = v : OnChanged()
            End Set
        End Property
        Public Property PasswordChar As Char
            Get
                Return _pw
            End Get
            Set(v As Char)
                _pw = v : OnChanged()
            End Set
        End Property
    End Class

    Partial Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Private _sb As ScrollBars = ScrollBars.Vertical
        Public Property ScrollBars As ScrollBars
            Get
                Return _sb
            End Get
            Set(v As ScrollBars)
                _sb = v : OnChanged()
            End Set
        End Property
    End Class

    Partial Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private _style As TextEditStyles
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property TextEditStyle As TextEditStyles
            Get
                Return _style
            End Get
            Set(v As TextEditStyles)
                _style = v : OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>Items are the combo box's own Windows Forms items.</summary>
    Partial Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Private ReadOnly _owner As ComboBox
        ''' <summary>
        ''' This stub needs the owning Windows Forms ComboBox and hands out that box's own item
        ''' list. DevExpress's RepositoryItemComboBox has a parameterless constructor and keeps its
        ''' own item collection.
        ''' </summary>
        Public Sub New(owner As ComboBox)
            _owner = owner
        End Sub
        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return _owner.Items
            End Get
        End Property
    End Class

    Partial Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Private _maxV, _minV As Decimal
        Public Property MaxValue As Decimal
            Get
                Return _maxV
            End Get
            Set(v As Decimal)
                _maxV = v : OnChanged()
            End Set
        End Property
        Public Property MinValue As Decimal
            Get
                Return _minV
            End Get
            Set(v As Decimal)
                _minV = v : OnChanged()
            End Set
        End Property
    End Class

    Partial Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property Items As New CheckedListBoxItemCollection
        Public Property SelectAllItemVisible As Boolean = True
        Public Property ForceUpdateEditValue As DefaultBoolean
        Public Property HideSelection As Boolean
        Public Sub New()
            Items.Changed = AddressOf OnChanged
        End Sub
    End Class

    Partial Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String = "Check"
        Public Property CheckStyle As CheckStyles
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(v As String)
                _caption = v : OnChanged()
            End Set
        End Property
    End Class

    Partial Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public ReadOnly Property Items As New RadioGroupItemCollection
        Public Sub New()
            Items.Changed = AddressOf OnChanged
        End Sub
    End Class

    Partial Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
    End Class

End Namespace
