''' <summary>
''' One P510 device: the CPA part's status, configuration, device, history, debug and data-log
''' classes (project aliases clsP510_*) under the P510_ names the P510 code uses.
''' </summary>
Public Class clsCoreP510_Device

    ''' <summary>
    ''' Each part object is created together with the device, so the getters below return a usable
    ''' object from the start. The decoders in clsP510 fill these objects in place through the
    ''' getters.
    ''' </summary>
    Private objP510_Config As New clsP510_Config
    Private objP510_DebugInfo As New clsP510_DebugInfo
    Private objP510_Device As New clsP510_DeviceInfo
    Private objP510_History As New clsP510_History
    Private objP510_Status As New clsP510_Status
    Private objP510_DataLogging As New clsP510_DataLogging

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
    ''' The setter replaces the whole object. Values decoded into the old object stay with it, and
    ''' the next config read decodes the identification and lockout settings into the new one.
    ''' </summary>
    Public Property P510_Config() As clsP510_Config
        Get
            Return (objP510_Config)
        End Get
        Set(ByVal value As clsP510_Config)
            objP510_Config = value
        End Set
    End Property

    Public Property P510_DebugInfo() As clsP510_DebugInfo
        Get
            Return (objP510_DebugInfo)
        End Get
        Set(ByVal value As clsP510_DebugInfo)
            objP510_DebugInfo = value
        End Set
    End Property

    Public Property P510_Device() As clsP510_DeviceInfo
        Get
            Return (objP510_Device)
        End Get
        Set(ByVal value As clsP510_DeviceInfo)
            objP510_Device = value
        End Set
    End Property

    Public Property P510_History() As clsP510_History
        Get
            Return (objP510_History)
        End Get
        Set(ByVal value As clsP510_History)
            objP510_History = value
        End Set
    End Property

    ''' <summary>
    ''' A status read fills this object through either ReadModbusInputRegister or ReadModbus_Status.
    ''' </summary>
    Public Property P510_Status() As clsP510_Status
        Get
            Return (objP510_Status)
        End Get
        Set(ByVal value As clsP510_Status)
            objP510_Status = value
        End Set
    End Property

    ''' <summary>
    ''' No decoder in clsP510 fills this part, unlike the other five. It holds whatever object was
    ''' created here or assigned through this setter.
    ''' </summary>
    Public Property P510_DataLogParameters As clsP510_DataLogging
        Get
            Return objP510_DataLogging
        End Get
        Set(value As clsP510_DataLogging)
            objP510_DataLogging = value
        End Set
    End Property

End Class
