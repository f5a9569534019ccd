' Shared set-up of the P510 tests: the serial line to the device stand-in (COM9, started by
' stubs/serial-line/run.sh, which plays the P510 at address 3), the device list as the program
' builds it, the control in a window, and the answers to the message boxes the screens show.
Imports System.IO.Ports
Imports System.Reflection
Imports CALROVIA.P510
Imports Xunit

' Every test shares the part's globals (mdlP510Common) and one serial line.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Fixture

    ''' <summary>Address the device stand-in plays the P510 at (run.sh, STANDIN_DEVICES).</summary>
    Public Const Addr As Byte = 3

    ''' <summary>COM9, or the line run.sh made when SERIAL_LINE_PORT picks another.</summary>
    Public ReadOnly PortName As String = "COM" & If(Environment.GetEnvironmentVariable("SERIAL_LINE_PORT"), "9")

    ''' <summary>Opens the line (once) and picks the protocol. The program hands one port to every device part.</summary>
    Public Sub Connect(ByVal ect As Boolean)
        Dim port = CALROVIA.CPA.mdlCPACommon.objCPAComm.obj_Communication1
        If Not port.COMPORT.IsOpen Then
            Dim err As String = ""
            Assert.True(port.COMConnect(PortName, 19200, Parity.None, err), err)
        End If
        objP510Comm.obj_Communication1 = port
        ECTModbus = ect
        StandardModbus = Not ect
    End Sub

    ''' <summary>
    ''' The screens open their files beside the program (Application.StartupPath); under the test
    ''' runner that is the runner's folder, so the files the build put beside the tests go there too.
    ''' </summary>
    Public Sub FilesBesideProgram()
        Dim from As String = IO.Path.GetDirectoryName(GetType(Fixture).Assembly.Location)
        Dim dest As String = Application.StartupPath
        If String.Equals(IO.Path.GetFullPath(from).TrimEnd("/"c), IO.Path.GetFullPath(dest).TrimEnd("/"c)) Then Return
        Dim files As New List(Of String)(IO.Directory.GetFiles(IO.Path.Combine(from, "Templates"), "*P510*", IO.SearchOption.AllDirectories))
        files.AddRange(IO.Directory.GetFiles(IO.Path.Combine(from, "Templates"), "History_Scroll*"))
        files.Add(IO.Path.Combine(from, "Images", "P510.png"))
        files.Add(IO.Path.Combine(from, "P510_AEB.pdf"))
        For Each f In files
            Dim target As String = IO.Path.Combine(dest, f.Substring(from.Length).TrimStart("/"c, "\"c))
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
            If Not IO.File.Exists(target) OrElse IO.File.GetLastWriteTimeUtc(target) < IO.File.GetLastWriteTimeUtc(f) Then IO.File.Copy(f, target, True)
        Next
    End Sub

    Private m_Host As Form

    ''' <summary>A device list holding the P510 at Addr, made as the program makes it, and the P510 control showing it in a window.</summary>
    Public Function NewScreen(ByVal ect As Boolean, Optional ByVal metric As Boolean = False) As XtraUserControl_510
        FilesBesideProgram()
        Connect(ect)
        lstCoreP510Device.Clear()
        Dim dev As New clsCoreP510_Device
        dev.P510_Status.DeviceID = Addr
        dev.P510_Config.ReadConfigStatus = True
        dev.P510_Status.ProductName = "P510"
        dev.P510_Device.ProductName = "P510"
        lstCoreP510Device.Add(dev)
        SelectedDevice = "P510"
        SelectedDeviceNo = Addr
        Array.Clear(_blnReadModBus, 0, _blnReadModBus.Length)
        WriteCommandInitialized = False
        blnDataLoggingFileOpened = False
        If m_Host IsNot Nothing Then m_Host.Dispose()
        m_Host = New Form With {.Width = 1100, .Height = 950}
        Dim c As New XtraUserControl_510 With {.Dock = DockStyle.Fill}
        m_Host.Controls.Add(c)
        m_Host.Show()                   ' Load opens the data-logging template and lays out the grids
        Application.DoEvents()
        If metric Then c.ConfigureUI_MetricUnits_P510() Else c.ConfigureUI_EnglishUnits_P510()
        c.Index = 0
        Return c
    End Function

    ''' <summary>One poll of the device as the program's polling does it, in the protocol chosen.</summary>
    Public Function Poll(ByVal c As XtraUserControl_510, Optional ByVal ect As clsP510 = Nothing) As Boolean
        Dim frames As String = ""
        If ECTModbus Then
            Return c.ReadModbus(If(ect, New clsP510), Addr, 0, "P510", frames)
        Else
            Return c.ReadModbus_StandardModbusP510(New clsP510_StandardModbus, Addr, 0, "P510", frames)
        End If
    End Function

    Public ReadOnly Property Device As clsCoreP510_Device
        Get
            Return lstCoreP510Device(0)
        End Get
    End Property

    ''' <summary>Calls a member of the control that is not public (its event handlers and helpers).</summary>
    Public Function Run(ByVal o As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            Return m.Invoke(o, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Clicks a button of the control (runs its Click handler).</summary>
    Public Sub Click(ByVal c As XtraUserControl_510, ByVal handler As String)
        Run(c, handler, c, EventArgs.Empty)
    End Sub

    ''' <summary>The data of one of the maker's objects as the device holds it now (reply bytes 8, 9, ...).</summary>
    Public Function EctObject(ByVal obj As Byte) As Byte()
        Dim rx() As Byte = Nothing
        Dim tx() As Byte = {Addr, &H65, 1, obj, 0, 0, 0, 0}
        Assert.True(objP510Comm.obj_Communication1.SendFrame(tx, rx, ""))
        Return rx
    End Function

    ''' <summary>Holding registers as the device holds them now.</summary>
    Public Function Holding(ByVal start As Integer, ByVal count As Integer) As Integer()
        Dim rx() As Byte = Nothing
        Dim tx() As Byte = {Addr, 3, CByte(start >> 8), CByte(start And &HFF), 0, CByte(count), 0, 0}
        Assert.True(objP510Comm.obj_Communication1.SendFrame(tx, rx, ""))
        Dim regs(count - 1) As Integer
        For i As Integer = 0 To count - 1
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
