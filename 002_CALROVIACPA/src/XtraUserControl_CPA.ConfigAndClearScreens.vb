' Fills the configuration and device-information panels of the CPA user control from the cached
' device list `lstCoreCPADevice`, choosing the entry whose status device ID matches
' `SelectedDeviceNo`. Both screens are blanked when `_blnReadModBus` says the selected device did
' not answer, so no stale values from another device remain. The unit labels set by
' `ConfigureUI_MetricUnits_CPA` or `ConfigureUI_EnglishUnits_CPA` act as shared state:
' `UpdateUI_ConfigID_CPA` reads their text to decide whether the discharge temperature threshold
' is converted to Celsius, so a unit configure call should run before a refresh. The file also
' clears the history and alarm grids, loads the device picture and turns numeric alarm codes into
' display text.
Imports ECTSerialPortComm
Imports ErrorHandler

Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Update User Interface"
    ''' <summary>
    ''' Refreshes the configuration tab for the selected device unless the user has ticked edit
    ''' mode, so typed values are not overwritten. `WritableModule` is reset to 0 only when the
    ''' method runs to its end; the early exits for edit mode, no response or an empty list skip
    ''' that reset.
    ''' </summary>
    Public Sub UpdateUI_ConfigID_CPA()
        Dim iCnt As Integer
        Dim CPAConfig As clsCPA_Config
        Dim CPADevice As clsCPA_DeviceInfo
        If (SelectedDevice = "CPA") Then
            ActiveDeviceUIDesign_CPA()
        End If
        If chkEditValues.Checked Then 'if edit values is checked, don't update the screen values
            Exit Sub
        End If
        Try
            If Not _blnReadModBus(SelectedDeviceNo) Then ' means no device is responding
                Me.Clear_ConfigScreen()
                Me.Clear_DeviceScreen()
                Exit Sub
            End If
            ' An empty list leaves whatever the screen already shows.
            If lstCoreCPADevice.Count = 0 Then Exit Sub
            For iCnt = 0 To lstCoreCPADevice.Count - 1
                ' IDs are compared as integers, so "01" and "1" match. A non-numeric ID makes
                ' `Integer.Parse` throw; the catch below logs it and the screen stays partly
                ' updated.
                If Integer.Parse(lstCoreCPADevice.Item(iCnt).CPA_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    CPAConfig = lstCoreCPADevice.Item(iCnt).CPA_Config
                    ' The device's own edit flag is copied into the check box. When it is set, the
                    ' configuration fields are left alone, but product name, code, firmware and
                    ' comm settings are still refreshed below.
                    Me.chkEditValues.Checked = CPAConfig.EditConfigurationInfo
                    If Not CPAConfig.EditConfigurationInfo Then
                        Me.txtCompressorModelNo.Text = Trim(CPAConfig.ModelNumber)
                        'this condition is added as the 'server configured' option caused a null ref exception
                        If Not (CPAConfig.SerialNumber Is Nothing) Then Me.txtCompressorSerialNumber.Text = Trim(CPAConfig.SerialNumber.Trim) & ""
                        ' Only the CPA device type fills the date, timing and protection fields;
                        ' other types get just model and serial number.
                        If SelectedDevice = "CPA" Then
                            Me.txtDD.Text = CPAConfig.ConfigDate.ToString.Trim
                            Me.txtMM.Text = CPAConfig.ConfigMonth.ToString.Trim
                            Me.txtYYYY.Text = CPAConfig.ConfigYear.ToString.Trim
                            Me.txtIdentificationNo.Text = CPAConfig.RackNumber.ToString.Trim
                            Me.txtOpenCircuitAlarmDelayTime.Text = (CPAConfig.OpenCircuitWarningDelayTime.ToString)
                            Me.txtLowVoltageTripSetPoint.Text = CPAConfig.LowVoltageTripSetPoint
                            ' Min ON and min OFF times are held in tenths and shown divided by 10,
                            ' so a stored 25 displays as 2.5. An empty value passes through
                            ' unchanged.
                            Me.txtMinONTime.Text = If(CPAConfig.MinONTime.ToString.Trim <> "", Single.Parse(CPAConfig.MinONTime) / 10, CPAConfig.MinONTime)
                            Me.txtMinOFFTime.Text = If(CPAConfig.MinOFFTime.ToString.Trim <> "", Single.Parse(CPAConfig.MinOFFTime) / 10, CPAConfig.MinOFFTime)


                            ' The threshold is treated as Fahrenheit and converted only when the
                            ' temperature label reads "° C", for example 170 becomes 76.7. Under
                            ' "° F" it is shown raw, and under any other label text the box keeps
                            ' its old value.
                            If lblThermisterTemp.Text.Contains("° C") Then
                                If CPAConfig.DLTTripPoint.Trim <> "" Then Me.txtDLTTripPoint.Text = ConvertToCelsius(CPAConfig.DLTTripPoint.Trim)
                            ElseIf lblThermisterTemp.Text.Contains("° F") Then
                                Me.txtDLTTripPoint.Text = CPAConfig.DLTTripPoint.Trim
                            End If

                            ' A stored 255 is shown as an empty box and any other value as is. The
                            ' same rule is applied to missing phase, lock-out on locked rotor,
                            ' reverse phase and system trip below. A non-numeric value makes
                            ' `Single.Parse` throw and ends the refresh in the catch.
                            If CPAConfig.HighDischargeLineTemp.ToString.Trim <> "" Then
                                If Single.Parse(CPAConfig.HighDischargeLineTemp) = 255 Then
                                    Me.txtHighDischargeLineTemperatureForCPA.Text = ""
                                Else
                                    Me.txtHighDischargeLineTemperatureForCPA.Text = CPAConfig.HighDischargeLineTemp
                                End If
                            End If

                            If CPAConfig.MissingPhase.ToString.Trim <> "" Then
                                If Single.Parse(CPAConfig.MissingPhase) = 255 Then
                                    Me.txtMissingPhaseForCPA.Text = ""
                                Else
                                    Me.txtMissingPhaseForCPA.Text = CPAConfig.MissingPhase
                                End If
                            End If

                            If CPAConfig.LockOutonLockRotor.ToString.Trim <> "" Then
                                If Single.Parse(CPAConfig.LockOutonLockRotor) = 255 Then
                                    Me.txtLockOutonLockRotorForCPA.Text = ""
                                Else
                                    Me.txtLockOutonLockRotorForCPA.Text = CPAConfig.LockOutonLockRotor
                                End If
                            End If

                            If CPAConfig.ReversePhase.ToString.Trim <> "" Then
                                If Single.Parse(CPAConfig.ReversePhase) = 255 Then
                                    Me.txtReversePhaseForCPA.Text = ""
                                Else
                                    Me.txtReversePhaseForCPA.Text = CPAConfig.ReversePhase
                                End If
                            End If

                            If CPAConfig.SystemPressureTrip.ToString.Trim <> "" Then
                                If Single.Parse(CPAConfig.SystemPressureTrip) = 255 Then
                                    Me.txtSystemTripForCPA.Text = ""
                                Else
                                    Me.txtSystemTripForCPA.Text = CPAConfig.SystemPressureTrip
                                End If
                            End If

                            ' The tick box follows the value just written: 2 to 6 ticks it, for
                            ' example 4; anything else, such as 8, clears it. "0" or an empty box
                            ' leaves the tick box as it was.
                            If Me.txtHighDischargeLineTemperatureForCPA.Text <> "0" And Me.txtHighDischargeLineTemperatureForCPA.Text <> "" Then
                                If CInt(Me.txtHighDischargeLineTemperatureForCPA.Text) >= 2 And CInt(Me.txtHighDischargeLineTemperatureForCPA.Text) <= 6 Then
                                    Me.chkHighDischargeLineTemperatureForCPA.Checked = True
                                Else
                                    Me.chkHighDischargeLineTemperatureForCPA.Checked = False
                                End If
                            End If

                            ' System trip uses the wider range 2 to 10.
                            If Me.txtSystemTripForCPA.Text <> "0" And Me.txtSystemTripForCPA.Text <> "" Then
                                If CInt(Me.txtSystemTripForCPA.Text) >= 2 And CInt(Me.txtSystemTripForCPA.Text) <= 10 Then
                                    Me.chkSystemTrpForCPA.Checked = True
                                Else
                                    Me.chkSystemTrpForCPA.Checked = False
                                End If
                            End If

                            ' Lock-out on locked rotor also uses 2 to 10.
                            If Me.txtLockOutonLockRotorForCPA.Text <> "0" And Me.txtLockOutonLockRotorForCPA.Text <> "" Then
                                If CInt(Me.txtLockOutonLockRotorForCPA.Text) >= 2 And CInt(Me.txtLockOutonLockRotorForCPA.Text) <= 10 Then
                                    Me.chkLockOutonLockRotorForCPA.Checked = True
                                Else
                                    Me.chkLockOutonLockRotorForCPA.Checked = False
                                End If
                            End If

                            ' Missing phase accepts 1 to 10, so 1 ticks this box although it would
                            ' not tick the two above.
                            If Me.txtMissingPhaseForCPA.Text <> "0" And Me.txtMissingPhaseForCPA.Text <> "" Then
                                If CInt(Me.txtMissingPhaseForCPA.Text) >= 1 And CInt(Me.txtMissingPhaseForCPA.Text) <= 10 Then
                                    Me.chkMissingPhaseForCPA.Checked = True
                                Else
                                    Me.chkMissingPhaseForCPA.Checked = False
                                End If
                            End If


                            ' Reverse phase is ticked for any value other than 1, for example 2; 1
                            ' clears it, and 0 or empty leaves it unchanged.
                            If Me.txtReversePhaseForCPA.Text <> "0" And Me.txtReversePhaseForCPA.Text <> "" Then
                                If CInt(Me.txtReversePhaseForCPA.Text) <> 1 Then
                                    Me.chkReversePhaseForCPA.Checked = True
                                Else
                                    Me.chkReversePhaseForCPA.Checked = False
                                End If
                            End If


                            ' Phase numbers 0, 1 and 3 relabel the two phase fields as "Open
                            ' Start" and "Open Run"; any other number gives the phase captions.
                            ' Only the captions change; the values are the same registers.
                            If lstCoreCPADevice.Item(iCnt).CPA_Status.PhaseNo = 0 Or lstCoreCPADevice.Item(iCnt).CPA_Status.PhaseNo = 1 Or lstCoreCPADevice.Item(iCnt).CPA_Status.PhaseNo = 3 Then
                                Me.lblMissingPhaseForCPA.Text = "Open Start"
                                Me.lblReversePhaseForCPA.Text = "Open Run"
                            Else
                                Me.lblMissingPhaseForCPA.Text = "Missing Phase"
                                Me.lblReversePhaseForCPA.Text = "Reverse Phase"
                            End If

                            Me.txtDLTWaittime.Text = CPAConfig.DLTWaitTime.Trim

                            ' Short cycling is shown doubled, so a stored 15 displays as 30. An
                            ' empty string makes `CSng` throw, which also skips the product
                            ' information below.
                            Me.txtShortCycling.Text = CSng(CPAConfig.ShortCycling.Trim) * 2
                        End If
                    End If

                    CPAConfig = Nothing

                    ' This block runs whatever the edit flag is. It sits in the same Try as the
                    ' configuration fields, so an exception above leaves product name, code, comm
                    ' settings and firmware unrefreshed.
                    Dim strCommSettings As String = ""
                    ' Only 9600 or 19200 baud with None, Odd or Even parity produce text; any
                    ' other combination leaves the comm settings box empty.
                    ' `UpdateUI_DeviceInfoP510` repeats this mapping, so both need changing
                    ' together.
                    If PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then
                        strCommSettings = "Baud Rate = 9600 ; Parity = None"
                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
                        strCommSettings = "Baud Rate = 9600 ; Parity = Odd"
                    ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then
                        strCommSettings = "Baud Rate = 9600 ; Parity = Even"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then
                        strCommSettings = "Baud Rate = 19200 ; Parity = None"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
                        strCommSettings = "Baud Rate = 19200 ; Parity = Odd"
                    ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then
                        strCommSettings = "Baud Rate = 19200 ; Parity = Even"
                    End If

                    CPADevice = lstCoreCPADevice.Item(iCnt).CPA_Device

                    ' Product name and code are shown with two leading spaces.
                    Me.txtProductName.Text = "  " & CPADevice.ProductName
                    Me.txtProductCode.Text = "  " & CPADevice.ProductCode
                    Me.txtCommSettings.Text = strCommSettings
                    Me.txtFirmwareVer.Text = CPADevice.FirmwareVersion
                    CPADevice = Nothing
                    Exit For
                End If
            Next
            ' Forces an immediate repaint so the new values appear before the caller continues.
            Me.Update()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        WritableModule = 0
    End Sub
#End Region

#Region "Configure UI"
    ''' <summary>
    ''' The label text is what `UpdateUI_ConfigID_CPA` searches for "° C", so rewording it changes
    ''' whether the threshold is converted. The range 76.67 to 137.78 °C is the 170 to 280 °F range
    ''' of the English label.
    ''' </summary>
    Public Sub ConfigureUI_MetricUnits_CPA()

        'Lables
        Try
            Me.lblThermisterTemp.Text = "Discharge Line Temperature (° C)"
            Me.lblDLTTripPoint.Text = "Discharge Temperature Threshold:" + vbCrLf + "(76.67 to 137.78 ° C)"
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the "° F" text that makes `UpdateUI_ConfigID_CPA` show the threshold unconverted.
    ''' </summary>
    Public Sub ConfigureUI_EnglishUnits_CPA()
        Try
            'Labels
            Me.lblThermisterTemp.Text = "Discharge Line Temperature (° F)"
            Me.lblDLTTripPoint.Text = "Discharge Temperature Threshold:" + vbCrLf + "(170 to 280 ° F)"
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Used by `UpdateUI_ConfigID_CPA` to show the Fahrenheit threshold when the Celsius label is
    ''' active.
    ''' </summary>
    Private Function ConvertToCelsius(ByVal dblFarenTemp As Double) As Double
        Try
            ' The Celsius value is rounded to one decimal. For example, 225 °F gives 107.2. If the
            ' conversion throws, the function returns its default of 0.
            ConvertToCelsius = Math.Round((0.5555555555555556 * (dblFarenTemp - 32)), 1)
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The result is rounded to one decimal and then to a whole number by `CInt`. For example,
    ''' 76.67 °C gives 170.006, which becomes 170; if the conversion throws, 0 is returned.
    ''' </summary>
    Private Function ConvertToFarenheit(ByVal dblTempInCelsi As Double) As Double
        Try
            'F = 1.8C + 32
            ConvertToFarenheit = CInt(Math.Round(((1.8 * dblTempInCelsi) + 32), 1))
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function
#End Region

#Region "Clear Screen"
    ''' <summary>
    ''' Blanks every configuration value box and unticks the five protection boxes. Labels and the
    ''' edit-values check box are left as they are. Firmware and comm settings are cleared here as
    ''' well as in `Clear_DeviceScreen`.
    ''' </summary>
    Public Sub Clear_ConfigScreen()
        Try
            Me.txtCompressorModelNo.Text = ""
            Me.txtCompressorSerialNumber.Text = ""

            Me.txtDLTWaittime.Text = ""
            Me.txtOpenCircuitAlarmDelayTime.Text = ""
            Me.txtLowVoltageTripSetPoint.Text = ""
            Me.txtShortCycling.Text = ""
            Me.txtDLTTripPoint.Text = ""
            Me.txtFirmwareVer.Text = ""
            Me.txtCommSettings.Text = ""

            Me.txtDD.Text = ""
            Me.txtMM.Text = ""
            Me.txtYYYY.Text = ""
            Me.txtdemandForce.Text = ""
            Me.txtIdentificationNo.Text = ""

            Me.txtOpenCircuitAlarmDelayTime.Text = ""
            Me.txtLowVoltageTripSetPoint.Text = ""
            Me.txtMinONTime.Text = ""
            Me.txtMinOFFTime.Text = ""

            Me.txtHighDischargeLineTemperatureForCPA.Text = ""
            Me.txtSystemTripForCPA.Text = ""
            Me.txtLockOutonLockRotorForCPA.Text = ""
            Me.txtReversePhaseForCPA.Text = ""
            Me.txtMissingPhaseForCPA.Text = ""

            Me.chkHighDischargeLineTemperatureForCPA.Checked = False
            Me.chkSystemTrpForCPA.Checked = False
            Me.chkLockOutonLockRotorForCPA.Checked = False
            Me.chkReversePhaseForCPA.Checked = False
            Me.chkMissingPhaseForCPA.Checked = False
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Selecting the configuration view just reruns the full refresh, which still honours the
    ''' edit-values check box.
    ''' </summary>
    Private Sub ConfigSelected()
        UpdateUI_ConfigID_CPA()
    End Sub

    ''' <summary>
    ''' Blanks product name, product code, firmware and comm settings; both refresh methods call it
    ''' when the selected device does not respond.
    ''' </summary>
    Public Sub Clear_DeviceScreen()
        Try
            Me.txtProductName.Text = ""
            Me.txtProductCode.Text = ""
            Me.txtFirmwareVer.Text = ""
            Me.txtCommSettings.Text = ""
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the device-information view refreshes only the product fields, not the
    ''' configuration values.
    ''' </summary>
    Private Sub DeviceInfoSelected()
        UpdateUI_DeviceInfoP510()
    End Sub

#Region "Update UI Technical Information:P510"
    ''' <summary>
    ''' The picture follows `SelectedDevice`; any value other than "P510" or "CPA" keeps the current
    ''' image. `Image.FromFile` throws if the file is missing, and nothing here catches it, so the
    ''' caller sees the error.
    ''' </summary>
    Public Sub UpdateUI_TechnicalInformationP510()
        If SelectedDevice = "P510" Then
            Me.picAEB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "\Images\P510.png")
        ElseIf SelectedDevice = "CPA" Then
            Me.picAEB.Image = Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "Images", "CPA.JPG"))

        End If
    End Sub
#End Region

#Region "Update UI - Device Information"
    ''' <summary>
    ''' Clears edit mode first, even when it then exits for no response or an empty list. The search
    ''' has no Try block, so a non-numeric device ID propagates its parse exception to the caller.
    ''' </summary>
    Public Sub UpdateUI_DeviceInfoP510()

        blnEditMode = False
        If Not _blnReadModBus(SelectedDeviceNo) Then ' means no device is responding
            Clear_DeviceScreen()
            Exit Sub
        End If
        If lstCoreCPADevice.Count = 0 Then Exit Sub
        Dim strCommSettings As String = ""
        Dim iCnt As Integer
        ' The comm settings text is built before the search, from the same baud and parity pairs
        ' as in `UpdateUI_ConfigID_CPA`.
        If PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then
            strCommSettings = "Baud Rate = 9600 ; Parity = None"
        ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
            strCommSettings = "Baud Rate = 9600 ; Parity = Odd"
        ElseIf PortCommunication1.BaudRate = 9600 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then
            strCommSettings = "Baud Rate = 9600 ; Parity = Even"
        ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.None Then
            strCommSettings = "Baud Rate = 19200 ; Parity = None"
        ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Odd Then
            strCommSettings = "Baud Rate = 19200 ; Parity = Odd"
        ElseIf PortCommunication1.BaudRate = 19200 And PortCommunication1.COMParity = SerialPortCommunication.ParitySettings.Even Then
            strCommSettings = "Baud Rate = 19200 ; Parity = Even"
        End If

        ' The first entry whose ID matches wins; later duplicates are never shown.
        For iCnt = 0 To lstCoreCPADevice.Count - 1
            If Integer.Parse(lstCoreCPADevice.Item(iCnt).CPA_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                Dim CPADevice As clsCPA_DeviceInfo = lstCoreCPADevice.Item(iCnt).CPA_Device

                Me.txtProductName.Text = "  " & CPADevice.ProductName
                Me.txtProductCode.Text = "  " & CPADevice.ProductCode
                Me.txtCommSettings.Text = strCommSettings
                Me.txtFirmwareVer.Text = CPADevice.FirmwareVersion
                CPADevice = Nothing
                Exit For
            End If
        Next

    End Sub
#End Region

#Region "Clear Screen"

    ''' <summary>
    ''' Empties columns from 1 onward in every row of the three history grids, including row 0;
    ''' column 0 keeps its text.
    ''' </summary>
    Public Sub Clear_HistoryScreen()
        Try
            With FpCompHis.Sheets(0)
                For i As Integer = 0 To .RowCount - 1
                    For k As Integer = 1 To .ColumnCount - 1
                        .SetText(i, k, "")
                    Next

                Next
            End With

            With FpRecentAlarms.Sheets(0)
                For i As Integer = 0 To .RowCount - 1
                    For k As Integer = 1 To .ColumnCount - 1
                        .SetText(i, k, "")
                    Next

                Next
            End With

            With FpAlarmHis.Sheets(0)
                For i As Integer = 0 To .RowCount - 1
                    For k As Integer = 1 To .ColumnCount - 1
                        .SetText(i, k, "")
                    Next

                Next
            End With
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
#End Region

#Region "Alarm Information Implement on 23 JULY 2010"

    ''' <summary>
    ''' Unlike `Clear_HistoryScreen`, the loop starts at row 1, so both row 0 and column 0 of the
    ''' alarm grid keep their text.
    ''' </summary>
    Public Sub Clear_AlarmHistoryScreen()
        Try
            With FpAlarmHis.Sheets(0)
                For i As Integer = 1 To .RowCount - 1
                    For k As Integer = 1 To .ColumnCount - 1
                        .SetText(i, k, "")
                    Next
                Next
            End With
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns an alarm or alert code into display text; the text depends on `iCode` alone.
    ''' </summary>
    Public Function GetAlarmAndAlert(ByVal iCode As Integer, Optional ByVal bytDeviceNo As Byte = 0) As String
        Try
            ' Code 0 gives "NONE" while codes outside 0 to 17 give an empty string, so a caller
            ' can tell "no alarm" from an unrecognised code. For example, 7 yields "Reverse Phase
            ' Lockout".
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
                    Return "System Trip Lockout"
                Case 17
                    Return "System Fault"
                Case Else
                    Return ""
            End Select
        Catch ex As Exception

        End Try
        Return ""
    End Function
#End Region

End Class
