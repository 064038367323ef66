' Per-plan dispatchers recalculate a quotation when a plan is priced: the checked option among
' RadioSA, RadioPrm and RadioMat decides which value is derived first, and the routines then run
' in a fixed order (sum assured or premium, then maturity amount, then the plan's grid). The steps
' share state only through the form's controls: each routine reads txtSA, txtPrm, txtMatAmt and
' similar boxes as the previous step left them, so the call order within a branch must be kept.
' Several plans also annualise the premium, take off a capped deduction and pass the result to IRR
' routines. Plans 41 and 50 additionally read a cash-option factor through OleDb.
Imports System.Data.OleDb
Imports System.Data.SQLite

Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

#Region "Code for 162 Perfect Cash"

    ''' <summary>
    ''' Each option runs its own chain and the grid is refilled whatever is checked. The maturity
    ''' branch first derives SA from the maturity value, then recomputes the premium from that SA,
    ''' and only then recomputes the maturity amount.
    ''' </summary>
    Private Sub CalAllValues162()
        If RadioSA.Checked Then
            Calprm162()
            CalMaturityAmount()
        End If
        If RadioPrm.Checked Then
            CalSAfromPRM162()
            CalMaturityAmount()
        End If
        If RadioMat.Checked Then
            CalSAfromMatVal162()
            Calprm162()
            CalMaturityAmount()
        End If
        FillGrid162()
    End Sub

#End Region

#Region "Code for 165 Saving Plant"
    ''--- 165 saving plant
    Private Sub CalAllValues165()
        ' Premium first, then maturity amount. Unlike the neighbouring plans, no grid is refilled
        ' here.
        Calprm165()
        calMaturityAmount165()
    End Sub

#End Region

#Region "Code for 167 saving plant"
    ''--- 167 saving plant
    Private Sub CalAllValues167()
        Calprm167()
        calmaturityamount167()
        FillGrid167()
    End Sub

#End Region

#Region "Code for 168 saving plant"
    Private Sub CalAllValues168()
        Calprm168()
        calmaturityamount168()
        FillGrid168()
    End Sub

#End Region

#Region " Code for 171 saving plant "
    ''' <summary>
    ''' If CALPRM171 leaves txtSA empty, the maturity amount and grid are not touched and keep their
    ''' previous values.
    ''' </summary>
    Private Sub calAllValues171()
        CALPRM171()
        If txtSA.Text <> "" Then
            calMaturityAmount171()
            FillGrid171()
        End If
    End Sub
#End Region

#Region "Code for added New PLan All"
    ''' <summary>
    ''' Every branch ends in CALPRM816 and calMaturityAmount816. The premium and maturity branches
    ''' first derive SA with the routines shared by all new plans, and the premium is then
    ''' recomputed from that SA.
    ''' </summary>
    Private Sub calAllValues816()
        If RadioSA.Checked Then
            CALPRM816()
            calMaturityAmount816()
        End If
        If RadioPrm.Checked Then
            CalSaFromPREAllNewPlan()
            CALPRM816()
            calMaturityAmount816()
        End If
        If RadioMat.Checked Then
            CalSaFromMatAllNewPlan()
            CALPRM816()
            calMaturityAmount816()
        End If
        FillGrid816()
    End Sub
#End Region

#Region "Code for 175 saving plan"
    Private Sub calAllValues175()
        CALPRM175()
        calMaturityAmount175()
        FillGrid175()
    End Sub
#End Region

#Region "Code for 178 saving plan"

    ''' <summary>
    ''' Only the premium and SA options are computed; a checked maturity option just refills the
    ''' grid. After the grid is filled, IRR is worked out from the premium held in D1: by the
    ''' limited-pay routine when term and PPT differ, otherwise by the routine the first block
    ''' selects.
    ''' </summary>
    Private Sub CalAllValues178()
        Dim final_PPT As Boolean = False
        If RadioPrm.Checked Then
            CalSAfromPrm178()
            Calmaturityamount178()
        End If
        If RadioSA.Checked Then
            CalPrm178()
            Calmaturityamount178()
        End If
        FillGrid178()

        Dim PPT As Integer
        Dim TERM As Integer
        Dim PREMIUM_OF_BASICTERM As Double
        Dim MAT_AMOUNT As Double
        Dim SINGLE_PRM_RDR As Double
        Dim sa_rop As Double
        Dim AGECN As Integer

        ' The inputs are captured here only when D1.Item(8, 0) is positive. Otherwise final_PPT
        ' stays False and the block below decides on its own.
        If Val(D1.Item(8, 0).Value) > 0 Then
            TERM = Val(ComboPolTerm.Text)
            PPT = Val(ComboPPT.Text)
            PREMIUM_OF_BASICTERM = Val(D1.Item(8, 0).Value)
            SINGLE_PRM_RDR = Val(txtSubsPrm.Text)
            MAT_AMOUNT = Val(txtMatAmt.Text)
            sa_rop = Val(txtSA.Text)
            AGECN = Val(txtEntryAge.Text)
            ' True only when the premium-paying term differs from the policy term, e.g. term 20
            ' and PPT 12.
            final_PPT = Not (TERM = PPT)
        End If

        If Not final_PPT = True Then
            Dim TERMS As Integer
            Dim PPTS As Integer
            Dim PREMIUM_OF_BASICTERMS As Double
            Dim MAT_AMOUNTS As Double
            Dim SINGLE_PRM_RDRS As Double
            Dim sa_rops As Double
            Dim AGECNS As Integer
            If Val(D1.Item(3, 0).Value) <> 0 Then
                TERMS = Val(ComboPolTerm.Text)
                PPTS = Val(ComboPPT.Text)
                PREMIUM_OF_BASICTERMS = Val(D1.Item(3, 0).Value)
                SINGLE_PRM_RDRS = Val(txtSubsPrm.Text)
                MAT_AMOUNTS = Val(txtMatAmt.Text)
                sa_rops = Val(txtSA.Text)
                AGECNS = Val(txtEntryAge.Text)

                Dim ppr As Double
                Dim rop As Double
                Dim PREM_RDR As Double
                rop = PREMIUM_OF_BASICTERMS
                ' The deduction base is capped at 100000. With a premium of 120000 and a cmbTXR03
                ' value of 1.5, this gives Math.Round(100000 * 1.5 / 100) = 1500. Math.Round
                ' rounds halves to even by default.
                If rop > 100000 Then
                    rop = 100000
                End If
                ppr = Val(cmbTXR03.Text)
                PREM_RDR = Math.Round(rop * ppr / 100)
                ' The deduction applies only when ten times the premium does not exceed SA. For
                ' example, 120000 * 10 = 1200000 is within an SA of 1200000, so 118500 goes to the
                ' IRR.
                If (PREMIUM_OF_BASICTERMS * 10) <= Val(txtSA.Text) Then
                    PREMIUM_OF_BASICTERMS -= PREM_RDR
                End If
                ' Equal term and PPT select the regular-pay IRR; any difference selects the
                ' limited-pay version.
                If TERMS = PPTS Then
                    CalIRR178_R(TERMS, PREMIUM_OF_BASICTERMS, MAT_AMOUNTS, SINGLE_PRM_RDRS, sa_rops, AGECNS)
                Else
                    CalIRR178_R_LP(TERMS, PPTS, PREMIUM_OF_BASICTERMS, MAT_AMOUNTS, SINGLE_PRM_RDRS, sa_rops, AGECNS)
                End If
            End If
        End If

' The flag is cleared before the jump back, so the re-test fails and the limited-pay IRR runs
' exactly once with the values captured above.
Lap:
        If final_PPT = True Then
            final_PPT = False
            CalIRR178_R_LP(TERM, PPT, PREMIUM_OF_BASICTERM, MAT_AMOUNT, SINGLE_PRM_RDR, sa_rop, AGECN)
            GoTo Lap
        End If


    End Sub

#End Region

#Region "Code for 179 saving plan"
    ''' <summary>
    ''' The maturity option is disabled and the loyalty-addition checkbox is forced on. A blank rate
    ''' is set to 400 and nothing is computed on that call, because the remaining work sits in the
    ''' ElseIf. A rate of "0" is replaced by 400 and the calculation proceeds. A non-numeric rate
    ''' only shows a message.
    ''' </summary>
    Private Sub CalAllValues179()
        RadioMat.Enabled = False
        cbLA.CheckState = CheckState.Checked
        cbLA.Enabled = True

        If txtLArate.Text = "" Then
            Me.txtLArate.Text = "400"
        ElseIf IsNumeric(txtLArate.Text) = True Then
            If txtLArate.Text = "0" Then
                Me.txtLArate.Text = "400"
            End If
            If RadioPrm.Checked Then
                CalSAfromPrm179()
                Calmaturityamount179()
            End If

            If RadioSA.Checked Then
                CalPrm179()
                Calmaturityamount179()
            End If
            FillGrid179()
            LblSubsPrm.ForeColor = Color.Black
            LblSubsPrm.Visible = True
            LblSubsPrm.Text = "S.B.Amount"
        Else
            MsgBox("Loyalty Addition Rate is invalid", MsgBoxStyle.Information, m.strCompany)
            txtLArate.Focus()
        End If
    End Sub
#End Region

#Region "Code for 184  and 185 (WhollLife) Plan"
    ''' <summary>
    ''' Only the SA option computes anything; the grid is refilled in every case. Plan code "184"
    ''' takes the Else branch, and any other code takes the first branch.
    ''' </summary>
    Private Sub CalAllValues184185()
        RadioMat.Checked = False
        RadioMat.Enabled = False
        LblSubsPrm.Text = "Including SB payments"
        LblSubsPrm.Visible = True
        If RadioSA.Checked Then
            Calprm184185()
            If txtPlanCode.Text <> "184" Then
                Dim BonusTerm As Integer
                Dim Prem_of_Basicterm As Double
                Dim MAT_AMOUNT As Double
                Dim SINGLE_PRM_RDR As Double
                Dim PPT As Integer
                Dim TERM As Integer
                Dim PREMIUM_OF_BASICTERM As Double
                ' The formulas below read txtBonusRate after CalBonusRate has run for the bonus
                ' term (policy term minus txtLBD).
                BonusTerm = Val(ComboPolTerm.Text) - Val(txtLBD.Text)
                CalBonusRate(txtPlanCode.Text, BonusTerm)
                Prem_of_Basicterm = Val(txtSA.Text) * 0.25
                ' With SA 100000, term 20, LBD 5, FAB rate 50 and bonus rate 40: 25000 + 90000 +
                ' 5000 + 15 * 100000 * 40 / 1000 = 180000, which is shown as the maturity amount.
                MAT_AMOUNT = Prem_of_Basicterm + (Val(txtSA.Text) * 0.9) + (Val(txtSA.Text) * Val(txtFABrate.Text)) / 1000 + (Val(ComboPolTerm.Text) - Val(txtLBD.Text)) * Val(txtSA.Text) * Val(txtBonusRate.Text) / 1000
                txtMatAmt.Text = MAT_AMOUNT
                TERM = Val(ComboPolTerm.Text)
                PPT = Val(ComboPPT.Text)
                PREMIUM_OF_BASICTERM = Prem_of_Basicterm
                SINGLE_PRM_RDR = Val(txtSA.Text) * 0.1
                ' MAT_AMOUNT is recomputed for the IRR call with 50% of SA, bonus over the full
                ' policy term, and FAB, so it differs from the amount displayed above.
                MAT_AMOUNT = Val(txtSA.Text) * 0.5 + Val(ComboPolTerm.Text) * Val(txtSA.Text) * Val(txtBonusRate.Text) / 1000 + (Val(txtSA.Text) * Val(txtFABrate.Text)) / 1000
                'Rounding from 94 to 18.02.2022
                Dim premdrd As Double = 0
                Dim rp As Double = 0
                Dim pmd As Double
                Dim pmdr As Double
                ' The premium is annualised by the first letter of the mode (Y ×1, H ×2, Q ×4, M
                ' ×12). Any other letter leaves it at 0.
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    premdrd = Val(txtPrm.Text)
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    premdrd = Val(txtPrm.Text) * 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    premdrd = Val(txtPrm.Text) * 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    premdrd = Val(txtPrm.Text) * 12
                End If
                rp = premdrd
                ' This is the same capped deduction as in plan 178: the base is capped at 100000
                ' and is subtracted only when premium × 10 ≤ SA.
                If rp > 100000 Then
                    rp = 100000
                End If
                pmd = Val(cmbTXR03.Text)
                pmdr = Math.Round(rp * pmd / 100)
                If (premdrd * 10) <= Val(txtSA.Text) Then
                    premdrd -= pmdr
                End If
                CalIRR184(TERM, PPT, premdrd, PREMIUM_OF_BASICTERM, SINGLE_PRM_RDR, MAT_AMOUNT)
            Else
                Dim BonusTerm As Integer
                Dim Prem_of_Basicterm As Double
                Dim MAT_AMOUNT As Double
                Dim SINGLE_PRM_RDR As Double
                Dim PPT As Integer
                Dim TERM As Integer
                Dim PREMIUM_OF_BASICTERM As Double
                BonusTerm = Val(ComboPolTerm.Text) - Val(txtLBD.Text)
                CalBonusRate(txtPlanCode.Text, BonusTerm)
                ' Bonus accrues over the policy term less 5 years less LBD, plus 30% of SA; the
                ' displayed maturity adds 75% of SA and FAB.
                Prem_of_Basicterm = (Val(ComboPolTerm.Text) - 5 - Val(txtLBD.Text)) * Val(txtSA.Text) * Val(txtBonusRate.Text) / 1000 + (Val(txtSA.Text) * 0.3)
                MAT_AMOUNT = Prem_of_Basicterm + (Val(txtSA.Text) * 0.75) + (Val(txtSA.Text) * Val(txtFABrate.Text)) / 1000
                txtMatAmt.Text = MAT_AMOUNT
                TERM = Val(ComboPolTerm.Text)
                PPT = Val(ComboPPT.Text)
                PREMIUM_OF_BASICTERM = Prem_of_Basicterm
                SINGLE_PRM_RDR = Val(txtSA.Text) * 0.15
                ' For the IRR call the maturity value is 15% of SA plus FAB, and SINGLE_PRM_RDR is
                ' also 15% of SA.
                MAT_AMOUNT = Val(txtSA.Text) * 0.15 + (Val(txtSA.Text) * Val(txtFABrate.Text)) / 1000
                'Rounding from 94 to 18.02.2022
                Dim premdrd As Double = 0
                Dim rp As Double = 0
                Dim pmd As Double
                Dim pmdr As Double
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    premdrd = Val(txtPrm.Text)
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    premdrd = Val(txtPrm.Text) * 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                    premdrd = Val(txtPrm.Text) * 4
                ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                    premdrd = Val(txtPrm.Text) * 12
                End If
                rp = premdrd
                If rp > 100000 Then
                    rp = 100000
                End If
                pmd = Val(cmbTXR03.Text)
                pmdr = Math.Round(rp * pmd / 100)
                If (premdrd * 10) <= Val(txtSA.Text) Then
                    premdrd -= pmdr
                End If
                CalIRR184(TERM, PPT, premdrd, PREMIUM_OF_BASICTERM, SINGLE_PRM_RDR, MAT_AMOUNT)
            End If
        End If
        FILLGRID184185()
    End Sub
#End Region


#Region "code for 186 wholeLife"
    ''' <summary>
    ''' RadioSA is disabled, but if it is still checked the premium is computed; the grid is
    ''' refilled either way.
    ''' </summary>
    Private Sub CalAllValues186()
        RadioMat.Checked = False
        RadioMat.Enabled = False
        RadioSA.Enabled = False
        If RadioSA.Checked Then
            Calprm186()
        End If
        FillGrid186()
    End Sub

#End Region

#Region "Code for 192 saving plan"
    ''' <summary>
    ''' The maturity option is unchecked and disabled only after the branches run, so this routine
    ''' never handles it.
    ''' </summary>
    Private Sub CalAllValues192()
        If RadioPrm.Checked Then
            CalSAfromPrm192()
            Calmaturityamount192()
        End If
        If RadioSA.Checked Then
            CalPrm192()
            Calmaturityamount192()
        End If
        RadioMat.Checked = False
        RadioMat.Enabled = False
        FillGrid192()
    End Sub
#End Region


#Region "Code for cash option and IRR on def date"
    ''' <summary>
    ''' The SA option is forced on before the test, so the premium is always computed. A zero
    ''' premium exits before IRR, the cash-option lookup and the grid.
    ''' </summary>
    Private Sub CalAllValues41()
        RadioPrm.Checked = False
        RadioMat.Checked = False
        RadioSA.Checked = True
        If RadioSA.Checked Then
            Calprm41()
            If Val(txtPrm.Text) = 0 Then
                Exit Sub
            End If
            If Val(txtPrm.Text) > 0 Then
                CalMaturityAmount41()
            End If
        End If

        Dim PREMIUM_DRD As Double = 0
        ' Only modes H, Q and Y are annualised here; any other mode leaves PREMIUM_DRD at 0.
        If Mid(ComboMode.Text, 1, 1) = "H" Then
            PREMIUM_DRD = Val(txtPrm.Text) * 2
        End If
        If Mid(ComboMode.Text, 1, 1) = "Q" Then
            PREMIUM_DRD = Val(txtPrm.Text) * 4
        End If
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            PREMIUM_DRD = Val(txtPrm.Text) * 1
        End If
        'Rounding from 95 to 18.02.2022
        Dim ROP As Double
        Dim PPR As Double
        Dim PREM_RDR As Double
        ROP = PREMIUM_DRD
        If ROP > 100000 Then
            ROP = 100000
        End If
        PPR = Val(cmbTXR03.Text)
        PREM_RDR = Math.Round(ROP * PPR / 100)
        If (PREMIUM_DRD * 10) <= Val(txtSA.Text) Then
            PREMIUM_DRD -= PREM_RDR
        End If
        ' The IRR over the policy term uses the deducted annual premium and the displayed maturity
        ' amount, and is read back from IRR.
        CalIRR(Val(ComboPolTerm.Text), PREMIUM_DRD, Val(txtMatAmt.Text))
        txtIRR.Text = IRR
        Dim CASH_OPTION As Double = 0
        Dim q As String
        ' The lookup term is policy term plus LBD. For example, LBD 10 and term 15 query term=25.
        q = "select cashoption from cashoptions where  age = " & Val(txtLBD.Text) & " and planno=" & Val(txtPlanCode.Text) & " and term=" & Val(ComboPolTerm.Text) + Val(txtLBD.Text)

        Dim rt As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        Dim cm As OleDbCommand = Nothing
        Dim rdr As OleDbDataReader = Nothing
        Try
            If rt.State = ConnectionState.Open Then rt.Close()
            rt.Open()
            cm = New OleDbCommand(q, rt)
            rdr = cm.ExecuteReader()
            ' If several rows match, the last one read wins. With no row, CASH_OPTION stays 0 and
            ' the cash option amount becomes 0.
            Do While rdr.Read
                CASH_OPTION = rdr("CashOption")
            Loop
        Finally
            If rdr IsNot Nothing Then rdr.Close()
            rt.Close()
            rt.Dispose()
            If cm IsNot Nothing Then cm.Dispose()
        End Try
        LblPaymentOnDeath.Visible = True
        txtPaymentOnDeath.Visible = True
        LblSubsPrm.Visible = True
        txtSubsPrm.Text = True
        LblSubsPrm.Text = "Cash Option Amount"
        LblSubsPrm.ForeColor = Color.Black
        ' The factor is per 1000 of SA: SA 200000 with factor 350 gives 70000.
        txtSubsPrm.Text = Val(txtSA.Text) * CASH_OPTION / 1000
        txtSubsPrm.Visible = True
        ' The second IRR runs to the deferment point, 21 minus LBD years (LBD 6 gives 15), and
        ' uses the cash option amount as the payout.
        CalIRR(CInt(Fix(Math.Round(21 - Val(txtLBD.Text)))), PREMIUM_DRD, Val(txtSubsPrm.Text))
        LblPaymentOnDeath.Text = "IRR on Def.Date"
        txtPaymentOnDeath.Text = IRR
        FILLGRID41()
    End Sub
#End Region

#Region "Code for cash option and IRR on def date"
    ''' <summary>
    ''' Unlike plan 41, the SA option is not forced on. If it is unchecked, the IRR and lookup
    ''' proceed on whatever txtPrm already holds. The maturity step reuses CalMaturityAmount41.
    ''' </summary>
    Private Sub CalAllValues50()
        RadioPrm.Checked = False
        RadioMat.Checked = False
        If RadioSA.Checked Then
            Calprm50()
            If Val(txtPrm.Text) = 0 Then
                Exit Sub
            End If
            If Val(txtPrm.Text) > 0 Then
                CalMaturityAmount41()
            End If
        End If
        Dim PREMIUM_DRD As Double = 0
        If Mid(ComboMode.Text, 1, 1) = "H" Then
            PREMIUM_DRD = Val(txtPrm.Text) * 2
        End If
        If Mid(ComboMode.Text, 1, 1) = "Q" Then
            PREMIUM_DRD = Val(txtPrm.Text) * 4
        End If
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            PREMIUM_DRD = Val(txtPrm.Text) * 1
        End If
        'Rounding from 96 to 18.02.2022
        Dim ROP As Double
        Dim PPR As Double
        Dim PREM_RDR As Double
        ROP = PREMIUM_DRD
        If ROP > 100000 Then
            ROP = 100000
        End If
        PPR = Val(cmbTXR03.Text)
        PREM_RDR = Math.Round(ROP * PPR / 100)
        If (PREMIUM_DRD * 10) <= Val(txtSA.Text) Then
            PREMIUM_DRD -= PREM_RDR
        End If
        CalIRR(Val(ComboPolTerm.Text), PREMIUM_DRD, Val(txtMatAmt.Text))
        txtIRR.Text = IRR
        Dim CASH_OPTION As Double = 0
        Dim q As String
        q = "select cashoption from cashoptions where  age = " & Val(txtLBD.Text) & " and planno=" & Val(txtPlanCode.Text) & " and term=" & Val(ComboPolTerm.Text) + Val(txtLBD.Text)

        Dim rt As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        Dim cm As OleDbCommand = Nothing
        Dim rdr As OleDbDataReader = Nothing
        Try
            If rt.State = ConnectionState.Open Then rt.Close()
            rt.Open()
            cm = New OleDbCommand(q, rt)
            rdr = cm.ExecuteReader()
            Do While rdr.Read
                CASH_OPTION = rdr("CashOption")
            Loop
        Finally
            If rdr IsNot Nothing Then rdr.Close()
            rt.Close()
            rt.Dispose()
            If cm IsNot Nothing Then cm.Dispose()
        End Try
        LblPaymentOnDeath.Visible = True
        txtPaymentOnDeath.Visible = True
        LblSubsPrm.Visible = True
        txtSubsPrm.Text = True
        LblSubsPrm.Text = "Cash Option Amount"
        LblSubsPrm.ForeColor = Color.Black
        txtSubsPrm.Text = Val(txtSA.Text) * CASH_OPTION / 1000
        txtSubsPrm.Visible = True
        ' The deferment point here is 18 minus LBD years; for example, LBD 4 gives 14.
        CalIRR(CInt(Fix(Math.Round(18 - Val(txtLBD.Text)))), PREMIUM_DRD, Val(txtSubsPrm.Text))
        LblPaymentOnDeath.Text = "IRR on Def.Date"
        txtPaymentOnDeath.Text = IRR
        FILLGRID50()
    End Sub

#End Region

End Class
