' Decodes pairs of received bytes into entries of the shared parameter list held by
' objCoreGaltatroDevice, with one FillByte routine per pair. Each routine sends HighByte to one
' ParameterID and LowByte to another, and for each it sets the raw byte, a display string and
' usually a unit label. Every write is guarded so that it happens only when exactly one list entry
' carries that ID. The routines do not depend on one another and can run in any order, since each
' touches only its own IDs. The defrost start and stop routines also replace out-of-range bytes
' with a fixed display value and clear the unit.
Option Strict On
Option Explicit On
Option Infer Off

Imports ErrorHandler
Imports ECTSerialPortComm

Partial Public Class clsGaltatroComm

#Region "Fill Byte Functions"
    ''' <summary>
    ''' Fills the third defrost schedule's start and stop entries: HighByte goes to the start entry
    ''' and LowByte to the stop entry, each checked against the same 143 limit.
    ''' </summary>
    Private Sub FillByte_156(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' Single throws unless exactly one element matches, so this Count check skips the
            ' block when the ID is missing or duplicated instead of jumping to the Catch. Each
            ' later Single call scans the list again.
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost3_Daily_Time_Start").Count() = 1 Then
                ' RawValue is assigned before the limit check, so it keeps the byte exactly as
                ' received even when the display value is replaced below.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Start").RawValue = HighByte
                ' Example: a byte of 150 leaves RawValue at 150, sets ParameterValue to "144" and
                ' clears Unit; a byte of 143 falls to the Else and is shown as "143".
                If HighByte > 143 Then
                    ' HighByte is passed ByVal, so overwriting it here changes only the local copy
                    ' used for the display string, not the caller's value.
                    HighByte = 144
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Start").ParameterValue = CStr(HighByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Start").Unit = ""
                Else
                    ' In range, the display string is the plain decimal byte, for example 90
                    ' becomes "90". No hours and minutes formatting is applied here, even though
                    ' the unit label reads "Hrs:Mins".
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Start").ParameterValue = CStr(HighByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Start").Unit = "Hrs:Mins"
                End If
            End If

            ' The stop entry follows the same rule as the start entry, but applies it to LowByte
            ' on its own.
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost3_Daily_Time_Stop").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Stop").RawValue = LowByte
                '==========Modification for Defrost time 17-05-16====================
                If LowByte > 143 Then
                    LowByte = 144
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Stop").ParameterValue = CStr(LowByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Stop").Unit = ""
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Stop").ParameterValue = CStr(LowByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost3_Daily_Time_Stop").Unit = "Hrs:Mins"
                End If
            End If
        Catch ex As Exception
            ' The exception is logged and swallowed, and nothing is returned to the caller. Both
            ' entries share one Try, so a failure while filling the start entry also leaves the
            ' stop entry unfilled for this call.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same start and stop handling as FillByte_156, applied to the fourth defrost schedule. Its
    ''' IDs put Start/Stop before Time, so a lookup written in the other word order would match
    ''' nothing and be skipped silently.
    ''' </summary>
    Private Sub FillByte_157(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost4_Daily_Start_Time").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Start_Time").RawValue = HighByte
                '=========Modification Defrost time 17-05-16=============
                If HighByte > 143 Then
                    ' Any byte from 144 to 255 is shown as "144" with an empty unit, while
                    ' RawValue keeps the received byte.
                    HighByte = 144
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Start_Time").ParameterValue = CStr(HighByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Start_Time").Unit = ""
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Start_Time").ParameterValue = CStr(HighByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Start_Time").Unit = "Hrs:Mins"
                End If
            End If
            ' The stop entry takes LowByte and uses the same 143 limit as the start entry above.
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost4_Daily_Stop_Time").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Stop_Time").RawValue = LowByte
                '=========Modification Defrost time 17-05-16=============
                If LowByte > 143 Then
                    LowByte = 144
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Stop_Time").ParameterValue = CStr(LowByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Stop_Time").Unit = ""
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Stop_Time").ParameterValue = CStr(LowByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost4_Daily_Stop_Time").Unit = "Hrs:Mins"
                End If
            End If
        Catch ex As Exception
            ' A failure is logged here, and the rest of this pair is not processed.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same start and stop handling as FillByte_157, applied to the fifth defrost schedule.
    ''' </summary>
    Private Sub FillByte_158(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try

            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost5_Daily_Start_Time").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Start_Time").RawValue = HighByte
                ' Example: HighByte 200 leads to RawValue 200, ParameterValue "144" and Unit "",
                ' while HighByte 10 leads to "10" with Unit "Hrs:Mins".
                If HighByte > 143 Then
                    HighByte = 144
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Start_Time").ParameterValue = CStr(HighByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Start_Time").Unit = ""
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Start_Time").ParameterValue = CStr(HighByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Start_Time").Unit = "Hrs:Mins"
                End If
            End If

            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost5_Daily_Stop_Time").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Stop_Time").RawValue = LowByte
                '===========Modification Defrost time 17-05-16================
                If LowByte > 143 Then
                    ' The clamped value is used only for the display string. RawValue was already
                    ' set from the original LowByte.
                    LowByte = 144
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Stop_Time").ParameterValue = CStr(LowByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Stop_Time").Unit = ""
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Stop_Time").ParameterValue = CStr(LowByte)
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost5_Daily_Stop_Time").Unit = "Hrs:Mins"
                End If
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies both bytes through unchanged with no limit check: HighByte goes to the first curtain
    ''' run time and LowByte to its wait time, both labelled in minutes. The full range 0 to 255 is
    ''' shown as is.
    ''' </summary>
    Private Sub FillByte_159(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost1_Curtain_Run_Time").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost1_Curtain_Run_Time").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost1_Curtain_Run_Time").ParameterValue = CStr(HighByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost1_Curtain_Run_Time").Unit = "min"
            End If
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost1_Curtain_Wait_Time").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost1_Curtain_Wait_Time").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost1_Curtain_Wait_Time").ParameterValue = CStr(LowByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost1_Curtain_Wait_Time").Unit = "min"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pass-through as FillByte_159 for the second curtain pair, except that the wait time
    ''' here is labelled in seconds rather than minutes.
    ''' </summary>
    Private Sub FillByte_160(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost2_Curtain_Run_Time").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost2_Curtain_Run_Time").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost2_Curtain_Run_Time").ParameterValue = CStr(HighByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost2_Curtain_Run_Time").Unit = "min"
            End If

            ' A byte of 30 becomes RawValue 30, ParameterValue "30" and Unit "sec".
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Defrost2_Curtain_Wait_Time").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost2_Curtain_Wait_Time").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost2_Curtain_Wait_Time").ParameterValue = CStr(LowByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Defrost2_Curtain_Wait_Time").Unit = "sec"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only LowByte is stored, in a single entry labelled in minutes. HighByte is accepted but not
    ''' read.
    ''' </summary>
    Private Sub FillByte_161(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Unused_93").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_93").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_93").ParameterValue = CStr(LowByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_93").Unit = "min"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same single-entry pattern as FillByte_161 for a different ID: only LowByte is stored,
    ''' labelled in minutes.
    ''' </summary>
    Private Sub FillByte_162(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Unused_94").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_94").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_94").ParameterValue = CStr(LowByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_94").Unit = "min"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' HighByte fills the fan off time and LowByte the fan on time, both copied through without a
    ''' range check.
    ''' </summary>
    Private Sub FillByte_163(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Fan_Off_Time").Count() = 1 Then
                ' The off-time entry's Unit is not assigned here, so it keeps whatever label it
                ' held before this call.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Fan_Off_Time").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Fan_Off_Time").ParameterValue = CStr(HighByte)
            End If
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Fan_On_Time").Count() = 1 Then
                ' The on-time entry is labelled in seconds, for example LowByte 45 is shown as
                ' "45" with "sec".
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Fan_On_Time").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Fan_On_Time").ParameterValue = CStr(LowByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Fan_On_Time").Unit = "sec"
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' HighByte goes to one entry labelled in seconds and LowByte to another, both copied as
    ''' received.
    ''' </summary>
    Private Sub FillByte_164(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Unused_97").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_97").RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_97").ParameterValue = CStr(HighByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_97").Unit = "sec"
            End If
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Unused_98").Count() = 1 Then
                ' The Unit of this entry is not assigned, so it keeps its earlier label.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_98").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_98").ParameterValue = CStr(LowByte)
            End If
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' HighByte fills its entry only partly, depending on its range, while LowByte goes straight to
    ''' the alarm relay active time, labelled in minutes.
    ''' </summary>
    Private Sub FillByte_165(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Unused_99").Count() = 1 Then
                ' RawValue always takes the received byte, before the range check below decides
                ' whether the display string is updated.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_99").RawValue = HighByte
                ' A Byte cannot be negative, so only the upper bound of 15 takes effect. Example:
                ' 12 sets ParameterValue to "12", while 20 sets RawValue to 20 but leaves
                ' ParameterValue at its previous string.
                If HighByte >= 0 And HighByte <= 15 Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Unused_99").ParameterValue = CStr(HighByte)
                End If
            End If
            ' The relay time is shown as the plain byte with no limit, so 0 to 255 minutes pass
            ' through unchanged.
            If (From Para In objCoreGaltatroDevice.lstGaltatroParameters Where Para.ParameterID = "Alarm_Relay_Active_Time").Count() = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Alarm_Relay_Active_Time").RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Alarm_Relay_Active_Time").ParameterValue = CStr(LowByte)
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(Para) Para.ParameterID = "Alarm_Relay_Active_Time").Unit = "min"
            End If
        Catch ex As Exception
            ' Logged and swallowed like the other routines, so a failure on the first entry skips
            ' the relay time for this call.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region

End Class
