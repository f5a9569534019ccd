Partial Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    'The layout in its plainest form: each declared control in the tab page and group the code
    'uses it in, with its place, size and caption.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtDLTRawReading = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.btnSetDiagnosisInput = New DevExpress.XtraEditors.SimpleButton()
        Me.chkClearEPROM = New DevExpress.XtraEditors.CheckEdit()
        Me.pnlValve = New DevExpress.XtraEditors.PanelControl()
        Me.txtStepperPosition = New DevExpress.XtraEditors.TextEdit()
        Me.lblStepperPos = New DevExpress.XtraEditors.LabelControl()
        Me.chkValvePosition = New DevExpress.XtraEditors.CheckEdit()
        Me.pnlRelay = New DevExpress.XtraEditors.PanelControl()
        Me.chkEnergized = New DevExpress.XtraEditors.CheckEdit()
        Me.pnlLED = New DevExpress.XtraEditors.PanelControl()
        Me.chkBlue = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAmber = New DevExpress.XtraEditors.CheckEdit()
        Me.chkGreen = New DevExpress.XtraEditors.CheckEdit()
        Me.chkRED = New DevExpress.XtraEditors.CheckEdit()
        Me.chkWatchDog = New DevExpress.XtraEditors.CheckEdit()
        Me.chkEnableRelay = New DevExpress.XtraEditors.CheckEdit()
        Me.chkLED = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtModuleSerialNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtModulePartNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtCompressorSerialNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtCompressorModelNo = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.lblReversePhase = New DevExpress.XtraEditors.LabelControl()
        Me.lblLockOutonLockRotor = New DevExpress.XtraEditors.LabelControl()
        Me.lblMissingPhase = New DevExpress.XtraEditors.LabelControl()
        Me.lblHighDischargeLineTemperature = New DevExpress.XtraEditors.LabelControl()
        Me.chkReversePhase = New DevExpress.XtraEditors.CheckEdit()
        Me.chkLockOutonLockRotor = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMissingPhase = New DevExpress.XtraEditors.CheckEdit()
        Me.txtReversePhase = New DevExpress.XtraEditors.TextEdit()
        Me.txtLockOutonLockRotor = New DevExpress.XtraEditors.TextEdit()
        Me.txtMissingPhase = New DevExpress.XtraEditors.TextEdit()
        Me.txtHighDischargeLineTemperature = New DevExpress.XtraEditors.TextEdit()
        Me.chkHighDischargeLineTemperature = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.lblShortCyclingCode3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDLTTripPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblLowVoltageTripSetPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblOpenCircuitAlarmDelayTime = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDLTSetPoint = New DevExpress.XtraEditors.TextEdit()
        Me.txtDLTTripPoint = New DevExpress.XtraEditors.TextEdit()
        Me.txtLowVoltageTripSetPoint = New DevExpress.XtraEditors.TextEdit()
        Me.txtOpenCircuitAlarmDelayTime = New DevExpress.XtraEditors.TextEdit()
        Me.txtDLTWaittime = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl()
        Me.txtRelayStatus = New DevExpress.XtraEditors.LabelControl()
        Me.txtDemandInput = New DevExpress.XtraEditors.LabelControl()
        Me.txtLockOut = New DevExpress.XtraEditors.LabelControl()
        Me.txtAlertStatus = New DevExpress.XtraEditors.LabelControl()
        Me.txtCompressorONOFF = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl()
        Me.lblLineFreq = New DevExpress.XtraEditors.LabelControl()
        Me.lblOperatingVoltageNew = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.lblMaximumCurrent = New DevExpress.XtraEditors.LabelControl()
        Me.lblCT2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCT1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDschLineTemp = New DevExpress.XtraEditors.LabelControl()
        Me.txtPowerSupplyVoltage = New DevExpress.XtraEditors.LabelControl()
        Me.txtLRA = New DevExpress.XtraEditors.LabelControl()
        Me.txtRMS = New DevExpress.XtraEditors.LabelControl()
        Me.txtCT2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCT1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDLTTemp = New DevExpress.XtraEditors.LabelControl()
        Me.chk60Hz = New DevExpress.XtraEditors.CheckEdit()
        Me.chk50Hz = New DevExpress.XtraEditors.CheckEdit()
        Me.chk208V = New DevExpress.XtraEditors.CheckEdit()
        Me.chk110Volts = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl()
        Me.chk250Valve = New DevExpress.XtraEditors.CheckEdit()
        Me.chk193Valve = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTopCap = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl()
        Me.lblPreviousAlert = New DevExpress.XtraEditors.LabelControl()
        Me.lblAlertBeingDisp = New DevExpress.XtraEditors.LabelControl()
        Me.txtActiveAlarm = New DevExpress.XtraEditors.LabelControl()
        Me.txtAlarmDisplayed = New DevExpress.XtraEditors.LabelControl()
        Me.lblSensorTemp = New DevExpress.XtraEditors.LabelControl()
        Me.lblThermisterTemp = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabControl = New DevExpress.XtraTab.XtraTabControl()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.txtShortCycling = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl()
        Me.chkClearHistory = New DevExpress.XtraEditors.CheckEdit()
        Me.chkRemoteReset = New DevExpress.XtraEditors.CheckEdit()
        Me.grpUpdateConfigModule = New DevExpress.XtraEditors.GroupControl()
        Me.txtProductCode = New DevExpress.XtraEditors.LabelControl()
        Me.txtProductName = New DevExpress.XtraEditors.LabelControl()
        Me.XtratbTechInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl14 = New DevExpress.XtraEditors.PanelControl()
        Me.lblWebsite = New DevExpress.XtraEditors.LabelControl()
        Me.txtFirmwareVer = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCommSettings = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.btnAlertHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFactorySettings = New DevExpress.XtraEditors.SimpleButton()
        Me.chkBumpStart = New DevExpress.XtraEditors.CheckEdit()
        Me.pnlCtrlMainUserCtrl = New DevExpress.XtraEditors.PanelControl()
        Me.XtratbStatus = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlStatus = New DevExpress.XtraEditors.PanelControl()
        Me.grpCtrlAnalogData = New DevExpress.XtraEditors.GroupControl()
        Me.grpCSPCodeDetails = New DevExpress.XtraEditors.GroupControl()
        Me.grpCtrlStatus = New DevExpress.XtraEditors.GroupControl()
        Me.XtratbConfig = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlConfig = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.grpCtrlComAsset = New DevExpress.XtraEditors.GroupControl()
        Me.XtratbDevice = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlDeviceInfo = New DevExpress.XtraEditors.PanelControl()
        Me.grpCtrlDeviceInfo = New DevExpress.XtraEditors.GroupControl()
        Me.XtratbHistory = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTbAlaramHis = New DevExpress.XtraTab.XtraTabPage()
        Me.XtratbDataLog = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlDataLog = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.btnBrowse = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCurrentPath = New DevExpress.XtraEditors.TextEdit()
        Me.chkLoggingEnable = New DevExpress.XtraEditors.CheckEdit()
        Me.XtratbDiagnosis = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlDebugInfo = New DevExpress.XtraEditors.PanelControl()
        Me.grpCmpAssetInfo = New DevExpress.XtraEditors.GroupControl()
        Me.FBDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.grpCtrlThermister = New DevExpress.XtraEditors.GroupControl()
        Me.grpCtrlLockOut = New DevExpress.XtraEditors.GroupControl()
        Me.pnlLoggingData = New DevExpress.XtraEditors.PanelControl()
        Me.FpDataLogging = New FarPoint.Win.Spread.FpSpread()
        Me.grpDignosisOptions = New DevExpress.XtraEditors.GroupControl()
        Me.FpDataLogging_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.pnlCtrlCompHistory = New DevExpress.XtraEditors.PanelControl()
        Me.pnlCtrlAlarmHistory = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.dgvHis_old = New System.Windows.Forms.DataGridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtStackUnderFlow = New DevExpress.XtraEditors.TextEdit()
        Me.txtStackOverflow = New DevExpress.XtraEditors.TextEdit()
        Me.txtWDTResetInformation = New DevExpress.XtraEditors.TextEdit()
        Me.txtSpare = New DevExpress.XtraEditors.TextEdit()
        Me.txtRIReset = New DevExpress.XtraEditors.TextEdit()
        Me.txtCommBoardDipSwitch = New DevExpress.XtraEditors.TextEdit()
        Me.txtBORReset = New DevExpress.XtraEditors.TextEdit()
        Me.txtLogicBoardDipSwitch = New DevExpress.XtraEditors.TextEdit()
        Me.txtMCLRReset = New DevExpress.XtraEditors.TextEdit()
        Me.txtCT3Current = New DevExpress.XtraEditors.TextEdit()
        Me.txtUnKnownReset = New DevExpress.XtraEditors.TextEdit()
        Me.txtCT1Current = New DevExpress.XtraEditors.TextEdit()
        Me.txtOverburnErrors = New DevExpress.XtraEditors.TextEdit()
        Me.txtPilotVoltage = New DevExpress.XtraEditors.TextEdit()
        Me.txtFraingErrors = New DevExpress.XtraEditors.TextEdit()
        Me.txtLineFreqDiag = New DevExpress.XtraEditors.TextEdit()
        Me.txtCRCErrors = New DevExpress.XtraEditors.TextEdit()
        Me.lblP510AEB = New DevExpress.XtraEditors.LabelControl()
        Me.picAEB = New System.Windows.Forms.PictureBox()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblSelDeviceNo = New DevExpress.XtraEditors.LabelControl()
        Me.tlpAlert = New DevExpress.Utils.ToolTipController(Me.components)
        Me.pnlStatus = New DevExpress.XtraEditors.PanelControl()
        Me.pnlConfig = New DevExpress.XtraEditors.PanelControl()
        Me.pnlAlarmHistory = New DevExpress.XtraEditors.PanelControl()
        Me.pnlDebugInfo = New DevExpress.XtraEditors.PanelControl()
        Me.grpAlarmHistory = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.grpCompressorHistory = New DevExpress.XtraEditors.GroupControl()
        Me.FpCompHis = New FarPoint.Win.Spread.FpSpread()
        Me.FpCompHis_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.FpAlarmHis = New FarPoint.Win.Spread.FpSpread()
        Me.FpAlarmHis_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.FpRecentAlarms = New FarPoint.Win.Spread.FpSpread()
        Me.FpRecentAlarms_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblLockedRotorRange = New DevExpress.XtraEditors.LabelControl()
        Me.lblMissingPhaseRange = New DevExpress.XtraEditors.LabelControl()
        Me.lblHighDischargeTemperatureRange = New DevExpress.XtraEditors.LabelControl()
        Me.btnSavetoExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.chkEditValues = New DevExpress.XtraEditors.CheckEdit()
        Me.btnWriteLockOutEnable = New DevExpress.XtraEditors.SimpleButton()
        Me.btnWriteConfig = New DevExpress.XtraEditors.SimpleButton()
        Me.btnWriteToModuleTrans = New DevExpress.XtraEditors.SimpleButton()
        Me.lblToKnow = New DevExpress.XtraEditors.LabelControl()
        Me.cboDataLogTimeInterval = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblDatalogTimeInterval = New System.Windows.Forms.Label()
        Me.btnSaveHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSystemTrip = New DevExpress.XtraEditors.LabelControl()
        Me.chkSystemTrp = New DevExpress.XtraEditors.CheckEdit()
        Me.lblSystemTripRange = New DevExpress.XtraEditors.LabelControl()
        Me.txtSystemTrip = New DevExpress.XtraEditors.TextEdit()
        Me.rbtnLoggingType = New DevExpress.XtraEditors.RadioGroup()
        Me.lblReversePhaseRange = New DevExpress.XtraEditors.LabelControl()
        Me.rdoBaudRate = New DevExpress.XtraEditors.RadioGroup()
        Me.chkSetBaudRate = New DevExpress.XtraEditors.CheckEdit()
        Me.lblModuleSerialNumber = New DevExpress.XtraEditors.LabelControl()
        Me.TimerForDataLogging = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorkerForDataLogging = New System.ComponentModel.BackgroundWorker()
        Me.chkAutoSave = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbAutoSaveInterval = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblAutoSave = New System.Windows.Forms.Label()
        Me.lblModulePartNo = New DevExpress.XtraEditors.LabelControl()
        '
        'pnlCtrlMainUserCtrl
        '
        Me.pnlCtrlMainUserCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlMainUserCtrl.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlMainUserCtrl.Name = "pnlCtrlMainUserCtrl"
        Me.pnlCtrlMainUserCtrl.Size = New System.Drawing.Size(800, 880)
        Me.pnlCtrlMainUserCtrl.Controls.Add(Me.lblSelDeviceNo)
        Me.pnlCtrlMainUserCtrl.Controls.Add(Me.XtraTabControl)
        '
        'lblSelDeviceNo
        '
        Me.lblSelDeviceNo.Location = New System.Drawing.Point(11, 5)
        Me.lblSelDeviceNo.Name = "lblSelDeviceNo"
        Me.lblSelDeviceNo.Size = New System.Drawing.Size(216, 19)
        Me.lblSelDeviceNo.Text = ""
        '
        'XtraTabControl
        '
        Me.XtraTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl.Location = New System.Drawing.Point(0, 30)
        Me.XtraTabControl.Name = "XtraTabControl"
        Me.XtraTabControl.Size = New System.Drawing.Size(797, 848)
        Me.XtraTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtratbStatus, Me.XtratbConfig, Me.XtratbDevice, Me.XtratbHistory, Me.XtraTbAlaramHis, Me.XtratbDataLog, Me.XtratbDiagnosis, Me.XtratbTechInfo})
        Me.XtraTabControl.SelectedTabPage = Me.XtratbStatus
        '
        'XtratbStatus
        '
        Me.XtratbStatus.Name = "XtratbStatus"
        Me.XtratbStatus.Size = New System.Drawing.Size(795, 814)
        Me.XtratbStatus.Text = "Status"
        Me.XtratbStatus.Controls.Add(Me.pnlCtrlStatus)
        '
        'pnlCtrlStatus
        '
        Me.pnlCtrlStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlStatus.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlStatus.Name = "pnlCtrlStatus"
        Me.pnlCtrlStatus.Size = New System.Drawing.Size(795, 814)
        Me.pnlCtrlStatus.Controls.Add(Me.pnlStatus)
        '
        'pnlStatus
        '
        Me.pnlStatus.Location = New System.Drawing.Point(3, 6)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(751, 626)
        Me.pnlStatus.Controls.Add(Me.grpCtrlThermister)
        Me.pnlStatus.Controls.Add(Me.grpCtrlAnalogData)
        Me.pnlStatus.Controls.Add(Me.grpCSPCodeDetails)
        Me.pnlStatus.Controls.Add(Me.grpCtrlStatus)
        '
        'grpCtrlThermister
        '
        Me.grpCtrlThermister.Location = New System.Drawing.Point(2, 442)
        Me.grpCtrlThermister.Name = "grpCtrlThermister"
        Me.grpCtrlThermister.Size = New System.Drawing.Size(258, 143)
        Me.grpCtrlThermister.Text = "Thermistor"
        Me.grpCtrlThermister.Controls.Add(Me.PanelControl11)
        '
        'PanelControl11
        '
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl11.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(254, 119)
        Me.PanelControl11.Controls.Add(Me.chk250Valve)
        Me.PanelControl11.Controls.Add(Me.chkTopCap)
        Me.PanelControl11.Controls.Add(Me.chk193Valve)
        '
        'chk250Valve
        '
        Me.chk250Valve.Location = New System.Drawing.Point(32, 45)
        Me.chk250Valve.Name = "chk250Valve"
        Me.chk250Valve.Size = New System.Drawing.Size(142, 22)
        Me.chk250Valve.Properties.Caption = "250° F DTC Valve "
        '
        'chkTopCap
        '
        Me.chkTopCap.Location = New System.Drawing.Point(33, 9)
        Me.chkTopCap.Name = "chkTopCap"
        Me.chkTopCap.Size = New System.Drawing.Size(106, 22)
        Me.chkTopCap.Properties.Caption = "Top Cap"
        '
        'chk193Valve
        '
        Me.chk193Valve.Location = New System.Drawing.Point(32, 81)
        Me.chk193Valve.Name = "chk193Valve"
        Me.chk193Valve.Size = New System.Drawing.Size(142, 22)
        Me.chk193Valve.Properties.Caption = "193° F DTC Valve "
        '
        'grpCtrlAnalogData
        '
        Me.grpCtrlAnalogData.Location = New System.Drawing.Point(264, 11)
        Me.grpCtrlAnalogData.Name = "grpCtrlAnalogData"
        Me.grpCtrlAnalogData.Size = New System.Drawing.Size(434, 427)
        Me.grpCtrlAnalogData.Text = "Analog Data"
        Me.grpCtrlAnalogData.Controls.Add(Me.PanelControl10)
        '
        'PanelControl10
        '
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl10.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(430, 403)
        Me.PanelControl10.Controls.Add(Me.lblThermisterTemp)
        Me.PanelControl10.Controls.Add(Me.lblLineFreq)
        Me.PanelControl10.Controls.Add(Me.lblOperatingVoltageNew)
        Me.PanelControl10.Controls.Add(Me.LabelControl36)
        Me.PanelControl10.Controls.Add(Me.LabelControl35)
        Me.PanelControl10.Controls.Add(Me.lblCT2)
        Me.PanelControl10.Controls.Add(Me.lblCT1)
        Me.PanelControl10.Controls.Add(Me.chk60Hz)
        Me.PanelControl10.Controls.Add(Me.chk50Hz)
        Me.PanelControl10.Controls.Add(Me.chk208V)
        Me.PanelControl10.Controls.Add(Me.chk110Volts)
        Me.PanelControl10.Controls.Add(Me.lblMaximumCurrent)
        Me.PanelControl10.Controls.Add(Me.txtCT1)
        Me.PanelControl10.Controls.Add(Me.txtCT2)
        Me.PanelControl10.Controls.Add(Me.txtRMS)
        Me.PanelControl10.Controls.Add(Me.txtLRA)
        Me.PanelControl10.Controls.Add(Me.txtPowerSupplyVoltage)
        Me.PanelControl10.Controls.Add(Me.lblSensorTemp)
        Me.PanelControl10.Controls.Add(Me.lblDschLineTemp)
        Me.PanelControl10.Controls.Add(Me.txtDLTTemp)
        '
        'lblThermisterTemp
        '
        Me.lblThermisterTemp.Location = New System.Drawing.Point(8, 13)
        Me.lblThermisterTemp.Name = "lblThermisterTemp"
        Me.lblThermisterTemp.Size = New System.Drawing.Size(160, 15)
        Me.lblThermisterTemp.Text = "Thermistor Temperature (° F)"
        '
        'lblLineFreq
        '
        Me.lblLineFreq.Location = New System.Drawing.Point(8, 373)
        Me.lblLineFreq.Name = "lblLineFreq"
        Me.lblLineFreq.Size = New System.Drawing.Size(87, 15)
        Me.lblLineFreq.Text = "Line Frequency:"
        '
        'lblOperatingVoltageNew
        '
        Me.lblOperatingVoltageNew.Location = New System.Drawing.Point(8, 343)
        Me.lblOperatingVoltageNew.Name = "lblOperatingVoltageNew"
        Me.lblOperatingVoltageNew.Size = New System.Drawing.Size(101, 15)
        Me.lblOperatingVoltageNew.Text = "Operating Voltage:"
        '
        'LabelControl36
        '
        Me.LabelControl36.Location = New System.Drawing.Point(8, 163)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(122, 15)
        Me.LabelControl36.Text = "Module Voltage(Volts):"
        '
        'LabelControl35
        '
        Me.LabelControl35.Location = New System.Drawing.Point(8, 133)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(173, 15)
        Me.LabelControl35.Text = "Peak Current at Startup (Amps):"
        '
        'lblCT2
        '
        Me.lblCT2.Location = New System.Drawing.Point(8, 73)
        Me.lblCT2.Name = "lblCT2"
        Me.lblCT2.Size = New System.Drawing.Size(198, 15)
        Me.lblCT2.Text = "Run Winding Current (RMS) (Amps):"
        '
        'lblCT1
        '
        Me.lblCT1.Location = New System.Drawing.Point(8, 43)
        Me.lblCT1.Name = "lblCT1"
        Me.lblCT1.Size = New System.Drawing.Size(200, 15)
        Me.lblCT1.Text = "Start Winding Current (RMS) (Amps):"
        '
        'chk60Hz
        '
        Me.chk60Hz.Location = New System.Drawing.Point(344, 370)
        Me.chk60Hz.Name = "chk60Hz"
        Me.chk60Hz.Size = New System.Drawing.Size(69, 22)
        Me.chk60Hz.Properties.Caption = "60 Hz"
        '
        'chk50Hz
        '
        Me.chk50Hz.Location = New System.Drawing.Point(279, 370)
        Me.chk50Hz.Name = "chk50Hz"
        Me.chk50Hz.Size = New System.Drawing.Size(59, 22)
        Me.chk50Hz.Properties.Caption = "50 Hz"
        '
        'chk208V
        '
        Me.chk208V.Location = New System.Drawing.Point(344, 340)
        Me.chk208V.Name = "chk208V"
        Me.chk208V.Size = New System.Drawing.Size(91, 22)
        Me.chk208V.Properties.Caption = "208/230 V"
        '
        'chk110Volts
        '
        Me.chk110Volts.Location = New System.Drawing.Point(279, 340)
        Me.chk110Volts.Name = "chk110Volts"
        Me.chk110Volts.Size = New System.Drawing.Size(59, 22)
        Me.chk110Volts.Properties.Caption = "110 V"
        '
        'lblMaximumCurrent
        '
        Me.lblMaximumCurrent.Location = New System.Drawing.Point(8, 103)
        Me.lblMaximumCurrent.Name = "lblMaximumCurrent"
        Me.lblMaximumCurrent.Size = New System.Drawing.Size(275, 15)
        Me.lblMaximumCurrent.Text = "Maximum Running Current (T1/T3) (RMS) (Amps): "
        '
        'txtCT1
        '
        Me.txtCT1.Location = New System.Drawing.Point(285, 40)
        Me.txtCT1.Name = "txtCT1"
        Me.txtCT1.Size = New System.Drawing.Size(95, 21)
        '
        'txtCT2
        '
        Me.txtCT2.Location = New System.Drawing.Point(285, 70)
        Me.txtCT2.Name = "txtCT2"
        Me.txtCT2.Size = New System.Drawing.Size(95, 21)
        '
        'txtRMS
        '
        Me.txtRMS.Location = New System.Drawing.Point(285, 100)
        Me.txtRMS.Name = "txtRMS"
        Me.txtRMS.Size = New System.Drawing.Size(95, 21)
        '
        'txtLRA
        '
        Me.txtLRA.Location = New System.Drawing.Point(285, 130)
        Me.txtLRA.Name = "txtLRA"
        Me.txtLRA.Size = New System.Drawing.Size(95, 21)
        '
        'txtPowerSupplyVoltage
        '
        Me.txtPowerSupplyVoltage.Location = New System.Drawing.Point(285, 160)
        Me.txtPowerSupplyVoltage.Name = "txtPowerSupplyVoltage"
        Me.txtPowerSupplyVoltage.Size = New System.Drawing.Size(95, 21)
        '
        'lblSensorTemp
        '
        Me.lblSensorTemp.Location = New System.Drawing.Point(285, 13)
        Me.lblSensorTemp.Name = "lblSensorTemp"
        Me.lblSensorTemp.Size = New System.Drawing.Size(95, 21)
        '
        'lblDschLineTemp
        '
        Me.lblDschLineTemp.Location = New System.Drawing.Point(8, 193)
        Me.lblDschLineTemp.Name = "lblDschLineTemp"
        Me.lblDschLineTemp.Size = New System.Drawing.Size(190, 15)
        Me.lblDschLineTemp.Text = "Discharge Line Temperature:"
        '
        'txtDLTTemp
        '
        Me.txtDLTTemp.Location = New System.Drawing.Point(285, 190)
        Me.txtDLTTemp.Name = "txtDLTTemp"
        Me.txtDLTTemp.Size = New System.Drawing.Size(95, 21)
        '
        'grpCSPCodeDetails
        '
        Me.grpCSPCodeDetails.Location = New System.Drawing.Point(264, 442)
        Me.grpCSPCodeDetails.Name = "grpCSPCodeDetails"
        Me.grpCSPCodeDetails.Size = New System.Drawing.Size(435, 143)
        Me.grpCSPCodeDetails.Text = "Alarm Details"
        Me.grpCSPCodeDetails.Controls.Add(Me.PanelControl12)
        '
        'PanelControl12
        '
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl12.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(431, 119)
        Me.PanelControl12.Controls.Add(Me.btnAlertHelp)
        Me.PanelControl12.Controls.Add(Me.lblPreviousAlert)
        Me.PanelControl12.Controls.Add(Me.lblAlertBeingDisp)
        Me.PanelControl12.Controls.Add(Me.txtActiveAlarm)
        Me.PanelControl12.Controls.Add(Me.txtAlarmDisplayed)
        '
        'btnAlertHelp
        '
        Me.btnAlertHelp.Location = New System.Drawing.Point(405, 9)
        Me.btnAlertHelp.Name = "btnAlertHelp"
        Me.btnAlertHelp.Size = New System.Drawing.Size(24, 22)
        Me.btnAlertHelp.Text = "?"
        Me.btnAlertHelp.Visible = False
        Me.btnAlertHelp.ToolTipController = Me.tlpAlert
        '
        'lblPreviousAlert
        '
        Me.lblPreviousAlert.Location = New System.Drawing.Point(8, 49)
        Me.lblPreviousAlert.Name = "lblPreviousAlert"
        Me.lblPreviousAlert.Size = New System.Drawing.Size(86, 15)
        Me.lblPreviousAlert.Text = "Previous Alarm:"
        '
        'lblAlertBeingDisp
        '
        Me.lblAlertBeingDisp.Location = New System.Drawing.Point(8, 18)
        Me.lblAlertBeingDisp.Name = "lblAlertBeingDisp"
        Me.lblAlertBeingDisp.Size = New System.Drawing.Size(128, 15)
        Me.lblAlertBeingDisp.Text = "Alarm Being Displayed:"
        '
        'txtActiveAlarm
        '
        Me.txtActiveAlarm.Location = New System.Drawing.Point(160, 46)
        Me.txtActiveAlarm.Name = "txtActiveAlarm"
        Me.txtActiveAlarm.Size = New System.Drawing.Size(249, 20)
        '
        'txtAlarmDisplayed
        '
        Me.txtAlarmDisplayed.Location = New System.Drawing.Point(160, 15)
        Me.txtAlarmDisplayed.Name = "txtAlarmDisplayed"
        Me.txtAlarmDisplayed.Size = New System.Drawing.Size(249, 20)
        '
        'grpCtrlStatus
        '
        Me.grpCtrlStatus.Location = New System.Drawing.Point(2, 11)
        Me.grpCtrlStatus.Name = "grpCtrlStatus"
        Me.grpCtrlStatus.Size = New System.Drawing.Size(258, 425)
        Me.grpCtrlStatus.Text = "Status"
        Me.grpCtrlStatus.Controls.Add(Me.PanelControl9)
        '
        'PanelControl9
        '
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl9.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(254, 401)
        Me.PanelControl9.Controls.Add(Me.txtDemandInput)
        Me.PanelControl9.Controls.Add(Me.LabelControl4)
        Me.PanelControl9.Controls.Add(Me.LabelControl3)
        Me.PanelControl9.Controls.Add(Me.LabelControl2)
        Me.PanelControl9.Controls.Add(Me.LabelControl1)
        Me.PanelControl9.Controls.Add(Me.txtRelayStatus)
        Me.PanelControl9.Controls.Add(Me.txtCompressorONOFF)
        Me.PanelControl9.Controls.Add(Me.txtAlertStatus)
        Me.PanelControl9.Controls.Add(Me.txtLockOut)
        '
        'txtDemandInput
        '
        Me.txtDemandInput.Location = New System.Drawing.Point(151, 100)
        Me.txtDemandInput.Name = "txtDemandInput"
        Me.txtDemandInput.Size = New System.Drawing.Size(95, 20)
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(8, 73)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(72, 15)
        Me.LabelControl4.Text = "Relay Status:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 103)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(81, 15)
        Me.LabelControl3.Text = "Demand Input:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 43)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(138, 15)
        Me.LabelControl2.Text = "Compressor Alert Status:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(137, 15)
        Me.LabelControl1.Text = "Compressor Run Status:"
        '
        'txtRelayStatus
        '
        Me.txtRelayStatus.Location = New System.Drawing.Point(151, 70)
        Me.txtRelayStatus.Name = "txtRelayStatus"
        Me.txtRelayStatus.Size = New System.Drawing.Size(95, 20)
        '
        'txtCompressorONOFF
        '
        Me.txtCompressorONOFF.Location = New System.Drawing.Point(151, 10)
        Me.txtCompressorONOFF.Name = "txtCompressorONOFF"
        Me.txtCompressorONOFF.Size = New System.Drawing.Size(95, 20)
        '
        'txtAlertStatus
        '
        Me.txtAlertStatus.Location = New System.Drawing.Point(151, 40)
        Me.txtAlertStatus.Name = "txtAlertStatus"
        Me.txtAlertStatus.Size = New System.Drawing.Size(95, 20)
        '
        'txtLockOut
        '
        Me.txtLockOut.Location = New System.Drawing.Point(151, 130)
        Me.txtLockOut.Name = "txtLockOut"
        Me.txtLockOut.Size = New System.Drawing.Size(95, 20)
        '
        'XtratbConfig
        '
        Me.XtratbConfig.Name = "XtratbConfig"
        Me.XtratbConfig.Size = New System.Drawing.Size(795, 814)
        Me.XtratbConfig.Text = "Configuration"
        Me.XtratbConfig.Controls.Add(Me.pnlCtrlConfig)
        '
        'pnlCtrlConfig
        '
        Me.pnlCtrlConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlConfig.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlConfig.Name = "pnlCtrlConfig"
        Me.pnlCtrlConfig.Size = New System.Drawing.Size(795, 814)
        Me.pnlCtrlConfig.Controls.Add(Me.pnlConfig)
        Me.pnlCtrlConfig.Controls.Add(Me.chkEditValues)
        '
        'pnlConfig
        '
        Me.pnlConfig.Location = New System.Drawing.Point(2, 23)
        Me.pnlConfig.Name = "pnlConfig"
        Me.pnlConfig.Size = New System.Drawing.Size(779, 788)
        Me.pnlConfig.Controls.Add(Me.btnFactorySettings)
        Me.pnlConfig.Controls.Add(Me.grpUpdateConfigModule)
        Me.pnlConfig.Controls.Add(Me.GroupControl5)
        Me.pnlConfig.Controls.Add(Me.grpCtrlComAsset)
        Me.pnlConfig.Controls.Add(Me.btnWriteConfig)
        Me.pnlConfig.Controls.Add(Me.grpCtrlLockOut)
        '
        'btnFactorySettings
        '
        Me.btnFactorySettings.Location = New System.Drawing.Point(495, 659)
        Me.btnFactorySettings.Name = "btnFactorySettings"
        Me.btnFactorySettings.Size = New System.Drawing.Size(126, 28)
        Me.btnFactorySettings.Text = "Reset Factory Settings"
        '
        'grpUpdateConfigModule
        '
        Me.grpUpdateConfigModule.Location = New System.Drawing.Point(3, 693)
        Me.grpUpdateConfigModule.Name = "grpUpdateConfigModule"
        Me.grpUpdateConfigModule.Size = New System.Drawing.Size(768, 88)
        Me.grpUpdateConfigModule.Text = "Transient Commands"
        Me.grpUpdateConfigModule.Controls.Add(Me.PanelControl13)
        '
        'PanelControl13
        '
        Me.PanelControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl13.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(764, 64)
        Me.PanelControl13.Controls.Add(Me.btnWriteToModuleTrans)
        Me.PanelControl13.Controls.Add(Me.chkClearHistory)
        Me.PanelControl13.Controls.Add(Me.chkRemoteReset)
        Me.PanelControl13.Controls.Add(Me.chkBumpStart)
        Me.PanelControl13.Controls.Add(Me.chkSetBaudRate)
        Me.PanelControl13.Controls.Add(Me.rdoBaudRate)
        '
        'btnWriteToModuleTrans
        '
        Me.btnWriteToModuleTrans.Location = New System.Drawing.Point(617, 28)
        Me.btnWriteToModuleTrans.Name = "btnWriteToModuleTrans"
        Me.btnWriteToModuleTrans.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteToModuleTrans.Text = "Write To Module"
        '
        'chkClearHistory
        '
        Me.chkClearHistory.Location = New System.Drawing.Point(439, 9)
        Me.chkClearHistory.Name = "chkClearHistory"
        Me.chkClearHistory.Size = New System.Drawing.Size(113, 20)
        Me.chkClearHistory.Properties.Caption = "Clear History"
        '
        'chkRemoteReset
        '
        Me.chkRemoteReset.Location = New System.Drawing.Point(234, 9)
        Me.chkRemoteReset.Name = "chkRemoteReset"
        Me.chkRemoteReset.Size = New System.Drawing.Size(112, 20)
        Me.chkRemoteReset.Properties.Caption = "Remote Reset"
        '
        'chkBumpStart
        '
        Me.chkBumpStart.Location = New System.Drawing.Point(29, 9)
        Me.chkBumpStart.Name = "chkBumpStart"
        Me.chkBumpStart.Size = New System.Drawing.Size(100, 20)
        Me.chkBumpStart.Properties.Caption = "Bump Start"
        Me.chkBumpStart.Visible = False
        '
        'chkSetBaudRate
        '
        Me.chkSetBaudRate.Location = New System.Drawing.Point(29, 36)
        Me.chkSetBaudRate.Name = "chkSetBaudRate"
        Me.chkSetBaudRate.Size = New System.Drawing.Size(110, 20)
        Me.chkSetBaudRate.Properties.Caption = "Set Baud Rate"
        Me.chkSetBaudRate.Visible = False
        '
        'rdoBaudRate
        '
        Me.rdoBaudRate.Location = New System.Drawing.Point(234, 33)
        Me.rdoBaudRate.Name = "rdoBaudRate"
        Me.rdoBaudRate.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(19200, "19200"), New DevExpress.XtraEditors.Controls.RadioGroupItem(9600, "9600")})
        Me.rdoBaudRate.Size = New System.Drawing.Size(200, 24)
        Me.rdoBaudRate.Visible = False
        '
        'GroupControl5
        '
        Me.GroupControl5.Location = New System.Drawing.Point(409, 3)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(362, 647)
        Me.GroupControl5.Text = "Module Configuration"
        Me.GroupControl5.Controls.Add(Me.PanelControl7)
        '
        'PanelControl7
        '
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(358, 623)
        Me.PanelControl7.Controls.Add(Me.lblDLTTripPoint)
        Me.PanelControl7.Controls.Add(Me.LabelControl37)
        Me.PanelControl7.Controls.Add(Me.LabelControl5)
        Me.PanelControl7.Controls.Add(Me.txtShortCycling)
        Me.PanelControl7.Controls.Add(Me.lblOpenCircuitAlarmDelayTime)
        Me.PanelControl7.Controls.Add(Me.txtOpenCircuitAlarmDelayTime)
        Me.PanelControl7.Controls.Add(Me.lblLowVoltageTripSetPoint)
        Me.PanelControl7.Controls.Add(Me.txtLowVoltageTripSetPoint)
        Me.PanelControl7.Controls.Add(Me.txtDLTTripPoint)
        Me.PanelControl7.Controls.Add(Me.txtDLTSetPoint)
        Me.PanelControl7.Controls.Add(Me.txtDLTWaittime)
        Me.PanelControl7.Controls.Add(Me.lblShortCyclingCode3)
        '
        'lblDLTTripPoint
        '
        Me.lblDLTTripPoint.Location = New System.Drawing.Point(30, 133)
        Me.lblDLTTripPoint.Name = "lblDLTTripPoint"
        Me.lblDLTTripPoint.Size = New System.Drawing.Size(214, 33)
        Me.lblDLTTripPoint.Text = "Discharge Temperature Threshold: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(170 to 286 ° F)"
        '
        'LabelControl37
        '
        Me.LabelControl37.Location = New System.Drawing.Point(30, 101)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(214, 33)
        Me.LabelControl37.Text = "Short Cycling  (2 to 480 Compressor Starts per 24 hours)"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(8, 5)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(236, 33)
        Me.LabelControl5.Text = "Severe Alert OFF Time:  (10 to 40 Minutes)"
        '
        'txtShortCycling
        '
        Me.txtShortCycling.Location = New System.Drawing.Point(254, 108)
        Me.txtShortCycling.Name = "txtShortCycling"
        Me.txtShortCycling.Size = New System.Drawing.Size(88, 20)
        '
        'lblOpenCircuitAlarmDelayTime
        '
        Me.lblOpenCircuitAlarmDelayTime.Location = New System.Drawing.Point(40, 37)
        Me.lblOpenCircuitAlarmDelayTime.Name = "lblOpenCircuitAlarmDelayTime"
        Me.lblOpenCircuitAlarmDelayTime.Size = New System.Drawing.Size(204, 33)
        Me.lblOpenCircuitAlarmDelayTime.Text = "Open Circuit Warning Delay Time: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(180  to 360 Minutes)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtOpenCircuitAlarmDelayTime
        '
        Me.txtOpenCircuitAlarmDelayTime.Location = New System.Drawing.Point(254, 44)
        Me.txtOpenCircuitAlarmDelayTime.Name = "txtOpenCircuitAlarmDelayTime"
        Me.txtOpenCircuitAlarmDelayTime.Size = New System.Drawing.Size(88, 20)
        '
        'lblLowVoltageTripSetPoint
        '
        Me.lblLowVoltageTripSetPoint.Location = New System.Drawing.Point(90, 69)
        Me.lblLowVoltageTripSetPoint.Name = "lblLowVoltageTripSetPoint"
        Me.lblLowVoltageTripSetPoint.Size = New System.Drawing.Size(154, 33)
        Me.lblLowVoltageTripSetPoint.Text = "Low Voltage Trip Set Point (Automatically Set)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtLowVoltageTripSetPoint
        '
        Me.txtLowVoltageTripSetPoint.Location = New System.Drawing.Point(254, 76)
        Me.txtLowVoltageTripSetPoint.Name = "txtLowVoltageTripSetPoint"
        Me.txtLowVoltageTripSetPoint.Size = New System.Drawing.Size(88, 20)
        '
        'txtDLTTripPoint
        '
        Me.txtDLTTripPoint.Location = New System.Drawing.Point(254, 140)
        Me.txtDLTTripPoint.Name = "txtDLTTripPoint"
        Me.txtDLTTripPoint.Size = New System.Drawing.Size(88, 20)
        '
        'txtDLTSetPoint
        '
        Me.txtDLTSetPoint.Location = New System.Drawing.Point(254, 172)
        Me.txtDLTSetPoint.Name = "txtDLTSetPoint"
        Me.txtDLTSetPoint.Size = New System.Drawing.Size(88, 20)
        '
        'txtDLTWaittime
        '
        Me.txtDLTWaittime.Location = New System.Drawing.Point(254, 12)
        Me.txtDLTWaittime.Name = "txtDLTWaittime"
        Me.txtDLTWaittime.Size = New System.Drawing.Size(88, 20)
        '
        'lblShortCyclingCode3
        '
        Me.lblShortCyclingCode3.Location = New System.Drawing.Point(30, 165)
        Me.lblShortCyclingCode3.Name = "lblShortCyclingCode3"
        Me.lblShortCyclingCode3.Size = New System.Drawing.Size(214, 33)
        Me.lblShortCyclingCode3.Text = "Discharge Temperature Reset Threshold " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(185 to 275 ° F)"
        '
        'grpCtrlComAsset
        '
        Me.grpCtrlComAsset.Location = New System.Drawing.Point(4, 3)
        Me.grpCtrlComAsset.Name = "grpCtrlComAsset"
        Me.grpCtrlComAsset.Size = New System.Drawing.Size(394, 424)
        Me.grpCtrlComAsset.Text = "Asset  Information"
        Me.grpCtrlComAsset.Controls.Add(Me.PanelControl6)
        '
        'PanelControl6
        '
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl6.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(390, 400)
        Me.PanelControl6.Controls.Add(Me.lblModuleSerialNumber)
        Me.PanelControl6.Controls.Add(Me.txtFirmwareVer)
        Me.PanelControl6.Controls.Add(Me.LabelControl41)
        Me.PanelControl6.Controls.Add(Me.txtCommSettings)
        Me.PanelControl6.Controls.Add(Me.LabelControl43)
        Me.PanelControl6.Controls.Add(Me.btnWriteLockOutEnable)
        Me.PanelControl6.Controls.Add(Me.lblModulePartNo)
        Me.PanelControl6.Controls.Add(Me.LabelControl7)
        Me.PanelControl6.Controls.Add(Me.LabelControl6)
        Me.PanelControl6.Controls.Add(Me.txtCompressorSerialNumber)
        Me.PanelControl6.Controls.Add(Me.txtCompressorModelNo)
        Me.PanelControl6.Controls.Add(Me.txtModulePartNumber)
        Me.PanelControl6.Controls.Add(Me.txtModuleSerialNumber)
        '
        'lblModuleSerialNumber
        '
        Me.lblModuleSerialNumber.Location = New System.Drawing.Point(10, 110)
        Me.lblModuleSerialNumber.Name = "lblModuleSerialNumber"
        Me.lblModuleSerialNumber.Size = New System.Drawing.Size(126, 15)
        Me.lblModuleSerialNumber.Text = "Module Serial Number:"
        '
        'txtFirmwareVer
        '
        Me.txtFirmwareVer.Location = New System.Drawing.Point(205, 140)
        Me.txtFirmwareVer.Name = "txtFirmwareVer"
        Me.txtFirmwareVer.Size = New System.Drawing.Size(167, 20)
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(10, 142)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(100, 15)
        Me.LabelControl41.Text = "Firmware Version:"
        '
        'txtCommSettings
        '
        Me.txtCommSettings.Location = New System.Drawing.Point(11, 195)
        Me.txtCommSettings.Name = "txtCommSettings"
        Me.txtCommSettings.Size = New System.Drawing.Size(361, 20)
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(10, 174)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(139, 15)
        Me.LabelControl43.Text = "Communication Settings:"
        '
        'btnWriteLockOutEnable
        '
        Me.btnWriteLockOutEnable.Location = New System.Drawing.Point(246, 231)
        Me.btnWriteLockOutEnable.Name = "btnWriteLockOutEnable"
        Me.btnWriteLockOutEnable.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteLockOutEnable.Text = "Write To Module"
        '
        'lblModulePartNo
        '
        Me.lblModulePartNo.Location = New System.Drawing.Point(11, 78)
        Me.lblModulePartNo.Name = "lblModulePartNo"
        Me.lblModulePartNo.Size = New System.Drawing.Size(116, 15)
        Me.lblModulePartNo.Text = "Module Part Number:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(11, 46)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(156, 15)
        Me.LabelControl7.Text = "Compressor Serial Number:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(10, 14)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(157, 15)
        Me.LabelControl6.Text = "Compressor Model Number:"
        '
        'txtCompressorSerialNumber
        '
        Me.txtCompressorSerialNumber.Location = New System.Drawing.Point(205, 44)
        Me.txtCompressorSerialNumber.Name = "txtCompressorSerialNumber"
        Me.txtCompressorSerialNumber.Size = New System.Drawing.Size(166, 20)
        '
        'txtCompressorModelNo
        '
        Me.txtCompressorModelNo.Location = New System.Drawing.Point(205, 12)
        Me.txtCompressorModelNo.Name = "txtCompressorModelNo"
        Me.txtCompressorModelNo.Size = New System.Drawing.Size(166, 20)
        '
        'txtModulePartNumber
        '
        Me.txtModulePartNumber.Location = New System.Drawing.Point(205, 76)
        Me.txtModulePartNumber.Name = "txtModulePartNumber"
        Me.txtModulePartNumber.Size = New System.Drawing.Size(166, 20)
        '
        'txtModuleSerialNumber
        '
        Me.txtModuleSerialNumber.Location = New System.Drawing.Point(206, 108)
        Me.txtModuleSerialNumber.Name = "txtModuleSerialNumber"
        Me.txtModuleSerialNumber.Size = New System.Drawing.Size(166, 20)
        '
        'btnWriteConfig
        '
        Me.btnWriteConfig.Location = New System.Drawing.Point(627, 659)
        Me.btnWriteConfig.Name = "btnWriteConfig"
        Me.btnWriteConfig.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteConfig.Text = "Write To Module"
        '
        'grpCtrlLockOut
        '
        Me.grpCtrlLockOut.Location = New System.Drawing.Point(4, 433)
        Me.grpCtrlLockOut.Name = "grpCtrlLockOut"
        Me.grpCtrlLockOut.Size = New System.Drawing.Size(395, 215)
        Me.grpCtrlLockOut.Text = "Lockout Configuration"
        Me.grpCtrlLockOut.Controls.Add(Me.PanelControl8)
        '
        'PanelControl8
        '
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl8.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(391, 191)
        Me.PanelControl8.Controls.Add(Me.LabelControl11)
        Me.PanelControl8.Controls.Add(Me.LabelControl10)
        Me.PanelControl8.Controls.Add(Me.lblReversePhase)
        Me.PanelControl8.Controls.Add(Me.lblLockOutonLockRotor)
        Me.PanelControl8.Controls.Add(Me.lblMissingPhase)
        Me.PanelControl8.Controls.Add(Me.lblLockedRotorRange)
        Me.PanelControl8.Controls.Add(Me.lblMissingPhaseRange)
        Me.PanelControl8.Controls.Add(Me.lblHighDischargeTemperatureRange)
        Me.PanelControl8.Controls.Add(Me.lblHighDischargeLineTemperature)
        Me.PanelControl8.Controls.Add(Me.chkReversePhase)
        Me.PanelControl8.Controls.Add(Me.chkLockOutonLockRotor)
        Me.PanelControl8.Controls.Add(Me.chkMissingPhase)
        Me.PanelControl8.Controls.Add(Me.txtReversePhase)
        Me.PanelControl8.Controls.Add(Me.txtMissingPhase)
        Me.PanelControl8.Controls.Add(Me.txtHighDischargeLineTemperature)
        Me.PanelControl8.Controls.Add(Me.chkHighDischargeLineTemperature)
        Me.PanelControl8.Controls.Add(Me.txtLockOutonLockRotor)
        Me.PanelControl8.Controls.Add(Me.lblReversePhaseRange)
        Me.PanelControl8.Controls.Add(Me.lblSystemTrip)
        Me.PanelControl8.Controls.Add(Me.chkSystemTrp)
        Me.PanelControl8.Controls.Add(Me.txtSystemTrip)
        Me.PanelControl8.Controls.Add(Me.lblSystemTripRange)
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(224, 11)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(157, 15)
        Me.LabelControl11.Text = "Number of Events to Lockout"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(169, 11)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(39, 15)
        Me.LabelControl10.Text = "Enable"
        '
        'lblReversePhase
        '
        Me.lblReversePhase.Location = New System.Drawing.Point(7, 131)
        Me.lblReversePhase.Name = "lblReversePhase"
        Me.lblReversePhase.Size = New System.Drawing.Size(88, 15)
        Me.lblReversePhase.Text = "Reverse Phase:"
        '
        'lblLockOutonLockRotor
        '
        Me.lblLockOutonLockRotor.Location = New System.Drawing.Point(7, 101)
        Me.lblLockOutonLockRotor.Name = "lblLockOutonLockRotor"
        Me.lblLockOutonLockRotor.Size = New System.Drawing.Size(76, 15)
        Me.lblLockOutonLockRotor.Text = "Locked Rotor: "
        '
        'lblMissingPhase
        '
        Me.lblMissingPhase.Location = New System.Drawing.Point(7, 71)
        Me.lblMissingPhase.Name = "lblMissingPhase"
        Me.lblMissingPhase.Size = New System.Drawing.Size(85, 15)
        Me.lblMissingPhase.Text = "Missing Phase:"
        '
        'lblLockedRotorRange
        '
        Me.lblLockedRotorRange.Location = New System.Drawing.Point(334, 102)
        Me.lblLockedRotorRange.Name = "lblLockedRotorRange"
        Me.lblLockedRotorRange.Size = New System.Drawing.Size(48, 15)
        Me.lblLockedRotorRange.Text = " (2 to 10)"
        '
        'lblMissingPhaseRange
        '
        Me.lblMissingPhaseRange.Location = New System.Drawing.Point(334, 71)
        Me.lblMissingPhaseRange.Name = "lblMissingPhaseRange"
        Me.lblMissingPhaseRange.Size = New System.Drawing.Size(48, 15)
        Me.lblMissingPhaseRange.Text = " (1 to 10)"
        '
        'lblHighDischargeTemperatureRange
        '
        Me.lblHighDischargeTemperatureRange.Location = New System.Drawing.Point(334, 42)
        Me.lblHighDischargeTemperatureRange.Name = "lblHighDischargeTemperatureRange"
        Me.lblHighDischargeTemperatureRange.Size = New System.Drawing.Size(41, 15)
        Me.lblHighDischargeTemperatureRange.Text = " (2 to 6)"
        '
        'lblHighDischargeLineTemperature
        '
        Me.lblHighDischargeLineTemperature.Location = New System.Drawing.Point(6, 41)
        Me.lblHighDischargeLineTemperature.Name = "lblHighDischargeLineTemperature"
        Me.lblHighDischargeLineTemperature.Size = New System.Drawing.Size(166, 15)
        Me.lblHighDischargeLineTemperature.Text = " High Discharge Temperature: "
        '
        'chkReversePhase
        '
        Me.chkReversePhase.Location = New System.Drawing.Point(175, 130)
        Me.chkReversePhase.Name = "chkReversePhase"
        Me.chkReversePhase.Size = New System.Drawing.Size(19, 19)
        Me.chkReversePhase.Properties.Caption = ""
        '
        'chkLockOutonLockRotor
        '
        Me.chkLockOutonLockRotor.Location = New System.Drawing.Point(175, 100)
        Me.chkLockOutonLockRotor.Name = "chkLockOutonLockRotor"
        Me.chkLockOutonLockRotor.Size = New System.Drawing.Size(19, 19)
        Me.chkLockOutonLockRotor.Properties.Caption = ""
        '
        'chkMissingPhase
        '
        Me.chkMissingPhase.Location = New System.Drawing.Point(175, 70)
        Me.chkMissingPhase.Name = "chkMissingPhase"
        Me.chkMissingPhase.Size = New System.Drawing.Size(19, 19)
        Me.chkMissingPhase.Properties.Caption = ""
        '
        'txtReversePhase
        '
        Me.txtReversePhase.Location = New System.Drawing.Point(226, 129)
        Me.txtReversePhase.Name = "txtReversePhase"
        Me.txtReversePhase.Size = New System.Drawing.Size(102, 20)
        '
        'txtMissingPhase
        '
        Me.txtMissingPhase.Location = New System.Drawing.Point(226, 69)
        Me.txtMissingPhase.Name = "txtMissingPhase"
        Me.txtMissingPhase.Size = New System.Drawing.Size(102, 20)
        '
        'txtHighDischargeLineTemperature
        '
        Me.txtHighDischargeLineTemperature.Location = New System.Drawing.Point(226, 39)
        Me.txtHighDischargeLineTemperature.Name = "txtHighDischargeLineTemperature"
        Me.txtHighDischargeLineTemperature.Size = New System.Drawing.Size(102, 20)
        '
        'chkHighDischargeLineTemperature
        '
        Me.chkHighDischargeLineTemperature.Location = New System.Drawing.Point(175, 40)
        Me.chkHighDischargeLineTemperature.Name = "chkHighDischargeLineTemperature"
        Me.chkHighDischargeLineTemperature.Size = New System.Drawing.Size(19, 19)
        Me.chkHighDischargeLineTemperature.Properties.Caption = ""
        '
        'txtLockOutonLockRotor
        '
        Me.txtLockOutonLockRotor.Location = New System.Drawing.Point(226, 99)
        Me.txtLockOutonLockRotor.Name = "txtLockOutonLockRotor"
        Me.txtLockOutonLockRotor.Size = New System.Drawing.Size(102, 20)
        '
        'lblReversePhaseRange
        '
        Me.lblReversePhaseRange.Location = New System.Drawing.Point(334, 132)
        Me.lblReversePhaseRange.Name = "lblReversePhaseRange"
        Me.lblReversePhaseRange.Size = New System.Drawing.Size(48, 15)
        Me.lblReversePhaseRange.Text = " (1)"
        '
        'lblSystemTrip
        '
        Me.lblSystemTrip.Location = New System.Drawing.Point(7, 161)
        Me.lblSystemTrip.Name = "lblSystemTrip"
        Me.lblSystemTrip.Size = New System.Drawing.Size(80, 15)
        Me.lblSystemTrip.Text = "System Trip:"
        Me.lblSystemTrip.Visible = False
        '
        'chkSystemTrp
        '
        Me.chkSystemTrp.Location = New System.Drawing.Point(175, 160)
        Me.chkSystemTrp.Name = "chkSystemTrp"
        Me.chkSystemTrp.Size = New System.Drawing.Size(19, 19)
        Me.chkSystemTrp.Properties.Caption = ""
        Me.chkSystemTrp.Visible = False
        '
        'txtSystemTrip
        '
        Me.txtSystemTrip.Location = New System.Drawing.Point(226, 159)
        Me.txtSystemTrip.Name = "txtSystemTrip"
        Me.txtSystemTrip.Size = New System.Drawing.Size(102, 20)
        Me.txtSystemTrip.Visible = False
        '
        'lblSystemTripRange
        '
        Me.lblSystemTripRange.Location = New System.Drawing.Point(334, 162)
        Me.lblSystemTripRange.Name = "lblSystemTripRange"
        Me.lblSystemTripRange.Size = New System.Drawing.Size(48, 15)
        Me.lblSystemTripRange.Text = ""
        Me.lblSystemTripRange.Visible = False
        '
        'chkEditValues
        '
        Me.chkEditValues.Location = New System.Drawing.Point(11, 3)
        Me.chkEditValues.Name = "chkEditValues"
        Me.chkEditValues.Size = New System.Drawing.Size(195, 22)
        Me.chkEditValues.Properties.Caption = "Edit Configuration Data"
        '
        'XtratbDevice
        '
        Me.XtratbDevice.Name = "XtratbDevice"
        Me.XtratbDevice.Size = New System.Drawing.Size(795, 814)
        Me.XtratbDevice.Text = "Device Info"
        Me.XtratbDevice.Controls.Add(Me.pnlCtrlDeviceInfo)
        '
        'pnlCtrlDeviceInfo
        '
        Me.pnlCtrlDeviceInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlDeviceInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlDeviceInfo.Name = "pnlCtrlDeviceInfo"
        Me.pnlCtrlDeviceInfo.Size = New System.Drawing.Size(795, 814)
        Me.pnlCtrlDeviceInfo.Controls.Add(Me.grpCtrlDeviceInfo)
        '
        'grpCtrlDeviceInfo
        '
        Me.grpCtrlDeviceInfo.Location = New System.Drawing.Point(170, 127)
        Me.grpCtrlDeviceInfo.Name = "grpCtrlDeviceInfo"
        Me.grpCtrlDeviceInfo.Size = New System.Drawing.Size(378, 116)
        Me.grpCtrlDeviceInfo.Text = "Device Information"
        Me.grpCtrlDeviceInfo.Controls.Add(Me.PanelControl5)
        '
        'PanelControl5
        '
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(374, 160)
        Me.PanelControl5.Controls.Add(Me.txtProductCode)
        Me.PanelControl5.Controls.Add(Me.LabelControl13)
        Me.PanelControl5.Controls.Add(Me.txtProductName)
        Me.PanelControl5.Controls.Add(Me.LabelControl12)
        '
        'txtProductCode
        '
        Me.txtProductCode.Location = New System.Drawing.Point(140, 52)
        Me.txtProductCode.Name = "txtProductCode"
        Me.txtProductCode.Size = New System.Drawing.Size(229, 20)
        Me.txtProductCode.Text = ""
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(17, 56)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(78, 15)
        Me.LabelControl13.Text = "Product Code:"
        '
        'txtProductName
        '
        Me.txtProductName.Location = New System.Drawing.Point(140, 18)
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(229, 20)
        Me.txtProductName.Text = ""
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(17, 22)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(82, 15)
        Me.LabelControl12.Text = "Product Name:"
        '
        'XtratbHistory
        '
        Me.XtratbHistory.Name = "XtratbHistory"
        Me.XtratbHistory.Size = New System.Drawing.Size(795, 814)
        Me.XtratbHistory.Text = "Device History"
        Me.XtratbHistory.Controls.Add(Me.pnlCtrlCompHistory)
        '
        'pnlCtrlCompHistory
        '
        Me.pnlCtrlCompHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlCompHistory.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlCompHistory.Name = "pnlCtrlCompHistory"
        Me.pnlCtrlCompHistory.Size = New System.Drawing.Size(795, 814)
        Me.pnlCtrlCompHistory.Controls.Add(Me.btnSaveHistory)
        Me.pnlCtrlCompHistory.Controls.Add(Me.grpAlarmHistory)
        Me.pnlCtrlCompHistory.Controls.Add(Me.GroupControl9)
        Me.pnlCtrlCompHistory.Controls.Add(Me.grpCompressorHistory)
        '
        'btnSaveHistory
        '
        Me.btnSaveHistory.Location = New System.Drawing.Point(690, 168)
        Me.btnSaveHistory.Name = "btnSaveHistory"
        Me.btnSaveHistory.Size = New System.Drawing.Size(100, 29)
        Me.btnSaveHistory.Text = "Save History"
        '
        'grpAlarmHistory
        '
        Me.grpAlarmHistory.Location = New System.Drawing.Point(8, 358)
        Me.grpAlarmHistory.Name = "grpAlarmHistory"
        Me.grpAlarmHistory.Size = New System.Drawing.Size(784, 200)
        Me.grpAlarmHistory.Text = "Alarm History"
        Me.grpAlarmHistory.Controls.Add(Me.FpAlarmHis)
        '
        'FpAlarmHis
        '
        Me.FpAlarmHis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpAlarmHis.Location = New System.Drawing.Point(2, 22)
        Me.FpAlarmHis.Name = "FpAlarmHis"
        Me.FpAlarmHis.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpAlarmHis_Sheet1})
        Me.FpAlarmHis.Size = New System.Drawing.Size(780, 176)
        '
        'GroupControl9
        '
        Me.GroupControl9.Location = New System.Drawing.Point(10, 104)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(423, 249)
        Me.GroupControl9.Text = "10 Most Recent Alarms"
        Me.GroupControl9.Controls.Add(Me.FpRecentAlarms)
        '
        'FpRecentAlarms
        '
        Me.FpRecentAlarms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpRecentAlarms.Location = New System.Drawing.Point(2, 22)
        Me.FpRecentAlarms.Name = "FpRecentAlarms"
        Me.FpRecentAlarms.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpRecentAlarms_Sheet1})
        Me.FpRecentAlarms.Size = New System.Drawing.Size(419, 225)
        '
        'grpCompressorHistory
        '
        Me.grpCompressorHistory.Location = New System.Drawing.Point(8, 10)
        Me.grpCompressorHistory.Name = "grpCompressorHistory"
        Me.grpCompressorHistory.Size = New System.Drawing.Size(784, 88)
        Me.grpCompressorHistory.Text = "Compressor History"
        Me.grpCompressorHistory.Controls.Add(Me.FpCompHis)
        '
        'FpCompHis
        '
        Me.FpCompHis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpCompHis.Location = New System.Drawing.Point(2, 22)
        Me.FpCompHis.Name = "FpCompHis"
        Me.FpCompHis.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpCompHis_Sheet1})
        Me.FpCompHis.Size = New System.Drawing.Size(780, 64)
        '
        'XtraTbAlaramHis
        '
        Me.XtraTbAlaramHis.Name = "XtraTbAlaramHis"
        Me.XtraTbAlaramHis.PageVisible = False
        Me.XtraTbAlaramHis.Size = New System.Drawing.Size(795, 814)
        Me.XtraTbAlaramHis.Text = "Alarm History"
        Me.XtraTbAlaramHis.Controls.Add(Me.pnlCtrlAlarmHistory)
        '
        'pnlCtrlAlarmHistory
        '
        Me.pnlCtrlAlarmHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlAlarmHistory.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlAlarmHistory.Name = "pnlCtrlAlarmHistory"
        Me.pnlCtrlAlarmHistory.Size = New System.Drawing.Size(795, 814)
        Me.pnlCtrlAlarmHistory.Controls.Add(Me.pnlAlarmHistory)
        '
        'pnlAlarmHistory
        '
        Me.pnlAlarmHistory.Location = New System.Drawing.Point(16, 60)
        Me.pnlAlarmHistory.Name = "pnlAlarmHistory"
        Me.pnlAlarmHistory.Size = New System.Drawing.Size(702, 381)
        Me.pnlAlarmHistory.Controls.Add(Me.GroupControl8)
        '
        'GroupControl8
        '
        Me.GroupControl8.Location = New System.Drawing.Point(4, 4)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(695, 373)
        Me.GroupControl8.Text = "Alarm History"
        Me.GroupControl8.Controls.Add(Me.dgvHis_old)
        '
        'dgvHis_old
        '
        Me.dgvHis_old.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHis_old.Location = New System.Drawing.Point(2, 21)
        Me.dgvHis_old.Name = "dgvHis_old"
        Me.dgvHis_old.Size = New System.Drawing.Size(691, 350)
        Me.dgvHis_old.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        '
        'XtratbDataLog
        '
        Me.XtratbDataLog.Name = "XtratbDataLog"
        Me.XtratbDataLog.Size = New System.Drawing.Size(795, 814)
        Me.XtratbDataLog.Text = "Data Logging"
        Me.XtratbDataLog.Controls.Add(Me.pnlCtrlDataLog)
        '
        'pnlCtrlDataLog
        '
        Me.pnlCtrlDataLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlDataLog.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlDataLog.Name = "pnlCtrlDataLog"
        Me.pnlCtrlDataLog.Size = New System.Drawing.Size(795, 814)
        Me.pnlCtrlDataLog.Controls.Add(Me.pnlLoggingData)
        Me.pnlCtrlDataLog.Controls.Add(Me.GroupControl12)
        '
        'pnlLoggingData
        '
        Me.pnlLoggingData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoggingData.Location = New System.Drawing.Point(0, 156)
        Me.pnlLoggingData.Name = "pnlLoggingData"
        Me.pnlLoggingData.Size = New System.Drawing.Size(795, 650)
        Me.pnlLoggingData.Visible = False
        Me.pnlLoggingData.Controls.Add(Me.FpDataLogging)
        '
        'FpDataLogging
        '
        Me.FpDataLogging.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpDataLogging.Location = New System.Drawing.Point(2, 2)
        Me.FpDataLogging.Name = "FpDataLogging"
        Me.FpDataLogging.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpDataLogging_Sheet1})
        Me.FpDataLogging.Size = New System.Drawing.Size(791, 646)
        '
        'GroupControl12
        '
        Me.GroupControl12.Location = New System.Drawing.Point(2, 11)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(791, 139)
        Me.GroupControl12.Text = "Data Logging"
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
        '
        'cmbAutoSaveInterval
        '
        Me.cmbAutoSaveInterval.Location = New System.Drawing.Point(266, 109)
        Me.cmbAutoSaveInterval.Name = "cmbAutoSaveInterval"
        Me.cmbAutoSaveInterval.Properties.Items.AddRange(New Object() {"1 Hour", "2 Hours", "3 Hours", "6 Hours", "9 Hours", "12 Hours", "15 Hours", "24 Hours"})
        Me.cmbAutoSaveInterval.Size = New System.Drawing.Size(87, 20)
        Me.cmbAutoSaveInterval.Visible = False
        '
        'lblAutoSave
        '
        Me.lblAutoSave.Location = New System.Drawing.Point(154, 111)
        Me.lblAutoSave.Name = "lblAutoSave"
        Me.lblAutoSave.Size = New System.Drawing.Size(109, 15)
        Me.lblAutoSave.Text = "Auto Save Interval: "
        Me.lblAutoSave.Visible = False
        '
        'chkAutoSave
        '
        Me.chkAutoSave.Location = New System.Drawing.Point(37, 108)
        Me.chkAutoSave.Name = "chkAutoSave"
        Me.chkAutoSave.Size = New System.Drawing.Size(91, 20)
        Me.chkAutoSave.Properties.Caption = "Auto Save"
        Me.chkAutoSave.Visible = False
        '
        'rbtnLoggingType
        '
        Me.rbtnLoggingType.Location = New System.Drawing.Point(35, 46)
        Me.rbtnLoggingType.Name = "rbtnLoggingType"
        Me.rbtnLoggingType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Auto Logging"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Manual Logging")})
        Me.rbtnLoggingType.Size = New System.Drawing.Size(247, 21)
        '
        'cboDataLogTimeInterval
        '
        Me.cboDataLogTimeInterval.Location = New System.Drawing.Point(516, 50)
        Me.cboDataLogTimeInterval.Name = "cboDataLogTimeInterval"
        Me.cboDataLogTimeInterval.Properties.Items.AddRange(New Object() {"2 seconds", "5 seconds", "10 seconds", "20 seconds", "30 seconds", "40 seconds", "50 seconds", "1 minute", "5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes", "30 minutes", "35 minutes", "40 minutes", "45 minutes", "50 minutes", "55 minutes", "60 minutes"})
        Me.cboDataLogTimeInterval.Size = New System.Drawing.Size(87, 20)
        Me.cboDataLogTimeInterval.Visible = False
        '
        'lblDatalogTimeInterval
        '
        Me.lblDatalogTimeInterval.Location = New System.Drawing.Point(352, 52)
        Me.lblDatalogTimeInterval.Name = "lblDatalogTimeInterval"
        Me.lblDatalogTimeInterval.Size = New System.Drawing.Size(160, 15)
        Me.lblDatalogTimeInterval.Text = "Set time interval to log data: "
        Me.lblDatalogTimeInterval.Visible = False
        '
        'btnSavetoExcel
        '
        Me.btnSavetoExcel.Location = New System.Drawing.Point(615, 75)
        Me.btnSavetoExcel.Name = "btnSavetoExcel"
        Me.btnSavetoExcel.Size = New System.Drawing.Size(90, 28)
        Me.btnSavetoExcel.Text = "Save"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(39, 82)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(28, 15)
        Me.LabelControl16.Text = "Path:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(512, 75)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 28)
        Me.btnBrowse.Text = "Browse"
        '
        'txtCurrentPath
        '
        Me.txtCurrentPath.Location = New System.Drawing.Point(81, 80)
        Me.txtCurrentPath.Name = "txtCurrentPath"
        Me.txtCurrentPath.Size = New System.Drawing.Size(407, 20)
        '
        'chkLoggingEnable
        '
        Me.chkLoggingEnable.Location = New System.Drawing.Point(37, 24)
        Me.chkLoggingEnable.Name = "chkLoggingEnable"
        Me.chkLoggingEnable.Size = New System.Drawing.Size(65, 20)
        Me.chkLoggingEnable.Properties.Caption = "Enable"
        '
        'XtratbDiagnosis
        '
        Me.XtratbDiagnosis.Name = "XtratbDiagnosis"
        Me.XtratbDiagnosis.Size = New System.Drawing.Size(795, 814)
        Me.XtratbDiagnosis.Text = "Diagnosis"
        Me.XtratbDiagnosis.Controls.Add(Me.pnlCtrlDebugInfo)
        '
        'pnlCtrlDebugInfo
        '
        Me.pnlCtrlDebugInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlDebugInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlDebugInfo.Name = "pnlCtrlDebugInfo"
        Me.pnlCtrlDebugInfo.Size = New System.Drawing.Size(795, 814)
        Me.pnlCtrlDebugInfo.Controls.Add(Me.pnlDebugInfo)
        '
        'pnlDebugInfo
        '
        Me.pnlDebugInfo.Location = New System.Drawing.Point(4, 7)
        Me.pnlDebugInfo.Name = "pnlDebugInfo"
        Me.pnlDebugInfo.Size = New System.Drawing.Size(650, 470)
        Me.pnlDebugInfo.Controls.Add(Me.grpDignosisOptions)
        Me.pnlDebugInfo.Controls.Add(Me.grpCmpAssetInfo)
        '
        'grpDignosisOptions
        '
        Me.grpDignosisOptions.Location = New System.Drawing.Point(5, 6)
        Me.grpDignosisOptions.Name = "grpDignosisOptions"
        Me.grpDignosisOptions.Size = New System.Drawing.Size(632, 147)
        Me.grpDignosisOptions.Text = "Diagnosis Options"
        Me.grpDignosisOptions.Controls.Add(Me.PanelControl4)
        '
        'PanelControl4
        '
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(2, 21)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(628, 124)
        Me.PanelControl4.Controls.Add(Me.btnSetDiagnosisInput)
        Me.PanelControl4.Controls.Add(Me.chkClearEPROM)
        Me.PanelControl4.Controls.Add(Me.pnlValve)
        Me.PanelControl4.Controls.Add(Me.chkValvePosition)
        Me.PanelControl4.Controls.Add(Me.pnlRelay)
        Me.PanelControl4.Controls.Add(Me.pnlLED)
        Me.PanelControl4.Controls.Add(Me.chkWatchDog)
        Me.PanelControl4.Controls.Add(Me.chkEnableRelay)
        Me.PanelControl4.Controls.Add(Me.chkLED)
        '
        'btnSetDiagnosisInput
        '
        Me.btnSetDiagnosisInput.Location = New System.Drawing.Point(540, 92)
        Me.btnSetDiagnosisInput.Name = "btnSetDiagnosisInput"
        Me.btnSetDiagnosisInput.Size = New System.Drawing.Size(60, 27)
        Me.btnSetDiagnosisInput.Text = "&Set"
        '
        'chkClearEPROM
        '
        Me.chkClearEPROM.Location = New System.Drawing.Point(157, 66)
        Me.chkClearEPROM.Name = "chkClearEPROM"
        Me.chkClearEPROM.Size = New System.Drawing.Size(105, 20)
        Me.chkClearEPROM.Properties.Caption = "Clear EPROM"
        '
        'pnlValve
        '
        Me.pnlValve.Location = New System.Drawing.Point(165, 116)
        Me.pnlValve.Name = "pnlValve"
        Me.pnlValve.Size = New System.Drawing.Size(189, 25)
        Me.pnlValve.Visible = False
        Me.pnlValve.Controls.Add(Me.txtStepperPosition)
        Me.pnlValve.Controls.Add(Me.lblStepperPos)
        '
        'txtStepperPosition
        '
        Me.txtStepperPosition.Location = New System.Drawing.Point(117, 3)
        Me.txtStepperPosition.Name = "txtStepperPosition"
        Me.txtStepperPosition.Size = New System.Drawing.Size(69, 20)
        '
        'lblStepperPos
        '
        Me.lblStepperPos.Location = New System.Drawing.Point(3, 5)
        Me.lblStepperPos.Name = "lblStepperPos"
        Me.lblStepperPos.Size = New System.Drawing.Size(94, 15)
        Me.lblStepperPos.Text = "Stepper Position:"
        '
        'chkValvePosition
        '
        Me.chkValvePosition.Location = New System.Drawing.Point(15, 118)
        Me.chkValvePosition.Name = "chkValvePosition"
        Me.chkValvePosition.Size = New System.Drawing.Size(143, 20)
        Me.chkValvePosition.Properties.Caption = "Enable Valve Position"
        Me.chkValvePosition.Visible = False
        '
        'pnlRelay
        '
        Me.pnlRelay.Location = New System.Drawing.Point(152, 33)
        Me.pnlRelay.Name = "pnlRelay"
        Me.pnlRelay.Size = New System.Drawing.Size(89, 25)
        Me.pnlRelay.Visible = False
        Me.pnlRelay.Controls.Add(Me.chkEnergized)
        '
        'chkEnergized
        '
        Me.chkEnergized.Location = New System.Drawing.Point(5, 2)
        Me.chkEnergized.Name = "chkEnergized"
        Me.chkEnergized.Size = New System.Drawing.Size(70, 20)
        Me.chkEnergized.Properties.Caption = "Energized"
        '
        'pnlLED
        '
        Me.pnlLED.Location = New System.Drawing.Point(152, 7)
        Me.pnlLED.Name = "pnlLED"
        Me.pnlLED.Size = New System.Drawing.Size(448, 23)
        Me.pnlLED.Visible = False
        Me.pnlLED.Controls.Add(Me.chkBlue)
        Me.pnlLED.Controls.Add(Me.chkAmber)
        Me.pnlLED.Controls.Add(Me.chkGreen)
        Me.pnlLED.Controls.Add(Me.chkRED)
        '
        'chkBlue
        '
        Me.chkBlue.Location = New System.Drawing.Point(247, 2)
        Me.chkBlue.Name = "chkBlue"
        Me.chkBlue.Size = New System.Drawing.Size(70, 20)
        Me.chkBlue.Properties.Caption = "Blue"
        '
        'chkAmber
        '
        Me.chkAmber.Location = New System.Drawing.Point(368, 2)
        Me.chkAmber.Name = "chkAmber"
        Me.chkAmber.Size = New System.Drawing.Size(70, 20)
        Me.chkAmber.Properties.Caption = "Amber"
        '
        'chkGreen
        '
        Me.chkGreen.Location = New System.Drawing.Point(126, 2)
        Me.chkGreen.Name = "chkGreen"
        Me.chkGreen.Size = New System.Drawing.Size(70, 20)
        Me.chkGreen.Properties.Caption = "Green"
        '
        'chkRED
        '
        Me.chkRED.Location = New System.Drawing.Point(5, 2)
        Me.chkRED.Name = "chkRED"
        Me.chkRED.Size = New System.Drawing.Size(70, 20)
        Me.chkRED.Properties.Caption = "Red"
        '
        'chkWatchDog
        '
        Me.chkWatchDog.Location = New System.Drawing.Point(12, 66)
        Me.chkWatchDog.Name = "chkWatchDog"
        Me.chkWatchDog.Size = New System.Drawing.Size(137, 20)
        Me.chkWatchDog.Properties.Caption = "Enable WatchDog"
        '
        'chkEnableRelay
        '
        Me.chkEnableRelay.Location = New System.Drawing.Point(12, 38)
        Me.chkEnableRelay.Name = "chkEnableRelay"
        Me.chkEnableRelay.Size = New System.Drawing.Size(110, 20)
        Me.chkEnableRelay.Properties.Caption = "Enable Relay"
        '
        'chkLED
        '
        Me.chkLED.Location = New System.Drawing.Point(12, 10)
        Me.chkLED.Name = "chkLED"
        Me.chkLED.Size = New System.Drawing.Size(126, 20)
        Me.chkLED.Properties.Caption = "Enable LED State"
        '
        'grpCmpAssetInfo
        '
        Me.grpCmpAssetInfo.Location = New System.Drawing.Point(5, 159)
        Me.grpCmpAssetInfo.Name = "grpCmpAssetInfo"
        Me.grpCmpAssetInfo.Size = New System.Drawing.Size(632, 305)
        Me.grpCmpAssetInfo.Text = "Compressor Asset Information"
        Me.grpCmpAssetInfo.Controls.Add(Me.PanelControl3)
        '
        'PanelControl3
        '
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(2, 21)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(628, 282)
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
        Me.PanelControl3.Controls.Add(Me.txtLineFreqDiag)
        Me.PanelControl3.Controls.Add(Me.txtCRCErrors)
        Me.PanelControl3.Controls.Add(Me.txtDLTRawReading)
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(318, 224)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(138, 15)
        Me.LabelControl34.Text = "Comm Board Dip Switch:"
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(318, 198)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(130, 15)
        Me.LabelControl33.Text = "Logic Board Dip Switch:"
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(318, 172)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(91, 15)
        Me.LabelControl32.Text = "Unknown Reset:"
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(318, 146)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(153, 15)
        Me.LabelControl31.Text = "Number of Over-Run Errors:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(318, 120)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(147, 15)
        Me.LabelControl30.Text = "Number of Framing Errors:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(318, 94)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(128, 15)
        Me.LabelControl29.Text = "Number of CRC Errors:"
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(318, 68)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(128, 15)
        Me.LabelControl28.Text = "Stack Underflow Reset:"
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(318, 42)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(119, 15)
        Me.LabelControl27.Text = "Stack Overflow Reset:"
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(9, 250)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(36, 15)
        Me.LabelControl26.Text = "Spare:"
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(318, 15)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(131, 15)
        Me.LabelControl25.Text = "WDT Reset Information:"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(9, 224)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(51, 15)
        Me.LabelControl24.Text = "RI Reset:"
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(9, 198)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(65, 15)
        Me.LabelControl23.Text = "BOR Reset:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(9, 172)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(73, 15)
        Me.LabelControl22.Text = "MCLR Reset:"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(9, 146)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(70, 15)
        Me.LabelControl21.Text = "CT3 Current:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(9, 120)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(70, 15)
        Me.LabelControl20.Text = "CT1 Current:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(9, 94)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(71, 15)
        Me.LabelControl19.Text = "Pilot Voltage:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(9, 68)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(87, 15)
        Me.LabelControl18.Text = "Line Frequency:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(9, 16)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(104, 15)
        Me.LabelControl17.Text = "DLT Raw Reading:"
        '
        'txtStackUnderFlow
        '
        Me.txtStackUnderFlow.Location = New System.Drawing.Point(473, 65)
        Me.txtStackUnderFlow.Name = "txtStackUnderFlow"
        Me.txtStackUnderFlow.Size = New System.Drawing.Size(145, 20)
        '
        'txtStackOverflow
        '
        Me.txtStackOverflow.Location = New System.Drawing.Point(473, 39)
        Me.txtStackOverflow.Name = "txtStackOverflow"
        Me.txtStackOverflow.Size = New System.Drawing.Size(145, 20)
        '
        'txtWDTResetInformation
        '
        Me.txtWDTResetInformation.Location = New System.Drawing.Point(473, 12)
        Me.txtWDTResetInformation.Name = "txtWDTResetInformation"
        Me.txtWDTResetInformation.Size = New System.Drawing.Size(145, 20)
        '
        'txtSpare
        '
        Me.txtSpare.Location = New System.Drawing.Point(167, 247)
        Me.txtSpare.Name = "txtSpare"
        Me.txtSpare.Size = New System.Drawing.Size(233, 20)
        '
        'txtRIReset
        '
        Me.txtRIReset.Location = New System.Drawing.Point(167, 221)
        Me.txtRIReset.Name = "txtRIReset"
        Me.txtRIReset.Size = New System.Drawing.Size(135, 20)
        '
        'txtCommBoardDipSwitch
        '
        Me.txtCommBoardDipSwitch.Location = New System.Drawing.Point(473, 221)
        Me.txtCommBoardDipSwitch.Name = "txtCommBoardDipSwitch"
        Me.txtCommBoardDipSwitch.Size = New System.Drawing.Size(145, 20)
        '
        'txtBORReset
        '
        Me.txtBORReset.Location = New System.Drawing.Point(167, 195)
        Me.txtBORReset.Name = "txtBORReset"
        Me.txtBORReset.Size = New System.Drawing.Size(135, 20)
        '
        'txtLogicBoardDipSwitch
        '
        Me.txtLogicBoardDipSwitch.Location = New System.Drawing.Point(473, 195)
        Me.txtLogicBoardDipSwitch.Name = "txtLogicBoardDipSwitch"
        Me.txtLogicBoardDipSwitch.Size = New System.Drawing.Size(145, 20)
        '
        'txtMCLRReset
        '
        Me.txtMCLRReset.Location = New System.Drawing.Point(167, 169)
        Me.txtMCLRReset.Name = "txtMCLRReset"
        Me.txtMCLRReset.Size = New System.Drawing.Size(135, 20)
        '
        'txtCT3Current
        '
        Me.txtCT3Current.Location = New System.Drawing.Point(167, 143)
        Me.txtCT3Current.Name = "txtCT3Current"
        Me.txtCT3Current.Size = New System.Drawing.Size(135, 20)
        '
        'txtUnKnownReset
        '
        Me.txtUnKnownReset.Location = New System.Drawing.Point(473, 169)
        Me.txtUnKnownReset.Name = "txtUnKnownReset"
        Me.txtUnKnownReset.Size = New System.Drawing.Size(145, 20)
        '
        'txtCT1Current
        '
        Me.txtCT1Current.Location = New System.Drawing.Point(167, 117)
        Me.txtCT1Current.Name = "txtCT1Current"
        Me.txtCT1Current.Size = New System.Drawing.Size(135, 20)
        '
        'txtOverburnErrors
        '
        Me.txtOverburnErrors.Location = New System.Drawing.Point(473, 143)
        Me.txtOverburnErrors.Name = "txtOverburnErrors"
        Me.txtOverburnErrors.Size = New System.Drawing.Size(145, 20)
        '
        'txtPilotVoltage
        '
        Me.txtPilotVoltage.Location = New System.Drawing.Point(167, 91)
        Me.txtPilotVoltage.Name = "txtPilotVoltage"
        Me.txtPilotVoltage.Size = New System.Drawing.Size(135, 20)
        '
        'txtFraingErrors
        '
        Me.txtFraingErrors.Location = New System.Drawing.Point(473, 117)
        Me.txtFraingErrors.Name = "txtFraingErrors"
        Me.txtFraingErrors.Size = New System.Drawing.Size(145, 20)
        '
        'txtLineFreqDiag
        '
        Me.txtLineFreqDiag.Location = New System.Drawing.Point(167, 65)
        Me.txtLineFreqDiag.Name = "txtLineFreqDiag"
        Me.txtLineFreqDiag.Size = New System.Drawing.Size(135, 20)
        '
        'txtCRCErrors
        '
        Me.txtCRCErrors.Location = New System.Drawing.Point(473, 91)
        Me.txtCRCErrors.Name = "txtCRCErrors"
        Me.txtCRCErrors.Size = New System.Drawing.Size(145, 20)
        '
        'txtDLTRawReading
        '
        Me.txtDLTRawReading.Location = New System.Drawing.Point(167, 13)
        Me.txtDLTRawReading.Name = "txtDLTRawReading"
        Me.txtDLTRawReading.Size = New System.Drawing.Size(135, 20)
        '
        'XtratbTechInfo
        '
        Me.XtratbTechInfo.Name = "XtratbTechInfo"
        Me.XtratbTechInfo.Size = New System.Drawing.Size(795, 814)
        Me.XtratbTechInfo.Text = "Technical Information"
        Me.XtratbTechInfo.Controls.Add(Me.PanelControl14)
        '
        'PanelControl14
        '
        Me.PanelControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl14.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl14.Name = "PanelControl14"
        Me.PanelControl14.Size = New System.Drawing.Size(795, 814)
        Me.PanelControl14.Controls.Add(Me.lblToKnow)
        Me.PanelControl14.Controls.Add(Me.lblWebsite)
        Me.PanelControl14.Controls.Add(Me.picAEB)
        Me.PanelControl14.Controls.Add(Me.lblP510AEB)
        '
        'lblToKnow
        '
        Me.lblToKnow.Location = New System.Drawing.Point(349, 266)
        Me.lblToKnow.Name = "lblToKnow"
        Me.lblToKnow.Size = New System.Drawing.Size(185, 15)
        Me.lblToKnow.Text = "To Know more about the Product, "
        '
        'lblWebsite
        '
        Me.lblWebsite.Location = New System.Drawing.Point(349, 287)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(60, 16)
        Me.lblWebsite.Text = "Click Here"
        '
        'picAEB
        '
        Me.picAEB.Location = New System.Drawing.Point(14, 74)
        Me.picAEB.Name = "picAEB"
        Me.picAEB.Size = New System.Drawing.Size(249, 362)
        Me.picAEB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'lblP510AEB
        '
        Me.lblP510AEB.Location = New System.Drawing.Point(349, 320)
        Me.lblP510AEB.Name = "lblP510AEB"
        Me.lblP510AEB.Size = New System.Drawing.Size(185, 15)
        Me.lblP510AEB.Text = "Application Engineering Bulletin"
        '
        'BackgroundWorkerForDataLogging
        '
        Me.BackgroundWorkerForDataLogging.WorkerSupportsCancellation = True
        '
        'XtraUserControl_510
        '
        Me.Controls.Add(Me.pnlCtrlMainUserCtrl)
        Me.Name = "XtraUserControl_510"
        Me.Size = New System.Drawing.Size(800, 880)
    End Sub

End Class
