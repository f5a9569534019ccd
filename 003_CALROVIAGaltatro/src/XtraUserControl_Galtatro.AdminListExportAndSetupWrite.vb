' Shows the admin-only parameters in a grid, exports the report parameter list to an Excel
' workbook built from a template, and sends edited setup and lockout grid values to the selected
' controller. The write path starts at the confirmation click. That click sets the shared
' WritableModule, WriteDataRequest and WriteCommandInitialized flags and calls
' WriteToModule_FuncConfig_StandardModbus_Galtatro, which runs SetupParam, LockoutControlParam and
' DefrostParam and then RebootController. Each section compares grid cell text with the matching
' entry in objCoreGaltatroDevice.lstGaltatroParameters and writes only values that differ. Tab
' changes refresh the UI, and AdminLoggedin reveals the fifth tab page.
Imports CALROVIA.Galtatro.mdlGaltatroCommon
Imports CALROVIA.Galtatro.clsGaltatroMODBUS
Imports FarPoint.Win.Spread.CellType
Imports ErrorHandler
Imports DevExpress.Utils
Imports System.IO

Partial Public Class XtraUserControl_Galtatro
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private Function ShowAdminList(ByVal lstGaltatroParameters As List(Of clsGaltatroParameters)) As Boolean

        Try

            Dim lstAdminList As New List(Of clsGaltatroParameters)

            ' The filtered list only decides which of the two views is shown; the rows themselves
            ' are filled from the full list below.
            lstAdminList = lstGaltatroParameters.FindAll(Function(X) (X.VisibilityStatus = "PR1" OrElse X.VisibilityStatus = "PR2")).ToList

            If (lstAdminList.Count = 0) Then

                ' With no PR1 or PR2 parameter, the grid is hidden and the not-available label
                ' takes its place.
                fpSpreadAdminList.Visible = False
                lblAdminListNotAvailableMessage.Visible = True
            Else
                fpSpreadAdminList.Visible = True
                lblAdminListNotAvailableMessage.Visible = False

                ' List to display in Spread List.

                If fpSpreadAdminList.Sheets.Count > 0 Then

                    For Each objGaltatroParameters As clsGaltatroParameters In lstGaltatroParameters

                        ' Every parameter keeps a row at 2 + its position in the full list, and
                        ' non-admin rows are hidden rather than removed, so the sheet rows stay
                        ' aligned with lstGaltatroParameters. The first two rows sit above the data.
                        Dim RowIndex As Integer = lstGaltatroParameters.IndexOf(objGaltatroParameters)

                        If (objGaltatroParameters.VisibilityStatus = "PR1" Or objGaltatroParameters.VisibilityStatus = "PR2") Then

                            ' Only columns 2 and 3 are written here, with the value and unit; the
                            ' rest of each row is left as it already is on the sheet.
                            fpSpreadAdminList.Sheets(0).Cells(2 + RowIndex, 2).Text = objGaltatroParameters.ParameterValue
                            fpSpreadAdminList.Sheets(0).Cells(2 + RowIndex, 3).Text = objGaltatroParameters.Unit
                            fpSpreadAdminList.Sheets(0).Rows(2 + RowIndex).Visible = True
                        Else
                            fpSpreadAdminList.Sheets(0).Rows(2 + RowIndex).Visible = False
                        End If

                    Next
                End If

            End If

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

        Try

        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Any exception from the export is dropped here without being logged, unlike the other
    ''' handlers in this class.
    ''' </summary>
    Private Sub btnExportToExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportToExcel.Click
        Try
            ExporttoExcelAdmin()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The template is loaded first, so a missing template raises an exception before any dialog
    ''' appears, and the method ends silently.
    ''' </summary>
    Function ExporttoExcelAdmin()

        Try
            Dim WB As New FlexCel.XlsAdapter.XlsFile(Application.StartupPath + "\Templates\SampleGaltatro.xlsx")

            For Each objGaltatroParameters As clsGaltatroParameters In lstGaltatroParameters_ForReports
                ' The first parameter lands on sheet row 2, below the template's top row; a
                ' parameter at position 4 goes to row 6.
                Dim Rowlindex As Integer = lstGaltatroParameters_ForReports.IndexOf(objGaltatroParameters) + 2

                ' Column 1 holds a running number one less than the row, so row 2 is numbered 1
                ' and row 6 is numbered 5.
                WB.SetCellValue(Rowlindex, 1, Rowlindex - 1)
                WB.SetCellValue(Rowlindex, 2, objGaltatroParameters.Code)
                WB.SetCellValue(Rowlindex, 3, objGaltatroParameters.Description)
                WB.SetCellValue(Rowlindex, 4, objGaltatroParameters.Group)
                WB.SetCellValue(Rowlindex, 5, objGaltatroParameters.ParameterValue)
                WB.SetCellValue(Rowlindex, 6, objGaltatroParameters.RawValue)
                WB.SetCellValue(Rowlindex, 7, objGaltatroParameters.VisibilityStatus)

            Next

            Dim SaveFileDialog1 As New SaveFileDialog
            SaveFileDialog1.Filter = "Excel File | *.xlsx"

            Dim dlg1 As DialogResult
            dlg1 = SaveFileDialog1.ShowDialog()

            ' Cancelling discards the workbook built in memory; nothing is written to disk.
            If dlg1 = Windows.Forms.DialogResult.Cancel Then
                Exit Function
            End If

            ' If File exists the delete the file
            If IO.File.Exists(SaveFileDialog1.FileName) Then
                ' Deleting first means the chosen file is replaced rather than merged with.
                IO.File.Delete(SaveFileDialog1.FileName)
            End If

            ' Saving to designated folder with user input file name. With Path
            WB.Save(SaveFileDialog1.FileName)

            ' Opening Designated excel file, after saving.
            WB.Open(SaveFileDialog1.FileName)

        Catch ex As Exception

        End Try

    End Function

    Private Sub XtraTabControl_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles XtraTabControl.SelectedPageChanging
        Try
            ' SelectedPageChanging fires before the new page is shown, so the UI is refreshed on
            ' every tab switch.
            UpdateUI_Galtatro()
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Public Sub AdminLoggedin()
        Try
            ' Index 4 is the fifth page, counting from zero; if there are fewer pages, the error
            ' is only logged.
            XtraTabControl.TabPages.Item(4).PageVisible = True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub

    Private Sub btnWriteToDevice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearHistory.Click


        Try

            Dim MBoxResult1 As DialogResult = MessageBox.Show("Do you wish to update with new values? This will restart the controller", GaltatroTitle + " - " + Format(SelectedDeviceNo, "01"), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            ' The wait cursor is set before the answer is checked; the No branch puts back the
            ' default cursor itself.
            Me.Cursor = Cursors.WaitCursor
            If MBoxResult1 = DialogResult.Yes Then
                ' Yes raises the request flags for the selected device, then writes the grids to it.
                WriteCommandInitialized = True

                ' Pointing WritableModule at the selected device before raising WriteDataRequest
                ' ties the request to that device.
                WritableModule = SelectedDeviceNo

                WriteDataRequest = True
                WriteToModule_FuncConfig_StandardModbus_Galtatro()

            Else
                ' No clears the request and the target module, then leaves before any write.
                WriteDataRequest = False
                WritableModule = 0

                Me.Cursor = Cursors.Default
                Exit Sub

            End If


        Catch ex As Exception

            clsErrorHandler.LogError(ex)

        Finally

            ' Runs on every exit, including the Exit Sub in the No branch, so
            ' WriteCommandInitialized never stays set after this handler.
            WriteCommandInitialized = False

        End Try


    End Sub

    ''' <summary>
    ''' Setup, lockout and defrost values are written before the reboot, so the controller restarts
    ''' with them. Returns True only when every section was written without an error and
    ''' RebootController succeeds, and the completion message shows only then.
    ''' </summary>
    Public Function WriteToModule_FuncConfig_StandardModbus_Galtatro() As Boolean
        Dim WriteToModule As Boolean = False

        Try

            ' Assigning WritableModule here as well means direct callers also target the selected
            ' device, not only the click handler.
            WritableModule = SelectedDeviceNo

            ' VB's And does not short-circuit, so all three sections run and write even when an
            ' earlier one returns False.
            WriteToModule = SetupParam() And LockoutControlParam() And DefrostParam()


            ' RebootController is called even when a section failed; only the message and the True
            ' result depend on both.
            If RebootController() And WriteToModule Then

                MessageBox.Show("Write operation completed", GaltatroTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                WriteToModule = True
            Else

                WriteToModule = False
            End If

            Return WriteToModule

        Catch ex As Exception
            ' An exception returns whatever WriteToModule held at that point, False unless the
            ' sections had already succeeded.
            Return WriteToModule
        End Try
    End Function

    Function SetupParam()
        Try


            ' The cell is parsed before the comparison, so a non-numeric cell throws even when
            ' unchanged, and the later setup fields are skipped.
            Dim CFKSetupKeyValue As String = Single.Parse(fpSpreadSetupSection.ActiveSheet.Cells(2, 2).Text)


            ' The comparison is on raw text, so "5" in the grid against a stored "5.0" counts as a
            ' change and is written.
            If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "Cin").ParameterValue = fpSpreadSetupSection.ActiveSheet.Cells(2, 2).Text Then

                blnReturnValue = False

            Else


                ' The value is sent scaled by ten: a cell of 2.5 parses to 2.5 and is sent as
                ' "25".
                Dim InitsetupKeyStr As String = (CFKSetupKeyValue * 10)
                WriteParameter_Cin(InitsetupKeyStr)
                blnReturnValue = True

            End If

            Dim TolbandSetupValue As String = Single.Parse(fpSpreadSetupSection.ActiveSheet.Cells(3, 2).Text)
            Dim TolbandTempStr As String

            If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "CoU").ParameterValue = fpSpreadSetupSection.ActiveSheet.Cells(3, 2).Text Then

                blnReturnValue = False

            Else


                TolbandTempStr = (TolbandSetupValue * 10)
                WriteParameter_CoU(TolbandTempStr)
                blnReturnValue = True

            End If

            Dim SelectonCounter As String = ""

            ' An empty CPb value leaves SelectonCounter as an empty string, which is passed to the
            ' rEF write as it is.
            If Not objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "CPb").ParameterValue.Equals(String.Empty) Then

                SelectonCounter = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "CPb").ParameterValue

            End If

            Dim MinSelectoncounterValue As String = fpSpreadSetupSection.ActiveSheet.Cells(4, 2).Text

            If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "rEF").ParameterValue = fpSpreadSetupSection.ActiveSheet.Cells(4, 2).Text Then
                blnReturnValue = False
            Else


                ' rEF is written unscaled, straight from the cell text, together with the CPb
                ' value read above.
                WriteParameter_rEF(SelectonCounter, MinSelectoncounterValue)
                blnReturnValue = True

            End If

            Dim SelectiontimehalfTemp As String = Single.Parse(fpSpreadSetupSection.ActiveSheet.Cells(5, 2).Text)
            Dim SelectiontimehalfTempStr As String

            If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "SEt").ParameterValue = fpSpreadSetupSection.ActiveSheet.Cells(5, 2).Text Then

                blnReturnValue = False

            Else


                ' Same scaling as Cin and CoU: a cell of 1.5 is sent as "15".
                SelectiontimehalfTempStr = (SelectiontimehalfTemp * 10)
                WriteParameter_SEt(SelectiontimehalfTempStr)
                blnReturnValue = True

            End If
            ' blnReturnValue ends up holding only the last field's outcome; this method itself
            ' returns True whenever no exception occurs, whether or not anything was written.
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cells in rows 2 to 6, column 2, feed oCn, PEn, Utn, dLn and HPn in that order, without
    ''' scaling. Enumerable.Single throws when no parameter or more than one matches. The exception
    ''' skips the remaining writes and returns False; a run without one returns True.
    ''' </summary>
    Function LockoutControlParam()
        Try

            Dim Cin As String

            Cin = fpLockoutControl.ActiveSheet.Cells(2, 2).Text

            ' The companion diC value is read before the comparison, so a missing diC entry throws
            ' even when oCn is unchanged.
            Dim RxdCinvalue1 As String = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "diC").ParameterValue

            If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "oCn").ParameterValue = fpLockoutControl.ActiveSheet.Cells(2, 2).Text Then
                blnReturnValue = False
            Else


                ' Argument order differs between writers: oCn, Utn and HPn take the cell text
                ' first, while PEn and dLn take the device value first.
                WriteParameter_oCn(Cin, RxdCinvalue1)
                blnReturnValue = True
            End If


            Dim VSetVal As String

            VSetVal = fpLockoutControl.ActiveSheet.Cells(3, 2).Text

            Dim RxdVSetValue As String = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "dUA").ParameterValue

            If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "PEn").ParameterValue = fpLockoutControl.ActiveSheet.Cells(3, 2).Text Then
                blnReturnValue = False
            Else


                WriteParameter_PEn(RxdVSetValue, VSetVal)
                blnReturnValue = True
            End If

            Dim RxdMinsetval As String
            RxdMinsetval = fpLockoutControl.ActiveSheet.Cells(4, 2).Text

            ' Uot is read from the device list and passed with the grid's Utn text; only Utn is
            ' compared.
            Dim RxdUtn As String = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "Uot").ParameterValue

            If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "Utn").ParameterValue = fpLockoutControl.ActiveSheet.Cells(4, 2).Text Then
                blnReturnValue = False
            Else


                WriteParameter_Utn(RxdMinsetval, RxdUtn)
                blnReturnValue = True
            End If

            Dim RxdHwparameterval As String

            RxdHwparameterval = fpLockoutControl.ActiveSheet.Cells(5, 2).Text

            Dim RxdHestaParameter As String = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "dLi").ParameterValue

            If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "dLn").ParameterValue = fpLockoutControl.ActiveSheet.Cells(5, 2).Text Then
                blnReturnValue = False
            Else

                WriteParameter_dLn(RxdHestaParameter, RxdHwparameterval)
                blnReturnValue = True
            End If

            Dim hwalthalfselection As String

            hwalthalfselection = fpLockoutControl.ActiveSheet.Cells(6, 2).Text

            ' HPF is the companion value for HPn, read from the device list just as diC, dUA, Uot
            ' and dLi are for the fields above.
            Dim hwalthalfvalue As String = objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "HPF").ParameterValue

            If objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(X) X.ParameterCode = "HPn").ParameterValue = fpLockoutControl.ActiveSheet.Cells(6, 2).Text Then
                blnReturnValue = False
            Else


                WriteParameter_HPn(hwalthalfselection, hwalthalfvalue)
                blnReturnValue = True
            End If
            ' Like SetupParam, the return value ignores blnReturnValue, which holds only the HPn
            ' comparison result by now.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
