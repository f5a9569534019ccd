' Decodes twenty two-byte readings, numbered 229 to 248, into entries of the shared device
' parameter list, with one parameter name per FillByte method. Each method joins a high and a low
' byte into an unsigned 16-bit number and stores it as RawValue. It then passes that number
' through TwosComplimentOfTheNumber_SizeTwoBytes and hands the result to ConvertTemperature or
' ConvertPressure. Those converters read the global Unit_Temperature or Unit_Pressure setting and
' write ParameterValue and Unit on the same entry. Names that are missing or duplicated are
' skipped, and exceptions are logged, not rethrown.
Option Explicit On
Imports System
Imports System.Linq
Imports CALROVIA.GlobalVariables
Imports ECTSerialPortCommunication.ECTSerialPort
Imports CALROVIA.CALROVIA_Specific
Imports ErrorHandler.clsErrorHandler

Partial Public Class clsGaltatroComm
    ''' <summary>
    ''' Decodes the pair for "dLr" and shows the result as a temperature through ConvertTemperature,
    ''' even though the local variables are named for pressure.
    ''' </summary>
    Private Sub FillByte_229(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim CalibSuctionPressure_decimal As Double
        Try

            ' Counting matches first means Single below runs only when exactly one entry has this
            ' name. With zero or duplicate entries the method does nothing instead of throwing.
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "dLr").Count = 1 Then
                Dim CalibSuctionPressure As Integer
                ' Byte times the Integer literal widens to Integer, so the sum covers 0 to 65535
                ' without overflow. For example, HighByte &H01 and LowByte &H2C give 256 + 44 =
                ' 300.
                CalibSuctionPressure = (HighByte * &H100) + LowByte
                ' RawValue is written before conversion, so if a later step throws, the entry
                ' keeps the new raw number next to the old ParameterValue and Unit.
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "dLr").RawValue = CalibSuctionPressure
                CalibSuctionPressure_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(CalibSuctionPressure)
                ConvertTemperature("dLr", CalibSuctionPressure_decimal)
            End If
        Catch ex As Exception
            ' The error is only logged. The caller carries on as though this pair had been
            ' handled.
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Treats Value as tenths of a degree Fahrenheit. It has no Try block, so a failed lookup or
    ''' conversion goes to the calling FillByte method's handler.
    ''' </summary>
    Private Sub ConvertTemperature(ByVal Parameter As String, ByVal Value As Double)
        ' If the setting is neither C nor F, neither ParameterValue nor Unit is touched, and the
        ' entry keeps whatever it showed before.
        If Unit_Temperature = UnitOfTemperature.C Then
            ' FormatNumber stores a string with two decimals, using the current regional settings.
            ' For example, Value 2120 gives "100.00".
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).ParameterValue = FormatNumber(((Value / 10 - 32) * 5 / 9), 2)
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).Unit = "°C"

        ElseIf Unit_Temperature = UnitOfTemperature.F Then
            ' Convert.ToInt16 rounds to the nearest whole degree, with halves going to the even
            ' neighbour. So 725 becomes 72 and 735 becomes 74. The largest input, 65535, gives
            ' 6553.5, which still fits in Int16.
            Value = Convert.ToInt16(Value / 10)
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).ParameterValue = Value
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).Unit = "°F"
        End If

    End Sub
    ''' <summary>
    ''' Treats Value as tenths of a bar and scales it to the selected pressure unit. If the unit
    ''' matches none of the three branches, the entry is left unchanged.
    ''' </summary>
    Private Sub ConvertPressure(ByVal Parameter As String, ByVal Value As Double)
        If Unit_Pressure = UnitOfPressure.bar Then
            ' A raw value of 25 is shown as 2.5 bar.
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).ParameterValue = Value / 10
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).Unit = "bar"

        ElseIf Unit_Pressure = UnitOfPressure.PSI Then

            ' Converts bar to PSI and rounds to two decimals. For example, 100 gives 10 bar ×
            ' 14.5038 = 145.038, stored as "145.04".
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).ParameterValue = FormatNumber(((Value / 10 * 14.5038)), 2)
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).Unit = "PSI"
        ElseIf Unit_Pressure = UnitOfPressure.KPA Then

            ' One tenth of a bar is 10 kPa, so multiplying by 10 gives kPa directly. For example,
            ' 25 becomes 250.
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).ParameterValue = Value * 10
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).Unit = "KPA"
        End If


    End Sub
    ''' <summary>
    ''' Every branch divides by 10, and only the Unit label changes. A value of 25 is shown as 2.5
    ''' whether the label is bar, PSI or KPA, so no scaling between units happens here.
    ''' </summary>
    Private Sub ConvertPressure_CinCoU(ByVal Parameter As String, ByVal Value As Double)
        If Unit_Pressure = UnitOfPressure.bar Then
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).ParameterValue = Value / 10
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).Unit = "bar"

        ElseIf Unit_Pressure = UnitOfPressure.PSI Then

            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).ParameterValue = Value / 10
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).Unit = "PSI"
        ElseIf Unit_Pressure = UnitOfPressure.KPA Then

            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).ParameterValue = Value / 10
            mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = Parameter).Unit = "KPA"
        End If

    End Sub
    ''' <summary>
    ''' Decodes the pair for "LT1" and shows it as a temperature.
    ''' </summary>
    Private Sub FillByte_230(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim LT1_Temperature_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LT1").Count = 1 Then
                Dim LT1Temperature As Integer
                ' For example, &HFF and &H9C give 65436 here. The raw value stays unsigned, and
                ' only the helper's result reaches ConvertTemperature.
                LT1Temperature = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LT1").RawValue = LT1Temperature
                LT1_Temperature_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LT1Temperature)
                ConvertTemperature("LT1", LT1_Temperature_decimal)
            End If
        Catch ex As Exception
            ' A missing unit-converter lookup or a helper failure ends here, with RawValue already
            ' updated.
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "LP1" and shows it as a pressure.
    ''' </summary>
    Private Sub FillByte_231(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim LP1_Pressure_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LP1").Count = 1 Then
                Dim LP1Pressure As Integer
                ' For example, &H00 and &H64 give 100, which ConvertPressure shows as 10 bar,
                ' 145.04 PSI or 1000 KPA.
                LP1Pressure = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LP1").RawValue = LP1Pressure
                LP1_Pressure_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LP1Pressure)
                ConvertPressure("LP1", LP1_Pressure_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "HT1" and shows it as a temperature.
    ''' </summary>
    Private Sub FillByte_232(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim HT1_Temperature_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "HT1").Count = 1 Then
                Dim HT1_Temperature As Integer
                HT1_Temperature = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "HT1").RawValue = HT1_Temperature
                ' Temperature readings go through the same two-byte helper as pressures before
                ' being scaled by 10.
                HT1_Temperature_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(HT1_Temperature)
                ConvertTemperature("HT1", HT1_Temperature_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "HP1" and shows it as a pressure.
    ''' </summary>
    Private Sub FillByte_233(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim HP1_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "HP1").Count = 1 Then
                Dim HP1 As Integer
                HP1 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "HP1").RawValue = HP1
                HP1_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(HP1)
                ' This uses ConvertPressure, not ConvertPressure_CinCoU, so the PSI and KPA
                ' figures are scaled from bar.
                ConvertPressure("HP1", HP1_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "LT2" and shows it as a temperature.
    ''' </summary>
    Private Sub FillByte_234(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Dim LT2_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LT2").Count = 1 Then
                Dim LT2 As Integer
                LT2 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LT2").RawValue = LT2
                LT2_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LT2)
                ' With Unit_Temperature set to F, a helper result of 725 is stored as 72 with the
                ' label "°F".
                ConvertTemperature("LT2", LT2_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "LP2" and shows it as a pressure.
    ''' </summary>
    Private Sub FillByte_235(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim LP2_decimal As Double
        Try

            ' This guard repeats the list search once more in Single and, for each unit branch,
            ' twice more in ConvertPressure, one search per written property.
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LP2").Count = 1 Then
                Dim LP2 As Integer
                LP2 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LP2").RawValue = LP2
                LP2_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LP2)
                ConvertPressure("LP2", LP2_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "HT2" and shows it as a temperature.
    ''' </summary>
    Private Sub FillByte_236(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim HT2_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "HT2").Count = 1 Then
                Dim HT2 As Integer
                HT2 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "HT2").RawValue = HT2
                HT2_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(HT2)
                ConvertTemperature("HT2", HT2_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "HP2" and shows it as a pressure.
    ''' </summary>
    Private Sub FillByte_237(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim HP2_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "HP2").Count = 1 Then
                Dim HP2 As Integer
                HP2 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "HP2").RawValue = HP2
                HP2_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(HP2)
                ConvertPressure("HP2", HP2_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "LT3" and shows it as a temperature.
    ''' </summary>
    Private Sub FillByte_238(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim LT3_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LT3").Count = 1 Then
                Dim LT3 As Integer
                LT3 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LT3").RawValue = LT3
                LT3_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LT3)
                ' With Unit_Temperature set to C, a helper result of 320 is stored as "0.00" with
                ' the label "°C".
                ConvertTemperature("LT3", LT3_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "LP3" and shows it as a pressure.
    ''' </summary>
    Private Sub FillByte_239(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim LP3_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LP3").Count = 1 Then
                Dim LP3 As Integer
                LP3 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LP3").RawValue = LP3
                LP3_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LP3)
                ConvertPressure("LP3", LP3_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "HT3" and shows it as a temperature.
    ''' </summary>
    Private Sub FillByte_240(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim HT3_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "HT3").Count = 1 Then
                Dim HT3 As Integer
                HT3 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "HT3").RawValue = HT3
                HT3_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(HT3)
                ConvertTemperature("HT3", HT3_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "HP3" and shows it as a pressure.
    ''' </summary>
    Private Sub FillByte_241(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim HP3_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "HP3").Count = 1 Then
                Dim HP3 As Integer
                HP3 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "HP3").RawValue = HP3
                HP3_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(HP3)
                ConvertPressure("HP3", HP3_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "LT4" and shows it as a temperature.
    ''' </summary>
    Private Sub FillByte_242(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim LT4_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LT4").Count = 1 Then
                Dim LT4 As Integer
                LT4 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LT4").RawValue = LT4
                LT4_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LT4)
                ConvertTemperature("LT4", LT4_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "LP4" and shows it as a pressure.
    ''' </summary>
    Private Sub FillByte_243(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim LP4_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LP4").Count = 1 Then
                Dim LP4 As Integer
                LP4 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LP4").RawValue = LP4
                LP4_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LP4)
                ConvertPressure("LP4", LP4_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "HT4" and shows it as a temperature.
    ''' </summary>
    Private Sub FillByte_244(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim HT4_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "HT4").Count = 1 Then
                Dim HT4 As Integer
                HT4 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "HT4").RawValue = HT4
                HT4_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(HT4)
                ConvertTemperature("HT4", HT4_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "HP4" and shows it as a pressure.
    ''' </summary>
    Private Sub FillByte_245(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim HP4_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "HP4").Count = 1 Then
                Dim HP4 As Integer
                HP4 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "HP4").RawValue = HP4
                HP4_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(HP4)
                ConvertPressure("HP4", HP4_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "LT5" and shows it as a temperature.
    ''' </summary>
    Private Sub FillByte_246(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim LT5_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LT5").Count = 1 Then
                Dim LT5 As Integer
                LT5 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LT5").RawValue = LT5
                LT5_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LT5)
                ConvertTemperature("LT5", LT5_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "LP5" and shows it as a pressure.
    ''' </summary>
    Private Sub FillByte_247(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim LP5_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "LP5").Count = 1 Then
                Dim LP5 As Integer
                LP5 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "LP5").RawValue = LP5
                LP5_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(LP5)
                ' With Unit_Pressure set to KPA, a helper result of 25 is stored as 250 with the
                ' label "KPA".
                ConvertPressure("LP5", LP5_decimal)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the pair for "HT5" and shows it as a temperature. Across 229 to 248, temperature and
    ''' pressure readings alternate after "dLr", and this temperature is the last of the range.
    ''' </summary>
    Private Sub FillByte_248(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Dim HT5_decimal As Double
        Try

            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "HT5").Count = 1 Then
                Dim HT5 As Integer
                HT5 = (HighByte * &H100) + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "HT5").RawValue = HT5
                HT5_decimal = TwosComplimentOfTheNumber_SizeTwoBytes(HT5)
                ConvertTemperature("HT5", HT5_decimal)
            End If
        Catch ex As Exception
            ' As in the other FillByte methods, any failure is only logged, so the next pair is
            ' still processed by its own method.
            LogError(ex)
        End Try
    End Sub

End Class
