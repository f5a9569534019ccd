' Holds one snapshot of a device's readings, identity, communication settings and data-logging
' state so that other code can fill it in and read it back. Every property is a plain get/set pair
' over its own private backing field, with no validation, conversion or change notification, so
' each value comes back exactly as it was stored. Readings are kept as strings, which leaves any
' parsing, units or formatting to the callers. Two public fields and a group of logging and
' auto-save properties sit beside the readings, and no member reads or writes another, so there is
' no required call order.
Option Explicit On 

Public Class clsCPA_Status
    ''' <summary>
    ''' Every String field here starts as String.Empty rather than Nothing, so a reading that was
    ''' never set comes back from its property as an empty string, and callers can test its length
    ''' without a null check. Dim at class level makes each field Private, so the properties are the
    ''' only way in from outside.
    ''' </summary>
    Dim strTimeInMin As String = String.Empty
    Dim strTimeInHours As String = String.Empty
    Dim strDayofWeek As String = String.Empty
    Dim strDay As String = String.Empty
    ''' <summary>
    ''' strFrequency and strLineFrequency are separate fields behind Frequency and LineFrequency,
    ''' and writing one leaves the other unchanged.
    ''' </summary>
    Dim strFrequency As String = String.Empty
    ''' <summary>
    ''' Several backing fields are exposed under longer names: strCT1 and strCT2 as CurrentCT1 and
    ''' CurrentCT2, strDLT as TempDLT, and strLRA as CurrentLRA. Search by the property name when
    ''' tracing where these values are used.
    ''' </summary>
    Dim strCT1 As String = String.Empty
    Dim strCT2 As String = String.Empty
    Dim strDLT As String = String.Empty
    Dim strLRA As String = String.Empty
    Dim strDemandInput As String = String.Empty
    Dim strDemandForced As String = String.Empty
    Dim strRelayStatus As String = String.Empty
    Dim strCompressorStatus As String = String.Empty
    Dim strInjection As String = String.Empty
    Dim strWarning As String = String.Empty
    Dim strAlertDisplay As String = String.Empty
    Dim strActiveAlarm As String = String.Empty
    Dim strModuleVoltage As String = String.Empty
    Dim strLineVoltage As String = String.Empty
    Dim strISVal As String = String.Empty
    Dim strIR As String = String.Empty
    Dim strLineFrequency As String = String.Empty
    Dim strOperatingVoltage As String = String.Empty
    Dim strLockOut As String = String.Empty
    Dim strTrip As String = String.Empty
    Dim strAddress As String = String.Empty
    Dim strCOMSetting As String = String.Empty
    Dim strProtocol As String = String.Empty
    Dim strRMS As String = String.Empty
    Dim strFirmwareVersion As String = String.Empty
    Dim strProductName As String = String.Empty
    Dim strProductCode As String = String.Empty
    Dim strPhase As String = String.Empty
    Dim strShortCyclingCode3 As String = String.Empty
    ''' <summary>
    ''' intPhaseNo starts at 0 and is stored apart from strPhase, so nothing keeps PhaseNo and Phase
    ''' consistent with each other.
    ''' </summary>
    Dim intPhaseNo As Integer
    Dim strPartNumber As String = String.Empty
    ''' <summary>
    ''' The three thermistor flags start False and are independent, so nothing in the class stops
    ''' more than one of them from being True at once.
    ''' </summary>
    Dim blnThermistor_TopCap As Boolean
    Dim blnThermistor_193F As Boolean
    Dim blnThermistor_250F As Boolean

    '--- Local Interface variables - toggle flags
    Dim strStatus_Parity As String = String.Empty
    ''' <summary>
    ''' Each status_ field is a separate string from the value it sits beside. For example,
    ''' status_Trip and Trip have different backing fields, and setting one leaves the other as it
    ''' was. Although the comment above calls them flags, they are strings and hold any text given.
    ''' </summary>
    Dim strAlertBeingDisplayed As String = String.Empty
    Dim strstatus_LineFrequency As String = String.Empty
    Dim strstatus_OperatingVoltage As String = String.Empty
    Dim strstatus_RMS As String = String.Empty
    Dim strstatus_Trip As String = String.Empty
    Dim strstatus_LockOut As String = String.Empty

    'Device ID from DL-READ - Settings function
    Dim strDeviceID As String = String.Empty
    '_____________________________________________________________________________________
    Property DeviceID() As String
        Get
            ' Returns the last value assigned, or an empty string until DeviceID is first set.
            Return strDeviceID
        End Get
        Set(ByVal Value As String)
            ' Like every string setter in this class, this one stores Nothing if Nothing is
            ' passed. After that the getter returns Nothing instead of the empty-string default,
            ' so callers that assign Nothing lose that guarantee.
            strDeviceID = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property status_LockOut() As String
        Get
            ' This value is independent of LockOut; each has its own backing field.
            Return strstatus_LockOut
        End Get
        Set(ByVal Value As String)
            strstatus_LockOut = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property status_Trip() As String
        Get
            ' This value is independent of Trip; updating one does not refresh the other.
            Return strstatus_Trip
        End Get
        Set(ByVal Value As String)
            strstatus_Trip = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property status_RMS() As String
        Get
            ' This value is independent of RMS, which is stored in strRMS.
            Return strstatus_RMS
        End Get
        Set(ByVal Value As String)
            strstatus_RMS = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property status_OperatingVoltage() As String
        Get
            Return strstatus_OperatingVoltage
        End Get
        Set(ByVal Value As String)
            strstatus_OperatingVoltage = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property status_LineFrequency() As String
        Get
            Return strstatus_LineFrequency
        End Get
        Set(ByVal Value As String)
            strstatus_LineFrequency = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property AlertBeingDisplayed() As String
        Get
            Return strAlertBeingDisplayed
        End Get
        Set(ByVal Value As String)
            strAlertBeingDisplayed = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property status_Parity() As String
        Get
            Return strStatus_Parity
        End Get
        Set(ByVal Value As String)
            strStatus_Parity = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property TimeInMin() As String
        Get
            ' No conversion links TimeInMin and TimeInHr. Setting TimeInMin to "90", for example,
            ' leaves TimeInHr unchanged.
            Return strTimeInMin
        End Get
        Set(ByVal Value As String)
            strTimeInMin = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property TimeInHr() As String
        Get
            ' TimeInHr is backed by strTimeInHours, so the property name and the field name
            ' differ.
            Return strTimeInHours
        End Get
        Set(ByVal Value As String)
            strTimeInHours = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property DayofWeek() As String
        Get
            Return strDayofWeek
        End Get
        Set(ByVal Value As String)
            strDayofWeek = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Day() As String
        Get
            ' Day and DayofWeek are separate strings, and neither is derived from the other.
            Return strDay
        End Get
        Set(ByVal Value As String)
            strDay = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property PhaseNo() As Integer
        Get
            ' PhaseNo is set directly by callers and is not computed from the Phase string.
            Return intPhaseNo
        End Get
        Set(ByVal Value As Integer)
            intPhaseNo = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Phase() As String
        Get
            Return strPhase
        End Get
        Set(ByVal Value As String)
            strPhase = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property PartNumber() As String
        Get
            Return strPartNumber
        End Get
        Set(ByVal Value As String)
            strPartNumber = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property CurrentCT1() As String
        Get
            ' Returns strCT1 as it was stored, with no numeric parsing.
            Return strCT1
        End Get
        Set(ByVal Value As String)
            strCT1 = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Frequency() As String
        Get
            Return strFrequency
        End Get
        Set(ByVal Value As String)
            strFrequency = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property CurrentCT2() As String
        Get
            Return strCT2
        End Get
        Set(ByVal Value As String)
            strCT2 = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property TempDLT() As String
        Get
            ' TempDLT reads and writes strDLT.
            Return strDLT
        End Get
        Set(ByVal Value As String)
            strDLT = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property CurrentLRA() As String
        Get
            ' CurrentLRA reads and writes strLRA.
            Return strLRA
        End Get
        Set(ByVal Value As String)
            strLRA = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property DemandInput() As String
        Get
            Return strDemandInput
        End Get
        Set(ByVal Value As String)
            strDemandInput = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property DemandForced() As String
        Get
            Return strDemandForced
        End Get
        Set(ByVal Value As String)
            strDemandForced = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property RelayStatus() As String
        Get
            Return strRelayStatus
        End Get
        Set(ByVal Value As String)
            strRelayStatus = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property CompressorStatus() As String
        Get
            Return strCompressorStatus
        End Get
        Set(ByVal Value As String)
            strCompressorStatus = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Injection() As String
        Get
            Return strInjection
        End Get
        Set(ByVal Value As String)
            strInjection = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Warning() As String
        Get
            Return strWarning
        End Get
        Set(ByVal Value As String)
            strWarning = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property AlertDisplay() As String
        Get
            Return strAlertDisplay
        End Get
        Set(ByVal Value As String)
            strAlertDisplay = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property ActiveAlarm() As String
        Get
            Return strActiveAlarm
        End Get
        Set(ByVal Value As String)
            strActiveAlarm = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property ModuleVoltage() As String
        Get
            Return strModuleVoltage
        End Get
        Set(ByVal Value As String)
            strModuleVoltage = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property IR() As String
        Get
            ' IR and ISVal each return their own string unchanged.
            Return strIR
        End Get
        Set(ByVal Value As String)
            strIR = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property ISVal() As String
        Get
            Return strISVal
        End Get
        Set(ByVal Value As String)
            strISVal = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property LineVoltage() As String
        Get
            Return strLineVoltage
        End Get
        Set(ByVal Value As String)
            strLineVoltage = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property LineFrequency() As String
        Get
            Return strLineFrequency
        End Get
        Set(ByVal Value As String)
            strLineFrequency = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property OperatingVoltage() As String
        Get
            Return strOperatingVoltage
        End Get
        Set(ByVal Value As String)
            strOperatingVoltage = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property LockOut() As String
        Get
            Return strLockOut
        End Get
        Set(ByVal Value As String)
            strLockOut = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property ShortCyclingCode3() As String
        Get
            ' ShortCyclingCode3 is stored and returned as text, exactly like the other readings.
            Return strShortCyclingCode3
        End Get
        Set(ByVal Value As String)
            strShortCyclingCode3 = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Trip() As String
        Get
            Return strTrip
        End Get
        Set(ByVal Value As String)
            strTrip = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Address() As String
        Get
            Return strAddress
        End Get
        Set(ByVal Value As String)
            strAddress = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property COMSetting() As String
        Get
            Return strCOMSetting
        End Get
        Set(ByVal Value As String)
            strCOMSetting = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Protocol() As String
        Get
            Return strProtocol
        End Get
        Set(ByVal Value As String)
            strProtocol = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property RMS() As String
        Get
            Return strRMS
        End Get
        Set(ByVal Value As String)
            strRMS = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property FirmwareVersion() As String
        Get
            Return strFirmwareVersion
        End Get
        Set(ByVal Value As String)
            strFirmwareVersion = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property ProductName() As String
        Get
            Return strProductName
        End Get
        Set(ByVal Value As String)
            strProductName = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property ProductCode() As String
        Get
            Return strProductCode
        End Get
        Set(ByVal Value As String)
            strProductCode = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Thermistor_TopCap() As Boolean
        Get
            ' Returns False until the flag is set, because Boolean fields default to False.
            Return blnThermistor_TopCap
        End Get
        Set(ByVal Value As Boolean)
            blnThermistor_TopCap = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Thermistor_193F() As Boolean
        Get
            Return blnThermistor_193F
        End Get
        Set(ByVal Value As Boolean)
            blnThermistor_193F = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Property Thermistor_250F() As Boolean
        Get
            Return blnThermistor_250F
        End Get
        Set(ByVal Value As Boolean)
            blnThermistor_250F = Value
        End Set
    End Property
    '_____________________________________________________________________________________
    Public DataLogRowNo As Integer = 1
    ''' <summary>
    ''' DataLogRowNo starts at 1 and RowCount at 3. Both are public fields rather than properties,
    ''' so any code can write them directly, and no check applies to zero, negative or out-of-order
    ''' values.
    ''' </summary>
    Public RowCount As Integer = 3

    '--Data Logging Status of the Device
    Private blnDataLoggingEnabled As Boolean
    ''' <summary>
    ''' DataLoggingEnabled, AutoLog and ManualLog are three independent Booleans that all start
    ''' False. The class does not enforce any relation between them, so AutoLog and ManualLog can
    ''' both be True together.
    ''' </summary>
    Property DataLoggingEnabled() As Boolean
        Get
            Return blnDataLoggingEnabled
        End Get
        Set(ByVal Value As Boolean)
            blnDataLoggingEnabled = Value
        End Set
    End Property

    Private blnAutoLog As Boolean
    Property AutoLog() As Boolean
        Get
            Return blnAutoLog
        End Get
        Set(ByVal Value As Boolean)
            blnAutoLog = Value
        End Set
    End Property

    Private blnManualLog As Boolean
    Property ManualLog() As Boolean
        Get
            Return blnManualLog
        End Get
        Set(ByVal Value As Boolean)
            blnManualLog = Value
        End Set
    End Property

    '-- Set this flag On to trigger Automated saving of data
    Private blnAutoSaveLoggedData As Boolean = False
    ''' <summary>
    ''' The explicit False initializer matches the Boolean default, so a new instance never starts
    ''' with auto-save switched on.
    ''' </summary>
    Property AutoSaveLoggedData() As Boolean
        Get
            Return blnAutoSaveLoggedData
        End Get
        Set(ByVal Value As Boolean)
            blnAutoSaveLoggedData = Value
        End Set
    End Property

    '-- Auto Save Time in seconds
    Private intAutoSaveTime As Integer = 3600
    ''' <summary>
    ''' The default of 3600 seconds equals 60 × 60, or one hour. The setter accepts any Integer,
    ''' including zero or a negative number.
    ''' </summary>
    Property AutoSaveTime() As Integer
        Get
            Return intAutoSaveTime
        End Get
        Set(ByVal Value As Integer)
            intAutoSaveTime = Value
        End Set
    End Property

    '--Current Time to compare with Start datetime
    Dim dtAutoSaveStartTime As DateTime
    ''' <summary>
    ''' dtAutoSaveStartTime has no initializer, so it holds DateTime.MinValue until it is set. An
    ''' elapsed time measured from it before then, such as Now minus AutoSaveStartTime, would span
    ''' centuries and so would already be larger than any AutoSaveTime.
    ''' </summary>
    Property AutoSaveStartTime() As DateTime
        Get
            Return dtAutoSaveStartTime
        End Get
        Set(ByVal Value As DateTime)
            dtAutoSaveStartTime = Value
        End Set
    End Property

    '--Trigger to start the Auto log process
    Private blnRestartLogging As Boolean
    ''' <summary>
    ''' RestartLogging is False on a new instance, and nothing in the class clears it after it is
    ''' set. It stays True until a caller sets it back to False.
    ''' </summary>
    Property RestartLogging() As Boolean
        Get
            Return blnRestartLogging
        End Get
        Set(ByVal Value As Boolean)
            blnRestartLogging = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other string fields, _SensorTemp has no initializer, so SensorTemp returns
    ''' Nothing until it is set. Calling a String member such as Length on that result would throw a
    ''' NullReferenceException.
    ''' </summary>
    Private _SensorTemp As String
    Property SensorTemp() As String
        Get
            ' Me. makes no difference here; it refers to the same instance field as an unqualified
            ' name would.
            Return Me._SensorTemp
        End Get
        Set(ByVal Value As String)
            Me._SensorTemp = Value
        End Set
    End Property

    'Auto Log Interval in the Data logger object.
    Private _LogIntervalSetting As Integer = 60 'seconds

    ''' <summary>
    ''' With both defaults, 3600 / 60 = 60 logging intervals fit into one auto-save period. The
    ''' setter stores any Integer, including zero, without any check.
    ''' </summary>
    Public Property LogIntervalSetting() As Integer
        Get
            Return _LogIntervalSetting
        End Get
        Set(ByVal value As Integer)
            _LogIntervalSetting = value
        End Set
    End Property

End Class
