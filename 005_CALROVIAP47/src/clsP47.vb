''' <summary>
''' Holds plain data containers for a P47 device: its configuration settings, logged samples,
''' counters and alarm history, plus clsCoreP47_Device, which owns one instance of each. Every
''' property is a plain get/set over a private field, with no validation, conversion or change
''' notification. Most numeric settings and readings are stored as text, so any parsing and range
''' checks fall to the code that fills or reads these objects. Getters hand out the live field
''' objects (lists, arrays, sub-objects), so callers edit them in place, while setters swap in a new
''' reference.
''' </summary>
Public Class clsP47
''' <summary>
''' StartupTime has no As clause, so it accepts and returns a value of any type as Object, and reads
''' are late bound.
''' </summary>
Public Property StartupTime()
  Get
    Return m_StartupTime
  End Get
  Set(ByVal value)
    m_StartupTime = value
  End Set
End Property
  ''' <summary>
  ''' Declared without a type, so it is an Object field that stays Nothing until StartupTime is
  ''' assigned.
  ''' </summary>
  Dim m_StartupTime

End Class

Public Class clsP47_DeviceInfo

End Class

''' <summary>
''' Groups one device's configuration values and two editing or reading state flags, filled and read
''' field by field by its callers.
''' </summary>
Public Class clsP47_Config


  ''' <summary>
  ''' Tracks whether a configuration read has completed; it starts False, so a new instance reports
  ''' that nothing has been read yet.
  ''' </summary>
  Dim ReadConfig As Boolean = False
  ''' <summary>
  ''' Has no initializer, so it takes the Boolean default of False, the same starting state as
  ''' ReadConfig.
  ''' </summary>
  Dim blnEditConfigurationInfo As Boolean
  Property ReadConfigStatus() As Boolean
    Get

      Return ReadConfig
    End Get
    Set(ByVal value As Boolean)
      ReadConfig = value
    End Set
  End Property

  Property EditConfigurationInfo() As Boolean
    Get
      Return blnEditConfigurationInfo
    End Get
    Set(ByVal value As Boolean)
      blnEditConfigurationInfo = value
    End Set
  End Property

  Property ModelNumber() As String
    Get
      Return m_ModelNumber
    End Get
    Set(ByVal value As String)
      m_ModelNumber = value
    End Set
  End Property
  ''' <summary>
  ''' Every string field in this class starts empty rather than Nothing, so reading a property
  ''' before it is set gives a zero-length string; assigning Nothing through a setter still stores
  ''' Nothing.
  ''' </summary>
  Private m_ModelNumber As String = ""

  Property SeriallNumber() As String
    Get
      Return m_SeriallNumber
    End Get
    Set(ByVal value As String)
      m_SeriallNumber = value
    End Set
  End Property
  Private m_SeriallNumber As String = ""

  Property ApplicationCode() As String
    Get
      Return m_ApplicationCode
    End Get
    Set(ByVal value As String)
      m_ApplicationCode = value
    End Set
  End Property
  Private m_ApplicationCode As String = ""

  Property TemperatureCode() As String
    Get
      Return m_TemperatureCode
    End Get
    Set(ByVal value As String)
      m_TemperatureCode = value
    End Set
  End Property
  Private m_TemperatureCode As String = ""

  Property RefrigerantCode() As String
    Get
      Return m_RefrigerantCode
    End Get
    Set(ByVal value As String)
      m_RefrigerantCode = value
    End Set
  End Property
  Private m_RefrigerantCode As String = ""

  Property CustomerID() As String
    Get
      Return m_CustomerID
    End Get
    Set(ByVal value As String)
      m_CustomerID = value
    End Set
  End Property
  Private m_CustomerID As String = ""

  Property CustomerName() As String
    Get
      Return m_CustomerName
    End Get
    Set(ByVal value As String)
      m_CustomerName = value
    End Set
  End Property
  Private m_CustomerName As String = ""

  Property CustomerLocation() As String
    Get
      Return m_CustomerLocation
    End Get
    Set(ByVal value As String)
      m_CustomerLocation = value
    End Set
  End Property
  Private m_CustomerLocation As String = ""

  ''' <summary>
  ''' The trip threshold is kept as raw text and is stored separately from ScrollHighTempReset, so
  ''' any required ordering between the trip and reset values must be kept by the code that sets
  ''' them.
  ''' </summary>
  Property ScrollHighTempTrip() As String
    Get
      Return m_ScrollHighTempTrip
    End Get
    Set(ByVal value As String)
      m_ScrollHighTempTrip = value
    End Set
  End Property
  Private m_ScrollHighTempTrip As String = ""

  Property ScrollHighTempReset() As String
    Get
      Return m_ScrollHighTempReset
    End Get
    Set(ByVal value As String)
      m_ScrollHighTempReset = value
    End Set
  End Property
  Private m_ScrollHighTempReset As String = ""

  ''' <summary>
  ''' Event counts are stored as strings, not integers, so a value such as "3" must be parsed before
  ''' any arithmetic or comparison.
  ''' </summary>
  Property NoOfEventsForPhaseLockout() As String
    Get
      Return m_NoOfEventsForPhaseLockout
    End Get
    Set(ByVal value As String)
      m_NoOfEventsForPhaseLockout = value
    End Set
  End Property
  Private m_NoOfEventsForPhaseLockout As String = ""

  Property NoOfEventsForSHTLockout() As String
    Get
      Return m_NoOfEventsForSHTLockout
    End Get
    Set(ByVal value As String)
      m_NoOfEventsForSHTLockout = value
    End Set
  End Property
  Private m_NoOfEventsForSHTLockout As String = ""

  Property CompressorRuntimeAsShortCycle() As String
    Get
      Return m_CompressorRuntimeAsShortCycle
    End Get
    Set(ByVal value As String)
      m_CompressorRuntimeAsShortCycle = value
    End Set
  End Property
  Private m_CompressorRuntimeAsShortCycle As String = ""

  Property NoOfEventsForShortCycleWarning() As String
    Get
      Return m_NoOfEventsForShortCycleWarning
    End Get
    Set(ByVal value As String)
      m_NoOfEventsForShortCycleWarning = value
    End Set
  End Property
  Private m_NoOfEventsForShortCycleWarning As String = ""

  Property NoOfEventsForOilLubricationTempLockout() As String
    Get
      Return m_NoOfEventsForOilLubricationTempLockout
    End Get
    Set(ByVal value As String)
      m_NoOfEventsForOilLubricationTempLockout = value
    End Set
  End Property
  Private m_NoOfEventsForOilLubricationTempLockout As String = ""

  ''' <summary>
  ''' OilLubricationTempTrip and OilLubricationTempReset form a pair stored independently, like the
  ''' scroll high temperature pair, with no cross-check here.
  ''' </summary>
  Property OilLubricationTempTrip() As String
    Get
      Return m_OilLubricationTempTrip
    End Get
    Set(ByVal value As String)
      m_OilLubricationTempTrip = value
    End Set
  End Property
  Private m_OilLubricationTempTrip As String = ""

  Property OilLubricationTempReset() As String
    Get
      Return m_OilLubricationTempReset
    End Get
    Set(ByVal value As String)
      m_OilLubricationTempReset = value
    End Set
  End Property
  Private m_OilLubricationTempReset As String = ""

  ''' <summary>
  ''' The Enable flags below all start False, so every optional feature is off in a new
  ''' configuration until a caller turns it on.
  ''' </summary>
  Property EnableScrollHighTemp() As Boolean
    Get
      Return m_EnableScrollHighTemp
    End Get
    Set(ByVal value As Boolean)
      m_EnableScrollHighTemp = value
    End Set
  End Property
  Private m_EnableScrollHighTemp As Boolean = False

  Property EnableRemoteAlarm() As Boolean
    Get
      Return m_EnableRemoteAlarm
    End Get
    Set(ByVal value As Boolean)
      m_EnableRemoteAlarm = value
    End Set
  End Property
  Private m_EnableRemoteAlarm As Boolean = False


  Property EnableDebugMonitoringFeature() As Boolean
    Get
      Return m_EnableDebugMonitoringFeature
    End Get
    Set(ByVal value As Boolean)
      m_EnableDebugMonitoringFeature = value
    End Set
  End Property
  Private m_EnableDebugMonitoringFeature As Boolean = False

  Property EnableOilLubricationTempLockout() As Boolean
    Get
      Return m_EnableOilLubricationTempLockout
    End Get
    Set(ByVal value As Boolean)
      m_EnableOilLubricationTempLockout = value
    End Set
  End Property
  Private m_EnableOilLubricationTempLockout As Boolean = False

  Property EditCompressorInformation() As Boolean
    Get
      Return m_EditCompressorInformation
    End Get
    Set(ByVal value As Boolean)
      m_EditCompressorInformation = value
    End Set
  End Property
  Private m_EditCompressorInformation As Boolean = False

End Class
Public Class clsP47_DebugInfo

End Class
''' <summary>
''' Stores logged samples as separate lists, one per measured field. A record is the set of entries
''' at the same index across the lists, so callers must append to every list in step. The class does
''' not check that the lists have equal length.
''' </summary>
Public Class clsP47_DataLogging
  ''' <summary>
  ''' The getter returns the live list, so callers usually Add to it directly; the setter replaces
  ''' the list reference, and any other holder of the old list stops seeing new entries.
  ''' </summary>
  Property LoggedDate() As List(Of Date)
    Get
      Return dtDate
    End Get
    Set(ByVal value As List(Of Date))
      dtDate = value
    End Set
  End Property
  ''' <summary>
  ''' Created with New at construction, so each list starts empty and is not Nothing unless a setter
  ''' later assigns Nothing.
  ''' </summary>
  Private dtDate As New List(Of Date) ' Date

  Property PTCStatus() As List(Of String)
    Get
      Return strPTCStatus
    End Get
    Set(ByVal value As List(Of String))
      strPTCStatus = value
    End Set
  End Property
  Private strPTCStatus As New List(Of String)

  Property ScrollHighTempNTCStatus() As List(Of String)
    Get
      Return strScrollHighTempNTCStatus
    End Get
    Set(ByVal value As List(Of String))
      strScrollHighTempNTCStatus = value
    End Set
  End Property
  Private strScrollHighTempNTCStatus As New List(Of String)

  Property SpareTempNTCStatus() As List(Of String)
    Get
      Return strSpareTempNTCStatus
    End Get
    Set(ByVal value As List(Of String))
      strSpareTempNTCStatus = value
    End Set
  End Property
  Private strSpareTempNTCStatus As New List(Of String)

  Property LinePhaseVoltageStatus() As List(Of String)
    Get
      Return strLinePhaseVoltageStatus
    End Get
    Set(ByVal value As List(Of String))
      strLinePhaseVoltageStatus = value
    End Set
  End Property
  Private strLinePhaseVoltageStatus As New List(Of String)

  Property PilotVoltageStatus() As List(Of String)
    Get
      Return strPilotVoltageStatus
    End Get
    Set(ByVal value As List(Of String))
      strPilotVoltageStatus = value
    End Set
  End Property
  Private strPilotVoltageStatus As New List(Of String)

  Property L1VoltageStatus() As List(Of String)
    Get
      Return strL1VoltageStatus
    End Get
    Set(ByVal value As List(Of String))
      strL1VoltageStatus = value
    End Set
  End Property
  Private strL1VoltageStatus As New List(Of String)

  Property L2VoltageStatus() As List(Of String)
    Get
      Return strL2VoltageStatus
    End Get
    Set(ByVal value As List(Of String))
      strL2VoltageStatus = value
    End Set
  End Property
  Private strL2VoltageStatus As New List(Of String)

  Property L3VoltageStatus() As List(Of String)
    Get
      Return strL3VoltageStatus
    End Get
    Set(ByVal value As List(Of String))
      strL3VoltageStatus = value
    End Set
  End Property
  Private strL3VoltageStatus As New List(Of String)

  Property LineReverseVoltageStatus() As List(Of String)
    Get
      Return strLineReverseVoltageStatus
    End Get
    Set(ByVal value As List(Of String))
      strLineReverseVoltageStatus = value
    End Set
  End Property
  Private strLineReverseVoltageStatus As New List(Of String)

  Property OutputContactorRelayStatus() As List(Of String)
    Get
      Return strOutputContactorRelayStatus
    End Get
    Set(ByVal value As List(Of String))
      strOutputContactorRelayStatus = value
    End Set
  End Property
  Private strOutputContactorRelayStatus As New List(Of String)

  Property CompressorStatus() As List(Of String)
    Get
      Return strCompressorStatus
    End Get
    Set(ByVal value As List(Of String))
      strCompressorStatus = value
    End Set
  End Property
  Private strCompressorStatus As New List(Of String)

  Property WarningStatus() As List(Of String)
    Get
      Return strWarningStatus
    End Get
    Set(ByVal value As List(Of String))
      strWarningStatus = value
    End Set
  End Property
  Private strWarningStatus As New List(Of String)


  Property TripStatus() As List(Of String)
    Get
      Return strTripStatus
    End Get
    Set(ByVal value As List(Of String))
      strTripStatus = value
    End Set
  End Property
  Private strTripStatus As New List(Of String)

  Property LockoutStatus() As List(Of String)
    Get
      Return strLockoutStatus
    End Get
    Set(ByVal value As List(Of String))
      strLockoutStatus = value
    End Set
  End Property
  Private strLockoutStatus As New List(Of String)

  Property ConfigurationStatus() As List(Of String)
    Get
      Return strConfigurationStatus
    End Get
    Set(ByVal value As List(Of String))
      strConfigurationStatus = value
    End Set
  End Property
  Private strConfigurationStatus As New List(Of String)

  Property ScrollHighTemp() As List(Of String)
    Get
      Return strScrollHighTemp
    End Get
    Set(ByVal value As List(Of String))
      strScrollHighTemp = value
    End Set
  End Property
  Private strScrollHighTemp As New List(Of String)

  Property PilotVoltageValue() As List(Of String)
    Get
      Return strPilotVoltageValue
    End Get
    Set(ByVal value As List(Of String))
      strPilotVoltageValue = value
    End Set
  End Property
  Private strPilotVoltageValue As New List(Of String)

  ''' <summary>
  ''' AlertCode is also kept as strings, one per logged record, in step with LoggedDate.
  ''' </summary>
  Property AlertCode() As List(Of String)
    Get
      Return strAlertCode
    End Get
    Set(ByVal value As List(Of String))
      strAlertCode = value
    End Set
  End Property
  Private strAlertCode As New List(Of String)

End Class

''' <summary>
''' Holds counters and recent alarms as fixed-size string arrays. Each array's preset size comes
''' from its declared upper bound, and a caller can replace that through the setter.
''' </summary>
Public Class clsP47_History
  Property SevenDayCompressorStarts() As String()
    Get
      Return m_SevenDayCompressorStarts
    End Get
    Set(ByVal value As String())
      ' The setter accepts an array of any length and replaces the preallocated one, so code that
      ' indexes up to 8 must not assume the size still holds after an assignment.
      m_SevenDayCompressorStarts = value
    End Set
  End Property
  ''' <summary>
  ''' In VB the 8 is an upper bound, so this array has 9 elements, indices 0 through 8, each Nothing
  ''' until filled.
  ''' </summary>
  Private m_SevenDayCompressorStarts(8) As String


  Property SevenDayCompressorShortCycle() As String()
    Get
      Return m_SevenDayCompressorShortCycle
    End Get
    Set(ByVal value As String())
      m_SevenDayCompressorShortCycle = value
    End Set
  End Property
  Private m_SevenDayCompressorShortCycle(8) As String

  Property SevenDayCompressorRuns() As String()
    Get
      Return m_SevenDayCompressorRuns
    End Get
    Set(ByVal value As String())
      m_SevenDayCompressorRuns = value
    End Set
  End Property
  Private m_SevenDayCompressorRuns(8) As String

  Property TotalCompressorStarts() As String
    Get
      Return m_TotalCompressorStarts
    End Get
    Set(ByVal value As String)
      m_TotalCompressorStarts = value
    End Set
  End Property
  ''' <summary>
  ''' The total counters are single strings that start empty, separate from the per-slot arrays
  ''' above.
  ''' </summary>
  Private m_TotalCompressorStarts As String = ""

  Property TotalCompressorShortCycle() As String
    Get
      Return m_TotalCompressorShortCycle
    End Get
    Set(ByVal value As String)
      m_TotalCompressorShortCycle = value
    End Set
  End Property
  Private m_TotalCompressorShortCycle As String = ""


  Property TotalCompressorRuns() As String
    Get
      Return m_TotalCompressorRuns
    End Get
    Set(ByVal value As String)
      m_TotalCompressorRuns = value
    End Set
  End Property
  Private m_TotalCompressorRuns As String = ""


  ''' <summary>
  ''' A two-dimensional array property; the getter returns the live array, so writes such as
  ''' value(3, 2) = "5" change this object's data directly.
  ''' </summary>
  Property SevenDayCode1to17() As String(,)
    Get
      Return m_SevenDayCode1to17
    End Get
    Set(ByVal value As String(,))
      m_SevenDayCode1to17 = value
    End Set
  End Property
  ''' <summary>
  ''' Both bounds are upper bounds, so the array is 18 by 9, indices 0 to 17 and 0 to 8, for 162
  ''' cells in all.
  ''' </summary>
  Private m_SevenDayCode1to17(17, 8) As String

  Property TotalCode1to17() As String()
    Get
      Return m_TotalCode1to17
    End Get
    Set(ByVal value As String())
      m_TotalCode1to17 = value
    End Set
  End Property
  ''' <summary>
  ''' Upper bound 17 gives 18 elements, indices 0 to 17.
  ''' </summary>
  Private m_TotalCode1to17(17) As String

  Property TenMostRecentAlarms() As String()
    Get
      Return m_TenMostRecentAlarms
    End Get
    Set(ByVal value As String())
      m_TenMostRecentAlarms = value
    End Set
  End Property
  ''' <summary>
  ''' Upper bound 10 gives 11 elements, indices 0 to 10. TenMostRecentAlarmsTimeStamp has the same
  ''' size, so entries at the same index belong together.
  ''' </summary>
  Private m_TenMostRecentAlarms(10) As String

  Property TenMostRecentAlarmsTimeStamp() As String()
    Get
      Return m_TenMostRecentAlarmsTimeStamp
    End Get
    Set(ByVal value As String())
      m_TenMostRecentAlarmsTimeStamp = value
    End Set
  End Property
  Private m_TenMostRecentAlarmsTimeStamp(10) As String

End Class







''' <summary>
''' Aggregates every data part of a single device, identified by DeviceIndex, so callers pass one
''' object per device instead of several.
''' </summary>
Public Class clsCoreP47_Device

  ''' <summary>
  ''' Each part is created eagerly with New, so a fresh device has non-null parts ready to fill
  ''' without extra setup.
  ''' </summary>
  Private objP47_Config As New clsP47_Config
  Private objP47_DebugInfo As New clsP47_DebugInfo
  Private objP47_Device As New clsP47_DeviceInfo
  Private objP47_History As New clsP47_History
  Private objP47_Status As New clsP47_Status

  ''' <summary>
  ''' DeviceIndex is not initialized and starts at 0, so a device that has not been assigned an
  ''' index looks like index 0.
  ''' </summary>
  Property DeviceIndex() As Integer
    Get
      Return _DeviceIndex
    End Get
    Set(ByVal value As Integer)
      _DeviceIndex = value
    End Set
  End Property
  Private _DeviceIndex As Integer


  ''' <summary>
  ''' The getter returns the owned instance itself, so changes made through it, such as
  ''' P47_Config.ModelNumber = "X", update this device directly.
  ''' </summary>
  Property P47_Config() As clsP47_Config
    Get
      Return Me.objP47_Config
    End Get
    Set(ByVal value As clsP47_Config)
      ' Assigning replaces the owned object; assigning Nothing is accepted, and later reads then
      ' return Nothing.
      objP47_Config = value
    End Set
  End Property

  Property P47_DebugInfo() As clsP47_DebugInfo
    Get
      Return Me.objP47_DebugInfo
    End Get
    Set(ByVal value As clsP47_DebugInfo)
      objP47_DebugInfo = value
    End Set
  End Property

  Property P47_Device() As clsP47_DeviceInfo
    Get
      Return Me.objP47_Device
    End Get
    Set(ByVal value As clsP47_DeviceInfo)
      objP47_Device = value
    End Set
  End Property

  Property P47_History() As clsP47_History
    Get
      Return Me.objP47_History
    End Get
    Set(ByVal value As clsP47_History)
      objP47_History = value
    End Set
  End Property

  ''' <summary>
  ''' P47_Status follows the same pattern: a getter that returns the live object and a setter that
  ''' swaps the reference.
  ''' </summary>
  Property P47_Status() As clsP47_Status
    Get
      Return Me.objP47_Status
    End Get
    Set(ByVal value As clsP47_Status)
      objP47_Status = value
    End Set
  End Property
End Class
