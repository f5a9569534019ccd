Partial Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim EnhancedScrollBarRenderer5 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim EnhancedScrollBarRenderer6 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim EnhancedScrollBarRenderer7 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'FpRecentAlarms
        '
        Me.FpRecentAlarms.Size = New System.Drawing.Size(419, 225)
        Me.FpRecentAlarms.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Metallic
        Me.FpRecentAlarms.TabIndex = 37
        Me.FpRecentAlarms.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpRecentAlarms.VerticalScrollBar.Name = ""
        EnhancedScrollBarRenderer5.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer5.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer5.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer5.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer5.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer5.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer5.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer5.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer5.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer5.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer5.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.FpRecentAlarms.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer5
        Me.FpRecentAlarms.VerticalScrollBar.TabIndex = 23
        Me.FpRecentAlarms.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpRecentAlarms_Sheet1
        '
        Me.FpRecentAlarms_Sheet1.Reset()
        Me.FpRecentAlarms_Sheet1.SheetName = "Sheet1"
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
        EnhancedScrollBarRenderer6.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer6.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer6.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer6.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer6.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer6.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer6.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer6.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer6.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer6.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer6.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.FpCompHis.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer6
        Me.FpCompHis.HorizontalScrollBar.TabIndex = 14
        Me.FpCompHis.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpCompHis.Location = New System.Drawing.Point(2, 22)
        Me.FpCompHis.Name = "FpCompHis"
        Me.FpCompHis.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpCompHis.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpCompHis_Sheet1})
        Me.FpCompHis.Size = New System.Drawing.Size(780, 64)
        Me.FpCompHis.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Metallic
        Me.FpCompHis.TabIndex = 34
        Me.FpCompHis.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpCompHis.VerticalScrollBar.Name = ""
        EnhancedScrollBarRenderer7.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer7.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer7.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer7.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer7.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer7.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer7.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer7.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer7.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer7.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer7.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.FpCompHis.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer7
        Me.FpCompHis.VerticalScrollBar.TabIndex = 15
        Me.FpCompHis.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpCompHis_Sheet1
        '
        Me.FpCompHis_Sheet1.Reset()
        Me.FpCompHis_Sheet1.SheetName = "Sheet1"
        Me.FpCompHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpCompHis_Sheet1.ColumnCount = 10
        Me.FpCompHis_Sheet1.RowCount = 2
        Me.FpCompHis_Sheet1.Cells.Get(0, 0).Value = "Compressor Starts"
        Me.FpCompHis_Sheet1.Cells.Get(1, 0).Value = "Compressor Runtime (Hours) "
        Me.FpCompHis_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpCompHis_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.FpCompHis_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpCompHis_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerMetallic"
        Me.FpCompHis_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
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
        Me.FpCompHis_Sheet1.Columns.Get(0).Label = " "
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
        Me.XtraTbAlaramHis.Size = New System.Drawing.Size(795, 814)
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
        Me.pnlCtrlAlarmHistory.Size = New System.Drawing.Size(795, 814)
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHis_old.DefaultCellStyle = DataGridViewCellStyle9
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.FillWeight = 80.0!
        Me.Column1.HeaderText = "Today"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 50
        '
        'Column5
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column5.HeaderText = "Today-1"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 50
        '
        'Column6
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column6.HeaderText = "Today-2"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 50
        '
        'Column7
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column7.HeaderText = "Today-3"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 50
        '
        'Column8
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column8.HeaderText = "Today-4"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 50
        '
        'Column2
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column2.HeaderText = "Today-5"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 50
        '
        'Column3
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column3.HeaderText = "Today-6"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 50
        '
        'Column4
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column4.HeaderText = "Today-7"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 50
        '
        'Column10
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle10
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
        Me.XtratbDataLog.Size = New System.Drawing.Size(795, 814)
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
        Me.pnlCtrlDataLog.Size = New System.Drawing.Size(795, 814)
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
        Me.pnlLoggingData.Size = New System.Drawing.Size(795, 650)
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
        Me.FpDataLogging.Size = New System.Drawing.Size(791, 646)
        Me.FpDataLogging.TabIndex = 0
        Me.FpDataLogging.TabStripInsertTab = False
        '
        'FpDataLogging_Sheet1
        '
        Me.FpDataLogging_Sheet1.Reset()
        Me.FpDataLogging_Sheet1.SheetName = "Sheet1"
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
        Me.cmbAutoSaveInterval.Location = New System.Drawing.Point(266, 109)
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
        Me.lblAutoSave.Location = New System.Drawing.Point(154, 111)
        Me.lblAutoSave.Name = "lblAutoSave"
        Me.lblAutoSave.Size = New System.Drawing.Size(109, 15)
        Me.lblAutoSave.TabIndex = 36
        Me.lblAutoSave.Text = "Auto Save Interval: "
        Me.lblAutoSave.Visible = False
        '
        'chkAutoSave
        '
        Me.chkAutoSave.Location = New System.Drawing.Point(37, 108)
        Me.chkAutoSave.Name = "chkAutoSave"
        Me.chkAutoSave.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkAutoSave.Properties.Appearance.Options.UseFont = True
        Me.chkAutoSave.Properties.Caption = "Auto Save"
        Me.chkAutoSave.Size = New System.Drawing.Size(91, 20)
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
        Me.rbtnLoggingType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Auto Logging"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Manual Logging")})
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
        'XtratbDiagnosis
        '
        Me.XtratbDiagnosis.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbDiagnosis.Appearance.Header.Options.UseFont = True
        Me.XtratbDiagnosis.Controls.Add(Me.pnlCtrlDebugInfo)
        Me.XtratbDiagnosis.Name = "XtratbDiagnosis"
        Me.XtratbDiagnosis.PageVisible = False
        Me.XtratbDiagnosis.Size = New System.Drawing.Size(795, 814)
        Me.XtratbDiagnosis.Text = "Diagnosis"
        '
        'pnlCtrlDebugInfo
        '
        Me.pnlCtrlDebugInfo.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlDebugInfo.Appearance.Options.UseBackColor = True
        Me.pnlCtrlDebugInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlDebugInfo.Controls.Add(Me.pnlDebugInfo)
        Me.pnlCtrlDebugInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlDebugInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlDebugInfo.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlDebugInfo.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlDebugInfo.Name = "pnlCtrlDebugInfo"
        Me.pnlCtrlDebugInfo.Size = New System.Drawing.Size(795, 814)
        Me.pnlCtrlDebugInfo.TabIndex = 2
        '
        'pnlDebugInfo
        '
        Me.pnlDebugInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlDebugInfo.Controls.Add(Me.grpRollingAverageBuffer)
        Me.pnlDebugInfo.Controls.Add(Me.grpDignosisOptions)
        Me.pnlDebugInfo.Controls.Add(Me.grpCmpAssetInfo)
        Me.pnlDebugInfo.Location = New System.Drawing.Point(4, 7)
        Me.pnlDebugInfo.Name = "pnlDebugInfo"
        Me.pnlDebugInfo.Size = New System.Drawing.Size(650, 470)
        Me.pnlDebugInfo.TabIndex = 199
        '
        'grpRollingAverageBuffer
        '
        Me.grpRollingAverageBuffer.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRollingAverageBuffer.AppearanceCaption.Options.UseFont = True
        Me.grpRollingAverageBuffer.Controls.Add(Me.PanelControl1)
        Me.grpRollingAverageBuffer.Location = New System.Drawing.Point(5, 470)
        Me.grpRollingAverageBuffer.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpRollingAverageBuffer.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpRollingAverageBuffer.Name = "grpRollingAverageBuffer"
        Me.grpRollingAverageBuffer.Size = New System.Drawing.Size(632, 193)
        Me.grpRollingAverageBuffer.TabIndex = 2
        Me.grpRollingAverageBuffer.Text = "Rolling Average Buffer"
        Me.grpRollingAverageBuffer.Visible = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl47)
        Me.PanelControl1.Controls.Add(Me.LabelControl48)
        Me.PanelControl1.Controls.Add(Me.LabelControl49)
        Me.PanelControl1.Controls.Add(Me.LabelControl50)
        Me.PanelControl1.Controls.Add(Me.LabelControl51)
        Me.PanelControl1.Controls.Add(Me.LabelControl53)
        Me.PanelControl1.Controls.Add(Me.LabelControl57)
        Me.PanelControl1.Controls.Add(Me.LabelControl58)
        Me.PanelControl1.Controls.Add(Me.LabelControl59)
        Me.PanelControl1.Controls.Add(Me.LabelControl60)
        Me.PanelControl1.Controls.Add(Me.LabelControl61)
        Me.PanelControl1.Controls.Add(Me.LabelControl62)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer8)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer7)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer6)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer5)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer4)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer11)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer3)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer10)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer2)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer9)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer1)
        Me.PanelControl1.Controls.Add(Me.txtRollingAverageBuffer0)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(2, 21)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(628, 170)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl47.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl47.Location = New System.Drawing.Point(318, 146)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(141, 15)
        Me.LabelControl47.TabIndex = 246
        Me.LabelControl47.Text = "Rolling Average Buffer 11:"
        '
        'LabelControl48
        '
        Me.LabelControl48.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl48.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl48.Location = New System.Drawing.Point(318, 120)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(141, 15)
        Me.LabelControl48.TabIndex = 245
        Me.LabelControl48.Text = "Rolling Average Buffer 10:"
        '
        'LabelControl49
        '
        Me.LabelControl49.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl49.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl49.Location = New System.Drawing.Point(318, 94)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl49.TabIndex = 244
        Me.LabelControl49.Text = "Rolling Average Buffer 9:"
        '
        'LabelControl50
        '
        Me.LabelControl50.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl50.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl50.Location = New System.Drawing.Point(318, 68)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(134, 15)
        Me.LabelControl50.TabIndex = 243
        Me.LabelControl50.Text = "Rolling Average Buffer 8:"
        '
        'LabelControl51
        '
        Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl51.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl51.Location = New System.Drawing.Point(318, 42)
        Me.LabelControl51.Name = "LabelControl51"
    End Sub

End Class
