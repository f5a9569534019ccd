' Builds the P47 user control through the designer's InitializeComponent, and on disposal releases
' the designer's component list before the base control cleans up.
Imports CALROVIA.All_Forms
Imports ECTSerialPortComm
Imports DevExpress.XtraEditors.Repository
Imports CALROVIA.MDC_Constants
Imports DevExpress.Utils
Imports ErrorHandler.clsErrorHandler
Imports CALROVIA.Enumaration
Imports DevExpress.XtraEditors
Imports CALROVIA.Function_CALROVIA

Partial Public Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer

    Dim objP47StandardModbus As New clsP47_StandardModbus
    Dim objP47 As New clsP47
    Dim m_Index As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'XtraUserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is true, not on the finalizer path; a
        ' control without designer components skips this call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, after the component list.
        MyBase.Dispose(disposing)
    End Sub

End Class
