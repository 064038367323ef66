' Form logic for plan 814/815: it validates typed input, rebuilds the term and age lists whenever
' the age, date of birth or plan changes, and copies form values into sss before calling StartPro.
' ImageFind supplies a cover image, and Button1 saves the displayed PDF.
Imports System.Data.SQLite
Imports System.IO
Imports System.Printing
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Resources
Imports System.Net.Mail

Partial Public Class SO814815
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the JPEG named a from Images\Cover\Perfect under the startup folder, or a blank
    ''' white 800x800 image if either the folder or the file is missing; with no declared return
    ''' type the result is typed Object.
    ''' </summary>
    Private Function ImageFind(ByVal a As String)
        Dim bm As New Bitmap(800, 800)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.Clear(Color.White)
        g.Dispose()
        Dim image As PdfSharp.Drawing.XImage
        image = ToXImage(bm)
        bm.Dispose()
        If Directory.Exists(Application.StartupPath & "\Images\Cover\Perfect\") Then
            If File.Exists(Application.StartupPath & "\Images\Cover\Perfect\" & a & ".jpg") Then
                Dim images As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromFile(Application.StartupPath & "\Images\Cover\Perfect\" & a & ".jpg")
                Return images
            Else
                Return image
            End If
        Else
            Return image
        End If
    End Function
    ''' <summary>
    ''' Needs at least 4 rows in DataGridView5, otherwise only a message shows. Val turns
    ''' non-numeric text into 0, so an empty txtFromAge gives sss(1) = -1.
    ''' </summary>
    Private Sub GoPresent()
        Dim RowCount As Integer = DataGridView5.Rows.Count
        If RowCount < 4 Then
            MsgBox("Please Calculate All Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, q.strCompany)
        Else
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
   
    Private Sub txtAge_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAge.KeyPress
        ' Backspace (code 8) always passes, and only digits 48 to 57 are accepted otherwise.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Same digit-only rule as txtAge, so the budget cannot take a decimal point.
    ''' </summary>
    Private Sub txtYlyPrmBudget_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYlyPrmBudget.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub


    Private Sub txtName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtName.KeyUp
        txtName.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub txtAge_TextChanged(sender As Object, e As EventArgs) Handles txtAge.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Common.SAVEPDF(AxAcroPDF1, "PN814815")
    End Sub

    Private Sub txtPlan_SelectedIndexChanged(sender As Object, e As EventArgs)
        FillPolTerm(14)
    End Sub

    Private Sub txtToAge_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtToAge.SelectedIndexChanged
        ' Counts settlement years past the last maturity age: with last age 75, picking 78 gives
        ' 78 - 75 + 1 = 4, and any age below 75 gives 1.
        Dim CountTermAge As Integer = txtToAge.Text - Val(txtLastAge.Text)
        If CountTermAge < 0 Then
            txtSO.Text = "1"
        Else
            txtSO.Text = CountTermAge + 1
        End If
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Fills the term and age lists for the plan. To ages run up to 9 years past the last
    ''' maturity age (txtLastAge); the years past it are paid by the settlement option (txtSO).
    ''' </summary>
    Private Sub FillPolTerm(ByVal plancode As Object)
        ' Plan 815 passes 15 where other plans pass 12; the 35 and 75 arguments are the same for
        ' both.
        If txtPlan.Text = "815" Then
            FillTermAges(Me, 15, 35, 75)
        Else
            FillTermAges(Me, 12, 35, 75)
        End If
        ' Stops before txtLastAge is set if FillTermAges added no ages.
        If txtToAge.Items.Count = 0 Then Exit Sub
        ' The selection left by FillTermAges becomes the last age, so with 75 the loop appends 76
        ' to 84.
        txtLastAge.Text = txtToAge.Text
        For SOYear As Integer = 1 To 9
            txtToAge.Items.Add(Val(txtLastAge.Text) + SOYear)
        Next
        ' Resets to 1, the value the txtToAge handler gives for the last age itself.
        txtSO.Text = "1"
    End Sub

    Private Sub txtAge_Leave(sender As Object, e As EventArgs) Handles txtAge.Leave
        FillPolTerm(14)
    End Sub

    Private Sub txtDOB_Leave(sender As Object, e As EventArgs) Handles txtDOB.Leave
        ' Recomputes the age from the birth date and DOC before refilling the lists, so they
        ' follow the new age.
        txtAge.Text = AgeFromDOB(txtDOB.Value, DOC.Value)
        FillPolTerm(14)
    End Sub

End Class
