' Decodes a device's configuration reply, held in an array of byte values, into four text fields
' (model number, serial number, module part number and module serial number) and stores them on
' the R1011_Config of one entry in lstCoreR1011Device. Each field is built from a fixed run of
' odd-indexed bytes, with zero bytes skipped. All four strings are built before any of them is
' assigned. An exception, such as an index outside lstCoreR1011Device, is logged through
' clsErrorHandler and becomes a False result.
Imports System.IO.Ports
Imports ECTSerialPortComm
Imports DevExpress.XtraEditors

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class clsR1011_StandardModbus
    ''' <summary>
    ''' Returns True once the four strings are stored. Returns False when the array has fewer than
    ''' 137 elements or when any step throws. An exception raised while reading bytes leaves the
    ''' entry untouched, because nothing is written until the With block.
    ''' </summary>
    Public Function DeviceToStructure_ConfigInformation_R1011_2(ByVal iIndex As Byte, _Outdata As Array) As Boolean
        Try
            If iIndex < 0 Then
                Return False
            End If

            If _Outdata.Length < 1 + 136 Then
                Return False
            End If

            Dim R1011Config_ModelNumber As String
            Dim R1011Config_SerialNumber As String
            Dim R1011Config_ModulePartNumber As String
            Dim R1011Config_ModuleSerialNumber As String


            ' Each string starts empty, so a field whose bytes are all zero is stored as an empty
            ' string rather than Nothing.
            R1011Config_ModelNumber = ""
            R1011Config_SerialNumber = ""
            R1011Config_ModulePartNumber = ""
            R1011Config_ModuleSerialNumber = ""

            ' Model number comes from odd indices 1 through 35, so it is at most 18 characters.
            ' Only the odd byte of each pair is read; even-indexed bytes are ignored. A zero byte
            ' is skipped rather than ending the string, so bytes 'A', 0, 'B' at indices 1, 3 and 5
            ' give "AB".
            If _Outdata(1) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(1))
            If _Outdata(3) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(3))
            If _Outdata(5) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(5))
            If _Outdata(7) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(7))
            If _Outdata(9) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(9))
            If _Outdata(11) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(11))
            If _Outdata(13) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(13))
            If _Outdata(15) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(15))
            If _Outdata(17) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(17))
            If _Outdata(19) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(19))
            If _Outdata(21) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(21))
            If _Outdata(23) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(23))
            If _Outdata(25) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(25))
            If _Outdata(27) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(27))
            If _Outdata(29) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(29))
            If _Outdata(31) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(31))
            If _Outdata(33) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(33))
            If _Outdata(35) <> 0 Then R1011Config_ModelNumber &= Chr(_Outdata(35))

            ' Serial number comes from odd indices 37 through 57, at most 11 characters. Indices
            ' 59 to 87 are not read by this method.
            If _Outdata(37) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(37))
            If _Outdata(39) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(39))
            If _Outdata(41) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(41))
            If _Outdata(43) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(43))
            If _Outdata(45) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(45))
            If _Outdata(47) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(47))
            If _Outdata(49) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(49))
            If _Outdata(51) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(51))
            If _Outdata(53) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(53))
            If _Outdata(55) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(55))
            If _Outdata(57) <> 0 Then R1011Config_SerialNumber &= Chr(_Outdata(57))

            ' Module part number comes from odd indices 89 through 111, at most 12 characters.
            If _Outdata(89) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(89))
            If _Outdata(91) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(91))
            If _Outdata(93) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(93))
            If _Outdata(95) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(95))
            If _Outdata(97) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(97))
            If _Outdata(99) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(99))
            If _Outdata(101) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(101))
            If _Outdata(103) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(103))
            If _Outdata(105) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(105))
            If _Outdata(107) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(107))
            If _Outdata(109) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(109))
            If _Outdata(111) <> 0 Then R1011Config_ModulePartNumber &= Chr(_Outdata(111))

            ' Module serial number comes from odd indices 113 through 137, at most 13 characters.
            ' Index 137 is the highest index the method reads.
            If _Outdata(113) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(113))
            If _Outdata(115) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(115))
            If _Outdata(117) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(117))
            If _Outdata(119) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(119))
            If _Outdata(121) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(121))
            If _Outdata(123) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(123))
            If _Outdata(125) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(125))
            If _Outdata(127) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(127))
            If _Outdata(129) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(129))
            If _Outdata(131) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(131))
            If _Outdata(133) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(133))
            If _Outdata(135) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(135))
            If _Outdata(137) <> 0 Then R1011Config_ModuleSerialNumber &= Chr(_Outdata(137))

            ' Item throws when iIndex is not a valid position in lstCoreR1011Device. The Catch
            ' below then logs the exception and returns False.
            With lstCoreR1011Device.Item(iIndex).R1011_Config
                .ModelNumber = R1011Config_ModelNumber
                .SerialNumber = R1011Config_SerialNumber
                .ModulePartNumber = R1011Config_ModulePartNumber
                .ModuleSerialNumber = R1011Config_ModuleSerialNumber
            End With


            Return True
        Catch ex As Exception
            ' Errors reach the caller only through the False result; the exception is logged here
            ' and not rethrown.
            ErrorHandler.clsErrorHandler.LogError(ex)
            Return False
        End Try
    End Function


End Class
