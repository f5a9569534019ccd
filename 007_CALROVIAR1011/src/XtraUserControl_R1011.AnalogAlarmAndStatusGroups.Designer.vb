Partial Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl10.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(430, 403)
        Me.PanelControl10.TabIndex = 0
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl38.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl38.Location = New System.Drawing.Point(8, 313)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(222, 15)
        Me.LabelControl38.TabIndex = 67
        Me.LabelControl38.Text = "Capacity Requested by Analog Input (%):"
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl40.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl40.Location = New System.Drawing.Point(8, 283)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(195, 15)
        Me.LabelControl40.TabIndex = 68
        Me.LabelControl40.Text = "Compressor Running Capacity (%):"
        '
        'LabelControl42
        '
        Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl42.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl42.Location = New System.Drawing.Point(8, 253)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(126, 15)
        Me.LabelControl42.TabIndex = 69
        Me.LabelControl42.Text = "Minimum Capacity (%):"
        '
        'txtCapacityRequestedByAnalogInput
        '
        Me.txtCapacityRequestedByAnalogInput.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCapacityRequestedByAnalogInput.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCapacityRequestedByAnalogInput.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCapacityRequestedByAnalogInput.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCapacityRequestedByAnalogInput.AutoEllipsis = True
        Me.txtCapacityRequestedByAnalogInput.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCapacityRequestedByAnalogInput.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCapacityRequestedByAnalogInput.Location = New System.Drawing.Point(285, 310)
        Me.txtCapacityRequestedByAnalogInput.Name = "txtCapacityRequestedByAnalogInput"
        Me.txtCapacityRequestedByAnalogInput.Size = New System.Drawing.Size(95, 21)
        Me.txtCapacityRequestedByAnalogInput.TabIndex = 59
        '
        'txtCompressorRunningCapacity
        '
        Me.txtCompressorRunningCapacity.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCompressorRunningCapacity.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCompressorRunningCapacity.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCompressorRunningCapacity.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCompressorRunningCapacity.AutoEllipsis = True
        Me.txtCompressorRunningCapacity.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCompressorRunningCapacity.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCompressorRunningCapacity.Location = New System.Drawing.Point(285, 280)
        Me.txtCompressorRunningCapacity.Name = "txtCompressorRunningCapacity"
        Me.txtCompressorRunningCapacity.Size = New System.Drawing.Size(95, 21)
        Me.txtCompressorRunningCapacity.TabIndex = 58
        '
        'txtMinimumCapacity
        '
        Me.txtMinimumCapacity.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtMinimumCapacity.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtMinimumCapacity.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtMinimumCapacity.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtMinimumCapacity.AutoEllipsis = True
        Me.txtMinimumCapacity.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtMinimumCapacity.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtMinimumCapacity.Location = New System.Drawing.Point(285, 250)
        Me.txtMinimumCapacity.Name = "txtMinimumCapacity"
        Me.txtMinimumCapacity.Size = New System.Drawing.Size(95, 21)
        Me.txtMinimumCapacity.TabIndex = 57
        '
        'lblThermisterTemp
        '
        Me.lblThermisterTemp.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblThermisterTemp.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblThermisterTemp.Location = New System.Drawing.Point(8, 13)
        Me.lblThermisterTemp.Name = "lblThermisterTemp"
        Me.lblThermisterTemp.Size = New System.Drawing.Size(160, 15)
        Me.lblThermisterTemp.TabIndex = 62
        Me.lblThermisterTemp.Text = "Thermistor Temperature (° F)"
        '
        'lblLineFreq
        '
        Me.lblLineFreq.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblLineFreq.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblLineFreq.Location = New System.Drawing.Point(8, 373)
        Me.lblLineFreq.Name = "lblLineFreq"
        Me.lblLineFreq.Size = New System.Drawing.Size(87, 15)
        Me.lblLineFreq.TabIndex = 61
        Me.lblLineFreq.Text = "Line Frequency:"
        '
        'lblOperatingVoltageNew
        '
        Me.lblOperatingVoltageNew.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblOperatingVoltageNew.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblOperatingVoltageNew.Location = New System.Drawing.Point(8, 343)
        Me.lblOperatingVoltageNew.Name = "lblOperatingVoltageNew"
        Me.lblOperatingVoltageNew.Size = New System.Drawing.Size(101, 15)
        Me.lblOperatingVoltageNew.TabIndex = 60
        Me.lblOperatingVoltageNew.Text = "Operating Voltage:"
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl39.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl39.Location = New System.Drawing.Point(8, 223)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(153, 15)
        Me.LabelControl39.TabIndex = 59
        Me.LabelControl39.Text = "Analog Input Voltage (Volts):"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl9.Location = New System.Drawing.Point(8, 193)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(128, 15)
        Me.LabelControl9.TabIndex = 59
        Me.LabelControl9.Text = "EXV Open Position (%):"
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl36.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl36.Location = New System.Drawing.Point(8, 163)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(122, 15)
        Me.LabelControl36.TabIndex = 59
        Me.LabelControl36.Text = "Module Voltage(Volts):"
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl35.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl35.Location = New System.Drawing.Point(8, 133)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(173, 15)
        Me.LabelControl35.TabIndex = 58
        Me.LabelControl35.Text = "Peak Current at Startup (Amps):"
        '
        'lblCT2
        '
        Me.lblCT2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCT2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCT2.Location = New System.Drawing.Point(8, 73)
        Me.lblCT2.Name = "lblCT2"
        Me.lblCT2.Size = New System.Drawing.Size(198, 15)
        Me.lblCT2.TabIndex = 56
        Me.lblCT2.Text = "Run Winding Current (RMS) (Amps):"
        '
        'lblCT1
        '
        Me.lblCT1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCT1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCT1.Location = New System.Drawing.Point(8, 43)
        Me.lblCT1.Name = "lblCT1"
        Me.lblCT1.Size = New System.Drawing.Size(200, 15)
        Me.lblCT1.TabIndex = 55
        Me.lblCT1.Text = "Start Winding Current (RMS) (Amps):"
        '
        'chk60Hz
        '
        Me.chk60Hz.Enabled = False
        Me.chk60Hz.Location = New System.Drawing.Point(344, 370)
        Me.chk60Hz.Name = "chk60Hz"
        Me.chk60Hz.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chk60Hz.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chk60Hz.Properties.Appearance.Options.UseFont = True
        Me.chk60Hz.Properties.Appearance.Options.UseForeColor = True
        Me.chk60Hz.Properties.Caption = "60 Hz"
        Me.chk60Hz.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chk60Hz.Size = New System.Drawing.Size(69, 22)
        Me.chk60Hz.TabIndex = 63
        '
        'chk50Hz
        '
        Me.chk50Hz.Enabled = False
        Me.chk50Hz.Location = New System.Drawing.Point(279, 370)
        Me.chk50Hz.Name = "chk50Hz"
        Me.chk50Hz.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chk50Hz.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chk50Hz.Properties.Appearance.Options.UseFont = True
        Me.chk50Hz.Properties.Appearance.Options.UseForeColor = True
        Me.chk50Hz.Properties.Caption = "50 Hz"
        Me.chk50Hz.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chk50Hz.Size = New System.Drawing.Size(59, 22)
        Me.chk50Hz.TabIndex = 62
        '
        'chk208V
        '
        Me.chk208V.Enabled = False
        Me.chk208V.Location = New System.Drawing.Point(344, 340)
        Me.chk208V.Name = "chk208V"
        Me.chk208V.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chk208V.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chk208V.Properties.Appearance.Options.UseFont = True
        Me.chk208V.Properties.Appearance.Options.UseForeColor = True
        Me.chk208V.Properties.AutoHeight = False
        Me.chk208V.Properties.Caption = "208/230 V"
        Me.chk208V.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chk208V.Size = New System.Drawing.Size(91, 22)
        Me.chk208V.TabIndex = 61
        '
        'chk110Volts
        '
        Me.chk110Volts.Enabled = False
        Me.chk110Volts.Location = New System.Drawing.Point(279, 340)
        Me.chk110Volts.Name = "chk110Volts"
        Me.chk110Volts.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chk110Volts.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chk110Volts.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chk110Volts.Properties.Appearance.Options.UseBackColor = True
        Me.chk110Volts.Properties.Appearance.Options.UseFont = True
        Me.chk110Volts.Properties.Appearance.Options.UseForeColor = True
        Me.chk110Volts.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.chk110Volts.Properties.Caption = "110 V"
        Me.chk110Volts.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chk110Volts.Size = New System.Drawing.Size(59, 22)
        Me.chk110Volts.TabIndex = 60
        '
        'lblMaximumCurrent
        '
        Me.lblMaximumCurrent.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblMaximumCurrent.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblMaximumCurrent.Location = New System.Drawing.Point(8, 103)
        Me.lblMaximumCurrent.Name = "lblMaximumCurrent"
        Me.lblMaximumCurrent.Size = New System.Drawing.Size(275, 15)
        Me.lblMaximumCurrent.TabIndex = 57
        Me.lblMaximumCurrent.Text = "Maximum Running Current (T1/T3) (RMS) (Amps): "
        '
        'txtCT1
        '
        Me.txtCT1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCT1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCT1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCT1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCT1.AutoEllipsis = True
        Me.txtCT1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCT1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCT1.Location = New System.Drawing.Point(285, 40)
        Me.txtCT1.Name = "txtCT1"
        Me.txtCT1.Size = New System.Drawing.Size(95, 21)
        Me.txtCT1.TabIndex = 50
        '
        'txtCT2
        '
        Me.txtCT2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCT2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCT2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCT2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCT2.AutoEllipsis = True
        Me.txtCT2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCT2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCT2.Location = New System.Drawing.Point(285, 70)
        Me.txtCT2.Name = "txtCT2"
        Me.txtCT2.Size = New System.Drawing.Size(95, 21)
        Me.txtCT2.TabIndex = 51
        '
        'txtRMS
        '
        Me.txtRMS.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRMS.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtRMS.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtRMS.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRMS.AutoEllipsis = True
        Me.txtRMS.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtRMS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtRMS.Location = New System.Drawing.Point(285, 100)
        Me.txtRMS.Name = "txtRMS"
        Me.txtRMS.Size = New System.Drawing.Size(95, 21)
        Me.txtRMS.TabIndex = 52
        '
        'txtAnalogInpuVoltage
        '
        Me.txtAnalogInpuVoltage.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtAnalogInpuVoltage.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtAnalogInpuVoltage.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtAnalogInpuVoltage.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAnalogInpuVoltage.AutoEllipsis = True
        Me.txtAnalogInpuVoltage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtAnalogInpuVoltage.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtAnalogInpuVoltage.Location = New System.Drawing.Point(285, 220)
        Me.txtAnalogInpuVoltage.Name = "txtAnalogInpuVoltage"
        Me.txtAnalogInpuVoltage.Size = New System.Drawing.Size(95, 21)
        Me.txtAnalogInpuVoltage.TabIndex = 56
        '
        'txtLRA
        '
        Me.txtLRA.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtLRA.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtLRA.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtLRA.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtLRA.AutoEllipsis = True
        Me.txtLRA.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtLRA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtLRA.Location = New System.Drawing.Point(285, 130)
        Me.txtLRA.Name = "txtLRA"
        Me.txtLRA.Size = New System.Drawing.Size(95, 21)
        Me.txtLRA.TabIndex = 53
        '
        'txtExvOpenPosition
        '
        Me.txtExvOpenPosition.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtExvOpenPosition.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtExvOpenPosition.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtExvOpenPosition.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtExvOpenPosition.AutoEllipsis = True
        Me.txtExvOpenPosition.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtExvOpenPosition.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtExvOpenPosition.Location = New System.Drawing.Point(285, 190)
        Me.txtExvOpenPosition.Name = "txtExvOpenPosition"
        Me.txtExvOpenPosition.Size = New System.Drawing.Size(95, 21)
        Me.txtExvOpenPosition.TabIndex = 55
        '
        'txtPowerSupplyVoltage
        '
        Me.txtPowerSupplyVoltage.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtPowerSupplyVoltage.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPowerSupplyVoltage.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPowerSupplyVoltage.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPowerSupplyVoltage.AutoEllipsis = True
        Me.txtPowerSupplyVoltage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtPowerSupplyVoltage.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtPowerSupplyVoltage.Location = New System.Drawing.Point(285, 160)
        Me.txtPowerSupplyVoltage.Name = "txtPowerSupplyVoltage"
        Me.txtPowerSupplyVoltage.Size = New System.Drawing.Size(95, 21)
        Me.txtPowerSupplyVoltage.TabIndex = 54
        '
        'txtSensorTemp
        '
        Me.txtSensorTemp.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtSensorTemp.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtSensorTemp.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSensorTemp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSensorTemp.AutoEllipsis = True
        Me.txtSensorTemp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtSensorTemp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtSensorTemp.Location = New System.Drawing.Point(285, 10)
        Me.txtSensorTemp.Name = "txtSensorTemp"
        Me.txtSensorTemp.Size = New System.Drawing.Size(95, 20)
        Me.txtSensorTemp.TabIndex = 63
        '
        'grpCSPCodeDetails
        '
        Me.grpCSPCodeDetails.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCSPCodeDetails.Appearance.Options.UseFont = True
        Me.grpCSPCodeDetails.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCSPCodeDetails.AppearanceCaption.Options.UseFont = True
        Me.grpCSPCodeDetails.Controls.Add(Me.PanelControl12)
        Me.grpCSPCodeDetails.Location = New System.Drawing.Point(264, 442)
        Me.grpCSPCodeDetails.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCSPCodeDetails.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCSPCodeDetails.Name = "grpCSPCodeDetails"
        Me.grpCSPCodeDetails.Size = New System.Drawing.Size(435, 143)
        Me.grpCSPCodeDetails.TabIndex = 116
        Me.grpCSPCodeDetails.Text = "Alarm Details"
        '
        'PanelControl12
        '
        Me.PanelControl12.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl12.Appearance.Options.UseBackColor = True
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl12.Controls.Add(Me.btnAlertHelp)
        Me.PanelControl12.Controls.Add(Me.lblWarning)
        Me.PanelControl12.Controls.Add(Me.lblPreviousAlert)
        Me.PanelControl12.Controls.Add(Me.lblAlertBeingDisp)
        Me.PanelControl12.Controls.Add(Me.txtWarning)
        Me.PanelControl12.Controls.Add(Me.txtActiveAlarm)
        Me.PanelControl12.Controls.Add(Me.txtAlarmDisplayed)
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl12.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(431, 119)
        Me.PanelControl12.TabIndex = 0
        '
        'btnAlertHelp
        '
        Me.btnAlertHelp.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlertHelp.Appearance.Options.UseFont = True
        Me.btnAlertHelp.Location = New System.Drawing.Point(405, 9)
        Me.btnAlertHelp.LookAndFeel.SkinName = "McSkin"
        Me.btnAlertHelp.Name = "btnAlertHelp"
        Me.btnAlertHelp.Size = New System.Drawing.Size(24, 22)
        Me.btnAlertHelp.TabIndex = 119
        Me.btnAlertHelp.Text = "?"
        Me.btnAlertHelp.ToolTip = "Alert"
        Me.btnAlertHelp.ToolTipController = Me.tlpAlert
        Me.btnAlertHelp.ToolTipTitle = "Alert"
        Me.btnAlertHelp.Visible = False
        '
        'tlpAlert
        '
        Me.tlpAlert.AllowHtmlText = True
        Me.tlpAlert.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpAlert.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tlpAlert.Appearance.Options.UseFont = True
        Me.tlpAlert.Appearance.Options.UseForeColor = True
        Me.tlpAlert.AppearanceTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpAlert.AppearanceTitle.Options.UseFont = True
        Me.tlpAlert.AutoPopDelay = 999999999
        Me.tlpAlert.CloseOnClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.tlpAlert.IconSize = DevExpress.Utils.ToolTipIconSize.Large
        Me.tlpAlert.ReshowDelay = 1
        Me.tlpAlert.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'lblWarning
        '
        Me.lblWarning.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblWarning.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblWarning.Location = New System.Drawing.Point(8, 83)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(49, 15)
        Me.lblWarning.TabIndex = 52
        Me.lblWarning.Text = "Warning:"
        '
        'lblPreviousAlert
        '
        Me.lblPreviousAlert.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPreviousAlert.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblPreviousAlert.Location = New System.Drawing.Point(8, 49)
        Me.lblPreviousAlert.Name = "lblPreviousAlert"
        Me.lblPreviousAlert.Size = New System.Drawing.Size(86, 15)
        Me.lblPreviousAlert.TabIndex = 52
        Me.lblPreviousAlert.Text = "Previous Alarm:"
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
        'txtWarning
        '
        Me.txtWarning.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtWarning.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarning.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtWarning.AutoEllipsis = True
        Me.txtWarning.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtWarning.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtWarning.Location = New System.Drawing.Point(160, 80)
        Me.txtWarning.Name = "txtWarning"
        Me.txtWarning.Size = New System.Drawing.Size(249, 20)
        Me.txtWarning.TabIndex = 66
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
        Me.txtActiveAlarm.TabIndex = 65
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
        Me.txtAlarmDisplayed.TabIndex = 64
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
        Me.grpCtrlStatus.Size = New System.Drawing.Size(258, 425)
        Me.grpCtrlStatus.TabIndex = 115
        Me.grpCtrlStatus.Text = "Status"
        '
        'PanelControl9
        '
        Me.PanelControl9.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl9.Appearance.Options.UseBackColor = True
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.txtSolenoidWorkStatus)
        Me.PanelControl9.Controls.Add(Me.txtSolenoid)
        Me.PanelControl9.Controls.Add(Me.lblSolenoidWorkStatus)
        Me.PanelControl9.Controls.Add(Me.txtDemandInput)
        Me.PanelControl9.Controls.Add(Me.lblSolenoid)
        Me.PanelControl9.Controls.Add(Me.LabelControl4)
        Me.PanelControl9.Controls.Add(Me.LabelControl3)
        Me.PanelControl9.Controls.Add(Me.LabelControl2)
        Me.PanelControl9.Controls.Add(Me.LabelControl1)
        Me.PanelControl9.Controls.Add(Me.txtRelayStatus)
        Me.PanelControl9.Controls.Add(Me.txtCompressorONOFF)
        Me.PanelControl9.Controls.Add(Me.txtAlertStatus)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl9.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(254, 401)
        Me.PanelControl9.TabIndex = 0
        '
        'txtSolenoidWorkStatus
        '
        Me.txtSolenoidWorkStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtSolenoidWorkStatus.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtSolenoidWorkStatus.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSolenoidWorkStatus.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSolenoidWorkStatus.AutoEllipsis = True
        Me.txtSolenoidWorkStatus.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtSolenoidWorkStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtSolenoidWorkStatus.Location = New System.Drawing.Point(151, 160)
        Me.txtSolenoidWorkStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtSolenoidWorkStatus.Name = "txtSolenoidWorkStatus"
        Me.txtSolenoidWorkStatus.Size = New System.Drawing.Size(95, 20)
        Me.txtSolenoidWorkStatus.TabIndex = 39
        '
        'txtSolenoid
        '
        Me.txtSolenoid.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtSolenoid.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtSolenoid.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtSolenoid.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSolenoid.AutoEllipsis = True
        Me.txtSolenoid.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtSolenoid.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtSolenoid.Location = New System.Drawing.Point(151, 130)
        Me.txtSolenoid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtSolenoid.Name = "txtSolenoid"
        Me.txtSolenoid.Size = New System.Drawing.Size(95, 20)
        Me.txtSolenoid.TabIndex = 39
        '
        'lblSolenoidWorkStatus
        '
        Me.lblSolenoidWorkStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblSolenoidWorkStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblSolenoidWorkStatus.Location = New System.Drawing.Point(8, 163)
        Me.lblSolenoidWorkStatus.Name = "lblSolenoidWorkStatus"
        Me.lblSolenoidWorkStatus.Size = New System.Drawing.Size(121, 15)
        Me.lblSolenoidWorkStatus.TabIndex = 34
        Me.lblSolenoidWorkStatus.Text = "Solenoid Work Status:"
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
        Me.txtDemandInput.Location = New System.Drawing.Point(151, 100)
        Me.txtDemandInput.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtDemandInput.Name = "txtDemandInput"
        Me.txtDemandInput.Size = New System.Drawing.Size(95, 20)
        Me.txtDemandInput.TabIndex = 39
        '
        'lblSolenoid
        '
        Me.lblSolenoid.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblSolenoid.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblSolenoid.Location = New System.Drawing.Point(8, 133)
        Me.lblSolenoid.Name = "lblSolenoid"
        Me.lblSolenoid.Size = New System.Drawing.Size(52, 15)
        Me.lblSolenoid.TabIndex = 34
        Me.lblSolenoid.Text = "Solenoid:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl4.Location = New System.Drawing.Point(8, 73)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(72, 15)
        Me.LabelControl4.TabIndex = 35
        Me.LabelControl4.Text = "Relay Status:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl3.Location = New System.Drawing.Point(8, 103)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(81, 15)
        Me.LabelControl3.TabIndex = 34
        Me.LabelControl3.Text = "Demand Input:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl2.Location = New System.Drawing.Point(8, 43)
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
        Me.txtRelayStatus.Location = New System.Drawing.Point(151, 70)
        Me.txtRelayStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtRelayStatus.Name = "txtRelayStatus"
        Me.txtRelayStatus.Size = New System.Drawing.Size(95, 20)
        Me.txtRelayStatus.TabIndex = 40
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
        Me.txtCompressorONOFF.Location = New System.Drawing.Point(151, 10)
        Me.txtCompressorONOFF.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtCompressorONOFF.Name = "txtCompressorONOFF"
        Me.txtCompressorONOFF.Size = New System.Drawing.Size(95, 20)

    End Sub

End Class
