Imports System.IO.Ports
Imports CALROVIA.Galtatro
Imports Xunit

' One serial line for the whole run: the tests talk to the device stand-in one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the line to the Galtatro of the device stand-in (COM9, address 1), a read
''' through the control as the program makes it, the grids of the control, and an answer to the
''' dialogs the jobs open.
''' </summary>
Friend Module GaltatroLine

    Private objPort As ECTSerialPortComm.SerialPortCommunication

    Function Port() As ECTSerialPortComm.SerialPortCommunication
        If objPort Is Nothing Then
            objPort = New ECTSerialPortComm.SerialPortCommunication
            Dim strError As String = ""
            Assert.True(objPort.COMConnect("COM9", 9600, Parity.None, strError), strError)
            ' The program hands the shared port to the part this way.
            mdlGaltatroCommon.objGaltatroComm.obj_Communication = objPort
        End If
        Return objPort
    End Function

    ''' <summary>
    ''' Reads the device afresh through the control, as the program does for the selected device.
    ''' </summary>
    Function ReadDevice(ByVal ctl As XtraUserControl_Galtatro) As Boolean
        Port()
        mdlGaltatroCommon.objCoreGaltatroDevice = New clsCoreGaltatro_Device
        mdlGaltatroCommon.lstLatest50Alarms = New List(Of clsLatest50Alarms)
        Return ctl.ReadModbus_StandardModbus(1, 0, "Galtatro", "")
    End Function

    Function Parameter(ByVal strCode As String) As clsGaltatroParameters
        Return mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = strCode)
    End Function

    Function Find(ByVal ctl As Control, ByVal strName As String) As Control
        Return ctl.Controls.Find(strName, True)(0)
    End Function

    Function Grid(ByVal ctl As Control, ByVal strName As String) As FarPoint.Win.Spread.SheetView
        Return CType(Find(ctl, strName), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    ''' <summary>
    ''' Opens a tab as a click on it does.
    ''' </summary>
    Sub ClickTab(ByVal ctl As XtraUserControl_Galtatro, ByVal strCaption As String)
        ctl.XtraTabControl.SelectedTabPage = ctl.XtraTabControl.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage).Single(Function(t) t.Text.Trim = strCaption)
        ctl.XtraTabControl_Click(ctl.XtraTabControl, EventArgs.Empty)
    End Sub

    Private ReadOnly queAnswers As New Queue(Of String)
    Private objAnswerer As Timer
    Private dtUnanswered As Date = Date.MaxValue

    ''' <summary>
    ''' Answers the dialogs the next step opens, in order: each answer is the text of the button to
    ''' press, as "Save|file name" after typing the name in a file dialog. A dialog left with no
    ''' answer is closed after five seconds, so a test that does not get its dialog fails and does
    ''' not hang.
    ''' </summary>
    Sub Answer(ByVal ParamArray strButtons As String())
        queAnswers.Clear()
        For Each strButton As String In strButtons
            queAnswers.Enqueue(strButton)
        Next
        If objAnswerer Is Nothing Then
            objAnswerer = New Timer With {.Interval = 300}
            AddHandler objAnswerer.Tick, AddressOf AnswerOpenDialog
            objAnswerer.Start()
        End If
    End Sub

    Private Sub AnswerOpenDialog(ByVal sender As Object, ByVal e As EventArgs)
        Dim objForm As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
        If objForm Is Nothing Then dtUnanswered = Date.MaxValue : Return
        Dim lstControls As List(Of Control) = AllControls(objForm)
        If queAnswers.Count > 0 Then
            Dim strAnswer As String() = queAnswers.Peek.Split("|"c)
            Dim objButton As Button = lstControls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = strAnswer(0))
            If objButton IsNot Nothing Then
                If strAnswer.Length > 1 Then lstControls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = strAnswer(1)
                queAnswers.Dequeue()
                dtUnanswered = Date.MaxValue
                objButton.PerformClick()
                Return
            End If
        End If
        If dtUnanswered = Date.MaxValue Then dtUnanswered = Date.Now.AddSeconds(5)
        If Date.Now > dtUnanswered Then dtUnanswered = Date.MaxValue : objForm.Close()
    End Sub

    ''' <summary>
    ''' The program finds its data files beside itself (Application.StartupPath), which under the
    ''' test runner is the runner's folder: the file the build put beside the tests goes there too.
    ''' </summary>
    Sub ShipBesideTheProgram(ByVal strFile As String)
        Dim strTarget As String = IO.Path.Combine(Application.StartupPath, strFile)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(strTarget))
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile), strTarget, True)
    End Sub

    ''' <summary>
    ''' A click on a control, as the mouse gives it (the control need not be on screen).
    ''' </summary>
    Sub Click(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
    End Sub

    Private Function AllControls(ByVal ctl As Control) As List(Of Control)
        Dim lst As New List(Of Control)
        For Each c As Control In ctl.Controls
            lst.Add(c)
            lst.AddRange(AllControls(c))
        Next
        Return lst
    End Function

End Module
