Imports CALROVIA.PCFIO.clsPC
Imports CALROVIA.PCFIO.clsModule
Imports CALROVIA.P47.clsUICommands
Imports CALROVIA.PCFIO.clsModule.clsHistory
Imports ECTSerialPortComm.Communication

Partial Public Class XtraUserControl_P47
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents picAEB As System.Windows.Forms.PictureBox
    Public WithEvents btnWriteToModuleTrans As DevExpress.XtraEditors.SimpleButton
    Public WithEvents btnWriteCommand As DevExpress.XtraEditors.SimpleButton
    Public WithEvents btnClearHistory As DevExpress.XtraEditors.SimpleButton

#Region "Property Definition/'s"

    ''' <summary>
    ''' No range check, so any integer is stored, including negative values.
    ''' </summary>
    Property Index() As Integer
        Get
            Return m_Index
        End Get
        Set(ByVal value As Integer)
            m_Index = value
        End Set
    End Property

#End Region

#Region "P47 User Control Load"

    ''' <summary>
    ''' Bound through Handles MyBase.Load, so the method name plays no part in the wiring and it
    ''' runs once, when the control first loads.
    ''' </summary>
    Private Sub XtraUserControl_P47_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The status, config and history screens start blank before any default below is set.
        Clear_StatusScreen()
        Clear_ConfigScreen()
        Clear_HistoryScreen()
        ' Picks the eighth entry as the default interval, so the meaning depends on the order of
        ' the list's items; the list needs at least eight entries.
        cboDataLogTimeInterval.SelectedIndex = 7
        ' Only an empty path is replaced, so a path set before Load is kept. In VB a Text of
        ' Nothing also equals "", so it gets the default too.
        If txtCurrentPath.Text = "" Then
            ' The current Windows user's documents folder.
            txtCurrentPath.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
    End Sub

    '*******************************************************************************************
    'Procedure:     Public Sub ConfigureUI_MetricUnits()
    'Purpose:       This function configure User Interface of the application for the Metric Units.
    'Inputs:        None
    'Outputs:       return to Caller.
    '
    'Dependents:    ExpectedException 
    '
    'Created: 15th  Dec 2009
    'Updated:       None
    Public Sub ConfigureUI_MetricUnits()
        ' Errors are logged and not rethrown, so labels set before a failure keep their new text
        ' and the screen can show mixed units.
        Try
            ' ChrW(&HB0) is the degree sign. Only labels change here; values already in the text
            ' boxes are not converted.
            ' The configuration read and write convert temperatures by this.
            SelectedUnits = Units.Metric
            lblScrollHighTempUnits.Text = ChrW(&HB0) & "C"
            lblScrollHighTempTripUnits.Text = "(" & ChrW(&HB0) & "C)"
            lblScrollHighTempResetUnits.Text = "(" & ChrW(&HB0) & "C)"
            ' The range text is display only and nothing here checks input against it. The trip
            ' range (110-150) and reset range (80-120) overlap between 110 and 120 degrees C.
            lblScrollHighTempTripRange.Text = "(110 - 150" & ChrW(&HB0) & "C)"
            lblScrollHighTempResetRange.Text = "(80 - 120" & ChrW(&HB0) & "C)"
        Catch ex As Exception
            Call ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

End Class
