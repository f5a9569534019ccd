' Writes setting pairs and a reboot command to the connected device, and handles tab switching and
' help links for the control. Each write method fills an 11-byte frame with fixed header bytes.
' Where there are settings, it puts two selector indices in bytes 7 and 8, sends the frame with
' PortCommunication.SendFrame and reports success as a Boolean. Every write method resets the
' shared WritableModule field to 0 in its Finally block, whether it succeeds or fails. Tab clicks
' pull the cached parameter list from objCoreGaltatroDevice to refresh the selected page.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraSplashScreen
Imports ErrorHandler
Imports ErrorHandler.clsErrorHandler
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Drawing
Imports FarPoint.Win.Spread.CellType

Partial Public Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Methods and Functions for Write Parameters "


#Region " Write FSL Parameter"


#End Region

    '----------------------

#Region " Write Sd2"

    ''' <summary>
    ''' Builds one write frame in which byte 3 selects the target and bytes 7 and 8 carry the two
    ''' indices in that order; bytes 9 and 10 stay zero. CByte throws OverflowException for any
    ''' index outside 0 to 255; for example, 300 is caught, logged and the function falls through to
    ''' its default return value of False.
    ''' </summary>
    Private Function WriteParameter_Sd2(ByRef Sd2cmbIndex As Integer, ByRef Sd1cmbIndex As Integer) As Boolean
        Try
            Dim dataSend(10) As Byte
            Dim dataReply(0) As Byte
            Dim Status As Boolean
            dataSend(0) = &H1
            dataSend(1) = &H10
            dataSend(2) = &H70
            dataSend(3) = &H9C
            dataSend(4) = &H0
            dataSend(5) = &H1
            dataSend(6) = &H2
            dataSend(7) = CByte(Sd2cmbIndex)
            dataSend(8) = CByte(Sd1cmbIndex)
            Status = PortCommunication.SendFrame(dataSend, dataReply, "", -1)
            ' Success needs SendFrame to report True and the reply to be exactly 8 bytes long, so
            ' a reply the same size as the one-element buffer passed in is counted as a failure.
            If Status And dataReply IsNot Nothing And dataReply.Length = CInt(8) Then
                Return True
                'i.e. Sucessfull
            Else
                Return False
            End If

        Catch ex As Exception
            ' The Catch block has no Return, so after logging and restoring the cursor, Visual
            ' Basic returns the Boolean default, False.
            clsErrorHandler.LogError(ex)
            Cursor = Cursors.Default
        Finally
            ' Runs after every attempt, including failures, so callers cannot rely on
            ' WritableModule keeping its value after this call.
            WritableModule = 0

        End Try

    End Function

#End Region


#Region " Write Sd3"
    ''' <summary>
    ''' Same frame layout as WriteParameter_Sd2, with a different byte 3; the Sd4 index is sent
    ''' before the Sd3 index.
    ''' </summary>
    Private Function WriteParameter_Sd3(ByRef Sd4cmbIndex As Integer, ByRef Sd3cmbIndex As Integer) As Boolean
        Try
            Dim dataSend(10) As Byte
            Dim dataReply(0) As Byte
            Dim Status As Boolean
            dataSend(0) = &H1
            dataSend(1) = &H10
            dataSend(2) = &H70
            dataSend(3) = &H9D
            dataSend(4) = &H0
            dataSend(5) = &H1
            dataSend(6) = &H2
            dataSend(7) = CByte(Sd4cmbIndex)
            dataSend(8) = CByte(Sd3cmbIndex)
            Status = PortCommunication.SendFrame(dataSend, dataReply, "", -1)
            If Status And dataReply IsNot Nothing And dataReply.Length = CInt(8) Then
                Return True
                'i.e. Sucessfull
            Else
                Return False
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Cursor = Cursors.Default
        Finally
            WritableModule = 0

        End Try

    End Function
#End Region

#Region " Write Sd4"
    ''' <summary>
    ''' Builds the frame byte for byte like WriteParameter_Sd3, with the same byte 3 and the same
    ''' argument order.
    ''' </summary>
    Private Function WriteParameter_Sd4(ByRef Sd4cmbIndex As Integer, ByRef Sd3cmbIndex As Integer) As Boolean
        Try
            Dim dataSend(10) As Byte
            Dim dataReply(0) As Byte
            Dim Status As Boolean
            dataSend(0) = &H1
            dataSend(1) = &H10
            dataSend(2) = &H70
            dataSend(3) = &H9D
            dataSend(4) = &H0
            dataSend(5) = &H1
            dataSend(6) = &H2
            dataSend(7) = CByte(Sd4cmbIndex)
            dataSend(8) = CByte(Sd3cmbIndex)
            Status = PortCommunication.SendFrame(dataSend, dataReply, "", -1)
            If Status And dataReply IsNot Nothing And dataReply.Length = CInt(8) Then
                Return True
                'i.e. Sucessfull
            Else
                Return False
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Cursor = Cursors.Default
        Finally
            WritableModule = 0
        End Try
    End Function


#End Region

#Region " Write SD5"
    ''' <summary>
    ''' Same frame layout as the other writers, with its own byte 3; the Sd6 index goes in byte 7
    ''' and the Sd5 index in byte 8.
    ''' </summary>
    Private Function WriteParameter_Sd5(ByRef Sd6cmbIndex As Integer, ByRef Sd5cmbIndex As Integer) As Boolean
        Try
            Dim dataSend(10) As Byte
            Dim dataReply(0) As Byte
            Dim Status As Boolean
            dataSend(0) = &H1
            dataSend(1) = &H10
            dataSend(2) = &H70
            dataSend(3) = &H9E
            dataSend(4) = &H0
            dataSend(5) = &H1
            dataSend(6) = &H2
            dataSend(7) = CByte(Sd6cmbIndex)
            dataSend(8) = CByte(Sd5cmbIndex)
            Status = PortCommunication.SendFrame(dataSend, dataReply, "", -1)
            If Status And dataReply IsNot Nothing And dataReply.Length = CInt(8) Then
                Return True
                'i.e. Sucessfull
            Else
                Return False
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Cursor = Cursors.Default

        Finally
            WritableModule = 0

        End Try

    End Function
    ''' <summary>
    ''' Sends a fixed frame with no caller input; its header bytes differ from the parameter writers
    ''' and both payload bytes are 1.
    ''' </summary>
    Private Function WriteParameterRebootComand() As Boolean
        Try
            Dim dataSend(10) As Byte
            Dim dataReply(0) As Byte
            Dim Status As Boolean
            dataSend(0) = &H1
            dataSend(1) = &H10
            dataSend(2) = &H5
            dataSend(3) = &H2
            dataSend(4) = &H0
            dataSend(5) = &H1
            dataSend(6) = &H2
            dataSend(7) = &H1
            dataSend(8) = &H1
            Status = PortCommunication.SendFrame(dataSend, dataReply, "", -1)
            ' Unlike the parameter writers, any non-empty reply counts as success here, so a short
            ' acknowledgement from the device is accepted.
            If Status And dataReply IsNot Nothing And dataReply.Length > 0 Then
                Return True
                'i.e. Sucessfull
            Else
                Return False
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Cursor = Cursors.Default
            ' Returns False explicitly, so a failed reboot cannot be mistaken for success.
            Return False
        Finally
            WritableModule = 0

        End Try

    End Function
#End Region
#Region " Write Sd6"
    ''' <summary>
    ''' Sends a frame identical in layout and byte 3 to WriteParameter_Sd5, with the same index
    ''' order.
    ''' </summary>
    Private Function WriteParameter_Sd6(ByRef Sd6cmbIndex As Integer, ByRef Sd5cmbIndex As Integer) As Boolean
        Try
            Dim dataSend(10) As Byte
            Dim dataReply(0) As Byte
            Dim Status As Boolean
            dataSend(0) = &H1
            dataSend(1) = &H10
            dataSend(2) = &H70
            dataSend(3) = &H9E
            dataSend(4) = &H0
            dataSend(5) = &H1
            dataSend(6) = &H2
            dataSend(7) = CByte(Sd6cmbIndex)
            dataSend(8) = CByte(Sd5cmbIndex)
            Status = PortCommunication.SendFrame(dataSend, dataReply, "", -1)
            If Status And dataReply IsNot Nothing And dataReply.Length = CInt(8) Then
                Return True
                'i.e. Sucessfull
            Else
                Return False
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
            Cursor = Cursors.Default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region


#End Region


    Private Sub lblP470AEB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblP470AEB.Click
        ' Builds the path from the application's startup folder, so the PDF must ship next to the
        ' executable; Process.Start opens it with the default handler for .pdf files.
        Dim str As String = Application.StartupPath & "\Galtatro_AEB.pdf"
        Process.Start(str)
    End Sub
    Private Sub lblP470Website_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblP470Website.Click
        ' Opens the product web page in the default browser; no exception handling surrounds the
        ' call.
        Process.Start("http://www.scroll-units.example/products/condensing-units/scroll.aspx")
    End Sub


    ''' <summary>
    ''' Chooses the refresh action by comparing the trimmed caption of the selected tab, so renaming
    ''' a tab caption silently stops its page from refreshing; any other tab does nothing.
    ''' </summary>
    Public Sub XtraTabControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraTabControl.Click

        If XtraTabControl.SelectedTabPage.Text.Trim = "Status Dashboard" Then
            ' Status, configuration, user and admin pages are rebuilt from
            ' objCoreGaltatroDevice.lstGaltatroParameters, so they show whatever values were last
            ' cached there.
            UpdateUI_GaltatroStatus(objCoreGaltatroDevice.lstGaltatroParameters)
        ElseIf XtraTabControl.SelectedTabPage.Text.Trim = "Basic Configuration" Then
            Update_GaltatroConfiguration(objCoreGaltatroDevice.lstGaltatroParameters)
        ElseIf XtraTabControl.SelectedTabPage.Text.Trim = "Alarm History" Then
            ' The alarm history page is refreshed without taking the parameter list as an
            ' argument.
            ShowAlarmList()
        ElseIf XtraTabControl.SelectedTabPage.Text.Trim = "User List" Then
            ShowUserList(objCoreGaltatroDevice.lstGaltatroParameters)
        ElseIf XtraTabControl.SelectedTabPage.Text.Trim = "Admin List" Then
            ShowAdminList(objCoreGaltatroDevice.lstGaltatroParameters)
        End If

    End Sub

    Private Sub fpSpreadDigitalInput_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpSpreadDigitalInput.CellClick

    End Sub

    Private Sub chkEditValues_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEditValues.CheckedChanged


    End Sub
    Private Sub EnableDisableText_ForEditing(ByVal blnValue As Boolean)

    End Sub


End Class
