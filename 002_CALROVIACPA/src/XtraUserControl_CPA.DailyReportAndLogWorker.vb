' Builds a 24-hour Excel report from today's data-logging workbooks, runs the per-device data-log
' UI update on a background worker, and records per-device auto-save settings chosen in the UI.
' The report merges each matching workbook in the folder named by txtCurrentPath, sheet by sheet,
' into a template workbook, then saves it under a date-stamped name. The worker and the auto-save
' handlers share lstCoreCPADevice, whose entries carry each device's status and ID. The auto-save
' handlers change only the entry whose parsed DeviceID equals the parsed SelectedDeviceNo.
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Imports ECTSerialPortComm.SerialPort

Imports CALROVIA.ClsRS232CFamilyProtocol
Imports CALROVIA.mdlPublicFunctions
Imports CALROVIA.mdlUIFunctions
Imports CALROVIA.P510

Imports ErrorHandler.clsErrorHandler

Imports FlexCel.XlsAdapter
Imports FlexCel.Core

Partial Public Class XtraUserControl_CPA
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private Delegate Sub MakeSheetsVisibleDelegate(ByVal Device As Integer, ByVal Idx As Integer)
    ''' <summary>
    ''' Its parameters match the device number and list index that the DoWork handler passes to
    ''' UpdateUI_DataLogP510.
    ''' </summary>
    Public Delegate Sub UpdateUI_DataLogP510Delegate(ByVal bytDeviceNo As Byte, ByVal intIndex As Integer)

    Private Sub Generate24HoursReport()
        Try
            Dim myDir As IO.DirectoryInfo = New IO.DirectoryInfo(txtCurrentPath.Text)
            Dim lstFiles As New List(Of String)

            For Each file As IO.FileInfo In myDir.GetFiles("*.xlsx")
                Dim arrTemp As String() = file.Name.Split("_")

                ' A name must split on underscores into exactly four parts, so a name with an
                ' extra underscore has five parts and is skipped.
                If arrTemp.Length = 4 Then
                    If arrTemp(0) = "CPA" And arrTemp(1) = "DataLogging" Then
                        ' CDate throws on a third part that is not a date, and the Catch then ends
                        ' the whole report.
                        If CDate(arrTemp(2)) = Today Then
                            lstFiles.Add(file.Name)
                        End If
                    End If
                End If

                Dim strFileName As String = ""
            Next

            Dim strFiles As String = ""

            ' Sorting and then reversing gives descending name order, so the names that sort last
            ' are merged first.
            lstFiles.Sort()
            lstFiles.Reverse()

            Dim strAlarmHistory As String = ""

            'open master excel file
            Dim xlsMaster As XlsFile = New XlsFile(Application.StartupPath + "\Templates\24HourLoggedReports\CPA_24Hours_DataLogging.xlsx")
            Dim CurRow As Integer = 3

            For Each file In lstFiles
                Dim filename As String = txtCurrentPath.Text & "\" & file
                Dim ExcelFile = New XlsFile(filename)

                ' Sheet i of each source goes to sheet i of the master, so the template needs at
                ' least as many sheets as any source.
                For i = 1 To ExcelFile.SheetCount
                    ExcelFile.ActiveSheet = i
                    xlsMaster.ActiveSheet = i
                    Dim blnRowHasValue As Boolean = True
                    Dim row As Integer = 3
                    Dim cell As Integer
                    ' Rows 1 and 2 are left as headers; rows go below those already copied into this
                    ' sheet from earlier files.
                    CurRow = 3
                    ' This finds the first empty row at or below row 3. For example, if an earlier
                    ' file filled rows 3 to 7, CurRow becomes 8.
                    Do While xlsMaster.GetCellValue(CurRow, 1) IsNot Nothing : CurRow += 1 : Loop

                    ' Copying stops at the first source row whose column 1 is empty, and only
                    ' columns 1 to 19 are copied.
                    While (blnRowHasValue = True)
                        If Not (ExcelFile.GetCellValue(row, 1) Is Nothing) Then
                            For cell = 1 To 19
                                xlsMaster.SetCellValue(CurRow, cell, ExcelFile.GetCellValue(row, cell))
                            Next
                            row += 1
                            CurRow += 1
                        Else
                            blnRowHasValue = False
                        End If
                    End While
                Next
            Next

            'Save file 
            For ii = 0 To lstCoreCPADevice.Count - 1
                If lstCoreCPADevice(ii).CPA_Status.DataLoggingEnabled = True Then
                    If lstCoreCPADevice(ii).CPA_Device.DeviceID <> "" Then
                        Dim DeviceNo As Integer = CInt(lstCoreCPADevice(ii).CPA_Device.DeviceID)

                        ' The device ID is used as a 1-based sheet index. The last logging
                        ' device's sheet stays active when the file is saved.
                        xlsMaster.ActiveSheet = DeviceNo
                    End If
                End If
            Next
            ' Day and month are not zero-padded, so single-digit values appear as one digit in the
            ' file name.
            Dim strDateAppend As String = Today.Day & "-" & Today.Month & "-" & Today.Year

            ' Any earlier report for today is removed, so the save writes a new file in its place.
            If IO.File.Exists(txtCurrentPath.Text & "\CPA_24Hours_DataLogging_" & strDateAppend & ".xlsx") Then
                IO.File.Delete(txtCurrentPath.Text & "\CPA_24Hours_DataLogging_" & strDateAppend & ".xlsx")
            End If

            xlsMaster.Save(txtCurrentPath.Text & "\CPA_24Hours_DataLogging_" & strDateAppend & ".xlsx")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub BackgroundWorkerForDataLogging_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BackgroundWorkerForDataLogging.DoWork
        If BackgroundWorkerForDataLogging.CancellationPending = True Then
            e.Cancel = True
        End If

        Dim DeviceNo As Integer
        ' Each device with logging enabled and a non-empty ID is handed on with its list index, so
        ' the callee can reach the matching lstCoreCPADevice entry.
        For ii = 0 To lstCoreCPADevice.Count - 1
            If lstCoreCPADevice(ii).CPA_Status.DataLoggingEnabled = True Then
                If lstCoreCPADevice(ii).CPA_Device.DeviceID <> "" Then
                    ' CInt requires the ID to be numeric, and this handler has no Try block around
                    ' it.
                    DeviceNo = CInt(lstCoreCPADevice(ii).CPA_Device.DeviceID)
                    UpdateUI_DataLogP510(DeviceNo, ii)
                End If
            End If

        Next
    End Sub

    Private Sub grpAlarmHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpAlarmHistory.Click
        MsgBox(grpAlarmHistory.Height)
    End Sub

    Private Sub chkAutoSave_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoSave.CheckedChanged
        Try
            For i = 0 To lstCoreCPADevice.Count - 1

                ' Both sides are compared as integers, so an ID such as "01" matches a selection
                ' of "1".
                If Integer.Parse(lstCoreCPADevice(i).CPA_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    lstCoreCPADevice(i).CPA_Status.AutoSaveLoggedData = chkAutoSave.Checked
                    ' Every toggle, on or off, restarts the auto-save timing from the current
                    ' moment.
                    lstCoreCPADevice(i).CPA_Status.AutoSaveStartTime = Date.Now
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub cmbAutoSaveInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAutoSaveInterval.SelectedIndexChanged
        Try
            For i = 0 To lstCoreCPADevice.Count - 1
                If Integer.Parse(lstCoreCPADevice(i).CPA_Status.DeviceID) = Integer.Parse(SelectedDeviceNo) Then
                    Dim intAutoSaveTime As Integer

                    ' Indexes 0 to 7 map to 1, 2, 3, 6, 9, 12, 15 and 24 hours in seconds. For
                    ' example, index 3 gives 21600, which is 6 × 3600.
                    If cmbAutoSaveInterval.SelectedIndex = 0 Then
                        intAutoSaveTime = 3600
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 1 Then
                        intAutoSaveTime = 7200
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 2 Then
                        intAutoSaveTime = 10800
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 3 Then
                        intAutoSaveTime = 21600
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 4 Then
                        intAutoSaveTime = 32400
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 5 Then
                        intAutoSaveTime = 43200
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 6 Then
                        intAutoSaveTime = 54000
                    ElseIf cmbAutoSaveInterval.SelectedIndex = 7 Then
                        intAutoSaveTime = 86400
                    End If

                    ' An index outside 0 to 7 leaves intAutoSaveTime at its default of 0, and that
                    ' value is stored.
                    lstCoreCPADevice(i).CPA_Status.AutoSaveTime = intAutoSaveTime
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
End Class
