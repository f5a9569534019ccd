' Defines the pressure and temperature unit choices for clsGaltatroComm and two plain data
' holders: one entry of a parameter list and one entry of the latest-alarm list. Neither holder
' does any I/O; other code fills their properties and reads them back. A parameter entry answers
' to several lookup names, such as ParameterCode, ParameterID and Command, and each name falls
' back to Code until it is set on its own. One object can therefore be found by whichever key a
' decoder or screen uses. Set Code before reading any lookup name that has not been given its own
' value.
Imports ECTSerialPortComm.SerialPortComm
Partial Public Class clsGaltatroComm
    'Temperature unit and pressure unit options.
    Public Enum UnitOfPressure
        ''' <summary>
        ''' Numbering starts at 1, so an uninitialised UnitOfPressure variable holds 0 and matches
        ''' none of these members.
        ''' </summary>
        bar = 1
        PSI = 2
        KPA = 3
    End Enum

    Public Enum UnitOfTemperature
        ''' <summary>
        ''' As with pressure, the default value 0 is not a named unit.
        ''' </summary>
        C = 1
        F = 2
    End Enum
End Class

Public Class clsGaltatroParameters
    'Parameter list entry
    Private _code As String = ""
    Private _description As String = ""
    Private _group As String = ""
    Private _rawvalue As Integer = 0
    Private _parameterValue As String = ""
    Private _visibilityStatus As String = ""
    Private _statusValue As String = ""
    Private _unit As String = ""
    ''' <summary>
    ''' The range setters take any integer, and nothing here checks that MinRange does not exceed
    ''' MaxRange; both stay 0 until set.
    ''' </summary>
    Private _minrange As Integer = 0
    Private _maxrange As Integer = 0
    Public Property Code() As String
        Get
            Return _code
        End Get
        Set(ByVal value As String)
            _code = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property

    Public Property Group() As String
        Get
            Return _group
        End Get
        Set(ByVal value As String)
            _group = value
        End Set
    End Property

    Public Property RawValue() As Integer
        Get
            Return _rawvalue
        End Get
        Set(ByVal value As Integer)
            _rawvalue = value
        End Set
    End Property

    Public Property ParameterValue() As String
        Get
            Return _parameterValue
        End Get
        Set(ByVal value As String)
            _parameterValue = value
        End Set
    End Property

    Public Property VisibilityStatus() As String
        Get
            Return _visibilityStatus
        End Get
        Set(ByVal value As String)
            _visibilityStatus = value
        End Set
    End Property

    Public Property StatusValue() As String
        Get
            Return _statusValue
        End Get
        Set(ByVal value As String)
            _statusValue = value
        End Set
    End Property
    Public Property Unit() As String
        Get
            Return _unit
        End Get
        Set(ByVal value As String)
            _unit = value
        End Set
    End Property

    Public Property MinRange() As Integer
        Get
            Return _minrange
        End Get
        Set(ByVal value As Integer)
            _minrange = value
        End Set
    End Property

    Public Property MaxRange() As Integer
        Get
            Return _maxrange
        End Get
        Set(ByVal value As Integer)
            _maxrange = value
        End Set
    End Property

    ' The decoders and screens look an entry up by one of several key names. Each key is the
    ' parameter code unless the entry carries a key of its own (a status row or a decoder bit).
    Private _keys As New Dictionary(Of String, String)
    ''' <summary>
    ''' Example: with Code "P01" and only Command set to "C5", Command returns "C5" while
    ''' ParameterID returns "P01". Changing Code to "P02" later changes ParameterID but not Command.
    ''' Assigning Nothing to a key name still stores an entry, so that name then returns Nothing
    ''' instead of Code.
    ''' </summary>
    Private Function Key(ByVal strName As String) As String
        Return If(_keys.ContainsKey(strName), _keys(strName), _code)
    End Function
    Public Property ParameterCode() As String
        Get
            Return Key("ParameterCode")
        End Get
        Set(ByVal value As String)
            _keys("ParameterCode") = value
        End Set
    End Property
    Public Property ParameterID() As String
        Get
            Return Key("ParameterID")
        End Get
        Set(ByVal value As String)
            _keys("ParameterID") = value
        End Set
    End Property
    Public Property ParameterName() As String
        Get
            Return Key("ParameterName")
        End Get
        Set(ByVal value As String)
            _keys("ParameterName") = value
        End Set
    End Property
    Public Property RegisterValue() As String
        Get
            Return Key("RegisterValue")
        End Get
        Set(ByVal value As String)
            _keys("RegisterValue") = value
        End Set
    End Property
    Public Property ParameterNumber() As String
        Get
            Return Key("ParameterNumber")
        End Get
        Set(ByVal value As String)
            _keys("ParameterNumber") = value
        End Set
    End Property
    Public Property Command() As String
        Get
            Return Key("Command")
        End Get
        Set(ByVal value As String)
            _keys("Command") = value
        End Set
    End Property
    Public Property DisplayCode() As String
        Get
            Return Key("DisplayCode")
        End Get
        Set(ByVal value As String)
            _keys("DisplayCode") = value
        End Set
    End Property
    Public Property DecimalCode() As String
        Get
            Return Key("DecimalCode")
        End Get
        Set(ByVal value As String)
            _keys("DecimalCode") = value
        End Set
    End Property
    Public Property ParameterNo() As String
        Get
            Return Key("ParameterNo")
        End Get
        Set(ByVal value As String)
            _keys("ParameterNo") = value
        End Set
    End Property
    ''' <summary>
    ''' Numeric key used by some decoders; 0 when the entry has none.
    ''' </summary>
    Public Property ID As Integer
    ''' <summary>
    ''' Bit of the digital input register this entry shows; -1 when none.
    ''' </summary>
    Public Property Bit_Position As Integer = -1
End Class

'Entry of the latest 50 alarms
Public Class clsLatest50Alarms
    ''' <summary>
    ''' The Byte fields hold only 0 to 255. Assigning a larger Integer throws an OverflowException
    ''' under Visual Basic's default checked conversion.
    ''' </summary>
    Private _AlarmNumber As Byte
    Private _AlarmIndex As Byte
    ''' <summary>
    ''' This field starts as Nothing, not "" as the parameter class strings do, so readers must
    ''' handle Nothing until a description is set.
    ''' </summary>
    Private _AlarmDescription As String
    ''' <summary>
    ''' This field holds Date.MinValue until the setter runs.
    ''' </summary>
    Private _DateTime As Date

    Public Property AlarmNumber() As Byte
        Get
            Return _AlarmNumber
        End Get
        Set(ByVal value As Byte)
            _AlarmNumber = value
        End Set
    End Property

    Public Property AlarmIndex() As Byte
        Get
            Return _AlarmIndex
        End Get
        Set(ByVal value As Byte)
            _AlarmIndex = value
        End Set
    End Property

    Public Property AlarmDescription() As String
        Get
            Return _AlarmDescription
        End Get
        Set(ByVal value As String)
            _AlarmDescription = value
        End Set
    End Property

    Public Property DateTime() As Date
        Get
            Return _DateTime
        End Get
        Set(ByVal value As Date)
            ' Convert.ToDateTime given a Date returns that same value, so the setter simply stores
            ' what it receives.
            _DateTime = Convert.ToDateTime(value)
        End Set
    End Property

End Class
