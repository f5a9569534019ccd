Imports ECTSerialPortComm

''' <summary>
''' Shared state of the P510 part, kept apart from the CPA part's mdlCPACommon because the main
''' program selects, lists and polls P510 devices separately. What does not depend on the P510
''' state (titles, Bin, NumericOnly, the frame log) is the CPA module's own.
''' </summary>
Public Module mdlP510Common

#Region "Common Variables"

    ''' <summary>
    ''' Nothing in this module reads this flag; it keeps whatever value callers assign.
    ''' </summary>
    Public ReadConfig As Boolean = False
    ''' <summary>
    ''' This and the next six fields back the properties of the same meaning below, and those
    ''' properties are their only route out of the module.
    ''' </summary>
    Dim _intWritableModule As Integer
    Dim _intSelectedDeviceNo As Integer
    Dim strPassword As String
    Dim blnWriteCommandInitialized As Boolean
    Dim _ECTModbus As Boolean
    Dim _StandardModbus As Boolean
    Dim m_intSelectedTabIndex As Integer

    ''' <summary>
    ''' This field is Public and is also the backing store of SelectedDevice, so writing either one
    ''' changes what the other returns.
    ''' </summary>
    Public _SelectedDevice As String
    Public blnDataLoggingEnabled As Boolean
    Public blnDataLoggingFileOpened As Boolean
    Public dtLogIntervalSetting As Integer

    ''' <summary>
    ''' Indexed by bus address 1 to 32.
    ''' </summary>
    Public strPrevCompressorAlertStatus(32) As String
    ''' <summary>
    ''' Sized the same way as strPrevCompressorAlertStatus: a VB array declared (32) has 33
    ''' elements, 0 to 32, so a bus address from 1 to 32 can be used as the index directly and
    ''' element 0 is left over.
    ''' </summary>
    Public _blnReadModBus(32) As Boolean

    ''' <summary>
    ''' PollingTimeInterval returns 10000 until a caller sets it.
    ''' </summary>
    Private _intPollingTimeInterval As Integer = 10000
    Public intPollingIntervalIndex As Integer = -1

    ''' <summary>
    ''' Reads and writes the Public _SelectedDevice above, so both names share one value.
    ''' </summary>
    Property SelectedDevice() As String
        Get
            Return _SelectedDevice
        End Get
        Set(ByVal value As String)
            _SelectedDevice = value
        End Set
    End Property

    ''' <summary>
    ''' This and the following properties through SelectedTabIndex only read or write their private
    ''' field, with no range or null check, so any value a caller passes is kept.
    ''' </summary>
    Property WritableModule() As Integer
        Get
            Return _intWritableModule
        End Get
        Set(ByVal value As Integer)
            _intWritableModule = value
        End Set
    End Property

    Property SelectedDeviceNo() As Integer
        Get
            Return _intSelectedDeviceNo
        End Get
        Set(ByVal value As Integer)
            _intSelectedDeviceNo = value
        End Set
    End Property

    Property Password() As String
        Get
            Return strPassword
        End Get
        Set(ByVal value As String)
            strPassword = value
        End Set
    End Property

    Property PollingTimeInterval() As Integer
        Get
            Return _intPollingTimeInterval
        End Get
        Set(ByVal value As Integer)
            _intPollingTimeInterval = value
        End Set
    End Property

    Property WriteCommandInitialized() As Boolean
        Get
            Return blnWriteCommandInitialized
        End Get
        Set(ByVal value As Boolean)
            blnWriteCommandInitialized = value
        End Set
    End Property

    Property ECTModbus As Boolean
        Get
            Return _ECTModbus
        End Get
        Set(ByVal value As Boolean)
            _ECTModbus = value
        End Set
    End Property

    Property StandardModbus As Boolean
        Get
            Return _StandardModbus
        End Get
        Set(ByVal value As Boolean)
            _StandardModbus = value
        End Set
    End Property

    Property SelectedTabIndex() As Integer
        Get
            Return m_intSelectedTabIndex
        End Get
        Set(ByVal value As Integer)
            m_intSelectedTabIndex = value
        End Set
    End Property

    'Frame log and the request/reply of the last poll: one serial line is polled one frame at a
    'time, so these are the CPA module's.
    Property Tx_Frame As System.Text.StringBuilder
        Get
            Return CALROVIA.CPA.mdlCPACommon.Tx_Frame
        End Get
        Set(ByVal value As System.Text.StringBuilder)
            CALROVIA.CPA.mdlCPACommon.Tx_Frame = value
        End Set
    End Property

    ''' <summary>
    ''' Arrays are reference types, so assigning here stores the same array object in mdlCPACommon.
    ''' A CPA caller reading it next sees the bytes the P510 side just set, and the reverse holds
    ''' too.
    ''' </summary>
    Property m_Tx_Status As Byte()
        Get
            Return CALROVIA.CPA.mdlCPACommon.m_Tx_Status
        End Get
        Set(ByVal value As Byte())
            CALROVIA.CPA.mdlCPACommon.m_Tx_Status = value
        End Set
    End Property

    Property m_Rx_Status As Byte()
        Get
            Return CALROVIA.CPA.mdlCPACommon.m_Rx_Status
        End Get
        Set(ByVal value As Byte())
            CALROVIA.CPA.mdlCPACommon.m_Rx_Status = value
        End Set
    End Property

    Property m_Tx_History As Byte()
        Get
            Return CALROVIA.CPA.mdlCPACommon.m_Tx_History
        End Get
        Set(ByVal value As Byte())
            CALROVIA.CPA.mdlCPACommon.m_Tx_History = value
        End Set
    End Property

    Property m_Rx_History As Byte()
        Get
            Return CALROVIA.CPA.mdlCPACommon.m_Rx_History
        End Get
        Set(ByVal value As Byte())
            CALROVIA.CPA.mdlCPACommon.m_Rx_History = value
        End Set
    End Property

    Property m_Tx_Config As Byte()
        Get
            Return CALROVIA.CPA.mdlCPACommon.m_Tx_Config
        End Get
        Set(ByVal value As Byte())
            CALROVIA.CPA.mdlCPACommon.m_Tx_Config = value
        End Set
    End Property

    Property m_Rx_Config As Byte()
        Get
            Return CALROVIA.CPA.mdlCPACommon.m_Rx_Config
        End Get
        Set(ByVal value As Byte())
            CALROVIA.CPA.mdlCPACommon.m_Rx_Config = value
        End Set
    End Property
#End Region

    Public ReadOnly Property P510Title() As String
        Get
            ' Both titles are read-only here and come from mdlCPACommon on each read, so changing
            ' them there changes them for the P510 screens as well.
            Return CALROVIA.CPA.mdlCPACommon.P510Title
        End Get
    End Property

    Public ReadOnly Property CPATitle() As String
        Get
            Return CALROVIA.CPA.mdlCPACommon.CPATitle
        End Get
    End Property

    ''' <summary>
    ''' The port the main program hands to objP510Comm.
    ''' </summary>
    Public ReadOnly Property PortCommunication1() As SerialPortCommunication
        Get
            ' The port is read from objP510Comm on every call, not cached, so if
            ' obj_Communication1 on objP510Comm is replaced, the new one is returned.
            Return objP510Comm.obj_Communication1
        End Get
    End Property

    ''' <summary>
    ''' Positions in this list are the Index that clsP510Comm.P510_Diagnostic uses and the value
    ''' that ReturnDeviceLogID returns, so removing or reordering entries shifts which device each
    ''' index means.
    ''' </summary>
    Public lstCoreP510Device As New List(Of clsCoreP510_Device)
    ''' <summary>
    ''' There is one shared instance for the whole part, so every P510 frame goes out through its
    ''' obj_Communication1.
    ''' </summary>
    Public objP510Comm As New clsP510Comm

    ''' <summary>
    ''' These four members only forward to mdlCPACommon, so their behaviour is whatever the CPA
    ''' module's versions do.
    ''' </summary>
    Public Function Bin(ByVal Num As Single) As String
        Return CALROVIA.CPA.mdlCPACommon.Bin(Num)
    End Function

    Public Function NumericOnly(ByVal pstrChar As Char, ByVal oTextBox As DevExpress.XtraEditors.TextEdit) As Boolean
        Return CALROVIA.CPA.mdlCPACommon.NumericOnly(pstrChar, oTextBox)
    End Function

    Public Sub Make_Tx_frame(ByVal Tx() As Byte)
        CALROVIA.CPA.mdlCPACommon.Make_Tx_frame(Tx)
    End Sub

    Public Sub Make_Rx_Frame(ByVal ReceivedFrame() As Byte, Optional ByVal ErrorMessage As String = "")
        CALROVIA.CPA.mdlCPACommon.Make_Rx_Frame(ReceivedFrame, ErrorMessage)
    End Sub

    ''' <summary>
    ''' List position of the device whose P510_Status.DeviceID is bytDeviceNo; -1 when none matches.
    ''' </summary>
    Public Function ReturnDeviceLogID(ByVal bytDeviceNo As Integer) As Integer
        ' This is a linear scan that returns the first match. With DeviceIDs 5, 7, 7 and
        ' bytDeviceNo 7, the result is 1, and the device at position 2 can never be found this
        ' way.
        For i As Integer = 0 To lstCoreP510Device.Count - 1
            If bytDeviceNo = CInt(lstCoreP510Device.Item(i).P510_Status.DeviceID) Then
                Return i
            End If
        Next
        ' An empty list or no match returns -1, which is not a valid list index, so callers must
        ' check for it before indexing lstCoreP510Device.
        Return -1
    End Function

End Module
