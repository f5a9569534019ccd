' Reads data from the device and refreshes this control's tabs from it. ReadModbus_StandardModbus
' runs the read through a new clsGaltatroComm and ties Excel export to its outcome.
' UpdateUI_Galtatro then takes the parameter list held by objCoreGaltatroDevice and passes it to
' UpdateUI_GaltatroStatus.
Imports System.Timers
Imports ErrorHandler

Partial Public Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public WithEvents XtraTabControl As DevExpress.XtraTab.XtraTabControl
    Public WithEvents btnWriteToModuleTrans As DevExpress.XtraEditors.SimpleButton
    Public WithEvents btnClearHistory As DevExpress.XtraEditors.SimpleButton

#Region "FpSpread"


#End Region

    Public Property Index As Integer

    Private Sub XtraUserControl_Galtatro_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Function ReadModbus_StandardModbus(ByVal intDeviceNo As Byte, _
                                           ByVal intGaltatroIndex As Byte, _
                                           ByVal Device As String, _
                                           ByVal strFrame As String) As Boolean
        Dim blnResult As Boolean

        Dim objGaltatroComm = New clsGaltatroComm


        ' The same result is both returned and used to set btnExportToExcel, so a failed read also
        ' disables export.
        blnResult = objGaltatroComm.ReadModbusInputRegister()

        btnExportToExcel.Enabled = blnResult

        Return blnResult
    End Function


    ''' <summary>
    ''' Refreshes the tabs from the parameter list held by objCoreGaltatroDevice. Call it after a
    ''' successful read, because it shows whatever that list currently holds.
    ''' </summary>
    Public Sub UpdateUI_Galtatro()
        Dim blnFound As Boolean
        Dim strDeviceNumber As String
        Dim lstGaltatroParameters As List(Of clsGaltatroParameters)
        Try
            blnFound = False

            lstGaltatroParameters = New List(Of clsGaltatroParameters)
            lstGaltatroParameters = objCoreGaltatroDevice.lstGaltatroParameters

            ' An empty list leaves the tabs as they were and skips the repaint.
            If lstGaltatroParameters.Count = 0 Then
                Exit Sub
            End If

            With lstGaltatroParameters
                UpdateUI_GaltatroStatus(lstGaltatroParameters)
            End With

            ' Repaints the control at once so the refreshed values show straight away.
            Me.Update()
        Catch ex As Exception
            ' Any error during the refresh is logged here and not rethrown, so the caller never
            ' sees it.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

End Class
