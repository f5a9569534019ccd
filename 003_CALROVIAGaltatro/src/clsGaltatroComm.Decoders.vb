Imports ErrorHandler

' Decoders, keys and helpers the clsGaltatroComm pieces call. Each FillByte_N takes the two bytes
' of parameter register N (28672 + N), high byte first.
Partial Public Class clsGaltatroComm

#Region "Keys of parameters decoded by name"
    ' Parameter names the FillByte_1xx decoders of the timing registers look up. No parameter of
    ' this controller's list carries them, so those decoders leave the list as it is.
    Public Class dxShared
        ''' <summary>
        ''' The public constants in dxShared hold plain strings, one per decoded parameter. Each
        ''' value is the constant's name without its dxPar prefix, so code elsewhere can refer to
        ''' them as dxShared.dxParCabinetLightDelay and so on.
        ''' </summary>
        Public Const dxParCabinetLightDelay As String = "CabinetLightDelay"
        Public Const dxParCabinetLightTime As String = "CabinetLightTime"
        Public Const dxParCompressorOffTimeInCaseOfProbeError As String = "CompressorOffTimeInCaseOfProbeError"
        Public Const dxParCompressorProtectionActiveAfterTrueOnTime As String = "CompressorProtectionActiveAfterTrueOnTime"
        Public Const dxParControlInCaseOfProbeFault As String = "ControlInCaseOfProbeFault"
        Public Const dxParDefrostSetpoint As String = "DefrostSetpoint"
        Public Const dxParDoorOpenAlarmDelay As String = "DoorOpenAlarmDelay"
        Public Const dxParLogicAfterDefrostAlarm As String = "LogicAfterDefrostAlarm"
        ''' <summary>
        ''' The value is kept exactly as spelled, because a lookup matches the text as it stands and
        ''' would not match a corrected spelling.
        ''' </summary>
        Public Const dxParParamForInternalFYidurance As String = "ParamForInternalFYidurance"
        Public Const dxParPeriodicDefrostCall As String = "PeriodicDefrostCall"
        Public Const dxParTimeDefrost_1 As String = "TimeDefrost_1"
        Public Const dxParTimeDrip As String = "TimeDrip"
        Public Const dxParTimeLogic As String = "TimeLogic"
        Public Const dxParTimeOut As String = "TimeOut"
        Public Const dxParTimeOut_1 As String = "TimeOut_1"
        Public Const dxParTimeSetpoint As String = "TimeSetpoint"
        Public Const dxParTimeSetpoint_1 As String = "TimeSetpoint_1"
        Public Const dxParTimeShortAlarmDelay As String = "TimeShortAlarmDelay"
        Public Const dxParTimeStarts As String = "TimeStarts"
        Public Const dxParUseOfOutputAndAUX As String = "UseOfOutputAndAUX"
    End Class

    ' Parameter names FillByte_166 to FillByte_176 look up, in the same way.
    Private Const PARA_CP_Forced_running_compressor_duty_cycle As String = "CP_Forced_running_compressor_duty_cycle"
    ''' <summary>
    ''' These constants are private, so only the pieces of clsGaltatroComm can use them. The text of
    ''' each value is what gets matched, so misspellings in values such as beetween or forcin must
    ''' stay as they are.
    ''' </summary>
    Private Const PARA_CP_Forcing_compressor_with_door_closed As String = "CP_Forcing_compressor_with_door_closed"
    Private Const PARA_CP_Forcing_compressor_with_door_open As String = "CP_Forcing_compressor_with_door_open"
    Private Const PARA_CP_Percent_forcing_compressor As String = "CP_Percent_forcing_compressor"
    Private Const PARA_Ci_fan_on_and_fan_off_del As String = "Ci_fan_on_and_fan_off_del"
    Private Const PARA_Ci_hold_off_after_fan_forcin As String = "Ci_hold_off_after_fan_forcin"
    Private Const PARA_Ci_running_mode_and_Ci_hold_off_del As String = "Ci_running_mode_and_Ci_hold_off_del"
    Private Const PARA_DIF_DI1_configuration As String = "DIF_DI1_configuration"
    Private Const PARA_DIF_DI2_configuration As String = "DIF_DI2_configuration"
    Private Const PARA_DIF_DI3_configuration As String = "DIF_DI3_configuration"
    Private Const PARA_DId_DI1_Time_display_the_message As String = "DId_DI1_Time_display_the_message"
    Private Const PARA_DId_DI1_minimum_open_time As String = "DId_DI1_minimum_open_time"
    Private Const PARA_DId_Time_activation_AUX_relay_from_t As String = "DId_Time_activation_AUX_relay_from_t"
    Private Const PARA_DId_Time_between_successive_alarm_ev As String = "DId_Time_between_successive_alarm_ev"
    Private Const PARA_MTP_Maximum_Display_Time As String = "MTP_Maximum_Display_Time"
    Private Const PARA_MTP_Time_beetween_two_scrolling As String = "MTP_Time_beetween_two_scrolling"
    Private Const PARA_MTP_door_switch_ON_time As String = "MTP_door_switch_ON_time"
    Private Const PARA_Pi_Exit_by_pass_LP_Time_del_Door_sw_sens As String = "Pi_Exit_by_pass_LP_Time_del_Door_sw_sens"
    Private Const PARA_Pi_Time_bypass_LP_Time_bypass_HP As String = "Pi_Time_bypass_LP_Time_bypass_HP"
    Private Const PARA_Pi_Time_to_Retrieve_LP_Alarm As String = "Pi_Time_to_Retrieve_LP_Alarm"
    Private Const PARA_SMD_Select_the_display_at_start_up As String = "SMD_Select_the_display_at_start_up"
    Private Const PARA_SMD_Select_the_value_displayed_at_start As String = "SMD_Select_the_value_displayed_at_start"
#End Region

#Region "Text of configuration codes"
    ''' <summary>
    ''' Text of a relay output configuration code; a code past the table is shown as its number.
    ''' </summary>
    Private Function RelayOutput(ByVal Code As Byte) As String
        ' The table is rebuilt on every call and is indexed directly by the code. Code is a Byte,
        ' so it is never negative and only the upper bound needs checking. For example, code 3
        ' returns "Fan", and code 8 is past the table, so it returns "8".
        Dim strText As String() = {"Not Used", "Compressor", "Liquid Line Solenoid", "Fan", "Alarm", "Defrost", "Light", "Auxiliary"}
        If Code < strText.Length Then Return strText(Code)
        Return CStr(Code)
    End Function

    ''' <summary>
    ''' Text of a probe configuration code; a code past the table is shown as its number.
    ''' </summary>
    Private Function ProbeConfiguration(ByVal Code As Byte) As String
        ' This works the same way as RelayOutput: code 2 returns "Temperature", and code 5 returns
        ' "5".
        Dim strText As String() = {"Not Used", "Pressure", "Temperature"}
        If Code < strText.Length Then Return strText(Code)
        Return CStr(Code)
    End Function
#End Region

#Region "Fill Byte: registers with no named parameter"
    ''' <summary>
    ''' Stores the unsigned word of a register in the parameter whose DecimalCode is the register
    ''' number, as FillByte_320 does; with no such parameter the word is dropped.
    ''' </summary>
    Private Sub FillByte_Register(ByVal Register As String, ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' Requiring exactly one match means that when no parameter has this DecimalCode, or
            ' two parameters share it, nothing is written and no error is raised. Without this
            ' check, Single would throw on duplicates.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.DecimalCode = Register).Count = 1 Then
                ' Byte multiplied by the Integer literal 256 yields an Integer, so the word never
                ' overflows and stays between 0 and 65535. For example, HighByte &H01 and LowByte
                ' &H2C give 256 + 44 = 300.
                Dim intValue As Integer = HighByte * 256 + LowByte
                ' Each Single call scans the list again. RawValue and ParameterValue both receive
                ' the same integer, with no scaling or text lookup.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DecimalCode = Register).RawValue = intValue
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.DecimalCode = Register).ParameterValue = intValue
            End If
        Catch ex As Exception
            ' An exception is logged and not rethrown, so the caller goes on to its next register.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub FillByte_109(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Each wrapper passes its own register number as a decimal string. That string must match
        ' the parameter's DecimalCode text exactly.
        FillByte_Register("109", HighByte, LowByte)
    End Sub
    Private Sub FillByte_110(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("110", HighByte, LowByte)
    End Sub
    Private Sub FillByte_114(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("114", HighByte, LowByte)
    End Sub
    Private Sub FillByte_115(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("115", HighByte, LowByte)
    End Sub
    Private Sub FillByte_116(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("116", HighByte, LowByte)
    End Sub
    Private Sub FillByte_177(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("177", HighByte, LowByte)
    End Sub
    Private Sub FillByte_178(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("178", HighByte, LowByte)
    End Sub
    Private Sub FillByte_179(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("179", HighByte, LowByte)
    End Sub
    Private Sub FillByte_180(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("180", HighByte, LowByte)
    End Sub
    Private Sub FillByte_200(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Registers 200 to 203 are stored as raw words, the same as 109, 110, 114 to 116 and 177
        ' to 180.
        FillByte_Register("200", HighByte, LowByte)
    End Sub
    Private Sub FillByte_201(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("201", HighByte, LowByte)
    End Sub
    Private Sub FillByte_202(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("202", HighByte, LowByte)
    End Sub
    Private Sub FillByte_203(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("203", HighByte, LowByte)
    End Sub
    Private Sub FillByte_249(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Registers 249 to 271 form one unbroken run of raw-word registers, handled one wrapper
        ' per register.
        FillByte_Register("249", HighByte, LowByte)
    End Sub
    Private Sub FillByte_250(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("250", HighByte, LowByte)
    End Sub
    Private Sub FillByte_251(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("251", HighByte, LowByte)
    End Sub
    Private Sub FillByte_252(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("252", HighByte, LowByte)
    End Sub
    Private Sub FillByte_253(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("253", HighByte, LowByte)
    End Sub
    Private Sub FillByte_254(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("254", HighByte, LowByte)
    End Sub
    Private Sub FillByte_255(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("255", HighByte, LowByte)
    End Sub
    Private Sub FillByte_256(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("256", HighByte, LowByte)
    End Sub
    Private Sub FillByte_257(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("257", HighByte, LowByte)
    End Sub
    Private Sub FillByte_258(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("258", HighByte, LowByte)
    End Sub
    Private Sub FillByte_259(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("259", HighByte, LowByte)
    End Sub
    Private Sub FillByte_260(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("260", HighByte, LowByte)
    End Sub
    Private Sub FillByte_261(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("261", HighByte, LowByte)
    End Sub
    Private Sub FillByte_262(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("262", HighByte, LowByte)
    End Sub
    Private Sub FillByte_263(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("263", HighByte, LowByte)
    End Sub
    Private Sub FillByte_264(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("264", HighByte, LowByte)
    End Sub
    Private Sub FillByte_265(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("265", HighByte, LowByte)
    End Sub
    Private Sub FillByte_266(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("266", HighByte, LowByte)
    End Sub
    Private Sub FillByte_267(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("267", HighByte, LowByte)
    End Sub
    Private Sub FillByte_268(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("268", HighByte, LowByte)
    End Sub
    Private Sub FillByte_269(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("269", HighByte, LowByte)
    End Sub
    Private Sub FillByte_270(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("270", HighByte, LowByte)
    End Sub
    Private Sub FillByte_271(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_Register("271", HighByte, LowByte)
    End Sub
#End Region

#Region "Fill Byte: Hd1, Hd2, FnC and ErM"
    ''' <summary>
    ''' Register 108, as WriteParameter_Hd1_Hd2 packs it: high byte = ErM &lt;&lt; 4 Or FnC, low byte
    ''' = Hd2 &lt;&lt; 4 Or Hd1. Days run 0 (Sunday) to 6 (Saturday), 7 is "nu".
    ''' </summary>
    Private Sub FillByte_108(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Each table is indexed by a 4-bit field. strDay has 8 entries, so nibble values 8 to 15
        ' have no text.
        Dim strDay As String() = {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "nu"}
        Dim strFnC As String() = {"cn", "on", "cy", "oy"}
        Dim strErM As String() = {"Automatic", "Manual"}
        ' Masking with &HF keeps the low four bits. For example, LowByte &H52 gives Hd1 = 2, which
        ' is "Tuesday", and Hd2 = 5, which is "Friday".
        FillByte_Nibble("Hd1", LowByte And &HF, strDay)
        ' Shifting a Byte right by 4 leaves only the upper nibble, so the value is always between
        ' 0 and 15.
        FillByte_Nibble("Hd2", LowByte >> 4, strDay)
        ' Only FnC values 0 to 3 have text. For example, HighByte &H12 gives FnC = 2, which is
        ' "cy", and ErM = 1, which is "Manual".
        FillByte_Nibble("FnC", HighByte And &HF, strFnC)
        ' Every ErM value from 2 to 15 is stored as raw only.
        FillByte_Nibble("ErM", HighByte >> 4, strErM)
    End Sub

    ''' <summary>
    ''' The nibble arrives as an Integer, so it compares directly against Text.Length.
    ''' </summary>
    Private Sub FillByte_Nibble(ByVal Code As String, ByVal Value As Integer, ByVal Text As String())
        Try
            ' As in FillByte_Register, zero or duplicate parameters with this ParameterCode cause
            ' the value to be skipped silently.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterCode = Code).Count = 1 Then
                ' RawValue is always updated once a single match is found, even when the value has
                ' no text.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterCode = Code).RawValue = Value
                ' When a value is past the table, ParameterValue keeps whatever it held before, so
                ' RawValue and ParameterValue can disagree.
                If Value < Text.Length Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterCode = Code).ParameterValue = Text(Value)
                End If
            End If
        Catch ex As Exception
            ' Errors are logged and swallowed. If one nibble fails, FillByte_108 still goes on to
            ' the next nibble.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region

#Region "Fill Byte: analog inputs P1 to P6"
    ''' <summary>
    ''' P1 is a pressure, shown in the unit FillByte_103 chose; P2 to P6 are temperatures, read
    ''' in the unit FillByte_100 chose. The words are signed tenths.
    ''' </summary>
    Private Sub FillByte_204(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' The bytes are first combined into an unsigned word between 0 and 65535, for example
            ' &HFF and &H9C give 65436. That word is passed to
            ' TwosComplimentOfTheNumber_SizeTwoBytes, and its result goes to ConvertPressure under
            ' the code "P1F".
            ConvertPressure("P1F", TwosComplimentOfTheNumber_SizeTwoBytes(HighByte * 256 + LowByte))
        Catch ex As Exception
            ' A failure in either conversion is logged and not rethrown.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This is shared by registers 205 to 209. It builds the same unsigned word as FillByte_204,
    ''' but passes the result to ConvertTemperature under the given code.
    ''' </summary>
    Private Sub FillByte_AnalogInput(ByVal Code As String, ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            ' High byte first: HighByte &H00 and LowByte &HFA give the word 250 before the signed
            ' conversion.
            ConvertTemperature(Code, TwosComplimentOfTheNumber_SizeTwoBytes(HighByte * 256 + LowByte))
        Catch ex As Exception
            ' Errors are logged here, so one bad probe does not stop the others from being
            ' decoded.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub FillByte_205(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Registers map to probes in order: 205 to P2F, 206 to P3F, 207 to P4F, 208 to P5F and 209
        ' to P6F.
        FillByte_AnalogInput("P2F", HighByte, LowByte)
    End Sub
    Private Sub FillByte_206(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_AnalogInput("P3F", HighByte, LowByte)
    End Sub
    Private Sub FillByte_207(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_AnalogInput("P4F", HighByte, LowByte)
    End Sub
    Private Sub FillByte_208(ByVal HighByte As Byte, ByVal LowByte As Byte)
        FillByte_AnalogInput("P5F", HighByte, LowByte)
    End Sub
    Private Sub FillByte_209(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' P6F is the last temperature probe decoded here. P1F is taken by the pressure path in
        ' FillByte_204.
        FillByte_AnalogInput("P6F", HighByte, LowByte)
    End Sub
#End Region

End Class
