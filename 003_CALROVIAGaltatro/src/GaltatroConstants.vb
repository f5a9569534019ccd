' Names the decoders and the configuration writer use to find parameters in the list.

''' <summary>
''' Alarm setting names FillByte_101 looks up; no parameter of this controller's list carries them.
''' </summary>
Public Class GaltatroAlarms
    Public Const ALCFEnabled As String = "ALCF Enabled"
    Public Const ALCFLimitEnabled As String = "ALCF Limit Enabled"
    Public Const ALCFOutput As String = "ALCF Output"
End Class

''' <summary>
''' Output setting names FillByte_102 looks up; no parameter of this controller's list carries them.
''' </summary>
Public Class GaltatroAuxSetup
    Public Const AlarmOutput As String = "Alarm Output"
    Public Const Aux1Output As String = "Aux1 Output"
    Public Const Aux2Output As String = "Aux2 Output"
    Public Const CoolOutput As String = "Cool Output"
    Public Const DefrDrip As String = "Defrost Drip"
    Public Const FanOutput As String = "Fan Output"
    Public Const Heat1Output As String = "Heat1 Output"
    Public Const Heat2Output As String = "Heat2 Output"
    Public Const LightOutput As String = "Light Output"
    Public Const PcoOutput As String = "Pco Output"
End Class

''' <summary>
''' Codes of the defrost parameters DefrostParam compares and writes. Edr, Ddc, Hh2 and Idp are the
''' values sent along in the same register: alarm contact (ALC), fans mode (FnC), valve regulation
''' (ErM) and pump down time (MPd).
''' </summary>
Public Class ParameterConstants
    Public Const Hd11 As String = "Hd1"
    Public Const Hd12 As String = "Hd2"
    Public Const Edf As String = "EdF"
    Public Const Edr As String = "ALC"
    Public Const Ddc As String = "FnC"
    Public Const Hh2 As String = "ErM"
    Public Const Idf As String = "idF"
    Public Const Idp As String = "MPd"
    Public Const Ld1 As String = "Ld1"
    Public Const Ld2 As String = "Ld2"
    Public Const Ld3 As String = "Ld3"
    Public Const Ld4 As String = "Ld4"
    Public Const Ld5 As String = "Ld5"
    Public Const Ld6 As String = "Ld6"
    Public Const MdF As String = "MdF"
    Public Const Sd1 As String = "Sd1"
    Public Const Sd2 As String = "Sd2"
    Public Const Sd3 As String = "Sd3"
    Public Const Sd4 As String = "Sd4"
    Public Const Sd5 As String = "Sd5"
    Public Const Sd6 As String = "Sd6"
End Class

Public Class GaltatroEnums
    ''' <summary>
    ''' Visibility GetVisibilityStatus gives a parameter: PR1 shows in the User and Admin lists,
    ''' PR2 in the Admin list only, NV in neither.
    ''' </summary>
    Public Enum GaltatroUserListParameterVisibilityStatus
        PR1
        PR2
        NV
    End Enum
End Class
