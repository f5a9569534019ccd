Partial Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim EnhancedScrollBarRenderer13 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer14 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer9 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer10 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer11 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer12 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.XtratbDevice.Controls.Add(Me.pnlCtrlDeviceInfo)
        Me.XtratbDevice.Name = "XtratbDevice"
        Me.XtratbDevice.PageVisible = False
        Me.XtratbDevice.Size = New System.Drawing.Size(795, 617)
        Me.XtratbDevice.Text = "Device Info"
        '
        'pnlCtrlDeviceInfo
        '
        Me.pnlCtrlDeviceInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlDeviceInfo.Appearance.Options.UseBackColor = True
        Me.pnlCtrlDeviceInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlDeviceInfo.Controls.Add(Me.grpCtrlDeviceInfo)
        Me.pnlCtrlDeviceInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlDeviceInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlDeviceInfo.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlDeviceInfo.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlDeviceInfo.Name = "pnlCtrlDeviceInfo"
        Me.pnlCtrlDeviceInfo.Size = New System.Drawing.Size(795, 617)
        Me.pnlCtrlDeviceInfo.TabIndex = 2
        '
        'grpCtrlDeviceInfo
        '
        Me.grpCtrlDeviceInfo.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlDeviceInfo.Appearance.Options.UseFont = True
        Me.grpCtrlDeviceInfo.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCtrlDeviceInfo.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlDeviceInfo.Controls.Add(Me.PanelControl5)
        Me.grpCtrlDeviceInfo.Location = New System.Drawing.Point(170, 127)
        Me.grpCtrlDeviceInfo.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlDeviceInfo.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlDeviceInfo.Name = "grpCtrlDeviceInfo"
        Me.grpCtrlDeviceInfo.Size = New System.Drawing.Size(378, 184)
        Me.grpCtrlDeviceInfo.TabIndex = 1
        Me.grpCtrlDeviceInfo.Text = "Device Information"
        '
        'PanelControl5
        '
        Me.PanelControl5.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl5.Appearance.Options.UseBackColor = True
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.txtFirmwareVer1)
        Me.PanelControl5.Controls.Add(Me.LabelControl15)
        Me.PanelControl5.Controls.Add(Me.txtCommSettings1)
        Me.PanelControl5.Controls.Add(Me.LabelControl14)
        Me.PanelControl5.Controls.Add(Me.txtProductCode)
        Me.PanelControl5.Controls.Add(Me.LabelControl13)
        Me.PanelControl5.Controls.Add(Me.txtProductName)
        Me.PanelControl5.Controls.Add(Me.LabelControl12)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(374, 160)
        Me.PanelControl5.TabIndex = 0
        '
        'txtFirmwareVer1
        '
        Me.txtFirmwareVer1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtFirmwareVer1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtFirmwareVer1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtFirmwareVer1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFirmwareVer1.AutoEllipsis = True
        Me.txtFirmwareVer1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtFirmwareVer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtFirmwareVer1.Location = New System.Drawing.Point(140, 120)
        Me.txtFirmwareVer1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtFirmwareVer1.Name = "txtFirmwareVer1"
        Me.txtFirmwareVer1.Size = New System.Drawing.Size(229, 20)
        Me.txtFirmwareVer1.TabIndex = 43
        Me.txtFirmwareVer1.Text = "?"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl15.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl15.Location = New System.Drawing.Point(17, 124)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl15.TabIndex = 38
        Me.LabelControl15.Text = "Firmware Version:"
        '
        'txtCommSettings1
        '
        Me.txtCommSettings1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCommSettings1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCommSettings1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCommSettings1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCommSettings1.AutoEllipsis = True
        Me.txtCommSettings1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCommSettings1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCommSettings1.Location = New System.Drawing.Point(140, 86)
        Me.txtCommSettings1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtCommSettings1.Name = "txtCommSettings1"
        Me.txtCommSettings1.Size = New System.Drawing.Size(229, 20)
        Me.txtCommSettings1.TabIndex = 42
        Me.txtCommSettings1.Text = "?"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl14.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl14.Location = New System.Drawing.Point(17, 90)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(139, 15)
        Me.LabelControl14.TabIndex = 37
        Me.LabelControl14.Text = "Communication Settings:"
        '
        'txtProductCode
        '
        Me.txtProductCode.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtProductCode.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtProductCode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtProductCode.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtProductCode.AutoEllipsis = True
        Me.txtProductCode.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtProductCode.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtProductCode.Location = New System.Drawing.Point(140, 52)
        Me.txtProductCode.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtProductCode.Name = "txtProductCode"
        Me.txtProductCode.Size = New System.Drawing.Size(229, 20)
        Me.txtProductCode.TabIndex = 41
        Me.txtProductCode.Text = "?"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl13.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl13.Location = New System.Drawing.Point(17, 56)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(78, 15)
        Me.LabelControl13.TabIndex = 36
        Me.LabelControl13.Text = "Product Code:"
        '
        'txtProductName
        '
        Me.txtProductName.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtProductName.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtProductName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtProductName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtProductName.AutoEllipsis = True
        Me.txtProductName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtProductName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtProductName.Location = New System.Drawing.Point(140, 18)
        Me.txtProductName.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(229, 20)
        Me.txtProductName.TabIndex = 40
        Me.txtProductName.Text = "?"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl12.Location = New System.Drawing.Point(17, 22)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(82, 15)
        Me.LabelControl12.TabIndex = 35
        Me.LabelControl12.Text = "Product Name:"
        '
        'XtratbHistory
        '
        Me.XtratbHistory.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbHistory.Appearance.Header.Options.UseFont = True
        Me.XtratbHistory.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtratbHistory.Appearance.PageClient.Options.UseBackColor = True
        Me.XtratbHistory.AutoScroll = True
        Me.XtratbHistory.Controls.Add(Me.pnlCtrlCompHistory)
        Me.XtratbHistory.Name = "XtratbHistory"
        Me.XtratbHistory.Size = New System.Drawing.Size(795, 617)
        Me.XtratbHistory.Text = "Device History"
        '
        'pnlCtrlCompHistory
        '
        Me.pnlCtrlCompHistory.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlCompHistory.Appearance.Options.UseBackColor = True
        Me.pnlCtrlCompHistory.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlCompHistory.Controls.Add(Me.btnSaveHistory)
        Me.pnlCtrlCompHistory.Controls.Add(Me.grpAlarmHistory)
        Me.pnlCtrlCompHistory.Controls.Add(Me.GroupControl9)
        Me.pnlCtrlCompHistory.Controls.Add(Me.grpCompressorHistory)
        Me.pnlCtrlCompHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlCompHistory.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlCompHistory.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.pnlCtrlCompHistory.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlCompHistory.Name = "pnlCtrlCompHistory"
        Me.pnlCtrlCompHistory.Size = New System.Drawing.Size(795, 617)
        Me.pnlCtrlCompHistory.TabIndex = 3
        '
        'btnSaveHistory
        '
        Me.btnSaveHistory.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveHistory.Appearance.Options.UseFont = True
        Me.btnSaveHistory.Location = New System.Drawing.Point(679, 104)
        Me.btnSaveHistory.LookAndFeel.SkinName = "McSkin"
        Me.btnSaveHistory.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSaveHistory.Name = "btnSaveHistory"
        Me.btnSaveHistory.Size = New System.Drawing.Size(100, 29)
        Me.btnSaveHistory.TabIndex = 12
        Me.btnSaveHistory.Text = "Save History"
        '
        'grpAlarmHistory
        '
        Me.grpAlarmHistory.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAlarmHistory.Appearance.Options.UseFont = True
        Me.grpAlarmHistory.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAlarmHistory.AppearanceCaption.Options.UseFont = True
        Me.grpAlarmHistory.Controls.Add(Me.FpAlarmHis)
        Me.grpAlarmHistory.Location = New System.Drawing.Point(8, 358)
        Me.grpAlarmHistory.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpAlarmHistory.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpAlarmHistory.Name = "grpAlarmHistory"
        Me.grpAlarmHistory.Size = New System.Drawing.Size(784, 200)
        Me.grpAlarmHistory.TabIndex = 11
        Me.grpAlarmHistory.Text = "Alarm History"
        '
        'FpAlarmHis
        '
        Me.FpAlarmHis.AccessibleDescription = "FpAlarmHis, Sheet1, Row 0, Column 0, "
        Me.FpAlarmHis.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpAlarmHis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpAlarmHis.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpAlarmHis.HorizontalScrollBar.Name = ""
        EnhancedScrollBarRenderer13.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer13.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer13.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer13.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer13.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer13.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer13.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer13.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer13.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer13.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer13.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.FpAlarmHis.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer13
        Me.FpAlarmHis.HorizontalScrollBar.TabIndex = 0
        Me.FpAlarmHis.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.FpAlarmHis.Location = New System.Drawing.Point(2, 22)
        Me.FpAlarmHis.Name = "FpAlarmHis"
        Me.FpAlarmHis.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpAlarmHis.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpAlarmHis_Sheet1})
        Me.FpAlarmHis.Size = New System.Drawing.Size(780, 176)
        Me.FpAlarmHis.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Metallic
        Me.FpAlarmHis.TabIndex = 34
        Me.FpAlarmHis.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpAlarmHis.VerticalScrollBar.Name = ""
        EnhancedScrollBarRenderer14.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer14.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer14.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer14.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer14.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer14.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer14.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer14.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer14.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer14.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer14.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.FpAlarmHis.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer14
        Me.FpAlarmHis.VerticalScrollBar.TabIndex = 15
        Me.FpAlarmHis.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpAlarmHis_Sheet1
        '
        Me.FpAlarmHis_Sheet1.Reset()
        Me.FpAlarmHis_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpAlarmHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpAlarmHis_Sheet1.ColumnCount = 10
        Me.FpAlarmHis_Sheet1.RowCount = 11
        Me.FpAlarmHis_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpAlarmHis_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.FpAlarmHis_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpAlarmHis_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerMetallic"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Parameters"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Today"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Today-1"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Today-2"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Today-3"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Today-4"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Today-5"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Today-6"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Today-7"
        Me.FpAlarmHis_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Cumulative Total"
        Me.FpAlarmHis_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpAlarmHis_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.FpAlarmHis_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpAlarmHis_Sheet1.Columns.Get(0).Label = "Parameters"
        Me.FpAlarmHis_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(0).Width = 150.0!
        Me.FpAlarmHis_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(1).Label = "Today"
        Me.FpAlarmHis_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(1).Width = 48.0!
        Me.FpAlarmHis_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(2).Label = "Today-1"
        Me.FpAlarmHis_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(2).Width = 48.0!
        Me.FpAlarmHis_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(3).Label = "Today-2"
        Me.FpAlarmHis_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(3).Width = 48.0!
        Me.FpAlarmHis_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(4).Label = "Today-3"
        Me.FpAlarmHis_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(4).Width = 48.0!
        Me.FpAlarmHis_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(5).Label = "Today-4"
        Me.FpAlarmHis_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(5).Width = 48.0!
        Me.FpAlarmHis_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(6).Label = "Today-5"
        Me.FpAlarmHis_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(6).Width = 48.0!
        Me.FpAlarmHis_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(7).Label = "Today-6"
        Me.FpAlarmHis_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(7).Width = 48.0!
        Me.FpAlarmHis_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(8).Label = "Today-7"
        Me.FpAlarmHis_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(8).Width = 72.0!
        Me.FpAlarmHis_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(9).Label = "Cumulative Total"
        Me.FpAlarmHis_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpAlarmHis_Sheet1.Columns.Get(9).Width = 90.0!
        Me.FpAlarmHis_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.FpAlarmHis_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpAlarmHis_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpAlarmHis_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderMetallic"
        Me.FpAlarmHis_Sheet1.RowHeader.Visible = False
        Me.FpAlarmHis_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpAlarmHis_Sheet1.SheetCornerStyle.Parent = "CornerMetallic"
        Me.FpAlarmHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.Appearance.Options.UseFont = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.FpRecentAlarms)
        Me.GroupControl9.Location = New System.Drawing.Point(10, 104)
        Me.GroupControl9.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(423, 249)
        Me.GroupControl9.TabIndex = 9
        Me.GroupControl9.Text = "10 Most Recent Alarms"
        '
        'FpRecentAlarms
        '
        Me.FpRecentAlarms.AccessibleDescription = "FpRecentAlarms, Sheet1, Row 0, Column 0, "
        Me.FpRecentAlarms.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpRecentAlarms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpRecentAlarms.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpRecentAlarms.HorizontalScrollBar.Name = ""
        EnhancedScrollBarRenderer9.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer9.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer9.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer9.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer9.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer9.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer9.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer9.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer9.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer9.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer9.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.FpRecentAlarms.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer9
        Me.FpRecentAlarms.HorizontalScrollBar.TabIndex = 22
        Me.FpRecentAlarms.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.FpRecentAlarms.Location = New System.Drawing.Point(2, 22)
        Me.FpRecentAlarms.Name = "FpRecentAlarms"
        Me.FpRecentAlarms.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpRecentAlarms.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpRecentAlarms_Sheet1})
        Me.FpRecentAlarms.Size = New System.Drawing.Size(419, 225)
        Me.FpRecentAlarms.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Metallic
        Me.FpRecentAlarms.TabIndex = 37
        Me.FpRecentAlarms.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpRecentAlarms.VerticalScrollBar.Name = ""
        EnhancedScrollBarRenderer10.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer10.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer10.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer10.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer10.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer10.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer10.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer10.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer10.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer10.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer10.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.FpRecentAlarms.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer10
        Me.FpRecentAlarms.VerticalScrollBar.TabIndex = 23
        Me.FpRecentAlarms.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'FpRecentAlarms_Sheet1
        '
        Me.FpRecentAlarms_Sheet1.Reset()
        Me.FpRecentAlarms_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpRecentAlarms_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpRecentAlarms_Sheet1.ColumnCount = 2
        Me.FpRecentAlarms_Sheet1.RowCount = 10
        Me.FpRecentAlarms_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Cells.Get(8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Cells.Get(9, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpRecentAlarms_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.FpRecentAlarms_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpRecentAlarms_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerMetallic"
        Me.FpRecentAlarms_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.FpRecentAlarms_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Alarm Description"
        Me.FpRecentAlarms_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpRecentAlarms_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.FpRecentAlarms_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpRecentAlarms_Sheet1.Columns.Get(0).Width = 100.0!
        Me.FpRecentAlarms_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpRecentAlarms_Sheet1.Columns.Get(1).Label = "Alarm Description"
        Me.FpRecentAlarms_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpRecentAlarms_Sheet1.Columns.Get(1).Width = 268.0!
        Me.FpRecentAlarms_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpRecentAlarms_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpRecentAlarms_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.FpRecentAlarms_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpRecentAlarms_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.FpRecentAlarms_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpRecentAlarms_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpRecentAlarms_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderMetallic"
        Me.FpRecentAlarms_Sheet1.RowHeader.Visible = False
        Me.FpRecentAlarms_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpRecentAlarms_Sheet1.SheetCornerStyle.Parent = "CornerMetallic"
        Me.FpRecentAlarms_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grpCompressorHistory
        '
        Me.grpCompressorHistory.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCompressorHistory.Appearance.Options.UseFont = True
        Me.grpCompressorHistory.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCompressorHistory.AppearanceCaption.Options.UseFont = True
        Me.grpCompressorHistory.Controls.Add(Me.FpCompHis)
        Me.grpCompressorHistory.Location = New System.Drawing.Point(8, 10)
        Me.grpCompressorHistory.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCompressorHistory.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCompressorHistory.Name = "grpCompressorHistory"
        Me.grpCompressorHistory.Size = New System.Drawing.Size(784, 88)
        Me.grpCompressorHistory.TabIndex = 10
        Me.grpCompressorHistory.Text = "Compressor History"
        '
        'FpCompHis
        '
        Me.FpCompHis.AccessibleDescription = ""
        Me.FpCompHis.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpCompHis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpCompHis.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpCompHis.HorizontalScrollBar.Name = ""
        EnhancedScrollBarRenderer11.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer11.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer11.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer11.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer11.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer11.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer11.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer11.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer11.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer11.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer11.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.FpCompHis.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer11
        Me.FpCompHis.HorizontalScrollBar.TabIndex = 10
        Me.FpCompHis.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.FpCompHis.Location = New System.Drawing.Point(2, 22)
        Me.FpCompHis.Name = "FpCompHis"
        Me.FpCompHis.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpCompHis.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpCompHis_Sheet1})
        Me.FpCompHis.Size = New System.Drawing.Size(780, 64)
        Me.FpCompHis.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Metallic
        Me.FpCompHis.TabIndex = 34
        Me.FpCompHis.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpCompHis.VerticalScrollBar.Name = ""
        EnhancedScrollBarRenderer12.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer12.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer12.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer12.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer12.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer12.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer12.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer12.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer12.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer12.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer12.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.FpCompHis.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer12
        Me.FpCompHis.VerticalScrollBar.TabIndex = 11
        Me.FpCompHis.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'FpCompHis_Sheet1
        '
        Me.FpCompHis_Sheet1.Reset()
        Me.FpCompHis_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpCompHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpCompHis_Sheet1.ColumnCount = 10
        Me.FpCompHis_Sheet1.RowCount = 2
        Me.FpCompHis_Sheet1.Cells.Get(0, 0).Value = "Compressor Starts"
        Me.FpCompHis_Sheet1.Cells.Get(1, 0).Value = "Compressor Runtime (Hours) "
        Me.FpCompHis_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpCompHis_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.FpCompHis_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpCompHis_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerMetallic"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Today"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Today-1"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Today-2"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Today-3"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Today-4"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Today-5"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Today-6"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Weekly Total"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Cumulative Total"
        Me.FpCompHis_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpCompHis_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.FpCompHis_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpCompHis_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(0).Width = 150.0!
        Me.FpCompHis_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(1).Label = "Today"
        Me.FpCompHis_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(1).Width = 48.0!
        Me.FpCompHis_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(2).Label = "Today-1"
        Me.FpCompHis_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(2).Width = 48.0!
        Me.FpCompHis_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(3).Label = "Today-2"
        Me.FpCompHis_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(3).Width = 48.0!
        Me.FpCompHis_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(4).Label = "Today-3"
        Me.FpCompHis_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(4).Width = 48.0!
        Me.FpCompHis_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(5).Label = "Today-4"
        Me.FpCompHis_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(5).Width = 48.0!
        Me.FpCompHis_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(6).Label = "Today-5"
        Me.FpCompHis_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(6).Width = 48.0!
        Me.FpCompHis_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(7).Label = "Today-6"
        Me.FpCompHis_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(7).Width = 48.0!
        Me.FpCompHis_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(8).Label = "Weekly Total"
        Me.FpCompHis_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(8).Width = 72.0!
        Me.FpCompHis_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(9).Label = "Cumulative Total"
        Me.FpCompHis_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpCompHis_Sheet1.Columns.Get(9).Width = 90.0!
        Me.FpCompHis_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.FpCompHis_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpCompHis_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpCompHis_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderMetallic"
        Me.FpCompHis_Sheet1.RowHeader.Visible = False
        Me.FpCompHis_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpCompHis_Sheet1.SheetCornerStyle.Parent = "CornerMetallic"
        Me.FpCompHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'XtraTbAlaramHis
        '
        Me.XtraTbAlaramHis.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtraTbAlaramHis.Appearance.Header.Options.UseFont = True
        Me.XtraTbAlaramHis.Controls.Add(Me.pnlCtrlAlarmHistory)
        Me.XtraTbAlaramHis.Name = "XtraTbAlaramHis"
        Me.XtraTbAlaramHis.PageVisible = False
        Me.XtraTbAlaramHis.Size = New System.Drawing.Size(795, 617)
        Me.XtraTbAlaramHis.Text = "Alarm History"
        '
        'pnlCtrlAlarmHistory
        '
        Me.pnlCtrlAlarmHistory.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlAlarmHistory.Appearance.Options.UseBackColor = True
        Me.pnlCtrlAlarmHistory.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlAlarmHistory.Controls.Add(Me.pnlAlarmHistory)
        Me.pnlCtrlAlarmHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlAlarmHistory.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlAlarmHistory.Name = "pnlCtrlAlarmHistory"
        Me.pnlCtrlAlarmHistory.Size = New System.Drawing.Size(795, 617)
        Me.pnlCtrlAlarmHistory.TabIndex = 4
        '
        'pnlAlarmHistory
        '
        Me.pnlAlarmHistory.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlAlarmHistory.Controls.Add(Me.GroupControl8)
        Me.pnlAlarmHistory.Location = New System.Drawing.Point(16, 60)
        Me.pnlAlarmHistory.Name = "pnlAlarmHistory"
        Me.pnlAlarmHistory.Size = New System.Drawing.Size(702, 381)
        Me.pnlAlarmHistory.TabIndex = 5
        '
        'GroupControl8
        '
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.dgvHis_old)
        Me.GroupControl8.Location = New System.Drawing.Point(4, 4)
        Me.GroupControl8.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(695, 373)
        Me.GroupControl8.TabIndex = 4
        Me.GroupControl8.Text = "Alarm History"
        '
        'dgvHis_old
        '
        Me.dgvHis_old.AllowUserToAddRows = False
        Me.dgvHis_old.AllowUserToDeleteRows = False
        Me.dgvHis_old.AllowUserToResizeColumns = False
        Me.dgvHis_old.AllowUserToResizeRows = False
        Me.dgvHis_old.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHis_old.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column9, Me.Column1, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column2, Me.Column3, Me.Column4, Me.Column10})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHis_old.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvHis_old.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHis_old.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvHis_old.Location = New System.Drawing.Point(2, 21)
        Me.dgvHis_old.Name = "dgvHis_old"
        Me.dgvHis_old.ReadOnly = True
        Me.dgvHis_old.RowHeadersVisible = False
        Me.dgvHis_old.RowHeadersWidth = 250
        Me.dgvHis_old.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvHis_old.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvHis_old.ShowCellErrors = False
        Me.dgvHis_old.ShowCellToolTips = False
        Me.dgvHis_old.ShowEditingIcon = False
        Me.dgvHis_old.ShowRowErrors = False
        Me.dgvHis_old.Size = New System.Drawing.Size(691, 350)
        Me.dgvHis_old.TabIndex = 58
        '
        'Column9
        '
        Me.Column9.HeaderText = "Parameters"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column1
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.FillWeight = 80.0!
        Me.Column1.HeaderText = "Today"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 50
        '
        'Column5
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column5.HeaderText = "Today-1"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 50
        '
        'Column6
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column6.HeaderText = "Today-2"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 50
        '
        'Column7
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column7.HeaderText = "Today-3"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 50
        '
        'Column8
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column8.HeaderText = "Today-4"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 50
        '
        'Column2
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column2.HeaderText = "Today-5"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 50
        '
        'Column3
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column3.HeaderText = "Today-6"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 50
        '
        'Column4
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column4.HeaderText = "Today-7"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 50
    End Sub

End Class
