Partial Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Me.txtCompressorONOFF.TabIndex = 36
        Me.txtAlertStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtAlertStatus.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtAlertStatus.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAlertStatus.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAlertStatus.AutoEllipsis = True
        Me.txtAlertStatus.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtAlertStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtAlertStatus.Location = New System.Drawing.Point(151, 40)
        Me.txtAlertStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtAlertStatus.Name = "txtAlertStatus"
        Me.txtAlertStatus.Size = New System.Drawing.Size(95, 20)
        Me.txtAlertStatus.TabIndex = 37
        '
        'XtratbConfig
        '
        Me.XtratbConfig.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbConfig.Appearance.Header.Options.UseFont = True
        Me.XtratbConfig.Controls.Add(Me.pnlCtrlConfig)
        Me.XtratbConfig.Name = "XtratbConfig"
        Me.XtratbConfig.Size = New System.Drawing.Size(795, 814)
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
        Me.pnlCtrlConfig.Size = New System.Drawing.Size(795, 814)
        Me.pnlCtrlConfig.TabIndex = 0
        '
        'pnlConfig
        '
        Me.pnlConfig.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlConfig.Appearance.Options.UseBackColor = True
        Me.pnlConfig.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlConfig.Controls.Add(Me.btnFactorySettings)
        Me.pnlConfig.Controls.Add(Me.grpUpdateConfigModule)
        Me.pnlConfig.Controls.Add(Me.GroupControl5)
        Me.pnlConfig.Controls.Add(Me.grpCtrlComAsset)
        Me.pnlConfig.Controls.Add(Me.btnWriteConfig)
        Me.pnlConfig.Controls.Add(Me.grpCtrlLockOut)
        Me.pnlConfig.Location = New System.Drawing.Point(2, 23)
        Me.pnlConfig.Name = "pnlConfig"
        Me.pnlConfig.Size = New System.Drawing.Size(779, 788)
        Me.pnlConfig.TabIndex = 55
        '
        'btnFactorySettings
        '
        Me.btnFactorySettings.Location = New System.Drawing.Point(495, 659)
        Me.btnFactorySettings.LookAndFeel.SkinName = "McSkin"
        Me.btnFactorySettings.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnFactorySettings.Name = "btnFactorySettings"
        Me.btnFactorySettings.Size = New System.Drawing.Size(126, 28)
        Me.btnFactorySettings.TabIndex = 27
        Me.btnFactorySettings.Text = "Reset Factory Settings"
        Me.btnFactorySettings.ToolTip = "Reset to Factory Default Settings"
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
        Me.grpUpdateConfigModule.Location = New System.Drawing.Point(3, 693)
        Me.grpUpdateConfigModule.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpUpdateConfigModule.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpUpdateConfigModule.Name = "grpUpdateConfigModule"
        Me.grpUpdateConfigModule.Size = New System.Drawing.Size(768, 88)
        Me.grpUpdateConfigModule.TabIndex = 2
        Me.grpUpdateConfigModule.Text = "Command Message"
        Me.grpUpdateConfigModule.Visible = False
        '
        'PanelControl13
        '
        Me.PanelControl13.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl13.Appearance.Options.UseBackColor = True
        Me.PanelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl13.Controls.Add(Me.numModulationPercentage)
        Me.PanelControl13.Controls.Add(Me.btnWriteToModuleTrans)
        Me.PanelControl13.Controls.Add(Me.chkClearHistory)
        Me.PanelControl13.Controls.Add(Me.chkCapacityRequest)
        Me.PanelControl13.Controls.Add(Me.chkCompressorRunStop)
        Me.PanelControl13.Controls.Add(Me.chkRemoteReset)
        Me.PanelControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl13.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(764, 64)
        Me.PanelControl13.TabIndex = 0
        '
        'numModulationPercentage
        '
        Me.numModulationPercentage.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numModulationPercentage.Location = New System.Drawing.Point(177, 36)
        Me.numModulationPercentage.Name = "numModulationPercentage"
        Me.numModulationPercentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.numModulationPercentage.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numModulationPercentage.Properties.ReadOnly = True
        Me.numModulationPercentage.Size = New System.Drawing.Size(49, 20)
        Me.numModulationPercentage.TabIndex = 32
        '
        'btnWriteToModuleTrans
        '
        Me.btnWriteToModuleTrans.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnWriteToModuleTrans.Appearance.Options.UseFont = True
        Me.btnWriteToModuleTrans.ImageIndex = 0
        Me.btnWriteToModuleTrans.Location = New System.Drawing.Point(617, 28)
        Me.btnWriteToModuleTrans.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteToModuleTrans.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteToModuleTrans.Name = "btnWriteToModuleTrans"
        Me.btnWriteToModuleTrans.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteToModuleTrans.TabIndex = 35
        Me.btnWriteToModuleTrans.Text = "Write To Module"
        '
        'chkClearHistory
        '
        Me.chkClearHistory.Location = New System.Drawing.Point(439, 9)
        Me.chkClearHistory.Name = "chkClearHistory"
        Me.chkClearHistory.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkClearHistory.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkClearHistory.Properties.Appearance.Options.UseFont = True
        Me.chkClearHistory.Properties.Appearance.Options.UseForeColor = True
        Me.chkClearHistory.Properties.Caption = "Clear History"
        Me.chkClearHistory.Size = New System.Drawing.Size(113, 20)
        Me.chkClearHistory.TabIndex = 30
        '
        'chkCapacityRequest
        '
        Me.chkCapacityRequest.Location = New System.Drawing.Point(11, 35)
        Me.chkCapacityRequest.Name = "chkCapacityRequest"
        Me.chkCapacityRequest.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkCapacityRequest.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkCapacityRequest.Properties.Appearance.Options.UseFont = True
        Me.chkCapacityRequest.Properties.Appearance.Options.UseForeColor = True
        Me.chkCapacityRequest.Properties.Caption = "Capacity Request (%)"
        Me.chkCapacityRequest.Size = New System.Drawing.Size(153, 20)
        Me.chkCapacityRequest.TabIndex = 31
        '
        'chkCompressorRunStop
        '
        Me.chkCompressorRunStop.Location = New System.Drawing.Point(11, 9)
        Me.chkCompressorRunStop.Name = "chkCompressorRunStop"
        Me.chkCompressorRunStop.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkCompressorRunStop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkCompressorRunStop.Properties.Appearance.Options.UseFont = True
        Me.chkCompressorRunStop.Properties.Appearance.Options.UseForeColor = True
        Me.chkCompressorRunStop.Properties.Caption = "Compressor Run"
        Me.chkCompressorRunStop.Size = New System.Drawing.Size(126, 20)
        Me.chkCompressorRunStop.TabIndex = 28
        '
        'chkRemoteReset
        '
        Me.chkRemoteReset.Location = New System.Drawing.Point(234, 9)
        Me.chkRemoteReset.Name = "chkRemoteReset"
        Me.chkRemoteReset.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkRemoteReset.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkRemoteReset.Properties.Appearance.Options.UseFont = True
        Me.chkRemoteReset.Properties.Appearance.Options.UseForeColor = True
        Me.chkRemoteReset.Properties.Caption = "Remote Reset"
        Me.chkRemoteReset.Size = New System.Drawing.Size(112, 20)
        Me.chkRemoteReset.TabIndex = 29
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.Appearance.Options.UseFont = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.PanelControl7)
        Me.GroupControl5.Location = New System.Drawing.Point(409, 3)
        Me.GroupControl5.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(362, 647)
        Me.GroupControl5.TabIndex = 0
        Me.GroupControl5.Text = "Module Configuration"
        '
        'PanelControl7
        '
        Me.PanelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl7.Appearance.Options.UseBackColor = True
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.numUnloaderPeriod)
        Me.PanelControl7.Controls.Add(Me.chkEXVPositionForManualControl)
        Me.PanelControl7.Controls.Add(Me.cmbPIDDirectionsOfTheMovement)
        Me.PanelControl7.Controls.Add(Me.lblUnloaderPeriod)
        Me.PanelControl7.Controls.Add(Me.lblPIDSetpointValueSet)
        Me.PanelControl7.Controls.Add(Me.lblPIDSampleTime)
        Me.PanelControl7.Controls.Add(Me.chkUnloaderPeriod)
        Me.PanelControl7.Controls.Add(Me.lblDiffrentialCoeffiecientSet)
        Me.PanelControl7.Controls.Add(Me.lblPIDDirectionsOfTheMovement)
        Me.PanelControl7.Controls.Add(Me.lblIntegralCoeffiecientSet)
        Me.PanelControl7.Controls.Add(Me.lblProportionalityCoeffiecientSet)
        Me.PanelControl7.Controls.Add(Me.lblDebounceTimeBelowResetpoint)
        Me.PanelControl7.Controls.Add(Me.lblDebounceTimeAboveSetPoint)
        Me.PanelControl7.Controls.Add(Me.lblTempResetPoint)
        Me.PanelControl7.Controls.Add(Me.lblMinOffTime)
        Me.PanelControl7.Controls.Add(Me.lblTempSetPoint)
        Me.PanelControl7.Controls.Add(Me.lblMinONTime)
        Me.PanelControl7.Controls.Add(Me.txtTempSetPoint)
        Me.PanelControl7.Controls.Add(Me.txtTempResetPoint)
        Me.PanelControl7.Controls.Add(Me.lblDLTTripPoint)
        Me.PanelControl7.Controls.Add(Me.LabelControl37)
        Me.PanelControl7.Controls.Add(Me.LabelControl5)
        Me.PanelControl7.Controls.Add(Me.txtShortCycling)
        Me.PanelControl7.Controls.Add(Me.lblOpenCircuitAlarmDelayTime)
        Me.PanelControl7.Controls.Add(Me.txtEXVPositionForManualControl)
        Me.PanelControl7.Controls.Add(Me.txtPIDSetpointValueSet)
        Me.PanelControl7.Controls.Add(Me.txtPIDSampleTime)
        Me.PanelControl7.Controls.Add(Me.txtDiffrentialCoeffiecientSet)
        Me.PanelControl7.Controls.Add(Me.txtIntegralCoeffiecientSet)
        Me.PanelControl7.Controls.Add(Me.txtOpenCircuitAlarmDelayTime)
        Me.PanelControl7.Controls.Add(Me.txtProportionalityCoeffiecientSet)
        Me.PanelControl7.Controls.Add(Me.lblLowVoltageTripSetPoint)
        Me.PanelControl7.Controls.Add(Me.txtDebounceTimeBelowResetpoint)
        Me.PanelControl7.Controls.Add(Me.txtDebounceTimeAboveSetPoint)
        Me.PanelControl7.Controls.Add(Me.txtLowVoltageTripSetPoint)
        Me.PanelControl7.Controls.Add(Me.txtMinOffTime)
        Me.PanelControl7.Controls.Add(Me.txtDLTTripPoint)
        Me.PanelControl7.Controls.Add(Me.txtMinOnTime)
        Me.PanelControl7.Controls.Add(Me.txtDLTSetPoint)
        Me.PanelControl7.Controls.Add(Me.txtDLTWaittime)
        Me.PanelControl7.Controls.Add(Me.lblDLTResetPoint)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(358, 623)
        Me.PanelControl7.TabIndex = 0
        '
        'numUnloaderPeriod
        '
        Me.numUnloaderPeriod.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numUnloaderPeriod.Location = New System.Drawing.Point(254, 586)
        Me.numUnloaderPeriod.Name = "numUnloaderPeriod"
        Me.numUnloaderPeriod.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.numUnloaderPeriod.Properties.Appearance.Options.UseFont = True
        Me.numUnloaderPeriod.Properties.Appearance.Options.UseTextOptions = True
        Me.numUnloaderPeriod.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.numUnloaderPeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.numUnloaderPeriod.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numUnloaderPeriod.Properties.MinValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numUnloaderPeriod.Size = New System.Drawing.Size(88, 20)
        Me.numUnloaderPeriod.TabIndex = 34
        Me.numUnloaderPeriod.Visible = False
        '
        'chkEXVPositionForManualControl
        '
        Me.chkEXVPositionForManualControl.Location = New System.Drawing.Point(50, 555)
        Me.chkEXVPositionForManualControl.Name = "chkEXVPositionForManualControl"
        Me.chkEXVPositionForManualControl.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkEXVPositionForManualControl.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkEXVPositionForManualControl.Properties.Appearance.Options.UseFont = True
        Me.chkEXVPositionForManualControl.Properties.Appearance.Options.UseForeColor = True
        Me.chkEXVPositionForManualControl.Properties.Caption = "EXV Position for Manual Control"
        Me.chkEXVPositionForManualControl.Properties.ReadOnly = True
        Me.chkEXVPositionForManualControl.Size = New System.Drawing.Size(194, 20)
        Me.chkEXVPositionForManualControl.TabIndex = 24
        Me.chkEXVPositionForManualControl.Visible = False
        '
        'cmbPIDDirectionsOfTheMovement
        '
        Me.cmbPIDDirectionsOfTheMovement.Location = New System.Drawing.Point(254, 621)
        Me.cmbPIDDirectionsOfTheMovement.Name = "cmbPIDDirectionsOfTheMovement"
        Me.cmbPIDDirectionsOfTheMovement.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmbPIDDirectionsOfTheMovement.Properties.Appearance.Options.UseFont = True
        Me.cmbPIDDirectionsOfTheMovement.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPIDDirectionsOfTheMovement.Properties.Items.AddRange(New Object() {"Negative", "Positive"})
        Me.cmbPIDDirectionsOfTheMovement.Properties.ReadOnly = True
        Me.cmbPIDDirectionsOfTheMovement.Size = New System.Drawing.Size(88, 20)
        Me.cmbPIDDirectionsOfTheMovement.TabIndex = 22
        Me.cmbPIDDirectionsOfTheMovement.Visible = False
        '
        'lblUnloaderPeriod
        '
        Me.lblUnloaderPeriod.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblUnloaderPeriod.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblUnloaderPeriod.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblUnloaderPeriod.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblUnloaderPeriod.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUnloaderPeriod.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblUnloaderPeriod.Location = New System.Drawing.Point(12, 582)
        Me.lblUnloaderPeriod.Name = "lblUnloaderPeriod"
        Me.lblUnloaderPeriod.Size = New System.Drawing.Size(236, 27)
        Me.lblUnloaderPeriod.TabIndex = 41
        Me.lblUnloaderPeriod.Text = "Unloader Period (Seconds)"
        Me.lblUnloaderPeriod.Visible = False
        '
        'lblPIDSetpointValueSet
        '
        Me.lblPIDSetpointValueSet.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPIDSetpointValueSet.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblPIDSetpointValueSet.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblPIDSetpointValueSet.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblPIDSetpointValueSet.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPIDSetpointValueSet.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblPIDSetpointValueSet.Location = New System.Drawing.Point(8, 520)
        Me.lblPIDSetpointValueSet.Name = "lblPIDSetpointValueSet"
        Me.lblPIDSetpointValueSet.Size = New System.Drawing.Size(236, 27)
        Me.lblPIDSetpointValueSet.TabIndex = 41
        Me.lblPIDSetpointValueSet.Text = "PID Setpoint Value Set (-70 to 585.35 ° F)"
        Me.lblPIDSetpointValueSet.Visible = False
        '
        'lblPIDSampleTime
        '
        Me.lblPIDSampleTime.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPIDSampleTime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblPIDSampleTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblPIDSampleTime.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblPIDSampleTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPIDSampleTime.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblPIDSampleTime.Location = New System.Drawing.Point(12, 488)
        Me.lblPIDSampleTime.Name = "lblPIDSampleTime"
        Me.lblPIDSampleTime.Size = New System.Drawing.Size(236, 27)
        Me.lblPIDSampleTime.TabIndex = 41
        Me.lblPIDSampleTime.Text = "PID Sample Time (1 to 50 Seconds)"
        Me.lblPIDSampleTime.Visible = False
        '
        'chkUnloaderPeriod
        '
        Me.chkUnloaderPeriod.Location = New System.Drawing.Point(34, 620)
        Me.chkUnloaderPeriod.Name = "chkUnloaderPeriod"
        Me.chkUnloaderPeriod.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkUnloaderPeriod.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkUnloaderPeriod.Properties.Appearance.Options.UseFont = True
        Me.chkUnloaderPeriod.Properties.Appearance.Options.UseForeColor = True
        Me.chkUnloaderPeriod.Properties.Caption = "Unloader Period (Seconds)"
        Me.chkUnloaderPeriod.Size = New System.Drawing.Size(175, 20)
        Me.chkUnloaderPeriod.TabIndex = 33
        '
        'lblDiffrentialCoeffiecientSet
        '
        Me.lblDiffrentialCoeffiecientSet.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDiffrentialCoeffiecientSet.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDiffrentialCoeffiecientSet.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDiffrentialCoeffiecientSet.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblDiffrentialCoeffiecientSet.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDiffrentialCoeffiecientSet.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblDiffrentialCoeffiecientSet.Location = New System.Drawing.Point(8, 456)
        Me.lblDiffrentialCoeffiecientSet.Name = "lblDiffrentialCoeffiecientSet"
        Me.lblDiffrentialCoeffiecientSet.Size = New System.Drawing.Size(236, 27)
        Me.lblDiffrentialCoeffiecientSet.TabIndex = 41
        Me.lblDiffrentialCoeffiecientSet.Text = "Diffrential Coeffiecient Set (0 to 655.35)"
        Me.lblDiffrentialCoeffiecientSet.Visible = False
        '
        'lblPIDDirectionsOfTheMovement
        '
        Me.lblPIDDirectionsOfTheMovement.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPIDDirectionsOfTheMovement.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblPIDDirectionsOfTheMovement.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblPIDDirectionsOfTheMovement.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblPIDDirectionsOfTheMovement.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPIDDirectionsOfTheMovement.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblPIDDirectionsOfTheMovement.Location = New System.Drawing.Point(8, 622)
        Me.lblPIDDirectionsOfTheMovement.Name = "lblPIDDirectionsOfTheMovement"
        Me.lblPIDDirectionsOfTheMovement.Size = New System.Drawing.Size(236, 27)
        Me.lblPIDDirectionsOfTheMovement.TabIndex = 41
        Me.lblPIDDirectionsOfTheMovement.Text = "PID Directions of the movement"
        Me.lblPIDDirectionsOfTheMovement.Visible = False
        '
        'lblIntegralCoeffiecientSet
        '
        Me.lblIntegralCoeffiecientSet.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblIntegralCoeffiecientSet.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblIntegralCoeffiecientSet.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblIntegralCoeffiecientSet.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblIntegralCoeffiecientSet.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblIntegralCoeffiecientSet.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblIntegralCoeffiecientSet.Location = New System.Drawing.Point(8, 424)
        Me.lblIntegralCoeffiecientSet.Name = "lblIntegralCoeffiecientSet"
        Me.lblIntegralCoeffiecientSet.Size = New System.Drawing.Size(236, 27)
        Me.lblIntegralCoeffiecientSet.TabIndex = 41
        Me.lblIntegralCoeffiecientSet.Text = "Integral Coeffiecient Set (0 to 655.35)"
        Me.lblIntegralCoeffiecientSet.Visible = False
        '
        'lblProportionalityCoeffiecientSet
        '
        Me.lblProportionalityCoeffiecientSet.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblProportionalityCoeffiecientSet.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblProportionalityCoeffiecientSet.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblProportionalityCoeffiecientSet.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblProportionalityCoeffiecientSet.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblProportionalityCoeffiecientSet.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblProportionalityCoeffiecientSet.Location = New System.Drawing.Point(-12, 392)
        Me.lblProportionalityCoeffiecientSet.Name = "lblProportionalityCoeffiecientSet"
        Me.lblProportionalityCoeffiecientSet.Size = New System.Drawing.Size(256, 27)
        Me.lblProportionalityCoeffiecientSet.TabIndex = 41
        Me.lblProportionalityCoeffiecientSet.Text = "Proportionality Coeffiecient Set (0 to 655.35)"
        Me.lblProportionalityCoeffiecientSet.Visible = False
        '
        'lblDebounceTimeBelowResetpoint
        '
        Me.lblDebounceTimeBelowResetpoint.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDebounceTimeBelowResetpoint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDebounceTimeBelowResetpoint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDebounceTimeBelowResetpoint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblDebounceTimeBelowResetpoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDebounceTimeBelowResetpoint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblDebounceTimeBelowResetpoint.Location = New System.Drawing.Point(8, 361)
        Me.lblDebounceTimeBelowResetpoint.Name = "lblDebounceTimeBelowResetpoint"
        Me.lblDebounceTimeBelowResetpoint.Size = New System.Drawing.Size(236, 27)
        Me.lblDebounceTimeBelowResetpoint.TabIndex = 41
        Me.lblDebounceTimeBelowResetpoint.Text = "Debounce time Compressor is below Reset Setpoint (0 to 255 Seconds)"
        Me.lblDebounceTimeBelowResetpoint.Visible = False
        '
        'lblDebounceTimeAboveSetPoint
        '
        Me.lblDebounceTimeAboveSetPoint.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDebounceTimeAboveSetPoint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDebounceTimeAboveSetPoint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDebounceTimeAboveSetPoint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblDebounceTimeAboveSetPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDebounceTimeAboveSetPoint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblDebounceTimeAboveSetPoint.Location = New System.Drawing.Point(8, 328)
        Me.lblDebounceTimeAboveSetPoint.Name = "lblDebounceTimeAboveSetPoint"
        Me.lblDebounceTimeAboveSetPoint.Size = New System.Drawing.Size(236, 27)
        Me.lblDebounceTimeAboveSetPoint.TabIndex = 41
        Me.lblDebounceTimeAboveSetPoint.Text = "Debounce time above Setpoint before taking action (0 to 255 Seconds)"
        Me.lblDebounceTimeAboveSetPoint.Visible = False
        '
        'lblMinOffTime
        '
        Me.lblMinOffTime.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblMinOffTime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblMinOffTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblMinOffTime.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblMinOffTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMinOffTime.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblMinOffTime.Location = New System.Drawing.Point(30, 232)
        Me.lblMinOffTime.Name = "lblMinOffTime"
        Me.lblMinOffTime.Size = New System.Drawing.Size(214, 27)
        Me.lblMinOffTime.TabIndex = 41
        Me.lblMinOffTime.Text = "Minimum OFF Time (0.1 to 15 Minutes)"
        '
        'lblMinONTime
        '
        Me.lblMinONTime.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblMinONTime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblMinONTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblMinONTime.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblMinONTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMinONTime.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblMinONTime.Location = New System.Drawing.Point(30, 200)
        Me.lblMinONTime.Name = "lblMinONTime"
        Me.lblMinONTime.Size = New System.Drawing.Size(214, 27)
        Me.lblMinONTime.TabIndex = 41
        Me.lblMinONTime.Text = "Minimum ON Time (0.1 to 15 Minutes)"
        '
        'lblDLTTripPoint
        '
        Me.lblDLTTripPoint.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDLTTripPoint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDLTTripPoint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDLTTripPoint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblDLTTripPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDLTTripPoint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblDLTTripPoint.Location = New System.Drawing.Point(30, 133)
        Me.lblDLTTripPoint.Name = "lblDLTTripPoint"
        Me.lblDLTTripPoint.Size = New System.Drawing.Size(214, 33)
        Me.lblDLTTripPoint.TabIndex = 39
        Me.lblDLTTripPoint.Text = "Discharge Temperature Threshold: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(170 to 286 ° F)"
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl37.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl37.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl37.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl37.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl37.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl37.Location = New System.Drawing.Point(30, 101)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(214, 33)
        Me.LabelControl37.TabIndex = 38
        Me.LabelControl37.Text = "Short Cycling  (2 to 480 Compressor Starts per 24 hours)"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl5.Location = New System.Drawing.Point(8, 5)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(236, 33)
        Me.LabelControl5.TabIndex = 36
        Me.LabelControl5.Text = "Severe Alert OFF Time:  (10 to 40 Minutes)"
        '
        'txtShortCycling
        '
        Me.txtShortCycling.Location = New System.Drawing.Point(254, 108)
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
        Me.txtShortCycling.TabIndex = 9
        '
        'lblOpenCircuitAlarmDelayTime
        '
        Me.lblOpenCircuitAlarmDelayTime.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblOpenCircuitAlarmDelayTime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblOpenCircuitAlarmDelayTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblOpenCircuitAlarmDelayTime.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblOpenCircuitAlarmDelayTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOpenCircuitAlarmDelayTime.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblOpenCircuitAlarmDelayTime.Location = New System.Drawing.Point(40, 37)
        Me.lblOpenCircuitAlarmDelayTime.Name = "lblOpenCircuitAlarmDelayTime"
        Me.lblOpenCircuitAlarmDelayTime.Size = New System.Drawing.Size(204, 33)
        Me.lblOpenCircuitAlarmDelayTime.TabIndex = 37
        Me.lblOpenCircuitAlarmDelayTime.Text = "Open Circuit Warning Delay Time: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(180  to 360 Minutes)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtEXVPositionForManualControl
        '
        Me.txtEXVPositionForManualControl.Location = New System.Drawing.Point(254, 556)
        Me.txtEXVPositionForManualControl.Name = "txtEXVPositionForManualControl"
        Me.txtEXVPositionForManualControl.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtEXVPositionForManualControl.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEXVPositionForManualControl.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtEXVPositionForManualControl.Properties.Appearance.Options.UseBackColor = True
        Me.txtEXVPositionForManualControl.Properties.Appearance.Options.UseFont = True
        Me.txtEXVPositionForManualControl.Properties.Appearance.Options.UseForeColor = True
        Me.txtEXVPositionForManualControl.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtEXVPositionForManualControl.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtEXVPositionForManualControl.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtEXVPositionForManualControl.Properties.MaxLength = 5
        Me.txtEXVPositionForManualControl.Properties.ReadOnly = True
        Me.txtEXVPositionForManualControl.Size = New System.Drawing.Size(88, 20)
        Me.txtEXVPositionForManualControl.TabIndex = 25
        Me.txtEXVPositionForManualControl.Visible = False
        '
        'txtPIDSetpointValueSet
        '
        Me.txtPIDSetpointValueSet.Location = New System.Drawing.Point(254, 524)
        Me.txtPIDSetpointValueSet.Name = "txtPIDSetpointValueSet"
        Me.txtPIDSetpointValueSet.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPIDSetpointValueSet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIDSetpointValueSet.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPIDSetpointValueSet.Properties.Appearance.Options.UseBackColor = True
        Me.txtPIDSetpointValueSet.Properties.Appearance.Options.UseFont = True
        Me.txtPIDSetpointValueSet.Properties.Appearance.Options.UseForeColor = True
        Me.txtPIDSetpointValueSet.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtPIDSetpointValueSet.Properties.MaxLength = 5
        Me.txtPIDSetpointValueSet.Properties.ReadOnly = True
        Me.txtPIDSetpointValueSet.Size = New System.Drawing.Size(88, 20)
        Me.txtPIDSetpointValueSet.TabIndex = 23
        Me.txtPIDSetpointValueSet.Visible = False
        '
        'txtPIDSampleTime
        '
        Me.txtPIDSampleTime.Location = New System.Drawing.Point(254, 492)
        Me.txtPIDSampleTime.Name = "txtPIDSampleTime"
        Me.txtPIDSampleTime.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPIDSampleTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub

End Class
