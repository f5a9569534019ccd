Partial Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.lblTripStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblTripStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblTripStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblTripStatusValue.AutoEllipsis = True
        Me.lblTripStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTripStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblTripStatusValue.Location = New System.Drawing.Point(192, 85)
        Me.lblTripStatusValue.Name = "lblTripStatusValue"
        Me.lblTripStatusValue.Size = New System.Drawing.Size(96, 20)
        Me.lblTripStatusValue.TabIndex = 45
        Me.lblTripStatusValue.Text = "?"
        '
        'lblWarningStatusValue
        '
        Me.lblWarningStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblWarningStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblWarningStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblWarningStatusValue.AutoEllipsis = True
        Me.lblWarningStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblWarningStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblWarningStatusValue.Location = New System.Drawing.Point(192, 60)
        Me.lblWarningStatusValue.Name = "lblWarningStatusValue"
        Me.lblWarningStatusValue.Size = New System.Drawing.Size(96, 20)
        Me.lblWarningStatusValue.TabIndex = 44
        Me.lblWarningStatusValue.Text = "?"
        '
        'lblCompressorStatusValue
        '
        Me.lblCompressorStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblCompressorStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressorStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblCompressorStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblCompressorStatusValue.AutoEllipsis = True
        Me.lblCompressorStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCompressorStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblCompressorStatusValue.Location = New System.Drawing.Point(192, 35)
        Me.lblCompressorStatusValue.Name = "lblCompressorStatusValue"
        Me.lblCompressorStatusValue.Size = New System.Drawing.Size(96, 20)
        Me.lblCompressorStatusValue.TabIndex = 43
        Me.lblCompressorStatusValue.Text = "?"
        '
        'lblOutputContactorRelayStatusValue
        '
        Me.lblOutputContactorRelayStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblOutputContactorRelayStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputContactorRelayStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblOutputContactorRelayStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblOutputContactorRelayStatusValue.AutoEllipsis = True
        Me.lblOutputContactorRelayStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOutputContactorRelayStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblOutputContactorRelayStatusValue.Location = New System.Drawing.Point(192, 10)
        Me.lblOutputContactorRelayStatusValue.Name = "lblOutputContactorRelayStatusValue"
        Me.lblOutputContactorRelayStatusValue.Size = New System.Drawing.Size(96, 20)
        Me.lblOutputContactorRelayStatusValue.TabIndex = 42
        Me.lblOutputContactorRelayStatusValue.Text = "?"
        '
        'lblConfigurationStatus
        '
        Me.lblConfigurationStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblConfigurationStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblConfigurationStatus.Location = New System.Drawing.Point(7, 190)
        Me.lblConfigurationStatus.Name = "lblConfigurationStatus"
        Me.lblConfigurationStatus.Size = New System.Drawing.Size(115, 15)
        Me.lblConfigurationStatus.TabIndex = 39
        Me.lblConfigurationStatus.Text = "Configuration Status:"
        Me.lblConfigurationStatus.Visible = False
        '
        'lblLockoutStatus
        '
        Me.lblLockoutStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblLockoutStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblLockoutStatus.Location = New System.Drawing.Point(13, 113)
        Me.lblLockoutStatus.Name = "lblLockoutStatus"
        Me.lblLockoutStatus.Size = New System.Drawing.Size(84, 15)
        Me.lblLockoutStatus.TabIndex = 41
        Me.lblLockoutStatus.Text = "Lockout Status:"
        '
        'lblTripStatus
        '
        Me.lblTripStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblTripStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblTripStatus.Location = New System.Drawing.Point(13, 88)
        Me.lblTripStatus.Name = "lblTripStatus"
        Me.lblTripStatus.Size = New System.Drawing.Size(62, 15)
        Me.lblTripStatus.TabIndex = 35
        Me.lblTripStatus.Text = "Trip Status:"
        '
        'lblWarningStatus
        '
        Me.lblWarningStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblWarningStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblWarningStatus.Location = New System.Drawing.Point(13, 63)
        Me.lblWarningStatus.Name = "lblWarningStatus"
        Me.lblWarningStatus.Size = New System.Drawing.Size(87, 15)
        Me.lblWarningStatus.TabIndex = 34
        Me.lblWarningStatus.Text = "Warning Status:"
        '
        'lblCompressorStatus
        '
        Me.lblCompressorStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCompressorStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCompressorStatus.Location = New System.Drawing.Point(13, 38)
        Me.lblCompressorStatus.Name = "lblCompressorStatus"
        Me.lblCompressorStatus.Size = New System.Drawing.Size(111, 15)
        Me.lblCompressorStatus.TabIndex = 37
        Me.lblCompressorStatus.Text = "Compressor Status:"
        '
        'lblOutputContactorRelayStatus
        '
        Me.lblOutputContactorRelayStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblOutputContactorRelayStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblOutputContactorRelayStatus.Location = New System.Drawing.Point(13, 13)
        Me.lblOutputContactorRelayStatus.Name = "lblOutputContactorRelayStatus"
        Me.lblOutputContactorRelayStatus.Size = New System.Drawing.Size(128, 15)
        Me.lblOutputContactorRelayStatus.TabIndex = 36
        Me.lblOutputContactorRelayStatus.Text = "Contactor Relay Status:"
        '
        'grpAlertCodes
        '
        Me.grpAlertCodes.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpAlertCodes.Appearance.Options.UseFont = True
        Me.grpAlertCodes.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAlertCodes.AppearanceCaption.Options.UseFont = True
        Me.grpAlertCodes.Controls.Add(Me.PanelControl5)
        Me.grpAlertCodes.Controls.Add(Me.Label1)
        Me.grpAlertCodes.Location = New System.Drawing.Point(324, 286)
        Me.grpAlertCodes.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpAlertCodes.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpAlertCodes.Name = "grpAlertCodes"
        Me.grpAlertCodes.Size = New System.Drawing.Size(305, 89)
        Me.grpAlertCodes.TabIndex = 116
        Me.grpAlertCodes.Text = "Alert Code"
        '
        'PanelControl5
        '
        Me.PanelControl5.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl5.Appearance.Options.UseBackColor = True
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.lblAlertCodeValue)
        Me.PanelControl5.Controls.Add(Me.lblAlertCode)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(301, 65)
        Me.PanelControl5.TabIndex = 25
        '
        'lblAlertCodeValue
        '
        Me.lblAlertCodeValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblAlertCodeValue.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlertCodeValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblAlertCodeValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblAlertCodeValue.AutoEllipsis = True
        Me.lblAlertCodeValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAlertCodeValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblAlertCodeValue.Location = New System.Drawing.Point(15, 34)
        Me.lblAlertCodeValue.Name = "lblAlertCodeValue"
        Me.lblAlertCodeValue.Size = New System.Drawing.Size(267, 20)
        Me.lblAlertCodeValue.TabIndex = 30
        Me.lblAlertCodeValue.Text = " Not Available"
        Me.lblAlertCodeValue.ToolTip = "Test"
        Me.lblAlertCodeValue.ToolTipController = Me.tlpAlarmDisp
        '
        'tlpAlarmDisp
        '
        Me.tlpAlarmDisp.AllowHtmlText = True
        Me.tlpAlarmDisp.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpAlarmDisp.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tlpAlarmDisp.Appearance.Options.UseFont = True
        Me.tlpAlarmDisp.Appearance.Options.UseForeColor = True
        Me.tlpAlarmDisp.AppearanceTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpAlarmDisp.AppearanceTitle.Options.UseFont = True
        Me.tlpAlarmDisp.AutoPopDelay = 999999999
        Me.tlpAlarmDisp.CloseOnClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.tlpAlarmDisp.IconSize = DevExpress.Utils.ToolTipIconSize.Large
        Me.tlpAlarmDisp.ReshowDelay = 1
        Me.tlpAlarmDisp.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'lblAlertCode
        '
        Me.lblAlertCode.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblAlertCode.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblAlertCode.Location = New System.Drawing.Point(15, 13)
        Me.lblAlertCode.Name = "lblAlertCode"
        Me.lblAlertCode.Size = New System.Drawing.Size(60, 15)
        Me.lblAlertCode.TabIndex = 28
        Me.lblAlertCode.Text = "Alert Code:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(24, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Not Available"
        '
        'grpInputStatus
        '
        Me.grpInputStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.grpInputStatus.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.grpInputStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInputStatus.Appearance.ForeColor = System.Drawing.Color.Transparent
        Me.grpInputStatus.Appearance.Options.UseBackColor = True
        Me.grpInputStatus.Appearance.Options.UseBorderColor = True
        Me.grpInputStatus.Appearance.Options.UseFont = True
        Me.grpInputStatus.Appearance.Options.UseForeColor = True
        Me.grpInputStatus.AppearanceCaption.BackColor = System.Drawing.Color.Transparent
        Me.grpInputStatus.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpInputStatus.AppearanceCaption.Options.UseBackColor = True
        Me.grpInputStatus.AppearanceCaption.Options.UseFont = True
        Me.grpInputStatus.Controls.Add(Me.PanelControl2)
        Me.grpInputStatus.Location = New System.Drawing.Point(31, 25)
        Me.grpInputStatus.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpInputStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpInputStatus.Name = "grpInputStatus"
        Me.grpInputStatus.Size = New System.Drawing.Size(287, 350)
        Me.grpInputStatus.TabIndex = 115
        Me.grpInputStatus.Text = "Input Status"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.lblLineReverseVoltageStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblL1VoltageStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblSpareTempNTCStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblL1VoltageStatus)
        Me.PanelControl2.Controls.Add(Me.lblSpareTempNTCStatus)
        Me.PanelControl2.Controls.Add(Me.lblLineReverseVoltageStatus)
        Me.PanelControl2.Controls.Add(Me.lblL3VoltageStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblPilotVoltageStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblScrollHighTempNTCStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblL3VoltageStatus)
        Me.PanelControl2.Controls.Add(Me.lblPilotVoltageStatus)
        Me.PanelControl2.Controls.Add(Me.lblScrollHighTempNTCStatus)
        Me.PanelControl2.Controls.Add(Me.lblL2VoltageStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblL2VoltageStatus)
        Me.PanelControl2.Controls.Add(Me.lblLinePhaseVoltageStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblLinePhaseVoltageStatus)
        Me.PanelControl2.Controls.Add(Me.lblPTCStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblPTCStatus)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(283, 326)
        Me.PanelControl2.TabIndex = 0
        '
        'lblLineReverseVoltageStatusValue
        '
        Me.lblLineReverseVoltageStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblLineReverseVoltageStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineReverseVoltageStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblLineReverseVoltageStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblLineReverseVoltageStatusValue.AutoEllipsis = True
        Me.lblLineReverseVoltageStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLineReverseVoltageStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblLineReverseVoltageStatusValue.Location = New System.Drawing.Point(192, 110)
        Me.lblLineReverseVoltageStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblLineReverseVoltageStatusValue.Name = "lblLineReverseVoltageStatusValue"
        Me.lblLineReverseVoltageStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblLineReverseVoltageStatusValue.TabIndex = 31
        Me.lblLineReverseVoltageStatusValue.Text = "?"
        '
        'lblL1VoltageStatusValue
        '
        Me.lblL1VoltageStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblL1VoltageStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1VoltageStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblL1VoltageStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblL1VoltageStatusValue.AutoEllipsis = True
        Me.lblL1VoltageStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblL1VoltageStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblL1VoltageStatusValue.Location = New System.Drawing.Point(192, 160)
        Me.lblL1VoltageStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblL1VoltageStatusValue.Name = "lblL1VoltageStatusValue"
        Me.lblL1VoltageStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblL1VoltageStatusValue.TabIndex = 31
        Me.lblL1VoltageStatusValue.Text = "?"
        '
        'lblSpareTempNTCStatusValue
        '
        Me.lblSpareTempNTCStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblSpareTempNTCStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpareTempNTCStatusValue.Appearance.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblSpareTempNTCStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblSpareTempNTCStatusValue.AutoEllipsis = True
        Me.lblSpareTempNTCStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSpareTempNTCStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblSpareTempNTCStatusValue.Location = New System.Drawing.Point(192, 60)
        Me.lblSpareTempNTCStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblSpareTempNTCStatusValue.Name = "lblSpareTempNTCStatusValue"
        Me.lblSpareTempNTCStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblSpareTempNTCStatusValue.TabIndex = 31
        Me.lblSpareTempNTCStatusValue.Text = "?"
        '
        'lblL1VoltageStatus
        '
        Me.lblL1VoltageStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1VoltageStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblL1VoltageStatus.Location = New System.Drawing.Point(13, 163)
        Me.lblL1VoltageStatus.Name = "lblL1VoltageStatus"
        Me.lblL1VoltageStatus.Size = New System.Drawing.Size(99, 15)
        Me.lblL1VoltageStatus.TabIndex = 30
        Me.lblL1VoltageStatus.Text = "L1 Voltage Status:"
        '
        'lblSpareTempNTCStatus
        '
        Me.lblSpareTempNTCStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpareTempNTCStatus.Appearance.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblSpareTempNTCStatus.Location = New System.Drawing.Point(13, 63)
        Me.lblSpareTempNTCStatus.Name = "lblSpareTempNTCStatus"
        Me.lblSpareTempNTCStatus.Size = New System.Drawing.Size(137, 15)
        Me.lblSpareTempNTCStatus.TabIndex = 30
        Me.lblSpareTempNTCStatus.Text = "Spare Temp NTC Status:"
        '
        'lblLineReverseVoltageStatus
        '
        Me.lblLineReverseVoltageStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineReverseVoltageStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblLineReverseVoltageStatus.Location = New System.Drawing.Point(13, 113)
        Me.lblLineReverseVoltageStatus.Name = "lblLineReverseVoltageStatus"
        Me.lblLineReverseVoltageStatus.Size = New System.Drawing.Size(126, 15)
        Me.lblLineReverseVoltageStatus.TabIndex = 30
        Me.lblLineReverseVoltageStatus.Text = "Reverse Phase Status:"
        '
        'lblL3VoltageStatusValue
        '
        Me.lblL3VoltageStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblL3VoltageStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL3VoltageStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblL3VoltageStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblL3VoltageStatusValue.AutoEllipsis = True
        Me.lblL3VoltageStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblL3VoltageStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblL3VoltageStatusValue.Location = New System.Drawing.Point(192, 210)
        Me.lblL3VoltageStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblL3VoltageStatusValue.Name = "lblL3VoltageStatusValue"
        Me.lblL3VoltageStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblL3VoltageStatusValue.TabIndex = 31
        Me.lblL3VoltageStatusValue.Text = "?"
        '
        'lblPilotVoltageStatusValue
        '
        Me.lblPilotVoltageStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblPilotVoltageStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilotVoltageStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblPilotVoltageStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblPilotVoltageStatusValue.AutoEllipsis = True
        Me.lblPilotVoltageStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPilotVoltageStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblPilotVoltageStatusValue.Location = New System.Drawing.Point(192, 135)
        Me.lblPilotVoltageStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblPilotVoltageStatusValue.Name = "lblPilotVoltageStatusValue"
        Me.lblPilotVoltageStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblPilotVoltageStatusValue.TabIndex = 31
        Me.lblPilotVoltageStatusValue.Text = "?"
        '
        'lblScrollHighTempNTCStatusValue
        '
        Me.lblScrollHighTempNTCStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblScrollHighTempNTCStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScrollHighTempNTCStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblScrollHighTempNTCStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblScrollHighTempNTCStatusValue.AutoEllipsis = True
        Me.lblScrollHighTempNTCStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblScrollHighTempNTCStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblScrollHighTempNTCStatusValue.Location = New System.Drawing.Point(192, 35)
        Me.lblScrollHighTempNTCStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblScrollHighTempNTCStatusValue.Name = "lblScrollHighTempNTCStatusValue"
        Me.lblScrollHighTempNTCStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblScrollHighTempNTCStatusValue.TabIndex = 31
        Me.lblScrollHighTempNTCStatusValue.Text = "?"
        '
        'lblL3VoltageStatus
        '
        Me.lblL3VoltageStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL3VoltageStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblL3VoltageStatus.Location = New System.Drawing.Point(13, 213)
        Me.lblL3VoltageStatus.Name = "lblL3VoltageStatus"
        Me.lblL3VoltageStatus.Size = New System.Drawing.Size(99, 15)
        Me.lblL3VoltageStatus.TabIndex = 30
        Me.lblL3VoltageStatus.Text = "L3 Voltage Status:"
        '
        'lblPilotVoltageStatus
        '
        Me.lblPilotVoltageStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilotVoltageStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblPilotVoltageStatus.Location = New System.Drawing.Point(13, 138)
        Me.lblPilotVoltageStatus.Name = "lblPilotVoltageStatus"
        Me.lblPilotVoltageStatus.Size = New System.Drawing.Size(125, 15)
        Me.lblPilotVoltageStatus.TabIndex = 30
        Me.lblPilotVoltageStatus.Text = "Module Voltage Status:"
        '
        'lblScrollHighTempNTCStatus
        '
        Me.lblScrollHighTempNTCStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScrollHighTempNTCStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblScrollHighTempNTCStatus.Location = New System.Drawing.Point(13, 38)
        Me.lblScrollHighTempNTCStatus.Name = "lblScrollHighTempNTCStatus"
        Me.lblScrollHighTempNTCStatus.Size = New System.Drawing.Size(164, 15)
        Me.lblScrollHighTempNTCStatus.TabIndex = 30
        Me.lblScrollHighTempNTCStatus.Text = "Scroll High Temp NTC Status:"
        '
        'lblL2VoltageStatusValue
        '
        Me.lblL2VoltageStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblL2VoltageStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL2VoltageStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblL2VoltageStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblL2VoltageStatusValue.AutoEllipsis = True
        Me.lblL2VoltageStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblL2VoltageStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblL2VoltageStatusValue.Location = New System.Drawing.Point(192, 185)
        Me.lblL2VoltageStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblL2VoltageStatusValue.Name = "lblL2VoltageStatusValue"
        Me.lblL2VoltageStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblL2VoltageStatusValue.TabIndex = 31
        Me.lblL2VoltageStatusValue.Text = "?"
        '
        'lblL2VoltageStatus
        '
        Me.lblL2VoltageStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL2VoltageStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblL2VoltageStatus.Location = New System.Drawing.Point(13, 188)
        Me.lblL2VoltageStatus.Name = "lblL2VoltageStatus"
        Me.lblL2VoltageStatus.Size = New System.Drawing.Size(99, 15)
        Me.lblL2VoltageStatus.TabIndex = 30
        Me.lblL2VoltageStatus.Text = "L2 Voltage Status:"
        '
        'lblLinePhaseVoltageStatusValue
        '
        Me.lblLinePhaseVoltageStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblLinePhaseVoltageStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinePhaseVoltageStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblLinePhaseVoltageStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblLinePhaseVoltageStatusValue.AutoEllipsis = True
        Me.lblLinePhaseVoltageStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLinePhaseVoltageStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblLinePhaseVoltageStatusValue.Location = New System.Drawing.Point(192, 85)
        Me.lblLinePhaseVoltageStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblLinePhaseVoltageStatusValue.Name = "lblLinePhaseVoltageStatusValue"
        Me.lblLinePhaseVoltageStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblLinePhaseVoltageStatusValue.TabIndex = 31
        Me.lblLinePhaseVoltageStatusValue.Text = "?"
        '
        'lblLinePhaseVoltageStatus
        '
        Me.lblLinePhaseVoltageStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinePhaseVoltageStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblLinePhaseVoltageStatus.Location = New System.Drawing.Point(13, 88)
        Me.lblLinePhaseVoltageStatus.Name = "lblLinePhaseVoltageStatus"
        Me.lblLinePhaseVoltageStatus.Size = New System.Drawing.Size(123, 15)
        Me.lblLinePhaseVoltageStatus.TabIndex = 30
        Me.lblLinePhaseVoltageStatus.Text = "Missing Phase Status:"
        '
        'lblPTCStatusValue
        '
        Me.lblPTCStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblPTCStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPTCStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblPTCStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblPTCStatusValue.AutoEllipsis = True
        Me.lblPTCStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPTCStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblPTCStatusValue.Location = New System.Drawing.Point(192, 8)
        Me.lblPTCStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblPTCStatusValue.Name = "lblPTCStatusValue"
        Me.lblPTCStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblPTCStatusValue.TabIndex = 31
        Me.lblPTCStatusValue.Text = "?"
        '
        'lblPTCStatus
        '
        Me.lblPTCStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPTCStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblPTCStatus.Location = New System.Drawing.Point(13, 13)
        Me.lblPTCStatus.Name = "lblPTCStatus"
        Me.lblPTCStatus.Size = New System.Drawing.Size(65, 15)
        Me.lblPTCStatus.TabIndex = 30
        Me.lblPTCStatus.Text = "PTC Status:"
        '
        'XtratbConfig
        '
        Me.XtratbConfig.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbConfig.Appearance.Header.Options.UseFont = True
        Me.XtratbConfig.Controls.Add(Me.pnlCtrlConfig)
        Me.XtratbConfig.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbConfig.Name = "XtratbConfig"
        Me.XtratbConfig.PageVisible = False
        Me.XtratbConfig.Size = New System.Drawing.Size(846, 769)
        Me.XtratbConfig.Text = "Configuration"
        '
        'pnlCtrlConfig
        '
        Me.pnlCtrlConfig.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlConfig.Appearance.Options.UseBackColor = True
        Me.pnlCtrlConfig.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlConfig.Controls.Add(Me.GroupControl1)
        Me.pnlCtrlConfig.Controls.Add(Me.chkEditValues)
        Me.pnlCtrlConfig.Controls.Add(Me.GroupControl5)
        Me.pnlCtrlConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlConfig.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlConfig.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlConfig.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlConfig.Name = "pnlCtrlConfig"
        Me.pnlCtrlConfig.Size = New System.Drawing.Size(846, 769)
        Me.pnlCtrlConfig.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.PanelControl17)
        Me.GroupControl1.Location = New System.Drawing.Point(21, 264)
        Me.GroupControl1.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(277, 75)
        Me.GroupControl1.TabIndex = 121
        Me.GroupControl1.Text = "Command"
        '
        'PanelControl17
        '
        Me.PanelControl17.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl17.Appearance.Options.UseBackColor = True
        Me.PanelControl17.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl17.Controls.Add(Me.chkClearHistory)
        Me.PanelControl17.Controls.Add(Me.btnClearHistory)
        Me.PanelControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl17.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl17.Name = "PanelControl17"
        Me.PanelControl17.Size = New System.Drawing.Size(273, 51)
        Me.PanelControl17.TabIndex = 0
        '
        'chkClearHistory
        '
        Me.chkClearHistory.Location = New System.Drawing.Point(16, 15)
        Me.chkClearHistory.Name = "chkClearHistory"
        Me.chkClearHistory.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkClearHistory.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkClearHistory.Properties.Appearance.Options.UseFont = True
        Me.chkClearHistory.Properties.Appearance.Options.UseForeColor = True
        Me.chkClearHistory.Properties.Caption = "Clear History"
        Me.chkClearHistory.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style2
        Me.chkClearHistory.Properties.ReadOnly = True
        Me.chkClearHistory.Size = New System.Drawing.Size(104, 22)
        Me.chkClearHistory.TabIndex = 25
        '
        'btnClearHistory
        '
        Me.btnClearHistory.Enabled = False
        Me.btnClearHistory.Location = New System.Drawing.Point(139, 11)
        Me.btnClearHistory.LookAndFeel.SkinName = "McSkin"
        Me.btnClearHistory.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnClearHistory.Name = "btnClearHistory"
        Me.btnClearHistory.Size = New System.Drawing.Size(126, 28)
        Me.btnClearHistory.TabIndex = 26
        Me.btnClearHistory.Text = "Write To Module"
        '
        'chkEditValues
        '
        Me.chkEditValues.Location = New System.Drawing.Point(19, 10)
        Me.chkEditValues.Name = "chkEditValues"
        Me.chkEditValues.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkEditValues.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkEditValues.Properties.Appearance.Options.UseFont = True
        Me.chkEditValues.Properties.Appearance.Options.UseForeColor = True
        Me.chkEditValues.Properties.Caption = "Edit Configuration Data"
        Me.chkEditValues.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style2
        Me.chkEditValues.Size = New System.Drawing.Size(225, 22)
        Me.chkEditValues.TabIndex = 1
        '
        'GroupControl5
        '
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.PanelControl11)
        Me.GroupControl5.Location = New System.Drawing.Point(21, 38)
        Me.GroupControl5.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(749, 220)
        Me.GroupControl5.TabIndex = 0
        Me.GroupControl5.Text = "Module Configuration"
        '
        'PanelControl11
        '
        Me.PanelControl11.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl11.Appearance.Options.UseBackColor = True
        Me.PanelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl11.Controls.Add(Me.grpFunctionalConfiguration)
        Me.PanelControl11.Controls.Add(Me.lblCompressorRuntimeAsShortCycleUnits)
        Me.PanelControl11.Controls.Add(Me.lblScrollHighTempResetUnits)
        Me.PanelControl11.Controls.Add(Me.lblCompressorRuntimeAsShortCycleRange)
        Me.PanelControl11.Controls.Add(Me.lblNoOfEventsForShortCycleWarningRange)
        Me.PanelControl11.Controls.Add(Me.lblNoOfEventsForSHTLockoutRange)
        Me.PanelControl11.Controls.Add(Me.lblNoOfEventsForPhaseLockoutRange)
        Me.PanelControl11.Controls.Add(Me.lblScrollHighTempResetRange)
        Me.PanelControl11.Controls.Add(Me.lblScrollHighTempTripRange)
        Me.PanelControl11.Controls.Add(Me.lblScrollHighTempTripUnits)
        Me.PanelControl11.Controls.Add(Me.txtOilLubricationTempReset)
        Me.PanelControl11.Controls.Add(Me.txtNoOfEventsForShortCycleWarning)
        Me.PanelControl11.Controls.Add(Me.txtOilLubricationTempTrip)
        Me.PanelControl11.Controls.Add(Me.txtCompressorRuntimeAsShortCycle)
        Me.PanelControl11.Controls.Add(Me.lblOilLubricationTempReset)
        Me.PanelControl11.Controls.Add(Me.lblNoOfEventsForShortCycleWarning)
        Me.PanelControl11.Controls.Add(Me.lblOilLubricationTempTrip)
        Me.PanelControl11.Controls.Add(Me.btnWriteConfig)
        Me.PanelControl11.Controls.Add(Me.txtNoOfEventsToOilLubricationTempLockout)
        Me.PanelControl11.Controls.Add(Me.lblCompressorRuntimeAsShortCycle)
        Me.PanelControl11.Controls.Add(Me.lblNoOfEventsToOilLubricationTempLockout)
        Me.PanelControl11.Controls.Add(Me.txtNoOfEventsForSHTLockout)
        Me.PanelControl11.Controls.Add(Me.lblNoOfEventsForSHTLockout)
        Me.PanelControl11.Controls.Add(Me.txtNoOfEventsForPhaseLockout)
        Me.PanelControl11.Controls.Add(Me.lblNoOfEventsForPhaseLockout)
        Me.PanelControl11.Controls.Add(Me.txtScrollHighTempReset)
    End Sub

End Class
