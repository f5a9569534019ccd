' Collects logged readings as parallel lists, one per reading type, with timestamps in a List(Of
' Date) and every other value in a List(Of String). Each list is created empty along with the
' object. Each property hands out the live list, so callers append through the getter and see each
' other's changes. The class never checks that the lists have equal length, so code that reads
' index i across them as one logged row must append to every list together.
Imports System.Collections.Generic
''' <summary>
''' Setters replace the whole list reference. Assigning Nothing makes the matching getter return
''' Nothing, so a later Add through it throws a NullReferenceException.
''' </summary>
Public Class clsR1011_DataLogging
    ''' <summary>
    ''' The only list typed as Date; every other list holds readings as text, exactly as added.
    ''' </summary>
    Dim dtDate As New List(Of Date)
    Dim strAlarm As New List(Of String)
    Dim strCompressorRunStatus As New List(Of String)
    Dim strCompressorAlertStatus As New List(Of String)
    ''' <summary>
    ''' Named with an underscore, unlike its neighbours, but it is simply the backing list for
    ''' RelayStatus.
    ''' </summary>
    Dim str_RelayStatus As New List(Of String)
    Dim strDemandStatus As New List(Of String)
    Dim strSolenoidStatus As New List(Of String)
    Dim strSolenoidWorkStatus As New List(Of String)
    Dim strStartCurrent As New List(Of String)
    Dim strRunCurrent As New List(Of String)
    Dim strPeakCurrentAtStartUp As New List(Of String)
    Dim strModuleVoltage As New List(Of String)
    Dim strEXVOpenPosition As New List(Of String)
    Dim strThermistorTemperature As New List(Of String)
    Dim strAnalogInputVoltage As New List(Of String)
    Dim strMinimumCapacity As New List(Of String)
    Dim strCompressorRunningCapacity As New List(Of String)
    Dim strCapacityRequestedByAnalogInput As New List(Of String)
    Dim strWarningBeingDisplayed As New List(Of String)

    ''' <summary>
    ''' Returns the same List instance each time rather than a copy, so clearing it clears the
    ''' logged dates for every holder of this object.
    ''' </summary>
    Public Property LoggedDate() As List(Of Date)
        Get
            Return dtDate
        End Get
        Set(value As List(Of Date))
            dtDate = value
        End Set
    End Property 'Property
    Public Property Alarm() As List(Of String)
        Get
            Return strAlarm
        End Get
        Set(value As List(Of String))
            strAlarm = value
        End Set
    End Property 'Property
    Public Property CompressorRunStatus() As List(Of String)
        Get
            Return strCompressorRunStatus
        End Get
        Set(value As List(Of String))
            strCompressorRunStatus = value
        End Set
    End Property 'Property
    Public Property CompressorAlertStatus() As List(Of String)
        Get
            Return strCompressorAlertStatus
        End Get
        Set(value As List(Of String))
            strCompressorAlertStatus = value
        End Set
    End Property 'Property
    Public Property RelayStatus() As List(Of String)
        Get
            Return str_RelayStatus
        End Get
        Set(value As List(Of String))
            str_RelayStatus = value
        End Set
    End Property 'Property
    Public Property DemandStatus() As List(Of String)
        Get
            Return strDemandStatus
        End Get
        Set(value As List(Of String))
            strDemandStatus = value
        End Set
    End Property 'Property
    Public Property SolenoidStatus() As List(Of String)
        Get
            Return strSolenoidStatus
        End Get
        Set(value As List(Of String))
            strSolenoidStatus = value
        End Set
    End Property 'Property
    Public Property SolenoidWorkStatus() As List(Of String)
        Get
            Return strSolenoidWorkStatus
        End Get
        Set(value As List(Of String))
            strSolenoidWorkStatus = value
        End Set
    End Property 'Property
    ''' <summary>
    ''' StartCurrent, RunCurrent and PeakCurrentAtStartUp are three separate lists; a reading added
    ''' to one is not copied into the others.
    ''' </summary>
    Public Property StartCurrent() As List(Of String)
        Get
            Return strStartCurrent
        End Get
        Set(value As List(Of String))
            strStartCurrent = value
        End Set
    End Property 'Property
    Public Property RunCurrent() As List(Of String)
        Get
            Return strRunCurrent
        End Get
        Set(value As List(Of String))
            strRunCurrent = value
        End Set
    End Property 'Property
    Public Property PeakCurrentAtStartUp() As List(Of String)
        Get
            Return strPeakCurrentAtStartUp
        End Get
        Set(value As List(Of String))
            strPeakCurrentAtStartUp = value
        End Set
    End Property 'Property

    ''' <summary>
    ''' Values are strings, so adding a reading does no numeric conversion or unit check; a caller
    ''' that charts voltage must parse each entry.
    ''' </summary>
    Public Property ModuleVoltage() As List(Of String)
        Get
            Return strModuleVoltage
        End Get
        Set(value As List(Of String))
            strModuleVoltage = value
        End Set
    End Property   'Property
    Public Property EXVOpenPosition() As List(Of String)
        Get
            Return strEXVOpenPosition
        End Get
        Set(value As List(Of String))
            strEXVOpenPosition = value
        End Set
    End Property 'Property
    Public Property ThermistorTemperature() As List(Of String)
        Get
            Return strThermistorTemperature
        End Get
        Set(value As List(Of String))
            strThermistorTemperature = value
        End Set
    End Property 'Property
    Public Property AnalogInputVoltage() As List(Of String)
        Get
            Return strAnalogInputVoltage
        End Get
        Set(value As List(Of String))
            strAnalogInputVoltage = value
        End Set
    End Property 'Property
    Public Property MinimumCapacity() As List(Of String)
        Get
            Return strMinimumCapacity
        End Get
        Set(value As List(Of String))
            strMinimumCapacity = value
        End Set
    End Property 'Property
    Public Property CompressorRunningCapacity() As List(Of String)
        Get
            Return strCompressorRunningCapacity
        End Get
        Set(value As List(Of String))
            strCompressorRunningCapacity = value
        End Set
    End Property 'Property
    Public Property CapacityRequestedByAnalogInput() As List(Of String)
        Get
            Return strCapacityRequestedByAnalogInput
        End Get
        Set(value As List(Of String))
            strCapacityRequestedByAnalogInput = value
        End Set
    End Property 'Property
    ''' <summary>
    ''' The last of the parallel lists. A new reading type needs its own list field and property
    ''' like these to join the set, and writers must then append to it too.
    ''' </summary>
    Public Property WarningBeingDisplayed() As List(Of String)
        Get
            Return strWarningBeingDisplayed
        End Get
        Set(value As List(Of String))
            strWarningBeingDisplayed = value
        End Set
    End Property 'Property
End Class
