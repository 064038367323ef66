''' <summary>
''' Loads a page into the embedded browser and saves a snapshot of it. Button1 shows the wait
''' picture, calls Main.CheckKey, then navigates to the address that WebLink.ai.GO returns for "j"
''' and the TextBox1 text. The wait picture stays visible until DocumentCompleted fires. Button3
''' saves the top-left 500 by 500 pixels of the loaded page as a JPEG named from that same TextBox1
''' text in a PT folder on the desktop.
''' </summary>
Public Class STATUS

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Waitpic.Visible = True
        Main.CheckKey()
        WebBrowser1.Navigate(WebLink.ai.GO("j", TextBox1.Text, "", "", "", "", ""))
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Waitpic.Visible = False
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        SaveImage()
    End Sub

    Private Sub SaveImage()

        ' With no page loaded there is nothing to capture, so no message is shown.
        If WebBrowser1.Document Is Nothing Then
            Exit Sub
        End If

        Dim sizes As Size = WebBrowser1.Size
        Dim bmp As Bitmap = Nothing
        Dim bmm As Bitmap = Nothing
        Dim bmm2 As Bitmap = Nothing
        Try

            Dim visibleWidth As Integer = sizes.Width
            Dim visibleHeight As Integer = sizes.Height
            ' The resize below takes the body's scroll width and then its scroll height, so the
            ' browser grows to show the whole page; a 1200 by 3000 page gives a 1200 by 3000
            ' bitmap.
            Dim pageWidth As Integer = WebBrowser1.Document.Body.ScrollRectangle.Height
            Dim pageHeight As Integer = WebBrowser1.Document.Body.ScrollRectangle.Width

            WebBrowser1.Size = New Size(pageHeight, pageWidth)
            bmp = New Bitmap(pageHeight, pageWidth)
            WebBrowser1.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))

            Dim strPath As String = Application.StartupPath
            Dim pc As New PictureBox
            bmm = New System.Drawing.Bitmap(bmp)
            ' Only the top-left 500 by 500 pixels are kept; on a smaller page the rest of the
            ' image stays unpainted.
            bmm2 = New System.Drawing.Bitmap(500, 500)
            Using gx As Graphics = Graphics.FromImage(bmm2)
                gx.DrawImage(bmm, New Rectangle(0, 0, 500, 500), New Rectangle(0, 0, 500, 500), GraphicsUnit.Pixel)
            End Using
            If Not System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT") Then
                System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT")
            End If
            ' Deleting first makes a later save for the same TextBox1 text replace the earlier
            ' file.
            If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT\" & "PS" & TextBox1.Text & ".jpg") Then
                System.IO.File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT\" & "PS" & TextBox1.Text & ".jpg")
            End If
            bmm2.Save(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT\" & "PS" & TextBox1.Text & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            bmm2.Dispose()
            ' Setting it to Nothing makes Finally skip a second dispose.
            bmm2 = Nothing

            WebBrowser1.Size = New Size(visibleWidth, visibleHeight)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Finally still runs, so the browser size is restored and the bitmaps are freed, but
            ' the success message is skipped.
            Exit Sub
        Finally
            WebBrowser1.Size = sizes
            If bmm2 IsNot Nothing Then bmm2.Dispose()
            If bmm IsNot Nothing Then bmm.Dispose()
            If bmp IsNot Nothing Then bmp.Dispose()
        End Try

        MsgBox("Image Saved.", MsgBoxStyle.Information, "Perfect Agent Plus")
    End Sub

    Private Sub PolicySt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait picture stays hidden until a lookup starts.
        Waitpic.Visible = False

    End Sub
End Class
