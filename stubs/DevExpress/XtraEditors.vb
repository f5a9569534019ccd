' Stand-in for the DevExpress editors and containers (XtraEditors), mapping onto Windows Forms:
' each one inherits the matching Windows Forms control and puts its DevExpress-style settings
' (Appearance, Properties) on it. Skin and look-and-feel settings are accepted and change nothing.

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    ''' <summary>Shared mapping helpers.</summary>
    Friend Module EditorHelpers
        Friend ReadOnly ErrorIcons As New ErrorProvider()

        Friend Function ToBorder(b As BorderStyles, dflt As BorderStyle) As BorderStyle
            Select Case b
                Case BorderStyles.NoBorder : Return BorderStyle.None
                Case BorderStyles.Style3D : Return BorderStyle.Fixed3D
                Case BorderStyles.Default : Return dflt
                Case Else : Return BorderStyle.FixedSingle
            End Select
        End Function

        Friend Function ToHorizontal(h As HorzAlignment) As HorizontalAlignment
            Return If(h = HorzAlignment.Center, HorizontalAlignment.Center, If(h = HorzAlignment.Far, HorizontalAlignment.Right, HorizontalAlignment.Left))
        End Function

        ''' <summary>After a cancelled Validating: raises InvalidValue through raise and acts on its ExceptionMode.</summary>
        Friend Sub AfterValidating(c As Control, e As CancelEventArgs, oldValue As Object, raise As Action(Of InvalidValueExceptionEventArgs), restore As Action(Of Object))
            If Not e.Cancel Then
                ErrorIcons.SetError(c, "")
                Return
            End If
            Dim a As New InvalidValueExceptionEventArgs("Invalid Value", c.Text)
            raise(a)
            Select Case a.ExceptionMode
                Case ExceptionMode.Ignore
                    restore(oldValue)
                    e.Cancel = False
                Case ExceptionMode.NoAction
                Case ExceptionMode.ThrowException
                    Throw New WarningException(a.ErrorText)
                Case Else
                    ErrorIcons.SetError(c, a.ErrorText)
            End Select
        End Sub
    End Module

    Partial Public Class XtraMessageBox
        Public Shared Function Show(text As String) As DialogResult
            ' Each overload shows a standard Windows Forms message box, not the skinned DevExpress
            ' dialog.
            Return MessageBox.Show(text)
        End Function
        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

    Partial Public Class XtraForm
        Inherits Form
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me, False)
        End Sub
    End Class

    Partial Public Class XtraUserControl
        Inherits UserControl
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me, False)
        End Sub
    End Class

    Partial Public Class XtraScrollableControl
        Inherits Panel
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            AutoScroll = True
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me, False)
        End Sub
    End Class

    Partial Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Private _border As BorderStyles = BorderStyles.Default
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me, False)
        End Sub
        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _border
            End Get
            Set(v As BorderStyles)
                _border = v
                MyBase.BorderStyle = ToBorder(v, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A panel with a caption band drawn along its top (or left) edge.</summary>
    Partial Public Class GroupControl
        Inherits PanelControl
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Private _loc As Locations
        Public Property ShowCaption As Boolean = True
        Public Sub New()
            MyBase.BorderStyle = BorderStyles.NoBorder
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
            AddHandler AppearanceCaption.Changed, Sub()
                                                      PerformLayout()
                                                      Invalidate()
                                                  End Sub
        End Sub
        Public Property CaptionLocation As Locations
            Get
                Return _loc
            End Get
            Set(v As Locations)
                _loc = v : PerformLayout() : Invalidate()
            End Set
        End Property
        Private Function CaptionFont() As Font
            Return If(AppearanceCaption.Options.UseFont, AppearanceCaption.Font, Font)
        End Function
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e) : Invalidate()
        End Sub
        ''' <summary>Docked controls inside keep clear of the caption band.</summary>
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = MyBase.DisplayRectangle
                Dim h = If(ShowCaption, CaptionFont().Height + 6, 2)
                If _loc = Locations.Left Then Return New Rectangle(r.X + h, r.Y + 2, Math.Max(0, r.Width - h - 2), Math.Max(0, r.Height - 4))
                Return New Rectangle(r.X + 2, r.Y + h, Math.Max(0, r.Width - 4), Math.Max(0, r.Height - h - 2))
            End Get
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim f = CaptionFont()
            Dim h = f.Height + 6
            Dim side = (_loc = Locations.Left)
            Dim band = If(side, New Rectangle(0, 0, h, Height), New Rectangle(0, 0, Width, h))
            Dim back = If(AppearanceCaption.Options.UseBackColor, AppearanceCaption.BackColor, Color.FromArgb(214, 223, 236))
            Dim fore = If(AppearanceCaption.Options.UseForeColor, AppearanceCaption.ForeColor, Color.Black)
            If ShowCaption Then
                Using b As New SolidBrush(back)
                    g.FillRectangle(b, band)
                End Using
                Dim sf As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
                Select Case AppearanceCaption.TextOptions.HAlignment
                    Case HorzAlignment.Center : sf.Alignment = StringAlignment.Center
                    Case HorzAlignment.Far : sf.Alignment = StringAlignment.Far
                End Select
                Using b As New SolidBrush(fore)
                    If side Then
                        g.TranslateTransform(0, Height)
                        g.RotateTransform(-90)
                        g.DrawString(Text, f, b, New RectangleF(4, 0, Height - 8, h), sf)
                        g.ResetTransform()
                    Else
                        g.DrawString(Text, f, b, New RectangleF(band.X + 4, band.Y, band.Width - 8, band.Height), sf)
                    End If
                End Using
            End If
            Dim bc = If(Appearance.Options.UseBorderColor, Appearance.BorderColor, SystemColors.ControlDark)
            Using p As New Pen(bc)
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub
    End Class

    Partial Public Class LabelControl
        Inherits Label
        Private _mode As LabelAutoSizeMode
        Private _border As BorderStyles = BorderStyles.Default
        Private _ctl As ToolTipController
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' AllowHtmlString and ToolTipIconType are stored and ignored: tags in Text show as typed,
        ''' and the tip gets no icon. DevExpress renders the tags as formatting when AllowHtmlString
        ''' is on, and shows the chosen icon.
        ''' </summary>
        Public Property AllowHtmlString As Boolean
        Public Property ToolTipIconType As ToolTipIconType
        Public Property ToolTipTitle As String
        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, AddressOf ApplyAppearance
        End Sub
        Private Sub ApplyAppearance(sender As Object, e As EventArgs)
            Appearance.ApplyTo(Me)
            If Appearance.Options.UseTextOptions Then TextAlign = Appearance.TextOptions.ToContentAlignment(ContentAlignment.TopLeft)
            FitHeight()
        End Sub
        Public Shadows Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _mode
            End Get
            Set(v As LabelAutoSizeMode)
                _mode = v
                AutoSize = (v = LabelAutoSizeMode.Default OrElse v = LabelAutoSizeMode.Horizontal)
                FitHeight()
            End Set
        End Property
        Private Sub FitHeight()
            If _mode = LabelAutoSizeMode.Vertical AndAlso Width > 0 Then Height = GetPreferredSize(New Size(Width, 0)).Height
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e) : FitHeight()
        End Sub
        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _border
            End Get
            Set(v As BorderStyles)
                _border = v
                MyBase.BorderStyle = ToBorder(v, System.Windows.Forms.BorderStyle.None)
            End Set
        End Property
        Public Property ToolTip As String
        Public Property ToolTipController As ToolTipController
            Get
                Return If(_ctl, ToolTipController.DefaultController)
            End Get
            Set(v As ToolTipController)
                _ctl = v
            End Set
        End Property
        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            If _ctl IsNot Nothing OrElse Not String.IsNullOrEmpty(ToolTip) Then ToolTipController.ShowFor(Me, Function() ToolTip, Function() ToolTipTitle)
        End Sub
    End Class

    Partial Public Class SimpleButton
        Inherits Button
        Private _ctl As ToolTipController
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ToolTipTitle As String
        Public Property ToolTipIconType As ToolTipIconType
        Public Sub New()
            UseVisualStyleBackColor = True
            AddHandler Appearance.Changed, AddressOf ApplyAppearance
        End Sub
        Private Sub ApplyAppearance(sender As Object, e As EventArgs)
            Appearance.ApplyTo(Me)
            If Appearance.Options.UseTextOptions Then TextAlign = Appearance.TextOptions.ToContentAlignment(ContentAlignment.MiddleCenter)
        End Sub
        Public Property ToolTip As String
        Public Property ToolTipController As ToolTipController
            Get
                Return If(_ctl, ToolTipController.DefaultController)
            End Get
            Set(v As ToolTipController)
                _ctl = v
            End Set
        End Property
        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            If _ctl IsNot Nothing OrElse Not String.IsNullOrEmpty(ToolTip) Then ToolTipController.ShowFor(Me, Function() ToolTip, Function() ToolTipTitle)
        End Sub
    End Class

    ''' <summary>A text box whose Properties (ReadOnly, MaxLength, appearance) take effect on it.</summary>
    Partial Public Class TextEdit
        Inherits TextBox
        Public Event EditValueChanged As EventHandler
        Public Event InvalidValue As EventHandler(Of InvalidValueExceptionEventArgs)
        Private ReadOnly _props As RepositoryItemTextEdit
        Private _old As String = ""
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            _props = CreateProperties()
            BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            AddHandler _props.PropertiesChanged, AddressOf ApplyProperties
        End Sub
        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit()
        End Function
        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _props
            End Get
        End Property
        Protected Overridable Sub ApplyProperties(sender As Object, e As EventArgs)
            Dim p = _props
            If MyBase.ReadOnly <> p.ReadOnly Then ResetBackColor()
            MyBase.ReadOnly = p.ReadOnly
            ' A MaxLength of 0 becomes 32767 here, so the text is capped at 32767 characters. In
            ' DevExpress, a MaxLength of 0 means no limit.
            MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            PasswordChar = p.PasswordChar
            BorderStyle = ToBorder(p.BorderStyle, System.Windows.Forms.BorderStyle.FixedSingle)
            p.Appearance.ApplyTo(Me)
            If p.ReadOnly Then p.AppearanceReadOnly.ApplyTo(Me)
            If p.Appearance.Options.UseTextOptions Then TextAlign = ToHorizontal(p.Appearance.TextOptions.HAlignment)
        End Sub
        Public Property EditValue As Object
            Get
                ' Always reads back the text string, even after a number, date or other object was
                ' assigned. The DevExpress TextEdit returns the assigned value itself.
                Return Text
            End Get
            Set(v As Object)
                Text = If(v Is Nothing OrElse TypeOf v Is DBNull, "", v.ToString())
            End Set
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
        Protected Overrides Sub OnEnter(e As EventArgs)
            _old = Text
            MyBase.OnEnter(e)
        End Sub
        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            MyBase.OnValidating(e)
            AfterValidating(Me, e, _old, Sub(a) RaiseEvent InvalidValue(Me, a), Sub(o) Text = CStr(o))
        End Sub
    End Class

    Partial Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            Multiline = True
            ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        End Sub
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemMemoEdit()
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property
        Protected Overrides Sub ApplyProperties(sender As Object, e As EventArgs)
            MyBase.ApplyProperties(sender, e)
            ScrollBars = Properties.ScrollBars
            WordWrap = Properties.AppearanceReadOnly.TextOptions.WordWrap <> Global.DevExpress.Utils.WordWrap.NoWrap
        End Sub
    End Class

    ''' <summary>A numeric up-down box; MinValue and MaxValue both 0 mean no limits.</summary>
    Partial Public Class SpinEdit
        Inherits NumericUpDown
        Private ReadOnly _props As New RepositoryItemSpinEdit()
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            ' Without limits set, this stub allows values from -1,000,000,000 to 1,000,000,000. In
            ' DevExpress, a SpinEdit whose MinValue and MaxValue are both 0 is unbounded.
            Minimum = -1000000000D
            Maximum = 1000000000D
            AddHandler _props.PropertiesChanged, AddressOf ApplyProperties
        End Sub
        Public ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return _props
            End Get
        End Property
        Private Sub ApplyProperties(sender As Object, e As EventArgs)
            MyBase.ReadOnly = _props.ReadOnly
            Increment = If(_props.ReadOnly, 0D, 1D)
            If _props.MaxValue <> 0D OrElse _props.MinValue <> 0D Then
                Minimum = Math.Min(_props.MinValue, _props.MaxValue)
                Maximum = _props.MaxValue
            End If
            _props.Appearance.ApplyTo(Me)
            If _props.Appearance.Options.UseTextOptions Then TextAlign = ToHorizontal(_props.Appearance.TextOptions.HAlignment)
        End Sub
        Public Shadows Property Value As Decimal
            Get
                Return MyBase.Value
            End Get
            Set(v As Decimal)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property
        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                Value = If(v Is Nothing OrElse TypeOf v Is DBNull, 0D, CDec(v))
            End Set
        End Property
    End Class

    ''' <summary>A combo box; Properties.Items are its items, DisableTextEditor makes it a drop-down list.</summary>
    Partial Public Class ComboBoxEdit
        Inherits ComboBox
        Private ReadOnly _props As RepositoryItemComboBox
        Private _pending As Object
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            _props = New RepositoryItemComboBox(Me)
            AddHandler _props.PropertiesChanged, AddressOf ApplyProperties
        End Sub
        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _props
            End Get
        End Property
        Private Sub ApplyProperties(sender As Object, e As EventArgs)
            DropDownStyle = If(_props.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            ' ReadOnly disables the whole combo box here, so it greys out and cannot take focus. A
            ' read-only DevExpress editor stays enabled and only blocks changes.
            Enabled = Not _props.ReadOnly
            _props.Appearance.ApplyTo(Me)
            If _pending IsNot Nothing AndAlso SelectedIndex < 0 Then EditValue = _pending
        End Sub
        Public Property EditValue As Object
            Get
                Return If(SelectedItem, CObj(Text))
            End Get
            Set(v As Object)
                Dim s = If(v Is Nothing, "", v.ToString())
                Dim i = FindStringExact(s)
                _pending = v
                If i >= 0 Then
                    SelectedIndex = i
                ElseIf DropDownStyle <> ComboBoxStyle.DropDownList Then
                    Text = s
                End If
            End Set
        End Property
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If SelectedIndex >= 0 Then _pending = Nothing
            MyBase.OnSelectedIndexChanged(e)
        End Sub
    End Class

    ''' <summary>A read-only box showing the ticked items; a click opens a menu of items to tick.</summary>
    Partial Public Class CheckedComboBoxEdit
        Inherits TextBox
        Private ReadOnly _props As New RepositoryItemCheckedComboBoxEdit()
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            MyBase.ReadOnly = True
            BackColor = SystemColors.Window
            Cursor = Cursors.Hand
            AddHandler _props.PropertiesChanged, Sub() ShowChecked()
        End Sub
        Public ReadOnly Property Properties As RepositoryItemCheckedComboBoxEdit
            Get
                Return _props
            End Get
        End Property
        Private Sub ShowChecked()
            Text = String.Join(", ", _props.Items.Where(Function(i) i.CheckState = CheckState.Checked).Select(Function(i) i.ToString()))
        End Sub
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(v As Object)
                Dim wanted = If(v, "").ToString().Split(","c).Select(Function(s) s.Trim()).ToList()
                For Each i In _props.Items
                    i.CheckState = If(wanted.Contains(If(i.Value, i.Description).ToString()), CheckState.Checked, CheckState.Unchecked)
                Next
                ShowChecked()
            End Set
        End Property
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If _props.ReadOnly Then Return
            Dim menu As New ContextMenuStrip()
            For Each i In _props.Items
                Dim item = i
                Dim mi As New ToolStripMenuItem(item.ToString()) With {.CheckOnClick = True, .Checked = item.CheckState = CheckState.Checked}
                AddHandler mi.CheckedChanged, Sub() item.CheckState = If(mi.Checked, CheckState.Checked, CheckState.Unchecked)
                menu.Items.Add(mi)
            Next
            AddHandler menu.Closing, Sub(s, ce) ce.Cancel = (ce.CloseReason = ToolStripDropDownCloseReason.ItemClicked)
            AddHandler menu.Closed, Sub() menu.Dispose()
            menu.Show(Me, New Point(0, Height))
        End Sub
    End Class

    Partial Public Class CheckEdit
        Inherits CheckBox
        Private ReadOnly _props As New RepositoryItemCheckEdit()
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            Text = _props.Caption
            AddHandler _props.PropertiesChanged, AddressOf ApplyProperties
        End Sub
        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _props
            End Get
        End Property
        Private Sub ApplyProperties(sender As Object, e As EventArgs)
            Text = _props.Caption
            AutoCheck = Not _props.ReadOnly
            _props.Appearance.ApplyTo(Me)
        End Sub
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(v As Object)
                Checked = v IsNot Nothing AndAlso Not TypeOf v Is DBNull AndAlso CBool(v)
            End Set
        End Property
    End Class

    ''' <summary>A panel of radio buttons, one per item, laid out in one row.</summary>
    Partial Public Class RadioGroup
        Inherits Panel
        Implements ISupportInitialize
        Public Event SelectedIndexChanged As EventHandler
        Private ReadOnly _props As New RepositoryItemRadioGroup()
        Private ReadOnly _buttons As New List(Of RadioButton)
        Private _index As Integer = -1
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            AddHandler _props.PropertiesChanged, AddressOf ApplyProperties
        End Sub
        Public ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return _props
            End Get
        End Property
        Private Sub ApplyProperties(sender As Object, e As EventArgs)
            BorderStyle = ToBorder(_props.BorderStyle, System.Windows.Forms.BorderStyle.FixedSingle)
            _props.Appearance.ApplyTo(Me)
            If _buttons.Count <> _props.Items.Count OrElse Enumerable.Range(0, _buttons.Count).Any(Function(i) _buttons(i).Text <> _props.Items(i).Description) Then Rebuild()
            For Each b In _buttons
                b.AutoCheck = Not _props.ReadOnly
            Next
        End Sub
        Private Sub Rebuild()
            SuspendLayout()
            For Each b In _buttons
                Controls.Remove(b) : b.Dispose()
            Next
            _buttons.Clear()
            For i = 0 To _props.Items.Count - 1
                Dim idx = i
                Dim b As New RadioButton With {.Text = _props.Items(i).Description, .AutoSize = False, .Checked = (i = _index), .BackColor = Color.Transparent}
                AddHandler b.CheckedChanged, Sub() If b.Checked Then SelectedIndex = idx
                _buttons.Add(b)
                Controls.Add(b)
            Next
            LayoutButtons()
            ResumeLayout()
        End Sub
        Private Sub LayoutButtons()
            If _buttons.Count = 0 Then Return
            Dim w = ClientSize.Width \ _buttons.Count
            For i = 0 To _buttons.Count - 1
                _buttons(i).SetBounds(i * w + 2, 0, w - 2, ClientSize.Height)
            Next
        End Sub
        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e) : LayoutButtons()
        End Sub
        Public Property SelectedIndex As Integer
            Get
                Return _index
            End Get
            Set(v As Integer)
                If v < -1 OrElse v >= _props.Items.Count Then v = -1
                If v = _index Then Return
                _index = v
                For i = 0 To _buttons.Count - 1
                    _buttons(i).Checked = (i = v)
                Next
                OnSelectedIndexChanged(EventArgs.Empty)
            End Set
        End Property
        Protected Overridable Sub OnSelectedIndexChanged(e As EventArgs)
            RaiseEvent SelectedIndexChanged(Me, e)
        End Sub
        Public Property EditValue As Object
            Get
                Return If(_index >= 0, _props.Items(_index).Value, Nothing)
            End Get
            Set(v As Object)
                Dim found = -1
                For i = 0 To _props.Items.Count - 1
                    If v IsNot Nothing AndAlso Object.Equals(_props.Items(i).Value, v) Then found = i : Exit For
                Next
                SelectedIndex = found
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Partial Public Class PictureEdit
        Inherits PictureBox
        Private ReadOnly _props As New RepositoryItemPictureEdit()
        Public ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return _props
            End Get
        End Property
        Public Sub New()
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub
        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(v As Object)
                If TypeOf v Is Byte() Then
                    Image = Image.FromStream(New IO.MemoryStream(CType(v, Byte())))
                Else
                    Image = TryCast(v, Image)
                End If
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.DXErrorProvider
    Partial Public Class DXErrorProvider
        Inherits ErrorProvider
    End Class
End Namespace
