<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraFrmTimeInterval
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraFrmTimeInterval))
        Me.lblSetValues = New DevExpress.XtraEditors.LabelControl()
        Me.btnSetValue = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbLogInterval = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.cmbLogInterval.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSetValues
        '
        Me.lblSetValues.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetValues.Location = New System.Drawing.Point(18, 51)
        Me.lblSetValues.Name = "lblSetValues"
        Me.lblSetValues.Size = New System.Drawing.Size(122, 15)
        Me.lblSetValues.TabIndex = 1
        Me.lblSetValues.Text = "Select Polling Values:"
        '
        'btnSetValue
        '
        Me.btnSetValue.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnSetValue.Appearance.Options.UseFont = True
        Me.btnSetValue.Location = New System.Drawing.Point(254, 93)
        Me.btnSetValue.LookAndFeel.SkinName = "McSkin"
        Me.btnSetValue.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSetValue.Name = "btnSetValue"
        Me.btnSetValue.Size = New System.Drawing.Size(85, 29)
        Me.btnSetValue.TabIndex = 2
        Me.btnSetValue.Text = "Set Interval"
        '
        'cmbLogInterval
        '
        Me.cmbLogInterval.Location = New System.Drawing.Point(162, 50)
        Me.cmbLogInterval.Name = "cmbLogInterval"
        Me.cmbLogInterval.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.cmbLogInterval.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.cmbLogInterval.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLogInterval.Properties.Items.AddRange(New Object() {"1 Second", "2 Seconds", "3 Seconds", "4 Seconds", "5 Seconds", "10 Seconds", "15 Seconds", "20 Seconds", "25 Seconds", "30 Seconds", "35 Seconds", "40 Seconds", "45 Seconds", "50 Seconds", "55 Seconds", "1 Minute", "2 Minutes", "5 Minutes"})
        Me.cmbLogInterval.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLogInterval.Size = New System.Drawing.Size(104, 20)
        Me.cmbLogInterval.TabIndex = 4
        '
        'XtraFrmTimeInterval
        '
        Me.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Appearance.Options.UseFont = True
        Me.Appearance.Options.UseForeColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 134)
        Me.Controls.Add(Me.cmbLogInterval)
        Me.Controls.Add(Me.btnSetValue)
        Me.Controls.Add(Me.lblSetValues)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Black"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XtraFrmTimeInterval"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Time Interval"
        CType(Me.cmbLogInterval.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSetValues As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSetValue As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbLogInterval As DevExpress.XtraEditors.ComboBoxEdit
End Class
