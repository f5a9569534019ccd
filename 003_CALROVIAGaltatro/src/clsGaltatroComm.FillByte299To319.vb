' Decodes two-byte words into entries of the shared parameter list on
' mdlGaltatroCommon.objCoreGaltatroDevice, with one private handler for each word numbered 299
' through 319. Every handler joins its bytes as HighByte * 256 + LowByte and finds its entry by
' DisplayCode. It changes nothing when that code is absent or appears more than once. Counter
' handlers store the word as RawValue and as decimal text in ParameterValue, and some also set
' Unit to "step" or "sec". Signed handlers keep the unsigned RawValue and pass the result of
' TwosComplimentOfTheNumber_SizeTwoBytes to ConvertTemperature under a second display code.
' Exceptions are caught and logged through LogError, not rethrown.
#Region " Imports "

Imports System.IO.Ports
Imports FarPoint.Win.Spread
Imports ErrorHandler.clsErrorHandler
#End Region

Partial Public Class clsGaltatroComm

#Region "Single Byte And Double Byte Parameter"


    ''' <summary>
    ''' Stores the word for A01 as RawValue only, leaving its ParameterValue and Unit as they were.
    ''' Example: HighByte 1 and LowByte 44 give 1 * 256 + 44 = 300.
    ''' </summary>
    Private Sub FillByte_299(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' The Count() = 1 guard keeps the Single call below from throwing. With no match the
            ' word is skipped, and with duplicate codes Single would throw, so the word is dropped
            ' instead. Each Single call scans the list again. Under VB's default Binary Option
            ' Compare the code match is case-sensitive.
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "A01").Count() = 1 Then
                ' A Byte multiplied by the Integer literal 256 widens to Integer, so the sum spans
                ' 0 to 65535 without Byte overflow. HighByte 255 and LowByte 255 give 65535.
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "A01").RawValue = HighByte * 256 + LowByte

            End If
        Catch ex As Exception
            ' Any exception is logged and swallowed, including one from a Nothing device or
            ' Nothing parameter list, so the caller is never interrupted by a bad word.
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Signed pattern, shared by handlers 308, 311 to 314, 317 and 318. The guard and RawValue use
    ''' AH0, while the converted value is passed under CcA, whose presence is not checked here.
    ''' </summary>
    Private Sub FillByte_300(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "AH0").Count() = 1 Then
                ' v is declared Double but only ever holds a whole number from 0 to 65535, so the
                ' CInt(v) calls below convert it exactly, with no rounding.
                Dim v As Double = HighByte * 256 + LowByte
                ' RawValue keeps the unsigned word. For example, bytes 255 and 246 store 255 * 256
                ' + 246 = 65526 here, whatever the helper later derives from it.
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AH0").RawValue = CInt(v)
                ' The helper receives the same unsigned Integer. Its result k, not v, is the only
                ' value that reaches the conversion step.
                Dim k As Double = TwosComplimentOfTheNumber_SizeTwoBytes(CInt(v))
                ' Runs after RawValue has been written. If ConvertTemperature throws, the
                ' exception is caught below and AH0 keeps its new RawValue.
                ConvertTemperature("CcA", k)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counter pattern used for AW1 to AW5. The word is stored both as RawValue and as decimal
    ''' text, and Unit is set to "step" on every update.
    ''' </summary>
    Private Sub FillByte_301(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "AW1").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW1").RawValue = v
                ' CStr of an Integer yields plain digits without group separators, so 300 becomes
                ' "300".
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW1").ParameterValue = CStr(v)
                ' Unit is rewritten on every call. If an exception is raised partway through these
                ' three assignments, the ones already made stay applied.
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW1").Unit = "step"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same counter steps as handler 301, applied to AW2.
    ''' </summary>
    Private Sub FillByte_302(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "AW2").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW2").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW2").ParameterValue = CStr(v)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW2").Unit = "step"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same counter steps as handler 301, applied to AW3.
    ''' </summary>
    Private Sub FillByte_303(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "AW3").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW3").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW3").ParameterValue = CStr(v)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW3").Unit = "step"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same counter steps as handler 301, applied to AW4.
    ''' </summary>
    Private Sub FillByte_304(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "AW4").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW4").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW4").ParameterValue = CStr(v)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW4").Unit = "step"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same counter steps as handler 301, applied to AW5.
    ''' </summary>
    Private Sub FillByte_305(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "AW5").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW5").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW5").ParameterValue = CStr(v)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "AW5").Unit = "step"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counter pattern without a Unit assignment, so whatever Unit C01 already carries is kept.
    ''' Only RawValue and ParameterValue change.
    ''' </summary>
    Private Sub FillByte_306(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "C01").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "C01").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "C01").ParameterValue = CStr(v)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Identical to handler 306 except that it targets C11.
    ''' </summary>
    Private Sub FillByte_307(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "C11").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "C11").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "C11").ParameterValue = CStr(v)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Signed pattern: EPc receives the unsigned word, and the helper's result is passed to
    ''' ConvertTemperature under EPb.
    ''' </summary>
    Private Sub FillByte_308(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "EPc").Count() = 1 Then
                Dim v As Double = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "EPc").RawValue = CInt(v)
                Dim k As Double = TwosComplimentOfTheNumber_SizeTwoBytes(CInt(v))
                ConvertTemperature("EPb", k)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counter pattern with Unit "sec". The word is stored unscaled, so HighByte 0 and LowByte 60
    ''' give a RawValue of 60 and the text "60".
    ''' </summary>
    Private Sub FillByte_309(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "dbc").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dbc").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dbc").ParameterValue = CStr(v)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dbc").Unit = "sec"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same counter steps as handler 309, applied to dbf with Unit "sec".
    ''' </summary>
    Private Sub FillByte_310(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "dbf").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dbf").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dbf").ParameterValue = CStr(v)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dbf").Unit = "sec"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Signed pattern: RawValue goes to dbi and the helper's result is converted under dbd. Only
    ''' dbi is checked by the guard.
    ''' </summary>
    Private Sub FillByte_311(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "dbi").Count() = 1 Then
                Dim v As Double = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dbi").RawValue = CInt(v)
                Dim k As Double = TwosComplimentOfTheNumber_SizeTwoBytes(CInt(v))
                ConvertTemperature("dbd", k)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handlers 312 to 314 use the signed pattern in the pairs dSS/SSH, dLS/LSH and dHS/HSH. In
    ''' each pair only the first code is guarded, and it receives the unsigned RawValue.
    ''' </summary>
    Private Sub FillByte_312(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "dSS").Count() = 1 Then
                Dim v As Double = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dSS").RawValue = CInt(v)
                Dim k As Double = TwosComplimentOfTheNumber_SizeTwoBytes(CInt(v))
                ConvertTemperature("SSH", k)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Signed pattern for dLS, passing the helper's result under LSH.
    ''' </summary>
    Private Sub FillByte_313(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "dLS").Count() = 1 Then
                Dim v As Double = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dLS").RawValue = CInt(v)
                Dim k As Double = TwosComplimentOfTheNumber_SizeTwoBytes(CInt(v))
                ConvertTemperature("LSH", k)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Signed pattern for dHS, passing the helper's result under HSH.
    ''' </summary>
    Private Sub FillByte_314(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "dHS").Count() = 1 Then
                Dim v As Double = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dHS").RawValue = CInt(v)
                Dim k As Double = TwosComplimentOfTheNumber_SizeTwoBytes(CInt(v))
                ConvertTemperature("HSH", k)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' drP and drt use the counter pattern with Unit "sec", and the whole 16-bit word is reported
    ''' as is.
    ''' </summary>
    Private Sub FillByte_315(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "drP").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "drP").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "drP").ParameterValue = CStr(v)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "drP").Unit = "sec"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same counter steps as handler 315, applied to drt.
    ''' </summary>
    Private Sub FillByte_316(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "drt").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "drt").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "drt").ParameterValue = CStr(v)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "drt").Unit = "sec"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The guard and RawValue use MOP, while ConvertTemperature receives MoP. The two differ only
    ''' in letter case, so Binary comparison treats them as separate display codes.
    ''' </summary>
    Private Sub FillByte_317(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "MOP").Count() = 1 Then
                Dim v As Double = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "MOP").RawValue = CInt(v)
                Dim k As Double = TwosComplimentOfTheNumber_SizeTwoBytes(CInt(v))
                ConvertTemperature("MoP", k)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same split as handler 317, with RawValue written to LOP and the helper's result passed under
    ''' LoP.
    ''' </summary>
    Private Sub FillByte_318(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "LOP").Count() = 1 Then
                Dim v As Double = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "LOP").RawValue = CInt(v)
                Dim k As Double = TwosComplimentOfTheNumber_SizeTwoBytes(CInt(v))
                ConvertTemperature("LoP", k)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counter pattern for dft with Unit "sec". If dft is listed twice, the guard skips the word
    ''' rather than updating either entry.
    ''' </summary>
    Private Sub FillByte_319(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DisplayCode = "dft").Count() = 1 Then
                Dim v As Integer = HighByte * 256 + LowByte
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dft").RawValue = v
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dft").ParameterValue = CStr(v)
                mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DisplayCode = "dft").Unit = "sec"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region


End Class
