' Shared set-up of the MCU tests: the serial line to the device stand-in (COM9, started by
' stubs/serial-line/run.sh) and the device list as the program builds it.
Imports System.IO.Ports
Imports System.Reflection
Imports CALROVIA.MCU
Imports Xunit

' Every test shares the part's globals (mdlMCUCommon) and one serial line.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Mcu

    ''' <summary>Address the device stand-in plays the MCU at (stubs/DeviceStandIn/data/MCU.txt).</summary>
    Public Const Addr As Byte = 6

    ''' <summary>COM9, or COM(SERIAL_LINE_PORT) when run.sh was given another port.</summary>
    Public ReadOnly Property Port As String
        Get
            Return "COM" & If(Environment.GetEnvironmentVariable("SERIAL_LINE_PORT"), "9")
        End Get
    End Property

    Public Sub Connect()
        With objMCUComm.obj_Communication1
            If Not .COMPORT.IsOpen Then
                Dim err As String = ""
                Assert.True(.COMConnect(Port, 19200, Parity.None, err), err)
            End If
        End With
        StandardModbus = True
    End Sub

    Public Sub Disconnect()
        If objMCUComm.obj_Communication1.COMPORT.IsOpen Then objMCUComm.obj_Communication1.COMPORT.Close()
    End Sub

    ''' <summary>A device list holding the unit at address, and the MCU control showing it.</summary>
    Public Function NewScreen(Optional ByVal address As Byte = Addr) As XtraUserControl_MCU
        lstCoreMCUDevice.Clear()
        Dim dev As New clsCoreMCU_Device
        dev.MCU_Status.DeviceID = address
        lstCoreMCUDevice.Add(dev)
        SelectedDeviceNo = address
        Array.Clear(_blnReadModBus_MCU, 0, _blnReadModBus_MCU.Length)
        Return New XtraUserControl_MCU
    End Function

    ''' <summary>One poll of the unit as the program's polling does it.</summary>
    Public Function Poll(ByVal c As XtraUserControl_MCU, Optional ByVal address As Byte = Addr) As Boolean
        Connect()
        Dim frames As String = ""
        Return c.ReadModbus_StandardModbus(New clsMCU_StandardModbus, address, 0, "MCU", "", frames)
    End Function

    ''' <summary>A control or other Friend member of o by name.</summary>
    Public Function Member(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(o, Nothing)
    End Function

    Public Function Text(ByVal o As Object, ByVal name As String) As String
        Return CType(Member(o, name), Control).Text
    End Function

End Module
