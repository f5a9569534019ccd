' Shared set-up of the P47 tests: the serial line to the device stand-in (COM9, started by
' stubs/serial-line/run.sh), the device list as the program builds it, and the answers to the
' message boxes the screens show.
Imports System.IO.Ports
Imports System.Reflection
Imports CALROVIA.P47
Imports Xunit

' Every test shares the part's globals (mdlP47Common) and one serial line.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module P47

    ''' <summary>Address the device stand-in plays the P47 at (stubs/DeviceStandIn/data/P47.txt).</summary>
    Public Const Addr As Byte = 5

    ''' <summary>COM9, or COM(SERIAL_LINE_PORT) when run.sh was given another port.</summary>
    Public ReadOnly Property Port As String
        Get
            Return "COM" & If(Environment.GetEnvironmentVariable("SERIAL_LINE_PORT"), "9")
        End Get
    End Property

    Public Sub Connect()
        With objP47Comm.obj_Communication1
            If Not .COMPORT.IsOpen Then
                Dim err As String = ""
                Assert.True(.COMConnect(Port, 19200, Parity.None, err), err)
            End If
        End With
        StandardModbus = True
    End Sub

    Public Sub Disconnect()
        If objP47Comm.obj_Communication1.COMPORT.IsOpen Then objP47Comm.obj_Communication1.COMPORT.Close()
    End Sub

    ''' <summary>A device list holding the module at Addr, and the P47 control showing it.</summary>
    Public Function NewScreen(Optional ByVal metric As Boolean = False) As XtraUserControl_P47
        lstCoreP47Device.Clear()
        Dim dev As New clsCoreP47_Device
        dev.P47_Status.DeviceID = Addr
        dev.P47_Config.ReadConfigStatus = True
        lstCoreP47Device.Add(dev)
        SelectedDeviceNo = Addr
        Array.Clear(_blnReadModBus_P47, 0, _blnReadModBus_P47.Length)
        Dim c As New XtraUserControl_P47
        If metric Then c.ConfigureUI_MetricUnits() Else c.ConfigureUI_EnglishUnits()
        c.Index = 0
        Return c
    End Function

    ''' <summary>One poll of the module as the program's polling does it.</summary>
    Public Function Poll(ByVal c As XtraUserControl_P47) As Boolean
        Connect()
        Dim frames As String = ""
        Return c.ReadModbus_StandardModbus(New clsP47_StandardModbus, Addr, 0, "P47", "", frames)
    End Function

    ''' <summary>A control or other Friend member of o by name.</summary>
    Public Function Member(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(o, Nothing)
    End Function

    Public Function Ctl(Of T)(ByVal o As Object, ByVal name As String) As T
        Return CType(Member(o, name), T)
    End Function

    Public Function Text(ByVal o As Object, ByVal name As String) As String
        Return CType(Member(o, name), Control).Text
    End Function

    ''' <summary>Calls a member of the control that is not public (its event handlers).</summary>
    Public Function Run(ByVal o As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            Return m.Invoke(o, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Reads holding registers straight from the module (the CRC is filled in).</summary>
    Public Function Holding(ByVal start As Integer, ByVal count As Integer) As Integer()
        Dim rx() As Byte = Nothing
        Dim tx() As Byte = {Addr, 3, CByte(start \ 256), CByte(start Mod 256), 0, CByte(count), 0, 0}
        Assert.True(objP47Comm.obj_Communication1.SendFrame(tx, rx, ""))
        Dim regs(count - 1) As Integer
        For i = 0 To count - 1
            regs(i) = rx(3 + 2 * i) * 256 + rx(4 + 2 * i)
        Next
        Return regs
    End Function

End Module

''' <summary>
''' While alive, answers every message box (Mono's modal MessageBoxForm) with the given result and
''' keeps its text, as a user clicking Yes/OK would.
''' </summary>
Friend Class DialogAnswers
    Implements IDisposable

    Private WithEvents m_Timer As New System.Windows.Forms.Timer With {.Interval = 50}
    Private ReadOnly m_Answer As DialogResult
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(Optional ByVal answer As DialogResult = DialogResult.Yes)
        m_Answer = answer
        m_Timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal Then
                Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Texts.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
                f.DialogResult = m_Answer
            End If
        Next
    End Sub

    Public ReadOnly Property All As String
        Get
            Return String.Join(" | ", Texts)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Stop()
        m_Timer.Dispose()
    End Sub

End Class
