Imports CALROVIA.Galtatro

''' <summary>
''' The Technical Information tab hands its bulletin and web page to the desktop's opener
''' (xdg-open on this system). The tests put a recording opener first on PATH.
''' </summary>
Friend Module TechnicalInformation

    Function ClickAndCollect(ByVal actClicks As Action(Of XtraUserControl_Galtatro)) As String
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "galtatro-opener")
        Dim strLog As String = IO.Path.Combine(strDir, "opened.txt")
        IO.Directory.CreateDirectory(strDir)
        If IO.File.Exists(strLog) Then IO.File.Delete(strLog)
        Dim strOpener As String = IO.Path.Combine(strDir, "xdg-open")
        IO.File.WriteAllText(strOpener, "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & strLog & "'" & vbLf)
        Process.Start("chmod", "+x " & strOpener).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", strDir & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Using ctl As New XtraUserControl_Galtatro
            actClicks(ctl)
        End Using
        Dim dtEnd As Date = Date.Now.AddSeconds(10)
        Do While Date.Now < dtEnd AndAlso (Not IO.File.Exists(strLog) OrElse IO.File.ReadAllLines(strLog).Length < 2)
            Threading.Thread.Sleep(100)
        Loop
        Return If(IO.File.Exists(strLog), IO.File.ReadAllText(strLog), "")
    End Function

    ''' <summary>
    ''' A click on a control, as the mouse gives it.
    ''' </summary>
    Sub Click(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
    End Sub

End Module
