' The form lets the user pick a polling interval in seconds and stores it in milliseconds in the
' shared settings of four device modules and the common module. On load, the drop-down is filled
' with even values from twice the total device count up to 64, and the current interval is then
' shown. The button copies the chosen value and list index to every module and closes the form,
' while Escape closes it without saving.
Imports CALROVIA

Public Class XtraFrmTimeInterval
    Private Sub btnSetValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetValue.Click
        Try
            Dim stringvalue As String
            Dim Interval As Integer
            ' Only the first two characters are read, so "8 Seconds" trims to "8" and "12 Seconds"
            ' gives "12".
            stringvalue = cmbLogInterval.Text.Substring(0, 2).Trim
            Try
                Interval = Integer.Parse(stringvalue)
            Catch ex As Exception
                ' Text that does not parse falls back to 2 seconds.
                Interval = 2
            End Try
            P47.mdlP47Common.PollingTimeInterval = (Interval * 1000)
            P510.mdlP510Common.PollingTimeInterval = (Interval * 1000)
            R1011.mdlR1011Common.PollingTimeInterval = (Interval * 1000)
            CPA.mdlCPACommon.PollingTimeInterval = (Interval * 1000)

            mdlCommon.PollingTimeInterval = (Interval * 1000)

            P47.mdlP47Common.intPollingIntervalIndex = cmbLogInterval.SelectedIndex
            P510.mdlP510Common.intPollingIntervalIndex = cmbLogInterval.SelectedIndex
            R1011.mdlR1011Common.intPollingIntervalIndex = cmbLogInterval.SelectedIndex
            CPA.mdlCPACommon.intPollingIntervalIndex = cmbLogInterval.SelectedIndex
            mdlCommon.intPollingIntervalIndex = cmbLogInterval.SelectedIndex
            ' The form closes only after every module has been updated.
            Me.Close()
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub event_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cmbLogInterval.KeyDown, btnSetValue.KeyDown
        Try
            If (e.KeyCode = Keys.Escape) Then
                Me.Close()
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub XtraFrmTimeInterval_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim Samples As Integer
            Dim LoopCnt As Integer

            Samples = P47.mdlP47Common.lstCoreP47Device.Count + P510.mdlP510Common.lstCoreP510Device.Count + R1011.mdlR1011Common.lstCoreR1011Device.Count + CPA.mdlCPACommon.lstCoreCPADevice.Count
            ' Each device adds two seconds to the minimum: 3 devices give 6, so the items run 6,
            ' 8, … 64. With more than 32 devices the loop adds nothing.
            Samples = Samples * 2
            cmbLogInterval.Properties.Items.Clear()
            For LoopCnt = Samples To 64 Step 2
                cmbLogInterval.Properties.Items.Add(LoopCnt & " Seconds")
            Next
            Call GetPollingInterval()
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Public Sub GetPollingInterval()
        Try
            Dim Interval As Integer
            ' CInt rounds half to even, so 2500 ms becomes 2.
            Interval = CInt(mdlCommon.PollingTimeInterval / 1000)
            ' A stored 0 or 100 seconds is replaced by the device-based minimum, but only in
            ' mdlCommon.
            If (Interval = 0 Or Interval = 100) Then
                Dim Samples As Integer
                Samples = P47.mdlP47Common.lstCoreP47Device.Count + P510.mdlP510Common.lstCoreP510Device.Count + R1011.mdlR1011Common.lstCoreR1011Device.Count + CPA.mdlCPACommon.lstCoreCPADevice.Count
                Samples = Samples * 2
                Interval = Samples
                mdlCommon.PollingTimeInterval = (Interval * 1000)
            End If
            cmbLogInterval.Text = Interval & " Seconds"
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
End Class
