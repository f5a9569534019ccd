' Decodes a raw device response array into text fields and stores the firmware-version text on one
' entry of lstCoreR1011Device. The single conversion function takes characters from odd element
' positions and groups them into four consecutive ranges. It writes the last range into both the
' R1011_Status and R1011_Device structures of the entry chosen by iIndex. The caller must pass an
' array already filled from the device, with at least 98 elements, and an index that exists in
' lstCoreR1011Device. Any failure is logged through clsErrorHandler and reported as False.
Imports System.IO.Ports
Imports ErrorHandler
Partial Public Class clsR1011_StandardModbus

#Region "Private Function"

#Region "3. Conversion"
    ''' <summary>
    ''' Device Structure_ConfigInformation_01
    ''' </summary>
    Public Function DeviceToStructure_ConfigInformation_R1011_1(ByVal iIndex As Byte, ByVal _Outdata As System.Array) As Boolean
        Try
            If (iIndex < 0) Then
                Return False
            End If

            ' The highest element read is _Outdata(97), so 98 elements are the minimum; a shorter
            ' array returns False before any indexing rather than throwing.
            If (_Outdata.Length < 98) Then
                Return False
            End If

            ' Each string collects the odd-position elements of one range: RetStr1 from 1 to 53
            ' (27 elements), RetStr2 from 57 to 67 (6), RetStr3 from 69 to 83 (8) and RetStr4 from
            ' 85 to 97 (7). Element 55 belongs to none of them.
            Dim RetStr1, RetStr2, RetStr3, RetStr4 As String

            RetStr1 = ""
            RetStr2 = ""
            RetStr3 = ""
            RetStr4 = ""

            ' Each read takes the second element of a two-element pair and converts it with Chr to
            ' one character. A zero element is skipped, not treated as a terminator. For example,
            ' if _Outdata(3) is 0 and _Outdata(5) is nonzero, the character from 5 directly
            ' follows the one from 1.
            If (_Outdata(1) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(1))
            End If

            If (_Outdata(3) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(3))
            End If

            If (_Outdata(5) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(5))
            End If

            If (_Outdata(7) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(7))
            End If

            If (_Outdata(9) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(9))
            End If

            If (_Outdata(11) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(11))
            End If

            If (_Outdata(13) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(13))
            End If

            If (_Outdata(15) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(15))
            End If

            If (_Outdata(17) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(17))
            End If

            If (_Outdata(19) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(19))
            End If

            If (_Outdata(21) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(21))
            End If

            If (_Outdata(23) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(23))
            End If

            If (_Outdata(25) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(25))
            End If

            If (_Outdata(27) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(27))
            End If

            If (_Outdata(29) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(29))
            End If

            If (_Outdata(31) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(31))
            End If

            If (_Outdata(33) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(33))
            End If

            If (_Outdata(35) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(35))
            End If

            If (_Outdata(37) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(37))
            End If

            If (_Outdata(39) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(39))
            End If

            If (_Outdata(41) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(41))
            End If

            If (_Outdata(43) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(43))
            End If

            If (_Outdata(45) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(45))
            End If

            If (_Outdata(47) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(47))
            End If

            If (_Outdata(49) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(49))
            End If

            If (_Outdata(51) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(51))
            End If

            If (_Outdata(53) <> 0) Then
                RetStr1 = RetStr1 & Chr(_Outdata(53))
            End If

            If (_Outdata(57) <> 0) Then
                RetStr2 = RetStr2 & Chr(_Outdata(57))
            End If

            If (_Outdata(59) <> 0) Then
                RetStr2 = RetStr2 & Chr(_Outdata(59))
            End If

            If (_Outdata(61) <> 0) Then
                RetStr2 = RetStr2 & Chr(_Outdata(61))
            End If

            If (_Outdata(63) <> 0) Then
                RetStr2 = RetStr2 & Chr(_Outdata(63))
            End If

            If (_Outdata(65) <> 0) Then
                RetStr2 = RetStr2 & Chr(_Outdata(65))
            End If

            If (_Outdata(67) <> 0) Then
                RetStr2 = RetStr2 & Chr(_Outdata(67))
            End If

            If (_Outdata(69) <> 0) Then
                RetStr3 = RetStr3 & Chr(_Outdata(69))
            End If

            If (_Outdata(71) <> 0) Then
                RetStr3 = RetStr3 & Chr(_Outdata(71))
            End If

            If (_Outdata(73) <> 0) Then
                RetStr3 = RetStr3 & Chr(_Outdata(73))
            End If

            If (_Outdata(75) <> 0) Then
                RetStr3 = RetStr3 & Chr(_Outdata(75))
            End If

            If (_Outdata(77) <> 0) Then
                RetStr3 = RetStr3 & Chr(_Outdata(77))
            End If

            If (_Outdata(79) <> 0) Then
                RetStr3 = RetStr3 & Chr(_Outdata(79))
            End If

            If (_Outdata(81) <> 0) Then
                RetStr3 = RetStr3 & Chr(_Outdata(81))
            End If

            If (_Outdata(83) <> 0) Then
                RetStr3 = RetStr3 & Chr(_Outdata(83))
            End If

            ' RetStr4 is the only string copied into the device structures below, so elements 85
            ' to 97 supply at most seven firmware-version characters.
            If (_Outdata(85) <> 0) Then
                RetStr4 = RetStr4 & Chr(_Outdata(85))
            End If

            If (_Outdata(87) <> 0) Then
                RetStr4 = RetStr4 & Chr(_Outdata(87))
            End If

            If (_Outdata(89) <> 0) Then
                RetStr4 = RetStr4 & Chr(_Outdata(89))
            End If

            If (_Outdata(91) <> 0) Then
                RetStr4 = RetStr4 & Chr(_Outdata(91))
            End If

            If (_Outdata(93) <> 0) Then
                RetStr4 = RetStr4 & Chr(_Outdata(93))
            End If

            If (_Outdata(95) <> 0) Then
                RetStr4 = RetStr4 & Chr(_Outdata(95))
            End If

            If (_Outdata(97) <> 0) Then
                RetStr4 = RetStr4 & Chr(_Outdata(97))
            End If

            'Firmware version
            With lstCoreR1011Device(iIndex).R1011_Status
                ' The status copy and the device copy of the entry both receive the same string.
                ' If iIndex is outside lstCoreR1011Device, this access throws and the Catch
                ' returns False.
                .FirmwareVersion = RetStr4
            End With
            lstCoreR1011Device(iIndex).R1011_Device.FirmwareVersion = RetStr4

            ' True is returned only after both assignments have completed.
            DeviceToStructure_ConfigInformation_R1011_1 = True
        Catch ex As Exception
            ' Any exception, including an index past the end of the array or the list, is logged
            ' and turned into a False result instead of reaching the caller.
            clsErrorHandler.LogError(ex)
            DeviceToStructure_ConfigInformation_R1011_1 = False
        End Try
    End Function

#End Region

#End Region

#Region "Public Function"


#End Region

End Class
