Partial Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        rbtnLoggingType.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        rbtnLoggingType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        rbtnLoggingType.Properties.Appearance.Options.UseBackColor = True
        rbtnLoggingType.Properties.Appearance.Options.UseFont = True
        rbtnLoggingType.Properties.Appearance.Options.UseForeColor = True
        rbtnLoggingType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rbtnLoggingType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Auto Logging"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Manual Logging")})
        rbtnLoggingType.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.rbtnLoggingType.Size = New System.Drawing.Size(247, 21)
        Me.rbtnLoggingType.TabIndex = 31
        Me.rbtnLoggingType.Visible = False
        Me.cboDataLogTimeInterval.Location = New System.Drawing.Point(559, 48)
        Me.cboDataLogTimeInterval.Name = "cboDataLogTimeInterval"
        cboDataLogTimeInterval.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboDataLogTimeInterval.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        cboDataLogTimeInterval.Properties.Appearance.Options.UseFont = True
        cboDataLogTimeInterval.Properties.Appearance.Options.UseForeColor = True
        cboDataLogTimeInterval.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboDataLogTimeInterval.Properties.Items.AddRange(New Object() {"2 seconds", "5 seconds", "10 seconds", "20 seconds", "30 seconds", "40 seconds", "50 seconds", "1 minute", "5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes", "30 minutes", "35 minutes", "40 minutes", "45 minutes", "50 minutes", "55 minutes", "60 minutes"})
        cboDataLogTimeInterval.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDataLogTimeInterval.Size = New System.Drawing.Size(87, 20)
        Me.cboDataLogTimeInterval.TabIndex = 30
        Me.cboDataLogTimeInterval.Visible = False
        Me.btnSavetoExcel.Location = New System.Drawing.Point(652, 73)
        Me.btnSavetoExcel.LookAndFeel.SkinName = "McSkin"
        Me.btnSavetoExcel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSavetoExcel.Name = "btnSavetoExcel"
        Me.btnSavetoExcel.Size = New System.Drawing.Size(90, 28)
        Me.btnSavetoExcel.TabIndex = 28
        Me.btnSavetoExcel.Text = "Save"
        Me.btnSavetoExcel.Visible = False
        Me.btnBrowse.Location = New System.Drawing.Point(556, 73)
        Me.btnBrowse.LookAndFeel.SkinName = "McSkin"
        Me.btnBrowse.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 28)
        Me.btnBrowse.TabIndex = 28
        Me.btnBrowse.Text = "Browse"
        Me.txtCurrentPath.Location = New System.Drawing.Point(81, 77)
        Me.txtCurrentPath.Name = "txtCurrentPath"
        txtCurrentPath.Properties.ReadOnly = True
        Me.txtCurrentPath.Size = New System.Drawing.Size(459, 20)
        Me.txtCurrentPath.TabIndex = 27
        Me.lblDatalogTimeInterval.AutoSize = True
        Me.lblDatalogTimeInterval.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDatalogTimeInterval.Location = New System.Drawing.Point(396, 50)
        Me.lblDatalogTimeInterval.Name = "lblDatalogTimeInterval"
        Me.lblDatalogTimeInterval.Size = New System.Drawing.Size(160, 15)
        Me.lblDatalogTimeInterval.TabIndex = 26
        Me.lblDatalogTimeInterval.Text = "Set time interval to log data: "
        Me.lblDatalogTimeInterval.Visible = False
        Label13.AutoSize = True
        Label13.Font = New System.Drawing.Font("Arial", 9.0!)
        Label13.Location = New System.Drawing.Point(42, 79)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(35, 15)
        Label13.TabIndex = 26
        Label13.Text = "Path:"
        Me.chkLoggingEnable.Location = New System.Drawing.Point(43, 25)
        Me.chkLoggingEnable.Name = "chkLoggingEnable"
        chkLoggingEnable.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        chkLoggingEnable.Properties.Appearance.Options.UseFont = True
        Me.chkLoggingEnable.Properties.Caption = "Enable"
        Me.chkLoggingEnable.Size = New System.Drawing.Size(65, 20)
        Me.chkLoggingEnable.TabIndex = 29
        XtratbDeviceInfo.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        XtratbDeviceInfo.Appearance.Header.Options.UseFont = True
        Me.XtratbDeviceInfo.Controls.Add(Me.pnlCtrlDeviceInfo)
        Me.XtratbDeviceInfo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbDeviceInfo.Name = "XtratbDeviceInfo"
        Me.XtratbDeviceInfo.Size = New System.Drawing.Size(846, 769)
        Me.XtratbDeviceInfo.Text = "Device Information"
        pnlCtrlDeviceInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        pnlCtrlDeviceInfo.Appearance.Options.UseBackColor = True
        pnlCtrlDeviceInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlDeviceInfo.Controls.Add(Me.grpExtendedIDParameters)
        Me.pnlCtrlDeviceInfo.Controls.Add(Me.grpDIPSwitchStatus)
        Me.pnlCtrlDeviceInfo.Controls.Add(Me.grpCtrlComAsset)
        Me.pnlCtrlDeviceInfo.Controls.Add(Me.grpModuleInformation)
        Me.pnlCtrlDeviceInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlDeviceInfo.Location = New System.Drawing.Point(0, 0)
        pnlCtrlDeviceInfo.LookAndFeel.SkinName = "Black"
        pnlCtrlDeviceInfo.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlDeviceInfo.Name = "pnlCtrlDeviceInfo"
        Me.pnlCtrlDeviceInfo.Size = New System.Drawing.Size(846, 769)
        Me.pnlCtrlDeviceInfo.TabIndex = 2
        grpExtendedIDParameters.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpExtendedIDParameters.AppearanceCaption.Options.UseFont = True
        Me.grpExtendedIDParameters.Controls.Add(Me.PanelControl9)
        Me.grpExtendedIDParameters.Location = New System.Drawing.Point(12, 480)
        grpExtendedIDParameters.LookAndFeel.SkinName = "London Liquid Sky"
        grpExtendedIDParameters.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpExtendedIDParameters.Name = "grpExtendedIDParameters"
        Me.grpExtendedIDParameters.Size = New System.Drawing.Size(43, 59)
        Me.grpExtendedIDParameters.TabIndex = 1
        Me.grpExtendedIDParameters.Text = "Extended ID Parameters"
        Me.grpExtendedIDParameters.Visible = False
        PanelControl9.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        PanelControl9.Appearance.Options.UseBackColor = True
        PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.txtModuleModelNumber)
        Me.PanelControl9.Controls.Add(Me.txtAssetModelNumber)
        Me.PanelControl9.Controls.Add(Me.lblProductType)
        Me.PanelControl9.Controls.Add(Me.txtAssetSerialNumber)
        Me.PanelControl9.Controls.Add(Me.lblAssetSerialNumber)
        Me.PanelControl9.Controls.Add(Me.lblModuleModelNumber)
        Me.PanelControl9.Controls.Add(Me.txtProductType)
        Me.PanelControl9.Controls.Add(Me.lblAssetModelNumber)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl9.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(39, 35)
        Me.PanelControl9.TabIndex = 0
        Me.txtModuleModelNumber.Location = New System.Drawing.Point(147, 129)
        Me.txtModuleModelNumber.Name = "txtModuleModelNumber"
        txtModuleModelNumber.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtModuleModelNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtModuleModelNumber.Properties.Appearance.Options.UseBackColor = True
        txtModuleModelNumber.Properties.Appearance.Options.UseFont = True
        Me.txtModuleModelNumber.Size = New System.Drawing.Size(231, 20)
        Me.txtModuleModelNumber.TabIndex = 42
        Me.txtAssetModelNumber.Location = New System.Drawing.Point(147, 69)
        Me.txtAssetModelNumber.Name = "txtAssetModelNumber"
        txtAssetModelNumber.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtAssetModelNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtAssetModelNumber.Properties.Appearance.Options.UseBackColor = True
        txtAssetModelNumber.Properties.Appearance.Options.UseFont = True
        Me.txtAssetModelNumber.Size = New System.Drawing.Size(231, 20)
        Me.txtAssetModelNumber.TabIndex = 42
        lblProductType.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblProductType.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblProductType.Location = New System.Drawing.Point(9, 12)
        Me.lblProductType.Name = "lblProductType"
        Me.lblProductType.Size = New System.Drawing.Size(74, 15)
        Me.lblProductType.TabIndex = 37
        Me.lblProductType.Text = "Product Type:"
        Me.txtAssetSerialNumber.Location = New System.Drawing.Point(147, 99)
        Me.txtAssetSerialNumber.Name = "txtAssetSerialNumber"
        txtAssetSerialNumber.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtAssetSerialNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtAssetSerialNumber.Properties.Appearance.Options.UseBackColor = True
        txtAssetSerialNumber.Properties.Appearance.Options.UseFont = True
        Me.txtAssetSerialNumber.Size = New System.Drawing.Size(231, 20)
        Me.txtAssetSerialNumber.TabIndex = 41
        lblAssetSerialNumber.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblAssetSerialNumber.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblAssetSerialNumber.Location = New System.Drawing.Point(9, 102)
        Me.lblAssetSerialNumber.Name = "lblAssetSerialNumber"
        Me.lblAssetSerialNumber.Size = New System.Drawing.Size(117, 15)
        Me.lblAssetSerialNumber.TabIndex = 38
        Me.lblAssetSerialNumber.Text = "Asset Serial Number:"
        lblModuleModelNumber.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblModuleModelNumber.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblModuleModelNumber.Location = New System.Drawing.Point(9, 132)
        Me.lblModuleModelNumber.Name = "lblModuleModelNumber"
        Me.lblModuleModelNumber.Size = New System.Drawing.Size(127, 15)
        Me.lblModuleModelNumber.TabIndex = 39
        Me.lblModuleModelNumber.Text = "Module Model Number:"
        Me.txtProductType.Location = New System.Drawing.Point(147, 9)
        Me.txtProductType.Name = "txtProductType"
        txtProductType.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtProductType.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtProductType.Properties.Appearance.Options.UseBackColor = True
        txtProductType.Properties.Appearance.Options.UseFont = True
        Me.txtProductType.Size = New System.Drawing.Size(231, 20)
        Me.txtProductType.TabIndex = 40
        lblAssetModelNumber.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblAssetModelNumber.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblAssetModelNumber.Location = New System.Drawing.Point(9, 72)
        Me.lblAssetModelNumber.Name = "lblAssetModelNumber"
        Me.lblAssetModelNumber.Size = New System.Drawing.Size(118, 15)
        Me.lblAssetModelNumber.TabIndex = 39
        Me.lblAssetModelNumber.Text = "Asset Model Number:"
        grpDIPSwitchStatus.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpDIPSwitchStatus.AppearanceCaption.Options.UseFont = True
        Me.grpDIPSwitchStatus.Controls.Add(Me.PanelControl18)
        Me.grpDIPSwitchStatus.Location = New System.Drawing.Point(424, 213)
        grpDIPSwitchStatus.LookAndFeel.SkinName = "London Liquid Sky"
        grpDIPSwitchStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpDIPSwitchStatus.Name = "grpDIPSwitchStatus"
        Me.grpDIPSwitchStatus.Size = New System.Drawing.Size(287, 208)
        Me.grpDIPSwitchStatus.TabIndex = 1
        Me.grpDIPSwitchStatus.Text = "DIP Switch Status"
        PanelControl18.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        PanelControl18.Appearance.Options.UseBackColor = True
        PanelControl18.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl18.Controls.Add(Me.txtNTCProtection)
        Me.PanelControl18.Controls.Add(Me.txtParity)
        Me.PanelControl18.Controls.Add(Me.txtShortCycleWarningOrLockout)
        Me.PanelControl18.Controls.Add(Me.txtBaudRate)
        Me.PanelControl18.Controls.Add(Me.txtNetwork)
        Me.PanelControl18.Controls.Add(Me.txtSlaveAddress)
        Me.PanelControl18.Controls.Add(Me.lblNTCProtection)
        Me.PanelControl18.Controls.Add(Me.lblParity)
        Me.PanelControl18.Controls.Add(Me.lblShortCycleWarningOrLockout)
        Me.PanelControl18.Controls.Add(Me.lblBaudRate)
        Me.PanelControl18.Controls.Add(Me.lblNetwork)
        Me.PanelControl18.Controls.Add(Me.lblSlaveAddress)
        Me.PanelControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl18.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl18.Name = "PanelControl18"
        Me.PanelControl18.Size = New System.Drawing.Size(283, 184)
        Me.PanelControl18.TabIndex = 0
        Me.txtNTCProtection.Location = New System.Drawing.Point(176, 155)
        Me.txtNTCProtection.Name = "txtNTCProtection"
        txtNTCProtection.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtNTCProtection.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtNTCProtection.Properties.Appearance.Options.UseBackColor = True
        txtNTCProtection.Properties.Appearance.Options.UseFont = True
        Me.txtNTCProtection.Size = New System.Drawing.Size(98, 20)
        Me.txtNTCProtection.TabIndex = 36
        Me.txtParity.Location = New System.Drawing.Point(176, 65)
        Me.txtParity.Name = "txtParity"
        txtParity.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtParity.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtParity.Properties.Appearance.Options.UseBackColor = True
        txtParity.Properties.Appearance.Options.UseFont = True
        Me.txtParity.Size = New System.Drawing.Size(98, 20)
        Me.txtParity.TabIndex = 36
        Me.txtShortCycleWarningOrLockout.Location = New System.Drawing.Point(176, 125)
        Me.txtShortCycleWarningOrLockout.Name = "txtShortCycleWarningOrLockout"
        txtShortCycleWarningOrLockout.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtShortCycleWarningOrLockout.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtShortCycleWarningOrLockout.Properties.Appearance.Options.UseBackColor = True
        txtShortCycleWarningOrLockout.Properties.Appearance.Options.UseFont = True
        Me.txtShortCycleWarningOrLockout.Size = New System.Drawing.Size(98, 20)
        Me.txtShortCycleWarningOrLockout.TabIndex = 35
        Me.txtBaudRate.Location = New System.Drawing.Point(176, 35)
        Me.txtBaudRate.Name = "txtBaudRate"
        txtBaudRate.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtBaudRate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtBaudRate.Properties.Appearance.Options.UseBackColor = True
        txtBaudRate.Properties.Appearance.Options.UseFont = True
        Me.txtBaudRate.Size = New System.Drawing.Size(98, 20)
        Me.txtBaudRate.TabIndex = 35
        Me.txtNetwork.Location = New System.Drawing.Point(176, 95)
        Me.txtNetwork.Name = "txtNetwork"
        txtNetwork.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtNetwork.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtNetwork.Properties.Appearance.Options.UseBackColor = True
        txtNetwork.Properties.Appearance.Options.UseFont = True
        Me.txtNetwork.Size = New System.Drawing.Size(98, 20)
        Me.txtNetwork.TabIndex = 34
        Me.txtSlaveAddress.Location = New System.Drawing.Point(176, 5)
        Me.txtSlaveAddress.Name = "txtSlaveAddress"
        txtSlaveAddress.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        txtSlaveAddress.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtSlaveAddress.Properties.Appearance.Options.UseBackColor = True
        txtSlaveAddress.Properties.Appearance.Options.UseFont = True
        Me.txtSlaveAddress.Size = New System.Drawing.Size(98, 20)
        Me.txtSlaveAddress.TabIndex = 34
        lblNTCProtection.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblNTCProtection.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblNTCProtection.Location = New System.Drawing.Point(9, 158)
        Me.lblNTCProtection.Name = "lblNTCProtection"
        Me.lblNTCProtection.Size = New System.Drawing.Size(86, 15)
        Me.lblNTCProtection.TabIndex = 33
        Me.lblNTCProtection.Text = "NTC Protection:"
        lblParity.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblParity.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblParity.Location = New System.Drawing.Point(9, 68)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(33, 15)
        Me.lblParity.TabIndex = 33
        Me.lblParity.Text = "Parity:"
        lblShortCycleWarningOrLockout.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblShortCycleWarningOrLockout.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblShortCycleWarningOrLockout.Location = New System.Drawing.Point(9, 128)
        Me.lblShortCycleWarningOrLockout.Name = "lblShortCycleWarningOrLockout"
        Me.lblShortCycleWarningOrLockout.Size = New System.Drawing.Size(160, 15)
        Me.lblShortCycleWarningOrLockout.TabIndex = 32
        Me.lblShortCycleWarningOrLockout.Text = "Short Cycle Warning/Lockout:"
        lblBaudRate.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblBaudRate.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblBaudRate.Location = New System.Drawing.Point(9, 38)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(61, 15)
        Me.lblBaudRate.TabIndex = 32
        Me.lblBaudRate.Text = "Baud Rate:"
        lblNetwork.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblNetwork.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblNetwork.Location = New System.Drawing.Point(9, 98)
        Me.lblNetwork.Name = "lblNetwork"
        Me.lblNetwork.Size = New System.Drawing.Size(48, 15)
        Me.lblNetwork.TabIndex = 31
        Me.lblNetwork.Text = "Network:"
        lblSlaveAddress.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSlaveAddress.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblSlaveAddress.Location = New System.Drawing.Point(9, 8)
        Me.lblSlaveAddress.Name = "lblSlaveAddress"
        Me.lblSlaveAddress.Size = New System.Drawing.Size(82, 15)
        Me.lblSlaveAddress.TabIndex = 31
        Me.lblSlaveAddress.Text = "Slave Address:"
        grpCtrlComAsset.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        grpCtrlComAsset.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlComAsset.Controls.Add(Me.PanelControl10)
        Me.grpCtrlComAsset.Location = New System.Drawing.Point(12, 12)
        grpCtrlComAsset.LookAndFeel.SkinName = "London Liquid Sky"
        grpCtrlComAsset.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlComAsset.Name = "grpCtrlComAsset"
        Me.grpCtrlComAsset.Size = New System.Drawing.Size(699, 195)
        Me.grpCtrlComAsset.TabIndex = 0
        Me.grpCtrlComAsset.Text = "Compressor Information"
        PanelControl10.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        PanelControl10.Appearance.Options.UseBackColor = True
        PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl10.Controls.Add(Me.lblRefrigerantCode)
        Me.PanelControl10.Controls.Add(Me.chkEditCompressorInformation)
        Me.PanelControl10.Controls.Add(Me.lblTemperatureCode)
        Me.PanelControl10.Controls.Add(Me.txtRefrigerantCode)
        Me.PanelControl10.Controls.Add(Me.lblApplicationCode)
        Me.PanelControl10.Controls.Add(Me.txtTemperatureCode)
        Me.PanelControl10.Controls.Add(Me.txtApplicationCode)
        Me.PanelControl10.Controls.Add(Me.txtCommunicationSettings)
        Me.PanelControl10.Controls.Add(Me.txtFirmwareVersion)
        Me.PanelControl10.Controls.Add(Me.lblFirmwareVersion)
        Me.PanelControl10.Controls.Add(Me.lblCommunicationSettings)
        Me.PanelControl10.Controls.Add(Me.lblCustomerLocation)
        Me.PanelControl10.Controls.Add(Me.btnAssetInfoConfig)
        Me.PanelControl10.Controls.Add(Me.lblCustomerName)
        Me.PanelControl10.Controls.Add(Me.txtCustomerLocation)
        Me.PanelControl10.Controls.Add(Me.lblCustomerID)
        Me.PanelControl10.Controls.Add(Me.lblCompressorModelNo)
        Me.PanelControl10.Controls.Add(Me.lblCompressorSerialNumber)
        Me.PanelControl10.Controls.Add(Me.txtCustomerName)
        Me.PanelControl10.Controls.Add(Me.txtCustomerID)
        Me.PanelControl10.Controls.Add(Me.txtCompressorSerialNumber)
        Me.PanelControl10.Controls.Add(Me.txtCompressorModelNo)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl10.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(695, 171)
        Me.PanelControl10.TabIndex = 0
        lblRefrigerantCode.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        lblRefrigerantCode.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblRefrigerantCode.Location = New System.Drawing.Point(12, 133)
        Me.lblRefrigerantCode.Name = "lblRefrigerantCode"
        Me.lblRefrigerantCode.Size = New System.Drawing.Size(97, 15)
        Me.lblRefrigerantCode.TabIndex = 52
        Me.lblRefrigerantCode.Text = "Refrigerant Code:"
        Me.chkEditCompressorInformation.Location = New System.Drawing.Point(3, 7)
        Me.chkEditCompressorInformation.Name = "chkEditCompressorInformation"
        chkEditCompressorInformation.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        chkEditCompressorInformation.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        chkEditCompressorInformation.Properties.Appearance.Options.UseFont = True
        chkEditCompressorInformation.Properties.Appearance.Options.UseForeColor = True
        Me.chkEditCompressorInformation.Properties.Caption = "Edit Compressor Information"
        Me.chkEditCompressorInformation.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style2
        Me.chkEditCompressorInformation.Size = New System.Drawing.Size(225, 22)
        Me.chkEditCompressorInformation.TabIndex = 1
        lblTemperatureCode.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        lblTemperatureCode.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblTemperatureCode.Location = New System.Drawing.Point(12, 173)
        Me.lblTemperatureCode.Name = "lblTemperatureCode"
        Me.lblTemperatureCode.Size = New System.Drawing.Size(107, 15)
        Me.lblTemperatureCode.TabIndex = 53
        Me.lblTemperatureCode.Text = "Temperature Code:"
        Me.lblTemperatureCode.Visible = False
        Me.txtRefrigerantCode.EditValue = ""
        Me.txtRefrigerantCode.Location = New System.Drawing.Point(133, 130)
        Me.txtRefrigerantCode.Name = "txtRefrigerantCode"
        txtRefrigerantCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        txtRefrigerantCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtRefrigerantCode.Properties.Appearance.Options.UseBackColor = True
        txtRefrigerantCode.Properties.Appearance.Options.UseFont = True
        txtRefrigerantCode.Properties.MaxLength = 6
        txtRefrigerantCode.Properties.ReadOnly = True
        Me.txtRefrigerantCode.Size = New System.Drawing.Size(172, 20)
        Me.txtRefrigerantCode.TabIndex = 6
        lblApplicationCode.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        lblApplicationCode.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblApplicationCode.Location = New System.Drawing.Point(12, 103)
        Me.lblApplicationCode.Name = "lblApplicationCode"
        Me.lblApplicationCode.Size = New System.Drawing.Size(96, 15)
        Me.lblApplicationCode.TabIndex = 54
        Me.lblApplicationCode.Text = "Application Code:"
        Me.txtTemperatureCode.EditValue = ""
        Me.txtTemperatureCode.Location = New System.Drawing.Point(133, 170)
        Me.txtTemperatureCode.Name = "txtTemperatureCode"
        txtTemperatureCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        txtTemperatureCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtTemperatureCode.Properties.Appearance.Options.UseBackColor = True
        txtTemperatureCode.Properties.Appearance.Options.UseFont = True
        txtTemperatureCode.Properties.MaxLength = 3
        txtTemperatureCode.Properties.ReadOnly = True
        Me.txtTemperatureCode.Size = New System.Drawing.Size(172, 20)
        Me.txtTemperatureCode.TabIndex = 5
        Me.txtTemperatureCode.Visible = False
        Me.txtApplicationCode.EditValue = ""
        Me.txtApplicationCode.Location = New System.Drawing.Point(133, 100)
        Me.txtApplicationCode.Name = "txtApplicationCode"
        txtApplicationCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        txtApplicationCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtApplicationCode.Properties.Appearance.Options.UseBackColor = True
        txtApplicationCode.Properties.Appearance.Options.UseFont = True
        txtApplicationCode.Properties.MaxLength = 2
        txtApplicationCode.Properties.ReadOnly = True
        Me.txtApplicationCode.Size = New System.Drawing.Size(172, 20)
        Me.txtApplicationCode.TabIndex = 4
        Me.txtCommunicationSettings.Location = New System.Drawing.Point(12, 369)
        Me.txtCommunicationSettings.Name = "txtCommunicationSettings"
        txtCommunicationSettings.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        txtCommunicationSettings.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtCommunicationSettings.Properties.Appearance.Options.UseBackColor = True
        txtCommunicationSettings.Properties.Appearance.Options.UseFont = True
        txtCommunicationSettings.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        txtCommunicationSettings.Properties.AppearanceReadOnly.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        txtCommunicationSettings.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        txtCommunicationSettings.Properties.ReadOnly = True
        txtCommunicationSettings.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtCommunicationSettings.Size = New System.Drawing.Size(292, 21)
        Me.txtCommunicationSettings.TabIndex = 11
        Me.txtCommunicationSettings.Visible = False
        Me.txtFirmwareVersion.Location = New System.Drawing.Point(132, 315)
        Me.txtFirmwareVersion.Name = "txtFirmwareVersion"
        txtFirmwareVersion.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        txtFirmwareVersion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtFirmwareVersion.Properties.Appearance.Options.UseBackColor = True
        txtFirmwareVersion.Properties.Appearance.Options.UseFont = True
        txtFirmwareVersion.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        txtFirmwareVersion.Properties.ReadOnly = True
        Me.txtFirmwareVersion.Size = New System.Drawing.Size(172, 20)
        Me.txtFirmwareVersion.TabIndex = 10
        Me.txtFirmwareVersion.Visible = False
        lblFirmwareVersion.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblFirmwareVersion.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblFirmwareVersion.Location = New System.Drawing.Point(12, 318)
        Me.lblFirmwareVersion.Name = "lblFirmwareVersion"
        Me.lblFirmwareVersion.Size = New System.Drawing.Size(100, 15)
        Me.lblFirmwareVersion.TabIndex = 46
        Me.lblFirmwareVersion.Text = "Firmware Version:"
        Me.lblFirmwareVersion.Visible = False
        lblCommunicationSettings.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        lblCommunicationSettings.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCommunicationSettings.Location = New System.Drawing.Point(12, 348)
        Me.lblCommunicationSettings.Name = "lblCommunicationSettings"
        Me.lblCommunicationSettings.Size = New System.Drawing.Size(139, 15)
        Me.lblCommunicationSettings.TabIndex = 45
        Me.lblCommunicationSettings.Text = "Communication Settings:"
        Me.lblCommunicationSettings.Visible = False
        lblCustomerLocation.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        lblCustomerLocation.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCustomerLocation.Location = New System.Drawing.Point(333, 103)
        Me.lblCustomerLocation.Name = "lblCustomerLocation"
        Me.lblCustomerLocation.Size = New System.Drawing.Size(108, 15)
        Me.lblCustomerLocation.TabIndex = 34
        Me.lblCustomerLocation.Text = "Customer Location:"
        Me.btnAssetInfoConfig.Enabled = False
        Me.btnAssetInfoConfig.Location = New System.Drawing.Point(500, 133)
        Me.btnAssetInfoConfig.LookAndFeel.SkinName = "McSkin"
        Me.btnAssetInfoConfig.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnAssetInfoConfig.Name = "btnAssetInfoConfig"
        Me.btnAssetInfoConfig.Size = New System.Drawing.Size(126, 28)
        Me.btnAssetInfoConfig.TabIndex = 12
        Me.btnAssetInfoConfig.Text = "Write To Module"
        lblCustomerName.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        lblCustomerName.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCustomerName.Location = New System.Drawing.Point(333, 73)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(95, 15)
        Me.lblCustomerName.TabIndex = 35
        Me.lblCustomerName.Text = "Customer Name:"
        Me.txtCustomerLocation.EditValue = ""
        Me.txtCustomerLocation.Location = New System.Drawing.Point(454, 100)
        Me.txtCustomerLocation.Name = "txtCustomerLocation"
        txtCustomerLocation.Properties.Appearance.BackColor = System.Drawing.Color.White
        txtCustomerLocation.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        txtCustomerLocation.Properties.Appearance.Options.UseBackColor = True
    End Sub
End Class
