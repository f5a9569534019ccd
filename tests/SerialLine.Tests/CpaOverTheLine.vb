' Part 002's own read and write functions over the pty against the device stand-in (CPA data
' file stubs/DeviceStandIn/data/CPA.txt), run under stubs/serial-line/run.sh.
Imports CALROVIA.CPA
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit builds a new instance for each Fact, so the constructor runs before every test. The port,
''' once opened, stays open across tests.
''' </summary>
Public Class CpaOverTheLine

    ''' <summary>The program's end of the line run.sh makes (SERIAL_LINE_PORT, default 9).</summary>
    Private Shared ReadOnly PortName As String = "COM" & If(Environment.GetEnvironmentVariable("SERIAL_LINE_PORT"), "9")

    ''' <summary>The CPA's address on the line (run.sh's STANDIN_DEVICES, or its default).</summary>
    Private ReadOnly Address As Byte = DeviceAddress("CPA")

    ''' <summary>
    ''' The method parses a comma list of Type:address pairs and returns the first pair whose type
    ''' matches exactly. With the default list, "CPA" gives 2. A type that is not listed throws.
    ''' </summary>
    Private Shared Function DeviceAddress(ByVal type As String) As Byte
        Dim devices As String = If(Environment.GetEnvironmentVariable("STANDIN_DEVICES"), "Galtatro:1,CPA:2,P510:3,R1011:4,P47:5,MCU:6")
        For Each spec As String In devices.Split(","c)
            Dim p() As String = spec.Split(":"c)
            If p(0) = type Then Return CByte(p(1))
        Next
        Throw New InvalidOperationException(type & " not in " & devices)
    End Function

    ''' <summary>
    ''' Each test starts with the shared list holding exactly one CPA at Address, marked
    ''' ReadConfigStatus = True.
    ''' </summary>
    Public Sub New()
        With objCPAComm.obj_Communication1
            If Not .COMPORT.IsOpen Then
                Dim err As String = ""
                Assert.True(.COMConnect(PortName, 9600, IO.Ports.Parity.None, err), err)
            End If
        End With
        lstCoreCPADevice.Clear()
        Dim dev As New clsCoreCPA_Device
        dev.CPA_Status.DeviceID = Address
        dev.CPA_Config.ReadConfigStatus = True
        lstCoreCPADevice.Add(dev)
    End Sub

    <Fact>
    Public Sub StandardModbusPollDecodesTheDevicesAnswers()
        Dim std As New clsCPA_StandardModbus

        ' Detection runs before the input-register read. The read then decodes into the device at
        ' index 0.
        Assert.True(std.Is_CPA_Detected(Address))
        Assert.True(std.ReadInputRegister_StandardModbusCPA(Address, 0))

        With lstCoreCPADevice(0)
            Assert.Equal("CPA", .CPA_Status.ProductName)
            Assert.Equal(230.0, CDbl(.CPA_Status.ModuleVoltage))
            Assert.Equal(12.5, CDbl(.CPA_Status.CurrentCT1))
            Assert.Equal("CLOSED", .CPA_Status.RelayStatus)
            Assert.Equal("567", .CPA_History.TotalCompStarts)
            Assert.Equal("20", .CPA_Config.DLTWaitTime)
            Assert.Equal("MODEL-CPA-100", .CPA_Config.ModelNumber)
        End With
    End Sub

    <Fact>
    Public Sub EctPollDecodesTheDevicesAnswers()
        Assert.True(New clsCPA().ReadModbusInputRegister(Address, 0))

        With lstCoreCPADevice(0)
            Assert.Equal(230.0, CDbl(.CPA_Status.ModuleVoltage))
            ' The ECT path keeps the field padding, so ProductName has a trailing space and the
            ' serial number is checked only by its prefix.
            Assert.Equal("CPA ", .CPA_Device.ProductName)
            Assert.Equal("1.02.03", .CPA_Device.FirmwareVersion)
            Assert.Equal("567", .CPA_History.TotalCompStarts)
            Assert.StartsWith("SN00012345", .CPA_Config.SerialNumber)
            Assert.Equal(250.0, CDbl(.CPA_Config.DLTTripPoint))
        End With
    End Sub

    <Fact>
    Public Sub StandardModbusConfigWriteShowsInTheNextRead()
        Dim std As New clsCPA_StandardModbus
        std.DeviceAddress = Address
        Assert.True(std.ReadConfigInformation_StandardModbus_CPA(Address, 0))
        Dim config As clsCPA_Config = lstCoreCPADevice(0).CPA_Config
        Dim trip As String = config.DLTTripPoint, minOn As String = config.MinONTime
        config.DLTTripPoint = "265"
        config.MinONTime = "45"

        ' The write follows a fixed order: read the current module and lockout block, merge the
        ' edited config into it, then write it.
        Assert.True(std.ReadConfig_ModuleAndLockOutInfo_StandardModbus_CPA())
        Assert.True(std.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_CPA(config))
        Assert.True(std.Write_Config_ModuleAndLockOutInfo_StandardModbus_CPA())

        ' The config is replaced with an empty object, so the values asserted next must come from
        ' the device and not from the edited object.
        lstCoreCPADevice(0).CPA_Config = New clsCPA_Config
        Assert.True(std.ReadConfigInformation_StandardModbus_CPA(Address, 0))
        Assert.Equal("265", lstCoreCPADevice(0).CPA_Config.DLTTripPoint)
        Assert.Equal("45", lstCoreCPADevice(0).CPA_Config.MinONTime)
        ' DLTWaitTime was not edited. It still reads "20", which shows the write kept the fields
        ' it did not change.
        Assert.Equal("20", lstCoreCPADevice(0).CPA_Config.DLTWaitTime)

        ' Put the stand-in's values back for the tests that follow on the same line.
        config.DLTTripPoint = trip
        config.MinONTime = minOn
        std.ReadConfig_ModuleAndLockOutInfo_StandardModbus_CPA()
        std.StructureToDevice_Config_ModuleAndLockOutInfo_StandardModbus_CPA(config)
        Assert.True(std.Write_Config_ModuleAndLockOutInfo_StandardModbus_CPA())
    End Sub

End Class
