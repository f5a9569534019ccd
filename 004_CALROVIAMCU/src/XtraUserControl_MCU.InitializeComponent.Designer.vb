Partial Class XtraUserControl_MCU
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim StripLine1 As System.Windows.Forms.DataVisualization.Charting.StripLine = New System.Windows.Forms.DataVisualization.Charting.StripLine()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint11 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 3.0R)
        Dim DataPoint12 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 2.0R)
        Dim DataPoint13 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint14 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 19.0R)
        Dim DataPoint15 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim DataPoint16 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 2.0R)
        Dim DataPoint17 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 4.0R)
        Dim DataPoint18 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 6.0R)
        Dim DataPoint19 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 3.0R)
        Dim DataPoint20 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 7.0R)
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.pnlCtrlMainUserCtrl = New DevExpress.XtraEditors.PanelControl()
        Me.lblSimulationModeText = New DevExpress.XtraEditors.LabelControl()
        Me.lblSelDeviceNo = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabControl = New DevExpress.XtraTab.XtraTabControl()
        Me.XtratbStatus = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlStatus = New DevExpress.XtraEditors.PanelControl()
        Me.grpCtrlAnalogData = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.lblCompCurrValue = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.lblTempUnit = New DevExpress.XtraEditors.LabelControl()
        Me.lblAmbTempValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompCurrent = New DevExpress.XtraEditors.LabelControl()
        Me.lblAmtTemp = New DevExpress.XtraEditors.LabelControl()
        Me.grpCSPCodeDetails = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.btnAlertHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.lblAlertBeingDispValue = New DevExpress.XtraEditors.LabelControl()
        Me.tlpAlarmDisp = New DevExpress.Utils.ToolTipController()
        Me.lblAlertBeingDisp = New DevExpress.XtraEditors.LabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpCtrlStatus = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.lblDCSOLStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblDCSOLStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblCrankCaseheater = New DevExpress.XtraEditors.LabelControl()
        Me.lblCrankCaseHeaderValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblOATSensorStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblAlertCode = New DevExpress.XtraEditors.LabelControl()
        Me.lblDemandY2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDemandY = New DevExpress.XtraEditors.LabelControl()
        Me.lblOATSensorStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblAlertCodeValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblDemandY2Value = New DevExpress.XtraEditors.LabelControl()
        Me.lblDimandYValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompRunStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompressorStatus = New DevExpress.XtraEditors.LabelControl()
        Me.XtratbConfig = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlConfig = New DevExpress.XtraEditors.PanelControl()
        Me.btnFactorySettings = New DevExpress.XtraEditors.SimpleButton()
        Me.chkEditValues = New DevExpress.XtraEditors.CheckEdit()
        Me.grpUpdateConfigModule = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl()
        Me.btnWriteToModuleTrans = New DevExpress.XtraEditors.SimpleButton()
        Me.chkClearHistory = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl()
        Me.btnWriteConfig = New DevExpress.XtraEditors.SimpleButton()
        Me.txtAlgrthmTimeTable = New DevExpress.XtraEditors.TextEdit()
        Me.lblAlgrthmTimeTable = New DevExpress.XtraEditors.LabelControl()
        Me.grpCtrlComAsset = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl()
        Me.txtFirmwareVer = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.btnWriteConfig1 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtratbHistory = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.btnSaveToPDF = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExportToExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.rbtnChartType = New DevExpress.XtraEditors.RadioGroup()
        Me.tbl10MostRecentAlarms = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompressorStartsValue = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompRunTimeValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblSOLRunHistoryValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblCCHRunHistoryValue = New DevExpress.XtraEditors.LabelControl()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.XtratbDataLog = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.rbtnLoggingType = New DevExpress.XtraEditors.RadioGroup()
        Me.cboDataLogTimeInterval = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnSavetoExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBrowse = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCurrentPath = New DevExpress.XtraEditors.TextEdit()
        Me.lblDatalogTimeInterval = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkLoggingEnable = New DevExpress.XtraEditors.CheckEdit()
        Me.FpDataLogging = New FarPoint.Win.Spread.FpSpread()
        Me.FpDataLogging_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.XtratbTechInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.tlpPrvArm = New DevExpress.Utils.ToolTipController()
        Me.FBDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.rdGrpLocation = New DevExpress.XtraEditors.RadioGroup()
        Me.TimerForDataLogging = New System.Windows.Forms.Timer()
        Me.BackgroundWorkerForDataLogging = New System.ComponentModel.BackgroundWorker()
        CType(Me.pnlCtrlMainUserCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlMainUserCtrl.SuspendLayout()
        CType(Me.XtraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl.SuspendLayout()
        Me.XtratbStatus.SuspendLayout()
        CType(Me.pnlCtrlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlStatus.SuspendLayout()
        CType(Me.grpCtrlAnalogData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCtrlAnalogData.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.grpCSPCodeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCSPCodeDetails.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.grpCtrlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCtrlStatus.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.XtratbConfig.SuspendLayout()
        CType(Me.pnlCtrlConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlConfig.SuspendLayout()
        CType(Me.chkEditValues.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpUpdateConfigModule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUpdateConfigModule.SuspendLayout()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.chkClearHistory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.txtAlgrthmTimeTable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCtrlComAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCtrlComAsset.SuspendLayout()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.txtFirmwareVer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbHistory.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.rbtnChartType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbl10MostRecentAlarms.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbDataLog.SuspendLayout()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl12.SuspendLayout()
        CType(Me.rbtnLoggingType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDataLogTimeInterval.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLoggingEnable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpDataLogging, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpDataLogging_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.rdGrpLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCtrlMainUserCtrl
        '
        Me.pnlCtrlMainUserCtrl.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCtrlMainUserCtrl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlMainUserCtrl.Controls.Add(Me.lblSimulationModeText)
        Me.pnlCtrlMainUserCtrl.Controls.Add(Me.lblSelDeviceNo)
        Me.pnlCtrlMainUserCtrl.Controls.Add(Me.XtraTabControl)
        Me.pnlCtrlMainUserCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlMainUserCtrl.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlMainUserCtrl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlMainUserCtrl.Name = "pnlCtrlMainUserCtrl"
        Me.pnlCtrlMainUserCtrl.Size = New System.Drawing.Size(805, 720)
        Me.pnlCtrlMainUserCtrl.TabIndex = 2
        '
        'lblSimulationModeText
        '
        Me.lblSimulationModeText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSimulationModeText.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSimulationModeText.Appearance.ForeColor = System.Drawing.Color.Yellow
        Me.lblSimulationModeText.Location = New System.Drawing.Point(672, 3)
        Me.lblSimulationModeText.Name = "lblSimulationModeText"
        Me.lblSimulationModeText.Size = New System.Drawing.Size(100, 19)
        Me.lblSimulationModeText.TabIndex = 42
        Me.lblSimulationModeText.Text = "DEMO MODE"
        Me.lblSimulationModeText.Visible = False
        '
        'lblSelDeviceNo
        '
        Me.lblSelDeviceNo.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelDeviceNo.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblSelDeviceNo.Location = New System.Drawing.Point(3, 3)
        Me.lblSelDeviceNo.Name = "lblSelDeviceNo"
        Me.lblSelDeviceNo.Size = New System.Drawing.Size(64, 19)
        Me.lblSelDeviceNo.TabIndex = 41
        Me.lblSelDeviceNo.Text = "Address"
        '
        'XtraTabControl
        '
        Me.XtraTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraTabControl.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtraTabControl.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.XtraTabControl.Appearance.Options.UseBackColor = True
        Me.XtraTabControl.Appearance.Options.UseFont = True
        Me.XtraTabControl.Location = New System.Drawing.Point(0, 38)
        Me.XtraTabControl.LookAndFeel.SkinName = "VS2010"
        Me.XtraTabControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl.Name = "XtraTabControl"
        Me.XtraTabControl.SelectedTabPage = Me.XtratbStatus
        Me.XtraTabControl.Size = New System.Drawing.Size(805, 690)
        Me.XtraTabControl.TabIndex = 1
        Me.XtraTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtratbStatus, Me.XtratbConfig, Me.XtratbHistory, Me.XtratbDataLog, Me.XtratbTechInfo})
        '
        'XtratbStatus
        '
        Me.XtratbStatus.AlwaysScrollActiveControlIntoView = False
        Me.XtratbStatus.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbStatus.Appearance.Header.Options.UseFont = True
        Me.XtratbStatus.Controls.Add(Me.pnlCtrlStatus)
        Me.XtratbStatus.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbStatus.Name = "XtratbStatus"
        Me.XtratbStatus.Size = New System.Drawing.Size(803, 655)
        Me.XtratbStatus.Text = "Status"
        '
        'pnlCtrlStatus
        '
        Me.pnlCtrlStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlStatus.Appearance.Options.UseBackColor = True
        Me.pnlCtrlStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlStatus.Controls.Add(Me.grpCtrlAnalogData)
        Me.pnlCtrlStatus.Controls.Add(Me.grpCSPCodeDetails)
        Me.pnlCtrlStatus.Controls.Add(Me.grpCtrlStatus)
        Me.pnlCtrlStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlStatus.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlStatus.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlStatus.Name = "pnlCtrlStatus"
        Me.pnlCtrlStatus.Size = New System.Drawing.Size(803, 655)
        Me.pnlCtrlStatus.TabIndex = 0
        '
        'grpCtrlAnalogData
        '
        Me.grpCtrlAnalogData.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCtrlAnalogData.Appearance.Options.UseFont = True
        Me.grpCtrlAnalogData.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCtrlAnalogData.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlAnalogData.Controls.Add(Me.PanelControl3)
        Me.grpCtrlAnalogData.Location = New System.Drawing.Point(303, 25)
        Me.grpCtrlAnalogData.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlAnalogData.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlAnalogData.Name = "grpCtrlAnalogData"
        Me.grpCtrlAnalogData.Size = New System.Drawing.Size(371, 103)
        Me.grpCtrlAnalogData.TabIndex = 117
        Me.grpCtrlAnalogData.Text = "Analog Data"
        '
        'PanelControl3
        '
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.lblCompCurrValue)
        Me.PanelControl3.Controls.Add(Me.LabelControl40)
        Me.PanelControl3.Controls.Add(Me.lblTempUnit)
        Me.PanelControl3.Controls.Add(Me.lblAmbTempValue)
        Me.PanelControl3.Controls.Add(Me.lblCompCurrent)
        Me.PanelControl3.Controls.Add(Me.lblAmtTemp)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(367, 79)
        Me.PanelControl3.TabIndex = 0
        '
        'lblCompCurrValue
        '
        Me.lblCompCurrValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblCompCurrValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompCurrValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblCompCurrValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblCompCurrValue.AutoEllipsis = True
        Me.lblCompCurrValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCompCurrValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblCompCurrValue.Location = New System.Drawing.Point(223, 36)
        Me.lblCompCurrValue.Name = "lblCompCurrValue"
        Me.lblCompCurrValue.Size = New System.Drawing.Size(70, 20)
        Me.lblCompCurrValue.TabIndex = 46
        Me.lblCompCurrValue.Text = "?"
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl40.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl40.Location = New System.Drawing.Point(305, 39)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(32, 15)
        Me.LabelControl40.TabIndex = 36
        Me.LabelControl40.Text = "Amps"
        '
        'lblTempUnit
        '
        Me.lblTempUnit.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblTempUnit.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblTempUnit.Location = New System.Drawing.Point(305, 13)
        Me.lblTempUnit.Name = "lblTempUnit"
        Me.lblTempUnit.Size = New System.Drawing.Size(15, 15)
        Me.lblTempUnit.TabIndex = 36
        Me.lblTempUnit.Text = "° F"
        '
        'lblAmbTempValue
        '
        Me.lblAmbTempValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblAmbTempValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmbTempValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblAmbTempValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblAmbTempValue.AutoEllipsis = True
        Me.lblAmbTempValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAmbTempValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblAmbTempValue.Location = New System.Drawing.Point(223, 10)
        Me.lblAmbTempValue.Name = "lblAmbTempValue"
        Me.lblAmbTempValue.Size = New System.Drawing.Size(70, 20)
        Me.lblAmbTempValue.TabIndex = 42
        Me.lblAmbTempValue.Text = "?"
        '
        'lblCompCurrent
        '
        Me.lblCompCurrent.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCompCurrent.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCompCurrent.Location = New System.Drawing.Point(26, 39)
        Me.lblCompCurrent.Name = "lblCompCurrent"
        Me.lblCompCurrent.Size = New System.Drawing.Size(117, 15)
        Me.lblCompCurrent.TabIndex = 41
        Me.lblCompCurrent.Text = "Compressor Current:"
        '
        'lblAmtTemp
        '
        Me.lblAmtTemp.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblAmtTemp.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblAmtTemp.Location = New System.Drawing.Point(25, 13)
        Me.lblAmtTemp.Name = "lblAmtTemp"
        Me.lblAmtTemp.Size = New System.Drawing.Size(183, 15)
        Me.lblAmtTemp.TabIndex = 36
        Me.lblAmtTemp.Text = "Ambient Temperature (NTC 10K):"
        '
        'grpCSPCodeDetails
        '
        Me.grpCSPCodeDetails.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCSPCodeDetails.Appearance.Options.UseFont = True
        Me.grpCSPCodeDetails.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCSPCodeDetails.AppearanceCaption.Options.UseFont = True
        Me.grpCSPCodeDetails.Controls.Add(Me.PanelControl5)
        Me.grpCSPCodeDetails.Controls.Add(Me.Label1)
        Me.grpCSPCodeDetails.Location = New System.Drawing.Point(304, 140)
        Me.grpCSPCodeDetails.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCSPCodeDetails.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCSPCodeDetails.Name = "grpCSPCodeDetails"
        Me.grpCSPCodeDetails.Size = New System.Drawing.Size(371, 111)
        Me.grpCSPCodeDetails.TabIndex = 116
        Me.grpCSPCodeDetails.Text = "Alarm Details"
        '
        'PanelControl5
        '
        Me.PanelControl5.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl5.Appearance.Options.UseBackColor = True
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.btnAlertHelp)
        Me.PanelControl5.Controls.Add(Me.lblAlertBeingDispValue)
        Me.PanelControl5.Controls.Add(Me.lblAlertBeingDisp)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(367, 87)
        Me.PanelControl5.TabIndex = 25
        '
        'btnAlertHelp
        '
        Me.btnAlertHelp.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlertHelp.Appearance.Options.UseFont = True
        Me.btnAlertHelp.Location = New System.Drawing.Point(299, 33)
        Me.btnAlertHelp.LookAndFeel.SkinName = "McSkin"
        Me.btnAlertHelp.Name = "btnAlertHelp"
        Me.btnAlertHelp.Size = New System.Drawing.Size(24, 22)
        Me.btnAlertHelp.TabIndex = 120
        Me.btnAlertHelp.Text = "?"
        Me.btnAlertHelp.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.btnAlertHelp.Visible = False
        '
        'lblAlertBeingDispValue
        '
        Me.lblAlertBeingDispValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblAlertBeingDispValue.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlertBeingDispValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblAlertBeingDispValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblAlertBeingDispValue.AutoEllipsis = True
        Me.lblAlertBeingDispValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAlertBeingDispValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblAlertBeingDispValue.Location = New System.Drawing.Point(26, 34)
        Me.lblAlertBeingDispValue.Name = "lblAlertBeingDispValue"
        Me.lblAlertBeingDispValue.Size = New System.Drawing.Size(267, 20)
        Me.lblAlertBeingDispValue.TabIndex = 30
        Me.lblAlertBeingDispValue.Text = " Not Available"
        Me.lblAlertBeingDispValue.ToolTip = "Test"
        Me.lblAlertBeingDispValue.ToolTipController = Me.tlpAlarmDisp
        '
        'tlpAlarmDisp
        '
        Me.tlpAlarmDisp.AllowHtmlText = True
        Me.tlpAlarmDisp.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpAlarmDisp.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tlpAlarmDisp.Appearance.Options.UseFont = True
        Me.tlpAlarmDisp.Appearance.Options.UseForeColor = True
        Me.tlpAlarmDisp.AppearanceTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpAlarmDisp.AppearanceTitle.Options.UseFont = True
        Me.tlpAlarmDisp.AutoPopDelay = 999999999
        Me.tlpAlarmDisp.CloseOnClick = DevExpress.Utils.DefaultBoolean.[False]
        Me.tlpAlarmDisp.IconSize = DevExpress.Utils.ToolTipIconSize.Small
        Me.tlpAlarmDisp.ReshowDelay = 1
        Me.tlpAlarmDisp.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'lblAlertBeingDisp
        '
        Me.lblAlertBeingDisp.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblAlertBeingDisp.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblAlertBeingDisp.Location = New System.Drawing.Point(18, 15)
        Me.lblAlertBeingDisp.Name = "lblAlertBeingDisp"
        Me.lblAlertBeingDisp.Size = New System.Drawing.Size(128, 15)
        Me.lblAlertBeingDisp.TabIndex = 28
        Me.lblAlertBeingDisp.Text = "Alarm Being Displayed:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(24, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Not Available"
        '
        'grpCtrlStatus
        '
        Me.grpCtrlStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.grpCtrlStatus.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.grpCtrlStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlStatus.Appearance.ForeColor = System.Drawing.Color.Transparent
        Me.grpCtrlStatus.Appearance.Options.UseBackColor = True
        Me.grpCtrlStatus.Appearance.Options.UseBorderColor = True
        Me.grpCtrlStatus.Appearance.Options.UseFont = True
        Me.grpCtrlStatus.Appearance.Options.UseForeColor = True
        Me.grpCtrlStatus.AppearanceCaption.BackColor = System.Drawing.Color.Transparent
        Me.grpCtrlStatus.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCtrlStatus.AppearanceCaption.Options.UseBackColor = True
        Me.grpCtrlStatus.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlStatus.Controls.Add(Me.PanelControl2)
        Me.grpCtrlStatus.Location = New System.Drawing.Point(31, 25)
        Me.grpCtrlStatus.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlStatus.Name = "grpCtrlStatus"
        Me.grpCtrlStatus.Size = New System.Drawing.Size(266, 226)
        Me.grpCtrlStatus.TabIndex = 115
        Me.grpCtrlStatus.Text = "Digital Data"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.lblDCSOLStatus)
        Me.PanelControl2.Controls.Add(Me.lblDCSOLStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblCrankCaseheater)
        Me.PanelControl2.Controls.Add(Me.lblCrankCaseHeaderValue)
        Me.PanelControl2.Controls.Add(Me.lblOATSensorStatus)
        Me.PanelControl2.Controls.Add(Me.lblAlertCode)
        Me.PanelControl2.Controls.Add(Me.lblDemandY2)
        Me.PanelControl2.Controls.Add(Me.lblDemandY)
        Me.PanelControl2.Controls.Add(Me.lblOATSensorStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblAlertCodeValue)
        Me.PanelControl2.Controls.Add(Me.lblDemandY2Value)
        Me.PanelControl2.Controls.Add(Me.lblDimandYValue)
        Me.PanelControl2.Controls.Add(Me.lblCompRunStatusValue)
        Me.PanelControl2.Controls.Add(Me.lblCompressorStatus)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(262, 202)
        Me.PanelControl2.TabIndex = 0
        '
        'lblDCSOLStatus
        '
        Me.lblDCSOLStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDCSOLStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDCSOLStatus.Location = New System.Drawing.Point(13, 169)
        Me.lblDCSOLStatus.Name = "lblDCSOLStatus"
        Me.lblDCSOLStatus.Size = New System.Drawing.Size(86, 15)
        Me.lblDCSOLStatus.TabIndex = 43
        Me.lblDCSOLStatus.Text = "DC SOL Status:"
        '
        'lblDCSOLStatusValue
        '
        Me.lblDCSOLStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblDCSOLStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDCSOLStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblDCSOLStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDCSOLStatusValue.AutoEllipsis = True
        Me.lblDCSOLStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDCSOLStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblDCSOLStatusValue.Location = New System.Drawing.Point(173, 166)
        Me.lblDCSOLStatusValue.Name = "lblDCSOLStatusValue"
        Me.lblDCSOLStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblDCSOLStatusValue.TabIndex = 42
        Me.lblDCSOLStatusValue.Text = "?"
        '
        'lblCrankCaseheater
        '
        Me.lblCrankCaseheater.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCrankCaseheater.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCrankCaseheater.Location = New System.Drawing.Point(13, 39)
        Me.lblCrankCaseheater.Name = "lblCrankCaseheater"
        Me.lblCrankCaseheater.Size = New System.Drawing.Size(103, 15)
        Me.lblCrankCaseheater.TabIndex = 40
        Me.lblCrankCaseheater.Text = "Crankcase Heater:"
        '
        'lblCrankCaseHeaderValue
        '
        Me.lblCrankCaseHeaderValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblCrankCaseHeaderValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCrankCaseHeaderValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblCrankCaseHeaderValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblCrankCaseHeaderValue.AutoEllipsis = True
        Me.lblCrankCaseHeaderValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCrankCaseHeaderValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblCrankCaseHeaderValue.Location = New System.Drawing.Point(173, 36)
        Me.lblCrankCaseHeaderValue.Name = "lblCrankCaseHeaderValue"
        Me.lblCrankCaseHeaderValue.Size = New System.Drawing.Size(70, 20)
        Me.lblCrankCaseHeaderValue.TabIndex = 41
        Me.lblCrankCaseHeaderValue.Text = "?"
        '
        'lblOATSensorStatus
        '
        Me.lblOATSensorStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOATSensorStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblOATSensorStatus.Location = New System.Drawing.Point(13, 64)
        Me.lblOATSensorStatus.Name = "lblOATSensorStatus"
        Me.lblOATSensorStatus.Size = New System.Drawing.Size(107, 15)
        Me.lblOATSensorStatus.TabIndex = 34
        Me.lblOATSensorStatus.Text = "OAT Sensor Status:"
        '
        'lblAlertCode
        '
        Me.lblAlertCode.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlertCode.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblAlertCode.Location = New System.Drawing.Point(13, 143)
        Me.lblAlertCode.Name = "lblAlertCode"
        Me.lblAlertCode.Size = New System.Drawing.Size(60, 15)
        Me.lblAlertCode.TabIndex = 36
        Me.lblAlertCode.Text = "Alert Code:"
        '
        'lblDemandY2
        '
        Me.lblDemandY2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemandY2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDemandY2.Location = New System.Drawing.Point(12, 117)
        Me.lblDemandY2.Name = "lblDemandY2"
        Me.lblDemandY2.Size = New System.Drawing.Size(82, 15)
        Me.lblDemandY2.TabIndex = 39
        Me.lblDemandY2.Text = " Demand  (Y2):"
        '
        'lblDemandY
        '
        Me.lblDemandY.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemandY.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblDemandY.Location = New System.Drawing.Point(13, 90)
        Me.lblDemandY.Name = "lblDemandY"
        Me.lblDemandY.Size = New System.Drawing.Size(69, 15)
        Me.lblDemandY.TabIndex = 38
        Me.lblDemandY.Text = "Demand (Y):"
        '
        'lblOATSensorStatusValue
        '
        Me.lblOATSensorStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblOATSensorStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOATSensorStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblOATSensorStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblOATSensorStatusValue.AutoEllipsis = True
        Me.lblOATSensorStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOATSensorStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblOATSensorStatusValue.Location = New System.Drawing.Point(173, 61)
        Me.lblOATSensorStatusValue.Name = "lblOATSensorStatusValue"
        Me.lblOATSensorStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblOATSensorStatusValue.TabIndex = 28
        Me.lblOATSensorStatusValue.Text = "?"
        '
        'lblAlertCodeValue
        '
        Me.lblAlertCodeValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblAlertCodeValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlertCodeValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblAlertCodeValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblAlertCodeValue.AutoEllipsis = True
        Me.lblAlertCodeValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAlertCodeValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblAlertCodeValue.Location = New System.Drawing.Point(173, 140)
        Me.lblAlertCodeValue.Name = "lblAlertCodeValue"
        Me.lblAlertCodeValue.Size = New System.Drawing.Size(70, 20)
        Me.lblAlertCodeValue.TabIndex = 26
        Me.lblAlertCodeValue.Text = "?"
        '
        'lblDemandY2Value
        '
        Me.lblDemandY2Value.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblDemandY2Value.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemandY2Value.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblDemandY2Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDemandY2Value.AutoEllipsis = True
        Me.lblDemandY2Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDemandY2Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblDemandY2Value.Location = New System.Drawing.Point(173, 114)
        Me.lblDemandY2Value.Name = "lblDemandY2Value"
        Me.lblDemandY2Value.Size = New System.Drawing.Size(70, 20)
        Me.lblDemandY2Value.TabIndex = 29
        Me.lblDemandY2Value.Text = "?"
        '
        'lblDimandYValue
        '
        Me.lblDimandYValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblDimandYValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimandYValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblDimandYValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDimandYValue.AutoEllipsis = True
        Me.lblDimandYValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDimandYValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblDimandYValue.Location = New System.Drawing.Point(173, 87)
        Me.lblDimandYValue.Name = "lblDimandYValue"
        Me.lblDimandYValue.Size = New System.Drawing.Size(70, 20)
        Me.lblDimandYValue.TabIndex = 32
        Me.lblDimandYValue.Text = "?"
        '
        'lblCompRunStatusValue
        '
        Me.lblCompRunStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblCompRunStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompRunStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblCompRunStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblCompRunStatusValue.AutoEllipsis = True
        Me.lblCompRunStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCompRunStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblCompRunStatusValue.Location = New System.Drawing.Point(173, 10)
        Me.lblCompRunStatusValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblCompRunStatusValue.Name = "lblCompRunStatusValue"
        Me.lblCompRunStatusValue.Size = New System.Drawing.Size(70, 20)
        Me.lblCompRunStatusValue.TabIndex = 31
        Me.lblCompRunStatusValue.Text = "?"
        '
        'lblCompressorStatus
        '
        Me.lblCompressorStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressorStatus.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCompressorStatus.Location = New System.Drawing.Point(13, 13)
        Me.lblCompressorStatus.Name = "lblCompressorStatus"
        Me.lblCompressorStatus.Size = New System.Drawing.Size(137, 15)
        Me.lblCompressorStatus.TabIndex = 30
        Me.lblCompressorStatus.Text = "Compressor Run Status:"
        '
        'XtratbConfig
        '
        Me.XtratbConfig.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbConfig.Appearance.Header.Options.UseFont = True
        Me.XtratbConfig.Controls.Add(Me.pnlCtrlConfig)
        Me.XtratbConfig.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbConfig.Name = "XtratbConfig"
        Me.XtratbConfig.Size = New System.Drawing.Size(803, 655)
        Me.XtratbConfig.Text = "Configuration"
        '
        'pnlCtrlConfig
        '
        Me.pnlCtrlConfig.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlConfig.Appearance.Options.UseBackColor = True
        Me.pnlCtrlConfig.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlConfig.Controls.Add(Me.btnFactorySettings)
        Me.pnlCtrlConfig.Controls.Add(Me.chkEditValues)
        Me.pnlCtrlConfig.Controls.Add(Me.grpUpdateConfigModule)
        Me.pnlCtrlConfig.Controls.Add(Me.GroupControl5)
        Me.pnlCtrlConfig.Controls.Add(Me.grpCtrlComAsset)
        Me.pnlCtrlConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlConfig.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlConfig.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlConfig.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlConfig.Name = "pnlCtrlConfig"
        Me.pnlCtrlConfig.Size = New System.Drawing.Size(803, 655)
        Me.pnlCtrlConfig.TabIndex = 0
        '
        'btnFactorySettings
        '
        Me.btnFactorySettings.Location = New System.Drawing.Point(587, 141)
        Me.btnFactorySettings.LookAndFeel.SkinName = "McSkin"
        Me.btnFactorySettings.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnFactorySettings.Name = "btnFactorySettings"
        Me.btnFactorySettings.Size = New System.Drawing.Size(126, 28)
        Me.btnFactorySettings.TabIndex = 49
        Me.btnFactorySettings.Text = "Reset Factory Settings"
        Me.btnFactorySettings.ToolTip = "Reset to Factory Default Settings"
        '
        'chkEditValues
        '
        Me.chkEditValues.Location = New System.Drawing.Point(19, 10)
        Me.chkEditValues.Name = "chkEditValues"
        Me.chkEditValues.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkEditValues.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkEditValues.Properties.Appearance.Options.UseFont = True
        Me.chkEditValues.Properties.Appearance.Options.UseForeColor = True
        Me.chkEditValues.Properties.Caption = "Edit Configuration Data"
        Me.chkEditValues.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chkEditValues.Size = New System.Drawing.Size(225, 22)
        Me.chkEditValues.TabIndex = 121
        '
        'grpUpdateConfigModule
        '
        Me.grpUpdateConfigModule.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpUpdateConfigModule.AppearanceCaption.Options.UseFont = True
        Me.grpUpdateConfigModule.Controls.Add(Me.PanelControl12)
        Me.grpUpdateConfigModule.Location = New System.Drawing.Point(23, 175)
        Me.grpUpdateConfigModule.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpUpdateConfigModule.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpUpdateConfigModule.Name = "grpUpdateConfigModule"
        Me.grpUpdateConfigModule.Size = New System.Drawing.Size(706, 70)
        Me.grpUpdateConfigModule.TabIndex = 1
        Me.grpUpdateConfigModule.Text = "Update Module Configuration"
        Me.grpUpdateConfigModule.Visible = False
        '
        'PanelControl12
        '
        Me.PanelControl12.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl12.Appearance.Options.UseBackColor = True
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl12.Controls.Add(Me.btnWriteToModuleTrans)
        Me.PanelControl12.Controls.Add(Me.chkClearHistory)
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
        'chkClearHistory
        '
        Me.chkClearHistory.Location = New System.Drawing.Point(265, 13)
        Me.chkClearHistory.Name = "chkClearHistory"
        Me.chkClearHistory.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkClearHistory.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkClearHistory.Properties.Appearance.Options.UseFont = True
        Me.chkClearHistory.Properties.Appearance.Options.UseForeColor = True
        Me.chkClearHistory.Properties.Caption = "Clear History"
        Me.chkClearHistory.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chkClearHistory.Size = New System.Drawing.Size(110, 22)
        Me.chkClearHistory.TabIndex = 31
        '
        'GroupControl5
        '
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.PanelControl11)
        Me.GroupControl5.Location = New System.Drawing.Point(310, 36)
        Me.GroupControl5.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(417, 99)
        Me.GroupControl5.TabIndex = 0
        Me.GroupControl5.Text = "Module Configuration"
        '
        'PanelControl11
        '
        Me.PanelControl11.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl11.Appearance.Options.UseBackColor = True
        Me.PanelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl11.Controls.Add(Me.btnWriteConfig)
        Me.PanelControl11.Controls.Add(Me.txtAlgrthmTimeTable)
        Me.PanelControl11.Controls.Add(Me.lblAlgrthmTimeTable)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl11.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(413, 75)
        Me.PanelControl11.TabIndex = 0
        '
        'btnWriteConfig
        '
        Me.btnWriteConfig.Location = New System.Drawing.Point(275, 43)
        Me.btnWriteConfig.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteConfig.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteConfig.Name = "btnWriteConfig"
        Me.btnWriteConfig.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteConfig.TabIndex = 14
        Me.btnWriteConfig.Text = "Write To Module"
        '
        'txtAlgrthmTimeTable
        '
        Me.txtAlgrthmTimeTable.EditValue = ""
        Me.txtAlgrthmTimeTable.Location = New System.Drawing.Point(328, 13)
        Me.txtAlgrthmTimeTable.Name = "txtAlgrthmTimeTable"
        Me.txtAlgrthmTimeTable.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAlgrthmTimeTable.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtAlgrthmTimeTable.Properties.Appearance.Options.UseBackColor = True
        Me.txtAlgrthmTimeTable.Properties.Appearance.Options.UseFont = True
        Me.txtAlgrthmTimeTable.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAlgrthmTimeTable.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAlgrthmTimeTable.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtAlgrthmTimeTable.Properties.MaxLength = 5
        Me.txtAlgrthmTimeTable.Properties.ReadOnly = True
        Me.txtAlgrthmTimeTable.Size = New System.Drawing.Size(71, 20)
        Me.txtAlgrthmTimeTable.TabIndex = 8
        '
        'lblAlgrthmTimeTable
        '
        Me.lblAlgrthmTimeTable.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblAlgrthmTimeTable.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblAlgrthmTimeTable.Location = New System.Drawing.Point(9, 16)
        Me.lblAlgrthmTimeTable.Name = "lblAlgrthmTimeTable"
        Me.lblAlgrthmTimeTable.Size = New System.Drawing.Size(252, 15)
        Me.lblAlgrthmTimeTable.TabIndex = 38
        Me.lblAlgrthmTimeTable.Text = "Algorithm Timings Table (Actual vs. Reduced):"
        '
        'grpCtrlComAsset
        '
        Me.grpCtrlComAsset.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCtrlComAsset.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlComAsset.Controls.Add(Me.PanelControl10)
        Me.grpCtrlComAsset.Location = New System.Drawing.Point(21, 36)
        Me.grpCtrlComAsset.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlComAsset.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlComAsset.Name = "grpCtrlComAsset"
        Me.grpCtrlComAsset.Size = New System.Drawing.Size(281, 99)
        Me.grpCtrlComAsset.TabIndex = 0
        Me.grpCtrlComAsset.Text = "Asset  Information"
        '
        'PanelControl10
        '
        Me.PanelControl10.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl10.Appearance.Options.UseBackColor = True
        Me.PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl10.Controls.Add(Me.txtFirmwareVer)
        Me.PanelControl10.Controls.Add(Me.LabelControl45)
        Me.PanelControl10.Controls.Add(Me.btnWriteConfig1)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl10.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(277, 75)
        Me.PanelControl10.TabIndex = 0
        '
        'txtFirmwareVer
        '
        Me.txtFirmwareVer.Location = New System.Drawing.Point(133, 13)
        Me.txtFirmwareVer.Name = "txtFirmwareVer"
        Me.txtFirmwareVer.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.txtFirmwareVer.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtFirmwareVer.Properties.Appearance.Options.UseBackColor = True
        Me.txtFirmwareVer.Properties.Appearance.Options.UseFont = True
        Me.txtFirmwareVer.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtFirmwareVer.Properties.ReadOnly = True
        Me.txtFirmwareVer.Size = New System.Drawing.Size(133, 20)
        Me.txtFirmwareVer.TabIndex = 47
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl45.Location = New System.Drawing.Point(12, 16)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl45.TabIndex = 46
        Me.LabelControl45.Text = "Firmware Version:"
        '
        'btnWriteConfig1
        '
        Me.btnWriteConfig1.Location = New System.Drawing.Point(148, 39)
        Me.btnWriteConfig1.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteConfig1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteConfig1.Name = "btnWriteConfig1"
        Me.btnWriteConfig1.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteConfig1.TabIndex = 7
        Me.btnWriteConfig1.Text = "Write To Module"
        '
        'XtratbHistory
        '
        Me.XtratbHistory.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbHistory.Appearance.Header.Options.UseFont = True
        Me.XtratbHistory.Controls.Add(Me.PanelControl7)
        Me.XtratbHistory.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbHistory.Name = "XtratbHistory"
        Me.XtratbHistory.Size = New System.Drawing.Size(803, 655)
        Me.XtratbHistory.Text = "Device History"
        '
        'PanelControl7
        '
        Me.PanelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl7.Appearance.Options.UseBackColor = True
        Me.PanelControl7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.btnSaveToPDF)
        Me.PanelControl7.Controls.Add(Me.btnExportToExcel)
        Me.PanelControl7.Controls.Add(Me.rbtnChartType)
        Me.PanelControl7.Controls.Add(Me.tbl10MostRecentAlarms)
        Me.PanelControl7.Controls.Add(Me.Panel1)
        Me.PanelControl7.Controls.Add(Me.Chart1)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(803, 655)
        Me.PanelControl7.TabIndex = 0
        '
        'btnSaveToPDF
        '
        Me.btnSaveToPDF.Location = New System.Drawing.Point(685, 15)
        Me.btnSaveToPDF.LookAndFeel.SkinName = "McSkin"
        Me.btnSaveToPDF.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSaveToPDF.Name = "btnSaveToPDF"
        Me.btnSaveToPDF.Size = New System.Drawing.Size(114, 28)
        Me.btnSaveToPDF.TabIndex = 53
        Me.btnSaveToPDF.Text = "Save To &PDF"
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Location = New System.Drawing.Point(563, 15)
        Me.btnExportToExcel.LookAndFeel.SkinName = "McSkin"
        Me.btnExportToExcel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(114, 28)
        Me.btnExportToExcel.TabIndex = 54
        Me.btnExportToExcel.Text = "Save To &Excel"
        '
        'rbtnChartType
        '
        Me.rbtnChartType.Location = New System.Drawing.Point(10, 12)
        Me.rbtnChartType.Name = "rbtnChartType"
        Me.rbtnChartType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rbtnChartType.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnChartType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.rbtnChartType.Properties.Appearance.Options.UseBackColor = True
        Me.rbtnChartType.Properties.Appearance.Options.UseFont = True
        Me.rbtnChartType.Properties.Appearance.Options.UseForeColor = True
        Me.rbtnChartType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Seven Day History"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Event Counts"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "10 Most Recent Alarms")})
        Me.rbtnChartType.Size = New System.Drawing.Size(536, 35)
        Me.rbtnChartType.TabIndex = 52
        '
        'tbl10MostRecentAlarms
        '
        Me.tbl10MostRecentAlarms.BackColor = System.Drawing.Color.White
        Me.tbl10MostRecentAlarms.ColumnCount = 1
        Me.tbl10MostRecentAlarms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label9, 0, 10)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label10, 0, 9)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label11, 0, 8)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label12, 0, 7)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label13, 0, 6)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label14, 0, 5)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label15, 0, 4)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label16, 0, 3)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label17, 0, 2)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label18, 0, 1)
        Me.tbl10MostRecentAlarms.Controls.Add(Me.Label19, 0, 0)
        Me.tbl10MostRecentAlarms.Location = New System.Drawing.Point(27, 161)
        Me.tbl10MostRecentAlarms.Name = "tbl10MostRecentAlarms"
        Me.tbl10MostRecentAlarms.RowCount = 11
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.tbl10MostRecentAlarms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tbl10MostRecentAlarms.Size = New System.Drawing.Size(266, 444)
        Me.tbl10MostRecentAlarms.TabIndex = 51
        Me.tbl10MostRecentAlarms.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 399)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(260, 45)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Code5-Compressor(Moderate Run) Lockout"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightGray
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 311)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(260, 88)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Code5-Compressor(Moderate Run) Trip"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(260, 36)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Code3-Pressure Switch Cycling Lockout"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightGray
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 240)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(260, 35)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Code3-Pressure Switch Cycling Trip"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 209)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(260, 31)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Code2-Compressor(Pressure) Lockout"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightGray
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 168)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(260, 41)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Code2-Compressor(Pressure) Trip"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 138)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(260, 30)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Code1-Long Run Time"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightGray
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(260, 31)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Trip"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(260, 35)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Welded Contactor"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightGray
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(3, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(260, 33)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Locked Rotor LockOut"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(260, 39)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Locked Rotor Trip"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Location = New System.Drawing.Point(5, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(796, 45)
        Me.Panel1.TabIndex = 50
        Me.Panel1.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 8
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.37762!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.79021!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.65035!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.28671!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.40559!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.48951!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 92.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl1, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCompressorStartsValue, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl4, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelControl5, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCompRunTimeValue, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSOLRunHistoryValue, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCCHRunHistoryValue, 7, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 8)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(790, 25)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl1.Location = New System.Drawing.Point(586, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(105, 19)
        Me.LabelControl1.TabIndex = 34
        Me.LabelControl1.Text = "CCH Run History:"
        '
        'lblCompressorStartsValue
        '
        Me.lblCompressorStartsValue.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblCompressorStartsValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompressorStartsValue.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCompressorStartsValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblCompressorStartsValue.AutoEllipsis = True
        Me.lblCompressorStartsValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCompressorStartsValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblCompressorStartsValue.Location = New System.Drawing.Point(134, 3)
        Me.lblCompressorStartsValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblCompressorStartsValue.Name = "lblCompressorStartsValue"
        Me.lblCompressorStartsValue.Size = New System.Drawing.Size(50, 19)
        Me.lblCompressorStartsValue.TabIndex = 33
        Me.lblCompressorStartsValue.Text = "20.3"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl3.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(125, 19)
        Me.LabelControl3.TabIndex = 32
        Me.LabelControl3.Text = "Compressor Starts :"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl4.Location = New System.Drawing.Point(191, 3)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(138, 19)
        Me.LabelControl4.TabIndex = 32
        Me.LabelControl4.Text = "Compressor Run Time :"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl5.Location = New System.Drawing.Point(412, 3)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(107, 19)
        Me.LabelControl5.TabIndex = 32
        Me.LabelControl5.Text = "SOL Run History:"
        '
        'lblCompRunTimeValue
        '
        Me.lblCompRunTimeValue.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblCompRunTimeValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompRunTimeValue.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCompRunTimeValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblCompRunTimeValue.AutoEllipsis = True
        Me.lblCompRunTimeValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCompRunTimeValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblCompRunTimeValue.Location = New System.Drawing.Point(335, 3)
        Me.lblCompRunTimeValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblCompRunTimeValue.Name = "lblCompRunTimeValue"
        Me.lblCompRunTimeValue.Size = New System.Drawing.Size(63, 19)
        Me.lblCompRunTimeValue.TabIndex = 33
        Me.lblCompRunTimeValue.Text = "48.2"
        '
        'lblSOLRunHistoryValue
        '
        Me.lblSOLRunHistoryValue.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblSOLRunHistoryValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOLRunHistoryValue.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSOLRunHistoryValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblSOLRunHistoryValue.AutoEllipsis = True
        Me.lblSOLRunHistoryValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSOLRunHistoryValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblSOLRunHistoryValue.Location = New System.Drawing.Point(525, 3)
        Me.lblSOLRunHistoryValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblSOLRunHistoryValue.Name = "lblSOLRunHistoryValue"
        Me.lblSOLRunHistoryValue.Size = New System.Drawing.Size(53, 19)
        Me.lblSOLRunHistoryValue.TabIndex = 33
        Me.lblSOLRunHistoryValue.Text = "5"
        '
        'lblCCHRunHistoryValue
        '
        Me.lblCCHRunHistoryValue.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblCCHRunHistoryValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCHRunHistoryValue.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCCHRunHistoryValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblCCHRunHistoryValue.AutoEllipsis = True
        Me.lblCCHRunHistoryValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCCHRunHistoryValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblCCHRunHistoryValue.Location = New System.Drawing.Point(697, 3)
        Me.lblCCHRunHistoryValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblCCHRunHistoryValue.Name = "lblCCHRunHistoryValue"
        Me.lblCCHRunHistoryValue.Size = New System.Drawing.Size(53, 19)
        Me.lblCCHRunHistoryValue.TabIndex = 35
        Me.lblCCHRunHistoryValue.Text = "5"
        '
        'Chart1
        '
        Me.Chart1.BorderlineColor = System.Drawing.Color.Transparent
        ChartArea1.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelAutoFitStyle = CType(((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea1.AxisX.LabelStyle.Interval = 1.0R
        ChartArea1.AxisX.LabelStyle.TruncatedLabels = True
        ChartArea1.AxisX.Maximum = 10.0R
        ChartArea1.AxisX.Minimum = 0.0R
        ChartArea1.AxisX.ScaleView.Size = 10.0R
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.LabelAutoFitMaxFontSize = 8
        ChartArea1.AxisY.LabelAutoFitMinFontSize = 8
        ChartArea1.AxisY.LabelAutoFitStyle = CType(((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea1.AxisY.LabelStyle.Enabled = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.LabelStyle.Interval = 1.0R
        ChartArea1.AxisY.MajorGrid.Interval = 1.0R
        ChartArea1.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.None
        ChartArea1.AxisY.Maximum = 19.0R
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.AxisY.ScaleView.Size = 19.0R
        ChartArea1.AxisY.ScaleView.SmallScrollMinSizeType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.ScaleView.SmallScrollSize = 1.0R
        StripLine1.Text = "one"
        StripLine1.TextAlignment = System.Drawing.StringAlignment.Near
        StripLine1.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        ChartArea1.AxisY.StripLines.Add(StripLine1)
        ChartArea1.InnerPlotPosition.Auto = False
        ChartArea1.InnerPlotPosition.Height = 95.24937!
        ChartArea1.InnerPlotPosition.Width = 62.0!
        ChartArea1.InnerPlotPosition.X = 36.5!
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(10, 113)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.Aqua
        Series1.CustomProperties = "DrawingStyle=Cylinder, EmptyPointValue=Zero, LabelStyle=Top"
        Series1.IsXValueIndexed = True
        Series1.Legend = "Legend1"
        Series1.MarkerBorderColor = System.Drawing.Color.RoyalBlue
        Series1.MarkerColor = System.Drawing.Color.Red
        Series1.MarkerSize = 15
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Triangle
        Series1.Name = "Series1"
        DataPoint11.AxisLabel = "Newest"
        DataPoint11.Color = System.Drawing.Color.RoyalBlue
        DataPoint11.ToolTip = ""
        DataPoint12.AxisLabel = "2nd"
        DataPoint12.Color = System.Drawing.Color.RoyalBlue
        DataPoint13.AxisLabel = "3rd"
        DataPoint13.Color = System.Drawing.Color.RoyalBlue
        DataPoint14.AxisLabel = "4th"
        DataPoint14.Color = System.Drawing.Color.RoyalBlue
        DataPoint15.AxisLabel = "5th"
        DataPoint15.Color = System.Drawing.Color.RoyalBlue
        DataPoint16.AxisLabel = "6th"
        DataPoint16.Color = System.Drawing.Color.RoyalBlue
        DataPoint17.AxisLabel = "7th"
        DataPoint17.Color = System.Drawing.Color.RoyalBlue
        DataPoint18.AxisLabel = "8th"
        DataPoint18.Color = System.Drawing.Color.RoyalBlue
        DataPoint19.AxisLabel = "9th"
        DataPoint19.Color = System.Drawing.Color.RoyalBlue
        DataPoint20.AxisLabel = "10th"
        DataPoint20.Color = System.Drawing.Color.RoyalBlue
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
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.UInt32
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(780, 525)
        Me.Chart1.TabIndex = 49
        Me.Chart1.Text = "Chart1"
        Title1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.ForeColor = System.Drawing.Color.Blue
        Title1.Name = "Title1"
        Title1.Text = "10 Most Recent Alarms"
        Me.Chart1.Titles.Add(Title1)
        Me.Chart1.Visible = False
        '
        'XtratbDataLog
        '
        Me.XtratbDataLog.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbDataLog.Appearance.Header.Options.UseFont = True
        Me.XtratbDataLog.Controls.Add(Me.GroupControl12)
        Me.XtratbDataLog.Controls.Add(Me.FpDataLogging)
        Me.XtratbDataLog.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbDataLog.Name = "XtratbDataLog"
        Me.XtratbDataLog.Size = New System.Drawing.Size(803, 655)
        Me.XtratbDataLog.Text = "Data Logging"
        '
        'GroupControl12
        '
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.Controls.Add(Me.rbtnLoggingType)
        Me.GroupControl12.Controls.Add(Me.cboDataLogTimeInterval)
        Me.GroupControl12.Controls.Add(Me.btnSavetoExcel)
        Me.GroupControl12.Controls.Add(Me.btnBrowse)
        Me.GroupControl12.Controls.Add(Me.txtCurrentPath)
        Me.GroupControl12.Controls.Add(Me.lblDatalogTimeInterval)
        Me.GroupControl12.Controls.Add(Me.Label2)
        Me.GroupControl12.Controls.Add(Me.chkLoggingEnable)
        Me.GroupControl12.Location = New System.Drawing.Point(2, 0)
        Me.GroupControl12.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(798, 105)
        Me.GroupControl12.TabIndex = 6
        Me.GroupControl12.Text = "Data Logging"
        '
        'rbtnLoggingType
        '
        Me.rbtnLoggingType.Location = New System.Drawing.Point(41, 47)
        Me.rbtnLoggingType.Name = "rbtnLoggingType"
        Me.rbtnLoggingType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rbtnLoggingType.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.rbtnLoggingType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.rbtnLoggingType.Properties.Appearance.Options.UseBackColor = True
        Me.rbtnLoggingType.Properties.Appearance.Options.UseFont = True
        Me.rbtnLoggingType.Properties.Appearance.Options.UseForeColor = True
        Me.rbtnLoggingType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rbtnLoggingType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Auto Logging"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Manual Logging")})
        Me.rbtnLoggingType.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.rbtnLoggingType.Size = New System.Drawing.Size(247, 21)
        Me.rbtnLoggingType.TabIndex = 31
        Me.rbtnLoggingType.Visible = False
        '
        'cboDataLogTimeInterval
        '
        Me.cboDataLogTimeInterval.Location = New System.Drawing.Point(559, 48)
        Me.cboDataLogTimeInterval.Name = "cboDataLogTimeInterval"
        Me.cboDataLogTimeInterval.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDataLogTimeInterval.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboDataLogTimeInterval.Properties.Appearance.Options.UseFont = True
        Me.cboDataLogTimeInterval.Properties.Appearance.Options.UseForeColor = True
        Me.cboDataLogTimeInterval.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDataLogTimeInterval.Properties.Items.AddRange(New Object() {"2 seconds", "5 seconds", "10 seconds", "20 seconds", "30 seconds", "40 seconds", "50 seconds", "1 minute", "5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes", "30 minutes", "35 minutes", "40 minutes", "45 minutes", "50 minutes", "55 minutes", "60 minutes"})
        Me.cboDataLogTimeInterval.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboDataLogTimeInterval.Size = New System.Drawing.Size(87, 20)
        Me.cboDataLogTimeInterval.TabIndex = 30
        Me.cboDataLogTimeInterval.Visible = False
        '
        'btnSavetoExcel
        '
        Me.btnSavetoExcel.Location = New System.Drawing.Point(652, 73)
        Me.btnSavetoExcel.LookAndFeel.SkinName = "McSkin"
        Me.btnSavetoExcel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSavetoExcel.Name = "btnSavetoExcel"
        Me.btnSavetoExcel.Size = New System.Drawing.Size(90, 28)
        Me.btnSavetoExcel.TabIndex = 28
        Me.btnSavetoExcel.Text = "Save"
        Me.btnSavetoExcel.Visible = False
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(556, 73)
        Me.btnBrowse.LookAndFeel.SkinName = "McSkin"
        Me.btnBrowse.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 28)
        Me.btnBrowse.TabIndex = 28
        Me.btnBrowse.Text = "Browse"
        '
        'txtCurrentPath
        '
        Me.txtCurrentPath.Location = New System.Drawing.Point(81, 77)
        Me.txtCurrentPath.Name = "txtCurrentPath"
        Me.txtCurrentPath.Properties.ReadOnly = True
        Me.txtCurrentPath.Size = New System.Drawing.Size(459, 20)
        Me.txtCurrentPath.TabIndex = 27
        '
        'lblDatalogTimeInterval
        '
        Me.lblDatalogTimeInterval.AutoSize = True
        Me.lblDatalogTimeInterval.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDatalogTimeInterval.Location = New System.Drawing.Point(396, 50)
        Me.lblDatalogTimeInterval.Name = "lblDatalogTimeInterval"
        Me.lblDatalogTimeInterval.Size = New System.Drawing.Size(160, 15)
        Me.lblDatalogTimeInterval.TabIndex = 26
        Me.lblDatalogTimeInterval.Text = "Set time interval to log data: "
        Me.lblDatalogTimeInterval.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(42, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Path:"
        '
        'chkLoggingEnable
        '
        Me.chkLoggingEnable.Location = New System.Drawing.Point(43, 25)
        Me.chkLoggingEnable.Name = "chkLoggingEnable"
        Me.chkLoggingEnable.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkLoggingEnable.Properties.Appearance.Options.UseFont = True
        Me.chkLoggingEnable.Properties.Caption = "Enable"
        Me.chkLoggingEnable.Size = New System.Drawing.Size(65, 20)
        Me.chkLoggingEnable.TabIndex = 29
        '
        'FpDataLogging
        '
        Me.FpDataLogging.AccessibleDescription = ""
        Me.FpDataLogging.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpDataLogging.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FpDataLogging.EditModeReplace = True
        Me.FpDataLogging.Location = New System.Drawing.Point(0, 107)
        Me.FpDataLogging.Name = "FpDataLogging"
        Me.FpDataLogging.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.FpDataLogging.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpDataLogging_Sheet1})
        Me.FpDataLogging.Size = New System.Drawing.Size(803, 548)
        Me.FpDataLogging.TabIndex = 5
        Me.FpDataLogging.TabStripRatio = 0.153735632183908R
        '
        'FpDataLogging_Sheet1
        '
        Me.FpDataLogging_Sheet1.Reset()
        Me.FpDataLogging_Sheet1.SheetName = "Sheet1"
        Me.FpDataLogging_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpDataLogging_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.FpDataLogging_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpDataLogging_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'XtratbTechInfo
        '
        Me.XtratbTechInfo.Appearance.Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtratbTechInfo.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbTechInfo.Appearance.Header.Options.UseBackColor = True
        Me.XtratbTechInfo.Appearance.Header.Options.UseFont = True
        Me.XtratbTechInfo.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtratbTechInfo.Appearance.PageClient.Options.UseBackColor = True
        Me.XtratbTechInfo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbTechInfo.Name = "XtratbTechInfo"
        Me.XtratbTechInfo.Size = New System.Drawing.Size(803, 655)
        Me.XtratbTechInfo.Text = "Technical Information"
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
        Me.tlpPrvArm.IconSize = DevExpress.Utils.ToolTipIconSize.Small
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
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(805, 720)
        Me.PanelControl1.TabIndex = 3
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
        'XtraUserControl_MCU
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlCtrlMainUserCtrl)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "XtraUserControl_MCU"
        Me.Size = New System.Drawing.Size(805, 720)
        CType(Me.pnlCtrlMainUserCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlMainUserCtrl.ResumeLayout(False)
        Me.pnlCtrlMainUserCtrl.PerformLayout()
        CType(Me.XtraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl.ResumeLayout(False)
        Me.XtratbStatus.ResumeLayout(False)
        CType(Me.pnlCtrlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlStatus.ResumeLayout(False)
        CType(Me.grpCtrlAnalogData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCtrlAnalogData.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.grpCSPCodeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCSPCodeDetails.ResumeLayout(False)
        Me.grpCSPCodeDetails.PerformLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.grpCtrlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCtrlStatus.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        Me.XtratbConfig.ResumeLayout(False)
        CType(Me.pnlCtrlConfig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCtrlConfig.ResumeLayout(False)
        CType(Me.chkEditValues.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUpdateConfigModule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUpdateConfigModule.ResumeLayout(False)
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl12.ResumeLayout(False)
        CType(Me.chkClearHistory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        Me.PanelControl11.PerformLayout()
        CType(Me.txtAlgrthmTimeTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCtrlComAsset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCtrlComAsset.ResumeLayout(False)
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        Me.PanelControl10.PerformLayout()
        CType(Me.txtFirmwareVer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbHistory.ResumeLayout(False)
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.rbtnChartType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbl10MostRecentAlarms.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtratbDataLog.ResumeLayout(False)
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl12.ResumeLayout(False)
        Me.GroupControl12.PerformLayout()
        CType(Me.rbtnLoggingType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDataLogTimeInterval.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLoggingEnable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpDataLogging, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpDataLogging_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.rdGrpLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
