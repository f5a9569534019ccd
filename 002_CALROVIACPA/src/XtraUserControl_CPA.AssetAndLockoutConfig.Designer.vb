Partial Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.lblMinONTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblMinONTime.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblMinONTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMinONTime.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblMinONTime.Location = New System.Drawing.Point(19, 170)
        Me.lblMinONTime.Name = "lblMinONTime"
        Me.lblMinONTime.Size = New System.Drawing.Size(214, 27)
        Me.lblMinONTime.TabIndex = 41
        Me.lblMinONTime.Text = "Minimum ON Time (0.1 to 15 Minutes)"
        '
        'grpCtrlComAsset
        '
        Me.grpCtrlComAsset.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlComAsset.Appearance.Options.UseFont = True
        Me.grpCtrlComAsset.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlComAsset.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlComAsset.Controls.Add(Me.PanelControl6)
        Me.grpCtrlComAsset.Location = New System.Drawing.Point(6, 3)
        Me.grpCtrlComAsset.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlComAsset.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlComAsset.Name = "grpCtrlComAsset"
        Me.grpCtrlComAsset.Size = New System.Drawing.Size(316, 263)
        Me.grpCtrlComAsset.TabIndex = 0
        Me.grpCtrlComAsset.Text = "Asset  Information"
        '
        'PanelControl6
        '
        Me.PanelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl6.Appearance.Options.UseBackColor = True
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.lblDateFormat)
        Me.PanelControl6.Controls.Add(Me.txtFirmwareVer)
        Me.PanelControl6.Controls.Add(Me.LabelControl41)
        Me.PanelControl6.Controls.Add(Me.txtCommSettings)
        Me.PanelControl6.Controls.Add(Me.LabelControl43)
        Me.PanelControl6.Controls.Add(Me.btnWriteLockOutEnable)
        Me.PanelControl6.Controls.Add(Me.lblDateofModuleInstallation)
        Me.PanelControl6.Controls.Add(Me.LabelControl7)
        Me.PanelControl6.Controls.Add(Me.LabelControl6)
        Me.PanelControl6.Controls.Add(Me.txtCompressorSerialNumber)
        Me.PanelControl6.Controls.Add(Me.txtCompressorModelNo)
        Me.PanelControl6.Controls.Add(Me.txtYYYY)
        Me.PanelControl6.Controls.Add(Me.txtMM)
        Me.PanelControl6.Controls.Add(Me.lblIdentificationNumber)
        Me.PanelControl6.Controls.Add(Me.txtDD)
        Me.PanelControl6.Controls.Add(Me.txtIdentificationNo)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl6.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(312, 239)
        Me.PanelControl6.TabIndex = 0
        '
        'lblDateFormat
        '
        Me.lblDateFormat.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDateFormat.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDateFormat.Location = New System.Drawing.Point(11, 112)
        Me.lblDateFormat.Name = "lblDateFormat"
        Me.lblDateFormat.Size = New System.Drawing.Size(109, 15)
        Me.lblDateFormat.TabIndex = 52
        Me.lblDateFormat.Text = "(MM)   (DD)    (YYYY)"
        '
        'txtFirmwareVer
        '
        Me.txtFirmwareVer.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtFirmwareVer.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtFirmwareVer.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtFirmwareVer.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFirmwareVer.AutoEllipsis = True
        Me.txtFirmwareVer.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtFirmwareVer.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtFirmwareVer.Location = New System.Drawing.Point(174, 136)
        Me.txtFirmwareVer.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtFirmwareVer.Name = "txtFirmwareVer"
        Me.txtFirmwareVer.Size = New System.Drawing.Size(129, 20)
        Me.txtFirmwareVer.TabIndex = 47
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl41.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl41.Location = New System.Drawing.Point(10, 139)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl41.TabIndex = 45
        Me.LabelControl41.Text = "Firmware Version:"
        '
        'txtCommSettings
        '
        Me.txtCommSettings.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCommSettings.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCommSettings.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCommSettings.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCommSettings.AutoEllipsis = True
        Me.txtCommSettings.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCommSettings.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCommSettings.Location = New System.Drawing.Point(11, 177)
        Me.txtCommSettings.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtCommSettings.Name = "txtCommSettings"
        Me.txtCommSettings.Size = New System.Drawing.Size(292, 20)
        Me.txtCommSettings.TabIndex = 46
        '
        'LabelControl43
        '
        Me.LabelControl43.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl43.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl43.Location = New System.Drawing.Point(10, 162)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(139, 15)
        Me.LabelControl43.TabIndex = 44
        Me.LabelControl43.Text = "Communication Settings:"
        '
        'btnWriteLockOutEnable
        '
        Me.btnWriteLockOutEnable.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnWriteLockOutEnable.Appearance.Options.UseFont = True
        Me.btnWriteLockOutEnable.Location = New System.Drawing.Point(177, 204)
        Me.btnWriteLockOutEnable.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteLockOutEnable.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteLockOutEnable.Name = "btnWriteLockOutEnable"
        Me.btnWriteLockOutEnable.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteLockOutEnable.TabIndex = 5
        Me.btnWriteLockOutEnable.Text = "Write To Module"
        Me.btnWriteLockOutEnable.ToolTip = "Write Asset Information"
        '
        'lblDateofModuleInstallation
        '
        Me.lblDateofModuleInstallation.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDateofModuleInstallation.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDateofModuleInstallation.Location = New System.Drawing.Point(11, 99)
        Me.lblDateofModuleInstallation.Name = "lblDateofModuleInstallation"
        Me.lblDateofModuleInstallation.Size = New System.Drawing.Size(145, 15)
        Me.lblDateofModuleInstallation.TabIndex = 42
        Me.lblDateofModuleInstallation.Text = "Date of Module Installation"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl7.Location = New System.Drawing.Point(11, 44)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(156, 15)
        Me.LabelControl7.TabIndex = 40
        Me.LabelControl7.Text = "Compressor Serial Number:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl6.Location = New System.Drawing.Point(11, 14)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(157, 15)
        Me.LabelControl6.TabIndex = 39
        Me.LabelControl6.Text = "Compressor Model Number:"
        '
        'txtCompressorSerialNumber
        '
        Me.txtCompressorSerialNumber.Location = New System.Drawing.Point(174, 42)
        Me.txtCompressorSerialNumber.Name = "txtCompressorSerialNumber"
        Me.txtCompressorSerialNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCompressorSerialNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompressorSerialNumber.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCompressorSerialNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtCompressorSerialNumber.Properties.Appearance.Options.UseFont = True
        Me.txtCompressorSerialNumber.Properties.Appearance.Options.UseForeColor = True
        Me.txtCompressorSerialNumber.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCompressorSerialNumber.Properties.MaxLength = 10
        Me.txtCompressorSerialNumber.Size = New System.Drawing.Size(128, 20)
        Me.txtCompressorSerialNumber.TabIndex = 2
        '
        'txtCompressorModelNo
        '
        Me.txtCompressorModelNo.Location = New System.Drawing.Point(174, 11)
        Me.txtCompressorModelNo.Name = "txtCompressorModelNo"
        Me.txtCompressorModelNo.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCompressorModelNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompressorModelNo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCompressorModelNo.Properties.Appearance.Options.UseBackColor = True
        Me.txtCompressorModelNo.Properties.Appearance.Options.UseFont = True
        Me.txtCompressorModelNo.Properties.Appearance.Options.UseForeColor = True
        Me.txtCompressorModelNo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCompressorModelNo.Properties.MaxLength = 17
        Me.txtCompressorModelNo.Size = New System.Drawing.Size(128, 20)
        Me.txtCompressorModelNo.TabIndex = 1
        '
        'txtYYYY
        '
        Me.txtYYYY.Location = New System.Drawing.Point(255, 104)
        Me.txtYYYY.Name = "txtYYYY"
        Me.txtYYYY.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtYYYY.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYYYY.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtYYYY.Properties.Appearance.Options.UseBackColor = True
        Me.txtYYYY.Properties.Appearance.Options.UseFont = True
        Me.txtYYYY.Properties.Appearance.Options.UseForeColor = True
        Me.txtYYYY.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtYYYY.Properties.MaxLength = 4
        Me.txtYYYY.Size = New System.Drawing.Size(47, 20)
        Me.txtYYYY.TabIndex = 6
        '
        'txtMM
        '
        Me.txtMM.Location = New System.Drawing.Point(176, 104)
        Me.txtMM.Name = "txtMM"
        Me.txtMM.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMM.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMM.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtMM.Properties.Appearance.Options.UseBackColor = True
        Me.txtMM.Properties.Appearance.Options.UseFont = True
        Me.txtMM.Properties.Appearance.Options.UseForeColor = True
        Me.txtMM.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtMM.Properties.MaxLength = 2
        Me.txtMM.Size = New System.Drawing.Size(32, 20)
        Me.txtMM.TabIndex = 4
        '
        'lblIdentificationNumber
        '
        Me.lblIdentificationNumber.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblIdentificationNumber.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblIdentificationNumber.Location = New System.Drawing.Point(11, 74)
        Me.lblIdentificationNumber.Name = "lblIdentificationNumber"
        Me.lblIdentificationNumber.Size = New System.Drawing.Size(120, 15)
        Me.lblIdentificationNumber.TabIndex = 53
        Me.lblIdentificationNumber.Text = "Identification Number:"
        '
        'txtDD
        '
        Me.txtDD.Location = New System.Drawing.Point(214, 104)
        Me.txtDD.Name = "txtDD"
        Me.txtDD.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDD.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDD.Properties.Appearance.Options.UseBackColor = True
        Me.txtDD.Properties.Appearance.Options.UseFont = True
        Me.txtDD.Properties.Appearance.Options.UseForeColor = True
        Me.txtDD.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDD.Properties.MaxLength = 2
        Me.txtDD.Size = New System.Drawing.Size(32, 20)
        Me.txtDD.TabIndex = 5
        '
        'txtIdentificationNo
        '
        Me.txtIdentificationNo.Location = New System.Drawing.Point(174, 73)
        Me.txtIdentificationNo.Name = "txtIdentificationNo"
        Me.txtIdentificationNo.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtIdentificationNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdentificationNo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtIdentificationNo.Properties.Appearance.Options.UseBackColor = True
        Me.txtIdentificationNo.Properties.Appearance.Options.UseFont = True
        Me.txtIdentificationNo.Properties.Appearance.Options.UseForeColor = True
        Me.txtIdentificationNo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtIdentificationNo.Properties.MaxLength = 3
        Me.txtIdentificationNo.Size = New System.Drawing.Size(128, 20)
        Me.txtIdentificationNo.TabIndex = 3
        '
        'btnWriteConfig
        '
        Me.btnWriteConfig.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnWriteConfig.Appearance.Options.UseFont = True
        Me.btnWriteConfig.Location = New System.Drawing.Point(525, 474)
        Me.btnWriteConfig.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteConfig.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteConfig.Name = "btnWriteConfig"
        Me.btnWriteConfig.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteConfig.TabIndex = 22
        Me.btnWriteConfig.Text = "Write To Module"
        Me.btnWriteConfig.ToolTip = "Write Module  and Lockout Configuration"
        '
        'grpCtrlLockOutForCPA
        '
        Me.grpCtrlLockOutForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlLockOutForCPA.Appearance.Options.UseFont = True
        Me.grpCtrlLockOutForCPA.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlLockOutForCPA.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlLockOutForCPA.AppearanceCaption.Options.UseTextOptions = True
        Me.grpCtrlLockOutForCPA.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grpCtrlLockOutForCPA.Controls.Add(Me.PanelControl1)
        Me.grpCtrlLockOutForCPA.Location = New System.Drawing.Point(6, 272)
        Me.grpCtrlLockOutForCPA.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlLockOutForCPA.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlLockOutForCPA.Name = "grpCtrlLockOutForCPA"
        Me.grpCtrlLockOutForCPA.Size = New System.Drawing.Size(662, 196)
        Me.grpCtrlLockOutForCPA.TabIndex = 51
        Me.grpCtrlLockOutForCPA.Text = "Lockout Configuration"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.lblSystemTripRangeForCPA)
        Me.PanelControl1.Controls.Add(Me.lblReversePhaseForCPA)
        Me.PanelControl1.Controls.Add(Me.txtReversePhaseForCPA)
        Me.PanelControl1.Controls.Add(Me.txtSystemTripForCPA)
        Me.PanelControl1.Controls.Add(Me.chkReversePhaseForCPA)
        Me.PanelControl1.Controls.Add(Me.lblSystemTripForCPA)
        Me.PanelControl1.Controls.Add(Me.lblReversePhaseRangeForCPA)
        Me.PanelControl1.Controls.Add(Me.chkSystemTrpForCPA)
        Me.PanelControl1.Controls.Add(Me.LabelControl38)
        Me.PanelControl1.Controls.Add(Me.LabelControl39)
        Me.PanelControl1.Controls.Add(Me.lblLockOutonLockRotorForCPA)
        Me.PanelControl1.Controls.Add(Me.lblMissingPhaseForCPA)
        Me.PanelControl1.Controls.Add(Me.lblLockedRotorRangeForCPA)
        Me.PanelControl1.Controls.Add(Me.lblMissingPhaseRangeForCPA)
        Me.PanelControl1.Controls.Add(Me.lblHighDischargeTemperatureRangeForCPA)
        Me.PanelControl1.Controls.Add(Me.lblHighDischargeLineTemperatureForCPA)
        Me.PanelControl1.Controls.Add(Me.chkLockOutonLockRotorForCPA)
        Me.PanelControl1.Controls.Add(Me.chkMissingPhaseForCPA)
        Me.PanelControl1.Controls.Add(Me.txtMissingPhaseForCPA)
        Me.PanelControl1.Controls.Add(Me.txtHighDischargeLineTemperatureForCPA)
        Me.PanelControl1.Controls.Add(Me.chkHighDischargeLineTemperatureForCPA)
        Me.PanelControl1.Controls.Add(Me.txtLockOutonLockRotorForCPA)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(658, 172)
        Me.PanelControl1.TabIndex = 0
        '
        'lblSystemTripRangeForCPA
        '
        Me.lblSystemTripRangeForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblSystemTripRangeForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblSystemTripRangeForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblSystemTripRangeForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblSystemTripRangeForCPA.Location = New System.Drawing.Point(583, 59)
        Me.lblSystemTripRangeForCPA.Name = "lblSystemTripRangeForCPA"
        Me.lblSystemTripRangeForCPA.Size = New System.Drawing.Size(48, 15)
        Me.lblSystemTripRangeForCPA.TabIndex = 65
        Me.lblSystemTripRangeForCPA.Text = " (2 to 10)"
        '
        'lblReversePhaseForCPA
        '
        Me.lblReversePhaseForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblReversePhaseForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblReversePhaseForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblReversePhaseForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblReversePhaseForCPA.Location = New System.Drawing.Point(65, 150)
        Me.lblReversePhaseForCPA.Name = "lblReversePhaseForCPA"
        Me.lblReversePhaseForCPA.Size = New System.Drawing.Size(88, 15)
        Me.lblReversePhaseForCPA.TabIndex = 58
        Me.lblReversePhaseForCPA.Text = "Reverse Phase:"
        Me.lblReversePhaseForCPA.Visible = False
        '
        'txtReversePhaseForCPA
        '
        Me.txtReversePhaseForCPA.Location = New System.Drawing.Point(474, 147)
        Me.txtReversePhaseForCPA.Name = "txtReversePhaseForCPA"
        Me.txtReversePhaseForCPA.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtReversePhaseForCPA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtReversePhaseForCPA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtReversePhaseForCPA.Properties.Appearance.Options.UseBackColor = True
        Me.txtReversePhaseForCPA.Properties.Appearance.Options.UseFont = True
        Me.txtReversePhaseForCPA.Properties.Appearance.Options.UseForeColor = True
        Me.txtReversePhaseForCPA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtReversePhaseForCPA.Properties.MaxLength = 2
        Me.txtReversePhaseForCPA.Properties.ReadOnly = True
        Me.txtReversePhaseForCPA.Size = New System.Drawing.Size(102, 20)
        Me.txtReversePhaseForCPA.TabIndex = 19
        Me.txtReversePhaseForCPA.TabStop = False
        Me.txtReversePhaseForCPA.Visible = False
        '
        'txtSystemTripForCPA
        '
        Me.txtSystemTripForCPA.Location = New System.Drawing.Point(475, 58)
        Me.txtSystemTripForCPA.Name = "txtSystemTripForCPA"
        Me.txtSystemTripForCPA.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSystemTripForCPA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSystemTripForCPA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSystemTripForCPA.Properties.Appearance.Options.UseBackColor = True
        Me.txtSystemTripForCPA.Properties.Appearance.Options.UseFont = True
        Me.txtSystemTripForCPA.Properties.Appearance.Options.UseForeColor = True
        Me.txtSystemTripForCPA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtSystemTripForCPA.Properties.MaxLength = 2
        Me.txtSystemTripForCPA.Size = New System.Drawing.Size(102, 20)
        Me.txtSystemTripForCPA.TabIndex = 15
        '
        'chkReversePhaseForCPA
        '
        Me.chkReversePhaseForCPA.Location = New System.Drawing.Point(325, 147)
        Me.chkReversePhaseForCPA.Name = "chkReversePhaseForCPA"
        Me.chkReversePhaseForCPA.Properties.Caption = ""
        Me.chkReversePhaseForCPA.Size = New System.Drawing.Size(19, 19)
        Me.chkReversePhaseForCPA.TabIndex = 18
        Me.chkReversePhaseForCPA.TabStop = False
        Me.chkReversePhaseForCPA.Visible = False
        '
        'lblSystemTripForCPA
        '
        Me.lblSystemTripForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblSystemTripForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblSystemTripForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblSystemTripForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblSystemTripForCPA.Location = New System.Drawing.Point(65, 60)
        Me.lblSystemTripForCPA.Name = "lblSystemTripForCPA"
        Me.lblSystemTripForCPA.Size = New System.Drawing.Size(68, 15)
        Me.lblSystemTripForCPA.TabIndex = 63
        Me.lblSystemTripForCPA.Text = "System Trip:"
        '
        'lblReversePhaseRangeForCPA
        '
        Me.lblReversePhaseRangeForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblReversePhaseRangeForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblReversePhaseRangeForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblReversePhaseRangeForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblReversePhaseRangeForCPA.Location = New System.Drawing.Point(583, 149)
        Me.lblReversePhaseRangeForCPA.Name = "lblReversePhaseRangeForCPA"
        Me.lblReversePhaseRangeForCPA.Size = New System.Drawing.Size(48, 15)
        Me.lblReversePhaseRangeForCPA.TabIndex = 55
        Me.lblReversePhaseRangeForCPA.Text = " (1 to 10)"
        Me.lblReversePhaseRangeForCPA.Visible = False
        '
        'chkSystemTrpForCPA
        '
        Me.chkSystemTrpForCPA.Location = New System.Drawing.Point(325, 58)
        Me.chkSystemTrpForCPA.Name = "chkSystemTrpForCPA"
        Me.chkSystemTrpForCPA.Properties.Caption = ""
        Me.chkSystemTrpForCPA.Size = New System.Drawing.Size(19, 19)
        Me.chkSystemTrpForCPA.TabIndex = 14
        Me.chkSystemTrpForCPA.TabStop = False
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl38.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl38.Location = New System.Drawing.Point(440, 10)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(157, 15)
        Me.LabelControl38.TabIndex = 60
        Me.LabelControl38.Text = "Number of Events to Lockout"
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl39.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl39.Location = New System.Drawing.Point(319, 10)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(39, 15)
        Me.LabelControl39.TabIndex = 59
        Me.LabelControl39.Text = "Enable"
        '
        'lblLockOutonLockRotorForCPA
        '
        Me.lblLockOutonLockRotorForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblLockOutonLockRotorForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblLockOutonLockRotorForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblLockOutonLockRotorForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLockOutonLockRotorForCPA.Location = New System.Drawing.Point(66, 91)
        Me.lblLockOutonLockRotorForCPA.Name = "lblLockOutonLockRotorForCPA"
        Me.lblLockOutonLockRotorForCPA.Size = New System.Drawing.Size(76, 15)
        Me.lblLockOutonLockRotorForCPA.TabIndex = 57
        Me.lblLockOutonLockRotorForCPA.Text = "Locked Rotor: "
        '
        'lblMissingPhaseForCPA
        '
        Me.lblMissingPhaseForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblMissingPhaseForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblMissingPhaseForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblMissingPhaseForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblMissingPhaseForCPA.Location = New System.Drawing.Point(65, 120)
        Me.lblMissingPhaseForCPA.Name = "lblMissingPhaseForCPA"
        Me.lblMissingPhaseForCPA.Size = New System.Drawing.Size(85, 15)
        Me.lblMissingPhaseForCPA.TabIndex = 56
        Me.lblMissingPhaseForCPA.Text = "Missing Phase:"
        '
        'lblLockedRotorRangeForCPA
        '
        Me.lblLockedRotorRangeForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblLockedRotorRangeForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblLockedRotorRangeForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblLockedRotorRangeForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLockedRotorRangeForCPA.Location = New System.Drawing.Point(583, 91)
        Me.lblLockedRotorRangeForCPA.Name = "lblLockedRotorRangeForCPA"
        Me.lblLockedRotorRangeForCPA.Size = New System.Drawing.Size(48, 15)
        Me.lblLockedRotorRangeForCPA.TabIndex = 55
        Me.lblLockedRotorRangeForCPA.Text = " (2 to 10)"
        '
        'lblMissingPhaseRangeForCPA
        '
        Me.lblMissingPhaseRangeForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblMissingPhaseRangeForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblMissingPhaseRangeForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblMissingPhaseRangeForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblMissingPhaseRangeForCPA.Location = New System.Drawing.Point(583, 118)
        Me.lblMissingPhaseRangeForCPA.Name = "lblMissingPhaseRangeForCPA"
        Me.lblMissingPhaseRangeForCPA.Size = New System.Drawing.Size(48, 15)
        Me.lblMissingPhaseRangeForCPA.TabIndex = 55
        Me.lblMissingPhaseRangeForCPA.Text = " (1 to 10)"
        '
        'lblHighDischargeTemperatureRangeForCPA
        '
        Me.lblHighDischargeTemperatureRangeForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblHighDischargeTemperatureRangeForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblHighDischargeTemperatureRangeForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblHighDischargeTemperatureRangeForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblHighDischargeTemperatureRangeForCPA.Location = New System.Drawing.Point(583, 31)
        Me.lblHighDischargeTemperatureRangeForCPA.Name = "lblHighDischargeTemperatureRangeForCPA"
        Me.lblHighDischargeTemperatureRangeForCPA.Size = New System.Drawing.Size(41, 15)
        Me.lblHighDischargeTemperatureRangeForCPA.TabIndex = 55
        Me.lblHighDischargeTemperatureRangeForCPA.Text = " (2 to 6)"
        '
        'lblHighDischargeLineTemperatureForCPA
        '
        Me.lblHighDischargeLineTemperatureForCPA.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblHighDischargeLineTemperatureForCPA.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblHighDischargeLineTemperatureForCPA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblHighDischargeLineTemperatureForCPA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblHighDischargeLineTemperatureForCPA.Location = New System.Drawing.Point(65, 31)
        Me.lblHighDischargeLineTemperatureForCPA.Name = "lblHighDischargeLineTemperatureForCPA"
        Me.lblHighDischargeLineTemperatureForCPA.Size = New System.Drawing.Size(166, 15)
        Me.lblHighDischargeLineTemperatureForCPA.TabIndex = 55
        Me.lblHighDischargeLineTemperatureForCPA.Text = " High Discharge Temperature: "
        '
        'chkLockOutonLockRotorForCPA
        '
        Me.chkLockOutonLockRotorForCPA.Location = New System.Drawing.Point(325, 89)
        Me.chkLockOutonLockRotorForCPA.Name = "chkLockOutonLockRotorForCPA"
        Me.chkLockOutonLockRotorForCPA.Properties.Caption = ""
        Me.chkLockOutonLockRotorForCPA.Size = New System.Drawing.Size(19, 19)
        Me.chkLockOutonLockRotorForCPA.TabIndex = 16
        '
        'chkMissingPhaseForCPA
        '
        Me.chkMissingPhaseForCPA.Location = New System.Drawing.Point(325, 118)
        Me.chkMissingPhaseForCPA.Name = "chkMissingPhaseForCPA"
        Me.chkMissingPhaseForCPA.Properties.Caption = ""
        Me.chkMissingPhaseForCPA.Size = New System.Drawing.Size(19, 19)
        Me.chkMissingPhaseForCPA.TabIndex = 20
        '
        'txtMissingPhaseForCPA
        '
        Me.txtMissingPhaseForCPA.Location = New System.Drawing.Point(475, 118)
        Me.txtMissingPhaseForCPA.Name = "txtMissingPhaseForCPA"
        Me.txtMissingPhaseForCPA.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMissingPhaseForCPA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtMissingPhaseForCPA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtMissingPhaseForCPA.Properties.Appearance.Options.UseBackColor = True
        Me.txtMissingPhaseForCPA.Properties.Appearance.Options.UseFont = True
        Me.txtMissingPhaseForCPA.Properties.Appearance.Options.UseForeColor = True
        Me.txtMissingPhaseForCPA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtMissingPhaseForCPA.Properties.MaxLength = 2
        Me.txtMissingPhaseForCPA.Size = New System.Drawing.Size(102, 20)
        Me.txtMissingPhaseForCPA.TabIndex = 21
        '
        'txtHighDischargeLineTemperatureForCPA
        '
        Me.txtHighDischargeLineTemperatureForCPA.Location = New System.Drawing.Point(475, 28)
        Me.txtHighDischargeLineTemperatureForCPA.Name = "txtHighDischargeLineTemperatureForCPA"
        Me.txtHighDischargeLineTemperatureForCPA.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtHighDischargeLineTemperatureForCPA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtHighDischargeLineTemperatureForCPA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtHighDischargeLineTemperatureForCPA.Properties.Appearance.Options.UseBackColor = True
        Me.txtHighDischargeLineTemperatureForCPA.Properties.Appearance.Options.UseFont = True
        Me.txtHighDischargeLineTemperatureForCPA.Properties.Appearance.Options.UseForeColor = True
        Me.txtHighDischargeLineTemperatureForCPA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtHighDischargeLineTemperatureForCPA.Properties.MaxLength = 1
        Me.txtHighDischargeLineTemperatureForCPA.Size = New System.Drawing.Size(102, 20)
        Me.txtHighDischargeLineTemperatureForCPA.TabIndex = 13
        '
        'chkHighDischargeLineTemperatureForCPA
        '
        Me.chkHighDischargeLineTemperatureForCPA.Location = New System.Drawing.Point(325, 29)
        Me.chkHighDischargeLineTemperatureForCPA.Name = "chkHighDischargeLineTemperatureForCPA"
        Me.chkHighDischargeLineTemperatureForCPA.Properties.Caption = ""
        Me.chkHighDischargeLineTemperatureForCPA.Size = New System.Drawing.Size(19, 19)
        Me.chkHighDischargeLineTemperatureForCPA.TabIndex = 12
        '
        'txtLockOutonLockRotorForCPA
        '
        Me.txtLockOutonLockRotorForCPA.Location = New System.Drawing.Point(475, 88)
        Me.txtLockOutonLockRotorForCPA.Name = "txtLockOutonLockRotorForCPA"
        Me.txtLockOutonLockRotorForCPA.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtLockOutonLockRotorForCPA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtLockOutonLockRotorForCPA.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtLockOutonLockRotorForCPA.Properties.Appearance.Options.UseBackColor = True
        Me.txtLockOutonLockRotorForCPA.Properties.Appearance.Options.UseFont = True
        Me.txtLockOutonLockRotorForCPA.Properties.Appearance.Options.UseForeColor = True
        Me.txtLockOutonLockRotorForCPA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtLockOutonLockRotorForCPA.Properties.MaxLength = 2
        Me.txtLockOutonLockRotorForCPA.Size = New System.Drawing.Size(102, 20)
        Me.txtLockOutonLockRotorForCPA.TabIndex = 17
        '
        'chkEditValues
        '
        Me.chkEditValues.Location = New System.Drawing.Point(11, 3)
        Me.chkEditValues.Name = "chkEditValues"
        Me.chkEditValues.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkEditValues.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkEditValues.Properties.Appearance.Options.UseFont = True
        Me.chkEditValues.Properties.Appearance.Options.UseForeColor = True
        Me.chkEditValues.Properties.Caption = "Edit Configuration Data"
        Me.chkEditValues.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chkEditValues.Size = New System.Drawing.Size(195, 22)
        Me.chkEditValues.TabIndex = 122
        '
        'XtratbDevice
        '
        Me.XtratbDevice.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbDevice.Appearance.Header.Options.UseFont = True

    End Sub

End Class
