<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xtraAppConfig
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.fpuContApplicationConfig = New FarPoint.Win.Spread.FpSpread()
        Me.fpuContApplicationConfig_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblPort = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPortNumber = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblLocation = New DevExpress.XtraEditors.LabelControl()
        Me.rdGrpLocation = New DevExpress.XtraEditors.RadioGroup()
        Me.lblProtocol = New DevExpress.XtraEditors.LabelControl()
        Me.rdGrpProtocol = New DevExpress.XtraEditors.RadioGroup()
        Me.lblInterval = New DevExpress.XtraEditors.LabelControl()
        Me.lblPollingInterval = New DevExpress.XtraEditors.LabelControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.cmbPortNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdGrpLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdGrpProtocol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.fpuContApplicationConfig)
        Me.GroupControl1.Location = New System.Drawing.Point(16, 16)
        Me.GroupControl1.LookAndFeel.SkinName = "Black"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(654, 330)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Device Communication Status"
        '
        'fpuContApplicationConfig
        '
        Me.fpuContApplicationConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpuContApplicationConfig.Name = "fpuContApplicationConfig"
        Me.fpuContApplicationConfig.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpuContApplicationConfig_Sheet1})
        Me.fpuContApplicationConfig.TabIndex = 0
        '
        'fpuContApplicationConfig_Sheet1
        '
        Me.fpuContApplicationConfig_Sheet1.SheetName = "Sheet1"
        Me.fpuContApplicationConfig_Sheet1.ColumnCount = 3
        Me.fpuContApplicationConfig_Sheet1.RowCount = 34
        Me.fpuContApplicationConfig_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Device"
        Me.fpuContApplicationConfig_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Request"
        Me.fpuContApplicationConfig_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Response"
        Me.fpuContApplicationConfig_Sheet1.Columns.Get(0).Width = 160.0!
        Me.fpuContApplicationConfig_Sheet1.Columns.Get(1).Width = 180.0!
        Me.fpuContApplicationConfig_Sheet1.Columns.Get(2).Width = 240.0!
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.lblPort)
        Me.GroupControl2.Controls.Add(Me.cmbPortNumber)
        Me.GroupControl2.Controls.Add(Me.lblLocation)
        Me.GroupControl2.Controls.Add(Me.rdGrpLocation)
        Me.GroupControl2.Controls.Add(Me.lblProtocol)
        Me.GroupControl2.Controls.Add(Me.rdGrpProtocol)
        Me.GroupControl2.Controls.Add(Me.lblInterval)
        Me.GroupControl2.Controls.Add(Me.lblPollingInterval)
        Me.GroupControl2.Controls.Add(Me.btnSave)
        Me.GroupControl2.Location = New System.Drawing.Point(16, 356)
        Me.GroupControl2.LookAndFeel.SkinName = "Black"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(654, 200)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Application Configuration"
        Me.GroupControl2.Visible = False
        '
        'lblPort
        '
        Me.lblPort.Location = New System.Drawing.Point(16, 34)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Text = "COM Port:"
        '
        'cmbPortNumber
        '
        Me.cmbPortNumber.Location = New System.Drawing.Point(150, 30)
        Me.cmbPortNumber.Name = "cmbPortNumber"
        Me.cmbPortNumber.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPortNumber.Size = New System.Drawing.Size(120, 20)
        Me.cmbPortNumber.TabIndex = 0
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(16, 70)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Text = "Location:"
        '
        'rdGrpLocation
        '
        Me.rdGrpLocation.Location = New System.Drawing.Point(150, 62)
        Me.rdGrpLocation.Name = "rdGrpLocation"
        Me.rdGrpLocation.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("US", "US"), New DevExpress.XtraEditors.Controls.RadioGroupItem("EU", "EUROPE")})
        Me.rdGrpLocation.Size = New System.Drawing.Size(300, 28)
        Me.rdGrpLocation.TabIndex = 1
        '
        'lblProtocol
        '
        Me.lblProtocol.Location = New System.Drawing.Point(16, 106)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Text = "Communication Protocol:"
        '
        'rdGrpProtocol
        '
        Me.rdGrpProtocol.Location = New System.Drawing.Point(150, 98)
        Me.rdGrpProtocol.Name = "rdGrpProtocol"
        Me.rdGrpProtocol.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("StandardModbus", "Standard Modbus"), New DevExpress.XtraEditors.Controls.RadioGroupItem("ECTModbus", "ECT Modbus")})
        Me.rdGrpProtocol.Size = New System.Drawing.Size(300, 28)
        Me.rdGrpProtocol.TabIndex = 2
        '
        'lblInterval
        '
        Me.lblInterval.Location = New System.Drawing.Point(16, 142)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Text = "Polling Interval:"
        '
        'lblPollingInterval
        '
        Me.lblPollingInterval.Location = New System.Drawing.Point(150, 142)
        Me.lblPollingInterval.Name = "lblPollingInterval"
        Me.lblPollingInterval.Text = ""
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(540, 160)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 26)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Save"
        '
        'xtraAppConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(686, 571)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Name = "xtraAppConfig"
        Me.Size = New System.Drawing.Size(686, 571)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.cmbPortNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdGrpLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdGrpProtocol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents fpuContApplicationConfig As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpuContApplicationConfig_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPort As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPortNumber As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblLocation As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rdGrpLocation As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lblProtocol As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rdGrpProtocol As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lblInterval As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPollingInterval As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton

End Class
