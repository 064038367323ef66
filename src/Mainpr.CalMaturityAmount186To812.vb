' Computes plan-specific maturity amounts for the Mainpr form, reading policy term, premium-paying
' term, mode, sum assured and rates from the form's controls and writing the result to txtMatAmt.
' Inputs are mostly read through Val, so blank or non-numeric text counts as zero. Several
' routines first call CalBonusRate, CalculateFABrate or calculateFABrateMoneyBack so that
' txtBonusRate or txtFABrate is current before their formulas read it. Some then call an IRR
' routine after the amount is written. The 165 routine also fills the shared Mrate table, writes a
' per-year working sheet, fills a grid and stores its result in m.plan165mat.
Imports System.Math
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks each policy year up to the term. It records the annualised premium for years 1 to 5 in
    ''' lngPremium1..5 and rebuilds SAP each year as a sum over earlier premium years. Each term is
    ''' premium × years elapsed since that payment × bonus rate / 1000, rounded separately. The
    ''' maturity amount is the premiums paid, plus SAP, plus the FAB amount.
    ''' </summary>
    Private Sub CalMaturityAmount186()
        Dim SAP As Double = 0, dblAmount As Double = 0
        Dim MatVal186 As Double = 0, lngPolAnnivMode As Integer
        ' Runs first so txtBonusRate reflects the current plan and term before it is read below.
        CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        Dim lngPerPremium As Double, lngTotPremium As Double, lngPerGMA As Double, lngTotGMA As Double
        Dim lngPresMatAmt As Double = 0
        Dim lngPremium1 As Double = 0, lngPremium2 As Double = 0
        Dim lngPremium3 As Double = 0, lngPremium4 As Double = 0
        Dim lngPremium5 As Double = 0, dblBonusRate As Double = Val(txtBonusRate.Text)
        Dim strMode As String = "", lngSA As Integer = 0
        Dim dblFABrate As Double = 0
        Dim shrt As Integer
        lngPerGMA = 0
        lngPerPremium = 0
        lngTotPremium = 0
        lngTotGMA = 0
        shrt = 0
        While (shrt < Val(ComboPolTerm.Text))
            shrt += 1
            Dim dblSA As Double
            dblSA = Val(txtSA.Text)
            lngSA = 1
            dblBonusRate = txtBonusRate.Text
            strMode = ComboMode.Text
            Select Case Mid(strMode, 1, 1)
                Case "Y", "S"
                    lngPolAnnivMode = 1
                Case "H"
                    lngPolAnnivMode = 2
                Case "Q"
                    lngPolAnnivMode = 4
                Case "M"
                    lngPolAnnivMode = 12
            End Select
            dblFABrate = 0
            ' Year 1 takes its premium from txtPrm, and later years from txtSubsPrm. A half-yearly
            ' installment is doubled to give the annual amount.
            If shrt = 1 Then
                If Mid(strMode, 1, 1) = "Y" Then
                    lngPerPremium = Val(txtPrm.Text)
                ElseIf Mid(strMode, 1, 1) = "H" Then
                    lngPerPremium = Val(txtPrm.Text)
                    lngPerPremium = lngPerPremium * 2
                End If
                lngPremium1 = lngPerPremium
                SAP = 0
                MatVal186 = 0
            ElseIf shrt <= Val(ComboPPT.Text) Then
                If shrt = 2 Then
                    If Mid(strMode, 1, 1) = "Y" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                    ElseIf Mid(strMode, 1, 1) = "H" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                        lngPerPremium = lngPerPremium * 2
                    End If
                    lngPremium2 = lngPerPremium
                    SAP = System.Math.Round(lngPremium1 * (shrt - 1) * dblBonusRate / 1000)
                End If
                If shrt = 3 Then
                    If Mid(strMode, 1, 1) = "Y" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                    ElseIf Mid(strMode, 1, 1) = "H" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                        lngPerPremium = lngPerPremium * 2
                    End If
                    lngPremium3 = lngPerPremium
                    SAP = System.Math.Round(lngPremium1 * (shrt - 1) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium2 * (shrt - 2) * dblBonusRate / 1000)
                End If
                If shrt = 4 Then
                    If Mid(strMode, 1, 1) = "Y" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                    ElseIf Mid(strMode, 1, 1) = "H" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                        lngPerPremium = lngPerPremium * 2
                    End If
                    lngPremium4 = lngPerPremium
                    SAP = System.Math.Round(lngPremium1 * (shrt - 1) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium2 * (shrt - 2) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium3 * (shrt - 3) * dblBonusRate / 1000)
                End If
                If shrt = 5 Then
                    If Mid(strMode, 1, 1) = "Y" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                    ElseIf Mid(strMode, 1, 1) = "H" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                        lngPerPremium = lngPerPremium * 2
                    End If
                    lngPremium5 = lngPerPremium
                    SAP = System.Math.Round(lngPremium1 * (shrt - 1) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium2 * (shrt - 2) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium3 * (shrt - 3) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium4 * (shrt - 4) * dblBonusRate / 1000)
                End If
            End If
            ' After payments stop, the branch matching the premium-paying term refills its last
            ' slot and recomputes SAP over all paid slots. Because the multipliers (shrt - k) keep
            ' rising, SAP keeps growing each year. For a term of 3, year 6 weights the slots 5, 4
            ' and 3.
            If shrt > Val(ComboPPT.Text) Then
                If Val(ComboPPT.Text) = 5 Then
                    If Mid(strMode, 1, 1) = "Y" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                    ElseIf Mid(strMode, 1, 1) = "H" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                        lngPerPremium = lngPerPremium * 2
                    End If
                    lngPremium5 = lngPerPremium
                    SAP = System.Math.Round(lngPremium1 * (shrt - 1) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium2 * (shrt - 2) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium3 * (shrt - 3) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium4 * (shrt - 4) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium5 * (shrt - 5) * dblBonusRate / 1000)
                End If
                If Val(ComboPPT.Text) = 4 Then
                    If Mid(strMode, 1, 1) = "Y" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                    ElseIf Mid(strMode, 1, 1) = "H" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                        lngPerPremium = lngPerPremium * 2
                    End If
                    lngPremium4 = lngPerPremium
                    SAP = System.Math.Round(lngPremium1 * (shrt - 1) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium2 * (shrt - 2) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium3 * (shrt - 3) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium4 * (shrt - 4) * dblBonusRate / 1000)
                End If
                If Val(ComboPPT.Text) = 3 Then
                    If Mid(strMode, 1, 1) = "Y" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                    ElseIf Mid(strMode, 1, 1) = "H" Then
                        lngPerPremium = Val(txtSubsPrm.Text)
                        lngPerPremium = lngPerPremium * 2
                    End If
                    lngPremium3 = lngPerPremium
                    SAP = System.Math.Round(lngPremium1 * (shrt - 1) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium2 * (shrt - 2) * dblBonusRate / 1000)
                    SAP = SAP + System.Math.Round(lngPremium3 * (shrt - 3) * dblBonusRate / 1000)
                End If
            End If
            ' Slots for years never paid stay 0, so the total counts only paid years.
            lngTotPremium = lngPremium1 + lngPremium2 + lngPremium3 + lngPremium4 + lngPremium5
            dblAmount = 0
            If shrt > Val(ComboPPT.Text) Then
                lngPerGMA = 0
                lngPerPremium = 0
            End If
        End While
        ' Assigns the form-level FABrate field, not the local dblFABrate, and uses the final total
        ' premium.
        FABrate = Val(txtFABrate.Text)
        lngPresMatAmt = System.Math.Round(lngTotPremium * FABrate / 1000)
        ' Round with no digit count gives a whole number, and midpoints go to the even neighbour.
        txtMatAmt.Text = Round(lngPremium1 + lngPremium2 + lngPremium3 + lngPremium4 + lngPremium5 + SAP + lngPresMatAmt)
    End Sub
    ''' <summary>
    ''' The maturity amount is the sum assured, plus simple bonus over the whole term, plus FAB per
    ''' thousand, less a share of the sum assured. That share is 40% for a 15-year term and 60%
    ''' otherwise, and it is also written to txtSubsPrm. Example: SA 100000, bonus 40, term 20, FAB
    ''' 0 gives 100000 + 80000 − 60000 = 120000.
    ''' </summary>
    Private Sub Calmaturityamount192()
        CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
        ' When the checkbox is cleared, FAB is zeroed so the formula adds nothing for it.
        If CBIncludeFAB.CheckState <> CheckState.Checked Then

            txtFABrate.Text = 0
        Else
            calculateFABrateMoneyBack()
        End If
        txtMatAmt.Text = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * Val(ComboPolTerm.Text) / 1000 + Val(txtFABrate.Text) * Val(txtSA.Text) / 1000
        If Val(ComboPolTerm.Text) <> 15 Then
            txtMatAmt.Text = Val(txtMatAmt.Text) - Val(txtSA.Text) * 0.6
            txtSubsPrm.Text = Val(txtSA.Text) * 0.6
        Else
            txtMatAmt.Text = Val(txtMatAmt.Text) - Val(txtSA.Text) * 0.4
            txtSubsPrm.Text = Val(txtSA.Text) * 0.4
        End If
    End Sub
    ''' <summary>
    ''' Runs only when SA is filled in. An existing bonus rate is kept, and CalBonusRate is called
    ''' only when the rate is blank.
    ''' </summary>
    Private Sub CalMaturityAmount41()
        'no SB
        Dim lngPPT As Integer
        If txtSA.Text <> "" Then
            If txtBonusRate.Text = "" Then
                CalBonusRate(txtPlanCode.Text, ComboPolTerm.Text)
            End If
            If CBIncludeFAB.CheckState <> CheckState.Checked Then
                txtFABrate.Text = 0
            Else
                CalculateFABrate()
            End If
            lngPPT = Val(ComboPolTerm.Text) - (21 - Val(txtLBD.Text))
            ' Bonus years equal the term less (21 − txtLBD) for plan 41 and (18 − txtLBD)
            ' otherwise. For example, plan 41 with term 25 and LBD 5 gives 25 − 16 = 9 bonus
            ' years.
            If txtPlanCode.Text <> "41" Then
                lngPPT = Val(ComboPolTerm.Text) - (18 - Val(txtLBD.Text))
            Else
                lngPPT = Val(ComboPolTerm.Text) - (21 - Val(txtLBD.Text))
            End If
            txtMatAmt.Text = Val(txtSA.Text) + Val(txtBonusRate.Text) * Val(txtSA.Text) * lngPPT / 1000 + Val(txtFABrate.Text) * Val(txtSA.Text) / 1000
        Else
            MsgBox("SA Blank", MsgBoxStyle.Information, m.strCompany)
            txtSA.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Compounds each annual premium at the loyalty addition rate and adds only the growth to the
    ''' sum assured.
    ''' </summary>
    Private Sub calMaturityAmount807()
        Dim dblAccumValue As Double, dblLoyaltyRate As Double
        Dim lngPolTerm As Integer, dblPrm As Double, shrt As Integer
        Dim ll As Boolean = False, bn As Boolean = False
        Dim cc As Boolean = False, lngPolAnnivMode As Integer
' Label One is re-entered from Done for monthly mode. On that pass ll is True, which skips
' validation and the mode block so that the 12 set at Done is kept.
One:    If ll = False And Not IsNumeric(txtLArate.Text) Then
            MsgBox("Loyalty Addition Rate invalid", MsgBoxStyle.Information, m.strCompany)
            GoTo Done
        End If
        If ll = False Then
            dblLoyaltyRate = Val(txtLArate.Text) / 100
            dblAccumValue = 0
            lngPolTerm = 0
            dblPrm = 0
            lngPolAnnivMode = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Or Mid(ComboMode.Text, 1, 1) = "S" Then
                lngPolAnnivMode = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                lngPolAnnivMode = 2
            ElseIf Mid(ComboMode.Text, 1, 1) <> "Q" Then
                bn = Mid(ComboMode.Text, 1, 1) = "M"
                If bn = False Then
                    MsgBox("Mode Wrong")
                    cc = True
                End If
            Else
                lngPolAnnivMode = 4
            End If
        End If
        If ll = False And bn = True Then GoTo Done
        If ll = False And cc = True Then GoTo Done
        ll = False
        ' Gives the annual premium, the installment multiplied by payments per year.
        dblPrm = Val(txtPrm.Text) * lngPolAnnivMode
        shrt = 0
        If Mid(ComboMode.Text, 1, 1) <> "S" Then
            ' Each year's premium grows for the years left, which is the term minus the year plus
            ' 1. Example: term 2, premium 1000, rate 10%: 1000×1.1² − 1000 = 210, plus 1000×1.1 −
            ' 1000 = 100, for a total of 310.
            While shrt < Val(ComboPolTerm.Text)
                shrt += 1
                lngPolTerm = Val(ComboPolTerm.Text) - shrt + 1
                dblAccumValue = dblAccumValue + dblPrm * (1 + dblLoyaltyRate) ^ lngPolTerm - dblPrm
            End While
        Else
            ' Single premium mode compounds the one premium once over the whole term.
            lngPolTerm = Val(ComboPolTerm.Text)
            dblAccumValue = dblPrm * (1 + dblLoyaltyRate) ^ lngPolTerm - dblPrm
        End If
        txtMatAmt.Text = Round(Val(txtSA.Text) + dblAccumValue)
        ' Runs after txtMatAmt holds the new amount.
        calIRR807()
Done:   If bn = True Then
            bn = False
            lngPolAnnivMode = 12
            ll = True
            GoTo One
        End If
    End Sub

    ''' <summary>
    ''' Compounds one premium for a fixed 10 years. The grown value is rounded before the premium is
    ''' taken off, e.g. 10000×1.06^10 ≈ 17908.48 → 17908 − 10000 = 7908, which is then added to SA.
    ''' </summary>
    Private Sub calMaturityAmount809()
        Dim dblAccumValue As Double, dblLoyaltyRate As Double, lngPolTerm As Integer
        Dim dblPrm As Double
        dblLoyaltyRate = Val(txtLArate.Text) / 100
        lngPolTerm = 10
        dblPrm = Val(txtPrm.Text)
        dblAccumValue = Round(dblPrm * (1 + dblLoyaltyRate) ^ lngPolTerm) - dblPrm
        txtMatAmt.Text = dblAccumValue + Val(txtSA.Text)
        calIRR809()
    End Sub

    ''' <summary>
    ''' Adds a bonus of 50 per thousand for each year of the term and FAB per thousand to the sum
    ''' assured. For example, SA 100000 over 10 years gives 150000 before FAB.
    ''' </summary>
    Private Sub calMaturityAmount812()

        txtMatAmt.Text = Val(txtSA.Text) * 50 * Val(ComboPolTerm.Text) / 1000 + Val(txtSA.Text) ' bonus accrued throughout
        txtMatAmt.Text = Val(txtMatAmt.Text) + Val(txtSA.Text) * Val(txtFABrate.Text) / 1000
        ' Single premium mode uses CalIRR_SP with the term, the premium and the amount just
        ' written. Other modes use CalIRR.
        If Mid(ComboMode.Text, 1, 1) <> "S" Then
            CalIRR()
        Else
            CalIRR_SP(Val(ComboPolTerm.Text), Val(txtPrm.Text), Val(txtMatAmt.Text))
        End If
        MsgBox("The IRR here is on the vesting date.", MsgBoxStyle.Information, m.strCompany)
        txtIRR.Text = IRR
    End Sub

    Private Sub CalmatVal165(ByVal minpolterm)
        ' ReDim leaves indices 0 to 101 with only 18 to 74 filled, so any other index reads 0. A
        ' lookup beyond 101 throws.
        ReDim Mrate(101)
        Mrate(18) = 1.15
        Mrate(19) = 1.2
        Mrate(20) = 1.25
        Mrate(21) = 1.29
        Mrate(22) = 1.33
        Mrate(23) = 1.36
        Mrate(24) = 1.39
        Mrate(25) = 1.42
        Mrate(26) = 1.43
        Mrate(27) = 1.45
        Mrate(28) = 1.46
        Mrate(29) = 1.46
        Mrate(30) = 1.46
        Mrate(31) = 1.46
        Mrate(32) = 1.5
        Mrate(33) = 1.56
        Mrate(34) = 1.64
        Mrate(35) = 1.73
        Mrate(36) = 1.85
        Mrate(37) = 1.99
        Mrate(38) = 2.15
        Mrate(39) = 2.33
        Mrate(40) = 2.57
        Mrate(41) = 2.81
        Mrate(42) = 3.02
        Mrate(43) = 3.25
        Mrate(44) = 3.54
        Mrate(45) = 3.89
        Mrate(46) = 4.3
        Mrate(47) = 4.77
        Mrate(48) = 5.3
        Mrate(49) = 5.9
        Mrate(50) = 6.56
        Mrate(51) = 7.27
        Mrate(52) = 8.05
        Mrate(53) = 8.9
        Mrate(54) = 9.8
        Mrate(55) = 10.76
        Mrate(56) = 11.79
        Mrate(57) = 12.87
        Mrate(58) = 13.78
        Mrate(59) = 14.94
        Mrate(60) = 16.34
        Mrate(61) = 17.99
        Mrate(62) = 19.88
        Mrate(63) = 22.01
        Mrate(64) = 24.39
        Mrate(65) = 27.02
        Mrate(66) = 28.4
        Mrate(67) = 32.02
        Mrate(68) = 36.03
        Mrate(69) = 40.47
        Mrate(70) = 45.37
        Mrate(71) = 50.78
        Mrate(72) = 56.74
        Mrate(73) = 63.3
        Mrate(74) = 70.51
        Dim PerBonusAccum As Double, lngPolTerm As Integer = 0
        Dim GenREC As Integer = 0
        Dim lngTotPremium As Double = 0
        Dim dblGMA As Double, lngTotMatAmt As Double, CorpusCovered As Double, dblHighestSA As Double
        Dim BonusInterest As Double = 250
        Dim lngGMALess As Double = Val(txtBonusRate.Text) * 250
        PerBonusAccum = 0
        Dim PrBonusCorpcap As Double = 0
        Dim PresAccValue As Double = 0
        Dim Y8 As Double = 0
        Dim PreBonusCorp As Double = 0
        Dim dblAnnuityPremium As Double = 0
        Dim lngGMA As Double = 0
        dblGMA = 0
        lngTotMatAmt = 0
        CorpusCovered = 0
        dblHighestSA = 0
        ' The minimum monthly amount is 400 when txtNBD is at least 50 and 250 otherwise. A lower
        ' entry is raised to that minimum, and lngGMALess is recomputed from it.
        dblHighestSA = If(Val(txtNBD.Text) >= 50, 400, 250)
        Dim PresGMAValue As Double, dblLARate As Double
        If Val(txtBonusRate.Text) < dblHighestSA Then
            MsgBox("Monthly premium less than the minimum", MsgBoxStyle.Information, m.strCompany)
            txtBonusRate.Text = dblHighestSA
            lngGMALess = Val(txtBonusRate.Text) * 250
        End If
        If txtLArate.Text <> "" Then
            ' Annual premium starts at monthly × 12. Yearly mode takes 2% off, and half-yearly
            ' takes 1% off and then halves it per installment. For 1000 a month, yearly gives
            ' 11760 and half-yearly gives 5940 per installment (11880 a year).
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                dblAnnuityPremium = Val(txtBonusRate.Text) * 12
                dblAnnuityPremium = dblAnnuityPremium - dblAnnuityPremium * 2 / 100
                lngTotPremium = dblAnnuityPremium
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                dblAnnuityPremium = Val(txtBonusRate.Text) * 12
                dblAnnuityPremium = dblAnnuityPremium - dblAnnuityPremium * 1 / 100
                dblAnnuityPremium = dblAnnuityPremium / 2
                lngTotPremium = dblAnnuityPremium * 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                dblAnnuityPremium = Val(txtBonusRate.Text) * 12
                dblAnnuityPremium = dblAnnuityPremium / 4
                lngTotPremium = dblAnnuityPremium * 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                dblAnnuityPremium = Val(txtBonusRate.Text) * 12
                dblAnnuityPremium = dblAnnuityPremium / 12
                lngTotPremium = dblAnnuityPremium * 12
            End If
            txtPrm.Text = dblAnnuityPremium
            txtSA.Text = Val(txtBonusRate.Text) * 250
            dblGMA = If(CDbl(txtSA.Text) <= 5000000, Val(txtSA.Text), 5000000)
            ' Caps at 5000000 and rounds down to a multiple of 5000.
            dblGMA = dblGMA - (dblGMA Mod 5000)
            lngGMA = dblGMA / 1000
            PresGMAValue = 0
            ' Sets GMArate, which the next line reads. Each later call must likewise come before
            ' GMArate is read.
            CalculateGuaranteedMatAmount(Val(txtNBD.Text), Val(ComboPolTerm.Text))
            PresGMAValue = Val(txtBonusRate.Text) * GMArate * 10 / 1000
            txtMatAmt.Text = PresGMAValue
            lngPolTerm = 0
            dblLARate = Val(txtLArate.Text) / 100
            If Val(txtLArate.Text) <> 0 Then
                ' For each year, the charge is Mrate at (txtNBD + years done) × (lngGMALess +
                ' premiums already paid − previous fund) / 1000, rounded and floored at 0. The
                ' fund then adds the annual premium less that charge and grows by the LA rate.
                ' BonusInterest only feeds the worksheet row.
                While lngPolTerm < Val(ComboPolTerm.Text)
                    lngPolTerm += 1

                    CalculateGuaranteedMatAmount(Val(txtNBD.Text), lngPolTerm)
                    PresGMAValue = GMArate * Val(txtBonusRate.Text) * 10 / 1000
                    PerBonusAccum = Mrate(Val(txtNBD.Text) + GenREC)
                    CorpusCovered = lngTotPremium * (lngPolTerm - 1)
                    If Not lngPolTerm = 10 Then
                        If lngPolTerm <= 10 Then
                            BonusInterest = 0
                        Else
                            BonusInterest = PresGMAValue * 300 / 1000
                        End If
                    Else
                        BonusInterest = PresGMAValue * 250 / 1000
                    End If
                    PrBonusCorpcap = Round(PerBonusAccum * (lngGMALess + CorpusCovered + 0 - PresAccValue) / 1000)
                    If PrBonusCorpcap < 0 Then PrBonusCorpcap = 0
                    PreBonusCorp = (PreBonusCorp + lngTotPremium - PrBonusCorpcap + 0) * (1 + dblLARate)
                    Y8 = PreBonusCorp
                    WriteToPlan165WorkingSheetNEW(m.CSRNO, lngPolTerm, PresAccValue, lngTotPremium, lngGMALess, BonusInterest, CorpusCovered, lngGMALess + CorpusCovered + BonusInterest - PresAccValue, PerBonusAccum, PrBonusCorpcap, Y8, CInt(Val(ComboPolTerm.Text)), dblLARate, Val(txtSA.Text) / 1000)
                    PresAccValue = Y8
                    lngTotMatAmt = Y8
                    GenREC = GenREC + 1
                End While
            Else
                ' With a zero rate, each year records the guaranteed value. The result is the last
                ' year's PresGMAValue.
                While lngPolTerm < Val(ComboPolTerm.Text)
                    lngPolTerm += 1

                    CalculateGuaranteedMatAmount(Val(txtNBD.Text), lngPolTerm)
                    PresGMAValue = GMArate * Val(txtBonusRate.Text) * 10 / 1000
                    WriteToPlan165WorkingSheetNEW(m.CSRNO, lngPolTerm, PresAccValue, lngTotPremium, lngGMALess, BonusInterest, CorpusCovered, lngGMALess + CorpusCovered + BonusInterest - PresAccValue, PerBonusAccum, PrBonusCorpcap, PresGMAValue, CInt(Val(ComboPolTerm.Text)), dblLARate, Val(txtSA.Text) / 1000)
                    PresAccValue = PresGMAValue
                    lngTotMatAmt = PresGMAValue
                    GenREC = GenREC + 1
                End While
            End If
            If Val(txtLArate.Text) <= 0 Then
                txtMatAmt.Text = PresGMAValue
            Else
                txtMatAmt.Text = Round(lngTotMatAmt, 0)
            End If
            FillGrid165(Val(txtBonusRate.Text))
        Else

            MsgBox("Pl. Enter Loyalty Addition Rate. It should be in the range of 5-9. This is the return (Yield) on savings portion of premium one should expect from LIC.", MsgBoxStyle.Information, m.strCompany)
            txtLArate.Focus()
        End If
        ' Stores the displayed amount in m.plan165mat. This also runs when the rate is blank,
        ' keeping the previous text.
        m.plan165mat = txtMatAmt.Text
    End Sub

End Class
