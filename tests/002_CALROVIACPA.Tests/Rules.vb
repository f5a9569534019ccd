' Rules the CPA jobs rest on: decoding of both protocols, the input ranges, the unit conversion,
' and the command and lockout bytes. No device is needed.
Imports System.ComponentModel
Imports CALROVIA.CPA
Imports Xunit

''' <summary>
''' Each test sets raw bytes or structure fields, runs one decoder, encoder or screen handler of the
''' CPA code, and compares the outcome, so no serial line is opened.
''' </summary>
Public Class Rules

    ''' <summary>
    ''' Resets the shared device list to one device with ID "1" and selects CPA number 1; the
    ''' decoders are not handed a device, and the tests read their results from the device this
    ''' returns, so every decoding test starts here.
    ''' </summary>
    Private Shared Function OneDevice() As clsCoreCPA_Device
        lstCoreCPADevice.Clear()
        Dim d As New clsCoreCPA_Device
        d.CPA_Status.DeviceID = "1"
        lstCoreCPADevice.Add(d)
        SelectedDevice = "CPA"
        SelectedDeviceNo = 1
        Return d
    End Function

    <Fact>
    Public Sub EctStatusFlagsAndValuesDecode()
        Dim d = OneDevice()
        ' 28 bytes, indices 0 to 27, cover every index set below; the decoder is given offset 0.
        Dim rx(27) As Byte
        rx(0) = 1
        rx(8) = &HDD      ' 50 Hz, 230 V, forced, IS, IR, demand
        rx(9) = 1         ' relay closed
        rx(10) = &H8      ' lockout, no trip
        rx(11) = &H41     ' DLT short sensor, high DLT
        rx(12) = 4 : rx(13) = 0
        ' &H5BA0 is 23456, read high byte first and shown in hundredths as 234.56 V.
        rx(14) = &H5B : rx(15) = &HA0   ' 234.56 V
        ' The pair must read as &H0105, 261, giving 2.61 A; joining "1" and "5" without padding
        ' the low byte to "05" would give &H15.
        rx(16) = &H1 : rx(17) = &H5     ' 2.61 A (low byte must be padded)
        ' The DLT temperature is passed through as the raw 225, unlike the voltage and current,
        ' which are scaled.
        rx(24) = 0 : rx(25) = 225       ' DLT, unscaled
        Dim p As New clsCPA
        p.DeviceToStructureStatus_CPA(rx, 0)
        With d.CPA_Status
            Assert.Equal("PRESENT", .DemandInput)
            Assert.Equal("PRESENT", .DemandForced)
            Assert.Equal("1", .IR)
            Assert.Equal("1", .ISVal)
            Assert.Equal("230", .OperatingVoltage)
            Assert.Equal("50", .LineFrequency)
            Assert.Equal("CLOSED", .RelayStatus)
            Assert.Equal("NO", .Trip)
            Assert.Equal("YES", .LockOut)
            ' Each warning starts with a space and ends in CRLF, and the high DLT warning is
            ' listed before the short sensor one.
            Assert.Equal(" High DLT Warning" & vbCrLf & " DLT Short Sensor Warning" & vbCrLf, .Warning)
            Assert.Equal("Locked Rotor Trip", .ActiveAlarm)
            ' Precision 2 compares to two decimal places, so rounding error in the scaling does
            ' not fail the test.
            Assert.Equal(234.56, CDbl(.ModuleVoltage), 2)
            Assert.Equal(2.61, CDbl(.CurrentCT1), 2)
            Assert.Equal("225", .TempDLT)
        End With
    End Sub

    <Fact>
    Public Sub StandardStatusTakesLowBytesAndPairsRegisters()
        Dim d = OneDevice()
        ' In this frame register n's low byte sits at index 2n+1, so 98 bytes reach register 48;
        ' the high bytes at even indices stay zero.
        Dim data(97) As Byte
        For Each ch In "01.02.03"
            data(5 + 2 * "01.02.03".IndexOf(ch)) = AscW(ch)
        Next
        ' Registers 23 to 25 carry one character each in their low bytes.
        data(47) = AscW("C"c) : data(49) = AscW("P"c) : data(51) = AscW("A"c)
        ' The low bytes of two registers are joined high first: &H5BA0 is 23456, shown as 234.56
        ' V.
        data(63) = &H5B : data(65) = &HA0   ' regs 31/32 voltage
        ' &H012C is 300, passed through without scaling.
        data(83) = &H1 : data(85) = &H2C    ' regs 41/42 DLT 300
        ' Only bits 0 and 2 are set, so IR and demand are present and IS stays "0".
        data(87) = &H5                      ' reg 43: IR, demand
        data(89) = 1                        ' reg 44: relay closed
        data(95) = 1                        ' reg 47: trip
        data(97) = &H8                      ' reg 48: low voltage warning
        Dim p As New clsCPA_StandardModbus
        Assert.True(p.DeviceToStructure_StatusInformation(0, data))
        With d.CPA_Status
            Assert.Equal("CPA", .ProductName)
            Assert.Equal(234.56, CDbl(.ModuleVoltage), 2)
            Assert.Equal("300", .TempDLT)
            Assert.Equal("1", .IR)
            Assert.Equal("0", .ISVal)
            Assert.Equal("PRESENT", .DemandInput)
            Assert.Equal("CLOSED", .RelayStatus)
            Assert.Equal("YES", .Trip)
            Assert.Equal(" Low Voltage Warning" & vbCrLf, .Warning)
            ' No byte here sets the voltage or frequency, so 110 and 60 are what zero decodes to.
            Assert.Equal("110", .OperatingVoltage)
            Assert.Equal("60", .LineFrequency)
        End With
        ' The product name is written to CPA_Device as well as to the status.
        Assert.Equal("CPA", d.CPA_Device.ProductName)
    End Sub

    <Fact>
    Public Sub EctHistoryRunTimeIsTenthsOf24Bits()
        Dim d = OneDevice()
        ' 105 bytes reach index 104; only the history fields set below are nonzero.
        Dim rx(104) As Byte
        rx(12) = 7                                 ' most recent alarm
        ' The three bytes are one 24-bit value, high first: &H000100 is 256 tenths of an hour,
        ' 25.6 h.
        rx(22) = 0 : rx(23) = 1 : rx(24) = 0       ' 256 -> 25.6 h
        ' &H010010 is 65536 + 16 = 65552; the start count is not scaled.
        rx(25) = 1 : rx(26) = 0 : rx(27) = &H10    ' 65552 starts
        rx(31) = 5                                 ' trip day bits
        ' &H01F4 is 500 tenths, 50.0 h, and lands in SevenDayCompRun(1), the first day.
        rx(89) = &H1 : rx(90) = &HF4               ' 500 -> 50 h today
        Dim p As New clsCPA
        p.DeviceToStructureHistory_CPA(rx, 0)
        With d.CPA_History
            ' Byte 12 fills RecentAlarm(1), so that array is used from index 1.
            Assert.Equal(7, .RecentAlarm(1))
            Assert.Equal(25.6, CDbl(.TotalCompRunTime), 1)
            Assert.Equal("65552", .TotalCompStarts)
            Assert.Equal("5", .Trip)
            Assert.Equal(50.0, CDbl(.SevenDayCompRun(1)), 1)
        End With
    End Sub

    <Fact>
    Public Sub StandardConfigShowsStoredValues()
        Dim d = OneDevice()
        Dim data(129) As Byte
        ' The trip point spans the low bytes of registers 0 and 1, high part first: 0 and 225 give
        ' 225.
        data(1) = 0 : data(3) = 225        ' DLT trip
        ' The stored 15 is shown as 30 by the screen below.
        data(11) = 15                      ' short cycling (stored halved)
        data(17) = 255                     ' missing phase disabled
        ' Stored as 35 and 20 tenths, shown by the screen as 3.5 and 2.
        data(33) = 35 : data(35) = 20      ' min ON/OFF in tenths
        Dim model = "ZP54K5E"
        For i = 0 To model.Length - 1
            ' The model number takes one character per register low byte from index 41.
            data(41 + 2 * i) = AscW(model(i))
        Next
        data(99) = 12                      ' rack
        Dim p As New clsCPA_StandardModbus
        Assert.True(p.DeviceToStructure_ConfigInformation_CPA(0, data))
        With d.CPA_Config
            Assert.Equal("225", .DLTTripPoint)
            Assert.Equal(model, .ModelNumber)
            Assert.Equal("12", .RackNumber)
        End With

        ' The configuration screen divides the times by 10, doubles short cycling and blanks 255.
        _blnReadModBus(1) = True
        Dim c As New XtraUserControl_CPA
        ' English units are set before the refresh, so the trip point shows the stored 225 without
        ' a Celsius conversion.
        c.ConfigureUI_EnglishUnits_CPA()
        c.UpdateUI_ConfigID_CPA()
        Assert.Equal("3.5", c.txtMinONTime.Text)
        Assert.Equal("2", c.txtMinOFFTime.Text)
        Assert.Equal("30", c.txtShortCycling.Text)
        ' 255 marks missing phase as disabled and shows as an empty box.
        Assert.Equal("", c.txtMissingPhaseForCPA.Text)
        Assert.Equal("225", c.txtDLTTripPoint.Text)
    End Sub

    <Fact>
    Public Sub ConfigScreensShowEmptyMinimumTimesAndTheFieldsAfterThem()
        Dim d = OneDevice()
        With d.CPA_Config
            ' The fields are set directly on the structure, both minimum times empty, so only the
            ' screen is tested.
            .ConfigDate = "15" : .ConfigMonth = "06" : .ConfigYear = "2024"
            .OpenCircuitWarningDelayTime = "120" : .LowVoltageTripSetPoint = "180"
            .MinONTime = "" : .MinOFFTime = "" : .DLTTripPoint = "225"
        End With
        _blnReadModBus(1) = True
        Dim c As New XtraUserControl_CPA
        c.ConfigureUI_EnglishUnits_CPA()
        ' Both refresh paths are run by name through Run, each against the same data.
        For Each refresh In {"UpdateUI_ConfigID_CPA", "DisplayConfigInfo"}
            ' The box is cleared first, so reading 225 afterwards proves the empty minimum times
            ' did not stop the fields after them from being filled.
            c.txtDLTTripPoint.Text = ""
            Run(c, refresh)
            Assert.Equal("", c.txtMinONTime.Text)
            Assert.Equal("225", c.txtDLTTripPoint.Text)
        Next
    End Sub

    <Fact>
    Public Sub TimeDiffIsTheWholeDifferenceInMinutes()
        ' 10:15:30 to 11:47:10 is 91 minutes 40 seconds; the seconds are dropped.
        Assert.Equal("91", TimeDiff(#10:15:30 AM#, #11:47:10 AM#))
        ' The span crosses midnight: 22:00 to 01:30 the next day is 3.5 h, 210 minutes.
        Assert.Equal("210", TimeDiff(#1/1/2024 10:00:00 PM#, #1/2/2024 1:30:00 AM#))
    End Sub

    <Fact>
    Public Sub TemperatureConvertsToTenthsOfADegree()
        Dim c As New XtraUserControl_CPA
        ' (225 - 32) * 5 / 9 is 107.22, rounded to tenths 107.2; 0 °F gives -17.78 and so -17.8.
        Assert.Equal(107.2, CDbl(Run(c, "ConvertToCelsius", 225.0)))
        Assert.Equal(-17.8, CDbl(Run(c, "ConvertToCelsius", 0.0)))
        ' 107 * 9 / 5 + 32 is 224.6, and the expected 225 shows the Fahrenheit result comes out
        ' whole.
        Assert.Equal(225.0, CDbl(Run(c, "ConvertToFarenheit", 107.0)))
    End Sub

    <Fact>
    Public Sub InputRangesCancelOutsideLimits()
        OneDevice()
        Dim c As New XtraUserControl_CPA
        ' Metric units first, so the DLT limits below are in Celsius until English units are set.
        c.ConfigureUI_MetricUnits_CPA()
        ' Sets the box, runs its Validating handler and returns Cancel: True means the text was
        ' rejected.
        Dim check = Function(box As DevExpress.XtraEditors.TextEdit, handler As String, text As String) As Boolean
                        box.Text = text
                        Dim e As New CancelEventArgs
                        Run(c, handler, box, e)
                        Return e.Cancel
                    End Function
        ' 15 is accepted as the minimum ON time and 15.1 refused.
        Assert.True(check(c.txtMinONTime, "txtMinONTime_Validating", "15.1"))
        Assert.False(check(c.txtMinONTime, "txtMinONTime_Validating", "15"))
        ' 0.05 is refused as a minimum OFF time.
        Assert.True(check(c.txtMinOFFTime, "txtMinOFFTime_Validating", "0.05"))
        ' DLT wait: 41 is refused, 10 accepted.
        Assert.True(check(c.txtDLTWaittime, "txtDLTWaittime_Validating", "41"))
        Assert.False(check(c.txtDLTWaittime, "txtDLTWaittime_Validating", "10"))
        Assert.True(check(c.txtOpenCircuitAlarmDelayTime, "txtOpenCircuitAlarmDelayTime_Validating", "89"))
        Assert.True(check(c.txtShortCycling, "txtShortCycling_Validating", "481"))
        ' In Celsius 137.78 passes and 137.8 fails: (280 - 32) * 5 / 9 is 137.777..., the 280 °F
        ' limit taken to two decimals.
        Assert.False(check(c.txtDLTTripPoint, "txtDLTTripPoint_Validating", "137.78"))
        Assert.True(check(c.txtDLTTripPoint, "txtDLTTripPoint_Validating", "137.8"))
        c.ConfigureUI_EnglishUnits_CPA()
        ' In Fahrenheit 281 is refused and 170 accepted, matching the 280 limit.
        Assert.True(check(c.txtDLTTripPoint, "txtDLTTripPoint_Validating", "281"))
        Assert.False(check(c.txtDLTTripPoint, "txtDLTTripPoint_Validating", "170"))
    End Sub

    <Fact>
    Public Sub NumericKeysOnly()
        Dim c As New XtraUserControl_CPA
        c.txtDLTWaittime.Text = "12"
        ' A letter counts as non-numeric; a digit does not, and neither does backspace, ChrW(8).
        Assert.True(CBool(Run(c, "IsNonNumeric", c.txtDLTWaittime, New KeyPressEventArgs("a"c))))
        Assert.False(CBool(Run(c, "IsNonNumeric", c.txtDLTWaittime, New KeyPressEventArgs("5"c))))
        Assert.False(CBool(Run(c, "IsNonNumeric", c.txtDLTWaittime, New KeyPressEventArgs(ChrW(8)))))
        ' The time boxes are joined to the same key check.
        For Each box In {c.txtMinONTime, c.txtMinOFFTime}
            Dim e As New KeyPressEventArgs("x"c)
            ' OnKeyPress is raised on the box itself; Handled coming back True shows its KeyPress
            ' handler runs the key check.
            Run(box, "OnKeyPress", e)
            Assert.True(e.Handled)
        Next
    End Sub

    <Fact>
    Public Sub LockoutFrameValidation()
        OneDevice()
        Dim c As New XtraUserControl_CPA
        ' 32 bytes; only the fields Validate_CPA_Data checks are set, the rest stay zero.
        Dim frame(31) As Byte
        frame(12) = 0 : frame(13) = 225   ' trip point 225
        frame(14) = 20                    ' DLT wait
        frame(27) = 120                   ' open circuit delay
        frame(28) = 30 : frame(29) = 30   ' min ON/OFF
        frame(16) = 255                   ' system trip disabled
        frame(20) = 5                     ' missing phase
        c.chkMissingPhaseForCPA.Checked = True
        c.chkSystemTrpForCPA.Checked = False
        ' A disabled system trip is not checked against 2 to 10 while missing phase is enabled.
        Assert.True(CBool(Run(c, "Validate_CPA_Data", frame)))
        c.chkSystemTrpForCPA.Checked = True
        ' Once the system trip box is checked, the 255 in byte 16 must lie in 2 to 10, and the
        ' frame fails.
        Assert.False(CBool(Run(c, "Validate_CPA_Data", frame)))
        c.chkSystemTrpForCPA.Checked = False
        ' &H0119 is 281.
        frame(12) = 1 : frame(13) = &H19  ' 281 is above the Fahrenheit limit
        Assert.False(CBool(Run(c, "Validate_CPA_Data", frame)))
        ' &H0118 is 280, which passes, so the limit is inclusive.
        frame(12) = 1 : frame(13) = &H18  ' 280 is the limit
        Assert.True(CBool(Run(c, "Validate_CPA_Data", frame)))
        ' 151 in the minimum OFF byte is refused where 30 passed.
        frame(29) = 151
        Assert.False(CBool(Run(c, "Validate_CPA_Data", frame)))
    End Sub

    <Fact>
    Public Sub CommandByteBits()
        Dim c As New XtraUserControl_CPA
        c.chkClearHistory.Checked = True
        c.chkSetBaudRate.Checked = True
        c.rdoBaudRate.SelectedIndex = 0      ' 19200
        c.chkBumpStart.Checked = True
        ' 148 is 128 + 16 + 4: clear history, set baud rate at 19200 and bump start together give
        ' these three bits.
        Assert.Equal(148, CInt(Run(c, "ResetConfigurationForCPA")))
        c.chkClearHistory.Checked = False
        c.chkRemoteReset.Checked = True
        c.rdoBaudRate.SelectedIndex = 1      ' 9600
        c.chkBumpStart.Checked = False
        ' Now only remote reset and set baud rate at 9600 are on, and together they give 64.
        Assert.Equal(64, CInt(Run(c, "ResetConfigurationForCPA")))
    End Sub

    <Fact>
    Public Sub EctLockoutPackingHighByteFirst()
        Dim p As New clsCPA
        Dim cfg As New clsCPA_Config
        cfg.DLTTripPoint = "300"
        cfg.LowVoltageTripSetPoint = "180"
        cfg.MinONTime = "15"
        Dim frame(31) As Byte
        ' The 9s at 12 and 24 must be overwritten, proving the encoder writes those slots.
        frame(12) = 9 : frame(24) = 9
        frame = p.Structure_ConfigId_Module_Lockout_CPA_ToDevice(frame, cfg)
        ' 300 is &H012C: high byte 1 first, then &H2C.
        Assert.Equal(New Byte() {1, &H2C}, New Byte() {frame(12), frame(13)})
        Assert.Equal(New Byte() {0, 180}, New Byte() {frame(24), frame(25)})
        ' The minimum ON time goes out as 15, unscaled.
        Assert.Equal(15, frame(28))
    End Sub

    <Fact>
    Public Sub StandardConfigWriteKeepsReadByteOrder()
        Dim p As New clsCPA_StandardModbus
        ' 46 bytes; register n sits at index 8 + 2n, and the 9s at 8 and 32 must be overwritten.
        p.InData = New Byte(45) {}
        p.InData(8) = 9 : p.InData(32) = 9
        Dim cfg As New clsCPA_Config
        cfg.DLTTripPoint = "270" : cfg.LowVoltageTripSetPoint = "180"
        cfg.DLTWaitTime = "20" : cfg.HighDischargeLineTemp = "4" : cfg.SystemPressureTrip = "255"
        cfg.ShortCycling = "15" : cfg.LockOutonLockRotor = "5" : cfg.MissingPhase = "5" : cfg.ReversePhase = "1"
        cfg.OpenCircuitWarningDelayTime = "120" : cfg.MinONTime = "30" : cfg.MinOFFTime = "30"
        Assert.True(p.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_CPA(cfg))
        ' Register 0 (index 8) is the high byte and register 1 (index 10) the low byte, as read.
        Assert.Equal(New Byte() {1, &HE}, New Byte() {p.InData(8), p.InData(10)})
        ' Index 32 is register 12; the low voltage trip 180 goes out as 0 then 180 in registers 12
        ' and 13.
        Assert.Equal(New Byte() {0, 180}, New Byte() {p.InData(32), p.InData(34)})
        ' Index 18 is register 5; the short cycling value 15 is written as given.
        Assert.Equal(15, p.InData(18))
    End Sub

End Class
