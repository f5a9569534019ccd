<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xtraTroubleshooting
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpMainRT = New DevExpress.XtraEditors.GroupControl()
        Me.rtxtFrames = New System.Windows.Forms.RichTextBox()
        CType(Me.grpMainRT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMainRT.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMainRT
        '
        Me.grpMainRT.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.grpMainRT.Appearance.Options.UseFont = True
        Me.grpMainRT.AppearanceCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMainRT.AppearanceCaption.ForeColor = System.Drawing.Color.Black
        Me.grpMainRT.AppearanceCaption.Options.UseFont = True
        Me.grpMainRT.AppearanceCaption.Options.UseForeColor = True
        Me.grpMainRT.AppearanceCaption.Options.UseTextOptions = True
        Me.grpMainRT.AppearanceCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grpMainRT.Controls.Add(Me.rtxtFrames)
        Me.grpMainRT.Location = New System.Drawing.Point(32, 16)
        Me.grpMainRT.LookAndFeel.SkinName = "Black"
        Me.grpMainRT.Name = "grpMainRT"
        Me.grpMainRT.Size = New System.Drawing.Size(604, 450)
        Me.grpMainRT.TabIndex = 0
        Me.grpMainRT.Text = "Frames Transmitted/Received"
        '
        'rtxtFrames
        '
        Me.rtxtFrames.BackColor = System.Drawing.Color.White
        Me.rtxtFrames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxtFrames.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtFrames.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.rtxtFrames.Location = New System.Drawing.Point(2, 23)
        Me.rtxtFrames.Name = "rtxtFrames"
        Me.rtxtFrames.ReadOnly = True
        Me.rtxtFrames.Size = New System.Drawing.Size(600, 425)
        Me.rtxtFrames.TabIndex = 0
        Me.rtxtFrames.Text = ""
        '
        'xtraTroubleshooting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(665, 483)
        Me.Controls.Add(Me.grpMainRT)
        LookAndFeel.SkinName = "Black"
        Me.Name = "xtraTroubleshooting"
        Me.Size = New System.Drawing.Size(665, 483)
        CType(Me.grpMainRT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMainRT.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpMainRT As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rtxtFrames As System.Windows.Forms.RichTextBox

End Class
