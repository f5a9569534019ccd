Partial Class XtraFinalMainMenuForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraFinalMainMenuForm))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.NavBarItem4 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem19 = New DevExpress.XtraNavBar.NavBarItem
        Me.tmrShowDLog = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.tmrShowTime = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCountDown = New System.Windows.Forms.Timer(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.barStaticItmTime = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItmSelected = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItmMsg = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItmAppTime = New DevExpress.XtraBars.BarStaticItem
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.DockPanel1 = New DevExpress.XtraBars.Docking.DockPanel
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer
        Me.navBarCtrlViewDevices = New DevExpress.XtraNavBar.NavBarControl
        Me.navBarGrpCommonConfig = New DevExpress.XtraNavBar.NavBarGroup
        Me.navBarItemConfig = New DevExpress.XtraNavBar.NavBarItem
        Me.navBarItmTroubleShoot = New DevExpress.XtraNavBar.NavBarItem
        Me.navbarAutoScan = New DevExpress.XtraNavBar.NavBarItem
        Me.navbarSetInterval = New DevExpress.XtraNavBar.NavBarItem
        Me.navbarAbout = New DevExpress.XtraNavBar.NavBarItem
        Me.navBarItmHelp = New DevExpress.XtraNavBar.NavBarItem
        Me.navbarUnits = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarGroupControlContainer1 = New DevExpress.XtraNavBar.NavBarGroupControlContainer
        Me.btnAbout = New DevExpress.XtraEditors.SimpleButton
        Me.btnSetInterval = New DevExpress.XtraEditors.SimpleButton
        Me.btnSimple = New DevExpress.XtraEditors.SimpleButton
        Me.NavBarOperations = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarUpdateApplication = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItemUpdates = New DevExpress.XtraNavBar.NavBarItem
        Me.navBarGrpCSP = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem3 = New DevExpress.XtraNavBar.NavBarItem
        Me.navBarGrpPrj510 = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem5 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem6 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem20 = New DevExpress.XtraNavBar.NavBarItem
        Me.navBarGrpCPA = New DevExpress.XtraNavBar.NavBarGroup
        Me.navBarGrpP47 = New DevExpress.XtraNavBar.NavBarGroup
        Me.navBarGrpR1011 = New DevExpress.XtraNavBar.NavBarGroup
        Me.navBarGrpGaltatro = New DevExpress.XtraNavBar.NavBarGroup
        Me.navBarGrpMCU = New DevExpress.XtraNavBar.NavBarGroup
        Me.NavBarItem8 = New DevExpress.XtraNavBar.NavBarItem
        Me.NavBarItem1 = New DevExpress.XtraNavBar.NavBarItem
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItmAppMsg = New DevExpress.XtraBars.BarStaticItem
        Me.pnlParent = New DevExpress.XtraEditors.PanelControl
        Me.XtraInitialScreen1 = New FenvoLio.XtraInitialScreen
        Me.XtraTroubleshooting1 = New FenvoLio.xtraTroubleshooting
        Me.uctrlAppConfig = New FenvoLio.xtraAppConfig
        Me.XtraUserControl_5101 = New CALROVIA.P510.XtraUserControl_510
        Me.XtraUserControl_4701 = New CALROVIA.P47.XtraUserControl_P47
        Me.XtraUserControl_CPA1 = New CALROVIA.CPA.XtraUserControl_CPA
        Me.XtraUserControl_R10111 = New CALROVIA.R1011.XtraUserControl_R1011
        Me.XtraUserControl_Galtatro1 = New CALROVIA.Galtatro.XtraUserControl_Galtatro
        Me.XtraUserControl_MCU1 = New CALROVIA.MCU.XtraUserControl_MCU
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockPanel1.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.navBarCtrlViewDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navBarCtrlViewDevices.SuspendLayout()
        Me.NavBarGroupControlContainer1.SuspendLayout()
        CType(Me.pnlParent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlParent.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "root.bmp")
        Me.ImageList1.Images.SetKeyName(8, "Green.bmp")
        Me.ImageList1.Images.SetKeyName(9, "RED.bmp")
        Me.ImageList1.Images.SetKeyName(10, "GreenTest.bmp")
        Me.ImageList1.Images.SetKeyName(11, "RedTest.bmp")
        Me.ImageList1.Images.SetKeyName(12, "LedRed.ico")
        Me.ImageList1.Images.SetKeyName(13, "LedGreen.ico")
        Me.ImageList1.Images.SetKeyName(14, "LedNone.ico")
        Me.ImageList1.Images.SetKeyName(15, "safety_box_hot_64.png")
        Me.ImageList1.Images.SetKeyName(16, "safety_box_hot_128.png")
        Me.ImageList1.Images.SetKeyName(17, "signal_128.png")
        Me.ImageList1.Images.SetKeyName(18, "time.png")
        Me.ImageList1.Images.SetKeyName(19, "Scan.png")
        Me.ImageList1.Images.SetKeyName(20, "Search.png")
        Me.ImageList1.Images.SetKeyName(21, "CPA.ico")
        Me.ImageList1.Images.SetKeyName(22, "clock_time.png")
        Me.ImageList1.Images.SetKeyName(23, "Forward_Arrow.PNG")
        Me.ImageList1.Images.SetKeyName(24, "utilities.png")
        Me.ImageList1.Images.SetKeyName(25, "arrow.png")
        Me.ImageList1.Images.SetKeyName(26, "Right Arrow.png")
        Me.ImageList1.Images.SetKeyName(27, "Transfer.png")
        Me.ImageList1.Images.SetKeyName(28, "copy_icon.jpg")
        Me.ImageList1.Images.SetKeyName(29, "configure-2.png")
        Me.ImageList1.Images.SetKeyName(30, "jquery_delete.png")
        Me.ImageList1.Images.SetKeyName(31, "hi-78-2.png")
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(830, 45)
        '
        'NavBarItem4
        '
        Me.NavBarItem4.Caption = "CSP - 02"
        Me.NavBarItem4.Name = "NavBarItem4"
        Me.NavBarItem4.SmallImageIndex = 13
        '
        'NavBarItem19
        '
        Me.NavBarItem19.Caption = "P510-21"
        Me.NavBarItem19.Name = "NavBarItem19"
        Me.NavBarItem19.SmallImageIndex = 13
        '
        'tmrShowDLog
        '
        Me.tmrShowDLog.Interval = 10000
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'tmrShowTime
        '
        Me.tmrShowTime.Interval = 1000
        '
        'tmrCountDown
        '
        Me.tmrCountDown.Interval = 1000
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.BarDockControl1)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockManager = Me.DockManager1
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarSubItem1, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarToolbarsListItem1, Me.barStaticItmTime, Me.BarStaticItem1, Me.BarStaticItem2, Me.BarStaticItmSelected, Me.BarStaticItmMsg, Me.BarStaticItmAppTime})
        Me.BarManager1.MaxItemId = 11
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItmTime), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarStaticItmSelected, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItmMsg), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItmAppTime)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'barStaticItmTime
        '
        Me.barStaticItmTime.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.barStaticItmTime.Id = 4
        Me.barStaticItmTime.Name = "barStaticItmTime"
        Me.barStaticItmTime.TextAlignment = System.Drawing.StringAlignment.Near
        Me.barStaticItmTime.Width = 100
        '
        'BarStaticItmSelected
        '
        Me.BarStaticItmSelected.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.BarStaticItmSelected.Id = 8
        Me.BarStaticItmSelected.Name = "BarStaticItmSelected"
        Me.BarStaticItmSelected.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItmSelected.Width = 300
        '
        'BarStaticItmMsg
        '
        Me.BarStaticItmMsg.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.BarStaticItmMsg.Id = 9
        Me.BarStaticItmMsg.Name = "BarStaticItmMsg"
        Me.BarStaticItmMsg.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItmMsg.Width = 200
        '
        'BarStaticItmAppTime
        '
        Me.BarStaticItmAppTime.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.BarStaticItmAppTime.Id = 10
        Me.BarStaticItmAppTime.Name = "BarStaticItmAppTime"
        Me.BarStaticItmAppTime.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItmAppTime.Width = 300
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Size = New System.Drawing.Size(1028, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 629)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1028, 25)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 629)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1028, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 629)
        '
        'DockManager1
        '
        Me.DockManager1.Form = Me
        Me.DockManager1.MenuManager = Me.BarManager1
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.DockPanel1})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'DockPanel1
        '
        Me.DockPanel1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DockPanel1.Appearance.Options.UseFont = True
        Me.DockPanel1.Controls.Add(Me.DockPanel1_Container)
        Me.DockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.DockPanel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DockPanel1.ID = New System.Guid("1678a802-6bdb-401f-abf0-f7e8555f3458")
        Me.DockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.Options.AllowDockBottom = False
        Me.DockPanel1.Options.AllowDockTop = False
        Me.DockPanel1.Options.ShowCloseButton = False
        Me.DockPanel1.OriginalSize = New System.Drawing.Size(230, 200)
        Me.DockPanel1.Size = New System.Drawing.Size(230, 629)
        Me.DockPanel1.Text = "Configuration Panel"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.navBarCtrlViewDevices)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(4, 23)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(222, 602)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'navBarCtrlViewDevices
        '
        Me.navBarCtrlViewDevices.ActiveGroup = Me.navBarGrpCommonConfig
        Me.navBarCtrlViewDevices.AllowSelectedLink = True
        Me.navBarCtrlViewDevices.Appearance.Background.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.navBarCtrlViewDevices.Appearance.Background.Options.UseBackColor = True
        Me.navBarCtrlViewDevices.Appearance.GroupHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.navBarCtrlViewDevices.Appearance.GroupHeader.Options.UseFont = True
        Me.navBarCtrlViewDevices.Appearance.Item.Options.UseBackColor = True
        Me.navBarCtrlViewDevices.Appearance.ItemActive.BackColor = System.Drawing.Color.Yellow
        Me.navBarCtrlViewDevices.Appearance.ItemActive.BackColor2 = System.Drawing.Color.Yellow
        Me.navBarCtrlViewDevices.Appearance.ItemActive.Options.UseBackColor = True
        Me.navBarCtrlViewDevices.Appearance.ItemHotTracked.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.navBarCtrlViewDevices.Appearance.ItemHotTracked.BorderColor = System.Drawing.Color.Red
        Me.navBarCtrlViewDevices.Appearance.ItemHotTracked.Options.UseBackColor = True
        Me.navBarCtrlViewDevices.Appearance.ItemHotTracked.Options.UseBorderColor = True
        Me.navBarCtrlViewDevices.Appearance.ItemPressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.navBarCtrlViewDevices.Appearance.ItemPressed.BorderColor = System.Drawing.Color.Red
        Me.navBarCtrlViewDevices.Appearance.ItemPressed.Options.UseBackColor = True
        Me.navBarCtrlViewDevices.Appearance.ItemPressed.Options.UseBorderColor = True
        Me.navBarCtrlViewDevices.Appearance.NavigationPaneHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.navBarCtrlViewDevices.Appearance.NavigationPaneHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.navBarCtrlViewDevices.Appearance.NavigationPaneHeader.Options.UseBackColor = True
        Me.navBarCtrlViewDevices.Appearance.NavigationPaneHeader.Options.UseFont = True
        Me.navBarCtrlViewDevices.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.navBarCtrlViewDevices.Controls.Add(Me.NavBarGroupControlContainer1)
        Me.navBarCtrlViewDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navBarCtrlViewDevices.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.navBarCtrlViewDevices.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarOperations, Me.navBarGrpCommonConfig, Me.NavBarUpdateApplication, Me.navBarGrpCSP, Me.navBarGrpPrj510, Me.navBarGrpCPA, Me.navBarGrpP47, Me.navBarGrpR1011, Me.navBarGrpGaltatro, Me.navBarGrpMCU})
        Me.navBarCtrlViewDevices.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.navBarItemConfig, Me.NavBarItem3, Me.NavBarItem5, Me.NavBarItem6, Me.NavBarItem8, Me.NavBarItem20, Me.NavBarItem1, Me.navbarAutoScan, Me.navbarSetInterval, Me.navbarAbout, Me.navBarItmTroubleShoot, Me.navBarItmHelp, Me.NavBarItemUpdates, Me.navbarUnits})
        Me.navBarCtrlViewDevices.Location = New System.Drawing.Point(0, 0)
        Me.navBarCtrlViewDevices.LookAndFeel.SkinName = "Black"
        Me.navBarCtrlViewDevices.Name = "navBarCtrlViewDevices"
        Me.navBarCtrlViewDevices.OptionsNavPane.ExpandedWidth = 222
        Me.navBarCtrlViewDevices.Size = New System.Drawing.Size(222, 602)
        Me.navBarCtrlViewDevices.SmallImages = Me.ImageList1
        Me.navBarCtrlViewDevices.TabIndex = 3
        Me.navBarCtrlViewDevices.Text = "NavBarControl1"
        Me.navBarCtrlViewDevices.View = New DevExpress.XtraNavBar.ViewInfo.StandardSkinExplorerBarViewInfoRegistrator("Blue")
        '
        'navBarGrpCommonConfig
        '
        Me.navBarGrpCommonConfig.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpCommonConfig.Appearance.Options.UseFont = True
        Me.navBarGrpCommonConfig.Appearance.Options.UseTextOptions = True
        Me.navBarGrpCommonConfig.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.navBarGrpCommonConfig.AppearanceHotTracked.BackColor = System.Drawing.Color.Yellow
        Me.navBarGrpCommonConfig.AppearanceHotTracked.BackColor2 = System.Drawing.Color.Yellow
        Me.navBarGrpCommonConfig.AppearanceHotTracked.Options.UseBackColor = True
        Me.navBarGrpCommonConfig.Caption = "Application Configuration"
        Me.navBarGrpCommonConfig.DragDropFlags = DevExpress.XtraNavBar.NavBarDragDrop.None
        Me.navBarGrpCommonConfig.Expanded = True
        Me.navBarGrpCommonConfig.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.navBarItemConfig), New DevExpress.XtraNavBar.NavBarItemLink(Me.navBarItmTroubleShoot), New DevExpress.XtraNavBar.NavBarItemLink(Me.navbarAutoScan), New DevExpress.XtraNavBar.NavBarItemLink(Me.navbarSetInterval), New DevExpress.XtraNavBar.NavBarItemLink(Me.navbarAbout), New DevExpress.XtraNavBar.NavBarItemLink(Me.navBarItmHelp), New DevExpress.XtraNavBar.NavBarItemLink(Me.navbarUnits)})
        Me.navBarGrpCommonConfig.Name = "navBarGrpCommonConfig"
        '
        'navBarItemConfig
        '
        Me.navBarItemConfig.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.navBarItemConfig.Appearance.Options.UseFont = True
        Me.navBarItemConfig.Caption = "Network Configuration"
        Me.navBarItemConfig.Name = "navBarItemConfig"
        Me.navBarItemConfig.SmallImageIndex = 25
        '
        'navBarItmTroubleShoot
        '
        Me.navBarItmTroubleShoot.Caption = "Troubleshooting"
        Me.navBarItmTroubleShoot.Name = "navBarItmTroubleShoot"
        Me.navBarItmTroubleShoot.Visible = False
        '
        'navbarAutoScan
        '
        Me.navbarAutoScan.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.navbarAutoScan.Appearance.Options.UseFont = True
        Me.navbarAutoScan.Caption = "AutoScan"
        Me.navbarAutoScan.Name = "navbarAutoScan"
        Me.navbarAutoScan.SmallImageIndex = 25
        '
        'navbarSetInterval
        '
        Me.navbarSetInterval.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.navbarSetInterval.Appearance.Options.UseFont = True
        Me.navbarSetInterval.Caption = "Set Polling Interval"
        Me.navbarSetInterval.Name = "navbarSetInterval"
        Me.navbarSetInterval.SmallImageIndex = 25
        '
        'navbarAbout
        '
        Me.navbarAbout.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.navbarAbout.Appearance.Options.UseFont = True
        Me.navbarAbout.Caption = "About"
        Me.navbarAbout.Name = "navbarAbout"
        Me.navbarAbout.SmallImageIndex = 25
        '
        'navBarItmHelp
        '
        Me.navBarItmHelp.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.navBarItmHelp.Appearance.Options.UseFont = True
        Me.navBarItmHelp.Caption = "Help"
        Me.navBarItmHelp.Name = "navBarItmHelp"
        Me.navBarItmHelp.SmallImageIndex = 25
        Me.navBarItmHelp.Visible = False
        '
        'navbarUnits
        '
        Me.navbarUnits.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.navbarUnits.Appearance.Options.UseFont = True
        Me.navbarUnits.Caption = "Units Preference"
        Me.navbarUnits.Name = "navbarUnits"
        Me.navbarUnits.SmallImageIndex = 25
        Me.navbarUnits.Visible = False
        '
        'NavBarGroupControlContainer1
        '
        Me.NavBarGroupControlContainer1.Controls.Add(Me.btnAbout)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.btnSetInterval)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.btnSimple)
        Me.NavBarGroupControlContainer1.Name = "NavBarGroupControlContainer1"
        Me.NavBarGroupControlContainer1.Size = New System.Drawing.Size(342, 108)
        Me.NavBarGroupControlContainer1.TabIndex = 0
        '
        'btnAbout
        '
        Me.btnAbout.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.btnAbout.Appearance.Options.UseBackColor = True
        Me.btnAbout.ImageIndex = 21
        Me.btnAbout.Location = New System.Drawing.Point(29, 71)
        Me.btnAbout.LookAndFeel.SkinName = "McSkin"
        Me.btnAbout.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(135, 25)
        Me.btnAbout.TabIndex = 2
        Me.btnAbout.Text = "About"
        '
        'btnSetInterval
        '
        Me.btnSetInterval.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.btnSetInterval.Appearance.Options.UseBackColor = True
        Me.btnSetInterval.ImageIndex = 22
        Me.btnSetInterval.Location = New System.Drawing.Point(29, 40)
        Me.btnSetInterval.LookAndFeel.SkinName = "McSkin"
        Me.btnSetInterval.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSetInterval.Name = "btnSetInterval"
        Me.btnSetInterval.Size = New System.Drawing.Size(135, 25)
        Me.btnSetInterval.TabIndex = 1
        Me.btnSetInterval.Text = "Set Polling Interval"
        '
        'btnSimple
        '
        Me.btnSimple.Appearance.Options.UseImage = True
        Me.btnSimple.Appearance.Options.UseTextOptions = True
        Me.btnSimple.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSimple.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnSimple.ImageIndex = 31
        Me.btnSimple.Location = New System.Drawing.Point(29, 8)
        Me.btnSimple.LookAndFeel.SkinName = "McSkin"
        Me.btnSimple.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSimple.Name = "btnSimple"
        Me.btnSimple.Size = New System.Drawing.Size(135, 25)
        Me.btnSimple.TabIndex = 0
        Me.btnSimple.Text = "Autoscan"
        '
        'NavBarOperations
        '
        Me.NavBarOperations.Caption = "Operations"
        Me.NavBarOperations.ControlContainer = Me.NavBarGroupControlContainer1
        Me.NavBarOperations.Expanded = True
        Me.NavBarOperations.GroupClientHeight = 109
        Me.NavBarOperations.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.NavBarOperations.Name = "NavBarOperations"
        Me.NavBarOperations.Visible = False
        '
        'NavBarUpdateApplication
        '
        Me.NavBarUpdateApplication.Caption = "PC Software Update"
        Me.NavBarUpdateApplication.Expanded = True
        Me.NavBarUpdateApplication.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItemUpdates)})
        Me.NavBarUpdateApplication.Name = "NavBarUpdateApplication"
        '
        'NavBarItemUpdates
        '
        Me.NavBarItemUpdates.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.NavBarItemUpdates.Appearance.Options.UseFont = True
        Me.NavBarItemUpdates.AppearanceHotTracked.BackColor = System.Drawing.Color.Yellow
        Me.NavBarItemUpdates.AppearanceHotTracked.BackColor2 = System.Drawing.Color.Yellow
        Me.NavBarItemUpdates.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NavBarItemUpdates.AppearanceHotTracked.Options.UseBackColor = True
        Me.NavBarItemUpdates.AppearanceHotTracked.Options.UseForeColor = True
        Me.NavBarItemUpdates.AppearancePressed.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.NavBarItemUpdates.AppearancePressed.Options.UseFont = True
        Me.NavBarItemUpdates.Caption = "Check for Update"
        Me.NavBarItemUpdates.Name = "NavBarItemUpdates"
        Me.NavBarItemUpdates.SmallImage = My.Resources.Resources.Update2
        '
        'navBarGrpCSP
        '
        Me.navBarGrpCSP.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpCSP.Appearance.Options.UseFont = True
        Me.navBarGrpCSP.Appearance.Options.UseTextOptions = True
        Me.navBarGrpCSP.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.navBarGrpCSP.AppearancePressed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpCSP.AppearancePressed.Options.UseFont = True
        Me.navBarGrpCSP.Caption = "Valrerix Discus® Compressor with FenvoLio™ Protection"
        Me.navBarGrpCSP.Expanded = True
        Me.navBarGrpCSP.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem3)})
        Me.navBarGrpCSP.Name = "navBarGrpCSP"
        '
        'NavBarItem3
        '
        Me.NavBarItem3.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.NavBarItem3.Appearance.Options.UseFont = True
        Me.NavBarItem3.AppearanceHotTracked.BackColor = System.Drawing.Color.Yellow
        Me.NavBarItem3.AppearanceHotTracked.BackColor2 = System.Drawing.Color.Yellow
        Me.NavBarItem3.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NavBarItem3.AppearanceHotTracked.Options.UseBackColor = True
        Me.NavBarItem3.AppearanceHotTracked.Options.UseForeColor = True
        Me.NavBarItem3.AppearancePressed.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.NavBarItem3.AppearancePressed.Options.UseFont = True
        Me.NavBarItem3.Caption = "CSP - 01"
        Me.NavBarItem3.Name = "NavBarItem3"
        Me.NavBarItem3.SmallImageIndex = 13
        '
        'navBarGrpPrj510
        '
        Me.navBarGrpPrj510.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpPrj510.Appearance.Options.UseFont = True
        Me.navBarGrpPrj510.Appearance.Options.UseTextOptions = True
        Me.navBarGrpPrj510.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.navBarGrpPrj510.Caption = "Valrerix K5 Scroll® Compressor with FenvoLio™ Diagnostics"
        Me.navBarGrpPrj510.Expanded = True
        Me.navBarGrpPrj510.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem5), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem6), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem20)})
        Me.navBarGrpPrj510.Name = "navBarGrpPrj510"
        '
        'NavBarItem5
        '
        Me.NavBarItem5.Caption = "P510 -10"
        Me.NavBarItem5.Name = "NavBarItem5"
        Me.NavBarItem5.SmallImageIndex = 13
        '
        'NavBarItem6
        '
        Me.NavBarItem6.Caption = "P510 - 11"
        Me.NavBarItem6.Name = "NavBarItem6"
        Me.NavBarItem6.SmallImageIndex = 13
        '
        'NavBarItem20
        '
        Me.NavBarItem20.Caption = "P510-22"
        Me.NavBarItem20.Name = "NavBarItem20"
        Me.NavBarItem20.SmallImageIndex = 13
        '
        'navBarGrpCPA
        '
        Me.navBarGrpCPA.Caption = "Valrerix PerformanceAlert™"
        Me.navBarGrpCPA.Name = "navBarGrpCPA"
        '
        'navBarGrpP47
        '
        Me.navBarGrpP47.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpP47.Appearance.Options.UseFont = True
        Me.navBarGrpP47.Appearance.Options.UseTextOptions = True
        Me.navBarGrpP47.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.navBarGrpP47.AppearancePressed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpP47.AppearancePressed.Options.UseFont = True
        Me.navBarGrpP47.Caption = "Valrerix Scroll® with FenvoLio™ Communications"
        Me.navBarGrpP47.Expanded = True
        Me.navBarGrpP47.Name = "navBarGrpP47"
        Me.navBarGrpP47.Visible = False
        '
        'navBarGrpR1011
        '
        Me.navBarGrpR1011.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpR1011.Appearance.Options.UseFont = True
        Me.navBarGrpR1011.Appearance.Options.UseTextOptions = True
        Me.navBarGrpR1011.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.navBarGrpR1011.AppearancePressed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpR1011.AppearancePressed.Options.UseFont = True
        Me.navBarGrpR1011.Caption = "Valrerix K5 Scroll® with FenvoLio™ Diagnostics + Digital Capacity Control and Liq" & _
            "uid Injection"
        Me.navBarGrpR1011.Expanded = True
        Me.navBarGrpR1011.Name = "navBarGrpR1011"
        '
        'navBarGrpGaltatro
        '
        Me.navBarGrpGaltatro.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpGaltatro.Appearance.Options.UseFont = True
        Me.navBarGrpGaltatro.Appearance.Options.UseTextOptions = True
        Me.navBarGrpGaltatro.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.navBarGrpGaltatro.AppearancePressed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpGaltatro.AppearancePressed.Options.UseFont = True
        Me.navBarGrpGaltatro.Caption = "XCM25D"
        Me.navBarGrpGaltatro.Expanded = True
        Me.navBarGrpGaltatro.Name = "navBarGrpGaltatro"
        '
        'navBarGrpMCU
        '
        Me.navBarGrpMCU.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.navBarGrpMCU.Appearance.Options.UseFont = True
        Me.navBarGrpMCU.Appearance.Options.UseTextOptions = True
        Me.navBarGrpMCU.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.navBarGrpMCU.AppearancePressed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.navBarGrpMCU.AppearancePressed.Options.UseFont = True
        Me.navBarGrpMCU.Caption = "Modulating Condensing Unit"
        Me.navBarGrpMCU.Expanded = True
        Me.navBarGrpMCU.Name = "navBarGrpMCU"
        Me.navBarGrpMCU.Visible = False
        '
        'NavBarItem8
        '
        Me.NavBarItem8.Caption = ""
        Me.NavBarItem8.Name = "NavBarItem8"
        '
        'NavBarItem1
        '
        Me.NavBarItem1.Caption = "Troubleshooting"
        Me.NavBarItem1.Name = "NavBarItem1"
        Me.NavBarItem1.Visible = False
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "File"
        Me.BarSubItem1.Id = 0
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Exit"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Help"
        Me.BarButtonItem2.Id = 2
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarToolbarsListItem1
        '
        Me.BarToolbarsListItem1.Id = 3
        Me.BarToolbarsListItem1.Name = "BarToolbarsListItem1"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Id = 5
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Id = 6
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItmAppMsg
        '
        Me.BarStaticItmAppMsg.Id = 7
        Me.BarStaticItmAppMsg.Name = "BarStaticItmAppMsg"
        Me.BarStaticItmAppMsg.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItmAppMsg.Width = 150
        '
        'pnlParent
        '
        Me.pnlParent.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlParent.Appearance.Options.UseBackColor = True
        Me.pnlParent.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlParent.Controls.Add(Me.XtraInitialScreen1)
        Me.pnlParent.Controls.Add(Me.XtraTroubleshooting1)
        Me.pnlParent.Controls.Add(Me.uctrlAppConfig)
        Me.pnlParent.Controls.Add(Me.XtraUserControl_5101)
        Me.pnlParent.Controls.Add(Me.XtraUserControl_4701)
        Me.pnlParent.Controls.Add(Me.XtraUserControl_CPA1)
        Me.pnlParent.Controls.Add(Me.XtraUserControl_R10111)
        Me.pnlParent.Controls.Add(Me.XtraUserControl_Galtatro1)
        Me.pnlParent.Controls.Add(Me.XtraUserControl_MCU1)
        Me.pnlParent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlParent.Location = New System.Drawing.Point(230, 0)
        Me.pnlParent.LookAndFeel.SkinName = "Black"
        Me.pnlParent.Name = "pnlParent"
        Me.pnlParent.Size = New System.Drawing.Size(798, 629)
        Me.pnlParent.TabIndex = 7
        '
        'XtraInitialScreen1
        '
        Me.XtraInitialScreen1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraInitialScreen1.Appearance.Options.UseBackColor = True
        Me.XtraInitialScreen1.AutoScroll = True
        Me.XtraInitialScreen1.AutoScrollMinSize = New System.Drawing.Size(696, 515)
        Me.XtraInitialScreen1.Location = New System.Drawing.Point(39, 358)
        Me.XtraInitialScreen1.LookAndFeel.SkinName = "Black"
        Me.XtraInitialScreen1.Name = "XtraInitialScreen1"
        Me.XtraInitialScreen1.Size = New System.Drawing.Size(210, 135)
        Me.XtraInitialScreen1.TabIndex = 4
        '
        'XtraTroubleshooting1
        '
        Me.XtraTroubleshooting1.AutoScroll = True
        Me.XtraTroubleshooting1.AutoScrollMinSize = New System.Drawing.Size(665, 483)
        Me.XtraTroubleshooting1.Location = New System.Drawing.Point(317, 235)
        Me.XtraTroubleshooting1.LookAndFeel.SkinName = "Black"
        Me.XtraTroubleshooting1.Name = "XtraTroubleshooting1"
        Me.XtraTroubleshooting1.Size = New System.Drawing.Size(147, 87)
        Me.XtraTroubleshooting1.TabIndex = 3
        '
        'uctrlAppConfig
        '
        Me.uctrlAppConfig.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.uctrlAppConfig.Appearance.Options.UseBackColor = True
        Me.uctrlAppConfig.AutoScroll = True
        Me.uctrlAppConfig.AutoScrollMinSize = New System.Drawing.Size(686, 571)
        Me.uctrlAppConfig.Location = New System.Drawing.Point(39, 235)
        Me.uctrlAppConfig.LookAndFeel.SkinName = "Black"
        Me.uctrlAppConfig.Name = "uctrlAppConfig"
        Me.uctrlAppConfig.Size = New System.Drawing.Size(138, 72)
        Me.uctrlAppConfig.TabIndex = 2
        '
        'XtraUserControl_5101
        '
        Me.XtraUserControl_5101.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraUserControl_5101.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraUserControl_5101.Appearance.Options.UseBackColor = True
        Me.XtraUserControl_5101.Appearance.Options.UseFont = True
        Me.XtraUserControl_5101.AutoScroll = True
        Me.XtraUserControl_5101.AutoScrollMinSize = New System.Drawing.Size(800, 880)
        Me.XtraUserControl_5101.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.XtraUserControl_5101.Index = 0
        Me.XtraUserControl_5101.Location = New System.Drawing.Point(293, 29)
        Me.XtraUserControl_5101.LookAndFeel.SkinName = "Black"
        Me.XtraUserControl_5101.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraUserControl_5101.Name = "XtraUserControl_5101"
        Me.XtraUserControl_5101.Size = New System.Drawing.Size(225, 184)
        Me.XtraUserControl_5101.TabIndex = 1
        '
        'XtraUserControl_4701
        '
        Me.XtraUserControl_4701.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraUserControl_4701.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraUserControl_4701.Appearance.Options.UseBackColor = True
        Me.XtraUserControl_4701.Appearance.Options.UseFont = True
        Me.XtraUserControl_4701.AutoScroll = True
        Me.XtraUserControl_4701.AutoScrollMinSize = New System.Drawing.Size(820, 880)
        Me.XtraUserControl_4701.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.XtraUserControl_4701.Index = 0
        Me.XtraUserControl_4701.Location = New System.Drawing.Point(23, 12)
        Me.XtraUserControl_4701.LookAndFeel.SkinName = "Black"
        Me.XtraUserControl_4701.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraUserControl_4701.Name = "XtraUserControl_4701"
        Me.XtraUserControl_4701.SimulationMode = False
        Me.XtraUserControl_4701.Size = New System.Drawing.Size(235, 192)
        Me.XtraUserControl_4701.TabIndex = 0
        '
        'XtraUserControl_CPA1
        '
        Me.XtraUserControl_CPA1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraUserControl_CPA1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraUserControl_CPA1.Appearance.Options.UseBackColor = True
        Me.XtraUserControl_CPA1.Appearance.Options.UseFont = True
        Me.XtraUserControl_CPA1.AutoScroll = True
        Me.XtraUserControl_CPA1.AutoScrollMinSize = New System.Drawing.Size(800, 880)
        Me.XtraUserControl_CPA1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.XtraUserControl_CPA1.Index = 0
        Me.XtraUserControl_CPA1.Location = New System.Drawing.Point(304, 358)
        Me.XtraUserControl_CPA1.LookAndFeel.SkinName = "Black"
        Me.XtraUserControl_CPA1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraUserControl_CPA1.Name = "XtraUserControl_CPA1"
        Me.XtraUserControl_CPA1.Size = New System.Drawing.Size(172, 135)
        Me.XtraUserControl_CPA1.TabIndex = 7
        '
        'XtraUserControl_R10111
        '
        Me.XtraUserControl_R10111.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraUserControl_R10111.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraUserControl_R10111.Appearance.Options.UseBackColor = True
        Me.XtraUserControl_R10111.Appearance.Options.UseFont = True
        Me.XtraUserControl_R10111.AutoScroll = True
        Me.XtraUserControl_R10111.AutoScrollMinSize = New System.Drawing.Size(800, 880)
        Me.XtraUserControl_R10111.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.XtraUserControl_R10111.Index = 0
        Me.XtraUserControl_R10111.Location = New System.Drawing.Point(612, 221)
        Me.XtraUserControl_R10111.LookAndFeel.SkinName = "Black"
        Me.XtraUserControl_R10111.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraUserControl_R10111.Name = "XtraUserControl_R10111"
        Me.XtraUserControl_R10111.Size = New System.Drawing.Size(136, 117)
        Me.XtraUserControl_R10111.TabIndex = 6
        '
        'XtraUserControl_Galtatro1
        '
        Me.XtraUserControl_Galtatro1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraUserControl_Galtatro1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraUserControl_Galtatro1.Appearance.Options.UseBackColor = True
        Me.XtraUserControl_Galtatro1.Appearance.Options.UseFont = True
        Me.XtraUserControl_Galtatro1.AutoScroll = True
        Me.XtraUserControl_Galtatro1.AutoScrollMinSize = New System.Drawing.Size(848, 830)
        Me.XtraUserControl_Galtatro1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.XtraUserControl_Galtatro1.Index = 0
        Me.XtraUserControl_Galtatro1.Location = New System.Drawing.Point(530, 378)
        Me.XtraUserControl_Galtatro1.LookAndFeel.SkinName = "Black"
        Me.XtraUserControl_Galtatro1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraUserControl_Galtatro1.Name = "XtraUserControl_Galtatro1"
        Me.XtraUserControl_Galtatro1.Size = New System.Drawing.Size(172, 135)
        Me.XtraUserControl_Galtatro1.TabIndex = 8
        '
        'XtraUserControl_MCU1
        '
        Me.XtraUserControl_MCU1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraUserControl_MCU1.Appearance.Options.UseBackColor = True
        Me.XtraUserControl_MCU1.AutoScroll = True
        Me.XtraUserControl_MCU1.Location = New System.Drawing.Point(530, 378)
        Me.XtraUserControl_MCU1.Name = "XtraUserControl_MCU1"
        Me.XtraUserControl_MCU1.Size = New System.Drawing.Size(172, 135)
        Me.XtraUserControl_MCU1.TabIndex = 9
        '
        'XtraFinalMainMenuForm
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 654)
        Me.Controls.Add(Me.pnlParent)
        Me.Controls.Add(Me.DockPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.LookAndFeel.SkinName = "Black"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "XtraFinalMainMenuForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FenvoLio PC Interface Version 1.00D9"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockPanel1.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        CType(Me.navBarCtrlViewDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navBarCtrlViewDevices.ResumeLayout(False)
        Me.NavBarGroupControlContainer1.ResumeLayout(False)
        CType(Me.pnlParent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlParent.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
