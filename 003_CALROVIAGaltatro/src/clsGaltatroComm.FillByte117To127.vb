' Decodes pairs of bytes into entries of objCoreGaltatroDevice.lstGaltatroParameters, with one
' FillByte method per pair and each byte feeding the entry with its own Command key. Every method
' finds its entries by Command and writes only when exactly one entry has that key. It sets
' RawValue to the byte and ParameterValue to display text, and for some keys it also sets a Unit.
' The text is the plain number, a label from a fixed table, or the result of RelayOutput or
' ProbeConfiguration, often followed by a channel tag such as (AO1) or (DO2). The list is the only
' shared state and is changed in place. Any exception goes to clsErrorHandler.LogError and is not
' rethrown, so the caller never sees a failure.
Imports ErrorHandler

Partial Public Class clsGaltatroComm

#Region "Global Declaration"

    ''' <summary>
    ''' Stores the high byte as a plain minute count under "hY" and the low byte, labelled by
    ''' ProbeConfiguration and tagged (AI7), under "hY,". The two keys are handled independently,
    ''' but if the first block throws, the second is skipped.
    ''' </summary>
    Private Sub FillByte_117(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "hY," - Probe Configuration
        Try
            ' The Count = 1 check guards the Single calls below, since Single throws when no entry
            ' or more than one entry has the key. A missing or duplicated "hY" therefore leaves
            ' the list untouched instead of reaching the Catch. Each Single call scans the list
            ' again, and all three land on the same entry.
            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hY").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hY").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hY").ParameterValue = HighByte.ToString()
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hY").Unit = "min"

            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hY,").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hY,").RawValue = LowByte
                ' The text is the helper's result followed by " (AI7)", so the channel tag is
                ' stored even if the helper returns an empty string.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hY,").ParameterValue = ProbeConfiguration(LowByte) & " (AI7)"
            End If


        Catch ex As Exception
            ' The error is logged and swallowed, so a throw in the first block leaves the second
            ' key with its earlier values for this pair.
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Both bytes are plain numbers: the high byte in seconds under "hZ", the low byte in minutes
    ''' under "hZ,". The stored text is just the decimal form, so 45 becomes "45".
    ''' </summary>
    Private Sub FillByte_118(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "hZ," - PLP
        Try

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hZ").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hZ").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hZ").ParameterValue = HighByte.ToString()
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hZ").Unit = "sec"
            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hZ,").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hZ,").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hZ,").ParameterValue = LowByte.ToString()
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hZ,").Unit = "min"
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Both bytes are relay settings decoded the same way by RelayOutput. The high byte belongs to
    ''' DO2 and the low byte to DO1, so the tag order is the reverse of the byte order.
    ''' </summary>
    Private Sub FillByte_119(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "hR," - Relay
        Try

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hR").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hR").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hR").ParameterValue = RelayOutput(HighByte) & " (DO2)"

            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hR,").Count = 1 Then


                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hR,").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hR,").ParameterValue = RelayOutput(LowByte) & " (DO1)"
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Uses the same relay decoding as FillByte_119, here for DO4 (high byte, key "ho") and DO3
    ''' (low byte, key "horY"). Unlike most pairs in this file, the low-byte key is not the high key
    ''' with a comma appended.
    ''' </summary>
    Private Sub FillByte_120(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "ho" - Relay
        Try

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "ho").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "ho").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "ho").ParameterValue = RelayOutput(HighByte) & " (DO4)"
            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "horY").Count = 1 Then


                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "horY").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "horY").ParameterValue = RelayOutput(LowByte) & " (DO3)"
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' The high byte selects the AO1 output mode from a five-entry table. The low byte is a relay
    ''' setting for DO5, stored under "hyQ".
    ''' </summary>
    Private Sub FillByte_121(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "hp," - AO1


        Try
            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hp,").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hp,").RawValue = HighByte
                ' Text starts empty, so codes outside 0 to 4 still produce a value: a high byte of
                ' 7 stores " (AO1)" with no mode name, while RawValue still records 7.
                Dim Text As String = ""

                If HighByte = 0 Then
                    Text = "Not Used"
                ElseIf HighByte = 1 Then
                    Text = "Digital Solenoid"
                ElseIf HighByte = 2 Then
                    Text = "Wave From Chopper for Fan Speed"
                ElseIf HighByte = 3 Then
                    Text = "PWM Fan Speed"
                ElseIf HighByte = 4 Then
                    Text = "0-10V"
                End If
                ' The tag follows the mode name, so code 4 is stored as "0-10V (AO1)".
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hp,").ParameterValue = Text & " (AO1)"

            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hyQ").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hyQ").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hyQ").ParameterValue = RelayOutput(LowByte) & " (DO5)"

            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' The high byte picks the AO3 valve type from codes 0 to 3. The low byte picks the AO2 mode
    ''' from codes 0 to 2, which are the first three entries of the AO1 table in FillByte_121.
    ''' </summary>
    Private Sub FillByte_122(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "hS," - AO2, AO3
        Try
            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hS,").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hS,").RawValue = HighByte
                ' As with AO1, an unlisted code such as 4 leaves highText empty, and the stored
                ' value becomes just " (AO3)".
                Dim highText As String = ""

                If HighByte = 0 Then
                    highText = "Not Used"
                ElseIf HighByte = 1 Then
                    highText = "Liquid Injection EXV"
                ElseIf HighByte = 2 Then
                    highText = "EVI EXV"
                ElseIf HighByte = 3 Then
                    highText = "System EXV"
                End If

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hS,").ParameterValue = highText & " (AO3)"

            End If


            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "ht").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "ht").RawValue = LowByte
                ' Codes 3 and 4, which AO1 accepts, fall outside this table, so here they store "
                ' (AO2)" alone.
                Dim Text As String = ""

                If LowByte = 0 Then
                    Text = "Not Used"
                ElseIf LowByte = 1 Then
                    Text = "Digital Solenoid"
                ElseIf LowByte = 2 Then
                    Text = "Wave From Chopper for Fan Speed"
                End If

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "ht").ParameterValue = Text & " (AO2)"

            End If


        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' The high byte is a number with one reserved code, and the low byte selects one of nine
    ''' display labels.
    ''' </summary>
    Private Sub FillByte_123(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "yN" - Wind Generator Settings
        Try

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "yN").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "yN").RawValue = HighByte
                ' Bytes 0 to 100 are shown as their decimal value and 101 as "mEd". For 102 to 255
                ' neither branch runs, so RawValue is updated but ParameterValue keeps whatever
                ' text it held before.
                If HighByte >= 0 And HighByte <= 100 Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "yN").ParameterValue = CStr(HighByte)
                ElseIf HighByte = 101 Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "yN").ParameterValue = "mEd"
                End If
            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "yO").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "yO").RawValue = LowByte
                ' Codes 0 to 8 map in order to the labels below: 0 gives "P1", 6 gives "P7" and 8
                ' gives "Aou". Any higher code stores an empty string, overwriting the previous
                ' text, which differs from the high byte above.
                Dim Text As String = ""

                If LowByte = 0 Then
                    Text = "P1"
                ElseIf LowByte = 1 Then
                    Text = "P2"
                ElseIf LowByte = 2 Then
                    Text = "P3"
                ElseIf LowByte = 3 Then
                    Text = "P4"
                ElseIf LowByte = 4 Then
                    Text = "P5"
                ElseIf LowByte = 5 Then
                    Text = "P6"
                ElseIf LowByte = 6 Then
                    Text = "P7"
                ElseIf LowByte = 7 Then
                    Text = "PEr"
                ElseIf LowByte = 8 Then
                    Text = "Aou"
                End If
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "yO").ParameterValue = Text
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Both bytes are second counts stored as plain decimal text under "hv" and "hv,", so a byte of
    ''' 0 is stored as "0" with unit sec.
    ''' </summary>
    Private Sub FillByte_124(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "hv," - Delay AO1
        Try
            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hv").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hv").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hv").ParameterValue = CStr(HighByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hv").Unit = "sec"
            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hv,").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hv,").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hv,").ParameterValue = CStr(LowByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hv,").Unit = "sec"

            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' The high byte is a percentage and the low byte a time in seconds. Both are copied to text
    ''' unchanged with no range check, so a high byte of 250 shows as "250" with unit "%".
    ''' </summary>
    Private Sub FillByte_125(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "hu," - Minimum Speed
        Try

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hu").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hu").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hu").ParameterValue = CStr(HighByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hu").Unit = "%"
            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hu,").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hu,").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hu,").ParameterValue = CStr(LowByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hu,").Unit = "sec"

            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Stores the two bytes as plain numbers under "hvR" and "hvR,". No Unit is assigned, so each
    ''' entry keeps whatever unit it already had.
    ''' </summary>
    Private Sub FillByte_126(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' "hvR" Probe P1 Calibration, "hvR,"---> Probe-Ad1 measure
        Try

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hvR").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hvR").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hvR").ParameterValue = CStr(HighByte)
            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hvR,").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hvR,").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hvR,").ParameterValue = CStr(LowByte)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same pattern as FillByte_126 for the keys "hxg" and "hxg,": the raw byte and its
    ''' decimal text, with Unit left untouched.
    ''' </summary>
    Private Sub FillByte_127(ByVal HighByte As Byte, ByVal LowByte As Byte)
        '"hxg" Probe P6 Calibration, "hxg,"---> Probe-Ad6 measure
        Try
            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hxg").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hxg").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hxg").ParameterValue = CStr(HighByte)

            End If

            If (From p In objCoreGaltatroDevice.lstGaltatroParameters Where p.Command = "hxg,").Count = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hxg,").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Command = "hxg,").ParameterValue = CStr(LowByte)

            End If

        Catch ex As Exception
            ' Only the first failing statement is logged, and the statements after it in this
            ' method do not run.
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

#End Region

End Class
