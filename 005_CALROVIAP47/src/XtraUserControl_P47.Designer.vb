Partial Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlCtrlMainUserCtrl = New DevExpress.XtraEditors.PanelControl()
        Me.lblSelDeviceNo = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabControl = New DevExpress.XtraTab.XtraTabControl()
        Me.XtratbStatus = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlStatus = New DevExpress.XtraEditors.PanelControl()
        Me.grpCommand = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl19 = New DevExpress.XtraEditors.PanelControl()
        Me.chkModuleReset = New DevExpress.XtraEditors.CheckEdit()
        Me.chkClearAlarm = New DevExpress.XtraEditors.CheckEdit()
        Me.btnWriteCommand = New DevExpress.XtraEditors.SimpleButton()
        Me.grpData = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.lblPilotVoltage = New DevExpress.XtraEditors.LabelControl()
        Me.lblPilotVoltageUnits = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTempUnits = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTemp = New DevExpress.XtraEditors.LabelControl()
        Me.lblPilotVoltageValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTempValue = New DevExpress.XtraEditors.LabelControl()
        Me.grpOutputStatus = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.lblConfigurationStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblLockoutStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblTripStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblWarningStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompressorStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblOutputContactorRelayStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblConfigurationStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblLockoutStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblTripStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblWarningStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompressorStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblOutputContactorRelayStatus = New DevExpress.XtraEditors.LabelControl()
        Me.grpAlertCodes = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.lblAlertCodeValue = New DevExpress.XtraEditors.LabelControl()
        Me.tlpAlarmDisp = New DevExpress.Utils.ToolTipController(Me.components)
        Me.lblAlertCode = New DevExpress.XtraEditors.LabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpInputStatus = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.lblLineReverseVoltageStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblL1VoltageStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblSpareTempNTCStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblL1VoltageStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblSpareTempNTCStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblLineReverseVoltageStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblL3VoltageStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblPilotVoltageStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTempNTCStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblL3VoltageStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblPilotVoltageStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTempNTCStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblL2VoltageStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblL2VoltageStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblLinePhaseVoltageStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblLinePhaseVoltageStatus = New DevExpress.XtraEditors.LabelControl()
        Me.lblPTCStatusValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblPTCStatus = New DevExpress.XtraEditors.LabelControl()
        Me.XtratbConfig = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlConfig = New DevExpress.XtraEditors.PanelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl17 = New DevExpress.XtraEditors.PanelControl()
        Me.chkClearHistory = New DevExpress.XtraEditors.CheckEdit()
        Me.btnClearHistory = New DevExpress.XtraEditors.SimpleButton()
        Me.chkEditValues = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl()
        Me.grpFunctionalConfiguration = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl16 = New DevExpress.XtraEditors.PanelControl()
        Me.txtDebugMonitoringFeature = New DevExpress.XtraEditors.TextEdit()
        Me.chkDebugMonitoringFeature = New DevExpress.XtraEditors.CheckEdit()
        Me.txtRemoteAlarm = New DevExpress.XtraEditors.TextEdit()
        Me.chkRemoteAlarm = New DevExpress.XtraEditors.CheckEdit()
        Me.txtScrollHighTemp = New DevExpress.XtraEditors.TextEdit()
        Me.chkScrollHighTemp = New DevExpress.XtraEditors.CheckEdit()
        Me.lblCompressorRuntimeAsShortCycleUnits = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTempResetUnits = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompressorRuntimeAsShortCycleRange = New DevExpress.XtraEditors.LabelControl()
        Me.lblNoOfEventsForShortCycleWarningRange = New DevExpress.XtraEditors.LabelControl()
        Me.lblNoOfEventsForSHTLockoutRange = New DevExpress.XtraEditors.LabelControl()
        Me.lblNoOfEventsForPhaseLockoutRange = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTempResetRange = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTempTripRange = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTempTripUnits = New DevExpress.XtraEditors.LabelControl()
        Me.txtOilLubricationTempReset = New DevExpress.XtraEditors.TextEdit()
        Me.txtNoOfEventsForShortCycleWarning = New DevExpress.XtraEditors.TextEdit()
        Me.txtOilLubricationTempTrip = New DevExpress.XtraEditors.TextEdit()
        Me.txtCompressorRuntimeAsShortCycle = New DevExpress.XtraEditors.TextEdit()
        Me.lblOilLubricationTempReset = New DevExpress.XtraEditors.LabelControl()
        Me.lblNoOfEventsForShortCycleWarning = New DevExpress.XtraEditors.LabelControl()
        Me.lblOilLubricationTempTrip = New DevExpress.XtraEditors.LabelControl()
        Me.btnWriteConfig = New DevExpress.XtraEditors.SimpleButton()
        Me.txtNoOfEventsToOilLubricationTempLockout = New DevExpress.XtraEditors.TextEdit()
        Me.lblCompressorRuntimeAsShortCycle = New DevExpress.XtraEditors.LabelControl()
        Me.lblNoOfEventsToOilLubricationTempLockout = New DevExpress.XtraEditors.LabelControl()
        Me.txtNoOfEventsForSHTLockout = New DevExpress.XtraEditors.TextEdit()
        Me.lblNoOfEventsForSHTLockout = New DevExpress.XtraEditors.LabelControl()
        Me.txtNoOfEventsForPhaseLockout = New DevExpress.XtraEditors.TextEdit()
        Me.lblNoOfEventsForPhaseLockout = New DevExpress.XtraEditors.LabelControl()
        Me.txtScrollHighTempReset = New DevExpress.XtraEditors.TextEdit()
        Me.txtScrollHighTempTrip = New DevExpress.XtraEditors.TextEdit()
        Me.lblScrollHighTempReset = New DevExpress.XtraEditors.LabelControl()
        Me.lblScrollHighTempTrip = New DevExpress.XtraEditors.LabelControl()
        Me.XtratbHistory = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraUserControl_HistoryCharts1 = New CALROVIA.P47.XtraUserControl_HistoryCharts()
        Me.XtratbDataLog = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlDataLog = New DevExpress.XtraEditors.PanelControl()
        Me.pnlLoggingData = New DevExpress.XtraEditors.PanelControl()
        Me.FpDataLogging = New FarPoint.Win.Spread.FpSpread()
        Me.FpDataLogging_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.rbtnLoggingType = New DevExpress.XtraEditors.RadioGroup()
        Me.cboDataLogTimeInterval = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnSavetoExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBrowse = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCurrentPath = New DevExpress.XtraEditors.TextEdit()
        Me.lblDatalogTimeInterval = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkLoggingEnable = New DevExpress.XtraEditors.CheckEdit()
        Me.XtratbDeviceInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlDeviceInfo = New DevExpress.XtraEditors.PanelControl()
        Me.grpExtendedIDParameters = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl()
        Me.txtModuleModelNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtAssetModelNumber = New DevExpress.XtraEditors.TextEdit()
        Me.lblProductType = New DevExpress.XtraEditors.LabelControl()
        Me.txtAssetSerialNumber = New DevExpress.XtraEditors.TextEdit()
        Me.lblAssetSerialNumber = New DevExpress.XtraEditors.LabelControl()
        Me.lblModuleModelNumber = New DevExpress.XtraEditors.LabelControl()
        Me.txtProductType = New DevExpress.XtraEditors.TextEdit()
        Me.lblAssetModelNumber = New DevExpress.XtraEditors.LabelControl()
        Me.grpDIPSwitchStatus = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl18 = New DevExpress.XtraEditors.PanelControl()
        Me.txtNTCProtection = New DevExpress.XtraEditors.TextEdit()
        Me.txtParity = New DevExpress.XtraEditors.TextEdit()
        Me.txtShortCycleWarningOrLockout = New DevExpress.XtraEditors.TextEdit()
        Me.txtBaudRate = New DevExpress.XtraEditors.TextEdit()
        Me.txtNetwork = New DevExpress.XtraEditors.TextEdit()
        Me.txtSlaveAddress = New DevExpress.XtraEditors.TextEdit()
        Me.lblNTCProtection = New DevExpress.XtraEditors.LabelControl()
        Me.lblParity = New DevExpress.XtraEditors.LabelControl()
        Me.lblShortCycleWarningOrLockout = New DevExpress.XtraEditors.LabelControl()
        Me.lblBaudRate = New DevExpress.XtraEditors.LabelControl()
        Me.lblNetwork = New DevExpress.XtraEditors.LabelControl()
        Me.lblSlaveAddress = New DevExpress.XtraEditors.LabelControl()
        Me.grpCtrlComAsset = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl()
        Me.lblRefrigerantCode = New DevExpress.XtraEditors.LabelControl()
        Me.chkEditCompressorInformation = New DevExpress.XtraEditors.CheckEdit()
        Me.lblTemperatureCode = New DevExpress.XtraEditors.LabelControl()
        Me.txtRefrigerantCode = New DevExpress.XtraEditors.TextEdit()
        Me.lblApplicationCode = New DevExpress.XtraEditors.LabelControl()
        Me.txtTemperatureCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtApplicationCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtCommunicationSettings = New DevExpress.XtraEditors.MemoEdit()
        Me.txtFirmwareVersion = New DevExpress.XtraEditors.TextEdit()
        Me.lblFirmwareVersion = New DevExpress.XtraEditors.LabelControl()
        Me.lblCommunicationSettings = New DevExpress.XtraEditors.LabelControl()
        Me.lblCustomerLocation = New DevExpress.XtraEditors.LabelControl()
        Me.btnAssetInfoConfig = New DevExpress.XtraEditors.SimpleButton()
        Me.lblCustomerName = New DevExpress.XtraEditors.LabelControl()
        Me.txtCustomerLocation = New DevExpress.XtraEditors.TextEdit()
        Me.lblCustomerID = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompressorModelNo = New DevExpress.XtraEditors.LabelControl()
        Me.lblCompressorSerialNumber = New DevExpress.XtraEditors.LabelControl()
        Me.txtCustomerName = New DevExpress.XtraEditors.TextEdit()
        Me.txtCustomerID = New DevExpress.XtraEditors.TextEdit()
        Me.txtCompressorSerialNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtCompressorModelNo = New DevExpress.XtraEditors.TextEdit()
        Me.grpModuleInformation = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl()
        Me.txtProductName = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirmwareVersion1 = New DevExpress.XtraEditors.TextEdit()
        Me.lblProductName = New DevExpress.XtraEditors.LabelControl()
        Me.txtProductCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtModuleSerialNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtDivisionName = New DevExpress.XtraEditors.TextEdit()
        Me.lblFirmwareVersion1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblModuleSerialNumber = New DevExpress.XtraEditors.LabelControl()
        Me.lblProductCode = New DevExpress.XtraEditors.LabelControl()
        Me.lblDivisionName = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTbAlaramHis = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.XtratbDebug = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCtrlDebugInfo = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl()
        Me.grpCmpAssetInfo = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl14 = New DevExpress.XtraEditors.PanelControl()
        Me.txtFutureDignosticInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtEEPROMErrorCnt = New DevExpress.XtraEditors.LabelControl()
        Me.lblT1BORResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtFramingErrorCnt = New DevExpress.XtraEditors.LabelControl()
        Me.txtCRCErrorCnt = New DevExpress.XtraEditors.LabelControl()
        Me.txtValidReceiveCnt = New DevExpress.XtraEditors.LabelControl()
        Me.txtUnknownReset = New DevExpress.XtraEditors.LabelControl()
        Me.txtStkUnderFlowResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtStkOverFlowResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtWDTResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtRIResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtBORResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtMCLRResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtNoOfRelayCycles = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1TotalFrameCnt = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1FramingErrorCnt = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1CRCErrorCnt = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1ValidRespCnt = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1UnknownReset = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1StkUnderFlowResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1StkOverFlowResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1WDTResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1R1ResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1BORResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtT1MCLRResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.lblT1WDTResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.lblT1MCLRResetInfo = New DevExpress.XtraEditors.LabelControl()
        Me.XtratbTechInfo = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl15 = New DevExpress.XtraEditors.PanelControl()
        Me.picAEB = New System.Windows.Forms.PictureBox()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.lblSalesInfo = New DevExpress.XtraEditors.LabelControl()
        Me.lblQRCode = New DevExpress.XtraEditors.LabelControl()
        Me.lblP470Website = New DevExpress.XtraEditors.LabelControl()
        Me.lblP470AEB = New DevExpress.XtraEditors.LabelControl()
        Me.tlpPrvArm = New DevExpress.Utils.ToolTipController(Me.components)
        Me.FBDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.rdGrpLocation = New DevExpress.XtraEditors.RadioGroup()
        Me.TimerForDataLogging = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorkerForDataLogging = New System.ComponentModel.BackgroundWorker()
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl()
        Me.btnWriteToModuleTrans = New DevExpress.XtraEditors.SimpleButton()
        Me.chkRemoteReset = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        CType(Me.pnlCtrlMainUserCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlMainUserCtrl.SuspendLayout()
        CType(Me.XtraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl.SuspendLayout()
        Me.XtratbStatus.SuspendLayout()
        CType(Me.pnlCtrlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlStatus.SuspendLayout()
        CType(Me.grpCommand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCommand.SuspendLayout()
        CType(Me.PanelControl19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl19.SuspendLayout()
        CType(Me.chkModuleReset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkClearAlarm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpData.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.grpOutputStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOutputStatus.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.grpAlertCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAlertCodes.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.grpInputStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInputStatus.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.XtratbConfig.SuspendLayout()
        CType(Me.pnlCtrlConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlConfig.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PanelControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl17.SuspendLayout()
        CType(Me.chkClearHistory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEditValues.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.grpFunctionalConfiguration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFunctionalConfiguration.SuspendLayout()
        CType(Me.PanelControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl16.SuspendLayout()
        CType(Me.txtDebugMonitoringFeature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDebugMonitoringFeature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemoteAlarm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemoteAlarm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtScrollHighTemp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkScrollHighTemp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOilLubricationTempReset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoOfEventsForShortCycleWarning.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOilLubricationTempTrip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompressorRuntimeAsShortCycle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoOfEventsToOilLubricationTempLockout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoOfEventsForSHTLockout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoOfEventsForPhaseLockout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtScrollHighTempReset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtScrollHighTempTrip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbHistory.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        Me.XtratbDataLog.SuspendLayout()
        CType(Me.pnlCtrlDataLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlDataLog.SuspendLayout()
        CType(Me.pnlLoggingData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoggingData.SuspendLayout()
        CType(Me.FpDataLogging, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpDataLogging_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl12.SuspendLayout()
        CType(Me.rbtnLoggingType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDataLogTimeInterval.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLoggingEnable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbDeviceInfo.SuspendLayout()
        CType(Me.pnlCtrlDeviceInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlDeviceInfo.SuspendLayout()
        CType(Me.grpExtendedIDParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpExtendedIDParameters.SuspendLayout()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.txtModuleModelNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssetModelNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssetSerialNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProductType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDIPSwitchStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDIPSwitchStatus.SuspendLayout()
        CType(Me.PanelControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl18.SuspendLayout()
        CType(Me.txtNTCProtection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShortCycleWarningOrLockout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBaudRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetwork.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSlaveAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCtrlComAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCtrlComAsset.SuspendLayout()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.chkEditCompressorInformation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefrigerantCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemperatureCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApplicationCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommunicationSettings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmwareVersion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompressorSerialNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompressorModelNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpModuleInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpModuleInformation.SuspendLayout()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.txtProductName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmwareVersion1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProductCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtModuleSerialNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDivisionName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTbAlaramHis.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbDebug.SuspendLayout()
        CType(Me.pnlCtrlDebugInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlDebugInfo.SuspendLayout()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl13.SuspendLayout()
        CType(Me.grpCmpAssetInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCmpAssetInfo.SuspendLayout()
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl14.SuspendLayout()
        Me.XtratbTechInfo.SuspendLayout()
        CType(Me.PanelControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl15.SuspendLayout()
        CType(Me.picAEB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.rdGrpLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.chkRemoteReset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlCtrlMainUserCtrl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlMainUserCtrl.Name = "pnlCtrlMainUserCtrl"
        Me.pnlCtrlMainUserCtrl.Size = New System.Drawing.Size(848, 830)
        Me.pnlCtrlMainUserCtrl.TabIndex = 0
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
        Me.XtraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraTabControl.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtraTabControl.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.XtraTabControl.Appearance.Options.UseBackColor = True
        Me.XtraTabControl.Appearance.Options.UseFont = True
        Me.XtraTabControl.Location = New System.Drawing.Point(0, 21)
        Me.XtraTabControl.LookAndFeel.SkinName = "VS2010"
        Me.XtraTabControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl.Margin = New System.Windows.Forms.Padding(2)
        Me.XtraTabControl.Name = "XtraTabControl"
        Me.XtraTabControl.SelectedTabPage = Me.XtratbStatus
        Me.XtraTabControl.Size = New System.Drawing.Size(848, 804)
        Me.XtraTabControl.TabIndex = 1
        Me.XtraTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtratbStatus, Me.XtratbConfig, Me.XtratbHistory, Me.XtratbDataLog, Me.XtratbDeviceInfo, Me.XtraTbAlaramHis, Me.XtratbDebug, Me.XtratbTechInfo})
        '
        'XtratbStatus
        '
        Me.XtratbStatus.AlwaysScrollActiveControlIntoView = False
        Me.XtratbStatus.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbStatus.Appearance.Header.Options.UseFont = True
        Me.XtratbStatus.Controls.Add(Me.pnlCtrlStatus)
        Me.XtratbStatus.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbStatus.Name = "XtratbStatus"
        Me.XtratbStatus.Size = New System.Drawing.Size(846, 769)
        Me.XtratbStatus.Text = "Status"
        '
        'pnlCtrlStatus
        '
        Me.pnlCtrlStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlStatus.Appearance.Options.UseBackColor = True
        Me.pnlCtrlStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlStatus.Controls.Add(Me.grpCommand)
        Me.pnlCtrlStatus.Controls.Add(Me.grpData)
        Me.pnlCtrlStatus.Controls.Add(Me.grpOutputStatus)
        Me.pnlCtrlStatus.Controls.Add(Me.grpAlertCodes)
        Me.pnlCtrlStatus.Controls.Add(Me.grpInputStatus)
        Me.pnlCtrlStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlStatus.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlStatus.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlStatus.Name = "pnlCtrlStatus"
        Me.pnlCtrlStatus.Size = New System.Drawing.Size(846, 769)
        Me.pnlCtrlStatus.TabIndex = 0
        '
        'grpCommand
        '
        Me.grpCommand.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCommand.Appearance.Options.UseFont = True
        Me.grpCommand.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCommand.AppearanceCaption.Options.UseFont = True
        Me.grpCommand.Controls.Add(Me.PanelControl19)
        Me.grpCommand.Location = New System.Drawing.Point(31, 381)
        Me.grpCommand.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpCommand.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpCommand.Name = "grpCommand"
        Me.grpCommand.Size = New System.Drawing.Size(598, 75)
        Me.grpCommand.TabIndex = 120
        Me.grpCommand.Text = "Command"
        '
        'PanelControl19
        '
        Me.PanelControl19.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl19.Appearance.Options.UseBackColor = True
        Me.PanelControl19.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl19.Controls.Add(Me.chkModuleReset)
        Me.PanelControl19.Controls.Add(Me.chkClearAlarm)
        Me.PanelControl19.Controls.Add(Me.btnWriteCommand)
        Me.PanelControl19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl19.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl19.Name = "PanelControl19"
        Me.PanelControl19.Size = New System.Drawing.Size(594, 51)
        Me.PanelControl19.TabIndex = 0
        '
        'chkModuleReset
        '
        Me.chkModuleReset.Location = New System.Drawing.Point(220, 17)
        Me.chkModuleReset.Name = "chkModuleReset"
        Me.chkModuleReset.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkModuleReset.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkModuleReset.Properties.Appearance.Options.UseFont = True
        Me.chkModuleReset.Properties.Appearance.Options.UseForeColor = True
        Me.chkModuleReset.Properties.Caption = "Module Reset"
        Me.chkModuleReset.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style2
        Me.chkModuleReset.Size = New System.Drawing.Size(110, 22)
        Me.chkModuleReset.TabIndex = 24
        '
        'chkClearAlarm
        '
        Me.chkClearAlarm.Location = New System.Drawing.Point(71, 17)
        Me.chkClearAlarm.Name = "chkClearAlarm"
        Me.chkClearAlarm.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkClearAlarm.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.chkClearAlarm.Properties.Appearance.Options.UseFont = True
        Me.chkClearAlarm.Properties.Appearance.Options.UseForeColor = True
        Me.chkClearAlarm.Properties.Caption = "Clear Alarm"
        Me.chkClearAlarm.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style2
        Me.chkClearAlarm.Size = New System.Drawing.Size(95, 22)
        Me.chkClearAlarm.TabIndex = 23
        '
        'btnWriteCommand
        '
        Me.btnWriteCommand.Enabled = False
        Me.btnWriteCommand.Location = New System.Drawing.Point(401, 11)
        Me.btnWriteCommand.LookAndFeel.SkinName = "McSkin"
        Me.btnWriteCommand.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnWriteCommand.Name = "btnWriteCommand"
        Me.btnWriteCommand.Size = New System.Drawing.Size(126, 28)
        Me.btnWriteCommand.TabIndex = 26
        Me.btnWriteCommand.Text = "Write To Module"
        '
        'grpData
        '
        Me.grpData.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpData.Appearance.Options.UseFont = True
        Me.grpData.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpData.AppearanceCaption.Options.UseFont = True
        Me.grpData.Controls.Add(Me.PanelControl4)
        Me.grpData.Location = New System.Drawing.Point(324, 191)
        Me.grpData.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpData.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpData.Name = "grpData"
        Me.grpData.Size = New System.Drawing.Size(305, 89)
        Me.grpData.TabIndex = 118
        Me.grpData.Text = "Data"
        '
        'PanelControl4
        '
        Me.PanelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl4.Appearance.Options.UseBackColor = True
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.lblPilotVoltage)
        Me.PanelControl4.Controls.Add(Me.lblPilotVoltageUnits)
        Me.PanelControl4.Controls.Add(Me.lblScrollHighTempUnits)
        Me.PanelControl4.Controls.Add(Me.lblScrollHighTemp)
        Me.PanelControl4.Controls.Add(Me.lblPilotVoltageValue)
        Me.PanelControl4.Controls.Add(Me.lblScrollHighTempValue)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(301, 65)
        Me.PanelControl4.TabIndex = 0
        '
        'lblPilotVoltage
        '
        Me.lblPilotVoltage.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPilotVoltage.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblPilotVoltage.Location = New System.Drawing.Point(9, 37)
        Me.lblPilotVoltage.Name = "lblPilotVoltage"
        Me.lblPilotVoltage.Size = New System.Drawing.Size(121, 15)
        Me.lblPilotVoltage.TabIndex = 30
        Me.lblPilotVoltage.Text = "Module Voltage Value:"
        '
        'lblPilotVoltageUnits
        '
        Me.lblPilotVoltageUnits.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPilotVoltageUnits.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblPilotVoltageUnits.Location = New System.Drawing.Point(234, 37)
        Me.lblPilotVoltageUnits.Name = "lblPilotVoltageUnits"
        Me.lblPilotVoltageUnits.Size = New System.Drawing.Size(21, 15)
        Me.lblPilotVoltageUnits.TabIndex = 32
        Me.lblPilotVoltageUnits.Text = "Volt"
        '
        'lblScrollHighTempUnits
        '
        Me.lblScrollHighTempUnits.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblScrollHighTempUnits.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblScrollHighTempUnits.Location = New System.Drawing.Point(234, 12)
        Me.lblScrollHighTempUnits.Name = "lblScrollHighTempUnits"
        Me.lblScrollHighTempUnits.Size = New System.Drawing.Size(14, 15)
        Me.lblScrollHighTempUnits.TabIndex = 32
        Me.lblScrollHighTempUnits.Text = "°C"
        '
        'lblScrollHighTemp
        '
        Me.lblScrollHighTemp.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblScrollHighTemp.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblScrollHighTemp.Location = New System.Drawing.Point(9, 12)
        Me.lblScrollHighTemp.Name = "lblScrollHighTemp"
        Me.lblScrollHighTemp.Size = New System.Drawing.Size(98, 15)
        Me.lblScrollHighTemp.TabIndex = 32
        Me.lblScrollHighTemp.Text = "Scroll High Temp:"
        '
        'lblPilotVoltageValue
        '
        Me.lblPilotVoltageValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblPilotVoltageValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPilotVoltageValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblPilotVoltageValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblPilotVoltageValue.AutoEllipsis = True
        Me.lblPilotVoltageValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPilotVoltageValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblPilotVoltageValue.Location = New System.Drawing.Point(147, 34)
        Me.lblPilotVoltageValue.Name = "lblPilotVoltageValue"
        Me.lblPilotVoltageValue.Size = New System.Drawing.Size(70, 20)
        Me.lblPilotVoltageValue.TabIndex = 26
        Me.lblPilotVoltageValue.Text = "?"
        '
        'lblScrollHighTempValue
        '
        Me.lblScrollHighTempValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblScrollHighTempValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScrollHighTempValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblScrollHighTempValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblScrollHighTempValue.AutoEllipsis = True
        Me.lblScrollHighTempValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblScrollHighTempValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblScrollHighTempValue.Location = New System.Drawing.Point(147, 9)
        Me.lblScrollHighTempValue.Name = "lblScrollHighTempValue"
        Me.lblScrollHighTempValue.Size = New System.Drawing.Size(70, 20)
        Me.lblScrollHighTempValue.TabIndex = 28
        Me.lblScrollHighTempValue.Text = "?"
        '
        'grpOutputStatus
        '
        Me.grpOutputStatus.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpOutputStatus.Appearance.Options.UseFont = True
        Me.grpOutputStatus.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpOutputStatus.AppearanceCaption.Options.UseFont = True
        Me.grpOutputStatus.Controls.Add(Me.PanelControl3)
        Me.grpOutputStatus.Location = New System.Drawing.Point(324, 26)
        Me.grpOutputStatus.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpOutputStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpOutputStatus.Name = "grpOutputStatus"
        Me.grpOutputStatus.Size = New System.Drawing.Size(305, 159)
        Me.grpOutputStatus.TabIndex = 117
        Me.grpOutputStatus.Text = "Output Status"
        '
        'PanelControl3
        '
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.lblConfigurationStatusValue)
        Me.PanelControl3.Controls.Add(Me.lblLockoutStatusValue)
        Me.PanelControl3.Controls.Add(Me.lblTripStatusValue)
        Me.PanelControl3.Controls.Add(Me.lblWarningStatusValue)
        Me.PanelControl3.Controls.Add(Me.lblCompressorStatusValue)
        Me.PanelControl3.Controls.Add(Me.lblOutputContactorRelayStatusValue)
        Me.PanelControl3.Controls.Add(Me.lblConfigurationStatus)
        Me.PanelControl3.Controls.Add(Me.lblLockoutStatus)
        Me.PanelControl3.Controls.Add(Me.lblTripStatus)
        Me.PanelControl3.Controls.Add(Me.lblWarningStatus)
        Me.PanelControl3.Controls.Add(Me.lblCompressorStatus)
        Me.PanelControl3.Controls.Add(Me.lblOutputContactorRelayStatus)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(301, 135)
        Me.PanelControl3.TabIndex = 0
        '
        'lblConfigurationStatusValue
        '
        Me.lblConfigurationStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblConfigurationStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfigurationStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblConfigurationStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblConfigurationStatusValue.AutoEllipsis = True
        Me.lblConfigurationStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblConfigurationStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblConfigurationStatusValue.Location = New System.Drawing.Point(186, 187)
        Me.lblConfigurationStatusValue.Name = "lblConfigurationStatusValue"
        Me.lblConfigurationStatusValue.Size = New System.Drawing.Size(96, 20)
        Me.lblConfigurationStatusValue.TabIndex = 47
        Me.lblConfigurationStatusValue.Text = "?"
        Me.lblConfigurationStatusValue.Visible = False
        '
        'lblLockoutStatusValue
        '
        Me.lblLockoutStatusValue.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.lblLockoutStatusValue.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLockoutStatusValue.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblLockoutStatusValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblLockoutStatusValue.AutoEllipsis = True
        Me.lblLockoutStatusValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLockoutStatusValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lblLockoutStatusValue.Location = New System.Drawing.Point(192, 110)
        Me.lblLockoutStatusValue.Name = "lblLockoutStatusValue"
        Me.lblLockoutStatusValue.Size = New System.Drawing.Size(96, 20)
        Me.lblLockoutStatusValue.TabIndex = 46
        Me.lblLockoutStatusValue.Text = "?"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
