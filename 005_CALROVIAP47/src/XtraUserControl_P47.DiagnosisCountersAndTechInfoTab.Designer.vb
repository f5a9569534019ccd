Partial Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraUserControl_P47))
        Me.txtT1StkUnderFlowResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtT1StkUnderFlowResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtT1StkUnderFlowResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtT1StkUnderFlowResetInfo.AutoEllipsis = True
        Me.txtT1StkUnderFlowResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtT1StkUnderFlowResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.txtT1StkUnderFlowResetInfo.Location = New System.Drawing.Point(176, 164)
        Me.txtT1StkUnderFlowResetInfo.Name = "txtT1StkUnderFlowResetInfo"
        Me.txtT1StkUnderFlowResetInfo.Size = New System.Drawing.Size(122, 20)
        Me.txtT1StkUnderFlowResetInfo.TabIndex = 229
        '
        'txtT1StkOverFlowResetInfo
        '
        Me.txtT1StkOverFlowResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txtT1StkOverFlowResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtT1StkOverFlowResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtT1StkOverFlowResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtT1StkOverFlowResetInfo.AutoEllipsis = True
        Me.txtT1StkOverFlowResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtT1StkOverFlowResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.txtT1StkOverFlowResetInfo.Location = New System.Drawing.Point(176, 138)
        Me.txtT1StkOverFlowResetInfo.Name = "txtT1StkOverFlowResetInfo"
        Me.txtT1StkOverFlowResetInfo.Size = New System.Drawing.Size(122, 20)
        Me.txtT1StkOverFlowResetInfo.TabIndex = 228
        '
        'txtT1WDTResetInfo
        '
        Me.txtT1WDTResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txtT1WDTResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtT1WDTResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtT1WDTResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtT1WDTResetInfo.AutoEllipsis = True
        Me.txtT1WDTResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtT1WDTResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.txtT1WDTResetInfo.Location = New System.Drawing.Point(176, 112)
        Me.txtT1WDTResetInfo.Name = "txtT1WDTResetInfo"
        Me.txtT1WDTResetInfo.Size = New System.Drawing.Size(122, 20)
        Me.txtT1WDTResetInfo.TabIndex = 227
        '
        'txtT1R1ResetInfo
        '
        Me.txtT1R1ResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txtT1R1ResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtT1R1ResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtT1R1ResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtT1R1ResetInfo.AutoEllipsis = True
        Me.txtT1R1ResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtT1R1ResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.txtT1R1ResetInfo.Location = New System.Drawing.Point(176, 86)
        Me.txtT1R1ResetInfo.Name = "txtT1R1ResetInfo"
        Me.txtT1R1ResetInfo.Size = New System.Drawing.Size(122, 20)
        Me.txtT1R1ResetInfo.TabIndex = 226
        '
        'txtT1BORResetInfo
        '
        Me.txtT1BORResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txtT1BORResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtT1BORResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtT1BORResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtT1BORResetInfo.AutoEllipsis = True
        Me.txtT1BORResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtT1BORResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.txtT1BORResetInfo.Location = New System.Drawing.Point(176, 60)
        Me.txtT1BORResetInfo.Name = "txtT1BORResetInfo"
        Me.txtT1BORResetInfo.Size = New System.Drawing.Size(122, 20)
        Me.txtT1BORResetInfo.TabIndex = 225
        '
        'txtT1MCLRResetInfo
        '
        Me.txtT1MCLRResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txtT1MCLRResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtT1MCLRResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtT1MCLRResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtT1MCLRResetInfo.AutoEllipsis = True
        Me.txtT1MCLRResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtT1MCLRResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.txtT1MCLRResetInfo.Location = New System.Drawing.Point(176, 34)
        Me.txtT1MCLRResetInfo.Name = "txtT1MCLRResetInfo"
        Me.txtT1MCLRResetInfo.Size = New System.Drawing.Size(122, 20)
        Me.txtT1MCLRResetInfo.TabIndex = 224
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl37.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl37.Location = New System.Drawing.Point(392, 324)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(93, 15)
        Me.LabelControl37.TabIndex = 208
        Me.LabelControl37.Text = "Future Dignostic:"
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl36.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl36.Location = New System.Drawing.Point(21, 324)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(106, 15)
        Me.LabelControl36.TabIndex = 207
        Me.LabelControl36.Text = "No of Relay Cycles:"
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl35.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl35.Location = New System.Drawing.Point(390, 298)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(120, 15)
        Me.LabelControl35.TabIndex = 206
        Me.LabelControl35.Text = "EEPROM Error Count:"
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl27.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl27.Location = New System.Drawing.Point(20, 298)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(123, 15)
        Me.LabelControl27.TabIndex = 211
        Me.LabelControl27.Text = "T1-Total Frame Count:"
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl34.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl34.Location = New System.Drawing.Point(390, 272)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(115, 15)
        Me.LabelControl34.TabIndex = 210
        Me.LabelControl34.Text = "Framing Error Count:"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl26.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl26.Location = New System.Drawing.Point(20, 272)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(133, 15)
        Me.LabelControl26.TabIndex = 209
        Me.LabelControl26.Text = "T1-Framing Error Count:"
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl33.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl33.Location = New System.Drawing.Point(390, 246)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(96, 15)
        Me.LabelControl33.TabIndex = 202
        Me.LabelControl33.Text = "CRC Error Count:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl25.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl25.Location = New System.Drawing.Point(20, 246)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(114, 15)
        Me.LabelControl25.TabIndex = 201
        Me.LabelControl25.Text = "T1-CRC Error Count:"
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl32.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl32.Location = New System.Drawing.Point(390, 220)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(127, 15)
        Me.LabelControl32.TabIndex = 200
        Me.LabelControl32.Text = "Valid Response Count:"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl24.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl24.Location = New System.Drawing.Point(20, 220)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(145, 15)
        Me.LabelControl24.TabIndex = 205
        Me.LabelControl24.Text = "T1-Valid Response Count:"
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl31.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl31.Location = New System.Drawing.Point(390, 194)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(91, 15)
        Me.LabelControl31.TabIndex = 204
        Me.LabelControl31.Text = "Unknown Reset:"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl23.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl23.Location = New System.Drawing.Point(20, 194)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(109, 15)
        Me.LabelControl23.TabIndex = 203
        Me.LabelControl23.Text = "T1-Unknown Reset:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl30.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl30.Location = New System.Drawing.Point(390, 168)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(128, 15)
        Me.LabelControl30.TabIndex = 220
        Me.LabelControl30.Text = "Stack Underflow Reset:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl22.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl22.Location = New System.Drawing.Point(20, 168)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(146, 15)
        Me.LabelControl22.TabIndex = 219
        Me.LabelControl22.Text = "T1-Stack Underflow Reset:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl29.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl29.Location = New System.Drawing.Point(390, 142)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(119, 15)
        Me.LabelControl29.TabIndex = 218
        Me.LabelControl29.Text = "Stack Overflow Reset:"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl21.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl21.Location = New System.Drawing.Point(20, 142)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(137, 15)
        Me.LabelControl21.TabIndex = 223
        Me.LabelControl21.Text = "T1-Stack Overflow Reset:"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl28.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl28.Location = New System.Drawing.Point(390, 116)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(66, 15)
        Me.LabelControl28.TabIndex = 222
        Me.LabelControl28.Text = "WDT Reset:"
        '
        'lblT1WDTResetInfo
        '
        Me.lblT1WDTResetInfo.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblT1WDTResetInfo.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblT1WDTResetInfo.Location = New System.Drawing.Point(20, 116)
        Me.lblT1WDTResetInfo.Name = "lblT1WDTResetInfo"
        Me.lblT1WDTResetInfo.Size = New System.Drawing.Size(84, 15)
        Me.lblT1WDTResetInfo.TabIndex = 221
        Me.lblT1WDTResetInfo.Text = "T1-WDT Reset:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl20.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl20.Location = New System.Drawing.Point(390, 90)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(51, 15)
        Me.LabelControl20.TabIndex = 214
        Me.LabelControl20.Text = "RI Reset:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl19.Location = New System.Drawing.Point(20, 90)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(69, 15)
        Me.LabelControl19.TabIndex = 213
        Me.LabelControl19.Text = "T1-RI Reset:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl18.Location = New System.Drawing.Point(390, 65)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(65, 15)
        Me.LabelControl18.TabIndex = 212
        Me.LabelControl18.Text = "BOR Reset:"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl17.Location = New System.Drawing.Point(390, 37)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(73, 15)
        Me.LabelControl17.TabIndex = 216
        Me.LabelControl17.Text = "MCLR Reset:"
        '
        'lblT1MCLRResetInfo
        '
        Me.lblT1MCLRResetInfo.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblT1MCLRResetInfo.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblT1MCLRResetInfo.Location = New System.Drawing.Point(20, 37)
        Me.lblT1MCLRResetInfo.Name = "lblT1MCLRResetInfo"
        Me.lblT1MCLRResetInfo.Size = New System.Drawing.Size(91, 15)
        Me.lblT1MCLRResetInfo.TabIndex = 215
        Me.lblT1MCLRResetInfo.Text = "T1-MCLR Reset:"
        '
        'XtratbTechInfo
        '
        Me.XtratbTechInfo.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbTechInfo.Appearance.Header.Options.UseFont = True
        Me.XtratbTechInfo.Controls.Add(Me.PanelControl15)
        Me.XtratbTechInfo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbTechInfo.Name = "XtratbTechInfo"
        Me.XtratbTechInfo.Size = New System.Drawing.Size(846, 769)
        Me.XtratbTechInfo.Text = "Technical Information"
        '
        'PanelControl15
        '
        Me.PanelControl15.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl15.Appearance.Options.UseBackColor = True
        Me.PanelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl15.Controls.Add(Me.picAEB)
        Me.PanelControl15.Controls.Add(Me.LabelControl7)
        Me.PanelControl15.Controls.Add(Me.lblSalesInfo)
        Me.PanelControl15.Controls.Add(Me.lblQRCode)
        Me.PanelControl15.Controls.Add(Me.lblP470Website)
        Me.PanelControl15.Controls.Add(Me.lblP470AEB)
        Me.PanelControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl15.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl15.LookAndFeel.SkinName = "Black"
        Me.PanelControl15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl15.Name = "PanelControl15"
        Me.PanelControl15.Size = New System.Drawing.Size(846, 769)
        Me.PanelControl15.TabIndex = 3
        '
        'picAEB
        '
        Me.picAEB.Image = CType(resources.GetObject("picAEB.Image"), System.Drawing.Image)
        Me.picAEB.InitialImage = Nothing
        Me.picAEB.Location = New System.Drawing.Point(30, 73)
        Me.picAEB.Name = "picAEB"
        Me.picAEB.Size = New System.Drawing.Size(364, 397)
        Me.picAEB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAEB.TabIndex = 218
        Me.picAEB.TabStop = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl7.Location = New System.Drawing.Point(418, 241)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(185, 15)
        Me.LabelControl7.TabIndex = 217
        Me.LabelControl7.Text = "To Know more about the Product, "
        '
        'lblSalesInfo
        '
        Me.lblSalesInfo.Appearance.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesInfo.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblSalesInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSalesInfo.Location = New System.Drawing.Point(418, 327)
        Me.lblSalesInfo.Name = "lblSalesInfo"
        Me.lblSalesInfo.Size = New System.Drawing.Size(148, 22)
        Me.lblSalesInfo.TabIndex = 36
        Me.lblSalesInfo.Text = "Sales Information"
        Me.lblSalesInfo.ToolTip = "Click to View Sales Information"
        Me.lblSalesInfo.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.lblSalesInfo.Visible = False
        '
        'lblQRCode
        '
        Me.lblQRCode.Appearance.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQRCode.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblQRCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblQRCode.Location = New System.Drawing.Point(418, 289)
        Me.lblQRCode.Name = "lblQRCode"
        Me.lblQRCode.Size = New System.Drawing.Size(81, 22)
        Me.lblQRCode.TabIndex = 35
        Me.lblQRCode.Text = "QR Code"
        Me.lblQRCode.ToolTip = "Click to View QR Code"
        Me.lblQRCode.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.lblQRCode.Visible = False
        '
        'lblP470Website
        '
        Me.lblP470Website.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP470Website.Appearance.ForeColor = System.Drawing.Color.Lavender
        Me.lblP470Website.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblP470Website.Location = New System.Drawing.Point(418, 259)
        Me.lblP470Website.Name = "lblP470Website"
        Me.lblP470Website.Size = New System.Drawing.Size(60, 16)
        Me.lblP470Website.TabIndex = 34
        Me.lblP470Website.Text = "Click Here"
        '
        'lblP470AEB
        '
        Me.lblP470AEB.Appearance.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP470AEB.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblP470AEB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblP470AEB.Location = New System.Drawing.Point(418, 203)
        Me.lblP470AEB.Name = "lblP470AEB"
        Me.lblP470AEB.Size = New System.Drawing.Size(275, 22)
        Me.lblP470AEB.TabIndex = 31
        Me.lblP470AEB.Text = "Application Engineering Bulletins"
        Me.lblP470AEB.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'tlpPrvArm
        '
        Me.tlpPrvArm.AllowHtmlText = True
        Me.tlpPrvArm.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpPrvArm.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tlpPrvArm.Appearance.Options.UseFont = True
        Me.tlpPrvArm.Appearance.Options.UseForeColor = True
        Me.tlpPrvArm.AppearanceTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpPrvArm.AppearanceTitle.Options.UseFont = True
        Me.tlpPrvArm.AutoPopDelay = 999999999
        Me.tlpPrvArm.CloseOnClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.tlpPrvArm.IconSize = DevExpress.Utils.ToolTipIconSize.Large
        Me.tlpPrvArm.ReshowDelay = 1
        Me.tlpPrvArm.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Appearance.Options.UseForeColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.rdGrpLocation)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(2, 23)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(631, 34)
        Me.PanelControl1.TabIndex = 1
        '
        'rdGrpLocation
        '
        Me.rdGrpLocation.Location = New System.Drawing.Point(147, 2)
        Me.rdGrpLocation.Name = "rdGrpLocation"
        Me.rdGrpLocation.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdGrpLocation.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdGrpLocation.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.rdGrpLocation.Properties.Appearance.Options.UseBackColor = True
        Me.rdGrpLocation.Properties.Appearance.Options.UseFont = True
        Me.rdGrpLocation.Properties.Appearance.Options.UseForeColor = True
        Me.rdGrpLocation.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdGrpLocation.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("US", "US"), New DevExpress.XtraEditors.Controls.RadioGroupItem("EU", "EUROPE")})
        Me.rdGrpLocation.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.rdGrpLocation.Size = New System.Drawing.Size(524, 30)
        Me.rdGrpLocation.TabIndex = 2
        '
        'PanelControl12
        '
        Me.PanelControl12.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl12.Appearance.Options.UseBackColor = True
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl12.Controls.Add(Me.btnWriteToModuleTrans)
        Me.PanelControl12.Controls.Add(Me.chkRemoteReset)
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl12.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(702, 46)
        Me.PanelControl12.TabIndex = 0
        '
        'btnWriteToModuleTrans
        '
        Me.btnWriteToModuleTrans.Location = New System.Drawing.Point(562, 8)
        Me.btnWriteToModuleTrans.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteToModuleTrans.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteToModuleTrans.Name = "btnWriteToModuleTrans"
        Me.btnWriteToModuleTrans.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteToModuleTrans.TabIndex = 32
        Me.btnWriteToModuleTrans.Text = "Write To Module"
        '
        'chkRemoteReset
        '
        Me.chkRemoteReset.Location = New System.Drawing.Point(106, 13)
        Me.chkRemoteReset.Name = "chkRemoteReset"
        Me.chkRemoteReset.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkRemoteReset.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkRemoteReset.Properties.Appearance.Options.UseFont = True
        Me.chkRemoteReset.Properties.Appearance.Options.UseForeColor = True
        Me.chkRemoteReset.Properties.Caption = "Remote Reset"
        Me.chkRemoteReset.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style2
        Me.chkRemoteReset.Size = New System.Drawing.Size(115, 22)
        Me.chkRemoteReset.TabIndex = 30
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)

    End Sub

End Class
