' Keeps the age box to digits and backspace, and on each age change refills CbPlan with plans for
' that age and calls addTerm; closing the form hides Main's Panel1.
Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    Private Sub NewSinglePlan_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Main.Panel1.Visible = False
    End Sub

    Private Sub txtEntryAge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAge.TextChanged
        CbPlan.Items.Clear()


        ' An empty age clears both plan fields and returns before addTerm runs.
        If txtAge.Text = "" Then
            CbPlan.Text = ""
            txtPlan.Text = ""
            Exit Sub
        End If

        Call perfectDBnew.PlanDB.comboBoxPlansInforceNew112(CbPlan, CInt(Val(txtAge.Text)), "M")

        If CbPlan.Items.Count < 1 Then
            CbPlan.Text = ""
        Else
            ' Sorting before selecting index 0 makes the first plan in sorted order the selection.
            CbPlan.Sorted = True
            CbPlan.SelectedIndex = 0
        End If
        addTerm()

    End Sub

    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        ' Code 8 is backspace and codes 48–57 are the digits 0–9; setting Handled drops any other
        ' key.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If

    End Sub


End Class
