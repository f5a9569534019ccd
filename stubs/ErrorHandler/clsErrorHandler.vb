' Stand-in for the maker's ErrorHandler library (not available here): LogError and LogInfo
' append a time-stamped line to ErrorLog.txt beside the program. A Module, because callers reach
' its members both as clsErrorHandler.LogError and, after Imports ErrorHandler, as LogError.
Imports System.IO

Namespace ErrorHandler

    Public Module clsErrorHandler

        Private ReadOnly m_Lock As New Object()

        Public ReadOnly Property LogFile As String
            Get
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ErrorLog.txt")
            End Get
        End Property

        Public Sub LogError(ByVal ex As Exception)
            If ex Is Nothing Then Return
            Append("ERROR " & ex.GetType().FullName & ": " & ex.Message & Environment.NewLine & ex.StackTrace)
        End Sub

        Public Sub LogInfo(ByVal message As String)
            Append("INFO  " & message)
        End Sub

        Private Sub Append(ByVal text As String)
            SyncLock m_Lock
                Try
                    File.AppendAllText(LogFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & text & Environment.NewLine)
                Catch
                    ' A log that can't be written must not stop the program.
                End Try
            End SyncLock
        End Sub

    End Module

End Namespace
