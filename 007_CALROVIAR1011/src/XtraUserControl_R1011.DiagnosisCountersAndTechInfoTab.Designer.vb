Partial Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraUserControl_R1011))
        Me.PanelControl3.Controls.Add(Me.txtLineFreqDiag)
        Me.PanelControl3.Controls.Add(Me.txtCRCErrors)
        Me.PanelControl3.Controls.Add(Me.txtAnalogInputRawReading)
        Me.PanelControl3.Controls.Add(Me.txtDLTRawReading)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(2, 21)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(628, 282)
        Me.PanelControl3.TabIndex = 0
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl34.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl34.Location = New System.Drawing.Point(318, 224)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(138, 15)
        Me.LabelControl34.TabIndex = 249
        Me.LabelControl34.Text = "Comm Board Dip Switch:"
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl33.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl33.Location = New System.Drawing.Point(318, 198)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(130, 15)
        Me.LabelControl33.TabIndex = 248
        Me.LabelControl33.Text = "Logic Board Dip Switch:"
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl32.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl32.Location = New System.Drawing.Point(318, 172)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(91, 15)
        Me.LabelControl32.TabIndex = 247
        Me.LabelControl32.Text = "Unknown Reset:"
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl31.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl31.Location = New System.Drawing.Point(318, 146)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(153, 15)
        Me.LabelControl31.TabIndex = 246
        Me.LabelControl31.Text = "Number of Over-Run Errors:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl30.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl30.Location = New System.Drawing.Point(318, 120)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(147, 15)
        Me.LabelControl30.TabIndex = 245
        Me.LabelControl30.Text = "Number of Framing Errors:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl29.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl29.Location = New System.Drawing.Point(318, 94)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(128, 15)
        Me.LabelControl29.TabIndex = 244
        Me.LabelControl29.Text = "Number of CRC Errors:"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl28.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl28.Location = New System.Drawing.Point(318, 68)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(128, 15)
        Me.LabelControl28.TabIndex = 243
        Me.LabelControl28.Text = "Stack Underflow Reset:"
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl27.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl27.Location = New System.Drawing.Point(318, 42)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(119, 15)
        Me.LabelControl27.TabIndex = 242
        Me.LabelControl27.Text = "Stack Overflow Reset:"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl26.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl26.Location = New System.Drawing.Point(9, 250)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(36, 15)
        Me.LabelControl26.TabIndex = 241
        Me.LabelControl26.Text = "Spare:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl25.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl25.Location = New System.Drawing.Point(318, 15)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(131, 15)
        Me.LabelControl25.TabIndex = 240
        Me.LabelControl25.Text = "WDT Reset Information:"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl24.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl24.Location = New System.Drawing.Point(9, 224)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(51, 15)
        Me.LabelControl24.TabIndex = 239
        Me.LabelControl24.Text = "RI Reset:"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl23.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl23.Location = New System.Drawing.Point(9, 198)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(65, 15)
        Me.LabelControl23.TabIndex = 238
        Me.LabelControl23.Text = "BOR Reset:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl22.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl22.Location = New System.Drawing.Point(9, 172)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(73, 15)
        Me.LabelControl22.TabIndex = 237
        Me.LabelControl22.Text = "MCLR Reset:"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl21.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl21.Location = New System.Drawing.Point(9, 146)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(70, 15)
        Me.LabelControl21.TabIndex = 236
        Me.LabelControl21.Text = "CT3 Current:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl20.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl20.Location = New System.Drawing.Point(9, 120)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(70, 15)
        Me.LabelControl20.TabIndex = 235
        Me.LabelControl20.Text = "CT1 Current:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl19.Location = New System.Drawing.Point(9, 94)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(71, 15)
        Me.LabelControl19.TabIndex = 234
        Me.LabelControl19.Text = "Pilot Voltage:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl18.Location = New System.Drawing.Point(9, 68)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(87, 15)
        Me.LabelControl18.TabIndex = 233
        Me.LabelControl18.Text = "Line Frequency:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl8.Location = New System.Drawing.Point(9, 42)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(149, 15)
        Me.LabelControl8.TabIndex = 232
        Me.LabelControl8.Text = "Analog Input Raw Reading:"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl17.Location = New System.Drawing.Point(9, 16)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(104, 15)
        Me.LabelControl17.TabIndex = 232
        Me.LabelControl17.Text = "DLT Raw Reading:"
        '
        'txtStackUnderFlow
        '
        Me.txtStackUnderFlow.Location = New System.Drawing.Point(473, 65)
        Me.txtStackUnderFlow.Name = "txtStackUnderFlow"
        Me.txtStackUnderFlow.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtStackUnderFlow.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStackUnderFlow.Properties.Appearance.Options.UseBackColor = True
        Me.txtStackUnderFlow.Properties.Appearance.Options.UseFont = True
        Me.txtStackUnderFlow.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtStackUnderFlow.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtStackUnderFlow.Properties.ReadOnly = True
        Me.txtStackUnderFlow.Size = New System.Drawing.Size(145, 20)
        Me.txtStackUnderFlow.TabIndex = 26
        '
        'txtStackOverflow
        '
        Me.txtStackOverflow.Location = New System.Drawing.Point(473, 39)
        Me.txtStackOverflow.Name = "txtStackOverflow"
        Me.txtStackOverflow.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtStackOverflow.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStackOverflow.Properties.Appearance.Options.UseBackColor = True
        Me.txtStackOverflow.Properties.Appearance.Options.UseFont = True
        Me.txtStackOverflow.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtStackOverflow.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtStackOverflow.Properties.ReadOnly = True
        Me.txtStackOverflow.Size = New System.Drawing.Size(145, 20)
        Me.txtStackOverflow.TabIndex = 25
        '
        'txtWDTResetInformation
        '
        Me.txtWDTResetInformation.Location = New System.Drawing.Point(473, 12)
        Me.txtWDTResetInformation.Name = "txtWDTResetInformation"
        Me.txtWDTResetInformation.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtWDTResetInformation.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWDTResetInformation.Properties.Appearance.Options.UseBackColor = True
        Me.txtWDTResetInformation.Properties.Appearance.Options.UseFont = True
        Me.txtWDTResetInformation.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtWDTResetInformation.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtWDTResetInformation.Properties.ReadOnly = True
        Me.txtWDTResetInformation.Size = New System.Drawing.Size(145, 20)
        Me.txtWDTResetInformation.TabIndex = 24
        '
        'txtSpare
        '
        Me.txtSpare.Location = New System.Drawing.Point(167, 247)
        Me.txtSpare.Name = "txtSpare"
        Me.txtSpare.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtSpare.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpare.Properties.Appearance.Options.UseBackColor = True
        Me.txtSpare.Properties.Appearance.Options.UseFont = True
        Me.txtSpare.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtSpare.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtSpare.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtSpare.Properties.ReadOnly = True
        Me.txtSpare.Size = New System.Drawing.Size(233, 20)
        Me.txtSpare.TabIndex = 23
        '
        'txtRIReset
        '
        Me.txtRIReset.Location = New System.Drawing.Point(167, 221)
        Me.txtRIReset.Name = "txtRIReset"
        Me.txtRIReset.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRIReset.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRIReset.Properties.Appearance.Options.UseBackColor = True
        Me.txtRIReset.Properties.Appearance.Options.UseFont = True
        Me.txtRIReset.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRIReset.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtRIReset.Properties.ReadOnly = True
        Me.txtRIReset.Size = New System.Drawing.Size(135, 20)
        Me.txtRIReset.TabIndex = 22
        '
        'txtCommBoardDipSwitch
        '
        Me.txtCommBoardDipSwitch.Location = New System.Drawing.Point(473, 221)
        Me.txtCommBoardDipSwitch.Name = "txtCommBoardDipSwitch"
        Me.txtCommBoardDipSwitch.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCommBoardDipSwitch.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommBoardDipSwitch.Properties.Appearance.Options.UseBackColor = True
        Me.txtCommBoardDipSwitch.Properties.Appearance.Options.UseFont = True
        Me.txtCommBoardDipSwitch.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCommBoardDipSwitch.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtCommBoardDipSwitch.Properties.ReadOnly = True
        Me.txtCommBoardDipSwitch.Size = New System.Drawing.Size(145, 20)
        Me.txtCommBoardDipSwitch.TabIndex = 32
        '
        'txtBORReset
        '
        Me.txtBORReset.Location = New System.Drawing.Point(167, 195)
        Me.txtBORReset.Name = "txtBORReset"
        Me.txtBORReset.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtBORReset.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBORReset.Properties.Appearance.Options.UseBackColor = True
        Me.txtBORReset.Properties.Appearance.Options.UseFont = True
        Me.txtBORReset.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtBORReset.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtBORReset.Properties.ReadOnly = True
        Me.txtBORReset.Size = New System.Drawing.Size(135, 20)
        Me.txtBORReset.TabIndex = 21
        '
        'txtLogicBoardDipSwitch
        '
        Me.txtLogicBoardDipSwitch.Location = New System.Drawing.Point(473, 195)
        Me.txtLogicBoardDipSwitch.Name = "txtLogicBoardDipSwitch"
        Me.txtLogicBoardDipSwitch.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtLogicBoardDipSwitch.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogicBoardDipSwitch.Properties.Appearance.Options.UseBackColor = True
        Me.txtLogicBoardDipSwitch.Properties.Appearance.Options.UseFont = True
        Me.txtLogicBoardDipSwitch.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtLogicBoardDipSwitch.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtLogicBoardDipSwitch.Properties.ReadOnly = True
        Me.txtLogicBoardDipSwitch.Size = New System.Drawing.Size(145, 20)
        Me.txtLogicBoardDipSwitch.TabIndex = 31
        '
        'txtMCLRReset
        '
        Me.txtMCLRReset.Location = New System.Drawing.Point(167, 169)
        Me.txtMCLRReset.Name = "txtMCLRReset"
        Me.txtMCLRReset.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtMCLRReset.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMCLRReset.Properties.Appearance.Options.UseBackColor = True
        Me.txtMCLRReset.Properties.Appearance.Options.UseFont = True
        Me.txtMCLRReset.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtMCLRReset.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtMCLRReset.Properties.ReadOnly = True
        Me.txtMCLRReset.Size = New System.Drawing.Size(135, 20)
        Me.txtMCLRReset.TabIndex = 20
        '
        'txtCT3Current
        '
        Me.txtCT3Current.Location = New System.Drawing.Point(167, 143)
        Me.txtCT3Current.Name = "txtCT3Current"
        Me.txtCT3Current.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCT3Current.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCT3Current.Properties.Appearance.Options.UseBackColor = True
        Me.txtCT3Current.Properties.Appearance.Options.UseFont = True
        Me.txtCT3Current.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCT3Current.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtCT3Current.Properties.ReadOnly = True
        Me.txtCT3Current.Size = New System.Drawing.Size(135, 20)
        Me.txtCT3Current.TabIndex = 19
        '
        'txtUnKnownReset
        '
        Me.txtUnKnownReset.Location = New System.Drawing.Point(473, 169)
        Me.txtUnKnownReset.Name = "txtUnKnownReset"
        Me.txtUnKnownReset.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtUnKnownReset.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnKnownReset.Properties.Appearance.Options.UseBackColor = True
        Me.txtUnKnownReset.Properties.Appearance.Options.UseFont = True
        Me.txtUnKnownReset.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtUnKnownReset.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtUnKnownReset.Properties.ReadOnly = True
        Me.txtUnKnownReset.Size = New System.Drawing.Size(145, 20)
        Me.txtUnKnownReset.TabIndex = 30
        '
        'txtCT1Current
        '
        Me.txtCT1Current.Location = New System.Drawing.Point(167, 117)
        Me.txtCT1Current.Name = "txtCT1Current"
        Me.txtCT1Current.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCT1Current.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCT1Current.Properties.Appearance.Options.UseBackColor = True
        Me.txtCT1Current.Properties.Appearance.Options.UseFont = True
        Me.txtCT1Current.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCT1Current.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtCT1Current.Properties.ReadOnly = True
        Me.txtCT1Current.Size = New System.Drawing.Size(135, 20)
        Me.txtCT1Current.TabIndex = 18
        '
        'txtOverburnErrors
        '
        Me.txtOverburnErrors.Location = New System.Drawing.Point(473, 143)
        Me.txtOverburnErrors.Name = "txtOverburnErrors"
        Me.txtOverburnErrors.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtOverburnErrors.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOverburnErrors.Properties.Appearance.Options.UseBackColor = True
        Me.txtOverburnErrors.Properties.Appearance.Options.UseFont = True
        Me.txtOverburnErrors.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtOverburnErrors.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtOverburnErrors.Properties.ReadOnly = True
        Me.txtOverburnErrors.Size = New System.Drawing.Size(145, 20)
        Me.txtOverburnErrors.TabIndex = 29
        '
        'txtPilotVoltage
        '
        Me.txtPilotVoltage.Location = New System.Drawing.Point(167, 91)
        Me.txtPilotVoltage.Name = "txtPilotVoltage"
        Me.txtPilotVoltage.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtPilotVoltage.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPilotVoltage.Properties.Appearance.Options.UseBackColor = True
        Me.txtPilotVoltage.Properties.Appearance.Options.UseFont = True
        Me.txtPilotVoltage.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtPilotVoltage.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtPilotVoltage.Properties.ReadOnly = True
        Me.txtPilotVoltage.Size = New System.Drawing.Size(135, 20)
        Me.txtPilotVoltage.TabIndex = 17
        '
        'txtFraingErrors
        '
        Me.txtFraingErrors.Location = New System.Drawing.Point(473, 117)
        Me.txtFraingErrors.Name = "txtFraingErrors"
        Me.txtFraingErrors.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtFraingErrors.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFraingErrors.Properties.Appearance.Options.UseBackColor = True
        Me.txtFraingErrors.Properties.Appearance.Options.UseFont = True
        Me.txtFraingErrors.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtFraingErrors.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtFraingErrors.Properties.ReadOnly = True
        Me.txtFraingErrors.Size = New System.Drawing.Size(145, 20)
        Me.txtFraingErrors.TabIndex = 28
        '
        'txtLineFreqDiag
        '
        Me.txtLineFreqDiag.Location = New System.Drawing.Point(167, 65)
        Me.txtLineFreqDiag.Name = "txtLineFreqDiag"
        Me.txtLineFreqDiag.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtLineFreqDiag.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLineFreqDiag.Properties.Appearance.Options.UseBackColor = True
        Me.txtLineFreqDiag.Properties.Appearance.Options.UseFont = True
        Me.txtLineFreqDiag.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtLineFreqDiag.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtLineFreqDiag.Properties.ReadOnly = True
        Me.txtLineFreqDiag.Size = New System.Drawing.Size(135, 20)
        Me.txtLineFreqDiag.TabIndex = 16
        '
        'txtCRCErrors
        '
        Me.txtCRCErrors.Location = New System.Drawing.Point(473, 91)
        Me.txtCRCErrors.Name = "txtCRCErrors"
        Me.txtCRCErrors.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCRCErrors.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCRCErrors.Properties.Appearance.Options.UseBackColor = True
        Me.txtCRCErrors.Properties.Appearance.Options.UseFont = True
        Me.txtCRCErrors.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCRCErrors.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtCRCErrors.Properties.ReadOnly = True
        Me.txtCRCErrors.Size = New System.Drawing.Size(145, 20)
        Me.txtCRCErrors.TabIndex = 27
        '
        'txtAnalogInputRawReading
        '
        Me.txtAnalogInputRawReading.Location = New System.Drawing.Point(167, 39)
        Me.txtAnalogInputRawReading.Name = "txtAnalogInputRawReading"
        Me.txtAnalogInputRawReading.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtAnalogInputRawReading.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnalogInputRawReading.Properties.Appearance.Options.UseBackColor = True
        Me.txtAnalogInputRawReading.Properties.Appearance.Options.UseFont = True
        Me.txtAnalogInputRawReading.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtAnalogInputRawReading.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtAnalogInputRawReading.Properties.ReadOnly = True
        Me.txtAnalogInputRawReading.Size = New System.Drawing.Size(135, 20)
        Me.txtAnalogInputRawReading.TabIndex = 15
        '
        'txtDLTRawReading
        '
        Me.txtDLTRawReading.Location = New System.Drawing.Point(167, 13)
        Me.txtDLTRawReading.Name = "txtDLTRawReading"
        Me.txtDLTRawReading.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtDLTRawReading.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLTRawReading.Properties.Appearance.Options.UseBackColor = True
        Me.txtDLTRawReading.Properties.Appearance.Options.UseFont = True
        Me.txtDLTRawReading.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtDLTRawReading.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtDLTRawReading.Properties.ReadOnly = True
        Me.txtDLTRawReading.Size = New System.Drawing.Size(135, 20)
        Me.txtDLTRawReading.TabIndex = 14
        '
        'XtratbTechInfo
        '
        Me.XtratbTechInfo.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbTechInfo.Appearance.Header.Options.UseFont = True
        Me.XtratbTechInfo.Controls.Add(Me.PanelControl14)
        Me.XtratbTechInfo.Name = "XtratbTechInfo"
        Me.XtratbTechInfo.PageVisible = False
        Me.XtratbTechInfo.Size = New System.Drawing.Size(795, 814)
        Me.XtratbTechInfo.Text = "Technical Information"
        '
        'PanelControl14
        '
        Me.PanelControl14.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl14.Appearance.Options.UseBackColor = True
        Me.PanelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl14.Controls.Add(Me.lblToKnow)
        Me.PanelControl14.Controls.Add(Me.lblWebsite)
        Me.PanelControl14.Controls.Add(Me.lblR1011AEB)
        Me.PanelControl14.Controls.Add(Me.picAEB)
        Me.PanelControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl14.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl14.LookAndFeel.SkinName = "Black"
        Me.PanelControl14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl14.Name = "PanelControl14"
        Me.PanelControl14.Size = New System.Drawing.Size(795, 814)
        Me.PanelControl14.TabIndex = 3
        '
        'lblToKnow
        '
        Me.lblToKnow.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblToKnow.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblToKnow.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblToKnow.Location = New System.Drawing.Point(349, 266)
        Me.lblToKnow.Name = "lblToKnow"
        Me.lblToKnow.Size = New System.Drawing.Size(185, 15)
        Me.lblToKnow.TabIndex = 219
        Me.lblToKnow.Text = "To Know more about the Product, "
        '
        'lblWebsite
        '
        Me.lblWebsite.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Appearance.ForeColor = System.Drawing.Color.Lavender
        Me.lblWebsite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWebsite.Location = New System.Drawing.Point(349, 287)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(60, 16)
        Me.lblWebsite.TabIndex = 33
        Me.lblWebsite.Text = "Click Here"
        '
        'lblR1011AEB
        '
        Me.lblR1011AEB.Appearance.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1011AEB.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblR1011AEB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblR1011AEB.Location = New System.Drawing.Point(349, 228)
        Me.lblR1011AEB.Name = "lblR1011AEB"
        Me.lblR1011AEB.Size = New System.Drawing.Size(275, 22)
        Me.lblR1011AEB.TabIndex = 33
        Me.lblR1011AEB.Text = "Application Engineering Bulletins"
        Me.lblR1011AEB.ToolTip = "Login to Get Latest AEB"
        Me.lblR1011AEB.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'picAEB
        '
        Me.picAEB.Image = CType(resources.GetObject("picAEB.Image"), System.Drawing.Image)
        Me.picAEB.InitialImage = CType(resources.GetObject("picAEB.InitialImage"), System.Drawing.Image)
        Me.picAEB.Location = New System.Drawing.Point(14, 74)
        Me.picAEB.Name = "picAEB"
        Me.picAEB.Size = New System.Drawing.Size(249, 362)
        Me.picAEB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAEB.TabIndex = 32
        Me.picAEB.TabStop = False
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = Me.Size
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.pnlCtrlMainUserCtrl)
        Me.LookAndFeel.SkinName = "Black"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "XtraUserControl_R1011"
        Me.Size = New System.Drawing.Size(800, 880)
        CType(Me.pnlCtrlMainUserCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlMainUserCtrl.ResumeLayout(False)
        Me.pnlCtrlMainUserCtrl.PerformLayout()
        CType(Me.XtraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl.ResumeLayout(False)
        Me.XtratbStatus.ResumeLayout(False)
        CType(Me.pnlCtrlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlStatus.ResumeLayout(False)
        CType(Me.pnlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatus.ResumeLayout(False)
        CType(Me.grpCtrlThermister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCtrlThermister.ResumeLayout(False)
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        CType(Me.chk250Valve.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTopCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCtrlAnalogData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCtrlAnalogData.ResumeLayout(False)
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        Me.PanelControl10.PerformLayout()
        CType(Me.chk60Hz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk50Hz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk208V.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk110Volts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCSPCodeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCSPCodeDetails.ResumeLayout(False)
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl12.ResumeLayout(False)
        Me.PanelControl12.PerformLayout()
        CType(Me.grpCtrlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCtrlStatus.ResumeLayout(False)
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        Me.PanelControl9.PerformLayout()
        Me.XtratbConfig.ResumeLayout(False)
        CType(Me.pnlCtrlConfig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlConfig.ResumeLayout(False)
        CType(Me.pnlConfig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConfig.ResumeLayout(False)
        CType(Me.grpUpdateConfigModule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUpdateConfigModule.ResumeLayout(False)
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl13.ResumeLayout(False)
        CType(Me.numModulationPercentage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkClearHistory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCapacityRequest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCompressorRunStop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemoteReset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.numUnloaderPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEXVPositionForManualControl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPIDDirectionsOfTheMovement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnloaderPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShortCycling.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEXVPositionForManualControl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIDSetpointValueSet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIDSampleTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
