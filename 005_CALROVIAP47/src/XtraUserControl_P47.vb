Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field here is declared Friend WithEvents, so code anywhere in the assembly can
    ''' reach it. Any method with a Handles clause naming it is attached again each time the field
    ''' is assigned, and those Handles clauses stop compiling if the WithEvents keyword is removed.
    ''' </summary>
    Friend WithEvents lblP470NORVITIX As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The text and check editors pair up by name stem (RemoteAlarm, ScrollHighTemp,
    ''' DebugMonitoringFeature). Renaming one side of a pair means renaming every Handles clause and
    ''' code reference to it as well.
    ''' </summary>
    Friend WithEvents txtRemoteAlarm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkRemoteAlarm As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtScrollHighTemp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkScrollHighTemp As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtDebugMonitoringFeature As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkDebugMonitoringFeature As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' picNORVITIX is a plain Windows Forms PictureBox rather than a DevExpress editor, so
    ''' DevExpress appearance settings given to the editors around it do not apply to it.
    ''' </summary>
    Friend WithEvents picNORVITIX As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each identity text field (product name and type, module and asset model and serial numbers)
    ''' has a matching label field with the same stem. Moving or removing one usually means doing
    ''' the same to its partner.
    ''' </summary>
    Friend WithEvents txtProductName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProductName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtModuleModelNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAssetModelNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProductType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAssetSerialNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtModuleSerialNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAssetSerialNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblModuleSerialNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblModuleModelNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProductType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAssetModelNumber As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' grpDIPSwitchStatus is a GroupControl, a captioned container. Its panel, text fields and
    ''' labels for slave address, baud rate, parity, network, short cycle and NTC protection are
    ''' only declared here, so where each sits depends on how they are added to containers.
    ''' </summary>
    Friend WithEvents grpDIPSwitchStatus As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl18 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtParity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBaudRate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSlaveAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblParity As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBaudRate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSlaveAddress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNTCProtection As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtShortCycleWarningOrLockout As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNetwork As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNTCProtection As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblShortCycleWarningOrLockout As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNetwork As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The oil lubrication trip, reset and lockout-count values are shown in TextEdit fields, which
    ''' hold text. Any numeric use needs a conversion that can fail on empty or non-numeric input.
    ''' </summary>
    Friend WithEvents txtOilLubricationTempReset As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOilLubricationTempTrip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblOilLubricationTempReset As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOilLubricationTempTrip As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNoOfEventsToOilLubricationTempLockout As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNoOfEventsToOilLubricationTempLockout As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl12 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkRemoteReset As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' grpCommand and its check editors (clear history, module reset, clear alarm, remote reset)
    ''' each carry a Boolean checked state that code can read or set.
    ''' </summary>
    Friend WithEvents grpCommand As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl19 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkClearHistory As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkModuleReset As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkClearAlarm As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblScrollHighTempResetUnits As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblScrollHighTempTripUnits As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The range labels are LabelControl display text only and put no limit on the TextEdit fields
    ''' next to them. Any range check must be made in code and kept in step with the text shown
    ''' here.
    ''' </summary>
    Friend WithEvents lblScrollHighTempTripRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblScrollHighTempResetRange As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' These range and units labels follow the same display-only rule as the scroll high
    ''' temperature range labels above.
    ''' </summary>
    Friend WithEvents lblCompressorRuntimeAsShortCycleRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNoOfEventsForShortCycleWarningRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNoOfEventsForSHTLockoutRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNoOfEventsForPhaseLockoutRange As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCompressorRuntimeAsShortCycleUnits As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkEditCompressorInformation As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' XtraScrollableControl1, GroupControl1 and PanelControl17 keep generic names. Any code that
    ''' refers to them must change with them if they are renamed.
    ''' </summary>
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl17 As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' XtraUserControl_HistoryCharts1 is typed as the XtraUserControl_HistoryCharts class, so this
    ''' control builds only together with that class.
    ''' </summary>
    Friend WithEvents XtraUserControl_HistoryCharts1 As XtraUserControl_HistoryCharts

    ''' <summary>
    ''' intBlankrow is the only field not tied to a control. It starts at 0, and being Private, only
    ''' code of this class, across all its partial parts, can read or change it.
    ''' </summary>
    Private intBlankrow As Integer
End Class
