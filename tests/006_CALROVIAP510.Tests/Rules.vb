' Rules the P510 jobs rest on: decoding and encoding of both protocols, the input checks, the unit
' conversion, the command and diagnostic bits, the logging interval and the 24-hour report's choice
' of files. No device is needed.
Imports CALROVIA.P510
Imports Xunit

Public Class Rules

    ''' <summary>
    ''' Resets the shared device list to a single device with ID "3" and points the global selection
    ''' at it. The ECT frames below start with the same 3. Each decoding test calls this first
    ''' because the list and the selection are shared between tests.
    ''' </summary>
    Private Shared Function OneDevice() As clsCoreP510_Device
        lstCoreP510Device.Clear()
        Dim d As New clsCoreP510_Device
        d.P510_Status.DeviceID = "3"
        lstCoreP510Device.Add(d)
        SelectedDevice = "P510"
        SelectedDeviceNo = 3
        Return d
    End Function

    <Fact>
    Public Sub EctStatusFlagsAndValuesDecode()
        Dim d = OneDevice()
        ' A 28-byte status frame that is zero except for the fields set below, so every flag or
        ' counter left unset reads as off or zero.
        Dim rx(27) As Byte
        rx(0) = 3
        rx(8) = &HF4      ' 50 Hz, 230 V, 250F and 193F valves, injection; compressor off, no demand
        rx(9) = 2         ' relay pattern 10
        rx(10) = 9        ' trip and lockout
        rx(11) = &H60     ' DLT sensor open and short
        rx(12) = 13 : rx(13) = 1
        ' The two bytes form the big-endian word &H0105 = 261, read as hundredths.
        rx(16) = 1 : rx(17) = 5           ' 2.61 A
        rx(24) = &H1B : rx(25) = &H58     ' 7000 / 100 - 70 = 0
        Dim p As New clsP510
        ' The results land on the device that OneDevice added, not on the parser object, so the
        ' asserts read d.P510_Status.
        p.DeviceToStructureStatusP510(rx, 0)
        With d.P510_Status
            Assert.Equal("50", .LineFrequency)
            Assert.Equal("230", .OperatingVoltage)
            Assert.True(.Thermistor_250F)
            Assert.True(.Thermistor_193F)
            Assert.False(.Thermistor_TopCap)
            Assert.Equal("ON", .Injection)
            Assert.Equal("OFF", .CompressorStatus)
            Assert.Equal("NOT PRESENT", .DemandInput)
            Assert.Equal("N/A", .RelayStatus)
            Assert.Equal("YES", .Trip)
            Assert.Equal("YES", .LockOut)
            ' Each warning line starts with a space and ends with a newline, the last one
            ' included.
            Assert.Equal(" DLT Open Sensor Warning" & vbNewLine & " DLT Short Sensor Warning" & vbNewLine, .Warning)
            Assert.Equal("DLT Lockout", .ActiveAlarm)
            Assert.Equal("High Discharge Temp. Trip", .AlertBeingDisplayed)
            ' CurrentCT1 is a string, so it is converted and compared as a number to two decimals.
            Assert.Equal(2.61, CDbl(.CurrentCT1), 2)
            Assert.Equal("0", .TempDLT)
        End With
    End Sub

    <Fact>
    Public Sub EctLockoutDecodesAndPacksBackTheSameBytes()
        OneDevice()
        ' The lockout frame as the device sends it. Byte 8 holds the enable bits (&H48: locked
        ' rotor and reverse phase, as in the standard test). Bytes 10 to 22 hold the settings that
        ' are packed back further down.
        Dim rx() As Byte = {3, &H65, 26, 6, 1, &H30, 0, 0, &H48, 0, &H69, &H78, &H73, &H3C, 20, 4, 120, 5, 3, 1, &H2A, &H30, 120, 0, 0, 0, 0, 0, 0, 0, 0}
        Dim cfg As New clsP510_Config
        Dim p As New clsP510
        p.DeviceToStructure_Module_Lockout_ConfigIdP510(rx, cfg, 0)
        With cfg
            ' &H6978 = 27000 and &H733C = 29500. Each is divided by 100 and then has 70
            ' subtracted: 200 and 225, shown with one decimal.
            Assert.Equal("200.0", .DLTTripPoint)
            Assert.Equal("225.0", .DLTResetTime)
            Assert.Equal("240", .ShortCycling)              ' sent halved
            ' Byte 22 also carries 120 and is doubled like the short-cycling byte 16.
            Assert.Equal("240", .OpenCircuitWarningDelayTime)
            ' &H2A30 = 10800 passes through unscaled.
            Assert.Equal("10800", .LowVoltageTripSetPoint)
            ' The enable flags come from byte 8 alone. High discharge is clear here even though
            ' its value byte 15 carries 4.
            Assert.False(.EnableHighDischargeTemperatureForP510)
            Assert.Equal("0", .HighDischargeLineTemp)       ' disabled shows 0
            Assert.True(.EnableLockedRotorForP510)
            Assert.Equal("5", .LockOutonLockRotor)
            Assert.False(.EnableMissingPhaseForP510)
            Assert.True(.EnableReversePhaseForP510)
        End With
        ' The write screen hands the packer temperatures in F and the two timings halved.
        Dim w As New clsP510_Config With {.DLTTripPoint = "200.0", .DLTResetTime = "225.0", .DLTWaitTime = "20", .HighDischargeLineTemp = "4",
                                          .ShortCycling = "120", .LockOutonLockRotor = "5", .MissingPhase = "3", .ReversePhase = "1",
                                          .LowVoltageTripSetPoint = "10800", .OpenCircuitWarningDelayTime = "120"}
        Dim frame(30) As Byte
        ' The packer reverses the decoding: 200.0 F becomes (200 + 70) × 100 = 27000 = &H6978, and
        ' 225.0 becomes 29500 = &H733C.
        Dim packed = p.Structure_ConfigId_Module_LockoutP510_ToDevice(frame, w)
        ' Bytes 10 to 22 must equal the bytes decoded above, so decoding and packing undo each
        ' other for this frame.
        Assert.Equal(New Byte() {&H69, &H78, &H73, &H3C, 20, 4, 120, 5, 3, 1, &H2A, &H30, 120}, packed.Skip(10).Take(13).ToArray())
        ' A value that does not fit a byte, such as 300 for missing phase, makes the packer return
        ' Nothing instead of a frame.
        Assert.Null(p.Structure_ConfigId_Module_LockoutP510_ToDevice(frame, New clsP510_Config With {.MissingPhase = "300"}))
    End Sub

    <Fact>
    Public Sub EctIdentificationStringsGoToTheirFields()
        Dim p As New clsP510
        ' A 63-byte buffer with bytes 8 to 60 prefilled with x, so bytes the packer writes can be
        ' told from untouched ones.
        ReDim p.InData(62)
        For i As Integer = 8 To 60 : p.InData(i) = AscW("x"c) : Next
        ' Each string goes to its field's fixed offset and is ended by a zero byte when shorter
        ' than the field. The model number starts at 8 and the serial number at 26.
        p.Structure_ConfigIdP510_ToDevice(New clsP510_Config With {.ModelNumber = "M1", .SerialNumber = "S23", .ModulePartNumber = "", .ModuleSerialNumber = "ABCDEFGHIJKLMN"})
        Assert.Equal(New Byte() {AscW("M"c), AscW("1"c), 0}, p.InData.Skip(8).Take(3).ToArray())
        Assert.Equal(AscW("S"c), p.InData(26))
        Assert.Equal(0, p.InData(37))
        ' L is the 12th character and lands at 60, so this field runs from 49 to 60 and the
        ' trailing M and N are dropped.
        Assert.Equal(AscW("L"c), p.InData(60))              ' cut at the end of its field
        Assert.Equal(AscW("x"c), p.InData(25))              ' bytes between fields are left alone
    End Sub

    <Fact>
    Public Sub LockoutInputChecksOfTheWriteScreen()
        OneDevice()
        ' Validation reads the four protection checkboxes, so all four are ticked to make every
        ' field subject to its check.
        Dim c As New XtraUserControl_510
        c.chkHighDischargeLineTemperature.Checked = True
        c.chkMissingPhase.Checked = True
        c.chkLockOutonLockRotor.Checked = True
        c.chkReversePhase.Checked = True
        ' Byte 8 is &H69, which sets all four enable bits to match the ticked boxes. Bytes 10 to
        ' 22 repeat the valid settings of the lockout test.
        Dim good() As Byte = {3, &H66, &H15, 6, 1, &H30, 0, 0, &H69, 0, &H69, &H78, &H73, &H3C, 20, 4, 120, 5, 3, 1, &H2A, &H30, 120, 0, 0, 0, 0, 0, 0, 0, 0}
        Assert.True(Run(c, "Validate_P510_Data", good))
        ' Each pair is a byte index and a value that field must refuse. Examples are short cycling
        ' 241 at byte 16, open-circuit delay 89 and 181 at byte 22, and trip-point high byte &H5D.
        ' Changing any one byte alone must fail the whole check.
        For Each bad In {({15, 7}), ({18, 11}), ({19, 2}), ({17, 1}), ({22, 89}), ({22, 181}), ({14, 41}), ({16, 241}), ({10, &H5D})}
            ' Cloning lets each bad value be tried against an otherwise valid frame.
            Dim f = CType(good.Clone(), Byte())
            f(bad(0)) = CByte(bad(1))
            Assert.False(Run(c, "Validate_P510_Data", f), "byte " & bad(0) & " = " & bad(1))
        Next
        c.chkHighDischargeLineTemperature.Checked = False     ' a disabled protection is not checked
        Dim off = CType(good.Clone(), Byte())
        off(15) = 0
        Assert.True(Run(c, "Validate_P510_Data", off))
    End Sub

    <Fact>
    Public Sub StandardStatusDecode()
        Dim d = OneDevice()
        ' The standard Modbus status block uses 16-bit registers, so single-byte values sit in the
        ' odd, low byte of each pair.
        Dim data(87) As Byte
        ' Product name characters are stored one per register, at bytes 19, 21 and 23.
        For i As Integer = 0 To 2 : data(19 + 2 * i) = AscW("LRS"(i)) : Next
        data(56) = 2 : data(57) = &H31      ' relay pattern 10; 250F valve, 193F valve, demand
        data(67) = 1                        ' trip
        data(69) = &H20                     ' DLT open sensor
        data(71) = 4 : data(73) = 16
        data(86) = &H61 : data(87) = &HA8   ' 25000 / 100 - 70 = 180
        Dim p As New clsP510_StandardModbus
        ' The decoder returns True on success and writes into the selected device's status.
        Assert.True(p.DeviceToStructure_StatusInformation(0, data))
        With d.P510_Status
            Assert.Equal("LRS", .ProductName)
            Assert.Equal("N/A", .RelayStatus)
            Assert.True(.Thermistor_250F)
            Assert.True(.Thermistor_193F)
            Assert.Equal("PRESENT", .DemandInput)
            Assert.Equal("OFF", .CompressorStatus)
            Assert.Equal("YES", .Trip)
            Assert.Equal("NO", .LockOut)
            Assert.Equal(" DLT Open Sensor Warning" & vbNewLine, .Warning)
            Assert.Equal("Locked Rotor Trip", .ActiveAlarm)
            Assert.Equal("System Fault", .AlertBeingDisplayed)
            Assert.Equal("180", .TempDLT)
        End With
    End Sub

    <Fact>
    Public Sub StandardConfigurationDecodeAndLockoutPacking()
        Dim d = OneDevice()
        ' A 128-byte configuration block. The model-number characters are taken from the low bytes
        ' 1, 3 and 5.
        Dim data(127) As Byte
        data(1) = AscW("M"c) : data(3) = 0 : data(5) = AscW("2"c)     ' zero bytes are skipped
        data(109) = &H48                                               ' locked rotor, reverse phase
        data(110) = &H69 : data(111) = &H78                            ' 27000: 200 F
        data(117) = 240 : data(127) = 240
        Dim p As New clsP510_StandardModbus
        Assert.True(p.DeviceToStructure_ConfigInformation_P510(0, data))
        With d.P510_Config
            Assert.Equal("M2", .ModelNumber)
            Assert.False(.EnableHighDischargeTemperatureForP510)
            Assert.True(.EnableLockedRotorForP510)
            Assert.False(.EnableMissingPhaseForP510)
            Assert.True(.EnableReversePhaseForP510)
            Assert.Equal("200.0", .DLTTripPoint)
            Assert.Equal("240", .ShortCycling)                          ' standard Modbus: not halved
            Assert.Equal("240", .OpenCircuitWarningDelayTime)
        End With
        ReDim p.InData(28)
        ' Unlike the ECT packer, this one takes the DLT temperatures as raw register values (27000
        ' and 29500), not in F.
        Dim w As New clsP510_Config With {.EnableHighDischargeTemperatureForP510 = True, .EnableMissingPhaseForP510 = True, .DLTTripPoint = "27000", .DLTResetTime = "29500",
                                          .DLTWaitTime = "20", .ShortCycling = "240", .HighDischargeLineTemp = "4", .LockOutonLockRotor = "5", .MissingPhase = "3",
                                          .ReversePhase = "1", .OpenCircuitWarningDelayTime = "300"}
        ' Only high discharge and missing phase are enabled, so &H61 is bit 6 plus the bits of
        ' those two protections.
        Assert.True(p.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_P510(w))
        Assert.Equal(&H61, p.InData(8))                                ' bit 6 is always written
        ' After the two temperature words, each setting goes out as a big-endian 16-bit word
        ' without halving: 20, 240, 4, 5, 3, 1, then 300 as 1 and &H2C.
        Assert.Equal(New Byte() {&H69, &H78, &H73, &H3C, 0, 20, 0, 240, 0, 4, 0, 5, 0, 3, 0, 1, 1, &H2C}, p.InData.Skip(9).Take(18).ToArray())
    End Sub

    <Fact>
    Public Sub StandardHistoryDecode()
        Dim d = OneDevice()
        ' A 164-byte history block of 16-bit registers. Each value here sits in the low byte of
        ' its register.
        Dim data(163) As Byte
        data(1) = 5
        data(23) = 100                                      ' run time
        data(29) = &H81                                     ' trip days: today and a week ago
        data(35) = 2 : data(39) = 9                         ' code 1: yesterday, total 9
        data(131) = 10 : data(145) = 125                    ' day 1 starts, run 12.5
        data(162) = &H2A : data(163) = &H30                 ' low-voltage set point 10800
        Dim p As New clsP510_StandardModbus
        Assert.True(p.DeviceToStructure_HistoryInformation(0, data))
        With d.P510_History
            Assert.Equal(5, .RecentAlarm(1))
            Assert.Equal("100", .TotalCompRunTime)
            ' Trip is the raw day mask shown in decimal: &H81 = 129.
            Assert.Equal("129", .Trip)
            Assert.Equal("2", .ArrCode1To16(1))
            Assert.Equal("9", .ArrTotCode1To16(1))
            Assert.Equal("10", .SevenDayCompStarts(1))
            ' Run time comes in tenths, so 125 becomes 12.5.
            Assert.Equal("12.5", .SevenDayCompRun(1))
        End With
        ' The history block also carries the low-voltage set point, &H2A30 = 10800. It is stored
        ' in the configuration, not in the history.
        Assert.Equal("10800", d.P510_Config.LowVoltageTripSetPoint)
    End Sub

    <Fact>
    Public Sub TemperatureUnitConversion()
        Dim c As New XtraUserControl_510
        ' 180 F is 82.22 C, rounded to one decimal. In the other direction, 82 C is 179.6 F and
        ' comes back as 180.0, so the Fahrenheit result is rounded to a whole degree.
        Assert.Equal(82.2, Run(c, "ConvertToCelsius", 180.0))
        Assert.Equal(93.3, Run(c, "ConvertToCelsius", 200.0))
        Assert.Equal(180.0, Run(c, "ConvertToFarenheit", 82.0))
        ' Negative results round the same way: 0 F is -17.78 C.
        Assert.Equal(-17.8, Run(c, "ConvertToCelsius", 0.0))
    End Sub

    <Fact>
    Public Sub DiagnosticSettingBits()
        Dim d = OneDevice()
        With d.P510_DebugInfo
            .EnableLED = True : .RED = True : .BLUE = True
            .Relay = True : .Energized = True : .EnableWatchDog = True
        End With
        ' 19 = 16 + 2 + 1 for the three LED flags set. 67 = 64 + 2 + 1 for relay, energized and
        ' watchdog.
        Assert.Equal(19, Run(objP510Comm, "Diagnostic_ReadLED", 0))
        Assert.Equal(67, Run(objP510Comm, "Diagnostic_ReadRelay", 0))
        d.P510_DebugInfo.EnableLED = False
        d.P510_DebugInfo.Relay = False
        ' ClearEPROM adds 128, and the relay and energized bits drop together, which leaves 128 +
        ' 64 = 192.
        d.P510_DebugInfo.ClearEPROM = True
        ' With EnableLED off the whole LED byte is 0, even though RED and BLUE stay set.
        Assert.Equal(0, Run(objP510Comm, "Diagnostic_ReadLED", 0))
        Assert.Equal(192, Run(objP510Comm, "Diagnostic_ReadRelay", 0))   ' energized needs the relay
        ' The typed valve position 345 goes out as 3 and 45.
        d.P510_DebugInfo.EnableValve = True
        d.P510_DebugInfo.StepperPosition = "345"
        ' The two position bytes are read back from args after the call.
        Dim args() As Object = {0, CByte(0), CByte(0)}
        Run(objP510Comm, "Diagnostic_ValvePosition", args)
        ' 345 splits into its hundreds, 3, and the remainder, 45.
        Assert.Equal(CByte(3), args(1))
        Assert.Equal(CByte(45), args(2))
    End Sub

    <Fact>
    Public Sub LoggingIntervalFollowsTheList()
        Dim d = OneDevice()
        Dim c As New XtraUserControl_510
        ' Choosing a list index writes the interval straight into the device status: index 9 is
        ' 600 and index 1 is 5.
        c.cboDataLogTimeInterval.SelectedIndex = 9
        Assert.Equal(600, d.P510_Status.LogIntervalSetting)
        c.cboDataLogTimeInterval.SelectedIndex = 1
        Assert.Equal(5, d.P510_Status.LogIntervalSetting)
        Assert.Equal(9, Run(c, "GetSelectedIndexForLoggingTimeInterval", 600))
        Assert.Equal(7, Run(c, "GetSelectedIndexForLoggingTimeInterval", 7))
    End Sub

    <Fact>
    Public Sub ManualLoggingWaitsForTheInterval()
        Dim c = NewScreen(False)
        _blnReadModBus(Addr) = True
        With Device.P510_Status
            .DataLoggingEnabled = True : .ManualLog = True : .LogIntervalSetting = 60
            .CompressorStatus = "ON" : .TempDLT = "180" : .Trip = "NO" : .LockOut = "NO"
        End With
        c.UpdateUI_DataLogP510(Addr, 0)                     ' the first row is always logged
        Assert.Equal(1, Device.P510_DataLogParameters.LoggedDate.Count)
        ' A second call made at once adds nothing, because less than the 60-second interval has
        ' passed.
        c.UpdateUI_DataLogP510(Addr, 0)
        Assert.Equal(1, Device.P510_DataLogParameters.LoggedDate.Count)
        ' The interval is measured from the time text in row 2, column 0 of the device's log
        ' sheet. Backdating it by 61 seconds lets the next call log a row.
        c.FpDataLogging.Sheets("LogReport" & Addr).SetText(2, 0, CStr(Now.AddSeconds(-61)))
        c.UpdateUI_DataLogP510(Addr, 0)
        Assert.Equal(2, Device.P510_DataLogParameters.LoggedDate.Count)
        ' Logging is switched off again so the shared device does not keep logging in later tests.
        Device.P510_Status.DataLoggingEnabled = False
    End Sub

    <Fact>
    Public Sub DataLoggingTabShowsTheDevicesSettings()
        Dim c = NewScreen(False)
        With Device.P510_Status
            .DataLoggingEnabled = True : .ManualLog = True : .LogIntervalSetting = 300
        End With
        ' Selecting the tab copies the device's logging settings onto the page. ManualLog selects
        ' option 1, and 300 seconds is index 8 of the interval list.
        c.XtraTabControl.SelectedTabPage = c.XtratbDataLog
        Assert.Equal(1, c.rbtnLoggingType.SelectedIndex)
        Assert.Equal(8, c.cboDataLogTimeInterval.SelectedIndex)
        Assert.True(c.chkLoggingEnable.Checked)
        ' Unticking leaves logging off for the tests that follow.
        c.chkLoggingEnable.Checked = False
    End Sub

    <Fact>
    Public Sub DailyReportTakesTodaysLogFilesOnly()
        Dim c = NewScreen(False)
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "p510daily")
        ' The folder is emptied first so files from an earlier run cannot join the report.
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        c.txtCurrentPath.Text = folder
        Device.P510_Device.DeviceID = Addr
        Dim n As Integer = 0
        ' Two files are dated today and one yesterday. Each name carries its date as ddMMMyy and a
        ' time that differs by n, and row 3, column 1 of the device's sheet records which file it
        ' came from.
        For Each day In {Date.Today, Date.Today, Date.Today.AddDays(-1)}
            Dim x As New FlexCel.XlsAdapter.XlsFile(Application.StartupPath & "\Templates\P510_DataLogging.xlsx")
            x.ActiveSheet = Addr
            x.SetCellValue(3, 1, "row" & n)
            x.Save(IO.Path.Combine(folder, "P510_DataLogging_" & Format(day, "ddMMMyy") & "_10.00.0" & n & ".xlsx"))
            n += 1
        Next
        Run(c, "Generate24HoursReport")
        ' The report name uses day-month-year without zero padding.
        Dim report As New FlexCel.XlsAdapter.XlsFile(IO.Path.Combine(folder, "P510_24Hours_DataLogging_" & Date.Today.Day & "-" & Date.Today.Month & "-" & Date.Today.Year & ".xlsx"))
        report.ActiveSheet = Addr
        Assert.Equal("row1", CStr(report.GetCellValue(3, 1)))        ' newest first, then appended
        Assert.Equal("row0", CStr(report.GetCellValue(4, 1)))
        Assert.Null(report.GetCellValue(5, 1))                      ' yesterday's file left out
    End Sub

End Class
