Partial Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public WithEvents XtraTabControl As DevExpress.XtraTab.XtraTabControl
    Public WithEvents chkClearHistory As DevExpress.XtraEditors.CheckEdit
    Public WithEvents chkRemoteReset As DevExpress.XtraEditors.CheckEdit
    Public WithEvents grpUpdateConfigModule As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblP510NORVITIX As DevExpress.XtraEditors.LabelControl
    Friend WithEvents picNORVITIX As System.Windows.Forms.PictureBox
    Friend WithEvents tlpAlert As DevExpress.Utils.ToolTipController
End Class
