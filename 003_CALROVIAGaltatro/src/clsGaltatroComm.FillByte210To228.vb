' Decodes parameter values read from a Galtatro device. Each FillByte_ handler takes one high/low
' byte pair and combines it into a 16-bit unsigned number. It writes that number to the entry in
' objCoreGaltatroDevice.lstGaltatroParameters whose ParameterCode matches. Apart from the three
' step and duration handlers, the number then goes through TwosComplimentOfTheNumber_SizeTwoBytes
' and on to ConvertTemperature, ConvertPressure or ConvertPressure_CinCoU. Some codes always use
' the same converter; others pick one from the RawValue already stored on the P6F entry, or from
' their own text, so the dispatch reflects whatever P6F holds at the moment the handler runs.
' Every handler skips its code when the code is absent or duplicated, and logs any exception
' instead of rethrowing it.
Imports System.IO.Ports
Imports DevExpress.XtraEditors
Imports FarPoint.Win.Spread
Imports ECTSerialPortComm
Imports System.Timers

Partial Public Class clsGaltatroComm

#Region "FillByte Definition"

    ''' <summary>
    ''' Handles FTF, whose result depends on the Fd entry. If Fd exists exactly once and its
    ''' ParameterValue contains "Not Used", FTF's RawValue is forced to 0 and no conversion runs.
    ''' Otherwise the byte pair is decoded and handed to ConvertTemperature. The outer Count test
    ''' keeps the Single calls from throwing when FTF is missing or listed twice.
    ''' </summary>
    Private Sub FillByte_210(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' 'FTF'; name="Input Filter After Defrost"; values="Not Used, 0,1111°C/°F"; level="Pr2"; default="0"; var_min="0"; var_max="1111"; step="0"; UOM="navigator=bigstring;noLabel;noUnit";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "FTF").Count() = 1 Then
                ' AndAlso skips the Single on Fd when the Count test is false, so a missing or
                ' duplicated Fd leads to the conversion branch below.
                If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "Fd").Count() = 1 AndAlso objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "Fd").ParameterValue.Contains("Not Used") Then
                    ' The incoming bytes are ignored in this branch, so the stored raw value is 0
                    ' whatever the device sent.
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "FTF").RawValue = 0
                Else
                    ' Because 256 is an Integer literal, the product is computed as Integer and
                    ' cannot overflow a Byte. The result spans 0 to 65535: HighByte 1 with LowByte
                    ' 44 gives 1*256+44 = 300, and 255 with 255 gives 65535.
                    Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "FTF").RawValue = DecConvertedValue
                    ' The combined value is never negative, so any negative reading has to come
                    ' from this helper. Its Double result, not RawValue, is what gets converted.
                    Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                    ConvertTemperature("P7F", TemperatureValue)
                End If
            End If
        Catch ex As Exception
            ' Exceptions are logged and swallowed. A failure after RawValue has been assigned
            ' therefore leaves the new raw value in place with no conversion applied.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes Cin and picks its converter from P6F's stored RawValue. A value of 1 routes to
    ''' ConvertTemperature and 0 routes to ConvertPressure_CinCoU. Any other value leaves only
    ''' RawValue set. Cin and CoU are the only codes in this range that use the _CinCoU pressure
    ''' variant rather than ConvertPressure.
    ''' </summary>
    Private Sub FillByte_211(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' 'Cin'; name="Intercept of Pressure Transducer 1"; values="-199,+800°C/°F,-1990,+800PSI,-199,+800Bar,-138,+5515kPa"; level="Pr2"; default="-167"; var_min="-167"; var_max="2314"; step="0"; UOM="navigator=bigstring;noLabel;noUnit";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "Cin").Count() = 1 Then
                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                ' RawValue is written before P6F is looked up. If P6F is missing or duplicated,
                ' the Single call below throws and the catch logs it, leaving Cin with the new raw
                ' value but unconverted.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "Cin").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                'bit setting
                Dim ValueViaDigits As Short = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue
                If ValueViaDigits = 1 Then
                    ConvertTemperature("Cin", TemperatureValue)
                ElseIf ValueViaDigits = 0 Then
                    ConvertPressure_CinCoU("Cin", TemperatureValue)
                End If

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same decoding and P6F dispatch as FillByte_211, here to CoU. The byte pair is
    ''' combined before the existence check, but that only fills a local, so a missing CoU still
    ''' leaves the list untouched.
    ''' </summary>
    Private Sub FillByte_212(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' 'CoU'; name="Intercept of Pressure Transducer 2"; values="-199,+800°C/°F,-1990,+800PSI,-199,+800Bar,-138,+5515kPa"; level="Pr2"; default="-10"; var_min="-167"; var_max="2314"; step="0"; UOM="navigator=bigstring;noLabel;noUnit";
            Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "CoU").Count() = 1 Then

                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "CoU").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                'bit setting
                Dim ValueViaDigits As Short = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue
                ' P6F values other than 0 or 1 fall through both branches, so nothing is converted
                ' and only RawValue changes.
                If ValueViaDigits = 1 Then
                    ConvertTemperature("CoU", TemperatureValue)
                ElseIf ValueViaDigits = 0 Then
                    ConvertPressure_CinCoU("CoU", TemperatureValue)
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes LS, converting it as a temperature when P6F's RawValue is 1. When it is 0, the value
    ''' goes through the general ConvertPressure rather than the _CinCoU variant used by Cin and
    ''' CoU.
    ''' </summary>
    Private Sub FillByte_213(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'LS'; name="Minimum Set Point"; values="-67,LO°C/°F,-680,LP PSI,-46,LO BAR,-47,LO kPa"; level="Pr2"; default="-50"; var_min="LS"; var_max="SET"; step="0"; UOM="navigator=bigstring;noUnit;live;noLabel";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "LS").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LS").RawValue = DecConvertedValue
                ' If P6F is missing or duplicated, Single throws here. That happens after LS's
                ' RawValue has been stored and before any conversion, and the catch only logs it.
                Dim ValueViaDigits As Short = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                If ValueViaDigits = 1 Then
                    ConvertTemperature("LS", TemperatureValue)
                ElseIf ValueViaDigits = 0 Then
                    ConvertPressure("LS", TemperatureValue)
                End If

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors FillByte_213 for US. It stores the raw pair and then converts according to P6F's
    ''' RawValue: 1 for temperature, 0 for pressure, and anything else for no conversion.
    ''' </summary>
    Private Sub FillByte_214(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'US'; name="Maximum Set Point"; values="SET,HI°C/°F,HP PSI,HI Bar,HI kPa"; level="Pr2"; default="80"; var_min="LS"; var_max="SET"; step="0"; UOM="navigator=bigstring;noUnit;live;noLabel";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "US").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "US").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                ' This handler also requires P6F to exist exactly once. Without that, the lookup
                ' throws after US already holds its new raw value.
                Dim ValueViaDigits As Short = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue
                If ValueViaDigits = 1 Then
                    ConvertTemperature("US", TemperatureValue)
                ElseIf ValueViaDigits = 0 Then
                    ConvertPressure("US", TemperatureValue)
                End If

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' LAI is always converted as a temperature. P6F is never consulted, so a missing P6F entry
    ''' cannot make this handler throw.
    ''' </summary>
    Private Sub FillByte_215(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'LAI'; name="Intercept of Discharge Temperature Probe 1"; values="-139,+500°C/°F,-200,+800PSI,-138,+5515kPa"; level="Pr2"; default="0"; var_min="-67"; var_max="160"; step="0"; UOM="navigator=bigstring;noLabel;noUnit";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "LAI").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LAI").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                ConvertTemperature("LAI", TemperatureValue)
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same P6F rule as LS and US, with the pressure branch tested first. P6F is looked up
    ''' with Single once per test, so each lookup throws if P6F is missing or duplicated.
    ''' </summary>
    Private Sub FillByte_216(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'LAO'; name="Intercept of Discharge Temperature Probe 2"; values="-139,+500°C/°F,-200,+800PSI,-138,+5515kPa"; level="Pr2"; default="0"; var_min="-67"; var_max="160"; step="0"; UOM="navigator=bigstring;noLabel;noUnit";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "LAO").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LAO").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue = 0 Then
                    ConvertPressure("LAO", TemperatureValue)
                ElseIf objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue = 1 Then
                    ConvertTemperature("LAO", TemperatureValue)
                End If

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' LAd always goes through ConvertTemperature and does not depend on P6F.
    ''' </summary>
    Private Sub FillByte_217(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'LAd'; name="Intercept of Cabinet Temperature Probe"; values="-139,+500°C/°F,-200,+800PSI,-138,+5515kPa"; level="Pr2"; default="0"; var_min="-67"; var_max="160"; step="0"; UOM="navigator=bigstring;noLabel;noUnit";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "LAd").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LAd").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                ConvertTemperature("LAd", TemperatureValue)
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes LAS and always converts it as a temperature, with no P6F check. Like every handler,
    ''' it does nothing unless exactly one LAS entry exists.
    ''' </summary>
    Private Sub FillByte_218(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "LAS").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LAS").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                ConvertTemperature("LAS", TemperatureValue)
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' LAT chooses its converter from its own ParameterValue text rather than from P6F. Text
    ''' containing "Not Used" stops after RawValue is stored. Text containing "Temperature" goes to
    ''' ConvertTemperature, and text containing "Pressure" goes to ConvertPressure. Any other text
    ''' leaves only RawValue set.
    ''' </summary>
    Private Sub FillByte_219(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'LAT; name="Intercept of Condensing Temperature Probe"; values="-199,+800°C/°F,-200,+800PSI,-138,+5515kPa,Not Used"; level="Pr2"; default="0"; var_min="-67"; var_max="160"; step="0"; UOM="navigator=bigstring;noUnit;noLabel";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "LAT").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LAT").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                ' This check runs after RawValue is written, so a Not Used LAT still records the
                ' incoming raw number. The text tested is the entry's existing ParameterValue, and
                ' String.Contains compares ordinally and case-sensitively.
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LAT").ParameterValue.Contains("Not Used") Then
                    Exit Sub
                End If

                ' "Temperature" is tested before "Pressure", so text containing both words is
                ' converted as a temperature.
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LAT").ParameterValue.Contains("Temperature") Then
                    ConvertTemperature("LAT", TemperatureValue)
                ElseIf objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LAT").ParameterValue.Contains("Pressure") Then
                    ConvertPressure("LAT", TemperatureValue)
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' LAP is always converted through ConvertPressure, regardless of P6F, so the signed value is
    ''' never treated as a temperature here.
    ''' </summary>
    Private Sub FillByte_220(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'LAP'; name="Intercept of Evaporating Temperature Probe"; values="-199,+800°C/°F,-200,+800PSI,-138,+5515kPa"; level="Pr2"; default="0"; var_min="-67"; var_max="160"; step="0"; UOM="navigator=bigstring;noUnit;noLabel";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "LAP").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "LAP").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                ConvertPressure("LAP", TemperatureValue)
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes StC with the same P6F-driven dispatch as LAO: 0 for pressure, 1 for temperature. Any
    ''' other value leaves only RawValue set.
    ''' </summary>
    Private Sub FillByte_221(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'StC'; name="Intercept of Condensing Sensor"; values="-139,+500°C/°F,-200,+800PSI,-138,+5515kPa"; level="Pr2"; default="0"; var_min="-67"; var_max="160"; step="0"; UOM="navigator=bigstring;noLabel;noUnit";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "StC").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "StC").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue = 0 Then
                    ConvertPressure("StC", TemperatureValue)
                ElseIf objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue = 1 Then
                    ConvertTemperature("StC", TemperatureValue)
                End If

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes Pbd with the same P6F dispatch as LAO and StC. A missing or duplicated P6F entry
    ''' throws after RawValue has been stored.
    ''' </summary>
    Private Sub FillByte_222(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'Pbd'; name="Evaporator 1 Inactive Probe Value"; values="-99,+300°C/°F,-117,+1015PSI,-67,+2068Bar,-101,+1136kPa"; level="Pr2"; default="120"; var_min="-40"; var_max="302"; step="1"; UOM="navigator=bigstring;noLabel;noUnit";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "Pbd").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "Pbd").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue = 0 Then
                    ConvertPressure("Pbd", TemperatureValue)
                ElseIf objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue = 1 Then
                    ConvertTemperature("Pbd", TemperatureValue)
                End If

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes rS with the same P6F dispatch as LAO, StC and Pbd. Pressure is tested first, then
    ''' temperature.
    ''' </summary>
    Private Sub FillByte_223(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'rS'; name="Intercept of Evaporator1 Probe"; values="-99,+300°C/°F,-117,+1015PSI,-67,+2068Bar,-101,+1136kPa"; level="Pr2"; default="0"; var_min="-99"; var_max="302"; step="1"; UOM="navigator=bigstring;noLabel;noUnit";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "rS").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "rS").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue = 0 Then
                    ConvertPressure("rS", TemperatureValue)
                ElseIf objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "P6F").RawValue = 1 Then
                    ConvertTemperature("rS", TemperatureValue)
                End If

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' DP1 is a plain count, not a reading. The unsigned pair is stored as both RawValue and
    ''' ParameterValue with no signed conversion, so HighByte 1 with LowByte 44 shows as 300 and 255
    ''' with 255 shows as 65535, never negative. The unit is fixed to sec.
    ''' </summary>
    Private Sub FillByte_224(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'DP1'; name="Present Step"; min="0"; max="dPA"; level="Pr1"; unit="s"; UOM="noUnit;value;live;noRange";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "DP1").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "DP1").RawValue = DecConvertedValue
                ' ParameterValue receives the combined Integer directly instead of going through a
                ' converter, so no scaling or unit adjustment is applied.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "DP1").ParameterValue = DecConvertedValue
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "DP1").Unit = "sec"

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles dPE the same unsigned way as DP1, storing the count as both RawValue and
    ''' ParameterValue, but sets the unit to min.
    ''' </summary>
    Private Sub FillByte_225(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'dPE'; name="Duration of Step 1"; min="0"; max="dPA"; level="Pr1"; unit="min"; UOM="live;noRange";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "dPE").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "dPE").RawValue = DecConvertedValue
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "dPE").ParameterValue = DecConvertedValue
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "dPE").Unit = "min"
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles dP2 exactly like dPE except that the unit is sec. The value is still the unsigned 0
    ''' to 65535 count with no signed conversion.
    ''' </summary>
    Private Sub FillByte_226(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'dP2'; name="Duration of Step 2"; min="0"; max="dPA"; level="Pr1"; unit="sec"; UOM="live;noRange";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "dP2").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "dP2").RawValue = DecConvertedValue
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "dP2").ParameterValue = DecConvertedValue
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "dP2").Unit = "sec"
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' bMA is always converted as a temperature. No P6F lookup is made, so this handler depends
    ''' only on bMA itself being listed once.
    ''' </summary>
    Private Sub FillByte_227(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'bMA'; name="Intercept of Motor Winding Probe"; values="-199,+800°C/°F"; level="Pr2"; default="0"; var_min="-67"; var_max="160"; step="0"; UOM="navigator=meno;noLabel;noUnit";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "bMA").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "bMA").RawValue = DecConvertedValue
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                ConvertTemperature("bMA", TemperatureValue)
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' dLt is decoded and always converted as a temperature. Unlike FTF and LAT, no text on any
    ''' entry is checked before converting.
    ''' </summary>
    Private Sub FillByte_228(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'dLt'; name="Minimum Ambient Temperature (for min. room)"; values="Off,°C/°F"; level="Pr1"; default="0"; var_min="-50"; var_max="160"; step="0"; UOM="live;noRange";
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterCode = "dLt").Count() = 1 Then

                Dim DecConvertedValue As Integer = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterCode = "dLt").RawValue = DecConvertedValue
                ' The converted reading comes from the helper's Double result, while RawValue
                ' keeps the unsigned 0 to 65535 combination.
                Dim TemperatureValue As Double = TwosComplimentOfTheNumber_SizeTwoBytes(DecConvertedValue)

                ConvertTemperature("dLt", TemperatureValue)
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

End Class
