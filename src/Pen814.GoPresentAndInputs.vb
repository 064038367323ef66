' Handles input and presentation for the form: key filters keep the age and budget boxes to
' digits, and leaving the age or date-of-birth box refreshes the term ages. Button2 calculates and
' then calls GoPresent, which copies the entered ages, name, budget and combo choices into the
' shared sss array before StartPro runs. ImageFind supplies a cover image for PdfSharp and falls
' back to a blank white page.
Imports PdfSharp.Drawing

Partial Public Class Pen814
    Inherits System.Windows.Forms.Form

    Private Function ImageFind(ByVal a As String)


        ' A blank 800x800 white image is built first as the fallback, and it is built even when
        ' the cover file exists.
        Dim bmp As New Bitmap(800, 800)
        Dim imgs As Graphics = Graphics.FromImage(bmp)
        imgs.Clear(Color.White)
        imgs.Dispose()
        Dim aa As XImage = ToXImage(bmp)
        bmp.Dispose()
        ' Returns the JPG named a from Images\Cover\Perfect under the startup folder; a missing
        ' folder or file gives the blank image.
        If (System.IO.Directory.Exists(Application.StartupPath & "\Images\Cover\Perfect\")) Then
            If (System.IO.File.Exists(Application.StartupPath & "\Images\Cover\Perfect\" & a & ".jpg")) Then
                Dim img As XImage = XImage.FromFile(Application.StartupPath & "\Images\Cover\Perfect\" & a & ".jpg")
                Return img
            Else
                Return (aa)
            End If
        Else
            Return (aa)
        End If

    End Function
    Private Sub GoPresent()
        Dim cnt As Integer = DataGridView5.Rows.Count
        ' Fewer than four grid rows is treated as values not yet calculated, so nothing is passed
        ' to StartPro.
        If cnt < 4 Then
            MsgBox("Please Calculate All Value.", MsgBoxStyle.Critical, q.strCompany)
        Else
            ' Val gives 0 for empty or non-numeric text; with a from-age of 30, slots 1 and 10 get
            ' 29 and slots 5, 7 and 12 get 30.
            sss(1) = Val(txtFromAge.Text) - 1
            sss(3) = Val(txtAge.Text)

            sss(5) = Val(txtFromAge.Text)
            sss(7) = Val(txtFromAge.Text)
            sss(8) = Val(txtToAge.Text)
            sss(10) = Val(txtFromAge.Text) - 1
            sss(11) = txttitle.Text & " " & txtName.Text
            sss(12) = Val(txtFromAge.Text)
            sss(13) = Val(txtToAge.Text)
            sss(14) = Val(txtYlyPrmBudget.Text)
            sss(16) = ComboTRH.Text
            sss(17) = GDComboAgencyCode.Text

            StartPro()
        End If
    End Sub


    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        'Textbox allow only the numeric
        If (Asc(e.KeyChar) <> 8) Then
            ' Backspace (8) passes; any key outside '0' to '9' (48 to 57) is swallowed.
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtYlyPrmBudget_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYlyPrmBudget.KeyPress
        'Textbox allow only the numeric
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        txtName.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub txtAge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAge.TextChanged

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Common.SAVEPDF(AxAcroPDF1, "PN814")

    End Sub

    Private Sub txtAge_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAge.Leave
        FillTermAges(Me, 12, 35, 75)
    End Sub

    Private Sub txtDOB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOB.Leave
        ' Age is recomputed from the birth date and DOC, then the same term-age refill as leaving
        ' txtAge runs.
        txtAge.Text = AgeFromDOB(txtDOB.Value, DOC.Value)
        FillTermAges(Me, 12, 35, 75)
    End Sub

    ''' <summary>Show Presentation: works out all values, then writes and shows the PDF.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CalculateAllValue()
        GoPresent()
    End Sub

End Class
