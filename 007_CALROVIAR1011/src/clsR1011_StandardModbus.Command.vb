' Builds a fixed Modbus write-multiple-registers frame that carries a command byte and a
' modulation percent, sends it through the shared serial object's SendFrame, and checks the reply;
' it also decodes big-endian byte groups and binary strings. The public write and the private
' control message fill the same 19-byte layout. Both accept the reply only when it is 8 bytes long
' and its first six bytes echo the request's first six. Both store the request and reply arrays in
' the class's InData and OutData fields before and after the send, so after a completed exchange
' those fields hold the latest frame pair.
Imports System.IO.Ports
Imports ECTSerialPortComm
Imports ErrorHandler
Imports FarPoint.Excel

Partial Public Class clsR1011_StandardModbus
    ''' <summary>
    ''' Returns True only when the port is open, no exception occurs, and the reply passes the echo
    ''' check. TransmittedData and ReceivedData are assigned only after SendFrame returns.
    ''' </summary>
    Public Function WriteCommand_StandardModbus(bytCommand As Byte, bytModulationPercent As Byte, ByRef TransmittedData As Byte(), ByRef ReceivedData As Byte()) As Boolean

        Dim InData() As Byte
        Dim OutData() As Byte

        Try
            ' A closed port returns False before any array is built, so the ByRef arrays and
            ' Me.InData/Me.OutData keep their previous values.
            If objR1011Comm.obj_Communication1.COMPORT.IsOpen = False Then

                Return False
            End If

            ReDim InData(18)
            Me.InData = InData
            ReDim OutData(5)
            Me.OutData = OutData

            InData(0) = Me.DeviceAddress
            ' Header layout: function 0x10 (write multiple registers), start register 0x00D0,
            ' register count 0x0005, then byte count 0x0A, which is 5 registers × 2 bytes.
            ' Changing the register count means changing all three together with the number of
            ' data bytes.
            InData(1) = &H10
            InData(2) = &H0
            InData(3) = &HD0
            InData(4) = &H0
            InData(5) = &H5
            InData(6) = &HA

            InData(7) = 0 'HB

            InData(8) = bytCommand 'LBsystem ON:

            InData(9) = &H0
            InData(10) = &H0
            InData(11) = &H0
            InData(12) = &H0
            InData(13) = &H0
            InData(14) = &H0
            InData(15) = &H0

            ' This is the low byte of the fifth register; index 15 is its high byte, and registers
            ' two to four are all zero.
            InData(16) = bytModulationPercent

            ' The two bytes after the 10 data bytes are left zero, making the array 7 header + 10
            ' data + 2 = 19 bytes.
            InData(17) = &H0
            InData(18) = &H0

            objR1011Comm.obj_Communication1.SendFrame(InData, OutData, "", Me.NoofRegisters)
            Me.OutData = OutData
            Me.InData = InData

            TransmittedData = Me.InData
            ReceivedData = Me.OutData
            ' Me.OutData is the value reread after SendFrame; the 6-byte array created above can
            ' never pass this length test. An 8-byte reply whose first six bytes differ from the
            ' request drops out of the inner If, and the function returns its default False.
            If Me.OutData.Length = &H8 Then
                If (Me.OutData(0) = Me.InData(0)) And (Me.OutData(1) = Me.InData(1)) And (Me.OutData(2) = Me.InData(2)) And (Me.OutData(3) = Me.InData(3)) And (Me.OutData(4) = Me.InData(4)) And (Me.OutData(5) = Me.InData(5)) Then

                    Return True

                End If
            Else

                Return False
            End If
        Catch ex As Exception

            clsErrorHandler.LogError(ex)
            Return False
        End Try


    End Function
    '  Back up for  - controlloop flowchart
    Private Function R1011_ControlMessage_StandardModbus(DeviceAddress As Byte, ByVal iIndex As Byte) As Boolean

        Dim InData() As Byte
        Dim OutData() As Byte

        Dim bytControlOption As Byte
        Dim bytModulationPercent As Byte

        Try
            If objR1011Comm.obj_Communication1.COMPORT.IsOpen = False Then
                Return False
            End If

            ReDim InData(18)
            Me.InData = InData
            ReDim OutData(5)
            Me.OutData = OutData

            If PerformedCommandWrite = True Then
                ' Before a command write has been performed, the initial run status is sent;
                ' afterward, the current one is sent. Either way True becomes 1 and False becomes
                ' 0 in the low byte of the first register, and the modulation percent is taken the
                ' same way in both branches.
                bytControlOption = CByte(IIf(CompressorRunStatus = True, 1, 0))
                bytModulationPercent = ModulationPercent
            Else
                bytControlOption = CByte(IIf(CompressorRunStatus_Initial = True, 1, 0))
                bytModulationPercent = ModulationPercent
            End If


            ' This uses the DeviceAddress parameter, which hides the class member of the same name
            ' that WriteCommand_StandardModbus uses.
            InData(0) = DeviceAddress
            InData(1) = &H10
            InData(2) = &H0
            InData(3) = &HD0
            InData(4) = &H0
            InData(5) = &H5
            InData(6) = &HA

            InData(7) = 0 'HB

            InData(8) = bytControlOption 'LBsystem ON:

            InData(9) = &H0
            InData(10) = &H0
            InData(11) = &H0
            InData(12) = &H0
            InData(13) = &H0
            InData(14) = &H0
            InData(15) = &H0

            InData(16) = bytModulationPercent

            InData(17) = &H0
            InData(18) = &H0

            objR1011Comm.obj_Communication1.SendFrame(InData, OutData, "", Me.NoofRegisters)
            Me.OutData = OutData
            Me.InData = InData

            ' The frame pair is kept in m_Tx_ControlMessage and m_Rx_ControlMessage rather than
            ' handed back to the caller.
            m_Tx_ControlMessage = Me.InData
            m_Rx_ControlMessage = Me.OutData
            If Me.OutData.Length = &H8 Then
                If (Me.OutData(0) = Me.InData(0)) And (Me.OutData(1) = Me.InData(1)) And (Me.OutData(2) = Me.InData(2)) And (Me.OutData(3) = Me.InData(3)) And (Me.OutData(4) = Me.InData(4)) And (Me.OutData(5) = Me.InData(5)) Then

                    Return True

                End If
            Else

                Return False
            End If
        Catch ex As Exception

            clsErrorHandler.LogError(ex)
            Return False
        End Try

    End Function

    Private Function Convert2BytesToInt(HB As Byte, LB As Byte) As Integer

        Dim Result As Integer

        Dim intTemp_HB As Integer = HB
        Dim intTemp_LB As Integer = LB

        ' Both bytes are widened to Integer before the shift, so the high byte cannot overflow.
        ' For example, HB 0x12 and LB 0x34 give 0x1200 + 0x34 = 4660.
        Result = (intTemp_HB << 8) + (intTemp_LB)
        Return Result
    End Function

    Private Function Convert4BytesToInt(Byte1 As Byte, Byte2 As Byte, Byte3 As Byte, Byte4 As Byte) As Long
        Dim Result As Long

        Dim longTempByte1 As Long = Byte1
        Dim longTempByte2 As Long = Byte2
        Dim longTempByte3 As Long = Byte3
        Dim longTempByte4 As Long = Byte4

        ' The bytes are read big-endian, with Byte1 the most significant. Using Long keeps a top
        ' byte of 0x80 or above positive, so FF 00 00 00 gives 4278190080.
        Result = (longTempByte1 << 24) + (longTempByte2 << 16) + (longTempByte3 << 8) + (longTempByte4)
        Return Result

    End Function
    Private Function Bin2Dec(ByVal Num As String) As Long
        Dim ti As Integer
        Dim Temp As String

        ' Characters are read left to right while ti counts the bit weight down. For "101": ti 2
        ' reads '1' (+4), ti 1 reads '0', ti 0 reads '1' (+1), giving 5. Any character other than
        ' "1" counts as 0, and an empty string skips the loop and returns 0.
        For ti = Len(Num) - 1 To 0 Step -1
            Temp = Mid(Num, Len(Num) - ti, 1)
            Bin2Dec = IIf(Temp = "1", Bin2Dec + 2 ^ ti, Bin2Dec)
        Next
    End Function
End Class
