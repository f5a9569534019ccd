' Shared set-up of the CPA tests: the serial line to the device stand-in (COM9, started by
' stubs/serial-line/run.sh), the device list as the program builds it, and the answers to the
' message boxes the screens show.
Imports System.IO.Ports
Imports System.Reflection
Imports CALROVIA.CPA
Imports Xunit

' Every test shares the part's globals (mdlCPACommon) and one serial line.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Cpa

    ''' <summary>Address the device stand-in plays the CPA at (stubs/DeviceStandIn/data/CPA.txt).</summary>
    Public Const Addr As Byte = 2

    ''' <summary>Opens COM9 at 19200 baud, no parity and picks the protocol.</summary>
    Public Sub Connect(ByVal ect As Boolean)
        With objCPAComm.obj_Communication1
            ' Opened once: closing the pty would end the serial line.
            If Not .COMPORT.IsOpen Then
                Dim err As String = ""
                Assert.True(.COMConnect("COM9", 19200, Parity.None, err), err)
            End If
        End With
        ECTModbus = ect
        StandardModbus = Not ect
        CommuncationMode = If(ect, Communication.ECT, Communication.Standard)
    End Sub

    Private m_Host As Form

    ''' <summary>
    ''' The screens open their files beside the program (Application.StartupPath); under the test
    ''' runner that is the runner's folder, so the files the build put beside the tests go there too.
    ''' </summary>
    Public Sub FilesBesideProgram()
        Dim from As String = IO.Path.GetDirectoryName(GetType(Cpa).Assembly.Location)
        Dim dest As String = Application.StartupPath
        If String.Equals(IO.Path.GetFullPath(from).TrimEnd("/"c), IO.Path.GetFullPath(dest).TrimEnd("/"c)) Then Return
        Dim files As New List(Of String)(IO.Directory.GetFiles(IO.Path.Combine(from, "Templates"), "*CPA*", IO.SearchOption.AllDirectories))
        files.Add(IO.Path.Combine(from, "Images", "CPA.JPG"))
        files.Add(IO.Path.Combine(from, "CPA_AEB.pdf"))
        For Each f In files
            Dim target As String = IO.Path.Combine(dest, f.Substring(from.Length).TrimStart("/"c, "\"c))
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
            If Not IO.File.Exists(target) OrElse IO.File.GetLastWriteTimeUtc(target) < IO.File.GetLastWriteTimeUtc(f) Then IO.File.Copy(f, target, True)
        Next
    End Sub

    ''' <summary>A device list holding the CPA at Addr, made as the program makes it, and the CPA control showing it in a window.</summary>
    Public Function NewScreen(ByVal ect As Boolean, Optional ByVal metric As Boolean = False) As XtraUserControl_CPA
        FilesBesideProgram()
        Connect(ect)
        lstCoreCPADevice.Clear()
        Dim dev As New clsCoreCPA_Device
        dev.CPA_Status.DeviceID = Addr
        dev.CPA_Config.ReadConfigStatus = True
        dev.CPA_Status.ProductName = "CPA"
        dev.CPA_Device.ProductName = "CPA"
        lstCoreCPADevice.Add(dev)
        SelectedDevice = "CPA"
        SelectedDeviceNo = Addr
        Array.Clear(_blnReadModBus, 0, _blnReadModBus.Length)
        WriteCommandInitialized = False
        blnDataLoggingFileOpened = False
        If m_Host IsNot Nothing Then m_Host.Dispose()
        m_Host = New Form With {.Width = 1100, .Height = 800}
        Dim c As New XtraUserControl_CPA With {.Dock = DockStyle.Fill}
        m_Host.Controls.Add(c)
        m_Host.Show()                   ' Load opens the data-logging template and lays out the grids
        Application.DoEvents()
        If metric Then c.ConfigureUI_MetricUnits_CPA() Else c.ConfigureUI_EnglishUnits_CPA()
        c.Index = 0
        Return c
    End Function

    ''' <summary>One poll of the device as the program's polling does it, in the protocol chosen.</summary>
    Public Function Poll(ByVal c As XtraUserControl_CPA) As Boolean
        Dim frames As String = ""
        If ECTModbus Then
            Return c.ReadModbus(New clsCPA, Addr, 0, "CPA", frames)
        Else
            Return c.ReadModbus_StandardModbusCPA(New clsCPA_StandardModbus, Addr, 0, "CPA", frames)
        End If
    End Function

    ''' <summary>Calls a member of the control that is not public (its event handlers and helpers).</summary>
    Public Function Run(ByVal o As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            Return m.Invoke(o, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Sends one raw request (the CRC is filled in) and hands back the raw reply.</summary>
    Public Function Raw(ParamArray req() As Byte) As Byte()
        Dim rx() As Byte = Nothing
        Dim tx() As Byte = req
        objCPAComm.obj_Communication1.SendFrame(tx, rx, "")
        Return rx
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
