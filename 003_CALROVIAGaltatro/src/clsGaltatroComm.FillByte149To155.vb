' Unpacks pairs of bytes read from the device into entries of
' objCoreGaltatroDevice.lstGaltatroParameters, with each method sending its high byte to one named
' parameter and its low byte to another. Each entry is found by matching ParameterNumber against a
' fixed string, and a half is written only when exactly one entry matches, so a list that lacks
' that name or holds it twice is left alone for that half. Dif3, Dif2, Hdt, Drt, DF, Hd1 and Dt1
' are overwritten on every call. MdF and Ld1 to Ld6 compare the stored RawValue first and rewrite
' and log only on a change. The Ld entries keep the uncapped byte in RawValue but cap the shown
' ParameterValue, and every method catches any exception, logs it through clsErrorHandler.LogError
' and returns without rethrowing.
#Region "Imports"
Imports ECTSerialPortComm
Imports CALROVIA.Galtatro.mdlGaltatroCommon
Imports ErrorHandler

#End Region

Partial Public Class clsGaltatroComm

#Region "Fill Parameter Methods"

    ''' <summary>
    ''' Both bytes are copied unscaled into RawValue and ParameterValue with unit "min", so a high
    ''' byte of 15 leaves Dif3 at 15 min.
    ''' </summary>
    Private Sub FillByte_149(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' Counting first keeps Single from throwing, since Single raises an exception on zero
            ' or several matches. That exception would land in the Catch and also skip the Dif2
            ' branch below.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Dif3").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Dif3").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Dif3").ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Dif3").Unit = "min"
            End If

            ' The low byte is handled apart from the high byte, so a missing Dif3 entry does not
            ' stop Dif2 from being filled.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Dif2").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Dif2").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Dif2").ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Dif2").Unit = "min"
            End If
        Catch ex As Exception
            ' The exception is logged and not rethrown, so the caller gets no signal that a
            ' parameter was left unchanged.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same unconditional copy as FillByte_149, except that Hdt takes unit "hrs"
    ''' while Drt stays in "min". A high byte of 6 gives Hdt 6 hrs.
    ''' </summary>
    Private Sub FillByte_150(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Hdt").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Hdt").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Hdt").ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Hdt").Unit = "hrs"
            End If

            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Drt").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Drt").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Drt").ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Drt").Unit = "min"
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub FillByte_151(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'For dF
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "DF").Count = 1 Then
                ' DF is overwritten on every call, while MdF below is rewritten and logged only
                ' when its byte differs from the stored RawValue.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "DF").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "DF").ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "DF").Unit = "min"
            End If

            'For MdF
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "MdF").Count = 1 Then
                ' Comparing with the stored RawValue means repeated reads of an unchanged value
                ' make no assignment and no log line. A change from 10 to 12 writes 12 to both
                ' fields and logs it once.
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "MdF").RawValue <> LowByte Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "MdF").RawValue = LowByte
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "MdF").ParameterValue = LowByte
                    clsErrorHandler.LogInfo(" The Value of MdF is :" & Convert.ToString(LowByte))
                End If
                ' The unit is checked apart from the value, so it is set to "min" even when the
                ' byte has not changed, for example when the entry started out with another unit.
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "MdF").Unit <> "min" Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "MdF").Unit = "min"
                End If

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The high byte goes to Hd1 and the low byte to Dt1. Both are in minutes and are overwritten
    ''' on every call with no change check.
    ''' </summary>
    Private Sub FillByte_152(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'For Hd0 and Hd1
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Hd1").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Hd1").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Hd1").ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Hd1").Unit = "min"
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Dt1").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Dt1").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Dt1").ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Dt1").Unit = "min"

            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The high byte goes to Ld2 and the low byte to Ld1. Each is capped at 144 for display and
    ''' updated only when its raw byte changes.
    ''' </summary>
    Private Sub FillByte_153(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'For LCD2 and LCD1
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Ld2").Count = 1 Then
                ' RawValue keeps the byte before capping, so the change test compares raw bytes.
                ' Going from 150 to 200 still counts as a change and is logged, even though the
                ' shown value stays 144.
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld2").RawValue <> HighByte Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld2").RawValue = HighByte
                    clsErrorHandler.LogInfo(" The Value of Ld2 is :" & Convert.ToString(HighByte))
                    ' Bytes 0 to 143 are shown as they are with unit "Hrs:Mins", and bytes 144 to
                    ' 255 are shown as 144 with an empty unit. For example, 200 gives RawValue
                    ' 200, ParameterValue 144 and Unit "".
                    If HighByte > 143 Then
                        ' HighByte is passed ByVal, so overwriting it here changes only the local
                        ' copy used for ParameterValue. RawValue was already set from the original
                        ' byte.
                        HighByte = 144
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld2").ParameterValue = HighByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld2").Unit = ""
                    Else
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld2").ParameterValue = HighByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld2").Unit = "Hrs:Mins"
                    End If
                End If
            End If

            'For LCD4 and LCD3
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Ld1").Count = 1 Then
                ' This applies the same change check and cap to the low byte, whatever happened to
                ' Ld2. A low byte of 90 gives ParameterValue 90 in "Hrs:Mins".
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld1").RawValue <> LowByte Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld1").RawValue = LowByte
                    clsErrorHandler.LogInfo(" The Value of Ld1 is :" & Convert.ToString(LowByte))
                    If LowByte > 143 Then
                        LowByte = 144
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld1").ParameterValue = LowByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld1").Unit = ""
                    Else
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld1").ParameterValue = LowByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld1").Unit = "Hrs:Mins"
                    End If
                End If
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The high byte goes to Ld4 and the low byte to Ld3, with the same change check and 144
    ''' cap as FillByte_153.
    ''' </summary>
    Private Sub FillByte_154(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Ld4").Count = 1 Then
                ' Unit is set only inside the change branch, so an entry whose raw byte never
                ' differs from its starting RawValue keeps whatever unit it started with.
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld4").RawValue <> HighByte Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld4").RawValue = HighByte
                    clsErrorHandler.LogInfo(" The Value of Ld4 is :" & Convert.ToString(HighByte))
                    If HighByte > 143 Then
                        HighByte = 144
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld4").ParameterValue = HighByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld4").Unit = ""
                    Else
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld4").ParameterValue = HighByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld4").Unit = "Hrs:Mins"
                    End If
                End If
            End If

            'For LCD4 and LCD3
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Ld3").Count = 1 Then
                ' Ld3 is updated only on a change, and its low byte is capped at 144 like the
                ' others.
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld3").RawValue <> LowByte Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld3").RawValue = LowByte
                    clsErrorHandler.LogInfo(" The Value of Ld3 is :" & Convert.ToString(LowByte))
                    ' At exactly 143 the byte still shows as 143 with "Hrs:Mins", while 144 itself
                    ' falls into the capped branch and shows as 144 with no unit.
                    If LowByte > 143 Then
                        LowByte = 144
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld3").ParameterValue = LowByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld3").Unit = ""
                    Else
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld3").ParameterValue = LowByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld3").Unit = "Hrs:Mins"
                    End If
                End If
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The high byte goes to Ld6 and the low byte to Ld5, with the same change check, info logging
    ''' and 144 cap as FillByte_153 and FillByte_154.
    ''' </summary>
    Private Sub FillByte_155(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            'For LCD6 and LCD5
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Ld6").Count = 1 Then
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld6").RawValue <> HighByte Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld6").RawValue = HighByte
                    clsErrorHandler.LogInfo(" The Value of Ld6 is :" & Convert.ToString(HighByte))
                    If HighByte > 143 Then
                        HighByte = 144
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld6").ParameterValue = HighByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld6").Unit = ""
                    Else
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld6").ParameterValue = HighByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld6").Unit = "Hrs:Mins"
                    End If
                End If
            End If


            ' Ld5 is checked even if Ld6 was unchanged or absent, since the two branches share
            ' nothing but the input bytes.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.ParameterNumber = "Ld5").Count = 1 Then
                If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld5").RawValue <> LowByte Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld5").RawValue = LowByte
                    clsErrorHandler.LogInfo(" The Value of Ld5 is :" & Convert.ToString(LowByte))
                    If LowByte > 143 Then
                        LowByte = 144
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld5").ParameterValue = LowByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld5").Unit = ""
                    Else
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld5").ParameterValue = LowByte
                        objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.ParameterNumber = "Ld5").Unit = "Hrs:Mins"
                    End If
                End If
            End If
        Catch ex As Exception
            ' Both branches sit in one Try block, so an exception raised while writing Ld6 leaves
            ' Ld5 unprocessed for this call.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region

End Class
