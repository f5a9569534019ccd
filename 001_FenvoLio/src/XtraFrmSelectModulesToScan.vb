Imports system
Imports System.Windows.Forms
''' <summary>
''' Dialog that restores five module-type check boxes from user settings and writes them back on Ok
''' or on close.
''' </summary>
Public Class XtraFrmSelectModulesToScan

    '*** This Function is to Load form after new opens ***
    Private Sub XtraFrmSelectModulesToScan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim P470 As Boolean
            Dim P510 As Boolean
            Dim CPA As Boolean
            Dim R1011 As Boolean
            Dim Galtatro As Boolean

            ' Items are paired with settings only by position in the designer's list: 0 ScanP470,
            ' 1 ScanP510, 2 ScanCPA, 3 ScanR1011, 4 ScanGaltatro. Reordering or inserting items
            ' shifts every pairing here and in SelectDevicesToScan.
            P470 = My.Settings.ScanP470
            P510 = My.Settings.ScanP510
            CPA = My.Settings.ScanCPA
            R1011 = My.Settings.ScanR1011
            Galtatro = My.Settings.ScanGaltatro

            If (P470) Then
                cmbSelectModuleToScan.Properties.Items(0).CheckState = CheckState.Checked
            Else
                cmbSelectModuleToScan.Properties.Items(0).CheckState = CheckState.Unchecked
            End If

            If (P510) Then
                cmbSelectModuleToScan.Properties.Items(1).CheckState = CheckState.Checked
            Else
                cmbSelectModuleToScan.Properties.Items(1).CheckState = CheckState.Unchecked
            End If

            If (CPA) Then
                cmbSelectModuleToScan.Properties.Items(2).CheckState = CheckState.Checked
            Else
                cmbSelectModuleToScan.Properties.Items(2).CheckState = CheckState.Unchecked
            End If

            If (R1011) Then
                cmbSelectModuleToScan.Properties.Items(3).CheckState = CheckState.Checked
            Else
                cmbSelectModuleToScan.Properties.Items(3).CheckState = CheckState.Unchecked
            End If

            If (Galtatro) Then
                cmbSelectModuleToScan.Properties.Items(4).CheckState = CheckState.Checked
            Else
                cmbSelectModuleToScan.Properties.Items(4).CheckState = CheckState.Unchecked
            End If


        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    '*** This Function is to Handle Click Event of Select Device to Scan Button ***
    Private Sub btnSetScanDevices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetScanDevices.Click

        Try
            ' Me.Close below raises FormClosing, which saves again, so Ok writes the same values
            ' twice.
            If (SelectDevicesToScan() = False) Then
                Exit Sub
            End If
            Me.Close()
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    '*** This Function is to Handle Close Event of Select Device to Scan Form ***
    Private Sub XtraFrmSelectModulesToScan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' A False result means saving threw; the dialog stays open only if the user chooses so.
        If (SelectDevicesToScan() = False) AndAlso MessageBox.Show("Close without saving the selection?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
        End If

    End Sub

    '*** This Function is to Save Selected Device to Scan, into Settings ***
    Private Function SelectDevicesToScan() As Boolean

        Try
            ' Only Checked is saved as True; any other state, such as Indeterminate, leaves the
            ' flag False.
            Dim P470 As Boolean = False
            Dim P510 As Boolean = False
            Dim CPA As Boolean = False
            Dim R1011 As Boolean = False
            Dim Galtatro As Boolean = False


            If (cmbSelectModuleToScan.Properties.Items(0).CheckState = CheckState.Checked) Then
                P470 = True
            ElseIf (cmbSelectModuleToScan.Properties.Items(0).CheckState = CheckState.Unchecked) Then
                P470 = False
            End If

            If (cmbSelectModuleToScan.Properties.Items(1).CheckState = CheckState.Checked) Then
                P510 = True
            ElseIf (cmbSelectModuleToScan.Properties.Items(1).CheckState = CheckState.Unchecked) Then
                P510 = False
            End If

            If (cmbSelectModuleToScan.Properties.Items(2).CheckState = CheckState.Checked) Then
                CPA = True
            ElseIf (cmbSelectModuleToScan.Properties.Items(2).CheckState = CheckState.Unchecked) Then
                CPA = False
            End If

            ' Item 3 goes to ScanR1011 and item 4 to ScanGaltatro, matching the load order.
            If (cmbSelectModuleToScan.Properties.Items(3).CheckState = CheckState.Checked) Then
                R1011 = True
            ElseIf (cmbSelectModuleToScan.Properties.Items(3).CheckState = CheckState.Unchecked) Then
                R1011 = False
            End If

            If (cmbSelectModuleToScan.Properties.Items(4).CheckState = CheckState.Checked) Then
                Galtatro = True
            ElseIf (cmbSelectModuleToScan.Properties.Items(4).CheckState = CheckState.Unchecked) Then
                Galtatro = False
            End If

            My.Settings.ScanP470 = P470
            My.Settings.ScanP510 = P510
            My.Settings.ScanCPA = CPA
            My.Settings.ScanR1011 = R1011
            My.Settings.ScanGaltatro = Galtatro


            My.Settings.Save()
            Return True
        Catch ex As Exception
            ' After logging and telling the user, the function returns False.
            ErrorHandler.clsErrorHandler.LogError(ex)
            MessageBox.Show("The selection could not be saved: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

End Class
