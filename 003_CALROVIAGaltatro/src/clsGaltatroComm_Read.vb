' Polls a connected device over a serial port one register block at a time and hands each reply to
' a matching DeviceToStructure_ routine that stores the decoded values. Each block read sends a
' fixed request frame through PortCommunication.SendFrame. Most of them also check that the reply
' has the length that block expects, then return either the converter's result or True. The
' ReadModbusInputRegister functions open the port if it is closed, run a chosen sequence of block
' reads, AND their results into one flag, and then publish objCoreGaltatroDevice's parameter list
' to lstGaltatroParameters_ForReports. Unit_Temperature decides which temperature request is sent,
' and the obj_Communication setter keeps the exposed port object and the sending object the same.
Imports ErrorHandler.clsErrorHandler

Partial Public Class clsGaltatroComm

    Private _strBaseYear As String
    Private _Unit_Pressure As UnitOfPressure

    ''' <summary>
    ''' Read_AnalogInput_P2t_P6t checks this field to choose between the Fahrenheit and Celsius
    ''' request frames.
    ''' </summary>
    Private _Unit_Temperature As UnitOfTemperature
    ''' <summary>
    ''' Created with the class, so the obj_Communication getter has an object before any setter
    ''' call. In this file PortCommunication is assigned only by that setter.
    ''' </summary>
    Private _obj_Communication As New ECTSerialPortComm.SerialPortCommunication
    Private lstOfStrings As New List(Of String)

    Public Property Unit_Pressure() As UnitOfPressure
        Get
            Return _Unit_Pressure
        End Get
        Set(ByVal value As UnitOfPressure)
            _Unit_Pressure = value
        End Set
    End Property

    Public Property Unit_Temperature() As UnitOfTemperature
        Get
            Return _Unit_Temperature
        End Get
        Set(ByVal value As UnitOfTemperature)
            _Unit_Temperature = value
        End Set
    End Property

    Public Property BaseYear() As String
        Get
            Return _strBaseYear
        End Get
        Set(ByVal value As String)
            _strBaseYear = value
        End Set
    End Property

    Public Property obj_Communication() As ECTSerialPortComm.SerialPortCommunication
        Get
            Return _obj_Communication
        End Get
        Set(ByVal value As ECTSerialPortComm.SerialPortCommunication)
            _obj_Communication = value
            ' Every SendFrame call in this class goes through PortCommunication. Assigning it here
            ' keeps reads on the same port object that callers see; setting only the backing field
            ' would leave reads on the earlier object.
            PortCommunication = value
        End Set
    End Property


    ''' <summary>
    ''' Returns True only when the send succeeds, the reply is exactly 15 bytes and its byte at
    ''' index 3 is 69. A 15-byte reply with any other value there passes both Returns, so the
    ''' function yields the Boolean default, False. Exceptions are logged and also give False.
    ''' </summary>
    Public Function IsGaltatroDetected(ByVal DeviceAddress As Byte) As Boolean
        Try

            Dim OutData(0) As Byte
            Dim strErrorMsg As String = ""
            Dim boolStatus As Boolean
            Dim InData_CheckDevice() As Byte = InData_CheckGaltatroDevice

            ' The probe frame's first byte is overwritten with the requested address before each
            ' send, so every call probes the address it was given.
            InData_CheckDevice(0) = DeviceAddress
            boolStatus = PortCommunication.SendFrame(InData_CheckDevice, OutData, strErrorMsg, -1)
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                If OutData(3) = 69 Then
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Fills objCoreGaltatroDevice from every register block in a fixed order. The return value
    ''' reflects every read joined by And, Read_Identification included.
    ''' </summary>
    Public Function ReadModbusInputRegister() As Boolean

        ' Starts as False, so when WriteCommandInitialized is True no reads run and the function
        ' returns False.
        Dim boolStatus As Boolean
        Try
            ' A closed port is reopened with its current name, baud rate and parity. If the
            ' connect fails, the function returns False before any frame is sent.
            If PortCommunication.COMPORT.IsOpen = False Then
                If PortCommunication.COMConnect(PortCommunication.COMPORT.PortName, PortCommunication.COMPORT.BaudRate, PortCommunication.COMPORT.Parity, "") = False Then Return False
            End If

            ' While WriteCommandInitialized is True the whole sequence is skipped, and neither the
            ' device data nor the report list changes.
            If WriteCommandInitialized = False Then
                '===============================ALL INPUT REGISTER READ START=====================================================================================
                boolStatus = Read_Identification()
                ' VB's And evaluates both operands, so every later read still runs after an
                ' earlier one fails, and a single failure makes the total False. For example, if
                ' only Read_Alarms fails, all other blocks are still read and stored, but the
                ' function returns False.
                boolStatus = boolStatus And Read_Alarms()
                boolStatus = boolStatus And ReadFrom_100to104()
                boolStatus = boolStatus And ReadFrom_105to109()
                boolStatus = boolStatus And ReadFrom_110to114()
                boolStatus = boolStatus And ReadFrom_115to119()
                boolStatus = boolStatus And ReadFrom_120to124()
                boolStatus = boolStatus And ReadFrom_125to129()
                boolStatus = boolStatus And Read_AnalogInput_P1P()
                boolStatus = boolStatus And Read_AnalogInput_P2t_P6t()
                boolStatus = boolStatus And Read_AnalogInput_P7t()
                boolStatus = boolStatus And Read_AnalogOutputs1()
                boolStatus = boolStatus And Read_AnalogOutputs2()
                boolStatus = boolStatus And Read_DigitalOutputs()
                boolStatus = boolStatus And ReadFrom_210to214()
                ' ReadFrom_160to164 appears here and again further down. Both replies are stored
                ' in turn, and both results count toward boolStatus.
                boolStatus = boolStatus And ReadFrom_160to164()
                boolStatus = boolStatus And ReadFrom_165to169()
                boolStatus = boolStatus And ReadFrom_135to139()
                boolStatus = boolStatus And ReadFrom_130to134()
                boolStatus = boolStatus And ReadFrom_150to154()
                boolStatus = boolStatus And ReadFrom_155to159()
                boolStatus = boolStatus And ReadFrom_160to164()
                boolStatus = boolStatus And ReadFrom_170to174()
                boolStatus = boolStatus And ReadFrom_175to179()
                boolStatus = boolStatus And ReadFrom_200to204()
                boolStatus = boolStatus And ReadFrom_215to219()
                boolStatus = boolStatus And ReadFrom_225to229()
                boolStatus = boolStatus And ReadFrom_250to254()
                boolStatus = boolStatus And ReadFrom_280to284()
                boolStatus = boolStatus And ReadFrom_285to289()
                boolStatus = boolStatus And ReadFrom_290to294()
                boolStatus = boolStatus And ReadFrom_300to304()
                boolStatus = boolStatus And ReadFrom_320to324()
                boolStatus = boolStatus And ReadFrom_370to374()
                boolStatus = boolStatus And ReadFrom_375to379()
                boolStatus = boolStatus And ReadFrom_380to384()
                boolStatus = boolStatus And ReadFrom_385to389()
                boolStatus = boolStatus And ReadFrom_390to394()
                boolStatus = boolStatus And ReadFrom_395to399()
                boolStatus = boolStatus And ReadFrom_400to404()
                boolStatus = boolStatus And ReadFrom_405to409()
                boolStatus = boolStatus And ReadFrom_410to414()
                boolStatus = boolStatus And ReadFrom_415()
                boolStatus = boolStatus And ReadFrom_ActiveAlarmReg1To5()
                boolStatus = boolStatus And ReadFrom_ActiveAlarmReg6()
                ' Digital inputs are read last. ReadFrom_DigitalInputs also logs its request
                ' frame, so each full poll leaves one log entry from this step.
                boolStatus = boolStatus And ReadFrom_DigitalInputs()
                '===============================ALL INPUT REGISTER READ END=====================================================================================
                lstGaltatroParameters_ForReports = objCoreGaltatroDevice.lstGaltatroParameters
            End If

            ' Holds the AND of every block read above, or False when the reads were skipped.
            Return boolStatus

        Catch ex As Exception
            ' After logging, the function ends without a Return, so any exception during the poll
            ' yields False.
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' The second pass follows on from the first, so the reads of both passes decide the
    ''' return value.
    ''' </summary>
    Public Function ReadModbusInputRegister1(ByVal iIndex As Integer) As Boolean

        ' False until the first read, so a skipped sequence returns False here too.
        Dim boolStatus As Boolean
        Try
            ' Uses the same reopen rule as ReadModbusInputRegister: a failed connect returns False
            ' before anything is sent.
            If PortCommunication.COMPORT.IsOpen = False Then
                If PortCommunication.COMConnect(PortCommunication.COMPORT.PortName, PortCommunication.COMPORT.BaudRate, PortCommunication.COMPORT.Parity, "") = False Then Return False
            End If

            If WriteCommandInitialized = False Then
                '===============================ALL INPUT REGISTER READ START=====================================================================================
                boolStatus = Read_Identification()
                boolStatus = boolStatus And ReadFrom_110to114()
                boolStatus = boolStatus And ReadFrom_115to119()
                boolStatus = boolStatus And ReadFrom_120to124()
                boolStatus = boolStatus And ReadFrom_125to129()
                boolStatus = boolStatus And Read_AnalogInput_P1P()
                boolStatus = boolStatus And Read_AnalogInput_P2t_P6t()
                boolStatus = boolStatus And Read_AnalogInput_P7t()
                boolStatus = boolStatus And Read_AnalogOutputs1()
                boolStatus = boolStatus And Read_AnalogOutputs2()
                boolStatus = boolStatus And Read_DigitalOutputs()
                boolStatus = boolStatus And ReadFrom_170to174()
                boolStatus = boolStatus And ReadFrom_175to179()
                boolStatus = boolStatus And ReadFrom_200to204()
                boolStatus = boolStatus And ReadFrom_215to219()
                boolStatus = boolStatus And ReadFrom_225to229()
                boolStatus = boolStatus And ReadFrom_250to254()
                boolStatus = boolStatus And ReadFrom_280to284()
                boolStatus = boolStatus And ReadFrom_285to289()
                boolStatus = boolStatus And ReadFrom_290to294()
                boolStatus = boolStatus And ReadFrom_300to304()
                boolStatus = boolStatus And ReadFrom_320to324()
                boolStatus = boolStatus And ReadFrom_370to374()
                boolStatus = boolStatus And ReadFrom_375to379()
                boolStatus = boolStatus And ReadFrom_380to384()
                boolStatus = boolStatus And ReadFrom_385to389()
                boolStatus = boolStatus And ReadFrom_390to394()
                boolStatus = boolStatus And ReadFrom_395to399()
                boolStatus = boolStatus And ReadFrom_400to404()
                boolStatus = boolStatus And ReadFrom_210to214()
                ' ReadFrom_105to109 runs here and again after ReadFrom_100to104, so the second
                ' reply's values are the ones left in objCoreGaltatroDevice.
                boolStatus = boolStatus And ReadFrom_105to109()
                boolStatus = boolStatus And ReadFrom_160to164()
                boolStatus = boolStatus And ReadFrom_165to169()
                boolStatus = boolStatus And ReadFrom_135to139()
                boolStatus = boolStatus And ReadFrom_130to134()
                ' ReadFrom_100to104 is read here and once more after Read_Alarms below; each
                ' result is ANDed in.
                boolStatus = boolStatus And ReadFrom_100to104()
                boolStatus = boolStatus And ReadFrom_105to109()
                boolStatus = boolStatus And ReadFrom_150to154()
                boolStatus = boolStatus And ReadFrom_155to159()
                '===============================ALL INPUT REGISTER READ END=====================================================================================
                boolStatus = boolStatus And Read_Alarms()
                boolStatus = boolStatus And ReadFrom_100to104()
                boolStatus = boolStatus And ReadFrom_405to409()
                boolStatus = boolStatus And ReadFrom_410to414()
                boolStatus = boolStatus And ReadFrom_415()
                ' The 370-404 blocks were already read in the first pass. Reading them again after
                ' the 405-415 blocks means their final stored values come from this later reply.
                boolStatus = boolStatus And ReadFrom_370to374()
                boolStatus = boolStatus And ReadFrom_375to379()
                boolStatus = boolStatus And ReadFrom_380to384()
                boolStatus = boolStatus And ReadFrom_385to389()
                boolStatus = boolStatus And ReadFrom_390to394()
                boolStatus = boolStatus And ReadFrom_395to399()
                boolStatus = boolStatus And ReadFrom_400to404()
                ' Reports take objCoreGaltatroDevice's parameter list only after both read passes
                ' have run.
                lstGaltatroParameters_ForReports = objCoreGaltatroDevice.lstGaltatroParameters
            End If

            ' Because And is used throughout, each of the roughly fifty block reads in both passes
            ' runs on every call, whatever the earlier results.
            Return boolStatus

        Catch ex As Exception
            ' Exceptions are logged and the function falls off its end, returning False.
            LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Alarm-only poll: it opens the port if needed, runs just Read_Alarms and republishes the
    ''' parameter list. Unlike the full polls, it does not check WriteCommandInitialized.
    ''' </summary>
    Public Function ReadModbusInputRegisterAlarm() As Boolean

        Dim boolStatus As Boolean
        Try
            If PortCommunication.COMPORT.IsOpen = False Then
                ' A failed reconnect returns False without touching
                ' lstGaltatroParameters_ForReports.
                If PortCommunication.COMConnect(PortCommunication.COMPORT.PortName, PortCommunication.COMPORT.BaudRate, PortCommunication.COMPORT.Parity, "") = False Then Return False
            End If


            boolStatus = Read_Alarms()

            ' The report list is refreshed even when Read_Alarms failed, so it then carries
            ' whatever objCoreGaltatroDevice already held.
            lstGaltatroParameters_ForReports = objCoreGaltatroDevice.lstGaltatroParameters
            Return boolStatus

        Catch ex As Exception
            ' An exception after logging leaves the function without a Return, so the result is
            ' False.
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Writes each byte's decimal value preceded by one space. For example, {1, 255} gives " 1
    ''' 255", and an empty array gives String.Empty. There is no exception handling here, so
    ''' byteArray must not be Nothing.
    ''' </summary>
    Public Function ConvertByteArrayToString(ByVal byteArray() As Byte) As String


        Dim strRetVal As String = String.Empty
        For Iterator As Integer = 0 To byteArray.Length - 1
            ' Each pass builds a new string. Output length grows by the digit count plus one for
            ' every byte.
            strRetVal = strRetVal & " " & Convert.ToString(byteArray(Iterator))
        Next

        Return strRetVal
    End Function


    ''' <summary>
    ''' This read has no length check: any successful reply goes to
    ''' DeviceToStructure_AnalogInput_P1P, and that converter's result becomes this function's
    ''' result.
    ''' </summary>
    Public Function Read_AnalogInput_P1P() As Boolean
        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            ' A False from SendFrame leaves strErrorMsg filled by the call, but this function only
            ' returns False and does not log it.
            boolStatus = PortCommunication.SendFrame(InData_AnalogInputPressure, OutData, strErrorMsg, -1)

            If boolStatus = True And OutData IsNot Nothing Then
                Return DeviceToStructure_AnalogInput_P1P(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            ' As in every block read below, the catch only logs, so an exception ends the function
            ' with the Boolean default, False.
            LogError(ex)
        End Try
    End Function

    Public Function Read_AnalogInput_P2t_P6t() As Boolean
        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            ' If Unit_Temperature is neither F nor C, no frame is sent, boolStatus stays False and
            ' the function returns False.
            If Unit_Temperature = UnitOfTemperature.F Then

                boolStatus = PortCommunication.SendFrame(InData_AnalogInput_P2t_P6t, OutData, strErrorMsg, -1)
            ElseIf Unit_Temperature = UnitOfTemperature.C Then

                boolStatus = PortCommunication.SendFrame(InData_AnalogInput_P2t_P6t_DegreeC, OutData, strErrorMsg, -1)
            End If


            ' Any reply of 13 bytes or more is accepted, unlike the exact lengths the other block
            ' reads require. The reply is decoded by DeviceToStructure_205to209 whichever unit was
            ' requested.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length >= 13 Then
                Return DeviceToStructure_205to209(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function


    '#Rev9.5 3-Aug-2013
    Public Function Read_AnalogInput_P7t() As Boolean
        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            ' Like Read_AnalogInput_P1P, this read passes any successful reply to its converter
            ' without checking the length.
            boolStatus = PortCommunication.SendFrame(InData_AnalogInput_P7t, OutData, strErrorMsg, -1)
            If boolStatus = True And OutData IsNot Nothing Then
                Return DeviceToStructure_AnalogInput_P7t(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    '#Rev9.5 3-Aug-2013
    Public Function Read_AnalogOutputs1() As Boolean
        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_AnalogOutputs1, OutData, strErrorMsg, -1)
            ' Only a reply of exactly 13 bytes is decoded; a shorter or longer reply returns False
            ' without touching the stored outputs.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 13 Then
                Return DeviceToStructure_AnalogOutputs1(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    Public Function Read_AnalogOutputs2() As Boolean
        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_AnalogOutputs2, OutData, strErrorMsg, -1)
            ' The second analog-output block expects exactly 7 bytes.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 7 Then
                Return DeviceToStructure_AnalogOutputs2(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function


    Public Function Read_DigitalOutputs() As Boolean
        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_DigitalOutputs, OutData, strErrorMsg, -1)
            ' A 7-byte reply is required before DeviceToStructure_DigitalOutputs sees the data;
            ' that converter's result is returned.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 7 Then
                Return DeviceToStructure_DigitalOutputs(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    Public Function ReadFrom_ActiveAlarmReg1To5() As Boolean
        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            ' A 15-byte reply is decoded into the first group of active-alarm registers.
            boolStatus = PortCommunication.SendFrame(ActiveAlarm_Indata1To5, OutData, strErrorMsg, -1)
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                Return DeviceToStructure_ActiveAlarmReg1To5(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    Public Function ReadFrom_ActiveAlarmReg6() As Boolean
        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            ' The ActiveAlarm_Indata6To8 request feeds DeviceToStructure_ActiveAlarmReg6, which
            ' requires a 7-byte reply.
            boolStatus = PortCommunication.SendFrame(ActiveAlarm_Indata6To8, OutData, strErrorMsg, -1)
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 7 Then
                Return DeviceToStructure_ActiveAlarmReg6(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    Public Function ReadFrom_DigitalInputs() As Boolean
        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_DigitalInputs, OutData, strErrorMsg, -1)
            ' The request frame is logged on every call after the send and before the reply is
            ' checked, whatever the send's outcome.
            LogInfo("Inside ReadFrom_DigitalInputs InData in Hex" + WriteByteArray(InData_DigitalInputs))
            ' A 7-byte reply is required; otherwise the stored digital-input state is left
            ' unchanged and False is returned.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 7 Then
                Return DeviceToStructure_DigitalInputData(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function


    '==========================================START : CONTROL PARAMETER===========================================================
    Public Function ReadFrom_100to104() As Boolean
        '#Rev9.5 3-Aug-2013
        Dim OutData(0) As Byte
        ' The control-parameter reads from 100-104 through 135-139 return their converter's
        ' result, so a decode failure counts as a failed read in the polls.
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_100To104, OutData, strErrorMsg, -1)
            ' Exactly 15 bytes are expected, the same length every ReadFrom_ block in this section
            ' checks.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                Return DeviceToStructure_100to104(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    '#Rev9.5 3-Aug-2013
    Public Function ReadFrom_105to109() As Boolean


        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_105To109, OutData, strErrorMsg, -1)
            ' A mismatched reply length returns False and leaves the previously stored 105-109
            ' values in place.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                Return DeviceToStructure_105to109(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function


    '#Rev9.5 3-Aug-2013
    Public Function ReadFrom_110to114() As Boolean


        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_110To114, OutData, strErrorMsg, -1)
            ' The decoded block goes to DeviceToStructure_110to114, and its result becomes the
            ' return value.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                Return DeviceToStructure_110to114(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    '#Rev9.5 3-Aug-2013
    Public Function ReadFrom_115to119() As Boolean


        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_115To119, OutData, strErrorMsg, -1)
            ' Only a 15-byte reply is decoded into the 115-119 values.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                Return DeviceToStructure_115to119(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    '#Rev9.5 3-Aug-2013
    Public Function ReadFrom_120to124() As Boolean

        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_120To124, OutData, strErrorMsg, -1)
            ' A failed send and a wrong reply length both return False here.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                Return DeviceToStructure_120to124(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    '#Rev9.5 6-Aug-2013
    Public Function ReadFrom_125to129() As Boolean

        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_125To129, OutData, strErrorMsg, -1)
            ' DeviceToStructure_125to129 decides the result once a 15-byte reply has arrived.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                Return DeviceToStructure_125to129(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function


    '#Rev9.5 6-Aug-2013
    Public Function ReadFrom_130to134() As Boolean

        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_130To134, OutData, strErrorMsg, -1)
            ' The 130-134 block follows the same send, length-check and decode steps as the blocks
            ' above.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                Return DeviceToStructure_130to134(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    '#Rev9.5 6-Aug-2013
    Public Function ReadFrom_135to139() As Boolean

        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_135To139, OutData, strErrorMsg, -1)
            ' A 15-byte reply is passed to DeviceToStructure_135to139, and its result is returned.
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                Return DeviceToStructure_135to139(OutData)
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    '#Rev9.5 6-Aug-2013
    Public Function ReadFrom_140to144() As Boolean

        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_140To144, OutData, strErrorMsg, -1)
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                ' The converter's result is discarded here, so True comes back whenever a 15-byte
                ' reply arrives. The 145-149, 150-154, 155-159 and 160-164 reads follow the same
                ' rule.
                DeviceToStructure_140to144(OutData)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    '#Rev9.5 6-Aug-2013
    Public Function ReadFrom_145to149() As Boolean

        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_145To149, OutData, strErrorMsg, -1)
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                ' As with 140-144, only the send status and the reply length decide the result.
                DeviceToStructure_145to149(OutData)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    '#Rev9.5 6-Aug-2013
    Public Function ReadFrom_150to154() As Boolean

        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_150To154, OutData, strErrorMsg, -1)
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                ' Only a failed send, a wrong reply length or an exception can make this read
                ' count as a failure in the polls.
                DeviceToStructure_150to154(OutData)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    Public Function ReadFrom_155to159() As Boolean

        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_155To159, OutData, strErrorMsg, -1)
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                ' True is returned after the decode, whatever DeviceToStructure_155to159 reports.
                DeviceToStructure_155to159(OutData)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function


    Public Function ReadFrom_160to164() As Boolean

        Dim OutData(0) As Byte
        Dim strErrorMsg As String = ""
        Dim boolStatus As Boolean
        Try

            boolStatus = PortCommunication.SendFrame(InData_160To164, OutData, strErrorMsg, -1)
            If boolStatus = True And OutData IsNot Nothing And OutData.Length = 15 Then
                ' ReadModbusInputRegister calls this block twice per poll, and each call sends its
                ' own request and decodes its own 15-byte reply.
                DeviceToStructure_160to164(OutData)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    '==========================================END : CONTROL PARAMETER===========================================================

End Class
