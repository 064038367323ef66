' Totals the rows listed in DataGridView1 into DataGridView2, appends a calculated row copied from
' D1 to that list, handles a few buttons that toggle a panel or move the form, and runs the
' per-plan calculation sequences. Each CalAllValues routine picks a solve direction from RadioPrm,
' RadioSA and RadioMat and calls plan-specific premium, sum and maturity routines. Most of them
' then annualize txtPrm by the first letter of ComboMode, subtract Gstamt under a size test, pass
' the result to a CalIRR routine and fill a grid. No values pass as arguments between these steps;
' the IRR step reads txtPrm, txtSA and txtMatAmt after the plan routines have run, so the order of
' calls inside each routine matters. addlist copies D1's last row, so it belongs after a
' calculation, and it calls btnNextpro so the totals row matches the list.
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the single totals row by clearing DataGridView2 and summing columns 2 to 8 of every
    ''' DataGridView1 row, so the totals are recomputed from scratch rather than adjusted when a row
    ''' is added.
    ''' </summary>
    Private Sub btnNextpro()
        Dim srno As Integer
        Dim prem As Integer
        Dim tax As Integer
        Dim stax As Integer
        Dim ktax As Integer
        Dim ekctax As Integer
        Dim shstax As Integer

        DataGridView2.Rows.Clear()
        Dim i As Integer


        ' The totals are Integer, so each running sum is converted back to Integer after every
        ' addition; fractional cell values are rounded at each step rather than once at the end.
        For i = 0 To DataGridView1.Rows.Count - 1
            ' Column 2 holds the txtSA text that addlist writes, so this sums those values despite
            ' the variable's name.
            srno += DataGridView1.Rows(i).Cells(2).Value
            prem += DataGridView1.Rows(i).Cells(3).Value
            tax += DataGridView1.Rows(i).Cells(4).Value
            stax += DataGridView1.Rows(i).Cells(5).Value
            ktax += DataGridView1.Rows(i).Cells(6).Value
            ekctax += DataGridView1.Rows(i).Cells(7).Value
            shstax += DataGridView1.Rows(i).Cells(8).Value
        Next
        ' The row is padded with empty strings at both ends so the totals line up under the same
        ' columns as DataGridView1, with "Total" in column 1.
        DataGridView2.Rows.Add(New Object() {"", "Total", srno, prem, tax, stax, ktax, ekctax, shstax, ""})

    End Sub
    ''' <summary>
    ''' Copies the current calculation into the running list in DataGridView1 and refreshes the
    ''' totals.
    ''' </summary>
    Private Sub addlist()
        ' A zero in D1's first row, column 2, is treated as "not yet calculated"; only plan code
        ' "189" is let through in that state, every other plan gets a message and nothing is
        ' added.
        If D1.Rows(0).Cells(2).Value = 0 Then
            If txtPlanCode.Text = "189" Then
            Else
                MsgBox("Please Calculate First", vbInformation, m.strCompany)
                Exit Sub
            End If

        End If
        ' Index of D1's last row; the premium and tax figures are copied from this row, not from
        ' row 0 that the guard checked.
        Dim cnt As Integer = D1.Rows.Count - 1

        Dim ruletextf As String
        ' Builds the row label from plan, term and PPT, e.g. plan "002", term "20", PPT "15" gives
        ' "002-20-15".
        ruletextf = txtPlanCode.Text & "-" & ComboPolTerm.Text & "-" & ComboPPT.Text
        Dim sa As String
        sa = txtSA.Text
        Dim prem As String
        prem = D1.Rows(cnt).Cells(3).Value
        Dim tax As String
        tax = D1.Rows(cnt).Cells(4).Value
        Dim stax As String
        stax = D1.Rows(cnt).Cells(5).Value
        Dim ktax As String
        ktax = D1.Rows(cnt).Cells(6).Value
        Dim ekctax As String
        ekctax = D1.Rows(cnt).Cells(7).Value
        Dim shstax As String
        shstax = D1.Rows(cnt).Cells(8).Value
        Dim ttax As String
        ttax = m.C3

        ' The leading True fills the first column, followed by label, sum, the six D1 figures and
        ' m.C3, in the column order btnNextpro sums from.
        DataGridView1.Rows.Add(True, ruletextf, sa, prem, tax, stax, ktax, ekctax, shstax, ttax)
        ' Must run after the Add so the new row is included in the totals.
        btnNextpro()

        ' Scrolls so the row just added is visible.
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        Dim icnt As Integer
        ' Resets every row's text colour in both grids to black, whatever colour rows had before.
        For icnt = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(icnt).DefaultCellStyle.ForeColor = Color.Black

        Next
        For icnt = 0 To DataGridView2.Rows.Count - 1
            DataGridView2.Rows(icnt).DefaultCellStyle.ForeColor = Color.Black

        Next
    End Sub
    ''' <summary>
    ''' Toggles parda's visibility on each click.
    ''' </summary>
    Private Sub btnShowAddlFields_Click(sender As Object, e As EventArgs) Handles btnShowAddlFields.Click
        If parda.Visible = False Then
            parda.Visible = True
        Else
            parda.Visible = False
        End If

    End Sub
    Private Sub BtnShowPlans_Click(sender As Object, e As EventArgs) Handles BtnShowPlans.Click

    End Sub
    ''' <summary>
    ''' Moves the whole form up 25 pixels per click; Button3 moves it back down by the same step.
    ''' </summary>
    Private Sub btnUP_Click(sender As Object, e As EventArgs) Handles btnUP.Click
        Me.Top = Me.Top - 25
    End Sub
    Private Sub btnWithdrawals_Click(sender As Object, e As EventArgs) Handles btnWithdrawals.Click
        ' Sets the withdrawal age range from txtNBD and the term, e.g. 30 and term 20 give 35 to
        ' 49; Val turns non-numeric text into 0.
        m.wfage802 = Val(txtNBD.Text) + 5
        m.wtage802 = Val(txtNBD.Text) + Val(ComboPolTerm.Text) - 1
        Withdrawals.Show()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Top = Me.Top + 25
    End Sub
    ''' <summary>
    ''' Solves one of premium or sum from the other, or sum and then premium from the maturity
    ''' value, depending on the checked radio button, then computes maturity, IRR and the grid.
    ''' </summary>
    Private Sub CalAllValues002()
        If RadioPrm.Checked = True Then
            CalSAfromPrm002()
            CalMaturityAmount()
        End If
        If RadioSA.Checked = True Then
            Calprm002()
            CalMaturityAmount()
        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            Calprm002()
            CalMaturityAmount()
        End If
        Dim tprm As Double = 0
        ' Annualizes the premium by the mode's first letter: Y times 1, H times 2, Q times 4, M
        ' times 12; any other first letter leaves tprm at 0.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            tprm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            tprm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            tprm = Val(txtPrm.Text) * 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            tprm = Val(txtPrm.Text) * 12
        End If
        Dim prm1 As Double
        prm1 = tprm
        ' Only the amount used for Gstamt is capped at 100000; tprm itself stays uncapped.
        If prm1 > 100000 Then
            prm1 = 100000
        End If
        Dim Gst As Double
        Gst = Val(cmbTXR03.Text)
        Dim Gstamt As Double
        ' Math.Round with no digit count rounds halves to even, e.g. 2.5 gives 2. Example: txtPrm
        ' 10000 monthly gives tprm 120000, prm1 100000, and with a rate of 5 Gstamt is 5000.
        Gstamt = Math.Round(prm1 * Gst / 100)
        ' Gstamt is subtracted only when the sum is at least ten times the annual premium; with
        ' the example above, a sum of 1200000 or more leaves tprm at 115000. Here equality still
        ' subtracts.
        If tprm * 10 <= Val(txtSA.Text) Then
            tprm -= Gstamt
        End If

        ' txtIRR shows whatever IRR holds once CalIRR_LP returns, so this call has to come before
        ' the assignment.
        CalIRR_LP(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text), Val(ComboPPT.Text))
        txtIRR.Text = IRR
        FillGrid002()
    End Sub
    ''' <summary>
    ''' Same sequence as CalAllValues002 but with the 005 premium and sum routines and FillGrid005.
    ''' </summary>
    Private Sub CalAllValues005()
        If RadioPrm.Checked = True Then
            CalSAfromPrm005()
            CalMaturityAmount()
        End If
        If RadioSA.Checked = True Then
            Calprm005()
            CalMaturityAmount()
        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            Calprm005()
            CalMaturityAmount()
        End If
        Dim tprm As Double = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            tprm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            tprm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            tprm = Val(txtPrm.Text) * 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            tprm = Val(txtPrm.Text) * 12
        End If
        Dim prm1 As Double
        prm1 = tprm
        If prm1 > 100000 Then
            prm1 = 100000
        End If
        Dim Gst As Double
        Gst = Val(cmbTXR03.Text)
        Dim Gstamt As Double
        Gstamt = Math.Round(prm1 * Gst / 100)
        If tprm * 10 <= Val(txtSA.Text) Then
            tprm -= Gstamt
        End If

        CalIRR_LP(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text), Val(ComboPPT.Text))
        txtIRR.Text = IRR
        FillGrid005()

    End Sub

    ''' <summary>
    ''' With RadioPrm only the maturity is recomputed; no sum is derived from the premium for this
    ''' plan.
    ''' </summary>
    Private Sub CalAllValues008()
        If RadioPrm.Checked = True Then
            CalMaturityAmount()

        End If
        If RadioSA.Checked = True Then
            Calprm008()
            CalMaturityAmount()

        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            Calprm008()
            CalMaturityAmount()

        End If

        ' txtPrm is passed to CalIRR_SP as entered, with no mode multiplier and no Gstamt
        ' deduction.
        Dim tprm As Double
        tprm = Val(txtPrm.Text)
        CalIRR_SP(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text))
        txtIRR.Text = IRR

        FillGrid008()

    End Sub
    ''' <summary>
    ''' With RadioMat the sum is derived but no premium routine runs before the maturity
    ''' calculation.
    ''' </summary>
    Private Sub CalAllValues075()
        If RadioPrm.Checked = True Then
            CalSAfromPrm075()
            CalMaturityAmount()

        End If
        If RadioSA.Checked = True Then
            CalPrm075()
            CalMaturityAmount()

        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            CalMaturityAmount()

        End If
        ' The grid is filled before the IRR work, from the values the branch above left in the
        ' controls.
        FillGrid075()

        Dim tprm As Double = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            tprm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            tprm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            tprm = Val(txtPrm.Text) * 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            tprm = Val(txtPrm.Text) * 12
        End If


        Dim prm1 As Double
        prm1 = tprm
        If prm1 > 100000 Then
            prm1 = 100000
        End If
        Dim Gst As Double
        Gst = Val(cmbTXR03.Text)
        Dim Gstamt As Double
        Gstamt = Math.Round(prm1 * Gst / 100)
        ' Unlike 002 and 005 the test is strict, so a sum exactly ten times the annual premium
        ' keeps Gstamt in tprm.
        If tprm * 10 < Val(txtSA.Text) Then
            tprm -= Gstamt
        End If

        ' CalIRR_75 also receives the sum; txtIRR is not assigned here, and the label below is
        ' switched to "S.B.Amount" in black.
        CalIRR_75(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text), Val(txtSA.Text))
        LblSubsPrm.ForeColor = Color.Black
        LblSubsPrm.Visible = True
        LblSubsPrm.Text = "S.B.Amount"

    End Sub
    ''' <summary>
    ''' Follows the CalAllValues075 sequence with the 820 premium and sum routines and reuses
    ''' FillGrid075 and CalIRR_75.
    ''' </summary>
    Private Sub CalAllValues820()
        If RadioPrm.Checked = True Then
            CalSAfromPrm820()
            CalMaturityAmount()

        End If
        If RadioSA.Checked = True Then
            CalPrm820()
            CalMaturityAmount()

        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            CalMaturityAmount()

        End If

        FillGrid075()


        Dim tprm As Double = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            tprm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            tprm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            tprm = Val(txtPrm.Text) * 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            tprm = Val(txtPrm.Text) * 12
        End If


        Dim prm1 As Double
        prm1 = tprm
        If prm1 > 100000 Then
            prm1 = 100000
        End If
        Dim Gst As Double
        Gst = Val(cmbTXR03.Text)
        Dim Gstamt As Double
        Gstamt = Math.Round(prm1 * Gst / 100)
        If tprm * 10 < Val(txtSA.Text) Then
            tprm -= Gstamt
        End If

        CalIRR_75(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text), Val(txtSA.Text))
        LblSubsPrm.ForeColor = Color.Black
        LblSubsPrm.Visible = True
        LblSubsPrm.Text = "S.B.Amount"

    End Sub
    ''' <summary>
    ''' Same as CalAllValues820 but with the 821 routines and CalIRR_93 in place of CalIRR_75.
    ''' </summary>
    Private Sub CalAllValues821()
        If RadioPrm.Checked = True Then
            CalSAfromPrm821()
            CalMaturityAmount()

        End If
        If RadioSA.Checked = True Then
            CalPrm821()
            CalMaturityAmount()

        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            CalMaturityAmount()

        End If

        FillGrid075()


        Dim tprm As Double = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            tprm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            tprm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            tprm = Val(txtPrm.Text) * 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            tprm = Val(txtPrm.Text) * 12
        End If


        Dim prm1 As Double
        prm1 = tprm
        If prm1 > 100000 Then
            prm1 = 100000
        End If
        Dim Gst As Double
        Gst = Val(cmbTXR03.Text)
        Dim Gstamt As Double
        Gstamt = Math.Round(prm1 * Gst / 100)
        If tprm * 10 < Val(txtSA.Text) Then
            tprm -= Gstamt
        End If
        CalIRR_93(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text), Val(txtSA.Text))
        LblSubsPrm.ForeColor = Color.Black
        LblSubsPrm.Visible = True
        LblSubsPrm.Text = "S.B.Amount"

    End Sub
    ''' <summary>
    ''' Same as CalAllValues821 with the 093 premium and sum routines; FillGrid075 and CalIRR_93 are
    ''' shared.
    ''' </summary>
    Private Sub CalAllValues093()
        If RadioPrm.Checked = True Then
            CalSAfromPrm093()
            CalMaturityAmount()

        End If
        If RadioSA.Checked = True Then
            CalPrm093()
            CalMaturityAmount()

        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            CalMaturityAmount()

        End If

        FillGrid075()


        Dim tprm As Double = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            tprm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            tprm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            tprm = Val(txtPrm.Text) * 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            tprm = Val(txtPrm.Text) * 12
        End If


        Dim prm1 As Double
        prm1 = tprm
        If prm1 > 100000 Then
            prm1 = 100000
        End If
        Dim Gst As Double
        Gst = Val(cmbTXR03.Text)
        Dim Gstamt As Double
        Gstamt = Math.Round(prm1 * Gst / 100)
        If tprm * 10 < Val(txtSA.Text) Then
            tprm -= Gstamt
        End If

        CalIRR_93(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text), Val(txtSA.Text))
        LblSubsPrm.ForeColor = Color.Black
        LblSubsPrm.Visible = True
        LblSubsPrm.Text = "S.B.Amount"

    End Sub
    ''' <summary>
    ''' Forces the sum-driven mode by clearing the other two radio buttons, so only the RadioSA
    ''' branch can run.
    ''' </summary>
    Private Sub CalAllValues102()

        RadioPrm.Checked = False
        RadioMat.Checked = False
        If RadioSA.Checked = True Then
            Calprm102()
            ' Maturity is computed only when the derived premium is positive; FILLGRID102 runs
            ' either way.
            If Val(txtPrm.Text) > 0 Then
                CalMaturityAmount()
            End If
        End If
        FILLGRID102()
    End Sub
    ''' <summary>
    ''' The premium and sum branches use the plan's own maturity routine, while the RadioMat branch
    ''' falls back to CalMaturityAmount.
    ''' </summary>
    Private Sub CalAllValues106()
        If RadioPrm.Checked = True Then
            CalSAfromPrm106()
            Calmaturityamount106()

        End If
        If RadioSA.Checked = True Then
            CalPrm106()
            Calmaturityamount106()

        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            CalMaturityAmount()

        End If
        FillGrid106()


        Dim tprm As Double = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            tprm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            tprm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            tprm = Val(txtPrm.Text) * 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            tprm = Val(txtPrm.Text) * 12
        End If


        Dim prm1 As Double
        prm1 = tprm
        If prm1 > 100000 Then
            prm1 = 100000
        End If
        Dim Gst As Double
        Gst = Val(cmbTXR03.Text)
        Dim Gstamt As Double
        Gstamt = Math.Round(prm1 * Gst / 100)
        If tprm * 10 < Val(txtSA.Text) Then
            tprm -= Gstamt
        End If
        ' CalIRR_106 also takes PPT and the sum, unlike CalIRR_75.
        CalIRR_106(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text), Val(ComboPPT.Text), Val(txtSA.Text))
        LblSubsPrm.ForeColor = Color.Black
        LblSubsPrm.Visible = True
        LblSubsPrm.Text = "S.B.Amount"

    End Sub
    ''' <summary>
    ''' Same structure as CalAllValues106 with the 107 routines and CalIRR_107.
    ''' </summary>
    Private Sub CalAllValues107()
        If RadioPrm.Checked = True Then
            CalSAfromPrm107()
            Calmaturityamount107()

        End If
        If RadioSA.Checked = True Then
            CalPrm107()
            Calmaturityamount107()

        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            CalMaturityAmount()

        End If
        FillGrid107()

        Dim tprm As Double = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            tprm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            tprm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            tprm = Val(txtPrm.Text) * 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            tprm = Val(txtPrm.Text) * 12
        End If


        Dim prm1 As Double
        prm1 = tprm
        If prm1 > 100000 Then
            prm1 = 100000
        End If
        Dim Gst As Double
        Gst = Val(cmbTXR03.Text)
        Dim Gstamt As Double
        Gstamt = Math.Round(prm1 * Gst / 100)
        If tprm * 10 < Val(txtSA.Text) Then
            tprm -= Gstamt
        End If
        CalIRR_107(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text), Val(ComboPPT.Text), Val(txtSA.Text))

        LblSubsPrm.ForeColor = Color.Black
        LblSubsPrm.Visible = True
        LblSubsPrm.Text = "S.B.Amount"

    End Sub
    ''' <summary>
    ''' Same structure as CalAllValues106 with the 108 routines and CalIRR_108.
    ''' </summary>
    Private Sub CalAllValues108()
        If RadioPrm.Checked = True Then
            CalSAfromPrm108()
            Calmaturityamount108()

        End If
        If RadioSA.Checked = True Then
            CalPrm108()
            Calmaturityamount108()

        End If
        If RadioMat.Checked = True Then
            CalSAfromMatVal()
            CalMaturityAmount()

        End If
        FillGrid108()

        Dim tprm As Double = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            tprm = Val(txtPrm.Text)
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            tprm = Val(txtPrm.Text) * 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            tprm = Val(txtPrm.Text) * 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            tprm = Val(txtPrm.Text) * 12
        End If
        Dim prm1 As Double
        prm1 = tprm
        If prm1 > 100000 Then
            prm1 = 100000
        End If
        Dim Gst As Double
        Gst = Val(cmbTXR03.Text)
        Dim Gstamt As Double
        Gstamt = Math.Round(prm1 * Gst / 100)
        If tprm * 10 < Val(txtSA.Text) Then
            tprm -= Gstamt
        End If
        CalIRR_108(Val(ComboPolTerm.Text), tprm, Val(txtMatAmt.Text), Val(ComboPPT.Text), Val(txtSA.Text))

        LblSubsPrm.ForeColor = Color.Black
        LblSubsPrm.Visible = True
        LblSubsPrm.Text = "S.B.Amount"


    End Sub
    ''' <summary>
    ''' Runs premium, maturity and grid unconditionally; the radio buttons are not consulted.
    ''' </summary>
    Private Sub CalAllValues114()
        Calprm114()
        CalMaturityAmount114()
        FillGrid114()
    End Sub

    ''' <summary>
    ''' Calculates only when a PPT of "01" pairs with a mode starting "S", or any other PPT pairs
    ''' with a mode not starting "S"; each mismatch shows one message and nothing is calculated.
    ''' </summary>
    Private Sub calAllValues136()
        Dim valselect1 As Boolean = False
        Dim valselect2 As Boolean = False
        ' valselect2 marks PPT "01" with a non-"S" mode.
        If ComboPPT.Text = "01" Then
            If Not Mid(ComboMode.Text, 1, 1) = "S" Then
                valselect2 = True
            End If
        End If
        If Not valselect2 Then
            If Not ComboPPT.Text = "01" Then
                ' valselect1 marks a PPT other than "01" with an "S" mode.
                If Mid(ComboMode.Text, 1, 1) = "S" Then
                    valselect1 = True
                End If
            End If
            If Not valselect1 Then
                RadioPrm.Checked = False
                RadioMat.Checked = False
                ' The calculation is forced into the sum-driven mode before Calprm136 runs.
                RadioSA.Checked = True
                Calprm136()
                FILLGRID136()
            End If
        End If
        ' Reached with valselect1 False: a valid pair exits at once, while valselect2 True clears
        ' the flag, shows the message once and loops back to exit.
        If Not valselect1 Then
lblvalselect1:
            If Not valselect2 Then
                Exit Sub
            End If
            valselect2 = False
            MsgBox("Choose correct mode", vbInformation, m.strCompany)
            GoTo lblvalselect1
        End If
        ' Reached only when valselect1 is True, i.e. a PPT other than "01" with an "S" mode.
        valselect1 = False
        MsgBox("Choose correct mode", vbInformation, m.strCompany)

    End Sub
    Private Sub CalAllValues149()
        ' Shows the txtSubsPrm field and its label before calculating, and FillGrid149 runs even
        ' when RadioSA is not checked.
        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        If RadioSA.Checked = True Then
            Calprm149()
            CalMaturityAmount()
        End If
        FillGrid149()
    End Sub

End Class
