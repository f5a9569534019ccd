' Decodes two-byte values received from the device into entries of
' objCoreGaltatroDevice.lstGaltatroParameters, matched by ParameterCode. Each FillByte_ method
' takes one high byte and one low byte and assigns each to a different parameter, setting
' RawValue, a display ParameterValue and a Unit, but only when exactly one entry with that code
' exists. For P8, PA, Pb, Pc and Pd the byte methods store only RawValue. FillByte_147 then calls
' AddParameterValuesForBytes_145_146_147, which reads those five raw values back and builds their
' display values, so the display reflects bytes 145 and 146 only if they were filled before byte
' 147. Exceptions are logged through LogError and not rethrown, so a failed decode leaves earlier
' assignments in place.
Imports CALROVIA
Imports ErrorHandler.clsErrorHandler
Partial Public Class clsGaltatroComm

#Region "Decode values on the screen according to their Hex address"
    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <param name="HighByte"></param>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_140(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' The high byte feeds PD and the low byte feeds S1. Both are copied unchanged into
        ' RawValue and ParameterValue, so a high byte of 30 shows as 30 with unit sec.
        Try
            'Expected Pass duration
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "PD").Count = 1 Then
                ' The Count = 1 check above guarantees that Single finds exactly one match. With
                ' zero or duplicate PD entries Single would throw, so such a list is skipped
                ' instead and PD keeps its previous values.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "PD").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "PD").ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "PD").Unit = "sec"
            End If
            'Stop hour
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "S1").Count = 1 Then
                ' S1 is decoded the same way from the low byte, whether or not PD was found.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "S1").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "S1").ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "S1").Unit = "hr"
            End If
        Catch ex As Exception
            ' Any failure is logged and swallowed, so the caller carries on. Assignments made
            ' before the failure remain in the list.
            Call LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <param name="HighByte"></param>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_141(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' P0 gets the high byte with an empty unit. P1 always gets the low byte as RawValue, but
        ' its display value is range-checked.
        Try

            'Temperature control probe
            'Define thermistor NTC / PTC (decimals 88.0 / 140.0)
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P0").Count = 1 Then
                ' The raw byte is shown as is; no conversion between the probe types named above
                ' is applied here.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P0").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P0").ParameterValue = HighByte
                ' An empty Unit is written, replacing any unit the entry had before.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P0").Unit = ""
            End If
            'Probe calibration (decimals 99.9 / 9.9)
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P1").Count = 1 Then
                ' RawValue is updated before the range check, so it always holds the received byte
                ' even when the display value is not updated.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P1").RawValue = LowByte
                'Temperature offset between 0% and 100%
                If (LowByte >= 0 And LowByte <= 100) Then
                    ' A Byte runs from 0 to 255. A low byte of 150 fails the 0 to 100 test and
                    ' leaves ParameterValue and Unit as the previous decode set them, while a low
                    ' byte of 40 displays as 40 with unit %.
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P1").ParameterValue = LowByte
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P1").Unit = "%"
                End If
            End If
        Catch ex As Exception
            ' Logged and swallowed like the other byte decoders; P0 may already be updated when P1
            ' fails.
            Call LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <param name="HighByte"></param>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_142(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' P2 comes from the high byte and P3 from the low byte, each shown unchanged with unit %.
        Try
            'Temp dead band zone
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P2").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P2").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P2").ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P2").Unit = "%"
            End If
            'High temp alarm
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P3").Count = 1 Then
                ' P3 is checked independently of P2, so one may be updated while the other is
                ' absent from the list.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P3").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P3").ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P3").Unit = "%"
            End If
        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <param name="HighByte"></param>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_143(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' P4 takes the high byte and P5 the low byte, both displayed as percentages.
        Try
            'Low temp alarm
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P4").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P4").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P4").ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P4").Unit = "%"
            End If

            ' Unlike P1, no bound is applied here, so any byte from 0 to 255 is displayed as
            ' received.
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P5").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P5").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P5").ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P5").Unit = "%"
            End If
        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <param name="HighByte"></param>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_144(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' P6 is filled from the high byte and P7 from the low byte.
        Try
            'High temp threshold
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P6").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P6").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P6").ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P6").Unit = "%"
            End If
            'Low temp threshold
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P7").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P7").RawValue = LowByte
                ' Here the percent sign is appended to the number itself, so a low byte of 25
                ' assigns the text "25%" as ParameterValue while Unit also holds "%".
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P7").ParameterValue = LowByte & "%"
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P7").Unit = "%"
            End If
        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <param name="HighByte"></param>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_145(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Only RawValue is stored for P8 here; its display value and unit are set later by
        ' AddParameterValuesForBytes_145_146_147 when byte 147 is decoded. P9, by contrast, is
        ' fully decoded at once from the low byte.
        Try
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P8").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P8").RawValue = HighByte
            End If
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P9").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P9").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P9").ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P9").Unit = "%"
            End If
        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <param name="HighByte"></param>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_146(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' PA and Pb receive only raw values. Like P8, they have no updated display value until
        ' FillByte_147 runs.
        Try
            'COmpnsated add heat alarm differential
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "PA").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "PA").RawValue = HighByte
            End If
            ' Pb is checked separately from PA, so either can be stored without the other.
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "Pb").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pb").RawValue = LowByte
            End If
        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <param name="HighByte"></param>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_147(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Pc and Pd receive raw values, completing the five raw inputs (P8, PA, Pb, Pc, Pd) that
        ' the helper called below needs.
        Try
            'Neagtive differential
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "Pc").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pc").RawValue = HighByte
            End If
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "Pd").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pd").RawValue = LowByte
            End If

            ' Called last, so Pc and Pd already hold this call's bytes, while P8, PA and Pb hold
            ' whatever FillByte_145 and FillByte_146 last stored. Because the call sits inside
            ' this Try, an exception in the helper is logged here.
            Call AddParameterValuesForBytes_145_146_147()

        Catch ex As Exception
            Call LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddParameterValuesForBytes_145_146_147()
        ' All five codes must be present exactly once. If any one is missing or duplicated, none
        ' of the five display values is updated, even those whose raw values were just set.
        If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "P8").Count = 1 And _
            (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "PA").Count = 1 And _
            (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "Pb").Count = 1 And _
            (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "Pc").Count = 1 And _
            (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "Pd").Count = 1 Then

            ' The values are read back from RawValue rather than passed in; this is how bytes
            ' decoded by three separate calls are combined here.
            Dim byte8 As Byte = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P8").RawValue
            Dim byte10 As Byte = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "PA").RawValue
            Dim byte11 As Byte = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pb").RawValue
            Dim byte12 As Byte = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pc").RawValue
            Dim byte13 As Byte = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pd").RawValue

            ' Each display value is the number followed by a percent sign; for example, a raw 12
            ' becomes the text "12%".
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P8").ParameterValue = byte8 & "%"
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "PA").ParameterValue = byte10 & "%"
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pb").ParameterValue = byte11 & "%"
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pc").ParameterValue = byte12 & "%"
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pd").ParameterValue = byte13 & "%"

            ' Unit is also set to %, matching the other percentage parameters filled in this file.
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "P8").Unit = "%"
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "PA").Unit = "%"
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pb").Unit = "%"
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pc").Unit = "%"
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "Pd").Unit = "%"
        End If
    End Sub

    ''' <summary>
    ''' Method to add values to the corresponding parameters and 
    ''' assigned their units accordingly
    ''' </summary>
    ''' <param name="HighByte"></param>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_148(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' b0 takes the high byte and b1 the low byte, both copied unchanged into RawValue and
        ' ParameterValue.
        Try
            'Defrost cycle
            'It establishes the interval (in hours) between the starting of     
            'two defrosting cycles. The time base is defined with the H8 parameter
            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "b0").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "b0").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "b0").ParameterValue = HighByte
                ' The unit is fixed text, and the value itself is not scaled, so a high byte of 8
                ' displays as 8.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "b0").Unit = "min"
            End If
            'Defrost duration

            If (From cpm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where cpm.ParameterCode = "b1").Count = 1 Then
                ' b1 is decoded independently of b0, so a missing b0 entry does not prevent this.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "b1").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "b1").ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(cpm) cpm.ParameterCode = "b1").Unit = "%"
            End If
        Catch ex As Exception
            ' Logged and swallowed; b0 may already be updated when b1 fails.
            Call LogError(ex)
        End Try
    End Sub
#End Region

End Class
