Imports CALROVIA.Galtatro
Imports Xunit

''' <summary>
''' Rules the jobs rest on: when a read may run, what detection accepts, how a changed setting is
''' packed into its register.
''' </summary>
Public Class GaltatroRuleTests

    ''' <summary>
    ''' Read must refuse to touch the line while WriteCommandInitialized is set. It returns False,
    ''' and FamilyCode stays empty, which shows that nothing was decoded into the device object.
    ''' </summary>
    <Fact>
    Public Sub ReadSendsNothingWhileAWriteIsSetUp()
        GaltatroLine.Port()
        mdlGaltatroCommon.objCoreGaltatroDevice = New clsCoreGaltatro_Device
        mdlGaltatroCommon.WriteCommandInitialized = True
        Try
            Assert.False(New clsGaltatroComm().ReadModbusInputRegister())
            Assert.Equal("", mdlGaltatroCommon.objCoreGaltatroDevice.FamilyCode)
        Finally
            ' WriteCommandInitialized is shared module state, so it is cleared in Finally. If it
            ' were left set, every later read in the run would refuse just as this one does.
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
            ' Row 3 of the defrost grid holds Hd1. After the write and a fresh read, Hd1 comes
            ' back Tuesday while Hd2 and FnC keep Friday and cy. So writing one nibble keeps the
            ' other half of the shared register as it was read.
            GaltatroLine.Grid(ctl, "fpSpreadDefrostSection").Cells(3, 2).Text = "Tuesday"
            GaltatroLine.Answer("OK")
            Assert.True(ctl.WriteToModule_FuncConfig_StandardModbus_Galtatro())
            Assert.True(GaltatroLine.ReadDevice(ctl))
            Assert.Equal("Tuesday", GaltatroLine.Parameter("Hd1").ParameterValue)
            Assert.Equal("Friday", GaltatroLine.Parameter("Hd2").ParameterValue)
            Assert.Equal("cy", GaltatroLine.Parameter("FnC").ParameterValue)

            ' Hd1 is put back to Monday so that the register holds the data file's value again for
            ' the other tests.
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
                ' 0x67 is register 103 of the test's name. With 0xD1 the low two bits are 01, so
                ' Unt reads PSI and P1F is shown in PSI with its unit set to match.
                Assert.True(GaltatroLine.ReadDevice(ctl))
                Assert.Equal("PSI", GaltatroLine.Parameter("Unt").ParameterValue)
                Assert.Equal("362.60", GaltatroLine.Parameter("P1F").ParameterValue)
                Assert.Equal("PSI", GaltatroLine.Parameter("P1F").Unit)
            Finally
                ' 0xD0 clears the low bits back to 00, which is bar. This runs in Finally, so the
                ' data file's value comes back even when an assertion fails.
                WriteRegister(&H70, &H67, &HD0)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PairedRegistersAreDecodedIntoTheShownParameters()
        Using ctl As New XtraUserControl_Galtatro
            Assert.True(GaltatroLine.ReadDevice(ctl))
            ctl.UpdateUI_Galtatro()
            ' The analog grid is checked after UpdateUI_Galtatro, which puts the values that
            ' ReadDevice decoded onto the screen.
            Assert.Equal("41 °F", GaltatroLine.Grid(ctl, "fpSpreadAnalogInput").Cells(7, 1).Text)
            GaltatroLine.ClickTab(ctl, "Basic Configuration")
            Dim defrost = GaltatroLine.Grid(ctl, "fpSpreadDefrostSection")
            ' Defrost rows 5, 13 and 14, MPd, and the five lockout rows are each decoded from a
            ' register that holds another setting beside it.
            Assert.Equal({"8", "5:00", "7:00"}, {defrost.Cells(5, 2).Text, defrost.Cells(13, 2).Text, defrost.Cells(14, 2).Text})
            Assert.Equal("5", GaltatroLine.Parameter("MPd").ParameterValue)
            Dim lockout = GaltatroLine.Grid(ctl, "fpLockoutControl")
            Assert.Equal({"5", "6", "7", "4", "3"}, {lockout.Cells(2, 2).Text, lockout.Cells(3, 2).Text, lockout.Cells(4, 2).Text, lockout.Cells(5, 2).Text, lockout.Cells(6, 2).Text})
        End Using
    End Sub

    <Fact>
    Public Sub MdFAndOCnAreWrittenBesideThePartnerByteAsRead()
        Using ctl As New XtraUserControl_Galtatro
            Try
                ' Both edits go out in one write: MdF is row 12 of the defrost grid and oCn is row
                ' 2 of the lockout grid.
                TypeAndWrite(ctl, Sub()
                                      GaltatroLine.Grid(ctl, "fpSpreadDefrostSection").Cells(12, 2).Text = "45"
                                      GaltatroLine.Grid(ctl, "fpLockoutControl").Cells(2, 2).Text = "6"
                                  End Sub)
                ' High byte dSd 2, low byte MdF 45; high byte oCn 6, low byte diC 10.
                Assert.Equal(&H22D, ReadRegister(&H7097))
                ' 0x22D splits into 0x02 and 0x2D = 45, and 0x60A splits into 6 and 10. Each typed
                ' byte lands beside its partner's byte, which is unchanged from the read.
                Assert.Equal(&H60A, ReadRegister(&H70A3))
            Finally
                ' 0x21E puts MdF back to 0x1E = 30 beside dSd 2. 0x50A puts oCn back to 5, the
                ' value the lockout test reads in row 2, beside diC 10. Both run even if the
                ' asserts fail.
                WriteRegister(&H70, &H97, &H21E)
                WriteRegister(&H70, &HA3, &H50A)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Ld1IsReadBackFromTheByteItIsWrittenTo()
        Using ctl As New XtraUserControl_Galtatro
            Try
                ' Row 6 of the defrost grid is Ld1.
                TypeAndWrite(ctl, Sub() GaltatroLine.Grid(ctl, "fpSpreadDefrostSection").Cells(6, 2).Text = "1:10")
                ' High byte Ld2 1:30, low byte Ld1 1:10.
                Assert.Equal(&H907, ReadRegister(&H7099))
                ' 0x907 gives 9 for Ld2 and 7 for Ld1, so one step is ten minutes: 7 × 10 = 70 =
                ' 1:10 and 9 × 10 = 90 = 1:30. The fresh read must then show 1:10 in row 6, which
                ' proves Ld1 is read from the same low byte it was written to.
                Assert.True(GaltatroLine.ReadDevice(ctl))
                GaltatroLine.ClickTab(ctl, "Basic Configuration")
                Dim defrost = GaltatroLine.Grid(ctl, "fpSpreadDefrostSection")
                Assert.Equal({"1:10", "1:30", "2:00"}, {defrost.Cells(6, 2).Text, defrost.Cells(7, 2).Text, defrost.Cells(8, 2).Text})
            Finally
                ' 0x906 sets Ld1's low byte back to 6, one ten-minute step below the typed 1:10,
                ' and leaves Ld2's byte at 9.
                WriteRegister(&H70, &H99, &H906)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AWriteWithAnUnreadableSettingIsNotReportedDone()
        Using ctl As New XtraUserControl_Galtatro
            Assert.True(GaltatroLine.ReadDevice(ctl))
            GaltatroLine.ClickTab(ctl, "Basic Configuration")
            ' Blanking the first setup cell leaves a value that cannot be taken as a setting. The
            ' write must then return False instead of reporting the job done.
            GaltatroLine.Grid(ctl, "fpSpreadSetupSection").Cells(2, 2).Text = ""
            GaltatroLine.Answer()
            Assert.False(ctl.WriteToModule_FuncConfig_StandardModbus_Galtatro())
        End Using
    End Sub

    ''' <summary>
    ''' Reads the device, types into the Basic Configuration grids and writes, as Write To Device does
    ''' after its Yes.
    ''' </summary>
    Private Sub TypeAndWrite(ByVal ctl As XtraUserControl_Galtatro, ByVal Type As Action)
        ' The read before typing supplies the register bytes that the write keeps beside each
        ' typed value.
        Assert.True(GaltatroLine.ReadDevice(ctl))
        GaltatroLine.ClickTab(ctl, "Basic Configuration")
        Type()
        GaltatroLine.Answer("OK")
        Assert.True(ctl.WriteToModule_FuncConfig_StandardModbus_Galtatro())
    End Sub

    Private Sub WriteRegister(ByVal bytHigh As Byte, ByVal bytLow As Byte, ByVal intValue As Integer)
        Dim bytReply(0) As Byte
        ' This is Modbus function 16 (write multiple registers) to unit 1. The frame carries the
        ' start register high and low, a count of one register, a byte count of 2, the value high
        ' byte first, and two zero bytes where the frame's CRC goes.
        Assert.True(GaltatroLine.Port().SendFrame(New Byte() {1, 16, bytHigh, bytLow, 0, 1, 2, intValue >> 8, intValue And &HFF, 0, 0}, bytReply, "", -1))
    End Sub

    Private Function ReadRegister(ByVal intRegister As Integer) As Integer
        Dim bytReply(0) As Byte
        ' Function 3 reads one holding register. A reply starts with address, function and byte
        ' count, so the register's value sits in byte 3 (high) and byte 4 (low).
        Assert.True(GaltatroLine.Port().SendFrame(New Byte() {1, 3, intRegister >> 8, intRegister And &HFF, 0, 1, 0, 0}, bytReply, "", -1))
        Return bytReply(3) * 256 + bytReply(4)
    End Function

End Class
