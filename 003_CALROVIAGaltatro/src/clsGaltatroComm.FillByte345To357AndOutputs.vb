' Decodes two-byte register values from the device into entries of
' objCoreGaltatroDevice.lstGaltatroParameters, with one FillByte_ handler per register number.
' Each handler combines HighByte and LowByte into one integer, looks up its parameter by
' ParameterNo and writes RawValue, then a display form. The display form is a signed temperature
' passed to ConvertTemperature, a whole-and-sixths "x.y" string, tenths with unit "A", a percent
' status, or ON/OFF flags taken from single bits. GetAlarmForReg1 turns two flag bytes into
' newline-separated alarm text. Exceptions are logged through clsErrorHandler.LogError and not
' rethrown, so the caller never learns that an update stopped partway.
Imports ErrorHandler

Partial Public Class clsGaltatroComm

    ''' <summary>
    ''' The Where(...).Count = 1 guard lets the Single lookups below run only when exactly one
    ''' parameter is named "dU2". A missing or duplicated entry is skipped silently instead of
    ''' throwing. Example: HighByte 1 and LowByte 44 give 1 * 256 + 44 = 300.
    ''' </summary>
    Private Sub FillByte_345(ByVal HighByte As Byte, ByVal LowByte As Byte) 'dU2 for dP120
        Try
            Dim Temp As Double
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dU2").Count = 1 Then
                ' Byte times an Integer literal is evaluated as Integer, so the largest input, 255
                ' * 256 + 255 = 65535, cannot overflow. RawValue keeps this unsigned form.
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dU2").RawValue = i2
                ' Only the value returned by TwosComplimentOfTheNumber_SizeTwoBytes, not the
                ' unsigned i2, is handed to ConvertTemperature. This method never writes
                ' ParameterValue itself.
                Temp = TwosComplimentOfTheNumber_SizeTwoBytes(i2)
                ' ConvertTemperature receives the parameter name as a string, so the name here
                ' must match the one checked by the guard above.
                ConvertTemperature("dU2", Temp)
            End If
        Catch ex As Exception
            ' The exception is logged and swallowed, so RawValue may already be updated even when
            ' the conversion step failed.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same decoding path as FillByte_345, applied to "dU3".
    ''' </summary>
    Private Sub FillByte_346(ByVal HighByte As Byte, ByVal LowByte As Byte) 'dU3 for dP120
        Try
            Dim Temp As Double
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dU3").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dU3").RawValue = i2
                Temp = TwosComplimentOfTheNumber_SizeTwoBytes(i2)
                ConvertTemperature("dU3", Temp)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same decoding path as FillByte_345, applied to "dU4".
    ''' </summary>
    Private Sub FillByte_347(ByVal HighByte As Byte, ByVal LowByte As Byte) 'dU4 for dP120
        Try
            Dim Temp As Double
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dU4").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dU4").RawValue = i2
                Temp = TwosComplimentOfTheNumber_SizeTwoBytes(i2)
                ConvertTemperature("dU4", Temp)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same decoding path as FillByte_345, applied to "dU5".
    ''' </summary>
    Private Sub FillByte_348(ByVal HighByte As Byte, ByVal LowByte As Byte) 'dU5 for dP120
        Try
            Dim Temp As Double
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dU5").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dU5").RawValue = i2
                Temp = TwosComplimentOfTheNumber_SizeTwoBytes(i2)
                ConvertTemperature("dU5", Temp)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same decoding path as FillByte_345, applied to "dU6".
    ''' </summary>
    Private Sub FillByte_349(ByVal HighByte As Byte, ByVal LowByte As Byte) 'dU6 for dP120
        Try
            Dim Temp As Double
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dU6").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dU6").RawValue = i2
                Temp = TwosComplimentOfTheNumber_SizeTwoBytes(i2)
                ConvertTemperature("dU6", Temp)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same decoding path as FillByte_345, applied to "dU7".
    ''' </summary>
    Private Sub FillByte_350(ByVal HighByte As Byte, ByVal LowByte As Byte) 'dU7 for dP120
        Try
            Dim Temp As Double
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dU7").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dU7").RawValue = i2
                Temp = TwosComplimentOfTheNumber_SizeTwoBytes(i2)
                ConvertTemperature("dU7", Temp)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same decoding path as FillByte_345, applied to "dU8".
    ''' </summary>
    Private Sub FillByte_351(ByVal HighByte As Byte, ByVal LowByte As Byte) 'dU8 for dP120
        Try
            Dim Temp As Double
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dU8").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dU8").RawValue = i2
                Temp = TwosComplimentOfTheNumber_SizeTwoBytes(i2)
                ConvertTemperature("dU8", Temp)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the temperature handlers, this value is treated as unsigned. No two's-complement step
    ''' is applied before formatting.
    ''' </summary>
    Private Sub FillByte_352(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dP23").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP23").RawValue = i2
                ' Integer division gives the whole part and Mod gives the remainder, which is
                ' always 0 to 5. Example: i2 = 20 gives 20 \ 6 = 3 and 20 Mod 6 = 2, so the result
                ' is "3.2", meaning three and two sixths, not 3.2 in decimal. Mod binds tighter
                ' than &, so no parentheses are needed.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP23").ParameterValue = Convert.ToInt32(i2 \ 6) & "." & i2 Mod 6
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same whole-and-sixths formatting as FillByte_352, applied to "dP24".
    ''' </summary>
    Private Sub FillByte_353(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dP24").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP24").RawValue = i2
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP24").ParameterValue = Convert.ToInt32(i2 \ 6) & "." & i2 Mod 6
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same whole-and-sixths formatting as FillByte_352, applied to "dP28".
    ''' </summary>
    Private Sub FillByte_354(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dP28").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP28").RawValue = i2
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP28").ParameterValue = Convert.ToInt32(i2 \ 6) & "." & i2 Mod 6
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decoded like the dU handlers: RawValue is stored unsigned, then the two's-complement result
    ''' goes to ConvertTemperature under "dP68".
    ''' </summary>
    Private Sub FillByte_355(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim Temp As Double
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dP68").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP68").RawValue = i2
                Temp = TwosComplimentOfTheNumber_SizeTwoBytes(i2)
                ConvertTemperature("dP68", Temp)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The value is read as unsigned tenths.
    ''' </summary>
    Private Sub FillByte_356(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dP96").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP96").RawValue = i2
                ' The / operator yields a Double, so the fraction is kept. Example: i2 = 125 gives
                ' 12.5, shown with unit "A".
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP96").ParameterValue = i2 / 10
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP96").Unit = "A"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same tenths-of-an-ampere decoding as FillByte_356, applied to "dP97".
    ''' </summary>
    Private Sub FillByte_357(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(r) r.ParameterNo = "dP97").Count = 1 Then
                Dim i2 As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP97").RawValue = i2
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP97").ParameterValue = i2 / 10
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "dP97").Unit = "A"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' HighByte is ignored. Only five bits of LowByte set flags, and this handler has no Count
    ''' guard.
    ''' </summary>
    Private Sub FillByte_2048(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' Convert.ToString with base 2 drops leading zeros, so padding to 8 characters fixes
            ' the positions. str(7) is then the least significant bit and str(0) the most
            ' significant. Example: LowByte 5 becomes "00000101".
            Dim str As String = Convert.ToString(LowByte, 2).PadLeft(8, "0")  '' convert to string '' pad with zeros 
            ' With "00000101", str(7) is "1", so d3 becomes ON. Then str(6) is "0", so d2 becomes
            ' OFF, and str(5) is "1", so d1 becomes ON.
            If str(7) = "0" Then : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d3").StatusValue = "OFF"
            Else : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d3").StatusValue = "ON" : End If
            If str(6) = "0" Then : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d2").StatusValue = "OFF"
            Else : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d2").StatusValue = "ON" : End If
            If str(5) = "0" Then : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d1").StatusValue = "OFF"
            Else : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d1").StatusValue = "ON" : End If
            ' Bit 3 maps to d6 and bit 4 maps to d5, so the parameter order does not follow bit
            ' order. The top three bits, str(0) to str(2), are not read.
            If str(4) = "0" Then : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d6").StatusValue = "OFF"
            Else : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d6").StatusValue = "ON" : End If
            If str(3) = "0" Then : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d5").StatusValue = "OFF"
            Else : objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "d5").StatusValue = "ON" : End If
        Catch ex As Exception
            ' Single throws if any of d1 to d6 is absent or duplicated. Flags already assigned
            ' before that point keep their new values.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub FillByte_2304(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    Private Sub FillByte_2305(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' Only LowByte is used, written as a whole-number percent. Example: 75 becomes "75%".
            ' There is no guard, so a missing "abS" entry throws and is logged.
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "abS").StatusValue = LowByte & "%"
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub FillByte_2306(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub FillByte_2307(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' Same percent formatting as FillByte_2305, applied to "cPF".
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "cPF").StatusValue = LowByte & "%"
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub FillByte_2308(ByVal HighByte As Byte, ByVal LowByte As Byte) 'Not implemented
        Try

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub FillByte_2309(ByVal HighByte As Byte, ByVal LowByte As Byte) 'PFS
        Try
            Dim iPFS As Integer = 0
            ' BytesToInt receives both bytes. Its result goes straight into the two's-complement
            ' conversion rather than being stored as a RawValue.
            iPFS = BytesToInt(HighByte, LowByte)
            Dim TempPFS As Double = TwosComplimentOfTheNumber_SizeTwoBytes(iPFS)
            ' The division runs before the & concatenation, giving one decimal place. Example: a
            ' converted value of -25 becomes "-2.5%".
            objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(r) r.ParameterNo = "pFS").StatusValue = TempPFS / 10 & "%"

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each set bit appends one message followed by vbNewLine. Messages from the high byte come
    ''' first, from bit 0 upward, then messages from the low byte. Example: HigherByte 3 yields the
    ''' two current sensor errors, and LowerByte 128 yields "Battery Error".
    ''' </summary>
    Private Function GetAlarmForReg1(ByVal HigherByte As Byte, ByVal LowerByte As Byte) As String
        ' Starting empty means a call with no bits set returns "". A non-empty result always ends
        ' with a newline.
        Dim AlarmStr As String = ""
        'High byte
        Try
            ' Padding to 8 characters makes str(7) the least significant bit, matching the index
            ' scheme used in FillByte_2048.
            Dim str As String = Convert.ToString(HigherByte, 2).PadLeft(8, "0") '' convert to string '' pad with zeros 
            If str(7) = "1" Then AlarmStr += "Current Sensor 1 Error" & vbNewLine
            If str(6) = "1" Then AlarmStr += "Current Sensor 2 Error" & vbNewLine
            If str(5) = "1" Then AlarmStr += "Voltage Sensor 1 Error" & vbNewLine
            If str(4) = "1" Then AlarmStr += "Voltage Sensor 2 Error" & vbNewLine
            If str(3) = "1" Then AlarmStr += "Voltage Sensor 3 Error" & vbNewLine
            If str(2) = "1" Then AlarmStr += "Three Phase Error" & vbNewLine
            If str(1) = "1" Then AlarmStr += "Phase Sequence Error" & vbNewLine
            If str(0) = "1" Then AlarmStr += "Phase Imbalance" & vbNewLine

            ' The low byte is expanded separately with the same padding, so strL(0), its top bit,
            ' holds the battery flag.
            Dim strL As String = Convert.ToString(LowerByte, 2).PadLeft(8, "0") '' convert to string '' pad with zeros 
            If strL(7) = "1" Then AlarmStr += "P1 Error" & vbNewLine
            If strL(6) = "1" Then AlarmStr += "P2 Error" & vbNewLine
            If strL(5) = "1" Then AlarmStr += "P3 Error" & vbNewLine
            If strL(4) = "1" Then AlarmStr += "P4 Error" & vbNewLine
            If strL(3) = "1" Then AlarmStr += "P5 Error" & vbNewLine
            If strL(2) = "1" Then AlarmStr += "P6 Error" & vbNewLine
            If strL(1) = "1" Then AlarmStr += "P7 Error" & vbNewLine
            If strL(0) = "1" Then AlarmStr += "Battery Error" & vbNewLine
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        ' The Return sits after the Try block, so if an exception is caught, the text gathered up
        ' to that point is still returned.
        Return AlarmStr
    End Function
End Class
