Partial Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Me.PanelControl11.Controls.Add(Me.txtScrollHighTempTrip)
        Me.PanelControl11.Controls.Add(Me.lblScrollHighTempReset)
        Me.PanelControl11.Controls.Add(Me.lblScrollHighTempTrip)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl11.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(745, 196)
        Me.PanelControl11.TabIndex = 0
        '
        'grpFunctionalConfiguration
        '
        Me.grpFunctionalConfiguration.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpFunctionalConfiguration.Appearance.Options.UseFont = True
        Me.grpFunctionalConfiguration.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpFunctionalConfiguration.AppearanceCaption.Options.UseFont = True
        Me.grpFunctionalConfiguration.Controls.Add(Me.PanelControl16)
        Me.grpFunctionalConfiguration.Location = New System.Drawing.Point(441, 10)
        Me.grpFunctionalConfiguration.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpFunctionalConfiguration.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpFunctionalConfiguration.Name = "grpFunctionalConfiguration"
        Me.grpFunctionalConfiguration.Size = New System.Drawing.Size(291, 117)
        Me.grpFunctionalConfiguration.TabIndex = 120
        Me.grpFunctionalConfiguration.Text = "Functional Configuration"
        '
        'PanelControl16
        '
        Me.PanelControl16.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl16.Appearance.Options.UseBackColor = True
        Me.PanelControl16.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl16.Controls.Add(Me.txtDebugMonitoringFeature)
        Me.PanelControl16.Controls.Add(Me.chkDebugMonitoringFeature)
        Me.PanelControl16.Controls.Add(Me.txtRemoteAlarm)
        Me.PanelControl16.Controls.Add(Me.chkRemoteAlarm)
        Me.PanelControl16.Controls.Add(Me.txtScrollHighTemp)
        Me.PanelControl16.Controls.Add(Me.chkScrollHighTemp)
        Me.PanelControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl16.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl16.Name = "PanelControl16"
        Me.PanelControl16.Size = New System.Drawing.Size(287, 93)
        Me.PanelControl16.TabIndex = 0
        '
        'txtDebugMonitoringFeature
        '
        Me.txtDebugMonitoringFeature.EditValue = ""
        Me.txtDebugMonitoringFeature.Location = New System.Drawing.Point(196, 66)
        Me.txtDebugMonitoringFeature.Name = "txtDebugMonitoringFeature"
        Me.txtDebugMonitoringFeature.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDebugMonitoringFeature.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtDebugMonitoringFeature.Properties.Appearance.Options.UseBackColor = True
        Me.txtDebugMonitoringFeature.Properties.Appearance.Options.UseFont = True
        Me.txtDebugMonitoringFeature.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDebugMonitoringFeature.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDebugMonitoringFeature.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtDebugMonitoringFeature.Properties.MaxLength = 5
        Me.txtDebugMonitoringFeature.Properties.ReadOnly = True
        Me.txtDebugMonitoringFeature.Size = New System.Drawing.Size(71, 20)
        Me.txtDebugMonitoringFeature.TabIndex = 39
        '
        'chkDebugMonitoringFeature
        '
        Me.chkDebugMonitoringFeature.Location = New System.Drawing.Point(0, 66)
        Me.chkDebugMonitoringFeature.Name = "chkDebugMonitoringFeature"
        Me.chkDebugMonitoringFeature.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkDebugMonitoringFeature.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkDebugMonitoringFeature.Properties.Appearance.Options.UseFont = True
        Me.chkDebugMonitoringFeature.Properties.Appearance.Options.UseForeColor = True
        Me.chkDebugMonitoringFeature.Properties.Caption = "Debug Monitoring Feature"
        Me.chkDebugMonitoringFeature.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style3
        Me.chkDebugMonitoringFeature.Properties.ReadOnly = True
        Me.chkDebugMonitoringFeature.Size = New System.Drawing.Size(176, 22)
        Me.chkDebugMonitoringFeature.TabIndex = 21
        '
        'txtRemoteAlarm
        '
        Me.txtRemoteAlarm.EditValue = ""
        Me.txtRemoteAlarm.Location = New System.Drawing.Point(196, 36)
        Me.txtRemoteAlarm.Name = "txtRemoteAlarm"
        Me.txtRemoteAlarm.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtRemoteAlarm.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtRemoteAlarm.Properties.Appearance.Options.UseBackColor = True
        Me.txtRemoteAlarm.Properties.Appearance.Options.UseFont = True
        Me.txtRemoteAlarm.Properties.Appearance.Options.UseTextOptions = True
        Me.txtRemoteAlarm.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRemoteAlarm.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtRemoteAlarm.Properties.MaxLength = 5
        Me.txtRemoteAlarm.Properties.ReadOnly = True
        Me.txtRemoteAlarm.Size = New System.Drawing.Size(71, 20)
        Me.txtRemoteAlarm.TabIndex = 39
        '
        'chkRemoteAlarm
        '
        Me.chkRemoteAlarm.Location = New System.Drawing.Point(0, 36)
        Me.chkRemoteAlarm.Name = "chkRemoteAlarm"
        Me.chkRemoteAlarm.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkRemoteAlarm.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkRemoteAlarm.Properties.Appearance.Options.UseFont = True
        Me.chkRemoteAlarm.Properties.Appearance.Options.UseForeColor = True
        Me.chkRemoteAlarm.Properties.Caption = "Remote Alarm"
        Me.chkRemoteAlarm.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style3
        Me.chkRemoteAlarm.Properties.ReadOnly = True
        Me.chkRemoteAlarm.Size = New System.Drawing.Size(176, 22)
        Me.chkRemoteAlarm.TabIndex = 20
        '
        'txtScrollHighTemp
        '
        Me.txtScrollHighTemp.EditValue = ""
        Me.txtScrollHighTemp.Location = New System.Drawing.Point(196, 6)
        Me.txtScrollHighTemp.Name = "txtScrollHighTemp"
        Me.txtScrollHighTemp.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtScrollHighTemp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtScrollHighTemp.Properties.Appearance.Options.UseBackColor = True
        Me.txtScrollHighTemp.Properties.Appearance.Options.UseFont = True
        Me.txtScrollHighTemp.Properties.Appearance.Options.UseTextOptions = True
        Me.txtScrollHighTemp.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtScrollHighTemp.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtScrollHighTemp.Properties.MaxLength = 5
        Me.txtScrollHighTemp.Properties.ReadOnly = True
        Me.txtScrollHighTemp.Size = New System.Drawing.Size(71, 20)
        Me.txtScrollHighTemp.TabIndex = 39
        '
        'chkScrollHighTemp
        '
        Me.chkScrollHighTemp.Location = New System.Drawing.Point(0, 6)
        Me.chkScrollHighTemp.Name = "chkScrollHighTemp"
        Me.chkScrollHighTemp.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkScrollHighTemp.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkScrollHighTemp.Properties.Appearance.Options.UseFont = True
        Me.chkScrollHighTemp.Properties.Appearance.Options.UseForeColor = True
        Me.chkScrollHighTemp.Properties.Caption = "Scroll High Temp"
        Me.chkScrollHighTemp.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style3
        Me.chkScrollHighTemp.Properties.ReadOnly = True
        Me.chkScrollHighTemp.Size = New System.Drawing.Size(176, 22)
        Me.chkScrollHighTemp.TabIndex = 19
        '
        'lblCompressorRuntimeAsShortCycleUnits
        '
        Me.lblCompressorRuntimeAsShortCycleUnits.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCompressorRuntimeAsShortCycleUnits.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCompressorRuntimeAsShortCycleUnits.Location = New System.Drawing.Point(220, 136)
        Me.lblCompressorRuntimeAsShortCycleUnits.Name = "lblCompressorRuntimeAsShortCycleUnits"
        Me.lblCompressorRuntimeAsShortCycleUnits.Size = New System.Drawing.Size(36, 15)
        Me.lblCompressorRuntimeAsShortCycleUnits.TabIndex = 39
        Me.lblCompressorRuntimeAsShortCycleUnits.Text = "(mins)"
        '
        'lblScrollHighTempResetUnits
        '
        Me.lblScrollHighTempResetUnits.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblScrollHighTempResetUnits.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblScrollHighTempResetUnits.Location = New System.Drawing.Point(157, 46)
        Me.lblScrollHighTempResetUnits.Name = "lblScrollHighTempResetUnits"
        Me.lblScrollHighTempResetUnits.Size = New System.Drawing.Size(22, 15)
        Me.lblScrollHighTempResetUnits.TabIndex = 39
        Me.lblScrollHighTempResetUnits.Text = "(°C)"
        '
        'lblCompressorRuntimeAsShortCycleRange
        '
        Me.lblCompressorRuntimeAsShortCycleRange.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCompressorRuntimeAsShortCycleRange.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCompressorRuntimeAsShortCycleRange.Location = New System.Drawing.Point(337, 136)
        Me.lblCompressorRuntimeAsShortCycleRange.Name = "lblCompressorRuntimeAsShortCycleRange"
        Me.lblCompressorRuntimeAsShortCycleRange.Size = New System.Drawing.Size(63, 15)
        Me.lblCompressorRuntimeAsShortCycleRange.TabIndex = 39
        Me.lblCompressorRuntimeAsShortCycleRange.Text = "(1 - 6 mins)"
        '
        'lblNoOfEventsForShortCycleWarningRange
        '
        Me.lblNoOfEventsForShortCycleWarningRange.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblNoOfEventsForShortCycleWarningRange.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblNoOfEventsForShortCycleWarningRange.Location = New System.Drawing.Point(337, 166)
        Me.lblNoOfEventsForShortCycleWarningRange.Name = "lblNoOfEventsForShortCycleWarningRange"
        Me.lblNoOfEventsForShortCycleWarningRange.Size = New System.Drawing.Size(53, 15)
        Me.lblNoOfEventsForShortCycleWarningRange.TabIndex = 39
        Me.lblNoOfEventsForShortCycleWarningRange.Text = "(20 - 200)"
        '
        'lblNoOfEventsForSHTLockoutRange
        '
        Me.lblNoOfEventsForSHTLockoutRange.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblNoOfEventsForSHTLockoutRange.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblNoOfEventsForSHTLockoutRange.Location = New System.Drawing.Point(337, 106)
        Me.lblNoOfEventsForSHTLockoutRange.Name = "lblNoOfEventsForSHTLockoutRange"
        Me.lblNoOfEventsForSHTLockoutRange.Size = New System.Drawing.Size(39, 15)
        Me.lblNoOfEventsForSHTLockoutRange.TabIndex = 39
        Me.lblNoOfEventsForSHTLockoutRange.Text = "(4 - 36)"
        '
        'lblNoOfEventsForPhaseLockoutRange
        '
        Me.lblNoOfEventsForPhaseLockoutRange.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblNoOfEventsForPhaseLockoutRange.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblNoOfEventsForPhaseLockoutRange.Location = New System.Drawing.Point(337, 76)
        Me.lblNoOfEventsForPhaseLockoutRange.Name = "lblNoOfEventsForPhaseLockoutRange"
        Me.lblNoOfEventsForPhaseLockoutRange.Size = New System.Drawing.Size(39, 15)
        Me.lblNoOfEventsForPhaseLockoutRange.TabIndex = 39
        Me.lblNoOfEventsForPhaseLockoutRange.Text = "(4 - 24)"
        '
        'lblScrollHighTempResetRange
        '
        Me.lblScrollHighTempResetRange.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblScrollHighTempResetRange.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblScrollHighTempResetRange.Location = New System.Drawing.Point(337, 46)
        Me.lblScrollHighTempResetRange.Name = "lblScrollHighTempResetRange"
        Me.lblScrollHighTempResetRange.Size = New System.Drawing.Size(67, 15)
        Me.lblScrollHighTempResetRange.TabIndex = 39
        Me.lblScrollHighTempResetRange.Text = "(80 - 120°C)"
        '
        'lblScrollHighTempTripRange
        '
        Me.lblScrollHighTempTripRange.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblScrollHighTempTripRange.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblScrollHighTempTripRange.Location = New System.Drawing.Point(337, 16)
        Me.lblScrollHighTempTripRange.Name = "lblScrollHighTempTripRange"
        Me.lblScrollHighTempTripRange.Size = New System.Drawing.Size(74, 15)
        Me.lblScrollHighTempTripRange.TabIndex = 39
        Me.lblScrollHighTempTripRange.Text = "(110 - 150°C)"
        '
        'lblScrollHighTempTripUnits
        '
        Me.lblScrollHighTempTripUnits.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblScrollHighTempTripUnits.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblScrollHighTempTripUnits.Location = New System.Drawing.Point(144, 16)
        Me.lblScrollHighTempTripUnits.Name = "lblScrollHighTempTripUnits"
        Me.lblScrollHighTempTripUnits.Size = New System.Drawing.Size(22, 15)
        Me.lblScrollHighTempTripUnits.TabIndex = 39
        Me.lblScrollHighTempTripUnits.Text = "(°C)"
        '
        'txtOilLubricationTempReset
        '
        Me.txtOilLubricationTempReset.EditValue = ""
        Me.txtOilLubricationTempReset.Location = New System.Drawing.Point(237, 482)
        Me.txtOilLubricationTempReset.Name = "txtOilLubricationTempReset"
        Me.txtOilLubricationTempReset.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtOilLubricationTempReset.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtOilLubricationTempReset.Properties.Appearance.Options.UseBackColor = True
        Me.txtOilLubricationTempReset.Properties.Appearance.Options.UseFont = True
        Me.txtOilLubricationTempReset.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOilLubricationTempReset.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtOilLubricationTempReset.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtOilLubricationTempReset.Properties.MaxLength = 5
        Me.txtOilLubricationTempReset.Properties.ReadOnly = True
        Me.txtOilLubricationTempReset.Size = New System.Drawing.Size(71, 20)
        Me.txtOilLubricationTempReset.TabIndex = 10
        Me.txtOilLubricationTempReset.Visible = False
        '
        'txtNoOfEventsForShortCycleWarning
        '
        Me.txtNoOfEventsForShortCycleWarning.EditValue = ""
        Me.txtNoOfEventsForShortCycleWarning.Location = New System.Drawing.Point(260, 163)
        Me.txtNoOfEventsForShortCycleWarning.Name = "txtNoOfEventsForShortCycleWarning"
        Me.txtNoOfEventsForShortCycleWarning.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNoOfEventsForShortCycleWarning.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtNoOfEventsForShortCycleWarning.Properties.Appearance.Options.UseBackColor = True
        Me.txtNoOfEventsForShortCycleWarning.Properties.Appearance.Options.UseFont = True
        Me.txtNoOfEventsForShortCycleWarning.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNoOfEventsForShortCycleWarning.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNoOfEventsForShortCycleWarning.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtNoOfEventsForShortCycleWarning.Properties.MaxLength = 3
        Me.txtNoOfEventsForShortCycleWarning.Properties.ReadOnly = True
        Me.txtNoOfEventsForShortCycleWarning.Size = New System.Drawing.Size(71, 20)
        Me.txtNoOfEventsForShortCycleWarning.TabIndex = 18
        '
        'txtOilLubricationTempTrip
        '
        Me.txtOilLubricationTempTrip.EditValue = ""
        Me.txtOilLubricationTempTrip.Location = New System.Drawing.Point(237, 452)
        Me.txtOilLubricationTempTrip.Name = "txtOilLubricationTempTrip"
        Me.txtOilLubricationTempTrip.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtOilLubricationTempTrip.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtOilLubricationTempTrip.Properties.Appearance.Options.UseBackColor = True
        Me.txtOilLubricationTempTrip.Properties.Appearance.Options.UseFont = True
        Me.txtOilLubricationTempTrip.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOilLubricationTempTrip.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtOilLubricationTempTrip.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtOilLubricationTempTrip.Properties.MaxLength = 5
        Me.txtOilLubricationTempTrip.Properties.ReadOnly = True
        Me.txtOilLubricationTempTrip.Size = New System.Drawing.Size(71, 20)
        Me.txtOilLubricationTempTrip.TabIndex = 10
        Me.txtOilLubricationTempTrip.Visible = False
        '
        'txtCompressorRuntimeAsShortCycle
        '
        Me.txtCompressorRuntimeAsShortCycle.EditValue = ""
        Me.txtCompressorRuntimeAsShortCycle.Location = New System.Drawing.Point(260, 133)
        Me.txtCompressorRuntimeAsShortCycle.Name = "txtCompressorRuntimeAsShortCycle"
        Me.txtCompressorRuntimeAsShortCycle.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCompressorRuntimeAsShortCycle.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCompressorRuntimeAsShortCycle.Properties.Appearance.Options.UseBackColor = True
        Me.txtCompressorRuntimeAsShortCycle.Properties.Appearance.Options.UseFont = True
        Me.txtCompressorRuntimeAsShortCycle.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCompressorRuntimeAsShortCycle.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCompressorRuntimeAsShortCycle.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtCompressorRuntimeAsShortCycle.Properties.MaxLength = 1
        Me.txtCompressorRuntimeAsShortCycle.Properties.ReadOnly = True
        Me.txtCompressorRuntimeAsShortCycle.Size = New System.Drawing.Size(71, 20)
        Me.txtCompressorRuntimeAsShortCycle.TabIndex = 17
        '
        'lblOilLubricationTempReset
        '
        Me.lblOilLubricationTempReset.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblOilLubricationTempReset.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblOilLubricationTempReset.Location = New System.Drawing.Point(9, 485)
        Me.lblOilLubricationTempReset.Name = "lblOilLubricationTempReset"
        Me.lblOilLubricationTempReset.Size = New System.Drawing.Size(153, 15)
        Me.lblOilLubricationTempReset.TabIndex = 34
        Me.lblOilLubricationTempReset.Text = "Oil Lubrication Temp Reset:"
        Me.lblOilLubricationTempReset.Visible = False
        '
        'lblNoOfEventsForShortCycleWarning
        '
        Me.lblNoOfEventsForShortCycleWarning.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblNoOfEventsForShortCycleWarning.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblNoOfEventsForShortCycleWarning.Location = New System.Drawing.Point(9, 166)
        Me.lblNoOfEventsForShortCycleWarning.Name = "lblNoOfEventsForShortCycleWarning"
        Me.lblNoOfEventsForShortCycleWarning.Size = New System.Drawing.Size(203, 15)
        Me.lblNoOfEventsForShortCycleWarning.TabIndex = 34
        Me.lblNoOfEventsForShortCycleWarning.Text = "No of Events for Short Cycle Warning:"
        '
        'lblOilLubricationTempTrip
        '
        Me.lblOilLubricationTempTrip.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblOilLubricationTempTrip.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblOilLubricationTempTrip.Location = New System.Drawing.Point(9, 455)
        Me.lblOilLubricationTempTrip.Name = "lblOilLubricationTempTrip"
        Me.lblOilLubricationTempTrip.Size = New System.Drawing.Size(141, 15)
        Me.lblOilLubricationTempTrip.TabIndex = 34
        Me.lblOilLubricationTempTrip.Text = "Oil Lubrication Temp Trip:"
        Me.lblOilLubricationTempTrip.Visible = False
        '
        'btnWriteConfig
        '
        Me.btnWriteConfig.Enabled = False
        Me.btnWriteConfig.Location = New System.Drawing.Point(584, 156)
        Me.btnWriteConfig.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteConfig.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteConfig.Name = "btnWriteConfig"
        Me.btnWriteConfig.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteConfig.TabIndex = 22
        Me.btnWriteConfig.Text = "Write To Module"
        '
        'txtNoOfEventsToOilLubricationTempLockout
        '
        Me.txtNoOfEventsToOilLubricationTempLockout.EditValue = ""
        Me.txtNoOfEventsToOilLubricationTempLockout.Location = New System.Drawing.Point(237, 422)
        Me.txtNoOfEventsToOilLubricationTempLockout.Name = "txtNoOfEventsToOilLubricationTempLockout"
        Me.txtNoOfEventsToOilLubricationTempLockout.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNoOfEventsToOilLubricationTempLockout.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtNoOfEventsToOilLubricationTempLockout.Properties.Appearance.Options.UseBackColor = True
        Me.txtNoOfEventsToOilLubricationTempLockout.Properties.Appearance.Options.UseFont = True
        Me.txtNoOfEventsToOilLubricationTempLockout.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNoOfEventsToOilLubricationTempLockout.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNoOfEventsToOilLubricationTempLockout.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtNoOfEventsToOilLubricationTempLockout.Properties.MaxLength = 5
        Me.txtNoOfEventsToOilLubricationTempLockout.Properties.ReadOnly = True
        Me.txtNoOfEventsToOilLubricationTempLockout.Size = New System.Drawing.Size(71, 20)
        Me.txtNoOfEventsToOilLubricationTempLockout.TabIndex = 9
        Me.txtNoOfEventsToOilLubricationTempLockout.Visible = False
        '
        'lblCompressorRuntimeAsShortCycle
        '
        Me.lblCompressorRuntimeAsShortCycle.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCompressorRuntimeAsShortCycle.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCompressorRuntimeAsShortCycle.Location = New System.Drawing.Point(9, 136)
        Me.lblCompressorRuntimeAsShortCycle.Name = "lblCompressorRuntimeAsShortCycle"
        Me.lblCompressorRuntimeAsShortCycle.Size = New System.Drawing.Size(205, 15)
        Me.lblCompressorRuntimeAsShortCycle.TabIndex = 34
        Me.lblCompressorRuntimeAsShortCycle.Text = "Compressor Runtime as Short Cycle:"
        '
        'lblNoOfEventsToOilLubricationTempLockout
        '
        Me.lblNoOfEventsToOilLubricationTempLockout.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblNoOfEventsToOilLubricationTempLockout.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblNoOfEventsToOilLubricationTempLockout.Location = New System.Drawing.Point(9, 425)
        Me.lblNoOfEventsToOilLubricationTempLockout.Name = "lblNoOfEventsToOilLubricationTempLockout"
        Me.lblNoOfEventsToOilLubricationTempLockout.Size = New System.Drawing.Size(248, 15)
        Me.lblNoOfEventsToOilLubricationTempLockout.TabIndex = 35
        Me.lblNoOfEventsToOilLubricationTempLockout.Text = "No of Events to Oil Lubrication Temp Lockout:"
        Me.lblNoOfEventsToOilLubricationTempLockout.Visible = False
        '
        'txtNoOfEventsForSHTLockout
        '
        Me.txtNoOfEventsForSHTLockout.EditValue = ""
        Me.txtNoOfEventsForSHTLockout.Location = New System.Drawing.Point(260, 103)
        Me.txtNoOfEventsForSHTLockout.Name = "txtNoOfEventsForSHTLockout"
        Me.txtNoOfEventsForSHTLockout.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNoOfEventsForSHTLockout.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtNoOfEventsForSHTLockout.Properties.Appearance.Options.UseBackColor = True
        Me.txtNoOfEventsForSHTLockout.Properties.Appearance.Options.UseFont = True
        Me.txtNoOfEventsForSHTLockout.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNoOfEventsForSHTLockout.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNoOfEventsForSHTLockout.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtNoOfEventsForSHTLockout.Properties.MaxLength = 2
        Me.txtNoOfEventsForSHTLockout.Properties.ReadOnly = True
        Me.txtNoOfEventsForSHTLockout.Size = New System.Drawing.Size(71, 20)
        Me.txtNoOfEventsForSHTLockout.TabIndex = 16
        '
        'lblNoOfEventsForSHTLockout
        '
        Me.lblNoOfEventsForSHTLockout.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblNoOfEventsForSHTLockout.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblNoOfEventsForSHTLockout.Location = New System.Drawing.Point(9, 106)
        Me.lblNoOfEventsForSHTLockout.Name = "lblNoOfEventsForSHTLockout"
        Me.lblNoOfEventsForSHTLockout.Size = New System.Drawing.Size(162, 15)
        Me.lblNoOfEventsForSHTLockout.TabIndex = 35
        Me.lblNoOfEventsForSHTLockout.Text = "No of Events for SHT Lockout:"
        '
        'txtNoOfEventsForPhaseLockout
        '
        Me.txtNoOfEventsForPhaseLockout.EditValue = ""
        Me.txtNoOfEventsForPhaseLockout.Location = New System.Drawing.Point(260, 73)
        Me.txtNoOfEventsForPhaseLockout.Name = "txtNoOfEventsForPhaseLockout"
        Me.txtNoOfEventsForPhaseLockout.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNoOfEventsForPhaseLockout.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtNoOfEventsForPhaseLockout.Properties.Appearance.Options.UseBackColor = True
        Me.txtNoOfEventsForPhaseLockout.Properties.Appearance.Options.UseFont = True
        Me.txtNoOfEventsForPhaseLockout.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNoOfEventsForPhaseLockout.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtNoOfEventsForPhaseLockout.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtNoOfEventsForPhaseLockout.Properties.MaxLength = 2
        Me.txtNoOfEventsForPhaseLockout.Properties.ReadOnly = True
        Me.txtNoOfEventsForPhaseLockout.Size = New System.Drawing.Size(71, 20)
        Me.txtNoOfEventsForPhaseLockout.TabIndex = 15
        '
        'lblNoOfEventsForPhaseLockout
        '
        Me.lblNoOfEventsForPhaseLockout.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblNoOfEventsForPhaseLockout.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblNoOfEventsForPhaseLockout.Location = New System.Drawing.Point(9, 76)
        Me.lblNoOfEventsForPhaseLockout.Name = "lblNoOfEventsForPhaseLockout"
        Me.lblNoOfEventsForPhaseLockout.Size = New System.Drawing.Size(174, 15)
        Me.lblNoOfEventsForPhaseLockout.TabIndex = 35
        Me.lblNoOfEventsForPhaseLockout.Text = "No of Events for Phase Lockout:"
        '
        'txtScrollHighTempReset
        '
        Me.txtScrollHighTempReset.EditValue = ""
        Me.txtScrollHighTempReset.Enabled = False
        Me.txtScrollHighTempReset.Location = New System.Drawing.Point(260, 43)
        Me.txtScrollHighTempReset.Name = "txtScrollHighTempReset"
        Me.txtScrollHighTempReset.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtScrollHighTempReset.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtScrollHighTempReset.Properties.Appearance.Options.UseBackColor = True
        Me.txtScrollHighTempReset.Properties.Appearance.Options.UseFont = True
        Me.txtScrollHighTempReset.Properties.Appearance.Options.UseTextOptions = True
        Me.txtScrollHighTempReset.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtScrollHighTempReset.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtScrollHighTempReset.Properties.MaxLength = 5
        Me.txtScrollHighTempReset.Properties.ReadOnly = True
        Me.txtScrollHighTempReset.Size = New System.Drawing.Size(71, 20)
        Me.txtScrollHighTempReset.TabIndex = 14
        '
        'txtScrollHighTempTrip
        '
        Me.txtScrollHighTempTrip.EditValue = ""
        Me.txtScrollHighTempTrip.Location = New System.Drawing.Point(260, 13)
        Me.txtScrollHighTempTrip.Name = "txtScrollHighTempTrip"
        Me.txtScrollHighTempTrip.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtScrollHighTempTrip.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtScrollHighTempTrip.Properties.Appearance.Options.UseBackColor = True
        Me.txtScrollHighTempTrip.Properties.Appearance.Options.UseFont = True
        Me.txtScrollHighTempTrip.Properties.Appearance.Options.UseTextOptions = True
        Me.txtScrollHighTempTrip.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtScrollHighTempTrip.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtScrollHighTempTrip.Properties.MaxLength = 5
        Me.txtScrollHighTempTrip.Properties.ReadOnly = True
        Me.txtScrollHighTempTrip.Size = New System.Drawing.Size(71, 20)
        Me.txtScrollHighTempTrip.TabIndex = 13
        '
        'lblScrollHighTempReset
        '
        Me.lblScrollHighTempReset.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblScrollHighTempReset.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblScrollHighTempReset.Location = New System.Drawing.Point(9, 46)
        Me.lblScrollHighTempReset.Name = "lblScrollHighTempReset"
        Me.lblScrollHighTempReset.Size = New System.Drawing.Size(141, 15)
        Me.lblScrollHighTempReset.TabIndex = 38
        Me.lblScrollHighTempReset.Text = "Scroll High Temp - Reset:"
        '
        'lblScrollHighTempTrip
        '
        Me.lblScrollHighTempTrip.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblScrollHighTempTrip.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblScrollHighTempTrip.Location = New System.Drawing.Point(9, 16)
        Me.lblScrollHighTempTrip.Name = "lblScrollHighTempTrip"
        Me.lblScrollHighTempTrip.Size = New System.Drawing.Size(129, 15)
        Me.lblScrollHighTempTrip.TabIndex = 38
        Me.lblScrollHighTempTrip.Text = "Scroll High Temp - Trip:"
        '
        'XtratbHistory
        '
        Me.XtratbHistory.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbHistory.Appearance.Header.Options.UseFont = True
        Me.XtratbHistory.Controls.Add(Me.PanelControl7)
        Me.XtratbHistory.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbHistory.Name = "XtratbHistory"
        Me.XtratbHistory.Size = New System.Drawing.Size(846, 769)
        Me.XtratbHistory.Text = "Device History"
        '
        'PanelControl7
        '
        Me.PanelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl7.Appearance.Options.UseBackColor = True
        Me.PanelControl7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.XtraUserControl_HistoryCharts1)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(846, 769)
        Me.PanelControl7.TabIndex = 0
        '
        'XtraUserControl_HistoryCharts1
        '
        Me.XtraUserControl_HistoryCharts1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraUserControl_HistoryCharts1.Appearance.Options.UseBackColor = True
        Me.XtraUserControl_HistoryCharts1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraUserControl_HistoryCharts1.Location = New System.Drawing.Point(0, 0)
        Me.XtraUserControl_HistoryCharts1.Name = "XtraUserControl_HistoryCharts1"
        Me.XtraUserControl_HistoryCharts1.Size = New System.Drawing.Size(846, 769)
        Me.XtraUserControl_HistoryCharts1.TabIndex = 34
        '
        'XtratbDataLog
        '
        Me.XtratbDataLog.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbDataLog.Appearance.Header.Options.UseFont = True
        Me.XtratbDataLog.Controls.Add(Me.pnlCtrlDataLog)
        Me.XtratbDataLog.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbDataLog.Name = "XtratbDataLog"
        Me.XtratbDataLog.Size = New System.Drawing.Size(846, 769)
        Me.XtratbDataLog.Text = "Data Logging"
        '
        'pnlCtrlDataLog
        '
        Me.pnlCtrlDataLog.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlDataLog.Appearance.Options.UseBackColor = True
        Me.pnlCtrlDataLog.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlDataLog.Controls.Add(Me.pnlLoggingData)
        Me.pnlCtrlDataLog.Controls.Add(Me.GroupControl12)
        Me.pnlCtrlDataLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlDataLog.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlDataLog.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlDataLog.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlDataLog.Name = "pnlCtrlDataLog"
        Me.pnlCtrlDataLog.Size = New System.Drawing.Size(846, 769)
        Me.pnlCtrlDataLog.TabIndex = 6
        '
        'pnlLoggingData
        '
        Me.pnlLoggingData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoggingData.Controls.Add(Me.FpDataLogging)
        Me.pnlLoggingData.Location = New System.Drawing.Point(0, 124)
        Me.pnlLoggingData.Name = "pnlLoggingData"
        Me.pnlLoggingData.Size = New System.Drawing.Size(846, 645)
        Me.pnlLoggingData.TabIndex = 5
        Me.pnlLoggingData.Visible = False
        '
        'FpDataLogging
        '
        Me.FpDataLogging.AccessibleDescription = ""
        Me.FpDataLogging.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.AsNeeded
        Me.FpDataLogging.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpDataLogging.Location = New System.Drawing.Point(2, 2)
        Me.FpDataLogging.Name = "FpDataLogging"
        Me.FpDataLogging.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.AsNeeded
        Me.FpDataLogging.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpDataLogging_Sheet1})
        Me.FpDataLogging.Size = New System.Drawing.Size(842, 641)
        Me.FpDataLogging.TabIndex = 0
        Me.FpDataLogging.TabStripRatio = 0.153735632183908R
        '
        'FpDataLogging_Sheet1
        '
        Me.FpDataLogging_Sheet1.Reset()
        Me.FpDataLogging_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpDataLogging_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpDataLogging_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.FpDataLogging_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpDataLogging_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GroupControl12
        '
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.rbtnLoggingType)
        Me.GroupControl12.Controls.Add(Me.cboDataLogTimeInterval)
        Me.GroupControl12.Controls.Add(Me.btnSavetoExcel)
        Me.GroupControl12.Controls.Add(Me.btnBrowse)
        Me.GroupControl12.Controls.Add(Me.txtCurrentPath)
        Me.GroupControl12.Controls.Add(Me.lblDatalogTimeInterval)
        Me.GroupControl12.Controls.Add(Me.Label13)
        Me.GroupControl12.Controls.Add(Me.chkLoggingEnable)
        Me.GroupControl12.Location = New System.Drawing.Point(2, 13)
        Me.GroupControl12.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(798, 105)
        Me.GroupControl12.TabIndex = 4
        Me.GroupControl12.Text = "Data Logging"
        '
        'rbtnLoggingType
        '
        Me.rbtnLoggingType.Location = New System.Drawing.Point(41, 47)
        Me.rbtnLoggingType.Name = "rbtnLoggingType"
        Me.rbtnLoggingType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
