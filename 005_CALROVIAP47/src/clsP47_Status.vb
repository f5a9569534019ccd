''' <summary>
''' Holds one module's readings and settings, all kept as display text. Every string starts empty
''' and is only changed by assignment; this class does no parsing or checking.
''' </summary>
Public Class clsP47_Status

    ''' <summary>
    ''' Must hold text that CInt can read. ReturnDeviceLogID converts it to find a device, and an
    ''' empty or non-numeric value makes that lookup throw.
    ''' </summary>
    Private _DeviceID As String = ""
    ''' <summary>
    ''' The getter returns exactly what was last assigned. Assigning Nothing replaces the empty
    ''' default, so later reads return Nothing instead of "", and a caller reading .Length on it
    ''' would then throw.
    ''' </summary>
    Public Property DeviceID() As String
        Get
            Return _DeviceID
        End Get
        Set(ByVal value As String)
            _DeviceID = value
        End Set
    End Property

    Private m_PTCStatus As String = ""
    ''' <summary>
    ''' Like the other status strings, the setter stores text without trimming or changing case, so
    ''' "OK" and "ok " stay different values and any equality test on them is exact.
    ''' </summary>
    Public Property PTCStatus() As String
        Get
            Return m_PTCStatus
        End Get
        Set(ByVal value As String)
            m_PTCStatus = value
        End Set
    End Property

    Private m_ScrollHighTempNTCStatus As String = ""
    ''' <summary>
    ''' This status and the ScrollHighTemp reading are separate fields. Writing one leaves the other
    ''' unchanged, so a status can describe a reading from an earlier update unless the caller
    ''' assigns both together.
    ''' </summary>
    Public Property ScrollHighTempNTCStatus() As String
        Get
            Return m_ScrollHighTempNTCStatus
        End Get
        Set(ByVal value As String)
            m_ScrollHighTempNTCStatus = value
        End Set
    End Property

    Private m_SpareTempNTCStatus As String = ""
    ''' <summary>
    ''' This status is linked to SpareTempValue only by name. The two are assigned independently,
    ''' and an empty status says nothing about whether a value is present.
    ''' </summary>
    Public Property SpareTempNTCStatus() As String
        Get
            Return m_SpareTempNTCStatus
        End Get
        Set(ByVal value As String)
            m_SpareTempNTCStatus = value
        End Set
    End Property

    Private m_LinePhaseVoltageStatus As String = ""
    Public Property LinePhaseVoltageStatus() As String
        Get
            Return m_LinePhaseVoltageStatus
        End Get
        Set(ByVal value As String)
            m_LinePhaseVoltageStatus = value
        End Set
    End Property


    Private m_PilotVoltageStatus As String = ""
    ''' <summary>
    ''' PilotVoltageStatus and the PilotVoltage reading are stored apart, so the status text is
    ''' never derived from the voltage text here.
    ''' </summary>
    Public Property PilotVoltageStatus() As String
        Get
            Return m_PilotVoltageStatus
        End Get
        Set(ByVal value As String)
            m_PilotVoltageStatus = value
        End Set
    End Property


    ''' <summary>
    ''' L1Voltage, L2Voltage and L3Voltage are independent strings; nothing here ties them to
    ''' LinePhaseVoltageStatus.
    ''' </summary>
    Private m_L1Voltage As String = ""
    Public Property L1Voltage() As String
        Get
            Return m_L1Voltage
        End Get
        Set(ByVal value As String)
            m_L1Voltage = value
        End Set
    End Property

    Private m_L2Voltage As String = ""
    Public Property L2Voltage() As String
        Get
            Return m_L2Voltage
        End Get
        Set(ByVal value As String)
            m_L2Voltage = value
        End Set
    End Property

    Private m_L3Voltage As String = ""
    Public Property L3Voltage() As String
        Get
            Return m_L3Voltage
        End Get
        Set(ByVal value As String)
            m_L3Voltage = value
        End Set
    End Property


    Private m_LineReverseVoltageStatus As String = ""
    ''' <summary>
    ''' The reverse-voltage status is kept apart from LinePhaseVoltageStatus and the L1 to L3
    ''' readings, and none of these values updates another.
    ''' </summary>
    Public Property LineReverseVoltageStatus() As String
        Get
            Return m_LineReverseVoltageStatus
        End Get
        Set(ByVal value As String)
            m_LineReverseVoltageStatus = value
        End Set
    End Property


    Private m_OutputContactorRelayStatus As String = ""
    ''' <summary>
    ''' The contactor relay status and CompressorStatus are separate strings, so nothing here keeps
    ''' them consistent with each other.
    ''' </summary>
    Public Property OutputContactorRelayStatus() As String
        Get
            Return m_OutputContactorRelayStatus
        End Get
        Set(ByVal value As String)
            m_OutputContactorRelayStatus = value
        End Set
    End Property

    Private m_CompressorStatus As String = ""
    Public Property CompressorStatus() As String
        Get
            Return m_CompressorStatus
        End Get
        Set(ByVal value As String)
            m_CompressorStatus = value
        End Set
    End Property

    Private m_WarningStatus As String = ""
    ''' <summary>
    ''' The warning, trip and lockout texts are three independent fields. Setting LockoutStatus does
    ''' not set or clear TripStatus or WarningStatus, so a caller clearing a fault has to assign
    ''' each one.
    ''' </summary>
    Public Property WarningStatus() As String
        Get
            Return m_WarningStatus
        End Get
        Set(ByVal value As String)
            m_WarningStatus = value
        End Set
    End Property


    Private m_TripStatus As String = ""
    Public Property TripStatus() As String
        Get
            Return m_TripStatus
        End Get
        Set(ByVal value As String)
            m_TripStatus = value
        End Set
    End Property

    Private m_LockoutStatus As String = ""
    Public Property LockoutStatus() As String
        Get
            Return m_LockoutStatus
        End Get
        Set(ByVal value As String)
            m_LockoutStatus = value
        End Set
    End Property


    Private m_ConfigurationStatus As String = ""
    ''' <summary>
    ''' ConfigurationStatus is a reported state. It is not built from the configuration strings
    ''' further down, such as BaudRate or DIPSwitchSetting.
    ''' </summary>
    Public Property ConfigurationStatus() As String
        Get
            Return m_ConfigurationStatus
        End Get
        Set(ByVal value As String)
            m_ConfigurationStatus = value
        End Set
    End Property


    ''' <summary>
    ''' The temperatures are stored as text and carry no unit. ConvertToCelsius and
    ''' ConvertToFarenheit work on Double, so callers parse the text before converting.
    ''' </summary>
    Private m_ScrollHighTemp As String = ""
    Public Property ScrollHighTemp() As String
        Get
            Return m_ScrollHighTemp
        End Get
        Set(ByVal value As String)
            m_ScrollHighTemp = value
        End Set
    End Property


    Private m_SpareTempValue As String = ""
    ''' <summary>
    ''' Because the value is text, its decimal separator is whatever the writer used. Parsing "72.5"
    ''' under a culture whose decimal separator is a comma does not yield 72.5, so callers should
    ''' parse it with a fixed culture.
    ''' </summary>
    Public Property SpareTempValue() As String
        Get
            Return m_SpareTempValue
        End Get
        Set(ByVal value As String)
            m_SpareTempValue = value
        End Set
    End Property

    Private m_PilotVoltage As String = ""
    ''' <summary>
    ''' This reading is independent of PilotVoltageStatus. Assigning a new voltage does not refresh
    ''' the status text.
    ''' </summary>
    Public Property PilotVoltage() As String
        Get
            Return m_PilotVoltage
        End Get
        Set(ByVal value As String)
            m_PilotVoltage = value
        End Set
    End Property


    Private m_AlertCode As String = ""
    ''' <summary>
    ''' The alert code is kept as given, so "07" and "7" are different values and an exact text
    ''' match treats them as unrelated codes.
    ''' </summary>
    Public Property AlertCode() As String
        Get
            Return m_AlertCode
        End Get
        Set(ByVal value As String)
            m_AlertCode = value
        End Set
    End Property


    Private m_FirmwareVersion As String = ""
    ''' <summary>
    ''' Versions compared as strings sort character by character. For example, "10" comes before "9"
    ''' under ordinal comparison, so any ordering check must parse the parts first.
    ''' </summary>
    Public Property FirmwareVersion() As String
        Get
            Return m_FirmwareVersion
        End Get
        Set(ByVal value As String)
            m_FirmwareVersion = value
        End Set
    End Property


    Private m_ModuleModelNumber As String = ""
    ''' <summary>
    ''' Module identifiers and asset identifiers are separate pairs. ModuleModelNumber is not copied
    ''' to or checked against AssetModelNumber.
    ''' </summary>
    Public Property ModuleModelNumber() As String
        Get
            Return m_ModuleModelNumber
        End Get
        Set(ByVal value As String)
            m_ModuleModelNumber = value
        End Set
    End Property

    Private m_AssetSerialNumber As String = ""
    ''' <summary>
    ''' AssetSerialNumber and ModuleSerialNumber can hold different text, and neither one is filled
    ''' in from the other.
    ''' </summary>
    Public Property AssetSerialNumber() As String
        Get
            Return m_AssetSerialNumber
        End Get
        Set(ByVal value As String)
            m_AssetSerialNumber = value
        End Set
    End Property


    Private m_AssetModelNumber As String = ""
    Public Property AssetModelNumber() As String
        Get
            Return m_AssetModelNumber
        End Get
        Set(ByVal value As String)
            m_AssetModelNumber = value
        End Set
    End Property


    Private m_ModuleSerialNumber As String = ""
    Public Property ModuleSerialNumber() As String
        Get
            Return m_ModuleSerialNumber
        End Get
        Set(ByVal value As String)
            m_ModuleSerialNumber = value
        End Set
    End Property

    Private m_DivisionName As String = ""
    Public Property DivisionName() As String
        Get
            Return m_DivisionName
        End Get
        Set(ByVal value As String)
            m_DivisionName = value
        End Set
    End Property

    Private m_ProductCode As String = ""
    ''' <summary>
    ''' ProductCode, ProductName and ProductType are three free-standing strings. Nothing looks one
    ''' up from another, so a code can sit beside a name that does not match it.
    ''' </summary>
    Public Property ProductCode() As String
        Get
            Return m_ProductCode
        End Get
        Set(ByVal value As String)
            m_ProductCode = value
        End Set
    End Property

    Private m_ProductName As String = ""
    Public Property ProductName() As String
        Get
            Return m_ProductName
        End Get
        Set(ByVal value As String)
            m_ProductName = value
        End Set
    End Property


    Private m_ProductType As String = ""
    Public Property ProductType() As String
        Get
            Return m_ProductType
        End Get
        Set(ByVal value As String)
            m_ProductType = value
        End Set
    End Property


    ''' <summary>
    ''' Stored as reported text only; Convert2BytesToShort and Convert3BytesToInt always read high
    ''' byte first and never consult this value.
    ''' </summary>
    Private m_EndianConvention As String = ""
    Public Property EndianConvention() As String
        Get
            Return m_EndianConvention
        End Get
        Set(ByVal value As String)
            m_EndianConvention = value
        End Set
    End Property


    Private m_DIPSwitchSetting As String = ""
    ''' <summary>
    ''' The switch setting is stored undecoded. SlaveAddress, BaudRate and Parity are not derived
    ''' from it here and can disagree with it.
    ''' </summary>
    Public Property DIPSwitchSetting() As String
        Get
            Return m_DIPSwitchSetting
        End Get
        Set(ByVal value As String)
            m_DIPSwitchSetting = value
        End Set
    End Property


    Private m_SlaveAddress As String = ""
    ''' <summary>
    ''' The address is text, so "01" and "1" are distinct here even though both would parse to the
    ''' same number.
    ''' </summary>
    Public Property SlaveAddress() As String
        Get
            Return m_SlaveAddress
        End Get
        Set(ByVal value As String)
            m_SlaveAddress = value
        End Set
    End Property


    Private m_BaudRate As String = ""
    ''' <summary>
    ''' BaudRate is text such as "9600". It is not checked against any list of rates.
    ''' </summary>
    Public Property BaudRate() As String
        Get
            Return m_BaudRate
        End Get
        Set(ByVal value As String)
            m_BaudRate = value
        End Set
    End Property

    Private m_Parity As String = ""
    Public Property Parity() As String
        Get
            Return m_Parity
        End Get
        Set(ByVal value As String)
            m_Parity = value
        End Set
    End Property

    Private m_Network As String = ""
    Public Property Network() As String
        Get
            Return m_Network
        End Get
        Set(ByVal value As String)
            m_Network = value
        End Set
    End Property


    Private m_ShortCycleWarningLockout As String = ""
    ''' <summary>
    ''' ShortCycleWarningLockout and NTCProtection hold settings text. They are separate from the
    ''' LockoutStatus and NTC status readings above and do not change them.
    ''' </summary>
    Public Property ShortCycleWarningLockout() As String
        Get
            Return m_ShortCycleWarningLockout
        End Get
        Set(ByVal value As String)
            m_ShortCycleWarningLockout = value
        End Set
    End Property

    Private m_NTCProtection As String = ""
    Public Property NTCProtection() As String
        Get
            Return m_NTCProtection
        End Get
        Set(ByVal value As String)
            m_NTCProtection = value
        End Set
    End Property

    Private m_CommSettings As String = ""
    ''' <summary>
    ''' CommSettings is not composed from BaudRate, Parity, SlaveAddress or Network. Changing any of
    ''' those leaves this string as it was, so it can go stale.
    ''' </summary>
    Public Property CommSettings() As String
        Get
            Return m_CommSettings
        End Get
        Set(ByVal value As String)
            m_CommSettings = value
        End Set
    End Property

    ''' <summary>
    ''' This is a per-device flag, separate from the module-wide blnDataLoggingEnabled, so the two
    ''' can disagree.
    ''' </summary>
    Private m_DataLoggingEnabled As Boolean = False
    Public Property DataLoggingEnabled() As Boolean
        Get
            Return m_DataLoggingEnabled
        End Get
        Set(ByVal value As Boolean)
            m_DataLoggingEnabled = value
        End Set
    End Property


    ''' <summary>
    ''' AutoLog and DataLoggingEnabled are set independently. Turning AutoLog on does not enable
    ''' logging in this object.
    ''' </summary>
    Private m_AutoLog As Boolean = False
    Public Property AutoLog() As Boolean
        Get
            Return m_AutoLog
        End Get
        Set(ByVal value As Boolean)
            m_AutoLog = value
        End Set
    End Property


    ''' <summary>
    ''' Starts at 0 for each new device object.
    ''' </summary>
    Private m_DataLogRowNo As Integer = 0
    ''' <summary>
    ''' The counter is not advanced here; it changes only by assignment. With VB's default overflow
    ''' checking, a caller doing DataLogRowNo += 1 when the value is 2147483647 gets an
    ''' OverflowException.
    ''' </summary>
    Public Property DataLogRowNo() As Integer
        Get
            Return m_DataLogRowNo
        End Get
        Set(ByVal value As Integer)
            m_DataLogRowNo = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 60 and is not range-checked, so zero or negative values are accepted.
    ''' </summary>
    Private _LogIntervalSetting As Integer = 60
    ''' <summary>
    ''' The interval is an instance field, so changing it on one device object leaves every other
    ''' device object at its own value, which starts at 60 on creation.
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
