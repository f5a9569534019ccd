<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserInformation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserInformation))
        Me.cmdSubmitRequest = New System.Windows.Forms.Button
        Me.lblUserCompany = New System.Windows.Forms.Label
        Me.lblUserPhone = New System.Windows.Forms.Label
        Me.lblUserFax = New System.Windows.Forms.Label
        Me.lblUserAddressFirst = New System.Windows.Forms.Label
        Me.lblUserEmail = New System.Windows.Forms.Label
        Me.lblUserFirstName = New System.Windows.Forms.Label
        Me.lblUserLastName = New System.Windows.Forms.Label
        Me.lblUserCity = New System.Windows.Forms.Label
        Me.lblUserState = New System.Windows.Forms.Label
        Me.lblUserZIP = New System.Windows.Forms.Label
        Me.txtUserEmail = New System.Windows.Forms.TextBox
        Me.txtStreet = New System.Windows.Forms.TextBox
        Me.txtUserPriPhone = New System.Windows.Forms.TextBox
        Me.txtUserFax = New System.Windows.Forms.TextBox
        Me.txtUserFirstName = New System.Windows.Forms.TextBox
        Me.txtUserLastName = New System.Windows.Forms.TextBox
        Me.txtUserCity = New System.Windows.Forms.TextBox
        Me.txtUserState = New System.Windows.Forms.TextBox
        Me.txtUserCellPh = New System.Windows.Forms.TextBox
        Me.lblUserDetails = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlRegNoRequest = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboBussinessType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlRegNoRequest.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSubmitRequest
        '
        Me.cmdSubmitRequest.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdSubmitRequest.AutoSize = True
        Me.cmdSubmitRequest.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.cmdSubmitRequest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSubmitRequest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmitRequest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSubmitRequest.Location = New System.Drawing.Point(286, 283)
        Me.cmdSubmitRequest.Name = "cmdSubmitRequest"
        Me.cmdSubmitRequest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSubmitRequest.Size = New System.Drawing.Size(145, 28)
        Me.cmdSubmitRequest.TabIndex = 12
        Me.cmdSubmitRequest.Text = "Submit Information"
        Me.ToolTip1.SetToolTip(Me.cmdSubmitRequest, "Click to Submit the Information")
        Me.cmdSubmitRequest.UseVisualStyleBackColor = False
        '
        'lblUserCompany
        '
        Me.lblUserCompany.AutoSize = True
        Me.lblUserCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblUserCompany.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserCompany.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserCompany.ForeColor = System.Drawing.Color.Black
        Me.lblUserCompany.Location = New System.Drawing.Point(163, 113)
        Me.lblUserCompany.Name = "lblUserCompany"
        Me.lblUserCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserCompany.Size = New System.Drawing.Size(58, 16)
        Me.lblUserCompany.TabIndex = 21
        Me.lblUserCompany.Text = "Address"
        Me.lblUserCompany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserPhone
        '
        Me.lblUserPhone.AutoSize = True
        Me.lblUserPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblUserPhone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserPhone.ForeColor = System.Drawing.Color.Black
        Me.lblUserPhone.Location = New System.Drawing.Point(163, 222)
        Me.lblUserPhone.Name = "lblUserPhone"
        Me.lblUserPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserPhone.Size = New System.Drawing.Size(94, 16)
        Me.lblUserPhone.TabIndex = 22
        Me.lblUserPhone.Text = "Primary Phone"
        Me.lblUserPhone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserFax
        '
        Me.lblUserFax.AutoSize = True
        Me.lblUserFax.BackColor = System.Drawing.Color.Transparent
        Me.lblUserFax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserFax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserFax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUserFax.Location = New System.Drawing.Point(453, 252)
        Me.lblUserFax.Name = "lblUserFax"
        Me.lblUserFax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserFax.Size = New System.Drawing.Size(30, 16)
        Me.lblUserFax.TabIndex = 23
        Me.lblUserFax.Text = "Fax"
        Me.lblUserFax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUserFax.Visible = False
        '
        'lblUserAddressFirst
        '
        Me.lblUserAddressFirst.AutoSize = True
        Me.lblUserAddressFirst.BackColor = System.Drawing.Color.Transparent
        Me.lblUserAddressFirst.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserAddressFirst.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserAddressFirst.ForeColor = System.Drawing.Color.Black
        Me.lblUserAddressFirst.Location = New System.Drawing.Point(163, 165)
        Me.lblUserAddressFirst.Name = "lblUserAddressFirst"
        Me.lblUserAddressFirst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserAddressFirst.Size = New System.Drawing.Size(43, 16)
        Me.lblUserAddressFirst.TabIndex = 24
        Me.lblUserAddressFirst.Text = "Street"
        Me.lblUserAddressFirst.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserEmail
        '
        Me.lblUserEmail.AutoSize = True
        Me.lblUserEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblUserEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserEmail.ForeColor = System.Drawing.Color.Black
        Me.lblUserEmail.Location = New System.Drawing.Point(163, 86)
        Me.lblUserEmail.Name = "lblUserEmail"
        Me.lblUserEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserEmail.Size = New System.Drawing.Size(45, 16)
        Me.lblUserEmail.TabIndex = 25
        Me.lblUserEmail.Text = "E-mail"
        Me.lblUserEmail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserFirstName
        '
        Me.lblUserFirstName.AutoSize = True
        Me.lblUserFirstName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserFirstName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserFirstName.ForeColor = System.Drawing.Color.Black
        Me.lblUserFirstName.Location = New System.Drawing.Point(163, 30)
        Me.lblUserFirstName.Name = "lblUserFirstName"
        Me.lblUserFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserFirstName.Size = New System.Drawing.Size(72, 16)
        Me.lblUserFirstName.TabIndex = 43
        Me.lblUserFirstName.Text = "First Name"
        Me.lblUserFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserLastName
        '
        Me.lblUserLastName.AutoSize = True
        Me.lblUserLastName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserLastName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserLastName.ForeColor = System.Drawing.Color.Black
        Me.lblUserLastName.Location = New System.Drawing.Point(412, 29)
        Me.lblUserLastName.Name = "lblUserLastName"
        Me.lblUserLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserLastName.Size = New System.Drawing.Size(71, 16)
        Me.lblUserLastName.TabIndex = 44
        Me.lblUserLastName.Text = "Last Name"
        Me.lblUserLastName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserCity
        '
        Me.lblUserCity.AutoSize = True
        Me.lblUserCity.BackColor = System.Drawing.Color.Transparent
        Me.lblUserCity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserCity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserCity.ForeColor = System.Drawing.Color.Black
        Me.lblUserCity.Location = New System.Drawing.Point(452, 164)
        Me.lblUserCity.Name = "lblUserCity"
        Me.lblUserCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserCity.Size = New System.Drawing.Size(31, 16)
        Me.lblUserCity.TabIndex = 46
        Me.lblUserCity.Text = "City"
        Me.lblUserCity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserState
        '
        Me.lblUserState.AutoSize = True
        Me.lblUserState.BackColor = System.Drawing.Color.Transparent
        Me.lblUserState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserState.ForeColor = System.Drawing.Color.Black
        Me.lblUserState.Location = New System.Drawing.Point(163, 194)
        Me.lblUserState.Name = "lblUserState"
        Me.lblUserState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserState.Size = New System.Drawing.Size(39, 16)
        Me.lblUserState.TabIndex = 47
        Me.lblUserState.Text = "State"
        Me.lblUserState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserZIP
        '
        Me.lblUserZIP.AutoSize = True
        Me.lblUserZIP.BackColor = System.Drawing.Color.Transparent
        Me.lblUserZIP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserZIP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserZIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblUserZIP.Location = New System.Drawing.Point(415, 222)
        Me.lblUserZIP.Name = "lblUserZIP"
        Me.lblUserZIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserZIP.Size = New System.Drawing.Size(71, 16)
        Me.lblUserZIP.TabIndex = 49
        Me.lblUserZIP.Text = "Cell Phone"
        '
        'txtUserEmail
        '
        Me.txtUserEmail.AcceptsReturn = True
        Me.txtUserEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserEmail.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserEmail.Location = New System.Drawing.Point(284, 83)
        Me.txtUserEmail.MaxLength = 35
        Me.txtUserEmail.Name = "txtUserEmail"
        Me.txtUserEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserEmail.Size = New System.Drawing.Size(309, 20)
        Me.txtUserEmail.TabIndex = 3
        '
        'txtStreet
        '
        Me.txtStreet.AcceptsReturn = True
        Me.txtStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtStreet.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStreet.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStreet.Location = New System.Drawing.Point(284, 160)
        Me.txtStreet.MaxLength = 45
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStreet.Size = New System.Drawing.Size(132, 20)
        Me.txtStreet.TabIndex = 5
        '
        'txtUserPriPhone
        '
        Me.txtUserPriPhone.AcceptsReturn = True
        Me.txtUserPriPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserPriPhone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserPriPhone.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserPriPhone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserPriPhone.Location = New System.Drawing.Point(284, 219)
        Me.txtUserPriPhone.MaxLength = 15
        Me.txtUserPriPhone.Name = "txtUserPriPhone"
        Me.txtUserPriPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserPriPhone.Size = New System.Drawing.Size(132, 20)
        Me.txtUserPriPhone.TabIndex = 8
        '
        'txtUserFax
        '
        Me.txtUserFax.AcceptsReturn = True
        Me.txtUserFax.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserFax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserFax.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserFax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserFax.Location = New System.Drawing.Point(492, 249)
        Me.txtUserFax.MaxLength = 15
        Me.txtUserFax.Name = "txtUserFax"
        Me.txtUserFax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserFax.Size = New System.Drawing.Size(101, 20)
        Me.txtUserFax.TabIndex = 11
        Me.txtUserFax.Visible = False
        '
        'txtUserFirstName
        '
        Me.txtUserFirstName.AcceptsReturn = True
        Me.txtUserFirstName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserFirstName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserFirstName.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserFirstName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserFirstName.Location = New System.Drawing.Point(284, 27)
        Me.txtUserFirstName.MaxLength = 25
        Me.txtUserFirstName.Name = "txtUserFirstName"
        Me.txtUserFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserFirstName.Size = New System.Drawing.Size(110, 20)
        Me.txtUserFirstName.TabIndex = 0
        '
        'txtUserLastName
        '
        Me.txtUserLastName.AcceptsReturn = True
        Me.txtUserLastName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserLastName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserLastName.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserLastName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserLastName.Location = New System.Drawing.Point(492, 27)
        Me.txtUserLastName.MaxLength = 25
        Me.txtUserLastName.Name = "txtUserLastName"
        Me.txtUserLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserLastName.Size = New System.Drawing.Size(101, 20)
        Me.txtUserLastName.TabIndex = 1
        '
        'txtUserCity
        '
        Me.txtUserCity.AcceptsReturn = True
        Me.txtUserCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserCity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserCity.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserCity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserCity.Location = New System.Drawing.Point(492, 162)
        Me.txtUserCity.MaxLength = 45
        Me.txtUserCity.Name = "txtUserCity"
        Me.txtUserCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserCity.Size = New System.Drawing.Size(101, 20)
        Me.txtUserCity.TabIndex = 6
        '
        'txtUserState
        '
        Me.txtUserState.AcceptsReturn = True
        Me.txtUserState.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserState.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserState.Location = New System.Drawing.Point(284, 191)
        Me.txtUserState.MaxLength = 50
        Me.txtUserState.Name = "txtUserState"
        Me.txtUserState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserState.Size = New System.Drawing.Size(132, 20)
        Me.txtUserState.TabIndex = 7
        '
        'txtUserCellPh
        '
        Me.txtUserCellPh.AcceptsReturn = True
        Me.txtUserCellPh.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserCellPh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserCellPh.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserCellPh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserCellPh.Location = New System.Drawing.Point(492, 219)
        Me.txtUserCellPh.MaxLength = 15
        Me.txtUserCellPh.Name = "txtUserCellPh"
        Me.txtUserCellPh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserCellPh.Size = New System.Drawing.Size(101, 20)
        Me.txtUserCellPh.TabIndex = 9
        '
        'lblUserDetails
        '
        Me.lblUserDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.lblUserDetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUserDetails.Location = New System.Drawing.Point(-3, 0)
        Me.lblUserDetails.Name = "lblUserDetails"
        Me.lblUserDetails.Size = New System.Drawing.Size(609, 16)
        Me.lblUserDetails.TabIndex = 55
        Me.lblUserDetails.Text = "User Information"
        Me.lblUserDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(0, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 356)
        Me.Label4.TabIndex = 57
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(0, 452)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(608, 1)
        Me.Label3.TabIndex = 56
        '
        'pnlRegNoRequest
        '
        Me.pnlRegNoRequest.BackColor = System.Drawing.SystemColors.Control
        Me.pnlRegNoRequest.CausesValidation = False
        Me.pnlRegNoRequest.Controls.Add(Me.btnCancel)
        Me.pnlRegNoRequest.Controls.Add(Me.txtCompany)
        Me.pnlRegNoRequest.Controls.Add(Me.Label17)
        Me.pnlRegNoRequest.Controls.Add(Me.txtTitle)
        Me.pnlRegNoRequest.Controls.Add(Me.Label16)
        Me.pnlRegNoRequest.Controls.Add(Me.cboBussinessType)
        Me.pnlRegNoRequest.Controls.Add(Me.Label2)
        Me.pnlRegNoRequest.Controls.Add(Me.Panel1)
        Me.pnlRegNoRequest.Controls.Add(Me.Label1)
        Me.pnlRegNoRequest.Controls.Add(Me.cmdSubmitRequest)
        Me.pnlRegNoRequest.Controls.Add(Me.Label3)
        Me.pnlRegNoRequest.Controls.Add(Me.Label4)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserDetails)
        Me.pnlRegNoRequest.Controls.Add(Me.txtUserCellPh)
        Me.pnlRegNoRequest.Controls.Add(Me.txtUserState)
        Me.pnlRegNoRequest.Controls.Add(Me.txtUserCity)
        Me.pnlRegNoRequest.Controls.Add(Me.txtUserLastName)
        Me.pnlRegNoRequest.Controls.Add(Me.txtUserFirstName)
        Me.pnlRegNoRequest.Controls.Add(Me.txtUserFax)
        Me.pnlRegNoRequest.Controls.Add(Me.txtUserPriPhone)
        Me.pnlRegNoRequest.Controls.Add(Me.txtStreet)
        Me.pnlRegNoRequest.Controls.Add(Me.txtUserEmail)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserState)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserFirstName)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserEmail)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserAddressFirst)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserPhone)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserCompany)
        Me.pnlRegNoRequest.Controls.Add(Me.Label8)
        Me.pnlRegNoRequest.Controls.Add(Me.Label14)
        Me.pnlRegNoRequest.Controls.Add(Me.Label11)
        Me.pnlRegNoRequest.Controls.Add(Me.Label6)
        Me.pnlRegNoRequest.Controls.Add(Me.Label13)
        Me.pnlRegNoRequest.Controls.Add(Me.Label12)
        Me.pnlRegNoRequest.Controls.Add(Me.Label10)
        Me.pnlRegNoRequest.Controls.Add(Me.Label9)
        Me.pnlRegNoRequest.Controls.Add(Me.Label7)
        Me.pnlRegNoRequest.Controls.Add(Me.Label15)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserZIP)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserLastName)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserFax)
        Me.pnlRegNoRequest.Controls.Add(Me.lblUserCity)
        Me.pnlRegNoRequest.Controls.Add(Me.Label5)
        Me.pnlRegNoRequest.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlRegNoRequest.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRegNoRequest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlRegNoRequest.Location = New System.Drawing.Point(6, 3)
        Me.pnlRegNoRequest.Name = "pnlRegNoRequest"
        Me.pnlRegNoRequest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlRegNoRequest.Size = New System.Drawing.Size(608, 454)
        Me.pnlRegNoRequest.TabIndex = 18
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCancel.AutoSize = True
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(437, 283)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(71, 28)
        Me.btnCancel.TabIndex = 77
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Click to Cancel this screen")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'txtCompany
        '
        Me.txtCompany.AcceptsReturn = True
        Me.txtCompany.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompany.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompany.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompany.Location = New System.Drawing.Point(284, 130)
        Me.txtCompany.MaxLength = 35
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompany.Size = New System.Drawing.Size(309, 20)
        Me.txtCompany.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(163, 134)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(101, 16)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "Company Name"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTitle
        '
        Me.txtTitle.AcceptsReturn = True
        Me.txtTitle.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitle.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitle.Location = New System.Drawing.Point(284, 55)
        Me.txtTitle.MaxLength = 35
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitle.Size = New System.Drawing.Size(309, 20)
        Me.txtTitle.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(163, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(32, 16)
        Me.Label16.TabIndex = 74
        Me.Label16.Text = "Title"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboBussinessType
        '
        Me.cboBussinessType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBussinessType.FormattingEnabled = True
        Me.cboBussinessType.Items.AddRange(New Object() {"Contractor", "Wholesaler", "End-User", "Retailer"})
        Me.cboBussinessType.Location = New System.Drawing.Point(284, 248)
        Me.cboBussinessType.Name = "cboBussinessType"
        Me.cboBussinessType.Size = New System.Drawing.Size(132, 22)
        Me.cboBussinessType.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(158, 320)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(448, 1)
        Me.Label2.TabIndex = 60
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(157, 436)
        Me.Panel1.TabIndex = 59
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(134, -1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(19, 338)
        Me.PictureBox3.TabIndex = 78
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Navy
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 346)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(157, 87)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(157, 435)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(606, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 462)
        Me.Label1.TabIndex = 58
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(480, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(14, 13)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "*"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(480, 253)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(14, 13)
        Me.Label14.TabIndex = 71
        Me.Label14.Text = "*"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label14.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(480, 167)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(14, 13)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "*"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(161, 329)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(433, 119)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(267, 225)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(14, 13)
        Me.Label13.TabIndex = 70
        Me.Label13.Text = "*"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(267, 196)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(14, 13)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "*"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(267, 165)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(14, 13)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "*"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(267, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(14, 13)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "*"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(267, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(14, 13)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "*"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(267, 253)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(14, 13)
        Me.Label15.TabIndex = 72
        Me.Label15.Text = "*"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(163, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(108, 16)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Type of Business"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'frmUserInformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(618, 460)
        Me.Controls.Add(Me.pnlRegNoRequest)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(8, 443)
        Me.Name = "frmUserInformation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valrerix PerformanceAlert PC Communication Software-Registration (V 1.01.11)"
        Me.pnlRegNoRequest.ResumeLayout(False)
        Me.pnlRegNoRequest.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdSubmitRequest As System.Windows.Forms.Button
    Public WithEvents lblUserCompany As System.Windows.Forms.Label
    Public WithEvents lblUserPhone As System.Windows.Forms.Label
    Public WithEvents lblUserFax As System.Windows.Forms.Label
    Public WithEvents lblUserAddressFirst As System.Windows.Forms.Label
    Public WithEvents lblUserEmail As System.Windows.Forms.Label
    Public WithEvents lblUserFirstName As System.Windows.Forms.Label
    Public WithEvents lblUserLastName As System.Windows.Forms.Label
    Public WithEvents lblUserCity As System.Windows.Forms.Label
    Public WithEvents lblUserState As System.Windows.Forms.Label
    Public WithEvents lblUserZIP As System.Windows.Forms.Label
    Public WithEvents txtUserEmail As System.Windows.Forms.TextBox
    Public WithEvents txtStreet As System.Windows.Forms.TextBox
    Public WithEvents txtUserPriPhone As System.Windows.Forms.TextBox
    Public WithEvents txtUserFax As System.Windows.Forms.TextBox
    Public WithEvents txtUserFirstName As System.Windows.Forms.TextBox
    Public WithEvents txtUserLastName As System.Windows.Forms.TextBox
    Public WithEvents txtUserCity As System.Windows.Forms.TextBox
    Public WithEvents txtUserState As System.Windows.Forms.TextBox
    Public WithEvents txtUserCellPh As System.Windows.Forms.TextBox
    Friend WithEvents lblUserDetails As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents pnlRegNoRequest As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboBussinessType As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents txtTitle As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents txtCompany As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
