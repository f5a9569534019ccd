Imports ECTSerialPortComm.ECTComm

Imports ErrorHandler.PublicMethod
Imports FarPoint.Win.Spread
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These three are TextEdit controls, so unlike the LabelControl fields further down a user can
    ''' type into them; their Text is always a String, so numeric use needs parsing, and a blank or
    ''' non-numeric entry will fail a strict conversion.
    ''' </summary>
    Friend WithEvents txtLowVoltageTripSetPoint As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOpenCircuitAlarmDelayTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDLTWaittime As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Each Friend WithEvents field can appear in a Handles clause anywhere in the assembly, and
    ''' assigning a different control to one of these fields moves any Handles-bound event handlers
    ''' from the old instance to the new one, so a control swapped in at run time keeps its
    ''' handlers.
    ''' </summary>
    Friend WithEvents PanelControl9 As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' Despite the txt prefix, these are LabelControls, so they only display text and never take
    ''' user input.
    ''' </summary>
    Friend WithEvents txtRelayStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDemandInput As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAlertStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCompressorONOFF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The numbered labels carry only their designer names, so their role is found from where code
    ''' sets their Text rather than from the name.
    ''' </summary>
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl10 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblLineFreq As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOperatingVoltageNew As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMaximumCurrent As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCT2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCT1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' These txt-named fields are also LabelControls and can only be set from code.
    ''' </summary>
    Friend WithEvents txtPowerSupplyVoltage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLRA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRMS As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCT2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCT1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' These four CheckEdit boxes each expose their own Boolean Checked value and raise
    ''' CheckedChanged when it changes.
    ''' </summary>
    Friend WithEvents chk60Hz As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chk50Hz As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chk208V As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chk110Volts As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl11 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chk250Valve As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTopCap As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl12 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblPreviousAlert As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAlertBeingDisp As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' These two are labels as well, not text editors.
    ''' </summary>
    Friend WithEvents txtActiveAlarm As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAlarmDisplayed As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSensorTemp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblThermisterTemp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' txtShortCycling is a TextEdit, so unlike the labels declared around it the user can change
    ''' its value.
    ''' </summary>
    Friend WithEvents txtShortCycling As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl13 As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' The firmware, settings and product fields are labels, so the user cannot edit them.
    ''' </summary>
    Friend WithEvents txtFirmwareVer1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCommSettings1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProductCode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProductName As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' XtraTabPage is one page of a DevExpress tab control, and the controls placed on it are shown
    ''' only while that page is selected.
    ''' </summary>
    Friend WithEvents XtratbTechInfo As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl14 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblR1011AEB As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' picAEB is a plain Windows Forms PictureBox rather than a DevExpress control, so its image
    ''' and sizing behaviour follow the standard WinForms properties.
    ''' </summary>
    Friend WithEvents picAEB As System.Windows.Forms.PictureBox
    Friend WithEvents lblWebsite As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFirmwareVer As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCommSettings As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' btnAlertHelp is the only SimpleButton field declared here, and because it is WithEvents its
    ''' Click can be handled through a Handles clause.
    ''' </summary>
    Friend WithEvents btnAlertHelp As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' These four DataGridViewTextBoxColumn fields describe text columns for a Windows Forms grid,
    ''' where each cell value is held as an Object and displayed as text.
    ''' </summary>
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl48 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl49 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl50 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl53 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl57 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl58 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl59 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl60 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl61 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl62 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Twelve TextEdit boxes, suffixed 0 through 11, are declared out of numeric order; declaration
    ''' order has no effect, so code reaches each one by its name, and a loop over all twelve needs
    ''' its own list of these fields.
    ''' </summary>
    Friend WithEvents txtRollingAverageBuffer8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRollingAverageBuffer0 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' The GroupControl draws a captioned frame, fpShortCycleCounters is a FarPoint spreadsheet
    ''' control, and the SheetView field gives access to one of its sheets, where rows and cells are
    ''' read and written.
    ''' </summary>
    Friend WithEvents grpShortCycleCounters As DevExpress.XtraEditors.GroupControl
    Friend WithEvents fpShortCycleCounters As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpShortCycleCounters_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblUnloaderPeriod As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The same check applies here: SelectedIndex is -1 when no auto-save interval has been picked.
    ''' </summary>
    Friend WithEvents cmbAutoSaveInterval As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' lblAutoSave is a standard Windows Forms Label, not a DevExpress LabelControl like the other
    ''' labels, so its properties and styling are the WinForms ones.
    ''' </summary>
    Friend WithEvents lblAutoSave As System.Windows.Forms.Label
    ''' <summary>
    ''' chkAutoSave's Checked value and the selection in cmbAutoSaveInterval are separate states, so
    ''' the box can be checked while SelectedIndex is still -1 and no interval has been chosen.
    ''' </summary>
    Friend WithEvents chkAutoSave As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' A class-level Dim is Private, and this flag starts False, so it reads False until code sets
    ''' it.
    ''' </summary>
    Dim blnDataLogging As Boolean
    ''' <summary>
    ''' Private, and it starts at 0.
    ''' </summary>
    Dim intBlankrow As Integer
    ''' <summary>
    ''' Private, and it starts False.
    ''' </summary>
    Dim bLogErr As Boolean


    ''' <summary>
    ''' Private, and it stays False until code assigns it.
    ''' </summary>
    Dim blnDeviceRead As Boolean

    ''' <summary>
    ''' Private, and it starts at 0.
    ''' </summary>
    Dim m_Index As Integer
End Class
