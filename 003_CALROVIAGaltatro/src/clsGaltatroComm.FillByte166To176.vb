' Decodes registers 166 to 176, each given as a high byte and a low byte, into entries of
' objCoreGaltatroDevice.lstGaltatroParameters. Each FillByte_ method writes each of its two bytes
' into one parameter, found by its Code constant from mdlGaltatroCommon, and sets RawValue,
' ParameterValue and, for some, Unit. A byte is written only when the list holds exactly one entry
' with that code; a missing or duplicated code leaves the list unchanged for that byte. The
' digital input configuration bytes go through DigitalInputFunction and become a text label rather
' than a number.
Imports ECTSerialPortComm
Imports CALROVIA.Galtatro.mdlGaltatroCommon
Imports ErrorHandler.clsErrorHandler
Partial Public Class clsGaltatroComm

    ''' <summary>
    ''' The high byte becomes a time in seconds. The low byte becomes a percentage, but only within
    ''' 0 to 100.
    ''' </summary>
    Private Sub FillByte_166(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' Where(...).Count = 1 guards the Single calls below, since Single throws when it
            ' finds no match or more than one. Each later Single scans the list again rather than
            ' reusing one reference, so it finds the same entry only as long as the list does not
            ' change in between.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_CP_Forcing_compressor_with_door_open).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Forcing_compressor_with_door_open).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Forcing_compressor_with_door_open).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Forcing_compressor_with_door_open).Unit = "sec"
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_CP_Percent_forcing_compressor).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Percent_forcing_compressor).RawValue = LowByte
                ' A Byte can never be below 0, so only the upper limit has an effect. For LowByte
                ' = 150, RawValue becomes 150 but ParameterValue and Unit keep whatever they held
                ' before. For LowByte = 40, all three are updated, giving 40 with unit "%".
                If LowByte >= 0 And LowByte <= 100 Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Percent_forcing_compressor).ParameterValue = LowByte
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Percent_forcing_compressor).Unit = "%"
                End If
            End If
        Catch ex As Exception
            ' If one assignment throws, the catch logs it and the parameters not yet written are
            ' skipped. The low byte is not written if the high byte's update fails.
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both bytes are stored unchanged as values in minutes. Unlike 166, the low byte is not
    ''' range-checked.
    ''' </summary>
    Private Sub FillByte_167(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_Ci_hold_off_after_fan_forcin).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Ci_hold_off_after_fan_forcin).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Ci_hold_off_after_fan_forcin).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Ci_hold_off_after_fan_forcin).Unit = "min"
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_Pi_Time_to_Retrieve_LP_Alarm).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Pi_Time_to_Retrieve_LP_Alarm).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Pi_Time_to_Retrieve_LP_Alarm).ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Pi_Time_to_Retrieve_LP_Alarm).Unit = "min"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The high byte parameter gets no Unit assignment here, so its Unit stays as it was before
    ''' this call. Only the low byte parameter is labelled in minutes.
    ''' </summary>
    Private Sub FillByte_168(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_Pi_Time_bypass_LP_Time_bypass_HP).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Pi_Time_bypass_LP_Time_bypass_HP).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Pi_Time_bypass_LP_Time_bypass_HP).ParameterValue = HighByte
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_Pi_Exit_by_pass_LP_Time_del_Door_sw_sens).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Pi_Exit_by_pass_LP_Time_del_Door_sw_sens).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Pi_Exit_by_pass_LP_Time_del_Door_sw_sens).ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Pi_Exit_by_pass_LP_Time_del_Door_sw_sens).Unit = "min"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both bytes are copied as plain numbers, and neither parameter's Unit is touched. Any unit
    ''' set elsewhere is kept.
    ''' </summary>
    Private Sub FillByte_169(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_Ci_running_mode_and_Ci_hold_off_del).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Ci_running_mode_and_Ci_hold_off_del).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Ci_running_mode_and_Ci_hold_off_del).ParameterValue = HighByte
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_Ci_fan_on_and_fan_off_del).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Ci_fan_on_and_fan_off_del).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_Ci_fan_on_and_fan_off_del).ParameterValue = LowByte
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same pattern as 166 with the high byte in seconds, but here the low byte
    ''' percentage is stored without the 0 to 100 check. A value of 150 becomes ParameterValue 150
    ''' with unit "%".
    ''' </summary>
    Private Sub FillByte_170(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_CP_Forcing_compressor_with_door_closed).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Forcing_compressor_with_door_closed).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Forcing_compressor_with_door_closed).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Forcing_compressor_with_door_closed).Unit = "sec"
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_CP_Forced_running_compressor_duty_cycle).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Forced_running_compressor_duty_cycle).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Forced_running_compressor_duty_cycle).ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_CP_Forced_running_compressor_duty_cycle).Unit = "%"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes register 171. Both bytes are copied as plain numbers and given no unit.
    ''' </summary>
    Private Sub FillByte_171(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_SMD_Select_the_display_at_start_up).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_SMD_Select_the_display_at_start_up).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_SMD_Select_the_display_at_start_up).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_SMD_Select_the_display_at_start_up).Unit = ""
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_SMD_Select_the_value_displayed_at_start).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_SMD_Select_the_value_displayed_at_start).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_SMD_Select_the_value_displayed_at_start).ParameterValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_SMD_Select_the_value_displayed_at_start).Unit = ""
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The high byte is stored in seconds. The low byte is stored as a bare number, and its Unit is
    ''' left untouched.
    ''' </summary>
    Private Sub FillByte_172(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_MTP_Maximum_Display_Time).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_MTP_Maximum_Display_Time).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_MTP_Maximum_Display_Time).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_MTP_Maximum_Display_Time).Unit = "sec"
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_MTP_Time_beetween_two_scrolling).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_MTP_Time_beetween_two_scrolling).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_MTP_Time_beetween_two_scrolling).ParameterValue = LowByte
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The high byte is a time in minutes. The low byte is a digital input function code; RawValue
    ''' keeps the number, while ParameterValue gets a text label tagged with the input name.
    ''' </summary>
    Private Sub FillByte_173(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_MTP_door_switch_ON_time).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_MTP_door_switch_ON_time).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_MTP_door_switch_ON_time).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_MTP_door_switch_ON_time).Unit = "min"
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_DIF_DI1_configuration).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DIF_DI1_configuration).RawValue = LowByte
                ' LowByte is passed to a String parameter, so it is converted to its decimal text
                ' and then parsed back by CDbl. For LowByte = 5 the value becomes "Door Switch
                ' (DI1)". For LowByte = 9 the lookup returns an empty string and the value is just
                ' " (DI1)".
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DIF_DI1_configuration).ParameterValue = DigitalInputFunction(LowByte) & " (DI1)"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This has the same layout as 173, with a minute value in the high byte and the function code
    ''' of the second digital input in the low byte.
    ''' </summary>
    Private Sub FillByte_174(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_DId_DI1_minimum_open_time).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_DI1_minimum_open_time).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_DI1_minimum_open_time).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_DI1_minimum_open_time).Unit = "min"
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_DIF_DI2_configuration).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DIF_DI2_configuration).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DIF_DI2_configuration).ParameterValue = DigitalInputFunction(LowByte) & " (DI2)"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a digital input function code from 0 to 7 to its display label, and is shared by the
    ''' DI1, DI2 and DI3 decoders. The argument arrives as the text form of a byte and is compared
    ''' numerically.
    ''' </summary>
    Private Function DigitalInputFunction(ByVal bytData As String) As String
        ' CDbl is applied anew in every branch. Text that does not parse as a number throws here,
        ' and the exception reaches the caller's Catch, so that parameter's ParameterValue is not
        ' set even though its RawValue already was.
        If CDbl(bytData) = 0 Then
            Return "Not Used"
        ElseIf CDbl(bytData) = 1 Then
            Return "Suction Pressure Switch"
        ElseIf CDbl(bytData) = 2 Then
            Return "Thermostat Input"
        ElseIf CDbl(bytData) = 3 Then
            Return "High Pressure Input"
        ElseIf CDbl(bytData) = 4 Then
            Return "Low Pressure Input"
        ElseIf CDbl(bytData) = 5 Then
            Return "Door Switch"
        ElseIf CDbl(bytData) = 6 Then
            Return "Energy Saving Enabled"
        ElseIf CDbl(bytData) = 7 Then
            Return "ON/OFF"
        Else
            ' Any code above 7 gets an empty label. Callers still append the input tag, so the
            ' parameter is never left blank.
            Return ""
        End If
    End Function

    ''' <summary>
    ''' The high byte is a minute value. The low byte is the function code of the third digital
    ''' input, decoded the same way as in 173 and 174.
    ''' </summary>
    Private Sub FillByte_175(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_DId_DI1_Time_display_the_message).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_DI1_Time_display_the_message).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_DI1_Time_display_the_message).ParameterValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_DI1_Time_display_the_message).Unit = "min"
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_DIF_DI3_configuration).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DIF_DI3_configuration).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DIF_DI3_configuration).ParameterValue = DigitalInputFunction(LowByte) & " (DI3)"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both bytes are copied unchanged into their parameters with no unit assigned. These are the
    ''' last two parameters decoded in this range.
    ''' </summary>
    Private Sub FillByte_176(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_DId_Time_between_successive_alarm_ev).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_Time_between_successive_alarm_ev).RawValue = HighByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_Time_between_successive_alarm_ev).ParameterValue = HighByte
            End If
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.Code = PARA_DId_Time_activation_AUX_relay_from_t).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_Time_activation_AUX_relay_from_t).RawValue = LowByte
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.Code = PARA_DId_Time_activation_AUX_relay_from_t).ParameterValue = LowByte
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
