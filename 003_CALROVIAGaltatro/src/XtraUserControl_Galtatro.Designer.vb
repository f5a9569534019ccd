Partial Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: the Windows Form Designer modifies this procedure.
    'You may modify it using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder87 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder88 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder89 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder90 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder91 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder21 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder22 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(12, FarPoint.Win.ComplexBorderSideStyle)))
        Me.pnlCtrlMainUserCtrl = New DevExpress.XtraEditors.PanelControl
        Me.lblSelDeviceNo = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabControl = New DevExpress.XtraTab.XtraTabControl
        Me.XtratbStatus = New DevExpress.XtraTab.XtraTabPage
        Me.pnlCtrlStatus = New DevExpress.XtraEditors.PanelControl
        Me.fpSpreadAnalogInput = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadAnalogInput_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpSpreadAnalogOutput = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadAnalogOutput_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpSpreadDigitalInput = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadDigitalInput_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpSpreadActiveAlarm = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadActiveAlarm_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpSpreadDigitalOutput = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadDigitalOutput_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpSpreadIdentification = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadIdentification_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.XtratbConfig = New DevExpress.XtraTab.XtraTabPage
        Me.pnlCtrlConfig = New DevExpress.XtraEditors.PanelControl
        Me.fpLockoutControl = New FarPoint.Win.Spread.FpSpread
        Me.fpLockoutControl_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpSpreadDefrostSection = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadDefrostSection_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpSpreadSetupSection = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadSetupSection_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnClearHistory = New DevExpress.XtraEditors.SimpleButton
        Me.chkEditValues = New DevExpress.XtraEditors.CheckEdit
        Me.XtratbAlarmHistory = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.fpSpreadLatest50Alarms = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadLatest50Alarms_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnExportToExcel = New DevExpress.XtraEditors.SimpleButton
        Me.XtratbUserList = New DevExpress.XtraTab.XtraTabPage
        Me.pnlCtrlDataLog = New DevExpress.XtraEditors.PanelControl
        Me.lblUserListNotAvailableMessage = New System.Windows.Forms.Label
        Me.fpSpreadUserList = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadUserList_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.XtratbAdminList = New DevExpress.XtraTab.XtraTabPage
        Me.pnlCtrlDeviceInfo = New DevExpress.XtraEditors.PanelControl
        Me.lblAdminListNotAvailableMessage = New System.Windows.Forms.Label
        Me.fpSpreadAdminList = New FarPoint.Win.Spread.FpSpread
        Me.fpSpreadAdminList_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.XtratbTechInfo = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl15 = New DevExpress.XtraEditors.PanelControl
        Me.picAEB = New System.Windows.Forms.PictureBox
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.lblSalesInfo = New DevExpress.XtraEditors.LabelControl
        Me.lblQRCode = New DevExpress.XtraEditors.LabelControl
        Me.lblP470Website = New DevExpress.XtraEditors.LabelControl
        Me.lblP470AEB = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.rdGrpLocation = New DevExpress.XtraEditors.RadioGroup
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl
        Me.btnWriteToModuleTrans = New DevExpress.XtraEditors.SimpleButton
        Me.chkRemoteReset = New DevExpress.XtraEditors.CheckEdit
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        CType(Me.pnlCtrlMainUserCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlMainUserCtrl.SuspendLayout()
        CType(Me.XtraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl.SuspendLayout()
        Me.XtratbStatus.SuspendLayout()
        CType(Me.pnlCtrlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlStatus.SuspendLayout()
        CType(Me.fpSpreadAnalogInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadAnalogInput_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadAnalogOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadAnalogOutput_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadDigitalInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadDigitalInput_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadActiveAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadActiveAlarm_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadDigitalOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadDigitalOutput_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadIdentification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadIdentification_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbConfig.SuspendLayout()
        CType(Me.pnlCtrlConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlConfig.SuspendLayout()
        CType(Me.fpLockoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpLockoutControl_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadDefrostSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadDefrostSection_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadSetupSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadSetupSection_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEditValues.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbAlarmHistory.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.fpSpreadLatest50Alarms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadLatest50Alarms_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbUserList.SuspendLayout()
        CType(Me.pnlCtrlDataLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlDataLog.SuspendLayout()
        CType(Me.fpSpreadUserList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadUserList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbAdminList.SuspendLayout()
        CType(Me.pnlCtrlDeviceInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCtrlDeviceInfo.SuspendLayout()
        CType(Me.fpSpreadAdminList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpSpreadAdminList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtratbTechInfo.SuspendLayout()
        CType(Me.PanelControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl15.SuspendLayout()
        CType(Me.picAEB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.rdGrpLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.chkRemoteReset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCtrlMainUserCtrl
        '
        Me.pnlCtrlMainUserCtrl.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCtrlMainUserCtrl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlMainUserCtrl.Controls.Add(Me.lblSelDeviceNo)
        Me.pnlCtrlMainUserCtrl.Controls.Add(Me.XtraTabControl)
        Me.pnlCtrlMainUserCtrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlMainUserCtrl.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlMainUserCtrl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCtrlMainUserCtrl.Name = "pnlCtrlMainUserCtrl"
        Me.pnlCtrlMainUserCtrl.Size = New System.Drawing.Size(1031, 830)
        Me.pnlCtrlMainUserCtrl.TabIndex = 0
        '
        'lblSelDeviceNo
        '
        Me.lblSelDeviceNo.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelDeviceNo.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblSelDeviceNo.Location = New System.Drawing.Point(3, 3)
        Me.lblSelDeviceNo.Name = "lblSelDeviceNo"
        Me.lblSelDeviceNo.Size = New System.Drawing.Size(64, 19)
        Me.lblSelDeviceNo.TabIndex = 41
        Me.lblSelDeviceNo.Text = "Address"
        '
        'XtraTabControl
        '
        Me.XtraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.XtraTabControl.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtraTabControl.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.XtraTabControl.Appearance.Options.UseBackColor = True
        Me.XtraTabControl.Appearance.Options.UseFont = True
        Me.XtraTabControl.Location = New System.Drawing.Point(0, 21)
        Me.XtraTabControl.LookAndFeel.SkinName = "VS2010"
        Me.XtraTabControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl.Margin = New System.Windows.Forms.Padding(2)
        Me.XtraTabControl.Name = "XtraTabControl"
        Me.XtraTabControl.SelectedTabPage = Me.XtratbStatus
        Me.XtraTabControl.Size = New System.Drawing.Size(1031, 804)
        Me.XtraTabControl.TabIndex = 1
        Me.XtraTabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtratbStatus, Me.XtratbConfig, Me.XtratbAlarmHistory, Me.XtratbUserList, Me.XtratbAdminList, Me.XtratbTechInfo})
        '
        'XtratbStatus
        '
        Me.XtratbStatus.AlwaysScrollActiveControlIntoView = False
        Me.XtratbStatus.Appearance.Header.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbStatus.Appearance.Header.Options.UseFont = True
        Me.XtratbStatus.Controls.Add(Me.pnlCtrlStatus)
        Me.XtratbStatus.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.XtratbStatus.Name = "XtratbStatus"
        Me.XtratbStatus.Size = New System.Drawing.Size(1029, 769)
        Me.XtratbStatus.Text = "Status Dashboard"
        '
        'pnlCtrlStatus
        '
        Me.pnlCtrlStatus.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.pnlCtrlStatus.Appearance.Options.UseBackColor = True
        Me.pnlCtrlStatus.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCtrlStatus.Controls.Add(Me.fpSpreadAnalogInput)
        Me.pnlCtrlStatus.Controls.Add(Me.fpSpreadAnalogOutput)
        Me.pnlCtrlStatus.Controls.Add(Me.fpSpreadDigitalInput)
        Me.pnlCtrlStatus.Controls.Add(Me.fpSpreadActiveAlarm)
        Me.pnlCtrlStatus.Controls.Add(Me.fpSpreadDigitalOutput)
        Me.pnlCtrlStatus.Controls.Add(Me.fpSpreadIdentification)
        Me.pnlCtrlStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCtrlStatus.Location = New System.Drawing.Point(0, 0)
        Me.pnlCtrlStatus.LookAndFeel.SkinName = "Black"
        Me.pnlCtrlStatus.Name = "pnlCtrlStatus"
        Me.pnlCtrlStatus.Size = New System.Drawing.Size(1029, 769)
        Me.pnlCtrlStatus.TabIndex = 0
        '
        'fpSpreadAnalogInput
        '
        Me.fpSpreadAnalogInput.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, Identification"
        Me.fpSpreadAnalogInput.AllowUserZoom = False
        Me.fpSpreadAnalogInput.AutoClipboard = False
        Me.fpSpreadAnalogInput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpSpreadAnalogInput.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpSpreadAnalogInput.Location = New System.Drawing.Point(401, 25)
        Me.fpSpreadAnalogInput.Name = "fpSpreadAnalogInput"
        Me.fpSpreadAnalogInput.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpSpreadAnalogInput_Sheet1})
        Me.fpSpreadAnalogInput.Size = New System.Drawing.Size(375, 166)
        Me.fpSpreadAnalogInput.TabIndex = 122
        Me.fpSpreadAnalogInput.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fpSpreadAnalogInput_Sheet1
        '
        Me.fpSpreadAnalogInput_Sheet1.Reset()
        Me.fpSpreadAnalogInput_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names disabled because they require a workbook. Set the Workbook property to a FarPoint.Win.Spread.Workbook in the FpSpread control's smart tag to enable formulas and the names palette.
        '
        Me.fpSpreadAnalogInput_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpSpreadAnalogInput_Sheet1.ColumnCount = 2
        Me.fpSpreadAnalogInput_Sheet1.RowCount = 8
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.DarkGray
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 0).Border = ComplexBorder1
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 0).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 0).Value = "Analog Input"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 1).Border = ComplexBorder2
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(0, 1).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 0).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 0).Value = "P1C :"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 1).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 1).Value = "P1F"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 0).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 0).Value = "P2C :"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 1).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 1).Value = "P2F"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 0).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 0).Value = "P3C :"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 1).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 1).Value = "P3F"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 0).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 0).Value = "P4C :"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 1).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 1).Value = "P4F"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 0).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 0).Value = "P5C :"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 1).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 1).Value = "P5F"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 0).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 0).Value = "P6C :"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 1).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 1).Value = "P6F"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 0).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 0).Value = "P7C :"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 1).Locked = True
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 1).Value = "P7F"
        Me.fpSpreadAnalogInput_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogInput_Sheet1.ColumnHeader.Visible = False
        Me.fpSpreadAnalogInput_Sheet1.Columns.Get(0).Width = 228.0!
        Me.fpSpreadAnalogInput_Sheet1.Columns.Get(1).Width = 145.0!
        Me.fpSpreadAnalogInput_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpSpreadAnalogInput_Sheet1.RowHeader.Visible = False
        Me.fpSpreadAnalogInput_Sheet1.Rows.Get(0).Height = 24.0!
        Me.fpSpreadAnalogInput_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpSpreadAnalogOutput
        '
        Me.fpSpreadAnalogOutput.AccessibleDescription = "FpSpread2, Sheet1, Row 0, Column 0, Digital Input"
        Me.fpSpreadAnalogOutput.AllowUserZoom = False
        Me.fpSpreadAnalogOutput.AutoClipboard = False
        Me.fpSpreadAnalogOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpSpreadAnalogOutput.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpSpreadAnalogOutput.Location = New System.Drawing.Point(401, 200)
        Me.fpSpreadAnalogOutput.Name = "fpSpreadAnalogOutput"
        Me.fpSpreadAnalogOutput.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpSpreadAnalogOutput_Sheet1})
        Me.fpSpreadAnalogOutput.Size = New System.Drawing.Size(375, 86)
        Me.fpSpreadAnalogOutput.TabIndex = 122
        Me.fpSpreadAnalogOutput.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fpSpreadAnalogOutput_Sheet1
        '
        Me.fpSpreadAnalogOutput_Sheet1.Reset()
        Me.fpSpreadAnalogOutput_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names disabled because they require a workbook. Set the Workbook property to a FarPoint.Win.Spread.Workbook in the FpSpread control's smart tag to enable formulas and the names palette.
        '
        Me.fpSpreadAnalogOutput_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpSpreadAnalogOutput_Sheet1.ColumnCount = 2
        Me.fpSpreadAnalogOutput_Sheet1.RowCount = 4
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.DarkGray
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 0).Border = ComplexBorder87
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 0).Locked = True
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 0).Value = "Analog Output"
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 1).Border = ComplexBorder88
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(0, 1).Locked = True
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 0).Locked = True
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 0).Value = "oA6 :"
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 1).Locked = True
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 0).Locked = True
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 0).Value = "oA7 :"
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 1).Locked = True
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 0).Locked = True
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 0).Value = "oA8 :"
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 1).Locked = True
        Me.fpSpreadAnalogOutput_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadAnalogOutput_Sheet1.ColumnHeader.Visible = False
        Me.fpSpreadAnalogOutput_Sheet1.Columns.Get(0).Width = 228.0!
        Me.fpSpreadAnalogOutput_Sheet1.Columns.Get(1).Width = 145.0!
        Me.fpSpreadAnalogOutput_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpSpreadAnalogOutput_Sheet1.RowHeader.Visible = False
        Me.fpSpreadAnalogOutput_Sheet1.Rows.Get(0).Height = 24.0!
        Me.fpSpreadAnalogOutput_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpSpreadDigitalInput
        '
        Me.fpSpreadDigitalInput.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, Identification"
        Me.fpSpreadDigitalInput.AllowUserZoom = False
        Me.fpSpreadDigitalInput.AutoClipboard = False
        Me.fpSpreadDigitalInput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpSpreadDigitalInput.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpSpreadDigitalInput.Location = New System.Drawing.Point(20, 200)
        Me.fpSpreadDigitalInput.Name = "fpSpreadDigitalInput"
        Me.fpSpreadDigitalInput.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpSpreadDigitalInput_Sheet1})
        Me.fpSpreadDigitalInput.Size = New System.Drawing.Size(375, 86)
        Me.fpSpreadDigitalInput.TabIndex = 122
        Me.fpSpreadDigitalInput.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fpSpreadDigitalInput_Sheet1
        '
        Me.fpSpreadDigitalInput_Sheet1.Reset()
        Me.fpSpreadDigitalInput_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names disabled because they require a workbook. Set the Workbook property to a FarPoint.Win.Spread.Workbook in the FpSpread control's smart tag to enable formulas and the names palette.
        '
        Me.fpSpreadDigitalInput_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpSpreadDigitalInput_Sheet1.ColumnCount = 2
        Me.fpSpreadDigitalInput_Sheet1.RowCount = 4
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.DarkGray
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 0).Border = ComplexBorder89
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 0).Locked = True
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 0).Value = "Digital Input"
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 1).Border = ComplexBorder90
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(0, 1).Locked = True
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 0).Locked = True
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 0).Value = "i1F :"
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 1).Locked = True
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 1).Value = "i1P"
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 0).Locked = True
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 0).Value = "i2F :"
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 1).Locked = True
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 1).Value = "i2P"
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 0).Locked = True
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 0).Value = "i3F :"
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 1).Locked = True
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 1).Value = "i3P"
        Me.fpSpreadDigitalInput_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalInput_Sheet1.ColumnHeader.Visible = False
        Me.fpSpreadDigitalInput_Sheet1.Columns.Get(0).Width = 228.0!
        Me.fpSpreadDigitalInput_Sheet1.Columns.Get(1).Width = 145.0!
        Me.fpSpreadDigitalInput_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpSpreadDigitalInput_Sheet1.RowHeader.Visible = False
        Me.fpSpreadDigitalInput_Sheet1.Rows.Get(0).Height = 24.0!
        Me.fpSpreadDigitalInput_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpSpreadActiveAlarm
        '
        Me.fpSpreadActiveAlarm.AccessibleDescription = "fpSpreadActiveAlarm, Sheet1, Row 0, Column 0, Active Alarm"
        Me.fpSpreadActiveAlarm.AllowUserZoom = False
        Me.fpSpreadActiveAlarm.AutoClipboard = False
        Me.fpSpreadActiveAlarm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpSpreadActiveAlarm.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpSpreadActiveAlarm.Location = New System.Drawing.Point(401, 294)
        Me.fpSpreadActiveAlarm.Name = "fpSpreadActiveAlarm"
        Me.fpSpreadActiveAlarm.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpSpreadActiveAlarm_Sheet1})
        Me.fpSpreadActiveAlarm.Size = New System.Drawing.Size(375, 126)
        Me.fpSpreadActiveAlarm.TabIndex = 122
        Me.fpSpreadActiveAlarm.SetViewportTopRow(0, 0, 1)
        Me.fpSpreadActiveAlarm.SetActiveViewport(0, -1, 0)
        '
        'fpSpreadActiveAlarm_Sheet1
        '
        Me.fpSpreadActiveAlarm_Sheet1.Reset()
        Me.fpSpreadActiveAlarm_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names disabled because they require a workbook. Set the Workbook property to a FarPoint.Win.Spread.Workbook in the FpSpread control's smart tag to enable formulas and the names palette.
        '
        Me.fpSpreadActiveAlarm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpSpreadActiveAlarm_Sheet1.ColumnCount = 1
        Me.fpSpreadActiveAlarm_Sheet1.RowCount = 7
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.DarkGray
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(0, 0).Border = ComplexBorder91
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(0, 0).Locked = True
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(0, 0).Value = "Active Alarm"
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(1, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(1, 0).Locked = True
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(1, 0).Value = "Active Alarm :"
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(2, 0).Locked = True
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(3, 0).Locked = True
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(4, 0).Locked = True
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(6, 0).CellType = TextCellType1
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(6, 0).Locked = True
        Me.fpSpreadActiveAlarm_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fpSpreadActiveAlarm_Sheet1.ColumnHeader.Visible = False
        Me.fpSpreadActiveAlarm_Sheet1.Columns.Get(0).Width = 362.0!
        Me.fpSpreadActiveAlarm_Sheet1.FrozenRowCount = 1
        Me.fpSpreadActiveAlarm_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpSpreadActiveAlarm_Sheet1.RowHeader.Visible = False
        Me.fpSpreadActiveAlarm_Sheet1.Rows.Get(0).Height = 24.0!
        Me.fpSpreadActiveAlarm_Sheet1.Rows.Get(6).Height = 23.0!
        Me.fpSpreadActiveAlarm_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpSpreadDigitalOutput
        '
        Me.fpSpreadDigitalOutput.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, Identification"
        Me.fpSpreadDigitalOutput.AllowUserZoom = False
        Me.fpSpreadDigitalOutput.AutoClipboard = False
        Me.fpSpreadDigitalOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpSpreadDigitalOutput.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpSpreadDigitalOutput.Location = New System.Drawing.Point(20, 294)
        Me.fpSpreadDigitalOutput.Name = "fpSpreadDigitalOutput"
        Me.fpSpreadDigitalOutput.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpSpreadDigitalOutput_Sheet1})
        Me.fpSpreadDigitalOutput.Size = New System.Drawing.Size(375, 126)
        Me.fpSpreadDigitalOutput.TabIndex = 122
        Me.fpSpreadDigitalOutput.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fpSpreadDigitalOutput_Sheet1
        '
        Me.fpSpreadDigitalOutput_Sheet1.Reset()
        Me.fpSpreadDigitalOutput_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names disabled because they require a workbook. Set the Workbook property to a FarPoint.Win.Spread.Workbook in the FpSpread control's smart tag to enable formulas and the names palette.
        '
        Me.fpSpreadDigitalOutput_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpSpreadDigitalOutput_Sheet1.ColumnCount = 2
        Me.fpSpreadDigitalOutput_Sheet1.RowCount = 6
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.DarkGray
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 0).Border = ComplexBorder21
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 0).Locked = True
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 0).Value = "Digital Output"
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 1).Border = ComplexBorder22
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(0, 1).Locked = True
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(1, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(1, 0).Locked = True
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(1, 0).Value = "oA1 :"
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(1, 1).Locked = True
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(2, 0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(2, 0).Locked = True
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(2, 0).Value = "oA2 :"
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(2, 1).Locked = True
        Me.fpSpreadDigitalOutput_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(119, Byte), Integer))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()
        InitializeComponentPart14()
        InitializeComponentPart15()
        InitializeComponentPart16()
        InitializeComponentPart17()
        InitializeComponentPart18()
        InitializeComponentPart19()
        InitializeComponentPart20()
        InitializeComponentPart21()
        InitializeComponentPart22()
        InitializeComponentPart23()
        InitializeComponentPart24()
        InitializeComponentPart25()
    End Sub

End Class
