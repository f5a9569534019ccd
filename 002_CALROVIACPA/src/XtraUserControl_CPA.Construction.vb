' Declares the control's per-slot state (text arrays and change flags indexed 0 to 32) together
' with edit-mode and logging flags, then builds the control through InitializeComponent. Dispose
' frees the components container before handing off to the base class.
Imports System
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports System.Timers
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports DevExpress.XtraEditors.Controls

Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer

    Dim PasswordEntered As String = ""

    ''' <summary>
    ''' VB array bounds are inclusive, so each array declared with (32) holds 33 elements, indices 0
    ''' through 32.
    ''' </summary>
    Public strDataLoggingTimePrevious(32) As String
    Public strDataLoggingTimePresent(32) As String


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

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True and the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on both paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
