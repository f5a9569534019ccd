<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class XtraFrmLocation
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraFrmLocation))
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.lblPort = New DevExpress.XtraEditors.LabelControl()
        Me.btnAddModule = New DevExpress.XtraEditors.SimpleButton()
        Me.rdGrpLocation = New DevExpress.XtraEditors.RadioGroup()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.rdGrpLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl3
        '
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PanelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.Appearance.Options.UseForeColor = True
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.lblPort)
        Me.PanelControl3.Controls.Add(Me.btnAddModule)
        Me.PanelControl3.Controls.Add(Me.rdGrpLocation)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(427, 164)
        Me.PanelControl3.TabIndex = 1
        '
        'lblPort
        '
        Me.lblPort.Appearance.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPort.Location = New System.Drawing.Point(15, 17)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(109, 18)
        Me.lblPort.TabIndex = 3
        Me.lblPort.Text = "Select location:"
        '
        'btnAddModule
        '
        Me.btnAddModule.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnAddModule.Appearance.Options.UseFont = True
        Me.btnAddModule.ImageIndex = 0
        Me.btnAddModule.Location = New System.Drawing.Point(170, 128)
        Me.btnAddModule.LookAndFeel.SkinName = "McSkin"
        Me.btnAddModule.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnAddModule.Name = "btnAddModule"
        Me.btnAddModule.Size = New System.Drawing.Size(80, 26)
        Me.btnAddModule.TabIndex = 1
        Me.btnAddModule.Text = "&Proceed"
        '
        'rdGrpLocation
        '
        Me.rdGrpLocation.Location = New System.Drawing.Point(15, 48)
        Me.rdGrpLocation.Name = "rdGrpLocation"
        Me.rdGrpLocation.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.rdGrpLocation.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdGrpLocation.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.rdGrpLocation.Properties.Appearance.Options.UseBackColor = True
        Me.rdGrpLocation.Properties.Appearance.Options.UseFont = True
        Me.rdGrpLocation.Properties.Appearance.Options.UseForeColor = True
        Me.rdGrpLocation.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rdGrpLocation.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.rdGrpLocation.Properties.AppearanceDisabled.Options.UseFont = True
        Me.rdGrpLocation.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.rdGrpLocation.Properties.AppearanceFocused.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rdGrpLocation.Properties.AppearanceFocused.ForeColor = System.Drawing.Color.Black
        Me.rdGrpLocation.Properties.AppearanceFocused.Options.UseFont = True
        Me.rdGrpLocation.Properties.AppearanceFocused.Options.UseForeColor = True
        Me.rdGrpLocation.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rdGrpLocation.Properties.AppearanceReadOnly.ForeColor = System.Drawing.Color.Black
        Me.rdGrpLocation.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.rdGrpLocation.Properties.AppearanceReadOnly.Options.UseForeColor = True
        Me.rdGrpLocation.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdGrpLocation.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("US", "US"), New DevExpress.XtraEditors.Controls.RadioGroupItem("EU", "EUROPE")})
        Me.rdGrpLocation.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.rdGrpLocation.Size = New System.Drawing.Size(297, 65)
        Me.rdGrpLocation.TabIndex = 2
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.GroupControl1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.Appearance.Options.UseForeColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.ForeColor = System.Drawing.Color.Black
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl1.AppearanceCaption.Options.UseTextOptions = True
        Me.GroupControl1.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GroupControl1.Controls.Add(Me.PanelControl3)
        Me.GroupControl1.Location = New System.Drawing.Point(8, 7)
        Me.GroupControl1.LookAndFeel.SkinName = "London Liquid Sky"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(431, 188)
        Me.GroupControl1.TabIndex = 37
        Me.GroupControl1.Text = "Location Preference"
        '
        'XtraFrmLocation
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 203)
        Me.Controls.Add(Me.GroupControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Black"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XtraFrmLocation"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preference:"
        Me.TopMost = True
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.rdGrpLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnAddModule As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rdGrpLocation As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblPort As DevExpress.XtraEditors.LabelControl
End Class
