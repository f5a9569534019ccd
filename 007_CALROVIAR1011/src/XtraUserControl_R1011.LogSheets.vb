' Shows the data-logging sheet for one R1011 device, or hides a device's sheet. MakeSheetsVisible
' first moves itself onto the thread of FpDataLogging. It then reads the device's logging-enabled
' status to set the checkbox and panel. Only when logging is enabled does it hide every listed
' device's sheet and show the chosen one, read-only, with two frozen rows and 19 columns. Sheets
' are found by device number minus one, so device 1 maps to sheet 0.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils

Partial Public Class XtraUserControl_R1011
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Spread Controls"
    Private Sub MakeSheetsVisible(Device As Integer, Idx As Integer)
        Try
            Dim DeviceNumber As Integer
            Dim RowCount As Integer
            If FpDataLogging.InvokeRequired Then
                Dim d As New MakeSheetsVisibleDelegate(AddressOf MakeSheetsVisible)
                ' From another thread, this re-invokes the same method synchronously with the same
                ' arguments, so all control changes below run on the control's thread.
                FpDataLogging.Invoke(d, New Object() {Device, Idx})
            Else
                ' Idx indexes lstCoreR1011Device, while Device is the 1-based sheet number; the
                ' caller must keep them consistent.
                If lstCoreR1011Device(Idx).R1011_Status.DataLoggingEnabled Then
                    chkLoggingEnable.Checked = True
                    pnlLoggingData.Visible = True
                Else
                    chkLoggingEnable.Checked = False
                    ' When logging is off, the panel and sheets are left as they were.
                    Return
                End If

                With FpDataLogging
                    .AllowSheetMove = False
                    .TabStripInsertTab = False
                    '''sets all the devices sheets false
                    For RowCount = 0 To lstCoreR1011Device.Count - 1
                        ' DeviceID is parsed from text; a non-numeric ID throws, is logged below,
                        ' and ends the sheet setup.
                        DeviceNumber = Integer.Parse(lstCoreR1011Device(RowCount).R1011_Status.DeviceID)
                        .Sheets(DeviceNumber - 1).Visible = False
                    Next

                    '''set selected device sheets true
                    .ActiveSheetIndex = Device - 1
                    .Sheets(Device - 1).Visible = True 'Displays the Sheets
                    .Sheets(Device - 1).OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                    .Sheets(Device - 1).ColumnHeader.Visible = True
                    .Sheets(Device - 1).RowHeader.Visible = False

                    .Sheets(Device - 1).FrozenRowCount = 2
                    .Sheets(Device - 1).FrozenTrailingColumnCount = 0
                    .Sheets(Device - 1).FrozenTrailingRowCount = 0
                    .Sheets(Device - 1).ColumnCount = 19

                    .TabStripInsertTab = False ' added to not alow right click ad delete the device sheets
                    .Sheets(Device - 1).OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly

                    .ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
                    .ResumeLayout(False)
                    .PerformLayout()
                End With
            End If


        Catch ex As ArgumentException
            ErrorHandler.clsErrorHandler.LogError(ex)
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    Private Sub DeleteSheets(Device As Integer)
        Try

            With FpDataLogging
                .ActiveSheetIndex = Device - 1
                ' The sheet is only hidden, not removed, so the device-to-sheet index mapping
                ' still holds for a later MakeSheetsVisible.
                .Sheets(Device - 1).Visible = False
            End With
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

#End Region
End Class
