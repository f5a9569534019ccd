<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraFrmUnits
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rdGrpUnits = New DevExpress.XtraEditors.RadioGroup()
        Me.btnSetUnits = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.rdGrpUnits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rdGrpUnits
        '
        Me.rdGrpUnits.Location = New System.Drawing.Point(20, 16)
        Me.rdGrpUnits.Name = "rdGrpUnits"
        Me.rdGrpUnits.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("English", "English"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Metric", "Metric")})
        Me.rdGrpUnits.Size = New System.Drawing.Size(260, 30)
        Me.rdGrpUnits.TabIndex = 0
        '
        'btnSetUnits
        '
        Me.btnSetUnits.Location = New System.Drawing.Point(110, 60)
        Me.btnSetUnits.Name = "btnSetUnits"
        Me.btnSetUnits.Size = New System.Drawing.Size(80, 26)
        Me.btnSetUnits.TabIndex = 1
        Me.btnSetUnits.Text = "&Ok"
        '
        'XtraFrmUnits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 100)
        Me.Controls.Add(Me.rdGrpUnits)
        Me.Controls.Add(Me.btnSetUnits)
        Me.LookAndFeel.SkinName = "Black"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XtraFrmUnits"
        Me.ShowInTaskbar = False
        Me.Text = "Units"
        CType(Me.rdGrpUnits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdGrpUnits As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnSetUnits As DevExpress.XtraEditors.SimpleButton

End Class
