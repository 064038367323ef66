' Handles this form's inputs and builds the presentation. Key handlers keep the age and budget
' boxes to digits, and leaving the date of birth resets the age and term ages. Button2 calls
' CalculateAllValue and then ShowPre, which checks the grid, copies input values into sss and
' calls StartPro. ImageFind gives a cover image from the startup folder or a blank white one.
Imports PdfSharp.Drawing
Partial Public Class Pen815
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks for Images\Cover\Perfect\&lt;a&gt;.jpg under the startup path, so a = "X" loads X.jpg;
    ''' a missing folder or file returns the blank 800x800 image.
    ''' </summary>
    Private Function ImageFind(ByVal a As String)
        Dim bm As New Bitmap(800, 800)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.Clear(Color.White)
        g.Dispose()
        Dim x1 As XImage = ToXImage(bm)
        bm.Dispose()
        If System.IO.Directory.Exists(Application.StartupPath & "\Images\Cover\Perfect\") Then
            If System.IO.File.Exists(Application.StartupPath & "\Images\Cover\Perfect\" & a & ".jpg") Then
                Dim x As XImage
                x = XImage.FromFile(Application.StartupPath & "\Images\Cover\Perfect\" & a & ".jpg")
                Return x

            Else
                Return x1
            End If

        Else
            Return x1
        End If

    End Function
    Private Sub ShowPre()
        Dim i As Integer = DataGridView5.Rows.Count
        ' Fewer than four grid rows means values were not calculated, so it stops before any sss
        ' slot is written.
        If i < 4 Then
            MsgBox("Please Calculate All Value.", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        ' Val reads the leading number and gives 0 for empty text; from-age "35" yields "34" here,
        ' an empty box "-1".
        sss(1) = CStr(Val(txtFromAge.Text) - 1)
        sss(3) = CStr(Val(txtAge.Text))
        sss(5) = CStr(Val(txtFromAge.Text))
        sss(7) = CStr(Val(txtFromAge.Text))
        sss(8) = CStr(Val(txtToAge.Text))
        sss(10) = CStr(Val(txtFromAge.Text) - 1)
        sss(11) = txttitle.Text + " " + txtName.Text
        sss(12) = CStr(Val(txtFromAge.Text))
        sss(13) = CStr(Val(txtToAge.Text))
        sss(14) = CStr(Val(txtYlyPrmBudget.Text))
        sss(16) = ComboTRH.Text
        sss(17) = GDComboAgencyCode.Text


        StartPro()

    End Sub

    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        ' Code 8 is backspace; any other key outside 48–57 ('0'–'9') is dropped.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub


    Private Sub txtYlyPrmBudget_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYlyPrmBudget.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        txtName.CharacterCasing = CharacterCasing.Upper
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Common.SAVEPDF(AxAcroPDF1, "PN815")
    End Sub

    Private Sub txtAge_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAge.Leave
        FillTermAges(Me, 15, 35, 75)
    End Sub

    Private Sub txtDOB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOB.Leave
        ' Age is recomputed against DOC first, so the term ages refill from the new age.
        txtAge.Text = AgeFromDOB(txtDOB.Value, DOC.Value)
        FillTermAges(Me, 15, 35, 75)
    End Sub

    ''' <summary>Show Presentation: works out all values, then writes and shows the PDF.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Calculation runs first so the grid holds rows when ShowPre checks them.
        CalculateAllValue()
        ShowPre()
    End Sub

End Class
