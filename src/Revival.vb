Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Management
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.PictureBox
Imports System.ComponentModel.TypeConverter
Imports System.Drawing.Printing
Public Class Revival
    Private Sub Revival_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Waitpic.Visible = False
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' A lost connection is detected only by these two phrases in the browser's own error page
        ' text.
        If WebBrowser1.DocumentText.Contains("Navigation to the webpage was canceled") Or WebBrowser1.DocumentText.Contains("This program cannot display the webpage") Then
            Waitpic.Visible = False
            Dim msgstring As String = "Your Internet Connection Has Been Lost"
            Dim msgtitle As String = "Perfect Agent Plus"
            Dim msgbuttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim msgresult As DialogResult = MessageBox.Show(msgstring, msgtitle, msgbuttons, MessageBoxIcon.Warning)
            If msgresult = Windows.Forms.DialogResult.OK Then
                ' This closes the whole application, not just this form.
                Application.Exit()
            Else
            End If
        End If
        ' Runs on every completed load, so the wait picture is hidden whether or not an error page
        ' was found.
        Waitpic.Visible = False
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The wait picture stays up until DocumentCompleted hides it.
        Waitpic.Visible = True
        WebBrowser1.Navigate(WebLink.ai.GO("l", TextBox1.Text, "", "", "", "", ""))

    End Sub

    Private Sub SaveImage()
        'Ensure that the control has a document
        'before trying to capture it.
        If WebBrowser1.Document Is Nothing Then Exit Sub

        Dim w As Integer = WebBrowser1.Size.Width
        Dim h As Integer = WebBrowser1.Size.Height
        Try
            'if webbrowser1 size is lesser than the size
            'of the content inside it, then this will ensure that the 
            'entire content is captured. Else the bitmap will only have 
            'the visible control part
            ' cw holds the content height and ch the width, so Size(ch, cw) below is width by
            ' height.
            Dim cw As Integer = WebBrowser1.Document.Body.ScrollRectangle.Height
            Dim ch As Integer = WebBrowser1.Document.Body.ScrollRectangle.Width
            ' The control is grown to the full content size so DrawToBitmap draws the whole page,
            ' then set back to w by h after saving.
            WebBrowser1.Size = New Size(ch, cw)


            'Create a new bitmap of the size of the WebBrowser control.
            Dim bitmap As New Bitmap(ch, cw)

            'Now draw the WebBrowser control inside the bitmap
            WebBrowser1.DrawToBitmap(bitmap, New Rectangle(0, 0, bitmap.Width, bitmap.Height))

            Dim st As String = Application.StartupPath

            Dim pb As New PictureBox

            'convert the bitmap to image
            Dim i As Image
            Dim img As New Bitmap(CType(bitmap, Image))

            ' Only the top-left 360x290 pixels of the capture are kept, with no scaling, because
            ' the source and target rectangles are the same size. A 900x1200 page yields just that
            ' corner.
            Dim resizedImage As New Bitmap(360, 290)
            Using g As Graphics = Graphics.FromImage(resizedImage)
                g.DrawImage(img, New Rectangle(0, 0, 360, 290), New Rectangle(0, 0, 360, 290), GraphicsUnit.Pixel)
            End Using
            img.Dispose()
            bitmap.Dispose()
            pb.Dispose()
            'Save the Bitmap as Jpeg if file directory does not exist create PT & save as jpeg

            If Not System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT") Then
                System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT")
            End If

            'checking file exist or not
            If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT" & "\" & "Rev" & TextBox1.Text & ".jpg") Then
                ' An older snapshot for the same policy number is replaced. Policy 12345 saves as
                ' Desktop\PT\Rev12345.jpg.
                System.IO.File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT" & "\" & "Rev" & TextBox1.Text & ".jpg")

            End If
            resizedImage.Save(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\PT" & "\" & "Rev" & TextBox1.Text & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            resizedImage.Dispose()
            resizedImage = Nothing

            'Restore the original size of the control
            WebBrowser1.Size = New Size(w, h)

        Catch ex As Exception
            WebBrowser1.Size = New Size(w, h)
            MessageBox.Show(ex.Message, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Shown only when the save succeeded, since the error path exits first.
        MsgBox("Image Saved.", MsgBoxStyle.Information, "Policy Tracker")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SaveImage()
    End Sub

End Class
