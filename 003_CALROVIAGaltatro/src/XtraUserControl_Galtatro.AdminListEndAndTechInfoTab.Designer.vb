Partial Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart25()
        fpSpreadAdminList_Sheet1.Cells.Get(359, 1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        fpSpreadAdminList_Sheet1.Cells.Get(359, 1).Locked = True
        fpSpreadAdminList_Sheet1.Cells.Get(359, 1).Value = "Enter into PR2 level"
        fpSpreadAdminList_Sheet1.Cells.Get(359, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        fpSpreadAdminList_Sheet1.Cells.Get(359, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        fpSpreadAdminList_Sheet1.Cells.Get(359, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        fpSpreadAdminList_Sheet1.Cells.Get(359, 3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        fpSpreadAdminList_Sheet1.Cells.Get(359, 3).Locked = True
        fpSpreadAdminList_Sheet1.ColumnHeader.Visible = False
        fpSpreadAdminList_Sheet1.Columns.Get(0).Width = 72.0!
        fpSpreadAdminList_Sheet1.Columns.Get(1).Width = 480.0!
        fpSpreadAdminList_Sheet1.Columns.Get(2).Width = 150.0!
        fpSpreadAdminList_Sheet1.Columns.Get(3).Width = 65.0!
        fpSpreadAdminList_Sheet1.RowHeader.Columns.Default.Resizable = False
        fpSpreadAdminList_Sheet1.RowHeader.Visible = False
        fpSpreadAdminList_Sheet1.Rows.Get(0).Height = 24.0!
        fpSpreadAdminList_Sheet1.Rows.Get(1).Height = 29.0!
        fpSpreadAdminList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'XtratbTechInfo
        '
        Me.XtratbTechInfo.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbTechInfo.Appearance.Header.Options.UseFont = True
        Me.XtratbTechInfo.Controls.Add(Me.PanelControl15)
        Me.XtratbTechInfo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbTechInfo.Name = "XtratbTechInfo"
        Me.XtratbTechInfo.Size = New System.Drawing.Size(1029, 769)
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
        Me.PanelControl15.Size = New System.Drawing.Size(1029, 769)
        Me.PanelControl15.TabIndex = 3
        '
        'picAEB
        '
        Me.picAEB.Image = My.Resources.Resources.IMG_1274
        Me.picAEB.InitialImage = Nothing
        Me.picAEB.Location = New System.Drawing.Point(28, 137)
        Me.picAEB.Name = "picAEB"
        Me.picAEB.Size = New System.Drawing.Size(364, 276)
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
        Me.chkRemoteReset.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chkRemoteReset.Size = New System.Drawing.Size(115, 22)
        Me.chkRemoteReset.TabIndex = 30
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(0, 0)
        Me.XtraScrollableControl1.TabIndex = 1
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
        Me.AutoScrollMinSize = New System.Drawing.Size(848, 830)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.pnlCtrlMainUserCtrl)
        Me.Controls.Add(Me.XtraScrollableControl1)
        Me.LookAndFeel.SkinName = "Black"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "XtraUserControl_Galtatro"
        Me.Size = New System.Drawing.Size(1031, 830)
        CType(Me.pnlCtrlMainUserCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlMainUserCtrl.ResumeLayout(False)
        Me.pnlCtrlMainUserCtrl.PerformLayout()
        CType(Me.XtraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl.ResumeLayout(False)
        Me.XtratbStatus.ResumeLayout(False)
        CType(Me.pnlCtrlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlStatus.ResumeLayout(False)
        CType(Me.fpSpreadAnalogInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadAnalogInput_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadAnalogOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadAnalogOutput_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadDigitalInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadDigitalInput_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadActiveAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadActiveAlarm_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadDigitalOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadDigitalOutput_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadIdentification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadIdentification_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbConfig.ResumeLayout(False)
        CType(Me.pnlCtrlConfig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlConfig.ResumeLayout(False)
        CType(Me.fpLockoutControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpLockoutControl_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadDefrostSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadDefrostSection_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadSetupSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadSetupSection_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEditValues.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbAlarmHistory.ResumeLayout(False)
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.fpSpreadLatest50Alarms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadLatest50Alarms_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbUserList.ResumeLayout(False)
        CType(Me.pnlCtrlDataLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlDataLog.ResumeLayout(False)
        Me.pnlCtrlDataLog.PerformLayout()
        CType(Me.fpSpreadUserList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadUserList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbAdminList.ResumeLayout(False)
        CType(Me.pnlCtrlDeviceInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlDeviceInfo.ResumeLayout(False)
        Me.pnlCtrlDeviceInfo.PerformLayout()
        CType(Me.fpSpreadAdminList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpSpreadAdminList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbTechInfo.ResumeLayout(False)
        CType(Me.PanelControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl15.ResumeLayout(False)
        Me.PanelControl15.PerformLayout()
        CType(Me.picAEB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.rdGrpLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl12.ResumeLayout(False)
        CType(Me.chkRemoteReset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
