' Creates and disposes a DevExpress user control and declares per-index string arrays for logged
' readings plus change flags, all sharing upper bound 32.
Imports DevExpress.XtraEditors.XtraMessageBox
Imports DevExpress.Data
Imports ECTSerialPortComm.StringUtilityFunctions
Imports ECTSerialPortComm.SerialCommunication

Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer

    Dim PasswordEntered As String = ""
    ''' <summary>
    ''' VB array bounds are upper limits, so each of these arrays has 33 elements, indexed 0 to 32.
    ''' </summary>
    Public strDataLoggingTimePrevious(32), strDataLoggingTimePresent(32) As String
    Public blnChangedStatus(32) As Boolean
    Dim strDate(32), strAlert(32), strWarnings(32), strRelay(32), strY(32), strIRValue(32), strISValue(32), strcurrentstart(32), strCurrentRun(32), strModuleVoltage(32), strPeakLRA(32), strDLT(32), strForcedDemand(32) As String
    Dim strFileName As String = ""
    Dim blnSaveLoggedDataFor24Hours As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, and only if any were
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
