' Event handlers on the main form react to option check boxes and combo boxes. Each branches on
' the plan code in txtPlanCode to set default FAB and LA rates, show advisory message boxes, and
' clear or enable inputs. Computed FAB rates come from routines that leave their result in the
' shared form field FABrate, which the handler then copies into txtFABrate. Several handlers call
' btnCalculate_Click to refresh results, but only when txtMatAmt or ComboPolTerm already holds a
' value. Two helpers empty database tables through an OleDb connection built from m.strConnXLDB.
Imports System.Data.OleDb
Imports System.Math

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every check-state change of CBIncludeFAB, whether the box is being checked or
    ''' unchecked. Some plans get only an advisory message, and some force the rate text to a fixed
    ''' value. For the rest, the rate is computed when the box is checked or reset to 0 when it is
    ''' unchecked, followed by a recalculation if txtMatAmt is not empty.
    ''' </summary>
    Private Sub CBIncludeFAB_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBIncludeFAB.CheckStateChanged
        Dim Msg As Integer, Msg1 As Integer, MsgDefer As Integer
        ' The premiums-paid notice for plan 186 is shown only while the form flag msg186 is False.
        ' Setting the flag here suppresses the notice on later toggles.
        If txtPlanCode.Text = "186" And msg186 = False Then
            Msg = 1
            msg186 = True
        Else
            Msg = 0
        End If
        ' Msg is an Integer, so If Msg treats 1 as True and 0 as False.
        If Msg Then
            If CBIncludeFAB.Checked = True Then
                Msg1 = MsgBox("As Bonus is calculated on Premiums paid in this plan, so FAB is also calculated on Premiums paid.", vbInformation, m.strCompany)
            End If
        End If
        ' The plan tests are chained with ElseIf, so only the first match runs. Plans 162 and 179
        ' are acted on whichever way the box changed.
        If CBIncludeFAB.Checked = True And txtPlanCode.Text = "812" Then
            MsgDefer = MsgBox("The Plan during deferment Period is like an Endowment Plan. FAB similar to Plan 14 can possibly be projected, in anticipation of good performance by LIC. However, the IRR should preferably be within 7.5%.", vbInformation, m.strCompany)
        ElseIf CBIncludeFAB.Checked = True And txtPlanCode.Text = "186" Then
            ' For plan 186 no rate is computed. A numeric entry in txtFABrate is accepted as typed
            ' and the handler leaves; otherwise the user is prompted to enter one.
            Dim YNAns As Boolean = IsNumeric(txtFABrate.Text)
            If YNAns = True Then
                Exit Sub
            Else
                Msg = MsgBox("Enter Projected FAB")
            End If
        ElseIf txtPlanCode.Text = "162" Then
            ' For plan 179, unchecking the box raises CheckStateChanged again when it was checked.
            ' The nested call lands in this same branch and sets Unchecked once more, which raises
            ' no further event because the state no longer changes.
            txtFABrate.Text = "0"
        ElseIf txtPlanCode.Text = "179" Then
            txtFABrate.Text = ""
            CBIncludeFAB.CheckState = CheckState.Unchecked
        Else
            ' The Or sits outside the parentheses, so plan 185 gets the notice only when checked,
            ' but plan 184 gets it on either state. Both then continue into the generic handling
            ' below.
            If (CBIncludeFAB.Checked = True And txtPlanCode.Text = "185") Or txtPlanCode.Text = "184" Then
                Msg1 = MsgBox("LIC has yet not declared FAB for Plans 184/185. If you are including FAB amount (say 300,450 or more), please ensure that IRR does not exceed 7.5%. It is a suggestion only.", vbInformation, m.strCompany)
            End If

            If CBIncludeFAB.Checked = True Then
                ' Val returns 0 for an empty or non-numeric txtSA. That ends the handler before
                ' any rate is computed and leaves txtFABrate as it was.
                If Val(txtSA.Text) = 0 Then
                    Exit Sub
                End If

                ' Each branch calls a routine that stores its result in FABrate. The routine must
                ' run before FABrate is copied into txtFABrate, or the previous value would be
                ' shown.
                If txtPlanCode.Text = "75" Or txtPlanCode.Text = "93" Or txtPlanCode.Text = "820" Or txtPlanCode.Text = "821" Then
                    calculateFABrateMoneyBack()
                    txtFABrate.Text = FABrate
                    If txtMatAmt.Text <> "" Then
                        btnCalculate_Click(sender, e)
                    End If
                ElseIf txtPlanCode.Text = "106" Or txtPlanCode.Text = "107" Or txtPlanCode.Text = "108" Then
                    calculateFABrateSurabhi()

                    txtFABrate.Text = FABrate
                    If txtMatAmt.Text <> "" Then
                        btnCalculate_Click(sender, e)
                    End If

                Else
                    ' Plan 114 gets a fixed rate of zero instead of a computed one.
                    If txtPlanCode.Text = "114" Then
                        FABrate = 0
                        txtFABrate.Text = 0
                        If txtMatAmt.Text <> "" Then
                            btnCalculate_Click(sender, e)
                        End If
                    Else
                        CalculateFABrate()
                        txtFABrate.Text = FABrate
                        If txtMatAmt.Text <> "" Then
                            btnCalculate_Click(sender, e)
                        End If
                    End If
                End If
            Else
                ' Unchecking resets the rate to 0 and recalculates, so results no longer include
                ' it.
                txtFABrate.Text = "0"
                If txtMatAmt.Text <> "" Then
                    btnCalculate_Click(sender, e)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' cbmatage becomes True only for plan 913 with the box checked. That case skips every per-plan
    ''' rate default, clears the amount fields and shows guidance. Unchecking under plan 913 clears
    ''' the same fields, zeroes txtLArate and then falls into the generic branch.
    ''' </summary>
    Private Sub cbLA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLA.CheckedChanged
        Dim cbmatage As Boolean
        Dim MsgLA As Integer
        cbmatage = False
        If txtPlanCode.Text = "913" Then
            ' LA will depend of mat age and Mode of Payement
            cbmatage = cbLA.Checked
            If cbmatage = False Then
                txtMatAmt.Text = ""
                txtPrm.Text = ""
                txtSA.Text = ""
                txtSubsPrm.Text = ""
                txtLArate.Text = "0"
            End If
        End If
        If cbmatage = False Then
            If txtPlanCode.Text = "805" Or txtPlanCode.Text = "806" Then
                ' For plans 805 and 806, txtLArate is editable only while the box is checked.
                ' Unchecking disables it and forces 0.
                If cbLA.CheckState <> CheckState.Checked Then
                    txtLArate.Enabled = False
                    txtLArate.Text = "0"
                Else
                    txtLArate.Enabled = True
                    MsgLA = MsgBox("Additional Interest should not be more than 4 (per cent). It is a suggestion only.", vbInformation, m.strCompany)
                End If
            End If
            ' Plan 165 is matched here and again below. Both blocks zero the rate when unchecked;
            ' the later one also sets 300 when checked and recalculates.
            If txtPlanCode.Text = "184" Or txtPlanCode.Text = "185" Or txtPlanCode.Text = "165" Then
                If cbLA.Checked = False Then
                    txtLArate.Text = "0"
                End If
            End If
            If txtPlanCode.Text = "136" Then
                If cbLA.Checked = False Then
                    txtLArate.Text = "0"
                Else
                    txtLArate.Enabled = True
                    txtLArate.Text = "40"
                End If
            End If
            If txtPlanCode.Text = "171" Then
                If cbLA.Checked = False Then
                    txtLArate.Text = "0"
                Else
                    txtLArate.Text = "70"
                End If
            End If
            If txtPlanCode.Text = "816" Then
                If cbLA.Checked = False Then
                    txtLArate.Text = "0"
                Else
                    txtLArate.Text = "130"
                End If
            End If
            If txtPlanCode.Text = "165" Then
                If cbLA.Checked = False Then
                    txtLArate.Text = "0"
                Else
                    txtLArate.Text = "300"
                End If
                ' Recalculation runs only once a value is present in ComboPolTerm.
                If ComboPolTerm.Text <> "" Then
                    Call btnCalculate_Click(sender, e)
                End If
            End If
        End If

        ' Reached only for plan 913 with the box checked. The amount fields are cleared so earlier
        ' results are not left beside the new setting.
        If cbmatage = True Then
            cbmatage = False
            txtMatAmt.Text = ""
            txtPrm.Text = ""
            txtSA.Text = ""
            txtSubsPrm.Text = ""
            MsgLA = MsgBox("Loyalty Addition has to be a %age of Single Premium as Additional Interest. It should adviseably be within the range of .50 to 3.5.", vbInformation, m.strCompany)
        End If

    End Sub

    ''' <summary>
    ''' Runs on each click of cbLA and fills defaults that need more than the check state. For a
    ''' mouse click, a CheckBox updates its state before raising Click, so cbLA.CheckState here is
    ''' already the new state.
    ''' </summary>
    Private Sub cbLA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLA.Click
        If txtPlanCode.Text = "179" Then
            txtFABrate.Text = ""
            CBIncludeFAB.CheckState = CheckState.Unchecked
            If cbLA.CheckState <> CheckState.Checked Then
                txtLArate.Text = ""
            Else
                ' For plan 179, the rate comes from term 12, 16 or 20 and three txtSA bands:
                ' 200000 and above, 100000 up to below 200000, and below 100000. For example, term
                ' 16 with txtSA 150000 gives 400. Any other term leaves txtLArate unchanged.
                If Val(ComboPolTerm.Text) = 12 Then
                    If Val(txtSA.Text) >= 200000 Then
                        txtLArate.Text = "280"
                    ElseIf Val(txtSA.Text) >= 100000 And Val(txtSA.Text) < 200000 Then
                        txtLArate.Text = "300"
                    Else
                        txtLArate.Text = "280"
                    End If
                End If

                If Val(ComboPolTerm.Text) = 16 Then
                    If Val(txtSA.Text) >= 200000 Then
                        txtLArate.Text = "375"
                    ElseIf Val(txtSA.Text) >= 100000 And Val(txtSA.Text) < 200000 Then
                        txtLArate.Text = "400"
                    Else
                        txtLArate.Text = "400"
                    End If
                End If

                If Val(ComboPolTerm.Text) = 20 Then
                    If Val(txtSA.Text) >= 200000 Then
                        txtLArate.Text = "240"
                    ElseIf Val(txtSA.Text) >= 100000 And Val(txtSA.Text) < 200000 Then
                        txtLArate.Text = "300"
                    Else
                        txtLArate.Text = "400"
                    End If

                End If
            End If
        End If

        If txtPlanCode.Text = "807" Then
            If cbLA.CheckState = CheckState.Checked Then
                Dim MsgSA As Integer
                MsgSA = MsgBox("Suggested Loyalty Addition is 3 to 7 % on premium. Please ensure  that the IRR does not exceed 7%. It is suggestion only.", vbInformation, m.strCompany)
            End If
        End If

        If txtPlanCode.Text = "175" Then
            Dim na As Integer
            Dim MsgB As Integer
            Dim ra, Lar As Double
            Dim temp As String()

            If cbLA.Checked Then
                na = Val(ComboPolTerm.Text)
                ' txtLArate holds a percentage, so dividing by 100 turns 5 into 0.05 for
                ' compounding.
                Lar = Val(txtLArate.Text) / 100
                ' ra is the growth above the premium after na years of annual compounding, rounded
                ' to a whole number. For example, premium 10000, rate 5 and term 10 give
                ' 10000*1.05^10 - 10000 = 6288.95, which rounds to 6289.
                ra = Round(Val(txtPrm.Text) * Pow(1 + Lar, na) - Val(txtPrm.Text))
                ra = Round(ra * 1)
                ' String.Concat joins the array pieces. The numeric values Lar, na and ra are
                ' converted to text under implicit conversion when the array is built.
                temp = {"Please enter Loyalty Addition as %age Yield on Investment. Here the Premium is ", txtPrm.Text, ". If yly yield rate compounding annually is ", Lar, " then the Loyalty Amount will be   ", txtPrm.Text, "*", Lar, "^", na, ". i.e.  ", ra, "."}
                MsgB = MsgBox(String.Concat(temp), vbInformation, m.strCompany)

            End If
        End If

        ' Sets the same value that cbLA_CheckedChanged gives plan 816, but only for the checked
        ' state.
        If txtPlanCode.Text = "816" Then
            If cbLA.Checked = True Then
                txtLArate.Text = "130"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only when chBDint becomes checked. It copies data through m.DoDataTransfertoBDI and
    ''' shows BDI. For a mode starting with Y, a zero in D1(3, 6) returns before any transfer.
    ''' </summary>
    Private Sub chBDint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chBDint.CheckedChanged
        If chBDint.Checked = False Then
            Exit Sub
        End If

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            If D1(3, 6).Value = 0 Then
                Exit Sub
            End If
            Call m.DoDataTransfertoBDI()
            BDI.Show()
        End If
        Call m.DoDataTransfertoBDI()
        BDI.Show()
    End Sub

    ''' <summary>
    ''' Empties the BenefitsheetforDependentIn114 table with a DELETE that has no WHERE clause, so
    ''' every row is removed.
    ''' </summary>
    Private Sub CleanBenefitSheetForDependentsin114()
        Dim str1 As String
        Dim Cmd2 As OleDbCommand
        Dim Conn3 As OleDbConnection
        str1 = "delete from BenefitsheetforDependentIn114"
        Conn3 = New OleDbConnection(m.strConnXLDB)
        Try
            ' Open is called only when the connection is closed. The Finally block disposes the
            ' command and closes the connection even when ExecuteNonQuery throws.
            If Conn3.State = ConnectionState.Closed Then Conn3.Open()
            Cmd2 = New OleDbCommand(str1, Conn3)
            Cmd2.ExecuteNonQuery()
        Finally
            If Cmd2 IsNot Nothing Then Cmd2.Dispose()
            Cmd2 = Nothing
            Conn3.Close()
            Conn3.Dispose()
            Conn3 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same pattern as CleanBenefitSheetForDependentsin114 to remove every row of
    ''' InputToPresentation.
    ''' </summary>
    Private Sub DelteInput()
        Dim str1 As String
        Dim Cmd2 As OleDbCommand
        Dim Conn3 As OleDbConnection
        str1 = "delete from InputToPresentation"
        Conn3 = New OleDbConnection(m.strConnXLDB)
        Try
            If Conn3.State = ConnectionState.Closed Then Conn3.Open()
            Cmd2 = New OleDbCommand(str1, Conn3)
            Cmd2.ExecuteNonQuery()
        Finally
            If Cmd2 IsNot Nothing Then Cmd2.Dispose()
            Cmd2 = Nothing
            Conn3.Close()
            Conn3.Dispose()
            Conn3 = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the fund type combo always sends focus to txtLArate, whichever control the user was
    ''' moving to.
    ''' </summary>
    Private Sub ComboFundType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboFundType.LostFocus
        txtLArate.Focus()
    End Sub

    ''' <summary>
    ''' Shows premium guidance for plans 805, 806 and 811 based only on the first letter of the
    ''' chosen mode: Y, H, Q or M. Other letters show nothing for those plans.
    ''' </summary>
    Private Sub ComboMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboMode.SelectedIndexChanged
        Dim Msg As Integer
        If txtPlanCode.Text = "805" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Msg = MsgBox("Premium range .. 7000 to 14000", vbInformation, m.strCompany)
            End If
            If Mid(ComboMode.Text, 1, 1) = "H" Then
                Msg = MsgBox("Premium range .. 4000 to 7000", vbInformation, m.strCompany)
            End If
            If Mid(ComboMode.Text, 1, 1) = "Q" Then
                Msg = MsgBox("Premium range .. 2000 to 3500", vbInformation, m.strCompany)
            End If
            If Mid(ComboMode.Text, 1, 1) = "M" Then
                Msg = MsgBox("Premium range.. 600 to 1100", vbInformation, m.strCompany)
            End If
        End If
        If txtPlanCode.Text = "806" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Msg = MsgBox("Minmum Premium  .. 15000", vbInformation, m.strCompany)
            End If
            If Mid(ComboMode.Text, 1, 1) = "H" Then
                Msg = MsgBox("Minmum Premium  .. 8000", vbInformation, m.strCompany)
            End If
            If Mid(ComboMode.Text, 1, 1) = "Q" Then
                Msg = MsgBox("Minmum Premium  .. 4000", vbInformation, m.strCompany)
            End If
            If Mid(ComboMode.Text, 1, 1) = "M" Then
                Msg = MsgBox("Minimum Premium ... 1250", vbInformation, m.strCompany)
            End If
        End If
        If txtPlanCode.Text = "811" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Msg = MsgBox("Premium range .. 15,000 to 1,00,000", vbInformation, m.strCompany)
            End If
            If Mid(ComboMode.Text, 1, 1) = "H" Then
                Msg = MsgBox("Premium range .. 10,000 to 50,000", vbInformation, m.strCompany)
            End If
            If Mid(ComboMode.Text, 1, 1) = "Q" Then
                Msg = MsgBox("Premium range .. 5000 to 25,000", vbInformation, m.strCompany)
            End If
            If Mid(ComboMode.Text, 1, 1) = "M" Then
                Msg = MsgBox("Premium range.. 2000 to 8000", vbInformation, m.strCompany)
            End If
        End If
        ' A mode starting with S sets ComboPPT to 01 for every plan, before focus moves to txtSA.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            ComboPPT.Text = "01"
        End If
        txtSA.Focus()
    End Sub

End Class
