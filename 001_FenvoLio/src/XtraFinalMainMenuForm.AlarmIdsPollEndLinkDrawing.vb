' Part of the main menu form. It builds a fixed integer-to-integer lookup of alarm ids, finishes a
' background poll by restoring the interface, and custom-paints nav bar links. The lookup is
' filled once into the shared dicTbALmId. The completion handler runs when BackgroundWorker1 ends:
' it restarts the countdown, shows the results and re-enables the four user controls. The drawing
' handler only takes over for links whose caption contains "Address" and that are hot or pressed;
' it leaves all others to the default painting.
Imports CALROVIA.P510
Imports CALROVIA.P47
Imports CALROVIA.R1011
Imports CALROVIA.Galtatro
Imports CALROVIA.Galtatro.mdlGaltatroCommon
Imports System.ComponentModel
Imports DevExpress.XtraSplashScreen
Imports CALROVIA.CPA

Partial Public Class XtraFinalMainMenuForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Clears dicTbALmId, then maps keys 0 to 69 onto values 0 to 56. Keys 0 to 13 map to
    ''' themselves. After that, some consecutive keys share a value, so the mapping cannot be
    ''' reversed uniquely. Clearing first means a repeated call starts from empty instead of
    ''' re-adding keys that already exist.
    ''' </summary>
    Private Sub InitialiseTbALmId()
        dicTbALmId.Clear()

        dicTbALmId.Add(0, 0)
        dicTbALmId.Add(1, 1)
        dicTbALmId.Add(2, 2)
        dicTbALmId.Add(3, 3)
        dicTbALmId.Add(4, 4)
        dicTbALmId.Add(5, 5)
        dicTbALmId.Add(6, 6)
        dicTbALmId.Add(7, 7)
        dicTbALmId.Add(8, 8)
        dicTbALmId.Add(9, 9)
        dicTbALmId.Add(10, 10)
        dicTbALmId.Add(11, 11)
        dicTbALmId.Add(12, 12)
        dicTbALmId.Add(13, 13)
        ' Key 14 maps to 13, the same value as key 13. From here on, each value trails its key.
        dicTbALmId.Add(14, 13)
        dicTbALmId.Add(15, 14)
        dicTbALmId.Add(16, 15)
        dicTbALmId.Add(17, 15)
        dicTbALmId.Add(18, 16)
        dicTbALmId.Add(19, 16)
        dicTbALmId.Add(20, 17)
        dicTbALmId.Add(21, 17)
        dicTbALmId.Add(22, 18)
        dicTbALmId.Add(23, 18)
        dicTbALmId.Add(24, 19)
        dicTbALmId.Add(25, 19)
        dicTbALmId.Add(26, 20)
        dicTbALmId.Add(27, 20)
        dicTbALmId.Add(28, 21)
        dicTbALmId.Add(29, 22)
        dicTbALmId.Add(30, 23)
        dicTbALmId.Add(31, 24)
        dicTbALmId.Add(32, 24)
        dicTbALmId.Add(33, 25)
        dicTbALmId.Add(34, 26)
        dicTbALmId.Add(35, 27)
        dicTbALmId.Add(36, 28)
        dicTbALmId.Add(37, 28)
        dicTbALmId.Add(38, 29)
        dicTbALmId.Add(39, 30)
        dicTbALmId.Add(40, 31)
        dicTbALmId.Add(41, 32)
        dicTbALmId.Add(42, 33)
        dicTbALmId.Add(43, 34)
        dicTbALmId.Add(44, 35)
        dicTbALmId.Add(45, 36)
        dicTbALmId.Add(46, 37)
        dicTbALmId.Add(47, 38)
        dicTbALmId.Add(48, 39)
        dicTbALmId.Add(49, 40)
        dicTbALmId.Add(50, 41)
        dicTbALmId.Add(51, 42)
        dicTbALmId.Add(52, 43)
        dicTbALmId.Add(53, 44)
        dicTbALmId.Add(54, 45)
        dicTbALmId.Add(55, 46)
        dicTbALmId.Add(56, 47)
        dicTbALmId.Add(57, 48)
        dicTbALmId.Add(58, 49)
        dicTbALmId.Add(59, 49)
        dicTbALmId.Add(60, 50)
        dicTbALmId.Add(61, 51)
        dicTbALmId.Add(62, 52)
        dicTbALmId.Add(63, 53)
        dicTbALmId.Add(64, 53)
        dicTbALmId.Add(65, 54)
        dicTbALmId.Add(66, 55)
        dicTbALmId.Add(67, 55)
        dicTbALmId.Add(68, 56)
        ' Key 69, which maps to 56, is the highest key, so larger ids have no entry.
        dicTbALmId.Add(69, 56)

    End Sub


    ''' <summary>
    ''' Runs when the background poll finishes and hands its completion arguments to
    ''' ShowPollResults. If blnCloseApp is set, nothing is restarted or re-enabled.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try

            If blnCloseApp Then Return
            tmrCountDown.Start()
            Application.UseWaitCursor = False
            ShowPollResults(e)

            ' Buttons on all four device controls are switched back on only after the results have
            ' been shown.
            XtraUserControl_4701.EnableDisableButton(True)
            XtraUserControl_5101.EnableDisableButton(True)
            XtraUserControl_CPA1.EnableDisableButton(True)
            XtraUserControl_R10111.EnableDisableButton(True)

            BarStaticItmMsg.Caption = ""

        Catch ex As Exception
            ' An exception in any earlier step is logged here, and the steps after it in the Try
            ' block do not run.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub


    'Draw the hot or pressed address links
    'with uniform colour
    Private Sub navBarCtrlViewDevices_CustomDrawLink(sender As Object, e As DevExpress.XtraNavBar.ViewInfo.CustomDrawNavBarElementEventArgs) Handles navBarCtrlViewDevices.CustomDrawLink
        Try
            ' The match is case-sensitive. Captions without "Address" keep the default drawing
            ' because Handled is left False.
            If e.Caption.ToString.Contains("Address") = False Then Return
            If e.ObjectInfo.State = DevExpress.Utils.Drawing.ObjectState.Normal Then Exit Sub ' return to default draw of the links
            ' States other than Hot and Pressed also fall through with Handled still False.
            If (e.ObjectInfo.State = DevExpress.Utils.Drawing.ObjectState.Hot) Or (e.ObjectInfo.State = DevExpress.Utils.Drawing.ObjectState.Pressed) Then
                Dim fillBrush As System.Drawing.Drawing2D.LinearGradientBrush
                Dim imgRect As Rectangle
                Dim objRect As Rectangle = e.RealBounds
                ' Shrinks the link bounds by one pixel on each side before the image and text are
                ' laid out.
                objRect.Inflate(-1, -1)

                Dim s As New StringFormat()
                s.LineAlignment = StringAlignment.Center
                Dim li As DevExpress.XtraNavBar.ViewInfo.NavLinkInfoArgs = CType(e.ObjectInfo, DevExpress.XtraNavBar.ViewInfo.NavLinkInfoArgs)
                Dim textRect As RectangleF
                If li.Link.Group.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Small Then
                    imgRect = objRect
                    ' Centres a 32-pixel-wide image: a 100-pixel link is inflated by -(100-32)/2 =
                    ' -34 on each side and by -2 vertically. The text sits in a band at the bottom
                    ' that is as tall as the measured caption.
                    imgRect.Inflate(CInt(-(objRect.Width - 32) / 2), -2)
                    Dim sz As SizeF = e.Graphics.MeasureString(e.Caption, e.Appearance.Font)
                    Dim textHeight = sz.Height
                    textRect = New RectangleF(objRect.Left, objRect.Bottom - textHeight, objRect.Width, textHeight)
                    s.Alignment = StringAlignment.Center
                Else
                    ' With larger group images, a 16-pixel image is offset 8 right and 2 down, and
                    ' the text starts 37 pixels in.
                    imgRect = objRect
                    imgRect.Width = 16
                    imgRect.Offset(8, 2)
                    textRect = New RectangleF(objRect.Left + 37, objRect.Top, objRect.Width - 23, objRect.Height)
                    s.Alignment = StringAlignment.Near
                End If

                If e.ObjectInfo.State = DevExpress.Utils.Drawing.ObjectState.Hot Then
                    fillBrush = New System.Drawing.Drawing2D.LinearGradientBrush(objRect, Color.Orange, Color.White, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
                    ' A hot link moves its image and text 4 pixels right and 1 down.
                    imgRect.Offset(4, 1)
                    textRect.Offset(4, 1)
                Else
                    fillBrush = New System.Drawing.Drawing2D.LinearGradientBrush(objRect, Color.White, Color.Orange, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
                End If
                e.Appearance.ForeColor = System.Drawing.Color.Black
                fillBrush.Dispose()

                Using backBrush As New SolidBrush(Color.LimeGreen)
                    ' Fills the full RealBounds, not the inset rectangle, so the whole default
                    ' background is covered.
                    e.Graphics.FillRectangle(backBrush, e.RealBounds)
                End Using
                If e.Image IsNot Nothing Then
                    e.Graphics.DrawImageUnscaled(e.Image, imgRect)
                End If
                Using textBrush As New SolidBrush(Color.WhiteSmoke)
                    e.Graphics.DrawString(e.Caption, e.Appearance.Font, textBrush, textRect, s)
                End Using
                ' Setting Handled stops the nav bar from painting its own link over this drawing.
                ' After an exception, it stays False.
                e.Handled = True
            End If
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub


End Class
