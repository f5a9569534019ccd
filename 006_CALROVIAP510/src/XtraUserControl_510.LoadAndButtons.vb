' Sets up the control's first display when it loads, allows the write buttons only while editing
' is switched on, and swallows left and right arrow keys on the tab control. Loading fills in the
' address label, chooses default logging settings, falls back to My Documents for an empty path,
' and then prepares the data log and grid.
Partial Public Class XtraUserControl_510
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public WithEvents btnFactorySettings As DevExpress.XtraEditors.SimpleButton
    Public WithEvents chkBumpStart As DevExpress.XtraEditors.CheckEdit

    Public Property Index() As Integer
        Get
            Return m_Index
        End Get
        Set(ByVal value As Integer)
            m_Index = value
        End Set
    End Property

    ''' <summary>
    ''' The buttons are enabled only when blnVal is True and chkEditValues is checked, so passing
    ''' True with the box unchecked still disables all four.
    ''' </summary>
    Public Sub EnableDisableButton(ByVal blnVal As Boolean)
        If blnVal = True Then
            If chkEditValues.Checked = False Then
                blnVal = False
            End If
        End If

        btnWriteConfig.Enabled = blnVal
        btnWriteLockOutEnable.Enabled = blnVal
        btnWriteToModuleTrans.Enabled = blnVal
        btnFactorySettings.Enabled = blnVal
    End Sub

    Private Sub XtraUserControl_510_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strTitle As String
        strTitle = P510Title
        ' The "00" format pads the number, so device 5 shows as "Address - 05(" plus the title and
        ' ")".
        lblSelDeviceNo.Text = "Address - " & Format(SelectedDeviceNo, "00") & "(" & strTitle & ")"
        EnableDisableText_ForEditing(True)
        cboDataLogTimeInterval.SelectedIndex = 7
        ' An index of -1 leaves no logging type selected.
        rbtnLoggingType.SelectedIndex = -1
        ReadConfig = True
        ' The path is only filled in when it is empty, so an existing path is kept.
        If txtCurrentPath.Text = "" Then
            txtCurrentPath.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
        InitDataLog()
        FormatGrid()
        pnlCtrlStatus.Contains(pnlStatus)
    End Sub

    Private Sub XtraTabControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XtraTabControl.KeyDown
        ' Left and Right are marked as handled, while every other key passes through.
        If e.KeyData = Keys.Left Or e.KeyData = Keys.Right Then
            e.Handled = True
        End If
    End Sub
End Class
