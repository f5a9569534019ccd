' Main menu form of the application: it declares the form's controls, timers, a background worker
' and several hosted user controls as WithEvents fields, plus public flags and counters that other
' code reads and sets as shared state. The constructor runs InitializeComponent to build the form.
' Dispose later releases the component container before handing off to the base form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraEditors.Repository
Imports System.Media
Imports System.Management
Imports System.ComponentModel
Imports System.Threading
Imports DevExpress.LookAndFeel
Imports System.Net.NetworkInformation
Imports System.Threading.Timer
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XtraFinalMainMenuForm
    Inherits XtraForm

    ''' <summary>
    ''' Because these fields are WithEvents, any method with a Handles clause on one of them
    ''' receives that control's events, and assigning a new object to the field moves those handlers
    ''' to it.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents NavBarItem4 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem19 As DevExpress.XtraNavBar.NavBarItem
    ''' <summary>
    ''' System.Windows.Forms timers raise Tick on the UI thread, so their handlers can update
    ''' controls directly without Invoke.
    ''' </summary>
    Friend WithEvents tmrShowDLog As System.Windows.Forms.Timer
    ''' <summary>
    ''' A BackgroundWorker runs DoWork on a thread-pool thread, so controls must be touched only
    ''' from ProgressChanged, RunWorkerCompleted or through Invoke, never from DoWork itself.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrShowTime As System.Windows.Forms.Timer
    Friend WithEvents tmrCountDown As System.Windows.Forms.Timer
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarToolbarsListItem1 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents barStaticItmTime As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItmSelected As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItmMsg As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItmAppMsg As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItmAppTime As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents DockPanel1 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents pnlParent As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' These fields hold user controls from this project and other namespaces, hosted on the form
    ''' like any other control.
    ''' </summary>
    Friend WithEvents XtraInitialScreen1 As FenvoLio.XtraInitialScreen
    Friend WithEvents XtraTroubleshooting1 As FenvoLio.xtraTroubleshooting
    Friend WithEvents uctrlAppConfig As FenvoLio.xtraAppConfig
    Friend WithEvents XtraUserControl_5101 As CALROVIA.P510.XtraUserControl_510
    Friend WithEvents XtraUserControl_4701 As CALROVIA.P47.XtraUserControl_P47
    Friend WithEvents XtraUserControl_CPA1 As CALROVIA.CPA.XtraUserControl_CPA
    Friend WithEvents XtraUserControl_R10111 As CALROVIA.R1011.XtraUserControl_R1011
    Friend WithEvents navBarCtrlViewDevices As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents navBarGrpCommonConfig As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents navBarItemConfig As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navBarItmTroubleShoot As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navbarAutoScan As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navbarSetInterval As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navbarAbout As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navBarItmHelp As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarGroupControlContainer1 As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents btnAbout As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSetInterval As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSimple As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NavBarOperations As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarUpdateApplication As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarItemUpdates As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navBarGrpCSP As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarItem3 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navBarGrpPrj510 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarItem5 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem6 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem20 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem8 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem1 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents navBarGrpCPA As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents navBarGrpP47 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents navBarGrpR1011 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents navBarGrpGaltatro As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents navbarUnits As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents XtraUserControl_Galtatro1 As CALROVIA.Galtatro.XtraUserControl_Galtatro
    Friend WithEvents XtraUserControl_MCU1 As CALROVIA.MCU.XtraUserControl_MCU
    Friend WithEvents navBarGrpMCU As DevExpress.XtraNavBar.NavBarGroup

#Region "** --- Variable Declaration ---**"
    ''' <summary>
    ''' Public fields form the form's shared state: any code holding a reference to this form can
    ''' read or change them, and no locking is applied to them.
    ''' </summary>
    Public blnIsPwdValidated As Boolean = False
    ''' <summary>
    ''' In VB the number in the declaration is the upper bound, not the length, so (32) gives 33
    ''' elements indexed 0 through 32, all starting False.
    ''' </summary>
    Public blnModulesScanned(32) As Boolean
    Public blnAutoScanningFinished As Boolean = False
    ''' <summary>
    ''' Sized like blnModulesScanned, with indices 0 to 32, so the same index can refer to the same
    ''' slot in both arrays.
    ''' </summary>
    Public blnTesterPresentModule(32) As Boolean
    Public blnReadModuleInfo As Boolean
    Public blnTroubleShootingVisible As Boolean
    ''' <summary>
    ''' The counter starts at 0 and boolDoneCntDn starts False, so nothing counts as finished before
    ''' the first countdown runs.
    ''' </summary>
    Public intCntDwnTm As Integer = 0
    Public boolDoneCntDn As Boolean = False
    Public bPopulatingData As Boolean
    Public intFoundModels As Integer
    Public blnCommunicationStarted As Boolean = False
    ''' <summary>
    ''' Dim at class level makes the field Private, so unlike the flags above it only this class can
    ''' change it.
    ''' </summary>
    Dim blnCloseApp As Boolean = False
    ''' <summary>
    ''' Container that holds components added to the form; Dispose releases it only when it has been
    ''' created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public IsPortClosed As Boolean = False
    Public blnAutoScanDevice As Boolean
    Public blnConfigFileDisplayed As Boolean = False
#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents fields refer to real controls before
    ''' any other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "  ---- Dispose ----  "
    ''' <summary>
    ''' disposing is True when called through Dispose(), so the managed components are released;
    ''' when it is False, that step is skipped. The Nothing check covers a form whose container was
    ''' never created.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, even when components is Nothing, so XtraForm still releases
        ' its own resources.
        MyBase.Dispose(disposing)
    End Sub
#End Region


End Class
