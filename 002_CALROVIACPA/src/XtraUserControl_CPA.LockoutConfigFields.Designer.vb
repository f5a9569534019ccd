Partial Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents txtIdentificationNo As DevExpress.XtraEditors.TextEdit
    Public WithEvents chkBumpStart As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents grpCtrlLockOutForCPA As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblSystemTripRangeForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSystemTripForCPA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSystemTripForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkSystemTrpForCPA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblReversePhaseForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLockOutonLockRotorForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMissingPhaseForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblReversePhaseRangeForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLockedRotorRangeForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMissingPhaseRangeForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHighDischargeTemperatureRangeForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHighDischargeLineTemperatureForCPA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkReversePhaseForCPA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkLockOutonLockRotorForCPA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkMissingPhaseForCPA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtReversePhaseForCPA As DevExpress.XtraEditors.TextEdit
End Class
