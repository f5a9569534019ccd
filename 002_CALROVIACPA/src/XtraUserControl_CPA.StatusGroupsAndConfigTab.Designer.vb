Partial Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'lblWarningDisp
        '
        Me.lblWarningDisp.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblWarningDisp.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblWarningDisp.Location = New System.Drawing.Point(8, 88)
        Me.lblWarningDisp.Name = "lblWarningDisp"
        Me.lblWarningDisp.Size = New System.Drawing.Size(142, 15)
        Me.lblWarningDisp.TabIndex = 51
        Me.lblWarningDisp.Text = "Warning Being Displayed:"
        '
        'lblAlertBeingDisp
        '
        Me.lblAlertBeingDisp.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblAlertBeingDisp.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblAlertBeingDisp.Location = New System.Drawing.Point(8, 18)
        Me.lblAlertBeingDisp.Name = "lblAlertBeingDisp"
        Me.lblAlertBeingDisp.Size = New System.Drawing.Size(128, 15)
        Me.lblAlertBeingDisp.TabIndex = 50
        Me.lblAlertBeingDisp.Text = "Alarm Being Displayed:"
        '
        'txtActiveAlarm
        '
        Me.txtActiveAlarm.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtActiveAlarm.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActiveAlarm.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtActiveAlarm.AutoEllipsis = True
        Me.txtActiveAlarm.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtActiveAlarm.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtActiveAlarm.Location = New System.Drawing.Point(160, 46)
        Me.txtActiveAlarm.Name = "txtActiveAlarm"
        Me.txtActiveAlarm.Size = New System.Drawing.Size(249, 20)
        Me.txtActiveAlarm.TabIndex = 49
        '
        'txtWarning
        '
        Me.txtWarning.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtWarning.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarning.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtWarning.AutoEllipsis = True
        Me.txtWarning.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtWarning.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtWarning.Location = New System.Drawing.Point(160, 76)
        Me.txtWarning.Name = "txtWarning"
        Me.txtWarning.Size = New System.Drawing.Size(249, 41)
        Me.txtWarning.TabIndex = 48
        '
        'txtAlarmDisplayed
        '
        Me.txtAlarmDisplayed.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtAlarmDisplayed.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlarmDisplayed.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAlarmDisplayed.AutoEllipsis = True
        Me.txtAlarmDisplayed.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtAlarmDisplayed.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtAlarmDisplayed.Location = New System.Drawing.Point(160, 15)
        Me.txtAlarmDisplayed.Name = "txtAlarmDisplayed"
        Me.txtAlarmDisplayed.Size = New System.Drawing.Size(249, 20)
        Me.txtAlarmDisplayed.TabIndex = 47
        '
        'grpCtrlStatus
        '
        Me.grpCtrlStatus.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlStatus.Appearance.ForeColor = System.Drawing.Color.Transparent
        Me.grpCtrlStatus.Appearance.Options.UseFont = True
        Me.grpCtrlStatus.Appearance.Options.UseForeColor = True
        Me.grpCtrlStatus.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlStatus.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlStatus.Controls.Add(Me.PanelControl9)
        Me.grpCtrlStatus.Location = New System.Drawing.Point(2, 11)
        Me.grpCtrlStatus.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlStatus.Name = "grpCtrlStatus"
        Me.grpCtrlStatus.Size = New System.Drawing.Size(258, 252)
        Me.grpCtrlStatus.TabIndex = 115
        Me.grpCtrlStatus.Text = "Status"
        '
        'PanelControl9
        '
        Me.PanelControl9.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl9.Appearance.Options.UseBackColor = True
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.txtdemandForce)
        Me.PanelControl9.Controls.Add(Me.lblDemandForce)
        Me.PanelControl9.Controls.Add(Me.txtDemandInput)
        Me.PanelControl9.Controls.Add(Me.txtAlertStatus)
        Me.PanelControl9.Controls.Add(Me.txtCompressorONOFF)
        Me.PanelControl9.Controls.Add(Me.LabelControl4)
        Me.PanelControl9.Controls.Add(Me.LabelControl3)
        Me.PanelControl9.Controls.Add(Me.LabelControl2)
        Me.PanelControl9.Controls.Add(Me.LabelControl1)
        Me.PanelControl9.Controls.Add(Me.txtRelayStatus)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl9.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(254, 228)
        Me.PanelControl9.TabIndex = 0
        '
        'txtdemandForce
        '
        Me.txtdemandForce.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtdemandForce.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtdemandForce.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtdemandForce.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtdemandForce.AutoEllipsis = True
        Me.txtdemandForce.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtdemandForce.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtdemandForce.Location = New System.Drawing.Point(151, 118)
        Me.txtdemandForce.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtdemandForce.Name = "txtdemandForce"
        Me.txtdemandForce.Size = New System.Drawing.Size(95, 20)
        Me.txtdemandForce.TabIndex = 42
        '
        'lblDemandForce
        '
        Me.lblDemandForce.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDemandForce.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDemandForce.Location = New System.Drawing.Point(8, 121)
        Me.lblDemandForce.Name = "lblDemandForce"
        Me.lblDemandForce.Size = New System.Drawing.Size(92, 15)
        Me.lblDemandForce.TabIndex = 41
        Me.lblDemandForce.Text = "Demand Forced:"
        '
        'txtDemandInput
        '
        Me.txtDemandInput.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtDemandInput.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDemandInput.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDemandInput.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDemandInput.AutoEllipsis = True
        Me.txtDemandInput.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtDemandInput.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDemandInput.Location = New System.Drawing.Point(151, 91)
        Me.txtDemandInput.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtDemandInput.Name = "txtDemandInput"
        Me.txtDemandInput.Size = New System.Drawing.Size(95, 20)
        Me.txtDemandInput.TabIndex = 39
        '
        'txtAlertStatus
        '
        Me.txtAlertStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtAlertStatus.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtAlertStatus.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAlertStatus.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAlertStatus.AutoEllipsis = True
        Me.txtAlertStatus.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtAlertStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtAlertStatus.Location = New System.Drawing.Point(151, 36)
        Me.txtAlertStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtAlertStatus.Name = "txtAlertStatus"
        Me.txtAlertStatus.Size = New System.Drawing.Size(95, 20)
        Me.txtAlertStatus.TabIndex = 37
        '
        'txtCompressorONOFF
        '
        Me.txtCompressorONOFF.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCompressorONOFF.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCompressorONOFF.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCompressorONOFF.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCompressorONOFF.AutoEllipsis = True
        Me.txtCompressorONOFF.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCompressorONOFF.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCompressorONOFF.Location = New System.Drawing.Point(151, 9)
        Me.txtCompressorONOFF.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtCompressorONOFF.Name = "txtCompressorONOFF"
        Me.txtCompressorONOFF.Size = New System.Drawing.Size(95, 20)
        Me.txtCompressorONOFF.TabIndex = 36
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl4.Location = New System.Drawing.Point(8, 67)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(72, 15)
        Me.LabelControl4.TabIndex = 35
        Me.LabelControl4.Text = "Relay Status:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl3.Location = New System.Drawing.Point(8, 94)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(81, 15)
        Me.LabelControl3.TabIndex = 34
        Me.LabelControl3.Text = "Demand Input:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl2.Location = New System.Drawing.Point(8, 40)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(138, 15)
        Me.LabelControl2.TabIndex = 32
        Me.LabelControl2.Text = "Compressor Alert Status:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl1.Location = New System.Drawing.Point(8, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(137, 15)
        Me.LabelControl1.TabIndex = 31
        Me.LabelControl1.Text = "Compressor Run Status:"
        '
        'txtRelayStatus
        '
        Me.txtRelayStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRelayStatus.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelayStatus.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtRelayStatus.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRelayStatus.AutoEllipsis = True
        Me.txtRelayStatus.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtRelayStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtRelayStatus.Location = New System.Drawing.Point(151, 64)
        Me.txtRelayStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtRelayStatus.Name = "txtRelayStatus"
        Me.txtRelayStatus.Size = New System.Drawing.Size(95, 20)
        Me.txtRelayStatus.TabIndex = 40
        '
        'XtratbConfig
        '
        Me.XtratbConfig.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbConfig.Appearance.Header.Options.UseFont = True
        Me.XtratbConfig.Controls.Add(Me.pnlCtrlConfig)
        Me.XtratbConfig.Name = "XtratbConfig"
        Me.XtratbConfig.Size = New System.Drawing.Size(795, 617)
        Me.XtratbConfig.Text = "Configuration"
        '
        'pnlCtrlConfig
        '
        Me.pnlCtrlConfig.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlConfig.Appearance.Options.UseBackColor = True
        Me.pnlCtrlConfig.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlConfig.Controls.Add(Me.pnlConfig)
        Me.pnlCtrlConfig.Controls.Add(Me.chkEditValues)
        Me.pnlCtrlConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlConfig.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlConfig.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlConfig.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlConfig.Name = "pnlCtrlConfig"
        Me.pnlCtrlConfig.Size = New System.Drawing.Size(795, 617)
        Me.pnlCtrlConfig.TabIndex = 0
        '
        'pnlConfig
        '
        Me.pnlConfig.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlConfig.Appearance.Options.UseBackColor = True
        Me.pnlConfig.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlConfig.Controls.Add(Me.grpUpdateConfigModule)
        Me.pnlConfig.Controls.Add(Me.GroupControl5)
        Me.pnlConfig.Controls.Add(Me.grpCtrlComAsset)
        Me.pnlConfig.Controls.Add(Me.btnWriteConfig)
        Me.pnlConfig.Controls.Add(Me.grpCtrlLockOutForCPA)
        Me.pnlConfig.Location = New System.Drawing.Point(2, 23)
        Me.pnlConfig.Name = "pnlConfig"
        Me.pnlConfig.Size = New System.Drawing.Size(767, 593)
        Me.pnlConfig.TabIndex = 55
        '
        'grpUpdateConfigModule
        '
        Me.grpUpdateConfigModule.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUpdateConfigModule.Appearance.Options.UseFont = True
        Me.grpUpdateConfigModule.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUpdateConfigModule.AppearanceCaption.Options.UseFont = True
        Me.grpUpdateConfigModule.AppearanceCaption.Options.UseTextOptions = True
        Me.grpUpdateConfigModule.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grpUpdateConfigModule.Controls.Add(Me.PanelControl13)
        Me.grpUpdateConfigModule.Location = New System.Drawing.Point(6, 505)
        Me.grpUpdateConfigModule.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpUpdateConfigModule.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpUpdateConfigModule.Name = "grpUpdateConfigModule"
        Me.grpUpdateConfigModule.Size = New System.Drawing.Size(662, 86)
        Me.grpUpdateConfigModule.TabIndex = 2
        Me.grpUpdateConfigModule.Text = "Baud Rate Configuration"
        '
        'PanelControl13
        '
        Me.PanelControl13.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl13.Appearance.Options.UseBackColor = True
        Me.PanelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl13.Controls.Add(Me.rdoBaudRate)
        Me.PanelControl13.Controls.Add(Me.btnWriteToModuleTrans)
        Me.PanelControl13.Controls.Add(Me.chkClearHistory)
        Me.PanelControl13.Controls.Add(Me.chkBumpStart)
        Me.PanelControl13.Controls.Add(Me.chkSetBaudRate)
        Me.PanelControl13.Controls.Add(Me.chkRemoteReset)
        Me.PanelControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl13.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(658, 62)
        Me.PanelControl13.TabIndex = 0
        '
        'rdoBaudRate
        '
        Me.rdoBaudRate.Location = New System.Drawing.Point(210, 10)
        Me.rdoBaudRate.Name = "rdoBaudRate"
        Me.rdoBaudRate.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.rdoBaudRate.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoBaudRate.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.rdoBaudRate.Properties.Appearance.Options.UseBackColor = True
        Me.rdoBaudRate.Properties.Appearance.Options.UseFont = True
        Me.rdoBaudRate.Properties.Appearance.Options.UseForeColor = True
        Me.rdoBaudRate.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "19200"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "9600")})
        Me.rdoBaudRate.Size = New System.Drawing.Size(297, 20)
        Me.rdoBaudRate.TabIndex = 54
        Me.rdoBaudRate.Visible = False
        '
        'btnWriteToModuleTrans
        '
        Me.btnWriteToModuleTrans.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnWriteToModuleTrans.Appearance.Options.UseFont = True
        Me.btnWriteToModuleTrans.ImageIndex = 0
        Me.btnWriteToModuleTrans.Location = New System.Drawing.Point(513, 6)
        Me.btnWriteToModuleTrans.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteToModuleTrans.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteToModuleTrans.Name = "btnWriteToModuleTrans"
        Me.btnWriteToModuleTrans.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteToModuleTrans.TabIndex = 53
        Me.btnWriteToModuleTrans.Text = "Write To Module"
        '
        'chkClearHistory
        '
        Me.chkClearHistory.Location = New System.Drawing.Point(212, 33)
        Me.chkClearHistory.Name = "chkClearHistory"
        Me.chkClearHistory.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkClearHistory.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkClearHistory.Properties.Appearance.Options.UseFont = True
        Me.chkClearHistory.Properties.Appearance.Options.UseForeColor = True
        Me.chkClearHistory.Properties.Caption = "Clear History"
        Me.chkClearHistory.Size = New System.Drawing.Size(113, 20)
        Me.chkClearHistory.TabIndex = 52
        Me.chkClearHistory.Visible = False
        '
        'chkBumpStart
        '
        Me.chkBumpStart.Location = New System.Drawing.Point(355, 33)
        Me.chkBumpStart.Name = "chkBumpStart"
        Me.chkBumpStart.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkBumpStart.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkBumpStart.Properties.Appearance.Options.UseFont = True
        Me.chkBumpStart.Properties.Appearance.Options.UseForeColor = True
        Me.chkBumpStart.Properties.Caption = "Bump-Start"
        Me.chkBumpStart.Size = New System.Drawing.Size(99, 20)
        Me.chkBumpStart.TabIndex = 51
        Me.chkBumpStart.Visible = False
        '
        'chkSetBaudRate
        '
        Me.chkSetBaudRate.Location = New System.Drawing.Point(57, 10)
        Me.chkSetBaudRate.Name = "chkSetBaudRate"
        Me.chkSetBaudRate.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkSetBaudRate.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkSetBaudRate.Properties.Appearance.Options.UseFont = True
        Me.chkSetBaudRate.Properties.Appearance.Options.UseForeColor = True
        Me.chkSetBaudRate.Properties.Caption = "Update Baud Rate"
        Me.chkSetBaudRate.Size = New System.Drawing.Size(139, 20)
        Me.chkSetBaudRate.TabIndex = 51
        '
        'chkRemoteReset
        '
        Me.chkRemoteReset.Location = New System.Drawing.Point(57, 33)
        Me.chkRemoteReset.Name = "chkRemoteReset"
        Me.chkRemoteReset.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkRemoteReset.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkRemoteReset.Properties.Appearance.Options.UseFont = True
        Me.chkRemoteReset.Properties.Appearance.Options.UseForeColor = True
        Me.chkRemoteReset.Properties.Caption = "Remote Reset"
        Me.chkRemoteReset.Size = New System.Drawing.Size(126, 20)
        Me.chkRemoteReset.TabIndex = 51
        Me.chkRemoteReset.Visible = False
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.Appearance.Options.UseFont = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.PanelControl7)
        Me.GroupControl5.Location = New System.Drawing.Point(327, 3)
        Me.GroupControl5.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(342, 263)
        Me.GroupControl5.TabIndex = 0
        Me.GroupControl5.Text = "Module Configuration"
        '
        'PanelControl7
        '
        Me.PanelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl7.Appearance.Options.UseBackColor = True
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.lblMinOFFTime)
        Me.PanelControl7.Controls.Add(Me.lblDLTTripPoint)
        Me.PanelControl7.Controls.Add(Me.LabelControl37)
        Me.PanelControl7.Controls.Add(Me.lblLowVoltageTripSetPoint)
        Me.PanelControl7.Controls.Add(Me.lblOpenCircuitAlarmDelayTime)
        Me.PanelControl7.Controls.Add(Me.LabelControl5)
        Me.PanelControl7.Controls.Add(Me.txtShortCycling)
        Me.PanelControl7.Controls.Add(Me.txtDLTWaittime)
        Me.PanelControl7.Controls.Add(Me.txtOpenCircuitAlarmDelayTime)
        Me.PanelControl7.Controls.Add(Me.txtLowVoltageTripSetPoint)
        Me.PanelControl7.Controls.Add(Me.txtDLTTripPoint)
        Me.PanelControl7.Controls.Add(Me.txtMinOFFTime)
        Me.PanelControl7.Controls.Add(Me.txtMinONTime)
        Me.PanelControl7.Controls.Add(Me.lblMinONTime)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(338, 239)
        Me.PanelControl7.TabIndex = 0
        '
        'lblMinOFFTime
        '
        Me.lblMinOFFTime.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblMinOFFTime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblMinOFFTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblMinOFFTime.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblMinOFFTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMinOFFTime.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblMinOFFTime.Location = New System.Drawing.Point(19, 203)
        Me.lblMinOFFTime.Name = "lblMinOFFTime"
        Me.lblMinOFFTime.Size = New System.Drawing.Size(214, 27)
        Me.lblMinOFFTime.TabIndex = 43
        Me.lblMinOFFTime.Text = "Minimum OFF Time (0.1 to 15 Minutes)"
        '
        'lblDLTTripPoint
        '
        Me.lblDLTTripPoint.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDLTTripPoint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDLTTripPoint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDLTTripPoint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblDLTTripPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDLTTripPoint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblDLTTripPoint.Location = New System.Drawing.Point(19, 133)
        Me.lblDLTTripPoint.Name = "lblDLTTripPoint"
        Me.lblDLTTripPoint.Size = New System.Drawing.Size(214, 33)
        Me.lblDLTTripPoint.TabIndex = 39
        Me.lblDLTTripPoint.Text = "Discharge Temperature Threshold: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(170 to 280 ° F)"
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl37.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl37.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl37.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl37.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl37.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl37.Location = New System.Drawing.Point(19, 100)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(214, 33)
        Me.LabelControl37.TabIndex = 38
        Me.LabelControl37.Text = "Short Cycling  (2 to 480 Compressor Starts per 24 hours)"
        '
        'lblLowVoltageTripSetPoint
        '
        Me.lblLowVoltageTripSetPoint.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblLowVoltageTripSetPoint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblLowVoltageTripSetPoint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLowVoltageTripSetPoint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblLowVoltageTripSetPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLowVoltageTripSetPoint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLowVoltageTripSetPoint.Location = New System.Drawing.Point(79, 64)
        Me.lblLowVoltageTripSetPoint.Name = "lblLowVoltageTripSetPoint"
        Me.lblLowVoltageTripSetPoint.Size = New System.Drawing.Size(154, 33)
        Me.lblLowVoltageTripSetPoint.TabIndex = 38
        Me.lblLowVoltageTripSetPoint.Text = "Low Voltage Trip Set Point (Automatically Set)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblOpenCircuitAlarmDelayTime
        '
        Me.lblOpenCircuitAlarmDelayTime.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblOpenCircuitAlarmDelayTime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblOpenCircuitAlarmDelayTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblOpenCircuitAlarmDelayTime.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblOpenCircuitAlarmDelayTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOpenCircuitAlarmDelayTime.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblOpenCircuitAlarmDelayTime.Location = New System.Drawing.Point(29, 29)
        Me.lblOpenCircuitAlarmDelayTime.Name = "lblOpenCircuitAlarmDelayTime"
        Me.lblOpenCircuitAlarmDelayTime.Size = New System.Drawing.Size(204, 33)
        Me.lblOpenCircuitAlarmDelayTime.TabIndex = 37
        Me.lblOpenCircuitAlarmDelayTime.Text = "Open Circuit Warning Delay Time: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(90  to 180 Minutes)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl5.Location = New System.Drawing.Point(-3, -1)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(236, 33)
        Me.LabelControl5.TabIndex = 36
        Me.LabelControl5.Text = "Severe Alert OFF Time:  (10 to 40 Minutes)"
        '
        'txtShortCycling
        '
        Me.txtShortCycling.Location = New System.Drawing.Point(243, 105)
        Me.txtShortCycling.Name = "txtShortCycling"
        Me.txtShortCycling.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtShortCycling.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShortCycling.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtShortCycling.Properties.Appearance.Options.UseBackColor = True
        Me.txtShortCycling.Properties.Appearance.Options.UseFont = True
        Me.txtShortCycling.Properties.Appearance.Options.UseForeColor = True
        Me.txtShortCycling.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtShortCycling.Properties.MaxLength = 3
        Me.txtShortCycling.Size = New System.Drawing.Size(88, 20)
        Me.txtShortCycling.TabIndex = 8
        '
        'txtDLTWaittime
        '
        Me.txtDLTWaittime.Location = New System.Drawing.Point(243, 5)
        Me.txtDLTWaittime.Name = "txtDLTWaittime"
        Me.txtDLTWaittime.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDLTWaittime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLTWaittime.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDLTWaittime.Properties.Appearance.Options.UseBackColor = True
        Me.txtDLTWaittime.Properties.Appearance.Options.UseFont = True
        Me.txtDLTWaittime.Properties.Appearance.Options.UseForeColor = True
        Me.txtDLTWaittime.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDLTWaittime.Properties.MaxLength = 2
        Me.txtDLTWaittime.Size = New System.Drawing.Size(88, 20)
        Me.txtDLTWaittime.TabIndex = 6
        '
        'txtOpenCircuitAlarmDelayTime
        '
        Me.txtOpenCircuitAlarmDelayTime.Location = New System.Drawing.Point(243, 37)
        Me.txtOpenCircuitAlarmDelayTime.Name = "txtOpenCircuitAlarmDelayTime"
        Me.txtOpenCircuitAlarmDelayTime.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtOpenCircuitAlarmDelayTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOpenCircuitAlarmDelayTime.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtOpenCircuitAlarmDelayTime.Properties.Appearance.Options.UseBackColor = True
        Me.txtOpenCircuitAlarmDelayTime.Properties.Appearance.Options.UseFont = True
        Me.txtOpenCircuitAlarmDelayTime.Properties.Appearance.Options.UseForeColor = True
        Me.txtOpenCircuitAlarmDelayTime.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtOpenCircuitAlarmDelayTime.Properties.MaxLength = 3
        Me.txtOpenCircuitAlarmDelayTime.Size = New System.Drawing.Size(88, 20)
        Me.txtOpenCircuitAlarmDelayTime.TabIndex = 7
        '
        'txtLowVoltageTripSetPoint
        '
        Me.txtLowVoltageTripSetPoint.Location = New System.Drawing.Point(243, 70)
        Me.txtLowVoltageTripSetPoint.Name = "txtLowVoltageTripSetPoint"
        Me.txtLowVoltageTripSetPoint.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtLowVoltageTripSetPoint.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowVoltageTripSetPoint.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtLowVoltageTripSetPoint.Properties.Appearance.Options.UseBackColor = True
        Me.txtLowVoltageTripSetPoint.Properties.Appearance.Options.UseFont = True
        Me.txtLowVoltageTripSetPoint.Properties.Appearance.Options.UseForeColor = True
        Me.txtLowVoltageTripSetPoint.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtLowVoltageTripSetPoint.Properties.ReadOnly = True
        Me.txtLowVoltageTripSetPoint.Size = New System.Drawing.Size(88, 20)
        Me.txtLowVoltageTripSetPoint.TabIndex = 33
        Me.txtLowVoltageTripSetPoint.TabStop = False
        '
        'txtDLTTripPoint
        '
        Me.txtDLTTripPoint.Location = New System.Drawing.Point(243, 139)
        Me.txtDLTTripPoint.Name = "txtDLTTripPoint"
        Me.txtDLTTripPoint.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDLTTripPoint.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLTTripPoint.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDLTTripPoint.Properties.Appearance.Options.UseBackColor = True
        Me.txtDLTTripPoint.Properties.Appearance.Options.UseFont = True
        Me.txtDLTTripPoint.Properties.Appearance.Options.UseForeColor = True
        Me.txtDLTTripPoint.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDLTTripPoint.Properties.MaxLength = 5
        Me.txtDLTTripPoint.Size = New System.Drawing.Size(88, 20)
        Me.txtDLTTripPoint.TabIndex = 9
        '
        'txtMinOFFTime
        '
        Me.txtMinOFFTime.Location = New System.Drawing.Point(243, 207)
        Me.txtMinOFFTime.Name = "txtMinOFFTime"
        Me.txtMinOFFTime.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMinOFFTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOFFTime.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtMinOFFTime.Properties.Appearance.Options.UseBackColor = True
        Me.txtMinOFFTime.Properties.Appearance.Options.UseFont = True
        Me.txtMinOFFTime.Properties.Appearance.Options.UseForeColor = True
        Me.txtMinOFFTime.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtMinOFFTime.Properties.MaxLength = 5
        Me.txtMinOFFTime.Size = New System.Drawing.Size(88, 20)
        Me.txtMinOFFTime.TabIndex = 11
        '
        'txtMinONTime
        '
        Me.txtMinONTime.Location = New System.Drawing.Point(243, 174)
        Me.txtMinONTime.Name = "txtMinONTime"
        Me.txtMinONTime.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMinONTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinONTime.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtMinONTime.Properties.Appearance.Options.UseBackColor = True
        Me.txtMinONTime.Properties.Appearance.Options.UseFont = True
        Me.txtMinONTime.Properties.Appearance.Options.UseForeColor = True
        Me.txtMinONTime.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtMinONTime.Properties.MaxLength = 5
        Me.txtMinONTime.Size = New System.Drawing.Size(88, 20)
        Me.txtMinONTime.TabIndex = 10
        '
        'lblMinONTime
        '
        Me.lblMinONTime.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblMinONTime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
    End Sub

End Class
