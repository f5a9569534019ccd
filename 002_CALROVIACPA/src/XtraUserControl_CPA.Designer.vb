Imports DevExpress.Utils

Partial Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlCtrlMainUserCtrl = New DevExpress.XtraEditors.PanelControl()
        Me.lblSelDeviceNo = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabControl = New DevExpress.XtraTab.XtraTabControl()
        Me.XtratbStatus = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlStatus = New DevExpress.XtraEditors.PanelControl()
        Me.pnlStatus = New DevExpress.XtraEditors.PanelControl()
        Me.grpCtrlAnalogData = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl()
        Me.lblThermisterTemp = New DevExpress.XtraEditors.LabelControl()
        Me.lblLineFreq = New DevExpress.XtraEditors.LabelControl()
        Me.lblOperatingVoltageNew = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCT2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCT1 = New DevExpress.XtraEditors.LabelControl()
        Me.chk60Hz = New DevExpress.XtraEditors.CheckEdit()
        Me.chk50Hz = New DevExpress.XtraEditors.CheckEdit()
        Me.chk208V = New DevExpress.XtraEditors.CheckEdit()
        Me.chk110Volts = New DevExpress.XtraEditors.CheckEdit()
        Me.lblMaximumCurrent = New DevExpress.XtraEditors.LabelControl()
        Me.txtCT1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCT2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRMS = New DevExpress.XtraEditors.LabelControl()
        Me.txtLRA = New DevExpress.XtraEditors.LabelControl()
        Me.txtPowerSupplyVoltage = New DevExpress.XtraEditors.LabelControl()
        Me.lblSensorTemp = New DevExpress.XtraEditors.LabelControl()
        Me.grpCSPCodeDetails = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl()
        Me.lblPreviousAlert = New DevExpress.XtraEditors.LabelControl()
        Me.lblWarningDisp = New DevExpress.XtraEditors.LabelControl()
        Me.lblAlertBeingDisp = New DevExpress.XtraEditors.LabelControl()
        Me.txtActiveAlarm = New DevExpress.XtraEditors.LabelControl()
        Me.txtWarning = New DevExpress.XtraEditors.LabelControl()
        Me.txtAlarmDisplayed = New DevExpress.XtraEditors.LabelControl()
        Me.grpCtrlStatus = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl()
        Me.txtdemandForce = New DevExpress.XtraEditors.LabelControl()
        Me.lblDemandForce = New DevExpress.XtraEditors.LabelControl()
        Me.txtDemandInput = New DevExpress.XtraEditors.LabelControl()
        Me.txtAlertStatus = New DevExpress.XtraEditors.LabelControl()
        Me.txtCompressorONOFF = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRelayStatus = New DevExpress.XtraEditors.LabelControl()
        Me.XtratbConfig = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlConfig = New DevExpress.XtraEditors.PanelControl()
        Me.pnlConfig = New DevExpress.XtraEditors.PanelControl()
        Me.grpUpdateConfigModule = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl()
        Me.rdoBaudRate = New DevExpress.XtraEditors.RadioGroup()
        Me.btnWriteToModuleTrans = New DevExpress.XtraEditors.SimpleButton()
        Me.chkClearHistory = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBumpStart = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSetBaudRate = New DevExpress.XtraEditors.CheckEdit()
        Me.chkRemoteReset = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.lblMinOFFTime = New DevExpress.XtraEditors.LabelControl()
        Me.lblDLTTripPoint = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLowVoltageTripSetPoint = New DevExpress.XtraEditors.LabelControl()
        Me.lblOpenCircuitAlarmDelayTime = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtShortCycling = New DevExpress.XtraEditors.TextEdit()
        Me.txtDLTWaittime = New DevExpress.XtraEditors.TextEdit()
        Me.txtOpenCircuitAlarmDelayTime = New DevExpress.XtraEditors.TextEdit()
        Me.txtLowVoltageTripSetPoint = New DevExpress.XtraEditors.TextEdit()
        Me.txtDLTTripPoint = New DevExpress.XtraEditors.TextEdit()
        Me.txtMinOFFTime = New DevExpress.XtraEditors.TextEdit()
        Me.txtMinONTime = New DevExpress.XtraEditors.TextEdit()
        Me.lblMinONTime = New DevExpress.XtraEditors.LabelControl()
        Me.grpCtrlComAsset = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.lblDateFormat = New DevExpress.XtraEditors.LabelControl()
        Me.txtFirmwareVer = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCommSettings = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.btnWriteLockOutEnable = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDateofModuleInstallation = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCompressorSerialNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtCompressorModelNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtYYYY = New DevExpress.XtraEditors.TextEdit()
        Me.txtMM = New DevExpress.XtraEditors.TextEdit()
        Me.lblIdentificationNumber = New DevExpress.XtraEditors.LabelControl()
        Me.txtDD = New DevExpress.XtraEditors.TextEdit()
        Me.txtIdentificationNo = New DevExpress.XtraEditors.TextEdit()
        Me.btnWriteConfig = New DevExpress.XtraEditors.SimpleButton()
        Me.grpCtrlLockOutForCPA = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblSystemTripRangeForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.lblReversePhaseForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.txtReversePhaseForCPA = New DevExpress.XtraEditors.TextEdit()
        Me.txtSystemTripForCPA = New DevExpress.XtraEditors.TextEdit()
        Me.chkReversePhaseForCPA = New DevExpress.XtraEditors.CheckEdit()
        Me.lblSystemTripForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.lblReversePhaseRangeForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.chkSystemTrpForCPA = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLockOutonLockRotorForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.lblMissingPhaseForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.lblLockedRotorRangeForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.lblMissingPhaseRangeForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.lblHighDischargeTemperatureRangeForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.lblHighDischargeLineTemperatureForCPA = New DevExpress.XtraEditors.LabelControl()
        Me.chkLockOutonLockRotorForCPA = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMissingPhaseForCPA = New DevExpress.XtraEditors.CheckEdit()
        Me.txtMissingPhaseForCPA = New DevExpress.XtraEditors.TextEdit()
        Me.txtHighDischargeLineTemperatureForCPA = New DevExpress.XtraEditors.TextEdit()
        Me.chkHighDischargeLineTemperatureForCPA = New DevExpress.XtraEditors.CheckEdit()
        Me.txtLockOutonLockRotorForCPA = New DevExpress.XtraEditors.TextEdit()
        Me.chkEditValues = New DevExpress.XtraEditors.CheckEdit()
        Me.XtratbDevice = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlDeviceInfo = New DevExpress.XtraEditors.PanelControl()
        Me.grpCtrlDeviceInfo = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.txtFirmwareVer1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCommSettings1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtProductCode = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtProductName = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.XtratbHistory = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlCompHistory = New DevExpress.XtraEditors.PanelControl()
        Me.btnSaveHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.grpAlarmHistory = New DevExpress.XtraEditors.GroupControl()
        Me.FpAlarmHis = New FarPoint.Win.Spread.FpSpread()
        Me.FpAlarmHis_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.FpRecentAlarms = New FarPoint.Win.Spread.FpSpread()
        Me.FpRecentAlarms_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpCompressorHistory = New DevExpress.XtraEditors.GroupControl()
        Me.FpCompHis = New FarPoint.Win.Spread.FpSpread()
        Me.FpCompHis_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.XtraTbAlaramHis = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlAlarmHistory = New DevExpress.XtraEditors.PanelControl()
        Me.pnlAlarmHistory = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.dgvHis_old = New System.Windows.Forms.DataGridView()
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
        Me.XtratbDataLog = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlDataLog = New DevExpress.XtraEditors.PanelControl()
        Me.pnlLoggingData = New DevExpress.XtraEditors.PanelControl()
        Me.FpDataLogging = New FarPoint.Win.Spread.FpSpread()
        Me.FpDataLogging_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.cmbAutoSaveInterval = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblAutoSave = New System.Windows.Forms.Label()
        Me.chkAutoSave = New DevExpress.XtraEditors.CheckEdit()
        Me.rbtnLoggingType = New DevExpress.XtraEditors.RadioGroup()
        Me.cboDataLogTimeInterval = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblDatalogTimeInterval = New System.Windows.Forms.Label()
        Me.btnSavetoExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.btnBrowse = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCurrentPath = New DevExpress.XtraEditors.TextEdit()
        Me.chkLoggingEnable = New DevExpress.XtraEditors.CheckEdit()
        Me.XtratbTechInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl14 = New DevExpress.XtraEditors.PanelControl()
        Me.lblToKnow = New DevExpress.XtraEditors.LabelControl()
        Me.lblWebsite = New DevExpress.XtraEditors.LabelControl()
        Me.lblP510AEB = New DevExpress.XtraEditors.LabelControl()
        Me.picAEB = New System.Windows.Forms.PictureBox()
        Me.tlpAlert = New DevExpress.Utils.ToolTipController(Me.components)
        Me.FBDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.TimerForDataLogging = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorkerForDataLogging = New System.ComponentModel.BackgroundWorker()
        CType(Me.pnlCtrlMainUserCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlMainUserCtrl.SuspendLayout()
        CType(Me.XtraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl.SuspendLayout()
        Me.XtratbStatus.SuspendLayout()
        CType(Me.pnlCtrlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlStatus.SuspendLayout()
        CType(Me.pnlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatus.SuspendLayout()
        CType(Me.grpCtrlAnalogData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCtrlAnalogData.SuspendLayout()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.chk60Hz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk50Hz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk208V.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk110Volts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCSPCodeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCSPCodeDetails.SuspendLayout()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.grpCtrlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCtrlStatus.SuspendLayout()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        Me.XtratbConfig.SuspendLayout()
        CType(Me.pnlCtrlConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlConfig.SuspendLayout()
        CType(Me.pnlConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConfig.SuspendLayout()
        CType(Me.grpUpdateConfigModule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUpdateConfigModule.SuspendLayout()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl13.SuspendLayout()
        CType(Me.rdoBaudRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkClearHistory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBumpStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSetBaudRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemoteReset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.txtShortCycling.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDLTWaittime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpenCircuitAlarmDelayTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLowVoltageTripSetPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDLTTripPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinOFFTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinONTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCtrlComAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCtrlComAsset.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.txtCompressorSerialNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompressorModelNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYYYY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdentificationNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCtrlLockOutForCPA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCtrlLockOutForCPA.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtReversePhaseForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSystemTripForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReversePhaseForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSystemTrpForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLockOutonLockRotorForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMissingPhaseForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMissingPhaseForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHighDischargeLineTemperatureForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHighDischargeLineTemperatureForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLockOutonLockRotorForCPA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEditValues.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbDevice.SuspendLayout()
        CType(Me.pnlCtrlDeviceInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlDeviceInfo.SuspendLayout()
        CType(Me.grpCtrlDeviceInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCtrlDeviceInfo.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        Me.XtratbHistory.SuspendLayout()
        CType(Me.pnlCtrlCompHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlCompHistory.SuspendLayout()
        CType(Me.grpAlarmHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAlarmHistory.SuspendLayout()
        CType(Me.FpAlarmHis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpAlarmHis_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.FpRecentAlarms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpRecentAlarms_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCompressorHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCompressorHistory.SuspendLayout()
        CType(Me.FpCompHis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpCompHis_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTbAlaramHis.SuspendLayout()
        CType(Me.pnlCtrlAlarmHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlAlarmHistory.SuspendLayout()
        CType(Me.pnlAlarmHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAlarmHistory.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.dgvHis_old, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbDataLog.SuspendLayout()
        CType(Me.pnlCtrlDataLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlDataLog.SuspendLayout()
        CType(Me.pnlLoggingData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoggingData.SuspendLayout()
        CType(Me.FpDataLogging, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpDataLogging_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl12.SuspendLayout()
        CType(Me.cmbAutoSaveInterval.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoSave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtnLoggingType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDataLogTimeInterval.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLoggingEnable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbTechInfo.SuspendLayout()
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl14.SuspendLayout()
        CType(Me.picAEB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCtrlMainUserCtrl
        '
        Me.pnlCtrlMainUserCtrl.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCtrlMainUserCtrl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlMainUserCtrl.Controls.Add(Me.lblSelDeviceNo)
        Me.pnlCtrlMainUserCtrl.Controls.Add(Me.XtraTabControl)
        Me.pnlCtrlMainUserCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlMainUserCtrl.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlMainUserCtrl.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlMainUserCtrl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlMainUserCtrl.Name = "pnlCtrlMainUserCtrl"
        Me.pnlCtrlMainUserCtrl.Size = New System.Drawing.Size(800, 683)
        Me.pnlCtrlMainUserCtrl.TabIndex = 0
        '
        'lblSelDeviceNo
        '
        Me.lblSelDeviceNo.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblSelDeviceNo.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblSelDeviceNo.Location = New System.Drawing.Point(11, 5)
        Me.lblSelDeviceNo.Name = "lblSelDeviceNo"
        Me.lblSelDeviceNo.Size = New System.Drawing.Size(216, 19)
        Me.lblSelDeviceNo.TabIndex = 40
        Me.lblSelDeviceNo.Text = "Compressor Model Number:"
        '
        'XtraTabControl
        '
        Me.XtraTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraTabControl.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtraTabControl.Appearance.Options.UseBackColor = True
        Me.XtraTabControl.Appearance.Options.UseFont = True
        Me.XtraTabControl.Location = New System.Drawing.Point(0, 30)
        Me.XtraTabControl.LookAndFeel.SkinName = "VS2010"
        Me.XtraTabControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl.Name = "XtraTabControl"
        Me.XtraTabControl.SelectedTabPage = Me.XtratbStatus
        Me.XtraTabControl.Size = New System.Drawing.Size(797, 651)
        Me.XtraTabControl.TabIndex = 1
        Me.XtraTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtratbStatus, Me.XtratbConfig, Me.XtratbDevice, Me.XtratbHistory, Me.XtraTbAlaramHis, Me.XtratbDataLog, Me.XtratbTechInfo})
        '
        'XtratbStatus
        '
        Me.XtratbStatus.AlwaysScrollActiveControlIntoView = False
        Me.XtratbStatus.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbStatus.Appearance.Header.Options.UseFont = True
        Me.XtratbStatus.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtratbStatus.Appearance.PageClient.Options.UseBackColor = True
        Me.XtratbStatus.Controls.Add(Me.pnlCtrlStatus)
        Me.XtratbStatus.Name = "XtratbStatus"
        Me.XtratbStatus.Size = New System.Drawing.Size(795, 617)
        Me.XtratbStatus.Text = "Status"
        '
        'pnlCtrlStatus
        '
        Me.pnlCtrlStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlStatus.Appearance.Options.UseBackColor = True
        Me.pnlCtrlStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlStatus.Controls.Add(Me.pnlStatus)
        Me.pnlCtrlStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlStatus.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlStatus.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlStatus.Name = "pnlCtrlStatus"
        Me.pnlCtrlStatus.Size = New System.Drawing.Size(795, 617)
        Me.pnlCtrlStatus.TabIndex = 0
        '
        'pnlStatus
        '
        Me.pnlStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlStatus.Appearance.Options.UseBackColor = True
        Me.pnlStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlStatus.Controls.Add(Me.grpCtrlAnalogData)
        Me.pnlStatus.Controls.Add(Me.grpCSPCodeDetails)
        Me.pnlStatus.Controls.Add(Me.grpCtrlStatus)
        Me.pnlStatus.Location = New System.Drawing.Point(3, 6)
        Me.pnlStatus.LookAndFeel.SkinName = "Black"
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(751, 480)
        Me.pnlStatus.TabIndex = 119
        '
        'grpCtrlAnalogData
        '
        Me.grpCtrlAnalogData.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlAnalogData.Appearance.Options.UseFont = True
        Me.grpCtrlAnalogData.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCtrlAnalogData.AppearanceCaption.Options.UseFont = True
        Me.grpCtrlAnalogData.Controls.Add(Me.PanelControl10)
        Me.grpCtrlAnalogData.Location = New System.Drawing.Point(266, 11)
        Me.grpCtrlAnalogData.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCtrlAnalogData.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCtrlAnalogData.Name = "grpCtrlAnalogData"
        Me.grpCtrlAnalogData.Size = New System.Drawing.Size(434, 252)
        Me.grpCtrlAnalogData.TabIndex = 117
        Me.grpCtrlAnalogData.Text = "Analog Data"
        '
        'PanelControl10
        '
        Me.PanelControl10.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl10.Appearance.Options.UseBackColor = True
        Me.PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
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
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl10.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(430, 228)
        Me.PanelControl10.TabIndex = 0
        '
        'lblThermisterTemp
        '
        Me.lblThermisterTemp.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblThermisterTemp.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblThermisterTemp.Location = New System.Drawing.Point(8, 12)
        Me.lblThermisterTemp.Name = "lblThermisterTemp"
        Me.lblThermisterTemp.Size = New System.Drawing.Size(184, 15)
        Me.lblThermisterTemp.TabIndex = 62
        Me.lblThermisterTemp.Text = "Discharge Line Temperature (° F)"
        '
        'lblLineFreq
        '
        Me.lblLineFreq.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblLineFreq.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblLineFreq.Location = New System.Drawing.Point(8, 195)
        Me.lblLineFreq.Name = "lblLineFreq"
        Me.lblLineFreq.Size = New System.Drawing.Size(87, 15)
        Me.lblLineFreq.TabIndex = 61
        Me.lblLineFreq.Text = "Line Frequency:"
        '
        'lblOperatingVoltageNew
        '
        Me.lblOperatingVoltageNew.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblOperatingVoltageNew.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblOperatingVoltageNew.Location = New System.Drawing.Point(8, 172)
        Me.lblOperatingVoltageNew.Name = "lblOperatingVoltageNew"
        Me.lblOperatingVoltageNew.Size = New System.Drawing.Size(101, 15)
        Me.lblOperatingVoltageNew.TabIndex = 60
        Me.lblOperatingVoltageNew.Text = "Operating Voltage:"
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl36.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl36.Location = New System.Drawing.Point(8, 145)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(87, 15)
        Me.LabelControl36.TabIndex = 59
        Me.LabelControl36.Text = "Module Voltage:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelControl35.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.LabelControl35.Location = New System.Drawing.Point(8, 117)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(173, 15)
        Me.LabelControl35.TabIndex = 58
        Me.LabelControl35.Text = "Peak Current at Startup (Amps):"
        '
        'lblCT2
        '
        Me.lblCT2.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCT2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCT2.Location = New System.Drawing.Point(8, 64)
        Me.lblCT2.Name = "lblCT2"
        Me.lblCT2.Size = New System.Drawing.Size(198, 15)
        Me.lblCT2.TabIndex = 56
        Me.lblCT2.Text = "Run Winding Current (RMS) (Amps):"
        '
        'lblCT1
        '
        Me.lblCT1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCT1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblCT1.Location = New System.Drawing.Point(8, 39)
        Me.lblCT1.Name = "lblCT1"
        Me.lblCT1.Size = New System.Drawing.Size(200, 15)
        Me.lblCT1.TabIndex = 55
        Me.lblCT1.Text = "Start Winding Current (RMS) (Amps):"
        '
        'chk60Hz
        '
        Me.chk60Hz.Enabled = False
        Me.chk60Hz.Location = New System.Drawing.Point(346, 194)
        Me.chk60Hz.Name = "chk60Hz"
        Me.chk60Hz.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chk60Hz.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chk60Hz.Properties.Appearance.Options.UseFont = True
        Me.chk60Hz.Properties.Appearance.Options.UseForeColor = True
        Me.chk60Hz.Properties.Caption = "60 Hz"
        Me.chk60Hz.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chk60Hz.Size = New System.Drawing.Size(69, 22)
        Me.chk60Hz.TabIndex = 47
        '
        'chk50Hz
        '
        Me.chk50Hz.Enabled = False
        Me.chk50Hz.Location = New System.Drawing.Point(280, 194)
        Me.chk50Hz.Name = "chk50Hz"
        Me.chk50Hz.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chk50Hz.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chk50Hz.Properties.Appearance.Options.UseFont = True
        Me.chk50Hz.Properties.Appearance.Options.UseForeColor = True
        Me.chk50Hz.Properties.Caption = "50 Hz"
        Me.chk50Hz.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chk50Hz.Size = New System.Drawing.Size(59, 22)
        Me.chk50Hz.TabIndex = 46
        '
        'chk208V
        '
        Me.chk208V.Enabled = False
        Me.chk208V.Location = New System.Drawing.Point(346, 170)
        Me.chk208V.Name = "chk208V"
        Me.chk208V.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chk208V.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chk208V.Properties.Appearance.Options.UseFont = True
        Me.chk208V.Properties.Appearance.Options.UseForeColor = True
        Me.chk208V.Properties.AutoHeight = False
        Me.chk208V.Properties.Caption = "208/230 V"
        Me.chk208V.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chk208V.Size = New System.Drawing.Size(91, 22)
        Me.chk208V.TabIndex = 45
        '
        'chk110Volts
        '
        Me.chk110Volts.Enabled = False
        Me.chk110Volts.Location = New System.Drawing.Point(280, 170)
        Me.chk110Volts.Name = "chk110Volts"
        Me.chk110Volts.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chk110Volts.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chk110Volts.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chk110Volts.Properties.Appearance.Options.UseBackColor = True
        Me.chk110Volts.Properties.Appearance.Options.UseFont = True
        Me.chk110Volts.Properties.Appearance.Options.UseForeColor = True
        Me.chk110Volts.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.chk110Volts.Properties.Caption = "110 V"
        Me.chk110Volts.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style4
        Me.chk110Volts.Size = New System.Drawing.Size(59, 22)
        Me.chk110Volts.TabIndex = 44
        '
        'lblMaximumCurrent
        '
        Me.lblMaximumCurrent.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblMaximumCurrent.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblMaximumCurrent.Location = New System.Drawing.Point(8, 90)
        Me.lblMaximumCurrent.Name = "lblMaximumCurrent"
        Me.lblMaximumCurrent.Size = New System.Drawing.Size(275, 15)
        Me.lblMaximumCurrent.TabIndex = 57
        Me.lblMaximumCurrent.Text = "Maximum Running Current (T1/T3) (RMS) (Amps): "
        '
        'txtCT1
        '
        Me.txtCT1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCT1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCT1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCT1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCT1.AutoEllipsis = True
        Me.txtCT1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCT1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCT1.Location = New System.Drawing.Point(285, 35)
        Me.txtCT1.Name = "txtCT1"
        Me.txtCT1.Size = New System.Drawing.Size(95, 21)
        Me.txtCT1.TabIndex = 50
        '
        'txtCT2
        '
        Me.txtCT2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtCT2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtCT2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtCT2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCT2.AutoEllipsis = True
        Me.txtCT2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtCT2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtCT2.Location = New System.Drawing.Point(285, 61)
        Me.txtCT2.Name = "txtCT2"
        Me.txtCT2.Size = New System.Drawing.Size(95, 21)
        Me.txtCT2.TabIndex = 51
        '
        'txtRMS
        '
        Me.txtRMS.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtRMS.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtRMS.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtRMS.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtRMS.AutoEllipsis = True
        Me.txtRMS.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtRMS.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtRMS.Location = New System.Drawing.Point(285, 87)
        Me.txtRMS.Name = "txtRMS"
        Me.txtRMS.Size = New System.Drawing.Size(95, 21)
        Me.txtRMS.TabIndex = 52
        '
        'txtLRA
        '
        Me.txtLRA.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtLRA.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtLRA.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtLRA.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtLRA.AutoEllipsis = True
        Me.txtLRA.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtLRA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtLRA.Location = New System.Drawing.Point(285, 114)
        Me.txtLRA.Name = "txtLRA"
        Me.txtLRA.Size = New System.Drawing.Size(95, 21)
        Me.txtLRA.TabIndex = 53
        '
        'txtPowerSupplyVoltage
        '
        Me.txtPowerSupplyVoltage.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtPowerSupplyVoltage.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtPowerSupplyVoltage.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtPowerSupplyVoltage.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPowerSupplyVoltage.AutoEllipsis = True
        Me.txtPowerSupplyVoltage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtPowerSupplyVoltage.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtPowerSupplyVoltage.Location = New System.Drawing.Point(285, 141)
        Me.txtPowerSupplyVoltage.Name = "txtPowerSupplyVoltage"
        Me.txtPowerSupplyVoltage.Size = New System.Drawing.Size(95, 21)
        Me.txtPowerSupplyVoltage.TabIndex = 54
        '
        'lblSensorTemp
        '
        Me.lblSensorTemp.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblSensorTemp.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSensorTemp.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblSensorTemp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblSensorTemp.AutoEllipsis = True
        Me.lblSensorTemp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSensorTemp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblSensorTemp.Location = New System.Drawing.Point(285, 9)
        Me.lblSensorTemp.Name = "lblSensorTemp"
        Me.lblSensorTemp.Size = New System.Drawing.Size(95, 20)
        Me.lblSensorTemp.TabIndex = 63
        '
        'grpCSPCodeDetails
        '
        Me.grpCSPCodeDetails.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCSPCodeDetails.Appearance.Options.UseFont = True
        Me.grpCSPCodeDetails.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCSPCodeDetails.AppearanceCaption.Options.UseFont = True
        Me.grpCSPCodeDetails.Controls.Add(Me.PanelControl12)
        Me.grpCSPCodeDetails.Location = New System.Drawing.Point(2, 269)
        Me.grpCSPCodeDetails.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCSPCodeDetails.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCSPCodeDetails.Name = "grpCSPCodeDetails"
        Me.grpCSPCodeDetails.Size = New System.Drawing.Size(699, 148)
        Me.grpCSPCodeDetails.TabIndex = 116
        Me.grpCSPCodeDetails.Text = "Alarm Details"
        '
        'PanelControl12
        '
        Me.PanelControl12.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl12.Appearance.Options.UseBackColor = True
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl12.Controls.Add(Me.lblPreviousAlert)
        Me.PanelControl12.Controls.Add(Me.lblWarningDisp)
        Me.PanelControl12.Controls.Add(Me.lblAlertBeingDisp)
        Me.PanelControl12.Controls.Add(Me.txtActiveAlarm)
        Me.PanelControl12.Controls.Add(Me.txtWarning)
        Me.PanelControl12.Controls.Add(Me.txtAlarmDisplayed)
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl12.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(695, 124)
        Me.PanelControl12.TabIndex = 0
        '
        'lblPreviousAlert
        '
        Me.lblPreviousAlert.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPreviousAlert.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblPreviousAlert.Location = New System.Drawing.Point(8, 49)
        Me.lblPreviousAlert.Name = "lblPreviousAlert"
        Me.lblPreviousAlert.Size = New System.Drawing.Size(86, 15)
        Me.lblPreviousAlert.TabIndex = 52
        Me.lblPreviousAlert.Text = "Previous Alarm:"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
