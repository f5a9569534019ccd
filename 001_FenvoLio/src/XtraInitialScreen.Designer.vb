<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraInitialScreen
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
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.lblInfo = New DevExpress.XtraEditors.LabelControl()
        Me.btnCSPAEB = New DevExpress.XtraEditors.SimpleButton()
        Me.btnP510AEB = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(40, 40)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "FenvoLio - PC Communication Software"
        '
        'lblInfo
        '
        Me.lblInfo.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblInfo.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Location = New System.Drawing.Point(40, 90)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Text = "Select a device address in the navigation bar to view its information."
        '
        'btnCSPAEB
        '
        Me.btnCSPAEB.Location = New System.Drawing.Point(40, 140)
        Me.btnCSPAEB.Name = "btnCSPAEB"
        Me.btnCSPAEB.Size = New System.Drawing.Size(200, 26)
        Me.btnCSPAEB.TabIndex = 0
        Me.btnCSPAEB.Text = "Bulletin AE-1367"
        '
        'btnP510AEB
        '
        Me.btnP510AEB.Location = New System.Drawing.Point(260, 140)
        Me.btnP510AEB.Name = "btnP510AEB"
        Me.btnP510AEB.Size = New System.Drawing.Size(200, 26)
        Me.btnP510AEB.TabIndex = 1
        Me.btnP510AEB.Text = "P510 Bulletin AE-1367"
        '
        'XtraInitialScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnCSPAEB)
        Me.Controls.Add(Me.btnP510AEB)
        Me.Name = "XtraInitialScreen"
        Me.Size = New System.Drawing.Size(696, 515)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCSPAEB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnP510AEB As DevExpress.XtraEditors.SimpleButton

End Class
