Imports System.Reflection
Imports System.Windows.Forms
Imports CALROVIA.R1011
Imports Xunit

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the R1011 tests share: the serial line to the device stand-in (port COM9, made by
''' stubs/serial-line/run.sh), the screen control, answers to its message boxes, and access to its
''' private handlers the way a click reaches them.
''' </summary>
Public Module R1011Kit

    Public Const PortName As String = "COM9"
    ''' <summary>Bus address of the R1011 the stand-in plays (STANDIN_DEVICES in stubs/serial-line/run.sh).</summary>
    Public Const Address As Byte = 4

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Opens the shared port on COM9 and sets the protocol, then makes the device list hold the
    ''' one R1011 at Address, as the main program does from its settings.
    ''' </summary>
    Public Sub Connect(ByVal blnStandard As Boolean)
        Dim strErr As String = ""
        With objR1011Comm.obj_Communication1
            If Not .COMPORT.IsOpen Then
                If Not .COMConnect(PortName, 9600, ECTSerialPortComm.SerialPortCommunication.ParitySettings.None, strErr) Then
                    Throw New InvalidOperationException("COM9 does not open (run the tests through stubs/serial-line/run.sh): " & strErr)
                End If
            End If
        End With
        StandardModbus = blnStandard
        ECTModbus = Not blnStandard
        PerformedCommandWrite = False
        WriteCommandInitialized = False
        lstCoreR1011Device.Clear()
        Dim objDevice As New clsCoreR1011_Device
        objDevice.R1011_Status.DeviceID = CStr(Address)
        objDevice.R1011_Config.ReadConfigStatus = True
        objDevice.R1011_Status.ProductName = "R1011"
        lstCoreR1011Device.Add(objDevice)
        SelectedDeviceNo = Address
        For i As Integer = 0 To 32
            _blnReadModBus(i) = False
        Next
    End Sub

    ''' <summary>
    ''' A new screen control in English units on a shown form, as the main program shows it (so its
    ''' Load runs). The jobs open their files beside the program (Application.StartupPath), which
    ''' under the test runner is the runner's folder, so the part's data files are put there first.
    ''' Release it with Close.
    ''' </summary>
    Public Function NewScreen() As XtraUserControl_R1011
        PlaceDataFiles()
        Dim frm As New Form With {.Width = 1200, .Height = 900}
        Dim uc As New XtraUserControl_R1011
        uc.ConfigureUI_EnglishUnits()
        uc.Index = 0
        frm.Controls.Add(uc)
        frm.Show()
        Application.DoEvents()
        Return uc
    End Function

    ''' <summary>
    ''' Closes the screen and the port, so that the other parts' tests in the same run have the line
    ''' to themselves.
    ''' </summary>
    Public Sub Close(ByVal uc As XtraUserControl_R1011)
        Dim frm As Form = uc.FindForm()
        uc.Dispose()
        If frm IsNot Nothing Then frm.Dispose()
        If objR1011Comm.obj_Communication1.COMPORT.IsOpen Then objR1011Comm.obj_Communication1.COMPORT.Close()
    End Sub

    Private Sub PlaceDataFiles()
        Dim src As String = IO.Path.GetDirectoryName(GetType(RuleTests).Assembly.Location)
        Dim dest As String = Application.StartupPath
        If String.Equals(IO.Path.GetFullPath(src), IO.Path.GetFullPath(dest), StringComparison.Ordinal) Then Exit Sub
        For Each strRel As String In {"Templates", "Images"}
            For Each f As String In IO.Directory.GetFiles(IO.Path.Combine(src, strRel), "*", IO.SearchOption.AllDirectories)
                CopyIfNewer(f, IO.Path.Combine(dest, f.Substring(src.Length + 1)))
            Next
        Next
        CopyIfNewer(IO.Path.Combine(src, "R1011_AEB.pdf"), IO.Path.Combine(dest, "R1011_AEB.pdf"))
    End Sub

    Private Sub CopyIfNewer(ByVal f As String, ByVal target As String)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
        If Not IO.File.Exists(target) OrElse IO.File.GetLastWriteTimeUtc(target) < IO.File.GetLastWriteTimeUtc(f) Then IO.File.Copy(f, target, True)
    End Sub

    ''' <summary>
    ''' Sends a raw request on the shared port (the CRC is filled in) and returns the reply, to see
    ''' what the stand-in now holds.
    ''' </summary>
    Public Function Raw(ByVal ParamArray request() As Byte) As Byte()
        Dim frame(request.Length + 1) As Byte
        Array.Copy(request, frame, request.Length)
        Dim reply() As Byte = Nothing
        Assert.True(objR1011Comm.obj_Communication1.SendFrame(frame, reply, "", -1))
        Return reply
    End Function

    ''' <summary>Polls the device through the screen, the way the main program's refresh does.</summary>
    Public Function Poll(ByVal uc As XtraUserControl_R1011, Optional ByRef strFrames As String = "") As Boolean
        If StandardModbus Then
            Return uc.ReadModbus_StandardModbus(New clsR1011_StandardModbus, Address, 0, "R1011", strFrames)
        Else
            Return uc.ReadModbus(New clsR1011, Address, 0, "R1011", strFrames)
        End If
    End Function

    ''' <summary>Runs a private member of the control (a click handler or a helper).</summary>
    Public Function CallPrivate(ByVal obj As Object, ByVal strName As String, ByVal ParamArray args() As Object) As Object
        Dim m As MethodInfo = obj.GetType().GetMethod(strName, Flags)
        If m Is Nothing Then Throw New MissingMethodException(obj.GetType().Name, strName)
        Try
            Return m.Invoke(obj, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Clicks a button by running its Click handler.</summary>
    Public Sub Click(ByVal uc As XtraUserControl_R1011, ByVal strHandler As String)
        CallPrivate(uc, strHandler, uc, EventArgs.Empty)
    End Sub

    ''' <summary>A control of the screen by its field name.</summary>
    Public Function Ctl(Of T)(ByVal obj As Object, ByVal strName As String) As T
        Dim p As PropertyInfo = obj.GetType().GetProperty(strName, Flags)
        If p IsNot Nothing Then Return CType(p.GetValue(obj, Nothing), T)
        Dim f As FieldInfo = obj.GetType().GetField(strName, Flags)
        If f Is Nothing Then f = obj.GetType().GetField("_" & strName, Flags)
        Return CType(f.GetValue(obj), T)
    End Function

    ''' <summary>Sets the text of a screen field by name.</summary>
    Public Sub SetText(ByVal uc As XtraUserControl_R1011, ByVal strName As String, ByVal strValue As String)
        Ctl(Of Control)(uc, strName).Text = strValue
    End Sub

    Public Function GetText(ByVal uc As XtraUserControl_R1011, ByVal strName As String) As String
        Return Ctl(Of Control)(uc, strName).Text
    End Function

    ''' <summary>
    ''' Runs an action that shows message boxes and answers each with dlgAnswer (Yes to a question,
    ''' OK to a notice). Returns the texts of the boxes shown, in order.
    ''' </summary>
    Public Function Answering(ByVal dlgAnswer As DialogResult, ByVal act As Action) As List(Of String)
        Dim lstShown As New List(Of String)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                         lstShown.Add(MessageText(f))
                                         Dim blnQuestion As Boolean = f.Controls.OfType(Of Button)().Count() > 1
                                         f.DialogResult = If(blnQuestion, dlgAnswer, DialogResult.OK)
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            act()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
        Return lstShown
    End Function

    ''' <summary>The message of a Mono message box form (its text field), or its caption.</summary>
    Private Function MessageText(ByVal f As Form) As String
        For Each fi As FieldInfo In f.GetType().GetFields(Flags)
            If fi.FieldType Is GetType(String) AndAlso fi.Name.ToLower().Contains("text") Then
                Dim s As String = CStr(fi.GetValue(f))
                If s IsNot Nothing AndAlso s <> f.Text Then Return s
            End If
        Next
        Return f.Text
    End Function

End Module
