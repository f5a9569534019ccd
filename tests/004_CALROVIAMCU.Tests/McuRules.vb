' Rules the MCU jobs rest on: decoding, the read checks and the history grid and charts.
Imports System.Drawing
Imports System.Windows.Forms.DataVisualization.Charting
Imports CALROVIA.MCU
Imports Xunit

Public Class McuRules

    <Fact>
    Public Sub StatusBytes_MapToTheirFields()
        ' NewScreen leaves a single device in the list, at index 0, and the decode writes into it.
        NewScreen()
        Dim data() As Byte = {0, 1, 25, 1, 0, 1, 9, 70, 0, 13, 0, 0}
        ' The array is twelve bytes, i.e. six registers. The only 25 in it must come out as "2.5",
        ' so compressor current is kept in tenths, while 70 is shown unchanged as AmbTemp.
        Assert.True(New clsMCU_StandardModbus().DeviceToStructure_StatusInformation(0, data))
        With lstCoreMCUDevice(0).MCU_Status
            Assert.Equal("OFF", .CompressorRunStatus)
            Assert.Equal("ON", .CrankcaseHeaterStatus)
            Assert.Equal("2.5", .CompressorCurrent)
            Assert.Equal("Fault", .OATSensorStatus)
            Assert.Equal("OFF", .DemandY)
            Assert.Equal("ON", .DemandY2)
            Assert.Equal("Welded Contatctor", .AlertCode)
            Assert.Equal("70", .AmbTemp)
            Assert.Equal("Code5 Lockout", .AlertBeingDisp)
        End With
    End Sub

    <Fact>
    Public Sub HistoryBlocks_PutEachCodeDayAndTotalInItsPlace()
        NewScreen()
        ' The four blocks hold 60, 90, 63 and 16 registers. Register r has its high byte at index
        ' 2r and its low byte at 2r+1.
        Dim h1(119) As Byte, h2(179) As Byte, h3(125) As Byte, h4(31) As Byte
        h1(2 * 4 + 1) = 1 : h1(2 * 5) = 2 : h1(2 * 5 + 1) = 3 : h1(2 * 6 + 1) = 9    ' second alarm: hours &H10203, code 9
        h1(2 * 39 + 1) = 77                                                         ' total starts
        h2(2 * (2 * 9 + 3) + 1) = 4                                                 ' code 3, day 4
        ' 6 × 9 + 8 = 62 is the last register of h3's 63.
        h3(2 * (6 * 9 + 8) + 1) = 5                                                 ' code 17 total
        h4(2 * 8 + 1) = 6                                                           ' CCH today
        Assert.True(New clsMCU_StandardModbus().DeviceToStructure_HistoryInformation(0, h1, h2, h3, h4))
        With lstCoreMCUDevice(0).MCU_History
            ' Registers 4 and 5 read 0x0001 and 0x0203, which join into 0x10203 = 66051 hours,
            ' kept as decimal text.
            Assert.Equal(CStr(&H10203), .TenMostRecentAlarmsTimeStamp(2))
            Assert.Equal("9", .TenMostRecentAlarms(2))
            Assert.Equal("77", .TotalCompressorStarts)
            Assert.Equal("4", .SevenDayCode1to17(3, 4))
            Assert.Equal("5", .TotalCode1to17(17))
            Assert.Equal("6", .CCHRunHistory(1))
            ' Every untouched byte is zero and decodes as "0". SOL for today stays 0, so the byte
            ' set for CCH is not read into SOL.
            Assert.Equal("0", .SOLRunHistory(1))
        End With
    End Sub

    <Fact>
    Public Sub NoReply_LeavesTheUnitUnreadAndTheStatusBlank()
        Try
            Dim c = NewScreen(30)                                    ' nothing answers at 30
            ' With no answer, Poll returns False, the flag for address 30 stays clear, and the
            ' status label is shown blank.
            Assert.False(Poll(c, 30))
            Assert.False(_blnReadModBus_MCU(30))
            c.UpdateUI_Status()
            Assert.Equal("", Text(c, "lblAmbTempValue"))
        Finally
            Disconnect()
        End Try
    End Sub

    ''' <summary>The CCH run history has its own grid row (3); the code rows start below it.</summary>
    <Fact>
    Public Sub HistoryGrid_KeepsCchInRowThreeAndColoursAlarmsByCode()
        ' Each day 1 to 8, each code 1 to 17 and each of the ten alarms is set to "0", and then
        ' only the few values under test are changed.
        Dim c = NewScreen()
        Dim h = lstCoreMCUDevice(0).MCU_History
        For d = 1 To 8
            h.SevenDayCompressorStarts(d) = "0" : h.SevenDayCompressorRuns(d) = "0" : h.SOLRunHistory(d) = "0" : h.CCHRunHistory(d) = "0"
            For k = 1 To 17
                h.SevenDayCode1to17(k, d) = "0"
            Next
        Next
        For k = 1 To 17
            h.TotalCode1to17(k) = "0"
        Next
        h.CCHRunHistory(1) = "2"
        h.SOLRunHistory(1) = "1"
        For k = 1 To 10
            h.TenMostRecentAlarms(k) = "0"
            h.TenMostRecentAlarmsTimeStamp(k) = "0"
        Next
        h.TenMostRecentAlarms(1) = "2"
        h.TenMostRecentAlarms(2) = "7"
        h.TenMostRecentAlarms(3) = "13"
        ' The read flag is set by hand so that UpdateUI_History draws the values above without a
        ' poll.
        _blnReadModBus_MCU(Addr) = True
        c.UpdateUI_History()
        Dim charts = Member(c, "XtraUserControl_HistoryCharts1")
        Dim grid = CType(Member(charts, "dgvSevenDayHistory"), DataGridView)
        ' Row 3 takes CCHRunHistory(1) = 2 as its tooltip and is coloured green, and row 2 takes
        ' SOL's 1. The code rows begin below row 3.
        Assert.Equal("2 no. of times", grid.Rows(3).Cells(0).ToolTipText)
        Assert.Equal(Color.Green, grid.Rows(3).Cells(0).Style.BackColor)
        Assert.Equal("1 no. of times", grid.Rows(2).Cells(0).ToolTipText)
        Dim alarms = CType(Member(charts, "chartTenMostRecentAlarms"), Chart)
        ' Marker colours follow the alarm codes in list order: code 2 green, code 7 gold, code 13
        ' red, and the 0 in slot 4 transparent.
        Assert.Equal(Color.Green, alarms.Series(0).Points(0).MarkerColor)
        Assert.Equal(Color.Gold, alarms.Series(0).Points(1).MarkerColor)
        Assert.Equal(Color.Red, alarms.Series(0).Points(2).MarkerColor)
        Assert.Equal(Color.Transparent, alarms.Series(0).Points(3).MarkerColor)
    End Sub

End Class
