<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraUserControl_HistoryCharts
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim DataPoint1 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 3.0R)
        Dim DataPoint9 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 5.0R)
        Dim DataPoint2 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 9.0R)
        Dim DataPoint3 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 2.0R)
        Dim DataPoint4 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 4.0R)
        Dim DataPoint5 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 6.0R)
        Dim DataPoint6 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 3.0R)
        Dim DataPoint7 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 4.0R)
        Dim DataPoint8 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 3.0R)
        Dim DataPoint10 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 8.0R)
        Dim DataPoint11 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 4.0R)
        Dim DataPoint12 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 2.0R)
        Dim DataPoint13 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 3.0R)
        Dim DataPoint14 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 1.0R)
        Dim DataPoint15 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 4.0R)
        Dim DataPoint16 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 2.0R)
        Dim DataPoint17 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint18 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint19 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint20 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim StripLine1 As System.Windows.Forms.DataVisualization.Charting.StripLine = New System.Windows.Forms.DataVisualization.Charting.StripLine
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim DataPoint21 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 3.0R)
        Dim DataPoint22 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 2.0R)
        Dim DataPoint23 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint24 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 10.0R)
        Dim DataPoint25 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint26 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 2.0R)
        Dim DataPoint27 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 4.0R)
        Dim DataPoint28 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 6.0R)
        Dim DataPoint29 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 3.0R)
        Dim DataPoint30 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 7.0R)
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblAlarm1 = New System.Windows.Forms.Label()
        Me.pnlEventCouters = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtCCHRunHistory = New DevExpress.XtraEditors.LabelControl()
        Me.lblTotalAlarmHours = New DevExpress.XtraEditors.LabelControl()
        Me.txtSOLRunHistory = New DevExpress.XtraEditors.LabelControl()
        Me.lblCCHRunHistory = New DevExpress.XtraEditors.LabelControl()
        Me.txtCompressorStarts = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompressorStarts = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompressorRuntime = New DevExpress.XtraEditors.LabelControl()
        Me.txtCompressorRuntime = New DevExpress.XtraEditors.LabelControl()
        Me.lblAlarm2 = New System.Windows.Forms.Label()
        Me.lblAlarm3 = New System.Windows.Forms.Label()
        Me.pnlTitleForSevendayHistory = New System.Windows.Forms.Panel()
        Me.lblAlarm4 = New System.Windows.Forms.Label()
        Me.lblAlarm5 = New System.Windows.Forms.Label()
        Me.btnExportToExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.rbtnChartType = New DevExpress.XtraEditors.RadioGroup()
        Me.FourDaysAgo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblAlarm9 = New System.Windows.Forms.Label()
        Me.FiveDaysAgo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThreeDaysAgo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SixDaysAgo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SevenDaysAgo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvSevenDayHistory = New System.Windows.Forms.DataGridView()
        Me.TwoDaysAgo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OneDayAgo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Today = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chartEventCounts = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblAlarm6 = New System.Windows.Forms.Label()
        Me.tbl10MostRecentAlarms = New System.Windows.Forms.TableLayoutPanel()
        Me.lblAlarm7 = New System.Windows.Forms.Label()
        Me.lblAlarm8 = New System.Windows.Forms.Label()
        Me.lblAlarm10 = New System.Windows.Forms.Label()
        Me.chartTenMostRecentAlarms = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnSaveToPDF = New DevExpress.XtraEditors.SimpleButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlEventCouters.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlTitleForSevendayHistory.SuspendLayout()
        CType(Me.rbtnChartType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSevenDayHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartEventCounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbl10MostRecentAlarms.SuspendLayout()
        CType(Me.chartTenMostRecentAlarms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 560)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(297, 56)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No Alert"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(0, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(834, 55)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Seven Day History"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlarm1
        '
        Me.lblAlarm1.BackColor = System.Drawing.Color.LightGray
        Me.lblAlarm1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm1.Location = New System.Drawing.Point(3, 504)
        Me.lblAlarm1.Name = "lblAlarm1"
        Me.lblAlarm1.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm1.TabIndex = 0
        Me.lblAlarm1.Text = "Alarm 1"
        Me.lblAlarm1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlEventCouters
        '
        Me.pnlEventCouters.BackColor = System.Drawing.Color.White
        Me.pnlEventCouters.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlEventCouters.Location = New System.Drawing.Point(3, 129)
        Me.pnlEventCouters.Name = "pnlEventCouters"
        Me.pnlEventCouters.Size = New System.Drawing.Size(834, 57)
        Me.pnlEventCouters.TabIndex = 47
        Me.pnlEventCouters.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.70673!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.90385!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.50962!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.55156!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.50839!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.05995!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtCCHRunHistory, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTotalAlarmHours, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSOLRunHistory, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCCHRunHistory, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCompressorStarts, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCompressorStarts, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCompressorRuntime, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCompressorRuntime, 3, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(834, 55)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'txtCCHRunHistory
        '
        Me.txtCCHRunHistory.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.txtCCHRunHistory.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCHRunHistory.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCCHRunHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCCHRunHistory.AutoEllipsis = True
        Me.txtCCHRunHistory.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCCHRunHistory.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.txtCCHRunHistory.Location = New System.Drawing.Point(420, 30)
        Me.txtCCHRunHistory.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtCCHRunHistory.Name = "txtCCHRunHistory"
        Me.txtCCHRunHistory.Size = New System.Drawing.Size(70, 20)
        Me.txtCCHRunHistory.TabIndex = 37
        Me.txtCCHRunHistory.Text = "5"
        '
        'lblTotalAlarmHours
        '
        Me.lblTotalAlarmHours.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAlarmHours.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAlarmHours.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTotalAlarmHours.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTotalAlarmHours.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTotalAlarmHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTotalAlarmHours.Location = New System.Drawing.Point(3, 30)
        Me.lblTotalAlarmHours.Name = "lblTotalAlarmHours"
        Me.lblTotalAlarmHours.Size = New System.Drawing.Size(133, 22)
        Me.lblTotalAlarmHours.TabIndex = 36
        Me.lblTotalAlarmHours.Text = "SOL Run History :"
        '
        'txtSOLRunHistory
        '
        Me.txtSOLRunHistory.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.txtSOLRunHistory.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSOLRunHistory.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSOLRunHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSOLRunHistory.AutoEllipsis = True
        Me.txtSOLRunHistory.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtSOLRunHistory.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.txtSOLRunHistory.Location = New System.Drawing.Point(142, 30)
        Me.txtSOLRunHistory.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtSOLRunHistory.Name = "txtSOLRunHistory"
        Me.txtSOLRunHistory.Size = New System.Drawing.Size(70, 20)
        Me.txtSOLRunHistory.TabIndex = 35
        Me.txtSOLRunHistory.Text = "5"
        '
        'lblCCHRunHistory
        '
        Me.lblCCHRunHistory.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblCCHRunHistory.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCHRunHistory.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCCHRunHistory.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblCCHRunHistory.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCCHRunHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCCHRunHistory.Location = New System.Drawing.Point(266, 30)
        Me.lblCCHRunHistory.Name = "lblCCHRunHistory"
        Me.lblCCHRunHistory.Size = New System.Drawing.Size(148, 22)
        Me.lblCCHRunHistory.TabIndex = 34
        Me.lblCCHRunHistory.Text = "CCH Run History  :"
        '
        'txtCompressorStarts
        '
        Me.txtCompressorStarts.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.txtCompressorStarts.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompressorStarts.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCompressorStarts.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCompressorStarts.AutoEllipsis = True
        Me.txtCompressorStarts.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCompressorStarts.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.txtCompressorStarts.Location = New System.Drawing.Point(142, 3)
        Me.txtCompressorStarts.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtCompressorStarts.Name = "txtCompressorStarts"
        Me.txtCompressorStarts.Size = New System.Drawing.Size(70, 20)
        Me.txtCompressorStarts.TabIndex = 33
        Me.txtCompressorStarts.Text = "20.3"
        '
        'lblCompressorStarts
        '
        Me.lblCompressorStarts.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblCompressorStarts.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressorStarts.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCompressorStarts.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblCompressorStarts.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCompressorStarts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompressorStarts.Location = New System.Drawing.Point(3, 3)
        Me.lblCompressorStarts.Name = "lblCompressorStarts"
        Me.lblCompressorStarts.Size = New System.Drawing.Size(133, 21)
        Me.lblCompressorStarts.TabIndex = 32
        Me.lblCompressorStarts.Text = "Compressor Starts :"
        '
        'lblCompressorRuntime
        '
        Me.lblCompressorRuntime.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblCompressorRuntime.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressorRuntime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCompressorRuntime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblCompressorRuntime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCompressorRuntime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompressorRuntime.Location = New System.Drawing.Point(266, 3)
        Me.lblCompressorRuntime.Name = "lblCompressorRuntime"
        Me.lblCompressorRuntime.Size = New System.Drawing.Size(148, 21)
        Me.lblCompressorRuntime.TabIndex = 32
        Me.lblCompressorRuntime.Text = "Compressor Run Time :"
        '
        'txtCompressorRuntime
        '
        Me.txtCompressorRuntime.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.txtCompressorRuntime.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompressorRuntime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCompressorRuntime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCompressorRuntime.AutoEllipsis = True
        Me.txtCompressorRuntime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCompressorRuntime.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.txtCompressorRuntime.Location = New System.Drawing.Point(420, 3)
        Me.txtCompressorRuntime.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtCompressorRuntime.Name = "txtCompressorRuntime"
        Me.txtCompressorRuntime.Size = New System.Drawing.Size(70, 20)
        Me.txtCompressorRuntime.TabIndex = 33
        Me.txtCompressorRuntime.Text = "48.2"
        '
        'lblAlarm2
        '
        Me.lblAlarm2.BackColor = System.Drawing.Color.White
        Me.lblAlarm2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm2.Location = New System.Drawing.Point(3, 448)
        Me.lblAlarm2.Name = "lblAlarm2"
        Me.lblAlarm2.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm2.TabIndex = 0
        Me.lblAlarm2.Text = "Alarm 2"
        Me.lblAlarm2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAlarm3
        '
        Me.lblAlarm3.BackColor = System.Drawing.Color.LightGray
        Me.lblAlarm3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm3.Location = New System.Drawing.Point(3, 392)
        Me.lblAlarm3.Name = "lblAlarm3"
        Me.lblAlarm3.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm3.TabIndex = 0
        Me.lblAlarm3.Text = "Alarm 3"
        Me.lblAlarm3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlTitleForSevendayHistory
        '
        Me.pnlTitleForSevendayHistory.BackColor = System.Drawing.Color.White
        Me.pnlTitleForSevendayHistory.Controls.Add(Me.Label21)
        Me.pnlTitleForSevendayHistory.Location = New System.Drawing.Point(3, 68)
        Me.pnlTitleForSevendayHistory.Name = "pnlTitleForSevendayHistory"
        Me.pnlTitleForSevendayHistory.Size = New System.Drawing.Size(834, 55)
        Me.pnlTitleForSevendayHistory.TabIndex = 46
        '
        'lblAlarm4
        '
        Me.lblAlarm4.BackColor = System.Drawing.Color.White
        Me.lblAlarm4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm4.Location = New System.Drawing.Point(3, 336)
        Me.lblAlarm4.Name = "lblAlarm4"
        Me.lblAlarm4.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm4.TabIndex = 0
        Me.lblAlarm4.Text = "Alarm 4"
        Me.lblAlarm4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAlarm5
        '
        Me.lblAlarm5.BackColor = System.Drawing.Color.LightGray
        Me.lblAlarm5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm5.Location = New System.Drawing.Point(3, 280)
        Me.lblAlarm5.Name = "lblAlarm5"
        Me.lblAlarm5.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm5.TabIndex = 0
        Me.lblAlarm5.Text = "Alarm 5"
        Me.lblAlarm5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Location = New System.Drawing.Point(567, 19)
        Me.btnExportToExcel.LookAndFeel.SkinName = "McSkin"
        Me.btnExportToExcel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(114, 28)
        Me.btnExportToExcel.TabIndex = 44
        Me.btnExportToExcel.Text = "Save To &Excel"
        '
        'rbtnChartType
        '
        Me.rbtnChartType.Location = New System.Drawing.Point(14, 16)
        Me.rbtnChartType.Name = "rbtnChartType"
        Me.rbtnChartType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rbtnChartType.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnChartType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.rbtnChartType.Properties.Appearance.Options.UseBackColor = True
        Me.rbtnChartType.Properties.Appearance.Options.UseFont = True
        Me.rbtnChartType.Properties.Appearance.Options.UseForeColor = True
        Me.rbtnChartType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Seven Day History"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Event Counts"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "10 Most Recent Alarms")})
        Me.rbtnChartType.Size = New System.Drawing.Size(536, 35)
        Me.rbtnChartType.TabIndex = 43
        '
        'FourDaysAgo
        '
        Me.FourDaysAgo.HeaderText = "4 days ago"
        Me.FourDaysAgo.Name = "FourDaysAgo"
        Me.FourDaysAgo.ReadOnly = True
        Me.FourDaysAgo.Width = 60
        '
        'lblAlarm9
        '
        Me.lblAlarm9.BackColor = System.Drawing.Color.LightGray
        Me.lblAlarm9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm9.Location = New System.Drawing.Point(3, 56)
        Me.lblAlarm9.Name = "lblAlarm9"
        Me.lblAlarm9.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm9.TabIndex = 3
        Me.lblAlarm9.Text = "Alarm 9"
        Me.lblAlarm9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FiveDaysAgo
        '
        Me.FiveDaysAgo.HeaderText = "5 days ago"
        Me.FiveDaysAgo.Name = "FiveDaysAgo"
        Me.FiveDaysAgo.ReadOnly = True
        Me.FiveDaysAgo.Width = 60
        '
        'ThreeDaysAgo
        '
        Me.ThreeDaysAgo.HeaderText = "3 days ago"
        Me.ThreeDaysAgo.Name = "ThreeDaysAgo"
        Me.ThreeDaysAgo.ReadOnly = True
        Me.ThreeDaysAgo.Width = 60
        '
        'SixDaysAgo
        '
        Me.SixDaysAgo.HeaderText = "6 days ago"
        Me.SixDaysAgo.Name = "SixDaysAgo"
        Me.SixDaysAgo.ReadOnly = True
        Me.SixDaysAgo.Width = 60
        '
        'SevenDaysAgo
        '
        Me.SevenDaysAgo.HeaderText = "7 days ago"
        Me.SevenDaysAgo.Name = "SevenDaysAgo"
        Me.SevenDaysAgo.ReadOnly = True
        Me.SevenDaysAgo.Width = 60
        '
        'dgvSevenDayHistory
        '
        Me.dgvSevenDayHistory.AllowUserToAddRows = False
        Me.dgvSevenDayHistory.AllowUserToDeleteRows = False
        Me.dgvSevenDayHistory.AllowUserToResizeColumns = False
        Me.dgvSevenDayHistory.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvSevenDayHistory.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSevenDayHistory.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSevenDayHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSevenDayHistory.ColumnHeadersHeight = 40
        Me.dgvSevenDayHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSevenDayHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SevenDaysAgo, Me.SixDaysAgo, Me.FiveDaysAgo, Me.FourDaysAgo, Me.ThreeDaysAgo, Me.TwoDaysAgo, Me.OneDayAgo, Me.Today})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSevenDayHistory.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSevenDayHistory.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvSevenDayHistory.GridColor = System.Drawing.Color.White
        Me.dgvSevenDayHistory.Location = New System.Drawing.Point(3, 124)
        Me.dgvSevenDayHistory.MultiSelect = False
        Me.dgvSevenDayHistory.Name = "dgvSevenDayHistory"
        Me.dgvSevenDayHistory.ReadOnly = True
        Me.dgvSevenDayHistory.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSevenDayHistory.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSevenDayHistory.RowHeadersWidth = 345
        Me.dgvSevenDayHistory.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvSevenDayHistory.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvSevenDayHistory.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.dgvSevenDayHistory.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvSevenDayHistory.RowTemplate.Height = 26
        Me.dgvSevenDayHistory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvSevenDayHistory.ShowEditingIcon = False
        Me.dgvSevenDayHistory.Size = New System.Drawing.Size(834, 625)
        Me.dgvSevenDayHistory.TabIndex = 40
        '
        'TwoDaysAgo
        '
        Me.TwoDaysAgo.HeaderText = "2 days ago"
        Me.TwoDaysAgo.Name = "TwoDaysAgo"
        Me.TwoDaysAgo.ReadOnly = True
        Me.TwoDaysAgo.Width = 60
        '
        'OneDayAgo
        '
        Me.OneDayAgo.HeaderText = "1 day  ago"
        Me.OneDayAgo.Name = "OneDayAgo"
        Me.OneDayAgo.ReadOnly = True
        Me.OneDayAgo.Width = 60
        '
        'Today
        '
        Me.Today.HeaderText = "Today"
        Me.Today.Name = "Today"
        Me.Today.ReadOnly = True
        Me.Today.Width = 60
        '
        'chartEventCounts
        '
        ChartArea1.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal
        ChartArea1.AxisX.LabelAutoFitStyle = CType(((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
                    Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea1.AxisX.LabelStyle.Interval = 1.0R
        ChartArea1.AxisX.MajorGrid.Enabled = False
        ChartArea1.AxisX.Maximum = 21.0R
        ChartArea1.AxisX.Minimum = 0.0R
        ChartArea1.AxisX.ScaleView.Size = 6.0R
        ChartArea1.InnerPlotPosition.Auto = False
        ChartArea1.InnerPlotPosition.Height = 60.85881!
        ChartArea1.InnerPlotPosition.Width = 89.43083!
        ChartArea1.InnerPlotPosition.X = 5.54258!
        ChartArea1.InnerPlotPosition.Y = 20.14119!
        ChartArea1.Name = "ChartArea1"
        Me.chartEventCounts.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.chartEventCounts.Legends.Add(Legend1)
        Me.chartEventCounts.Location = New System.Drawing.Point(3, 68)
        Me.chartEventCounts.Name = "chartEventCounts"
        Series1.ChartArea = "ChartArea1"
        Series1.Color = System.Drawing.Color.Aqua
        Series1.CustomProperties = "DrawingStyle=Cylinder, EmptyPointValue=Zero, LabelStyle=Top"
        Series1.IsValueShownAsLabel = True
        Series1.IsXValueIndexed = True
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        DataPoint1.AxisLabel = "EEPROM \nFailure \nWarning"
        DataPoint1.Color = System.Drawing.Color.Green
        DataPoint9.AxisLabel = "DLT Fault"
        DataPoint9.Color = System.Drawing.Color.Green
        DataPoint2.AxisLabel = "CT Fault \nWarning"
        DataPoint2.Color = System.Drawing.Color.Green
        DataPoint3.AxisLabel = "Communication\nLoss With System\nController Warning"
        DataPoint3.Color = System.Drawing.Color.Green
        DataPoint4.AxisLabel = "Loss of \nCommunication \nFrom Sensor Warning"
        DataPoint4.Color = System.Drawing.Color.Yellow
        DataPoint5.AxisLabel = "Low Oil \nPressure \nWarning"
        DataPoint5.Color = System.Drawing.Color.Yellow
        DataPoint6.AxisLabel = "Sensor Module \nFailure Warning"
        DataPoint6.Color = System.Drawing.Color.Yellow
        DataPoint7.AxisLabel = "High DLT\nAlarm"
        DataPoint7.Color = System.Drawing.Color.Yellow
        DataPoint8.AxisLabel = "Locked Rotor\nAlert"
        DataPoint8.Color = System.Drawing.Color.Yellow
        DataPoint10.AxisLabel = "Miss Phase\nAlert"
        DataPoint10.Color = System.Drawing.Color.Yellow
        DataPoint11.AxisLabel = "Compressor\nLow Voltage\nAlert"
        DataPoint11.Color = System.Drawing.Color.Red
        DataPoint12.AxisLabel = "Voltage Imbalance\nAlarm"
        DataPoint12.Color = System.Drawing.Color.Red
        DataPoint13.AxisLabel = "High Motor\nTemp Alarm"
        DataPoint13.Color = System.Drawing.Color.Red
        DataPoint14.AxisLabel = "Protection\nTrip Alarm"
        DataPoint14.Color = System.Drawing.Color.Red
        DataPoint15.AxisLabel = "High Discharge \nTemperature Lockout"
        DataPoint15.Color = System.Drawing.Color.Red
        DataPoint16.AxisLabel = "Locked Rotor \nLockout"
        DataPoint16.Color = System.Drawing.Color.Red
        DataPoint17.AxisLabel = "Miss Phase \nLockout"
        DataPoint17.IsValueShownAsLabel = False
        DataPoint18.AxisLabel = "Low Oil \nPressure Lockout"
        DataPoint19.AxisLabel = "Module Failure\nLockout"
        DataPoint20.AxisLabel = "Compressor Low\nVoltage Lockout"
        Series1.Points.Add(DataPoint1)
        Series1.Points.Add(DataPoint9)
        Series1.Points.Add(DataPoint2)
        Series1.Points.Add(DataPoint3)
        Series1.Points.Add(DataPoint4)
        Series1.Points.Add(DataPoint5)
        Series1.Points.Add(DataPoint6)
        Series1.Points.Add(DataPoint7)
        Series1.Points.Add(DataPoint8)
        Series1.Points.Add(DataPoint10)
        Series1.Points.Add(DataPoint11)
        Series1.Points.Add(DataPoint12)
        Series1.Points.Add(DataPoint13)
        Series1.Points.Add(DataPoint14)
        Series1.Points.Add(DataPoint15)
        Series1.Points.Add(DataPoint16)
        Series1.Points.Add(DataPoint17)
        Series1.Points.Add(DataPoint18)
        Series1.Points.Add(DataPoint19)
        Series1.Points.Add(DataPoint20)
        Me.chartEventCounts.Series.Add(Series1)
        Me.chartEventCounts.Size = New System.Drawing.Size(834, 679)
        Me.chartEventCounts.TabIndex = 39
        Me.chartEventCounts.Text = "Chart1"
        Title1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.ForeColor = System.Drawing.Color.Blue
        Title1.Name = "Title1"
        Title1.Text = "Event Counts"
        Me.chartEventCounts.Titles.Add(Title1)
        Me.chartEventCounts.Visible = False
        '
        'lblAlarm6
        '
        Me.lblAlarm6.BackColor = System.Drawing.Color.White
        Me.lblAlarm6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm6.Location = New System.Drawing.Point(3, 224)
        Me.lblAlarm6.Name = "lblAlarm6"
        Me.lblAlarm6.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm6.TabIndex = 0
        Me.lblAlarm6.Text = "Alarm 6"
        Me.lblAlarm6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbl10MostRecentAlarms
        '
        Me.tbl10MostRecentAlarms.BackColor = System.Drawing.Color.White
        Me.tbl10MostRecentAlarms.ColumnCount = 1
        Me.tbl10MostRecentAlarms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label1, 0, 10)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm1, 0, 9)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm2, 0, 8)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm3, 0, 7)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm4, 0, 6)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm5, 0, 5)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm6, 0, 4)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm7, 0, 3)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm8, 0, 2)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm9, 0, 1)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.lblAlarm10, 0, 0)
        Me.tbl10MostRecentAlarms.Location = New System.Drawing.Point(7, 106)
        Me.tbl10MostRecentAlarms.Name = "tbl10MostRecentAlarms"
        Me.tbl10MostRecentAlarms.RowCount = 11
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tbl10MostRecentAlarms.Size = New System.Drawing.Size(303, 616)
        Me.tbl10MostRecentAlarms.TabIndex = 42
        Me.tbl10MostRecentAlarms.Visible = False
        '
        'lblAlarm7
        '
        Me.lblAlarm7.BackColor = System.Drawing.Color.LightGray
        Me.lblAlarm7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm7.Location = New System.Drawing.Point(3, 168)
        Me.lblAlarm7.Name = "lblAlarm7"
        Me.lblAlarm7.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm7.TabIndex = 1
        Me.lblAlarm7.Text = "Alarm 7"
        Me.lblAlarm7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAlarm8
        '
        Me.lblAlarm8.BackColor = System.Drawing.Color.White
        Me.lblAlarm8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm8.Location = New System.Drawing.Point(3, 112)
        Me.lblAlarm8.Name = "lblAlarm8"
        Me.lblAlarm8.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm8.TabIndex = 2
        Me.lblAlarm8.Text = "Alarm 8"
        Me.lblAlarm8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAlarm10
        '
        Me.lblAlarm10.BackColor = System.Drawing.Color.White
        Me.lblAlarm10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlarm10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm10.Location = New System.Drawing.Point(3, 0)
        Me.lblAlarm10.Name = "lblAlarm10"
        Me.lblAlarm10.Size = New System.Drawing.Size(297, 56)
        Me.lblAlarm10.TabIndex = 4
        Me.lblAlarm10.Text = "Alarm 10"
        Me.lblAlarm10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chartTenMostRecentAlarms
        '
        ChartArea2.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelAutoFitStyle = CType(((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
                    Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea2.AxisX.LabelStyle.Interval = 1.0R
        ChartArea2.AxisX.LabelStyle.TruncatedLabels = True
        ChartArea2.AxisX.Maximum = 10.0R
        ChartArea2.AxisX.Minimum = 0.0R
        ChartArea2.AxisX.ScaleView.Size = 10.0R
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.LabelAutoFitMaxFontSize = 8
        ChartArea2.AxisY.LabelAutoFitMinFontSize = 8
        ChartArea2.AxisY.LabelAutoFitStyle = CType(((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
                    Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea2.AxisY.LabelStyle.Enabled = False
        ChartArea2.AxisY.LabelStyle.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisY.LabelStyle.Interval = 1.0R
        ChartArea2.AxisY.MajorGrid.Interval = 1.0R
        ChartArea2.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea2.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.None
        ChartArea2.AxisY.Maximum = 10.0R
        ChartArea2.AxisY.Minimum = 0.0R
        ChartArea2.AxisY.ScaleView.Size = 10.0R
        ChartArea2.AxisY.ScaleView.SmallScrollMinSizeType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea2.AxisY.ScaleView.SmallScrollSize = 1.0R
        StripLine1.Text = "one"
        StripLine1.TextAlignment = System.Drawing.StringAlignment.Near
        StripLine1.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        ChartArea2.AxisY.StripLines.Add(StripLine1)
        ChartArea2.InnerPlotPosition.Auto = False
        ChartArea2.InnerPlotPosition.Height = 95.24937!
        ChartArea2.InnerPlotPosition.Width = 62.0!
        ChartArea2.InnerPlotPosition.X = 36.5!
        ChartArea2.Name = "ChartArea1"
        Me.chartTenMostRecentAlarms.ChartAreas.Add(ChartArea2)
        Legend2.Enabled = False
        Legend2.Name = "Legend1"
        Me.chartTenMostRecentAlarms.Legends.Add(Legend2)
        Me.chartTenMostRecentAlarms.Location = New System.Drawing.Point(3, 68)
        Me.chartTenMostRecentAlarms.Name = "chartTenMostRecentAlarms"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Color = System.Drawing.Color.Aqua
        Series3.CustomProperties = "DrawingStyle=Cylinder, EmptyPointValue=Zero, LabelStyle=Top"
        Series3.IsXValueIndexed = True
        Series3.Legend = "Legend1"
        Series3.MarkerBorderColor = System.Drawing.Color.RoyalBlue
        Series3.MarkerColor = System.Drawing.Color.Red
        Series3.MarkerSize = 15
        Series3.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Triangle
        Series3.Name = "Series1"
        DataPoint21.AxisLabel = "Newest"
        DataPoint21.Color = System.Drawing.Color.RoyalBlue
        DataPoint21.ToolTip = ""
        DataPoint22.AxisLabel = "2nd"
        DataPoint22.Color = System.Drawing.Color.RoyalBlue
        DataPoint23.AxisLabel = "3rd"
        DataPoint23.Color = System.Drawing.Color.RoyalBlue
        DataPoint24.AxisLabel = "4th"
        DataPoint24.Color = System.Drawing.Color.RoyalBlue
        DataPoint25.AxisLabel = "5th"
        DataPoint25.Color = System.Drawing.Color.RoyalBlue
        DataPoint26.AxisLabel = "6th"
        DataPoint26.Color = System.Drawing.Color.RoyalBlue
        DataPoint27.AxisLabel = "7th"
        DataPoint27.Color = System.Drawing.Color.RoyalBlue
        DataPoint28.AxisLabel = "8th"
        DataPoint28.Color = System.Drawing.Color.RoyalBlue
        DataPoint29.AxisLabel = "9th"
        DataPoint29.Color = System.Drawing.Color.RoyalBlue
        DataPoint30.AxisLabel = "10th"
        DataPoint30.Color = System.Drawing.Color.RoyalBlue
        Series3.Points.Add(DataPoint21)
        Series3.Points.Add(DataPoint22)
        Series3.Points.Add(DataPoint23)
        Series3.Points.Add(DataPoint24)
        Series3.Points.Add(DataPoint25)
        Series3.Points.Add(DataPoint26)
        Series3.Points.Add(DataPoint27)
        Series3.Points.Add(DataPoint28)
        Series3.Points.Add(DataPoint29)
        Series3.Points.Add(DataPoint30)
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.UInt32
        Me.chartTenMostRecentAlarms.Series.Add(Series3)
        Me.chartTenMostRecentAlarms.Size = New System.Drawing.Size(834, 679)
        Me.chartTenMostRecentAlarms.TabIndex = 41
        Me.chartTenMostRecentAlarms.Text = "Chart1"
        Title2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.ForeColor = System.Drawing.Color.Blue
        Title2.Name = "Title1"
        Title2.Text = "10 Most Recent Alarms"
        Me.chartTenMostRecentAlarms.Titles.Add(Title2)
        '
        'btnSaveToPDF
        '
        Me.btnSaveToPDF.Location = New System.Drawing.Point(689, 19)
        Me.btnSaveToPDF.LookAndFeel.SkinName = "McSkin"
        Me.btnSaveToPDF.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSaveToPDF.Name = "btnSaveToPDF"
        Me.btnSaveToPDF.Size = New System.Drawing.Size(114, 28)
        Me.btnSaveToPDF.TabIndex = 45
        Me.btnSaveToPDF.Text = "Save To &PDF"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.ColumnHeadersHeight = 40
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(7, 192)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView1.RowHeadersWidth = 345
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DataGridView1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView1.RowTemplate.Height = 28
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(830, 503)
        Me.DataGridView1.TabIndex = 48
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Today"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "1 day  ago"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "2 days ago"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "3 days ago"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "4 days ago"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "5 days ago"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "6 days ago"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "7 days ago"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 60
        '
        'XtraUserControl_HistoryCharts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.pnlEventCouters)
        Me.Controls.Add(Me.pnlTitleForSevendayHistory)
        Me.Controls.Add(Me.btnExportToExcel)
        Me.Controls.Add(Me.rbtnChartType)
        Me.Controls.Add(Me.dgvSevenDayHistory)
        Me.Controls.Add(Me.chartEventCounts)
        Me.Controls.Add(Me.tbl10MostRecentAlarms)
        Me.Controls.Add(Me.chartTenMostRecentAlarms)
        Me.Controls.Add(Me.btnSaveToPDF)
        Me.Name = "XtraUserControl_HistoryCharts"
        Me.Size = New System.Drawing.Size(840, 765)
        Me.pnlEventCouters.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlTitleForSevendayHistory.ResumeLayout(False)
        CType(Me.rbtnChartType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSevenDayHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartEventCounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbl10MostRecentAlarms.ResumeLayout(False)
        CType(Me.chartTenMostRecentAlarms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblAlarm1 As System.Windows.Forms.Label
    Friend WithEvents pnlEventCouters As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtCCHRunHistory As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotalAlarmHours As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSOLRunHistory As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCCHRunHistory As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCompressorStarts As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompressorStarts As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompressorRuntime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCompressorRuntime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAlarm2 As System.Windows.Forms.Label
    Friend WithEvents lblAlarm3 As System.Windows.Forms.Label
    Friend WithEvents pnlTitleForSevendayHistory As System.Windows.Forms.Panel
    Friend WithEvents lblAlarm4 As System.Windows.Forms.Label
    Friend WithEvents lblAlarm5 As System.Windows.Forms.Label
    Friend WithEvents btnExportToExcel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rbtnChartType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents FourDaysAgo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblAlarm9 As System.Windows.Forms.Label
    Friend WithEvents FiveDaysAgo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThreeDaysAgo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SixDaysAgo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SevenDaysAgo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvSevenDayHistory As System.Windows.Forms.DataGridView
    Friend WithEvents TwoDaysAgo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OneDayAgo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Today As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chartEventCounts As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents lblAlarm6 As System.Windows.Forms.Label
    Friend WithEvents tbl10MostRecentAlarms As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblAlarm7 As System.Windows.Forms.Label
    Friend WithEvents lblAlarm8 As System.Windows.Forms.Label
    Friend WithEvents lblAlarm10 As System.Windows.Forms.Label
    Friend WithEvents chartTenMostRecentAlarms As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents btnSaveToPDF As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
