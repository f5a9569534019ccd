' One test per job of the MCU screen, through the part's own code, against the device stand-in.
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports CALROVIA.MCU
Imports Xunit

Public Class McuJobs

    <Fact>
    Public Sub ReadDevice_DecodesStatusConfigAndHistory()
        ' Each test closes the shared serial line in Finally. That way the next test's Connect
        ' opens it afresh even when an assertion here fails.
        Try
            Dim c = NewScreen()
            Dim frames As String = ""
            Connect()
            ' The read is called directly rather than through Poll so that the frame log it fills
            ' can be checked for a sent request.
            Assert.True(c.ReadModbus_StandardModbus(New clsMCU_StandardModbus, Addr, 0, "MCU", "", frames))
            ' The read flag is kept per address; a good read sets it for address 6.
            Assert.True(_blnReadModBus_MCU(Addr))
            Assert.Contains("Request Send", frames)
            With lstCoreMCUDevice(0)
                Assert.Equal("88", .MCU_Status.AmbTemp)
                Assert.Equal("19.9", .MCU_Status.CompressorCurrent)
                Assert.Equal("2.0", .MCU_Config.FirmWareVer)
                ' The history arrays are indexed by code starting at 1, so index 7 is code 7.
                Assert.Equal("6", .MCU_History.TotalCode1to17(7))
            End With
        Finally
            Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub StatusScreen_ShowsTheReadValues()
        Try
            Dim c = NewScreen()
            Assert.True(Poll(c))
            c.UpdateUI_Status()
            Assert.Equal("ON", Text(c, "lblCompRunStatusValue"))
            Assert.Equal("OFF", Text(c, "lblCrankCaseHeaderValue"))
            Assert.Equal("88", Text(c, "lblAmbTempValue"))
            Assert.Equal("19.9", Text(c, "lblCompCurrValue"))
            Assert.Equal("Normal On", Text(c, "lblAlertCodeValue"))
            ' The header shows the selected address as two digits, followed by the unit's name.
            Assert.Equal("Address - 06 (Modulating Condensing Unit)", Text(c, "lblSelDeviceNo"))
        Finally
            Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub ConfigurationScreen_ShowsFirmwareAndTimeTable()
        Try
            Dim c = NewScreen()
            Assert.True(Poll(c))
            c.UpdateUI_Config()
            Assert.Equal("2.0", Text(c, "txtFirmwareVer"))
            Assert.Equal("336", Text(c, "txtAlgrthmTimeTable"))
        Finally
            Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub HistoryTab_ShowsTheChartsAndSavesThePdf()
        Try
            Dim c = NewScreen()
            Assert.True(Poll(c))
            c.UpdateUI_History()
            Dim charts = CType(Member(c, "XtraUserControl_HistoryCharts1"), XtraUserControl_HistoryCharts)
            Dim events = CType(Member(charts, "chartEventCounts"), Chart)
            ' The chart has one point per code from 1 to 17, so point 6 is code 7. It matches the
            ' TotalCode1to17(7) value of 6 decoded above.
            Assert.Equal(17, events.Series(0).Points.Count)
            Assert.Equal(6.0, events.Series(0).Points(6).YValues(0))          ' code 7 total
            Dim alarms = CType(Member(charts, "chartTenMostRecentAlarms"), Chart)
            Assert.Equal(7.0, alarms.Series(0).Points(0).YValues(0))          ' newest alarm code
            ' The newest alarm is point 0. Its tooltip carries that alarm's timestamp as runtime
            ' hours.
            Assert.Equal("Runtime Hours = 5862", alarms.Series(0).Points(0).ToolTip)

            Dim pdf As String = Path.Combine(Path.GetTempPath(), "mcu_history_test.pdf")
            File.Delete(pdf)
            charts.SaveToPDF(pdf)
            Assert.True(File.Exists(pdf))
            ' A PDF file begins with the bytes %PDF.
            Assert.Equal("%PDF", File.ReadAllText(pdf).Substring(0, 4))
            ' A second report starts from a fresh document.
            File.Delete(pdf)
            ' Saving again after the file was deleted must produce a new report.
            charts.SaveToPDF(pdf)
            Assert.True(File.Exists(pdf))
        Finally
            Disconnect()
        End Try
    End Sub

End Class
