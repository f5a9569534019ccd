<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraUserControl_MCU
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        AddHistoryCharts()
    End Sub

    'XtraUserControl overrides dispose to clean up the component list.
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

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlCtrlMainUserCtrl As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblSimulationModeText As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSelDeviceNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtratbStatus As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlStatus As DevExpress.XtraEditors.PanelControl
    Friend WithEvents grpCtrlAnalogData As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpCSPCodeDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnAlertHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tlpPrvArm As DevExpress.Utils.ToolTipController
    Friend WithEvents lblAlertBeingDispValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tlpAlarmDisp As DevExpress.Utils.ToolTipController
    Friend WithEvents lblAlertBeingDisp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpCtrlStatus As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblAlertCode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDemandY2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDemandY As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAlertCodeValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDemandY2Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDimandYValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompRunStatusValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompressorStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtratbConfig As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlConfig As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkEditValues As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl12 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkClearHistory As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl11 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtAlgrthmTimeTable As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAlgrthmTimeTable As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpCtrlComAsset As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtratbHistory As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents FBDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents rdGrpLocation As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents TimerForDataLogging As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorkerForDataLogging As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblOATSensorStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOATSensorStatusValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCrankCaseheater As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCrankCaseHeaderValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblCompCurrValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl40 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTempUnit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAmbTempValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompCurrent As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAmtTemp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl10 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtFirmwareVer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDCSOLStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDCSOLStatusValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompressorStartsValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompRunTimeValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSOLRunHistoryValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCCHRunHistoryValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbl10MostRecentAlarms As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents XtratbDataLog As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtratbTechInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnSaveToPDF As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExportToExcel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rbtnChartType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents FpDataLogging As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpDataLogging_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupControl12 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rbtnLoggingType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents cboDataLogTimeInterval As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSavetoExcel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBrowse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCurrentPath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDatalogTimeInterval As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkLoggingEnable As DevExpress.XtraEditors.CheckEdit
End Class
