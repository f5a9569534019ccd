''' <summary>
''' Holds diagnostic values and control flags. All text fields start as String.Empty and all Boolean
''' flags start False. The class only stores values and sends nothing when a flag changes.
''' </summary>
Public Class clsR1011_DebugInfo
    ''' <summary>
    ''' Every text field below is plain storage. Its setter keeps the given string as is, with no
    ''' trimming, parsing or check, so a caller can store Nothing and later read Nothing back rather
    ''' than String.Empty.
    ''' </summary>
    Private strDLTRawReading As String = String.Empty
    Private strAnalogInputRawReading As String = String.Empty
    Private strLineFrequency As String = String.Empty
    Private strPilotVoltage As String = String.Empty
    Private strCT1Current As String = String.Empty
    Private strCT3Current As String = String.Empty
    ''' <summary>
    ''' Dip switch settings arrive here as text in whatever form the caller chose. No bit layout is
    ''' decoded or checked in this class.
    ''' </summary>
    Private strLogicBoardDipSwitch As String = String.Empty
    Private strCommBoardDipSwitch As String = String.Empty
    Private strInjectorStatus As String = String.Empty
    Private strInjectorPosition As String = String.Empty
    ''' <summary>
    ''' The seven reset fields and the three error fields are separate counters held as text. None
    ''' is totalled, reset or cleared by another.
    ''' </summary>
    Private strUnknownReset As String = String.Empty
    Private strMCLRReset As String = String.Empty
    Private strBORReset As String = String.Empty
    Private strRIReset As String = String.Empty
    Private strWDTReset As String = String.Empty
    Private strStackOverFlowReset As String = String.Empty
    Private strStackUnderFlowReset As String = String.Empty
    Private strCRCErrors As String = String.Empty
    Private strFramingErrors As String = String.Empty
    Private strOverrunErrors As String = String.Empty
    Private strSpare As String = String.Empty
    ''' <summary>
    ''' An upper bound of 11 gives twelve bytes, indexes 0 to 11. The RollingAverageBuffer setter
    ''' can replace this with an array of any length, or with Nothing.
    ''' </summary>
    Private bytRollingAverageBuffer(11) As Byte
    ''' <summary>
    ''' Each R1011 class keeps its own DeviceID copy. Nothing here keeps them in step.
    ''' </summary>
    Dim strDeviceID As String = String.Empty

    ''' <summary>
    ''' Getter and setter pass the stored reference straight through, so DeviceID equals whatever
    ''' string was last set, Nothing included.
    ''' </summary>
    Public Property DeviceID() As String
        Get
            Return strDeviceID
        End Get
        Set(value As String)
            strDeviceID = value
        End Set
    End Property

    ''' <summary>
    ''' Raw readings stay as text, so a caller wanting a number must parse it. The starting empty
    ''' string fails Integer.Parse with a FormatException, which makes TryParse the usual guard.
    ''' </summary>
    Public Property DLTRawReading() As String
        Get
            Return strDLTRawReading
        End Get
        Set(value As String)
            strDLTRawReading = value
        End Set
    End Property
    Public Property AnalogInputRawReading() As String
        Get
            Return strAnalogInputRawReading
        End Get
        Set(value As String)
            strAnalogInputRawReading = value
        End Set
    End Property 'Property

    ''' <summary>
    ''' Line frequency, pilot voltage and the CT currents are text too. Parsing a value such as
    ''' "59.9" with Double.Parse follows the current culture, so a culture that uses a decimal comma
    ''' reads the same text differently.
    ''' </summary>
    Public Property LineFrequency() As String
        Get
            Return strLineFrequency
        End Get
        Set(value As String)
            strLineFrequency = value
        End Set
    End Property

    Public Property PilotVoltage() As String
        Get
            Return strPilotVoltage
        End Get
        Set(value As String)
            strPilotVoltage = value
        End Set
    End Property

    Public Property CT1Current() As String
        Get
            Return strCT1Current
        End Get
        Set(value As String)
            strCT1Current = value
        End Set
    End Property

    Public Property CT3Current() As String
        Get
            Return strCT3Current
        End Get
        Set(value As String)
            strCT3Current = value
        End Set
    End Property

    Public Property LogicBoardDipSwitch() As String
        Get
            Return strLogicBoardDipSwitch
        End Get
        Set(value As String)
            strLogicBoardDipSwitch = value
        End Set
    End Property

    Public Property CommBoardDipSwitch() As String
        Get
            Return strCommBoardDipSwitch
        End Get
        Set(value As String)
            strCommBoardDipSwitch = value
        End Set
    End Property

    ''' <summary>
    ''' InjectorStatus and InjectorPosition are independent strings, so setting one leaves the other
    ''' as it was.
    ''' </summary>
    Public Property InjectorStatus() As String
        Get
            Return strInjectorStatus
        End Get
        Set(value As String)
            strInjectorStatus = value
        End Set
    End Property

    Public Property InjectorPosition() As String
        Get
            Return strInjectorPosition
        End Get
        Set(value As String)
            strInjectorPosition = value
        End Set
    End Property

    ''' <summary>
    ''' Reset counts and error counts are kept as text. Summing or comparing them needs parsing
    ''' first.
    ''' </summary>
    Public Property UnknownReset() As String
        Get
            Return strUnknownReset
        End Get
        Set(value As String)
            strUnknownReset = value
        End Set
    End Property

    Public Property MCLRReset() As String
        Get
            Return strMCLRReset
        End Get
        Set(value As String)
            strMCLRReset = value
        End Set
    End Property

    Public Property BORReset() As String
        Get
            Return strBORReset
        End Get
        Set(value As String)
            strBORReset = value
        End Set
    End Property

    Public Property RIReset() As String
        Get
            Return strRIReset
        End Get
        Set(value As String)
            strRIReset = value
        End Set
    End Property

    Public Property WDTReset() As String
        Get
            Return strWDTReset
        End Get
        Set(value As String)
            strWDTReset = value
        End Set
    End Property


    Public Property StackOverFlowReset() As String
        Get
            Return strStackOverFlowReset
        End Get
        Set(value As String)
            strStackOverFlowReset = value
        End Set
    End Property

    Public Property StackUnderFlowReset() As String
        Get
            Return strStackUnderFlowReset
        End Get
        Set(value As String)
            strStackUnderFlowReset = value
        End Set
    End Property


    ''' <summary>
    ''' As with the reset counts, parse before use. An empty string here means nothing, or an empty
    ''' string, was set; it is not a count of zero.
    ''' </summary>
    Public Property CRCErrors() As String
        Get
            Return strCRCErrors
        End Get
        Set(value As String)
            strCRCErrors = value
        End Set
    End Property

    Public Property FramingErrors() As String
        Get
            Return strFramingErrors
        End Get
        Set(value As String)
            strFramingErrors = value
        End Set
    End Property

    Public Property OverrunErrors() As String
        Get
            Return strOverrunErrors
        End Get
        Set(value As String)
            strOverrunErrors = value
        End Set
    End Property

    ''' <summary>
    ''' Spare is stored like the other text fields, and nothing in this class reads or writes it
    ''' apart from its own property.
    ''' </summary>
    Public Property Spare() As String
        Get
            Return strSpare
        End Get
        Set(value As String)
            strSpare = value
        End Set
    End Property



    ''' <summary>
    ''' ModifySettings is only a flag. No setter in this class checks it, so the other flags change
    ''' whether it is True or False.
    ''' </summary>
    Private blnModifySettings As Boolean

    Public Property ModifySettings() As Boolean
        Get
            Return blnModifySettings
        End Get
        Set(value As Boolean)
            blnModifySettings = value
        End Set
    End Property

    Private blnEnableLED As Boolean

    ''' <summary>
    ''' EnableLED and the four colour flags are independent. A colour can be True while EnableLED is
    ''' False, and the class never combines them.
    ''' </summary>
    Public Property EnableLED() As Boolean
        Get
            Return blnEnableLED
        End Get
        Set(value As Boolean)
            blnEnableLED = value
        End Set
    End Property

    Private blnRED As Boolean

    ''' <summary>
    ''' Nothing stops RED, BLUE, GREEN and AMBER from being True together. Setting one colour does
    ''' not clear the others, so a caller wanting a single colour must clear the rest itself.
    ''' </summary>
    Public Property RED() As Boolean
        Get
            Return blnRED
        End Get
        Set(value As Boolean)
            blnRED = value
        End Set
    End Property


    Private blnBLUE As Boolean

    Public Property BLUE() As Boolean
        Get
            Return blnBLUE
        End Get
        Set(value As Boolean)
            blnBLUE = value
        End Set
    End Property

    Private blnGREEN As Boolean

    Public Property GREEN() As Boolean
        Get
            Return blnGREEN
        End Get
        Set(value As Boolean)
            blnGREEN = value
        End Set
    End Property

    Private blnAMBER As Boolean

    Public Property AMBER() As Boolean
        Get
            Return blnAMBER
        End Get
        Set(value As Boolean)
            blnAMBER = value
        End Set
    End Property

    Private blnEnergized As Boolean

    ''' <summary>
    ''' Energized, EnableWatchDog, EnableValve and Relay are each stored alone, and changing one
    ''' never changes another.
    ''' </summary>
    Public Property Energized() As Boolean
        Get
            Return blnEnergized
        End Get
        Set(value As Boolean)
            blnEnergized = value
        End Set
    End Property

    Private blnEnableWatchDog As Boolean

    Public Property EnableWatchDog() As Boolean
        Get
            Return blnEnableWatchDog
        End Get
        Set(value As Boolean)
            blnEnableWatchDog = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False. Any action tied to this flag is left to the caller reading it.
    ''' </summary>
    Private blnClearEPROM As Boolean

    Public Property ClearEPROM() As Boolean
        Get
            Return blnClearEPROM
        End Get
        Set(value As Boolean)
            blnClearEPROM = value
        End Set
    End Property

    Private blnEnableValve As Boolean

    Public Property EnableValve() As Boolean
        Get
            Return blnEnableValve
        End Get
        Set(value As Boolean)
            blnEnableValve = value
        End Set
    End Property


    ''' <summary>
    ''' Unlike the other flags, this field is a String that starts as "False", while its property is
    ''' Boolean. Each access converts implicitly, which needs Option Strict Off: the getter turns
    ''' the text into a Boolean, so the start value reads as False.
    ''' </summary>
    Private blnStepperPosition As String = Boolean.FalseString

    Public Property StepperPosition() As Boolean
        Get
            ' Only the setter writes this field, and "True" and "False" both convert back. A set
            ' followed by a get therefore returns the same Boolean.
            Return blnStepperPosition
        End Get
        Set(value As Boolean)
            ' The Boolean becomes its text form here, "True" or "False", which the getter can read
            ' back.
            blnStepperPosition = value
        End Set
    End Property

    Private blnRelay As Boolean

    Public Property Relay() As Boolean
        Get
            Return blnRelay
        End Get
        Set(value As Boolean)
            blnRelay = value
        End Set
    End Property

    Private blnEXVControlCommand As Boolean

    ''' <summary>
    ''' EXVControlCommand and EXVOpenPosition are not linked. Setting a position leaves the command
    ''' flag as it was, and the position keeps its value, 0 at start, while the command is False.
    ''' </summary>
    Public Property EXVControlCommand() As Boolean
        Get
            Return blnEXVControlCommand
        End Get
        Set(value As Boolean)
            blnEXVControlCommand = value
        End Set
    End Property

    ''' <summary>
    ''' Byte field, so the position is limited to 0 to 255. A caller converting a larger number,
    ''' such as 300, raises an overflow before this setter runs.
    ''' </summary>
    Private strEXVOpenPosition As Byte

    ''' <summary>
    ''' Byte is a value type, so the getter hands back a copy. Unlike RollingAverageBuffer, changing
    ''' the returned number does not change the stored one.
    ''' </summary>
    Public Property EXVOpenPosition() As Byte
        Get
            Return strEXVOpenPosition
        End Get
        Set(value As Byte)
            strEXVOpenPosition = value
        End Set
    End Property

    Private blnSolenoidControlCommand As Boolean

    ''' <summary>
    ''' SolenoidControlCommand and SolenoidControlOperation are stored separately. The class never
    ''' copies one into the other, so the two can disagree.
    ''' </summary>
    Public Property SolenoidControlCommand() As Boolean
        Get
            Return blnSolenoidControlCommand
        End Get
        Set(value As Boolean)
            blnSolenoidControlCommand = value
        End Set
    End Property


    Private blnSolenoidControlOperation As Boolean

    Public Property SolenoidControlOperation() As Boolean
        Get
            Return blnSolenoidControlOperation
        End Get
        Set(value As Boolean)
            blnSolenoidControlOperation = value
        End Set
    End Property


    ''' <summary>
    ''' The getter returns the stored array itself, so a caller's writes to its elements change this
    ''' object. The setter keeps the reference it is given, not a copy.
    ''' </summary>
    Public Property RollingAverageBuffer() As Byte()
        Get
            ' The setter accepts any length, so code walking the buffer should use the array's
            ' Length rather than indexes 0 to 11. After a 4-byte array is set, reading index 4
            ' raises IndexOutOfRangeException, and after Nothing is set, reading Length raises
            ' NullReferenceException.
            Return bytRollingAverageBuffer
        End Get
        Set(value As Byte())
            bytRollingAverageBuffer = value
        End Set
    End Property
End Class
