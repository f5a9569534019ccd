' Pushes defrost settings from the fpSpreadDefrostSection grid to the controller and holds
' single-register writers for other settings. DefrostParam reads each grid row and looks up the
' cached value for the same code in objCoreGaltatroDevice.lstGaltatroParameters. It calls a writer
' only when the two differ, and GetcmbIndex first turns list-style rows into positions in cb's
' items. The writers in the region each build an 11-byte request laid out like a Modbus
' write-multiple-registers frame for one register and hand it to PortCommunication.SendFrame. Most
' of them reset the shared WritableModule field to 0 on every exit.
Imports ECTSerialPortComm
Imports ErrorHandler.clsErrorHandler
Partial Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Walks column 2, rows 2 to 18, of the active sheet in a fixed order and writes only the
    ''' entries whose grid value differs from the cached value in lstGaltatroParameters. Each block
    ''' overwrites blnReturnValue, so afterwards it reflects only the Sd6 check. Any exception ends
    ''' the method with False and skips the remaining rows, while writes already sent stay on the
    ''' controller; a run without one returns True.
    ''' </summary>
    Public Function DefrostParam()


        'Read value from the Spread 

        Try
            Dim strHdd As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(2, 2).Text
            ' Cached Hd11, Hd12 and Edr are read before the comparison because WriteParameter_EdF
            ' takes them together with the new grid value. Single throws if no entry or more than
            ' one entry has the code, and that sends control to the Catch with False.
            Dim strHd11 As String = (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Hd11 Select param.ParameterValue).Single
            Dim strHd12 As String = (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Hd12 Select param.ParameterValue).Single
            Dim strEdr As String = (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Edr Select param.ParameterValue).Single

            ' The comparison is plain string equality against the cell text, so "5" and "5.0"
            ' count as different and cause a write.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Edf Select param.ParameterValue).Single = fpSpreadDefrostSection.ActiveSheet.Cells.Item(2, 2).Text Then
                blnReturnValue = False ' no paramer write is required 
            Else
                ' Only the grid value strHdd is new; the other three arguments are the cached
                ' values, sent unchanged alongside it.
                WriteParameter_EdF(strHd11, strHd12, strEdr, strHdd)
                blnReturnValue = True ' command is sented to the device 
            End If


            'Defrost Type"
            Dim stdHd1 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(3, 2).Text
            Dim stdHd2 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(4, 2).Text

            Dim stDdc As String = (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Ddc Select param.ParameterValue).Single
            Dim stHh2 As String = (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Hh2 Select param.ParameterValue).Single

            ' Rows 3 and 4 are checked as a pair, and one writer call carries both new values with
            ' the cached Ddc and Hh2. A change in either row therefore sends both.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Hd11 Select param.ParameterValue).Single = fpSpreadDefrostSection.ActiveSheet.Cells.Item(3, 2).Text And _
                (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Hd12 Select param.ParameterValue).Single = fpSpreadDefrostSection.ActiveSheet.Cells.Item(4, 2).Text Then
                blnReturnValue = False ' no paramer write is required
            Else
                writeParameter_Hd1_Hd2(stDdc, stHh2, stdHd1, stdHd2)
                blnReturnValue = True
            End If
            'Offline Defrost interval (Idf)
            Dim strId1 As String = Single.Parse(fpSpreadDefrostSection.ActiveSheet.Cells.Item(5, 2).Text)


            ' The cached Idp goes to WriteParameter_idF together with the new Idf value.
            Dim strIdp As String = (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Idp Select param.ParameterValue).Single
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Idf Select param.ParameterValue).Single = fpSpreadDefrostSection.ActiveSheet.Cells.Item(5, 2).Text Then

                blnReturnValue = False ' no paramer write is required
            Else
                WriteParameter_idF(strId1, strIdp)
                blnReturnValue = True
            End If

            'End Defrost by temperature (Ld1)
            Dim stdLd1 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(6, 2).Text
            ' The row holds display text, and GetcmbIndex turns it into a position in cb's items.
            ' Text that matches no item yields the item count, not an error.
            Dim intLd1Index As Integer = GetcmbIndex(stdLd1)

            'End Defrost by Time (tId)
            Dim stdLd2 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(7, 2).Text
            Dim intLd2Index As Integer = GetcmbIndex(stdLd2)

            ' A String is compared with an Integer here, so the cached text is converted and
            ' compared numerically. Cached "2" equals index 2, and cached text that is not numeric
            ' throws into the Catch.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Ld1 Select param.ParameterValue).Single = intLd1Index Then
                ' no paramer write is required
                blnReturnValue = False
            Else
                ' Both indexes go to each writer, Ld2 first. When both Ld1 and Ld2 changed, the
                ' pair is passed twice, once from each block.
                WriteParameter_Ld1(intLd2Index, intLd1Index)
                blnReturnValue = True
            End If
            ' Checked independently of the Ld1 block, so a change only in row 7 still reaches a
            ' writer.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Ld2 Select param.ParameterValue).Single = intLd2Index Then
                ' no paramer write is required
                blnReturnValue = False
            Else
                WriteParameter_Ld2(intLd2Index, intLd1Index)
                blnReturnValue = True
            End If

            'End Defrost2 by temperature (Ld3)


            Dim stLd3 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(8, 2).Text
            Dim intLd3Index As Integer = GetcmbIndex(stLd3)

            'End Defrost2 by Time (Ld4)

            Dim stLd4 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(9, 2).Text
            Dim intLd4Index As Integer = GetcmbIndex(stLd4)

            ' Same pattern as Ld1/Ld2 for rows 8 and 9, with the Ld4 index passed first to both
            ' writers.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Ld3 Select param.ParameterValue).Single = intLd3Index Then
                blnReturnValue = False
            Else
                WriteParameter_Ld3(intLd4Index, intLd3Index)
                blnReturnValue = True
            End If

            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Ld4 Select param.ParameterValue).Single = intLd4Index Then
                blnReturnValue = False
            Else
                WriteParameter_Ld4(intLd4Index, intLd3Index)
                blnReturnValue = True
            End If

            'End defrost3 by temperature  (Ld5)
            Dim stLd5 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(10, 2).Text
            Dim intLd5Index As Integer = GetcmbIndex(stLd5)

            'End Defrost3by Time (tId)

            Dim stLd6 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(11, 2).Text
            Dim intLd6Index As Integer = GetcmbIndex(stLd6)

            ' Same pattern for rows 10 and 11, with the Ld6 index passed first.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Ld5 Select param.ParameterValue).Single = intLd5Index Then
                blnReturnValue = False
            Else
                WriteParameter_Ld5(intLd6Index, intLd5Index)
                blnReturnValue = True
            End If

            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Ld6 Select param.ParameterValue).Single = intLd6Index Then
                blnReturnValue = False
            Else
                WriteParameter_Ld6(intLd6Index, intLd5Index)
                blnReturnValue = True
            End If


            'Defrost Wait 
            Dim stdMdF As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(12, 2).Text
            ' strdSd holds the cached dSd, sent along in the high byte of the same register, and
            ' stdMdF the grid value; both go to the writer.
            Dim strdSd As String = (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = "dSd" Select param.ParameterValue).Single
            ' Plain text comparison as for EdF; dSd is looked up by a literal code rather than a
            ' ParameterConstants member.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.MdF Select param.ParameterValue).Single = fpSpreadDefrostSection.ActiveSheet.Cells.Item(12, 2).Text Then
                blnReturnValue = False
            Else
                WriteParameter_MdF(strdSd, stdMdF)
                blnReturnValue = True
            End If

            'Defrost Second Evaporator
            Dim stdSd1 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(13, 2).Text
            Dim intSd1Index As Integer = GetcmbIndex(stdSd1)

            Dim stdSd2 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(14, 2).Text
            Dim intSd2Index As Integer = GetcmbIndex(stdSd2)

            ' Rows 13 to 18 repeat the paired index pattern: Sd1/Sd2, Sd3/Sd4 and Sd5/Sd6, with
            ' the even-numbered index passed first to both writers of each pair.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Sd1 Select param.ParameterValue).Single = intSd1Index Then
                blnReturnValue = False
            Else
                WriteParameter_Sd1(intSd2Index, intSd1Index)
                blnReturnValue = True
            End If

            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Sd2 Select param.ParameterValue).Single = intSd2Index Then
                blnReturnValue = False
            Else
                WriteParameter_Sd2(intSd2Index, intSd1Index)
                blnReturnValue = True
            End If

            'Defrost Second evaporator 2

            Dim stdSd3 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(15, 2).Text
            Dim intSd3Index As Integer = GetcmbIndex(stdSd3)

            Dim stdSd4 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(16, 2).Text
            Dim intSd4Index As Integer = GetcmbIndex(stdSd4)

            ' An unmatched text in row 15 or 16 gives the item count, which differs from any
            ' stored index and forces a write.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Sd3 Select param.ParameterValue).Single = intSd3Index Then
                blnReturnValue = False
            Else
                WriteParameter_Sd3(intSd4Index, intSd3Index)
                blnReturnValue = True
            End If

            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Sd4 Select param.ParameterValue).Single = intSd4Index Then
                blnReturnValue = False
            Else
                WriteParameter_Sd4(intSd4Index, intSd3Index)
                blnReturnValue = True
            End If

            'Defrost Second evaporator 3

            Dim stdSd5 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(17, 2).Text
            Dim intSd5Index As Integer = GetcmbIndex(stdSd5)

            Dim stdSd6 As String = fpSpreadDefrostSection.ActiveSheet.Cells.Item(18, 2).Text
            Dim intSd6Index As Integer = GetcmbIndex(stdSd6)

            ' Sd6 is the last check, so its outcome is what blnReturnValue holds when the method
            ' returns.
            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Sd5 Select param.ParameterValue).Single = intSd5Index Then
                blnReturnValue = False
            Else
                WriteParameter_Sd5(intSd6Index, intSd5Index)
                blnReturnValue = True
            End If

            If (From param In objCoreGaltatroDevice.lstGaltatroParameters Where param.ParameterCode = ParameterConstants.Sd6 Select param.ParameterValue).Single = intSd6Index Then
                blnReturnValue = False
            Else
                WriteParameter_Sd6(intSd6Index, intSd5Index)
                blnReturnValue = True
            End If
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Wraps WriteParameterRebootComand so any exception is logged and turned into False for the
    ''' caller.
    ''' </summary>
    Public Function RebootController() As Boolean
        Try
            Return WriteParameterRebootComand()
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the position of the first item of cb whose text contains strValue. The match is
    ''' case-sensitive and substring-based, so "On" also matches an item "On/Off" if that one comes
    ''' first.
    ''' </summary>
    Public Function GetcmbIndex(ByVal strValue As String) As Integer
        Try
            Dim intFirstIndex As Integer
            Dim intLastIndex As Integer

            Dim mystring() As String

            mystring = cb.Items


            intFirstIndex = 0
            ' For an empty item list this is -1, the loop body never runs, and 0 is returned.
            intLastIndex = (From str As String In mystring Select str).Count - 1


            ' The loop reuses intFirstIndex as its counter, so after Exit For it holds the match.
            ' If nothing matches it ends at count, e.g. items {"No","Yes"} with "X" returns 2,
            ' while "Yes" returns 1.
            For intFirstIndex = intFirstIndex To intLastIndex
                If mystring(intFirstIndex).Contains(strValue) Then
                    Exit For

                End If
            Next
            ' An empty strValue is contained in every string, so it always returns 0 when the list
            ' is not empty.
            Return intFirstIndex


        Catch ex As Exception
            ' Any failure, such as cb.Items not converting to String(), maps to index 0 without
            ' logging.
            Return 0
        End Try


    End Function

#Region " Main Parameter Write Function "

    Private Function WriteParameter_Cin(ByRef Cin_Value As String) As Boolean


        Try
            ' Indices 0 to 10 give 11 bytes; only 0 to 8 are filled here, so 9 and 10 stay zero as
            ' allocated.
            Dim Frame_Cin(10) As Byte
            ' The one-element array can pass the length-8 test below only if SendFrame hands back
            ' a different array.
            Dim Response_Cin(0) As Byte 'In AC100 Success response hex length doesnot contains Response byte
            Dim blnSelect As Boolean

            ' Byte 0 is 1 and byte 1 is 0x10, then register 0x70D3 high and low, a count of one
            ' register (0x0001) and a byte count of 2.
            Frame_Cin(0) = &H1
            Frame_Cin(1) = &H10
            Frame_Cin(2) = &H70
            Frame_Cin(3) = &HD3
            Frame_Cin(4) = &H0
            Frame_Cin(5) = &H1
            Frame_Cin(6) = &H2
            ' The value is split as a 16-bit word, high byte first. "300" gives 0x01 and 0x2C, and
            ' "-5" gives 0xFF and 0xFB, the two's-complement form. Text that is not numeric makes
            ' CLng throw.
            Frame_Cin(7) = ((CLng(Cin_Value) And &HFF00) >> 8)
            Frame_Cin(8) = (CLng(Cin_Value) And &HFF)

            blnSelect = PortCommunication.SendFrame(Frame_Cin, Response_Cin)
            ' And evaluates all three operands, so a Nothing response raises in .Length and lands
            ' in the Catch. Both that path and a wrong length make the function return False.
            If blnSelect And Not Response_Cin Is Nothing And Response_Cin.Length = 8 Then
                'If bytes are received

                Return True


            Else
                'If No response is received
                Return False
            End If

        Catch ex As Exception
            ' The Catch has no Return, so the function falls through and yields False. The Finally
            ' then clears WritableModule whatever the outcome.
            LogError(ex)
            Me.Cursor = Cursors.Default
        Finally
            WritableModule = 0
        End Try
    End Function

    Private Function WriteParameter_CoU(ByRef CoU_Value As String) As Boolean

        Try
            Dim Frame_CoU(10) As Byte
            Dim Response_CoU(0) As Byte ' In AC100 Success response bytes don contain response byte 
            Dim blnSelect As Boolean

            Frame_CoU(0) = &H1
            Frame_CoU(1) = &H10
            Frame_CoU(2) = &H70
            ' Same frame and value encoding as WriteParameter_Cin, aimed at the next register,
            ' 0x70D4.
            Frame_CoU(3) = &HD4
            Frame_CoU(4) = &H0
            Frame_CoU(5) = &H1
            Frame_CoU(6) = &H2
            Frame_CoU(7) = ((CLng(CoU_Value) And &HFF00) >> 8)
            Frame_CoU(8) = (CLng(CoU_Value) And &HFF)

            blnSelect = PortCommunication.SendFrame(Frame_CoU, Response_CoU)
            If blnSelect And Not Response_CoU Is Nothing And Response_CoU.Length = 8 Then

                Return True

            Else
                'If No response is received
                Return False
            End If

        Catch ex As Exception
            LogError(ex)
            Me.Cursor = Cursors.Default
        Finally
            WritableModule = 0
        End Try
    End Function

    Private Function WriteParameter_rEF(ByRef cPbValue As String, ByRef rEF_Value As String) As Boolean

        Try
            Dim Frame_rEF() As Byte
            Dim Response_rEF() As Byte
            Dim blnSelect As Boolean
            Dim bytRefValue As Byte = 0
            Dim bytProbeSelect As Byte = 0

            ' Refrigerant names map to codes 0 to 9. Any text not listed, including a different
            ' spelling or case, leaves the code at 0, the same as "R404A".
            If rEF_Value = "R404A" Then
                bytRefValue = 0
            ElseIf rEF_Value = "R507" Then
                bytRefValue = 1
            ElseIf rEF_Value = "R134A" Then
                bytRefValue = 2
            ElseIf rEF_Value = "R22" Then
                bytRefValue = 3
            ElseIf rEF_Value = "R407C" Then
                bytRefValue = 4
            ElseIf rEF_Value = "R407A" Then
                bytRefValue = 5
            ElseIf rEF_Value = "R407F" Then
                bytRefValue = 6
            ElseIf rEF_Value = "448" Then
                bytRefValue = 7
            ElseIf rEF_Value = "449" Then
                bytRefValue = 8
            ElseIf rEF_Value = "R410A" Then
                bytRefValue = 9
            End If


            ' The probe selection uses the same default: unknown text is sent as 0, the same as
            ' "NU".
            If cPbValue = "NU" Then
                bytProbeSelect = 0
            ElseIf cPbValue = "Suction Pressure Probe" Then
                bytProbeSelect = 1
            ElseIf cPbValue = "Case Temperature" Then
                bytProbeSelect = 2
            ElseIf cPbValue = "Suction Pressure Switch" Then
                bytProbeSelect = 3
            End If


            ReDim Frame_rEF(10)
            ReDim Response_rEF(0)

            Frame_rEF(0) = &H1
            Frame_rEF(1) = &H10
            Frame_rEF(2) = &H70
            Frame_rEF(3) = &H69
            Frame_rEF(4) = &H0
            Frame_rEF(5) = &H1
            Frame_rEF(6) = &H2
            ' Both selections share one register, with probe in the high byte and refrigerant in
            ' the low byte. For example, "Case Temperature" with "R134A" sends 0x02 then 0x02.
            Frame_rEF(7) = bytProbeSelect
            Frame_rEF(8) = bytRefValue

            blnSelect = PortCommunication.SendFrame(Frame_rEF, Response_rEF)
            If blnSelect And Not Response_rEF Is Nothing And Response_rEF.Length = 8 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' Unlike most writers here, this one has an empty Finally, so WritableModule is left
            ' as it was and the Cursor is not reset.
            LogError(ex)
        Finally
        End Try

    End Function

    Private Function WriteParameter_SEt(ByRef SEt_Value As String) As Boolean

        Try
            Dim Frame_SEt() As Byte
            Dim Response_SEt() As Byte
            Dim blnSelect As Boolean

            ReDim Frame_SEt(10)
            ReDim Response_SEt(0)
            Frame_SEt(0) = &H1
            Frame_SEt(1) = &H10
            ' Register 0x711B uses the same 16-bit encoding as Cin. This writer also has no
            ' Finally, so WritableModule is not reset.
            Frame_SEt(2) = &H71
            Frame_SEt(3) = &H1B
            Frame_SEt(4) = &H0
            Frame_SEt(5) = &H1
            Frame_SEt(6) = &H2
            Frame_SEt(7) = ((CLng(SEt_Value) And &HFF00) >> 8)
            Frame_SEt(8) = (CLng(SEt_Value) And &HFF)

            blnSelect = PortCommunication.SendFrame(Frame_SEt, Response_SEt)
            If blnSelect And Not Response_SEt Is Nothing And Response_SEt.Length = 8 Then

                Return True

            Else
                'If No response is received
                Return False
            End If

        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    Private Function WriteParameter_oCn(ByRef oCn_Value As String, ByRef diCValue As String) As Boolean

        Try
            Dim Frame_oCn(10) As Byte
            Dim Response_oCn(0) As Byte
            Dim blnSelect As Boolean

            Frame_oCn(0) = &H1
            Frame_oCn(1) = &H10
            Frame_oCn(2) = &H70
            Frame_oCn(3) = &HA3
            Frame_oCn(4) = &H0
            Frame_oCn(5) = &H1
            Frame_oCn(6) = &H2
            ' Each argument fills one byte, first argument high. CByte rounds fractions to the
            ' nearest even integer ("2.5" becomes 2) and throws for values outside 0 to 255, which
            ' returns False through the Catch.
            Frame_oCn(7) = CByte(oCn_Value)
            Frame_oCn(8) = CByte(diCValue)

            blnSelect = PortCommunication.SendFrame(Frame_oCn, Response_oCn)
            If blnSelect And Not Response_oCn Is Nothing And Response_oCn.Length = 8 Then

                Return True


            Else
                'if no response is received
                Return False
            End If

        Catch ex As Exception
            LogError(ex)
            Me.Cursor = Cursors.Default
        Finally
            WritableModule = 0
        End Try
    End Function

    Private Function WriteParameter_PEn(ByRef dUAValue As String, ByRef PEn_Value As String) As Boolean

        Try
            Dim Frame_PEn(10) As Byte
            Dim Response_PEn(0) As Byte
            Dim blnSelect As Boolean

            Frame_PEn(0) = &H1
            Frame_PEn(1) = &H10
            Frame_PEn(2) = &H70
            Frame_PEn(3) = &HA4
            Frame_PEn(4) = &H0
            Frame_PEn(5) = &H1
            Frame_PEn(6) = &H2
            ' Register 0x70A4 takes dUA in the high byte and PEn in the low byte, with the same
            ' CByte range rule.
            Frame_PEn(7) = CByte(dUAValue)
            Frame_PEn(8) = CByte(PEn_Value)

            blnSelect = PortCommunication.SendFrame(Frame_PEn, Response_PEn)
            If blnSelect And Not Response_PEn Is Nothing And Response_PEn.Length = 8 Then

                Return True


            Else
                'If No response is received
                Return False
            End If

        Catch ex As Exception
            LogError(ex)
            Me.Cursor = Cursors.Default
        Finally
            WritableModule = 0
        End Try
    End Function

    Private Function WriteParameter_Utn(ByRef Utn_Value As String, ByRef uotValue As String) As Boolean

        Try
            Dim Frame_Utn(10) As Byte
            Dim Response_Utn(0) As Byte
            Dim blnSelect As Boolean

            Frame_Utn(0) = &H1
            Frame_Utn(1) = &H10
            Frame_Utn(2) = &H70
            Frame_Utn(3) = &HA5
            Frame_Utn(4) = &H0
            Frame_Utn(5) = &H1
            Frame_Utn(6) = &H2
            ' Register 0x70A5 takes Utn in the high byte and uot in the low byte.
            Frame_Utn(7) = CByte(Utn_Value)
            Frame_Utn(8) = CByte(uotValue)

            blnSelect = PortCommunication.SendFrame(Frame_Utn, Response_Utn)
            If blnSelect And Not Response_Utn Is Nothing And Response_Utn.Length = 8 Then

                Return True


            Else
                'If No response is received
                Return False
            End If

        Catch ex As Exception
            LogError(ex)
            Me.Cursor = Cursors.Default
        Finally
            WritableModule = 0
        End Try
    End Function


    Private Function WriteParameter_dLn(ByRef dLiValue As String, ByRef dLn_Value As String) As Boolean

        Try
            Dim Frame_dLn(10) As Byte
            Dim Response_dLn(0) As Byte
            Dim blnSelect As Boolean

            Frame_dLn(0) = &H1
            Frame_dLn(1) = &H10
            Frame_dLn(2) = &H70
            Frame_dLn(3) = &H89
            Frame_dLn(4) = &H0
            Frame_dLn(5) = &H1
            Frame_dLn(6) = &H2
            ' Register 0x7089 takes dLi in the high byte and dLn in the low byte, so the argument
            ' order decides which setting lands where.
            Frame_dLn(7) = CByte(dLiValue)
            Frame_dLn(8) = CByte(dLn_Value)

            blnSelect = PortCommunication.SendFrame(Frame_dLn, Response_dLn)
            If blnSelect And Not Response_dLn Is Nothing And Response_dLn.Length = 8 Then

                Return True


            Else
                'if  no response is received
                Return False
            End If

        Catch ex As Exception
            LogError(ex)
            Me.Cursor = Cursors.Default
        Finally
            WritableModule = 0
        End Try
    End Function


    Private Function WriteParameter_HPn(ByRef HPn_Value As String, ByRef HPFValue As String) As Boolean

        Try
            Dim Frame_HPn(10) As Byte
            Dim Response_HPn(0) As Byte
            Dim blnSelect As Boolean

            Frame_HPn(0) = &H1
            Frame_HPn(1) = &H10
            Frame_HPn(2) = &H70
            Frame_HPn(3) = &H85
            Frame_HPn(4) = &H0
            Frame_HPn(5) = &H1
            Frame_HPn(6) = &H2
            ' Register 0x7085 takes HPn in the high byte and HPF in the low byte, with the same
            ' success rule of an 8-byte reply.
            Frame_HPn(7) = CByte(HPn_Value)
            Frame_HPn(8) = CByte(HPFValue)

            blnSelect = PortCommunication.SendFrame(Frame_HPn, Response_HPn)
            If blnSelect And Not Response_HPn Is Nothing And Response_HPn.Length = 8 Then

                Return True
            Else
                'If No response is received
                Return False
            End If

        Catch ex As Exception
            LogError(ex)
            Me.Cursor = Cursors.Default
        Finally
            WritableModule = 0
        End Try
    End Function


#End Region


End Class
