' Limits what can be typed into registered WinForms text boxes and checks some finished values
' when focus leaves them. Add builds a TextBoxValidatorItem, stores it in a Hashtable keyed by the
' box's Name, and wires the KeyPress handler to every box. It wires the Validating handler only
' for the PIN, mobile and STD types. Both handlers find their rule by looking up the sender's
' Name, so Add must run before the box takes input. A rejected keystroke is dropped by setting
' e.Handled; a rejected value shows a message and sets e.Cancel, so focus stays in the box.
Imports System.ComponentModel

Public Class TextBoxValidator

    ''' <summary>
    ''' Shared lookup from TextBox.Name to its TextBoxValidatorItem; both event handlers read it,
    ''' and only Add writes it.
    ''' </summary>
    Private m_ValidatorItems As New Hashtable

    Public Sub Add(ByVal TBox As TextBox, ByVal VType As TextBoxValidationTypes)
        ' Hashtable.Add throws if another box with the same Name was already added, and that
        ' happens before any handler is attached, so names must be unique per validator instance.
        Dim MyValidatorItem As New TextBoxValidatorItem(TBox, VType)
        ' Store the validation type
        m_ValidatorItems.Add(TBox.Name, MyValidatorItem)

        ' Add a KeyPress handler for all validation types
        AddHandler TBox.KeyPress, AddressOf KeyPressEventHandler

        ' Only these three types have a whole-value check; the other types rely only on
        ' per-keystroke filtering. EMailId has a branch in neither handler, so a box of that type
        ' gets no filtering at all.
        Select Case VType
            Case TextBoxValidationTypes.PinCode, TextBoxValidationTypes.MobileNumber, TextBoxValidationTypes.STDCode
                AddHandler TBox.Validating, AddressOf ValidatingEventHandler
        End Select

        'Avoid the Context Menu of Text Box
        TBox.ContextMenu = New ContextMenu()

    End Sub

    ''' <summary>
    ''' Runs when focus leaves a box registered with a Validating-checked type; setting e.Cancel
    ''' keeps focus in the box until the value passes.
    ''' </summary>
    Private Sub ValidatingEventHandler(ByVal sender As Object, ByVal e As CancelEventArgs)
        Dim TBox As TextBox = CType(sender, TextBox)
        Dim ValidatorItem As TextBoxValidatorItem = CType(m_ValidatorItems(TBox.Name), TextBoxValidatorItem)
        ' The check uses trimmed text, so an all-space value counts as empty and is accepted.
        If TBox.Text.Trim.Length = 0 Then
            Exit Sub  '‘ Allow empty textboxes - validate only if entered
        ElseIf ValidatorItem Is Nothing Then
            ' A missing entry only reports the problem; e.Cancel stays False, so focus is still
            ' allowed to leave.
            MessageBox.Show("Text box validation item entry not found for: " & TBox.Name, "TextBox Validator",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Select Case ValidatorItem.ValidationType

                Case TextBoxValidationTypes.STDCode
                    ' Digits-only input is already enforced at KeyPress, so only the leading zero
                    ' is checked here: "044" passes and "44" is rejected.
                    If TBox.Text.StartsWith("0") = False Then
                        MessageBox.Show("Invalid STD Code", "TextBox Validator",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
                Case TextBoxValidationTypes.MobileNumber
                    ' A lone hyphen is accepted as a complete value before any length rule
                    ' applies.
                    If TBox.Text = "-" Then
                        Exit Sub
                    ElseIf (TBox.Text.StartsWith("+") And Not (TBox.Text.Length = 13)) Or
                           (TBox.Text.StartsWith("0") And Not (TBox.Text.Length = 11)) Or
                           (Not TBox.Text.StartsWith("+") And Not TBox.Text.StartsWith("0") And Not (TBox.Text.Length = 10)) Then
                        ' The required total length depends on the first character: 13 after "+",
                        ' 11 after "0", otherwise 10. Hyphens pass KeyPress and count toward that
                        ' length, so "+919876543210" (13 characters) passes and "98765-43210" (11
                        ' characters) fails.
                        MessageBox.Show("Invalid Mobile Number", "TextBox Validator",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
                Case TextBoxValidationTypes.PinCode
                    ' Needs exactly seven characters after trimming, with the single space at
                    ' index 3, so "123 456" passes. KeyPress already limits the box to digits and
                    ' that one space.
                    If (Not (TBox.Text.Trim.Length = 7) Or Not (TBox.Text.IndexOf(" ") = 3)) Then
                        MessageBox.Show("Invalid PIN Code Number", "TextBox Validator",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Runs before the character reaches the box; leaving e.Handled False lets it through, and
    ''' setting it True discards it.
    ''' </summary>
    Private Sub KeyPressEventHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' AscW gives the character code; the 48 to 57 range used below is the digits 0 to 9.
        Dim AsciiCb As Integer = AscW(e.KeyChar)
        ' Backspace is let through for every type before the lookup, so editing never triggers the
        ' missing-entry message.
        If AsciiCb = 8 Then Exit Sub '‘ Allow Backspace
        Dim TBox As TextBox = CType(sender, TextBox)
        Dim ValidatorItem As TextBoxValidatorItem = CType(m_ValidatorItems(TBox.Name), TextBoxValidatorItem)

        If ValidatorItem Is Nothing Then
            MessageBox.Show("Text box validation item entry not found for: " & TBox.Name, "TextBox Validator",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Select Case ValidatorItem.ValidationType
                Case TextBoxValidationTypes.Alphabetic
                    If CStr(e.KeyChar) = " " Then
                        Exit Sub ' Allow space
                    ElseIf ((CStr(e.KeyChar) >= "A") And (CStr(e.KeyChar) <= "Z")) Then
                        Exit Sub ' Allow alphabetic upper case
                    ElseIf ((CStr(e.KeyChar) >= "a") And (CStr(e.KeyChar) <= "z")) Then
                        Exit Sub ' Allow alphabetic lower case
                    Else
                        e.Handled = True
                    End If
                Case TextBoxValidationTypes.AlphaNumeric
                    If CStr(e.KeyChar) = " " Then
                        Exit Sub ' Allow space
                    ElseIf ((CStr(e.KeyChar) >= "A") And (CStr(e.KeyChar) <= "Z")) Then
                        Exit Sub ' Allow alphabetic upper case
                    ElseIf ((CStr(e.KeyChar) >= "a") And (CStr(e.KeyChar) <= "z")) Then
                        Exit Sub ' Allow alphabetic lower case
                    ElseIf (AsciiCb >= 48 And AsciiCb <= 57) Then
                        Exit Sub ' Allow only numbers from 0 to 9
                    Else
                        e.Handled = True
                    End If
                Case TextBoxValidationTypes.UnsignedInteger
                    If (AsciiCb >= 48 And AsciiCb <= 57) Then
                        Exit Sub ' Allow only numbers from 0 to 9
                    Else
                        e.Handled = True
                    End If
                Case TextBoxValidationTypes.SignedInteger
                    ' A hyphen is accepted only if none is present yet and the caret is at
                    ' position 0. With text "12" and the caret at 0, "-" gives "-12"; with the
                    ' caret at 2 it is dropped.
                    If CStr(e.KeyChar) = "-" Then
                        If TBox.Text.Contains("-") Then
                            e.Handled = True
                        Else
                            ' hyphen should be the first character
                            If TBox.SelectionStart <> 0 Then e.Handled = True
                        End If
                    ElseIf (AsciiCb >= 48 And AsciiCb <= 57) Then
                        Exit Sub ' Allow only numbers from 0 to 9
                    Else
                        e.Handled = True
                    End If
                Case TextBoxValidationTypes.UnsignedDecimal
                    ' Only one decimal point is accepted, but it may go at any caret position,
                    ' including first.
                    If CStr(e.KeyChar) = "." And Not (TBox.Text.Contains(".")) Then
                        Exit Sub ' Allow decimal point
                    ElseIf (AsciiCb >= 48 And AsciiCb <= 57) Then
                        Exit Sub ' Allow only numbers from 0 to 9
                    Else
                        e.Handled = True
                    End If
                Case TextBoxValidationTypes.SignedDecimal
                    ' Same sign rule as SignedInteger, combined with the single decimal point rule
                    ' of UnsignedDecimal.
                    If CStr(e.KeyChar) = "-" Then
                        If TBox.Text.Contains("-") Then
                            e.Handled = True
                        Else
                            ' hyphen should be the first character
                            If TBox.SelectionStart <> 0 Then e.Handled = True
                        End If
                    ElseIf CStr(e.KeyChar) = "." And Not (TBox.Text.Contains(".")) Then
                        Exit Sub ' Allow decimal point
                    ElseIf (AsciiCb >= 48 And AsciiCb <= 57) Then
                        Exit Sub ' Allow only numbers from 0 to 9
                    Else
                        e.Handled = True
                    End If

                Case TextBoxValidationTypes.PinCode
                    ' The space is accepted only when none exists and the caret is at index 3, the
                    ' fourth position.
                    If CStr(e.KeyChar) = " " Then
                        If TBox.Text.Contains(" ") Then
                            e.Handled = True
                        Else
                            '‘ space should be the fourth character
                            If TBox.SelectionStart <> 3 Then e.Handled = True
                        End If
                    ElseIf (AsciiCb >= 48 And AsciiCb <= 57) Then
                        ' A digit typed at caret 3 is dropped, which forces the fourth character
                        ' to be the space. After "123", a digit is refused and a space is
                        ' accepted, giving "123 ".
                        If TBox.SelectionStart = 3 Then e.Handled = True
                    Else
                        e.Handled = True
                    End If

                Case TextBoxValidationTypes.MobileNumber
                    ' A plus is accepted once and only at caret 0; digits and hyphens are accepted
                    ' anywhere, and the lengths are checked later in Validating.
                    If CStr(e.KeyChar) = "+" Then
                        If TBox.Text.Contains("+") Then
                            e.Handled = True
                        Else
                            '‘ plus symbol should be first character
                            If TBox.SelectionStart <> 0 Then e.Handled = True
                        End If
                    ElseIf (AsciiCb >= 48 And AsciiCb <= 57) Or (CStr(e.KeyChar) = "-") Then
                        Exit Sub ' Allow only numbers from 0 to 9 and -
                    Else
                        e.Handled = True
                    End If

                Case TextBoxValidationTypes.PhoneNumber
                    ' PhoneNumber and PhoneExtNumber share this digits-and-hyphen rule and get no
                    ' Validating check, so their length is never checked.
                    If (AsciiCb >= 48 And AsciiCb <= 57) Or (CStr(e.KeyChar) = "-") Then
                        Exit Sub ' Allow only numbers from 0 to 9 and -
                    Else
                        e.Handled = True
                    End If

                Case TextBoxValidationTypes.PhoneExtNumber
                    If (AsciiCb >= 48 And AsciiCb <= 57) Or (CStr(e.KeyChar) = "-") Then
                        Exit Sub ' Allow only numbers from 0 to 9 and -
                    Else
                        e.Handled = True
                    End If

                Case TextBoxValidationTypes.STDCode
                    ' Digits only; the leading zero is enforced in Validating, not here.
                    If (AsciiCb >= 48 And AsciiCb <= 57) Then
                        Exit Sub ' Allow only numbers only from 0 to 9
                    Else
                        e.Handled = True
                    End If

                Case TextBoxValidationTypes.AlphabeticNameWithSpace
                    ' Name types accept space, period, hyphen, parentheses and slash in addition
                    ' to letters. The "WithoutSpace" variants below use the same set minus the
                    ' space.
                    If CStr(e.KeyChar) = " " Or CStr(e.KeyChar) = "." Or CStr(e.KeyChar) = "-" Or
                        CStr(e.KeyChar) = "(" Or CStr(e.KeyChar) = ")" Or
                        CStr(e.KeyChar) = "/" Then
                        Exit Sub
                    ElseIf ((CStr(e.KeyChar) >= "A") And (CStr(e.KeyChar) <= "Z")) Then
                        Exit Sub ' Allow alphabetic upper case
                    ElseIf ((CStr(e.KeyChar) >= "a") And (CStr(e.KeyChar) <= "z")) Then
                        Exit Sub ' Allow alphabetic lower case
                    Else
                        e.Handled = True
                    End If

                Case TextBoxValidationTypes.AlphaNumericNameWithSpace
                    ' Same punctuation set as AlphabeticNameWithSpace, with digits allowed as
                    ' well.
                    If CStr(e.KeyChar) = " " Or CStr(e.KeyChar) = "." Or CStr(e.KeyChar) = "-" Or
                        CStr(e.KeyChar) = "(" Or CStr(e.KeyChar) = ")" Or
                        CStr(e.KeyChar) = "/" Then
                        Exit Sub
                    ElseIf ((CStr(e.KeyChar) >= "A") And (CStr(e.KeyChar) <= "Z")) Then
                        Exit Sub ' Allow alphabetic upper case
                    ElseIf ((CStr(e.KeyChar) >= "a") And (CStr(e.KeyChar) <= "z")) Then
                        Exit Sub ' Allow alphabetic lower case
                    ElseIf (AsciiCb >= 48 And AsciiCb <= 57) Then
                        Exit Sub ' Allow only numbers from 0 to 9
                    Else
                        e.Handled = True
                    End If

                Case TextBoxValidationTypes.AlphabeticNameWithoutSpace
                    ' Identical to AlphabeticNameWithSpace except that the space is rejected.
                    If CStr(e.KeyChar) = "." Or CStr(e.KeyChar) = "-" Or
                        CStr(e.KeyChar) = "(" Or CStr(e.KeyChar) = ")" Or
                        CStr(e.KeyChar) = "/" Then
                        Exit Sub
                    ElseIf ((CStr(e.KeyChar) >= "A") And (CStr(e.KeyChar) <= "Z")) Then
                        Exit Sub ' Allow alphabetic upper case
                    ElseIf ((CStr(e.KeyChar) >= "a") And (CStr(e.KeyChar) <= "z")) Then
                        Exit Sub ' Allow alphabetic lower case
                    Else
                        e.Handled = True
                    End If

                Case TextBoxValidationTypes.AlphaNumericNameWithoutSpace
                    ' Identical to AlphaNumericNameWithSpace except that the space is rejected.
                    If CStr(e.KeyChar) = "." Or CStr(e.KeyChar) = "-" Or
                        CStr(e.KeyChar) = "(" Or CStr(e.KeyChar) = ")" Or
                        CStr(e.KeyChar) = "/" Then
                        Exit Sub
                    ElseIf ((CStr(e.KeyChar) >= "A") And (CStr(e.KeyChar) <= "Z")) Then
                        Exit Sub ' Allow alphabetic upper case
                    ElseIf ((CStr(e.KeyChar) >= "a") And (CStr(e.KeyChar) <= "z")) Then
                        Exit Sub ' Allow alphabetic lower case
                    ElseIf (AsciiCb >= 48 And AsciiCb <= 57) Then
                        Exit Sub ' Allow only numbers from 0 to 9
                    Else
                        e.Handled = True
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Values are explicit and start at 1, so 0 is not a member and falls through every Select Case
    ''' in both handlers without filtering.
    ''' </summary>
    Public Enum TextBoxValidationTypes
        Alphabetic = 1
        AlphaNumeric = 2
        SignedInteger = 3
        UnsignedInteger = 4
        SignedDecimal = 5
        UnsignedDecimal = 6
        PinCode = 7
        MobileNumber = 8
        PhoneNumber = 9
        PhoneExtNumber = 10
        STDCode = 11
        EMailId = 12
        AlphabeticNameWithSpace = 13
        AlphaNumericNameWithSpace = 14
        AlphabeticNameWithoutSpace = 15
        AlphaNumericNameWithoutSpace = 16
    End Enum

End Class

''' <summary>
''' Pairs a text box with its rule; the handlers read only ValidationType, and the TBox property is
''' never used by TextBoxValidator.
''' </summary>
Public Class TextBoxValidatorItem

    Private m_TextBox As TextBox
    ''' <summary>
    ''' Typed through the FenvoLio namespace path because the enum is nested inside
    ''' TextBoxValidator.
    ''' </summary>
    Private m_ValidationType As FenvoLio.TextBoxValidator.TextBoxValidationTypes

    Public Sub New(ByVal TBox As TextBox, ByVal VType As FenvoLio.TextBoxValidator.TextBoxValidationTypes)
        m_TextBox = TBox
        m_ValidationType = VType
    End Sub

    Public Property TBox() As TextBox
        Get
            Return Me.m_TextBox
        End Get
        Set(ByVal value As TextBox)
            Me.m_TextBox = value
        End Set
    End Property

    ''' <summary>
    ''' Changing this after Add changes KeyPress filtering right away, but the Validating handler
    ''' was attached or skipped based on the type at Add time and is not rewired.
    ''' </summary>
    Public Property ValidationType() As FenvoLio.TextBoxValidator.TextBoxValidationTypes
        Get
            Return Me.m_ValidationType
        End Get
        Set(ByVal value As FenvoLio.TextBoxValidator.TextBoxValidationTypes)
            Me.m_ValidationType = value
        End Set
    End Property

End Class
