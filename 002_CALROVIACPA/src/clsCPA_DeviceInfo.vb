''' <summary>
''' Holds identity and setup data for one module: firmware version, division, product code and name,
''' DIP switch settings, communication settings, the IR and ISVal values, a time interval, a device
''' ID and a log row number. Each property stores and returns its value unchanged, with no parsing
''' or checks.
''' </summary>
Public Class clsCPA_DeviceInfo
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
    ''' Auto-implemented, so it starts at 0 until set; no bounds are checked here.
    ''' </summary>
    Public Property LogRowNo As Integer

    Public Property DeviceID() As String
        Get
            Return strDeviceID
        End Get
        Set(ByVal value As String)
            strDeviceID = value
        End Set
    End Property

    Public Property FirmwareVersion() As String
        Get
            Return strFirmwareVersion
        End Get
        Set(ByVal value As String)
            strFirmwareVersion = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without an initializer, so CommSettings returns Nothing until set, unlike the other
    ''' strings in this class, which start empty.
    ''' </summary>
    Private strCommSettings As String
    Public Property CommSettings() As String
        Get
            Return strCommSettings
        End Get
        Set(ByVal value As String)
            strCommSettings = value
        End Set
    End Property

    Public Property DivisionName() As String
        Get
            Return strDivisionName
        End Get
        Set(ByVal value As String)
            strDivisionName = value
        End Set
    End Property
    Public Property ProductCode() As String
        Get
            Return strProductCode
        End Get
        Set(ByVal value As String)
            strProductCode = value
        End Set
    End Property

    Public Property LogicBoardDIPSwitch() As String
        Get
            Return strLogicBoardDIPSwitch
        End Get
        Set(ByVal value As String)
            strLogicBoardDIPSwitch = value
        End Set
    End Property
    Public Property CommboardDIPSwitch() As String
        Get
            Return strCommboardDIPSwitch
        End Get
        Set(ByVal value As String)
            strCommboardDIPSwitch = value
        End Set
    End Property
    Public Property ProductName() As String
        Get
            Return strProductName
        End Get
        Set(ByVal value As String)
            strProductName = value
        End Set
    End Property

    ''' <summary>
    ''' IR and ISVal are held exactly as given, with no numeric conversion; the class does not
    ''' relate them to each other.
    ''' </summary>
    Public Property IR() As String
        Get
            Return strIR
        End Get
        Set(ByVal value As String)
            strIR = value
        End Set
    End Property
    Public Property ISVal() As String
        Get
            Return strISVal
        End Get
        Set(ByVal value As String)
            strISVal = value
        End Set
    End Property
    ''' <summary>
    ''' The interval is text. Any unit or parsing is up to the caller, which must handle an empty
    ''' string before a value is set.
    ''' </summary>
    Public Property Device_timeInterval() As String
        Get
            Return strDevice_timeInterval
        End Get
        Set(ByVal value As String)
            strDevice_timeInterval = value
        End Set
    End Property
End Class
