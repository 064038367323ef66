' Works out the bonus, surrender, loan and maturity figures for one policy and shows them in the
' form's text boxes. It first asks CalBonusFromTable01 for the vested bonus. It then adds a bonus
' pro-rated by the months paid, and scales that total by the SVfactorWL rate that FindSVrateWL
' looks up by age and rounded term. Finally it builds a maturity value from the sum assured plus
' rates from FindCurrentBonusRate and FindFAB. Results pass through shared form fields
' (vestedbonus, SV, LV, MV, AorJ), so each helper is called before its field is read.
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    Private Sub docalculations05(ByVal xPol As Object, ByVal xPlanCode As Object, ByVal xPolTerm As Object, ByVal xPPT As Object, ByVal xSA As Object, ByVal xMode As Object, ByVal xDOC As Object, ByVal xFUP As Object, ByVal agetoday As Object)
        Dim PresentValue, BonusAtBirthday, FAB, FutureBonus As Double
        PresentValue = 0
        Dim xMaturity As Boolean = False
        Dim errocc As Boolean = False
        BonusAtBirthday = 0
        Dim PremPaid_NoOFmodes, annualpremium, thoseinPPT, MM As Integer
        Dim Inforce_M, LastInterestApplied_M, finInforce_YM, PolTerm, totalroundedterm As Double

        ' Characters 4-5 of the commencement date are read as a month, and characters 7-10 as a
        ' year.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        If CmbStatusCode.Text <> "Others" Then
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

            CalBonusFromTable01(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            ' Get Vested Bonus prevailing till young
            VBsavedForMaturity = vestedbonus
            'Calculate Bonus at Birthday
            annualpremium = 0
            ' Dates become month counts (month + year × 12), so a first unpaid premium date of
            ' "06/2015" gives 24186.
            Inforce_M = (Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12)

            LastInterestApplied_M = (Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)
            If Mid(xMode, 1, 1) = "Y" Then
                annualpremium = 12
            ElseIf Mid(xMode, 1, 1) = "H" Then
                annualpremium = 6
            ElseIf Mid(xMode, 1, 1) = "Q" Then
                annualpremium = 3
            ElseIf Mid(xMode, 1, 1) = "M" Then
                annualpremium = 1
            ElseIf Mid(xMode, 1, 1) = "S" Then
                annualpremium = 1
            End If
            ' The months paid must be a whole number of premium intervals. An unknown mode letter
            ' leaves the interval at 0, the Double Mod yields NaN, and the error branch is taken.
            If (Inforce_M - LastInterestApplied_M) Mod annualpremium = 0 Then
                If Inforce_M - LastInterestApplied_M >= 36 Then
                    ' For example, 48 months paid yearly (interval 12) with a sum assured of
                    ' 100000 and 20 paying years gives (4 × 100000) / 20 = 20000.
                    BonusAtBirthday = CInt(((CInt(Inforce_M - LastInterestApplied_M) / annualpremium) * xSA) / ((xPPT * 12) / annualpremium))
                    BonusAtBirthday = BonusAtBirthday + vestedbonus
                    MM = 0
                    MM = Val(Mid(TodayDate.Text, 4, 2)) + Val(Mid(TodayDate.Text, 7, 4)) * 12


                    m.docMM = CInt(Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12)

                    finInforce_YM = MM - m.docMM
                    ' If today's day of the month is before the commencement day, the month in
                    ' progress is not counted.
                    If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then finInforce_YM -= 1

                    ' The policy counts as matured once commencement plus the term in months falls
                    ' before the current month.
                    xMaturity = m.docMM + (xPolTerm * 12) < MM
                    If xMaturity = False Then
                        PolTerm = finInforce_YM Mod 12
                        ' Whole years are rounded by the leftover months: 0-3 add nothing, 4-8 add
                        ' 0.5 and 9-11 add 1. For example, 40 months gives 3.5. The result is
                        ' capped at 6.5 before the rate lookup.
                        totalroundedterm = (finInforce_YM - (finInforce_YM Mod 12)) / 12
                        If PolTerm > 3 And PolTerm < 9 Then
                            totalroundedterm += 0.5
                        ElseIf PolTerm > 8 Then
                            totalroundedterm += 1
                        End If
                        If totalroundedterm > 6.5 Then totalroundedterm = 6.5
                        FindSVrateWL(agetoday, totalroundedterm)

                        SV = (BonusAtBirthday * SVfactorWL) / 100
                        LV = SV * 0.9
                        ' The loan value is 90% of SV rounded down to a multiple of 250, so an SV
                        ' of 10100 gives 9090 and then 9000.
                        LV = LV - LV Mod 250
                    End If
                Else
                    BonusAtBirthday = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0
                End If

                If xMaturity = False Then


                    ' This counts only the complete years between commencement and the first
                    ' unpaid premium.
                    thoseinPPT = Inforce_M - LastInterestApplied_M
                    thoseinPPT = thoseinPPT - thoseinPPT Mod 12
                    thoseinPPT = thoseinPPT / 12

                    PremPaid_NoOFmodes = xPolTerm - thoseinPPT
                    PresentValue = 0
                    ' The maturity value stays 0 until at least three full years are paid.
                    If thoseinPPT >= 3 Then
                        FindCurrentBonusRate(5, xPolTerm, xPPT)
                        ' For example, a sum assured of 100000, a rate of 40 and 10 remaining
                        ' years give 40000.
                        FutureBonus = (((xSA * BonuscurrentRate) * PremPaid_NoOFmodes) / 1000)
                        FindFAB(xSA, xPolTerm)
                        FAB = (xSA * FABrate) / 1000
                        PresentValue = xSA + FAB + (VBsavedForMaturity) + FutureBonus
                    Else
                        PresentValue = 0
                    End If
                End If

            Else
                ' Setting errocc keeps the text boxes from being overwritten with partial results.
                MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, m.strCompany)
                errocc = True
            End If
        Else
            vestedbonus = 0
            BonusAtBirthday = 0
            SV = 0
            LV = 0
            MV = 0
        End If
        If xMaturity = False Then

            If errocc = False Then
                txtVB.Text = Math.Round(vestedbonus, 0)
                txtPV.Text = Math.Round(BonusAtBirthday, 0)
                txtSV.Text = Math.Round(SV, 0)
                txtLV.Text = Math.Round(LV, 0)
                txtMatValue.Text = Math.Round(PresentValue, 0)
            End If
        End If
2:
        ' A matured policy zeroes the figures and resets the flag, and GoTo makes a second pass
        ' that exits. The text boxes are never updated in this case.
        If xMaturity = False Then
            errocc = False
        Else
            xMaturity = False
            MsgBox("Policy has matured", MsgBoxStyle.Information, m.strCompany)
            BonusAtBirthday = 0
            vestedbonus = 0
            SV = 0
            LV = 0
            MV = 0
            GoTo 2
        End If
    End Sub
End Class
