' Builds 11-byte write frames that set defrost and holiday related controller parameters and sends
' each through PortCommunication.SendFrame. A call counts as successful only when the reply buffer
' comes back with the expected length: 7 for the EdF read and 8 for every write. Every writer uses
' the same header in bytes 0 to 6, differing only in byte 3, which selects the target (103, 108,
' 150, 151, 153, 154, 155 or 156), and puts its payload in bytes 7 and 8. Parameters that share a
' target byte are always sent together, so a writer for one of them must resend its partner's
' value. The EdF writer writes only after a successful ReadEdFvalue, and the single-day Hd1 and
' Hd2 writers merge a day read from fpSpreadDefrostSection with values stored in
' objCoreGaltatroDevice.
Partial Public Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl


#Region "Functions"
    ''' <summary>
    ''' Returns the binary digits of Num, most significant first, left-padded with zeros to at least
    ''' 8 characters. Digits are gathered least significant first by repeated Mod 2 and integer
    ''' halving, then reversed through temp and temp2, leaving index 0 unused. Example: Num = 6
    ''' yields "0", "1", "1", reversed to "110" and padded to "00000110". Num = 0 still runs the
    ''' loop once and gives "00000000".
    ''' </summary>
    Private Function Bin(ByVal Num As Single) As String
        Dim strNum As String = ""
        Dim n As Integer
        Dim temp(), temp2() As String
        Dim i, j As Integer

        Do
            strNum = strNum & (Num Mod 2)
            ' CLng turns the Single into a whole number so that \ can halve it; the loop ends once
            ' the halved value drops below 1.
            Num = CLng(Num) \ 2
            n = n + 1
        Loop While (Num >= 1)

        ReDim temp(n)
        ReDim temp2(n)

        strNum = Trim(strNum)
        For i = 1 To n
            temp(i) = Mid(strNum, i, 1)
        Next
        strNum = ""

        ' Copies the digits in reverse so that temp2(1) holds the most significant digit.
        For j = 1 To n
            temp2(j) = temp(n + 1 - j)
        Next
        For j = 1 To n
            strNum = strNum & temp2(j)
        Next

        ' A shorter string is padded to exactly 8, strings of 8 to 15 characters pass unchanged,
        ' and 16 or more skip the check, so the net rule is a minimum width of 8.
        If Len(strNum) < 16 Then
            Do While (Len(strNum) < 8)
                strNum = "0" & strNum
            Loop
        End If

        Return strNum
    End Function

    ''' <summary>
    ''' Requests the EdF value by sending InData_EdF and returns True only if SendFrame succeeds and
    ''' Temp afterwards holds exactly 7 bytes. The reply content is not parsed, and strstringValue
    ''' and Temp are discarded. An exception is swallowed without logging, and the function then
    ''' returns the Boolean default, False.
    ''' </summary>
    Public Function ReadEdFvalue() As Boolean
        Try
            Dim strstringValue As String = ""
            ' Temp starts with one element, so the length test below can pass only if SendFrame
            ' hands back a different, 7-byte array.
            Dim Temp(0) As Byte 'Take blank Byte array 
            Dim isValueRead As Boolean 'Create Flag
            isValueRead = PortCommunication.SendFrame(InData_EdF, Temp, strstringValue, -1)
            If (isValueRead = True And Temp IsNot Nothing And Temp.Length = 7) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
        End Try
    End Function
#End Region

#Region "For EdF Parameter"
    ''' <summary>
    ''' Writes the EdF, tdF, unit and aLC settings as one packed byte, but only after ReadEdFvalue
    ''' succeeds; if that read fails, nothing is sent and the result is False. Each text maps to a
    ''' small code, and text matching none of the listed choices leaves that code at 0. The ByRef
    ''' arguments are only read. An exception, such as a Nothing EdF_Value reaching ToUpper, is
    ''' logged, the cursor is reset and False is returned.
    ''' </summary>
    Private Function WriteParameter_EdF(ByRef untValue As String, ByRef tdFValue As String, ByRef aLCValue As String, ByRef EdF_Value As String) As Boolean
        Try
            Dim ReadEdF As Boolean = ReadEdFvalue()
            If ReadEdF = True Then
                Dim beepFrameEdF(10) As Byte
                Dim Temp(0) As Byte
                Dim unit As Byte = 0
                Dim tdF As Byte = 0
                Dim aLC As Byte = 0
                Dim value As Byte = 0
                ' NU and IN match in any letter case because of ToUpper, but Intelligent and RTC
                ' must match exactly as written.
                If EdF_Value.ToUpper() = "NU" Then
                    value = 0
                ElseIf EdF_Value.ToUpper() = "IN" Then
                    value = 1
                ElseIf EdF_Value = "Intelligent" Then
                    value = 2
                ElseIf EdF_Value = "RTC" Then
                    value = 3
                End If

                If tdFValue = "EL" Then
                    tdF = 0
                ElseIf tdFValue = "in" Then
                    tdF = 1
                ElseIf tdFValue = "Pulse" Then
                    tdF = 2
                End If

                If untValue = "bar" Then
                    unit = 0
                ElseIf untValue = "PSI" Then
                    unit = 1
                ElseIf untValue = "KPA" Then
                    unit = 2
                End If

                If aLCValue = "Warning" Then
                    aLC = 0
                ElseIf aLCValue = "Alarm" Then
                    aLC = 1
                ElseIf aLCValue = "Lockout" Then
                    aLC = 2
                End If

                ' Bytes 0 to 6 form the header shared by every writer here; byte 3 = 103 selects
                ' the EdF target. Byte 7 stays 0 because all four fields fit in byte 8.
                beepFrameEdF(0) = 1
                beepFrameEdF(1) = 16
                beepFrameEdF(2) = 112
                beepFrameEdF(3) = 103
                beepFrameEdF(4) = 0
                beepFrameEdF(5) = 1
                beepFrameEdF(6) = 2
                beepFrameEdF(7) = 0
                ' EdF takes bits 6-7, aLC bits 4-5, tdF bits 2-3 and unit bits 0-1, and the shifts
                ' bind tighter than Or. Example: Intelligent (2), Alarm (1), in (1) and KPA (2)
                ' give 128 + 16 + 4 + 2 = 150.
                beepFrameEdF(8) = value << 6 Or aLC << 4 Or tdF << 2 Or unit

                Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameEdF, Temp, "", -1)
                ' A write counts as acknowledged only when the reply buffer comes back with
                ' exactly 8 bytes; its content is not checked.
                If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            ' After logging, control leaves the Catch with no Return, so the caller receives
            ' False.
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            ' Runs on every exit path, including the fall-through taken when the EdF read fails.
            WritableModule = 0
        End Try
    End Function
#End Region

#Region "For Hd1 and Hd2 Parameter"
    ''' <summary>
    ''' Writes FnC, ErM and both holiday days in one frame to target 108, the same target the
    ''' single-day writers use. Days map Sunday to Saturday onto 0 to 6 and "nu" onto 7; FnC codes
    ''' cn, on, cy and oy map onto 0 to 3; ErM Automatic is 0 and Manual is 1. Unmatched text leaves
    ''' its field at 0, so an unknown day is sent as Sunday. Unlike the EdF writer, it does no read
    ''' first.
    ''' </summary>
    Private Function writeParameter_Hd1_Hd2(ByRef fnCValue As String, ByRef erMValue As String, ByRef Hd1_Value As String, ByRef Hd2_Value As String) As Boolean
        Try
            Dim beepFrameHd1_Hd2(10) As Byte
            Dim Temp(0) As Byte
            Dim Hd1 As Byte = 0
            Dim Hd2 As Byte = 0
            Dim fnC As Byte = 0
            Dim erM As Byte = 0

            If Hd1_Value = "Sunday" Then
                Hd1 = 0
            ElseIf Hd1_Value = "Monday" Then
                Hd1 = 1
            ElseIf Hd1_Value = "Tuesday" Then
                Hd1 = 2
            ElseIf Hd1_Value = "Wednesday" Then
                Hd1 = 3
            ElseIf Hd1_Value = "Thursday" Then
                Hd1 = 4
            ElseIf Hd1_Value = "Friday" Then
                Hd1 = 5
            ElseIf Hd1_Value = "Saturday" Then
                Hd1 = 6
            ElseIf Hd1_Value = "nu" Then
                Hd1 = 7
            End If
            If Hd2_Value = "Sunday" Then
                Hd2 = 0
            ElseIf Hd2_Value = "Monday" Then
                Hd2 = 1
            ElseIf Hd2_Value = "Tuesday" Then
                Hd2 = 2
            ElseIf Hd2_Value = "Wednesday" Then
                Hd2 = 3
            ElseIf Hd2_Value = "Thursday" Then
                Hd2 = 4
            ElseIf Hd2_Value = "Friday" Then
                Hd2 = 5
            ElseIf Hd2_Value = "Saturday" Then
                Hd2 = 6
            ElseIf Hd2_Value = "nu" Then
                Hd2 = 7
            End If
            If fnCValue = "cn" Then
                fnC = 0
            ElseIf fnCValue = "on" Then
                fnC = 1
            ElseIf fnCValue = "cy" Then
                fnC = 2
            ElseIf fnCValue = "oy" Then
                fnC = 3
            End If
            If erMValue = "Automatic" Then
                erM = 0
            ElseIf erMValue = "Manual" Then
                erM = 1
            End If

            beepFrameHd1_Hd2(0) = 1
            beepFrameHd1_Hd2(1) = 16
            beepFrameHd1_Hd2(2) = 112
            beepFrameHd1_Hd2(3) = 108
            beepFrameHd1_Hd2(4) = 0
            beepFrameHd1_Hd2(5) = 1
            beepFrameHd1_Hd2(6) = 2
            ' ErM fills the high nibble of byte 7 and FnC the low nibble, while byte 8 holds Hd2
            ' high and Hd1 low. Example: Manual (1) with cy (2) gives 16 + 2 = 18, and Friday (5)
            ' for Hd2 with nu (7) for Hd1 gives 80 + 7 = 87.
            beepFrameHd1_Hd2(7) = erM << 4 Or fnC
            beepFrameHd1_Hd2(8) = Hd2 << 4 Or Hd1

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameHd1_Hd2, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

    ''' <summary>
    ''' Changes only Hd1 and keeps the rest of target 108 as stored. The new day comes from the
    ''' defrost sheet cell at row 3, column 2, while Hd2, ErM and FnC are taken from
    ''' objCoreGaltatroDevice.lstGaltatroParameters. Single throws if a code is absent or listed
    ''' twice, and CByte throws if a RawValue does not convert to a byte; either way the Catch logs
    ''' it and the function returns False.
    ''' </summary>
    Private Function WriteParameter_Hd1() As Boolean
        Try
            Dim tempHd2 As Byte
            tempHd2 = CByte(objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "Hd2").RawValue)


            Dim beepFrameHd1(10) As Byte
            Dim Temp(0) As Byte
            ' The cell's displayed Text is matched against the day names; empty or unexpected text
            ' leaves Temp1hd1 at 0, which is sent as Sunday.
            Dim strHd1cmbValue As String = fpSpreadDefrostSection.ActiveSheet.Cells(3, 2).Text
            Dim Temp1hd1 As Byte = 0


            If strHd1cmbValue = "Sunday" Then
                Temp1hd1 = 0
            ElseIf strHd1cmbValue = "Monday" Then
                Temp1hd1 = 1
            ElseIf strHd1cmbValue = "Tuesday" Then
                Temp1hd1 = 2
            ElseIf strHd1cmbValue = "Wednesday" Then
                Temp1hd1 = 3
            ElseIf strHd1cmbValue = "Thursday" Then
                Temp1hd1 = 4
            ElseIf strHd1cmbValue = "Friday" Then
                Temp1hd1 = 5
            ElseIf strHd1cmbValue = "Saturday" Then
                Temp1hd1 = 6
            ElseIf strHd1cmbValue = "nu" Then
                Temp1hd1 = 7
            End If
            beepFrameHd1(0) = 1
            beepFrameHd1(1) = 16
            beepFrameHd1(2) = 112
            beepFrameHd1(3) = 108
            beepFrameHd1(4) = 0
            beepFrameHd1(5) = 1
            beepFrameHd1(6) = 2
            ' Byte 7 resends the stored ErM and FnC, packed as WriteParameter_Hd1_Hd2 packs them.
            beepFrameHd1(7) = CByte(objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "ErM").RawValue) << 4 Or CByte(objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "FnC").RawValue)
            ' A Byte shift drops any bits moved past bit 7, so only the low 4 bits of the stored
            ' Hd2 survive.
            beepFrameHd1(8) = tempHd2 << 4 Or Temp1hd1

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameHd1, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

    ''' <summary>
    ''' Mirrors WriteParameter_Hd1: the new Hd2 comes from row 4, column 2 of the defrost sheet, and
    ''' the stored Hd1 is kept. The same Single and CByte failures end in a logged exception and a
    ''' False result.
    ''' </summary>
    Private Function WriteParameter_Hd2() As Boolean
        Try
            Dim tempHd1 As Byte
            tempHd1 = CByte(objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "Hd1").RawValue)

            Dim beepFrameHd2(10) As Byte
            Dim Temp(0) As Byte
            Dim strHd2cmbValue As String = fpSpreadDefrostSection.ActiveSheet.Cells(4, 2).Text
            Dim Temp1hd2 As Byte = 0


            If strHd2cmbValue = "Sunday" Then
                Temp1hd2 = 0
            ElseIf strHd2cmbValue = "Monday" Then
                Temp1hd2 = 1
            ElseIf strHd2cmbValue = "Tuesday" Then
                Temp1hd2 = 2
            ElseIf strHd2cmbValue = "Wednesday" Then
                Temp1hd2 = 3
            ElseIf strHd2cmbValue = "Thursday" Then
                Temp1hd2 = 4
            ElseIf strHd2cmbValue = "Friday" Then
                Temp1hd2 = 5
            ElseIf strHd2cmbValue = "Saturday" Then
                Temp1hd2 = 6
            ElseIf strHd2cmbValue = "nu" Then
                Temp1hd2 = 7
            End If
            beepFrameHd2(0) = 1
            beepFrameHd2(1) = 16
            beepFrameHd2(2) = 112
            beepFrameHd2(3) = 108
            beepFrameHd2(4) = 0
            beepFrameHd2(5) = 1
            beepFrameHd2(6) = 2
            ' Uses the same ErM and FnC packing as the Hd1 writer, so this frame resends both
            ' stored settings.
            beepFrameHd2(7) = CByte(objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "ErM").RawValue) << 4 Or CByte(objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "FnC").RawValue)
            ' The new Hd2 (0 to 7) fills the high nibble and the stored Hd1 the low nibble.
            ' Example: Tuesday (2) with a stored Hd1 of 6 gives 32 + 6 = 38.
            beepFrameHd2(8) = Temp1hd2 << 4 Or tempHd1

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameHd2, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region

#Region "For idF Parameter"
    ''' <summary>
    ''' Sends idF and mPd to target 150, with idF in byte 7 and mPd in byte 8. The strings are
    ''' converted implicitly to Byte, so each must read as a number from 0 to 255; otherwise the
    ''' conversion throws, the Catch logs it and the function returns False.
    ''' </summary>
    Private Function WriteParameter_idF(ByRef idF_Value As String, ByRef mPdValue As String) As Boolean
        Try
            Dim beepFrameidF(10) As Byte
            Dim Temp(0) As Byte
            beepFrameidF(0) = 1
            beepFrameidF(1) = 16
            beepFrameidF(2) = 112
            beepFrameidF(3) = 150
            beepFrameidF(4) = 0
            beepFrameidF(5) = 1
            beepFrameidF(6) = 2
            beepFrameidF(7) = (idF_Value)
            beepFrameidF(8) = (mPdValue)

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameidF, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function
#End Region

#Region "For Ld1 Parameter"
    ''' <summary>
    ''' Sends Ld2 and Ld1 together to target 153, with Ld2 in byte 7 and Ld1 in byte 8.
    ''' WriteParameter_Ld2 builds the identical frame, so either call writes both values. The
    ''' Integer indexes are narrowed to Byte, so a value outside 0 to 255, such as -1, raises an
    ''' OverflowException that is logged and becomes False.
    ''' </summary>
    Private Function WriteParameter_Ld1(ByRef Ld2cmbIndex As Integer, ByRef Ld1cmbIndex As Integer) As Boolean
        Try
            Dim beepFrameLd1(10) As Byte
            Dim Temp(0) As Byte
            beepFrameLd1(0) = 1
            beepFrameLd1(1) = 16
            beepFrameLd1(2) = 112
            beepFrameLd1(3) = 153
            beepFrameLd1(4) = 0
            beepFrameLd1(5) = 1
            beepFrameLd1(6) = 2
            beepFrameLd1(7) = Ld2cmbIndex
            beepFrameLd1(8) = Ld1cmbIndex

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameLd1, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region

#Region "For Ld2 Parameter"
    ''' <summary>
    ''' Builds the same frame as WriteParameter_Ld1, so the caller must also pass the current Ld1
    ''' index, because byte 8 is sent from Ld1cmbIndex in the same write.
    ''' </summary>
    Private Function WriteParameter_Ld2(ByRef Ld2cmbIndex As Integer, ByRef Ld1cmbIndex As Integer) As Boolean
        Try
            Dim beepFrameLd2(10) As Byte
            Dim Temp(0) As Byte
            beepFrameLd2(0) = 1
            beepFrameLd2(1) = 16
            beepFrameLd2(2) = 112
            beepFrameLd2(3) = 153
            beepFrameLd2(4) = 0
            beepFrameLd2(5) = 1
            beepFrameLd2(6) = 2
            beepFrameLd2(7) = Ld2cmbIndex
            beepFrameLd2(8) = Ld1cmbIndex

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameLd2, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region

#Region "For Ld3 Parameter"
    ''' <summary>
    ''' Target 154 carries Ld4 in byte 7 and Ld3 in byte 8, and WriteParameter_Ld4 sends the
    ''' identical frame. An index outside 0 to 255 throws on narrowing and ends as a logged False.
    ''' </summary>
    Private Function WriteParameter_Ld3(ByRef Ld4cmbIndex As Integer, ByRef Ld3cmbIndex As Integer) As Boolean
        Try
            Dim beepFrameLd3(10) As Byte
            Dim Temp(0) As Byte
            beepFrameLd3(0) = 1
            beepFrameLd3(1) = 16
            beepFrameLd3(2) = 112
            beepFrameLd3(3) = 154
            beepFrameLd3(4) = 0
            beepFrameLd3(5) = 1
            beepFrameLd3(6) = 2
            beepFrameLd3(7) = Ld4cmbIndex
            beepFrameLd3(8) = Ld3cmbIndex

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameLd3, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region

#Region "For Ld4 Parameter"
    ''' <summary>
    ''' Identical to WriteParameter_Ld3, so the unchanged Ld3 index must still be supplied, because
    ''' byte 8 is sent from it in the same write.
    ''' </summary>
    Private Function WriteParameter_Ld4(ByRef Ld4cmbIndex As Integer, ByRef Ld3cmbIndex As Integer) As Boolean
        Try
            Dim beepFrameLd4(10) As Byte
            Dim Temp(0) As Byte
            beepFrameLd4(0) = 1
            beepFrameLd4(1) = 16
            beepFrameLd4(2) = 112
            beepFrameLd4(3) = 154
            beepFrameLd4(4) = 0
            beepFrameLd4(5) = 1
            beepFrameLd4(6) = 2
            beepFrameLd4(7) = Ld4cmbIndex
            beepFrameLd4(8) = Ld3cmbIndex

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameLd4, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region

#Region "For Ld5 Parameter"
    ''' <summary>
    ''' Target 155 carries Ld6 in byte 7 and Ld5 in byte 8, and WriteParameter_Ld6 sends the same
    ''' frame. Both indexes must fit in 0 to 255, or the narrowing throws and False is returned.
    ''' </summary>
    Private Function WriteParameter_Ld5(ByRef Ld6cmbIndex As Integer, ByRef Ld5cmbIndex As Integer) As Boolean
        Try
            Dim beepFrameLd5(10) As Byte
            Dim Temp(0) As Byte
            beepFrameLd5(0) = 1
            beepFrameLd5(1) = 16
            beepFrameLd5(2) = 112
            beepFrameLd5(3) = 155
            beepFrameLd5(4) = 0
            beepFrameLd5(5) = 1
            beepFrameLd5(6) = 2
            beepFrameLd5(7) = Ld6cmbIndex
            beepFrameLd5(8) = Ld5cmbIndex

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameLd5, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region

#Region "For Ld6 Parameter"
    ''' <summary>
    ''' Identical to WriteParameter_Ld5, so changing Ld6 alone still needs the current Ld5 index for
    ''' byte 8.
    ''' </summary>
    Private Function WriteParameter_Ld6(ByRef Ld6cmbIndex As Integer, ByRef Ld5cmbIndex As Integer) As Boolean
        Try
            Dim beepFrameLd6(10) As Byte
            Dim Temp(0) As Byte
            beepFrameLd6(0) = 1
            beepFrameLd6(1) = 16
            beepFrameLd6(2) = 112
            beepFrameLd6(3) = 155
            beepFrameLd6(4) = 0
            beepFrameLd6(5) = 1
            beepFrameLd6(6) = 2
            beepFrameLd6(7) = Ld6cmbIndex
            beepFrameLd6(8) = Ld5cmbIndex

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameLd6, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region

#Region "For MdF Parameter"
    ''' <summary>
    ''' Target 151 takes dSd in byte 7 and MdF in byte 8. As in the idF writer, both strings are
    ''' converted implicitly to Byte and must be numeric text from 0 to 255, or the logged exception
    ''' yields False.
    ''' </summary>
    Private Function WriteParameter_MdF(ByRef dSdValue As String, ByRef MdF_Value As String) As Boolean
        Try
            Dim beepFrameMd1(10) As Byte
            Dim Temp(0) As Byte
            beepFrameMd1(0) = 1
            beepFrameMd1(1) = 16
            beepFrameMd1(2) = 112
            beepFrameMd1(3) = 151
            beepFrameMd1(4) = 0
            beepFrameMd1(5) = 1
            beepFrameMd1(6) = 2
            beepFrameMd1(7) = (dSdValue)
            beepFrameMd1(8) = (MdF_Value)

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameMd1, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region


#Region "For Sd1 Parameter"
    ''' <summary>
    ''' Target 156 takes Sd2 in byte 7 and Sd1 in byte 8, so changing one still sends the other from
    ''' its argument. An out-of-range index throws on narrowing, is logged and gives False.
    ''' </summary>
    Private Function WriteParameter_Sd1(ByRef Sd2cmbIndex As Integer, ByRef Sd1cmbIndex As Integer) As Boolean
        Try
            Dim beepFrameSd1(10) As Byte
            Dim Temp(0) As Byte
            beepFrameSd1(0) = 1
            beepFrameSd1(1) = 16
            beepFrameSd1(2) = 112
            beepFrameSd1(3) = 156
            beepFrameSd1(4) = 0
            beepFrameSd1(5) = 1
            beepFrameSd1(6) = 2
            beepFrameSd1(7) = Sd2cmbIndex
            beepFrameSd1(8) = Sd1cmbIndex

            Dim isResponseCame As Boolean = PortCommunication.SendFrame(beepFrameSd1, Temp, "", -1)
            If (isResponseCame = True And Temp IsNot Nothing And Temp.Length = 8) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex) 'Handling Exception by calling ErrorHandler
            Me.Cursor = Cursors.Default 'Set Curser to default
        Finally
            WritableModule = 0
        End Try
    End Function

#End Region


End Class
