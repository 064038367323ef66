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

End Class
