' Holds a device's readings as text, plus the communication objects that the module mdlMCUCommon
' shares. clsMCU_Status stores each reading as a string that starts empty, so callers format and
' parse the values themselves. Its DeviceID is read back as an integer by ReturnDeviceLogID.
' clsMCUComm bundles one SerialPortCommunication instance, a password and a device list.
' mdlMCUCommon keeps one instance of it in objMCUComm and exposes its serial object as
' PortCommunication1.
Imports ECTSerialPortComm

''' <summary>
''' A plain value holder: every property stores and returns its argument unchanged, with no
''' validation, and every field starts as an empty string.
''' </summary>
Public Class clsMCU_Status
    Private _DeviceID As String = ""
    Private strCompressorRunStatus As String = ""
    Private strCrankcaseHeaterStatus As String = ""
    Private strOATSensorStatus As String = ""
    Private strDemandY As String = ""
    Private strDemandY2 As String = ""
    Private strAlertCode As String = ""
    Private strDCSOLStatus As String = ""
    Private strAmbTemparature As String = ""
    Private strCompressorCurrent As String = ""
    Private strAlertBeingDisp As String = String.Empty
    Private strAmbTemp As String = String.Empty
    Private strProductName As String = String.Empty
    ''' <summary>
    ''' Must hold integer text wherever ReturnDeviceLogID searches, because CInt is applied to it
    ''' there and empty or non-numeric text makes that call throw.
    ''' </summary>
    Public Property DeviceID As String
        Get
            Return _DeviceID
        End Get
        Set(value As String)
            _DeviceID = value
        End Set
    End Property
    Public Property ProductName As String
        Get
            Return strProductName
        End Get
        Set(value As String)
            strProductName = value
        End Set
    End Property
    Public Property CompressorRunStatus As String
        Get
            Return strCompressorRunStatus
        End Get
        Set(value As String)
            strCompressorRunStatus = value
        End Set
    End Property
    Public Property CrankcaseHeaterStatus As String
        Get
            Return strCrankcaseHeaterStatus
        End Get
        Set(value As String)
            strCrankcaseHeaterStatus = value
        End Set
    End Property
    Public Property OATSensorStatus As String
        Get
            Return strOATSensorStatus
        End Get
        Set(value As String)
            strOATSensorStatus = value
        End Set
    End Property
    Public Property DemandY As String
        Get
            Return strDemandY
        End Get
        Set(value As String)
            strDemandY = value
        End Set
    End Property
    Public Property DemandY2 As String
        Get
            Return strDemandY2
        End Get
        Set(value As String)
            strDemandY2 = value
        End Set
    End Property
    Public Property AlertCode As String
        Get
            Return strAlertCode
        End Get
        Set(value As String)
            strAlertCode = value
        End Set
    End Property
    Public Property DCSOLStatus As String
        Get
            Return strDCSOLStatus
        End Get
        Set(value As String)
            strDCSOLStatus = value
        End Set
    End Property
    Public Property AmbTemp As String
        Get
            Return strAmbTemp
        End Get
        Set(value As String)
            strAmbTemp = value
        End Set
    End Property
    Public Property CompressorCurrent As String
        Get
            Return strCompressorCurrent
        End Get
        Set(value As String)
            strCompressorCurrent = value
        End Set
    End Property
    Public Property AlertBeingDisp As String
        Get
            Return strAlertBeingDisp
        End Get
        Set(value As String)
            strAlertBeingDisp = value
        End Set
    End Property
End Class
''' <summary>
''' Groups the serial link, a password and a device list so that one object, objMCUComm in
''' mdlMCUCommon, can carry all three.
''' </summary>
Public Class clsMCUComm
    ''' <summary>
    ''' Created together with the object, so PortCommunication1 returns a live instance unless this
    ''' public field is reassigned.
    ''' </summary>
    Public obj_Communication1 As SerialPortCommunication = New SerialPortCommunication()
    Private strPassword As String
    Public Property Password As String
        Get
            Return strPassword
        End Get
        Set(value As String)
            strPassword = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as its own empty list, a different instance from mdlMCUCommon.lstCoreMCUDevice, which
    ''' is the list that ReturnDeviceLogID searches.
    ''' </summary>
    Public lstCoreMCUDevice As List(Of clsCoreMCU_Device) = New List(Of clsCoreMCU_Device)()
End Class
