''' <summary>
''' Holds logged samples as parallel lists, one list per recorded quantity: a DateTime list for when
''' each entry was logged, and string lists for statuses, currents, voltage, temperature and
''' warnings. Each getter returns the live list, so a caller adds entries through the property and
''' this object sees them at once; a setter swaps in a different list object. Nothing here ties the
''' lists together. Entry i in each list refers to the same sample only if callers append to every
''' list for each sample.
''' </summary>
Public Class clsCPA_DataLogging

    ''' <summary>
    ''' Every list is created empty with the object, so getters return an empty list, not Nothing,
    ''' until a setter assigns something else.
    ''' </summary>
    Private dtDate As New List(Of DateTime)
    Private strAlarm As New List(Of String)
    Private strCompressorRunStatus As New List(Of String)
    Private strCompressorAlertStatus As New List(Of String)
    Private str_RelayStatus As New List(Of String)
    Private strDemandStatus As New List(Of String)
    Private strDemandForced As New List(Of String)

    ''' <summary>
    ''' CurrentStart and StartCurrent, and likewise CurrentRun and RunCurrent, are four distinct
    ''' lists; writing one does not affect its similarly named partner.
    ''' </summary>
    Private strCurrentStart As New List(Of String)
    Private strCurrentRun As New List(Of String)
    Private strStartCurrent As New List(Of String)
    Private strRunCurrent As New List(Of String)
    Private strPeakCurrentAtStartUp As New List(Of String)
    Private strModuleVoltage As New List(Of String)
    Private strThermistorTemperature As New List(Of String)
    Private strWarningBeingDisplayed As New List(Of String)

    ''' <summary>
    ''' No getter recreates a list, so assigning Nothing through a setter makes later calls on that
    ''' property's list fail.
    ''' </summary>
    Public Property LoggedDate() As List(Of DateTime)
        Get
            Return dtDate
        End Get
        Set(ByVal value As List(Of DateTime))
            dtDate = value
        End Set
    End Property
    Public Property Alarm() As List(Of String)
        Get
            Return strAlarm
        End Get
        Set(ByVal value As List(Of String))
            strAlarm = value
        End Set
    End Property
    Public Property CompressorRunStatus() As List(Of String)
        Get
            Return strCompressorRunStatus
        End Get
        Set(ByVal value As List(Of String))
            strCompressorRunStatus = value
        End Set
    End Property
    Public Property CompressorAlertStatus() As List(Of String)
        Get
            Return strCompressorAlertStatus
        End Get
        Set(ByVal value As List(Of String))
            strCompressorAlertStatus = value
        End Set
    End Property
    Public Property RelayStatus() As List(Of String)
        Get
            Return str_RelayStatus
        End Get
        Set(ByVal value As List(Of String))
            str_RelayStatus = value
        End Set
    End Property
    Public Property DemandStatus() As List(Of String)
        Get
            Return strDemandStatus
        End Get
        Set(ByVal value As List(Of String))
            strDemandStatus = value
        End Set
    End Property
    Public Property DemandForced() As List(Of String)
        Get
            Return strDemandForced
        End Get
        Set(ByVal value As List(Of String))
            strDemandForced = value
        End Set
    End Property
    Public Property CurrentStart() As List(Of String)
        Get
            Return strCurrentStart
        End Get
        Set(ByVal value As List(Of String))
            strCurrentStart = value
        End Set
    End Property

    Public Property CurrentRun() As List(Of String)
        Get
            Return strCurrentRun
        End Get
        Set(ByVal value As List(Of String))
            strCurrentRun = value
        End Set
    End Property
    Public Property StartCurrent() As List(Of String)
        Get
            Return strStartCurrent
        End Get
        Set(ByVal value As List(Of String))
            strStartCurrent = value
        End Set
    End Property
    Public Property RunCurrent() As List(Of String)
        Get
            Return strRunCurrent
        End Get
        Set(ByVal value As List(Of String))
            strRunCurrent = value
        End Set
    End Property
    Public Property PeakCurrentAtStartUp() As List(Of String)
        Get
            Return strPeakCurrentAtStartUp
        End Get
        Set(ByVal value As List(Of String))
            strPeakCurrentAtStartUp = value
        End Set
    End Property
    Public Property ModuleVoltage() As List(Of String)
        Get
            Return strModuleVoltage
        End Get
        Set(ByVal value As List(Of String))
            strModuleVoltage = value
        End Set
    End Property

    Public Property ThermistorTemperature() As List(Of String)
        Get
            Return strThermistorTemperature
        End Get
        Set(ByVal value As List(Of String))
            strThermistorTemperature = value
        End Set
    End Property
    ''' <summary>
    ''' Warnings are kept as text like the other values. No count limit is applied, so the lists
    ''' grow for as long as callers keep appending.
    ''' </summary>
    Public Property WarningBeingDisplayed() As List(Of String)
        Get
            Return strWarningBeingDisplayed
        End Get
        Set(ByVal value As List(Of String))
            strWarningBeingDisplayed = value
        End Set
    End Property

End Class
