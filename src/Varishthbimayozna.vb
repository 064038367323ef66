''' <summary>
''' Plan Presentations / VPBY 828 (Varishtha Pension Bima Yojana): a single purchase price buys a
''' pension for life. The pension rates of the scheme are not in this source, so the pension for
''' the chosen mode is typed in. Calculate fills the year-by-year sheet (AllCal.GSF_PEN828) and the
''' plan row DVPlan; Presentation opens GeneratePresentations828, which copies both grids.
''' </summary>
Public Class Varishthbimayozna

    Private Sub Varishthbimayozna_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        txttitle.Items.Add("")
        txttitle.Text = "Mr."
        ComboPenMode.Items.Clear()
        ComboPenMode.Items.Add("Yearly")
        ComboPenMode.Items.Add("Half-Yearly")
        ComboPenMode.Items.Add("Quarterly")
        ComboPenMode.Items.Add("Monthly")
        ComboPenMode.SelectedIndex = 3
        DOC.Text = Format(Date.Today, "dd/MM/yyyy")
    End Sub

    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        If txtName.Text = "" Or Val(txtAge.Text) = 0 Or Val(txtPurchase.Text) = 0 Or Val(txtPension.Text) = 0 Then
            MsgBox("Please Enter Name, Age, Purchase Price and Pension Amount", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        End If
        If Len(DOC.Text) <> 10 Then
            MsgBox("Please Enter Date of Commencement as dd/MM/yyyy", MsgBoxStyle.Critical, m.strCompany)
            Exit Sub
        End If
        ' Only the chosen mode's instalment is known; the other modes stay 0.
        Dim Yly, Hly, Qly, Mly As Integer
        Dim Pension As Integer = CInt(Val(txtPension.Text))
        If Mid(ComboPenMode.Text, 1, 1) = "Y" Then Yly = Pension
        If Mid(ComboPenMode.Text, 1, 1) = "H" Then Hly = Pension
        If Mid(ComboPenMode.Text, 1, 1) = "Q" Then Qly = Pension
        If Mid(ComboPenMode.Text, 1, 1) = "M" Then Mly = Pension

        DataGridView1.Rows.Clear()
        DVPlan.Rows.Clear()
        AllCal.GSF_PEN828(DOC.Text, CInt(Val(txtAge.Text)), CInt(Val(txtPurchase.Text)), Yly, Hly, Qly, Mly, ComboPenMode.Text, DataGridView1)
        ' Columns as in the other plan screens: Plan, Age, Term, PPT, DOC, SO, Sum Assured (the
        ' purchase price), Yearly Premium, Acc. Sum Assured (the pension), DAB, Tax, Mode (the pension
        ' mode), Bonus, BonusChange, Yly, Hly, Qly, ECS, Sgl, Daily, Bonus, FAB, CTitle, CName, Dage,
        ' PenNo (annuity option 6, life annuity with return of the purchase price), PenMatury, PenMode.
        DVPlan.Rows.Add("828", txtAge.Text, "0", "1", DOC.Text, "0", txtPurchase.Text, txtPurchase.Text, txtPension.Text, "No", "0", ComboPenMode.Text, "0", "No", Yly, Hly, Qly, Mly, txtPurchase.Text, "0", "0", "0", txttitle.Text, txtName.Text, "0", "6", "0", ComboPenMode.Text)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If DVPlan.Rows.Count = 0 Or DataGridView1.Rows.Count < 2 Then
            MsgBox("Please Calculate First", MsgBoxStyle.Information, m.strCompany)
            Exit Sub
        End If
        GeneratePresentations828.Show()
    End Sub

    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtAge.KeyPress, txtPurchase.KeyPress, txtPension.KeyPress
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub
End Class
