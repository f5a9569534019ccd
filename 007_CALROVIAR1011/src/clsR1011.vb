Option Strict Off

Imports System.Text

Public Class clsR1011
    ''' <summary>
    ''' Set to True by the two ToDevice encoders when their outer Catch shows the error message box;
    ''' no method here sets it back to False.
    ''' </summary>
    Private blnError As Boolean
    Private intSwapOffset As Integer = 2
    ''' <summary>
    ''' Declared with 9 elements (indexes 0 to 8), while Structure_ConfigIdR1011_ToDevice writes
    ''' indexes 8 to 60, so a caller must assign a large enough array before that call; otherwise
    ''' the first out-of-range write ends that field's loop in its empty Catch.
    ''' </summary>
    Public InData(8) As Byte
    Public OutData(8) As Byte
    ''' <summary>
    ''' Each message field is passed with its request to objR1011Comm and then to Make_Rx_Frame, so
    ''' the frame log shows each response beside its own request's message text.
    ''' </summary>
    Public Err_Status_Msg As String
    Public Err_AssetConfig_Msg As String
    Public Err_FunctionConfig_Msg As String
    Public Err_History_Msg As String
    Public Err_DebugInfo_Msg As String
    Public Err_DeviceInfo_Msg As String
    Public Err_DeviceID_Basic_Msg As String
    Public Err_DeviceID_Regular_Msg As String
    Public Err_DeviceID_Extended_Msg As String
    Public Err_COMStatus_Msg As String
    Public Err_ControlMessage_Msg As String
    ''' <summary>
    ''' Shared, so every clsR1011 instance sees the same buffer, which is read and replaced only
    ''' through ResponseForConfigurationDevice.
    ''' </summary>
    Private Shared bytData3(150) As Byte
    Private Shared bytReceivedData3(160) As Byte

    Private m_blnAdmin As Boolean

    ''' <summary>
    ''' Typed as Array, but the setter stores into a Byte() field; with Option Strict Off this is a
    ''' run-time cast, so assigning any array whose elements are not Byte raises
    ''' InvalidCastException.
    ''' </summary>
    Public Shared Property ResponseForConfigurationDevice() As Array
        Get
            Return bytData3
        End Get
        Set(ByVal value As Array)
            bytData3 = value
        End Set
    End Property
    Public Property Admin() As Boolean
        Get
            Return m_blnAdmin
        End Get
        Set(ByVal value As Boolean)
            m_blnAdmin = value
        End Set
    End Property
    Private m_StartupTime As Object
    Public Property StartupTime() As Object
        Get
            Return m_StartupTime
        End Get
        Set(ByVal value As Object)
            m_StartupTime = value
        End Set
    End Property

    ''' <summary>
    ''' Each Tx_/Rx_ pair keeps the last request and response frame for one request type; the poll
    ''' sets Rx_ to the response bytes on success and to Nothing on failure, and both are then
    ''' passed to the frame log.
    ''' </summary>
    Public Property Tx_Status() As Byte()
        Get
            Return m_tx_Status
        End Get
        Set(ByVal value As Byte())
            m_tx_Status = value
        End Set
    End Property
    Public Property Rx_Status() As Byte()
        Get
            Return m_Rx_Status
        End Get
        Set(ByVal value As Byte())
            m_Rx_Status = value
        End Set
    End Property

    Public Property Tx_Config() As Byte()
        Get
            Return m_Tx_Config
        End Get
        Set(ByVal value As Byte())
            m_Tx_Config = value
        End Set
    End Property
    Public Property Rx_Config() As Byte()
        Get
            Return m_Rx_Config
        End Get
        Set(ByVal value As Byte())
            m_Rx_Config = value
        End Set
    End Property

    Public Property Tx_ConfigFunction() As Byte()
        Get
            Return m_Tx_ConfigFunction
        End Get
        Set(ByVal value As Byte())
            m_Tx_ConfigFunction = value
        End Set
    End Property
    Public Property Rx_ConfigFunction() As Byte()
        Get
            Return m_Rx_ConfigFunction
        End Get
        Set(ByVal value As Byte())
            m_Rx_ConfigFunction = value
        End Set
    End Property

    Public Property Tx_DeviceInfo() As Byte()
        Get
            Return m_Tx_DeviceInfo
        End Get
        Set(ByVal value As Byte())
            m_Tx_DeviceInfo = value
        End Set
    End Property
    Public Property Rx_DeviceInfo() As Byte()
        Get
            Return m_Rx_DeviceInfo
        End Get
        Set(ByVal value As Byte())
            m_Rx_DeviceInfo = value
        End Set
    End Property


    Public Property Tx_History() As Byte()
        Get
            Return m_Tx_History
        End Get
        Set(ByVal value As Byte())
            m_Tx_History = value
        End Set
    End Property
    Public Property Rx_History() As Byte()
        Get
            Return m_Rx_History
        End Get
        Set(ByVal value As Byte())
            m_Rx_History = value
        End Set
    End Property

    Public Property Tx_Debug() As Byte()
        Get
            Return m_Tx_Debug
        End Get
        Set(ByVal value As Byte())
            m_Tx_Debug = value
        End Set
    End Property
    Public Property Rx_Debug() As Byte()
        Get
            Return m_Rx_Debug
        End Get
        Set(ByVal value As Byte())
            m_Rx_Debug = value
        End Set
    End Property

    ''' <summary>
    ''' The W_ pairs hold request and response frames for the write path in the same way the Tx_/Rx_
    ''' pairs do for reads.
    ''' </summary>
    Public Property W_Tx_ConfigMessage() As Byte()
        Get
            Return m_W_Tx_ConfigMessage
        End Get
        Set(ByVal value As Byte())
            m_W_Tx_ConfigMessage = value
        End Set
    End Property
    Public Property W_Rx_ConfigMessage() As Byte()
        Get
            Return m_W_Rx_ConfigMessage
        End Get
        Set(ByVal value As Byte())
            m_W_Rx_ConfigMessage = value
        End Set
    End Property

    Public Property W_Tx_FunctionalConfig() As Byte()
        Get
            Return m_W_Tx_FunctionalConfig
        End Get
        Set(ByVal value As Byte())
            m_W_Tx_FunctionalConfig = value
        End Set
    End Property
    Public Property W_Rx_FunctionalConfig() As Byte()
        Get
            Return m_W_Rx_FunctionalConfig
        End Get
        Set(ByVal value As Byte())
            m_W_Rx_FunctionalConfig = value
        End Set
    End Property

    Public Property W_Tx_Command() As Byte()
        Get
            Return m_W_Tx_Command
        End Get
        Set(ByVal value As Byte())
            m_W_Tx_Command = value
        End Set
    End Property
    Public Property W_Rx_Command() As Byte()
        Get
            Return m_W_Rx_Command
        End Get
        Set(ByVal value As Byte())
            m_W_Rx_Command = value
        End Set
    End Property


    Public Property Tx_ControlMessage() As Byte()
        Get
            Return m_Tx_ControlMessage
        End Get
        Set(ByVal value As Byte())
            m_Tx_ControlMessage = value
        End Set
    End Property
    Public Property Rx_ControlMessage() As Byte()
        Get
            Return m_Rx_ControlMessage
        End Get
        Set(ByVal value As Byte())
            m_Rx_ControlMessage = value
        End Set
    End Property


    ''' <summary>
    ''' To Convert Hexadecimal number to Decimal number
    ''' </summary>
    ''' <returns>String</returns>
    ''' <remarks>Used to change a Hexadecimal to Deciaml</remarks>
    Function HexToDec(ByVal HexNum As String) As String
        ' Parses the whole string as base 16 into a 64-bit value and returns its decimal text, for
        ' example "1A05" gives "6661"; any input Convert.ToInt64 rejects lands in the empty Catch
        ' and the function returns Nothing.
        Try
            Dim ToDec As Int64
            ToDec = Convert.ToInt64(HexNum, 16)
            Return CType(ToDec, String)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' ReadModbusInputRegister
    ''' Used to Read R1011 modbus data
    ''' </summary>
    ''' <returns>Boolean</returns>
    Public Function ReadModbusInputRegister(ByVal bytDeviceNo As Byte, Optional ByVal Index As Integer = 0, Optional ByRef TransmittedFrame As String = "") As Boolean
        ' Each request returns 0 on success, after which objR1011Comm.OutData holds the response.
        ' Only the status step has its own Try, so its failure is logged and the poll goes on; an
        ' exception in any later step jumps to the outer Catch, skips all remaining steps and
        ' reports False for the whole poll.
        Try
            Dim iRetVal As Integer
            Dim blnStatus As Boolean = False

            ' A new builder per call means the TransmittedFrame handed back holds only the frames
            ' of this poll.
            Tx_Frame = New StringBuilder
            With (objR1011Comm)
                ' Set before any request so every request in this poll goes to bytDeviceNo.
                .DeviceAddress = bytDeviceNo
                Try
                    ' Reconnects with the port's current name, baud rate and parity; if that fails
                    ' the function exits with its default False, leaving TransmittedFrame and
                    ' _blnReadModBus as they were.
                    If (.obj_Communication1.COMPORT.IsOpen = False) Then
                        If (.obj_Communication1.COMConnect(.obj_Communication1.COMPORT.PortName, .obj_Communication1.COMPORT.BaudRate, .obj_Communication1.COMPORT.Parity, Err_COMStatus_Msg) = False) Then
                            Exit Function
                        End If
                        ' ReadConfig is raised after a reconnect; the configuration step below
                        ' clears it only when its read succeeds.
                        ReadConfig = True
                    End If
                Catch ex As Exception
                    ' An exception while checking or opening the port also returns False before
                    ' any frame is built.
                    Exit Function
                End Try
                'Status
                Try
                    iRetVal = .R1011_Status(Tx_Status, Err_Status_Msg)
                    If (iRetVal = 0) Then
                        Rx_Status = .OutData
                        ' The status decode must come before the control-message step, because the
                        ' NetworkMode string tested there is written from the DIP switch byte of
                        ' this response; if the status request fails, NetworkMode keeps its value
                        ' from the previous poll.
                        DeviceToStructureStatusR1011(.OutData, Index)
                        ' blnStatus ends True when any one of the status, configuration, history
                        ' or diagnostic requests succeeds; the device-id step does not change it.
                        blnStatus = True
                    Else
                        Rx_Status = Nothing
                    End If

                    ' Frames are appended whether or not the request succeeded; after a failure
                    ' the response is Nothing and the error message is logged with it.
                    Make_Tx_frame(Tx_Status)
                    Make_Rx_Frame(Rx_Status, Err_Status_Msg)
                Catch ex As Exception
                    ErrorHandler.clsErrorHandler.LogError(ex)
                End Try


                'Configuration
                iRetVal = .R1011_Config_Read(Tx_Config, Err_AssetConfig_Msg)
                If (iRetVal = 0) Then
                    Rx_Config = .OutData
                    ' This decoder sends the module lockout configuration request itself and
                    ' appends its frames, so in the log those frames come before the configuration
                    ' frames appended just below.
                    DeviceToStructureConfigIdR1011(.OutData, Index)
                    blnStatus = True
                    ' ReadConfig ends False after a successful configuration read and True after a
                    ' failed one, whatever the reconnect step set.
                    ReadConfig = False
                Else
                    Rx_Config = Nothing
                    ReadConfig = True
                End If
                Make_Tx_frame(Tx_Config)
                Make_Rx_Frame(Rx_Config, Err_AssetConfig_Msg)


                'History
                iRetVal = .R1011_History(Tx_History, Err_History_Msg)
                If (iRetVal = 0) Then
                    Rx_History = .OutData
                    DeviceToStructureHistoryR1011(.OutData, Index)
                    blnStatus = True
                Else
                    Rx_History = Nothing
                End If
                Make_Tx_frame(Tx_History)
                Make_Rx_Frame(Rx_History, Err_History_Msg)


                'Debug Info
                iRetVal = .R1011_Diagnostic(Tx_Debug, Index, Err_DebugInfo_Msg)
                If (iRetVal = 0) Then
                    Rx_Debug = .OutData
                    DeviceToStructureDiagnosticR1011(.OutData, Index)
                    blnStatus = True
                Else
                    Rx_Debug = Nothing
                End If
                Make_Tx_frame(Tx_Debug)
                Make_Rx_Frame(Rx_Debug, Err_DebugInfo_Msg)

                'Device Info i.e. regular id
                iRetVal = .R1011_DeviceID_Regular(Tx_DeviceInfo, Err_DeviceID_Regular_Msg)
                If (iRetVal = 0) Then
                    ' The decoder sends a second device-id request of its own and reads
                    ' objR1011Comm.OutData after it; Rx_DeviceInfo is taken from .OutData only
                    ' after that call returns.
                    DeviceToStructureDeviceInfoR1011(.OutData, Index)
                    Rx_DeviceInfo = .OutData
                Else
                    Rx_DeviceInfo = Nothing
                End If
                Make_Tx_frame(Tx_DeviceInfo)
                Make_Rx_Frame(Rx_DeviceInfo, Err_DeviceID_Regular_Msg)


                'Control Message
                If (lstCoreR1011Device(Index).R1011_Status.NetworkMode = "Network Mode") Then
                    ' A new control message is requested only when PerformedCommandWrite is True;
                    ' otherwise the pair stored by an earlier poll, if any, is appended to the log
                    ' again.
                    If (PerformedCommandWrite = True) Then
                        iRetVal = .R1011_ControlMessage(Tx_ControlMessage, Err_ControlMessage_Msg)
                        If (iRetVal = 0) Then
                            Rx_ControlMessage = .OutData
                        Else
                            Rx_ControlMessage = Nothing
                        End If
                    End If
                    If (Tx_ControlMessage IsNot Nothing) Then
                        Make_Tx_frame(Tx_ControlMessage)
                        Make_Rx_Frame(Rx_ControlMessage, Err_ControlMessage_Msg)
                    End If
                End If

                'Write request and response
                If (blnWriteFlag = True) Then
                    Make_Tx_frame(m_W_Tx_WriteRequest)
                    Make_Rx_Frame(m_W_Rx_WriteResponse, "")
                    blnWriteFlag = False
                End If

            End With

            ReadModbusInputRegister = blnStatus

            ' The per-device result is stored by bus address bytDeviceNo, not by the list Index
            ' used for the decoded data.
            _blnReadModBus(bytDeviceNo) = blnStatus

            TransmittedFrame = Tx_Frame.ToString()

        Catch ex As Exception
            ' On an exception the per-device flag is cleared and the function returns False;
            ' TransmittedFrame keeps the value the caller passed in.
            _blnReadModBus(bytDeviceNo) = False
            ErrorHandler.clsErrorHandler.LogError(ex)
            ReadModbusInputRegister = False
        End Try
    End Function


    ''' <summary>
    ''' Lighter poll that sends only the status request, using the same port check, decoding and
    ''' frame logging as the status step of ReadModbusInputRegister.
    ''' </summary>
    Public Function ReadModbus_Status(ByVal bytDeviceNo As Byte, ByVal iIndex As Integer, Optional ByRef TransmittedFrame As String = "") As Boolean
        Dim blnSatus As Boolean = False
        Dim blnStatus As Boolean
        Try
            Dim iRetVal As Integer

            ' The frame log is reset here as well, so it holds only this status exchange.
            Tx_Frame = New StringBuilder
            With (objR1011Comm)
                .DeviceAddress = bytDeviceNo
                Try
                    If (.obj_Communication1.COMPORT.IsOpen = False) Then
                        If (.obj_Communication1.COMConnect(.obj_Communication1.COMPORT.PortName, .obj_Communication1.COMPORT.BaudRate, .obj_Communication1.COMPORT.Parity, Err_COMStatus_Msg) = False) Then
                            Exit Function
                        End If
                        ReadConfig = True
                    End If
                Catch ex As Exception
                    Exit Function
                End Try
                ' Success decodes the response into the status object at iIndex, which also
                ' refreshes NetworkMode for later full polls.
                iRetVal = .R1011_Status(Tx_Status, Err_Status_Msg)
                If (iRetVal = 0) Then
                    Rx_Status = .OutData
                    DeviceToStructureStatusR1011(.OutData, iIndex)
                    blnStatus = True
                Else
                    blnStatus = False
                    Rx_Status = Nothing
                End If
                ' The per-device flag is updated before the frames are appended, so a failure
                ' while logging still leaves it reflecting the request result.
                _blnReadModBus(bytDeviceNo) = blnStatus
                Make_Tx_frame(Tx_Status)
                Make_Rx_Frame(Rx_Status, Err_Status_Msg)
            End With
        Catch ex As Exception
            _blnReadModBus(bytDeviceNo) = False
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
        ' Returns True only when the status request returned 0; an early exit or an exception
        ' gives False.
        Return blnStatus
    End Function
    ''' <summary>
    ''' Define and Separate Hexadecimal data for Status to map with the GUI data
    ''' </summary>
    ''' <remarks>Used to assign status value to mapped variable</remarks>
    Private Sub Flag_Status_InputStatus(ByVal Data As String, ByVal Idx As Integer)
        ' Data is the decimal text of one response byte; it is converted to Single and expanded by
        ' Bin, and the resulting string is read by character position 0 to 7, so a string shorter
        ' than 8 characters makes the first index throw and the Catch logs it.
        Try
            Dim R1011_Status As clsR1011_Status = lstCoreR1011Device(Idx).R1011_Status
            Dim str, strFlag As String
            str = Bin(CType(Data, Single))
            strFlag = New String(str.ToCharArray())
            ' Position map: 7 demand input, 6 compressor, 5 injection, 4 top-cap thermistor, 3
            ' 193F thermistor, 2 solenoid, 1 operating voltage, 0 line frequency. A character
            ' other than "0" or "1" leaves that field unchanged.
            If (strFlag(7) = "0") Then
                R1011_Status.DemandInput = "NOT PRESENT"
            ElseIf (strFlag(7) = "1") Then
                R1011_Status.DemandInput = "PRESENT"
            End If
            If (strFlag(6) = "0") Then
                R1011_Status.CompressorStatus = "OFF"
            ElseIf (strFlag(6) = "1") Then
                R1011_Status.CompressorStatus = "ON"
            End If
            If (strFlag(5) = "0") Then
                R1011_Status.Injection = "OFF"
            ElseIf (strFlag(5) = "1") Then
                R1011_Status.Injection = "ON"
            End If
            If (strFlag(4) = "0") Then
                R1011_Status.Thermistor_TopCap = False
            ElseIf (strFlag(4) = "1") Then
                R1011_Status.Thermistor_TopCap = True
            End If
            If (strFlag(3) = "0") Then
                R1011_Status.Thermistor_193F = False
            ElseIf (strFlag(3) = "1") Then
                R1011_Status.Thermistor_193F = True
            End If
            If (strFlag(2) = "0") Then
                R1011_Status.Solenoid = "CLOSED"
            ElseIf (strFlag(2) = "1") Then
                R1011_Status.Solenoid = "OPEN"
            End If
            ' "0" at position 1 means 110 and "1" means 230; at position 0 the mapping is "0" for
            ' 60 and "1" for 50.
            If (strFlag(1) = "0") Then
                R1011_Status.OperatingVoltage = "110"
            ElseIf (strFlag(1) = "1") Then
                R1011_Status.OperatingVoltage = "230"
            End If
            If (strFlag(0) = "0") Then
                R1011_Status.LineFrequency = "60"
            ElseIf (strFlag(0) = "1") Then
                R1011_Status.LineFrequency = "50"
            End If
            ' Only drops the local variable; the values written above stay in the list entry.
            R1011_Status = Nothing
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Define and Separate Hexadecimal data for Solenoid work status to map with the GUI data
    ''' </summary>
    ''' <remarks>Used to assign status value to mapped variable</remarks>
    Private Sub Flag_Status_SolenoidWorkStatus(ByVal Data As String, ByRef Idx As Integer)
        Try
            Dim R1011_Status As clsR1011_Status = lstCoreR1011Device(Idx).R1011_Status
            ' Data is compared as decimal text, so byte values 0, 1 and 2 each pick a description,
            ' and any other value leaves SolenoidWorkStatus as it was.
            If (Data = "0") Then
                R1011_Status.SolenoidWorkStatus = "Not Used"
            End If
            If (Data = "1") Then
                R1011_Status.SolenoidWorkStatus = "Used for EXV"
            End If
            If (Data = "2") Then
                R1011_Status.SolenoidWorkStatus = "Used for Digital Modulation"
            End If
            R1011_Status = Nothing
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Define and Separate Hexadecimal data for DIP switch status to map with the GUI data
    ''' </summary>
    ''' <remarks>Used to assign status value to mapped variable</remarks>
    Private Sub Flag_Status_DIPSwitchStatus(ByVal Data As String, ByRef Idx As Integer)
        Try
            Dim R1011_Status As clsR1011_Status = lstCoreR1011Device(Idx).R1011_Status
            Dim str, strFlag As String
            str = Bin(CType(Data, Single))
            strFlag = New String(str.ToCharArray())
            ' Only position 0 is read; the resulting NetworkMode text decides whether
            ' ReadModbusInputRegister requests control messages.
            If (strFlag(0) = "0") Then
                R1011_Status.NetworkMode = "Stand Alone"
            ElseIf (strFlag(0) = "1") Then
                R1011_Status.NetworkMode = "Network Mode"
            End If
            R1011_Status = Nothing
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Define and Separate Hexadecimal data for Output status to map with the GUI data
    ''' </summary>
    ''' <remarks>Used to assign status value to mapped variable</remarks>
    Private Sub Flag_Status_OutputStatus(ByVal Data As String, ByRef Idx As Integer)
        Try
            Dim R1011_Status As clsR1011_Status = lstCoreR1011Device(Idx).R1011_Status
            Dim str, strFlag As String
            str = Bin(CType(Data, Single))
            strFlag = New String(str.ToCharArray())
            ' Only position 7 is used: "0" maps to OPEN and "1" to CLOSED, the reverse of the
            ' solenoid wording.
            If (strFlag(7) = "0") Then
                R1011_Status.RelayStatus = "OPEN"
            ElseIf (strFlag(7) = "1") Then
                R1011_Status.RelayStatus = "CLOSED"
            End If
            R1011_Status = Nothing
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Define and Separate Hexadecimal data for System status to map with the GUI data
    ''' </summary>
    ''' <remarks>Used to assign status value to mapped variable</remarks>
    Private Sub Flag_Status_SystemStatus(ByVal Data As String, ByVal Idx As Integer)
        Try
            Dim R1011_Status As clsR1011_Status = lstCoreR1011Device(Idx).R1011_Status
            Dim str, strFlag As String
            str = Bin(CType(Data, Single))
            strFlag = New String(str.ToCharArray())
            ' Positions 7 and 4 are the only ones read; the other positions of the system status
            ' byte do not affect any field.
            If (strFlag(7) = "1") Then
                R1011_Status.Trip = "YES"
            ElseIf (strFlag(7) = "0") Then
                R1011_Status.Trip = "NO"
            End If

            If (strFlag(4) = "1") Then
                R1011_Status.LockOut = "YES"
            ElseIf (strFlag(4) = "0") Then
                R1011_Status.LockOut = "NO"
            End If
            R1011_Status = Nothing

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Define and Separate Hexadecimal data for Warning flag status to map with the GUI data
    ''' </summary>
    ''' <remarks>Used to assign status value to mapped variable</remarks>
    Private Sub Flag_Status_WarningFlags(ByVal Data As String, ByRef Idx As Integer)
        Dim strWarning As String = ""
        Dim str, strFlag As String
        Try
            Dim R1011_Status As clsR1011_Status = lstCoreR1011Device(Idx).R1011_Status
            str = Bin(CType(Data, Single))
            strFlag = New String(str.ToCharArray())
            Try
                ' The warning text is rebuilt from empty on every call, so warnings clear once
                ' their flags clear; each set flag adds one line with a leading space, and with
                ' neither set Warning becomes an empty string.
                strWarning = ""
                If strFlag(2) = "1" Then
                    strWarning += " DLT Open Sensor Warning" & vbNewLine
                End If
                If strFlag(1) = "1" Then
                    strWarning += " DLT Short Sensor Warning" & vbNewLine
                End If

                ' If reading the flag characters fails, the inner empty Catch skips this
                ' assignment and Warning keeps its previous text.
                R1011_Status.Warning = strWarning
            Catch ex As Exception
            End Try
            R1011_Status = Nothing
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' DeviceToStructureStatusR1011
    ''' Used to map received status data to the GUI
    ''' </summary>
    Public Sub DeviceToStructureStatusR1011(ByVal DataReceived As Array, ByVal Index As Integer)
        Dim strTempLSB, strTempMSB, strHex, strTbl, strTblR, strTblO As String
        Dim dblAvgVal As Double
        Try
            strTempLSB = "" : strTempMSB = "" : strHex = ""
            strTbl = "" : strTblR = "" : strTblO = ""

            ' The highest element read is 35, so at least 36 are needed; a shorter response skips
            ' the whole decode and every status field keeps its previous value.
            If (DataReceived.Length < 36) Then
                Exit Sub
            End If
            'Get R1011 Status Object considering the Index
            With (lstCoreR1011Device(Index).R1011_Status)

                ' Each Flag_Status handler receives the element as text through implicit
                ' conversion and looks up the same status object by Index itself.
                Call Me.Flag_Status_InputStatus(DataReceived(8), Index)
                Call Me.Flag_Status_DIPSwitchStatus(DataReceived(10), Index)
                Call Me.Flag_Status_SolenoidWorkStatus(DataReceived(11), Index)
                ' The EXV position is capped at "100"; Byte.Parse throws for text above 255, which
                ' the outer Catch logs, skipping the rest of the decode.
                If (Byte.Parse(CStr(DataReceived(12))) >= 100) Then
                    .EXVOpenPosition = "100"
                Else
                    .EXVOpenPosition = CType(DataReceived(12), String)
                End If
                dblAvgVal = 0
                ' MSB hex is left unpadded and the LSB is padded to two digits, so bytes 0x00 and
                ' 0xFA give "0FA" = 250, which becomes 2.5.
                strTempMSB = Hex(DataReceived(13))
                strTempLSB = Hex(DataReceived(14))
                If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
                ' For bytes 0x01 and 0xF4 the text is "1F4" = 500, giving 5.00, which the check
                ' below caps to "5.00".
                dblAvgVal = Math.Round(((CType(HexToDec(CType(strTempMSB & strTempLSB, String)), Double)) / 100), 2)
                If (dblAvgVal >= 5) Then
                    .AnalogInputVoltageValue = "5.00"
                Else
                    .AnalogInputVoltageValue = CType(dblAvgVal, String)
                End If


                Call Me.Flag_Status_OutputStatus(DataReceived(15), Index)
                Call Me.Flag_Status_SystemStatus(DataReceived(16), Index)
                Call Me.Flag_Status_WarningFlags(DataReceived(17), Index)


                ' Val returns a Double that is narrowed to the Integer parameter; codes 17 and
                ' above 20 map to an empty string.
                .ActiveAlarm = GetAlarmAndAlert(Val(DataReceived(18)))
                .AlertBeingDisplayed = GetAlarmAndAlert(Val(DataReceived(19)))

                'Module voltage
                strTempMSB = Hex(DataReceived(20))
                ' Padding the LSB matters: without it bytes 0x01 and 0x05 would join as "15" = 21
                ' instead of "105" = 261.
                strTempLSB = Hex(DataReceived(21))
                If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
                ' Scaled by 1/100; for example bytes 0x5D and 0xC0 give "5DC0" = 24000, so
                ' ModuleVoltage is 240.
                .ModuleVoltage = CType(HexToDec(CType(strTempMSB & strTempLSB, String)), Double) / 100

                'Current CT1
                strTempMSB = Hex(DataReceived(22))
                strTempLSB = Hex(DataReceived(23))
                If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
                ' CT1 is stored as text of the quotient, while CT2, LRA and RMS below are assigned
                ' the quotient directly and converted to whatever type those properties have.
                .CurrentCT1 = CStr(HexToDec(strTempMSB & strTempLSB) / 100)

                'Current CT2
                strTempMSB = Hex(DataReceived(24))
                strTempLSB = Hex(DataReceived(25))
                If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
                .CurrentCT2 = HexToDec(strTempMSB & strTempLSB) / 100

                'Current LRA
                strTempMSB = Hex(DataReceived(26))
                strTempLSB = Hex(DataReceived(27))
                If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
                .CurrentLRA = HexToDec(strTempMSB & strTempLSB) / 100

                'RMS
                strTempMSB = Hex(DataReceived(28))
                strTempLSB = Hex(DataReceived(29))
                If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
                .RMS = HexToDec(strTempMSB & strTempLSB) / 100

                'Frequency
                .Frequency = DataReceived(30)

                'TempDLT
                strTempMSB = Hex(DataReceived(31))
                strTempLSB = Hex(DataReceived(32))
                If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
                ' The discharge line temperature is sent offset by 70 and scaled by 100: bytes
                ' 0x2A and 0xF8 give 11000, so TempDLT is 110 − 70 = 40.
                .TempDLT = CType(HexToDec(CType(strTempMSB & strTempLSB, String)), Double) / 100 - 70

                'Device ID
                .DeviceID = DataReceived(0)

                'Minimum Capacity
                If (DataReceived(33) > 100) Then
                    ' Each of the three capacity bytes 33 to 35 is capped at "100" when above 100,
                    ' otherwise stored as its decimal text.
                    .MinimumCapacity = "100"
                Else
                    .MinimumCapacity = (DataReceived(33).ToString)
                End If

                'Compressor Running ,Capacity
                If (DataReceived(34) > 100) Then
                    .CompressorRunningCapacity = "100"
                Else
                    .CompressorRunningCapacity = (DataReceived(34).ToString)
                End If

                'CapacityRequestedByAnalogInput
                If (DataReceived(35) > 100) Then
                    .CapacityRequestedByAnalogInput = "100"
                Else
                    .CapacityRequestedByAnalogInput = (DataReceived(35).ToString)
                End If

            End With
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' DeviceToStructureDeviceInfoR1011
    ''' Used to Assign Device Info
    ''' </summary>
    Public Sub DeviceToStructureDeviceInfoR1011(ByVal bytdata As Array, ByVal Index As Integer)
        ' A response under 13 elements is ignored. Index 13 is read below and this method has no
        ' Try, so any exception here goes to the caller, which for ReadModbusInputRegister is its
        ' outer Catch.
        If (bytdata.Length < 13) Then
        Else
            With lstCoreR1011Device(Index).R1011_Device
                If (bytdata.Length <> 0) Then
                    ' The product name is the four bytes at 10 to 13, each turned into a character
                    ' with Chr.
                    .ProductName = Chr(bytdata(10)) & Chr(bytdata(11)) & Chr(bytdata(12)) & Chr(bytdata(13))

                End If
                ' Sends the basic device-id request itself with an empty message and replaces
                ' bytdata with objR1011Comm.OutData; the decode that follows relies on the length
                ' check, not on the request's return code.
                iRetVal = objR1011Comm.R1011_DeviceID_Basic("")
                bytdata = objR1011Comm.OutData
                ' The highest index read below is 33, and a shorter response leaves division,
                ' product code, firmware and device id unchanged.
                If (bytdata.Length < 33) Then
                    Exit Sub
                End If

                If (bytdata.Length <> 0) Then
                    ' Division name is bytes 10 to 12, product code 16 to 23, firmware version 27
                    ' to 33, all decoded character by character with Chr.
                    .DivisionName = Chr(bytdata(10)) & Chr(bytdata(11)) & Chr(bytdata(12))
                    .ProductCode = Chr(bytdata(16)) & Chr(bytdata(17)) & Chr(bytdata(18)) & Chr(bytdata(19)) & Chr(bytdata(20)) & Chr(bytdata(21)) & Chr(bytdata(22)) & Chr(bytdata(23))
                    .FirmwareVersion = Chr(bytdata(27)) & Chr(bytdata(28)) & Chr(bytdata(29)) & Chr(bytdata(30)) & Chr(bytdata(31)) & Chr(bytdata(32)) & Chr(bytdata(33))
                    .DeviceID = bytdata(0)

                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Search the objR1011ConfigInfo
    ''' </summary>
    ''' <returns>TRUE/FALSE</returns>
    ''' <remarks>Used to search R100 Config Info and update if it is exist </remarks>
    Public Function SearchUpdate_ConfigInfo(ByVal objR1011ConfigInfo As clsR1011_Config, ByVal Index As Integer) As Boolean

        ' Replaces the entry's configuration with the given object reference, so later changes to
        ' that object show in the list; Index must exist in lstCoreR1011Device or the access
        ' throws to the caller.
        lstCoreR1011Device(Index).R1011_Config = Nothing
        lstCoreR1011Device(Index).R1011_Config = objR1011ConfigInfo

    End Function

    Public Sub Structure_ConfigIdR1011_ToDevice(ByVal objR1011Config As clsR1011_Config)
        Dim i, j As Integer

        ' Writes four text fields into InData as Asc character codes, each followed by zero
        ' padding: model number from 8 up to 23, serial number 26 to 36, module part number 37 to
        ' 47 and module serial number 49 to 60. Indexes 24, 25 and 48 are not touched, and each
        ' field has its own empty Catch so one failing field does not stop the next.
        Try
            ' Concatenating with "" turns a Nothing model number into an empty string before Len
            ' and Trim use it.
            objR1011Config.ModelNumber = objR1011Config.ModelNumber & ""
            Try
                i = 8 ' Model No: Max. Length = 24/25  total 16
                For j = 1 To Len(objR1011Config.ModelNumber.Trim)
                    InData(i) = Asc(Mid(objR1011Config.ModelNumber, j, 1))
                    i = i + 1
                Next
                ' The padding loop only fills up to index 23; nothing in the character loop stops
                ' a longer value from continuing past that index.
                While i < 24
                    InData(i) = 0
                    i = i + 1
                End While
            Catch ex As Exception
            End Try

            'Get R1011 configuration
            objR1011Config.SerialNumber = objR1011Config.SerialNumber.Trim & ""
            Try
                i = 26 ' Serial No: Max. Length = 36  total 11
                For j = 1 To Len(objR1011Config.SerialNumber.Trim)
                    InData(i) = Asc(Mid(objR1011Config.SerialNumber, j, 1))
                    i = i + 1
                Next
                While i <= 36
                    InData(i) = 0
                    i = i + 1
                End While
            Catch ex As Exception
            End Try

            'Get R1011 configuration
            objR1011Config.ModulePartNumber = objR1011Config.ModulePartNumber.Trim & ""
            Try
                i = 37 ' Module part No: Max. Length = 47  total 11
                For j = 1 To Len(objR1011Config.ModulePartNumber.Trim)
                    InData(i) = Asc(Mid(objR1011Config.ModulePartNumber, j, 1))
                    i = i + 1
                Next
                While i <= 47
                    InData(i) = 0
                    i = i + 1
                End While
            Catch ex As Exception
            End Try

            'Get R1011 configuration
            objR1011Config.ModuleSerialNumber = objR1011Config.ModuleSerialNumber.Trim & ""
            Try
                i = 49 ' Module Serial No: Max. Length = 60  total 12
                For j = 1 To Len(objR1011Config.ModuleSerialNumber.Trim)
                    InData(i) = Asc(Mid(objR1011Config.ModuleSerialNumber, j, 1))
                    i = i + 1
                Next
                While i <= 60
                    InData(i) = 0
                    i = i + 1
                End While
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ' Only an exception outside the per-field Try blocks gets here; it shows a message box
            ' and sets blnError.
            MessageBox.Show("Error Occured while Writing to the Device", R1011Title & " - " & WritableModule, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            blnError = True
        End Try
    End Sub

    ''' <summary>
    ''' DeviceToStructure_Module_Lockout_ConfigIdR1011
    ''' Used to Map received configid to the GUI
    ''' </summary>
    Public Sub DeviceToStructure_Module_Lockout_ConfigIdR1011(ByVal DataReceived As Array, ByRef _R1011Config As clsR1011_Config, Optional ByVal Index As Integer = 0)
        Dim strThres, strTestTime, strOpenCircuit, strActionTaken, strCompBelow, strEXVPosition As String
        Dim strHDLTTemp, strLockOnRotor, strMissPhase, strReversPhase As String
        Dim strMinON, strMinOFF, strTempSetPoint, strTempResetPoint As String
        Dim strPIDCoeffP, strPIDCoeffI, strPIDCoeffD, strMovementDirection, strPIDSampleTime, strStrPIDSetpointValueSet As String
        Dim bolEXVControl As Boolean
        Dim strTempLSB, strBinary, strFlag As String
        strTempLSB = "" : strThres = "" : strTestTime = "" : strOpenCircuit = "" : strHDLTTemp = "" : strLockOnRotor = ""
        strMissPhase = "" : strReversPhase = "" : strMinON = "" : strMinOFF = "" : strTempSetPoint = "" : strTempResetPoint = ""
        strActionTaken = "" : strCompBelow = "" : bolEXVControl = False : strEXVPosition = ""
        strPIDCoeffP = "" : strPIDCoeffI = "" : strPIDCoeffD = "" : strPIDSampleTime = "" : strMovementDirection = ""
        strStrPIDSetpointValueSet = ""


        Try
            ' The highest element read is 44, so at least 45 are needed; a shorter response leaves
            ' _R1011Config and the list entry untouched.
            If (DataReceived.Length < 45) Then
                Exit Sub
            End If


            'Get DLT Trip Point from DataReceived
            strThres = Hex(DataReceived(10))
            strTempLSB = Hex(DataReceived(11))
            If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
            strThres = strThres + strTempLSB
            ' Temperatures use offset 70 and scale 100 with one decimal: bytes 0x2A and 0xF8 give
            ' 11000, so the DLT trip point is "40.0".
            strThres = FormatNumber(((CType(HexToDec(CType(strThres, String)), Double)) / 100) - 70, 1)

            'Get DLT Reset Time from DataReceived
            strTestTime = Hex(DataReceived(12))
            strTempLSB = Hex(DataReceived(13))
            If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
            strTestTime = strTestTime + strTempLSB
            ' The DLT reset time is decoded exactly like a temperature, with the same −70 offset
            ' and one decimal.
            strTestTime = FormatNumber(((CType(HexToDec(CType(strTestTime, String)), Double)) / 100) - 70, 1)

            'Get DLT Wait Time from DataReceived
            _R1011Config.DLTWaitTime = Val(DataReceived(14))


            'Get LowVoltageTripSetPoint from DataReceived
            strOpenCircuit = Hex(DataReceived(20))
            strTempLSB = Hex(DataReceived(21))
            If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
            strOpenCircuit = strOpenCircuit + strTempLSB
            ' The low voltage trip point is scaled by 1/100; when HexToDec returns Nothing, the
            ' comparison with "" treats it as empty and the value becomes "0".
            strOpenCircuit = HexToDec(CType(strOpenCircuit, String))
            If (strOpenCircuit = "") Then
                strOpenCircuit = "0"
            Else
                strOpenCircuit = CType((CType(strOpenCircuit, Double)) / 100, String)
            End If

            ' The open circuit warning delay is sent halved, so a raw 15 becomes 30; ShortCycling
            ' below uses the same doubling.
            _R1011Config.OpenCircuitWarningDelayTime = Val(DataReceived(22)) * 2
            _R1011Config.UnloaderPeriod = DataReceived(23)

            ' Minimum on and off times are sent in tenths, so a raw 25 becomes "2.5".
            strMinON = FormatNumber((DataReceived(24) / 10), 1)
            strMinOFF = FormatNumber((DataReceived(25) / 10), 1)

            'Get Temp set point from DataReceived
            strTempSetPoint = Hex(DataReceived(26))
            strTempLSB = Hex(DataReceived(27))
            If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
            strTempSetPoint = strTempSetPoint + strTempLSB
            strTempSetPoint = FormatNumber(((CType(HexToDec(CType(strTempSetPoint, String)), Double)) / 100) - 70, 1)

            strActionTaken = DataReceived(28)

            'Get Temp Reset point from DataReceived
            strTempResetPoint = Hex(DataReceived(29))
            strTempLSB = Hex(DataReceived(30))
            If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
            strTempResetPoint = strTempResetPoint + strTempLSB
            strTempResetPoint = FormatNumber(((CType(HexToDec(CType(strTempResetPoint, String)), Double)) / 100) - 70, 1)

            strCompBelow = DataReceived(31)

            'Get EXV Status from DataReceived
            If (Byte.Parse(DataReceived(32).ToString) = 1) Then
                ' A flag byte of 1 selects manual EXV control; only then is the position byte 33
                ' kept, otherwise the position is "0".
                bolEXVControl = True
            Else
                bolEXVControl = False
            End If
            If bolEXVControl Then
                strEXVPosition = DataReceived(33)
            Else
                strEXVPosition = CType(0, String)
            End If

            'Get PID coefficient Gain(P)
            strPIDCoeffP = Hex(DataReceived(35))
            strTempLSB = Hex(DataReceived(36))
            If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
            strPIDCoeffP = strPIDCoeffP + strTempLSB
            ' PID coefficients are scaled by 1/100 with no offset and two decimals: bytes 0x00 and
            ' 0x96 give "096" = 150, so the gain is "1.50".
            strPIDCoeffP = FormatNumber(((CType(HexToDec(CType(strPIDCoeffP, String)), Double)) / 100), 2)

            'Get PID coefficient Integral (I)
            strPIDCoeffI = Hex(DataReceived(37))
            strTempLSB = Hex(DataReceived(38))
            If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
            strPIDCoeffI = strPIDCoeffI + strTempLSB
            strPIDCoeffI = FormatNumber(((CType(HexToDec(CType(strPIDCoeffI, String)), Double)) / 100), 2)

            'Get PID coefficient Derivative (D)
            strPIDCoeffD = Hex(DataReceived(39))
            strTempLSB = Hex(DataReceived(40))
            If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
            strPIDCoeffD = strPIDCoeffD + strTempLSB
            strPIDCoeffD = FormatNumber(((CType(HexToDec(CType(strPIDCoeffD, String)), Double)) / 100), 2)

            'Get PID Sample Time
            strPIDSampleTime = DataReceived(41)

            'Get PID Movement Direction
            strMovementDirection = DataReceived(42)

            'Get PID setpoint value
            strStrPIDSetpointValueSet = Hex(DataReceived(43))
            strTempLSB = Hex(DataReceived(44))
            If (Len(strTempLSB) < 2) Then strTempLSB = "0" & strTempLSB
            strStrPIDSetpointValueSet = strStrPIDSetpointValueSet + strTempLSB
            ' The PID setpoint uses the temperature offset of 70 but keeps two decimals instead of
            ' one.
            strStrPIDSetpointValueSet = FormatNumber(((CType(HexToDec(CType(strStrPIDSetpointValueSet, String)), Double)) / 100) - 70, 2)


            'Get Binary Data from Decimal
            strBinary = Bin(CType(DataReceived(8), Single))

            ' Byte 8 holds enable flags read by character position: 7 high discharge line
            ' temperature, 4 locked rotor, 2 missing phase, 1 reverse phase. An enabled feature
            ' takes its value from byte 15, 17, 18 or 19, a disabled one gets "0", and any other
            ' character leaves both the flag and the value as they were.
            strFlag = New String(strBinary.ToCharArray())

            'Get HighDischargeLineTemp from DataReceived
            If (strFlag(7) = "0") Then
                strHDLTTemp = "0"
                _R1011Config.EnableHighDischargeTemperatureForR1011 = False 'HighDischargeLineTemp False
            ElseIf (strFlag(7) = "1") Then
                strHDLTTemp = DataReceived(15)
                _R1011Config.EnableHighDischargeTemperatureForR1011 = True 'HighDischargeLineTemp True
            End If

            'Get ShortCycling from DataReceived
            _R1011Config.ShortCycling = DataReceived(16) * 2


            'Get Locked rotor from DataReceived
            If (strFlag(4) = "0") Then
                strLockOnRotor = "0"
                _R1011Config.EnableLockedRotorForR1011 = False 'LockedRotor False
            ElseIf (strFlag(4) = "1") Then
                strLockOnRotor = DataReceived(17)
                _R1011Config.EnableLockedRotorForR1011 = True 'LockedRotor True
            End If


            'Get MissingPhase from DataReceived
            If (strFlag(2) = "0") Then
                strMissPhase = "0"
                _R1011Config.EnableMissingPhaseForR1011 = False  'Missing Phase False
            ElseIf (strFlag(2) = "1") Then
                strMissPhase = DataReceived(18)
                _R1011Config.EnableMissingPhaseForR1011 = True  'Missing Phase True
            End If

            'Get ReversePhase from DataReceived
            If (strFlag(1) = "0") Then
                strReversPhase = "0"
                _R1011Config.EnableReversePhaseForR1011 = False 'Reverse Phase False
            ElseIf (strFlag(1) = "1") Then
                strReversPhase = DataReceived(19)
                _R1011Config.EnableReversePhaseForR1011 = True  'Reverse Phase True
            End If


            _R1011Config.DLTResetTime = strTestTime
            _R1011Config.DLTTripPoint = strThres
            _R1011Config.LowVoltageTripSetPoint = strOpenCircuit
            _R1011Config.HighDischargeLineTemp = strHDLTTemp
            _R1011Config.MissingPhase = strMissPhase
            _R1011Config.ReversePhase = strReversPhase
            _R1011Config.LockOutonLockRotor = strLockOnRotor
            _R1011Config.MinONTime = strMinON
            _R1011Config.MinOFFTime = strMinOFF
            _R1011Config.TemperatureSetPoint = strTempSetPoint
            _R1011Config.TemperatureResetPoint = strTempResetPoint
            _R1011Config.DebounceTimeAboveSetpointBeforeTakingAction = strActionTaken
            _R1011Config.DebounceTimeCompressorIsBelowResetSetpoint = strCompBelow
            _R1011Config.EXVControlType = bolEXVControl
            _R1011Config.EXVPositonForManualControl = strEXVPosition
            _R1011Config.ProportionalityCoefficientSet = strPIDCoeffP
            _R1011Config.IntegralCoefficientSet = strPIDCoeffI
            _R1011Config.DifferentialCoefficientSet = strPIDCoeffD
            _R1011Config.PIDSampleTime = strPIDSampleTime
            ' Movement direction byte 0 maps to "Negative" and 1 to "Positive"; any other value
            ' leaves PIDDirectionsoftheMovement unchanged.
            If (strMovementDirection = "0") Then
                _R1011Config.PIDDirectionsoftheMovement = "Negative"
            ElseIf (strMovementDirection = "1") Then
                _R1011Config.PIDDirectionsoftheMovement = "Positive"
            End If
            _R1011Config.PIDSetpointValueSet = strStrPIDSetpointValueSet


            _R1011Config.DeviceID = DataReceived(0)

            ' With an empty list, objCoreR1011Device receives this configuration and is appended
            ' as the first entry; otherwise the configuration object at Index is replaced,
            ' identity fields included, because _R1011Config is the object
            ' DeviceToStructureConfigIdR1011 filled.
            If lstCoreR1011Device.Count = 0 Then
                objCoreR1011Device.R1011_Config = _R1011Config
                lstCoreR1011Device.Add(objCoreR1011Device)
            Else
                SearchUpdate_ConfigInfo(_R1011Config, Index)
            End If


        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Structure_ConfigId_Module_LockoutR1011_ToDevice
    ''' Used to Assign Values for writing configid
    ''' </summary>
    ''' <returns>Structure_ConfigId_Module_LockoutR1011_ToDevice-Array</returns>
    Public Function Structure_ConfigId_Module_LockoutR1011_ToDevice(ByVal Indata1 As Byte(), ByRef objR1011Config As clsR1011_Config) As Byte()
        Dim strMinON, strMinOFF, strTemp, strTemp2, strHex, strHex2 As String
        Dim strExtendTime, strDebounceTime, strDebouceTimeB, strDebounceTimeCB, strExvPer, strProportional, strIntegral, strDiffer, strPidSampleT, strPidDirect, strPidSetValue As String
        strMinON = "" : strMinOFF = "" : strTemp = "" : strHex = "" : strHex2 = "" : strTemp2 = "" : strExtendTime = "" : strDebounceTime = "" : strDebouceTimeB = ""
        strDebounceTimeCB = "" : strExvPer = "" : strProportional = "" : strIntegral = ""
        strDiffer = "" : strPidSampleT = "" : strPidDirect = "" : strPidSetValue = ""

        ' Writes into the caller's Indata1 in place, using the same byte layout the lockout
        ' decoder reads. Each property is skipped when it equals Nothing; for a string property an
        ' empty string also counts, for a numeric one zero does, and a skipped field keeps
        ' whatever byte Indata1 already held.
        Try
            'Set DLT Trip Point
            If (Not objR1011Config.DLTTripPoint = Nothing) Then
                ' Encodes the temperature as (value + 70) × 100; a result below 255 goes straight
                ' into the LSB with MSB 0, so a trip point of 40 gives 11000, hex "2AF8", MSB 0x2A
                ' = 42 at index 10 and LSB 0xF8 = 248 at index 11.
                strExtendTime = (CType(objR1011Config.DLTTripPoint, Double) + 70) * 100
                If Val(strExtendTime) < 255 Then
                    Indata1(11) = CType(strExtendTime, Byte)
                    Indata1(10) = CType("0", Byte)
                Else
                    ' An odd number of hex digits gets a leading "0" so the two-character Mid
                    ' splits line up; length is measured before padding, so 500 gives "1F4" of
                    ' length 3, padded to "01F4", MSB 1 and LSB 0xF4 = 244.
                    strTemp = Hex(strExtendTime)
                    Dim length As Integer = Len(strTemp)
                    If length Mod 2 <> 0 Then
                        strTemp = "0" + strTemp
                    End If
                    Try
                        If length <= 2 Then
                            Indata1(11) = CType(HexToDec(Mid(strTemp, 2, 1)), Byte) ''LSB
                            Indata1(10) = CType(HexToDec(Mid(strTemp, 1, 1)), Byte) ''MSB
                        Else
                            Indata1(11) = CType(HexToDec(Mid(strTemp, 3, 2)), Byte) ''LSB
                            Indata1(10) = CType(HexToDec(Mid(strTemp, 1, 2)), Byte) ''MSB
                        End If
                    Catch ex As Exception

                    End Try
                End If

            End If

            'Set DLT Reset Time
            strTemp = ""
            ' The reset time is encoded like the trip point, with the +70 offset and ×100 scale,
            ' and converted before the Nothing check.
            strDebounceTime = (CType(objR1011Config.DLTResetTime, Double) + 70) * 100
            If (Not strDebounceTime = Nothing) Then
                If CType(strDebounceTime, Double) < 255 Then
                    Indata1(13) = CType(strDebounceTime, Byte)
                    Indata1(12) = CType("0", Byte)
                Else
                    strTemp = Hex(strDebounceTime)
                    Dim length As Integer = Len(strTemp)
                    If length Mod 2 <> 0 Then
                        strTemp = "0" + strTemp
                    End If
                    Try
                        If length <= 2 Then
                            Indata1(13) = CType(HexToDec(Mid(strTemp, 2, 1)), Byte) ''LSB
                            Indata1(12) = CType(HexToDec(Mid(strTemp, 1, 1)), Byte) ''MSB
                        Else
                            Indata1(13) = CType(HexToDec(Mid(strTemp, 3, 2)), Byte) ''LSB
                            Indata1(12) = CType(HexToDec(Mid(strTemp, 1, 2)), Byte) ''MSB
                        End If
                    Catch ex As Exception

                    End Try
                End If
            End If


            'Set DLT Wait Time
            If (Not objR1011Config.DLTWaitTime = Nothing) Then
                ' Single-byte fields are narrowed with CType to Byte, so a value above 255 throws
                ' OverflowException, which reaches the outer Catch: the message box is shown and
                ' the function returns Nothing.
                Indata1(14) = CType(objR1011Config.DLTWaitTime, Byte)

            End If

            'Set HighDischargeLineTemp
            If (Not objR1011Config.HighDischargeLineTemp = Nothing) Then
                Indata1(15) = CType(objR1011Config.HighDischargeLineTemp, Byte)
            End If

            'Set ShortCycling
            If (Not objR1011Config.ShortCycling = Nothing) Then
                Indata1(16) = CType(objR1011Config.ShortCycling, Byte)
            End If

            'Set LockOutonLockRotor
            If (Not objR1011Config.LockOutonLockRotor = Nothing) Then
                ' The text "DISABLED" is written as 0; any other text must convert to a number
                ' that fits in a byte.
                Indata1(17) = CType(IIf(objR1011Config.LockOutonLockRotor = "DISABLED", 0, objR1011Config.LockOutonLockRotor), Byte)
            End If

            'Set MissingPhase
            If (Not objR1011Config.MissingPhase = Nothing) Then
                Indata1(18) = CType(objR1011Config.MissingPhase, Byte)
            End If

            'Set Reverse phase
            If (Not objR1011Config.ReversePhase = Nothing) Then
                Indata1(19) = CType(objR1011Config.ReversePhase, Byte)
            End If

            'Set LowVoltageTripSetPoint
            If (Not objR1011Config.LowVoltageTripSetPoint = Nothing) Then
                ' The low voltage trip point is written as given, with no scaling, using the same
                ' MSB/LSB split as the temperatures.
                If CType(objR1011Config.LowVoltageTripSetPoint, Double) < 255 Then
                    Indata1(21) = CType(objR1011Config.LowVoltageTripSetPoint, Byte)
                    Indata1(20) = CType("0", Byte)
                Else
                    strTemp = Hex(objR1011Config.LowVoltageTripSetPoint)
                    Dim length As Integer = Len(strTemp)
                    If length Mod 2 <> 0 Then
                        strTemp = "0" + strTemp
                    End If
                    Try
                        If length <= 2 Then
                            Indata1(21) = CType(HexToDec(Mid(strTemp, 2, 1)), Byte) ''LSB
                            Indata1(20) = CType(HexToDec(Mid(strTemp, 1, 1)), Byte) ''MSB
                        Else
                            Indata1(21) = CType(HexToDec(Mid(strTemp, 3, 2)), Byte) ''LSB
                            Indata1(20) = CType(HexToDec(Mid(strTemp, 1, 2)), Byte) ''MSB
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If

            'Set OpenCircuitWarningDelayTime
            If (Not objR1011Config.OpenCircuitWarningDelayTime = Nothing) Then
                Indata1(22) = CType(objR1011Config.OpenCircuitWarningDelayTime, Byte)

            End If

            ' UnloaderPeriod is always written, with no Nothing check.
            Indata1(23) = CType(objR1011Config.UnloaderPeriod, Byte)

            'Set MinOnTime
            If (Not objR1011Config.MinONTime = Nothing) Then
                ' Minimum on and off times are written in tenths, so "2.5" becomes 25.
                Indata1(24) = CType(CType(objR1011Config.MinONTime, Double) * 10, Byte)

            End If

            'Set MinOffTime
            If (Not objR1011Config.MinOFFTime = Nothing) Then
                Indata1(25) = CType(CType(objR1011Config.MinOFFTime, Double) * 10, Byte)

            End If

            'Set TemperatureSetPoint
            If (Not objR1011Config.TemperatureSetPoint = Nothing) Then
                strTemp = (CType(objR1011Config.TemperatureSetPoint, Double) + 70) * 100
                If Val(strTemp) < 255 Then
                    Indata1(27) = CType(strTemp, Byte)
                    Indata1(26) = CType("0", Byte)
                Else
                    strHex = Hex(strTemp)
                    Dim length As Integer = Len(strHex)
                    If length Mod 2 <> 0 Then
                        strHex = "0" + strHex
                    End If
                    Try
                        If length <= 2 Then
                            Indata1(27) = CType(HexToDec(Mid(strHex, 2, 1)), Byte) ''LSB
                            Indata1(26) = CType(HexToDec(Mid(strHex, 1, 1)), Byte) ''MSB
                        Else
                            Indata1(27) = CType(HexToDec(Mid(strHex, 3, 2)), Byte) ''LSB
                            Indata1(26) = CType(HexToDec(Mid(strHex, 1, 2)), Byte) ''MSB
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If

            'Set DebounceTimeAboveSetpointBeforeTakingAction
            If (Not objR1011Config.DebounceTimeAboveSetpointBeforeTakingAction = Nothing) Then
                strDebouceTimeB = objR1011Config.DebounceTimeAboveSetpointBeforeTakingAction
                Indata1(28) = CType(strDebouceTimeB, Byte)
            End If

            'Set TemperatureResetPoint
            If (Not objR1011Config.TemperatureResetPoint = Nothing) Then
                strTemp2 = (CType(objR1011Config.TemperatureResetPoint, Double) + 70) * 100
                If Val(strTemp2) < 255 Then
                    Indata1(30) = CType(strTemp2, Byte)
                    Indata1(29) = CType("0", Byte)
                Else
                    strHex2 = Hex(strTemp2)
                    Dim length As Integer = Len(strHex2)
                    If length Mod 2 <> 0 Then
                        strHex2 = "0" + strHex2
                    End If
                    Try
                        If length <= 2 Then
                            Indata1(30) = CType(HexToDec(Mid(strHex2, 2, 1)), Byte) ''LSB
                            Indata1(29) = CType(HexToDec(Mid(strHex2, 1, 1)), Byte) ''MSB
                        Else
                            Indata1(30) = CType(HexToDec(Mid(strHex2, 3, 2)), Byte) ''LSB
                            Indata1(29) = CType(HexToDec(Mid(strHex2, 1, 2)), Byte) ''MSB
                        End If
                    Catch ex As Exception
                    End Try
                End If


            End If

            'Set DebounceTimeCompressorIsBelowResetSetpoint
            If (Not objR1011Config.DebounceTimeCompressorIsBelowResetSetpoint = Nothing) Then
                strDebounceTimeCB = objR1011Config.DebounceTimeCompressorIsBelowResetSetpoint
                Indata1(31) = CType(strDebounceTimeCB, Byte)
            End If

            'Set EXVControlType
            If (objR1011Config.EXVControlType) Then
                ' Manual EXV control writes flag 1 and the manual position; otherwise both bytes
                ' 32 and 33 are zeroed.
                Indata1(32) = CType(1, Byte)
                Indata1(33) = CType(objR1011Config.EXVPositonForManualControl, Byte)
            Else
                Indata1(32) = CType(0, Byte)
                Indata1(33) = CType(0, Byte)
            End If

            'Set PID coeff Proportionality
            If (Not objR1011Config.ProportionalityCoefficientSet = Nothing) Then
                ' PID coefficients are written ×100 with no offset, so 1.5 becomes 150, which is
                ' under 255 and goes to index 36 with index 35 set to 0.
                strProportional = CType(objR1011Config.ProportionalityCoefficientSet, Double) * 100
                If Val(strProportional) < 255 Then
                    Indata1(36) = CType(strProportional, Byte)
                    Indata1(35) = CType("0", Byte)
                Else
                    strTemp = Hex(strProportional)
                    Dim length As Integer = Len(strTemp)
                    If length Mod 2 <> 0 Then
                        strTemp = "0" + strTemp
                    End If
                    Try
                        If length <= 2 Then
                            Indata1(36) = CType(HexToDec(Mid(strTemp, 2, 1)), Byte) ''LSB
                            Indata1(35) = CType(HexToDec(Mid(strTemp, 1, 1)), Byte) ''MSB
                        Else
                            Indata1(36) = CType(HexToDec(Mid(strTemp, 3, 2)), Byte) ''LSB
                            Indata1(35) = CType(HexToDec(Mid(strTemp, 1, 2)), Byte) ''MSB
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If

            'Set PID coeff Integral (I)
            If (Not objR1011Config.IntegralCoefficientSet = Nothing) Then
                strIntegral = CType(objR1011Config.IntegralCoefficientSet, Double) * 100
                If Val(strIntegral) < 255 Then
                    Indata1(38) = CType(strIntegral, Byte)
                    Indata1(37) = CType("0", Byte)
                Else
                    strTemp = Hex(strIntegral)
                    Dim length As Integer = Len(strTemp)
                    If length Mod 2 <> 0 Then
                        strTemp = "0" + strTemp
                    End If
                    Try
                        If length <= 2 Then
                            Indata1(38) = CType(HexToDec(Mid(strTemp, 2, 1)), Byte) ''LSB
                            Indata1(37) = CType(HexToDec(Mid(strTemp, 1, 1)), Byte) ''MSB
                        Else
                            Indata1(38) = CType(HexToDec(Mid(strTemp, 3, 2)), Byte) ''LSB
                            Indata1(37) = CType(HexToDec(Mid(strTemp, 1, 2)), Byte) ''MSB
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If

            'Set PID coeff Differential
            If (Not objR1011Config.DifferentialCoefficientSet = Nothing) Then
                strDiffer = CType(objR1011Config.DifferentialCoefficientSet, Double) * 100
                If Val(strDiffer) < 255 Then
                    Indata1(40) = CType(strDiffer, Byte)
                    Indata1(39) = CType("0", Byte)
                Else
                    strTemp = Hex(strDiffer)
                    Dim length As Integer = Len(strTemp)
                    If length Mod 2 <> 0 Then
                        strTemp = "0" + strTemp
                    End If
                    Try
                        If length <= 2 Then
                            Indata1(40) = CType(HexToDec(Mid(strTemp, 2, 1)), Byte) ''LSB
                            Indata1(39) = CType(HexToDec(Mid(strTemp, 1, 1)), Byte) ''MSB
                        Else
                            Indata1(40) = CType(HexToDec(Mid(strTemp, 3, 2)), Byte) ''LSB
                            Indata1(39) = CType(HexToDec(Mid(strTemp, 1, 2)), Byte) ''MSB
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If

            'Set PidSampleTime
            If (Not objR1011Config.PIDSampleTime = Nothing) Then
                strPidSampleT = objR1011Config.PIDSampleTime
                Indata1(41) = CType(strPidSampleT, Byte)
            End If

            'Set PIDDirectionsoftheMovement
            If (Not objR1011Config.PIDDirectionsoftheMovement = Nothing) Then
                strPidDirect = objR1011Config.PIDDirectionsoftheMovement
                ' Only the exact texts "Positive" and "Negative" set byte 42; any other text
                ' leaves it as it was.
                If strPidDirect = "Positive" Then
                    Indata1(42) = 1 'positive
                ElseIf strPidDirect = "Negative" Then
                    Indata1(42) = 0 'negative
                End If
            End If

            'Set PID setpoint value
            If (Not objR1011Config.PIDSetpointValueSet = Nothing) Then
                ' The PID setpoint uses the temperature encoding with the +70 offset and ×100
                ' scale.
                strPidSetValue = (CType(objR1011Config.PIDSetpointValueSet, Double) + 70) * 100
                If Val(strPidSetValue) < 255 Then
                    Indata1(44) = CType(strPidSetValue, Byte)
                    Indata1(43) = CType("0", Byte)
                Else
                    strTemp = Hex(strPidSetValue)
                    Dim length As Integer = Len(strTemp)
                    If length Mod 2 <> 0 Then
                        strTemp = "0" + strTemp
                    End If
                    Try
                        If length <= 2 Then
                            Indata1(44) = CType(HexToDec(Mid(strTemp, 2, 1)), Byte) ''LSB
                            Indata1(43) = CType(HexToDec(Mid(strTemp, 1, 1)), Byte) ''MSB
                        Else
                            Indata1(44) = CType(HexToDec(Mid(strTemp, 3, 2)), Byte) ''LSB
                            Indata1(43) = CType(HexToDec(Mid(strTemp, 1, 2)), Byte) ''MSB
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If

            ' Returns the same array it was given, now updated; because the bytes were written in
            ' place, the caller's array already holds the changes.
            Structure_ConfigId_Module_LockoutR1011_ToDevice = Indata1
        Catch ex As Exception
            ' On an exception the function shows the message box, sets blnError and returns
            ' Nothing instead of the array.
            MessageBox.Show("Error Occured while Writing to the Device", R1011Title & " - " & WritableModule, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            blnError = True
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' DeviceToStructureConfigIdR1011
    ''' To Map received configid to the GUI element
    ''' </summary>
    Public Sub DeviceToStructureConfigIdR1011(ByVal DataReceived As Array, ByVal Index As Integer)
        Dim strTemp, strTemp1, strTemp2, strTemp3, strTemp4 As String
        Dim R1011_ConfigNew As clsR1011_Config
        strTemp = "" : strTemp1 = "" : strTemp2 = "" : strTemp3 = ""
        R1011_ConfigNew = New clsR1011_Config
        ' Builds a fresh configuration object for this response instead of editing the existing
        ' list entry.
        Try
            ' The highest element read is 60, so a response under 60 elements is ignored and no
            ' lockout request is sent.
            If (DataReceived.Length < 60) Then
                Exit Sub
            End If
            'Get R1011 Config Source "R1011_Config" Object considering the Index
            strTemp = Chr(DataReceived(8)) : strTemp = strTemp & Chr(DataReceived(9)) : strTemp = strTemp & Chr(DataReceived(10)) : strTemp = strTemp & Chr(DataReceived(11)) : strTemp = strTemp & Chr(DataReceived(12)) : strTemp = strTemp & Chr(DataReceived(13)) : strTemp = strTemp & Chr(DataReceived(14)) : strTemp = strTemp & Chr(DataReceived(15)) : strTemp = strTemp & Chr(DataReceived(16)) : strTemp = strTemp & Chr(DataReceived(17)) : strTemp = strTemp & Chr(DataReceived(18))
            strTemp = strTemp & Chr(DataReceived(19)) : strTemp = strTemp & Chr(DataReceived(20)) : strTemp = strTemp & Chr(DataReceived(21)) : strTemp = strTemp & Chr(DataReceived(22)) : strTemp = strTemp & Chr(DataReceived(23)) : strTemp = strTemp & Chr(DataReceived(24))
            ' Only text equal to exactly "0" is replaced by an empty string.
            If (strTemp = "0") Then
                strTemp = ""
            End If

            ' Serial number comes from bytes 26 to 35, module part number from 37 to 47 and module
            ' serial number from 49 to 60.
            strTemp2 = Chr(DataReceived(26)) : strTemp2 = strTemp2 & Chr(DataReceived(27)) : strTemp2 = strTemp2 & Chr(DataReceived(28)) : strTemp2 = strTemp2 & Chr(DataReceived(29)) : strTemp2 = strTemp2 & Chr(DataReceived(30)) : strTemp2 = strTemp2 & Chr(DataReceived(31)) : strTemp2 = strTemp2 & Chr(DataReceived(32)) : strTemp2 = strTemp2 & Chr(DataReceived(33)) : strTemp2 = strTemp2 & Chr(DataReceived(34)) : strTemp2 = strTemp2 & Chr(DataReceived(35))
            If (strTemp2 = "0") Then
                strTemp2 = ""
            End If

            strTemp3 = Chr(DataReceived(37)) : strTemp3 = strTemp3 & Chr(DataReceived(38)) : strTemp3 = strTemp3 & Chr(DataReceived(39)) : strTemp3 = strTemp3 & Chr(DataReceived(40)) : strTemp3 = strTemp3 & Chr(DataReceived(41)) : strTemp3 = strTemp3 & Chr(DataReceived(42)) : strTemp3 = strTemp3 & Chr(DataReceived(43)) : strTemp3 = strTemp3 & Chr(DataReceived(44)) : strTemp3 = strTemp3 & Chr(DataReceived(45)) : strTemp3 = strTemp3 & Chr(DataReceived(46)) : strTemp3 = strTemp3 & Chr(DataReceived(47))
            If (strTemp3 = "0") Then
                strTemp3 = ""
            End If

            strTemp4 = Chr(DataReceived(49)) : strTemp4 = strTemp4 & Chr(DataReceived(50)) : strTemp4 = strTemp4 & Chr(DataReceived(51)) : strTemp4 = strTemp4 & Chr(DataReceived(52)) : strTemp4 = strTemp4 & Chr(DataReceived(53)) : strTemp4 = strTemp4 & Chr(DataReceived(54)) : strTemp4 = strTemp4 & Chr(DataReceived(55)) : strTemp4 = strTemp4 & Chr(DataReceived(56)) : strTemp4 = strTemp4 & Chr(DataReceived(57)) : strTemp4 = strTemp4 & Chr(DataReceived(58)) : strTemp4 = strTemp4 & Chr(DataReceived(59)) : strTemp4 = strTemp4 & Chr(DataReceived(60))
            If (strTemp4 = "0") Then
                strTemp4 = ""
            End If

            With (R1011_ConfigNew)
                .ModelNumber = strTemp
                .SerialNumber = strTemp2
                .ModulePartNumber = strTemp3
                .ModuleSerialNumber = strTemp4
                ' DeviceID is taken from element 0, the first byte of the response.
                .DeviceID = DataReceived(0)
            End With

            ' The lockout request is sent from here; on success its decoder fills the same
            ' R1011_ConfigNew and stores it in lstCoreR1011Device, and its frames are logged. On
            ' failure nothing is logged and the new object with the identity fields is not stored
            ' anywhere.
            If (objR1011Comm.R1011_Module_Lockout_Config_Read(Tx_ConfigFunction, Err_FunctionConfig_Msg) = 0) Then
                Rx_ConfigFunction = objR1011Comm.OutData
                DeviceToStructure_Module_Lockout_ConfigIdR1011(objR1011Comm.OutData, R1011_ConfigNew, Index)
                Make_Tx_frame(Tx_ConfigFunction)
                Make_Rx_Frame(Rx_ConfigFunction, Err_FunctionConfig_Msg)
            Else
                Rx_ConfigFunction = Nothing
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' DeviceToStructureHistoryR1011
    ''' Used to Assign history data to the grid variable
    ''' </summary>
    Public Sub DeviceToStructureHistoryR1011(ByVal DataReceived As Array, ByVal Index As Integer)
        Try
            ' The highest element read is 127, so at least 128 are needed; a shorter response
            ' leaves the history unchanged.
            If (DataReceived.Length < 128) Then
                Exit Sub
            End If
            With (lstCoreR1011Device(Index).R1011_History)

                'Recent alarms
                ReDim Preserve .RecentAlarm(10)
                ' The ReDim above keeps 11 slots; bytes 9 to 18 fill slots 1 to 10 and slot 0 is
                ' not set here.
                .RecentAlarm(1) = GetAlarmAndAlert(DataReceived(9))
                .RecentAlarm(2) = GetAlarmAndAlert(DataReceived(10))
                .RecentAlarm(3) = GetAlarmAndAlert(DataReceived(11))
                .RecentAlarm(4) = GetAlarmAndAlert(DataReceived(12))
                .RecentAlarm(5) = GetAlarmAndAlert(DataReceived(13))
                .RecentAlarm(6) = GetAlarmAndAlert(DataReceived(14))
                .RecentAlarm(7) = GetAlarmAndAlert(DataReceived(15))
                .RecentAlarm(8) = GetAlarmAndAlert(DataReceived(16))
                .RecentAlarm(9) = GetAlarmAndAlert(DataReceived(17))
                .RecentAlarm(10) = GetAlarmAndAlert(DataReceived(18))

                'components run time
                .TotalCompRunTime = CStr((ConvertHisHex2Dec(19, 20, DataReceived, 21) / 10))

                'Components Start
                .TotalCompStarts = ConvertHisHex2Dec(22, 23, DataReceived, 24).ToString


                'Total Trip
                .Trip = DataReceived(28).ToString
                ' Trip is a single byte and TotTrip a 3-byte count; for example 0x00, 0x27, 0x10
                ' gives "02710" = 10000. Total run time above uses the same 3-byte form divided by
                ' 10.
                .TotTrip = ConvertHisHex2Dec(29, 30, DataReceived, 31).ToString

                ' Sixteen 4-byte groups start at byte 32: a code byte followed by a 3-byte count,
                ' so group k begins at 32 + 4(k − 1) and group 16 uses bytes 92 to 95. Both arrays
                ' must already have at least 17 slots, since they are not resized here.
                .ArrCode1To16(1) = DataReceived(32).ToString()
                .ArrTotCode1To16(1) = ConvertHisHex2Dec(33, 34, DataReceived, 35).ToString
                .ArrCode1To16(2) = DataReceived(36).ToString()
                .ArrTotCode1To16(2) = ConvertHisHex2Dec(37, 38, DataReceived, 39).ToString
                .ArrCode1To16(3) = DataReceived(40).ToString()
                .ArrTotCode1To16(3) = ConvertHisHex2Dec(41, 42, DataReceived, 43).ToString
                .ArrCode1To16(4) = DataReceived(44).ToString()
                .ArrTotCode1To16(4) = ConvertHisHex2Dec(45, 46, DataReceived, 47).ToString
                .ArrCode1To16(5) = DataReceived(48).ToString()
                .ArrTotCode1To16(5) = ConvertHisHex2Dec(49, 50, DataReceived, 51).ToString
                .ArrCode1To16(6) = DataReceived(52).ToString()
                .ArrTotCode1To16(6) = ConvertHisHex2Dec(53, 54, DataReceived, 55).ToString
                .ArrCode1To16(7) = DataReceived(56).ToString()
                .ArrTotCode1To16(7) = ConvertHisHex2Dec(57, 58, DataReceived, 59).ToString
                .ArrCode1To16(8) = DataReceived(60).ToString()
                .ArrTotCode1To16(8) = ConvertHisHex2Dec(61, 62, DataReceived, 63).ToString
                .ArrCode1To16(9) = DataReceived(64).ToString()
                .ArrTotCode1To16(9) = ConvertHisHex2Dec(65, 66, DataReceived, 67).ToString
                .ArrCode1To16(10) = DataReceived(68).ToString()
                .ArrTotCode1To16(10) = ConvertHisHex2Dec(69, 70, DataReceived, 71).ToString
                .ArrCode1To16(11) = DataReceived(72).ToString()
                .ArrTotCode1To16(11) = ConvertHisHex2Dec(73, 74, DataReceived, 75).ToString
                .ArrCode1To16(12) = DataReceived(76).ToString()
                .ArrTotCode1To16(12) = ConvertHisHex2Dec(77, 78, DataReceived, 79).ToString
                .ArrCode1To16(13) = DataReceived(80).ToString()
                .ArrTotCode1To16(13) = ConvertHisHex2Dec(81, 82, DataReceived, 83).ToString
                .ArrCode1To16(14) = DataReceived(84).ToString()
                .ArrTotCode1To16(14) = ConvertHisHex2Dec(85, 86, DataReceived, 87).ToString
                .ArrCode1To16(15) = DataReceived(88).ToString()
                .ArrTotCode1To16(15) = ConvertHisHex2Dec(89, 90, DataReceived, 91).ToString
                .ArrCode1To16(16) = DataReceived(92).ToString()
                .ArrTotCode1To16(16) = ConvertHisHex2Dec(93, 94, DataReceived, 95).ToString

                'START COUNTERS
                .SevenDayCompStarts(1) = ConvertHisHex2Dec(96, 97, DataReceived).ToString
                ' Seven 2-byte start counts at bytes 96 to 109 fill slots 1 to 7; the run times
                ' that follow use bytes 110 to 123, divided by 10.
                .SevenDayCompStarts(2) = ConvertHisHex2Dec(98, 99, DataReceived).ToString
                .SevenDayCompStarts(3) = ConvertHisHex2Dec(100, 101, DataReceived).ToString
                .SevenDayCompStarts(4) = ConvertHisHex2Dec(102, 103, DataReceived).ToString
                .SevenDayCompStarts(5) = ConvertHisHex2Dec(104, 105, DataReceived).ToString
                .SevenDayCompStarts(6) = ConvertHisHex2Dec(106, 107, DataReceived).ToString
                .SevenDayCompStarts(7) = ConvertHisHex2Dec(108, 109, DataReceived).ToString

                'Run Time
                .SevenDayCompRun(1) = (ConvertHisHex2Dec(110, 111, DataReceived) / 10)
                .SevenDayCompRun(2) = (ConvertHisHex2Dec(112, 113, DataReceived) / 10)
                .SevenDayCompRun(3) = (ConvertHisHex2Dec(114, 115, DataReceived) / 10)
                .SevenDayCompRun(4) = (ConvertHisHex2Dec(116, 117, DataReceived) / 10)
                .SevenDayCompRun(5) = (ConvertHisHex2Dec(118, 119, DataReceived) / 10)
                .SevenDayCompRun(6) = (ConvertHisHex2Dec(120, 121, DataReceived) / 10)
                .SevenDayCompRun(7) = (ConvertHisHex2Dec(122, 123, DataReceived) / 10)
                ' The short cycle counter is four bytes, most significant first, joined by
                ' Convert4BytesToLong.
                .ShortCycleCounters = Convert4BytesToLong(CType(DataReceived(124), Byte), CType(DataReceived(125), Byte), CType(DataReceived(126), Byte), CType(DataReceived(127), Byte))

                ' DeviceID is the first byte of the response.
                .DeviceID = DataReceived(0)
            End With

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Get Respective Alert or Alarm by given Error Code
    ''' </summary>
    Public Function GetAlarmAndAlert(ByVal iCode As Integer, Optional ByVal bytDeviceNo As Byte = 0) As String
        Try
            ' Codes 0 to 20 map to fixed texts, with 0 giving "NONE"; code 17 and any code outside
            ' 0 to 20 give an empty string.
            Select Case iCode
                Case 0  'None
                    GetAlarmAndAlert = "NONE"
                Case 1  'High Discharge Temp. Trip
                    GetAlarmAndAlert = "High Discharge Temp. Trip"
                Case 2  'System Trip
                    GetAlarmAndAlert = "System Trip"
                Case 3  'Short Cycling
                    GetAlarmAndAlert = "Short Cycling"
                Case 4  'Locked Rotor Trip
                    GetAlarmAndAlert = "Locked Rotor Trip"
                Case 5  'Open Circuit
                    GetAlarmAndAlert = "Open Circuit"
                Case 6  'Missing Phase
                    GetAlarmAndAlert = "Missing Phase"
                Case 7  'Reverse Phase Lockout
                    GetAlarmAndAlert = "Reverse Phase Lockout"
                Case 8
                    GetAlarmAndAlert = "Welded Contactor Phase"  'Welded Contactor Phase
                Case 9
                    GetAlarmAndAlert = "Low Voltage"  'Low Voltage
                Case 10
                    GetAlarmAndAlert = "Loss of Communication"  'Loss of communication
                Case 11
                    GetAlarmAndAlert = "DLT Sensor Failure"  'DLT Sensor Failure
                Case 12
                    GetAlarmAndAlert = "CT Fault"  'CT Fault
                Case 13
                    GetAlarmAndAlert = "DLT Lockout"  'DLT Lockout
                Case 14
                    GetAlarmAndAlert = "Locked Rotor Lockout"  'Locked Rotor Lockout
                Case 15
                    GetAlarmAndAlert = "Missing Phase Lockout"  'Missing Phase Lockout
                Case 16
                    GetAlarmAndAlert = "System Fault"  'SYSTEM FAULT
                Case 17
                    GetAlarmAndAlert = ""
                Case 18
                    GetAlarmAndAlert = "Modulation Code1"  'MODULATION CODE 1
                Case 19
                    GetAlarmAndAlert = "Modulation Code2"  'MODULATION CODE 2
                Case 20
                    GetAlarmAndAlert = "Modulation Code3"  'MODULATION CODE 3
                Case Else
                    GetAlarmAndAlert = ""
            End Select
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Convert Received data to Decimal
    ''' </summary>
    ''' <returns>Integer</returns>
    Private Function ConvertHisHex2Dec(ByVal intInd1 As Integer, ByVal intInd2 As Integer, ByVal bytArray As Array, Optional ByVal intInd3 As Integer = -1) As Integer
        Dim iPr As Integer
        Dim strTemp, strTemp1 As String

        Try
            iPr = 0
            strTemp = "" : strTemp1 = "" : ConvertHisHex2Dec = 0

            ' Joins the bytes most significant first: the first byte unpadded, the others padded
            ' to two hex digits, so 0x01, 0x02, 0x03 give "10203" = 66051. iPr stays 0, so the
            ' indexes are used as given.
            strTemp = Hex(bytArray(intInd1 + iPr))
            strTemp1 = Hex(bytArray(intInd2 + iPr))
            ' Padding keeps every lower byte at two digits: unpadded, 0x01 and 0x05 would give
            ' "15" = 21 instead of "105" = 261.
            If (Len(strTemp1) < 2) Then strTemp1 = "0" & strTemp1
            strTemp = strTemp & strTemp1

            ' Passing intInd3 adds a third, least significant byte; the default of −1 means a
            ' 2-byte value.
            If (intInd3 <> -1) Then
                strTemp1 = Hex(bytArray(intInd3 + iPr))
                If (Len(strTemp1) < 2) Then strTemp1 = "0" & strTemp1
                strTemp = strTemp & strTemp1
            End If

            ' The result is 0 when the hex text is empty or when any step throws, including an
            ' index past the end of bytArray, because the empty Catch leaves the value set at the
            ' start.
            If (strTemp <> "") Then
                ConvertHisHex2Dec = HexToDec(strTemp)
            End If
        Catch ex As Exception
        End Try

    End Function
    Private Function Convert4BytesToLong(ByVal byt1 As Byte, ByVal byt2 As Byte, ByVal byt3 As Byte, ByVal byt4 As Byte) As Long
        Try
            Convert4BytesToLong = 0
            ' Shifts each byte into place, most significant first: 0, 1, 0, 2 gives 65536 + 2 =
            ' 65538; Long keeps values above Integer.MaxValue positive.
            Convert4BytesToLong = (CType(byt1, Long) << 24) + (CType(byt2, Long) << 16) + (CType(byt3, Long) << 8) + CType(byt4, Long)
            Return Convert4BytesToLong
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' DeviceToStructureDiagnosticR1011
    ''' Used to Assign Diagnostic data received to grid variable
    ''' </summary>
    Public Sub DeviceToStructureDiagnosticR1011(ByVal DataReceived As Array, ByVal Index As Integer)
        ' A response under 74 elements is ignored; this method has no Try, so an exception while
        ' reading the direct byte elements goes to the caller.
        If (DataReceived.Length < 74) Then
        Else
            With (lstCoreR1011Device(Index).R1011_DebugInfo)
                ' Paired readings are 2-byte values, most significant first, through
                ' ConvertHisHex2Dec, which returns 0 for any index past the end of the array
                ' instead of throwing.
                .DLTRawReading = ConvertHisHex2Dec(8, 9, DataReceived).ToString
                .AnalogInputRawReading = ConvertHisHex2Dec(10, 11, DataReceived).ToString
                .LineFrequency = DataReceived(12)
                ' Pilot voltage is the only paired reading scaled by 1/100; the others keep their
                ' raw counts.
                .PilotVoltage = CType(ConvertHisHex2Dec(13, 14, DataReceived) / 100, String)
                .CT1Current = ConvertHisHex2Dec(15, 16, DataReceived).ToString
                .CT3Current = ConvertHisHex2Dec(17, 18, DataReceived).ToString
                .LogicBoardDipSwitch = CType(DataReceived(19), Integer)
                .CommBoardDipSwitch = CType(DataReceived(20), Integer)
                .InjectorStatus = ConvertHisHex2Dec(21, 22, DataReceived).ToString
                .InjectorPosition = ConvertHisHex2Dec(23, 24, DataReceived).ToString

                .UnknownReset = ConvertHisHex2Dec(25, 26, DataReceived).ToString
                .MCLRReset = ConvertHisHex2Dec(27, 28, DataReceived).ToString
                .BORReset = ConvertHisHex2Dec(29, 30, DataReceived).ToString
                .RIReset = ConvertHisHex2Dec(31, 32, DataReceived).ToString
                .WDTReset = ConvertHisHex2Dec(33, 34, DataReceived).ToString
                .StackOverFlowReset = ConvertHisHex2Dec(35, 36, DataReceived).ToString
                .StackUnderFlowReset = ConvertHisHex2Dec(37, 38, DataReceived).ToString

                .CRCErrors = ConvertHisHex2Dec(39, 40, DataReceived).ToString
                .FramingErrors = ConvertHisHex2Dec(41, 42, DataReceived).ToString
                .OverrunErrors = ConvertHisHex2Dec(43, 44, DataReceived).ToString

                ' Twelve single bytes at 45 to 56 fill rolling average slots 0 to 11, so the
                ' buffer must have at least 12 slots.
                .RollingAverageBuffer(0) = CType(DataReceived(45), Byte)
                .RollingAverageBuffer(1) = CType(DataReceived(46), Byte)
                .RollingAverageBuffer(2) = CType(DataReceived(47), Byte)
                .RollingAverageBuffer(3) = CType(DataReceived(48), Byte)
                .RollingAverageBuffer(4) = CType(DataReceived(49), Byte)
                .RollingAverageBuffer(5) = CType(DataReceived(50), Byte)
                .RollingAverageBuffer(6) = CType(DataReceived(51), Byte)
                .RollingAverageBuffer(7) = CType(DataReceived(52), Byte)
                .RollingAverageBuffer(8) = CType(DataReceived(53), Byte)
                .RollingAverageBuffer(9) = CType(DataReceived(54), Byte)
                .RollingAverageBuffer(10) = CType(DataReceived(55), Byte)
                .RollingAverageBuffer(11) = CType(DataReceived(56), Byte)

                ' Spare joins ten 2-byte values at 57 to 76 as decimal text with no separator, so
                ' values 0 and 12 give "012"; pairs past the end of a shorter array contribute
                ' "0".
                .Spare = ConvertHisHex2Dec(57, 58, DataReceived).ToString & ConvertHisHex2Dec(59, 60, DataReceived).ToString & ConvertHisHex2Dec(61, 62, DataReceived).ToString & ConvertHisHex2Dec(63, 64, DataReceived).ToString & ConvertHisHex2Dec(65, 66, DataReceived).ToString & ConvertHisHex2Dec(67, 68, DataReceived).ToString & ConvertHisHex2Dec(69, 70, DataReceived).ToString & ConvertHisHex2Dec(71, 72, DataReceived).ToString & ConvertHisHex2Dec(73, 74, DataReceived).ToString & ConvertHisHex2Dec(75, 76, DataReceived).ToString
                .DeviceID = DataReceived(0)
            End With
        End If
    End Sub

End Class
