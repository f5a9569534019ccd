' Bundles one CPA device's state objects (configuration, debug info, device info, history, status
' and data-logging settings) behind one holder, along with its position in a devices collection.
' Each part starts as a new instance when the holder is built. Each property returns or swaps the
' held object, so callers share and change the same instances.
Imports ECTSerialPort

Public Class clsCoreCPA_Device

    ''' <summary>
    ''' These are created at construction, so each getter returns a usable object unless a caller
    ''' has set it to Nothing.
    ''' </summary>
    Private objCPA_Config As New clsCPA_Config
    Private objCPA_DebugInfo As New clsCPA_DebugInfo
    Private objCPA_Device As New clsCPA_DeviceInfo
    Private objCPA_History As New clsCPA_History
    Private objCPA_Status As New clsCPA_Status
    Private objCPA_DataLogging As New clsCPA_DataLogging

    ''' <summary>
    ''' Defaults to 0 and is not range-checked here.
    ''' </summary>
    Private _DeviceIndex As Integer             'Stores index from devices collection

    Public Property DeviceIndex() As Integer
        Get
            Return _DeviceIndex
        End Get
        Set(ByVal value As Integer)
            _DeviceIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this replaces the held object, so code that kept the old reference no longer sees
    ''' this device's data.
    ''' </summary>
    Public Property CPA_Config() As clsCPA_Config
        Get
            Return (objCPA_Config)
        End Get
        Set(ByVal value As clsCPA_Config)
            objCPA_Config = value
        End Set
    End Property

    Public Property CPA_DebugInfo() As clsCPA_DebugInfo
        Get
            Return (objCPA_DebugInfo)
        End Get
        Set(ByVal value As clsCPA_DebugInfo)
            objCPA_DebugInfo = value
        End Set
    End Property

    Public Property CPA_Device() As clsCPA_DeviceInfo
        Get
            Return (objCPA_Device)
        End Get
        Set(ByVal value As clsCPA_DeviceInfo)
            objCPA_Device = value
        End Set
    End Property

    Public Property CPA_History() As clsCPA_History
        Get
            Return (objCPA_History)
        End Get
        Set(ByVal value As clsCPA_History)
            objCPA_History = value
        End Set
    End Property

    Public Property CPA_Status() As clsCPA_Status
        Get
            Return (objCPA_Status)
        End Get
        Set(ByVal value As clsCPA_Status)
            objCPA_Status = value
        End Set
    End Property


    Public Property CPA_DataLogParameters As clsCPA_DataLogging
        Get
            Return objCPA_DataLogging
        End Get
        Set(value As clsCPA_DataLogging)
            objCPA_DataLogging = value
        End Set
    End Property

End Class
