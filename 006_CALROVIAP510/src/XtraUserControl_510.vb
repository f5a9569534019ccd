' Declares the controls and state fields of a DevExpress user control: labels, panels, group
' boxes, three FarPoint Spread grids, edit boxes, check boxes, radio groups, combo boxes, buttons,
' a tooltip controller, a timer and a background worker. Every control field is declared
' WithEvents, so methods of this class can attach to its events through Handles clauses. The
' DesignerGenerated attribute marks the class as maintained by the Windows Forms designer.
Imports System.Threading
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets any code in the same assembly read or replace these controls. Assigning a
    ''' new instance to a WithEvents field detaches any Handles-bound handlers from the old object
    ''' and attaches them to the new one.
    ''' </summary>
    Friend WithEvents lblP510AEB As DevExpress.XtraEditors.LabelControl
    Friend WithEvents picAEB As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The ten text-box columns are named Column1 to Column10 but declared out of numeric order, so
    ''' refer to them by name rather than by where they appear here.
    ''' </summary>
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSelDeviceNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tlpAlert As DevExpress.Utils.ToolTipController
    Friend WithEvents pnlStatus As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlConfig As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlAlarmHistory As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlDebugInfo As DevExpress.XtraEditors.PanelControl
    Friend WithEvents grpAlarmHistory As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpCompressorHistory As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Each FpSpread is paired with a SheetView field. The FpSpread is the hosting control, while
    ''' the sheet is where rows and cells are read and written.
    ''' </summary>
    Friend WithEvents FpCompHis As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpCompHis_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpAlarmHis As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpAlarmHis_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpRecentAlarms As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpRecentAlarms_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblLockedRotorRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMissingPhaseRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHighDischargeTemperatureRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSavetoExcel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkEditValues As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnWriteLockOutEnable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnWriteConfig As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnWriteToModuleTrans As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblToKnow As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDataLogTimeInterval As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblDatalogTimeInterval As System.Windows.Forms.Label
    Friend WithEvents btnSaveHistory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSystemTrip As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkSystemTrp As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblSystemTripRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSystemTrip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rbtnLoggingType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lblReversePhaseRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rdoBaudRate As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chkSetBaudRate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblModuleSerialNumber As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, but a BackgroundWorker runs DoWork on a
    ''' thread-pool thread. Code in DoWork must not touch these controls directly; it should pass
    ''' results back through ReportProgress or RunWorkerCompleted, which are raised on the thread
    ''' that started the worker.
    ''' </summary>
    Friend WithEvents TimerForDataLogging As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorkerForDataLogging As System.ComponentModel.BackgroundWorker
    Friend WithEvents chkAutoSave As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbAutoSaveInterval As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblAutoSave As System.Windows.Forms.Label
    Friend WithEvents lblDemandForced As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDemandForced As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblModulePartNo As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' Until code assigns them, the private Boolean flags here start as False and the Integer
    ''' fields start at 0.
    ''' </summary>
    Private blnDataLogging As Boolean


    Private intBlankrow As Integer
    Private bLogErr As Boolean
    Private blnDeviceRead As Boolean

    ''' <summary>
    ''' blnEditMode and blnEditBaudRate are public fields rather than properties, so any holder of
    ''' this control can change them and no notification is raised.
    ''' </summary>
    Public blnEditMode As Boolean

    ''' <summary>
    ''' m_Index is private and starts at 0 until assigned.
    ''' </summary>
    Private m_Index As Integer
    Public blnEditBaudRate As Boolean

End Class
