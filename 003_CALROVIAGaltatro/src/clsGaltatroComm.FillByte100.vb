Imports System.IO.Ports
Imports System.Math
Imports System.StringComparer
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class clsGaltatroComm
#Region "Fill Byte100"

    ''' <summary>
    ''' Maps the high and low status bytes onto named device parameters, one bit each, setting
    ''' RawValue to the bit and ParameterValue to its display text. BitArray index 0 is the least
    ''' significant bit, so HighByte &amp;H05 (binary 00000101) sets bits 0 and 2, which makes Cond
    ''' and DI5 read YES.
    ''' </summary>
    Private Sub FillByte_100(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Any exception is logged and not rethrown. Parameters assigned before the failure keep
        ' their new values and the later ones keep their old values, so one call can leave fresh
        ' and stale values side by side.
        Try
            'High Byte
            Dim bits1 As New BitArray(New Byte() {HighByte})

            ' Each block runs only when exactly one parameter has this ID, because Single throws
            ' on zero or several matches. A missing or duplicated ID is skipped without notice,
            ' and the remaining bits are still applied.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "Cond").Count = 1 Then
                ' The Where query is deferred, so the Count check and each Single call below each
                ' scan lstGaltatroParameters again from the start. A hit therefore costs three
                ' full passes over the list. RawValue receives the Boolean bit itself, not a
                ' number.
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "Cond").Single.RawValue = bits1(0)
                ' bits1(0) is True when the low-order bit of HighByte is 1. For example, HighByte
                ' &H01 makes Cond read YES and leaves every other high-byte parameter NO.
                If bits1(0) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "Cond").Single.ParameterValue = "YES"
                Else
                    ' A clear bit still overwrites the text with NO, so a stale YES from an
                    ' earlier read never survives a call that finds the parameter.
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "Cond").Single.ParameterValue = "NO"
                End If
            End If

            ' DI6 follows bit 1, worth 2. HighByte &H02 sets DI6 only, and &H03 sets both Cond and
            ' DI6.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI6").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI6").Single.RawValue = bits1(1)
                If bits1(1) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI6").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI6").Single.ParameterValue = "NO"
                End If
            End If
            ' DI5 follows bit 2, worth 4. HighByte &H04 sets DI5 alone.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI5").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI5").Single.RawValue = bits1(2)
                If bits1(2) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI5").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI5").Single.ParameterValue = "NO"
                End If
            End If

            ' DI4 follows bit 3, worth 8. It shows RST for a set bit and NU for a clear bit
            ' instead of YES/NO, so anything that compares its ParameterValue must expect those
            ' two strings.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI4").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI4").Single.RawValue = bits1(3)
                If bits1(3) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI4").Single.ParameterValue = "RST"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI4").Single.ParameterValue = "NU"
                End If
            End If

            ' DI3 follows bit 4, worth 16, so HighByte &H10 gives Temperature and &H00 gives
            ' Pressure.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI3").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI3").Single.RawValue = bits1(4)
                ' DI3 shows "Temperature" for a set bit and "Pressure" for a clear bit, not
                ' YES/NO, so anything that reads its ParameterValue must expect these two strings.
                If bits1(4) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI3").Single.ParameterValue = "Temperature"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI3").Single.ParameterValue = "Pressure"
                End If
            End If

            ' DI2 follows bit 5, worth 32. HighByte &H20 sets DI2 alone.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI2").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI2").Single.RawValue = bits1(5)
                If bits1(5) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI2").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI2").Single.ParameterValue = "NO"
                End If
            End If

            ' AUX follows bit 6, worth 64. HighByte &H40 sets AUX alone.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "AUX").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "AUX").Single.RawValue = bits1(6)
                If bits1(6) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "AUX").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "AUX").Single.ParameterValue = "NO"
                End If
            End If

            ' CH follows bit 7, the most significant bit, worth 128. It reads YES for any HighByte
            ' from &H80 to &HFF.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "CH").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "CH").Single.RawValue = bits1(7)
                If bits1(7) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "CH").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "CH").Single.ParameterValue = "NO"
                End If
            End If

            'LOW BYTE
            bits1 = New BitArray(New Byte() {LowByte})

            ' The low byte is read the same way, with its bit numbering starting again at 0, so
            ' DI7 takes the low byte's least significant bit.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI7").Count = 1 Then
                ' bits1 now holds LowByte, so every index from here on reads the low byte. A block
                ' copied from the high-byte section picks up the low byte's bit without any other
                ' change.
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI7").Single.RawValue = bits1(0)
                If bits1(0) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI7").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI7").Single.ParameterValue = "NO"
                End If
            End If

            ' DI8 follows low-byte bit 1, worth 2. LowByte &H03 makes both DI7 and DI8 read YES.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI8").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI8").Single.RawValue = bits1(1)
                If bits1(1) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI8").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DI8").Single.ParameterValue = "NO"
                End If
            End If

            ' DO2 follows low-byte bit 2, worth 4. LowByte &H04 sets DO2 alone.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO2").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO2").Single.RawValue = bits1(2)
                If bits1(2) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO2").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO2").Single.ParameterValue = "NO"
                End If
            End If
            ' DO3 follows low-byte bit 3, worth 8. LowByte &H08 sets DO3 alone.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO3").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO3").Single.RawValue = bits1(3)
                If bits1(3) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO3").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO3").Single.ParameterValue = "NO"
                End If
            End If

            ' DO4 follows low-byte bit 4, worth 16. LowByte &H10 sets DO4 alone.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO4").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO4").Single.RawValue = bits1(4)

                If bits1(4) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO4").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO4").Single.ParameterValue = "NO"
                End If
            End If

            ' DO5 follows low-byte bit 5, worth 32. LowByte &H20 gives °F and LowByte &H00 gives
            ' °C.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO5").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO5").Single.RawValue = bits1(5)
                ' Bit 5 of the low byte also sets Me.Unit_Temperature: a set bit gives °F and a
                ' clear bit gives °C. When there is not exactly one DO5 parameter, the unit is not
                ' touched and keeps whatever an earlier read left there.
                If bits1(5) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO5").Single.ParameterValue = "°F"
                    ' The unit field is shared class state, written here before DO6 and DO7 are
                    ' processed. If a later block throws, the new unit stays in place even though
                    ' DO6 and DO7 keep old values.
                    Me.Unit_Temperature = UnitOfTemperature.F
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO5").Single.ParameterValue = "°C"
                    Me.Unit_Temperature = UnitOfTemperature.C
                End If
            End If

            ' DO6 follows low-byte bit 6, worth 64. LowByte &H40 sets DO6 alone.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO6").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO6").Single.RawValue = bits1(6)
                If bits1(6) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO6").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO6").Single.ParameterValue = "NO"
                End If
            End If

            ' DO7 follows the low byte's most significant bit, worth 128. It reads YES for any
            ' LowByte from &H80 to &HFF.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO7").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO7").Single.RawValue = bits1(7)
                If bits1(7) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO7").Single.ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(l) l.ParameterID = "DO7").Single.ParameterValue = "NO"
                End If
            End If

        Catch ex As Exception
            ' The method returns normally after logging, so the caller cannot tell a complete
            ' update from a partial one. It must not assume every bit was applied.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

#End Region

End Class
