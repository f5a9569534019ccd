' Decodes pairs of status bytes into named entries of objCoreGaltatroDevice.lstGaltatroParameters,
' one bit per entry. FillByte_101 turns its pair into alarm settings and YES/NO alarm-present
' flags. FillByte_102 turns its pair into Enable/Disable output flags. Both write each bit twice:
' as a numeric RawValue and as a text ParameterValue. The two methods share only that parameter
' list and do not call each other; entries that are not yet in the list are skipped, and any
' exception is logged rather than thrown.
Option Strict Off
Option Explicit On

Imports ErrorHandler
Imports System.Data.SqlClient
Imports SelbeNix

Partial Public Class clsGaltatroComm


#Region "Private Functions"
    ''' <summary>
    ''' Decodes one pair of status bytes into the alarm parameters of objCoreGaltatroDevice. Each
    ''' parameter is written only when the device list holds exactly one entry with that name. A
    ''' missing or duplicated name leaves that entry untouched, and decoding moves on to the next
    ''' bit.
    ''' </summary>
    Private Sub FillByte_101(ByVal HighByte As Byte, ByVal LowByte As Byte)
        ' Everything sits in one Try, so a failure at any step ends the decode at the Catch
        ' instead of reaching the caller. Entries written before the failure keep their new
        ' values.
        Try
            ' Bits is indexed from the least significant bit. For HighByte = &H05 (00000101),
            ' Bits(0) and Bits(2) are True and the other six are False.
            Dim Bits As BitArray
            ' BitArray's constructor takes a byte array, so a one-element array holds whichever
            ' byte is being decoded.
            Dim Bytes(0) As Byte

            ' The high byte is loaded first; the same array is refilled with the low byte further
            ' down. HighByte is already a Byte, so the CType changes nothing.
            Bytes(0) = CType(HighByte, Byte)
            Bits = New BitArray(Bytes)

            ' The Count = 1 guard keeps the Single calls below from throwing. Single throws on
            ' zero or several matches, which would jump to the Catch and leave all later bits
            ' undecoded.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAlarms.ALCFEnabled).Count = 1 Then
                ' In Visual Basic, CInt of a Boolean gives -1 for True and 0 for False, so
                ' RawValue holds -1 when the bit is set, not 1.
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAlarms.ALCFEnabled).RawValue = CInt(Bits(0))
                ' A set bit 0 maps to "Open" and a clear one to "Close"; with HighByte = &H05 this
                ' entry becomes "Open".
                If Bits(0) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAlarms.ALCFEnabled).ParameterValue = "Open"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAlarms.ALCFEnabled).ParameterValue = "Close"
                End If
            End If
            ' Bit 1 of the high byte. With &H05 it is clear, so RawValue is 0 and the text is
            ' "Close".
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAlarms.ALCFLimitEnabled).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAlarms.ALCFLimitEnabled).RawValue = CInt(Bits(1))
                If Bits(1) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAlarms.ALCFLimitEnabled).ParameterValue = "Open"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAlarms.ALCFLimitEnabled).ParameterValue = "Close"
                End If
            End If
            ' Bit 2 picks an action text rather than a state: set gives "Off the Unit", clear
            ' gives "Generate Warning"; with &H05 it is "Off the Unit".
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAlarms.ALCFOutput).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAlarms.ALCFOutput).RawValue = CInt(Bits(2))
                If Bits(2) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAlarms.ALCFOutput).ParameterValue = "Off the Unit"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAlarms.ALCFOutput).ParameterValue = "Generate Warning"
                End If
            End If
            ' From here, bits 4 to 7 of the high byte are read as YES/NO flags; bit 3 is not read
            ' by this method. These entries are matched by literal strings rather than
            ' GaltatroAlarms members, so each string must equal the list entry's ParameterName
            ' exactly.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "$H Hi Alarm Present").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$H Hi Alarm Present").RawValue = CInt(Bits(4))
                If Bits(4) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$H Hi Alarm Present").ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$H Hi Alarm Present").ParameterValue = "NO"
                End If
            End If
            ' Bit 5; HighByte = &H30 sets both this entry and the one above to YES.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "$L Low Alarm Present").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$L Low Alarm Present").RawValue = CInt(Bits(5))
                If Bits(5) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$L Low Alarm Present").ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$L Low Alarm Present").ParameterValue = "NO"
                End If
            End If
            ' Bit 6. For example, HighByte = &H40 gives RawValue -1 and "YES" here, while bits 4,
            ' 5 and 7 give 0 and "NO".
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "$dF1 Aux1 Alarm Present").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$dF1 Aux1 Alarm Present").RawValue = CInt(Bits(6))
                If Bits(6) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$dF1 Aux1 Alarm Present").ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$dF1 Aux1 Alarm Present").ParameterValue = "NO"
                End If
            End If
            ' Bit 7 is the most significant bit, so any HighByte of &H80 or above sets this entry
            ' to YES.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "$dF2 Aux2 Alarm Present").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$dF2 Aux2 Alarm Present").RawValue = CInt(Bits(7))
                If Bits(7) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$dF2 Aux2 Alarm Present").ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$dF2 Aux2 Alarm Present").ParameterValue = "NO"
                End If
            End If

            'NOW LOW BYTE
            Bytes(0) = CType(LowByte, Byte)
            ' Bits is rebuilt from the refilled array so that the indexes below refer to the low
            ' byte. Only its bits 4 to 7 are read; bits 0 to 3 are ignored.
            Bits = New BitArray(Bytes)
            ' Low byte bit 4. For example, LowByte = &H10 sets this entry to YES and the three
            ' serious-fault entries below to NO.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "$EA External Alarm Present").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$EA External Alarm Present").RawValue = CInt(Bits(4))
                If Bits(4) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$EA External Alarm Present").ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$EA External Alarm Present").ParameterValue = "NO"
                End If
            End If
            ' Bit 5 of the low byte, set by any LowByte that includes &H20.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "$rbo Serious fault alarm present").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$rbo Serious fault alarm present").RawValue = CInt(Bits(5))
                If Bits(5) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$rbo Serious fault alarm present").ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$rbo Serious fault alarm present").ParameterValue = "NO"
                End If
            End If
            ' Bit 6 of the low byte, set by any LowByte that includes &H40.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "$rb1 Serious fault 1 alarm present").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$rb1 Serious fault 1 alarm present").RawValue = CInt(Bits(6))
                If Bits(6) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$rb1 Serious fault 1 alarm present").ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$rb1 Serious fault 1 alarm present").ParameterValue = "NO"
                End If
            End If
            ' Bit 7, the top bit of the low byte; any LowByte of &H80 or higher sets it.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = "$rb2 Serious fault 2 alarm present").Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$rb2 Serious fault 2 alarm present").RawValue = CInt(Bits(7))
                If Bits(7) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$rb2 Serious fault 2 alarm present").ParameterValue = "YES"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = "$rb2 Serious fault 2 alarm present").ParameterValue = "NO"
                End If
            End If
        Catch ex As Exception
            ' LogError records the exception and the method then returns normally, so the caller
            ' cannot tell a partial decode from a complete one.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes one pair of bytes into on/off output settings named by GaltatroAuxSetup, writing
    ''' RawValue as -1 or 0 and ParameterValue as "Enable" or "Disable". As in FillByte_101, an
    ''' entry is written only when exactly one list entry has its name, and any exception is logged
    ''' and swallowed.
    ''' </summary>
    Private Sub FillByte_102(ByVal HighByte As Byte, ByVal LowByte As Byte)
        Try
            Dim Bits As BitArray
            Dim Bytes(0) As Byte

            ' Only bits 0 and 1 of the high byte are used here; bits 2 to 7 are not read.
            Bytes(0) = CType(HighByte, Byte)
            Bits = New BitArray(Bytes)

            ' Bit 0 of the high byte. For example, HighByte = &H02 gives Aux1Output "Disable" and
            ' Aux2Output "Enable".
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.Aux1Output).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Aux1Output).RawValue = CInt(Bits(0))
                If Bits(0) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Aux1Output).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Aux1Output).ParameterValue = "Disable"
                End If
            End If
            ' Bit 1 of the high byte; RawValue is -1 when it is set, because CInt(True) is -1.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.Aux2Output).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Aux2Output).RawValue = CInt(Bits(1))
                If Bits(1) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Aux2Output).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Aux2Output).ParameterValue = "Disable"
                End If
            End If

            'NOW LOW BYTE
            Bytes(0) = CType(LowByte, Byte)
            ' Bits is rebuilt from the low byte. All eight of its bits are read, one output each,
            ' from bit 0 (CoolOutput) up to bit 7 (DefrDrip).
            Bits = New BitArray(Bytes)
            ' Example: LowByte = &H11 (00010001) makes CoolOutput and Heat1Output "Enable" with
            ' RawValue -1, and the other six "Disable" with RawValue 0.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.CoolOutput).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.CoolOutput).RawValue = CInt(Bits(0))
                If Bits(0) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.CoolOutput).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.CoolOutput).ParameterValue = "Disable"
                End If
            End If
            ' Bit 1 of the low byte; LowByte = &H02 enables only this entry.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.FanOutput).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.FanOutput).RawValue = CInt(Bits(1))
                If Bits(1) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.FanOutput).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.FanOutput).ParameterValue = "Disable"
                End If
            End If
            ' Bit 2 of the low byte, set by any LowByte that includes &H04.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.AlarmOutput).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.AlarmOutput).RawValue = CInt(Bits(2))
                If Bits(2) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.AlarmOutput).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.AlarmOutput).ParameterValue = "Disable"
                End If
            End If
            ' Bit 3 of the low byte; LowByte = &H08 enables only this entry.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.LightOutput).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.LightOutput).RawValue = CInt(Bits(3))
                If Bits(3) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.LightOutput).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.LightOutput).ParameterValue = "Disable"
                End If
            End If
            ' Bit 4 of the low byte, set by any LowByte that includes &H10.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.Heat1Output).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Heat1Output).RawValue = CInt(Bits(4))
                If Bits(4) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Heat1Output).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Heat1Output).ParameterValue = "Disable"
                End If
            End If
            ' Bit 5 of the low byte, set by any LowByte that includes &H20.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.Heat2Output).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Heat2Output).RawValue = CInt(Bits(5))
                If Bits(5) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Heat2Output).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.Heat2Output).ParameterValue = "Disable"
                End If
            End If
            ' Bit 6 of the low byte, set by any LowByte that includes &H40.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.PcoOutput).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.PcoOutput).RawValue = CInt(Bits(6))
                If Bits(6) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.PcoOutput).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.PcoOutput).ParameterValue = "Disable"
                End If
            End If
            ' Bit 7, the top bit of the low byte; LowByte = &HFF enables all eight outputs.
            If objCoreGaltatroDevice.lstGaltatroParameters.Where(Function(p) p.ParameterName = GaltatroAuxSetup.DefrDrip).Count = 1 Then
                objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.DefrDrip).RawValue = CInt(Bits(7))
                If Bits(7) Then
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.DefrDrip).ParameterValue = "Enable"
                Else
                    objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(p) p.ParameterName = GaltatroAuxSetup.DefrDrip).ParameterValue = "Disable"
                End If
            End If
        Catch ex As Exception
            ' Handled as in FillByte_101: entries written before the exception keep their new
            ' values, and later entries keep their previous values.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region

End Class
