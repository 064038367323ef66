' Form whose buttons open the CoverImage form and write pictures out as JPEG files under the
' application's startup folder, while its other handlers do nothing.
Partial Public Class images
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Show is modeless and uses the default form instance, so repeated clicks reuse one
        ' CoverImage window.
        My.Forms.CoverImage.Show()


    End Sub


    Private Sub images_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PicEndo8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicEndo8.Click

    End Sub

    Private Sub PicMoney5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicMoney5.Click

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Each click overwrites the same fixed file name, and the Images folder must already exist
        ' because Save does not create it.
        PiclicLogo.Image.Save(Application.StartupPath & "\Images\" & "4UI4b44" & ".jpg", Imaging.ImageFormat.Jpeg)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim ctl As Control
        ' Only direct children of the form are visited, so PictureBoxes nested in GroupBoxes are
        ' skipped.
        For Each ctl In Me.Controls
            If TypeOf ctl Is PictureBox AndAlso ctl.BackgroundImage IsNot Nothing Then
                ' This saves BackgroundImage rather than Image, named after the control, e.g.
                ' PicEndo8 becomes Images\kk\PicEndo8.jpg.
                ctl.BackgroundImage.Save(Application.StartupPath & "\Images\kk\" & ctl.Name & ".jpg", Imaging.ImageFormat.Jpeg)
            End If
        Next
    End Sub

End Class
