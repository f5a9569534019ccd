''' <summary>
''' Holds state and helpers shared across the application: frame buffers, unit and device selection,
''' Modbus mode flags, polling settings and one clsP47Comm instance, whose serial port object
''' PortCommunication1 exposes. The byte helpers build big-endian integers from received bytes and
''' format numbers as binary text. Make_Tx_frame and Make_Rx_Frame write time-stamped hex dumps of
''' sent and received frames into the one Tx_Frame builder, so a request and its response appear in
''' order in a single log. ReturnDeviceLogID maps a device ID to its position in the module's own
''' device list.
''' </summary>
Public Module mdlP47Common
    Dim m_Location As String = ""
    ''' <summary>
    ''' Shared text log for both sent and received frames; it is never created here, so until it is
    ''' assigned every append fails and the frame helpers silently drop that line.
    ''' </summary>
    Public Tx_Frame As System.Text.StringBuilder
    Public Tx_Frame_I() As Byte
    Public Tx_Frame_II() As Byte
    Public Tx_Frame_III() As Byte
    Public Tx_Frame_IV() As Byte
    Public Tx_Frame_V() As Byte
    Public Tx_Frame_VI() As Byte
    Public Tx_Frame_VII() As Byte

    Public Rx_Frame_I() As Byte
    Public Rx_Frame_II() As Byte
    Public Rx_Frame_III() As Byte
    Public Rx_Frame_IV() As Byte
    Public Rx_Frame_V() As Byte
    Public Rx_Frame_VI() As Byte
    Public Rx_Frame_VII() As Byte


    Public Enum Units As Integer
        English
        Metric
    End Enum

    ''' <summary>
    ''' Defaults to English, the enum's zero value, until set.
    ''' </summary>
    Public SelectedUnits As Units

    Public objP47Comm As New clsP47Comm
    ''' <summary>
    ''' This list is separate from objP47Comm.lstCoreP47Device, and ReturnDeviceLogID searches only
    ''' this one.
    ''' </summary>
    Public lstCoreP47Device As New List(Of clsCoreP47_Device)

    Public ReadOnly Property PortCommunication1() As ECTSerialPortComm.SerialPortCommunication
        Get
            Return objP47Comm.obj_Communication1
        End Get
    End Property

    Private _intSelectedDeviceNo As Integer

    Public Property SelectedDeviceNo() As Integer
        Get
            Return _intSelectedDeviceNo
        End Get
        Set(ByVal value As Integer)
            _intSelectedDeviceNo = value
        End Set
    End Property

    Public Property Location() As String
        Get
            Return m_Location
        End Get
        Set(ByVal value As String)
            m_Location = value
        End Set
    End Property

    ''' <summary>
    ''' Joins two bytes big-endian into a signed 16-bit value: 0x12, 0x34 gives 0x1234 = 4660, while
    ''' 0xFF, 0xFF gives -1 because the shifted high byte lands in the sign bit. The empty Catch
    ''' makes the function return 0.
    ''' </summary>
    Public Function Convert2BytesToShort(ByVal HB As Byte, ByVal LB As Byte) As Short
        Try
            Dim shoHB As Short
            Dim HByte As Byte
            Dim RetValue As Short = 0
            shoHB = Convert.ToInt16(HB)
            HByte = LB
            RetValue = (shoHB << 8) + HByte
            Return RetValue
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Joins three bytes big-endian, e.g. 0x01, 0x02, 0x03 gives 65536 + 512 + 3 = 66051, so the
    ''' result never exceeds 16777215. As above, the empty Catch returns 0.
    ''' </summary>
    Public Function Convert3BytesToInt(ByVal HB As Byte, ByVal MB As Byte, ByVal LB As Byte) As UInt64
        Try
            Dim dblHB As UInt64
            Dim dblMB As UInt64
            Dim dblLB As UInt64
            Dim RetValue As UInt64 = 0
            dblHB = Convert.ToInt64(HB)
            dblMB = Convert.ToInt64(MB)
            dblLB = Convert.ToInt64(LB)
            RetValue = (dblHB << 16) + (dblMB << 8) + dblLB
            Return RetValue
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Builds the binary digits of Num by repeated Mod 2 and integer division, collecting them
    ''' least significant first and then reversing them: 6 yields "011", which is reversed to "110"
    ''' and padded to "00000110". Zero still runs the loop once and gives "00000000".
    ''' </summary>
    Public Function Bin(ByVal Num As Single) As String
        Dim sTemp As String = ""
        Dim sTempx() As String ' holds the array which holds binary number in reverse order
        Dim sTempy() As String ' holds binary number in correct format
        Dim I As Integer

        Dim li_len As Integer


        Do
            sTemp = sTemp & CStr(Num Mod 2)
            Num = Num \ 2
            li_len = li_len + 1
        Loop While Num >= 1

        ' Index 0 of both arrays stays unused because the loops run from 1 to li_len.
        ReDim sTempx(li_len)
        ReDim sTempy(li_len)
        sTemp = Trim(sTemp)

        ' to produce a reverse binary number

        For I = 1 To li_len
            sTempx(I) = Mid(sTemp, I, 1)

        Next I
        sTemp = ""

        'reversing a reversed binary number to produce the correct binary number

        For I = 1 To li_len

            sTempy(I) = sTempx(li_len + 1 - I)
        Next I
        For I = 1 To li_len
            sTemp = sTemp & sTempy(I)
        Next I
        ' if the binary number has less then 16 digits then to add zeros 
        'to make it 2 bytes long for masking by mask register
        If Len(sTemp) < 16 Then
            Do While Len(sTemp) < 8
                sTemp = "0" & sTemp
            Loop
        End If
        Bin = sTemp

    End Function

    ''' <summary>
    ''' Returns the index of the first device whose P47_Status.DeviceID equals bytDeviceNo, or -1
    ''' when none matches or the list is empty.
    ''' </summary>
    Public Function ReturnDeviceLogID(ByVal bytDeviceNo As Integer) As Integer
        For intRow As Integer = 0 To lstCoreP47Device.Count - 1
            If bytDeviceNo = CInt(lstCoreP47Device(intRow).P47_Status.DeviceID) Then
                Return intRow
            End If
        Next
        Return -1
    End Function

    Public Function NumericOnly(ByVal pstrChar As Char, ByVal oTextBox As DevExpress.XtraEditors.TextEdit) As Boolean
        ' Function is used to allow only numeric data input in the text box with 'Only one decimal point'.
        'Return True if keystroke is not valid.
        If (Convert.ToString(pstrChar) = "." And InStr(oTextBox.Text, ".")) Then
            Return True
        ElseIf (Convert.ToString(pstrChar) <> "." And pstrChar <> vbBack) Then
            Return IIf(IsNumeric(pstrChar), False, True)
        Else
            Return False
        End If
    End Function

    Public Function ConvertToCelsius(ByVal dblFarenTemp As Double) As Double
        Try
            ' Rounds to one decimal, e.g. 100°F becomes 37.8. Returns 0 after logging an exception.
            Dim dblTempInCelsi As Double = Math.Round((5 / 9) * (dblFarenTemp - 32), 1)
            Return dblTempInCelsi
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    Public Function ConvertToFarenheit(ByVal dblTempInCelsi As Double) As Double
        Try
            ' CInt discards the one-decimal rounding, so the result is a whole number: 37.8°C
            ' gives 100.04, then 100.0, then 100. As in ConvertToCelsius, an exception is logged
            ' and 0 returned.
            Dim dblFarenTemp As Double = CInt(Math.Round((9 / 5) * dblTempInCelsi + 32, 1))
            Return dblFarenTemp
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Formats each byte as two uppercase hex digits joined by single spaces, so {1, 3, 255}
    ''' becomes "01 03 FF", then appends it after a "Request Send" time stamp. A Nothing array logs
    ''' nothing at all.
    ''' </summary>
    Public Sub Make_Tx_frame(ByVal Tx() As Byte)
        If Tx Is Nothing Then
            Exit Sub
        End If

        Dim Retval As String = ""
        Dim tmpStr As String
        Try
            For p As Integer = 0 To Tx.Length - 1
                If Len(Hex(Tx(p))) <= 1 Then
                    tmpStr = "0" & Hex(Tx(p))
                Else
                    tmpStr = Hex(Tx(p))
                End If

                If Retval <> "" Then
                    Retval = Retval & " "
                End If
                Retval = Retval & tmpStr
            Next

            Dim SendTime As DateTime = DateTime.Now
            Dim Temp As String
            Temp = "Request Send (" & FormatDateTime(SendTime, DateFormat.LongTime) & ") -> " & Retval

            ' A failed append is dropped here without logging, so the outer handler never reports
            ' it.
            Try
                Tx_Frame.Append(Temp).AppendLine()
            Catch ex As Exception
            End Try
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Logs a received frame in the same hex form, except that every byte, including the first, is
    ''' preceded by a space, giving " 01 03 FF". A Nothing frame instead logs ErrorMessage, or a
    ''' fixed no-response line when ErrorMessage is empty.
    ''' </summary>
    Public Sub Make_Rx_Frame(ByVal ReceivedFrame() As Byte, Optional ByVal ErrorMessage As String = "")
        Dim tempStr As String = ""
        Dim Retval As String = ""
        Dim i As Integer
        Try
            If ReceivedFrame IsNot Nothing Then
                tempStr = "Response received"
                For i = 0 To ReceivedFrame.Length - 1
                    If Len(Hex(ReceivedFrame(i))) <= 1 Then
                        If Hex(ReceivedFrame(i)) & "" = "" Then
                            ReceivedFrame(i) = "00"
                        End If
                        tempStr = "0" & Hex(ReceivedFrame(i))
                    Else
                        tempStr = Hex(ReceivedFrame(i))
                    End If
                    Retval = Retval & " " & tempStr
                Next


                tempStr = "Response received" & " (" & FormatDateTime(Now, DateFormat.LongTime) & ") <- " & Retval
                Try
                    Tx_Frame.Append(tempStr).AppendLine()
                Catch ex As Exception
                    '----------------------------------------------------------------------------------
                    ' Allow this info to be lost at times.  Occassionally get "Thread must be" error
                    '----------------------------------------------------------------------------------
                End Try
            Else
                If ErrorMessage <> "" Then
                    tempStr = ErrorMessage
                Else
                    tempStr = "No Response received..."
                End If
                Try
                    Tx_Frame.Append(tempStr).AppendLine()
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Public Property ECTModbus() As Boolean
        Get
            Return m_ECTModbus
        End Get
        Set(ByVal value As Boolean)
            m_ECTModbus = value
        End Set
    End Property

    Public Property StandardModbus() As Boolean
        Get
            Return m_StandardModbus
        End Get
        Set(ByVal value As Boolean)
            m_StandardModbus = value
        End Set
    End Property

    ''' <summary>
    ''' Both flags start False, and nothing here prevents them from being set together.
    ''' </summary>
    Dim m_StandardModbus As Boolean
    Dim m_ECTModbus As Boolean


    ''' <summary>
    ''' Holds 33 flags, indexed 0 through 32.
    ''' </summary>
    Public _blnReadModBus_P47(0 To 32) As Boolean

    Dim m_intSelectedTabIndex As Integer = 0
    Public Property SelectedTabIndex() As Integer
        Get
            Return m_intSelectedTabIndex
        End Get
        Set(ByVal value As Integer)
            m_intSelectedTabIndex = value
        End Set
    End Property

    Public blnDataLoggingEnabled As Boolean
    Public blnDataLoggingFileOpened As Boolean


    Public ReadOnly Property P47Title() As String
        Get
            Return "Valrerix Scroll® with FenvoLio™ Communications"
        End Get
    End Property

    ''' <summary>
    ''' Navigation group titles for the US and EU layouts (ConfigureUI_US / ConfigureUI_EUR).
    ''' </summary>
    Public ReadOnly Property P47USTitle() As String
        Get
            ' Reuses P47Title, so the US title always matches it.
            Return P47Title
        End Get
    End Property

    Public ReadOnly Property P47EURTitle() As String
        Get
            Return "Example Compressor® with DiagLink™ Communications"
        End Get
    End Property

    ''' <summary>
    ''' Address of the module being written to (0 when none), so that polling skips it meanwhile.
    ''' </summary>
    Dim _intWritableModule As Integer
    Property WritableModule() As Integer
        Get
            Return _intWritableModule
        End Get
        Set(ByVal value As Integer)
            _intWritableModule = value
        End Set
    End Property

    ''' <summary>
    ''' Polling interval in milliseconds and the index chosen for it in the time interval form.
    ''' </summary>
    Private _intPollingTimeInterval As Integer = 10000
    ''' <summary>
    ''' Starts at -1, which is outside any valid list index, until an interval is chosen.
    ''' </summary>
    Public intPollingIntervalIndex As Integer = -1
    Property PollingTimeInterval() As Integer
        Get
            Return _intPollingTimeInterval
        End Get
        Set(ByVal value As Integer)
            _intPollingTimeInterval = value
        End Set
    End Property

End Module
