''' <summary>
''' Configuration values of one unit as the configuration screen shows them.
''' </summary>
Public Class clsMCU_Config
    ''' <summary>
    ''' Starts False and is stored unchecked; nothing in this class ties it to ReadConfigStatus.
    ''' </summary>
    Private blnEditConfigurationInfo As Boolean = False
    ''' <summary>
    ''' This is the backing field for ReadConfigStatus, whose name differs from this field's; a new
    ''' entry starts False.
    ''' </summary>
    Private blnReadConfig As Boolean = False
    ''' <summary>
    ''' A new entry starts with an empty string here and in strAlgorithmTimeTable, never Nothing,
    ''' and setters store any text unchanged.
    ''' </summary>
    Private strFirmWareVer As String = ""
    Private strAlgorithmTimeTable As String = ""

    Public Property EditConfigurationInfo As Boolean
        Get
            Return blnEditConfigurationInfo
        End Get
        Set(value As Boolean)
            blnEditConfigurationInfo = value
        End Set
    End Property
    Public Property ReadConfigStatus As Boolean
        Get
            Return blnReadConfig
        End Get
        Set(value As Boolean)
            blnReadConfig = value
        End Set
    End Property
    Public Property FirmWareVer As String
        Get
            Return strFirmWareVer
        End Get
        Set(value As String)
            strFirmWareVer = value
        End Set
    End Property
    Public Property AlgorithmTimeTable As String
        Get
            Return strAlgorithmTimeTable
        End Get
        Set(value As String)
            strAlgorithmTimeTable = value
        End Set
    End Property
End Class

''' <summary>
''' History of one unit as text. The seven-day arrays use elements 1 to 8 (today to 7 days ago),
''' SevenDayCode1to17(code, day) uses codes 1 to 17, and the alarm arrays use elements 1 to 10
''' (newest first); element 0 is never read.
''' </summary>
Public Class clsMCU_History
    ''' <summary>
    ''' In VB a bound of 8 gives nine elements, indices 0 to 8, so each seven-day array fits today
    ''' plus seven days back at 1 to 8. Elements start as Nothing, not empty strings.
    ''' </summary>
    Private m_SevenDayCompressorStarts(8) As String
    Private m_SevenDayCompressorRuns(8) As String
    Private m_SevenDayCompressorShortCycle(8) As String
    Private m_SOLRunHistory(8) As String
    Private m_CCHRunHistory(8) As String
    ''' <summary>
    ''' Unlike the array elements, the three totals start as empty strings, so a reader can see ""
    ''' here but Nothing in an unfilled array element.
    ''' </summary>
    Private m_TotalCompressorStarts As String = ""
    Private m_TotalCompressorRuns As String = ""
    Private m_TotalCompressorShortCycle As String = ""
    ''' <summary>
    ''' The bounds (17, 8) give an 18 by 9 table. The first index is the code and the second is the
    ''' day, so code 3 two days ago is at (3, 3).
    ''' </summary>
    Private m_SevenDayCode1to17(17, 8) As String
    Private m_TotalCode1to17(17) As String
    Private m_TenMostRecentAlarms(10) As String
    Private m_TenMostRecentAlarmsTimeStamp(10) As String

    ''' <summary>
    ''' The getter hands out the array itself, so a caller writing into it changes this history in
    ''' place. The setter keeps the caller's array with no length check, so a shorter array breaks
    ''' the 1-to-8 layout.
    ''' </summary>
    Public Property SevenDayCompressorStarts As String()
        Get
            Return m_SevenDayCompressorStarts
        End Get
        Set(value As String())
            m_SevenDayCompressorStarts = value
        End Set
    End Property
    Public Property SevenDayCompressorRuns As String()
        Get
            Return m_SevenDayCompressorRuns
        End Get
        Set(value As String())
            m_SevenDayCompressorRuns = value
        End Set
    End Property
    Public Property SevenDayCompressorShortCycle As String()
        Get
            Return m_SevenDayCompressorShortCycle
        End Get
        Set(value As String())
            m_SevenDayCompressorShortCycle = value
        End Set
    End Property
    Public Property SOLRunHistory As String()
        Get
            Return m_SOLRunHistory
        End Get
        Set(value As String())
            m_SOLRunHistory = value
        End Set
    End Property
    Public Property CCHRunHistory As String()
        Get
            Return m_CCHRunHistory
        End Get
        Set(value As String())
            m_CCHRunHistory = value
        End Set
    End Property
    Public Property TotalCompressorStarts As String
        Get
            Return m_TotalCompressorStarts
        End Get
        Set(value As String)
            m_TotalCompressorStarts = value
        End Set
    End Property
    Public Property TotalCompressorRuns As String
        Get
            Return m_TotalCompressorRuns
        End Get
        Set(value As String)
            m_TotalCompressorRuns = value
        End Set
    End Property
    Public Property TotalCompressorShortCycle As String
        Get
            Return m_TotalCompressorShortCycle
        End Get
        Set(value As String)
            m_TotalCompressorShortCycle = value
        End Set
    End Property
    ''' <summary>
    ''' The same reference rule holds for this two-dimensional table. A replacement must have both
    ''' dimensions at least as large for the (code, day) indices to stay valid.
    ''' </summary>
    Public Property SevenDayCode1to17 As String(,)
        Get
            Return m_SevenDayCode1to17
        End Get
        Set(value As String(,))
            m_SevenDayCode1to17 = value
        End Set
    End Property
    Public Property TotalCode1to17 As String()
        Get
            Return m_TotalCode1to17
        End Get
        Set(value As String())
            m_TotalCode1to17 = value
        End Set
    End Property
    Public Property TenMostRecentAlarms As String()
        Get
            Return m_TenMostRecentAlarms
        End Get
        Set(value As String())
            m_TenMostRecentAlarms = value
        End Set
    End Property
    Public Property TenMostRecentAlarmsTimeStamp As String()
        Get
            Return m_TenMostRecentAlarmsTimeStamp
        End Get
        Set(value As String())
            m_TenMostRecentAlarmsTimeStamp = value
        End Set
    End Property
End Class

''' <summary>
''' One unit in lstCoreMCUDevice: its status, configuration and history.
''' </summary>
Public Class clsCoreMCU_Device
    ''' <summary>
    ''' Each device creates its own status, configuration and history objects, so a new device has
    ''' no Nothing parts until a setter assigns Nothing.
    ''' </summary>
    Private objMCU_Status As New clsMCU_Status
    Private objMCU_Config As New clsMCU_Config
    Private objMCU_History As New clsMCU_History
    ''' <summary>
    ''' Defaults to 0, and nothing here checks that indices are unique across lstCoreMCUDevice.
    ''' </summary>
    Private _DeviceIndex As Integer

    Public Property DeviceIndex As Integer
        Get
            Return _DeviceIndex
        End Get
        Set(value As Integer)
            _DeviceIndex = value
        End Set
    End Property
    ''' <summary>
    ''' The setter swaps the whole object, so a reference a caller took earlier still points to the
    ''' old status object.
    ''' </summary>
    Public Property MCU_Status As clsMCU_Status
        Get
            Return objMCU_Status
        End Get
        Set(value As clsMCU_Status)
            objMCU_Status = value
        End Set
    End Property
    Public Property MCU_Config As clsMCU_Config
        Get
            Return objMCU_Config
        End Get
        Set(value As clsMCU_Config)
            objMCU_Config = value
        End Set
    End Property
    Public Property MCU_History As clsMCU_History
        Get
            Return objMCU_History
        End Get
        Set(value As clsMCU_History)
            objMCU_History = value
        End Set
    End Property
End Class
