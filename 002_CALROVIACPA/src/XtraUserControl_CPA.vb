Imports DevExpress.XtraEditors
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ECTSerialPortComm

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public fields like this one can be read and replaced from other assemblies. Renaming one or
    ''' changing its type breaks that code as well as this class.
    ''' </summary>
    Public WithEvents GroupControl12 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' WithEvents makes any method of this class declared with a Handles clause on the field follow
    ''' the field: assigning a new control moves those handlers to it, and assigning Nothing
    ''' detaches them, so a replaced control no longer raises events here.
    ''' </summary>
    Public WithEvents txtCurrentPath As DevExpress.XtraEditors.TextEdit
    Public WithEvents chkLoggingEnable As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' A SheetView addresses cells by zero-based row and column indexes, so the first cell of this
    ''' sheet is row 0, column 0.
    ''' </summary>
    Public WithEvents fpDataLog_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' FpSpread is the visible control and FpDataLogging_Sheet1 is a separate field holding a
    ''' sheet; writing through the sheet field changes what this spread shows only while that sheet
    ''' is in the spread's Sheets collection.
    ''' </summary>
    Public WithEvents FpDataLogging As FarPoint.Win.Spread.FpSpread
    Public WithEvents FpDataLogging_Sheet1 As FarPoint.Win.Spread.SheetView
    Public WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Public WithEvents pnlCtrlCompHistory As DevExpress.XtraEditors.PanelControl
    Public WithEvents pnlCtrlAlarmHistory As DevExpress.XtraEditors.PanelControl
    Public WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' A DataGridView counts the new-row placeholder in Rows.Count while AllowUserToAddRows is
    ''' True, so a grid showing 3 entered rows reports 4; loops over data rows have to allow for
    ''' that extra row.
    ''' </summary>
    Public WithEvents dgvHis_old As System.Windows.Forms.DataGridView
    Public WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Public WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Public WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Public WithEvents lblDateofModuleInstallation As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtCompressorSerialNumber As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtCompressorModelNo As DevExpress.XtraEditors.TextEdit
    Public WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Public WithEvents lblDLTTripPoint As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblLowVoltageTripSetPoint As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblOpenCircuitAlarmDelayTime As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' These four TextEdits hold their set points as user-editable text, so each read needs a
    ''' numeric conversion that copes with empty or non-numeric input.
    ''' </summary>
    Public WithEvents txtDLTTripPoint As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtLowVoltageTripSetPoint As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtOpenCircuitAlarmDelayTime As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtDLTWaittime As DevExpress.XtraEditors.TextEdit
    Public WithEvents PanelControl9 As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' Although named like text boxes, this field and the next three are LabelControls, so the user
    ''' cannot type into them and their Text changes only from code.
    ''' </summary>
    Public WithEvents txtRelayStatus As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtDemandInput As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtAlertStatus As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtCompressorONOFF As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Public WithEvents PanelControl10 As DevExpress.XtraEditors.PanelControl
    Public WithEvents lblLineFreq As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblOperatingVoltageNew As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblMaximumCurrent As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblCT2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblCT1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The same holds here: txtPowerSupplyVoltage, txtLRA, txtRMS, txtCT2 and txtCT1 are
    ''' LabelControls used for display, not editable fields.
    ''' </summary>
    Public WithEvents txtPowerSupplyVoltage As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtLRA As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtRMS As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtCT2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtCT1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Each CheckEdit keeps its own Checked value; nothing in these declarations links chk60Hz with
    ''' chk50Hz or chk208V with chk110Volts, so any either-or rule between them has to be kept by
    ''' the code that handles their events.
    ''' </summary>
    Public WithEvents chk60Hz As DevExpress.XtraEditors.CheckEdit
    Public WithEvents chk50Hz As DevExpress.XtraEditors.CheckEdit
    Public WithEvents chk208V As DevExpress.XtraEditors.CheckEdit
    Public WithEvents chk110Volts As DevExpress.XtraEditors.CheckEdit
    Public WithEvents PanelControl12 As DevExpress.XtraEditors.PanelControl
    Public WithEvents lblPreviousAlert As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblWarningDisp As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblAlertBeingDisp As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' txtActiveAlarm, txtWarning and txtAlarmDisplayed are LabelControls as well, so alarm text
    ''' reaches them only through assignments in code.
    ''' </summary>
    Public WithEvents txtActiveAlarm As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtWarning As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtAlarmDisplayed As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblSensorTemp As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblThermisterTemp As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' txtShortCycling is a TextEdit, so unlike the status labels its text can be typed by the
    ''' user; a value read from it can be empty or non-numeric and must be converted with that in
    ''' mind.
    ''' </summary>
    Public WithEvents txtShortCycling As DevExpress.XtraEditors.TextEdit
    Public WithEvents PanelControl13 As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' The trailing 1 keeps these names distinct from txtFirmwareVer and txtCommSettings declared
    ''' below; VB names ignore case but not digits, so mixing up the two pairs writes to the other
    ''' label.
    ''' </summary>
    Public WithEvents txtFirmwareVer1 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtCommSettings1 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtProductCode As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtProductName As DevExpress.XtraEditors.LabelControl
    Public WithEvents XtratbTechInfo As DevExpress.XtraTab.XtraTabPage
    Public WithEvents PanelControl14 As DevExpress.XtraEditors.PanelControl
    Public WithEvents lblP510AEB As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the previous one, so the old bitmap's
    ''' resources stay held until it is disposed or collected.
    ''' </summary>
    Public WithEvents picAEB As System.Windows.Forms.PictureBox
    Public WithEvents lblWebsite As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtFirmwareVer As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtCommSettings As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' These columns are Private, so only this class can reach them.
    ''' </summary>
    Private WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents lblSelDeviceNo As DevExpress.XtraEditors.LabelControl
    Public WithEvents pnlStatus As DevExpress.XtraEditors.PanelControl
    Public WithEvents pnlConfig As DevExpress.XtraEditors.PanelControl
    Public WithEvents pnlAlarmHistory As DevExpress.XtraEditors.PanelControl
    Public WithEvents grpAlarmHistory As DevExpress.XtraEditors.GroupControl
    Public WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Public WithEvents grpCompressorHistory As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' FpCompHis, FpAlarmHis and FpRecentAlarms each come paired with a _Sheet1 field; rows are
    ''' read and written through the sheet, while the FpSpread field is the control placed on the
    ''' form.
    ''' </summary>
    Public WithEvents FpCompHis As FarPoint.Win.Spread.FpSpread
    Public WithEvents FpCompHis_Sheet1 As FarPoint.Win.Spread.SheetView
    Public WithEvents FpAlarmHis As FarPoint.Win.Spread.FpSpread
    Public WithEvents FpAlarmHis_Sheet1 As FarPoint.Win.Spread.SheetView
    Public WithEvents FpRecentAlarms As FarPoint.Win.Spread.FpSpread
    Public WithEvents FpRecentAlarms_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Click handlers on these SimpleButtons run on the UI thread, so a long save or write started
    ''' from one holds back timer ticks and redraws until it returns.
    ''' </summary>
    Public WithEvents btnSavetoExcel As DevExpress.XtraEditors.SimpleButton
    Public WithEvents chkEditValues As DevExpress.XtraEditors.CheckEdit
    Public WithEvents btnWriteLockOutEnable As DevExpress.XtraEditors.SimpleButton
    Public WithEvents btnWriteConfig As DevExpress.XtraEditors.SimpleButton
    Public WithEvents btnWriteToModuleTrans As DevExpress.XtraEditors.SimpleButton
    Public WithEvents lblToKnow As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A ComboBoxEdit's EditValue is an Object holding the selected item, or typed text when its
    ''' style allows typing, so an interval read from it needs conversion and can fail for text that
    ''' is not a number.
    ''' </summary>
    Public WithEvents cboDataLogTimeInterval As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' lblDatalogTimeInterval and lblAutoSave are plain Windows Forms Labels rather than DevExpress
    ''' controls, so DevExpress skins and LookAndFeel settings do not restyle them.
    ''' </summary>
    Public WithEvents lblDatalogTimeInterval As System.Windows.Forms.Label
    Public WithEvents btnSaveHistory As DevExpress.XtraEditors.SimpleButton
    Public WithEvents txtdemandForce As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblDemandForce As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The date is split across three TextEdits, so building a DateTime needs all three parsed; any
    ''' may be empty, and an out-of-range part such as month 13 makes the DateTime constructor throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public WithEvents txtYYYY As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtMM As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtDD As DevExpress.XtraEditors.TextEdit
    Public WithEvents lblDateFormat As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblMinONTime As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtMinONTime As DevExpress.XtraEditors.TextEdit
    Public WithEvents lblMinOFFTime As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtMinOFFTime As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' A RadioGroup reports its choice through EditValue, the Value of the selected item, and
    ''' through SelectedIndex, which is -1 while no item is selected.
    ''' </summary>
    Public WithEvents rbtnLoggingType As DevExpress.XtraEditors.RadioGroup
    Public WithEvents rdoBaudRate As DevExpress.XtraEditors.RadioGroup
    ''' <summary>
    ''' chkSetBaudRate is a separate CheckEdit, so rdoBaudRate keeps its selection whether or not
    ''' this box is checked; any dependency between them lives in event code.
    ''' </summary>
    Public WithEvents chkSetBaudRate As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Friend fields, unlike the Public ones above, are reachable only from code in the same
    ''' assembly, so other assemblies cannot read or replace these four editors.
    ''' </summary>
    Friend WithEvents txtMissingPhaseForCPA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHighDischargeLineTemperatureForCPA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkHighDischargeLineTemperatureForCPA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtLockOutonLockRotorForCPA As DevExpress.XtraEditors.TextEdit
    Public WithEvents lblIdentificationNumber As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may update controls
    ''' directly. While the handler runs, the UI is blocked and later ticks wait.
    ''' </summary>
    Public WithEvents TimerForDataLogging As System.Windows.Forms.Timer
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so it must not touch any control of this class.
    ''' ProgressChanged and RunWorkerCompleted come back on the UI thread when the worker was
    ''' started from it. Calling RunWorkerAsync while IsBusy is True throws
    ''' InvalidOperationException, so a timer tick that starts the worker has to check IsBusy first.
    ''' </summary>
    Public WithEvents BackgroundWorkerForDataLogging As System.ComponentModel.BackgroundWorker
    Public WithEvents chkAutoSave As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' A Windows Forms Timer takes its Interval in milliseconds and throws
    ''' ArgumentOutOfRangeException for values below 1, so an interval taken from this combo for a
    ''' timer must be converted to milliseconds and kept positive.
    ''' </summary>
    Public WithEvents cmbAutoSaveInterval As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents lblAutoSave As System.Windows.Forms.Label

    ' Public markers
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim blnDataLogging As Boolean
    ''Private Declaration
    Dim intBlankrow As Integer

    ''' <summary>
    ''' Both flags start False until code in this class sets them.
    ''' </summary>
    Dim bLogErr As Boolean
    ''' <summary>
    ''' Dim at class level declares a Private field, so blnDeviceRead, like the other Dim fields
    ''' here, is visible only inside this class.
    ''' </summary>
    Dim blnDeviceRead As Boolean

    '' Define String Array to hold respective values for data logging.

    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Dim m_Index As Integer

End Class
