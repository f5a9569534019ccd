' Polls a device over a serial link by sending fixed request frames and accepting only replies of
' one exact length per request. Each ReadFrom_ method sends one prebuilt frame through
' PortCommunication.SendFrame, checks the reply, passes an accepted reply to the matching
' DeviceToStructure_ method, and reports the outcome as a Boolean. Read_Alarms calls the numbered
' Read_AlarmN methods in a fixed order. Each of those sends its own frame and passes its number,
' the frame and a 9-byte reply to AddAlarmToList. The methods here log exceptions through
' clsErrorHandler.LogError and return False instead of throwing, so a caller sees a failure only
' through the return value.
Option Strict On
Option Explicit On
Option Infer On

Imports System.IO.Ports
Imports CALROVIA.Galtatro.mdlGaltatroCommon
Imports ECTSerialPortComm
Imports ErrorHandler

Partial Public Class clsGaltatroComm
    ''' <summary>
    ''' Sends InData_350To354. When a 15-byte reply comes back, it passes the reply to
    ''' DeviceToStructure_350to354 and returns True. A failed send, a reply of any other length, or
    ''' any exception gives False.
    ''' </summary>
    Public Function ReadFrom_350to354() As Boolean
        Try
            ' The one-element array is only a starting value and never passes the length test
            ' below. Success depends on SendFrame leaving a reply of the expected length in
            ' ReceivedData.
            Dim ReceivedData(0) As Byte
            ' ErrMSG is given to SendFrame but never read afterwards, so any text the port layer
            ' puts there is dropped and the caller learns only True or False.
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_350To354

            ' Because And does not short-circuit, all three tests run. If ReceivedData is Nothing,
            ' ReceivedData.Length throws; the Catch logs the exception and control reaches Return
            ' False. The exact match on 15 rejects both truncated and over-long replies. Every
            ' method in this file passes the same -1 argument.
            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                ' Parsing runs only after the length check succeeds, so DeviceToStructure_350to354
                ' is never handed a reply shorter or longer than 15 bytes.
                DeviceToStructure_350to354(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            ' Catches exceptions from the send, from the length test and from parsing, logs them
            ' and does not rethrow them.
            clsErrorHandler.LogError(ex)
        End Try

        ' Reached when the condition fails and after a logged exception. The Boolean is the only
        ' failure signal the caller gets.
        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps as ReadFrom_350to354 with its own frame and parser, but it accepts only
    ''' an 11-byte reply. When copying a method to add a range, change the frame, the expected
    ''' length and the parser together.
    ''' </summary>
    Public Function ReadFrom_355to357() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_355To357

            ' A 15-byte reply, which the neighbouring range reads accept, fails this test and
            ' returns False without calling DeviceToStructure_355to357.
            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 11 Then
                DeviceToStructure_355to357(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_370To374, a required 15-byte reply and
    ''' DeviceToStructure_370to374.
    ''' </summary>
    Public Function ReadFrom_370to374() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_370To374

            ' If any of the three tests fails, nothing is parsed. No state changes here on
            ' failure.
            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                DeviceToStructure_370to374(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_375To379 and DeviceToStructure_375to379, and accepts only a
    ''' 15-byte reply.
    ''' </summary>
    Public Function ReadFrom_375to379() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_375To379

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                DeviceToStructure_375to379(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_380To384 and DeviceToStructure_380to384, and accepts only a
    ''' 15-byte reply.
    ''' </summary>
    Public Function ReadFrom_380to384() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_380To384

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                DeviceToStructure_380to384(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_385To389 and DeviceToStructure_385to389, and accepts only a
    ''' 15-byte reply.
    ''' </summary>
    Public Function ReadFrom_385to389() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_385To389

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                DeviceToStructure_385to389(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_390To394 and DeviceToStructure_390to394, and accepts only a
    ''' 15-byte reply.
    ''' </summary>
    Public Function ReadFrom_390to394() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_390To394

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                DeviceToStructure_390to394(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_395To399 and DeviceToStructure_395to399, and accepts only a
    ''' 15-byte reply.
    ''' </summary>
    Public Function ReadFrom_395to399() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_395To399

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                DeviceToStructure_395to399(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_400To404 and DeviceToStructure_400to404, and accepts only a
    ''' 15-byte reply.
    ''' </summary>
    Public Function ReadFrom_400to404() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_400To404

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                DeviceToStructure_400to404(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_405To409 and DeviceToStructure_405to409, and accepts only a
    ''' 15-byte reply.
    ''' </summary>
    Public Function ReadFrom_405to409() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_405To409

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                DeviceToStructure_405to409(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_410To414 and DeviceToStructure_410to414, and accepts only a
    ''' 15-byte reply.
    ''' </summary>
    Public Function ReadFrom_410to414() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_410To414

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 15 Then
                DeviceToStructure_410to414(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps for the single item 415 with InData_415 and DeviceToStructure_415. Its
    ''' required reply length of 7 is the shortest in the file.
    ''' </summary>
    Public Function ReadFrom_415() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_415

            ' Only a 7-byte reply is accepted. The 15- or 11-byte replies that the range reads
            ' take are rejected here.
            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 7 Then
                DeviceToStructure_415(ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Runs Read_Alarm1 through Read_Alarm50 once each in numeric order. It returns True only if
    ''' every call returned True.
    ''' </summary>
    Public Function Read_Alarms() As Boolean
        Try
            Dim Result As Boolean

            ' The first call assigns Result directly, so Result needs no starting value.
            Result = Read_Alarm1()
            ' And is used rather than AndAlso, so Read_Alarm2 and every later read still run after
            ' an earlier failure. For example, if Read_Alarm3 returns False and the rest succeed,
            ' Result turns False at that step and stays False, and all 50 requests are still sent.
            Result = Result And Read_Alarm2()
            Result = Result And Read_Alarm3()
            Result = Result And Read_Alarm4()
            Result = Result And Read_Alarm5()
            Result = Result And Read_Alarm6()
            Result = Result And Read_Alarm7()
            Result = Result And Read_Alarm8()
            Result = Result And Read_Alarm9()
            Result = Result And Read_Alarm10()
            Result = Result And Read_Alarm11()
            Result = Result And Read_Alarm12()
            Result = Result And Read_Alarm13()
            Result = Result And Read_Alarm14()
            Result = Result And Read_Alarm15()
            Result = Result And Read_Alarm16()
            Result = Result And Read_Alarm17()
            Result = Result And Read_Alarm18()
            Result = Result And Read_Alarm19()
            Result = Result And Read_Alarm20()
            Result = Result And Read_Alarm21()
            Result = Result And Read_Alarm22()
            Result = Result And Read_Alarm23()
            Result = Result And Read_Alarm24()
            Result = Result And Read_Alarm25()
            Result = Result And Read_Alarm26()
            Result = Result And Read_Alarm27()
            Result = Result And Read_Alarm28()
            Result = Result And Read_Alarm29()
            Result = Result And Read_Alarm30()
            Result = Result And Read_Alarm31()
            Result = Result And Read_Alarm32()
            Result = Result And Read_Alarm33()
            Result = Result And Read_Alarm34()
            Result = Result And Read_Alarm35()
            Result = Result And Read_Alarm36()
            Result = Result And Read_Alarm37()
            Result = Result And Read_Alarm38()
            Result = Result And Read_Alarm39()
            Result = Result And Read_Alarm40()
            Result = Result And Read_Alarm41()
            Result = Result And Read_Alarm42()
            Result = Result And Read_Alarm43()
            Result = Result And Read_Alarm44()
            Result = Result And Read_Alarm45()
            Result = Result And Read_Alarm46()
            Result = Result And Read_Alarm47()
            Result = Result And Read_Alarm48()
            Result = Result And Read_Alarm49()
            ' This is the last read in the sequence. Result holds the combined outcome only after
            ' this call.
            Result = Result And Read_Alarm50()

            ' True means each of the 50 reads succeeded. False does not say which one failed; only
            ' the exceptions logged along the way give more detail.
            Return Result
        Catch ex As Exception
            ' Handles an exception that escapes a Read_AlarmN call. When that happens, the
            ' remaining reads in the sequence are skipped. Nothing here reverses the
            ' AddAlarmToList calls already made earlier in this pass.
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Sends InData_Alarm1. On a 9-byte reply, it calls AddAlarmToList with alarm number 1, the
    ''' request frame and the reply, then returns True.
    ''' </summary>
    Private Function Read_Alarm1() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm1

            ' The length required for every alarm read is 9. A reply of any other length is
            ' dropped without calling AddAlarmToList.
            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                ' Both the request and the reply go to AddAlarmToList. The number 1 here belongs
                ' with the frame InData_Alarm1, so when copying this method, change the number and
                ' the frame together.
                AddAlarmToList(1, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            ' Logging here and returning False lets Read_Alarms continue with Read_Alarm2 rather
            ' than abandoning the whole sequence.
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps as Read_Alarm1 with InData_Alarm2. It reports alarm number 2 and
    ''' requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm2() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm2

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                ' The number 2 must stay paired with InData_Alarm2. Swapping either one would
                ' attach one alarm's reply to a different alarm number.
                AddAlarmToList(2, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm3 and alarm number 3, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm3() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm3

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(3, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm4 and alarm number 4, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm4() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm4

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(4, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm5 and alarm number 5, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm5() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm5

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(5, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm6 and alarm number 6, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm6() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm6

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(6, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm7 and alarm number 7, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm7() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm7

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(7, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm8 and alarm number 8, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm8() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm8

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(8, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm9 and alarm number 9, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm9() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm9

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(9, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm10 and alarm number 10, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm10() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm10

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(10, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm11 and alarm number 11, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm11() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm11

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(11, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm12 and alarm number 12, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm12() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm12

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(12, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm13 and alarm number 13, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm13() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm13

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(13, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm14 and alarm number 14, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm14() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm14

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(14, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm15 and alarm number 15, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm15() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm15

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(15, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm16 and alarm number 16, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm16() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm16

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(16, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm17 and alarm number 17, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm17() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm17

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(17, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm18 and alarm number 18, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm18() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm18

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(18, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm19 and alarm number 19, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm19() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm19

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(19, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm20 and alarm number 20, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm20() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm20

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(20, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm21 and alarm number 21, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm21() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm21

            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(21, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Uses the same steps with InData_Alarm22 and alarm number 22, and requires a 9-byte reply.
    ''' </summary>
    Private Function Read_Alarm22() As Boolean
        Try
            Dim ReceivedData(0) As Byte
            Dim ErrMSG As String = ""
            Dim SendData() As Byte = InData_Alarm22

            ' As in every alarm read, the non-short-circuit And means a Nothing reply throws at
            ' ReceivedData.Length. The Catch below logs that exception, and the method returns
            ' False.
            If PortCommunication.SendFrame(SendData, ReceivedData, ErrMSG, -1) = True And ReceivedData IsNot Nothing And ReceivedData.Length = 9 Then
                AddAlarmToList(22, SendData, ReceivedData)
                Return True
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Return False
    End Function

End Class
