''' <summary>
''' Holds diagnostic data for one module in two groups. The first is readings kept as strings: the
''' raw DLT reading, frequency, voltage, CT currents, DIP switches, injector state, reset causes and
''' communication error counts. The second is control values, mostly Booleans, for LEDs, watchdog,
''' EPROM clearing, valve, stepper position and relay. Every property simply stores and returns its
''' value, with no conversion, parsing or check. The reading strings start empty and the Booleans
''' start False, so an unfilled object reads as blank values with every Boolean control False.
''' </summary>
Public Class clsCPA_DebugInfo


    ''' <summary>
    ''' Initialised to String.Empty so getters return an empty string, not Nothing, before a reading
    ''' is stored.
    ''' </summary>
    Private strDLTRawReading As String = String.Empty
    Private strLineFrequency As String = String.Empty
    Private strPilotVoltage As String = String.Empty
    Private strCT1Current As String = String.Empty
    Private strCT3Current As String = String.Empty

    Private strLogicBoardDipSwitch As String = String.Empty
    Private strCommBoardDipSwitch As String = String.Empty
    Private strInjectorStatus As String = String.Empty
    Private strInjectorPosition As String = String.Empty

    ''' <summary>
    ''' Reset-cause values are kept as separate strings, one per cause. The class does not total
    ''' them or decide which cause applies.
    ''' </summary>
    Private strUnknownReset As String = String.Empty
    Private strMCLRReset As String = String.Empty  '/ /MCLR
    Private strBORReset As String = String.Empty
    Private strRIReset As String = String.Empty
    Private strWDTReset As String = String.Empty
    Private strStackOverFlowReset As String = String.Empty
    Private strStackUnderFlowReset As String = String.Empty

    ''' <summary>
    ''' Communication error counts are stored as text. Any comparison or arithmetic on them needs a
    ''' conversion by the caller, which must also handle the initial empty string.
    ''' </summary>
    Private strCRCErrors As String = String.Empty
    Private strFramingErrors As String = String.Empty
    Private strOverrunErrors As String = String.Empty
    Private strSpare As String = String.Empty

    Private strDeviceID As String = String.Empty


    Public Property DeviceID() As String
        Get
            Return strDeviceID
        End Get
        Set(ByVal value As String)
            strDeviceID = value
        End Set
    End Property

    Public Property DLTRawReading() As String
        Get
            Return strDLTRawReading
        End Get
        Set(ByVal value As String)
            strDLTRawReading = value
        End Set
    End Property

    Public Property LineFrequency() As String
        Get
            Return strLineFrequency
        End Get
        Set(ByVal value As String)
            strLineFrequency = value
        End Set
    End Property

    Public Property PilotVoltage() As String
        Get
            Return strPilotVoltage
        End Get
        Set(ByVal value As String)
            strPilotVoltage = value
        End Set
    End Property

    Public Property CT1Current() As String
        Get
            Return strCT1Current
        End Get
        Set(ByVal value As String)
            strCT1Current = value
        End Set
    End Property

    Public Property CT3Current() As String
        Get
            Return strCT3Current
        End Get
        Set(ByVal value As String)
            strCT3Current = value
        End Set
    End Property


    ''' <summary>
    ''' These DIP switch strings are separate from the same-named properties of clsCPA_DeviceInfo;
    ''' filling one object does not fill the other.
    ''' </summary>
    Public Property LogicBoardDipSwitch() As String
        Get
            Return strLogicBoardDipSwitch
        End Get
        Set(ByVal value As String)
            strLogicBoardDipSwitch = value
        End Set
    End Property
    Public Property CommBoardDipSwitch() As String
        Get
            Return strCommBoardDipSwitch
        End Get
        Set(ByVal value As String)
            strCommBoardDipSwitch = value
        End Set
    End Property
    Public Property InjectorStatus() As String
        Get
            Return strInjectorStatus
        End Get
        Set(ByVal value As String)
            strInjectorStatus = value
        End Set
    End Property
    Public Property InjectorPosition() As String
        Get
            Return strInjectorPosition
        End Get
        Set(ByVal value As String)
            strInjectorPosition = value
        End Set
    End Property

    Public Property UnknownReset() As String
        Get
            Return strUnknownReset
        End Get
        Set(ByVal value As String)
            strUnknownReset = value
        End Set
    End Property

    Public Property MCLRReset() As String
        Get
            Return strMCLRReset
        End Get
        Set(ByVal value As String)
            strMCLRReset = value
        End Set
    End Property

    Public Property BORReset() As String
        Get
            Return strBORReset
        End Get
        Set(ByVal value As String)
            strBORReset = value
        End Set
    End Property

    Public Property RIReset() As String
        Get
            Return strRIReset
        End Get
        Set(ByVal value As String)
            strRIReset = value
        End Set
    End Property
    Public Property WDTReset() As String
        Get
            Return strWDTReset
        End Get
        Set(ByVal value As String)
            strWDTReset = value
        End Set
    End Property
    Public Property StackOverFlowReset() As String
        Get
            Return strStackOverFlowReset
        End Get
        Set(ByVal value As String)
            strStackOverFlowReset = value
        End Set
    End Property
    Public Property StackUnderFlowReset() As String
        Get
            Return strStackUnderFlowReset
        End Get
        Set(ByVal value As String)
            strStackUnderFlowReset = value
        End Set
    End Property


    Public Property CRCErrors() As String
        Get
            Return strCRCErrors
        End Get
        Set(ByVal value As String)
            strCRCErrors = value
        End Set
    End Property

    Public Property FramingErrors() As String
        Get
            Return strFramingErrors
        End Get
        Set(ByVal value As String)
            strFramingErrors = value
        End Set
    End Property
    Public Property OverrunErrors() As String
        Get
            Return strOverrunErrors
        End Get
        Set(ByVal value As String)
            strOverrunErrors = value
        End Set
    End Property

    Public Property Spare() As String
        Get
            Return strSpare
        End Get
        Set(ByVal value As String)
            strSpare = value
        End Set
    End Property


    ''' <summary>
    ''' Control flags from here on start False. ModifySettings is a plain flag with no effect inside
    ''' this class, so whatever it gates is decided by the code that reads it.
    ''' </summary>
    Private blnModifySettings As Boolean
    Public Property ModifySettings() As Boolean
        Get
            Return blnModifySettings
        End Get
        Set(ByVal value As Boolean)
            blnModifySettings = value
        End Set
    End Property

    Private blnEnableLED As Boolean
    Public Property EnableLED() As Boolean
        Get
            Return blnEnableLED
        End Get
        Set(ByVal value As Boolean)
            blnEnableLED = value
        End Set
    End Property

    ''' <summary>
    ''' RED, BLUE, GREEN and AMBER are four independent flags. Nothing here stops more than one
    ''' being True at once or ties them to EnableLED.
    ''' </summary>
    Private blnRED As Boolean
    Public Property RED() As Boolean
        Get
            Return blnRED
        End Get
        Set(ByVal value As Boolean)
            blnRED = value
        End Set
    End Property

    Private blnBLUE As Boolean
    Public Property BLUE() As Boolean
        Get
            Return blnBLUE
        End Get
        Set(ByVal value As Boolean)
            blnBLUE = value
        End Set
    End Property

    Private blnGREEN As Boolean
    Public Property GREEN() As Boolean
        Get
            Return blnGREEN
        End Get
        Set(ByVal value As Boolean)
            blnGREEN = value
        End Set
    End Property
    Private blnAMBER As Boolean
    Public Property AMBER() As Boolean
        Get
            Return blnAMBER
        End Get
        Set(ByVal value As Boolean)
            blnAMBER = value
        End Set
    End Property

    Private blnEnergized As Boolean
    Public Property Energized() As Boolean
        Get
            Return blnEnergized
        End Get
        Set(ByVal value As Boolean)
            blnEnergized = value
        End Set
    End Property

    Private blnEnableWatchDog As Boolean
    Public Property EnableWatchDog() As Boolean
        Get
            Return blnEnableWatchDog
        End Get
        Set(ByVal value As Boolean)
            blnEnableWatchDog = value
        End Set
    End Property

    ''' <summary>
    ''' ClearEPROM is only a stored flag. It starts False and stays set until a caller clears it,
    ''' since nothing in this class resets it after use.
    ''' </summary>
    Private blnClearEPROM As Boolean
    Public Property ClearEPROM() As Boolean
        Get
            Return blnClearEPROM
        End Get
        Set(ByVal value As Boolean)
            blnClearEPROM = value
        End Set
    End Property

    Private blnEnableValve As Boolean
    Public Property EnableValve() As Boolean
        Get
            Return blnEnableValve
        End Get
        Set(ByVal value As Boolean)
            blnEnableValve = value
        End Set
    End Property

    ''' <summary>
    ''' The valve position as the decimal text typed on the Diagnosis tab; the diagnostic frame
    ''' splits it into two bytes. It is kept apart from the string InjectorPosition.
    ''' </summary>
    Private blnStepperPosition As String
    ''' <summary>
    ''' The field has no initializer, so this returns Nothing until set, unlike the reading strings
    ''' that start empty. A caller splitting it into bytes must handle both Nothing and non-numeric
    ''' text.
    ''' </summary>
    Public Property StepperPosition() As String
        Get
            Return blnStepperPosition
        End Get
        Set(ByVal value As String)
            blnStepperPosition = value
        End Set
    End Property

    Private blnRelay As Boolean
    Public Property Relay() As Boolean
        Get
            Return blnRelay
        End Get
        Set(ByVal value As Boolean)
            blnRelay = value
        End Set
    End Property


End Class
