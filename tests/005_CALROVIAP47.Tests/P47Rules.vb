' Rules the P47 jobs rest on: validation ranges, unit conversion, command bits and decoding.
Imports CALROVIA.P47
Imports DevExpress.XtraEditors
Imports Xunit

''' <summary>
''' Checks the P47 screen and its standard Modbus decoder without a device. Each test gets the
''' screen from NewScreen and fills its boxes through Ctl. It then calls a validation, command or
''' decode method directly and reads the result back from lstCoreP47Device(0). The decoder converts
''' temperatures using the shared SelectedUnits setting, so the conversion test sets it before each
''' decode and leaves it at English. Raw buffers hold 16-bit registers high byte first, so the low
''' byte of register n sits at index 2n+1.
''' </summary>
Public Class P47Rules

    ''' <summary>
    ''' Fills the two temperature boxes under test and sets the four count boxes to values the
    ''' validation accepts. Any refusal then comes from the trip, the reset or a box changed
    ''' afterwards.
    ''' </summary>
    Private Sub SetConfig(ByVal c As XtraUserControl_P47, ByVal trip As String, ByVal reset As String)
        Ctl(Of TextEdit)(c, "txtScrollHighTempTrip").Text = trip
        Ctl(Of TextEdit)(c, "txtScrollHighTempReset").Text = reset
        Ctl(Of TextEdit)(c, "txtNoOfEventsForPhaseLockout").Text = "4"
        Ctl(Of TextEdit)(c, "txtNoOfEventsForSHTLockout").Text = "36"
        Ctl(Of TextEdit)(c, "txtCompressorRuntimeAsShortCycle").Text = "6"
        Ctl(Of TextEdit)(c, "txtNoOfEventsForShortCycleWarning").Text = "20"
    End Sub

    <Fact>
    Public Sub Validation_UsesTheRangesOfTheUnitsOnScreen()
        Dim c = NewScreen()
        SetConfig(c, "230", "248")
        ' In English units a trip of 230 passes with an empty message, while 229 is refused with a
        ' message naming Trip, so 230 is the lowest trip accepted.
        Assert.Equal("", c.ValidateConfigValues())
        SetConfig(c, "229", "248")
        Assert.Contains("Trip", c.ValidateConfigValues())
        c.ConfigureUI_MetricUnits()
        ' After the switch to metric, a reset of 121 is refused but 80 is accepted, so the ranges
        ' follow the units on screen.
        SetConfig(c, "150", "121")
        Assert.Contains("Reset", c.ValidateConfigValues())
        SetConfig(c, "150", "80")
        ' 20 passed in every check above, while 201 is refused.
        Ctl(Of TextEdit)(c, "txtNoOfEventsForShortCycleWarning").Text = "201"
        Assert.Contains("Short Cycle Warning", c.ValidateConfigValues())
    End Sub

    <Fact>
    Public Sub WriteConfig_RefusesOutOfRangeValuesAndUnreadModules()
        Dim c = NewScreen()
        ' A trip of 400 is caught by the range check; 280 gets past it, and the write is refused
        ' for the module instead.
        SetConfig(c, "400", "200")
        Using answers As New DialogAnswers(DialogResult.OK)
            Run(c, "btnWriteConfig_Click", Nothing, EventArgs.Empty)
            Assert.Contains("Trip Range", answers.All)
        End Using
        SetConfig(c, "280", "200")
        Using answers As New DialogAnswers(DialogResult.OK)
            Run(c, "btnWriteConfig_Click", Nothing, EventArgs.Empty)          ' never read
            Assert.Contains("does not Exist", answers.All)
        End Using
    End Sub

    <Fact>
    Public Sub CommandBits_FollowTheCheckedBoxes()
        Dim c = NewScreen()
        Ctl(Of CheckEdit)(c, "chkModuleReset").Checked = True
        ' Module reset gives 0x40 and clear alarm adds 0x20. With True only clear history counts:
        ' the result is 0 while the other two boxes are still checked, and 0x80 once clear history
        ' is checked.
        Assert.Equal(CByte(&H40), c.CommandForP47(False))
        Ctl(Of CheckEdit)(c, "chkClearAlarm").Checked = True
        Assert.Equal(CByte(&H60), c.CommandForP47(False))
        Assert.Equal(CByte(0), c.CommandForP47(True))                          ' clear history unchecked
        Ctl(Of CheckEdit)(c, "chkClearHistory").Checked = True
        Assert.Equal(CByte(&H80), c.CommandForP47(True))
    End Sub

    <Fact>
    Public Sub ConfigTemperatures_AreConvertedToTheUnitsOnScreen()
        NewScreen()
        Dim data(183) As Byte
        ' Register 84 holds the trip and 85 the reset in degrees C. In English, 140 × 9/5 + 32 =
        ' 284 and 110 becomes 230. Register 91 = 0x20 gives remote alarm enabled and scroll high
        ' temp disabled.
        data(2 * 84 + 1) = 140 : data(2 * 85 + 1) = 110 : data(2 * 91 + 1) = &H20
        Dim m As New clsP47_StandardModbus
        SelectedUnits = Units.English
        Assert.True(m.DeviceToStructure_ConfigInformation(0, data))
        Assert.Equal("284", lstCoreP47Device(0).P47_Config.ScrollHighTempTrip)
        Assert.Equal("230", lstCoreP47Device(0).P47_Config.ScrollHighTempReset)
        Assert.False(lstCoreP47Device(0).P47_Config.EnableScrollHighTemp)
        Assert.True(lstCoreP47Device(0).P47_Config.EnableRemoteAlarm)
        ' Toward the device, 280 °F becomes (280 − 32) × 5/9 = 137.8, rounded to 138; in metric
        ' the value passes through unchanged.
        Assert.Equal(138, m.TemperatureToDevice(280))
        SelectedUnits = Units.Metric
        Assert.True(m.DeviceToStructure_ConfigInformation(0, data))
        Assert.Equal("140", lstCoreP47Device(0).P47_Config.ScrollHighTempTrip)
        Assert.Equal(140, m.TemperatureToDevice(140))
        ' Restores the shared setting so later tests decode in English.
        SelectedUnits = Units.English
    End Sub

    <Fact>
    Public Sub StatusBitsAndText_Decode()
        NewScreen()
        Dim data(11) As Byte
        data(0) = &H28 : data(1) = &H1                                          ' warning, lockout; PTC open
        data(2) = &HFF : data(3) = &HF6                                         ' -10 deg F
        data(9) = 16                                                            ' alert 16
        Dim m As New clsP47_StandardModbus
        ' 0x28 sets bits 3 and 5 (warning, lockout) and leaves trip clear; bytes 2 and 3 are read
        ' high byte first as signed, so 0xFFF6 = -10.
        Assert.True(m.DeviceToStructure_StatusInformation(0, data))
        With lstCoreP47Device(0).P47_Status
            Assert.Equal("Open", .PTCStatus)
            Assert.Equal("Close", .ScrollHighTempNTCStatus)
            Assert.Equal("Present", .WarningStatus)
            Assert.Equal("Absent", .TripStatus)
            Assert.Equal("Present", .LockoutStatus)
            Assert.Equal("-10", .ScrollHighTemp)
            Assert.Equal("Scroll High Temperature Lockout", .AlertCode)
        End With
        Dim info(217) As Byte
        info(1) = Asc("1") : info(3) = Asc(".") : info(5) = 0 : info(7) = Asc("X")  ' text ends at the first zero
        info(2 * 108 + 1) = &H1A                                                ' parity even, short cycle lockout, NTC on
        ' The firmware characters come from the odd bytes 1, 3, 5 and so on. The flag byte 0x1A is
        ' 0001 1010, and with it the decode gives even parity, short cycle lockout, NTC enabled
        ' and 9600 baud.
        Assert.True(m.DeviceToStructure_DeviceInformation(0, Addr, info))
        With lstCoreP47Device(0).P47_Status
            Assert.Equal("1.", .FirmwareVersion)
            Assert.Equal("9600", .BaudRate)
            Assert.Equal("Even", .Parity)
            Assert.Equal("Lockout", .ShortCycleWarningLockout)
            Assert.Equal("Enable", .NTCProtection)
        End With
    End Sub

    <Fact>
    Public Sub CountFields_TakeDigitsOnly()
        Dim c = NewScreen()
        ' Dot, letter and minus are all swallowed (Handled set), so count fields take no decimals
        ' or signs, while a digit passes.
        For Each ch In {"."c, "a"c, "-"c}
            Dim e As New KeyPressEventArgs(ch)
            Run(c, "txtNoOfEvents_KeyPress", Member(c, "txtNoOfEventsForPhaseLockout"), e)
            Assert.True(e.Handled, "key " & ch)
        Next
        Dim ok As New KeyPressEventArgs("7"c)
        Run(c, "txtNoOfEvents_KeyPress", Member(c, "txtNoOfEventsForPhaseLockout"), ok)
        Assert.False(ok.Handled)
    End Sub

End Class
