Partial Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim dataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraUserControl_CPA))
        Dim RadioGroupItem1 As DevExpress.XtraEditors.Controls.RadioGroupItem = New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Auto Logging")
        Dim RadioGroupItem2 As DevExpress.XtraEditors.Controls.RadioGroupItem = New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Manual Logging")
        dataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column10.DefaultCellStyle = dataGridViewCellStyle34
        Me.Column10.HeaderText = "Cumulative Total"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 67
        '
        'XtratbDataLog
        '
        Me.XtratbDataLog.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbDataLog.Appearance.Header.Options.UseFont = True
        Me.XtratbDataLog.Controls.Add(Me.pnlCtrlDataLog)
        Me.XtratbDataLog.Name = "XtratbDataLog"
        Me.XtratbDataLog.Size = New System.Drawing.Size(795, 617)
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
        Me.pnlCtrlDataLog.Size = New System.Drawing.Size(795, 617)
        Me.pnlCtrlDataLog.TabIndex = 6
        '
        'pnlLoggingData
        '
        Me.pnlLoggingData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoggingData.Controls.Add(Me.FpDataLogging)
        Me.pnlLoggingData.Location = New System.Drawing.Point(0, 156)
        Me.pnlLoggingData.Name = "pnlLoggingData"
        Me.pnlLoggingData.Size = New System.Drawing.Size(795, 453)
        Me.pnlLoggingData.TabIndex = 4
        Me.pnlLoggingData.Visible = False
        '
        'FpDataLogging
        '
        Me.FpDataLogging.AccessibleDescription = ""
        Me.FpDataLogging.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpDataLogging.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpDataLogging.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FpDataLogging.Location = New System.Drawing.Point(2, 2)
        Me.FpDataLogging.Name = "FpDataLogging"
        Me.FpDataLogging.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpDataLogging.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpDataLogging_Sheet1})
        Me.FpDataLogging.Size = New System.Drawing.Size(791, 449)
        Me.FpDataLogging.TabIndex = 0
        Me.FpDataLogging.TabStripInsertTab = False
        '
        'FpDataLogging_Sheet1
        '
        Me.FpDataLogging_Sheet1.Reset()
        Me.FpDataLogging_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpDataLogging_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpDataLogging_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.FpDataLogging_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.FpDataLogging_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpDataLogging_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GroupControl12
        '
        Me.GroupControl12.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl12.Appearance.Options.UseFont = True
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.cmbAutoSaveInterval)
        Me.GroupControl12.Controls.Add(Me.lblAutoSave)
        Me.GroupControl12.Controls.Add(Me.chkAutoSave)
        Me.GroupControl12.Controls.Add(Me.rbtnLoggingType)
        Me.GroupControl12.Controls.Add(Me.cboDataLogTimeInterval)
        Me.GroupControl12.Controls.Add(Me.lblDatalogTimeInterval)
        Me.GroupControl12.Controls.Add(Me.btnSavetoExcel)
        Me.GroupControl12.Controls.Add(Me.LabelControl16)
        Me.GroupControl12.Controls.Add(Me.btnBrowse)
        Me.GroupControl12.Controls.Add(Me.txtCurrentPath)
        Me.GroupControl12.Controls.Add(Me.chkLoggingEnable)
        Me.GroupControl12.Location = New System.Drawing.Point(2, 11)
        Me.GroupControl12.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(791, 139)
        Me.GroupControl12.TabIndex = 3
        Me.GroupControl12.Text = "Data Logging"
        '
        'cmbAutoSaveInterval
        '
        Me.cmbAutoSaveInterval.EditValue = "1 Hour"
        Me.cmbAutoSaveInterval.Location = New System.Drawing.Point(265, 111)
        Me.cmbAutoSaveInterval.Name = "cmbAutoSaveInterval"
        Me.cmbAutoSaveInterval.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAutoSaveInterval.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbAutoSaveInterval.Properties.Appearance.Options.UseFont = True
        Me.cmbAutoSaveInterval.Properties.Appearance.Options.UseForeColor = True
        Me.cmbAutoSaveInterval.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAutoSaveInterval.Properties.Items.AddRange(New Object() {"1 Hour", "2 Hours", "3 Hours", "6 Hours", "9 Hours", "12 Hours", "15 Hours", "24 Hours"})
        Me.cmbAutoSaveInterval.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAutoSaveInterval.Size = New System.Drawing.Size(87, 20)
        Me.cmbAutoSaveInterval.TabIndex = 37
        Me.cmbAutoSaveInterval.Visible = False
        '
        'lblAutoSave
        '
        Me.lblAutoSave.AutoSize = True
        Me.lblAutoSave.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblAutoSave.Location = New System.Drawing.Point(153, 113)
        Me.lblAutoSave.Name = "lblAutoSave"
        Me.lblAutoSave.Size = New System.Drawing.Size(106, 15)
        Me.lblAutoSave.TabIndex = 36
        Me.lblAutoSave.Text = "Auto Save Interval:"
        Me.lblAutoSave.Visible = False
        '
        'chkAutoSave
        '
        Me.chkAutoSave.Location = New System.Drawing.Point(37, 110)
        Me.chkAutoSave.Name = "chkAutoSave"
        Me.chkAutoSave.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkAutoSave.Properties.Appearance.Options.UseFont = True
        Me.chkAutoSave.Properties.Caption = "Auto Save"
        Me.chkAutoSave.Size = New System.Drawing.Size(83, 20)
        Me.chkAutoSave.TabIndex = 35
        Me.chkAutoSave.Visible = False
        '
        'rbtnLoggingType
        '
        Me.rbtnLoggingType.Location = New System.Drawing.Point(35, 46)
        Me.rbtnLoggingType.Name = "rbtnLoggingType"
        Me.rbtnLoggingType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rbtnLoggingType.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.rbtnLoggingType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.rbtnLoggingType.Properties.Appearance.Options.UseBackColor = True
        Me.rbtnLoggingType.Properties.Appearance.Options.UseFont = True
        Me.rbtnLoggingType.Properties.Appearance.Options.UseForeColor = True
        Me.rbtnLoggingType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rbtnLoggingType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {RadioGroupItem1, RadioGroupItem2})
        Me.rbtnLoggingType.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.rbtnLoggingType.Size = New System.Drawing.Size(247, 21)
        Me.rbtnLoggingType.TabIndex = 34
        '
        'cboDataLogTimeInterval
        '
        Me.cboDataLogTimeInterval.Location = New System.Drawing.Point(516, 50)
        Me.cboDataLogTimeInterval.Name = "cboDataLogTimeInterval"
        Me.cboDataLogTimeInterval.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDataLogTimeInterval.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboDataLogTimeInterval.Properties.Appearance.Options.UseFont = True
        Me.cboDataLogTimeInterval.Properties.Appearance.Options.UseForeColor = True
        Me.cboDataLogTimeInterval.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDataLogTimeInterval.Properties.Items.AddRange(New Object() {"2 seconds", "5 seconds", "10 seconds", "20 seconds", "30 seconds", "40 seconds", "50 seconds", "1 minute", "5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes", "30 minutes", "35 minutes", "40 minutes", "45 minutes", "50 minutes", "55 minutes", "60 minutes"})
        Me.cboDataLogTimeInterval.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDataLogTimeInterval.Size = New System.Drawing.Size(87, 20)
        Me.cboDataLogTimeInterval.TabIndex = 33
        Me.cboDataLogTimeInterval.Visible = False
        '
        'lblDatalogTimeInterval
        '
        Me.lblDatalogTimeInterval.AutoSize = True
        Me.lblDatalogTimeInterval.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDatalogTimeInterval.Location = New System.Drawing.Point(352, 52)
        Me.lblDatalogTimeInterval.Name = "lblDatalogTimeInterval"
        Me.lblDatalogTimeInterval.Size = New System.Drawing.Size(160, 15)
        Me.lblDatalogTimeInterval.TabIndex = 32
        Me.lblDatalogTimeInterval.Text = "Set time interval to log data: "
        Me.lblDatalogTimeInterval.Visible = False
        '
        'btnSavetoExcel
        '
        Me.btnSavetoExcel.Location = New System.Drawing.Point(615, 75)
        Me.btnSavetoExcel.LookAndFeel.SkinName = "McSkin"
        Me.btnSavetoExcel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSavetoExcel.Name = "btnSavetoExcel"
        Me.btnSavetoExcel.Size = New System.Drawing.Size(90, 28)
        Me.btnSavetoExcel.TabIndex = 31
        Me.btnSavetoExcel.Text = "Save"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl16.Location = New System.Drawing.Point(39, 82)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(28, 15)
        Me.LabelControl16.TabIndex = 30
        Me.LabelControl16.Text = "Path:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.btnBrowse.Appearance.Options.UseFont = True
        Me.btnBrowse.Location = New System.Drawing.Point(512, 75)
        Me.btnBrowse.LookAndFeel.SkinName = "McSkin"
        Me.btnBrowse.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 28)
        Me.btnBrowse.TabIndex = 28
        Me.btnBrowse.Text = "Browse"
        '
        'txtCurrentPath
        '
        Me.txtCurrentPath.Location = New System.Drawing.Point(81, 80)
        Me.txtCurrentPath.Name = "txtCurrentPath"
        Me.txtCurrentPath.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.txtCurrentPath.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtCurrentPath.Properties.ReadOnly = True
        Me.txtCurrentPath.Size = New System.Drawing.Size(407, 20)
        Me.txtCurrentPath.TabIndex = 27
        '
        'chkLoggingEnable
        '
        Me.chkLoggingEnable.Location = New System.Drawing.Point(37, 24)
        Me.chkLoggingEnable.Name = "chkLoggingEnable"
        Me.chkLoggingEnable.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkLoggingEnable.Properties.Appearance.Options.UseFont = True
        Me.chkLoggingEnable.Properties.Caption = "Enable"
        Me.chkLoggingEnable.Size = New System.Drawing.Size(65, 20)
        Me.chkLoggingEnable.TabIndex = 29
        '
        'XtratbTechInfo
        '
        Me.XtratbTechInfo.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbTechInfo.Appearance.Header.Options.UseFont = True
        Me.XtratbTechInfo.Controls.Add(Me.PanelControl14)
        Me.XtratbTechInfo.Name = "XtratbTechInfo"
        Me.XtratbTechInfo.Size = New System.Drawing.Size(795, 617)
        Me.XtratbTechInfo.Text = "Technical Information"
        '
        'PanelControl14
        '
        Me.PanelControl14.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl14.Appearance.Options.UseBackColor = True
        Me.PanelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl14.Controls.Add(Me.lblToKnow)
        Me.PanelControl14.Controls.Add(Me.lblWebsite)
        Me.PanelControl14.Controls.Add(Me.lblP510AEB)
        Me.PanelControl14.Controls.Add(Me.picAEB)
        Me.PanelControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl14.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl14.LookAndFeel.SkinName = "Black"
        Me.PanelControl14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl14.Name = "PanelControl14"
        Me.PanelControl14.Size = New System.Drawing.Size(795, 617)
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
        'lblP510AEB
        '
        Me.lblP510AEB.Appearance.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP510AEB.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblP510AEB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblP510AEB.Location = New System.Drawing.Point(349, 228)
        Me.lblP510AEB.Name = "lblP510AEB"
        Me.lblP510AEB.Size = New System.Drawing.Size(275, 22)
        Me.lblP510AEB.TabIndex = 33
        Me.lblP510AEB.Text = "Application Engineering Bulletins"
        Me.lblP510AEB.ToolTip = "Login to Get Latest AEB"
        Me.lblP510AEB.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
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
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(800, 683)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.pnlCtrlMainUserCtrl)
        Me.LookAndFeel.SkinName = "Black"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "XtraUserControl_CPA"
        Me.Size = New System.Drawing.Size(800, 683)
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
        CType(Me.rdoBaudRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkClearHistory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBumpStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSetBaudRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemoteReset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.txtShortCycling.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDLTWaittime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpenCircuitAlarmDelayTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLowVoltageTripSetPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDLTTripPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinOFFTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinONTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCtrlComAsset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCtrlComAsset.ResumeLayout(False)
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.txtCompressorSerialNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompressorModelNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYYYY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdentificationNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCtrlLockOutForCPA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCtrlLockOutForCPA.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtReversePhaseForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSystemTripForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReversePhaseForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSystemTrpForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLockOutonLockRotorForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMissingPhaseForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMissingPhaseForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHighDischargeLineTemperatureForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHighDischargeLineTemperatureForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLockOutonLockRotorForCPA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEditValues.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbDevice.ResumeLayout(False)
        CType(Me.pnlCtrlDeviceInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlDeviceInfo.ResumeLayout(False)
        CType(Me.grpCtrlDeviceInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCtrlDeviceInfo.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        Me.XtratbHistory.ResumeLayout(False)
        CType(Me.pnlCtrlCompHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlCompHistory.ResumeLayout(False)
        CType(Me.grpAlarmHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAlarmHistory.ResumeLayout(False)
        CType(Me.FpAlarmHis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpAlarmHis_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        CType(Me.FpRecentAlarms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpRecentAlarms_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCompressorHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCompressorHistory.ResumeLayout(False)
        CType(Me.FpCompHis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpCompHis_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTbAlaramHis.ResumeLayout(False)
        CType(Me.pnlCtrlAlarmHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlAlarmHistory.ResumeLayout(False)
        CType(Me.pnlAlarmHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAlarmHistory.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.dgvHis_old, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbDataLog.ResumeLayout(False)
        CType(Me.pnlCtrlDataLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlDataLog.ResumeLayout(False)
        CType(Me.pnlLoggingData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoggingData.ResumeLayout(False)
        CType(Me.FpDataLogging, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpDataLogging_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl12.ResumeLayout(False)
        Me.GroupControl12.PerformLayout()
        CType(Me.cmbAutoSaveInterval.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoSave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtnLoggingType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDataLogTimeInterval.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLoggingEnable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbTechInfo.ResumeLayout(False)
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl14.ResumeLayout(False)
        Me.PanelControl14.PerformLayout()
        CType(Me.picAEB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
