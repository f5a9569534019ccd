Partial Class XtraUserControl_MCU
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public WithEvents XtraTabControl As DevExpress.XtraTab.XtraTabControl
    Public WithEvents btnFactorySettings As DevExpress.XtraEditors.SimpleButton
    Public WithEvents grpUpdateConfigModule As DevExpress.XtraEditors.GroupControl
    Public WithEvents btnWriteToModuleTrans As DevExpress.XtraEditors.SimpleButton
    Public WithEvents btnWriteConfig As DevExpress.XtraEditors.SimpleButton
    Public WithEvents btnWriteConfig1 As DevExpress.XtraEditors.SimpleButton
End Class
