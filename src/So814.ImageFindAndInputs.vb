' Picks a cover image for the selected language and limits what can be typed into three text
' boxes. ImageFind reads two radio buttons on GeneratePresentation to choose a language folder. It
' returns the JPEG named after its argument, or a blank white 800x800 image when the folder or
' file is missing.
Imports System.IO

Partial Public Class So814
    Inherits System.Windows.Forms.Form

    Private Function ImageFind(ByVal a As String)
        ' English is the default when neither radio button is checked; if both are checked, the
        ' Hindi check runs second and wins.
        Dim lang = "English"
        Dim img As PdfSharp.Drawing.XImage
        If GeneratePresentation.RadioButton1.Checked = True Then
            lang = "English"
        End If
        If GeneratePresentation.RadioButton2.Checked = True Then
            lang = "Hindi"
        End If


        ' The white placeholder is built before any file check so that both the missing-folder and
        ' the missing-file branches can return it; it goes through ToXImage before the bitmap is
        ' disposed.
        Dim newb As Bitmap = New Bitmap(800, 800)
        Dim m As Graphics = Graphics.FromImage(newb)
        m.Clear(Color.White)
        m.Dispose()
        Dim xim As PdfSharp.Drawing.XImage = ToXImage(newb)
        newb.Dispose()

        If Directory.Exists(Application.StartupPath & "\Images\Cover\" & lang & "\") Then
            ' Example: with Hindi selected and a = "X", the path is
            ' StartupPath\Images\Cover\Hindi\X.jpg.
            If File.Exists(Application.StartupPath & "\Images\Cover\" & lang & "\" & a & ".jpg") Then
                img = PdfSharp.Drawing.XImage.FromFile(Application.StartupPath & "\Images\Cover\" & lang & "\" & a & ".jpg")
                Return img
            Else
                Return xim
            End If
        Else
            Return xim
        End If
    End Function


    Private Sub txtAge_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAge.TextChanged

    End Sub

    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        ' Only backspace (8) and the digits 0-9 (48-57) get through.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtYlyPrmBudget_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYlyPrmBudget.KeyPress
        ' This applies the same rule as the age box: only backspace and 0-9 are let through.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        ' Upper casing is set on each key release rather than once, so it only takes effect after
        ' the first key is let go.
        txtName.CharacterCasing = CharacterCasing.Upper
    End Sub

End Class
