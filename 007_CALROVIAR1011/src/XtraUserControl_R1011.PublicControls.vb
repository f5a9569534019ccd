' Declares the user control's control fields, making the tab control, two check boxes and group
' box public while keeping the label and picture box visible only within the assembly.
Imports ECTSerialPortComm
Imports System.IO.Ports
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl


    ''' <summary>
    ''' WithEvents lets methods in any part of this partial class handle these controls' events
    ''' through Handles clauses.
    ''' </summary>
    Public WithEvents XtraTabControl As DevExpress.XtraTab.XtraTabControl
    Public WithEvents chkClearHistory As DevExpress.XtraEditors.CheckEdit
    Public WithEvents chkRemoteReset As DevExpress.XtraEditors.CheckEdit
    Public WithEvents grpUpdateConfigModule As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblR1011NORVITIX As DevExpress.XtraEditors.LabelControl
    Friend WithEvents picNORVITIX As System.Windows.Forms.PictureBox
End Class
