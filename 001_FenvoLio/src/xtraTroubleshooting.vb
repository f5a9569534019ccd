''' <summary>
''' Formats byte frames as timestamped, space-separated hex lines and appends them to the rtxtFrames
''' rich text box, with transmitted frames in red and received ones in green.
''' ShowTransmitReceivedFrames picks a formatter by direction, and TransmittedFrames_New writes text
''' that has already been formatted. Each method logs exceptions through the ErrorHandler class and
''' does not rethrow them.
''' </summary>
Public Class xtraTroubleshooting

#Region "User Methods"

    ''' <summary>
    ''' Creates screen message for user to view from Transmitted Frame.
    ''' </summary>
    ''' <param name="Tx"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Make_Tx_frame(Tx() As Byte) As String
        Dim msg_to_print As String = ""
        Dim sbytChar As String
        Dim sbytAllChars As String
        Dim TimeNow As Date
        Dim strTimeNow As String
        Dim i As Integer
        ' Stays empty when Tx is Nothing or an exception is logged, so the caller skips the
        ' append.
        Make_Tx_frame = ""
        If Tx Is Nothing Then Exit Function

        sbytAllChars = ""
        Try

            For i = 0 To Tx.Length - 1
                ' Pads single-digit hex to two characters, e.g. byte 10 gives "A" and then "0A",
                ' while 255 gives "FF"; so bytes {1, 255} become "01 FF".
                If Len(Hex(Tx(i))) <= 1 Then
                    sbytChar = "0" & Hex(Tx(i))
                Else
                    sbytChar = Hex(Tx(i))
                End If

                ' Puts a space only between bytes, so the hex text has no leading space.
                If sbytAllChars <> "" Then
                    sbytAllChars = sbytAllChars & " "
                End If
                sbytAllChars = sbytAllChars & sbytChar
            Next

            TimeNow = DateTime.Now
            strTimeNow = FormatDateTime(TimeNow, DateFormat.LongTime)

            ' The "Request Send" prefix is what TransmittedFrames_New looks for when it picks
            ' colours.
            msg_to_print = "Request Send (" & strTimeNow & ") -> " & sbytAllChars
            Make_Tx_frame = msg_to_print

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Creates screen message for user to view from Received Frame.
    ''' </summary>
    ''' <param name="ReceivedFrame"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Make_Rx_Frame(ReceivedFrame() As Byte) As String
        Dim Msg As String = "", rxFrameCreated As String = "", rxFrame As String = ""
        Dim bytChar As String
        Dim i As Integer
        Dim tempStr As String = ""
        Make_Rx_Frame = ""

        Try
            ' A Nothing frame gives a fixed notice instead of an empty string, so a missing reply
            ' is still shown.
            If ReceivedFrame IsNot Nothing Then
                Msg = "Response received"
                rxFrameCreated = Msg
                For i = 0 To ReceivedFrame.Length - 1
                    If Len(Hex(ReceivedFrame(i))) <= 1 Then
                        If Hex(ReceivedFrame(i)) & "" = "" Then ReceivedFrame(i) = CByte("00")
                        bytChar = "0" & Hex(ReceivedFrame(i))
                    Else
                        bytChar = Hex(ReceivedFrame(i))
                    End If

                    ' Each byte adds a leading space, so the hex follows "<-" after two spaces,
                    ' e.g. " 0A FF".
                    rxFrame = rxFrame & " " & bytChar
                Next

                tempStr = rxFrameCreated & " (" & FormatDateTime(Now, DateFormat.LongTime) & ") <- " & rxFrame
                Msg = tempStr
                Make_Rx_Frame = Msg
            Else
                Msg = "No Response received..."
                Make_Rx_Frame = Msg
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    Public Sub ShowTransmitReceivedFrames(ByVal bytData() As Byte, ByVal blnReceivedFrame As Boolean, Optional ByVal HERR As String = "")
        Dim tmpStr As String = ""
        Try


            ' Colour is set on the empty selection before appending, so only the new text takes
            ' that colour.
            rtxtFrames.DeselectAll()

            If blnReceivedFrame = False Then
                tmpStr = Make_Tx_frame(bytData) ' make screen string from byte array
                rtxtFrames.SelectionColor = Color.Red
            Else
                ' A non-empty HERR replaces the formatted received frame, so bytData is ignored in
                ' that case.
                If HERR = "" Then
                    tmpStr = Make_Rx_Frame(bytData)
                Else
                    tmpStr = HERR
                End If
                rtxtFrames.SelectionColor = Color.Green
            End If


            ' Skips empty results, such as a Nothing transmit frame or a failed formatter, so no
            ' blank line is added.
            If tmpStr.Length > 0 Then 'Create entry in Frames TextBox
                rtxtFrames.AppendText(vbNewLine & tmpStr)
                rtxtFrames.ScrollToCaret()
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Displays frames sent and received on screen.
    ''' </summary>
    ''' <param name="TxRx"></param>
    ''' <remarks></remarks>
    Public Sub TransmittedFrames_New(ByVal TxRx As String)
        Dim tmpStr As String = ""
        Dim arrTxRx() As String
        Dim i As Integer
        Try


            rtxtFrames.DeselectAll()

            ' Each line of TxRx is appended on its own line.
            arrTxRx = Split(TxRx, vbNewLine)

            rtxtFrames.SelectionColor = Color.Green

            For i = 0 To arrTxRx.Length - 1
                rtxtFrames.AppendText(vbNewLine & arrTxRx(i))
                ' The colour picked after a line is appended applies to the next appended line,
                ' and the first line is green.
                If arrTxRx(i).Contains("Request Send") Then
                    rtxtFrames.SelectionColor = Color.Red
                Else
                    rtxtFrames.SelectionColor = Color.Green
                End If
            Next
            rtxtFrames.ScrollToCaret()

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

End Class
