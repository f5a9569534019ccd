Partial Class XtraUserControl_CPA
	Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnlCtrlMainUserCtrl As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtratbStatus As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlStatus As DevExpress.XtraEditors.PanelControl
    Friend WithEvents grpCtrlAnalogData As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpCSPCodeDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpCtrlStatus As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtratbConfig As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlConfig As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpCtrlComAsset As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtratbDevice As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlDeviceInfo As DevExpress.XtraEditors.PanelControl
    Friend WithEvents grpCtrlDeviceInfo As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtratbHistory As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTbAlaramHis As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtratbDataLog As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlCtrlDataLog As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnBrowse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FBDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pnlLoggingData As DevExpress.XtraEditors.PanelControl
End Class
