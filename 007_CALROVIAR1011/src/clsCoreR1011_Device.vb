''' <summary>
''' One R1011 device as held in lstCoreR1011Device: its status, configuration, device information,
''' history, diagnostic data and data-logging parameters. Each part is created along with the
''' device.
''' </summary>
Public Class clsCoreR1011_Device

    ''' <summary>
    ''' Each part starts as a new instance, so every getter returns a usable object until a setter
    ''' replaces it.
    ''' </summary>
    Private objR1011_Config As New clsR1011_Config
    Private objR1011_DebugInfo As New clsR1011_DebugInfo
    Private objR1011_Device As New clsR1011_DeviceInfo
    Private objR1011_History As New clsR1011_History
    Private objR1011_Status As New clsR1011_Status
    Private objR1011_DataLogging As New clsR1011_DataLogging

    Public Property R1011_Config() As clsR1011_Config
        Get
            Return (objR1011_Config)
        End Get
        Set(ByVal value As clsR1011_Config)
            ' No setter checks its value: whatever is assigned, including Nothing, is what the
            ' getter then returns.
            objR1011_Config = value
        End Set
    End Property

    Public Property R1011_DebugInfo() As clsR1011_DebugInfo
        Get
            Return (objR1011_DebugInfo)
        End Get
        Set(ByVal value As clsR1011_DebugInfo)
            objR1011_DebugInfo = value
        End Set
    End Property

    Public Property R1011_Device() As clsR1011_DeviceInfo
        Get
            Return (objR1011_Device)
        End Get
        Set(ByVal value As clsR1011_DeviceInfo)
            objR1011_Device = value
        End Set
    End Property

    Public Property R1011_History() As clsR1011_History
        Get
            Return (objR1011_History)
        End Get
        Set(ByVal value As clsR1011_History)
            objR1011_History = value
        End Set
    End Property

    Public Property R1011_Status() As clsR1011_Status
        Get
            Return (objR1011_Status)
        End Get
        Set(ByVal value As clsR1011_Status)
            objR1011_Status = value
        End Set
    End Property

    ''' <summary>
    ''' The property name differs from its field, objR1011_DataLogging; search by the field when
    ''' tracing uses.
    ''' </summary>
    Public Property R1011_DataLogParameters As clsR1011_DataLogging
        Get
            Return objR1011_DataLogging
        End Get
        Set(value As clsR1011_DataLogging)
            objR1011_DataLogging = value
        End Set
    End Property

End Class
