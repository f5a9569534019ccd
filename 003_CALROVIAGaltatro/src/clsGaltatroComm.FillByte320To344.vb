' Decodes two-byte fields for the parameters with decimal codes 320 through 344 and writes them
' into the matching entries of objCoreGaltatroDevice.lstGaltatroParameters. Every method joins its
' high and low byte into an unsigned integer, finds the one list entry whose DecimalCode string
' matches its code, and stores that integer as RawValue. Codes 320 to 322 also copy the integer
' into ParameterValue, and 320 and 321 set a unit. Codes 323 to 344 instead pass the integer
' through TwosComplimentOfTheNumber_SizeTwoBytes and hand the result, with a short tag, to
' ConvertTemperature or ConvertPressure. Failures are logged through clsErrorHandler and never
' reach the caller.
Imports ErrorHandler

Partial Public Class clsGaltatroComm

#Region "Helper Functions"

    'Gets Time And Unit
    Private Sub FillByte_320(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Everything sits inside the Try, so a missing list, a Nothing entry or any other failure
        ' is logged by clsErrorHandler.LogError and the method simply returns. The caller gets no
        ' sign that the parameter was not updated.
        Try
            ' The match count guards the Single calls below, because Single throws when no entry
            ' or more than one entry has the code. With zero or duplicate "320" entries the method
            ' does nothing instead of raising. DecimalCode is compared as a string, not a number.
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "320").Count
            If intCount = 1 Then
                Dim intValue As Integer
                ' HighByte is the more significant byte. Byte times the Integer literal 256 yields
                ' an Integer, so the result spans 0 to 65535 without overflow. For example,
                ' HighByte 1 and LowByte 44 give 1 * 256 + 44 = 300.
                intValue = HighByte * 256 + LowByte
                ' Each Single call searches the list again for the same code, and the count check
                ' above guarantees that each one finds the same single entry.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "320").RawValue = intValue
                ' RawValue and ParameterValue receive the same unsigned integer, so 300 is stored
                ' as 300 in both, with no scaling or sign handling.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "320").ParameterValue = intValue
                ' The unit is written on every call, after the value, so the entry shows "sec"
                ' whatever Unit it held before.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "320").Unit = "sec"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as FillByte_320 for code "321", but writes the unit "step". Bytes 0
    ''' and 12 give a RawValue and ParameterValue of 12.
    ''' </summary>
    Private Sub FillByte_321(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "321").Count
            If intCount = 1 Then
                Dim intValue As Integer
                ' With HighByte 2 and LowByte 0 the step count is 512, because the high byte alone
                ' contributes 2 * 256.
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "321").RawValue = intValue
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "321").ParameterValue = intValue
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "321").Unit = "step"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as FillByte_320 for code "322" but writes no unit, so the entry keeps
    ''' whatever Unit it already had.
    ''' </summary>
    Private Sub FillByte_322(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "322").Count
            ' The guard skips the update when "322" is absent or appears more than once in the
            ' list.
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "322").RawValue = intValue
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "322").ParameterValue = intValue
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

#Region "CPU Direct"

    ''' <summary>
    ''' Stores the unsigned composite as RawValue for code "323", passes it through
    ''' TwosComplimentOfTheNumber_SizeTwoBytes, and gives the resulting Double to ConvertTemperature
    ''' with the tag "FSP". Unlike codes 320 to 322, this method itself sets neither ParameterValue
    ''' nor Unit.
    ''' </summary>
    Private Sub FillByte_323(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "323").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                ' RawValue is written before the conversion call, so it is already set even if the
                ' conversion later throws and the exception is logged. It keeps the unsigned form,
                ' so bytes 255 and 255 store 65535 here.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "323").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ' The tag string is the only thing that tells ConvertTemperature which reading it
                ' receives. When copying this method for a new code, both the code string and the
                ' tag must change together.
                ConvertTemperature("FSP", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as FillByte_323 for code "324": the unsigned value goes to RawValue, and the
    ''' converted value goes to ConvertTemperature under the tag "EcS".
    ''' </summary>
    Private Sub FillByte_324(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "324").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "324").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("EcS", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "325" follows the temperature path with the tag "LiM". RawValue is set only when
    ''' exactly one entry carries the code.
    ''' </summary>
    Private Sub FillByte_325(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "325").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "325").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("LiM", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "326" follows the temperature path with the tag "LiC". As in the methods above, the
    ''' conversion runs only after RawValue has been stored.
    ''' </summary>
    Private Sub FillByte_326(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "326").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "326").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("LiC", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "327" begins a run, lasting through code 342, that cycles every four codes through tags
    ''' LT, LP, HT and HP with suffixes 6 to 9. The LT and HT tags go to ConvertTemperature and the
    ''' LP and HP tags to ConvertPressure. This one sends "LT6".
    ''' </summary>
    Private Sub FillByte_327(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "327").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "327").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("LT6", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "328" sends its converted value to ConvertPressure rather than ConvertTemperature, with
    ''' the tag "LP6". The byte join and RawValue handling are unchanged.
    ''' </summary>
    Private Sub FillByte_328(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "328").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "328").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ' Pressure codes receive the same Double produced by
                ' TwosComplimentOfTheNumber_SizeTwoBytes as the temperature codes. Only the target
                ' method and tag differ.
                ConvertPressure("LP6", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "329" uses the temperature path with the tag "HT6".
    ''' </summary>
    Private Sub FillByte_329(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "329").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "329").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("HT6", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "330" uses the pressure path with the tag "HP6", closing the group of four for suffix
    ''' 6.
    ''' </summary>
    Private Sub FillByte_330(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "330").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "330").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertPressure("HP6", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "331" opens the suffix 7 group, going to ConvertTemperature with the tag "LT7".
    ''' </summary>
    Private Sub FillByte_331(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "331").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "331").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("LT7", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "332" goes to ConvertPressure with the tag "LP7".
    ''' </summary>
    Private Sub FillByte_332(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "332").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "332").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertPressure("LP7", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "333" goes to ConvertTemperature with the tag "HT7".
    ''' </summary>
    Private Sub FillByte_333(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "333").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "333").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("HT7", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "334" goes to ConvertPressure with the tag "HP7", ending the suffix 7 group.
    ''' </summary>
    Private Sub FillByte_334(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "334").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "334").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertPressure("HP7", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "335" opens the suffix 8 group, going to ConvertTemperature with the tag "LT8".
    ''' </summary>
    Private Sub FillByte_335(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "335").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "335").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("LT8", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "336" goes to ConvertPressure with the tag "LP8".
    ''' </summary>
    Private Sub FillByte_336(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "336").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "336").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertPressure("LP8", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "337" goes to ConvertTemperature with the tag "HT8".
    ''' </summary>
    Private Sub FillByte_337(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "337").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "337").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("HT8", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "338" goes to ConvertPressure with the tag "HP8", ending the suffix 8 group.
    ''' </summary>
    Private Sub FillByte_338(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "338").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "338").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertPressure("HP8", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "339" opens the suffix 9 group, going to ConvertTemperature with the tag "LT9".
    ''' </summary>
    Private Sub FillByte_339(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "339").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "339").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("LT9", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "340" goes to ConvertPressure with the tag "LP9".
    ''' </summary>
    Private Sub FillByte_340(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "340").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "340").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertPressure("LP9", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "341" goes to ConvertTemperature with the tag "HT9".
    ''' </summary>
    Private Sub FillByte_341(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "341").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "341").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("HT9", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "342" goes to ConvertPressure with the tag "HP9", the last code in the four-way cycle.
    ''' </summary>
    Private Sub FillByte_342(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "342").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "342").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertPressure("HP9", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "343" falls outside the cycle and returns to the temperature path with the tag "MCS".
    ''' The lookup, byte join and logging are the same as for every other code.
    ''' </summary>
    Private Sub FillByte_343(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "343").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "343").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ConvertTemperature("MCS", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code "344" also goes to ConvertTemperature, with the tag "dU1". It is the highest code
    ''' handled here, and any failure is logged like the rest.
    ''' </summary>
    Private Sub FillByte_344(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim intCount As Integer = (From itm As clsGaltatroParameters In objCoreGaltatroDevice.lstGaltatroParameters Where itm.DecimalCode = "344").Count
            If intCount = 1 Then
                Dim intValue As Integer
                intValue = HighByte * 256 + LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(itm) itm.DecimalCode = "344").RawValue = intValue
                Dim decValue As Double
                decValue = TwosComplimentOfTheNumber_SizeTwoBytes(intValue)
                ' Tags are passed exactly as written, with mixed case, so any matching on them
                ' elsewhere must use the same spelling.
                ConvertTemperature("dU1", decValue)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

End Class
