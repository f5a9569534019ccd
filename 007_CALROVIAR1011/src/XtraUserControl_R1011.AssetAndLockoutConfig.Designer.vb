Partial Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'txtPIDSampleTime
        '
        Me.txtPIDSampleTime.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPIDSampleTime.Properties.Appearance.Options.UseBackColor = True
        Me.txtPIDSampleTime.Properties.Appearance.Options.UseFont = True
        Me.txtPIDSampleTime.Properties.Appearance.Options.UseForeColor = True
        Me.txtPIDSampleTime.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtPIDSampleTime.Properties.MaxLength = 5
        Me.txtPIDSampleTime.Properties.ReadOnly = True
        Me.txtPIDSampleTime.Size = New System.Drawing.Size(88, 20)
        Me.txtPIDSampleTime.TabIndex = 21
        Me.txtPIDSampleTime.Visible = False
        '
        'txtDiffrentialCoeffiecientSet
        '
        Me.txtDiffrentialCoeffiecientSet.Location = New System.Drawing.Point(254, 460)
        Me.txtDiffrentialCoeffiecientSet.Name = "txtDiffrentialCoeffiecientSet"
        Me.txtDiffrentialCoeffiecientSet.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDiffrentialCoeffiecientSet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiffrentialCoeffiecientSet.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDiffrentialCoeffiecientSet.Properties.Appearance.Options.UseBackColor = True
        Me.txtDiffrentialCoeffiecientSet.Properties.Appearance.Options.UseFont = True
        Me.txtDiffrentialCoeffiecientSet.Properties.Appearance.Options.UseForeColor = True
        Me.txtDiffrentialCoeffiecientSet.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDiffrentialCoeffiecientSet.Properties.MaxLength = 5
        Me.txtDiffrentialCoeffiecientSet.Properties.ReadOnly = True
        Me.txtDiffrentialCoeffiecientSet.Size = New System.Drawing.Size(88, 20)
        Me.txtDiffrentialCoeffiecientSet.TabIndex = 20
        Me.txtDiffrentialCoeffiecientSet.Visible = False
        '
        'txtIntegralCoeffiecientSet
        '
        Me.txtIntegralCoeffiecientSet.Location = New System.Drawing.Point(254, 428)
        Me.txtIntegralCoeffiecientSet.Name = "txtIntegralCoeffiecientSet"
        Me.txtIntegralCoeffiecientSet.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtIntegralCoeffiecientSet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntegralCoeffiecientSet.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtIntegralCoeffiecientSet.Properties.Appearance.Options.UseBackColor = True
        Me.txtIntegralCoeffiecientSet.Properties.Appearance.Options.UseFont = True
        Me.txtIntegralCoeffiecientSet.Properties.Appearance.Options.UseForeColor = True
        Me.txtIntegralCoeffiecientSet.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtIntegralCoeffiecientSet.Properties.MaxLength = 5
        Me.txtIntegralCoeffiecientSet.Properties.ReadOnly = True
        Me.txtIntegralCoeffiecientSet.Size = New System.Drawing.Size(88, 20)
        Me.txtIntegralCoeffiecientSet.TabIndex = 19
        Me.txtIntegralCoeffiecientSet.Visible = False
        '
        'txtOpenCircuitAlarmDelayTime
        '
        Me.txtOpenCircuitAlarmDelayTime.Location = New System.Drawing.Point(254, 44)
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
        'txtProportionalityCoeffiecientSet
        '
        Me.txtProportionalityCoeffiecientSet.Location = New System.Drawing.Point(254, 396)
        Me.txtProportionalityCoeffiecientSet.Name = "txtProportionalityCoeffiecientSet"
        Me.txtProportionalityCoeffiecientSet.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtProportionalityCoeffiecientSet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProportionalityCoeffiecientSet.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtProportionalityCoeffiecientSet.Properties.Appearance.Options.UseBackColor = True
        Me.txtProportionalityCoeffiecientSet.Properties.Appearance.Options.UseFont = True
        Me.txtProportionalityCoeffiecientSet.Properties.Appearance.Options.UseForeColor = True
        Me.txtProportionalityCoeffiecientSet.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtProportionalityCoeffiecientSet.Properties.MaxLength = 5
        Me.txtProportionalityCoeffiecientSet.Properties.ReadOnly = True
        Me.txtProportionalityCoeffiecientSet.Size = New System.Drawing.Size(88, 20)
        Me.txtProportionalityCoeffiecientSet.TabIndex = 18
        Me.txtProportionalityCoeffiecientSet.Visible = False
        '
        'lblLowVoltageTripSetPoint
        '
        Me.lblLowVoltageTripSetPoint.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblLowVoltageTripSetPoint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblLowVoltageTripSetPoint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblLowVoltageTripSetPoint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblLowVoltageTripSetPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLowVoltageTripSetPoint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLowVoltageTripSetPoint.Location = New System.Drawing.Point(90, 69)
        Me.lblLowVoltageTripSetPoint.Name = "lblLowVoltageTripSetPoint"
        Me.lblLowVoltageTripSetPoint.Size = New System.Drawing.Size(154, 33)
        Me.lblLowVoltageTripSetPoint.TabIndex = 38
        Me.lblLowVoltageTripSetPoint.Text = "Low Voltage Trip Set Point (Automatically Set)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtDebounceTimeBelowResetpoint
        '
        Me.txtDebounceTimeBelowResetpoint.Location = New System.Drawing.Point(254, 364)
        Me.txtDebounceTimeBelowResetpoint.Name = "txtDebounceTimeBelowResetpoint"
        Me.txtDebounceTimeBelowResetpoint.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDebounceTimeBelowResetpoint.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebounceTimeBelowResetpoint.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDebounceTimeBelowResetpoint.Properties.Appearance.Options.UseBackColor = True
        Me.txtDebounceTimeBelowResetpoint.Properties.Appearance.Options.UseFont = True
        Me.txtDebounceTimeBelowResetpoint.Properties.Appearance.Options.UseForeColor = True
        Me.txtDebounceTimeBelowResetpoint.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDebounceTimeBelowResetpoint.Properties.MaxLength = 5
        Me.txtDebounceTimeBelowResetpoint.Size = New System.Drawing.Size(88, 20)
        Me.txtDebounceTimeBelowResetpoint.TabIndex = 17
        Me.txtDebounceTimeBelowResetpoint.Visible = False
        '
        'txtDebounceTimeAboveSetPoint
        '
        Me.txtDebounceTimeAboveSetPoint.Location = New System.Drawing.Point(254, 332)
        Me.txtDebounceTimeAboveSetPoint.Name = "txtDebounceTimeAboveSetPoint"
        Me.txtDebounceTimeAboveSetPoint.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDebounceTimeAboveSetPoint.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebounceTimeAboveSetPoint.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDebounceTimeAboveSetPoint.Properties.Appearance.Options.UseBackColor = True
        Me.txtDebounceTimeAboveSetPoint.Properties.Appearance.Options.UseFont = True
        Me.txtDebounceTimeAboveSetPoint.Properties.Appearance.Options.UseForeColor = True
        Me.txtDebounceTimeAboveSetPoint.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDebounceTimeAboveSetPoint.Properties.MaxLength = 5
        Me.txtDebounceTimeAboveSetPoint.Size = New System.Drawing.Size(88, 20)
        Me.txtDebounceTimeAboveSetPoint.TabIndex = 16
        Me.txtDebounceTimeAboveSetPoint.Visible = False
        '
        'txtLowVoltageTripSetPoint
        '
        Me.txtLowVoltageTripSetPoint.Location = New System.Drawing.Point(254, 76)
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
        Me.txtLowVoltageTripSetPoint.TabIndex = 8
        Me.txtLowVoltageTripSetPoint.TabStop = False
        '
        'txtMinOffTime
        '
        Me.txtMinOffTime.Location = New System.Drawing.Point(254, 236)
        Me.txtMinOffTime.Name = "txtMinOffTime"
        Me.txtMinOffTime.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMinOffTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOffTime.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtMinOffTime.Properties.Appearance.Options.UseBackColor = True
        Me.txtMinOffTime.Properties.Appearance.Options.UseFont = True
        Me.txtMinOffTime.Properties.Appearance.Options.UseForeColor = True
        Me.txtMinOffTime.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtMinOffTime.Properties.MaxLength = 4
        Me.txtMinOffTime.Size = New System.Drawing.Size(88, 20)
        Me.txtMinOffTime.TabIndex = 13
        '
        'txtDLTTripPoint
        '
        Me.txtDLTTripPoint.Location = New System.Drawing.Point(254, 140)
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
        Me.txtDLTTripPoint.TabIndex = 10
        '
        'txtMinOnTime
        '
        Me.txtMinOnTime.Location = New System.Drawing.Point(254, 204)
        Me.txtMinOnTime.Name = "txtMinOnTime"
        Me.txtMinOnTime.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMinOnTime.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinOnTime.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtMinOnTime.Properties.Appearance.Options.UseBackColor = True
        Me.txtMinOnTime.Properties.Appearance.Options.UseFont = True
        Me.txtMinOnTime.Properties.Appearance.Options.UseForeColor = True
        Me.txtMinOnTime.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtMinOnTime.Properties.MaxLength = 4
        Me.txtMinOnTime.Size = New System.Drawing.Size(88, 20)
        Me.txtMinOnTime.TabIndex = 12
        '
        'txtDLTSetPoint
        '
        Me.txtDLTSetPoint.Location = New System.Drawing.Point(254, 172)
        Me.txtDLTSetPoint.Name = "txtDLTSetPoint"
        Me.txtDLTSetPoint.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDLTSetPoint.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLTSetPoint.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtDLTSetPoint.Properties.Appearance.Options.UseBackColor = True
        Me.txtDLTSetPoint.Properties.Appearance.Options.UseFont = True
        Me.txtDLTSetPoint.Properties.Appearance.Options.UseForeColor = True
        Me.txtDLTSetPoint.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDLTSetPoint.Properties.MaxLength = 5
        Me.txtDLTSetPoint.Size = New System.Drawing.Size(88, 20)
        Me.txtDLTSetPoint.TabIndex = 11
        '
        'txtDLTWaittime
        '
        Me.txtDLTWaittime.Location = New System.Drawing.Point(254, 12)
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
        'lblDLTResetPoint
        '
        Me.lblDLTResetPoint.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDLTResetPoint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDLTResetPoint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDLTResetPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDLTResetPoint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblDLTResetPoint.Location = New System.Drawing.Point(16, 167)
        Me.lblDLTResetPoint.Name = "lblDLTResetPoint"
        Me.lblDLTResetPoint.Size = New System.Drawing.Size(228, 31)
        Me.lblDLTResetPoint.TabIndex = 40
        Me.lblDLTResetPoint.Text = "Discharge Temperature Reset Threshold " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(185 to 275° F)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'grpCtrlComAsset
        '
        Me.grpCtrlComAsset.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlComAsset.Appearance.Options.UseFont = True
        Me.grpCtrlComAsset.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlComAsset.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlComAsset.Controls.Add(Me.PanelControl6)
        Me.grpCtrlComAsset.Location = New System.Drawing.Point(4, 3)
        Me.grpCtrlComAsset.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlComAsset.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlComAsset.Name = "grpCtrlComAsset"
        Me.grpCtrlComAsset.Size = New System.Drawing.Size(394, 424)
        Me.grpCtrlComAsset.TabIndex = 0
        Me.grpCtrlComAsset.Text = "Asset  Information"
        '
        'PanelControl6
        '
        Me.PanelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl6.Appearance.Options.UseBackColor = True
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.lblModuleSerialNumber)
        Me.PanelControl6.Controls.Add(Me.txtFirmwareVer)
        Me.PanelControl6.Controls.Add(Me.LabelControl41)
        Me.PanelControl6.Controls.Add(Me.txtCommSettings)
        Me.PanelControl6.Controls.Add(Me.LabelControl43)
        Me.PanelControl6.Controls.Add(Me.btnWriteLockOutEnable)
        Me.PanelControl6.Controls.Add(Me.lblModulePartNo)
        Me.PanelControl6.Controls.Add(Me.LabelControl7)
        Me.PanelControl6.Controls.Add(Me.LabelControl6)
        Me.PanelControl6.Controls.Add(Me.txtCompressorSerialNumber)
        Me.PanelControl6.Controls.Add(Me.txtCompressorModelNo)
        Me.PanelControl6.Controls.Add(Me.txtModulePartNumber)
        Me.PanelControl6.Controls.Add(Me.txtModuleSerialNumber)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl6.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(390, 400)
        Me.PanelControl6.TabIndex = 0
        '
        'lblModuleSerialNumber
        '
        Me.lblModuleSerialNumber.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblModuleSerialNumber.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblModuleSerialNumber.Location = New System.Drawing.Point(10, 110)
        Me.lblModuleSerialNumber.Name = "lblModuleSerialNumber"
        Me.lblModuleSerialNumber.Size = New System.Drawing.Size(126, 15)
        Me.lblModuleSerialNumber.TabIndex = 54
        Me.lblModuleSerialNumber.Text = "Module Serial Number:"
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
        Me.txtFirmwareVer.Location = New System.Drawing.Point(205, 140)
        Me.txtFirmwareVer.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtFirmwareVer.Name = "txtFirmwareVer"
        Me.txtFirmwareVer.Size = New System.Drawing.Size(167, 20)
        Me.txtFirmwareVer.TabIndex = 47
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl41.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl41.Location = New System.Drawing.Point(10, 142)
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
        Me.txtCommSettings.Location = New System.Drawing.Point(11, 195)
        Me.txtCommSettings.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtCommSettings.Name = "txtCommSettings"
        Me.txtCommSettings.Size = New System.Drawing.Size(361, 20)
        Me.txtCommSettings.TabIndex = 46
        '
        'LabelControl43
        '
        Me.LabelControl43.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl43.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl43.Location = New System.Drawing.Point(10, 174)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(139, 15)
        Me.LabelControl43.TabIndex = 44
        Me.LabelControl43.Text = "Communication Settings:"
        '
        'btnWriteLockOutEnable
        '
        Me.btnWriteLockOutEnable.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnWriteLockOutEnable.Appearance.Options.UseFont = True
        Me.btnWriteLockOutEnable.Location = New System.Drawing.Point(246, 231)
        Me.btnWriteLockOutEnable.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteLockOutEnable.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteLockOutEnable.Name = "btnWriteLockOutEnable"
        Me.btnWriteLockOutEnable.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteLockOutEnable.TabIndex = 5
        Me.btnWriteLockOutEnable.Text = "Write To Module"
        Me.btnWriteLockOutEnable.ToolTip = "Write Asset Information"
        '
        'lblModulePartNo
        '
        Me.lblModulePartNo.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblModulePartNo.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblModulePartNo.Location = New System.Drawing.Point(11, 78)
        Me.lblModulePartNo.Name = "lblModulePartNo"
        Me.lblModulePartNo.Size = New System.Drawing.Size(116, 15)
        Me.lblModulePartNo.TabIndex = 41
        Me.lblModulePartNo.Text = "Module Part Number:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl7.Location = New System.Drawing.Point(11, 46)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(156, 15)
        Me.LabelControl7.TabIndex = 40
        Me.LabelControl7.Text = "Compressor Serial Number:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl6.Location = New System.Drawing.Point(10, 14)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(157, 15)
        Me.LabelControl6.TabIndex = 39
        Me.LabelControl6.Text = "Compressor Model Number:"
        '
        'txtCompressorSerialNumber
        '
        Me.txtCompressorSerialNumber.Location = New System.Drawing.Point(205, 44)
        Me.txtCompressorSerialNumber.Name = "txtCompressorSerialNumber"
        Me.txtCompressorSerialNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCompressorSerialNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompressorSerialNumber.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCompressorSerialNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtCompressorSerialNumber.Properties.Appearance.Options.UseFont = True
        Me.txtCompressorSerialNumber.Properties.Appearance.Options.UseForeColor = True
        Me.txtCompressorSerialNumber.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCompressorSerialNumber.Properties.MaxLength = 10
        Me.txtCompressorSerialNumber.Size = New System.Drawing.Size(166, 20)
        Me.txtCompressorSerialNumber.TabIndex = 2
        '
        'txtCompressorModelNo
        '
        Me.txtCompressorModelNo.Location = New System.Drawing.Point(205, 12)
        Me.txtCompressorModelNo.Name = "txtCompressorModelNo"
        Me.txtCompressorModelNo.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCompressorModelNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompressorModelNo.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCompressorModelNo.Properties.Appearance.Options.UseBackColor = True
        Me.txtCompressorModelNo.Properties.Appearance.Options.UseFont = True
        Me.txtCompressorModelNo.Properties.Appearance.Options.UseForeColor = True
        Me.txtCompressorModelNo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCompressorModelNo.Properties.MaxLength = 17
        Me.txtCompressorModelNo.Size = New System.Drawing.Size(166, 20)
        Me.txtCompressorModelNo.TabIndex = 1
        '
        'txtModulePartNumber
        '
        Me.txtModulePartNumber.Location = New System.Drawing.Point(205, 76)
        Me.txtModulePartNumber.Name = "txtModulePartNumber"
        Me.txtModulePartNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtModulePartNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModulePartNumber.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtModulePartNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtModulePartNumber.Properties.Appearance.Options.UseFont = True
        Me.txtModulePartNumber.Properties.Appearance.Options.UseForeColor = True
        Me.txtModulePartNumber.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtModulePartNumber.Properties.MaxLength = 11
        Me.txtModulePartNumber.Size = New System.Drawing.Size(166, 20)
        Me.txtModulePartNumber.TabIndex = 3
        '
        'txtModuleSerialNumber
        '
        Me.txtModuleSerialNumber.Location = New System.Drawing.Point(206, 108)
        Me.txtModuleSerialNumber.Name = "txtModuleSerialNumber"
        Me.txtModuleSerialNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtModuleSerialNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModuleSerialNumber.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtModuleSerialNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtModuleSerialNumber.Properties.Appearance.Options.UseFont = True
        Me.txtModuleSerialNumber.Properties.Appearance.Options.UseForeColor = True
        Me.txtModuleSerialNumber.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtModuleSerialNumber.Properties.MaxLength = 12
        Me.txtModuleSerialNumber.Size = New System.Drawing.Size(166, 20)
        Me.txtModuleSerialNumber.TabIndex = 4
        '
        'lblTempResetPoint
        '
        Me.lblTempResetPoint.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblTempResetPoint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblTempResetPoint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTempResetPoint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblTempResetPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTempResetPoint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblTempResetPoint.Location = New System.Drawing.Point(8, 296)
        Me.lblTempResetPoint.Name = "lblTempResetPoint"
        Me.lblTempResetPoint.Size = New System.Drawing.Size(236, 27)
        Me.lblTempResetPoint.TabIndex = 41
        Me.lblTempResetPoint.Text = "Temperature Resetpoint (-70 to 585.35 ° F)"
        Me.lblTempResetPoint.Visible = False
        '
        'lblTempSetPoint
        '
        Me.lblTempSetPoint.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblTempSetPoint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblTempSetPoint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTempSetPoint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblTempSetPoint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTempSetPoint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblTempSetPoint.Location = New System.Drawing.Point(17, 264)
        Me.lblTempSetPoint.Name = "lblTempSetPoint"
        Me.lblTempSetPoint.Size = New System.Drawing.Size(227, 27)
        Me.lblTempSetPoint.TabIndex = 41
        Me.lblTempSetPoint.Text = "Temperature Setpoint (-70 to 585.35 ° F)"
        Me.lblTempSetPoint.Visible = False
        '
        'txtTempSetPoint
        '
        Me.txtTempSetPoint.Location = New System.Drawing.Point(254, 268)
        Me.txtTempSetPoint.Name = "txtTempSetPoint"
        Me.txtTempSetPoint.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtTempSetPoint.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTempSetPoint.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTempSetPoint.Properties.Appearance.Options.UseBackColor = True
        Me.txtTempSetPoint.Properties.Appearance.Options.UseFont = True
        Me.txtTempSetPoint.Properties.Appearance.Options.UseForeColor = True
        Me.txtTempSetPoint.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtTempSetPoint.Properties.MaxLength = 7
        Me.txtTempSetPoint.Size = New System.Drawing.Size(88, 20)
        Me.txtTempSetPoint.TabIndex = 14
        Me.txtTempSetPoint.Visible = False
        '
        'txtTempResetPoint
        '
        Me.txtTempResetPoint.Location = New System.Drawing.Point(254, 300)
        Me.txtTempResetPoint.Name = "txtTempResetPoint"
        Me.txtTempResetPoint.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtTempResetPoint.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTempResetPoint.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtTempResetPoint.Properties.Appearance.Options.UseBackColor = True
        Me.txtTempResetPoint.Properties.Appearance.Options.UseFont = True
        Me.txtTempResetPoint.Properties.Appearance.Options.UseForeColor = True
        Me.txtTempResetPoint.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtTempResetPoint.Properties.MaxLength = 7
        Me.txtTempResetPoint.Size = New System.Drawing.Size(88, 20)
        Me.txtTempResetPoint.TabIndex = 15
        Me.txtTempResetPoint.Visible = False
        '
        'btnWriteConfig
        '
        Me.btnWriteConfig.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnWriteConfig.Appearance.Options.UseFont = True
        Me.btnWriteConfig.Location = New System.Drawing.Point(627, 659)
        Me.btnWriteConfig.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteConfig.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteConfig.Name = "btnWriteConfig"
        Me.btnWriteConfig.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteConfig.TabIndex = 26
        Me.btnWriteConfig.Text = "Write To Module"
        Me.btnWriteConfig.ToolTip = "Write Module  and Lockout Configuration"
        '
        'grpCtrlLockOut
        '
        Me.grpCtrlLockOut.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlLockOut.Appearance.Options.UseFont = True
        Me.grpCtrlLockOut.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlLockOut.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlLockOut.AppearanceCaption.Options.UseTextOptions = True
        Me.grpCtrlLockOut.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grpCtrlLockOut.Controls.Add(Me.PanelControl8)
        Me.grpCtrlLockOut.Location = New System.Drawing.Point(4, 433)
        Me.grpCtrlLockOut.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlLockOut.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlLockOut.Name = "grpCtrlLockOut"
        Me.grpCtrlLockOut.Size = New System.Drawing.Size(395, 215)
        Me.grpCtrlLockOut.TabIndex = 1
        Me.grpCtrlLockOut.Text = "Lockout Configuration"
        '
        'PanelControl8
        '
        Me.PanelControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl8.Appearance.Options.UseBackColor = True
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.LabelControl11)
        Me.PanelControl8.Controls.Add(Me.LabelControl10)
        Me.PanelControl8.Controls.Add(Me.lblReversePhase)
        Me.PanelControl8.Controls.Add(Me.lblLockOutonLockRotor)
        Me.PanelControl8.Controls.Add(Me.lblMissingPhase)
        Me.PanelControl8.Controls.Add(Me.lblLockedRotorRange)
        Me.PanelControl8.Controls.Add(Me.lblMissingPhaseRange)
        Me.PanelControl8.Controls.Add(Me.lblHighDischargeTemperatureRange)
        Me.PanelControl8.Controls.Add(Me.lblHighDischargeLineTemperature)
        Me.PanelControl8.Controls.Add(Me.chkReversePhase)
        Me.PanelControl8.Controls.Add(Me.chkLockOutonLockRotor)
        Me.PanelControl8.Controls.Add(Me.chkMissingPhase)
        Me.PanelControl8.Controls.Add(Me.txtReversePhase)
        Me.PanelControl8.Controls.Add(Me.txtMissingPhase)
        Me.PanelControl8.Controls.Add(Me.txtHighDischargeLineTemperature)
        Me.PanelControl8.Controls.Add(Me.chkHighDischargeLineTemperature)
        Me.PanelControl8.Controls.Add(Me.txtLockOutonLockRotor)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl8.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(391, 191)
        Me.PanelControl8.TabIndex = 0
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl11.Location = New System.Drawing.Point(224, 11)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(157, 15)
        Me.LabelControl11.TabIndex = 60
        Me.LabelControl11.Text = "Number of Events to Lockout"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl10.Location = New System.Drawing.Point(169, 11)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(39, 15)
        Me.LabelControl10.TabIndex = 59
        Me.LabelControl10.Text = "Enable"
        '
        'lblReversePhase
        '
        Me.lblReversePhase.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblReversePhase.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblReversePhase.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblReversePhase.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    End Sub
End Class
