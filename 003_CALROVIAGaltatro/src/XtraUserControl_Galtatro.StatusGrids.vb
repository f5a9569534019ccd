' Refreshes the status panel from the shared core device object and the shared active-alarm list.
' One method writes fixed cells of six Spread grids: identification, analog inputs, digital
' inputs, analog outputs, digital outputs and active alarms. Each value in the I/O grids is looked
' up by its parameter number in the device's parameter list. The method only reads the shared
' objects and writes grid text, so they must hold current data before it is called.
Imports ECTSerialPortComm
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraBars.Ribbon
Imports System.Timers
Imports FlexCel.Core
Imports FlexCel.Report
Imports DevExpress.Utils.Menu
Imports ErrorHandler

Imports CALROVIA.Galtatro.clsCommonData

Partial Public Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Methods to Update UI Info"


    ''' <summary>
    ''' Every value shown comes from mdlGaltatroCommon.objCoreGaltatroDevice and
    ''' mdlGaltatroCommon.lstActiveAlarms. Each of the five I/O and identification sections is
    ''' skipped when its grid has no sheet. Writes go to fixed row and column positions starting at
    ''' row 1, or at row 2 for alarms, so lower rows are never written.
    ''' </summary>
    Public Sub UpdateUI_GaltatroStatus(ByVal lstGaltatroParameters As List(Of clsGaltatroParameters))
        Dim lstGaltatroCoreDevice As New List(Of clsGaltatroParameters)
        ' All parameter lookups below run against this list.
        lstGaltatroCoreDevice = mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters
        'Updating Identification 
        With lstGaltatroCoreDevice
            ' Column 1 of rows 1 to 6 holds the identification values. Row 3 is a fixed model
            ' string and row 4 a single-space placeholder.
            If (fpSpreadIdentification.Sheets.Count > 0) Then
                ' Date and time are read from the device object on each call, so the grid shows
                ' them as of this refresh.
                fpSpreadIdentification.Sheets(0).Cells(1, 1).Text = objCoreGaltatroDevice.CurrentDate
                fpSpreadIdentification.Sheets(0).Cells(2, 1).Text = objCoreGaltatroDevice.CurrentTime
                fpSpreadIdentification.Sheets(0).Cells(3, 1).Text = "XCM25D"
                fpSpreadIdentification.Sheets(0).Cells(4, 1).Text = " "      'Serial Number not available in parameter List
                fpSpreadIdentification.Sheets(0).Cells(5, 1).Text = objCoreGaltatroDevice.FamilyCode
                fpSpreadIdentification.Sheets(0).Cells(6, 1).Text = objCoreGaltatroDevice.FirmwareVersion
            End If

            If (fpSpreadAnalogInput.Sheets.Count > 0) Then
                ' Single throws InvalidOperationException when no entry, or more than one entry,
                ' has the given number, so AI1 to AI7 must each occur exactly once. Otherwise the
                ' method stops here with the identification grid already updated and every later
                ' grid unchanged. Rows 1 to 7 map to AI1 to AI7, and each query searches the list
                ' afresh. Column 0 gets the value and a colon; column 1 gets the value, a space
                ' and the unit, so a value 4.2 with unit mA shows as "4.2:" and "4.2 mA".
                fpSpreadAnalogInput.Sheets(0).Cells(1, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI1" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogInput.Sheets(0).Cells(1, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI1" Select x).Single.ParameterValue & " " & (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI1" Select x).Single.Unit
                fpSpreadAnalogInput.Sheets(0).Cells(2, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI2" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogInput.Sheets(0).Cells(2, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI2" Select x).Single.ParameterValue & " " & (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI2" Select x).Single.Unit
                fpSpreadAnalogInput.Sheets(0).Cells(3, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI3" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogInput.Sheets(0).Cells(3, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI3" Select x).Single.ParameterValue & " " & (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI3" Select x).Single.Unit
                fpSpreadAnalogInput.Sheets(0).Cells(4, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI4" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogInput.Sheets(0).Cells(4, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI4" Select x).Single.ParameterValue & " " & (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI4" Select x).Single.Unit
                fpSpreadAnalogInput.Sheets(0).Cells(5, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI5" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogInput.Sheets(0).Cells(5, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI5" Select x).Single.ParameterValue & " " & (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI5" Select x).Single.Unit
                fpSpreadAnalogInput.Sheets(0).Cells(6, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI6" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogInput.Sheets(0).Cells(6, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI6" Select x).Single.ParameterValue & " " & (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI6" Select x).Single.Unit
                fpSpreadAnalogInput.Sheets(0).Cells(7, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI7" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogInput.Sheets(0).Cells(7, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI7" Select x).Single.ParameterValue & " " & (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "AI7" Select x).Single.Unit
            End If

            If (fpSpreadDigitalInput.Sheets.Count > 0) Then
                ' DI1 to DI3 fill rows 1 to 3, and column 1 shows the bare value with no unit
                ' appended. The same exactly-once rule for each number applies.
                fpSpreadDigitalInput.Sheets(0).Cells(1, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "DI1" Select x).Single.ParameterValue & ":"
                fpSpreadDigitalInput.Sheets(0).Cells(1, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "DI1" Select x).Single.ParameterValue
                fpSpreadDigitalInput.Sheets(0).Cells(2, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "DI2" Select x).Single.ParameterValue & ":"
                fpSpreadDigitalInput.Sheets(0).Cells(2, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "DI2" Select x).Single.ParameterValue
                fpSpreadDigitalInput.Sheets(0).Cells(3, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "DI3" Select x).Single.ParameterValue & ":"
                fpSpreadDigitalInput.Sheets(0).Cells(3, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "DI3" Select x).Single.ParameterValue
            End If

            If (fpSpreadAnalogOutput.Sheets.Count > 0) Then
                ' Both output grids put StatusValue, not ParameterValue, in column 1. YV1 to YV3
                ' map to rows 1 to 3.
                fpSpreadAnalogOutput.Sheets(0).Cells(1, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "YV1" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogOutput.Sheets(0).Cells(1, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "YV1" Select x).Single.StatusValue
                fpSpreadAnalogOutput.Sheets(0).Cells(2, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "YV2" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogOutput.Sheets(0).Cells(2, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "YV2" Select x).Single.StatusValue
                fpSpreadAnalogOutput.Sheets(0).Cells(3, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "YV3" Select x).Single.ParameterValue & ":"
                fpSpreadAnalogOutput.Sheets(0).Cells(3, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "YV3" Select x).Single.StatusValue
            End If

            If (fpSpreadDigitalOutput.Sheets.Count > 0) Then
                ' Rows 1 to 5 take OC1, OC2, OD3, OD4 and OD5 in that order, so the prefix changes
                ' from OC to OD at row 3. Each of these numbers must occur exactly once in the
                ' list.
                fpSpreadDigitalOutput.Sheets(0).Cells(1, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OC1" Select x).Single.ParameterValue & ":"
                fpSpreadDigitalOutput.Sheets(0).Cells(1, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OC1" Select x).Single.StatusValue
                fpSpreadDigitalOutput.Sheets(0).Cells(2, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OC2" Select x).Single.ParameterValue & ":"
                fpSpreadDigitalOutput.Sheets(0).Cells(2, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OC2" Select x).Single.StatusValue
                fpSpreadDigitalOutput.Sheets(0).Cells(3, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OD3" Select x).Single.ParameterValue & ":"
                fpSpreadDigitalOutput.Sheets(0).Cells(3, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OD3" Select x).Single.StatusValue
                fpSpreadDigitalOutput.Sheets(0).Cells(4, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OD4" Select x).Single.ParameterValue & ":"
                fpSpreadDigitalOutput.Sheets(0).Cells(4, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OD4" Select x).Single.StatusValue
                fpSpreadDigitalOutput.Sheets(0).Cells(5, 0).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OD5" Select x).Single.ParameterValue & ":"
                fpSpreadDigitalOutput.Sheets(0).Cells(5, 1).Text = (From x In lstGaltatroCoreDevice Where x.ParameterNumber = "OD5" Select x).Single.StatusValue
            End If

            ' Both branches start alarm text at row 2, leaving rows 0 and 1 as they are.
            If (mdlGaltatroCommon.lstActiveAlarms.Count > 0) Then
                ' Rows 2 and below are blanked before alarms are written. Without this, a refresh with
                ' fewer alarms than the last one would leave stale alarm text below the new
                ' entries.
                fpSpreadActiveAlarm.Sheets(0).Cells(2, 0).Text = ""
                fpSpreadActiveAlarm.Sheets(0).Cells(3, 0).Text = ""
                fpSpreadActiveAlarm.Sheets(0).Cells(4, 0).Text = ""
                fpSpreadActiveAlarm.Sheets(0).Cells(5, 0).Text = ""
                fpSpreadActiveAlarm.Sheets(0).Cells(6, 0).Text = ""
                ' Clearing continues from row 7 to the sheet's last row. When RowCount is 7 or
                ' less this loop runs zero times, and only the explicit rows 2 to 6 are blanked.
                For pClearIndex As Integer = 7 To fpSpreadActiveAlarm.Sheets(0).RowCount - 1
                    fpSpreadActiveAlarm.Sheets(0).Cells(pClearIndex, 0).Text = ""
                Next

                ' Alarm i goes to row 2 + i, keeping list order. With three alarms, rows 2, 3 and
                ' 4 get them, and rows 5 and below stay blank from the clearing above.
                For pRowIndex As Integer = 0 To mdlGaltatroCommon.lstActiveAlarms.Count - 1
                    If (fpSpreadActiveAlarm.Sheets.Count > 0) Then
                        ' This writes through ActiveSheet, while the clearing above used
                        ' Sheets(0). The alarms land in the cleared rows only while sheet 0 is the
                        ' active sheet.
                        fpSpreadActiveAlarm.ActiveSheet.Cells(2 + pRowIndex, 0).Text = mdlGaltatroCommon.lstActiveAlarms.Item(pRowIndex)
                    End If
                Next
            Else
                If (fpSpreadActiveAlarm.Sheets.Count > 0) Then
                    ' With an empty alarm list, row 2 shows the message and rows 3 and below hold no
                    ' old alarm text.
                    fpSpreadActiveAlarm.Sheets(0).Cells(2, 0).Text = "No Active Alarms "
                    ' Rows 3 to 6 are blanked so that alarms from an earlier refresh do not stay
                    ' under the message.
                    fpSpreadActiveAlarm.Sheets(0).Cells(3, 0).Text = ""
                    fpSpreadActiveAlarm.Sheets(0).Cells(4, 0).Text = ""
                    fpSpreadActiveAlarm.Sheets(0).Cells(5, 0).Text = ""
                    fpSpreadActiveAlarm.Sheets(0).Cells(6, 0).Text = ""
                    ' Same clearing range as the other branch, so both paths leave no text past
                    ' the rows they write.
                    For pClearIndex As Integer = 7 To fpSpreadActiveAlarm.Sheets(0).RowCount - 1
                        fpSpreadActiveAlarm.Sheets(0).Cells(pClearIndex, 0).Text = ""
                    Next
                End If
            End If
        End With

    End Sub

  
#End Region

End Class
