''' <summary>
''' Holds one set of configuration values for the device as plain properties, each backed by a
''' private field. The properties pass values through without parsing, range checks or side effects.
''' Most values are strings that start empty, so a caller that needs numbers must convert them and
''' handle blank or non-numeric text itself. The EXV control type, the edit flag and the four
''' Enable...ForR1011 switches are Booleans that start False. No member calls another, so properties
''' can be set in any order, and nothing keeps related values such as the model number parts, or the
''' day, month and year, consistent with each other.
''' </summary>
Public Class clsR1011_Config

#Region "Private"
    ''' <summary>
    ''' The three numbered model parts and ModelNumber are four separate fields; setting one leaves
    ''' the others unchanged, and no code here joins or splits them.
    ''' </summary>
    Dim strModelNumber1 As String = ""
    Dim strModelNumber2 As String = ""
    Dim strModelNumber3 As String = ""
    Dim strModelNumber As String = ""
    Dim strSerialNumber As String = ""
    Dim strModulePartNumber As String = ""
    Dim strModuleSerialNumber As String = ""
    Dim strRackNumber As String = ""
    ''' <summary>
    ''' Day, month and year are kept as three independent strings with no date validation, so a
    ''' month of "13" or an empty day is stored exactly as given.
    ''' </summary>
    Dim strDate As String = ""
    Dim strMonth As String = ""
    Dim strYear As String = ""
    ''' <summary>
    ''' Trip point, wait time and reset time are free text; this class enforces no units, limits or
    ''' ordering between them.
    ''' </summary>
    Dim strDLTTripPoint As String = ""
    Dim strDLTWaitTime As String = ""
    Dim strDLTResetTime As String = ""
    Dim strLowVoltageTripSetPoint As String = ""
    Dim strOpenCircuitWarningDelayTime As String = ""
    Dim strHighDischargeLineTemp As String = ""
    Dim strSystemPressureTrip As String = ""
    Dim strLockOutonLockRotor As String = ""
    Dim strMissingPhase As String = ""
    Dim strReversePhase As String = ""
    Dim strUnloaderPeriod As String = ""
    Dim strMinONTime As String = ""
    Dim strMinOFFTime As String = ""
    Dim strShortCycling As String = ""
    Dim strLowVoltage As String = ""
    Dim strMCC As String = ""
    Dim strTemperatureSetPoint As String = ""
    Dim strTemperatureResetPoint As String = ""
    Dim strDebounceTimeAboveSetpointBeforeTakingAction As String = ""
    Dim strDebounceTimeCompressorIsBelowResetSetpoint As String = ""
    ''' <summary>
    ''' A Boolean rather than a string, so it starts False and has no separate "unset" state the way
    ''' the empty string fields do.
    ''' </summary>
    Dim blnEXVControlType As Boolean = False
    ''' <summary>
    ''' Kept apart from blnEXVControlType; changing the control type neither clears nor checks this
    ''' position.
    ''' </summary>
    Dim strEXVPositonForManualControl As String = ""
    Dim strProportionalityCoefficientSet As String = ""
    Dim strIntegralCoefficientSet As String = ""
    Dim strDifferentialCoefficientSet As String = ""
    Dim strPIDSampleTime As String = ""
    Dim strPIDDirectionsoftheMovement As String = ""
    Dim strPIDSetpointValueSet As String = ""
    Dim strDeviceID As String = String.Empty
    ''' <summary>
    ''' Separate from strLockOutonLockRotor; the LockOut and LockOutonLockRotor properties do not
    ''' share storage.
    ''' </summary>
    Dim strLockOut As String = String.Empty
    ''' <summary>
    ''' Stored apart from strShortCycling, so ShortCycling and ShortCyclingCode3 can hold different
    ''' values at the same time.
    ''' </summary>
    Dim strShortCyclingCode3 As String = String.Empty

    ''' <summary>
    ''' No initializer, so the flag reads False until EditConfigurationInfo is assigned.
    ''' </summary>
    Dim blnEditConfigurationInfo As Boolean


#End Region

    Public Prope As Object

    ''' <summary>
    ''' Plain accessor for the edit flag; it does not lock or unlock anything, so every other setter
    ''' stays writable whatever this flag holds.
    ''' </summary>
    Public Property EditConfigurationInfo() As Boolean
        Get
            Return blnEditConfigurationInfo
        End Get
        Set(ByVal value As Boolean)
            blnEditConfigurationInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other properties, this keeps no field of its own: get returns whatever ReadConfig
    ''' holds, and set writes straight into ReadConfig.
    ''' </summary>
    Public Property ReadConfigStatus As Boolean
        Get
            Return ReadConfig
        End Get
        Set(ByVal value As Boolean)
            ReadConfig = value
        End Set
    End Property


    Public Property LockOut() As String
        Get
            Return strLockOut
        End Get
        Set(value As String)
            strLockOut = value
        End Set
    End Property


    Public Property DeviceID() As String
        Get
            Return strDeviceID
        End Get
        Set(value As String)
            strDeviceID = value
        End Set
    End Property

    ''' <summary>
    ''' Read and written on its own; it is not built from ModelNumber1 to ModelNumber3, and setting
    ''' them does not update it.
    ''' </summary>
    Public Property ModelNumber() As String
        Get
            Return strModelNumber
        End Get
        Set(value As String)
            strModelNumber = value
        End Set
    End Property
    Public Property ModelNumber1() As String
        Get
            Return strModelNumber1
        End Get
        Set(value As String)
            strModelNumber1 = value
        End Set
    End Property
    Public Property ModelNumber2() As String
        Get
            Return strModelNumber2
        End Get
        Set(value As String)
            strModelNumber2 = value
        End Set
    End Property
    Public Property ModelNumber3() As String
        Get
            Return strModelNumber3
        End Get
        Set(value As String)
            strModelNumber3 = value
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return strSerialNumber
        End Get
        Set(value As String)
            strSerialNumber = value
        End Set
    End Property


    Public Property ModulePartNumber() As String
        Get
            Return strModulePartNumber
        End Get
        Set(value As String)
            strModulePartNumber = value
        End Set
    End Property


    Public Property ModuleSerialNumber() As String
        Get
            Return strModuleSerialNumber
        End Get
        Set(value As String)
            strModuleSerialNumber = value
        End Set
    End Property


    Public Property RackNumber() As String
        Get
            Return strRackNumber
        End Get
        Set(value As String)
            strRackNumber = value
        End Set
    End Property


    ''' <summary>
    ''' Maps to strDate. Describing one date means setting ConfigDate, ConfigMonth and ConfigYear
    ''' separately, because no member sets all three together.
    ''' </summary>
    Public Property ConfigDate() As String
        Get
            Return strDate
        End Get
        Set(value As String)
            strDate = value
        End Set
    End Property

    Public Property ConfigMonth() As String
        Get
            Return strMonth
        End Get
        Set(value As String)
            strMonth = value
        End Set
    End Property

    Public Property ConfigYear() As String
        Get
            Return strYear
        End Get
        Set(value As String)
            strYear = value
        End Set
    End Property

    Public Property DLTTripPoint() As String
        Get
            Return strDLTTripPoint
        End Get
        Set(value As String)
            strDLTTripPoint = value
        End Set
    End Property

    Public Property DLTWaitTime() As String
        Get
            Return strDLTWaitTime
        End Get
        Set(value As String)
            strDLTWaitTime = value
        End Set
    End Property

    Public Property DLTResetTime() As String
        Get
            Return strDLTResetTime
        End Get
        Set(value As String)
            strDLTResetTime = value
        End Set
    End Property
    ''' <summary>
    ''' Like every setter in this class, this accepts any string, including Nothing, so a later
    ''' reader may get Nothing instead of the empty default.
    ''' </summary>
    Public Property LowVoltageTripSetPoint() As String
        Get
            Return strLowVoltageTripSetPoint
        End Get
        Set(value As String)
            strLowVoltageTripSetPoint = value
        End Set
    End Property

    Public Property OpenCircuitWarningDelayTime() As String
        Get
            Return strOpenCircuitWarningDelayTime
        End Get
        Set(value As String)
            strOpenCircuitWarningDelayTime = value
        End Set
    End Property

    Public Property HighDischargeLineTemp() As String
        Get
            Return strHighDischargeLineTemp
        End Get
        Set(value As String)
            strHighDischargeLineTemp = value
        End Set
    End Property
    Public Property SystemPressureTrip() As String
        Get
            Return strSystemPressureTrip
        End Get
        Set(value As String)
            strSystemPressureTrip = value
        End Set
    End Property

    Public Property LockOutonLockRotor() As String
        Get
            Return strLockOutonLockRotor
        End Get
        Set(value As String)
            strLockOutonLockRotor = value
        End Set
    End Property
    Public Property MissingPhase() As String
        Get
            Return strMissingPhase
        End Get
        Set(value As String)
            strMissingPhase = value
        End Set
    End Property

    Public Property ReversePhase() As String
        Get
            Return strReversePhase
        End Get
        Set(value As String)
            strReversePhase = value
        End Set
    End Property

    Public Property UnloaderPeriod() As String
        Get
            Return strUnloaderPeriod
        End Get
        Set(value As String)
            strUnloaderPeriod = value
        End Set
    End Property

    Public Property MinONTime() As String
        Get
            Return strMinONTime
        End Get
        Set(value As String)
            strMinONTime = value
        End Set
    End Property

    Public Property MinOFFTime() As String
        Get
            Return strMinOFFTime
        End Get
        Set(value As String)
            strMinOFFTime = value
        End Set
    End Property

    Public Property ShortCyclingCode3() As String
        Get
            Return strShortCyclingCode3
        End Get
        Set(value As String)
            strShortCyclingCode3 = value
        End Set
    End Property

    Public Property ShortCycling() As String
        Get
            Return strShortCycling
        End Get
        Set(value As String)
            strShortCycling = value
        End Set
    End Property

    Public Property LowVoltage() As String
        Get
            Return strLowVoltage
        End Get
        Set(value As String)
            strLowVoltage = value
        End Set
    End Property

    Public Property MCC() As String
        Get
            Return strMCC
        End Get
        Set(value As String)
            strMCC = value
        End Set
    End Property


    Public Property TemperatureSetPoint() As String
        Get
            Return strTemperatureSetPoint
        End Get
        Set(value As String)
            strTemperatureSetPoint = value
        End Set
    End Property


    Public Property TemperatureResetPoint() As String
        Get
            Return strTemperatureResetPoint
        End Get
        Set(value As String)
            strTemperatureResetPoint = value
        End Set
    End Property


    Public Property DebounceTimeAboveSetpointBeforeTakingAction() As String
        Get
            Return strDebounceTimeAboveSetpointBeforeTakingAction
        End Get
        Set(value As String)
            strDebounceTimeAboveSetpointBeforeTakingAction = value
        End Set
    End Property

    Public Property DebounceTimeCompressorIsBelowResetSetpoint() As String
        Get
            Return strDebounceTimeCompressorIsBelowResetSetpoint
        End Get
        Set(value As String)
            strDebounceTimeCompressorIsBelowResetSetpoint = value
        End Set
    End Property

    ''' <summary>
    ''' Only switches the Boolean; it neither validates nor resets EXVPositonForManualControl, so
    ''' the stored position survives a change of control type.
    ''' </summary>
    Public Property EXVControlType() As Boolean
        Get
            Return blnEXVControlType
        End Get
        Set(value As Boolean)
            blnEXVControlType = value
        End Set
    End Property

    Public Property EXVPositonForManualControl() As String
        Get
            Return strEXVPositonForManualControl
        End Get
        Set(value As String)
            strEXVPositonForManualControl = value
        End Set
    End Property

    ''' <summary>
    ''' The PID coefficient, sample time, direction and setpoint properties are stored as strings
    ''' with no numeric conversion; callers parse them, and blank text stays blank.
    ''' </summary>
    Public Property ProportionalityCoefficientSet() As String
        Get
            Return strProportionalityCoefficientSet
        End Get
        Set(value As String)
            strProportionalityCoefficientSet = value
        End Set
    End Property


    Public Property IntegralCoefficientSet() As String
        Get
            Return strIntegralCoefficientSet
        End Get
        Set(value As String)
            strIntegralCoefficientSet = value
        End Set
    End Property

    Public Property DifferentialCoefficientSet() As String
        Get
            Return strDifferentialCoefficientSet
        End Get
        Set(value As String)
            strDifferentialCoefficientSet = value
        End Set
    End Property


    Public Property PIDSampleTime() As String
        Get
            Return strPIDSampleTime
        End Get
        Set(value As String)
            strPIDSampleTime = value
        End Set
    End Property


    Public Property PIDDirectionsoftheMovement() As String
        Get
            Return strPIDDirectionsoftheMovement
        End Get
        Set(value As String)
            strPIDDirectionsoftheMovement = value
        End Set
    End Property


    Public Property PIDSetpointValueSet() As String
        Get
            Return strPIDSetpointValueSet
        End Get
        Set(value As String)
            strPIDSetpointValueSet = value
        End Set
    End Property




    ''' <summary>
    ''' Independent of the HighDischargeLineTemp string; the switch and the value are stored apart.
    ''' The backing field is declared after the property, which VB allows.
    ''' </summary>
    Public Property EnableHighDischargeTemperatureForR1011 As Boolean
        Get
            Return _EnableHighDischargeTemperature
        End Get
        Set(value As Boolean)
            _EnableHighDischargeTemperature = value
        End Set
    End Property
    ''' <summary>
    ''' Has no initializer, so this switch reads False until it is set.
    ''' </summary>
    Dim _EnableHighDischargeTemperature As Boolean


    ''' <summary>
    ''' Independent of the MissingPhase string; setting this Boolean leaves strMissingPhase
    ''' untouched, and _EnableMissingPhase starts False.
    ''' </summary>
    Public Property EnableMissingPhaseForR1011 As Boolean
        Get
            Return _EnableMissingPhase
        End Get
        Set(value As Boolean)
            _EnableMissingPhase = value
        End Set
    End Property
    Dim _EnableMissingPhase As Boolean


    ''' <summary>
    ''' Independent of LockOutonLockRotor; the Boolean and the string are kept in different fields.
    ''' </summary>
    Public Property EnableLockedRotorForR1011 As Boolean
        Get
            Return _EnableLockedRotor
        End Get
        Set(value As Boolean)
            _EnableLockedRotor = value
        End Set
    End Property
    Dim _EnableLockedRotor As Boolean


    ''' <summary>
    ''' Independent of the ReversePhase string; each keeps its own value, and this one starts False.
    ''' </summary>
    Public Property EnableReversePhaseForR1011 As Boolean
        Get
            Return _EnableReversePhase
        End Get
        Set(value As Boolean)
            _EnableReversePhase = value
        End Set
    End Property
    Dim _EnableReversePhase As Boolean

End Class
