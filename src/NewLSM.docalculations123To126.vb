' Values a policy on plans 124 to 126 from its commencement date and first unpaid premium date,
' and writes vested bonus, paid-up value, surrender value, loan value and maturity value into the
' form's text boxes. The single routine turns both dates into month counts and gets the paid-up
' years from them. It fills form-level fields (vestedbonus, SV, LV, MV, AorJ) and relies on
' FindPaidUpFactorMB and FindSVrate to set PaidupFactorMB and svRATE before it reads them. The
' labelled jumps at the end clear the bonus and maturity flags one at a time, show a message for
' each case, and leave the sub only once installmentFlag is false.
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub docalculations123To126(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim Maturity_Value As Double = 0
        Dim isBonus As Boolean = False
        Dim isMaturity As Boolean = False
        Dim sameDate As Boolean = False
        Dim versionFlag As Boolean = False
        Dim installmentFlag As Boolean = False
        Dim ProjectedValue As Double = 0
        Dim iCollect As Integer
        Dim currentYM As Integer
        Dim PaidUPyears As Integer
        Dim PuPterm As Integer
        Dim SV_Years As Integer
        Dim RestM, RestY As Double
        Dim LoanYear As Integer
        Dim bonus_Value, Fab_Value As Double
        Dim ComMM As Integer

        ' xDOC is read as dd/mm/yyyy, so this tests the month, which is characters 4 to 5.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        If Not CmbStatusCode.Text = "Others" Then

            If Mid(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If

            Dim FUPmm, DOCmm As Integer
            iCollect = 0
            ' Turns each date into an absolute month count; xFUP is read as mm/yyyy. For example,
            ' DOC 15/04/2010 gives 4 + 2010*12 = 24124, and FUP 10/2015 gives 24190, a gap of 66
            ' months.
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            currentYM = 0
            currentYM = FUPmm - DOCmm

            ' Drops the part year, so a 66-month gap gives 60 months, 5 paid-up years, and a
            ' vested bonus of 70*5*SA/1000, which is 35000 for an SA of 100000.
            currentYM = currentYM - currentYM Mod 12
            PaidUPyears = 0
            PaidUPyears = currentYM / 12

            vestedbonus = (70 * (PaidUPyears * xSA)) / 1000
            ' Kept apart because vestedbonus may be zeroed below, while the maturity value still
            ' adds the saved amount.
            VBsavedForMaturity = vestedbonus

            If Mid(xMode, 1, 1) = "Y" Then
                iCollect = 12
            ElseIf Mid(xMode, 1, 1) = "H" Then
                iCollect = 6
            ElseIf Mid(xMode, 1, 1) = "Q" Then
                iCollect = 3
            ElseIf Mid(xMode, 1, 1) = "M" Then
                iCollect = 1
            End If

            ' True when the gap is not a whole number of instalments, as with 63 months on
            ' quarterly mode, or when the mode sets no instalment.
            installmentFlag = iCollect = 0 OrElse Not ((FUPmm - DOCmm) Mod iCollect = 0)

            If (Not installmentFlag) Then
                If ((FUPmm - DOCmm) >= 36) Then

                    SV_Years = FUPmm - DOCmm
                    SV_Years = (SV_Years - SV_Years Mod 12) / 12

                    FindPaidUpFactorMB(xPlanCode, SV_Years)

                    ProjectedValue = (xSA * PaidupFactorMB) / 1000
                    ProjectedValue = ProjectedValue + vestedbonus

                    ComMM = 0
                    ComMM = Val(Mid(TodayDate.Text, 4, 2)) + Val(Mid(TodayDate.Text, 7, 4)) * 12
                    m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)
                    Dim RestMonths As Double = ComMM - m.docMM

                    ' Takes away one month when today's day of month comes before the commencement
                    ' day, so only whole months count.
                    If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        RestMonths -= 1
                    End If
                    RestM = RestMonths Mod 12
                    RestY = (RestMonths - RestMonths Mod 12) / 12
                    ' Rounds the elapsed time to half years: a remainder of 4 to 8 months adds 0.5
                    ' and 9 to 11 adds 1, so 7 years 5 months counts as 7.5.
                    If RestM > 3 And RestM < 9 Then
                        RestY += 0.5
                    ElseIf RestM > 8 Then
                        RestY += 1
                    End If

                    ' When the elapsed time reaches the term, no surrender or loan value is worked
                    ' out, and the maturity message is shown further down.
                    sameDate = RestY >= xPolTerm
                    If (Not sameDate) Then
                        If RestY >= 3 Then
                            FindSVrate(xPolTerm, RestY)
                            SV = ProjectedValue * svRATE / 100
                            LV = SV * 0.9
                            ' Rounds the loan value down to a multiple of 250; an SV of 10100
                            ' gives 9090, which becomes 9000.
                            LV = LV - LV Mod 250
                        Else
                            ProjectedValue = 0
                            vestedbonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    ProjectedValue = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0
                End If

                If Not sameDate Then
                    PuPterm = FUPmm - DOCmm
                    PuPterm = PuPterm - PuPterm Mod 12
                    PuPterm = PuPterm / 12
                    ' Years of the term still unpaid, which sets how many years of bonus go into
                    ' the maturity value.
                    LoanYear = xPolTerm - PuPterm
                    Maturity_Value = 0
                    Dim CurrentDay As Date = Today
                    Dim ComDM As Integer = CurrentDay.Year * 12

                    If PuPterm >= 3 Then
                        isMaturity = FUPmm < ComDM - 6
                    Else
                        isBonus = FUPmm < ComDM - 6
                    End If

                    If Not isBonus Then
                        If Not isMaturity Then
                            'Evaluate Bonus.
                            BonuscurrentRate = 70
                            ' With SA 100000, term 20 and 5 paid-up years, LoanYear is 15, so the
                            ' bonus is 100000*70*15/1000 = 105000.
                            bonus_Value = ((xSA * BonuscurrentRate) * LoanYear) / 1000

                            'Evaluate FAB.
                            FABrate = 0
                            If xPlanCode = 124 Then
                                FABrate = 30
                            ElseIf xPlanCode = 125 Then
                                FABrate = 45
                            ElseIf xPlanCode = 126 Then
                                FABrate = 25
                            End If

                            Fab_Value = ((xSA * FABrate) / 1000)

                            ' Plans 126 and 125 take 40 percent of SA, plan 124 takes 50, and any
                            ' other plan takes 60. For plan 124 in the example this gives 50000 +
                            ' 3000 FAB + 35000 + 105000 = 193000.
                            If xPlanCode = 126 Then
                                Maturity_Value = (xSA * 0.4) + Fab_Value + VBsavedForMaturity + bonus_Value
                            ElseIf Not xPlanCode = 125 Then
                                If Not xPlanCode = 124 Then
                                    Maturity_Value = (xSA * 0.6) + Fab_Value + VBsavedForMaturity + bonus_Value
                                Else
                                    Maturity_Value = (xSA * 0.5) + Fab_Value + VBsavedForMaturity + bonus_Value
                                End If
                            Else
                                Maturity_Value = (xSA * 0.4) + Fab_Value + VBsavedForMaturity + bonus_Value
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' The "Others" status sets no flag, so the code below shows these zeros and a local
            ' maturity value of 0, then exits.
            vestedbonus = 0
            ProjectedValue = 0
            SV = 0
            LV = 0
            MV = 0
        End If
Start100:
        ' Each flag, once set, is cleared and its value adjusted, and control jumps back here.
        ' versionFlag then makes sure the boxes are filled even when the instalment check failed.
        If (Not isBonus) Then
EnterbonusP100:
            If (Not isMaturity) Then
EnterMV100:
                If (Not sameDate) Then
                    If versionFlag OrElse Not installmentFlag Then
                        versionFlag = False

                        Me.txtVB.Text = Math.Round(vestedbonus, 0)
                        Me.txtPV.Text = Math.Round(ProjectedValue, 0)
                        Me.txtSV.Text = Math.Round(SV, 0)
                        Me.txtLV.Text = Math.Round(LV, 0)
                        Me.txtMatValue.Text = Math.Round(Maturity_Value, 0)
                    End If
EnterPV100:
                    ' A gap that is not a whole number of instalments shows the DOC/FUP error
                    ' once. The flag is cleared before the jump back, so the second pass exits.
                    If (Not installmentFlag) Then
                        Exit Sub
                    End If
                    installmentFlag = False
                    MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
                    GoTo EnterPV100
                End If
                sameDate = False
                MsgBox("It is the case of Maturity." & xPol, MsgBoxStyle.Information, m.strCompany)
                ProjectedValue = 0
                vestedbonus = 0
                SV = 0
                LV = 0
                MV = 0
                versionFlag = True
                GoTo EnterMV100

            End If
            isMaturity = False
            ' In the maturity case the box shows the paid-up value, and the bonus, FAB and SA
            ' shares are not used.
            Maturity_Value = ProjectedValue
            versionFlag = True
            GoTo EnterbonusP100

        End If
        isBonus = False
        Maturity_Value = 0
        versionFlag = True
        GoTo Start100

    End Sub
End Class
