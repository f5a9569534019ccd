Imports ErrorHandler.clsErrorHandler

''' <summary>
''' The maker's frames for the P510 are the CPA part's clsCPAComm commands (ReadConfig, WriteConfig,
''' WriteConfig_Asset, ReadConfig_Module_Lockout, P510_Status, P510_History, P510_Config_Read,
''' P510_Module_Lockout_Config_Read, P510_DeviceID_*). Only the diagnostic read differs: its
''' setting bytes come from the P510 device list.
''' </summary>
Public Class clsP510Comm
    Inherits CALROVIA.CPA.clsCPAComm

    ''' <summary>
    ''' 0x65/0x40 with the LED, relay and valve bytes of lstCoreP510Device(Index) in bytes 6 to 9
    ''' while ModifySettings is set (then cleared), zeros otherwise. SUCCESS needs a reply longer
    ''' than 8 bytes.
    ''' </summary>
    Public Shadows Function P510_Diagnostic(ByRef Tx_Debug As Byte(), Optional ByVal Index As Integer = 0, Optional ByVal ErrorStatus As String = "") As Integer
        Try
            P510_Diagnostic = -1
            If Not obj_Communication1.COMPORT.IsOpen Then
                Exit Function
            End If
            ReDim InData(11)
            InData(0) = Me.DeviceAddress
            InData(1) = &H65
            InData(2) = &H1
            InData(3) = &H40
            InData(4) = &H0
            InData(5) = &H0
            If lstCoreP510Device.Count >= 1 Then
                With lstCoreP510Device(Index).P510_DebugInfo
                    If .ModifySettings = True Then
                        InData(6) = Diagnostic_ReadLED(Index)
                        InData(7) = Diagnostic_ReadRelay(Index)
                        If .EnableValve = True Then
                            Call Diagnostic_ValvePosition(Index, InData(8), InData(9))
                        End If
                    End If
                End With

                If obj_Communication1.SendFrame(InData, OutData, ErrorStatus, NoofRegisters) Then
                    P510_Diagnostic = SUCCESS
                End If
                lstCoreP510Device(Index).P510_DebugInfo.ModifySettings = False
                Tx_Debug = InData
                If OutData.Length > 8 And ErrorStatus = "" Then
                    P510_Diagnostic = SUCCESS
                    Exit Function
                End If
            End If
            P510_Diagnostic = -1
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Bit 0 LEDs enabled, bit 1 red, bit 2 green, bit 3 amber, bit 4 blue; 0 when LEDs are off.
    ''' </summary>
    Private Function Diagnostic_ReadLED(ByVal Index As Integer) As Integer
        With lstCoreP510Device(Index).P510_DebugInfo
            If .EnableLED = True Then
                Return 1 Or IIf(.RED, 2, 0) Or IIf(.GREEN, 4, 0) Or IIf(.AMBER, 8, 0) Or IIf(.BLUE, 16, 0)
            Else
                Return 0
            End If
        End With
    End Function

    ''' <summary>
    ''' Bit 0 relay, bit 1 energized (only with the relay), bit 6 watchdog, bit 7 clear EPROM.
    ''' </summary>
    Private Function Diagnostic_ReadRelay(ByVal Index As Integer) As Integer
        With lstCoreP510Device(Index).P510_DebugInfo
            Return IIf(.Relay, 1, 0) Or IIf(.Relay And .Energized, 2, 0) Or IIf(.EnableWatchDog, 64, 0) Or IIf(.ClearEPROM, 128, 0)
        End With
    End Function

    ''' <summary>
    ''' The decimal text of StepperPosition: the last two digits in data2, the first in Data1.
    ''' </summary>
    Private Sub Diagnostic_ValvePosition(ByVal Index As Integer, ByRef Data1 As Byte, ByRef data2 As Byte)
        Dim strValue As String = lstCoreP510Device(Index).P510_DebugInfo.StepperPosition
        If Len(strValue) > 2 Then
            data2 = Mid(strValue, Len(strValue) - 1)
            Data1 = Mid(strValue, 1, 1)
        Else
            data2 = strValue
            Data1 = 0
        End If
    End Sub

End Class
