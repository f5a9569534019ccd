Imports System.IO.Ports
Imports ECTSerialPortComm
Imports ErrorHandler
Imports System.Data.SqlClient
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType


Partial Public Class clsGaltatroComm

#Region "Public Methods"

#Region "Flash Memory Variables"

#Region "Reading PC From Flash Memory"
    ''' <summary>
    ''' Decodes LowByte as four 2-bit fields: bits 0-1 go to ID 195, 2-3 to 196, 4-5 to 197 and 6-7
    ''' to 198. HighByte is not read. Example: LowByte &amp;H36 (0011 0110) gives 2 (KPA), 1 ("in"),
    ''' 3 and 0 ("nu").
    ''' </summary>
    Private Sub FillByte_103(HighByte As Byte, LowByte As Byte)
        ' objBitArray is a one-element array that wraps a single BitArray, so each bit is read as
        ' objBitArray(0)(n). The outer index is always 0 and adds no data.
        Dim objBitArray As BitArray()
        ' lowBinary is shared by all four fields. Each block assigns it before reading it, so no
        ' code carries over from one field to the next.
        Dim lowBinary As Byte
        Try
            ' New Byte(0) sets an upper bound of 0, which gives a one-element array. The BitArray
            ' is therefore exactly 8 bits long, so indexes 0 to 7 are all valid and nothing beyond
            ' them exists.
            Dim InputBytes As Byte() = New Byte(0) {}
            InputBytes(0) = LowByte
            ' A BitArray built from one byte holds 8 flags with index 0 as the least significant
            ' bit, so index n carries weight 2^n.
            objBitArray = {New BitArray(InputBytes)}
            ' Single throws when the ID is absent or repeated, so this Count = 1 check skips that
            ' field instead of ending the whole decode in the Catch.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 195).Count = 1) Then
                ' Convert.ToByte turns each bit flag into 0 or 1, so the sum stays in 0..3.
                lowBinary = Convert.ToByte(objBitArray(0)(0)) + _
                        2 * Convert.ToByte(objBitArray(0)(1))

                ' RawValue is stored before the Select, so a code with no Case (3 here) keeps the
                ' new raw code while ParameterValue and Unit_Pressure keep whatever they held
                ' before.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 195).RawValue = lowBinary
                ' Example: LowByte &H01 has bit 0 set and bit 1 clear, giving 1. That sets
                ' ParameterValue to "PSI" and Unit_Pressure to PSI. Unit_Pressure is class state,
                ' and this method only changes it for codes 0 to 2.
                Select Case lowBinary
                    Case 0  '0
                        ' Each Single call searches the list again. It finds the same item the
                        ' Count check found, because the list is not changed between the check and
                        ' these calls.
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 195).ParameterValue = "bar"
                        Unit_Pressure = UnitOfPressure.bar
                    Case 1  '1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 195).ParameterValue = "PSI"
                        Unit_Pressure = UnitOfPressure.PSI
                    Case 2  '2
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 195).ParameterValue = "KPA"
                        Unit_Pressure = UnitOfPressure.KPA
                End Select

            End If

            ' Bits 2 and 3 give ID 196. LowByte &H0C sets both, giving code 3, which has no Case,
            ' so only RawValue changes.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 196).Count = 1) Then
                lowBinary = Convert.ToByte(objBitArray(0)(2)) + _
                        2 * Convert.ToByte(objBitArray(0)(3))

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 196).RawValue = lowBinary
                ' Example: LowByte &H08 sets only bit 3, giving 2 * 1 = 2, so ID 196 becomes
                ' "Pulse".
                Select Case lowBinary
                    Case 0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 196).ParameterValue = "EL"
                    Case 1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 196).ParameterValue = "in"
                    Case 2
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 196).ParameterValue = "Pulse"
                End Select

            End If

            ' Bits 4 and 5 give ID 197. For example, LowByte &H10 sets only bit 4, giving 1 and
            ' "Alarm".
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 197).Count = 1) Then
                lowBinary = Convert.ToByte(objBitArray(0)(4)) + _
                        2 * Convert.ToByte(objBitArray(0)(5))

                ' Code 3 has no Case, so RawValue changes but the text stays as it was.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 197).RawValue = lowBinary
                Select Case lowBinary
                    Case 0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 197).ParameterValue = "Warning"
                    Case 1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 197).ParameterValue = "Alarm"
                    Case 2
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 197).ParameterValue = "Lockout"
                End Select

            End If

            ' ID 198 maps all four possible codes 0 to 3. Whenever it is present, its
            ' ParameterValue is therefore overwritten, unlike IDs 195 to 197.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 198).Count = 1) Then
                lowBinary = Convert.ToByte(objBitArray(0)(6)) + _
                        2 * Convert.ToByte(objBitArray(0)(7))

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 198).RawValue = lowBinary
                ' Example: LowByte &HC0 sets bits 6 and 7, giving 1 + 2 = 3 and "RTC". LowByte
                ' &H80 sets only bit 7, giving 2 and "Intelligent".
                Select Case lowBinary
                    Case 0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 198).ParameterValue = "nu"
                    Case 1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 198).ParameterValue = "in"
                    Case 2
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 198).ParameterValue = "Intelligent"
                    Case 3
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 198).ParameterValue = "RTC"
                End Select

            End If

        Catch ex As Exception
            ' An exception stops the remaining fields, and fields already written keep their new
            ' values.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try


    End Sub

    Private Sub FillByte_104(HighByte As Byte, LowByte As Byte)
        Try

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The low nibble of HighByte goes to ID 128 and the low nibble of LowByte to ID 129. Both
    ''' upper nibbles are not read.
    ''' </summary>
    Private Sub FillByte_105(HighByte As Byte, LowByte As Byte)
        Dim objBitArray As BitArray()
        Dim lowBinary As Byte
        Try
            ' HighByte is loaded first. ID 128 must be decoded before the array is rebuilt from
            ' LowByte further down.
            Dim InputBytes As Byte() = New Byte(0) {}
            InputBytes(0) = HighByte
            objBitArray = {New BitArray(InputBytes)}
            ' If ID 128 is missing, only this block is skipped, and ID 129 is still decoded from
            ' LowByte.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 128).Count = 1) Then
                ' Four bits give 0..15, and for ID 128 codes 4-15 set only RawValue.
                lowBinary = Convert.ToByte(objBitArray(0)(0)) + _
                        2 * Convert.ToByte(objBitArray(0)(1)) + _
                        4 * Convert.ToByte(objBitArray(0)(2)) + _
                        8 * Convert.ToByte(objBitArray(0)(3))

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 128).RawValue = lowBinary
                ' Example: HighByte &H13 has low nibble 3, so ID 128 becomes "Suction Pressure
                ' Switch". The upper nibble 1 plays no part.
                Select Case lowBinary
                    Case 0  '0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 128).ParameterValue = "NU"
                    Case 1  '1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 128).ParameterValue = "Suction Pressure Probe"
                    Case 2  '2
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 128).ParameterValue = "Case Temperature"
                    Case 3  '3
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 128).ParameterValue = "Suction Pressure Switch"
                End Select

            End If

            ' From here objBitArray holds LowByte, so any block moved past this point reads the
            ' other byte.
            InputBytes = New Byte(0) {}
            InputBytes(0) = LowByte
            objBitArray = {New BitArray(InputBytes)}
            ' ID 129 is checked on its own, so its decode runs whether or not ID 128 was found.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 129).Count = 1) Then
                ' Example: LowByte &H07 gives 7 and "448". LowByte &HF9 gives 9 and "R410A",
                ' because its upper nibble F is not read.
                lowBinary = Convert.ToByte(objBitArray(0)(0)) + _
                        2 * Convert.ToByte(objBitArray(0)(1)) + _
                        4 * Convert.ToByte(objBitArray(0)(2)) + _
                        8 * Convert.ToByte(objBitArray(0)(3))

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).RawValue = lowBinary
                ' Codes 10-15 have no text and leave the previous ParameterValue in place.
                Select Case lowBinary
                    Case 0  '0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "R404A"
                    Case 1  '1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "R507"
                    Case 2  '2
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "R134A"
                    Case 3  '3
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "R22"
                    Case 4  '4
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "R407C"
                    Case 5  '5
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "R407A"
                    Case 6  '6
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "R407F"
                    Case 7  '7
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "448"
                    Case 8  '8
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "449"
                    Case 9  '9
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 129).ParameterValue = "R410A"
                End Select

            End If
        Catch ex As Exception
            ' The exception is only logged. The caller gets no sign of whether ID 128, ID 129 or
            ' neither was updated.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The low nibble of HighByte gives ID 153 and its high nibble gives ID 155. The low nibble of
    ''' LowByte gives ID 154, which is stored only as a raw code.
    ''' </summary>
    Private Sub FillByte_106(HighByte As Byte, LowByte As Byte)
        Dim objBitArray As BitArray()
        Dim lowBinary As Byte
        ' highBinary holds the upper nibble of HighByte for ID 155, while lowBinary holds the
        ' nibbles read from bits 0 to 3.
        Dim highBinary As Byte
        Try
            Dim InputBytes As Byte() = New Byte(0) {}
            InputBytes(0) = HighByte
            ' Both ID 153 and ID 155 read this HighByte array, so both blocks must stay before the
            ' rebuild from LowByte.
            objBitArray = {New BitArray(InputBytes)}
            ' Only codes 0 and 1 have text for ID 153. Codes 2 to 15 update RawValue and leave the
            ' earlier text in place.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 153).Count = 1) Then
                ' Each term is 0 or its weight, so the sum is at most 1 + 2 + 4 + 8 = 15 and
                ' always fits in a Byte.
                lowBinary = Convert.ToByte(objBitArray(0)(0)) + _
                        2 * Convert.ToByte(objBitArray(0)(1)) + _
                        4 * Convert.ToByte(objBitArray(0)(2)) + _
                        8 * Convert.ToByte(objBitArray(0)(3))

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 153).RawValue = lowBinary
                Select Case lowBinary
                    Case 0  '0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 153).ParameterValue = "NO"
                    Case 1  '1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 153).ParameterValue = "YES"
                End Select

            End If

            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 155).Count = 1) Then
                ' Bits 4-7 are weighted from 1, not 16, so the upper nibble is read as its own
                ' 0..15 value. Example: HighByte &H21 gives 1 ("YES") for ID 153 and 2 ("Modulated
                ' Fan") for ID 155.
                highBinary = Convert.ToByte(objBitArray(0)(4)) + _
                        2 * Convert.ToByte(objBitArray(0)(5)) + _
                        4 * Convert.ToByte(objBitArray(0)(6)) + _
                        8 * Convert.ToByte(objBitArray(0)(7))

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 155).RawValue = highBinary
                ' Codes 3 to 15 for ID 155 have no Case, so RawValue can differ from the text
                ' shown for it.
                Select Case highBinary
                    Case 0  '0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 155).ParameterValue = "Not Used"
                    Case 1  '1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 155).ParameterValue = "Fan Cycling"
                    Case 2  '2
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 155).ParameterValue = "Modulated Fan"
                End Select

            End If

            ' A new one-byte array is built from LowByte. Only bits 0 to 3 of it are read in this
            ' method, so its upper nibble has no effect.
            InputBytes = New Byte(0) {}
            InputBytes(0) = LowByte
            objBitArray = {New BitArray(InputBytes)}
            ' Example: LowByte &H3A has low nibble A, so ID 154 gets raw code 10 and the upper
            ' nibble 3 is ignored.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 154).Count = 1) Then
                lowBinary = Convert.ToByte(objBitArray(0)(0)) + _
                        2 * Convert.ToByte(objBitArray(0)(1)) + _
                        4 * Convert.ToByte(objBitArray(0)(2)) + _
                        8 * Convert.ToByte(objBitArray(0)(3))

                ' ID 154 has no text mapping, so its ParameterValue is not touched.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 154).RawValue = lowBinary
            End If

        Catch ex As Exception
            ' The log call swallows the exception, so IDs written before the failing line keep
            ' their new values and later ones are left as they were.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The nibbles of HighByte give IDs 156 (low) and 157 (high). The nibbles of LowByte give IDs
    ''' 158 (low, raw code only) and 159 (high).
    ''' </summary>
    Private Sub FillByte_107(HighByte As Byte, LowByte As Byte)
        Dim objBitArray As BitArray()
        Dim lowBinary As Byte
        Dim highBinary As Byte
        Try
            Dim InputBytes As Byte() = New Byte(0) {}
            InputBytes(0) = HighByte
            ' As in FillByte_106, both nibbles of HighByte are read from this one array before it
            ' is replaced.
            objBitArray = {New BitArray(InputBytes)}
            ' Example: HighByte &H31 gives ID 156 code 1, "Liquid Line Solenoid", and ID 157 code
            ' 3, "RT".
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 156).Count = 1) Then
                lowBinary = Convert.ToByte(objBitArray(0)(0)) + _
                        2 * Convert.ToByte(objBitArray(0)(1)) + _
                        4 * Convert.ToByte(objBitArray(0)(2)) + _
                        8 * Convert.ToByte(objBitArray(0)(3))

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 156).RawValue = lowBinary
                ' Only codes 0 and 1 have text for ID 156. Codes 2 to 15 change only RawValue.
                Select Case lowBinary
                    Case 0  '0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 156).ParameterValue = "Compressor"
                    Case 1  '1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 156).ParameterValue = "Liquid Line Solenoid"
                End Select

            End If

            ' The upper nibble is weighted from 1, so bits 4 to 7 give a 0 to 15 code for ID 157,
            ' just as bits 0 to 3 do for ID 156.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 157).Count = 1) Then
                lowBinary = Convert.ToByte(objBitArray(0)(4)) + _
                        2 * Convert.ToByte(objBitArray(0)(5)) + _
                        4 * Convert.ToByte(objBitArray(0)(6)) + _
                        8 * Convert.ToByte(objBitArray(0)(7))

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 157).RawValue = lowBinary
                ' Codes 4 to 15 for ID 157 have no Case and keep the previous text.
                Select Case lowBinary
                    Case 0  '0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 157).ParameterValue = "DEF"
                    Case 1  '1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 157).ParameterValue = "SET"
                    Case 2  '2
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 157).ParameterValue = "IT"
                    Case 3  '3
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 157).ParameterValue = "RT"
                End Select

            End If

            ' objBitArray is rebuilt from LowByte, and IDs 158 and 159 below both read it.
            InputBytes = New Byte(0) {}
            ' Replacing the array here means ID 158 and ID 159 read LowByte and not HighByte.
            ' Moving either block above this point would change which byte it decodes.
            InputBytes(0) = LowByte
            objBitArray = {New BitArray(InputBytes)}
            ' Example: LowByte &H25 gives ID 158 raw code 5 and ID 159 code 2, "cP".
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 158).Count = 1) Then
                lowBinary = Convert.ToByte(objBitArray(0)(0)) + _
                        2 * Convert.ToByte(objBitArray(0)(1)) + _
                        4 * Convert.ToByte(objBitArray(0)(2)) + _
                        8 * Convert.ToByte(objBitArray(0)(3))

                ' ID 158 has no text mapping, so only RawValue is updated.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 158).RawValue = lowBinary
            End If


            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(X) X.ID = 159).Count = 1) Then
                ' highBinary is assigned fresh here. The value it held for any earlier call does
                ' not matter, because the sum replaces it.
                highBinary = Convert.ToByte(objBitArray(0)(4)) + _
                        2 * Convert.ToByte(objBitArray(0)(5)) + _
                        4 * Convert.ToByte(objBitArray(0)(6)) + _
                        8 * Convert.ToByte(objBitArray(0)(7))

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 159).RawValue = highBinary
                ' Codes 4 to 15 for ID 159 set only RawValue and leave the earlier text in place.
                Select Case highBinary
                    Case 0  '0
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 159).ParameterValue = "no"
                    Case 1  '1
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 159).ParameterValue = "Fn"
                    Case 2  '2
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 159).ParameterValue = "cP"
                    Case 3  '3
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ID = 159).ParameterValue = "Fc"
                End Select

            End If

        Catch ex As Exception
            ' As in the other decoders, a failure stops the remaining IDs. Those already written
            ' are not rolled back, and the error reaches only the log.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

#End Region

#End Region

#End Region

End Class
