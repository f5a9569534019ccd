Partial Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        'LabelControl51
        '
        Me.LabelControl51.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl51.TabIndex = 242
        Me.LabelControl51.Text = "Rolling Average Buffer 7:"
        '
        'LabelControl53
        '
        Me.LabelControl53.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl53.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl53.Location = New System.Drawing.Point(318, 15)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl53.TabIndex = 240
        Me.LabelControl53.Text = "Rolling Average Buffer 6:"
        '
        'LabelControl57
        '
        Me.LabelControl57.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl57.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl57.Location = New System.Drawing.Point(9, 146)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl57.TabIndex = 236
        Me.LabelControl57.Text = "Rolling Average Buffer 5:"
        '
        'LabelControl58
        '
        Me.LabelControl58.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl58.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl58.Location = New System.Drawing.Point(9, 120)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl58.TabIndex = 235
        Me.LabelControl58.Text = "Rolling Average Buffer 4:"
        '
        'LabelControl59
        '
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl59.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl59.Location = New System.Drawing.Point(9, 94)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl59.TabIndex = 234
        Me.LabelControl59.Text = "Rolling Average Buffer 3:"
        '
        'LabelControl60
        '
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl60.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl60.Location = New System.Drawing.Point(9, 68)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl60.TabIndex = 233
        Me.LabelControl60.Text = "Rolling Average Buffer 2:"
        '
        'LabelControl61
        '
        Me.LabelControl61.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl61.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl61.Location = New System.Drawing.Point(9, 42)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl61.TabIndex = 232
        Me.LabelControl61.Text = "Rolling Average Buffer 1:"
        '
        'LabelControl62
        '
        Me.LabelControl62.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl62.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl62.Location = New System.Drawing.Point(9, 16)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl62.TabIndex = 232
        Me.LabelControl62.Text = "Rolling Average Buffer 0:"
        '
        'txtRollingAverageBuffer8
        '
        Me.txtRollingAverageBuffer8.Location = New System.Drawing.Point(473, 65)
        Me.txtRollingAverageBuffer8.Name = "txtRollingAverageBuffer8"
        Me.txtRollingAverageBuffer8.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer8.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer8.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer8.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer8.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer8.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer8.Size = New System.Drawing.Size(145, 20)
        Me.txtRollingAverageBuffer8.TabIndex = 41
        '
        'txtRollingAverageBuffer7
        '
        Me.txtRollingAverageBuffer7.Location = New System.Drawing.Point(473, 39)
        Me.txtRollingAverageBuffer7.Name = "txtRollingAverageBuffer7"
        Me.txtRollingAverageBuffer7.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer7.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer7.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer7.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer7.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer7.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer7.Size = New System.Drawing.Size(145, 20)
        Me.txtRollingAverageBuffer7.TabIndex = 40
        '
        'txtRollingAverageBuffer6
        '
        Me.txtRollingAverageBuffer6.Location = New System.Drawing.Point(473, 12)
        Me.txtRollingAverageBuffer6.Name = "txtRollingAverageBuffer6"
        Me.txtRollingAverageBuffer6.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer6.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer6.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer6.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer6.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer6.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer6.Size = New System.Drawing.Size(145, 20)
        Me.txtRollingAverageBuffer6.TabIndex = 39
        '
        'txtRollingAverageBuffer5
        '
        Me.txtRollingAverageBuffer5.Location = New System.Drawing.Point(167, 143)
        Me.txtRollingAverageBuffer5.Name = "txtRollingAverageBuffer5"
        Me.txtRollingAverageBuffer5.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer5.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer5.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer5.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer5.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer5.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer5.Size = New System.Drawing.Size(135, 20)
        Me.txtRollingAverageBuffer5.TabIndex = 38
        '
        'txtRollingAverageBuffer4
        '
        Me.txtRollingAverageBuffer4.Location = New System.Drawing.Point(167, 117)
        Me.txtRollingAverageBuffer4.Name = "txtRollingAverageBuffer4"
        Me.txtRollingAverageBuffer4.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer4.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer4.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer4.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer4.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer4.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer4.Size = New System.Drawing.Size(135, 20)
        Me.txtRollingAverageBuffer4.TabIndex = 37
        '
        'txtRollingAverageBuffer11
        '
        Me.txtRollingAverageBuffer11.Location = New System.Drawing.Point(473, 143)
        Me.txtRollingAverageBuffer11.Name = "txtRollingAverageBuffer11"
        Me.txtRollingAverageBuffer11.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer11.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer11.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer11.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer11.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer11.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer11.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer11.Size = New System.Drawing.Size(145, 20)
        Me.txtRollingAverageBuffer11.TabIndex = 44
        '
        'txtRollingAverageBuffer3
        '
        Me.txtRollingAverageBuffer3.Location = New System.Drawing.Point(167, 91)
        Me.txtRollingAverageBuffer3.Name = "txtRollingAverageBuffer3"
        Me.txtRollingAverageBuffer3.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer3.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer3.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer3.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer3.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer3.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer3.Size = New System.Drawing.Size(135, 20)
        Me.txtRollingAverageBuffer3.TabIndex = 36
        '
        'txtRollingAverageBuffer10
        '
        Me.txtRollingAverageBuffer10.Location = New System.Drawing.Point(473, 117)
        Me.txtRollingAverageBuffer10.Name = "txtRollingAverageBuffer10"
        Me.txtRollingAverageBuffer10.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer10.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer10.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer10.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer10.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer10.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer10.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer10.Size = New System.Drawing.Size(145, 20)
        Me.txtRollingAverageBuffer10.TabIndex = 43
        '
        'txtRollingAverageBuffer2
        '
        Me.txtRollingAverageBuffer2.Location = New System.Drawing.Point(167, 65)
        Me.txtRollingAverageBuffer2.Name = "txtRollingAverageBuffer2"
        Me.txtRollingAverageBuffer2.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer2.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer2.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer2.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer2.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer2.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer2.Size = New System.Drawing.Size(135, 20)
        Me.txtRollingAverageBuffer2.TabIndex = 35
        '
        'txtRollingAverageBuffer9
        '
        Me.txtRollingAverageBuffer9.Location = New System.Drawing.Point(473, 91)
        Me.txtRollingAverageBuffer9.Name = "txtRollingAverageBuffer9"
        Me.txtRollingAverageBuffer9.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer9.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer9.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer9.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer9.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer9.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer9.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer9.Size = New System.Drawing.Size(145, 20)
        Me.txtRollingAverageBuffer9.TabIndex = 42
        '
        'txtRollingAverageBuffer1
        '
        Me.txtRollingAverageBuffer1.Location = New System.Drawing.Point(167, 39)
        Me.txtRollingAverageBuffer1.Name = "txtRollingAverageBuffer1"
        Me.txtRollingAverageBuffer1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer1.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer1.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer1.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer1.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer1.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer1.Size = New System.Drawing.Size(135, 20)
        Me.txtRollingAverageBuffer1.TabIndex = 34
        '
        'txtRollingAverageBuffer0
        '
        Me.txtRollingAverageBuffer0.Location = New System.Drawing.Point(167, 13)
        Me.txtRollingAverageBuffer0.Name = "txtRollingAverageBuffer0"
        Me.txtRollingAverageBuffer0.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer0.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRollingAverageBuffer0.Properties.Appearance.Options.UseBackColor = True
        Me.txtRollingAverageBuffer0.Properties.Appearance.Options.UseFont = True
        Me.txtRollingAverageBuffer0.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRollingAverageBuffer0.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRollingAverageBuffer0.Properties.ReadOnly = True
        Me.txtRollingAverageBuffer0.Size = New System.Drawing.Size(135, 20)
        Me.txtRollingAverageBuffer0.TabIndex = 33
        '
        'grpDignosisOptions
        '
        Me.grpDignosisOptions.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDignosisOptions.AppearanceCaption.Options.UseFont = True
        Me.grpDignosisOptions.Controls.Add(Me.PanelControl4)
        Me.grpDignosisOptions.Location = New System.Drawing.Point(5, 6)
        Me.grpDignosisOptions.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpDignosisOptions.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpDignosisOptions.Name = "grpDignosisOptions"
        Me.grpDignosisOptions.Size = New System.Drawing.Size(632, 147)
        Me.grpDignosisOptions.TabIndex = 0
        Me.grpDignosisOptions.Text = "Diagnosis Options"
        '
        'PanelControl4
        '
        Me.PanelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl4.Appearance.Options.UseBackColor = True
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.pnlSolenoidControlOperation)
        Me.PanelControl4.Controls.Add(Me.btnSetDiagnosisInput)
        Me.PanelControl4.Controls.Add(Me.chkClearEPROM)
        Me.PanelControl4.Controls.Add(Me.chkSolenoidControl)
        Me.PanelControl4.Controls.Add(Me.pnlEXVOpenPosition)
        Me.PanelControl4.Controls.Add(Me.chkEXVOpenPosition)
        Me.PanelControl4.Controls.Add(Me.pnlValve)
        Me.PanelControl4.Controls.Add(Me.chkValvePosition)
        Me.PanelControl4.Controls.Add(Me.pnlRelay)
        Me.PanelControl4.Controls.Add(Me.pnlLED)
        Me.PanelControl4.Controls.Add(Me.chkWatchDog)
        Me.PanelControl4.Controls.Add(Me.chkEnableRelay)
        Me.PanelControl4.Controls.Add(Me.chkLED)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(2, 21)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(628, 124)
        Me.PanelControl4.TabIndex = 0
        '
        'pnlSolenoidControlOperation
        '
        Me.pnlSolenoidControlOperation.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSolenoidControlOperation.Controls.Add(Me.rbtnSolenoidControlOperation)
        Me.pnlSolenoidControlOperation.Location = New System.Drawing.Point(464, 61)
        Me.pnlSolenoidControlOperation.Name = "pnlSolenoidControlOperation"
        Me.pnlSolenoidControlOperation.Size = New System.Drawing.Size(136, 25)
        Me.pnlSolenoidControlOperation.TabIndex = 13
        Me.pnlSolenoidControlOperation.Visible = False
        '
        'rbtnSolenoidControlOperation
        '
        Me.rbtnSolenoidControlOperation.Location = New System.Drawing.Point(0, 0)
        Me.rbtnSolenoidControlOperation.Name = "rbtnSolenoidControlOperation"
        Me.rbtnSolenoidControlOperation.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.rbtnSolenoidControlOperation.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.rbtnSolenoidControlOperation.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.rbtnSolenoidControlOperation.Properties.Appearance.Options.UseBackColor = True
        Me.rbtnSolenoidControlOperation.Properties.Appearance.Options.UseFont = True
        Me.rbtnSolenoidControlOperation.Properties.Appearance.Options.UseForeColor = True
        Me.rbtnSolenoidControlOperation.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Open"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Close")})
        Me.rbtnSolenoidControlOperation.Size = New System.Drawing.Size(136, 25)
        Me.rbtnSolenoidControlOperation.TabIndex = 13
        '
        'btnSetDiagnosisInput
        '
        Me.btnSetDiagnosisInput.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnSetDiagnosisInput.Appearance.Options.UseFont = True
        Me.btnSetDiagnosisInput.Location = New System.Drawing.Point(540, 92)
        Me.btnSetDiagnosisInput.LookAndFeel.SkinName = "McSkin"
        Me.btnSetDiagnosisInput.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSetDiagnosisInput.Name = "btnSetDiagnosisInput"
        Me.btnSetDiagnosisInput.Size = New System.Drawing.Size(60, 27)
        Me.btnSetDiagnosisInput.TabIndex = 13
        Me.btnSetDiagnosisInput.Text = "&Set"
        '
        'chkClearEPROM
        '
        Me.chkClearEPROM.Location = New System.Drawing.Point(157, 66)
        Me.chkClearEPROM.Name = "chkClearEPROM"
        Me.chkClearEPROM.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkClearEPROM.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkClearEPROM.Properties.Appearance.Options.UseFont = True
        Me.chkClearEPROM.Properties.Appearance.Options.UseForeColor = True
        Me.chkClearEPROM.Properties.Caption = "Clear EPROM"
        Me.chkClearEPROM.Size = New System.Drawing.Size(105, 20)
        Me.chkClearEPROM.TabIndex = 11
        '
        'chkSolenoidControl
        '
        Me.chkSolenoidControl.Location = New System.Drawing.Point(278, 66)
        Me.chkSolenoidControl.Name = "chkSolenoidControl"
        Me.chkSolenoidControl.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkSolenoidControl.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkSolenoidControl.Properties.Appearance.Options.UseFont = True
        Me.chkSolenoidControl.Properties.Appearance.Options.UseForeColor = True
        Me.chkSolenoidControl.Properties.Caption = "Solenoid Control Operation"
        Me.chkSolenoidControl.Size = New System.Drawing.Size(178, 20)
        Me.chkSolenoidControl.TabIndex = 12
        '
        'pnlEXVOpenPosition
        '
        Me.pnlEXVOpenPosition.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlEXVOpenPosition.Controls.Add(Me.txtEXVOpenPosition_Debug)
        Me.pnlEXVOpenPosition.Location = New System.Drawing.Point(464, 33)
        Me.pnlEXVOpenPosition.Name = "pnlEXVOpenPosition"
        Me.pnlEXVOpenPosition.Size = New System.Drawing.Size(136, 25)
        Me.pnlEXVOpenPosition.TabIndex = 9
        Me.pnlEXVOpenPosition.Visible = False
        '
        'txtEXVOpenPosition_Debug
        '
        Me.txtEXVOpenPosition_Debug.Location = New System.Drawing.Point(2, 2)
        Me.txtEXVOpenPosition_Debug.Name = "txtEXVOpenPosition_Debug"
        Me.txtEXVOpenPosition_Debug.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtEXVOpenPosition_Debug.Properties.Appearance.Options.UseBackColor = True
        Me.txtEXVOpenPosition_Debug.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtEXVOpenPosition_Debug.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtEXVOpenPosition_Debug.Properties.MaxLength = 3
        Me.txtEXVOpenPosition_Debug.Size = New System.Drawing.Size(133, 20)
        Me.txtEXVOpenPosition_Debug.TabIndex = 9
        '
        'chkEXVOpenPosition
        '
        Me.chkEXVOpenPosition.Location = New System.Drawing.Point(278, 38)
        Me.chkEXVOpenPosition.Name = "chkEXVOpenPosition"
        Me.chkEXVOpenPosition.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkEXVOpenPosition.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkEXVOpenPosition.Properties.Appearance.Options.UseFont = True
        Me.chkEXVOpenPosition.Properties.Appearance.Options.UseForeColor = True
        Me.chkEXVOpenPosition.Properties.Caption = "EXV Open Position"
        Me.chkEXVOpenPosition.Size = New System.Drawing.Size(143, 20)
        Me.chkEXVOpenPosition.TabIndex = 8
        '
        'pnlValve
        '
        Me.pnlValve.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlValve.Controls.Add(Me.txtStepperPosition)
        Me.pnlValve.Controls.Add(Me.lblStepperPos)
        Me.pnlValve.Location = New System.Drawing.Point(165, 116)
        Me.pnlValve.Name = "pnlValve"
        Me.pnlValve.Size = New System.Drawing.Size(189, 25)
        Me.pnlValve.TabIndex = 36
        Me.pnlValve.Visible = False
        '
        'txtStepperPosition
        '
        Me.txtStepperPosition.Location = New System.Drawing.Point(117, 3)
        Me.txtStepperPosition.Name = "txtStepperPosition"
        Me.txtStepperPosition.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtStepperPosition.Properties.Appearance.Options.UseBackColor = True
        Me.txtStepperPosition.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.txtStepperPosition.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtStepperPosition.Properties.MaxLength = 3
        Me.txtStepperPosition.Size = New System.Drawing.Size(69, 20)
        Me.txtStepperPosition.TabIndex = 10
        '
        'lblStepperPos
        '
        Me.lblStepperPos.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblStepperPos.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblStepperPos.Location = New System.Drawing.Point(3, 5)
        Me.lblStepperPos.Name = "lblStepperPos"
        Me.lblStepperPos.Size = New System.Drawing.Size(94, 15)
        Me.lblStepperPos.TabIndex = 9
        Me.lblStepperPos.Text = "Stepper Position:"
        '
        'chkValvePosition
        '
        Me.chkValvePosition.Location = New System.Drawing.Point(15, 118)
        Me.chkValvePosition.Name = "chkValvePosition"
        Me.chkValvePosition.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkValvePosition.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkValvePosition.Properties.Appearance.Options.UseFont = True
        Me.chkValvePosition.Properties.Appearance.Options.UseForeColor = True
        Me.chkValvePosition.Properties.Caption = "Enable Valve Position"
        Me.chkValvePosition.Size = New System.Drawing.Size(143, 20)
        Me.chkValvePosition.TabIndex = 8
        Me.chkValvePosition.Visible = False
        '
        'pnlRelay
        '
        Me.pnlRelay.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlRelay.Controls.Add(Me.chkEnergized)
        Me.pnlRelay.Location = New System.Drawing.Point(152, 33)
        Me.pnlRelay.Name = "pnlRelay"
        Me.pnlRelay.Size = New System.Drawing.Size(89, 25)
        Me.pnlRelay.TabIndex = 7
        Me.pnlRelay.Visible = False
        '
        'chkEnergized
        '
        Me.chkEnergized.Location = New System.Drawing.Point(5, 2)
        Me.chkEnergized.Name = "chkEnergized"
        Me.chkEnergized.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkEnergized.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkEnergized.Properties.Appearance.Options.UseFont = True
        Me.chkEnergized.Properties.Appearance.Options.UseForeColor = True
        Me.chkEnergized.Properties.Caption = "Energized"
        Me.chkEnergized.Size = New System.Drawing.Size(70, 20)
        Me.chkEnergized.TabIndex = 7
        '
        'pnlLED
        '
        Me.pnlLED.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlLED.Controls.Add(Me.chkBlue)
        Me.pnlLED.Controls.Add(Me.chkAmber)
        Me.pnlLED.Controls.Add(Me.chkGreen)
        Me.pnlLED.Controls.Add(Me.chkRED)
        Me.pnlLED.Location = New System.Drawing.Point(152, 7)
        Me.pnlLED.Name = "pnlLED"
        Me.pnlLED.Size = New System.Drawing.Size(448, 23)
        Me.pnlLED.TabIndex = 2
        Me.pnlLED.Visible = False
        '
        'chkBlue
        '
        Me.chkBlue.Location = New System.Drawing.Point(247, 2)
        Me.chkBlue.Name = "chkBlue"
        Me.chkBlue.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkBlue.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkBlue.Properties.Appearance.Options.UseFont = True
        Me.chkBlue.Properties.Appearance.Options.UseForeColor = True
        Me.chkBlue.Properties.Caption = "Blue"
        Me.chkBlue.Size = New System.Drawing.Size(70, 20)
        Me.chkBlue.TabIndex = 4
        '
        'chkAmber
        '
        Me.chkAmber.Location = New System.Drawing.Point(368, 2)
        Me.chkAmber.Name = "chkAmber"
        Me.chkAmber.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkAmber.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkAmber.Properties.Appearance.Options.UseFont = True
        Me.chkAmber.Properties.Appearance.Options.UseForeColor = True
        Me.chkAmber.Properties.Caption = "Amber"
        Me.chkAmber.Size = New System.Drawing.Size(70, 20)
        Me.chkAmber.TabIndex = 5
        '
        'chkGreen
        '
        Me.chkGreen.Location = New System.Drawing.Point(126, 2)
        Me.chkGreen.Name = "chkGreen"
        Me.chkGreen.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkGreen.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkGreen.Properties.Appearance.Options.UseFont = True
        Me.chkGreen.Properties.Appearance.Options.UseForeColor = True
        Me.chkGreen.Properties.Caption = "Green"
        Me.chkGreen.Size = New System.Drawing.Size(70, 20)
        Me.chkGreen.TabIndex = 3
        '
        'chkRED
        '
        Me.chkRED.Location = New System.Drawing.Point(5, 2)
        Me.chkRED.Name = "chkRED"
        Me.chkRED.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkRED.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkRED.Properties.Appearance.Options.UseFont = True
        Me.chkRED.Properties.Appearance.Options.UseForeColor = True
        Me.chkRED.Properties.Caption = "Red"
        Me.chkRED.Size = New System.Drawing.Size(70, 20)
        Me.chkRED.TabIndex = 2
        '
        'chkWatchDog
        '
        Me.chkWatchDog.Location = New System.Drawing.Point(12, 66)
        Me.chkWatchDog.Name = "chkWatchDog"
        Me.chkWatchDog.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkWatchDog.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkWatchDog.Properties.Appearance.Options.UseFont = True
        Me.chkWatchDog.Properties.Appearance.Options.UseForeColor = True
        Me.chkWatchDog.Properties.Caption = "Enable WatchDog"
        Me.chkWatchDog.Size = New System.Drawing.Size(137, 20)
        Me.chkWatchDog.TabIndex = 10
        '
        'chkEnableRelay
        '
        Me.chkEnableRelay.Location = New System.Drawing.Point(12, 38)
        Me.chkEnableRelay.Name = "chkEnableRelay"
        Me.chkEnableRelay.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkEnableRelay.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkEnableRelay.Properties.Appearance.Options.UseFont = True
        Me.chkEnableRelay.Properties.Appearance.Options.UseForeColor = True
        Me.chkEnableRelay.Properties.Caption = "Enable Relay"
        Me.chkEnableRelay.Size = New System.Drawing.Size(110, 20)
        Me.chkEnableRelay.TabIndex = 6
        '
        'chkLED
        '
        Me.chkLED.Location = New System.Drawing.Point(12, 10)
        Me.chkLED.Name = "chkLED"
        Me.chkLED.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkLED.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkLED.Properties.Appearance.Options.UseFont = True
        Me.chkLED.Properties.Appearance.Options.UseForeColor = True
        Me.chkLED.Properties.Caption = "Enable LED State"
        Me.chkLED.Size = New System.Drawing.Size(126, 20)
        Me.chkLED.TabIndex = 1
        '
        'grpCmpAssetInfo
        '
        Me.grpCmpAssetInfo.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCmpAssetInfo.AppearanceCaption.Options.UseFont = True
        Me.grpCmpAssetInfo.Controls.Add(Me.PanelControl3)
        Me.grpCmpAssetInfo.Location = New System.Drawing.Point(5, 159)
        Me.grpCmpAssetInfo.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCmpAssetInfo.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCmpAssetInfo.Name = "grpCmpAssetInfo"
        Me.grpCmpAssetInfo.Size = New System.Drawing.Size(632, 305)
        Me.grpCmpAssetInfo.TabIndex = 1
        Me.grpCmpAssetInfo.Text = "Compressor Asset Information"
        '
        'PanelControl3
        '
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.LabelControl34)
        Me.PanelControl3.Controls.Add(Me.LabelControl33)
        Me.PanelControl3.Controls.Add(Me.LabelControl32)
        Me.PanelControl3.Controls.Add(Me.LabelControl31)
        Me.PanelControl3.Controls.Add(Me.LabelControl30)
        Me.PanelControl3.Controls.Add(Me.LabelControl29)
        Me.PanelControl3.Controls.Add(Me.LabelControl28)
        Me.PanelControl3.Controls.Add(Me.LabelControl27)
        Me.PanelControl3.Controls.Add(Me.LabelControl26)
        Me.PanelControl3.Controls.Add(Me.LabelControl25)
        Me.PanelControl3.Controls.Add(Me.LabelControl24)
        Me.PanelControl3.Controls.Add(Me.LabelControl23)
        Me.PanelControl3.Controls.Add(Me.LabelControl22)
        Me.PanelControl3.Controls.Add(Me.LabelControl21)
        Me.PanelControl3.Controls.Add(Me.LabelControl20)
        Me.PanelControl3.Controls.Add(Me.LabelControl19)
        Me.PanelControl3.Controls.Add(Me.LabelControl18)
        Me.PanelControl3.Controls.Add(Me.LabelControl8)
        Me.PanelControl3.Controls.Add(Me.LabelControl17)
        Me.PanelControl3.Controls.Add(Me.txtStackUnderFlow)
        Me.PanelControl3.Controls.Add(Me.txtStackOverflow)
        Me.PanelControl3.Controls.Add(Me.txtWDTResetInformation)
        Me.PanelControl3.Controls.Add(Me.txtSpare)
        Me.PanelControl3.Controls.Add(Me.txtRIReset)
        Me.PanelControl3.Controls.Add(Me.txtCommBoardDipSwitch)
        Me.PanelControl3.Controls.Add(Me.txtBORReset)
        Me.PanelControl3.Controls.Add(Me.txtLogicBoardDipSwitch)
        Me.PanelControl3.Controls.Add(Me.txtMCLRReset)
        Me.PanelControl3.Controls.Add(Me.txtCT3Current)
        Me.PanelControl3.Controls.Add(Me.txtUnKnownReset)
        Me.PanelControl3.Controls.Add(Me.txtCT1Current)
        Me.PanelControl3.Controls.Add(Me.txtOverburnErrors)
        Me.PanelControl3.Controls.Add(Me.txtPilotVoltage)
        Me.PanelControl3.Controls.Add(Me.txtFraingErrors)
    End Sub

End Class
