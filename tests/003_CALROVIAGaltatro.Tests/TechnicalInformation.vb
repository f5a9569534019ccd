Imports CALROVIA.Galtatro

''' <summary>
''' The Technical Information tab hands its bulletin and its web page to the desktop's opener. The
''' test puts a recording xdg-open first on PATH; where Mono cannot hand a file to an opener (it
''' throws "Cannot find the specified file"), what the click reached is told by that exception.
''' </summary>
Friend Module TechnicalInformation

    Private ReadOnly strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "galtatro-opener")
    Private ReadOnly strLog As String = IO.Path.Combine(strDir, "opened.txt")

    Sub UseRecordingOpener()
        IO.Directory.CreateDirectory(strDir)
        If IO.File.Exists(strLog) Then IO.File.Delete(strLog)
        Dim strOpener As String = IO.Path.Combine(strDir, "xdg-open")
        IO.File.WriteAllText(strOpener, "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & strLog & "'" & vbLf)
        Dim objChmod As New ProcessStartInfo("chmod", "+x " & strOpener) With {.UseShellExecute = False}
        Process.Start(objChmod).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", strDir & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    ''' <summary>
    ''' Clicks the control and tells what it opened: the opener's record of it, or else the
    ''' exception the opening threw, with its stack.
    ''' </summary>
    Function ClickAndTell(ByVal ctl As Control) As String
        If IO.File.Exists(strLog) Then IO.File.Delete(strLog)
        Try
            GaltatroLine.Click(ctl)
        Catch ex As Reflection.TargetInvocationException
            Return ex.InnerException.ToString
        End Try
        Dim dtEnd As Date = Date.Now.AddSeconds(5)
        Do Until IO.File.Exists(strLog) OrElse Date.Now > dtEnd
            Threading.Thread.Sleep(100)
        Loop
        Return If(IO.File.Exists(strLog), IO.File.ReadAllText(strLog), "")
    End Function

End Module
