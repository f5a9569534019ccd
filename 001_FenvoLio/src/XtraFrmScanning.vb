''' <summary>
''' Progress box shown while the line is scanned for devices; it also shows the polling interval
''' that is in use.
''' </summary>
Public Class XtraFrmScanning

    ''' <summary>
    ''' Shows the polling interval in use (PollingTimeInterval is in milliseconds).
    ''' </summary>
    Public Sub SetNewPollingInterval()
        lblPollingInterval.Text = "Polling Interval: " & CInt(PollingTimeInterval / 1000) & " Seconds"
    End Sub

End Class
