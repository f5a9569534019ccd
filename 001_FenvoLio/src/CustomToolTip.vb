''' <summary>
''' Floating tooltip form reached through one shared instance that is created on demand and rebuilt
''' after disposal. It fades in on its timer and closes when its label is clicked.
''' </summary>
Public Class CustomToolTip

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Shared m_GlobalForm As CustomToolTip
    Public Shared Property GlobalForm() As CustomToolTip
        Get
            ' Once the old form is disposed, this check makes the next access build a fresh one
            ' instead of returning an unusable window.
            If (m_GlobalForm Is Nothing) OrElse (m_GlobalForm.IsDisposed) Then
                m_GlobalForm = New CustomToolTip
            End If
            Return m_GlobalForm
        End Get
        Set(ByVal value As CustomToolTip)
            m_GlobalForm = value
        End Set
    End Property

    'Adds a drop shadow to the form
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim CP As System.Windows.Forms.CreateParams = MyBase.CreateParams
            CP.ClassStyle = CP.ClassStyle Or &H20000
            Return CP
        End Get
    End Property

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCustomToolTip.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick adds 0.01 until the cap, so fading in from zero takes about 85 ticks.
        If Me.Opacity < 0.85 Then
            Me.Opacity = Me.Opacity + 0.01
        End If
    End Sub

End Class
