' Declares the designer half of a DevExpress user control: a component container, WithEvents
' references to its tab pages, panels, labels, picture boxes, check and radio editors, FarPoint
' spread grids with their sheets, and two working fields. The constructor runs
' InitializeComponent, which builds and wires these controls, so they are usable only after
' construction. Dispose frees the component container only when called with disposing true, then
' always passes to the base control.
#Region " Imports "

Imports ECTSerialPortComm.clsSerialPort

Imports CALROVIA.Galtatro.GaltatroParentCmds
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports ErrorHandler

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Private Members"

    ''' <summary>
    ''' Holds components that the designer adds, so that Dispose can release them together; it may
    ''' stay Nothing, which is why Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in this partial class handle these controls' events with
    ''' Handles clauses, and Friend makes each control reachable from the rest of the assembly.
    ''' </summary>
    Friend WithEvents pnlCtrlMainUserCtrl As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtratbStatus As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlStatus As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtratbConfig As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlConfig As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtratbAdminList As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlDeviceInfo As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtratbAlarmHistory As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtratbUserList As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlDataLog As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnExportToExcel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtratbTechInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl15 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblP470AEB As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblP470Website As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSelDeviceNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSalesInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblQRCode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkEditValues As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents rdGrpLocation As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents picAEB As System.Windows.Forms.PictureBox
    Friend WithEvents PanelControl12 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkRemoteReset As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' Each FpSpread field is followed by a SheetView field with the same name plus _Sheet1, which
    ''' is the sheet that grid shows.
    ''' </summary>
    Friend WithEvents fpSpreadIdentification As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadIdentification_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadAnalogInput As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadAnalogInput_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadDigitalInput As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadDigitalInput_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadAnalogOutput As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadAnalogOutput_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadDigitalOutput As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadDigitalOutput_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadActiveAlarm As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadActiveAlarm_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadLatest50Alarms As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadLatest50Alarms_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadSetupSection As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadSetupSection_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpLockoutControl As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpLockoutControl_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadDefrostSection As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadDefrostSection_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadUserList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadUserList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpSpreadAdminList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpSpreadAdminList_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' These two labels are plain Windows Forms labels rather than DevExpress LabelControls like
    ''' the others above.
    ''' </summary>
    Friend WithEvents lblUserListNotAvailableMessage As System.Windows.Forms.Label
    Friend WithEvents lblAdminListNotAvailableMessage As System.Windows.Forms.Label

    ''' <summary>
    ''' One ComboBoxCellType is created per control instance as the fields initialize, before the
    ''' constructor body runs, and any code in the class that uses cb shares it.
    ''' </summary>
    Dim cb As New ComboBoxCellType()
    ''' <summary>
    ''' Starts as False, the default for Boolean, until code in the class assigns it.
    ''' </summary>
    Dim blnReturnValue As Boolean

#End Region

    ''' <summary>
    ''' InitializeComponent must run first: until it does, every control field above is Nothing and
    ''' touching one throws a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False on the finalizer path, when managed components must not be touched,
        ' so the container is released only on an explicit Dispose and only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the base XtraUserControl always gets to release its own
        ' resources, whether or not components was disposed.
        MyBase.Dispose(disposing)
    End Sub

End Class
