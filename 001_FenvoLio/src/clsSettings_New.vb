' Hides the application-config control on the main menu form and resets its auto-scan flags. Each
' public method catches exceptions and passes them to LogError.
Imports ErrorHandler.clsErrorHandler

Public Class clsSettings_New
#Region "Member Variables"
#End Region

#Region "Member Functions"

    ''' <summary>
    ''' The control ends up hidden twice, once inside LoadDefault_P470 and once here.
    ''' </summary>
    Public Sub LoadDefaults()
        ''Load P470 default parameters
        LoadDefault_P470()

        Try
            With XtraFinalMainMenuForm
                .uctrlAppConfig.Visible = False

            End With

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Public Sub LoadDefault_P470()
        Try

            With XtraFinalMainMenuForm
                .uctrlAppConfig.Visible = False

            End With
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Marks auto-scanning finished and disabled on the main form under a wait cursor.
    ''' </summary>
    Public Sub AutoScanningofCPAModules()
        Try
            With XtraFinalMainMenuForm
                .Cursor = Cursors.WaitCursor
                Try
                    .blnAutoScanningFinished = True
                    .blnAutoScanDevice = False

                    .boolDoneCntDn = False
                Catch ex As Exception
                    ' If setting the form flags throws, manual scanning is cleared instead. The
                    ' cursor is still restored below, because this inner catch swallows the error.
                    blnManualScan = False

                End Try
                .Cursor = Cursors.Default
                If IsNothing(bytScannedDevice) = True Then
                    GoTo NextCode
                End If

NextCode:        End With

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


#End Region

End Class
