' Reads alarms 23 through 50 and the device identification over a serial link, using one
' request-reply exchange per item. Each read takes a prebuilt request frame from mdlGaltatroCommon
' and sends it through the shared PortCommunication object. The reply is accepted only when
' SendFrame reports success and the reply has the exact byte length expected for that item.
' Accepted alarm replies go to AddAlarmToList together with the alarm number and the request
' frame, while identification replies go to a matching DeviceToStructure routine.
' Read_Identification chains five identification reads and reports True only when all of them
' succeed, and each individual read logs any exception and then returns False.
Imports ECTSerialPortComm

Partial Public Class clsGaltatroComm

#Region "23 to 50 Alarm READ"


    ''' <summary>
    ''' Read_Alarm23 : Function to Read The Parameters of alarm23 from the device
    ''' </summary>
    Private Function Read_Alarm23() As Boolean
        ' The Try covers the whole exchange. If anything throws, the Catch logs it and no Return
        ' is reached, so the function yields the Boolean default False and a caller sees a failed
        ' read rather than an exception.
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ' bRX starts as a one-element array and nStrRX as an empty string. A one-byte array
            ' can never pass the nine-byte test below, so a True result depends on SendFrame
            ' handing the device reply back in bRX.
            ReDim bRX(0)
            nStrRX = ""

            ' The request is the fixed frame that mdlGaltatroCommon holds for alarm 23. The same
            ' bTX is passed on to AddAlarmToList next to the reply, so the list entry carries both
            ' what was asked and what came back.
            bTX = mdlGaltatroCommon.InData_Alarm23
            ' The three conditions are joined with And, and only a reply of exactly nine bytes
            ' counts. For example, SendFrame returning True with a 9-byte reply is accepted, while
            ' an 8- or 10-byte reply returns False and adds nothing to the list.
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                ' The number 23 is passed explicitly rather than taken from the reply, so it is
                ' what ties the stored entry to this alarm. When copying this method for another
                ' alarm, both this number and the frame field above must change together.
                AddAlarmToList(23, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm24 : Function to Read The Parameters of alarm24 from the device
    ''' </summary>
    Private Function Read_Alarm24() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' Uses the same exchange as Read_Alarm23 but with the alarm 24 request frame.
            bTX = mdlGaltatroCommon.InData_Alarm24
            ' A reply of any length other than nine bytes, or a False from SendFrame, leaves the
            ' alarm list unchanged and returns False.
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(24, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm25 : Function to Read The Parameters of alarm25 from the device
    ''' </summary>
    Private Function Read_Alarm25() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The request for alarm 25 comes from its own field in mdlGaltatroCommon, and the
            ' reply rule is the same nine bytes.
            bTX = mdlGaltatroCommon.InData_Alarm25
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                ' Only an accepted reply reaches the list, so a failed read of alarm 25 leaves no
                ' entry for it from this call.
                AddAlarmToList(25, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm26 : Function to Read The Parameters of alarm26 from the device
    ''' </summary>
    Private Function Read_Alarm26() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 26 frame is sent, and the same fixed nine-byte reply length applies as for
            ' every alarm read in this region.
            bTX = mdlGaltatroCommon.InData_Alarm26
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                ' Alarm number 26 is paired here with the frame sent above and the reply received.
                AddAlarmToList(26, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm27 : Function to Read The Parameters of alarm27 from the device
    ''' </summary>
    Private Function Read_Alarm27() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' This read for alarm 27 follows the Read_Alarm23 pattern step for step.
            bTX = mdlGaltatroCommon.InData_Alarm27
            ' For example, if SendFrame returns False, the function returns False whatever bRX
            ' holds, and AddAlarmToList is not called.
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(27, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm28 : Function to Read The Parameters of alarm28 from the device
    ''' </summary>
    Private Function Read_Alarm28() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 28 request is used both for sending and as the second argument to
            ' AddAlarmToList.
            bTX = mdlGaltatroCommon.InData_Alarm28
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(28, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm29 : Function to Read The Parameters of alarm29 from the device
    ''' </summary>
    Private Function Read_Alarm29() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 29 frame is sent through the same shared PortCommunication object as every
            ' other read, so reads use one port in turn.
            bTX = mdlGaltatroCommon.InData_Alarm29
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                ' 29 is passed as the alarm number and must stay in step with InData_Alarm29
                ' above.
                AddAlarmToList(29, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm30 : Function to Read The Parameters of alarm30 from the device
    ''' </summary>
    Private Function Read_Alarm30() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' This is the request frame for alarm 30. The reply is accepted only at exactly nine
            ' bytes.
            bTX = mdlGaltatroCommon.InData_Alarm30
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(30, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm31 : Function to Read The Parameters of alarm31 from the device
    ''' </summary>
    Private Function Read_Alarm31() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 31 request follows, and a reply of the wrong length returns False without
            ' touching the list.
            bTX = mdlGaltatroCommon.InData_Alarm31
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(31, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm32 : Function to Read The Parameters of alarm32 from the device
    ''' </summary>
    Private Function Read_Alarm32() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 32 frame is sent here, and success again needs both a True from SendFrame
            ' and a nine-byte reply.
            bTX = mdlGaltatroCommon.InData_Alarm32
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                ' The number 32, the sent frame and the nine-byte reply are handed over together
                ' as one alarm entry.
                AddAlarmToList(32, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm33 : Function to Read The Parameters of alarm33 from the device
    ''' </summary>
    Private Function Read_Alarm33() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 33 request uses the same reply rule as the other alarm reads.
            bTX = mdlGaltatroCommon.InData_Alarm33
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(33, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm34 : Function to Read The Parameters of alarm34 from the device
    ''' </summary>
    Private Function Read_Alarm34() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 34 request is sent here. Any exception during the exchange is logged and
            ' the function returns False.
            bTX = mdlGaltatroCommon.InData_Alarm34
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(34, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm35 : Function to Read The Parameters of alarm35 from the device
    ''' </summary>
    Private Function Read_Alarm35() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 35 frame comes from mdlGaltatroCommon, and no per-alarm parsing happens in
            ' this method.
            bTX = mdlGaltatroCommon.InData_Alarm35
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                ' The raw reply bytes for alarm 35 go to AddAlarmToList unchanged, which does any
                ' decoding.
                AddAlarmToList(35, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm36 : Function to Read The Parameters of alarm36 from the device
    ''' </summary>
    Private Function Read_Alarm36() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 36 request is sent with the same -1 final argument used by every SendFrame
            ' call in this class part.
            bTX = mdlGaltatroCommon.InData_Alarm36
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(36, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm37 : Function to Read The Parameters of alarm37 from the device
    ''' </summary>
    Private Function Read_Alarm37() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 37 request follows, with a nine-byte reply required for success.
            bTX = mdlGaltatroCommon.InData_Alarm37
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(37, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm38 : Function to Read The Parameters of alarm38 from the device
    ''' </summary>
    Private Function Read_Alarm38() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' This is the alarm 38 frame. The accepted reply length does not differ from one alarm
            ' to another.
            bTX = mdlGaltatroCommon.InData_Alarm38
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(38, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm39 : Function to Read The Parameters of alarm39 from the device
    ''' </summary>
    Private Function Read_Alarm39() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 39 request is sent, and a failed exchange returns False so the caller can
            ' tell this alarm was not read.
            bTX = mdlGaltatroCommon.InData_Alarm39
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(39, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm40 : Function to Read The Parameters of alarm40 from the device
    ''' </summary>
    Private Function Read_Alarm40() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 40 frame uses the same send, check and add sequence.
            bTX = mdlGaltatroCommon.InData_Alarm40
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                ' The number 40 is what the list entry is filed under.
                AddAlarmToList(40, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm41 : Function to Read The Parameters of alarm41 from the device
    ''' </summary>
    Private Function Read_Alarm41() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 41 request follows the same pattern as the alarm reads before it.
            bTX = mdlGaltatroCommon.InData_Alarm41
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(41, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm42 : Function to Read The Parameters of alarm42 from the device
    ''' </summary>
    Private Function Read_Alarm42() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' This is the alarm 42 request frame. The reply must be exactly nine bytes long.
            bTX = mdlGaltatroCommon.InData_Alarm42
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(42, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm43 : Function to Read The Parameters of alarm43 from the device
    ''' </summary>
    Private Function Read_Alarm43() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 43 request is sent. On an exception, the Catch logs it and the Boolean
            ' default False is returned.
            bTX = mdlGaltatroCommon.InData_Alarm43
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(43, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm44 : Function to Read The Parameters of alarm44 from the device
    ''' </summary>
    Private Function Read_Alarm44() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 44 frame is sent, and a reply shorter or longer than nine bytes is
            ' rejected.
            bTX = mdlGaltatroCommon.InData_Alarm44
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(44, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm45 : Function to Read The Parameters of alarm45 from the device
    ''' </summary>
    Private Function Read_Alarm45() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 45 request is sent here, and the reply is added to the list only on
            ' success.
            bTX = mdlGaltatroCommon.InData_Alarm45
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(45, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm46 : Function to Read The Parameters of alarm46 from the device
    ''' </summary>
    Private Function Read_Alarm46() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 46 frame is sent through PortCommunication with the same arguments as the
            ' other reads.
            bTX = mdlGaltatroCommon.InData_Alarm46
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(46, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm47 : Function to Read The Parameters of alarm47 from the device
    ''' </summary>
    Private Function Read_Alarm47() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            bTX = mdlGaltatroCommon.InData_Alarm47
            ' The alarm 47 request is next, and its result follows the same nine-byte rule.
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(47, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm48 : Function to Read The Parameters of alarm48 from the device
    ''' </summary>
    Private Function Read_Alarm48() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 48 frame is sent, and True is returned only after AddAlarmToList has been
            ' called.
            bTX = mdlGaltatroCommon.InData_Alarm48
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(48, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Read_Alarm49 : Function to Read The Parameters of alarm49 from the device
    ''' </summary>
    Private Function Read_Alarm49() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 49 request follows, paired with the number 49 below.
            bTX = mdlGaltatroCommon.InData_Alarm49
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                AddAlarmToList(49, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Read_Alarm50 : Function to Read The Parameters of alarm50 from the device
    ''' </summary>
    Private Function Read_Alarm50() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            ' The alarm 50 frame is the last alarm read in this region, and its reply rule matches
            ' the rest.
            bTX = mdlGaltatroCommon.InData_Alarm50
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And bRX.Length = 9 Then
                ' The number 50 and both frames go to the list exactly as in the other alarm
                ' reads.
                AddAlarmToList(50, bTX, bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

#End Region


#Region " Function To Read The Identification "
    ''' <summary>
    ''' Runs five identification reads in a fixed order: model code, serial number, family code,
    ''' current date and firmware time. Each read is its own serial exchange, and their results
    ''' build up in the function's return variable.
    ''' </summary>
    Public Function Read_Identification() As Boolean
        Try
            Read_Identification = Read_ModelCode()
            ' VB's And evaluates both operands, so Read_SerialNumber still runs after
            ' Read_ModelCode has failed. The running result is True only if every read so far
            ' succeeded; for example, True And False gives False, and it stays False through the
            ' later lines.
            Read_Identification = Read_Identification And Read_SerialNumber()
            Read_Identification = Read_Identification And Read_FamilyCode()
            Read_Identification = Read_Identification And Read_CurrentDate()
            ' Read_FirmwareTime is the fifth and last exchange. Replies from reads that succeeded
            ' have already been handed to their DeviceToStructure routines, so a False result can
            ' come after part of the identification was processed.
            Read_Identification = Read_Identification And Read_FirmwareTime()
        Catch ex As Exception
            ' If an exception reaches this point, the function returns whatever value was assigned
            ' to Read_Identification before it, or False if nothing had been assigned yet.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Sends the model code request. When SendFrame succeeds with a nine-byte reply, the whole
    ''' reply goes to DeviceToStructure_ModelCode; any other length returns False without calling
    ''' it.
    ''' </summary>
    Private Function Read_ModelCode() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            bTX = mdlGaltatroCommon.InData_ModelCode
            ' Nine bytes is the accepted length here, the same as for the alarm reads.
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And (bRX.Length = 9) Then
                DeviceToStructure_ModelCode(bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads the serial number in the same way as the model code, also requiring a nine-byte reply
    ''' before DeviceToStructure_SerialNumber is called.
    ''' </summary>
    Private Function Read_SerialNumber() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            bTX = mdlGaltatroCommon.InData_SerialNumber
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And (bRX.Length = 9) Then
                DeviceToStructure_SerialNumber(bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads the family code, which expects a shorter reply than the model code or serial number.
    ''' </summary>
    Private Function Read_FamilyCode() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            bTX = mdlGaltatroCommon.InData_FamilyCode
            ' Only a seven-byte reply is accepted. For example, a nine-byte reply here returns
            ' False and DeviceToStructure_FamilyCode is not called.
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And (bRX.Length = 7) Then
                DeviceToStructure_FamilyCode(bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads the device's current date and passes the accepted reply to
    ''' DeviceToStructure_CurrentDate.
    ''' </summary>
    Private Function Read_CurrentDate() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String

            ReDim bRX(0)
            nStrRX = ""

            bTX = mdlGaltatroCommon.InData_CurrentDate
            ' The current date reply must be eleven bytes, the longest length checked among the
            ' identification reads.
            If mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1) And Not (bRX Is Nothing) And (bRX.Length = 11) Then
                DeviceToStructure_CurrentDate(bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads the firmware date. Unlike the reads above, it logs the request and reply before
    ''' deciding whether the reply is acceptable.
    ''' </summary>
    Private Function Read_FirmwareDate() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String
            Dim bSent As Boolean

            ReDim bRX(0)
            nStrRX = ""

            bTX = mdlGaltatroCommon.InData_FirmwareDate
            ' The SendFrame result is kept in bSent so that both frames can be logged before the
            ' acceptance test uses it.
            bSent = mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1)
            ' Both frames are logged as text through ConvertByteArrayToString on every attempt, so
            ' the log shows what came back even when the length test then rejects it.
            ErrorHandler.clsErrorHandler.LogInfo("Inside Read_FirmwareDate() : TX :" + ConvertByteArrayToString(bTX))
            ErrorHandler.clsErrorHandler.LogInfo("Inside Read_FirmwareDate() : RX :" + ConvertByteArrayToString(bRX))
            ' Seven bytes is the only accepted reply length here, matching the family code read.
            If bSent And Not (bRX Is Nothing) And (bRX.Length = 7) Then
                DeviceToStructure_FirmwareDate(bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads the firmware time with the same logging steps as Read_FirmwareDate. This is the
    ''' routine Read_Identification calls last.
    ''' </summary>
    Private Function Read_FirmwareTime() As Boolean
        Try
            Dim nStrRX As String
            Dim bRX() As Byte
            Dim bTX() As Byte
            Dim strTX As String
            Dim bSent As Boolean

            ReDim bRX(0)
            nStrRX = ""

            bTX = mdlGaltatroCommon.InData_FirmwareTime
            ' The send result is stored first, so the logging below runs whether or not the
            ' exchange succeeded.
            bSent = mdlGaltatroCommon.PortCommunication.SendFrame(bTX, bRX, nStrRX, -1)
            ErrorHandler.clsErrorHandler.LogInfo("Inside Read_FirmwareTime() : TX :" + ConvertByteArrayToString(bTX))
            ErrorHandler.clsErrorHandler.LogInfo("Inside Read_FirmwareTime() : RX :" + ConvertByteArrayToString(bRX))
            ' An eleven-byte reply is required, the same length as the current date reply. For
            ' example, a seven-byte reply returns False after it has been logged.
            If bSent And Not (bRX Is Nothing) And (bRX.Length = 11) Then
                DeviceToStructure_FirmwareTime(bRX)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function
#End Region


End Class
