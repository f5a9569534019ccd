' Serial line tests: run under stubs/serial-line/run.sh, which links the pty to /dev/ttyS9 (COM9)
' and starts the device stand-in with its CPA data file.
Imports ECTSerialPortComm
Imports Xunit

Public Class SerialLineTests
    Implements IDisposable

    Private ReadOnly Port As New SerialPortCommunication()
    Private ReadOnly Address As Byte = DeviceAddress("CPA")

    Public Sub New()
        Dim err As String = ""
        Assert.True(Port.COMConnect("COM" & If(Environment.GetEnvironmentVariable("SERIAL_LINE_PORT"), "9"), 9600, SerialPortCommunication.ParitySettings.None, err), err)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Port.COMPORT.Close()
    End Sub

    ''' <summary>The address run.sh gives a device type (STANDIN_DEVICES, or its default).</summary>
    Private Shared Function DeviceAddress(ByVal type As String) As Byte
        Dim devices As String = If(Environment.GetEnvironmentVariable("STANDIN_DEVICES"), "Galtatro:1,CPA:2,P510:3,R1011:4,P47:5,MCU:6")
        For Each spec As String In devices.Split(","c)
            Dim p() As String = spec.Split(":"c)
            If p(0) = type Then Return CByte(p(1))
        Next
        Throw New InvalidOperationException(type & " not in " & devices)
    End Function

    <Fact>
    Public Sub Function3ReadComesBackWholeWithItsCRC()
        ' Configuration block 0xD4, 2 registers: the DLT trip point, high byte then low byte.
        Dim request() As Byte = {Address, 3, 0, &HD4, 0, 2, 0, 0}
        Dim reply() As Byte = Nothing
        Dim err As String = ""

        Assert.True(Port.SendFrame(request, reply, err, 2), err)

        Dim crc As UShort = SerialPortCommunication.CRC16(request, 6)
        Assert.Equal({CByte(crc And &HFF), CByte(crc >> 8)}, {request(6), request(7)})
        Assert.Equal(9, reply.Length)
        Assert.Equal({Address, CByte(3), CByte(4)}, reply.Take(3).ToArray())
        Assert.Equal(250, reply(4) * 256 + reply(6))
    End Sub

    <Fact>
    Public Sub Function16WriteShowsInTheNextRead()
        ' Rack number, asset register 0xE8 + 29 = 0x105.
        Dim write() As Byte = {Address, &H10, &H1, &H5, 0, 1, 2, 0, 17, 0, 0}
        Dim reply() As Byte = Nothing
        Dim err As String = ""
        Assert.True(Port.SendFrame(write, reply, err), err)
        Assert.Equal(8, reply.Length)

        Dim read() As Byte = {Address, 3, &H1, &H5, 0, 1, 0, 0}
        Assert.True(Port.SendFrame(read, reply, err, 1), err)
        Assert.Equal(17, reply(4))
    End Sub

    <Fact>
    Public Sub NoDeviceAtTheAddressTimesOut()
        Dim request() As Byte = {99, 3, 0, &HD4, 0, 2, 0, 0}
        Dim reply() As Byte = Nothing
        Dim err As String = ""

        Assert.False(Port.SendFrame(request, reply, err))
        Assert.Empty(reply)
        Assert.NotEqual("", err)
    End Sub
End Class
