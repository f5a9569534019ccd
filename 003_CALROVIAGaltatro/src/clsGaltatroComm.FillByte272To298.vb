Imports ECTSerialPortComm
Imports ErrorHandler
Imports System.Windows.Forms

Partial Public Class clsGaltatroComm

#Region "PrivateMethods"

#Region "Filling_RAW_Values_Back_Into_IDRAC6_EMBEDDED_CTRL_Objects"



    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_272(HighByte As Byte, LowByte As Byte)

        Try
            ' Single below throws unless exactly one parameter has this code. This Count = 1 check
            ' stops that from happening. A code that is missing or listed twice leaves every
            ' parameter untouched, and nothing is logged.
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "AM2").Count = 1 Then
                Dim _value As Integer
                ' High byte is the more significant one. HighByte * 256 is done in Integer,
                ' because the literal widens the Byte, so it cannot overflow. The result is
                ' unsigned, from 0 to 65535. For example, bytes &H01,&H2C give 300 and bytes
                ' &HFF,&H9C give 65436.
                _value = CType((HighByte * 256 + LowByte), Integer)
                ' The raw word is stored before any conversion, so RawValue is kept even if the
                ' conversion after it throws.
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "AM2").RawValue = _value
                ' RawValue keeps the unsigned word. Only the copy passed to ConvertTemperature
                ' goes through TwosComplimentOfTheNumber_SizeTwoBytes first.
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                ' The code string appears three times in this method: in the check, on RawValue,
                ' and here. All three must change together, or the raw value and the converted
                ' reading end up on different parameters.
                Call ConvertTemperature("AM2", _readValue)
            End If

        Catch ex As Exception
            ' Errors are logged and swallowed. The caller gets no exception and cannot tell that
            ' this register was not filled.
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_273(HighByte As Byte, LowByte As Byte)

        ' EA1 follows the same steps as FillByte_272. Here the word is held in a Double, which
        ' represents every value from 0 to 65535 exactly, so RawValue and the conversion input are
        ' the same as with an Integer.
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "EA1").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "EA1").RawValue = _value
                ' The Double is passed to the two-byte helper unchanged. A word of 65436 is handed
                ' over as 65436, not as a value that is already signed.
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("EA1", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_274(HighByte As Byte, LowByte As Byte)

        ' EA2 uses the same flow as FillByte_273. A missing or duplicated EA2 code skips both the
        ' raw store and the conversion.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "EA2").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "EA2").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("EA2", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_275(HighByte As Byte, LowByte As Byte)

        ' EA3 uses the same flow as FillByte_273. All three occurrences of "EA3" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "EA3").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "EA3").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("EA3", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_276(HighByte As Byte, LowByte As Byte)

        ' EA4 uses the same flow as FillByte_273. All three occurrences of "EA4" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "EA4").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "EA4").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("EA4", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_277(HighByte As Byte, LowByte As Byte)

        ' dU0 is converted as a temperature like the others. Its code uses a lowercase d and a
        ' digit zero, and it must match exactly, character for character, in all three places.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "dU0").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "dU0").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("dU0", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_278(HighByte As Byte, LowByte As Byte)

        ' ULt uses the same flow as FillByte_273. The code is compared case-sensitively, so "ULt"
        ' and "ULT" are different parameters.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "ULt").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "ULt").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("ULt", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_279(HighByte As Byte, LowByte As Byte)

        ' Uth uses the same flow as FillByte_273. All three occurrences of "Uth" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "Uth").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "Uth").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("Uth", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_280(HighByte As Byte, LowByte As Byte)

        ' Eod uses the same flow as FillByte_273. All three occurrences of "Eod" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "Eod").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "Eod").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("Eod", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts EEV Flow Rate value into calculated EEV Flow Rate value on CALROVIA
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_281(HighByte As Byte, LowByte As Byte)

        ' bEd uses the same Count = 1 check as the other methods. Only RawValue is written, and
        ' ConvertTemperature is never called for this code.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "bEd").Count = 1 Then
                Dim _value As Integer
                ' bEd stores only the raw unsigned word. There is no sign conversion and
                ' ParameterValue is not set here, so this method does not refresh the displayed
                ' value.
                _value = CType((HighByte * 256 + LowByte), Integer)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "bEd").RawValue = _value
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_282(HighByte As Byte, LowByte As Byte)

        ' EcA uses the same flow as FillByte_273. All three occurrences of "EcA" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "EcA").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "EcA").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("EcA", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_283(HighByte As Byte, LowByte As Byte)

        ' SEt uses the same flow as FillByte_273. The mixed case must be kept exactly.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "SEt").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "SEt").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("SEt", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_284(HighByte As Byte, LowByte As Byte)

        ' Hy is a two-character code. The comparison is exact, so stray spaces or a third
        ' character would make the Count = 1 check fail silently.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "Hy").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "Hy").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("Hy", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_285(HighByte As Byte, LowByte As Byte)

        ' CLS uses the same flow as FillByte_273. All three occurrences of "CLS" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "CLS").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "CLS").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("CLS", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_286(HighByte As Byte, LowByte As Byte)

        ' CUS uses the same flow as FillByte_273. All three occurrences of "CUS" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "CUS").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "CUS").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("CUS", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_287(HighByte As Byte, LowByte As Byte)

        ' dtE uses the same flow as FillByte_273. All three occurrences of "dtE" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "dtE").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "dtE").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("dtE", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_288(HighByte As Byte, LowByte As Byte)

        ' FSt uses the same flow as FillByte_273. All three occurrences of "FSt" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "FSt").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "FSt").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("FSt", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_289(HighByte As Byte, LowByte As Byte)

        ' Fct uses the same flow as FillByte_273. All three occurrences of "Fct" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "Fct").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "Fct").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("Fct", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_290(HighByte As Byte, LowByte As Byte)

        ' ALU uses the same flow as FillByte_273. All three occurrences of "ALU" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "ALU").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "ALU").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("ALU", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_291(HighByte As Byte, LowByte As Byte)

        ' ALL uses the same flow as FillByte_273. All three occurrences of "ALL" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "ALL").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "ALL").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("ALL", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_292(HighByte As Byte, LowByte As Byte)

        ' AHY uses the same flow as FillByte_273. All three occurrences of "AHY" must match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "AHY").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "AHY").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("AHY", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub


    ''' <summary>
    ''' This method converts voltage value into calculated voltage value on CALROVIA
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_295(HighByte As Byte, LowByte As Byte)

        ' ESP is a voltage. The raw word is stored, and then the same number is shown with a "V"
        ' suffix and the unit "V". There is no scaling, so a raw value of 12 shows as "12 V".
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "ESP").Count = 1 Then
                Dim _value As Integer
                ' ESP gets no two's complement. The word is shown unsigned, so bytes &HFF,&HFF
                ' display as "65535 V" and never as a negative number.
                _value = CType((HighByte * 256 + LowByte), Integer)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "ESP").RawValue = _value
                ' ParameterValue holds text with the unit appended, not a bare number. For
                ' example, a raw value of 230 becomes "230 V". Anything that parses ParameterValue
                ' must allow for the suffix.
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "ESP").ParameterValue = _value & " V"
                ' Unit is written after ParameterValue. If ParameterValue throws, Unit is left as
                ' it was, but RawValue has already been updated.
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "ESP").Unit = "V"
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try


    End Sub

    ''' <summary>
    ''' This method converts voltage value into calculated voltage value on CALROVIA
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_296(HighByte As Byte, LowByte As Byte)

        ' ESt uses the same voltage handling as FillByte_295. All four occurrences of "ESt" must
        ' match, because this method looks the parameter up three times after the check.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "ESt").Count = 1 Then
                Dim _value As Integer
                _value = CType((HighByte * 256 + LowByte), Integer)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "ESt").RawValue = _value
                ' A raw value of 0 is shown as "0 V". It is not treated as empty.
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "ESt").ParameterValue = _value & " V"
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "ESt").Unit = "V"
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try


    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_297(HighByte As Byte, LowByte As Byte)

        ' LHS uses the same temperature flow as FillByte_273. All three occurrences of "LHS" must
        ' match.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "LHS").Count = 1 Then
                Dim _value As Double
                _value = CType((HighByte * 256 + LowByte), Double)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "LHS").RawValue = _value
                Dim _readValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(_value)
                Call ConvertTemperature("LHS", _readValue)
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This method converts temerature parameters value into calculated temerature parameters value on CALROVIA (for first level decimal values)
    ''' </summary>
    ''' <param name="LowByte"></param>
    ''' <remarks></remarks>
    Private Sub FillByte_298(HighByte As Byte, LowByte As Byte)

        ' AC2 uses the same Count = 1 check. Only RawValue is written, and ConvertTemperature is
        ' never called for this code.
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = "AC2").Count = 1 Then

                Dim _value As Integer
                ' AC2 stores only the raw unsigned word, like bEd. ParameterValue and Unit are
                ' left as they were.
                _value = CType((HighByte * 256 + LowByte), Integer)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters _
                .Single(Function(p) p.ParameterCode = "AC2").RawValue = _value
            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

#End Region


#End Region


#Region "PublicInterface"


#End Region



End Class
