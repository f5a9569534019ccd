''' <summary>
''' Holds named status values (times, currents, voltages, alarms, product and communication details)
''' and data-logging settings as plain properties, nearly all of them strings, for other code to
''' fill and read. Each property reads and writes one private field with no conversion or checking,
''' so any value, including an empty string or Nothing, is stored as given. Most string fields start
''' as String.Empty and SensorTemp starts as Nothing. The logging settings carry their own defaults:
''' auto-save off, an auto-save time of 3600, a log interval of 60, and a first data-log row of 1.
''' </summary>
Public Class clsR1011_Status
    ''' <summary>
    ''' Every string field here starts as String.Empty rather than Nothing, so a getter called
    ''' before its setter returns an empty string; _SensorTemp is the one string field without an
    ''' initializer.
    ''' </summary>
    Private strTimeInMin As String = String.Empty
    ''' <summary>
    ''' This backs TimeInHr; the field and property names differ.
    ''' </summary>
    Private strTimeInHours As String = String.Empty
    Private strDayofWeek As String = String.Empty
    Private strDay As String = String.Empty
    Private strFrequency As String = String.Empty
    ''' <summary>
    ''' strCT1 and strCT2 back CurrentCT1 and CurrentCT2, just as strDLT backs TempDLT and strLRA
    ''' backs CurrentLRA, so search by property name when tracing a value.
    ''' </summary>
    Private strCT1 As String = String.Empty
    Private strCT2 As String = String.Empty
    Private strDLT As String = String.Empty
    Private strLRA As String = String.Empty
    Private strDemandInput As String = String.Empty
    Private strDemandForced As String = String.Empty
    Private strRelayStatus As String = String.Empty
    Private strCompressorStatus As String = String.Empty
    Private strInjection As String = String.Empty
    Private strWarning As String = String.Empty
    ''' <summary>
    ''' AlertDisplay and AlertBeingDisplayed have separate fields, so setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Private strAlertDisplay As String = String.Empty
    Private strActiveAlarm As String = String.Empty
    Private strModuleVoltage As String = String.Empty
    Private strLineVoltage As String = String.Empty
    Private strISVal As String = String.Empty
    Private strIR As String = String.Empty
    ''' <summary>
    ''' strLineFrequency, strOperatingVoltage, strRMS, strTrip and strLockOut are separate from the
    ''' strstatus_ fields with similar names further down. Setting LineFrequency does not change
    ''' status_LineFrequency, and the reverse holds too.
    ''' </summary>
    Private strLineFrequency As String = String.Empty
    Private strOperatingVoltage As String = String.Empty
    Private strLockOut As String = String.Empty
    Private strTrip As String = String.Empty
    Private strAddress As String = String.Empty
    Private strCOMSetting As String = String.Empty
    Private strProtocol As String = String.Empty
    Private strRMS As String = String.Empty
    Private strFirmwareVersion As String = String.Empty
    Private strProductName As String = String.Empty
    Private strProductCode As String = String.Empty

    Private strPhase As String = String.Empty
    Private strShortCyclingCode3 As String = String.Empty
    ''' <summary>
    ''' This is an Integer that stays 0 until PhaseNo is set; the textual phase is held separately
    ''' in strPhase.
    ''' </summary>
    Private intPhaseNo As Integer
    Private strPartNumber As String = String.Empty

    ''' <summary>
    ''' Both thermistor flags default to False until set.
    ''' </summary>
    Private blnThermistor_TopCap As Boolean
    Private blnThermistor_193F As Boolean
    ''' <summary>
    ''' Despite its prefix, this field is a String and backs the String property Solenoid, so it
    ''' holds text and starts empty.
    ''' </summary>
    Private blnSolenoid As String = String.Empty
    Private strSolenoidWorkStatus As String = String.Empty
    Private strEXVOpenPosition As String = String.Empty
    Private strAnalogInputVoltageValue As String = String.Empty
    Private strMinimumCapacity As String = String.Empty
    Private strCompressorRunningCapacity As String = String.Empty
    Private strCapacityRequestedByAnalogInput As String = String.Empty
    Private strStatus_Parity As String = String.Empty
    Private strNetworkMode As String = String.Empty
    Private strAlertBeingDisplayed As String = String.Empty
    Private strstatus_LineFrequency As String = String.Empty
    Private strstatus_OperatingVoltage As String = String.Empty
    Private strstatus_RMS As String = String.Empty
    Private strstatus_Trip As String = String.Empty
    Private strstatus_LockOut As String = String.Empty
    Private strDeviceID As String = String.Empty
    ''' <summary>
    ''' This is a public field, not a property. It starts at 1, and callers read and change it
    ''' directly.
    ''' </summary>
    Public DataLogRowNo As Integer = 1
    ''' <summary>
    ''' Logging starts off until DataLoggingEnabled is set.
    ''' </summary>
    Private blnDataLoggingEnabled As Boolean
    Private blnAutoSaveLoggedData As Boolean = False
    ''' <summary>
    ''' The default auto-save time is 3600; nothing in this class attaches a unit to it or limits
    ''' it.
    ''' </summary>
    Private intAutoSaveTime As Integer = 3600
    ''' <summary>
    ''' With no initializer, this holds the default Date value until AutoSaveStartTime is set.
    ''' </summary>
    Private dtAutoSaveStartTime As Date
    ''' <summary>
    ''' blnAutoLog and blnRestartLogging both default to False.
    ''' </summary>
    Private blnAutoLog As Boolean
    Private blnRestartLogging As Boolean

    ''' <summary>
    ''' Unlike the other string fields it has no initializer, so SensorTemp returns Nothing until it
    ''' is set.
    ''' </summary>
    Private _SensorTemp As String
    ''' <summary>
    ''' The default log interval is 60; like AutoSaveTime, it is stored as given.
    ''' </summary>
    Private _LogIntervalSetting As Integer = 60


    ''' <summary>
    ''' The flag is only stored here; nothing in this class starts or stops logging when it changes.
    ''' </summary>
    Public Property DataLoggingEnabled() As Boolean
        Get
            Return blnDataLoggingEnabled
        End Get
        Set(Value As Boolean)
            blnDataLoggingEnabled = Value
        End Set
    End Property

    Public Property AutoSaveLoggedData() As Boolean
        Get
            Return blnAutoSaveLoggedData
        End Get
        Set(Value As Boolean)
            blnAutoSaveLoggedData = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Integer, including zero or a negative value, without checking.
    ''' </summary>
    Public Property AutoSaveTime() As Integer
        Get
            Return intAutoSaveTime
        End Get
        Set(Value As Integer)
            intAutoSaveTime = Value
        End Set
    End Property

    ''' <summary>
    ''' The date is stored as given; this class does not compare it with AutoSaveTime or with the
    ''' current time.
    ''' </summary>
    Public Property AutoSaveStartTime() As Date
        Get
            Return dtAutoSaveStartTime
        End Get
        Set(Value As Date)
            dtAutoSaveStartTime = Value
        End Set
    End Property

    Public Property AutoLog() As Boolean
        Get
            Return blnAutoLog
        End Get
        Set(Value As Boolean)
            blnAutoLog = Value
        End Set
    End Property

    Public Property RestartLogging() As Boolean
        Get
            Return blnRestartLogging
        End Get
        Set(Value As Boolean)
            blnRestartLogging = Value
        End Set
    End Property

    ''' <summary>
    ''' This can return Nothing, unlike the String.Empty-initialised properties, so callers that
    ''' concatenate or compare it should allow for that.
    ''' </summary>
    Public Property SensorTemp() As String
        Get
            Return _SensorTemp
        End Get
        Set(ByVal value As String)
            _SensorTemp = value
        End Set
    End Property

    Public Property LogIntervalSetting() As Integer
        Get
            Return _LogIntervalSetting
        End Get
        Set(ByVal value As Integer)
            _LogIntervalSetting = value
        End Set
    End Property

    Public Property DeviceID() As String
        Get
            Return (strDeviceID)
        End Get
        Set(ByVal value As String)
            strDeviceID = value
        End Set
    End Property

    ''' <summary>
    ''' Each status_ property has its own field, independent of LockOut, Trip, RMS, OperatingVoltage
    ''' and LineFrequency.
    ''' </summary>
    Public Property status_LockOut() As String
        Get
            Return (strstatus_LockOut)
        End Get
        Set(ByVal value As String)
            strstatus_LockOut = value
        End Set
    End Property
    Public Property status_Trip() As String
        Get
            Return (strstatus_Trip)
        End Get
        Set(ByVal value As String)
            strstatus_Trip = value
        End Set
    End Property
    Public Property status_RMS() As String
        Get
            Return (strstatus_RMS)
        End Get
        Set(ByVal value As String)
            strstatus_RMS = value
        End Set
    End Property
    Public Property status_OperatingVoltage() As String
        Get
            Return (strstatus_OperatingVoltage)
        End Get
        Set(ByVal value As String)
            strstatus_OperatingVoltage = value
        End Set
    End Property
    Public Property status_LineFrequency() As String
        Get
            Return (strstatus_LineFrequency)
        End Get
        Set(ByVal value As String)
            strstatus_LineFrequency = value
        End Set
    End Property
    Public Property AlertBeingDisplayed() As String
        Get
            Return (strAlertBeingDisplayed)
        End Get
        Set(ByVal value As String)
            strAlertBeingDisplayed = value
        End Set
    End Property

    ''' <summary>
    ''' This is backed by strStatus_Parity; the class has no Parity property without the prefix.
    ''' </summary>
    Public Property status_Parity() As String
        Get
            Return (strStatus_Parity)
        End Get
        Set(ByVal value As String)
            strStatus_Parity = value
        End Set
    End Property
    Public Property TimeInMin() As String
        Get
            Return (strTimeInMin)
        End Get
        Set(ByVal value As String)
            strTimeInMin = value
        End Set
    End Property

    Public Property TimeInHr() As String
        Get
            Return (strTimeInHours)
        End Get
        Set(ByVal value As String)
            strTimeInHours = value
        End Set
    End Property
    Public Property DayofWeek() As String
        Get
            Return (strDayofWeek)
        End Get
        Set(ByVal value As String)
            strDayofWeek = value
        End Set
    End Property
    Public Property Day() As String
        Get
            Return (strDay)
        End Get
        Set(ByVal value As String)
            strDay = value
        End Set
    End Property

    ''' <summary>
    ''' This is the numeric counterpart of Phase; this class does not keep the two in step.
    ''' </summary>
    Public Property PhaseNo() As Integer
        Get
            Return (intPhaseNo)
        End Get
        Set(ByVal value As Integer)
            intPhaseNo = value
        End Set
    End Property

    Public Property Phase() As String
        Get
            Return (strPhase)
        End Get
        Set(ByVal value As String)
            strPhase = value
        End Set
    End Property

    Public Property PartNumber() As String
        Get
            Return (strPartNumber)
        End Get
        Set(ByVal value As String)
            strPartNumber = value
        End Set
    End Property
    Public Property CurrentCT1() As String
        Get
            Return (strCT1)
        End Get
        Set(ByVal value As String)
            strCT1 = value
        End Set
    End Property
    Public Property Frequency() As String
        Get
            Return (strFrequency)
        End Get
        Set(ByVal value As String)
            strFrequency = value
        End Set
    End Property
    Public Property CurrentCT2() As String
        Get
            Return (strCT2)
        End Get
        Set(ByVal value As String)
            strCT2 = value
        End Set
    End Property
    Public Property TempDLT() As String
        Get
            Return (strDLT)
        End Get
        Set(ByVal value As String)
            strDLT = value
        End Set
    End Property
    Public Property CurrentLRA() As String
        Get
            Return (strLRA)
        End Get
        Set(ByVal value As String)
            strLRA = value
        End Set
    End Property
    Public Property DemandInput() As String
        Get
            Return (strDemandInput)
        End Get
        Set(ByVal value As String)
            strDemandInput = value
        End Set
    End Property
    Public Property DemandForced() As String
        Get
            Return (strDemandForced)
        End Get
        Set(ByVal value As String)
            strDemandForced = value
        End Set
    End Property
    Public Property RelayStatus() As String
        Get
            Return (strRelayStatus)
        End Get
        Set(ByVal value As String)
            strRelayStatus = value
        End Set
    End Property
    Public Property CompressorStatus() As String
        Get
            Return (strCompressorStatus)
        End Get
        Set(ByVal value As String)
            strCompressorStatus = value
        End Set
    End Property

    Public Property Injection() As String
        Get
            Return (strInjection)
        End Get
        Set(ByVal value As String)
            strInjection = value
        End Set
    End Property
    Public Property Warning() As String
        Get
            Return (strWarning)
        End Get
        Set(ByVal value As String)
            strWarning = value
        End Set
    End Property
    Public Property AlertDisplay() As String
        Get
            Return (strAlertDisplay)
        End Get
        Set(ByVal value As String)
            strAlertDisplay = value
        End Set
    End Property
    Public Property ActiveAlarm() As String
        Get
            Return (strActiveAlarm)
        End Get
        Set(ByVal value As String)
            strActiveAlarm = value
        End Set
    End Property

    Public Property ModuleVoltage() As String
        Get
            Return (strModuleVoltage)
        End Get
        Set(ByVal value As String)
            strModuleVoltage = value
        End Set
    End Property

    Public Property IR() As String
        Get
            Return (strIR)
        End Get
        Set(ByVal value As String)
            strIR = value
        End Set
    End Property
    Public Property ISVal() As String
        Get
            Return (strISVal)
        End Get
        Set(ByVal value As String)
            strISVal = value
        End Set
    End Property
    Public Property LineVoltage() As String
        Get
            Return (strLineVoltage)
        End Get
        Set(ByVal value As String)
            strLineVoltage = value
        End Set
    End Property
    ''' <summary>
    ''' This writes strLineFrequency only; status_LineFrequency keeps its own value.
    ''' </summary>
    Public Property LineFrequency() As String
        Get
            Return (strLineFrequency)
        End Get
        Set(ByVal value As String)
            strLineFrequency = value
        End Set
    End Property
    ''' <summary>
    ''' OperatingVoltage and status_OperatingVoltage are stored apart in the same way.
    ''' </summary>
    Public Property OperatingVoltage() As String
        Get
            Return (strOperatingVoltage)
        End Get
        Set(ByVal value As String)
            strOperatingVoltage = value
        End Set
    End Property
    ''' <summary>
    ''' LockOut and status_LockOut are stored apart, as are Trip, RMS and their status_ forms.
    ''' </summary>
    Public Property LockOut() As String
        Get
            Return (strLockOut)
        End Get
        Set(ByVal value As String)
            strLockOut = value
        End Set
    End Property

    Public Property ShortCyclingCode3() As String
        Get
            Return (strShortCyclingCode3)
        End Get
        Set(ByVal value As String)
            strShortCyclingCode3 = value
        End Set
    End Property

    Public Property Trip() As String
        Get
            Return (strTrip)
        End Get
        Set(ByVal value As String)
            strTrip = value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return (strAddress)
        End Get
        Set(ByVal value As String)
            strAddress = value
        End Set
    End Property
    Public Property COMSetting() As String
        Get
            Return (strCOMSetting)
        End Get
        Set(ByVal value As String)
            strCOMSetting = value
        End Set
    End Property
    Public Property Protocol() As String
        Get
            Return (strProtocol)
        End Get
        Set(ByVal value As String)
            strProtocol = value
        End Set
    End Property
    Public Property RMS() As String
        Get
            Return (strRMS)
        End Get
        Set(ByVal value As String)
            strRMS = value
        End Set
    End Property
    Public Property FirmwareVersion() As String
        Get
            Return (strFirmwareVersion)
        End Get
        Set(ByVal value As String)
            strFirmwareVersion = value
        End Set
    End Property

    Public Property ProductName() As String
        Get
            Return (strProductName)
        End Get
        Set(ByVal value As String)
            strProductName = value
        End Set
    End Property

    Public Property ProductCode() As String
        Get
            Return (strProductCode)
        End Get
        Set(ByVal value As String)
            strProductCode = value
        End Set
    End Property

    ''' <summary>
    ''' Along with Thermistor_193F, this is one of only two Boolean properties among the status
    ''' values. Both default to False.
    ''' </summary>
    Public Property Thermistor_TopCap() As Boolean
        Get
            Return (blnThermistor_TopCap)
        End Get
        Set(ByVal value As Boolean)
            blnThermistor_TopCap = value
        End Set
    End Property

    Public Property Thermistor_193F() As Boolean
        Get
            Return (blnThermistor_193F)
        End Get
        Set(ByVal value As Boolean)
            blnThermistor_193F = value
        End Set
    End Property
    ''' <summary>
    ''' This is declared String and backed by blnSolenoid, which is also a String, so it stores text
    ''' rather than a True/False flag.
    ''' </summary>
    Public Property Solenoid() As String
        Get
            Return (blnSolenoid)
        End Get
        Set(ByVal value As String)
            blnSolenoid = value
        End Set
    End Property
    Public Property SolenoidWorkStatus() As String
        Get
            Return (strSolenoidWorkStatus)
        End Get
        Set(ByVal value As String)
            strSolenoidWorkStatus = value
        End Set
    End Property
    Public Property EXVOpenPosition() As String
        Get
            Return (strEXVOpenPosition)
        End Get
        Set(ByVal value As String)
            strEXVOpenPosition = value
        End Set
    End Property

    Public Property AnalogInputVoltageValue() As String
        Get
            Return (strAnalogInputVoltageValue)
        End Get
        Set(ByVal value As String)
            strAnalogInputVoltageValue = value
        End Set
    End Property
    Public Property MinimumCapacity() As String
        Get
            Return (strMinimumCapacity)
        End Get
        Set(ByVal value As String)
            strMinimumCapacity = value
        End Set
    End Property
    Public Property CompressorRunningCapacity() As String
        Get
            Return (strCompressorRunningCapacity)
        End Get
        Set(ByVal value As String)
            strCompressorRunningCapacity = value
        End Set
    End Property
    Public Property CapacityRequestedByAnalogInput() As String
        Get
            Return (strCapacityRequestedByAnalogInput)
        End Get
        Set(ByVal value As String)
            strCapacityRequestedByAnalogInput = value
        End Set
    End Property

    ''' <summary>
    ''' NetworkMode, Protocol and COMSetting each hold their own string; setting one does not touch
    ''' the others.
    ''' </summary>
    Public Property NetworkMode() As String
        Get
            Return (strNetworkMode)
        End Get
        Set(ByVal value As String)
            strNetworkMode = value
        End Set
    End Property


End Class
