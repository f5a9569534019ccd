''' <summary>
''' Holds one module's configuration as plain settable properties. It covers identification (model
''' numbers, serial numbers, rack and date parts), protection settings such as trip points, delays
''' and phase checks, and four Boolean enable flags for P510. Every setter stores its value
''' unchanged and every getter returns it, with no parsing, range checks or events. Any validation
''' or conversion to and from device values therefore happens in the caller. ReadConfigStatus is the
''' only property not backed by a field of this class.
''' </summary>
Public Class clsCPA_Config

    ''' <summary>
    ''' The model number is held both whole and in three separate parts. The class never derives one
    ''' from the others, so a caller that changes one must update the others itself.
    ''' </summary>
    Private strModelNumber1 As String = ""
    Private strModelNumber2 As String = ""
    Private strModelNumber3 As String = ""
    Private strModelNumber As String = ""
    Private strSerialNumber As String = ""
    Private strModulePartNumber As String = ""
    Private strModuleSerialNumber As String = ""
    Private strRackNumber As String = ""
    ''' <summary>
    ''' These date fields, and every setting below them down to strMCC, have no initializer. Their
    ''' getters return Nothing rather than an empty string until set, so code that calls string
    ''' methods on them must allow for that.
    ''' </summary>
    Private strDate As String
    Private strMonth As String
    Private strYear As String
    Private strDLTTripPoint As String
    Private strDLTWaitTime As String
    Private strDLTResetTime As String
    Private strLowVoltageTripSetPoint As String
    Private strOpenCircuitWarningDelayTime As String
    Private strHighDischargeLineTemp As String
    Private strSystemPressureTrip As String
    Private strLockOutonLockRotor As String
    Private strMissingPhase As String
    Private strReversePhase As String
    Private strMinONTime As String
    Private strMinOFFTime As String
    Private strShortCycling As String
    Private strLowVoltage As String
    Private strMCC As String
    ''' <summary>
    ''' These start as String.Empty, unlike the settings above, so reading them before any
    ''' assignment gives an empty string.
    ''' </summary>
    Private strDeviceID As String = String.Empty
    Private strLockOut As String = String.Empty
    Private strShortCyclingCode3 As String = String.Empty
    ''' <summary>
    ''' Starts False until a caller sets EditConfigurationInfo.
    ''' </summary>
    Private blnEditConfigurationInfo As Boolean
    Public Prope As Object


    Public Property EditConfigurationInfo() As Boolean
        Get
            Return blnEditConfigurationInfo
        End Get
        Set(ByVal value As Boolean)
            blnEditConfigurationInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes ReadConfig rather than one of the fields listed here, so its value is not
    ''' held in this class's own storage.
    ''' </summary>
    Public Property ReadConfigStatus() As Boolean
        Get
            Return ReadConfig
        End Get
        Set(ByVal value As Boolean)
            ReadConfig = value
        End Set
    End Property
    ''' <summary>
    ''' LockOut starts as an empty string and is stored apart from LockOutonLockRotor; setting one
    ''' leaves the other untouched.
    ''' </summary>
    Public Property LockOut() As String
        Get
            Return strLockOut
        End Get
        Set(ByVal value As String)
            strLockOut = value
        End Set
    End Property
    ''' <summary>
    ''' Each of the data classes carries its own DeviceID; this one is independent of the copies in
    ''' the debug, device and history classes.
    ''' </summary>
    Public Property DeviceID() As String
        Get
            Return strDeviceID
        End Get
        Set(ByVal value As String)
            strDeviceID = value
        End Set
    End Property

    Public Property ModelNumber() As String
        Get
            Return strModelNumber
        End Get
        Set(ByVal value As String)
            strModelNumber = value
        End Set
    End Property
    Public Property ModelNumber1() As String
        Get
            Return strModelNumber1
        End Get
        Set(ByVal value As String)
            strModelNumber1 = value
        End Set
    End Property
    Public Property ModelNumber2() As String
        Get
            Return strModelNumber2
        End Get
        Set(ByVal value As String)
            strModelNumber2 = value
        End Set
    End Property
    Public Property ModelNumber3() As String
        Get
            Return strModelNumber3
        End Get
        Set(ByVal value As String)
            strModelNumber3 = value
        End Set
    End Property
    Public Property SerialNumber() As String
        Get
            Return strSerialNumber
        End Get
        Set(ByVal value As String)
            strSerialNumber = value
        End Set
    End Property
    Public Property ModulePartNumber() As String
        Get
            Return strModulePartNumber
        End Get
        Set(ByVal value As String)
            strModulePartNumber = value
        End Set
    End Property
    Public Property ModuleSerialNumber() As String
        Get
            Return strModuleSerialNumber
        End Get
        Set(ByVal value As String)
            strModuleSerialNumber = value
        End Set
    End Property
    Public Property RackNumber() As String
        Get
            Return strRackNumber
        End Get
        Set(ByVal value As String)
            strRackNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Date, month and year are three independent strings; nothing here checks that they form a
    ''' valid date or combines them.
    ''' </summary>
    Public Property ConfigDate() As String
        Get
            Return strDate
        End Get
        Set(ByVal value As String)
            strDate = value
        End Set
    End Property
    Public Property ConfigMonth() As String
        Get
            Return strMonth
        End Get
        Set(ByVal value As String)
            strMonth = value
        End Set
    End Property
    Public Property ConfigYear() As String
        Get
            Return strYear
        End Get
        Set(ByVal value As String)
            strYear = value
        End Set
    End Property
    ''' <summary>
    ''' Trip points, times and temperatures are stored as whatever text the caller supplies; no
    ''' unit, number format or range is enforced here.
    ''' </summary>
    Public Property DLTTripPoint() As String
        Get
            Return strDLTTripPoint
        End Get
        Set(ByVal value As String)
            strDLTTripPoint = value
        End Set
    End Property
    Public Property DLTWaitTime() As String
        Get
            Return strDLTWaitTime
        End Get
        Set(ByVal value As String)
            strDLTWaitTime = value
        End Set
    End Property
    Public Property DLTResetTime() As String
        Get
            Return strDLTResetTime
        End Get
        Set(ByVal value As String)
            strDLTResetTime = value
        End Set
    End Property
    Public Property LowVoltageTripSetPoint() As String
        Get
            Return strLowVoltageTripSetPoint
        End Get
        Set(ByVal value As String)
            strLowVoltageTripSetPoint = value
        End Set
    End Property
    Public Property OpenCircuitWarningDelayTime() As String
        Get
            Return strOpenCircuitWarningDelayTime
        End Get
        Set(ByVal value As String)
            strOpenCircuitWarningDelayTime = value
        End Set
    End Property
    Public Property HighDischargeLineTemp() As String
        Get
            Return strHighDischargeLineTemp
        End Get
        Set(ByVal value As String)
            strHighDischargeLineTemp = value
        End Set
    End Property
    Public Property SystemPressureTrip() As String
        Get
            Return strSystemPressureTrip
        End Get
        Set(ByVal value As String)
            strSystemPressureTrip = value
        End Set
    End Property
    ''' <summary>
    ''' Lock-out and phase settings are strings like the numeric ones, so the caller decides what
    ''' text means enabled. The P510 Boolean flags further down are separate storage and are not
    ''' kept in step with these.
    ''' </summary>
    Public Property LockOutonLockRotor() As String
        Get
            Return strLockOutonLockRotor
        End Get
        Set(ByVal value As String)
            strLockOutonLockRotor = value
        End Set
    End Property
    Public Property MissingPhase() As String
        Get
            Return strMissingPhase
        End Get
        Set(ByVal value As String)
            strMissingPhase = value
        End Set
    End Property
    Public Property ReversePhase() As String
        Get
            Return strReversePhase
        End Get
        Set(ByVal value As String)
            strReversePhase = value
        End Set
    End Property
    Public Property MinONTime() As String
        Get
            Return strMinONTime
        End Get
        Set(ByVal value As String)
            strMinONTime = value
        End Set
    End Property
    Public Property MinOFFTime() As String
        Get
            Return strMinOFFTime
        End Get
        Set(ByVal value As String)
            strMinOFFTime = value
        End Set
    End Property

    ''' <summary>
    ''' ShortCyclingCode3 has its own field and starts as an empty string, while ShortCycling starts
    ''' as Nothing. The class never synchronises the two.
    ''' </summary>
    Public Property ShortCyclingCode3() As String
        Get
            Return strShortCyclingCode3
        End Get
        Set(ByVal value As String)
            strShortCyclingCode3 = value
        End Set
    End Property

    Public Property ShortCycling() As String
        Get
            Return strShortCycling
        End Get
        Set(ByVal value As String)
            strShortCycling = value
        End Set
    End Property
    Public Property LowVoltage() As String
        Get
            Return strLowVoltage
        End Get
        Set(ByVal value As String)
            strLowVoltage = value
        End Set
    End Property
    Public Property MCC() As String
        Get
            Return strMCC
        End Get
        Set(ByVal value As String)
            strMCC = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by fields declared at the end of the class. As Booleans they start False, so each
    ''' P510 option reads as disabled until set.
    ''' </summary>
    Public Property EnableHighDischargeTemperatureForP510() As Boolean
        Get
            Return _EnableHighDischargeTemperature
        End Get
        Set(ByVal value As Boolean)
            _EnableHighDischargeTemperature = value
        End Set
    End Property

    Public Property EnableMissingPhaseForP510() As Boolean
        Get
            Return _EnableMissingPhase
        End Get
        Set(ByVal value As Boolean)
            _EnableMissingPhase = value
        End Set
    End Property

    Public Property EnableLockedRotorForP510() As Boolean
        Get
            Return _EnableLockedRotor
        End Get
        Set(ByVal value As Boolean)
            _EnableLockedRotor = value
        End Set
    End Property

    Public Property EnableReversePhaseForP510() As Boolean
        Get
            Return _EnableReversePhase
        End Get
        Set(ByVal value As Boolean)
            _EnableReversePhase = value
        End Set
    End Property

    ''' <summary>
    ''' Backing fields for the four P510 properties above; VB allows them to be declared after the
    ''' properties that use them.
    ''' </summary>
    Private _EnableHighDischargeTemperature As Boolean
    Private _EnableMissingPhase As Boolean
    Private _EnableLockedRotor As Boolean
    Private _EnableReversePhase As Boolean
End Class
