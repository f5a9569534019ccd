' Collects a user's registration details, unless an earlier run already recorded an outcome. Load
' ends a second running copy of the program, sets blnVista from the OS name, and reads the stored
' send status from the "P55\RegInfo\MailSend" setting. Submit validates the fields, copies them
' into fields declared outside this class, and then either sends the mail or records NOT_SENT when
' offline. Cancel stores CANCEL. Every path that leaves the form opens frmNewABout, except the
' offline one. blnMailSend and the str fields are shared state that this form writes.
Imports ErrorHandler

Public Class frmUserInformation


    ''' <summary>
    ''' Looks at each process that has the current process's name and skips this process by Id. If a
    ''' match passes the check, End stops the whole application at once, so no later Load code and
    ''' no closing events run.
    ''' </summary>
    Private Sub CheckInstanceOfApp()
        Dim runningProcess As Process = Process.GetCurrentProcess
        Dim processes() As Process = Process.GetProcessesByName(runningProcess.ProcessName)

        For Each process As Process In processes
            If process.Id <> runningProcess.Id Then
                If System.Reflection.Assembly.GetExecutingAssembly.Location = runningProcess.MainModule.FileName Then
                    MsgBox("Another instance of Valrerix PerformaceAlert PC Communication Software is running!", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
                    End
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The instance check runs first, so a second copy exits before it reads any settings. blnVista
    ''' is True when the OS name contains "vista" in any letter case.
    ''' </summary>
    Private Sub frmUserInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckInstanceOfApp()
        Try
            Dim clientinfo As New ClientInfo
            Dim sOspName As String = clientinfo.OsName.ToString
            If sOspName.ToLower.Contains("vista") Then
                blnVista = True
            Else
                blnVista = False
            End If

            Try
                ' The setting holds the integer form of IsMailSend, as btnCancel_Click writes it
                ' with CStr(CInt(...)). On a first run the default "" makes CInt throw, so the
                ' Catch sets NONE and the registration form stays open.
                blnMailSend = CType(CInt(GetSetting("P55", "RegInfo", "MailSend", "")), IsMailSend)
            Catch ex As Exception
                blnMailSend = IsMailSend.NONE
            End Try

            ' Any stored outcome, even a cancel or an offline save, skips registration on later
            ' starts: the form closes (hiding it in Load does not keep it hidden) and the About box
            ' shows.
            If blnMailSend = IsMailSend.SENT Or blnMailSend = IsMailSend.CANCEL Or blnMailSend = IsMailSend.NOT_SENT Then
                Me.Close()
                frmNewABout.Show()
            Else
                ' Runs only on the registration path. It attaches e-mail validation to
                ' txtUserEmail and preselects the first business type, so SelectedIndex starts at
                ' 0.
                Dim oValidateDataTextBox As New TextBoxValidator
                oValidateDataTextBox.Add(txtUserEmail, TextBoxValidator.TextBoxValidationTypes.EMailId)
                cboBussinessType.SelectedIndex = 0
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves the primary phone, cell phone and fax boxes. Dash, space and backspace
    ''' always pass. Any other key that IsNumeric rejects is dropped by setting Handled, so
    ''' "555-1234" can be typed but "(" cannot.
    ''' </summary>
    Private Sub txtUserPriPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserPriPhone.KeyPress, _
    txtUserCellPh.KeyPress, _
        txtUserFax.KeyPress

        If e.KeyChar = "-" Or e.KeyChar = " " Or Asc(e.KeyChar) = Keys.Back Then

        ElseIf Asc(e.KeyChar) <> Asc(".") Or Asc(e.KeyChar) <> Asc(vbBack) Then
            If Not IsNumeric(e.KeyChar) Then

                e.Handled = True
                Exit Sub

            End If
        End If
    End Sub

    Private Sub cmdSubmitRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmitRequest.Click
        Try
            If ValidateData() = False Then
                Exit Sub
            End If
            ' Concatenating with "" turns a Nothing Text into an empty string, so the shared
            ' fields are never Nothing.
            strName = txtUserFirstName.Text & " " & txtUserLastName.Text
            strTitle = txtTitle.Text & ""
            strEMail = txtUserEmail.Text & ""
            strCompany = txtCompany.Text & ""
            strStreet = txtStreet.Text & ""
            strCity = txtUserCity.Text & ""
            strState = txtUserState.Text & ""
            strPrimaryPh = txtUserPriPhone.Text & ""
            strCallPh = txtUserCellPh.Text & ""
            strFax = txtUserFax.Text & ""
            strBusiness = cboBussinessType.Text & ""

            CheckInetConnection()

            Call CheckInetConnection()

            ' When offline, the status is set to NOT_SENT before SaveRegistrationToRegistry runs,
            ' and the form closes without showing frmNewABout.
            If CheckInetConnection() = False Then
                MsgBox("An Active Internet Connection is not available! Registration will not be Sent." & vbCrLf & "The registration will be sent at the time you are connected to the internet.", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")


                blnMailSend = IsMailSend.NOT_SENT
                SaveRegistrationToRegistry()
                Me.Close()
            Else
                SendMail()
                frmNewABout.Show()
                Close()
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Function ValidateData() As Boolean
        ValidateData = False
        If txtUserFirstName.Text.Trim() = vbNullString Then
            MsgBox("Please Enter First Name", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
            txtUserFirstName.Focus()
            Exit Function
        End If
        If txtUserLastName.Text.Trim() = vbNullString Then
            MsgBox("Please Enter Last Name", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
            txtUserLastName.Focus()
            Exit Function
        End If
        If txtUserEmail.Text.Trim() = vbNullString Then
            MsgBox("Please Enter E-Mail Id", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
            txtUserEmail.Focus()
            Exit Function
        End If
        If txtUserEmail.Text.Contains("@") = False Or txtUserEmail.Text.Contains(".") = False Or txtUserEmail.Text.Contains("@.") = True Then
            MsgBox("InValid E-Mail Id", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
            txtUserEmail.Focus()
            Exit Function
        End If
        If txtStreet.Text.Trim() = vbNullString Then
            MsgBox("Please Enter Street Name", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
            txtStreet.Focus()
            Exit Function
        End If
        If txtUserCity.Text.Trim() = vbNullString Then
            MsgBox("Please Enter City Name", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
            txtUserCity.Focus()
            Exit Function
        End If
        If txtUserState.Text.Trim() = vbNullString Then
            MsgBox("Please Enter State Name", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
            txtUserState.Focus()
            Exit Function
        End If
        If txtUserPriPhone.Text.Trim() = vbNullString Then
            MsgBox("Please Enter Primary Phone", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
            txtUserPriPhone.Focus()
            Exit Function
        End If
        If cboBussinessType.SelectedIndex < 0 Then
            MsgBox("Please Select Type of Business", MsgBoxStyle.Critical, "FenvoLio - PC Communication Software")
            cboBussinessType.Focus()
            Exit Function
        End If

        ValidateData = True

    End Function

    ''' <summary>
    ''' Writes CANCEL to the same setting that Load reads, so later starts skip registration and go
    ''' straight to frmNewABout.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        blnMailSend = IsMailSend.CANCEL
        Call SaveSetting("P55", "RegInfo", "MailSend", CStr(CInt(blnMailSend)))
        frmNewABout.Show()
        Me.Close()
    End Sub

    Private Function IsValidEmail(ByVal UncheckedEmailAddr As String) As Boolean

        Dim strEmailAddr As String = UncheckedEmailAddr.Trim

        Try

            Dim EmailRegEx As New System.Text.RegularExpressions.Regex("^([a-zA-Z0-9_\-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([a-zA-Z0-9\-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$")

            If EmailRegEx.IsMatch(strEmailAddr) = True Then

                IsValidEmail = True

            Else

                IsValidEmail = False

            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Drops digit keystrokes in the first name. Letters, spaces and symbols still pass.
    ''' </summary>
    Private Sub txtUserFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserFirstName.KeyPress
        If IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same digit filter to the last name.
    ''' </summary>
    Private Sub txtUserLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserLastName.KeyPress
        If IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

End Class
