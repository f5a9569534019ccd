Imports System.Windows.Forms
Imports CALROVIA.R1011
Imports Xunit

''' <summary>
''' The rules the R1011 jobs rest on: frame layouts of the writers against the decoders, the input
''' checks before a write, unit conversion and the command bits.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' Empties the shared device list and adds one device with DeviceID "11", so decoders called
    ''' with device index 0 write into the returned object and the test can read back what they
    ''' decoded.
    ''' </summary>
    Private Shared Function OneDevice() As clsCoreR1011_Device
        lstCoreR1011Device.Clear()
        Dim objDevice As New clsCoreR1011_Device
        objDevice.R1011_Status.DeviceID = "11"
        lstCoreR1011Device.Add(objDevice)
        Return objDevice
    End Function

    ''' <summary>Raw register values as WriteToModule_StandardModbus_R1011 passes them to the builders.</summary>
    Private Shared Function RegisterConfig() As clsR1011_Config
        ' The raw register values map to the strings asserted after decoding, for example 150 to
        ' "1.50", 1234 to "12.34", 25 to "2.5", 32000 to "250.00" or "250", and 18500 to "185".
        Dim c As New clsR1011_Config
        c.EXVControlType = True
        c.EXVPositonForManualControl = "40"
        c.ProportionalityCoefficientSet = "150"
        c.IntegralCoefficientSet = "1234"
        c.DifferentialCoefficientSet = "5"
        c.PIDSampleTime = "10"
        c.PIDSetpointValueSet = "32000"
        c.MinONTime = "25"
        c.MinOFFTime = "150"
        c.DLTTripPoint = "32000"
        c.DLTResetTime = "30000"
        c.ShortCycling = "240"
        c.OpenCircuitWarningDelayTime = "200"
        c.LowVoltageTripSetPoint = "18500"
        c.DLTWaitTime = "20"
        c.EnableHighDischargeTemperatureForR1011 = True
        c.EnableLockedRotorForR1011 = False
        c.EnableMissingPhaseForR1011 = True
        c.HighDischargeLineTemp = "4"
        c.LockOutonLockRotor = "0"
        c.MissingPhase = "7"
        c.ReversePhase = "1"
        c.UnloaderPeriod = "17"
        Return c
    End Function

    <Fact>
    Public Sub StandardModbusConfigWriters_LandWhereTheConfigReadDecodesThem()
        ' Registers 118-214 as the three config writers leave them, decoded by the config read.
        Dim sm As New clsR1011_StandardModbus
        ' The block is 194 bytes, which is 97 registers, one for each register from 118 to 214
        ' inclusive.
        Dim block(193) As Byte
        Dim cfg As clsR1011_Config = RegisterConfig()
        Assert.True(sm.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_R1011_1(cfg))
        ' Each writer leaves a Modbus write-multiple frame in InData: byte 3 is the low byte of
        ' the start register, byte 6 the data byte count, and data starts at byte 7. With a start
        ' of 118 the data lands at block offset 0. Only the low byte is read, which is enough
        ' because every register here is below 256.
        Array.Copy(sm.InData, 7, block, (sm.InData(3) - 118) * 2, sm.InData(6))
        Assert.True(sm.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_R1011_2(cfg))
        Array.Copy(sm.InData, 7, block, (sm.InData(3) - 118) * 2, sm.InData(6))
        Assert.True(sm.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_R1011_3(cfg))
        Array.Copy(sm.InData, 7, block, (sm.InData(3) - 118) * 2, sm.InData(6))

        ' The device is set up after the writers run. The decoder then writes into the device at
        ' index 0, which this call puts there.
        Dim objDevice As clsCoreR1011_Device = OneDevice()
        Assert.True(sm.DeviceToStructure_ConfigInformation_R1011_3(0, block))
        With objDevice.R1011_Config
            Assert.True(.EXVControlType)
            Assert.Equal("40", .EXVPositonForManualControl)
            Assert.Equal("1.50", .ProportionalityCoefficientSet)
            Assert.Equal("12.34", .IntegralCoefficientSet)
            ' The same raw 32000 decodes as "250.00" for the PID setpoint but as "250" for the DLT
            ' trip point, so the two fields are formatted differently.
            Assert.Equal("250.00", .PIDSetpointValueSet)
            Assert.Equal("2.5", .MinONTime)
            Assert.Equal("15", .MinOFFTime)
            Assert.Equal("250", .DLTTripPoint)
            Assert.Equal("230", .DLTResetTime)
            Assert.Equal("240", .ShortCycling)
            Assert.Equal("200", .OpenCircuitWarningDelayTime)
            Assert.Equal("185", .LowVoltageTripSetPoint)
            Assert.Equal("20", .DLTWaitTime)
            Assert.True(.EnableHighDischargeTemperatureForR1011)
            Assert.False(.EnableLockedRotorForR1011)
            Assert.True(.EnableMissingPhaseForR1011)
            Assert.Equal("4", .HighDischargeLineTemp)
            Assert.Equal("7", .MissingPhase)
            Assert.Equal("17", .UnloaderPeriod)
        End With
    End Sub

    <Fact>
    Public Sub EctLockoutEncoder_IsUndoneByTheLockoutDecoder()
        Dim objR1011 As New clsR1011
        Dim c As New clsR1011_Config
        c.DLTTripPoint = "250" : c.DLTResetTime = "230" : c.DLTWaitTime = "20"
        c.HighDischargeLineTemp = "4" : c.ShortCycling = "120" : c.LockOutonLockRotor = "5"
        c.MissingPhase = "7" : c.ReversePhase = "1" : c.LowVoltageTripSetPoint = "18500"
        c.OpenCircuitWarningDelayTime = "100" : c.UnloaderPeriod = "17" : c.MinONTime = "2.5" : c.MinOFFTime = "1"
        c.TemperatureSetPoint = "100" : c.TemperatureResetPoint = "90"
        c.DebounceTimeAboveSetpointBeforeTakingAction = "30" : c.DebounceTimeCompressorIsBelowResetSetpoint = "40"
        c.EXVControlType = True : c.EXVPositonForManualControl = "60"
        c.ProportionalityCoefficientSet = "1.5" : c.IntegralCoefficientSet = "12.34" : c.DifferentialCoefficientSet = "0"
        c.PIDSampleTime = "10" : c.PIDDirectionsoftheMovement = "Positive" : c.PIDSetpointValueSet = "250"

        ' The frame is 52 bytes. Byte 0 holds 11, the same number OneDevice uses as the DeviceID.
        Dim frame(51) As Byte
        frame(0) = 11
        frame(8) = CByte(Convert.ToInt32("01101001", 2))   ' reverse, missing phase, locked rotor, high discharge
        ' The encoder's return value is assigned back, so the test decodes whatever array the
        ' encoder returns.
        frame = objR1011.Structure_ConfigId_Module_LockoutR1011_ToDevice(frame, c)

        Dim objDevice As clsCoreR1011_Device = OneDevice()
        Dim d As New clsR1011_Config
        ' Decoding into index 0 fills d and, as the last assert shows, makes d the device's own
        ' config object.
        objR1011.DeviceToStructure_Module_Lockout_ConfigIdR1011(frame, d, 0)
        ' The expected strings are what the decoder yields for this frame, not always the inputs.
        ' For example, OpenCircuitWarningDelayTime 100 reads back as "200", ShortCycling 120 as
        ' "240", and LowVoltageTripSetPoint 18500 as "185".
        Assert.Equal("250.0", d.DLTTripPoint)
        Assert.Equal("230.0", d.DLTResetTime)
        Assert.Equal("185", d.LowVoltageTripSetPoint)
        Assert.Equal("200", d.OpenCircuitWarningDelayTime)
        Assert.Equal("240", d.ShortCycling)
        Assert.Equal("2.5", d.MinONTime)
        Assert.Equal("100.0", d.TemperatureSetPoint)
        Assert.Equal("90.0", d.TemperatureResetPoint)
        Assert.Equal("60", d.EXVPositonForManualControl)
        Assert.Equal("1.50", d.ProportionalityCoefficientSet)
        Assert.Equal("12.34", d.IntegralCoefficientSet)
        Assert.Equal("Positive", d.PIDDirectionsoftheMovement)
        Assert.Equal("250.00", d.PIDSetpointValueSet)
        Assert.Equal("4", d.HighDischargeLineTemp)
        Assert.Equal("5", d.LockOutonLockRotor)
        Assert.Equal("7", d.MissingPhase)
        ' This flag comes from the bits placed in frame(8) before encoding, not from any field of
        ' c.
        Assert.True(d.EnableReversePhaseForR1011)
        ' Assert.Same shows the decoder stores d itself in the device, not a copy.
        Assert.Same(d, objDevice.R1011_Config)
    End Sub

    ''' <summary>A lockout frame that passes every check of Validate_R1011_Data.</summary>
    Private Shared Function ValidFrame(ByVal c As clsR1011_Config) As Byte()
        ' A fresh zero-filled 52-byte frame is passed, so every byte the encoder does not set
        ' stays zero.
        Return New clsR1011().Structure_ConfigId_Module_LockoutR1011_ToDevice(New Byte(51) {}, c)
    End Function

    ''' <summary>
    ''' This is a baseline that Validate_R1011_Data accepts, so each later test changes one field
    ''' and checks only that change.
    ''' </summary>
    Private Shared Function ValidConfig() As clsR1011_Config
        Dim c As New clsR1011_Config
        c.DLTTripPoint = "250" : c.DLTResetTime = "230" : c.DLTWaitTime = "20"
        c.HighDischargeLineTemp = "4" : c.ShortCycling = "120" : c.LockOutonLockRotor = "5"
        c.MissingPhase = "7" : c.ReversePhase = "1" : c.LowVoltageTripSetPoint = "185"
        c.OpenCircuitWarningDelayTime = "100" : c.UnloaderPeriod = "17" : c.MinONTime = "2.5" : c.MinOFFTime = "1"
        c.ProportionalityCoefficientSet = "1.5" : c.IntegralCoefficientSet = "1" : c.DifferentialCoefficientSet = "0"
        c.PIDSampleTime = "10" : c.PIDDirectionsoftheMovement = "Positive" : c.PIDSetpointValueSet = "250"
        Return c
    End Function

    <Fact>
    Public Sub ConfigCheck_RejectsTripPointBelowRangeAndOutOfRangeLockoutOnlyWhenTicked()
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Dim c As clsR1011_Config = ValidConfig()
            ' The baseline must pass first, so that each later False comes from the single changed
            ' value.
            Assert.True(CBool(CallPrivate(uc, "Validate_R1011_Data", ValidFrame(c))))

            ' 169 is rejected and 170 accepted, so 170 is the inclusive lower bound for the DLT
            ' trip point.
            c.DLTTripPoint = "169"
            Assert.False(CBool(CallPrivate(uc, "Validate_R1011_Data", ValidFrame(c))))
            c.DLTTripPoint = "170"
            Assert.True(CBool(CallPrivate(uc, "Validate_R1011_Data", ValidFrame(c))))

            ' The validator reads the checkbox from the screen, not from the frame. The same
            ' out-of-range value 7 passes while the box is unticked and fails once it is ticked.
            c.HighDischargeLineTemp = "7"
            Ctl(Of DevExpress.XtraEditors.CheckEdit)(uc, "chkHighDischargeLineTemperature").Checked = False
            Assert.True(CBool(CallPrivate(uc, "Validate_R1011_Data", ValidFrame(c))))
            Ctl(Of DevExpress.XtraEditors.CheckEdit)(uc, "chkHighDischargeLineTemperature").Checked = True
            Assert.False(CBool(CallPrivate(uc, "Validate_R1011_Data", ValidFrame(c))))
        Finally
            ' Close disposes the form and closes the shared port, so each test opens its own
            ' screen.
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub Units_CelsiusIsClampedToTheLabelledRangeAndConvertsBack()
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            ' Assert.Equal compares doubles exactly. In range, 250 °F is (250-32)*5/9 = 121.11…,
            ' which must come back rounded to 121.1. Out of range, -100 °F (-73.3 °C) and 600 °F
            ' (315.6 °C) come back as the fixed limits -56.66 and 307.41.
            Assert.Equal(121.1, CDbl(CallPrivate(uc, "ConvertToCelsius", 250.0)))
            Assert.Equal(-56.66, CDbl(CallPrivate(uc, "ConvertToCelsius", -100.0)))
            Assert.Equal(307.41, CDbl(CallPrivate(uc, "ConvertToCelsius", 600.0)))
            ' 121.11*9/5+32 is 249.998, so the exact 250.0 shows the conversion back is rounded.
            Assert.Equal(250.0, CDbl(CallPrivate(uc, "ConvertToFarenheit", 121.11)))
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub CommandByte_ClearHistoryRemoteResetAndRunAreBits765()
        Dim uc As XtraUserControl_R1011 = NewScreen()
        Try
            Dim chkRun = Ctl(Of DevExpress.XtraEditors.CheckEdit)(uc, "chkCompressorRunStop")
            Dim chkReset = Ctl(Of DevExpress.XtraEditors.CheckEdit)(uc, "chkRemoteReset")
            Dim chkClear = Ctl(Of DevExpress.XtraEditors.CheckEdit)(uc, "chkClearHistory")
            ' A new screen has all three boxes unticked, which gives 0.
            Assert.Equal(CByte(0), CByte(CallPrivate(uc, "CommandByte_R1011")))
            chkRun.Checked = True
            ' Run alone sets bit 5, which is 32. Adding reset sets bit 6: 32+64 = 96.
            Assert.Equal(CByte(32), CByte(CallPrivate(uc, "CommandByte_R1011")))
            chkReset.Checked = True
            Assert.Equal(CByte(96), CByte(CallPrivate(uc, "CommandByte_R1011")))
            chkClear.Checked = True
            chkRun.Checked = False
            ' Clear sets bit 7 and run is now off, so the result is 128+64 = 192.
            Assert.Equal(CByte(192), CByte(CallPrivate(uc, "CommandByte_R1011")))
        Finally
            Close(uc)
        End Try
    End Sub

    <Fact>
    Public Sub StandardModbusStatus_DecodesAlarmCodesFlagsAndOffsetTemperature()
        Dim sm As New clsR1011_StandardModbus
        Dim objDevice As clsCoreR1011_Device = OneDevice()
        ' The array is 188 bytes. The last assert shows that 187 bytes makes the decoder return
        ' False.
        Dim data(187) As Byte
        data(1) = 4                     ' alert: locked rotor trip
        data(3) = 13                    ' active alarm: DLT lockout
        data(11) = &H80                 ' network mode
        data(25) = CByte(Convert.ToInt32("10000010", 2))   ' 50 Hz, crankcase on
        data(36) = &H3E : data(37) = &H80                  ' 16000 -> 90
        data(187) = 9
        Assert.True(sm.DeviceToStructure_StatusInformation(0, data))
        With objDevice.R1011_Status
            Assert.Equal("Locked Rotor Trip", .AlertBeingDisplayed)
            Assert.Equal("DLT Lockout", .ActiveAlarm)
            Assert.Equal("Network Mode", .NetworkMode)
            Assert.Equal("50", .LineFrequency)
            Assert.Equal("110", .OperatingVoltage)
            Assert.Equal("ON", .CompressorStatus)
            Assert.Equal("90", .TempDLT)
        End With
        ' CompressorRunStatus_Initial is a shared flag that the status decoder sets along with
        ' CompressorStatus "ON". This is one reason the tests run one at a time.
        Assert.True(CompressorRunStatus_Initial)
        ' The history counter comes from the last byte of the block, 9, read as a Long.
        Assert.Equal(9L, objDevice.R1011_History.ShortCycleCounters)
        Assert.False(sm.DeviceToStructure_StatusInformation(0, New Byte(186) {}))
    End Sub

End Class
