<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraFrmSelectModulesToScan
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraFrmSelectModulesToScan))
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.cmbSelectModuleToScan = New DevExpress.XtraEditors.CheckedComboBoxEdit
        Me.lblSelectModuleToScan = New DevExpress.XtraEditors.LabelControl
        Me.btnSetScanDevices = New DevExpress.XtraEditors.SimpleButton
        Me.grpSelectModulesToScan = New DevExpress.XtraEditors.GroupControl
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.cmbSelectModuleToScan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSelectModulesToScan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSelectModulesToScan.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl3
        '
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PanelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.Appearance.Options.UseForeColor = True
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.cmbSelectModuleToScan)
        Me.PanelControl3.Controls.Add(Me.lblSelectModuleToScan)
        Me.PanelControl3.Controls.Add(Me.btnSetScanDevices)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(427, 104)
        Me.PanelControl3.TabIndex = 1
        '
        'cmbSelectModuleToScan
        '
        Me.cmbSelectModuleToScan.EditValue = ""
        Me.cmbSelectModuleToScan.Location = New System.Drawing.Point(17, 41)
        Me.cmbSelectModuleToScan.Name = "cmbSelectModuleToScan"
        Me.cmbSelectModuleToScan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSelectModuleToScan.Properties.ExportMode = DevExpress.XtraEditors.Repository.ExportMode.DisplayText
        Me.cmbSelectModuleToScan.Properties.ForceUpdateEditValue = DevExpress.Utils.DefaultBoolean.[True]
        Me.cmbSelectModuleToScan.Properties.HideSelection = False
        Me.cmbSelectModuleToScan.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Valrerix Discus® Compressor with FenvoLio™ Protection"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Valrerix K5 Scroll® Compressor with FenvoLio™ Diagnostics"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Valrerix PerformanceAlert™"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "Valrerix K5 Scroll® Compressor with FenvoLio™ Protection + Digital Capacity" & _
                " Control and Liquid Injection"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing, "XCM25D")})
        Me.cmbSelectModuleToScan.Properties.SelectAllItemVisible = False
        Me.cmbSelectModuleToScan.Size = New System.Drawing.Size(397, 20)
        Me.cmbSelectModuleToScan.TabIndex = 126
        '
        'lblSelectModuleToScan
        '
        Me.lblSelectModuleToScan.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectModuleToScan.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelectModuleToScan.Location = New System.Drawing.Point(17, 19)
        Me.lblSelectModuleToScan.Name = "lblSelectModuleToScan"
        Me.lblSelectModuleToScan.Size = New System.Drawing.Size(44, 16)
        Me.lblSelectModuleToScan.TabIndex = 124
        Me.lblSelectModuleToScan.Text = "Select:"
        '
        'btnSetScanDevices
        '
        Me.btnSetScanDevices.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSetScanDevices.Appearance.Options.UseFont = True
        Me.btnSetScanDevices.ImageIndex = 0
        Me.btnSetScanDevices.Location = New System.Drawing.Point(173, 67)
        Me.btnSetScanDevices.LookAndFeel.SkinName = "McSkin"
        Me.btnSetScanDevices.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSetScanDevices.Name = "btnSetScanDevices"
        Me.btnSetScanDevices.Size = New System.Drawing.Size(80, 26)
        Me.btnSetScanDevices.TabIndex = 2
        Me.btnSetScanDevices.Text = "&Ok"
        '
        'grpSelectModulesToScan
        '
        Me.grpSelectModulesToScan.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.grpSelectModulesToScan.Appearance.ForeColor = System.Drawing.Color.Black
        Me.grpSelectModulesToScan.Appearance.Options.UseFont = True
        Me.grpSelectModulesToScan.Appearance.Options.UseForeColor = True
        Me.grpSelectModulesToScan.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpSelectModulesToScan.AppearanceCaption.ForeColor = System.Drawing.Color.Black
        Me.grpSelectModulesToScan.AppearanceCaption.Options.UseFont = True
        Me.grpSelectModulesToScan.AppearanceCaption.Options.UseForeColor = True
        Me.grpSelectModulesToScan.AppearanceCaption.Options.UseTextOptions = True
        Me.grpSelectModulesToScan.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grpSelectModulesToScan.Controls.Add(Me.PanelControl3)
        Me.grpSelectModulesToScan.Location = New System.Drawing.Point(8, 7)
        Me.grpSelectModulesToScan.LookAndFeel.SkinName = "London Liquid Sky"
        Me.grpSelectModulesToScan.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grpSelectModulesToScan.Name = "grpSelectModulesToScan"
        Me.grpSelectModulesToScan.Size = New System.Drawing.Size(431, 128)
        Me.grpSelectModulesToScan.TabIndex = 37
        Me.grpSelectModulesToScan.Text = "Select Modules to Scan"
        '
        'XtraFrmSelectModulesToScan
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 148)
        Me.Controls.Add(Me.grpSelectModulesToScan)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Black"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XtraFrmSelectModulesToScan"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Modules to Scan:"
        Me.TopMost = True
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.cmbSelectModuleToScan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSelectModulesToScan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSelectModulesToScan.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents grpSelectModulesToScan As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnSetScanDevices As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSelectModuleToScan As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSelectModuleToScan As DevExpress.XtraEditors.CheckedComboBoxEdit
End Class
