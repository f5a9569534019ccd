''' <summary>
''' Holds compressor history for one device: totals as strings, fixed-size string arrays for the
''' seven-day and code tallies, a recent-alarm array and integer indexes. Array properties return
''' and replace the array itself, so writing elements through a getter changes this object's data,
''' and a setter may install an array of any length. RecentAlarm and ArrRecentAlarm share one field,
''' so either one reaches the same array.
''' </summary>
Public Class clsR1011_History

    ''' <summary>
    ''' VB array bounds are upper indexes, so (7) gives 8 slots, 0 through 7, and each slot starts
    ''' as Nothing rather than an empty string.
    ''' </summary>
    Private strArrSevenDayCompStarts(7) As String
    Private strArrSevenDayCompRun(7) As String
    Private strCumulativeCompressorRunTimeTotal As String = String.Empty
    Private strCumulativeCompressorStartsTotal As String = String.Empty
    ''' <summary>
    ''' Starts as "0", while the other totals start empty, so Trip reads a zero count before
    ''' anything is stored.
    ''' </summary>
    Private strTrip As String = "0"
    Private strtotTrip As String = String.Empty
    ''' <summary>
    ''' (16) yields 17 elements, 0 to 16, so codes 1 to 16 can index the array directly with slot 0
    ''' left over; the totals array below has the same shape.
    ''' </summary>
    Private strArrCodeOneToSixteen(16) As String
    Private strArrTotCodeOneToSixteen(16) As String
    Private strByPass As String = String.Empty
    Private strTotByPass As String = String.Empty
    Private strTotComRunTime As String = String.Empty
    Private strTotComRunStarts As String = String.Empty
    ''' <summary>
    ''' (11) allocates 12 slots, 0 to 11.
    ''' </summary>
    Private strArrRcntAlarmOneToTen(11) As String
    ''' <summary>
    ''' Declared without bounds, so the array itself is Nothing until RecentAlarm or ArrRecentAlarm
    ''' assigns one; indexing it before that throws.
    ''' </summary>
    Private strRecentAlarm() As String
    ''' <summary>
    ''' These three Integer indexes start at 0 and are stored as given; no code here checks them
    ''' against any array length.
    ''' </summary>
    Private intAlarmDiffIndex As Integer
    Private intZeroIndStart As Integer
    Private intAlarmStart As Integer
    ''' <summary>
    ''' Typed Long despite the int prefix; ShortCycleCounters exposes it as Long.
    ''' </summary>
    Private intShortCycleCounters As Long
    Private strDeviceID As String = String.Empty

    Public Property DeviceID() As String
        Get
            Return strDeviceID
        End Get
        Set(value As String)
            strDeviceID = value
        End Set
    End Property
    Public Property TotalCompStarts() As String
        Get
            Return strCumulativeCompressorStartsTotal
        End Get
        Set(value As String)
            strCumulativeCompressorStartsTotal = value
        End Set
    End Property

    Public Property TotalCompRunTime() As String
        Get
            Return strCumulativeCompressorRunTimeTotal
        End Get
        Set(value As String)
            strCumulativeCompressorRunTimeTotal = value
        End Set
    End Property
    Public Property SevenDayCompStarts() As String()
        Get
            Return strArrSevenDayCompStarts
        End Get
        Set(value As String())
            strArrSevenDayCompStarts = value
        End Set
    End Property


    Public Property SevenDayCompRun() As String()
        Get
            Return strArrSevenDayCompRun
        End Get
        Set(value As String())
            strArrSevenDayCompRun = value
        End Set
    End Property

    Public Property Trip() As String
        Get
            Return strTrip
        End Get
        Set(value As String)
            strTrip = value
        End Set
    End Property
    Public Property TotTrip() As String
        Get
            Return strtotTrip
        End Get
        Set(value As String)
            strtotTrip = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the live array. Assigning a shorter array here leaves callers that index up to 16
    ''' reading past its end.
    ''' </summary>
    Public Property ArrCode1To16() As String()
        Get
            Return strArrCodeOneToSixteen
        End Get
        Set(value As String())
            strArrCodeOneToSixteen = value
        End Set
    End Property

    Public Property ArrTotCode1To16() As String()
        Get
            Return strArrTotCodeOneToSixteen
        End Get
        Set(value As String())
            strArrTotCodeOneToSixteen = value
        End Set
    End Property

    Public Property TotComRunTime() As String
        Get
            Return strTotComRunTime
        End Get
        Set(value As String)
            strTotComRunTime = value
        End Set
    End Property

    Public Property TotComRunStarts() As String
        Get
            Return strTotComRunStarts
        End Get
        Set(value As String)
            strTotComRunStarts = value
        End Set
    End Property

    Public Property ArrRcntAlarmOneToTen() As String()
        Get
            Return strArrRcntAlarmOneToTen
        End Get
        Set(value As String())
            strArrRcntAlarmOneToTen = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same backing field as RecentAlarm, so setting either one replaces the array that
    ''' both return.
    ''' </summary>
    Public Property ArrRecentAlarm() As String()
        Get
            Return strRecentAlarm
        End Get
        Set(value As String())
            strRecentAlarm = value
        End Set
    End Property

    Public Property AlarmDiffIndex() As Integer
        Get
            Return intAlarmDiffIndex
        End Get
        Set(value As Integer)
            intAlarmDiffIndex = value
        End Set
    End Property

    Public Property ZeroIndStart() As Integer
        Get
            Return intZeroIndStart
        End Get
        Set(value As Integer)
            intZeroIndStart = value
        End Set
    End Property

    Public Property AlarmStart() As Integer
        Get
            Return intAlarmStart
        End Get
        Set(value As Integer)
            intAlarmStart = value
        End Set
    End Property

    Public Property RecentAlarm() As String()
        Get
            Return strRecentAlarm
        End Get
        Set(value As String())
            strRecentAlarm = value
        End Set
    End Property

    Public Property ShortCycleCounters() As Long
        Get
            Return intShortCycleCounters
        End Get
        Set(value As Long)
            intShortCycleCounters = value
        End Set
    End Property

End Class
