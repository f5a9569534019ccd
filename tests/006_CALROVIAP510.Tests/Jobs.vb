' One test a job of the P510 part, through the part's own code against the device stand-in.
Imports CALROVIA.P510
Imports Xunit

Public Class Jobs

    <Fact>
    Public Sub ReadDeviceStandardModbus()
        Dim c = NewScreen(False)
        Assert.True(Poll(c))
        Assert.True(_blnReadModBus(Addr))
        With Device
            Assert.Equal("LRS510", .P510_Status.ProductName)
            Assert.Equal("ON", .P510_Status.CompressorStatus)
            Assert.Equal("567", .P510_History.TotalCompStarts)
            Assert.Equal("SN510000123", .P510_Config.SerialNumber)
        End With
        Assert.True(New clsP510_StandardModbus().Is_P510_Detected(Addr))
    End Sub

    <Fact>
    Public Sub ReadDeviceEct()
        Dim c = NewScreen(True)
        Assert.True(Poll(c))
        Assert.True(_blnReadModBus(Addr))
        With Device
            Assert.Equal("CLOSED", .P510_Status.RelayStatus)
            Assert.Equal("180", .P510_Status.TempDLT)
            Assert.Equal("P510-MODEL-01", .P510_Config.ModelNumber)
            Assert.Equal("200.0", .P510_Config.DLTTripPoint)
            Assert.Equal("567", .P510_History.TotalCompStarts)
            Assert.Equal("230", .P510_DebugInfo.PilotVoltage)
            Assert.Equal("P510", .P510_Device.ProductName)
        End With
    End Sub

End Class
