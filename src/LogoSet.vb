''' <summary>
''' Settings / Logo: the logo drawn on the presentations (GeneratePresentation, GeneratePresentationNew
''' read Images\Cover\Perfect\ plus img1 of NewImageLocations row IC1). Browse picks a picture,
''' Save copies it into that folder and stores its file name in img1.
''' </summary>
Public Class LogoSet
    ''' <summary>
    ''' The picture chosen with Browse; empty until one is chosen.
    ''' </summary>
    Dim chosenFile As String = ""

    Private Sub LogoSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Common.InsertImage()
        Dim logo As String = Application.StartupPath & "\Images\Cover\Perfect\" & Common.GetImage()(0)
        If System.IO.File.Exists(logo) Then PictureBox1.ImageLocation = logo
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlg As New OpenFileDialog()
        dlg.Filter = "Pictures|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        If dlg.ShowDialog() = DialogResult.OK Then
            chosenFile = dlg.FileName
            PictureBox1.ImageLocation = chosenFile
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If chosenFile = "" Then
            MsgBox("Please Choose the Logo First.", MsgBoxStyle.Information, m.strCompany)
            Exit Sub
        End If
        Dim folder As String = Application.StartupPath & "\Images\Cover\Perfect\"
        System.IO.Directory.CreateDirectory(folder)
        Dim name As String = System.IO.Path.GetFileName(chosenFile)
        If Not String.Equals(System.IO.Path.GetFullPath(chosenFile), System.IO.Path.GetFullPath(folder & name), StringComparison.OrdinalIgnoreCase) Then
            System.IO.File.Copy(chosenFile, folder & name, True)
        End If
        Common.ProposalUpdate("img1", name)
        MsgBox("Logo Saved.", MsgBoxStyle.Information, m.strCompany)
    End Sub
End Class
