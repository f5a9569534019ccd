' Shared state and helpers for the condensing unit screens. It holds the single clsMCUComm
' instance, a device list, the selected device and tab, unit and Modbus mode flags, and byte
' buffers for frames. Byte helpers rebuild integers from bytes ordered high to low, Bin renders a
' number as binary digits, and two helpers convert temperatures between scales. Make_Tx_frame and
' Make_Rx_Frame write sent and received bytes as spaced two-digit hex with a time stamp and append
' them to the Tx_Frame text. Tx_Frame has to be assigned a StringBuilder first; otherwise the
' append fails inside its own empty Try and nothing is recorded.
Imports ECTSerialPortComm

Public Module mdlMCUCommon
    Public objMCUComm As clsMCUComm = New clsMCUComm()
    ''' <summary>
    ''' This is the list that ReturnDeviceLogID searches; items added to objMCUComm.lstCoreMCUDevice
    ''' do not appear here.
    ''' </summary>
    Public lstCoreMCUDevice As List(Of clsCoreMCU_Device) = New List(Of clsCoreMCU_Device)()
    Public ReadOnly Property PortCommunication1 As SerialPortCommunication
        Get
            Return objMCUComm.obj_Communication1
        End Get
    End Property
    ''' <summary>
    ''' One log collects both requests and responses. It is declared but never created in this
    ''' module, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Public Tx_Frame As System.Text.StringBuilder
    Public Tx_Frame_I As Byte()
    Public Tx_Frame_II As Byte()
    Public Tx_Frame_III As Byte()
    Public Tx_Frame_IV As Byte()
    Public Tx_Frame_V As Byte()
    Public Tx_Frame_VI As Byte()
    Public Tx_Frame_VII As Byte()

    'Rx Frames
    Public Rx_Frame_I As Byte()
    Public Rx_Frame_II As Byte()
    Public Rx_Frame_III As Byte()
    Public Rx_Frame_IV As Byte()
    Public Rx_Frame_V As Byte()
    Public Rx_Frame_VI As Byte()
    Public Rx_Frame_VII As Byte()

    Private _intSelectedDeviceNo As Integer
    Public Property SelectedDeviceNo As Integer
        Get
            Return _intSelectedDeviceNo
        End Get
        Set(value As Integer)
            _intSelectedDeviceNo = value
        End Set
    End Property
    ''' <summary>
    ''' The upper bound is 32, which gives 33 flags indexed 0 to 32.
    ''' </summary>
    Public _blnReadModBus_MCU(32) As Boolean
    Public blnDataLoggingEnabled As Boolean
    Public blnDataLoggingFileOpened As Boolean
    Public Enum Units
        English
        Metric
    End Enum
    Public SelectedUnits As Units

    Private m_Location As String = ""
    Public Property Location() As String
        Get
            Return m_Location
        End Get
        Set(ByVal Value As String)
            m_Location = Value
        End Set
    End Property
    Private m_ECTModbus As Boolean
    Public Property ECTModbus() As Boolean
        Get
            Return m_ECTModbus
        End Get
        Set(ByVal Value As Boolean)
            m_ECTModbus = Value
        End Set
    End Property
    Private m_StandardModbus As Boolean
    Public Property StandardModbus() As Boolean
        Get
            Return m_StandardModbus
        End Get
        Set(ByVal Value As Boolean)
            m_StandardModbus = Value
        End Set
    End Property
    Private m_intSelectedTabIndex As Integer = 0
    Public Property SelectedTabIndex As Integer
        Get
            Return m_intSelectedTabIndex
        End Get
        Set(value As Integer)
            m_intSelectedTabIndex = value
        End Set
    End Property
    Public ReadOnly Property MCUTitle() As String
        Get
            Return "Modulating Condensing Unit"
        End Get
    End Property
    ''' <summary>
    ''' Joins a big-endian pair into a signed 16-bit value, for example HB 0x12 and LB 0x34 give
    ''' 0x1234, which is 4660. The Catch leaves the function's default of 0.
    ''' </summary>
    Public Function Convert2BytesToShort(ByVal HB As Byte, ByVal LB As Byte) As Short

        Try
            Dim intReturn As Int16 = 0
            Dim high As Int16 = System.Convert.ToInt16(HB)
            Dim low As Byte = LB

            ' The shift runs in Int16, so an HB of 0x80 or above lands in the sign bit: HB 0xFF
            ' and LB 0xFE give -256 + 254 = -2, the two's-complement reading.
            intReturn = CType((high << 8) + low, Int16)
            Return intReturn
        Catch exp As Exception

        End Try
    End Function
    ''' <summary>
    ''' Joins three big-endian bytes into an unsigned 24-bit value in the range 0 to 16777215. For
    ''' example 0x01, 0x02, 0x03 give 65536 + 512 + 3 = 66051.
    ''' </summary>
    Public Function Convert3BytesToInt(ByVal HB As Byte, ByVal MB As Byte, ByVal LB As Byte) As ULong

        Try
            Dim intReturn As ULong = 0
            Dim int1 As ULong
            Dim int2 As ULong
            Dim int3 As ULong
            int1 = System.Convert.ToInt64(HB)
            int2 = System.Convert.ToInt64(MB)
            int3 = System.Convert.ToInt64(LB)
            intReturn = (int1 << 16) + (int2 << 8) + int3
            Return intReturn
        Catch exp As Exception

        End Try
    End Function

    ''' <summary>
    ''' Builds binary digits by repeated Mod 2 and integer division, which yields the least
    ''' significant digit first; the two 1-based arrays then reverse that order (index 0 is unused).
    ''' Tracing 6: the digits come out as "011", are reversed to "110", and are padded to
    ''' "00000110". Zero gives "0", then "00000000".
    ''' </summary>
    Public Function Bin(ByVal Num As Single) As String
        Dim strBin As String = "", I As Integer, Re() As String, Rev() As String
        Do
            strBin = strBin & (Num Mod 2)
            Num = Num \ 2
            I = I + 1
        Loop Until Num < 1
        ReDim Re(I)
        ReDim Rev(I)
        strBin = Trim(strBin)
        For X As Integer = 1 To I
            Re(X) = Mid(strBin, X, 1)
        Next X
        strBin = ""
        For X As Integer = 1 To I
            Rev(X) = Re(I + 1 - X)
        Next X
        For X As Integer = 1 To I
            strBin = strBin & Rev(X)
        Next X

        ' Pads to 8 digits only, so a result of 9 or more digits is returned as built: 300 gives
        ' "100101100". The outer check adds nothing to the inner loop's condition.
        If Len(strBin) < 16 Then
            Do While Len(strBin) < 8
                strBin = "0" & strBin
            Loop
        End If

        Return strBin
    End Function
    ''' <summary>
    ''' Returns the list index whose DeviceID equals bytDeviceNo. With no match it returns -1.
    ''' </summary>
    Public Function ReturnDeviceLogID(ByVal bytDeviceNo As Integer) As Integer
        Dim cnt As Integer = 0
        For cnt = 0 To lstCoreMCUDevice.Count - 1
            ' The first match wins when IDs repeat. An exception from CInt is not caught here and
            ' goes to the caller.
            If bytDeviceNo = CInt(lstCoreMCUDevice(cnt).MCU_Status.DeviceID) Then
                Return cnt
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' This Function will check whether user entered numeric value or not
    ''' </summary>
    ''' <param name="pstrChar">Contains the passed character</param>
    ''' <param name="oTextBox">Textbox name containing the user entered value</param>
    ''' <returns>True/False</returns>
    ''' <remarks></remarks>
    Public Function NumericOnly(ByVal pstrChar As Char, ByVal oTextBox As DevExpress.XtraEditors.TextEdit) As Boolean
        ' A return of True marks the key as not allowed. A "." is refused only when the box
        ' already holds one: InStr gives its position, and any nonzero position counts as True.
        If Convert.ToString(pstrChar) = "." And InStr(oTextBox.Text, ".") Then
            Return True
        Else
            If Convert.ToString(pstrChar) <> "." And pstrChar <> Microsoft.VisualBasic.vbBack Then
                ' A single digit passes IsNumeric and returns False (allowed), while a letter such
                ' as "a" returns True. Backspace, and a first ".", fall through to the False
                ' branch.
                Return IIf(IsNumeric(pstrChar), False, True)
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Convert temperature value from Fahrenheit to Celsius 
    ''' </summary>
    ''' <param name="dblFarenTemp">Temp. in Fahrenheit</param>
    ''' <returns>Temp. in Celsius</returns>
    ''' <remarks></remarks>
    Public Function ConvertToCelsius(ByVal dblFarenTemp As Double) As Double
        Try
            ' Rounds to one decimal: 100°F gives 37.8. Returns 0 on error.
            ConvertToCelsius = Math.Round((5 / 9) * (dblFarenTemp - 32), 1)
        Catch exp As Exception
            ErrorHandler.clsErrorHandler.LogError(exp)
        End Try
    End Function
    ''' <summary>
    ''' Converts temp. from Celsius to Fahrenheit
    ''' </summary>
    ''' <param name="dblTempInCelsi">Temperature in Celsius</param>
    ''' <returns>Temperature in Fahrenheit</returns>
    ''' <remarks></remarks>
    Public Function ConvertToFarenheit(ByVal dblTempInCelsi As Double) As Double
        Try
            ' Rounds to one decimal and then CInt makes the result a whole number: 37.8°C gives
            ' 100.04, which becomes 100, and 21°C gives 69.8, which becomes 70. On error the
            ' function returns its default of 0.
            ConvertToFarenheit = CInt(Math.Round(((9 / 5) * dblTempInCelsi) + 32, 1))
        Catch exp As Exception
            ErrorHandler.clsErrorHandler.LogError(exp)
        End Try
    End Function

    ''' <summary>
    ''' Writes nothing when Tx is Nothing.
    ''' </summary>
    Public Sub Make_Tx_frame(ByVal Tx As Byte())
        If Tx Is Nothing Then
            Exit Sub
        End If
        Dim hexa As String
        Dim Tx_String As String = ""
        Try
            For i As Integer = 0 To Tx.Length - 1
                ' Hex returns uppercase digits without a leading zero, so single-digit bytes are
                ' padded: 0x0A becomes "0A".
                If Len(Hex(Tx(i))) <= 1 Then
                    hexa = "0" & Hex(Tx(i))
                Else
                    hexa = Hex(Tx(i))
                End If
                ' Separators go only between bytes, so the bytes 1, 3, 255 give "01 03 FF" with no
                ' leading space.
                If Tx_String <> "" Then
                    Tx_String = Tx_String & " "
                End If
                Tx_String = Tx_String & hexa
            Next

            Dim objDateTime As DateTime = DateTime.Now
            ' The resulting line reads, for example, "Request Send (<long time>) -> 01 03 FF".
            Dim FullFrame As String = "Request Send (" & FormatDateTime(objDateTime, DateFormat.LongTime) & ") -> " & Tx_String

            ' This inner Try keeps a missing Tx_Frame from reaching LogError; the line is simply
            ' dropped.
            Try
                Tx_Frame.Append(FullFrame).AppendLine()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A Nothing frame means no reply arrived. In that case a caller-supplied ErrorMessage is
    ''' logged if it is not empty, otherwise a fixed "No Response received..." line.
    ''' </summary>
    Public Sub Make_Rx_Frame(ByVal ReceivedFrame As Byte(), Optional ByVal ErrorMessage As String = "")
        Dim hexa As String
        Dim strTemp As String = ""
        Dim FullFrame As String
        Try
            If Not ReceivedFrame Is Nothing Then
                FullFrame = "Response received"
                ' Each byte is prefixed by a space, so the hex text follows "<- " with one extra
                ' space.
                For i As Integer = 0 To ReceivedFrame.Length - 1
                    If Len(Hex(ReceivedFrame(i))) <= 1 Then
                        If (Hex(ReceivedFrame(i)) & "") = "" Then
                            ReceivedFrame(i) = "00"
                        End If
                        hexa = "0" & Hex(ReceivedFrame(i))
                    Else
                        hexa = Hex(ReceivedFrame(i))
                    End If
                    strTemp = strTemp & " " & hexa
                Next

                ' Same time stamp format as requests, with "<-" marking the direction as incoming.
                FullFrame = FullFrame & " (" & FormatDateTime(Now, DateFormat.LongTime) & ") <- " & strTemp

                Try
                    Tx_Frame.Append(FullFrame).AppendLine()
                Catch ex As Exception

                End Try
            Else
                If ErrorMessage <> "" Then
                    FullFrame = ErrorMessage
                Else
                    FullFrame = "No Response received..."
                End If

                ' As with requests, an unassigned Tx_Frame makes this append fail quietly and
                ' nothing is logged.
                Try
                    Tx_Frame.Append(FullFrame).AppendLine()
                Catch ex As Exception
                End Try
            End If
        Catch exp As Exception
            ErrorHandler.clsErrorHandler.LogError(exp)
        End Try

    End Sub
End Module
