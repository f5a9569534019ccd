' Holds the program-wide state for the Galtatro device: the selected device and tab, flags around
' reading and writing, parameter and alarm lists for reports, the device objects used when
' writing, and the serial port link. A Module's members are shared, so every caller that reads or
' assigns them sees the same values. Most of the file is fixed eight-byte Modbus RTU read
' requests. Each holds slave 1, function 3 (read holding registers), a big-endian start register,
' a big-endian register count, and two zero bytes in the CRC position. PortCommunication stays
' Nothing until some caller assigns it, so code that sends these frames depends on that assignment
' coming first.
Imports ErrorHandler
Imports ECTSerialPortComm
Imports DevExpress.XtraEditors

Imports DevExpress.Utils
Public Module mdlGaltatroCommon


#Region "Alarms"
    ''' <summary>
    ''' Starts empty and is one instance for the whole run, so clearing or adding to it is seen by
    ''' every reader.
    ''' </summary>
    Public lstActiveAlarms As List(Of String) = New List(Of String)
    Public ReadOnly Property GaltatroTitle As String
        Get
            ' Fixed text returned on every call; the property has no setter.
            Return "XCM25D"
        End Get
    End Property
    ''' <summary>
    ''' The 32 is the upper bound, so the array holds 33 flags, indexes 0 through 32, all False at
    ''' start.
    ''' </summary>
    Public _blnReadModBus(32) As Boolean

    Public Property SelectedDeviceNo As Integer
    Public Property SelectedTabIndex As Integer

    Private _lstGaltatroParameters As New List(Of clsGaltatroParameters)
    ''' <summary>
    ''' The setter swaps the list reference itself. Code that kept the previous list goes on reading
    ''' the old one, while the getter returns whatever was assigned last, including Nothing if
    ''' Nothing was set.
    ''' </summary>
    Public Property lstGaltatroParameters_ForReports As List(Of clsGaltatroParameters)
        Get
            Return _lstGaltatroParameters
        End Get
        Set(value As List(Of clsGaltatroParameters))
            _lstGaltatroParameters = value
        End Set
    End Property
    Private _WriteDataRequest As Boolean
    Public Property WriteDataRequest() As Boolean
        Get
            Return _WriteDataRequest
        End Get
        Set(ByVal value As Boolean)
            _WriteDataRequest = value
        End Set
    End Property

    Private _lstLatest50Alarms As New List(Of clsLatest50Alarms)
    Public Property lstLatest50Alarms() As List(Of clsLatest50Alarms)
        Get
            Return _lstLatest50Alarms
        End Get
        Set(ByVal value As List(Of clsLatest50Alarms))
            _lstLatest50Alarms = value
        End Set
    End Property

    Private blnWriteCommandInitialized As Boolean
    Public Property WriteCommandInitialized() As Boolean
        Get
            Return blnWriteCommandInitialized
        End Get
        Set(ByVal value As Boolean)
            blnWriteCommandInitialized = value
        End Set
    End Property

    Private _StandardModbus As Boolean
    Public Property StandardModbus() As Boolean
        Get
            Return _StandardModbus
        End Get
        Set(ByVal value As Boolean)
            _StandardModbus = value
        End Set
    End Property

    ''' <summary>
    ''' _SelectedDevice is Public and is the same storage the property wraps, so it can be changed
    ''' directly without going through SelectedDevice.
    ''' </summary>
    Public _SelectedDevice As String
    Public Property SelectedDevice() As String
        Get
            Return _SelectedDevice
        End Get
        Set(ByVal value As String)
            _SelectedDevice = value
        End Set
    End Property
    Private _intWritableModule As Integer
    Public Property WritableModule() As Integer
        Get
            Return _intWritableModule
        End Get
        Set(ByVal value As Integer)
            _intWritableModule = value
        End Set
    End Property
#End Region

#Region "Variables Involved in writing"
    ''' <summary>
    ''' Starts empty, whereas objCoreGaltatroDevice below is created when the module loads, so it is
    ''' not Nothing unless reassigned.
    ''' </summary>
    Public lstCoreGaltatroDevice As New List(Of clsCoreGaltatro_Device)
    Public objCoreGaltatroDevice As clsCoreGaltatro_Device = New clsCoreGaltatro_Device
    Public objGaltatroComm As New clsGaltatroComm
#End Region

#Region "Declaration of data range from modbus"


    ''' <summary>
    ''' Start register 0, count 5: this single request spans registers 0 to 4, the same range that
    ''' the family, model and serial number requests below read in pieces.
    ''' </summary>
    Public InData_CheckGaltatroDevice As Byte() = {1, 3, 0, 0, 0, 5, 0, 0}

    Public InData_FamilyCode As Byte() = {1, 3, 0, 0, 0, 1, 0, 0}
    Public InData_ModelCode As Byte() = {1, 3, 0, 1, 0, 2, 0, 0}
    Public InData_SerialNumber As Byte() = {1, 3, 0, 3, 0, 2, 0, 0}
    Public InData_FirmwareDate As Byte() = {1, 3, 0, 5, 0, 1, 0, 0}
    ''' <summary>
    ''' From here the high byte of the start address is no longer zero. Bytes 11,0 give register
    ''' 11*256 = 2816, and the current date request at 11,4 starts four registers later.
    ''' </summary>
    Public InData_FirmwareTime As Byte() = {1, 3, 11, 0, 0, 3, 0, 0}
    Public InData_CurrentDate As Byte() = {1, 3, 11, 4, 0, 3, 0, 0}
    ''' <summary>
    ''' Reads a single register, 112*256+103 = 28775, which also lies inside the five registers that
    ''' InData_100To104 reads.
    ''' </summary>
    Public InData_EdF As Byte() = {1, 3, 112, 103, 0, 1, 0, 0}
    ''' <summary>
    ''' Start register is 112*256+100 = 28772. The blocks that follow step by five and each ask for
    ''' five, so together they read one contiguous run.
    ''' </summary>
    Public InData_100To104 As Byte() = {1, 3, 112, 100, 0, 5, 0, 0}
    Public InData_105To109 As Byte() = {1, 3, 112, 105, 0, 5, 0, 0}
    Public InData_110To114 As Byte() = {1, 3, 112, 110, 0, 5, 0, 0}
    Public InData_115To119 As Byte() = {1, 3, 112, 115, 0, 5, 0, 0}
    Public InData_120To124 As Byte() = {1, 3, 112, 120, 0, 5, 0, 0}
    Public InData_125To129 As Byte() = {1, 3, 112, 125, 0, 5, 0, 0}
    Public InData_130To134 As Byte() = {1, 3, 112, 130, 0, 5, 0, 0}
    Public InData_135To139 As Byte() = {1, 3, 112, 135, 0, 5, 0, 0}
    Public InData_140To144 As Byte() = {1, 3, 112, 140, 0, 5, 0, 0}
    Public InData_145To149 As Byte() = {1, 3, 112, 145, 0, 5, 0, 0}
    Public InData_150To154 As Byte() = {1, 3, 112, 150, 0, 5, 0, 0}
    Public InData_155To159 As Byte() = {1, 3, 112, 155, 0, 5, 0, 0}
    Public InData_160To164 As Byte() = {1, 3, 112, 160, 0, 5, 0, 0}
    Public InData_165To169 As Byte() = {1, 3, 112, 165, 0, 5, 0, 0}
    Public InData_170To174 As Byte() = {1, 3, 112, 170, 0, 5, 0, 0}
    Public InData_175To179 As Byte() = {1, 3, 112, 175, 0, 5, 0, 0}
    Public InData_180To184 As Byte() = {1, 3, 112, 180, 0, 5, 0, 0}
    Public InData_185To189 As Byte() = {1, 3, 112, 185, 0, 5, 0, 0}
    Public InData_190To194 As Byte() = {1, 3, 112, 190, 0, 5, 0, 0}
    Public InData_195To199 As Byte() = {1, 3, 112, 195, 0, 5, 0, 0}
    Public InData_200To204 As Byte() = {1, 3, 112, 200, 0, 5, 0, 0}
    Public InData_205To209 As Byte() = {1, 3, 112, 205, 0, 5, 0, 0}
    Public InData_210To214 As Byte() = {1, 3, 112, 210, 0, 5, 0, 0}
    Public InData_215To219 As Byte() = {1, 3, 112, 215, 0, 5, 0, 0}
    Public InData_220To224 As Byte() = {1, 3, 112, 220, 0, 5, 0, 0}
    Public InData_225To229 As Byte() = {1, 3, 112, 225, 0, 5, 0, 0}
    Public InData_230To234 As Byte() = {1, 3, 112, 230, 0, 5, 0, 0}
    Public InData_235To239 As Byte() = {1, 3, 112, 235, 0, 5, 0, 0}
    Public InData_240To244 As Byte() = {1, 3, 112, 240, 0, 5, 0, 0}
    Public InData_245To249 As Byte() = {1, 3, 112, 245, 0, 5, 0, 0}
    Public InData_250To254 As Byte() = {1, 3, 112, 250, 0, 5, 0, 0}
    Public InData_255To259 As Byte() = {1, 3, 112, 255, 0, 5, 0, 0}
    ''' <summary>
    ''' The low byte wraps here. 255To259 starts at 112*256+255 = 28927 and reads five, so the next
    ''' block starts at 28932, written as 113,4.
    ''' </summary>
    Public InData_260To264 As Byte() = {1, 3, 113, 4, 0, 5, 0, 0}
    Public InData_265To269 As Byte() = {1, 3, 113, 9, 0, 5, 0, 0}
    Public InData_270To274 As Byte() = {1, 3, 113, 14, 0, 5, 0, 0}
    Public InData_275To279 As Byte() = {1, 3, 113, 19, 0, 5, 0, 0}
    Public InData_280To284 As Byte() = {1, 3, 113, 24, 0, 5, 0, 0}
    Public InData_285To289 As Byte() = {1, 3, 113, 29, 0, 5, 0, 0}
    Public InData_290To294 As Byte() = {1, 3, 113, 34, 0, 5, 0, 0}
    Public InData_295To299 As Byte() = {1, 3, 113, 39, 0, 5, 0, 0}
    Public InData_300To304 As Byte() = {1, 3, 113, 44, 0, 5, 0, 0}
    Public InData_305To309 As Byte() = {1, 3, 113, 49, 0, 5, 0, 0}
    Public InData_310To314 As Byte() = {1, 3, 113, 54, 0, 5, 0, 0}
    Public InData_315To319 As Byte() = {1, 3, 113, 59, 0, 5, 0, 0}
    Public InData_320To324 As Byte() = {1, 3, 113, 64, 0, 5, 0, 0}
    Public InData_325To329 As Byte() = {1, 3, 113, 69, 0, 5, 0, 0}
    Public InData_330To334 As Byte() = {1, 3, 113, 74, 0, 5, 0, 0}
    Public InData_335To339 As Byte() = {1, 3, 113, 79, 0, 5, 0, 0}
    Public InData_340To344 As Byte() = {1, 3, 113, 84, 0, 5, 0, 0}
    Public InData_345To349 As Byte() = {1, 3, 113, 89, 0, 5, 0, 0}
    Public InData_350To354 As Byte() = {1, 3, 113, 94, 0, 5, 0, 0}
    ''' <summary>
    ''' Reads only three registers, 29027 to 29029. The next request starts at 113*256+114 = 29042,
    ''' so no frame here reads the registers in between.
    ''' </summary>
    Public InData_355To357 As Byte() = {1, 3, 113, 99, 0, 3, 0, 0}
    Public InData_370To374 As Byte() = {1, 3, 113, 114, 0, 5, 0, 0}
    Public InData_375To379 As Byte() = {1, 3, 113, 119, 0, 5, 0, 0}
    Public InData_380To384 As Byte() = {1, 3, 113, 124, 0, 5, 0, 0}
    Public InData_385To389 As Byte() = {1, 3, 113, 129, 0, 5, 0, 0}
    Public InData_390To394 As Byte() = {1, 3, 113, 134, 0, 5, 0, 0}
    Public InData_395To399 As Byte() = {1, 3, 113, 139, 0, 5, 0, 0}
    Public InData_400To404 As Byte() = {1, 3, 113, 144, 0, 5, 0, 0}
    Public InData_405To409 As Byte() = {1, 3, 113, 149, 0, 5, 0, 0}
    Public InData_410To414 As Byte() = {1, 3, 113, 154, 0, 5, 0, 0}
    ''' <summary>
    ''' Single register at 113*256+159 = 29087, directly after the five read from 113,154.
    ''' </summary>
    Public InData_415 As Byte() = {1, 3, 113, 159, 0, 1, 0, 0}
    ''' <summary>
    ''' Each alarm request reads two registers, starting at 115*256+33 = 29473 and stepping by two
    ''' up to 115,131 for the fiftieth. The 50 frames therefore cover 100 consecutive registers,
    ''' 29473 to 29572.
    ''' </summary>
    Public InData_Alarm1 As Byte() = {1, 3, 115, 33, 0, 2, 0, 0}
    Public InData_Alarm2 As Byte() = {1, 3, 115, 35, 0, 2, 0, 0}
    Public InData_Alarm3 As Byte() = {1, 3, 115, 37, 0, 2, 0, 0}
    Public InData_Alarm4 As Byte() = {1, 3, 115, 39, 0, 2, 0, 0}
    Public InData_Alarm5 As Byte() = {1, 3, 115, 41, 0, 2, 0, 0}
    Public InData_Alarm6 As Byte() = {1, 3, 115, 43, 0, 2, 0, 0}
    Public InData_Alarm7 As Byte() = {1, 3, 115, 45, 0, 2, 0, 0}
    Public InData_Alarm8 As Byte() = {1, 3, 115, 47, 0, 2, 0, 0}
    Public InData_Alarm9 As Byte() = {1, 3, 115, 49, 0, 2, 0, 0}
    Public InData_Alarm10 As Byte() = {1, 3, 115, 51, 0, 2, 0, 0}
    Public InData_Alarm11 As Byte() = {1, 3, 115, 53, 0, 2, 0, 0}
    Public InData_Alarm12 As Byte() = {1, 3, 115, 55, 0, 2, 0, 0}
    Public InData_Alarm13 As Byte() = {1, 3, 115, 57, 0, 2, 0, 0}
    Public InData_Alarm14 As Byte() = {1, 3, 115, 59, 0, 2, 0, 0}
    Public InData_Alarm15 As Byte() = {1, 3, 115, 61, 0, 2, 0, 0}
    Public InData_Alarm16 As Byte() = {1, 3, 115, 63, 0, 2, 0, 0}
    Public InData_Alarm17 As Byte() = {1, 3, 115, 65, 0, 2, 0, 0}
    Public InData_Alarm18 As Byte() = {1, 3, 115, 67, 0, 2, 0, 0}
    Public InData_Alarm19 As Byte() = {1, 3, 115, 69, 0, 2, 0, 0}
    Public InData_Alarm20 As Byte() = {1, 3, 115, 71, 0, 2, 0, 0}
    Public InData_Alarm21 As Byte() = {1, 3, 115, 73, 0, 2, 0, 0}
    Public InData_Alarm22 As Byte() = {1, 3, 115, 75, 0, 2, 0, 0}
    Public InData_Alarm23 As Byte() = {1, 3, 115, 77, 0, 2, 0, 0}
    Public InData_Alarm24 As Byte() = {1, 3, 115, 79, 0, 2, 0, 0}
    Public InData_Alarm25 As Byte() = {1, 3, 115, 81, 0, 2, 0, 0}
    Public InData_Alarm26 As Byte() = {1, 3, 115, 83, 0, 2, 0, 0}
    Public InData_Alarm27 As Byte() = {1, 3, 115, 85, 0, 2, 0, 0}
    Public InData_Alarm28 As Byte() = {1, 3, 115, 87, 0, 2, 0, 0}
    Public InData_Alarm29 As Byte() = {1, 3, 115, 89, 0, 2, 0, 0}
    Public InData_Alarm30 As Byte() = {1, 3, 115, 91, 0, 2, 0, 0}
    Public InData_Alarm31 As Byte() = {1, 3, 115, 93, 0, 2, 0, 0}
    Public InData_Alarm32 As Byte() = {1, 3, 115, 95, 0, 2, 0, 0}
    Public InData_Alarm33 As Byte() = {1, 3, 115, 97, 0, 2, 0, 0}
    Public InData_Alarm34 As Byte() = {1, 3, 115, 99, 0, 2, 0, 0}
    Public InData_Alarm35 As Byte() = {1, 3, 115, 101, 0, 2, 0, 0}
    Public InData_Alarm36 As Byte() = {1, 3, 115, 103, 0, 2, 0, 0}
    Public InData_Alarm37 As Byte() = {1, 3, 115, 105, 0, 2, 0, 0}
    Public InData_Alarm38 As Byte() = {1, 3, 115, 107, 0, 2, 0, 0}
    Public InData_Alarm39 As Byte() = {1, 3, 115, 109, 0, 2, 0, 0}
    Public InData_Alarm40 As Byte() = {1, 3, 115, 111, 0, 2, 0, 0}
    Public InData_Alarm41 As Byte() = {1, 3, 115, 113, 0, 2, 0, 0}
    Public InData_Alarm42 As Byte() = {1, 3, 115, 115, 0, 2, 0, 0}
    Public InData_Alarm43 As Byte() = {1, 3, 115, 117, 0, 2, 0, 0}
    Public InData_Alarm44 As Byte() = {1, 3, 115, 119, 0, 2, 0, 0}
    Public InData_Alarm45 As Byte() = {1, 3, 115, 121, 0, 2, 0, 0}
    Public InData_Alarm46 As Byte() = {1, 3, 115, 123, 0, 2, 0, 0}
    Public InData_Alarm47 As Byte() = {1, 3, 115, 125, 0, 2, 0, 0}
    Public InData_Alarm48 As Byte() = {1, 3, 115, 127, 0, 2, 0, 0}
    Public InData_Alarm49 As Byte() = {1, 3, 115, 129, 0, 2, 0, 0}
    Public InData_Alarm50 As Byte() = {1, 3, 115, 131, 0, 2, 0, 0}
    ''' <summary>
    ''' The first request reads five registers from 13*256 = 3328; the second reads one register
    ''' right after them, at 3333.
    ''' </summary>
    Public ActiveAlarm_Indata1To5 As Byte() = {1, 3, 13, 0, 0, 5, 0, 0}
    Public ActiveAlarm_Indata6To8 As Byte() = {1, 3, 13, 5, 0, 1, 0, 0}
    Public InData_DigitalInputs As Byte() = {1, 3, 2, 0, 0, 1, 0, 0}
    Public InData_DigitalOutputs As Byte() = {1, 3, 8, 0, 0, 1, 0, 0}
    ''' <summary>
    ''' Reads four registers from 9*256 = 2304, that is 2304 to 2307. The next request starts at 9,5
    ''' = 2309, so register 2308 is read by neither.
    ''' </summary>
    Public InData_AnalogOutputs1 As Byte() = {1, 3, 9, 0, 0, 4, 0, 0}
    Public InData_AnalogOutputs2 As Byte() = {1, 3, 9, 5, 0, 1, 0, 0}

    ''' <summary>
    ''' Register 1*256+7 = 263; the degree request below reads the five that follow, 264 to 268.
    ''' </summary>
    Public InData_AnalogInputPressure As Byte() = {1, 3, 1, 7, 0, 1, 0, 0}
    ''' <summary>
    ''' Starts at 1*256+18 = 274 and reads 274 to 278. InData_AnalogInput_P7t at 1,23 = 279
    ''' continues right after.
    ''' </summary>
    Public InData_AnalogInput_P2t_P6t As Byte() = {1, 3, 1, 18, 0, 5, 0, 0}
    Public InData_AnalogInput_P2t_P6t_DegreeC As Byte() = {1, 3, 1, 8, 0, 5, 0, 0}
    Public InData_AnalogInput_P7t As Byte() = {1, 3, 1, 23, 0, 1, 0, 0}
#End Region

#Region "Current Alarm ID for Reports"
    ''' <summary>
    ''' Byte keys and values limit both to 0 through 255. Dictionary.Add throws on a key already
    ''' present, whereas assigning through the indexer overwrites.
    ''' </summary>
    Public dicTbALmId As New Dictionary(Of Byte, Byte)
#End Region

#Region "Variables from ECTSerialComm.dll used for sending messages through serial port"
    ''' <summary>
    ''' Has no initializer, so it is Nothing until PortCommunication is set.
    ''' </summary>
    Private m_Communication As SerialPortCommunication
    Public Property PortCommunication() As SerialPortCommunication
        Get
            Return m_Communication
        End Get
        Set(ByVal value As SerialPortCommunication)
            m_Communication = value
        End Set
    End Property
#End Region
End Module
