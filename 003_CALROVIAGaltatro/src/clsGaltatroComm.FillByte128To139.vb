' Decodes pairs of bytes into named device parameters held in
' objCoreGaltatroDevice.lstGaltatroParameters. Each FillByte_ method takes one word's high and low
' byte and writes each into a different parameter, found by its RegisterValue constant from
' dxShared, setting RawValue, a display ParameterValue and, for most, a Unit. Most values are
' copied straight across. Two time values are rendered as hours and ten-minute steps, and two
' settings in FillByte_138 are mapped or range-checked before their display value is set. The
' shared parameter list is the only state these methods touch, none of them calls another, and
' each one catches and logs its own exceptions instead of passing them to its caller.
Option Strict Off
Option Explicit On

Imports CALROVIA.Galtatro.clsGaltatroComm.dxShared

Partial Public Class clsGaltatroComm
#Region ":: Private Methods"
    ''' <summary>
    ''' The high byte goes to the time setpoint and the low byte to the timeout, both shown
    ''' unchanged in minutes, so bytes 15 and 90 give 15 min and 90 min.
    ''' </summary>
    Private Sub FillByte_128(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            ' Single throws when there is no match or more than one, so the Count = 1 check makes
            ' a missing or duplicated register skip quietly and keep its earlier values instead of
            ' failing.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParTimeSetpoint).Count = 1) Then
                ' Each Single call searches the list again, so these three lines update one object
                ' found three times, and each search relies on the Count check above still
                ' holding.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeSetpoint).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeSetpoint).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeSetpoint).Unit = "min"
            End If

            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParTimeOut).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeOut).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeOut).ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeOut).Unit = "min"
            End If


        Catch ex As Exception
            ' The exception is logged and not rethrown, so the caller carries on. A failure in the
            ' first block also skips the second, which then keeps its old values.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' This follows the same pattern as FillByte_128 for the _1 setpoint and timeout pair, with
    ''' both values in minutes.
    ''' </summary>
    Private Sub FillByte_129(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParTimeSetpoint_1).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeSetpoint_1).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeSetpoint_1).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeSetpoint_1).Unit = "min"
            End If

            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParTimeOut_1).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeOut_1).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeOut_1).ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeOut_1).Unit = "min"
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The high byte is copied as a plain minute count, while the low byte is turned into an
    ''' hours:minutes string.
    ''' </summary>
    Private Sub FillByte_132(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            ' RawValue and ParameterValue both receive the unchanged byte, so the two stay equal
            ' for this parameter.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParTimeLogic).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeLogic).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeLogic).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeLogic).Unit = "min"
            End If

            ' RawValue keeps the byte as received, while ParameterValue below holds only the
            ' formatted text, so code that needs the number must read RawValue.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParTimeStarts).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeStarts).RawValue = LowByte
                ' The low byte is split with integer division and Mod 6, so 45 gives 45 \ 6 = 7
                ' and 45 Mod 6 = 3 ten-minute steps, shown as "7:30". The second part is always 00 to
                ' 50 and is zero-padded.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeStarts).ParameterValue = CStr(Convert.ToInt32((LowByte) \ 6)) & ":" & (((LowByte) Mod 6) * 10).ToString("00")
                ' The unit label describes the "h:mm" text produced above, not RawValue, which
                ' counts ten-minute steps.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeStarts).Unit = "Hrs:Mins"

            End If


        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only the low byte gets a unit here. The defrost setpoint's Unit is never assigned, so it
    ''' keeps whatever it held before.
    ''' </summary>
    Private Sub FillByte_133(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParDefrostSetpoint).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParDefrostSetpoint).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParDefrostSetpoint).ParameterValue = HighByte
            End If

            ' The low byte is the first defrost time in minutes, copied unchanged.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParTimeDefrost_1).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeDefrost_1).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeDefrost_1).ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeDefrost_1).Unit = "min"
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The high byte is copied as seconds. The low byte is formatted as hours and ten-minute steps,
    ''' like FillByte_132.
    ''' </summary>
    Private Sub FillByte_134(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            ' The drip time is in seconds, unlike the minute values set by the earlier methods.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParTimeDrip).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeDrip).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeDrip).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeDrip).Unit = "sec"
            End If

            ' The raw byte is stored here as well, so RawValue 20 sits next to the display text
            ' "3:20".
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParCabinetLightTime).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCabinetLightTime).RawValue = LowByte
                ' This uses the same split as the time-starts value, applied to the byte directly.
                ' For example, 20 gives "3:20" and 255 gives "42:30".
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCabinetLightTime).ParameterValue = CStr(Convert.ToInt32((LowByte) \ 6)) & ":" & (((LowByte) Mod 6) * 10).ToString("00")
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCabinetLightTime).Unit = "Hrs:Mins"
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The high byte has no unit set. The low byte is stored as seconds, with the unit also written
    ''' into the display text.
    ''' </summary>
    Private Sub FillByte_135(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            ' Only RawValue and ParameterValue change here, and Unit keeps its previous content.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParCabinetLightDelay).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCabinetLightDelay).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCabinetLightDelay).ParameterValue = HighByte
            End If

            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParDoorOpenAlarmDelay).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParDoorOpenAlarmDelay).RawValue = LowByte
                ' The byte is joined with "sec", so 30 becomes the text "30sec", even though Unit
                ' is set to "sec" on the next line as well.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParDoorOpenAlarmDelay).ParameterValue = LowByte & "sec"
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParDoorOpenAlarmDelay).Unit = "sec"
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The high byte is copied as minutes and the low byte as seconds.
    ''' </summary>
    Private Sub FillByte_136(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            ' The byte is copied unchanged and labelled in minutes.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParLogicAfterDefrostAlarm).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParLogicAfterDefrostAlarm).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParLogicAfterDefrostAlarm).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParLogicAfterDefrostAlarm).Unit = "min"
            End If

            ' The short alarm delay is in seconds, so a byte of 45 shows as 45 with unit "sec".
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParTimeShortAlarmDelay).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeShortAlarmDelay).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeShortAlarmDelay).ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParTimeShortAlarmDelay).Unit = "sec"
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The high byte is copied as minutes. The low byte is copied with no unit, so that parameter's
    ''' Unit is left as it was.
    ''' </summary>
    Private Sub FillByte_137(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            ' The register constant is used under its existing name, and the value is copied
            ' straight across in minutes.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParParamForInternalFYidurance).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParParamForInternalFYidurance).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParParamForInternalFYidurance).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParParamForInternalFYidurance).Unit = "min"
            End If

            ' The periodic defrost value is copied without a unit being set.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParPeriodicDefrostCall).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParPeriodicDefrostCall).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParPeriodicDefrostCall).ParameterValue = LowByte
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Both bytes are checked before their display value is set, but RawValue is always updated
    ''' first.
    ''' </summary>
    Private Sub FillByte_138(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            ' RawValue takes the byte before any check, so even an unknown code is still recorded
            ' in raw form.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParUseOfOutputAndAUX).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParUseOfOutputAndAUX).RawValue = HighByte
                ' Only codes 0, 1 and 2 become the text "0", "1" or "2". Any other byte, such as
                ' 5, changes RawValue but leaves ParameterValue at its previous content.
                If (HighByte = 0) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParUseOfOutputAndAUX).ParameterValue = "0"
                ElseIf (HighByte = 1) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParUseOfOutputAndAUX).ParameterValue = "1"
                ElseIf (HighByte = 2) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParUseOfOutputAndAUX).ParameterValue = "2"
                End If
            End If

            ' The low byte is a percentage and is accepted only within 0 to 100.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParControlInCaseOfProbeFault).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParControlInCaseOfProbeFault).RawValue = LowByte
                ' A Byte is never negative, so only the upper bound matters. For example, 150
                ' updates RawValue but leaves ParameterValue and Unit unchanged, while 75 shows as
                ' 75 %.
                If (LowByte >= 0 And LowByte <= 100) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParControlInCaseOfProbeFault).ParameterValue = LowByte
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParControlInCaseOfProbeFault).Unit = "%"
                End If
            End If

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The high byte is copied as seconds. The low byte is copied with no unit assigned.
    ''' </summary>
    Private Sub FillByte_139(ByVal HighByte As Byte, ByVal LowByte As Byte)

        Try

            ' The byte goes unchanged into both RawValue and ParameterValue, labelled in seconds.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParCompressorProtectionActiveAfterTrueOnTime).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCompressorProtectionActiveAfterTrueOnTime).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCompressorProtectionActiveAfterTrueOnTime).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCompressorProtectionActiveAfterTrueOnTime).Unit = "sec"
            End If

            ' The compressor off time in case of probe error gets a value but no Unit, so it keeps
            ' any unit set earlier.
            If (objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(x) x.RegisterValue = dxParCompressorOffTimeInCaseOfProbeError).Count = 1) Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCompressorOffTimeInCaseOfProbeError).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.RegisterValue = dxParCompressorOffTimeInCaseOfProbeError).ParameterValue = LowByte
            End If

        Catch ex As Exception
            ' As in the other methods, the error is logged and swallowed, so an exception in the
            ' first block leaves the second parameter unchanged.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

#End Region


End Class
