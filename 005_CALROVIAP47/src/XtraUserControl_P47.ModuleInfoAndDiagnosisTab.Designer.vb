Partial Class XtraUserControl_P47
   Inherits DevExpress.XtraEditors.XtraUserControl

   'NOTE: The following procedure is required by the Component Designer
   'It can be modified using the Component Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponentPart5()
      Me.txtCustomerLocation.Properties.Appearance.Options.UseFont = True
      Me.txtCustomerLocation.Properties.MaxLength = 16
      Me.txtCustomerLocation.Properties.ReadOnly = True
      Me.txtCustomerLocation.Size = New System.Drawing.Size(172, 20)
      Me.txtCustomerLocation.TabIndex = 9
      '
      'lblCustomerID
      '
      Me.lblCustomerID.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
      Me.lblCustomerID.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.lblCustomerID.Location = New System.Drawing.Point(333, 43)
      Me.lblCustomerID.Name = "lblCustomerID"
      Me.lblCustomerID.Size = New System.Drawing.Size(73, 15)
      Me.lblCustomerID.TabIndex = 39
      Me.lblCustomerID.Text = "Customer ID:"
      '
      'lblCompressorModelNo
      '
      Me.lblCompressorModelNo.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
      Me.lblCompressorModelNo.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.lblCompressorModelNo.Location = New System.Drawing.Point(12, 43)
      Me.lblCompressorModelNo.Name = "lblCompressorModelNo"
      Me.lblCompressorModelNo.Size = New System.Drawing.Size(84, 15)
      Me.lblCompressorModelNo.TabIndex = 38
      Me.lblCompressorModelNo.Text = "Model Number:"
      '
      'lblCompressorSerialNumber
      '
      Me.lblCompressorSerialNumber.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
      Me.lblCompressorSerialNumber.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.lblCompressorSerialNumber.Location = New System.Drawing.Point(12, 73)
      Me.lblCompressorSerialNumber.Name = "lblCompressorSerialNumber"
      Me.lblCompressorSerialNumber.Size = New System.Drawing.Size(83, 15)
      Me.lblCompressorSerialNumber.TabIndex = 33
      Me.lblCompressorSerialNumber.Text = "Serial Number:"
      '
      'txtCustomerName
      '
      Me.txtCustomerName.EditValue = ""
      Me.txtCustomerName.Location = New System.Drawing.Point(454, 70)
      Me.txtCustomerName.Name = "txtCustomerName"
      Me.txtCustomerName.Properties.Appearance.BackColor = System.Drawing.Color.White
      Me.txtCustomerName.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtCustomerName.Properties.Appearance.Options.UseBackColor = True
      Me.txtCustomerName.Properties.Appearance.Options.UseFont = True
      Me.txtCustomerName.Properties.MaxLength = 16
      Me.txtCustomerName.Properties.ReadOnly = True
      Me.txtCustomerName.Size = New System.Drawing.Size(172, 20)
      Me.txtCustomerName.TabIndex = 8
      '
      'txtCustomerID
      '
      Me.txtCustomerID.EditValue = ""
      Me.txtCustomerID.Location = New System.Drawing.Point(454, 40)
      Me.txtCustomerID.Name = "txtCustomerID"
      Me.txtCustomerID.Properties.Appearance.BackColor = System.Drawing.Color.White
      Me.txtCustomerID.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtCustomerID.Properties.Appearance.Options.UseBackColor = True
      Me.txtCustomerID.Properties.Appearance.Options.UseFont = True
      Me.txtCustomerID.Properties.MaxLength = 3
      Me.txtCustomerID.Properties.ReadOnly = True
      Me.txtCustomerID.Size = New System.Drawing.Size(172, 20)
      Me.txtCustomerID.TabIndex = 7
      '
      'txtCompressorSerialNumber
      '
      Me.txtCompressorSerialNumber.EditValue = ""
      Me.txtCompressorSerialNumber.Location = New System.Drawing.Point(133, 70)
      Me.txtCompressorSerialNumber.Name = "txtCompressorSerialNumber"
      Me.txtCompressorSerialNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
      Me.txtCompressorSerialNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtCompressorSerialNumber.Properties.Appearance.Options.UseBackColor = True
      Me.txtCompressorSerialNumber.Properties.Appearance.Options.UseFont = True
      Me.txtCompressorSerialNumber.Properties.MaxLength = 11
      Me.txtCompressorSerialNumber.Properties.ReadOnly = True
      Me.txtCompressorSerialNumber.Size = New System.Drawing.Size(172, 20)
      Me.txtCompressorSerialNumber.TabIndex = 3
      '
      'txtCompressorModelNo
      '
      Me.txtCompressorModelNo.EditValue = ""
      Me.txtCompressorModelNo.Location = New System.Drawing.Point(133, 40)
      Me.txtCompressorModelNo.Name = "txtCompressorModelNo"
      Me.txtCompressorModelNo.Properties.Appearance.BackColor = System.Drawing.Color.White
      Me.txtCompressorModelNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtCompressorModelNo.Properties.Appearance.Options.UseBackColor = True
      Me.txtCompressorModelNo.Properties.Appearance.Options.UseFont = True
      Me.txtCompressorModelNo.Properties.MaxLength = 17
      Me.txtCompressorModelNo.Properties.ReadOnly = True
      Me.txtCompressorModelNo.Size = New System.Drawing.Size(172, 20)
      Me.txtCompressorModelNo.TabIndex = 2
      '
      'grpModuleInformation
      '
      Me.grpModuleInformation.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.grpModuleInformation.AppearanceCaption.Options.UseFont = True
      Me.grpModuleInformation.Controls.Add(Me.PanelControl8)
      Me.grpModuleInformation.Location = New System.Drawing.Point(12, 213)
      Me.grpModuleInformation.LookAndFeel.SkinName = "London Liquid Sky"
      Me.grpModuleInformation.LookAndFeel.UseDefaultLookAndFeel = False
      Me.grpModuleInformation.Name = "grpModuleInformation"
      Me.grpModuleInformation.Size = New System.Drawing.Size(400, 208)
      Me.grpModuleInformation.TabIndex = 1
      Me.grpModuleInformation.Text = "Module Information"
      '
      'PanelControl8
      '
      Me.PanelControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
      Me.PanelControl8.Appearance.Options.UseBackColor = True
      Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
      Me.PanelControl8.Controls.Add(Me.txtProductName)
      Me.PanelControl8.Controls.Add(Me.txtFirmwareVersion1)
      Me.PanelControl8.Controls.Add(Me.lblProductName)
      Me.PanelControl8.Controls.Add(Me.txtProductCode)
      Me.PanelControl8.Controls.Add(Me.txtModuleSerialNumber)
      Me.PanelControl8.Controls.Add(Me.txtDivisionName)
      Me.PanelControl8.Controls.Add(Me.lblFirmwareVersion1)
      Me.PanelControl8.Controls.Add(Me.lblModuleSerialNumber)
      Me.PanelControl8.Controls.Add(Me.lblProductCode)
      Me.PanelControl8.Controls.Add(Me.lblDivisionName)
      Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Fill
      Me.PanelControl8.Location = New System.Drawing.Point(2, 22)
      Me.PanelControl8.Name = "PanelControl8"
      Me.PanelControl8.Size = New System.Drawing.Size(396, 184)
      Me.PanelControl8.TabIndex = 0
      '
      'txtProductName
      '
      Me.txtProductName.Location = New System.Drawing.Point(147, 95)
      Me.txtProductName.Name = "txtProductName"
      Me.txtProductName.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.txtProductName.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtProductName.Properties.Appearance.Options.UseBackColor = True
      Me.txtProductName.Properties.Appearance.Options.UseFont = True
      Me.txtProductName.Size = New System.Drawing.Size(231, 20)
      Me.txtProductName.TabIndex = 38
      '
      'txtFirmwareVersion1
      '
      Me.txtFirmwareVersion1.Location = New System.Drawing.Point(147, 35)
      Me.txtFirmwareVersion1.Name = "txtFirmwareVersion1"
      Me.txtFirmwareVersion1.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.txtFirmwareVersion1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtFirmwareVersion1.Properties.Appearance.Options.UseBackColor = True
      Me.txtFirmwareVersion1.Properties.Appearance.Options.UseFont = True
      Me.txtFirmwareVersion1.Size = New System.Drawing.Size(231, 20)
      Me.txtFirmwareVersion1.TabIndex = 36
      '
      'lblProductName
      '
      Me.lblProductName.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblProductName.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.lblProductName.Location = New System.Drawing.Point(9, 98)
      Me.lblProductName.Name = "lblProductName"
      Me.lblProductName.Size = New System.Drawing.Size(82, 15)
      Me.lblProductName.TabIndex = 30
      Me.lblProductName.Text = "Product Name:"
      '
      'txtProductCode
      '
      Me.txtProductCode.Location = New System.Drawing.Point(147, 155)
      Me.txtProductCode.Name = "txtProductCode"
      Me.txtProductCode.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.txtProductCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtProductCode.Properties.Appearance.Options.UseBackColor = True
      Me.txtProductCode.Properties.Appearance.Options.UseFont = True
      Me.txtProductCode.Size = New System.Drawing.Size(231, 20)
      Me.txtProductCode.TabIndex = 35
      Me.txtProductCode.Visible = False
      '
      'txtModuleSerialNumber
      '
      Me.txtModuleSerialNumber.Location = New System.Drawing.Point(147, 65)
      Me.txtModuleSerialNumber.Name = "txtModuleSerialNumber"
      Me.txtModuleSerialNumber.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.txtModuleSerialNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtModuleSerialNumber.Properties.Appearance.Options.UseBackColor = True
      Me.txtModuleSerialNumber.Properties.Appearance.Options.UseFont = True
      Me.txtModuleSerialNumber.Size = New System.Drawing.Size(231, 20)
      Me.txtModuleSerialNumber.TabIndex = 41
      '
      'txtDivisionName
      '
      Me.txtDivisionName.Location = New System.Drawing.Point(147, 5)
      Me.txtDivisionName.Name = "txtDivisionName"
      Me.txtDivisionName.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.txtDivisionName.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtDivisionName.Properties.Appearance.Options.UseBackColor = True
      Me.txtDivisionName.Properties.Appearance.Options.UseFont = True
      Me.txtDivisionName.Size = New System.Drawing.Size(231, 20)
      Me.txtDivisionName.TabIndex = 34
      '
      'lblFirmwareVersion1
      '
      Me.lblFirmwareVersion1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFirmwareVersion1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.lblFirmwareVersion1.Location = New System.Drawing.Point(9, 38)
      Me.lblFirmwareVersion1.Name = "lblFirmwareVersion1"
      Me.lblFirmwareVersion1.Size = New System.Drawing.Size(100, 15)
      Me.lblFirmwareVersion1.TabIndex = 33
      Me.lblFirmwareVersion1.Text = "Firmware Version:"
      '
      'lblModuleSerialNumber
      '
      Me.lblModuleSerialNumber.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblModuleSerialNumber.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.lblModuleSerialNumber.Location = New System.Drawing.Point(9, 68)
      Me.lblModuleSerialNumber.Name = "lblModuleSerialNumber"
      Me.lblModuleSerialNumber.Size = New System.Drawing.Size(126, 15)
      Me.lblModuleSerialNumber.TabIndex = 38
      Me.lblModuleSerialNumber.Text = "Module Serial Number:"
      '
      'lblProductCode
      '
      Me.lblProductCode.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblProductCode.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.lblProductCode.Location = New System.Drawing.Point(9, 158)
      Me.lblProductCode.Name = "lblProductCode"
      Me.lblProductCode.Size = New System.Drawing.Size(78, 15)
      Me.lblProductCode.TabIndex = 32
      Me.lblProductCode.Text = "Product Code:"
      Me.lblProductCode.Visible = False
      '
      'lblDivisionName
      '
      Me.lblDivisionName.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblDivisionName.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.lblDivisionName.Location = New System.Drawing.Point(9, 8)
      Me.lblDivisionName.Name = "lblDivisionName"
      Me.lblDivisionName.Size = New System.Drawing.Size(84, 15)
      Me.lblDivisionName.TabIndex = 31
      Me.lblDivisionName.Text = "Division Name:"
      '
      'XtraTbAlaramHis
      '
      Me.XtraTbAlaramHis.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
      Me.XtraTbAlaramHis.Appearance.Header.Options.UseFont = True
      Me.XtraTbAlaramHis.Controls.Add(Me.PanelControl6)
      Me.XtraTbAlaramHis.Font = New System.Drawing.Font("Arial", 9.0!)
      Me.XtraTbAlaramHis.Name = "XtraTbAlaramHis"
      Me.XtraTbAlaramHis.PageEnabled = False
      Me.XtraTbAlaramHis.PageVisible = False
      Me.XtraTbAlaramHis.Size = New System.Drawing.Size(846, 769)
      Me.XtraTbAlaramHis.Text = "Alarm History"
      '
      'PanelControl6
      '
      Me.PanelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
      Me.PanelControl6.Appearance.Options.UseBackColor = True
      Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
      Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
      Me.PanelControl6.Name = "PanelControl6"
      Me.PanelControl6.Size = New System.Drawing.Size(718, 234)
      Me.PanelControl6.TabIndex = 0
      '
      'XtratbDebug
      '
      Me.XtratbDebug.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
      Me.XtratbDebug.Appearance.Header.Options.UseFont = True
      Me.XtratbDebug.Controls.Add(Me.pnlCtrlDebugInfo)
      Me.XtratbDebug.Font = New System.Drawing.Font("Arial", 9.0!)
      Me.XtratbDebug.Name = "XtratbDebug"
      Me.XtratbDebug.PageEnabled = False
      Me.XtratbDebug.PageVisible = False
      Me.XtratbDebug.Size = New System.Drawing.Size(846, 769)
      Me.XtratbDebug.Text = "Diagnosis"
      '
      'pnlCtrlDebugInfo
      '
      Me.pnlCtrlDebugInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
      Me.pnlCtrlDebugInfo.Appearance.Options.UseBackColor = True
      Me.pnlCtrlDebugInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
      Me.pnlCtrlDebugInfo.Controls.Add(Me.PanelControl13)
      Me.pnlCtrlDebugInfo.Dock = System.Windows.Forms.DockStyle.Fill
      Me.pnlCtrlDebugInfo.Location = New System.Drawing.Point(0, 0)
      Me.pnlCtrlDebugInfo.LookAndFeel.SkinName = "Black"
      Me.pnlCtrlDebugInfo.LookAndFeel.UseDefaultLookAndFeel = False
      Me.pnlCtrlDebugInfo.Name = "pnlCtrlDebugInfo"
      Me.pnlCtrlDebugInfo.Size = New System.Drawing.Size(846, 769)
      Me.pnlCtrlDebugInfo.TabIndex = 2
      '
      'PanelControl13
      '
      Me.PanelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
      Me.PanelControl13.Controls.Add(Me.grpCmpAssetInfo)
      Me.PanelControl13.Dock = System.Windows.Forms.DockStyle.Fill
      Me.PanelControl13.Location = New System.Drawing.Point(0, 0)
      Me.PanelControl13.Name = "PanelControl13"
      Me.PanelControl13.Size = New System.Drawing.Size(846, 769)
      Me.PanelControl13.TabIndex = 0
      '
      'grpCmpAssetInfo
      '
      Me.grpCmpAssetInfo.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.grpCmpAssetInfo.AppearanceCaption.Options.UseFont = True
      Me.grpCmpAssetInfo.Controls.Add(Me.PanelControl14)
      Me.grpCmpAssetInfo.Location = New System.Drawing.Point(17, 21)
      Me.grpCmpAssetInfo.LookAndFeel.SkinName = "London Liquid Sky"
      Me.grpCmpAssetInfo.LookAndFeel.UseDefaultLookAndFeel = False
      Me.grpCmpAssetInfo.Name = "grpCmpAssetInfo"
      Me.grpCmpAssetInfo.Size = New System.Drawing.Size(685, 470)
      Me.grpCmpAssetInfo.TabIndex = 2
      Me.grpCmpAssetInfo.Text = "Asset Information"
      '
      'PanelControl14
      '
      Me.PanelControl14.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
      Me.PanelControl14.Appearance.Options.UseBackColor = True
      Me.PanelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
      Me.PanelControl14.Controls.Add(Me.txtFutureDignosticInfo)
      Me.PanelControl14.Controls.Add(Me.txtEEPROMErrorCnt)
      Me.PanelControl14.Controls.Add(Me.lblT1BORResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtFramingErrorCnt)
      Me.PanelControl14.Controls.Add(Me.txtCRCErrorCnt)
      Me.PanelControl14.Controls.Add(Me.txtValidReceiveCnt)
      Me.PanelControl14.Controls.Add(Me.txtUnknownReset)
      Me.PanelControl14.Controls.Add(Me.txtStkUnderFlowResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtStkOverFlowResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtWDTResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtRIResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtBORResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtMCLRResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtNoOfRelayCycles)
      Me.PanelControl14.Controls.Add(Me.txtT1TotalFrameCnt)
      Me.PanelControl14.Controls.Add(Me.txtT1FramingErrorCnt)
      Me.PanelControl14.Controls.Add(Me.txtT1CRCErrorCnt)
      Me.PanelControl14.Controls.Add(Me.txtT1ValidRespCnt)
      Me.PanelControl14.Controls.Add(Me.txtT1UnknownReset)
      Me.PanelControl14.Controls.Add(Me.txtT1StkUnderFlowResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtT1StkOverFlowResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtT1WDTResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtT1R1ResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtT1BORResetInfo)
      Me.PanelControl14.Controls.Add(Me.txtT1MCLRResetInfo)
      Me.PanelControl14.Controls.Add(Me.LabelControl37)
      Me.PanelControl14.Controls.Add(Me.LabelControl36)
      Me.PanelControl14.Controls.Add(Me.LabelControl35)
      Me.PanelControl14.Controls.Add(Me.LabelControl27)
      Me.PanelControl14.Controls.Add(Me.LabelControl34)
      Me.PanelControl14.Controls.Add(Me.LabelControl26)
      Me.PanelControl14.Controls.Add(Me.LabelControl33)
      Me.PanelControl14.Controls.Add(Me.LabelControl25)
      Me.PanelControl14.Controls.Add(Me.LabelControl32)
      Me.PanelControl14.Controls.Add(Me.LabelControl24)
      Me.PanelControl14.Controls.Add(Me.LabelControl31)
      Me.PanelControl14.Controls.Add(Me.LabelControl23)
      Me.PanelControl14.Controls.Add(Me.LabelControl30)
      Me.PanelControl14.Controls.Add(Me.LabelControl22)
      Me.PanelControl14.Controls.Add(Me.LabelControl29)
      Me.PanelControl14.Controls.Add(Me.LabelControl21)
      Me.PanelControl14.Controls.Add(Me.LabelControl28)
      Me.PanelControl14.Controls.Add(Me.lblT1WDTResetInfo)
      Me.PanelControl14.Controls.Add(Me.LabelControl20)
      Me.PanelControl14.Controls.Add(Me.LabelControl19)
      Me.PanelControl14.Controls.Add(Me.LabelControl18)
      Me.PanelControl14.Controls.Add(Me.LabelControl17)
      Me.PanelControl14.Controls.Add(Me.lblT1MCLRResetInfo)
      Me.PanelControl14.Dock = System.Windows.Forms.DockStyle.Fill
      Me.PanelControl14.Location = New System.Drawing.Point(2, 22)
      Me.PanelControl14.Name = "PanelControl14"
      Me.PanelControl14.Size = New System.Drawing.Size(681, 446)
      Me.PanelControl14.TabIndex = 0
      '
      'txtFutureDignosticInfo
      '
      Me.txtFutureDignosticInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtFutureDignosticInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtFutureDignosticInfo.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtFutureDignosticInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtFutureDignosticInfo.AutoEllipsis = True
      Me.txtFutureDignosticInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtFutureDignosticInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtFutureDignosticInfo.Location = New System.Drawing.Point(531, 320)
      Me.txtFutureDignosticInfo.Name = "txtFutureDignosticInfo"
      Me.txtFutureDignosticInfo.Size = New System.Drawing.Size(122, 20)
      Me.txtFutureDignosticInfo.TabIndex = 247
      '
      'txtEEPROMErrorCnt
      '
      Me.txtEEPROMErrorCnt.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtEEPROMErrorCnt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtEEPROMErrorCnt.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtEEPROMErrorCnt.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtEEPROMErrorCnt.AutoEllipsis = True
      Me.txtEEPROMErrorCnt.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtEEPROMErrorCnt.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtEEPROMErrorCnt.Location = New System.Drawing.Point(531, 294)
      Me.txtEEPROMErrorCnt.Name = "txtEEPROMErrorCnt"
      Me.txtEEPROMErrorCnt.Size = New System.Drawing.Size(122, 20)
      Me.txtEEPROMErrorCnt.TabIndex = 246
      '
      'lblT1BORResetInfo
      '
      Me.lblT1BORResetInfo.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
      Me.lblT1BORResetInfo.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
      Me.lblT1BORResetInfo.Location = New System.Drawing.Point(20, 65)
      Me.lblT1BORResetInfo.Name = "lblT1BORResetInfo"
      Me.lblT1BORResetInfo.Size = New System.Drawing.Size(83, 15)
      Me.lblT1BORResetInfo.TabIndex = 217
      Me.lblT1BORResetInfo.Text = "T1-BOR Reset:"
      '
      'txtFramingErrorCnt
      '
      Me.txtFramingErrorCnt.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtFramingErrorCnt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtFramingErrorCnt.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtFramingErrorCnt.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtFramingErrorCnt.AutoEllipsis = True
      Me.txtFramingErrorCnt.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtFramingErrorCnt.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtFramingErrorCnt.Location = New System.Drawing.Point(531, 268)
      Me.txtFramingErrorCnt.Name = "txtFramingErrorCnt"
      Me.txtFramingErrorCnt.Size = New System.Drawing.Size(122, 20)
      Me.txtFramingErrorCnt.TabIndex = 245
      '
      'txtCRCErrorCnt
      '
      Me.txtCRCErrorCnt.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtCRCErrorCnt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtCRCErrorCnt.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtCRCErrorCnt.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtCRCErrorCnt.AutoEllipsis = True
      Me.txtCRCErrorCnt.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtCRCErrorCnt.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtCRCErrorCnt.Location = New System.Drawing.Point(531, 242)
      Me.txtCRCErrorCnt.Name = "txtCRCErrorCnt"
      Me.txtCRCErrorCnt.Size = New System.Drawing.Size(122, 20)
      Me.txtCRCErrorCnt.TabIndex = 244
      '
      'txtValidReceiveCnt
      '
      Me.txtValidReceiveCnt.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtValidReceiveCnt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtValidReceiveCnt.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtValidReceiveCnt.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtValidReceiveCnt.AutoEllipsis = True
      Me.txtValidReceiveCnt.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtValidReceiveCnt.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtValidReceiveCnt.Location = New System.Drawing.Point(531, 216)
      Me.txtValidReceiveCnt.Name = "txtValidReceiveCnt"
      Me.txtValidReceiveCnt.Size = New System.Drawing.Size(122, 20)
      Me.txtValidReceiveCnt.TabIndex = 243
      '
      'txtUnknownReset
      '
      Me.txtUnknownReset.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtUnknownReset.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtUnknownReset.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtUnknownReset.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtUnknownReset.AutoEllipsis = True
      Me.txtUnknownReset.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtUnknownReset.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtUnknownReset.Location = New System.Drawing.Point(531, 190)
      Me.txtUnknownReset.Name = "txtUnknownReset"
      Me.txtUnknownReset.Size = New System.Drawing.Size(122, 20)
      Me.txtUnknownReset.TabIndex = 242
      '
      'txtStkUnderFlowResetInfo
      '
      Me.txtStkUnderFlowResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtStkUnderFlowResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtStkUnderFlowResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtStkUnderFlowResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtStkUnderFlowResetInfo.AutoEllipsis = True
      Me.txtStkUnderFlowResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtStkUnderFlowResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtStkUnderFlowResetInfo.Location = New System.Drawing.Point(531, 164)
      Me.txtStkUnderFlowResetInfo.Name = "txtStkUnderFlowResetInfo"
      Me.txtStkUnderFlowResetInfo.Size = New System.Drawing.Size(122, 20)
      Me.txtStkUnderFlowResetInfo.TabIndex = 241
      '
      'txtStkOverFlowResetInfo
      '
      Me.txtStkOverFlowResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtStkOverFlowResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtStkOverFlowResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtStkOverFlowResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtStkOverFlowResetInfo.AutoEllipsis = True
      Me.txtStkOverFlowResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtStkOverFlowResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtStkOverFlowResetInfo.Location = New System.Drawing.Point(531, 138)
      Me.txtStkOverFlowResetInfo.Name = "txtStkOverFlowResetInfo"
      Me.txtStkOverFlowResetInfo.Size = New System.Drawing.Size(122, 20)
      Me.txtStkOverFlowResetInfo.TabIndex = 240
      '
      'txtWDTResetInfo
      '
      Me.txtWDTResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtWDTResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtWDTResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtWDTResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtWDTResetInfo.AutoEllipsis = True
      Me.txtWDTResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtWDTResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtWDTResetInfo.Location = New System.Drawing.Point(531, 112)
      Me.txtWDTResetInfo.Name = "txtWDTResetInfo"
      Me.txtWDTResetInfo.Size = New System.Drawing.Size(122, 20)
      Me.txtWDTResetInfo.TabIndex = 239
      '
      'txtRIResetInfo
      '
      Me.txtRIResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtRIResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtRIResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtRIResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtRIResetInfo.AutoEllipsis = True
      Me.txtRIResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtRIResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtRIResetInfo.Location = New System.Drawing.Point(531, 86)
      Me.txtRIResetInfo.Name = "txtRIResetInfo"
      Me.txtRIResetInfo.Size = New System.Drawing.Size(122, 20)
      Me.txtRIResetInfo.TabIndex = 238
      '
      'txtBORResetInfo
      '
      Me.txtBORResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtBORResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtBORResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtBORResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtBORResetInfo.AutoEllipsis = True
      Me.txtBORResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtBORResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtBORResetInfo.Location = New System.Drawing.Point(531, 60)
      Me.txtBORResetInfo.Name = "txtBORResetInfo"
      Me.txtBORResetInfo.Size = New System.Drawing.Size(122, 20)
      Me.txtBORResetInfo.TabIndex = 237
      '
      'txtMCLRResetInfo
      '
      Me.txtMCLRResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtMCLRResetInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtMCLRResetInfo.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtMCLRResetInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtMCLRResetInfo.AutoEllipsis = True
      Me.txtMCLRResetInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtMCLRResetInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtMCLRResetInfo.Location = New System.Drawing.Point(531, 34)
      Me.txtMCLRResetInfo.Name = "txtMCLRResetInfo"
      Me.txtMCLRResetInfo.Size = New System.Drawing.Size(122, 20)
      Me.txtMCLRResetInfo.TabIndex = 236
      '
      'txtNoOfRelayCycles
      '
      Me.txtNoOfRelayCycles.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtNoOfRelayCycles.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtNoOfRelayCycles.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtNoOfRelayCycles.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtNoOfRelayCycles.AutoEllipsis = True
      Me.txtNoOfRelayCycles.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtNoOfRelayCycles.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtNoOfRelayCycles.Location = New System.Drawing.Point(176, 320)
      Me.txtNoOfRelayCycles.Name = "txtNoOfRelayCycles"
      Me.txtNoOfRelayCycles.Size = New System.Drawing.Size(122, 20)
      Me.txtNoOfRelayCycles.TabIndex = 235
      '
      'txtT1TotalFrameCnt
      '
      Me.txtT1TotalFrameCnt.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtT1TotalFrameCnt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtT1TotalFrameCnt.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtT1TotalFrameCnt.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtT1TotalFrameCnt.AutoEllipsis = True
      Me.txtT1TotalFrameCnt.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtT1TotalFrameCnt.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtT1TotalFrameCnt.Location = New System.Drawing.Point(176, 294)
      Me.txtT1TotalFrameCnt.Name = "txtT1TotalFrameCnt"
      Me.txtT1TotalFrameCnt.Size = New System.Drawing.Size(122, 20)
      Me.txtT1TotalFrameCnt.TabIndex = 234
      '
      'txtT1FramingErrorCnt
      '
      Me.txtT1FramingErrorCnt.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtT1FramingErrorCnt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtT1FramingErrorCnt.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtT1FramingErrorCnt.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtT1FramingErrorCnt.AutoEllipsis = True
      Me.txtT1FramingErrorCnt.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtT1FramingErrorCnt.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtT1FramingErrorCnt.Location = New System.Drawing.Point(176, 268)
      Me.txtT1FramingErrorCnt.Name = "txtT1FramingErrorCnt"
      Me.txtT1FramingErrorCnt.Size = New System.Drawing.Size(122, 20)
      Me.txtT1FramingErrorCnt.TabIndex = 233
      '
      'txtT1CRCErrorCnt
      '
      Me.txtT1CRCErrorCnt.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtT1CRCErrorCnt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtT1CRCErrorCnt.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtT1CRCErrorCnt.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtT1CRCErrorCnt.AutoEllipsis = True
      Me.txtT1CRCErrorCnt.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtT1CRCErrorCnt.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtT1CRCErrorCnt.Location = New System.Drawing.Point(176, 242)
      Me.txtT1CRCErrorCnt.Name = "txtT1CRCErrorCnt"
      Me.txtT1CRCErrorCnt.Size = New System.Drawing.Size(122, 20)
      Me.txtT1CRCErrorCnt.TabIndex = 232
      '
      'txtT1ValidRespCnt
      '
      Me.txtT1ValidRespCnt.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtT1ValidRespCnt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtT1ValidRespCnt.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtT1ValidRespCnt.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtT1ValidRespCnt.AutoEllipsis = True
      Me.txtT1ValidRespCnt.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtT1ValidRespCnt.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtT1ValidRespCnt.Location = New System.Drawing.Point(176, 216)
      Me.txtT1ValidRespCnt.Name = "txtT1ValidRespCnt"
      Me.txtT1ValidRespCnt.Size = New System.Drawing.Size(122, 20)
      Me.txtT1ValidRespCnt.TabIndex = 231
      '
      'txtT1UnknownReset
      '
      Me.txtT1UnknownReset.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
      Me.txtT1UnknownReset.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.txtT1UnknownReset.Appearance.ForeColor = System.Drawing.Color.Black
      Me.txtT1UnknownReset.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
      Me.txtT1UnknownReset.AutoEllipsis = True
      Me.txtT1UnknownReset.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
      Me.txtT1UnknownReset.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
      Me.txtT1UnknownReset.Location = New System.Drawing.Point(176, 190)
      Me.txtT1UnknownReset.Name = "txtT1UnknownReset"
      Me.txtT1UnknownReset.Size = New System.Drawing.Size(122, 20)
      Me.txtT1UnknownReset.TabIndex = 230
      '
      'txtT1StkUnderFlowResetInfo
      '
      Me.txtT1StkUnderFlowResetInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
   End Sub
End Class
