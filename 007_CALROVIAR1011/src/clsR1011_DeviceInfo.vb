''' <summary>
''' Holds identifying and communication details for one device as independent string properties,
''' plus an integer LogRowNo. Every string field starts as String.Empty except the one behind
''' CommSettings, which has no initializer and reads Nothing until it is set. The accessors only
''' store and return values, so they can be filled in any order.
''' </summary>
Public Class clsR1011_DeviceInfo
    Private strFirmwareVersion As String = String.Empty
    Private strDivisionName As String = String.Empty
    Private strProductCode As String = String.Empty
    Private strLogicBoardDIPSwitch As String = String.Empty
    Private strCommboardDIPSwitch As String = String.Empty
    Private strProductName As String = String.Empty
    Private strIR As String = String.Empty
    Private strISVal As String = String.Empty
    Private strDevice_timeInterval As String = String.Empty
    Private strDeviceID As String = String.Empty

    ''' <summary>
    ''' Backed by _LogRowNo, which has no initializer, so it starts at 0; negative values are stored
    ''' as given.
    ''' </summary>
    Public Property LogRowNo As Integer
        Get
            Return _LogRowNo
        End Get
        Set(value As Integer)
            _LogRowNo = value
        End Set
    End Property
    Dim _LogRowNo As Integer

    Public Property DeviceID() As String
        Get
            Return strDeviceID
        End Get
        Set(value As String)
            strDeviceID = value
        End Set
    End Property

    Public Property FirmwareVersion() As String
        Get
            Return strFirmwareVersion
        End Get
        Set(value As String)
            strFirmwareVersion = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a value, unlike the other strings, so callers that read CommSettings before
    ''' it is set must handle Nothing rather than an empty string.
    ''' </summary>
    Dim strCommSettings As String

    Public Property CommSettings() As String
        Get
            Return strCommSettings
        End Get
        Set(value As String)
            strCommSettings = value
        End Set
    End Property


    Public Property DivisionName() As String
        Get
            Return strDivisionName
        End Get
        Set(value As String)
            strDivisionName = value
        End Set
    End Property

    Public Property ProductCode() As String
        Get
            Return strProductCode
        End Get
        Set(value As String)
            strProductCode = value
        End Set
    End Property

    Public Property LogicBoardDIPSwitch() As String
        Get
            Return strLogicBoardDIPSwitch
        End Get
        Set(value As String)
            strLogicBoardDIPSwitch = value
        End Set
    End Property

    Public Property CommboardDIPSwitch() As String
        Get
            Return strCommboardDIPSwitch
        End Get
        Set(value As String)
            strCommboardDIPSwitch = value
        End Set
    End Property

    Public Property ProductName() As String
        Get
            Return strProductName
        End Get
        Set(value As String)
            strProductName = value
        End Set
    End Property


    ''' <summary>
    ''' IR and ISVal are stored exactly as given; no code here relates one to the other.
    ''' </summary>
    Public Property IR() As String
        Get
            Return strIR
        End Get
        Set(value As String)
            strIR = value
        End Set
    End Property


    Public Property ISVal() As String
        Get
            Return strISVal
        End Get
        Set(value As String)
            strISVal = value
        End Set
    End Property
    ''' <summary>
    ''' The interval is kept as text, so a caller using it as a time span must parse it and handle
    ''' an empty string.
    ''' </summary>
    Public Property Device_timeInterval() As String
        Get
            Return strDevice_timeInterval
        End Get
        Set(value As String)
            strDevice_timeInterval = value
        End Set
    End Property
End Class
