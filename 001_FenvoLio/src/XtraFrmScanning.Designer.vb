<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraFrmScanning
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
        Me.lblScanning = New DevExpress.XtraEditors.LabelControl()
        Me.lblPollingInterval = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'lblScanning
        '
        Me.lblScanning.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblScanning.Location = New System.Drawing.Point(20, 20)
        Me.lblScanning.Name = "lblScanning"
        Me.lblScanning.Text = "Scanning for devices..."
        '
        'lblPollingInterval
        '
        Me.lblPollingInterval.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPollingInterval.Location = New System.Drawing.Point(20, 50)
        Me.lblPollingInterval.Name = "lblPollingInterval"
        Me.lblPollingInterval.Text = ""
        '
        'XtraFrmScanning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 90)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblScanning)
        Me.Controls.Add(Me.lblPollingInterval)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.LookAndFeel.SkinName = "Black"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "XtraFrmScanning"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FenvoLio - PC Communication Software"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblScanning As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPollingInterval As DevExpress.XtraEditors.LabelControl

End Class
