Partial Public Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    Private Sub CheckTRSA_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTRSA.CheckedChanged
        ' Zeroes every rider box before the recalculation.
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
            ' Val turns blank or non-numeric text into 0, so empty fields reach TermRiderPremium
            ' as 0. CInt rounds halves to even (2.5 becomes 2) and throws OverflowException above
            ' 2,147,483,647.
            Dim trValue As Double() = Common.TermRiderPremium(CInt(Val(txtPlan.Text)), CInt(Val(CbTerm.Text)), CInt(Val(CbPPT.Text)), CInt(Val(txtAge.Text)), CInt(Val(txtSA.Text)))
            ' The array must hold at least five elements; a shorter one raises
            ' IndexOutOfRangeException.
            txtSaTR.Text = CStr(trValue(0))
            txtYlyTR.Text = CStr(trValue(1))
            txtHlyTR.Text = CStr(trValue(2))
            txtQlyTR.Text = CStr(trValue(3))
            txtEcsTR.Text = CStr(trValue(4))
            ServiceTax()
            duTotal()
        End If
    End Sub


    Private Sub txtBonus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBonus.KeyPress
        ' 8 is Backspace; 48 to 57 are the digits 0 to 9.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtFAB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFAB.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtLoyal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoyal.KeyPress
        ' The loyalty rate may carry a decimal point (46).
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 46 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtNane_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNane.KeyUp
        txtNane.CharacterCasing = CharacterCasing.Upper
    End Sub

End Class
