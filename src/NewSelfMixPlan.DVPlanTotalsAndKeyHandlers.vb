' Keeps the plan form's term-rider fields, keystroke filters and plan grid in step. Toggling the
' term rider either zeroes the rider premium boxes or fills them from Common.TermRiderPremium,
' then reruns ServiceTax and duTotal so the totals follow. Adding a plan writes one DVPlan row
' from the calculated fields. Adding or removing a plan re-sums the grid through DVPlanTotals.
Partial Public Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    Private Sub CheckTRSA_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTRSA.CheckedChanged
        If CheckTRSA.Checked = False Then
            txtSaTR.Text = "0"
            txtYlyTR.Text = "0"
            txtHlyTR.Text = "0"
            txtQlyTR.Text = "0"
            txtEcsTR.Text = "0"
            txtSglTR.Text = "0"
            ServiceTax()
            duTotal()
        Else
            ' Blank or non-numeric inputs reach TermRiderPremium as 0 through Val. The first five
            ' array entries fill the sum-assured, yearly, half-yearly, quarterly and ECS boxes.
            Dim trValue As Double() = Common.TermRiderPremium(CInt(Val(txtPlan.Text)), CInt(Val(CbTerm.Text)), CInt(Val(CbPPT.Text)), CInt(Val(txtAge.Text)), CInt(Val(txtSA.Text)))
            txtSaTR.Text = CStr(trValue(0))
            txtYlyTR.Text = CStr(trValue(1))
            txtHlyTR.Text = CStr(trValue(2))
            txtQlyTR.Text = CStr(trValue(3))
            txtEcsTR.Text = CStr(trValue(4))
            ServiceTax()
            duTotal()
        End If
    End Sub


    Private Sub txtBonus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBonus.KeyPress, txtFAB.KeyPress
        ' Backspace (8) always passes. Any other character outside the digits 48 to 57 is marked
        ' handled, so it never reaches the box.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtLoyal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoyal.KeyPress
        ' The loyalty rate may carry a decimal point (46).
        If Asc(e.KeyChar) <> 8 Then
            ' Any character outside codes 46 to 57 is discarded.
            If Asc(e.KeyChar) < 46 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtNane_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNane.KeyUp
        ' Once the casing is set, letters typed after that appear in upper case.
        txtNane.CharacterCasing = CharacterCasing.Upper
    End Sub


    ''' <summary>
    ''' Add Plan: appends the calculated plan to DVPlan in the column order that NewQuotations
    ''' (AllDetails) and GenCashFlow use, with the term-rider and PWB choices and the yearly
    ''' premium in columns 30 to 32, then totals all plans.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' All three boxes are filled by calculating, so an empty one means there is no result to
        ' add yet.
        If txtPlan.Text = "" Or txtSA.Text = "" Or txtPrm.Text = "" Then
            MsgBox("Please Calculate First ..", 16, Module3.q.strCompany)
            Exit Sub
        End If
        Dim TR As String = "NO"
        Dim PWB As String = "NO"
        If CheckTRSA.Checked Then TR = "YES"
        If CheckPWB.Checked Then PWB = "YES"
        Dim txtAnn As String = "0"
        If txtAnnuity.Text <> "" Then txtAnn = txtAnnuity.Text
        ' Column 19 is the yearly total divided by 365 and rounded, so 36500 gives 100. Columns 24
        ' and 27 are always "0", and a blank annuity is stored as "0".
        DVPlan.Rows.Add(txtPlan.Text, txtAge.Text, CbTerm.Text, CbPPT.Text, DOC.Text, CbSetOp.Text, txtSaBSA.Text, txtPrm.Text, txtSaASA.Text, "Yes", ComboTRH.Text, CbMode.Text, Val(txtBonus.Text), "Yes", txtYlyTotal.Text, txtHlyTotal.Text, txtQlyTotal.Text, txtEcsTotal.Text, txtSglTotal.Text, Math.Round(Val(txtYlyTotal.Text) / 365), txtBonus.Text, txtFAB.Text, txttitle.Text, txtNane.Text, "0", txtAnn, ComboBox1.Text, "0", Val(txtLoyal.Text), "Yes", TR, PWB, Val(txtYlyTotal.Text))
        DVPlanTotals()
    End Sub

    ''' <summary>Remove Plan: drops the selected plan from DVPlan.</summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' CurrentRow is Nothing when the grid has no current row.
        If DVPlan.CurrentRow Is Nothing Then Exit Sub
        DVPlan.Rows.Remove(DVPlan.CurrentRow)
        DVPlanTotals()
    End Sub

    ''' <summary>Sum assured, yearly and single premium of all plans, as AllDetails totals them.</summary>
    Private Sub DVPlanTotals()
        ' Val returns Double, and each sum is rounded back into an Integer, so a cell of 1200.6
        ' adds 1201. An empty grid leaves all totals at 0.
        Dim total As Integer = 0
        Dim tyly As Integer = 0
        Dim tsgl As Integer = 0
        For i As Integer = 0 To DVPlan.Rows.Count - 1
            total = total + Val(DVPlan.Item(6, i).Value)
            tyly = tyly + Val(DVPlan.Item(14, i).Value)
            tsgl = tsgl + Val(DVPlan.Item(18, i).Value)
        Next
        txtTSA.Text = total
        txtTY.Text = tyly
        txtTS.Text = tsgl
        ' The grand total is the yearly sum plus the single-premium sum.
        txtGTotal.Text = tyly + tsgl
    End Sub

End Class
