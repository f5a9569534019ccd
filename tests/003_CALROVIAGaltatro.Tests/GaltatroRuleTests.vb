Imports CALROVIA.Galtatro
Imports Xunit

''' <summary>
''' Rules the jobs rest on: when a read may run, what detection accepts, how a changed setting is
''' packed into its register.
''' </summary>
Public Class GaltatroRuleTests

    <Fact>
    Public Sub ReadSendsNothingWhileAWriteIsSetUp()
        GaltatroLine.Port()
        mdlGaltatroCommon.objCoreGaltatroDevice = New clsCoreGaltatro_Device
        mdlGaltatroCommon.WriteCommandInitialized = True
        Try
            Assert.False(New clsGaltatroComm().ReadModbusInputRegister())
            Assert.Equal("", mdlGaltatroCommon.objCoreGaltatroDevice.FamilyCode)
        Finally
            mdlGaltatroCommon.WriteCommandInitialized = False
        End Try
    End Sub

    <Fact>
    Public Sub DetectionFailsWhereNoDeviceAnswers()
        GaltatroLine.Port()
        Assert.False(mdlGaltatroCommon.objGaltatroComm.IsGaltatroDetected(9))
        Assert.True(mdlGaltatroCommon.objGaltatroComm.IsGaltatroDetected(1))
    End Sub

    <Fact>
    Public Sub HolidaysAreWrittenAsTwoNibblesOfOneRegister()
        Using ctl As New XtraUserControl_Galtatro
            Assert.True(GaltatroLine.ReadDevice(ctl))
            GaltatroLine.ClickTab(ctl, "Basic Configuration")
            GaltatroLine.Grid(ctl, "fpSpreadDefrostSection").Cells(3, 2).Text = "Tuesday"
            GaltatroLine.Answer("OK")
            Assert.True(ctl.WriteToModule_FuncConfig_StandardModbus_Galtatro())
            Assert.True(GaltatroLine.ReadDevice(ctl))
            Assert.Equal("Tuesday", GaltatroLine.Parameter("Hd1").ParameterValue)
            Assert.Equal("Friday", GaltatroLine.Parameter("Hd2").ParameterValue)
            Assert.Equal("cy", GaltatroLine.Parameter("FnC").ParameterValue)

            GaltatroLine.ClickTab(ctl, "Basic Configuration")
            GaltatroLine.Grid(ctl, "fpSpreadDefrostSection").Cells(3, 2).Text = "Monday"
            GaltatroLine.Answer("OK")
            Assert.True(ctl.WriteToModule_FuncConfig_StandardModbus_Galtatro())
        End Using
    End Sub

    <Fact>
    Public Sub PressuresFollowTheUnitOfRegister103()
        Using ctl As New XtraUserControl_Galtatro
            ' Register 0x7067, low two bits: the pressure unit (0 bar, 1 PSI); the rest as in the data file.
            WriteRegister(&H70, &H67, &HD1)
            Try
                Assert.True(GaltatroLine.ReadDevice(ctl))
                Assert.Equal("PSI", GaltatroLine.Parameter("Unt").ParameterValue)
                Assert.Equal("362.60", GaltatroLine.Parameter("P1F").ParameterValue)
                Assert.Equal("PSI", GaltatroLine.Parameter("P1F").Unit)
            Finally
                WriteRegister(&H70, &H67, &HD0)
            End Try
        End Using
    End Sub

    Private Sub WriteRegister(ByVal bytHigh As Byte, ByVal bytLow As Byte, ByVal bytValue As Byte)
        Dim bytReply(0) As Byte
        Assert.True(GaltatroLine.Port().SendFrame(New Byte() {1, 16, bytHigh, bytLow, 0, 1, 2, 0, bytValue, 0, 0}, bytReply, "", -1))
    End Sub

End Class
