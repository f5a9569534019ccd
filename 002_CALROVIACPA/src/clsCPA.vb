' Reads one device over a serial link through the shared objCPAComm object, decodes each response
' byte array into the records held in lstCoreCPADevice, and encodes configuration records back
' into byte buffers. ReadModbusInputRegister opens the port if needed and then asks for status,
' config, history and device ID in that order. Each successful response goes into an Rx_ property
' and is passed to a DeviceToStructure decoder for the given list Index. The config decoder and
' the device-info decoder each send a further request of their own. Multi-byte numbers are rebuilt
' as hex text (high byte first, lower bytes padded to two digits) and parsed as base 16.
Imports ECTSerialPortComm.Communication.clsCommunication
Imports System.IO.Ports
Imports System.Text
Imports CALROVIA.CPA.clsCPAComm
Imports CALROVIA.CPA.clsCoreCPADevice
Imports CALROVIA.CPA.mdlCPACommon
Imports ErrorHandler.clsErrorHandler

Public Class clsCPA
    ''' <summary>
    ''' Set True when the outer handler of either encoder catches an exception.
    ''' </summary>
    Private blnError As Boolean
    Private intSwapOffset As Integer = 2

    ''' <summary>
    ''' Buffer that Structure_ConfigId_CPA_ToDevice fills: model text from offset 8, serial from 26,
    ''' year from 37, month from 42, day from 45 and rack number at 48.
    ''' </summary>
    Public InData(8) As Byte
    Public OutData(8) As Byte

    Public Err_Status_Msg As String 'stores the error msg which is reurned by the communication show error msg
    ''' <summary>
    ''' Each Err_ field is handed to its matching objCPAComm request and then to Make_Rx_Frame for
    ''' that same exchange.
    ''' </summary>
    Public Err_AssetConfig_Msg As String
    Public Err_FunctionConfig_Msg As String
    Public Err_History_Msg As String
    Public Err_DebugInfo_Msg As String
    Public Err_DeviceInfo_Msg As String
    Public Err_DeviceID_Basic_Msg As String
    Public Err_DeviceID_Regular_Msg As String
    Public Err_DeviceID_Extended_Msg As String

    ''' <summary>
    ''' Given to COMConnect only when a read finds the port closed.
    ''' </summary>
    Public Err_COMStatus_Msg As String
    ''' <summary>
    ''' Shared, so every clsCPA instance sees the same array through ResponseForConfigurationDevice.
    ''' </summary>
    Private Shared bytData3(150) As Byte

    Private Shared bytReceivedData3(160) As Byte

    Private m_blnAdmin As Boolean
    Private m_StartupTime As Object

#Region "Properties"
    ''' <summary>
    ''' The setter stores the array reference itself. A caller that changes its array afterwards
    ''' therefore changes the shared data too.
    ''' </summary>
    Public Shared Property ResponseForConfigurationDevice() As Array
        Get
            Return bytData3
        End Get
        Set(value As Array)
            bytData3 = value
        End Set
    End Property


    Public Property Admin() As Boolean
        Set(value As Boolean)
            m_blnAdmin = value
        End Set
        Get
            Return m_blnAdmin
        End Get
    End Property

    Public Property StartupTime() As Object
        Set(ByVal value As Object)
            m_StartupTime = value
        End Set
        Get
            Return m_StartupTime
        End Get
    End Property

    ''' <summary>
    ''' Each Tx_ property is passed into an objCPAComm request. Its Rx_ partner then receives that
    ''' request's OutData on success, or Nothing on failure. Both are then handed to Make_Tx_frame
    ''' and Make_Rx_Frame.
    ''' </summary>
    Public Property Tx_Status() As Byte()
        Set(ByVal value As Byte())
            m_Tx_Status = value
        End Set
        Get
            Return m_Tx_Status
        End Get
    End Property

    Public Property Rx_Status() As Byte()
        Set(ByVal value As Byte())
            m_Rx_Status = value
        End Set
        Get
            Return m_Rx_Status
        End Get
    End Property

    Public Property Tx_Config() As Byte()
        Set(ByVal value As Byte())
            m_Tx_Config = value
        End Set
        Get
            Return m_Tx_Config
        End Get
    End Property

    Public Property Rx_Config() As Byte()
        Set(ByVal value As Byte())
            m_Rx_Config = value
        End Set
        Get
            Return m_Rx_Config
        End Get
    End Property

    Public Property Tx_ConfigFunction() As Byte()
        Set(ByVal value As Byte())
            m_Tx_ConfigFunction = value
        End Set
        Get
            Return m_Tx_ConfigFunction
        End Get
    End Property

    Public Property Rx_ConfigFunction() As Byte()
        Set(ByVal value As Byte())
            m_Rx_ConfigFunction = value
        End Set
        Get
            Return m_Rx_ConfigFunction
        End Get
    End Property

    Public Property Tx_DeviceInfo() As Byte()
        Set(ByVal value As Byte())
            m_Tx_DeviceInfo = value
        End Set
        Get
            Return m_Tx_DeviceInfo
        End Get

    End Property

    Public Property Rx_DeviceInfo() As Byte()
        Set(ByVal value As Byte())
            m_Rx_DeviceInfo = value
        End Set
        Get
            Return m_Rx_DeviceInfo
        End Get

    End Property

    Public Property Tx_History() As Byte()
        Set(ByVal value As Byte())
            m_Tx_History = value
        End Set
        Get
            Return m_Tx_History
        End Get
    End Property

    Public Property Rx_History() As Byte()
        Set(ByVal value As Byte())
            m_Rx_History = value
        End Set
        Get
            Return m_Rx_History
        End Get
    End Property

    Public Property Tx_Debug() As Byte()
        Set(ByVal value As Byte())
            m_Tx_Debug = value
        End Set
        Get
            Return m_Tx_Debug
        End Get
    End Property

    Public Property Rx_Debug() As Byte()
        Set(ByVal value As Byte())
            m_Rx_Debug = value
        End Set
        Get
            Return m_Rx_Debug
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Parses base-16 text and returns the number as decimal text, for example "012C" gives "300".
    ''' On any parse exception it returns Nothing.
    ''' </summary>
    Public Function HexToDec(ByVal HexNum As String) As String
        Try
            Return Convert.ToInt64(HexNum, 16)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

#Region "Read"
    ''' <summary>
    ''' Runs four exchanges with device bytDeviceNo and writes the decoded results into
    ''' lstCoreCPADevice(Index). The Boolean result is blnGotConfig, which becomes True when either
    ''' the config read or the history read succeeds. A good status or device-info reply alone does
    ''' not make it True. If the port cannot be opened, the function returns False without touching
    ''' TransmittedFrame or _blnReadModBus.
    ''' </summary>
    Public Function ReadModbusInputRegister(ByVal bytDeviceNo As Byte, Optional ByVal Index As Int32 = 0, Optional ByRef TransmittedFrame As String = "") As Boolean

        Dim blnGotStatus, blnGotConfig As Boolean

        Try

            blnGotStatus = False
            blnGotConfig = False

            ' Starting a fresh builder means TransmittedFrame holds only the frames of this call,
            ' appended in exchange order.
            Tx_Frame = New StringBuilder
            With objCPAComm
                ' Set before any request so that all four requests, and the nested ones sent by
                ' the decoders, go to bytDeviceNo.
                .DeviceAddress = bytDeviceNo
                'Open the com port if it is not open. Flag ReadConfig is made true when the port has been opened here

                Try
                    ' A closed port is reopened with its current name, baud rate and parity.
                    ' ReadConfig is set True only when the port was opened here; the config read
                    ' below then overwrites it.
                    If .obj_Communication1.COMPORT.IsOpen = False Then
                        If .obj_Communication1.COMConnect(.obj_Communication1.COMPORT.PortName, .obj_Communication1.COMPORT.BaudRate, .obj_Communication1.COMPORT.Parity, Err_COMStatus_Msg) = False Then
                            Exit Function
                        Else
                            ReadConfig = True
                        End If
                    End If
                Catch ex As Exception
                    Exit Function
                End Try

                'Reading status id and storing it to the form.

                Try
                    ' A return value of 0 means success; the reply is then taken from .OutData. A
                    ' failure or exception here does not stop the config, history and device-info
                    ' reads.
                    If .P510_Status(Tx_Status, Err_Status_Msg) = 0 Then
                        Rx_Status = .OutData
                        DeviceToStructureStatus_CPA(.OutData, Index)
                        blnGotStatus = True
                    Else
                        Rx_Status = Nothing
                    End If

                Catch ex As Exception
                    ' An exception in the status step is only logged. Execution then continues to
                    ' the frame building and the later reads.
                    LogError(ex)
                End Try
                'creating the frame which is transmitted and recieved
                Make_Tx_frame(Tx_Status)
                ' Runs even when the status read failed, passing Rx_Status as Nothing together
                ' with that read's error text.
                Make_Rx_Frame(Rx_Status, Err_Status_Msg)
                ' Reading config id and storing it to the form.
                If .P510_Config_Read(Tx_Config, Err_AssetConfig_Msg) = 0 Then
                    Rx_Config = .OutData
                    DeviceToStructureConfigId_CPA(.OutData, Index)
                    blnGotConfig = True
                    ' ReadConfig ends up False after a good config read and True after a failed
                    ' one, whatever it was set to at port opening.
                    ReadConfig = False
                Else
                    Rx_Config = Nothing
                    ReadConfig = True
                End If
                Make_Tx_frame(Tx_Config)
                Make_Rx_Frame(Rx_Config, Err_AssetConfig_Msg)

                ' Reading history id and storing it to the form.

                If .P510_History(Tx_History, Err_History_Msg) = 0 Then
                    Rx_History = .OutData
                    DeviceToStructureHistory_CPA(.OutData, Index)
                    ' This sets the same flag as the config read. A history success alone is
                    ' therefore enough for the function to return True.
                    blnGotConfig = True
                Else
                    Rx_History = Nothing
                End If
                Make_Tx_frame(Tx_History)
                Make_Rx_Frame(Rx_History, Err_History_Msg)

                ' Reading device info and storing it to the form.               

                If .P510_DeviceID_Regular(Tx_DeviceInfo, Err_DeviceID_Regular_Msg) = 0 Then
                    ' The decode call sends a further request through objCPAComm, so OutData is
                    ' stored first. Keep that in mind before reordering these two lines.
                    Rx_DeviceInfo = .OutData
                    DeviceToStructureDeviceInfo_CPA(.OutData, Index)
                Else
                    Rx_DeviceInfo = Nothing
                End If
                Make_Tx_frame(Tx_DeviceInfo)
                Make_Rx_Frame(Rx_DeviceInfo, Err_DeviceID_Regular_Msg)

                ' Both the return value and the per-device entry in _blnReadModBus take the
                ' combined config/history flag.
                ReadModbusInputRegister = blnGotConfig
                _blnReadModBus(bytDeviceNo) = blnGotConfig
                TransmittedFrame = Tx_Frame.ToString()
            End With
        Catch ex As Exception
            ' An exception that escapes the inner steps marks the device as failed and returns
            ' False. Frames not yet built are never added to Tx_Frame.
            _blnReadModBus(bytDeviceNo) = False
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Status-only version of the read above. It returns True only when P510_Status returns 0, and
    ''' it records that same result in _blnReadModBus. If the port cannot be opened, it exits with
    ''' False and leaves _blnReadModBus unchanged.
    ''' </summary>
    Public Function ReadModbus_Status(ByVal bytDeviceNo As Byte, ByVal iIndex As Int32, Optional ByRef TransmittedFrame As String = "") As Boolean
        'Reading status id and storing it to the form.

        Try
            Tx_Frame = New StringBuilder
            With objCPAComm
                .DeviceAddress = bytDeviceNo
                Try
                    If .obj_Communication1.COMPORT.IsOpen = False Then
                        If .obj_Communication1.COMConnect(.obj_Communication1.COMPORT.PortName, .obj_Communication1.COMPORT.BaudRate, .obj_Communication1.COMPORT.Parity, Err_COMStatus_Msg) = False Then
                            Exit Function
                        Else
                            ReadConfig = True
                        End If
                    End If
                Catch ex As Exception
                    Exit Function
                End Try

                ' The decoder writes into lstCoreCPADevice(iIndex), so that entry must already
                ' exist.
                If .P510_Status(Tx_Status, Err_Status_Msg) = 0 Then
                    Rx_Status = .OutData
                    DeviceToStructureStatus_CPA(.OutData, iIndex)
                    ReadModbus_Status = True
                Else
                    ReadModbus_Status = False
                    Rx_Status = Nothing
                End If


                ' Stored before the frames are built, so an exception raised while building frames
                ' still changes the flag to False in the outer handler.
                _blnReadModBus(bytDeviceNo) = ReadModbus_Status

                'creating the frame which is transmitted and recieved
                Make_Tx_frame(Tx_Status)
                Make_Rx_Frame(Rx_Status, Err_Status_Msg)
            End With

        Catch ex As Exception
            _blnReadModBus(bytDeviceNo) = False
            LogError(ex)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' The byte arrives as its decimal text and is turned into a character string by Bin. Character
    ''' positions 7, 5, 4, 3, 1 and 0 are then mapped onto fields of the CPA_Status record for Idx.
    ''' Positions 2 and 6 are not read. A character other than "0" or "1" leaves the matching text
    ''' field unchanged. A string shorter than eight characters raises an exception, which is
    ''' logged; any fields set before that point keep their new values.
    ''' </summary>
    Private Sub Flag_Status_InputStatus(ByVal Data As String, ByVal Idx As Integer)
        Try


            ' The record is fetched once, and every assignment below goes through this local.
            Dim Deviceinfo_CPAStatus = lstCoreCPADevice.Item(Idx).CPA_Status
            Dim strdemand As String
            Dim BinDemand As String

            BinDemand = Bin(Data)
            strdemand = New String(BinDemand.ToCharArray())

            With Deviceinfo_CPAStatus
                ' Position 7 maps to DemandInput, position 3 to DemandForced, position 1 to the
                ' 110/230 voltage choice and position 0 to the 60/50 frequency choice.
                If strdemand(7) = "0" Then
                    .DemandInput = "NOT PRESENT"
                ElseIf strdemand(7) = "1" Then
                    .DemandInput = "PRESENT"
                End If

                ' IR and ISVal receive the raw character ("0" or "1") rather than a word.
                .IR = strdemand(5)

                .ISVal = strdemand(4)

                If strdemand(3) = "0" Then
                    .DemandForced = "NOT PRESENT"
                ElseIf strdemand(3) = "1" Then
                    .DemandForced = "PRESENT"
                End If

                If strdemand(1) = "0" Then
                    .OperatingVoltage = "110"
                ElseIf strdemand(1) = "1" Then
                    .OperatingVoltage = "230"
                End If

                If strdemand(0) = "0" Then
                    .LineFrequency = "60"
                ElseIf strdemand(0) = "1" Then
                    .LineFrequency = "50"
                End If

            End With
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only character 7 of the Bin text is used: "0" gives OPEN and "1" gives CLOSED. Idx is taken
    ''' ByRef but never changed.
    ''' </summary>
    Private Sub Flag_Status_OutputStatus(ByVal Data As String, ByRef Idx As Integer)
        Try
            Dim dataOutput As String
            Dim Deviceinfo_CPAStatus = lstCoreCPADevice.Item(Idx).CPA_Status
            Dim bindata0 As String

            bindata0 = Bin(Data)
            dataOutput = New String(bindata0.ToCharArray())

            With Deviceinfo_CPAStatus
                If dataOutput(7) = "0" Then
                    .RelayStatus = "OPEN"
                ElseIf dataOutput(7) = "1" Then
                    .RelayStatus = "CLOSED"
                End If

            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Character 7 drives Trip and character 4 drives LockOut. Both become YES for "1" and NO for
    ''' "0"; the other positions are ignored.
    ''' </summary>
    Private Sub Flag_Status_SystemStatus(ByVal Data As String, ByVal Idx As Integer)
        Try
            Dim datasysstatus As String
            Dim Deviceinfo_CPAStatus = lstCoreCPADevice.Item(Idx).CPA_Status
            Dim bindata0 As String

            bindata0 = Bin(Data)
            datasysstatus = New String(bindata0.ToCharArray())

            With Deviceinfo_CPAStatus
                If datasysstatus(7) = "1" Then
                    .Trip = "YES"
                ElseIf datasysstatus(7) = "0" Then
                    .Trip = "NO"
                End If

                If datasysstatus(4) = "1" Then
                    .LockOut = "YES"
                ElseIf datasysstatus(4) = "0" Then
                    .LockOut = "NO"
                End If

            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Characters 7 down to 1 each add one line of text when set to "1"; character 0 is not
    ''' checked. For example, "1" at positions 7 and 4 gives " High DLT Warning" and " Low Voltage
    ''' Warning", each followed by CR LF. When no flag is set, Warning becomes an empty string.
    ''' </summary>
    Private Sub Flag_Status_WarningFlags(ByVal Data As String, ByRef Idx As Integer)
        Try
            Dim dataWarningFlags As String
            Dim Deviceinfo_CPAStatus = lstCoreCPADevice.Item(Idx).CPA_Status
            Dim sWarning As String = ""
            Dim bindata0 As String

            bindata0 = Bin(Data)
            dataWarningFlags = New String(bindata0.ToCharArray())
            With Deviceinfo_CPAStatus
                If dataWarningFlags(7) = "1" Then
                    sWarning = sWarning + " High DLT Warning" & vbCrLf
                End If
                If dataWarningFlags(6) = "1" Then
                    sWarning = sWarning + " Locked Rotor 1st Trip Warning" & vbCrLf
                End If
                If dataWarningFlags(5) = "1" Then
                    sWarning = sWarning + " Open Circuit Warning" & vbCrLf
                End If
                If dataWarningFlags(4) = "1" Then
                    sWarning = sWarning + " Low Voltage Warning" & vbCrLf
                End If
                If dataWarningFlags(3) = "1" Then
                    sWarning = sWarning + " MCC Warning" & vbCrLf
                End If
                If dataWarningFlags(2) = "1" Then
                    sWarning = sWarning + " DLT Open Sensor Warning" & vbCrLf
                End If
                If dataWarningFlags(1) = "1" Then
                    sWarning = sWarning + " DLT Short Sensor Warning" & vbCrLf
                End If
                ' Warning is replaced, not appended to, so warnings from an earlier read do not
                ' carry over.
                .Warning = sWarning
            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Decodes a status reply of at least 26 bytes into lstCoreCPADevice(Index).CPA_Status; a
    ''' shorter reply leaves the record untouched. Bytes 8 to 11 are flag bytes, 12 and 13 are alarm
    ''' codes, and bytes 14 to 25 form six 16-bit values with the high byte first. Five of those
    ''' values are divided by 100. TempDLT is not scaled.
    ''' </summary>
    Public Sub DeviceToStructureStatus_CPA(ByVal DataReceived As Array, ByVal Index As Integer)
        Try
            Dim Diag_Data As String
            Dim Lower_Byte As String
            Dim Higher_Byte As String
            Dim signed_ As String
            Dim TempDLT_ As String
            Dim Upper_Byte, Lower_BTE As String
            ' This length check is the only guard for the fixed offsets 0 to 25 used below.
            If DataReceived.Length < 26 Then
                Exit Sub
            End If
            Dim Deviceinfo_CPAStatus = lstCoreCPADevice.Item(Index).CPA_Status


            Diag_Data = ""
            Lower_Byte = ""
            Higher_Byte = ""
            Lower_BTE = ""
            TempDLT_ = ""
            signed_ = ""
            ' Each flag byte is passed as its decimal text, for example 5 becomes "5", before Bin
            ' converts it.
            Flag_Status_InputStatus(DataReceived(8), Index)
            Flag_Status_OutputStatus(DataReceived(9), Index)
            Flag_Status_SystemStatus(DataReceived(10), Index)
            Flag_Status_WarningFlags(DataReceived(11), Index)

            With Deviceinfo_CPAStatus

                ' Codes 0 to 17 become text; any other code gives an empty string.
                .ActiveAlarm = GetAlarmAndAlert(Val(DataReceived(12)))
                .AlertBeingDisplayed = GetAlarmAndAlert(Val(DataReceived(13)))

                Upper_Byte = Hex(DataReceived(14))
                Lower_Byte = Hex(DataReceived(15))
                ' Padding keeps the low byte at two hex digits. Bytes &H01,&H05 must become "105"
                ' (261), not "15" (21). The high byte needs no padding because it leads the
                ' string.
                If Len(Lower_Byte) < 2 Then
                    Lower_Byte = "0" & Lower_Byte
                End If
                ' Example: bytes 14 = &H01 and 15 = &H2C give "12C" = 300, which divided by 100 is
                ' 3.
                .ModuleVoltage = HexToDec(Upper_Byte & Lower_Byte) / 100

                Upper_Byte = Hex(DataReceived(16))
                Lower_Byte = Hex(DataReceived(17))
                If Len(Lower_Byte) < 2 Then
                    Lower_Byte = "0" & Lower_Byte
                End If
                .CurrentCT1 = HexToDec(Upper_Byte & Lower_Byte) / 100

                Upper_Byte = Hex(DataReceived(18))
                Lower_Byte = Hex(DataReceived(19))
                If Len(Lower_Byte) < 2 Then
                    Lower_Byte = "0" & Lower_Byte
                End If
                .CurrentCT2 = HexToDec(Upper_Byte & Lower_Byte) / 100

                Upper_Byte = Hex(DataReceived(20))
                Lower_Byte = Hex(DataReceived(21))
                If Len(Lower_Byte) < 2 Then
                    Lower_Byte = "0" & Lower_Byte
                End If
                .CurrentLRA = HexToDec(Upper_Byte & Lower_Byte) / 100

                Upper_Byte = Hex(DataReceived(22))
                Lower_Byte = Hex(DataReceived(23))
                If Len(Lower_Byte) < 2 Then
                    Lower_Byte = "0" & Lower_Byte
                End If
                .RMS = HexToDec(Upper_Byte & Lower_Byte) / 100

                Upper_Byte = Hex(DataReceived(24))
                Lower_Byte = Hex(DataReceived(25))
                If Len(Lower_Byte) < 2 Then
                    Lower_Byte = "0" & Lower_Byte
                End If

                ' Unlike the five values above, this one is stored as the plain 16-bit number.
                .TempDLT = HexToDec(Upper_Byte & Lower_Byte)
                .DeviceID = DataReceived(0)

            End With
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Needs at least 14 bytes in the regular device-ID reply; the product name is read from bytes
    ''' 10 to 13 as characters. It then sends a basic device-ID request itself through objCPAComm,
    ''' which replaces objCPAComm.OutData. The method has no handler of its own. An exception here
    ''' therefore reaches the caller; in ReadModbusInputRegister that means the outer catch, which
    ''' marks the device failed.
    ''' </summary>
    Public Sub DeviceToStructureDeviceInfo_CPA(ByVal bytdata As Array, ByVal Index As Integer)
        Dim Deviceinfo_CPAInfo As clsCPA_DeviceInfo

        ' A short reply exits before anything is written, including ProductName.
        If bytdata.Length < 14 Then
            Exit Sub
        End If
        Deviceinfo_CPAInfo = lstCoreCPADevice.Item(Index).CPA_Device
        If bytdata.Length <> 0 Then
            With Deviceinfo_CPAInfo

                .ProductName = Chr(bytdata(10)) & Chr(bytdata(11)) & Chr(bytdata(12)) & Chr(bytdata(13))
            End With
        End If

        ' A non-zero return stops here, so only ProductName is updated.
        iRetVal = objCPAComm.P510_DeviceID_Basic("")
        If iRetVal <> 0 Then
            Exit Sub
        End If
        bytdata = objCPAComm.OutData
        ' The basic reply needs at least 34 bytes. From it, bytes 10–12 give DivisionName, 16–23
        ' ProductCode and 27–33 FirmwareVersion. Bytes 13–15 and 24–26 are skipped. DeviceID comes
        ' from byte 0 of this reply, not from the regular one.
        If bytdata.Length < 34 Then
            Exit Sub
        End If
        If bytdata.Length <> 0 Then
            With Deviceinfo_CPAInfo
                .DivisionName = Chr(bytdata(10)) & Chr(bytdata(11)) & Chr(bytdata(12))
                .ProductCode = Chr(bytdata(16)) & Chr(bytdata(17)) & Chr(bytdata(18)) & Chr(bytdata(19)) & Chr(bytdata(20)) & Chr(bytdata(21)) & Chr(bytdata(22)) & Chr(bytdata(23))
                .FirmwareVersion = Chr(bytdata(27)) & Chr(bytdata(28)) & Chr(bytdata(29)) & Chr(bytdata(30)) & Chr(bytdata(31)) & Chr(bytdata(32)) & Chr(bytdata(33))

                .DeviceID = bytdata(0)
            End With

        End If
    End Sub

    ''' <summary>
    ''' Replaces the whole config record of entry Index with the given object.
    ''' </summary>
    Public Function SearchUpdate_ConfigInfo(ByVal objP510ConfigInfo As clsCPA_Config, ByVal Index As Int32) As Boolean
        lstCoreCPADevice(Index).CPA_Config = Nothing
        lstCoreCPADevice(Index).CPA_Config = objP510ConfigInfo
    End Function

    ''' <summary>
    ''' Maps an alarm or alert code to display text. Codes 16 and 17 share the same text, and any
    ''' code outside 0 to 17 returns an empty string.
    ''' </summary>
    Public Function GetAlarmAndAlert(ByVal iCode As Integer) As String
        Try
            Select Case iCode
                Case 0
                    Return "NONE"
                Case 1
                    Return "High Discharge Temp. Trip"
                Case 2
                    Return "System Trip"
                Case 3
                    Return "Short Cycling"
                Case 4
                    Return "Locked Rotor Trip"
                Case 5
                    Return "Open Circuit"
                Case 6
                    Return "Missing Phase"
                Case 7
                    Return "Reverse Phase Lockout"
                Case 8
                    Return "Welded Contactor Phase"
                Case 9
                    Return "Low Voltage"
                Case 10
                    Return "Loss of Communication"
                Case 11
                    Return "DLT Sensor Failure"
                Case 12
                    Return "CT Fault"
                Case 13
                    Return "DLT Lockout"
                Case 14
                    Return "Locked Rotor Lockout"
                Case 15
                    Return "Missing Phase Lockout"
                Case 16
                    Return "System Fault"
                Case 17
                    Return "System Fault"
                Case Else
                    Return ""
            End Select
        Catch ex As Exception
        End Try
    End Function

#Region "Structure config id to device"

    ''' <summary>
    ''' Copies the text fields of objP510Config into InData one character code per byte, and sets
    ''' byte 2 to &amp;H33. Each field is zero-filled up to a fixed end: model to 23, serial to 36,
    ''' year to 40, month to 43, day to 46. Rack number goes into byte 48. Bytes 24, 25, 41, 44 and
    ''' 47 are not written.
    ''' </summary>
    Public Sub Structure_ConfigId_CPA_ToDevice(ByVal objP510Config As clsCPA_Config)
        Dim iChkIndex As Integer

        Try
            'default value
            objP510Config.ModelNumber = objP510Config.ModelNumber + ""

            Try
                Dim m As Integer


                ' Each text section has its own empty Try, so a failing section is skipped and the
                ' next section still runs. An exception from a .Trim on a Nothing field outside
                ' these blocks goes to the outer handler instead, and every later section is
                ' skipped.
                iChkIndex = 8
                InData(2) = &H33
                ' Example: ModelNumber "AB" puts 65 at byte 8 and 66 at byte 9, then the loop
                ' below zeroes bytes 10 to 23.
                For m = 1 To Len(objP510Config.ModelNumber.Trim)
                    InData(iChkIndex) = Asc(Mid(objP510Config.ModelNumber, m, 1))
                    iChkIndex += 1
                Next

                ' Zero-filling only runs while the index is below the field end. Text that already
                ' reaches the end gets no padding.
                Do While (iChkIndex < 24)
                    InData(iChkIndex) = CByte(0)
                    iChkIndex += 1
                Loop

            Catch ex As Exception

            End Try
            'defined value
            objP510Config.SerialNumber = objP510Config.SerialNumber.Trim + ""
            Try
                Dim m As Integer


                ' Text longer than the field keeps writing into the next positions, where a later
                ' section then overwrites those bytes.
                iChkIndex = 26
                For m = 1 To Len(objP510Config.SerialNumber.Trim)
                    InData(iChkIndex) = Asc(Mid(objP510Config.SerialNumber, m, 1))
                    iChkIndex += 1
                Next

                Do While (iChkIndex <= 36)
                    InData(iChkIndex) = CByte(0)
                    iChkIndex += 1
                Loop

            Catch ex As Exception

            End Try
            'defined value
            objP510Config.ConfigYear = objP510Config.ConfigYear.Trim + ""
            Try
                Dim m As Integer


                iChkIndex = 37
                For m = 1 To Len(objP510Config.ConfigYear.Trim)
                    InData(iChkIndex) = Asc(Mid(objP510Config.ConfigYear, m, 1))
                    iChkIndex += 1
                Next

                Do While (iChkIndex <= 40)
                    InData(iChkIndex) = CByte(0)
                    iChkIndex += 1
                Loop

            Catch ex As Exception

            End Try
            'defined value

            objP510Config.ConfigMonth = objP510Config.ConfigMonth.Trim + ""
            Try
                Dim m As Integer


                iChkIndex = 42
                For m = 1 To Len(objP510Config.ConfigMonth.Trim)
                    InData(iChkIndex) = Asc(Mid(objP510Config.ConfigMonth, m, 1))
                    iChkIndex += 1
                Next

                Do While (iChkIndex <= 43)
                    InData(iChkIndex) = CByte(0)
                    iChkIndex += 1
                Loop

            Catch ex As Exception

            End Try
            'defined value
            objP510Config.ConfigDate = objP510Config.ConfigDate.Trim + ""
            Try
                Dim m As Integer


                iChkIndex = 45
                For m = 1 To Len(objP510Config.ConfigDate.Trim)
                    InData(iChkIndex) = Asc(Mid(objP510Config.ConfigDate, m, 1))
                    iChkIndex += 1
                Next

                Do While (iChkIndex <= 46)
                    InData(iChkIndex) = CByte(0)
                    iChkIndex += 1
                Loop

            Catch ex As Exception

            End Try

            'defined value
            objP510Config.RackNumber = objP510Config.RackNumber.Trim + ""
            ' An empty rack number becomes 0.
            If objP510Config.RackNumber <> "" Then
                ' The text must convert to a whole number from 0 to 255. Otherwise CByte throws,
                ' and the outer handler logs the error and sets blnError.
                InData(48) = CByte((objP510Config.RackNumber))
            Else
                InData(48) = CByte(0)
            End If

        Catch ex As Exception
            LogError(ex)
            blnError = True
        End Try
    End Sub


#End Region

#Region "Convert data received into structure"

#Region "Config id conversion"

    ''' <summary>
    ''' Decodes the module/lockout config reply into _P510Config and then stores that record in
    ''' lstCoreCPADevice. The byte offsets match the encoder below: 12–13 DLT trip point, 14 wait
    ''' time, 15 to 18, 20 and 21 single settings, 24–25 low-voltage set point, and 27 to 29 delay
    ''' and on/off times. There is no length check, so a reply shorter than 30 bytes throws. That
    ''' exception is logged before the storing step, leaving the list unchanged.
    ''' </summary>
    Public Sub DeviceToStructure_Module_Lockout_ConfigId_CPA(ByVal DataReceived As Array, ByRef _P510Config As clsCPA_Config, Optional ByVal Index As Int32 = 0)
        Dim Higher_Byte As String = ""
        Dim Lower_Byte As String = ""
        Dim Higher_Byte1 As String = ""
        Dim Dltresettemperature As String = ""
        Dim HighDischargetemperature As String = ""
        Dim LockOutonLockRotor As String = ""
        Dim MissingPhase As String = ""
        Dim ReversePhase As String = ""
        Try

            ' The trip point is built from two bytes with the high byte first; see the padding
            ' note in DeviceToStructureStatus_CPA.
            Higher_Byte = Hex(DataReceived(12))

            Lower_Byte = Hex(DataReceived(13))

            If Len(Lower_Byte) < 2 Then
                Lower_Byte = "0" & Lower_Byte
            End If

            Higher_Byte &= Lower_Byte
            ' FormatNumber adds one decimal place, so a raw value of 300 is stored as text like
            ' "300.0" rather than "300".
            Higher_Byte = FormatNumber((HexToDec(Higher_Byte)), 1)

            _P510Config.DLTWaitTime = Val(DataReceived(14))

            Higher_Byte1 = Hex(DataReceived(24))

            Lower_Byte = Hex(DataReceived(25))

            If Len(Lower_Byte) < 2 Then
                Lower_Byte = "0" & Lower_Byte
            End If

            Higher_Byte1 &= Lower_Byte
            ' The low-voltage set point is kept as plain decimal text, with no scaling or
            ' formatting.
            Higher_Byte1 = HexToDec(Higher_Byte1)

            _P510Config.OpenCircuitWarningDelayTime = Val(DataReceived(27))
            _P510Config.MinONTime = Val(DataReceived(28))
            _P510Config.MinOFFTime = Val(DataReceived(29))

            HighDischargetemperature = DataReceived(15)

            _P510Config.SystemPressureTrip = CInt(DataReceived(16))
            _P510Config.ShortCycling = CInt(DataReceived(17))

            LockOutonLockRotor = DataReceived(18)

            MissingPhase = DataReceived(20)
            ReversePhase = DataReceived(21)

            With _P510Config
                .DLTResetTime = Dltresettemperature
                .DLTTripPoint = Higher_Byte
                .LowVoltageTripSetPoint = Higher_Byte1
                .HighDischargeLineTemp = HighDischargetemperature
                .MissingPhase = MissingPhase
                .ReversePhase = ReversePhase
                .LockOutonLockRotor = LockOutonLockRotor
                .DeviceID = DataReceived(0)
            End With

            ' With an empty list, the shared objCoreCPADevice gets this config and is added as the
            ' first entry, and Index is ignored. Otherwise the entry at Index has its config
            ' replaced.
            If lstCoreCPADevice.Count = 0 Then
                objCoreCPADevice.CPA_Config = _P510Config
                lstCoreCPADevice.Add(objCoreCPADevice)
            Else
                SearchUpdate_ConfigInfo(_P510Config, Index)
            End If

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub



#End Region

#Region "Convert structure values to device "

    ''' <summary>
    ''' Writes the settings of objP510Config back into Indata1 at the same offsets that
    ''' DeviceToStructure_Module_Lockout_ConfigId_CPA reads. A property equal to Nothing is skipped,
    ''' and the caller's byte stays as it was; in VB that means empty text, or zero for a numeric
    ''' type. On success the same array instance is returned. On an exception the error is logged,
    ''' blnError is set and the function returns Nothing.
    ''' </summary>
    Public Function Structure_ConfigId_Module_Lockout_CPA_ToDevice(ByVal Indata1 As Byte(), ByRef objP510Config As clsCPA_Config) As Byte()

        Dim strDLTTripPoint As String
        Dim lenRes As Integer
        Dim hexvalue As String = ""

        ' Every single-byte setting must convert to 0–255. A value outside that range throws,
        ' which jumps to the outer handler and skips every later setting.
        Try
            If objP510Config.DLTTripPoint <> Nothing Then
                strDLTTripPoint = objP510Config.DLTTripPoint
                ' Values up to 255 go in the low byte with a zero high byte. Larger values are
                ' split from their hex text, padded to an even length. Example: 300 becomes "12C",
                ' then "012C", giving byte 12 = &H01 and byte 13 = &H2C. lenRes is taken before
                ' padding, so 3- and 4-digit values use the else branch.
                If Val(strDLTTripPoint) <= 255 Then
                    Indata1(13) = CByte(strDLTTripPoint)
                    Indata1(12) = 0
                Else
                    hexvalue = Hex(strDLTTripPoint)
                    lenRes = Len(hexvalue)
                    If lenRes Mod 2 <> 0 Then
                        hexvalue = "0" & hexvalue
                    End If
                    Try
                        If lenRes <= 2 Then
                            Indata1(13) = CByte(HexToDec(Mid(hexvalue, 2, 1)))
                            Indata1(12) = CByte(HexToDec(Mid(hexvalue, 1, 1)))
                        Else
                            Indata1(13) = CByte(HexToDec(Mid(hexvalue, 3, 2)))
                            Indata1(12) = CByte(HexToDec(Mid(hexvalue, 1, 2)))
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
            If objP510Config.DLTWaitTime <> Nothing Then
                Indata1(14) = CByte(objP510Config.DLTWaitTime)
            End If
            If objP510Config.HighDischargeLineTemp <> Nothing Then
                Indata1(15) = CByte(objP510Config.HighDischargeLineTemp)
            End If
            If objP510Config.SystemPressureTrip <> Nothing Then
                Indata1(16) = CByte(objP510Config.SystemPressureTrip)
            End If
            If objP510Config.ShortCycling <> Nothing Then
                Indata1(17) = CByte(objP510Config.ShortCycling)
            End If
            If objP510Config.LockOutonLockRotor <> Nothing Then
                ' The text DISABLED is sent as 0. Any other value must be numeric text.
                Indata1(18) = CByte(IIf(objP510Config.LockOutonLockRotor = "DISABLED", 0, objP510Config.LockOutonLockRotor))
            End If
            If objP510Config.MissingPhase <> Nothing Then
                Indata1(20) = CByte(objP510Config.MissingPhase)
            End If
            If objP510Config.ReversePhase <> Nothing Then
                Indata1(21) = CByte(objP510Config.ReversePhase)
            End If
            If objP510Config.LowVoltageTripSetPoint <> Nothing Then
                ' This uses the same high/low split as the DLT trip point. Example: 460 becomes
                ' "1CC", then "01CC", giving byte 24 = 1 and byte 25 = &HCC (204).
                If CDbl(objP510Config.LowVoltageTripSetPoint) <= 255 Then
                    Indata1(25) = CByte(objP510Config.LowVoltageTripSetPoint)
                    Indata1(24) = 0
                Else
                    ' Only the first four hex digits are used. A value above 65535 therefore loses
                    ' its low digits.
                    hexvalue = Hex((objP510Config.LowVoltageTripSetPoint))
                    lenRes = Len(hexvalue)
                    If lenRes Mod 2 <> 0 Then
                        hexvalue = "0" & hexvalue
                    End If
                    Try
                        If lenRes <= 2 Then
                            Indata1(25) = CByte(HexToDec(Mid(hexvalue, 2, 1)))
                            Indata1(24) = CByte(HexToDec(Mid(hexvalue, 1, 1)))
                        Else
                            Indata1(25) = CByte(HexToDec(Mid(hexvalue, 3, 2)))
                            Indata1(24) = CByte(HexToDec(Mid(hexvalue, 1, 2)))
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
            If objP510Config.OpenCircuitWarningDelayTime <> Nothing Then
                Indata1(27) = CByte(objP510Config.OpenCircuitWarningDelayTime)
            End If

            If objP510Config.MinONTime <> Nothing Then
                Indata1(28) = CByte(objP510Config.MinONTime)
            End If

            If objP510Config.MinOFFTime <> Nothing Then
                Indata1(29) = CByte(objP510Config.MinOFFTime)
            End If


            ' The input array is changed in place and returned.
            Return Indata1
        Catch ex As Exception
            LogError(ex)
            blnError = True
        End Try
    End Function

#End Region


#Region "Convert data received into structure"

#Region "Config id conversion"

    ''' <summary>
    ''' Decodes a config reply of at least 53 bytes. Model text comes from bytes 8–24, serial from
    ''' 26–35, year 37–40, month 42–43 and day 45–46; the rack number is byte 48 as decimal text. It
    ''' then sends the module/lockout config request itself. Only when that request succeeds does
    ''' the record, now also holding the lockout values, reach lstCoreCPADevice. Its frames are
    ''' appended before the caller appends the config frames.
    ''' </summary>
    Public Sub DeviceToStructureConfigId_CPA(ByVal DataReceived As Array, ByVal Index As Integer)
        Dim P510Config As New clsCPA_Config

        Dim szModelNumber As String = ""
        Dim szSerialNumber As String = ""
        Dim szRackNumber As String = ""
        Dim szConfigDate As String = ""
        Dim szConfigMonth As String = ""
        Dim szConfigYear As String = ""
        Dim Value_Higher_Byte As String = ""

        Try
            ' A short reply exits before the nested request, so no lockout frames are added
            ' either.
            If DataReceived.Length < 53 Then
                Exit Sub
            End If

            ' Every byte becomes one character, including zero bytes. Zero-filled padding from the
            ' device therefore stays in the text as NUL characters.
            szModelNumber = Chr(DataReceived(8))
            szModelNumber = szModelNumber & Chr(DataReceived(9))
            szModelNumber = szModelNumber & Chr(DataReceived(10))
            szModelNumber = szModelNumber & Chr(DataReceived(11))
            szModelNumber = szModelNumber & Chr(DataReceived(12))
            szModelNumber = szModelNumber & Chr(DataReceived(13))
            szModelNumber = szModelNumber & Chr(DataReceived(14))
            szModelNumber = szModelNumber & Chr(DataReceived(15))
            szModelNumber = szModelNumber & Chr(DataReceived(16))
            szModelNumber = szModelNumber & Chr(DataReceived(17))
            szModelNumber = szModelNumber & Chr(DataReceived(18))
            szModelNumber = szModelNumber & Chr(DataReceived(19))
            szModelNumber = szModelNumber & Chr(DataReceived(20))
            szModelNumber = szModelNumber & Chr(DataReceived(21))
            szModelNumber = szModelNumber & Chr(DataReceived(22))
            szModelNumber = szModelNumber & Chr(DataReceived(23))
            szModelNumber = szModelNumber & Chr(DataReceived(24))

            If szModelNumber = "0" Then
                szModelNumber = ""
            End If

            ' Byte 25 between the model and serial fields is not read; likewise bytes 36, 41, 44
            ' and 47 are skipped.
            szSerialNumber = Chr(DataReceived(26))
            szSerialNumber = szSerialNumber & Chr(DataReceived(27))
            szSerialNumber = szSerialNumber & Chr(DataReceived(28))
            szSerialNumber = szSerialNumber & Chr(DataReceived(29))
            szSerialNumber = szSerialNumber & Chr(DataReceived(30))
            szSerialNumber = szSerialNumber & Chr(DataReceived(31))
            szSerialNumber = szSerialNumber & Chr(DataReceived(32))
            szSerialNumber = szSerialNumber & Chr(DataReceived(33))
            szSerialNumber = szSerialNumber & Chr(DataReceived(34))
            szSerialNumber = szSerialNumber & Chr(DataReceived(35))
            If szSerialNumber = "0" Then
                szSerialNumber = ""
            End If

            szConfigYear = Chr(DataReceived(37))
            szConfigYear = szConfigYear & Chr(DataReceived(38))
            szConfigYear = szConfigYear & Chr(DataReceived(39))
            szConfigYear = szConfigYear & Chr(DataReceived(40))
            If szConfigYear = "0" Then
                szConfigYear = ""
            End If

            szConfigMonth = Chr(DataReceived(42))
            szConfigMonth = szConfigMonth & Chr(DataReceived(43))
            If szConfigMonth = "0" Then
                szConfigMonth = ""
            End If

            szConfigDate = Chr(DataReceived(45))
            szConfigDate = szConfigDate & Chr(DataReceived(46))
            If szConfigDate = "0" Then
                szConfigDate = ""
            End If

            ' The byte is stored as its decimal text, for example 3 becomes "3".
            szRackNumber = DataReceived(48)
            If szRackNumber.ToString.Trim <> "0" Then
                szRackNumber = DataReceived(48)
            End If
            With P510Config
                .ModelNumber = szModelNumber
                .SerialNumber = szSerialNumber
                .RackNumber = szRackNumber
                .ConfigDate = szConfigDate
                .ConfigMonth = szConfigMonth
                .ConfigYear = szConfigYear
                .DeviceID = DataReceived(0)
            End With

            ' This replaces objCPAComm.OutData. DeviceToStructureConfigId_CPA's caller has already
            ' saved the config reply in Rx_Config, so that reply is not lost.
            If objCPAComm.P510_Module_Lockout_Config_Read(Tx_ConfigFunction, Err_FunctionConfig_Msg) = 0 Then
                Rx_ConfigFunction = objCPAComm.OutData
                DeviceToStructure_Module_Lockout_ConfigId_CPA(objCPAComm.OutData, P510Config, Index)
                Make_Tx_frame(Tx_ConfigFunction)
                Make_Rx_Frame(Rx_ConfigFunction, Err_FunctionConfig_Msg)
            Else

                ' On failure no frame is appended for this exchange. The decoded model, serial and
                ' date are discarded, and the list entry keeps its previous config.
                Rx_ConfigFunction = Nothing
            End If


        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

#End Region

#Region "H521 History conversion"

    ''' <summary>
    ''' Decodes a history reply of at least 103 bytes into lstCoreCPADevice(Index).CPA_History.
    ''' Bytes 12–21 are ten recent alarms. Three-byte counters at 22 and 25 give run time (divided
    ''' by 10) and starts. Byte 31 and bytes 32–34 give trip data. Ten 4-byte groups from byte 35
    ''' hold a code and its 3-byte count. Fourteen 2-byte values from byte 75 give seven days of
    ''' starts and run time. Bytes 28 to 30 are not read.
    ''' </summary>
    Public Sub DeviceToStructureHistory_CPA(ByVal DataReceived As Array, ByVal Index As Integer)
        Dim iIndex As Integer
        Try
            iIndex = 1
            ' 103 is the length that keeps the last offset, 102, in range.
            If DataReceived.Length < 103 Then
                Exit Sub
            End If

            With (lstCoreCPADevice(Index).CPA_History)
                ' Resizing to 11 elements keeps existing values, and the alarms fill positions 1
                ' to 10. Position 0 is left as it was.
                ReDim Preserve .RecentAlarm(10)
                .RecentAlarm(1) = DataReceived(12)
                .RecentAlarm(2) = DataReceived(13)
                .RecentAlarm(3) = DataReceived(14)
                .RecentAlarm(4) = DataReceived(15)
                .RecentAlarm(5) = DataReceived(16)
                .RecentAlarm(6) = DataReceived(17)
                .RecentAlarm(7) = DataReceived(18)
                .RecentAlarm(8) = DataReceived(19)
                .RecentAlarm(9) = DataReceived(20)
                .RecentAlarm(10) = DataReceived(21)

                ' Example: bytes &H00,&H01,&H2C give "0012C" = 300, which divided by 10 is 30.
                .TotalCompRunTime = ConvertHisHex2Dec(22, 23, DataReceived, 24) / 10
                .TotalCompStarts = ConvertHisHex2Dec(25, 26, DataReceived, 27)

                .Trip = DataReceived(31)
                .TotTrip = ConvertHisHex2Dec(32, 33, DataReceived, 34)

                ' Group k has its code at byte 35 + 4(k−1) and its count in the next three bytes.
                ' ArrCode1To16 and ArrTotCode1To16 are not resized here, so they must already
                ' reach index 10.
                .ArrCode1To16(1) = DataReceived(35)
                .ArrTotCode1To16(1) = ConvertHisHex2Dec(36, 37, DataReceived, 38)

                .ArrCode1To16(2) = DataReceived(39)
                .ArrTotCode1To16(2) = ConvertHisHex2Dec(40, 41, DataReceived, 42)

                .ArrCode1To16(3) = DataReceived(43)
                .ArrTotCode1To16(3) = ConvertHisHex2Dec(44, 45, DataReceived, 46)

                .ArrCode1To16(4) = DataReceived(47)
                .ArrTotCode1To16(4) = ConvertHisHex2Dec(48, 49, DataReceived, 50)

                .ArrCode1To16(5) = DataReceived(51)
                .ArrTotCode1To16(5) = ConvertHisHex2Dec(52, 53, DataReceived, 54)

                .ArrCode1To16(6) = DataReceived(55)
                .ArrTotCode1To16(6) = ConvertHisHex2Dec(56, 57, DataReceived, 58)

                .ArrCode1To16(7) = DataReceived(59)
                .ArrTotCode1To16(7) = ConvertHisHex2Dec(60, 61, DataReceived, 62)

                .ArrCode1To16(8) = DataReceived(63)
                .ArrTotCode1To16(8) = ConvertHisHex2Dec(64, 65, DataReceived, 66)

                .ArrCode1To16(9) = DataReceived(67)
                .ArrTotCode1To16(9) = ConvertHisHex2Dec(68, 69, DataReceived, 70)

                .ArrCode1To16(10) = DataReceived(71)
                .ArrTotCode1To16(10) = ConvertHisHex2Dec(72, 73, DataReceived, 74)

                ' Seven-day values use two bytes each, high byte first. Starts are stored as read,
                ' while run times below are divided by 10.
                .SevenDayCompStarts(1) = ConvertHisHex2Dec(75, 76, DataReceived)
                .SevenDayCompStarts(2) = ConvertHisHex2Dec(77, 78, DataReceived)
                .SevenDayCompStarts(3) = ConvertHisHex2Dec(79, 80, DataReceived)
                .SevenDayCompStarts(4) = ConvertHisHex2Dec(81, 82, DataReceived)
                .SevenDayCompStarts(5) = ConvertHisHex2Dec(83, 84, DataReceived)
                .SevenDayCompStarts(6) = ConvertHisHex2Dec(85, 86, DataReceived)
                .SevenDayCompStarts(7) = ConvertHisHex2Dec(87, 88, DataReceived)

                .SevenDayCompRun(1) = ConvertHisHex2Dec(89, 90, DataReceived) / 10
                .SevenDayCompRun(2) = ConvertHisHex2Dec(91, 92, DataReceived) / 10
                .SevenDayCompRun(3) = ConvertHisHex2Dec(93, 94, DataReceived) / 10
                .SevenDayCompRun(4) = ConvertHisHex2Dec(95, 96, DataReceived) / 10
                .SevenDayCompRun(5) = ConvertHisHex2Dec(97, 98, DataReceived) / 10
                .SevenDayCompRun(6) = ConvertHisHex2Dec(99, 100, DataReceived) / 10
                .SevenDayCompRun(7) = ConvertHisHex2Dec(101, 102, DataReceived) / 10
                .DeviceID = DataReceived(0)

            End With

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Joins the hex text of two or three bytes, with the first byte unpadded and the others padded
    ''' to two digits, then parses the result as base 16. Example: bytes 1, 2, 3 with a third index
    ''' give "1" &amp; "02" &amp; "03" = 0x10203 = 66051. Any exception, such as an index past the
    ''' array end, makes it return 0.
    ''' </summary>
    Private Function ConvertHisHex2Dec(ByVal intInd1 As Integer, ByVal intInd2 As Integer, ByVal bytArray As Array, Optional ByVal intInd3 As Integer = -1) As Integer
        Dim i As Integer
        Dim iHigh, iLow As String
        Dim iVal As Integer

        Try
            i = 0
            iHigh = ""
            iLow = ""
            iVal = 0

            ' i is always 0, so the indexes are used exactly as passed.
            iHigh = Hex(bytArray(intInd1 + i))
            iLow = Hex(bytArray(intInd2 + i))
            If Len(iLow) < 2 Then
                iLow = "0" & iLow
            End If
            iHigh = iHigh + iLow

            ' -1 marks a two-byte value. Any other value adds a third, lowest byte.
            If intInd3 <> -1 Then
                iLow = Hex(bytArray(intInd3 + i))
                If Len(iLow) < 2 Then
                    iLow = "0" & iLow
                End If
                iHigh = iHigh + iLow
            End If

            ' HexToDec returns text, which is converted to Integer here. The largest three-byte
            ' value, &HFFFFFF, still fits.
            If iHigh <> "" Then iVal = HexToDec(iHigh)
            ConvertHisHex2Dec = iVal
        Catch ex As Exception
        End Try
    End Function

#End Region

#End Region

#End Region

#Region "Convert data received into structure"

#Region "Id3 diagnostic conversion"

    ''' <summary>
    ''' Decodes a diagnostic reply of at least 75 bytes into lstCoreCPADevice(Index).CPA_DebugInfo,
    ''' mostly as two-byte values with the high byte first. Byte 10 and bytes 17–18 are single
    ''' bytes, and PilotVoltage is divided by 100. There is no exception handler, so a failure here
    ''' reaches the caller.
    ''' </summary>
    Public Sub DeviceToStructureDiagnostic_CPA(ByVal DataReceived As Array, ByVal Index As Integer)

        ' A short reply leaves the record unchanged.
        If DataReceived.Length < 75 Then
            Exit Sub
        End If
        Dim Deviceinfo_CPADiag = lstCoreCPADevice.Item(Index).CPA_DebugInfo

        With Deviceinfo_CPADiag
            .DLTRawReading = ConvertHisHex2Dec(8, 9, DataReceived)
            .LineFrequency = DataReceived(10)
            .PilotVoltage = ConvertHisHex2Dec(11, 12, DataReceived) / 100

            .CT1Current = ConvertHisHex2Dec(13, 14, DataReceived)
            .CT3Current = ConvertHisHex2Dec(15, 16, DataReceived)
            .LogicBoardDipSwitch = CInt(DataReceived(17))
            .CommBoardDipSwitch = CInt(DataReceived(18))
            .InjectorStatus = ConvertHisHex2Dec(19, 20, DataReceived)
            .InjectorPosition = ConvertHisHex2Dec(21, 22, DataReceived)
            .UnknownReset = ConvertHisHex2Dec(23, 24, DataReceived)
            .MCLRReset = ConvertHisHex2Dec(25, 26, DataReceived)
            .BORReset = ConvertHisHex2Dec(27, 28, DataReceived)
            .RIReset = ConvertHisHex2Dec(29, 30, DataReceived)
            .WDTReset = ConvertHisHex2Dec(31, 32, DataReceived)
            .StackOverFlowReset = ConvertHisHex2Dec(33, 34, DataReceived)
            .StackUnderFlowReset = ConvertHisHex2Dec(35, 36, DataReceived)
            .CRCErrors = ConvertHisHex2Dec(37, 38, DataReceived)
            .FramingErrors = ConvertHisHex2Dec(39, 40, DataReceived)
            .OverrunErrors = ConvertHisHex2Dec(41, 42, DataReceived)
            ' Sixteen two-byte values are joined as decimal text with no separator. For example, 0
            ' followed by 12 becomes "012", so the individual values cannot be split apart again.
            .Spare = ConvertHisHex2Dec(43, 44, DataReceived) & ConvertHisHex2Dec(45, 46, DataReceived) & ConvertHisHex2Dec(47, 48, DataReceived) & ConvertHisHex2Dec(49, 50, DataReceived) & ConvertHisHex2Dec(51, 52, DataReceived) & ConvertHisHex2Dec(53, 54, DataReceived) & ConvertHisHex2Dec(55, 56, DataReceived) & ConvertHisHex2Dec(57, 58, DataReceived) & ConvertHisHex2Dec(59, 60, DataReceived) & ConvertHisHex2Dec(61, 62, DataReceived) & ConvertHisHex2Dec(63, 64, DataReceived) & ConvertHisHex2Dec(65, 66, DataReceived) & ConvertHisHex2Dec(67, 68, DataReceived) & ConvertHisHex2Dec(69, 70, DataReceived) & ConvertHisHex2Dec(71, 72, DataReceived) & ConvertHisHex2Dec(73, 74, DataReceived)

            .DeviceID = DataReceived(0)
        End With
    End Sub


#End Region

#End Region

End Class
