Imports ErrorHandler

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Dim Variables"
    Dim PasswordEntered As String = "" 'Contains the password as per the password by user in Communication Tab

    'Added For Data Read From Memory.
    Public strDataLoggingTimePrevious(32) As String  'Holds the Data Logging Time that is read from device
    Public strDataLoggingTimePresent(32) As String  'Holds the present Data Logging time entered by the user
    ''' <summary>
    ''' Like every array declared here, an upper bound of 32 gives 33 elements, indexes 0 to 32.
    ''' </summary>
    Public blnChangedStatus(32) As Boolean
    Private strDate(32) As String
    Private strAlert(32) As String
    Private strWarnings(32) As String
    Private strRelay(32) As String
    Private strY(32) As String
    Private strIRValue(32) As String
    Private strISValue(32) As String
    Private strcurrentstart(32) As String
    Private strCurrentRun(32) As String
    Private strModuleVoltage(32) As String
    Private strPeakLRA(32) As String
    Private strDLT(32) As String
    Private strForcedDemand(32) As String
    Private strFileName As String = ""
    Public blnEditMode As Boolean = False
    Public blnEditBaudRate As Boolean = False
    Private blnSaveLoggedDataFor24Hours As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent must run before any child control on the panel is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'XtraUserControl_R1011 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer created no components. Managed parts are
        ' released only when disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs on both paths, so the control's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
