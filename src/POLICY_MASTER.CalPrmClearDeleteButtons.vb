' Wires the policy master form's buttons for premium calculation, clearing, deleting and closing a
' panel. Premium calculation copies the policy's commencement and birth dates, sum assured, plan
' code, mode and terms from this form's text boxes into the PremiumCalculation form and shows it,
' but only for plan codes listed in its groups. Delete removes the matching PolicyMaster row over
' OleDb using the connection string on u, then resets the form with clear() and reloads the grid
' with FillpolicyGrid().
Imports System.Data.OleDb
Partial Public Class POLICY_MASTER
    Inherits System.Windows.Forms.Form

    Private Sub btn_printlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_printlist.Click

    End Sub
    Private Sub btnAddPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPlan.Click


    End Sub

    Private Sub btnBCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBCM.Click

    End Sub
    ''' <summary>
    ''' Closing a visible PremiumCalculation first means the assignments below go to a freshly
    ''' created default instance rather than to the one already on screen.
    ''' </summary>
    Private Sub btnCalPrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalPrm.Click
        If PremiumCalculation.Visible = True Then PremiumCalculation.Close()
        ' Val reads leading digits, so "14", "014" and "75abc" give 14, 14 and 75. An empty or
        ' non-numeric plan code gives 0, matches no group, and nothing is shown. 103 is also in
        ' the third group, so for plan 103 two blocks run with identical values and Show is called
        ' twice.
        If txtPlanCode.Text = "14" Or txtPlanCode.Text = "014" Or Val(txtPlanCode.Text) = 5 Or Val(txtPlanCode.Text) = 75 _
        Or Val(txtPlanCode.Text) = 90 Or Val(txtPlanCode.Text) = 93 Or Val(txtPlanCode.Text) = 88 Or Val(txtPlanCode.Text) = 103 _
        Or Val(txtPlanCode.Text) = 103 Or Val(txtPlanCode.Text) = 133 Or Val(txtPlanCode.Text) = 91 Or Val(txtPlanCode.Text) = 106 _
         Or Val(txtPlanCode.Text) = 107 Or Val(txtPlanCode.Text) = 108 Or Val(txtPlanCode.Text) = 48 Or Val(txtPlanCode.Text) = 102 _
        Or Val(txtPlanCode.Text) = 114 Or Val(txtPlanCode.Text) = 136 Or Val(txtPlanCode.Text) = 149 Or Val(txtPlanCode.Text) = 159 _
        Or Val(txtPlanCode.Text) = 162 Or Val(txtPlanCode.Text) = 89 Or Val(txtPlanCode.Text) = 164 Or Val(txtPlanCode.Text) = 190 _
        Or Val(txtPlanCode.Text) = 167 Or Val(txtPlanCode.Text) = 168 Or Val(txtPlanCode.Text) = 178 Or Val(txtPlanCode.Text) = 179 _
        Or Val(txtPlanCode.Text) = 184 Or Val(txtPlanCode.Text) = 185 Or Val(txtPlanCode.Text) = 186 Or Val(txtPlanCode.Text) = 192 Then
            ' Values are passed as the raw text typed on this form, and PremiumCalculation works
            ' from its own controls. Each group below repeats the same hand-off, so a new field
            ' must be added to every block.
            PremiumCalculation.pmdocdd.Text = txtDOCdd.Text
            PremiumCalculation.pmdocmm.Text = txtDOCmm.Text
            PremiumCalculation.pmdocyyyy.Text = txtDOCyyyy.Text
            PremiumCalculation.pmdobdd.Text = txtDOBdd.Text
            PremiumCalculation.pmdobmm.Text = txtDOBmm.Text
            PremiumCalculation.pmdobyyyy.Text = txtDOByyyy.Text
            PremiumCalculation.PMSumAssured.Text = txtSA.Text
            PremiumCalculation.pmPLANCODE.Text = txtPlanCode.Text
            PremiumCalculation.pmMODE.Text = ComboMode.Text
            PremiumCalculation.pmpolicyterm.Text = txtPolTerm.Text
            PremiumCalculation.pmpremiumterm.Text = txtPrmTerm.Text
            PremiumCalculation.Show()
        End If
        ' A matched code falls in only one group apart from 103, so normally exactly one of these
        ' blocks fills and shows the form.
        If Val(txtPlanCode.Text) = 2 Or Val(txtPlanCode.Text) = 8 Then
            PremiumCalculation.pmdocdd.Text = txtDOCdd.Text
            PremiumCalculation.pmdocmm.Text = txtDOCmm.Text
            PremiumCalculation.pmdocyyyy.Text = txtDOCyyyy.Text
            PremiumCalculation.pmdobdd.Text = txtDOBdd.Text
            PremiumCalculation.pmdobmm.Text = txtDOBmm.Text
            PremiumCalculation.pmdobyyyy.Text = txtDOByyyy.Text
            PremiumCalculation.PMSumAssured.Text = txtSA.Text
            PremiumCalculation.pmPLANCODE.Text = txtPlanCode.Text
            PremiumCalculation.pmMODE.Text = ComboMode.Text
            PremiumCalculation.pmpolicyterm.Text = txtPolTerm.Text
            PremiumCalculation.pmpremiumterm.Text = txtPrmTerm.Text
            PremiumCalculation.Show()
        End If
        If Val(txtPlanCode.Text) = 41 Or Val(txtPlanCode.Text) = 50 Or Val(txtPlanCode.Text) = 103 Then
            PremiumCalculation.pmdocdd.Text = txtDOCdd.Text
            PremiumCalculation.pmdocmm.Text = txtDOCmm.Text
            PremiumCalculation.pmdocyyyy.Text = txtDOCyyyy.Text
            PremiumCalculation.pmdobdd.Text = txtDOBdd.Text
            PremiumCalculation.pmdobmm.Text = txtDOBmm.Text
            PremiumCalculation.pmdobyyyy.Text = txtDOByyyy.Text
            PremiumCalculation.PMSumAssured.Text = txtSA.Text
            PremiumCalculation.pmPLANCODE.Text = txtPlanCode.Text
            PremiumCalculation.pmMODE.Text = ComboMode.Text
            PremiumCalculation.pmpolicyterm.Text = txtPolTerm.Text
            PremiumCalculation.pmpremiumterm.Text = txtPrmTerm.Text
            PremiumCalculation.Show()
        End If
        If Val(txtPlanCode.Text) = 171 Or Val(txtPlanCode.Text) = 175 Then
            PremiumCalculation.pmdocdd.Text = txtDOCdd.Text
            PremiumCalculation.pmdocmm.Text = txtDOCmm.Text
            PremiumCalculation.pmdocyyyy.Text = txtDOCyyyy.Text
            PremiumCalculation.pmdobdd.Text = txtDOBdd.Text
            PremiumCalculation.pmdobmm.Text = txtDOBmm.Text
            PremiumCalculation.pmdobyyyy.Text = txtDOByyyy.Text
            PremiumCalculation.PMSumAssured.Text = txtSA.Text
            PremiumCalculation.pmPLANCODE.Text = txtPlanCode.Text
            PremiumCalculation.pmMODE.Text = ComboMode.Text
            PremiumCalculation.pmpolicyterm.Text = txtPolTerm.Text
            PremiumCalculation.pmpremiumterm.Text = txtPrmTerm.Text
            PremiumCalculation.Show()
        End If
        If Val(txtPlanCode.Text) = 165 Then
            PremiumCalculation.pmdocdd.Text = txtDOCdd.Text
            PremiumCalculation.pmdocmm.Text = txtDOCmm.Text
            PremiumCalculation.pmdocyyyy.Text = txtDOCyyyy.Text
            PremiumCalculation.pmdobdd.Text = txtDOBdd.Text
            PremiumCalculation.pmdobmm.Text = txtDOBmm.Text
            PremiumCalculation.pmdobyyyy.Text = txtDOByyyy.Text
            PremiumCalculation.PMSumAssured.Text = txtSA.Text
            PremiumCalculation.pmPLANCODE.Text = txtPlanCode.Text
            PremiumCalculation.pmMODE.Text = ComboMode.Text
            PremiumCalculation.pmpolicyterm.Text = txtPolTerm.Text
            PremiumCalculation.pmpremiumterm.Text = txtPrmTerm.Text
            PremiumCalculation.Show()
        End If
        If Val(txtPlanCode.Text) = 807 Or Val(txtPlanCode.Text) = 812 Then
            PremiumCalculation.pmdocdd.Text = txtDOCdd.Text
            PremiumCalculation.pmdocmm.Text = txtDOCmm.Text
            PremiumCalculation.pmdocyyyy.Text = txtDOCyyyy.Text
            PremiumCalculation.pmdobdd.Text = txtDOBdd.Text
            PremiumCalculation.pmdobmm.Text = txtDOBmm.Text
            PremiumCalculation.pmdobyyyy.Text = txtDOByyyy.Text
            PremiumCalculation.PMSumAssured.Text = txtSA.Text
            PremiumCalculation.pmPLANCODE.Text = txtPlanCode.Text
            PremiumCalculation.pmMODE.Text = ComboMode.Text
            PremiumCalculation.pmpolicyterm.Text = txtPolTerm.Text
            PremiumCalculation.pmpremiumterm.Text = txtPrmTerm.Text
            PremiumCalculation.Show()
        End If
    End Sub
    ''' <summary>
    ''' The Clear button only resets the form's fields through the shared clear() routine. The
    ''' delete handler calls the same routine after a delete.
    ''' </summary>
    Private Sub btnCLEAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLEAR.Click

        clear()

    End Sub
    Private Sub btnDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDELETE.Click
        Dim cmdAgent As OleDbCommand
        Dim conagent As OleDbConnection

        ' Compares the untrimmed text, so a number made only of spaces passes this check and is
        ' then trimmed to empty in the query parameter.
        If txtPolicyNumber.Text = "" Then MsgBox("Policy Number is blank?", MsgBoxStyle.Information, u.strCompany) : Exit Sub
        ' Any answer other than Yes leaves the database and form untouched.
        If MsgBox("Want to delete Policy....", MsgBoxStyle.YesNo, "DELETE") = MsgBoxResult.Yes Then
            conagent = New OleDbConnection(u.strConnAgent)
            ' The connection is opened before the Try, so a failed Open raises straight out of the
            ' handler without reaching the Finally.
            conagent.Open()
            Try
            ' OleDb binds ? placeholders by position, not by name, so the single parameter added
            ' next fills it regardless of the name "@PMPolicyNumber".
            cmdAgent = New OleDbCommand("delete from PolicyMaster where PMPolicyNumber=?", conagent)
            cmdAgent.Parameters.AddWithValue("@PMPolicyNumber", Trim(txtPolicyNumber.Text))
            ' The returned row count is not read, so the success message appears even when no
            ' policy matched.
            cmdAgent.ExecuteNonQuery()
            MsgBox("Record Deleted Successfully........", MsgBoxStyle.Information, u.strCompany)
            cmdAgent.Clone()
            Finally
                ' Runs whether or not the delete throws, releasing the command and connection. If
                ' an exception occurs it propagates after this, and clear() and the grid refresh
                ' below are skipped.
                If cmdAgent IsNot Nothing Then cmdAgent.Dispose()
                conagent.Close()
            End Try
            ' Resetting the fields and then refilling the grid keeps the deleted policy from
            ' remaining visible or editable.
            clear()
            FillpolicyGrid()
        End If

    End Sub
    ''' <summary>
    ''' Only hides Panel2. Its controls keep their contents for the next time it is shown.
    ''' </summary>
    Private Sub btnPenalClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPenalClose.Click
        Panel2.Visible = False
    End Sub
End Class
