''' <summary>
''' Holds history counters for one module: starts and run time per day over seven days, cumulative
''' totals, trip and bypass counts, per-code counts for codes 1 to 16, and recent alarms, with three
''' integer values stored alongside the recent-alarm array. Array properties return the same array
''' object they hold, so writing an element through a getter changes this object. A setter replaces
''' the whole array rather than copying it. ArrRecentAlarm and RecentAlarm are two names for one
''' array.
''' </summary>
Public Class clsCPA_History

    '915 -916
    Private strArrSevenDayCompStarts(7) As String
    '915 - 922
    Private strArrSevenDayCompRun(7) As String
    '923
    Private strCumulativeCompressorRunTimeTotal As String = String.Empty
    '924
    Private strCumulativeCompressorStartsTotal As String = String.Empty
    '925
    Private strTrip As String = String.Empty
    '926
    Private strtotTrip As String = String.Empty
    '927-928 to 941-942
    Private strArrCodeOneToSixteen(16) As String
    '943-944 to 957-958
    Private strArrTotCodeOneToSixteen(16) As String
    '959
    Private strByPass As String = String.Empty
    '960
    Private strTotByPass As String = String.Empty
    '961
    Private strTotComRunTime As String = String.Empty
    '962
    Private strTotComRunStarts As String = String.Empty

    '963 to 965,
    '969 - 972
    Private strArrRcntAlarmOneToTen(11) As String

    ''' <summary>
    ''' Declared without a size, so the array is Nothing until ArrRecentAlarm or RecentAlarm assigns
    ''' one; reading elements before that throws.
    ''' </summary>
    Private intRecentAlarm() As Integer
    ''' <summary>
    ''' These three integers start at 0 and are only stored here; their meaning comes from the code
    ''' that sets them.
    ''' </summary>
    Private intAlarmDiffIndex As Integer
    Private intZeroIndStart As Integer
    Private intAlarmStart As Integer

    Private strDeviceID As String = String.Empty

    Public Property DeviceID() As String
        Get
            Return strDeviceID
        End Get
        Set(ByVal value As String)
            strDeviceID = value
        End Set
    End Property

    ''' <summary>
    ''' TotalCompStarts and TotalCompRunTime use fields separate from those of TotComRunStarts and
    ''' TotComRunTime, so the two pairs can hold different values.
    ''' </summary>
    Public Property TotalCompStarts() As String
        Get
            Return strCumulativeCompressorStartsTotal
        End Get
        Set(ByVal value As String)
            strCumulativeCompressorStartsTotal = value
        End Set
    End Property

    Public Property TotalCompRunTime() As String
        Get
            Return strCumulativeCompressorRunTimeTotal
        End Get
        Set(ByVal value As String)
            strCumulativeCompressorRunTimeTotal = value
        End Set
    End Property

    ''' <summary>
    ''' The default backing array has upper bound 7, so it has 8 elements, indices 0 to 7, each
    ''' Nothing until filled. A setter can replace it with an array of any length.
    ''' </summary>
    Public Property SevenDayCompStarts() As String()
        Get
            Return strArrSevenDayCompStarts
        End Get
        Set(ByVal value As String())
            strArrSevenDayCompStarts = value
        End Set
    End Property

    Public Property SevenDayCompRun() As String()
        Get
            Return strArrSevenDayCompRun
        End Get
        Set(ByVal value As String())
            strArrSevenDayCompRun = value
        End Set
    End Property

    ''' <summary>
    ''' Trip and TotTrip are independent strings; TotTrip is not summed from Trip here.
    ''' </summary>
    Public Property Trip() As String
        Get
            Return strTrip
        End Get
        Set(ByVal value As String)
            strTrip = value
        End Set
    End Property

    Public Property TotTrip() As String
        Get
            Return strtotTrip
        End Get
        Set(ByVal value As String)
            strtotTrip = value
        End Set
    End Property
    ''' <summary>
    ''' The default arrays have upper bound 16, so there are 17 slots. Code numbers 1 to 16 can be
    ''' used directly as indices, and index 0 is also present.
    ''' </summary>
    Public Property ArrCode1To16() As String()
        Get
            Return strArrCodeOneToSixteen
        End Get
        Set(ByVal value As String())
            strArrCodeOneToSixteen = value
        End Set
    End Property

    Public Property ArrTotCode1To16() As String()
        Get
            Return strArrTotCodeOneToSixteen
        End Get
        Set(ByVal value As String())
            strArrTotCodeOneToSixteen = value
        End Set
    End Property

    Public Property TotComRunTime() As String
        Get
            Return strTotComRunTime
        End Get
        Set(ByVal value As String)
            strTotComRunTime = value
        End Set
    End Property

    Public Property TotComRunStarts() As String
        Get
            Return strTotComRunStarts
        End Get
        Set(ByVal value As String)
            strTotComRunStarts = value
        End Set
    End Property

    ''' <summary>
    ''' The default upper bound is 11, giving 12 elements (indices 0 to 11) despite the name
    ''' OneToTen, so callers should not assume a length of 10.
    ''' </summary>
    Public Property ArrRcntAlarmOneToTen() As String()
        Get
            Return strArrRcntAlarmOneToTen
        End Get
        Set(ByVal value As String())
            strArrRcntAlarmOneToTen = value
        End Set
    End Property

    ''' <summary>
    ''' Shares intRecentAlarm with RecentAlarm below; setting either one replaces the array seen
    ''' through both.
    ''' </summary>
    Public Property ArrRecentAlarm() As Integer()
        Get
            Return intRecentAlarm
        End Get
        Set(ByVal value As Integer())
            intRecentAlarm = value
        End Set
    End Property

    Public Property AlarmDiffIndex() As Integer
        Get
            Return intAlarmDiffIndex
        End Get
        Set(ByVal value As Integer)
            intAlarmDiffIndex = value
        End Set
    End Property

    Public Property ZeroIndStart() As Integer
        Get
            Return intZeroIndStart
        End Get
        Set(ByVal value As Integer)
            intZeroIndStart = value
        End Set
    End Property

    Public Property AlarmStart() As Integer
        Get
            Return intAlarmStart
        End Get
        Set(ByVal value As Integer)
            intAlarmStart = value
        End Set
    End Property

    Public Property RecentAlarm() As Integer()
        Get
            Return intRecentAlarm
        End Get
        Set(ByVal value As Integer())
            intRecentAlarm = value
        End Set
    End Property

End Class
