' Works out vested bonus, paid-up value, surrender value, loan value and maturity value for one
' policy and shows them in the form's text boxes, with one routine per plan variant. Each routine
' reads dd/mm/yyyy and mm/yyyy date strings as total month counts (year × 12 + month). It then
' calls table lookups and reads back shared fields such as vestedbonus, SVfactorWL, svRATE,
' BonuscurrentRate and FABrate. Results pass through shared fields (vestedbonus, SV, LV, MV, AorJ,
' docMM, VBsavedForMaturity) before being copied into txtVB, txtPV, txtSV, txtLV and txtMatValue.
' A policy whose term ended before the current month gets a "matured" message instead of figures.
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form


    Private Sub docalculations08(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP, ByVal agetoday)
        Dim error1, CheckMVBonus As Boolean
        Dim AccruedBonus, CurrentSA, CurrentVB, currentFAB As Double
        error1 = False
        CheckMVBonus = False
        Dim PolMM, xDOCYY, DocDifference, currentPV, PolYY, RemainingYear As Integer
        Dim xFUPMM, xDOCMM, MonthDiff, MonthRemainder, PolMMCalc As Double
        AccruedBonus = 0
        ' Month of commencement 4 or later gives "A", earlier gives "J", e.g. "15/04/2010" gives
        ' "A" and "15/03/2010" gives "J"; AorJ is then passed to the bonus table call.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        If CmbStatusCode.Text <> "Others" Then
            If Mid(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If
            ' Whole months from commencement to today's month, floored to whole years on the next
            ' line. For example, today in June 2024 and xDOC "15/03/2010" give 24294 - 24123 = 171
            ' months, which becomes 14 years, so the passed xFUP is replaced by "03/2024".
            PolMM = (Today.Month + (Today.Year * 12)) - (Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))
            PolMM = (PolMM - (PolMM Mod 12)) / 12
            xDOCYY = Val(Mid(xDOC, 7, 4)) + PolMM
            xFUP = Mid(xDOC, 4, 2) + "/" + xDOCYY.ToString


            CalBonusFromTable01(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            ' The vested bonus is kept here because the under-36-month branch and the matured path
            ' both zero vestedbonus later.
            VBsavedForMaturity = vestedbonus
            DocDifference = 0
            xFUPMM = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)

            xDOCMM = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
            ' Mode letter gives months per installment. Any other letter leaves 0, so the Double
            ' Mod below yields NaN, the test fails, and the "Error in DOC/FUP" message shows.
            If Mid(xMode, 1, 1) = "Y" Then
                DocDifference = 12
            Else
                If Mid(xMode, 1, 1) = "H" Then
                    DocDifference = 6
                Else
                    If Mid(xMode, 1, 1) = "Q" Then
                        DocDifference = 3
                    Else
                        If Mid(xMode, 1, 1) = "M" Then
                            DocDifference = 1
                        Else
                            If Mid(xMode, 1, 1) = "S" Then
                                DocDifference = 1
                            End If
                        End If
                    End If
                End If
            End If
            ' The due date must fall on an installment boundary, e.g. half-yearly with 42 months
            ' elapsed gives 42 Mod 6 = 0.
            If (xFUPMM - xDOCMM) Mod DocDifference = 0 Then
                ' Surrender and loan values need at least 36 months (three years) between
                ' commencement and due date; otherwise they stay zero.
                If xFUPMM - xDOCMM >= 36 Then
                    CurrentSA = xSA
                    CurrentSA = CurrentSA + vestedbonus
                    currentPV = 0
                    currentPV = Val(Mid(TodayDate.Text, 4, 2)) + (Val(Mid(TodayDate.Text, 7, 4)) * 12)
                    docMM = CInt(Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))
                    MonthDiff = currentPV - docMM
                    ' If today's day is earlier than the commencement day, the current month is
                    ' not yet complete and is not counted.
                    If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        MonthDiff -= 1
                    End If
                    ' True when commencement plus the full term in months is before today's month,
                    ' which routes to the matured message at label s.
                    CheckMVBonus = docMM + (xPolTerm * 12) < currentPV
                    If CheckMVBonus = False Then
                        ' Years are rounded to half years: a remainder of 4–8 months adds 0.5,
                        ' 9–11 adds 1, 0–3 adds nothing. For example, 53 months gives 4.5, and the
                        ' result is capped at 6.5 before the rate lookup.
                        MonthRemainder = MonthDiff Mod 12
                        PolMMCalc = (MonthDiff - (MonthDiff Mod 12)) / 12
                        If MonthRemainder > 3 And MonthRemainder < 9 Then PolMMCalc += 0.5 : GoTo M
                        If MonthRemainder > 8 Then PolMMCalc += 1
M:                      If PolMMCalc > 6.5 Then PolMMCalc = 6.5
                        FindSVrateWL(agetoday, PolMMCalc)
                        SV = (CurrentSA * SVfactorWL) / 100
                        ' Loan value is 90% of surrender value rounded down to a multiple of 250,
                        ' e.g. SV 10100 gives 9090, then 9000.
                        LV = (SV * 0.9)
                        LV = LV - (LV Mod 250)
                    End If
                Else
                    CurrentSA = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0

                End If
                If CheckMVBonus = False Then
                    ' Completed years between commencement and due date; the remaining years
                    ' project future bonus at the current rate.
                    PolYY = (xFUPMM - xDOCMM)
                    PolYY = (PolYY - (PolYY Mod 12))
                    PolYY = PolYY / 12
                    RemainingYear = xPolTerm - PolYY
                    AccruedBonus = 0
                    If PolYY >= 3 Then
                        FindCurrentBonusRate(5, xPolTerm, xPPT)
                        CurrentVB = (xSA * BonuscurrentRate * RemainingYear) / 1000
                        FindFAB(xSA, xPolTerm)
                        currentFAB = (xSA * FABrate) / 1000
                        ' Maturity value is xSA plus final bonus, saved vested bonus and projected
                        ' bonus. For example, xSA 100000 at rate 40 over 10 remaining years adds
                        ' 40000.
                        AccruedBonus = xSA + currentFAB + VBsavedForMaturity + CurrentVB
                    Else
                        AccruedBonus = 0
                    End If

                End If
            Else
                MsgBox("Error in DOC/FUP" & xPol, MsgBoxStyle.Information, strCompany)
                error1 = True
            End If

        Else
            vestedbonus = 0
            CurrentSA = 0
            SV = 0
            LV = 0
            MV = 0
        End If
        ' Text boxes are written only when the policy has not matured and the dates passed the
        ' checks, so a failed check leaves earlier figures on screen.
        If CheckMVBonus = False Then
            If error1 = False Then
                txtVB.Text = Math.Round(vestedbonus, 0)
                txtPV.Text = Math.Round(CurrentSA, 0)
                txtSV.Text = Math.Round(SV, 0)
                txtLV.Text = Math.Round(LV, 0)
                txtMatValue.Text = Math.Round(AccruedBonus, 0)
            End If
        End If
' On the matured path, the values are zeroed and the flag reset, then the jump back here exits.
' The text boxes are not updated on that path.
s:      If CheckMVBonus = False Then
            error1 = False
            Exit Sub
        End If
        CheckMVBonus = False
        MsgBox("Policy has matured", MsgBoxStyle.Information, strCompany)
        CurrentSA = 0
        vestedbonus = 0
        SV = 0
        LV = 0
        MV = 0
        GoTo s
    End Sub

    Private Sub docalculations103(ByVal xPol As String, ByVal xPlanCode As String, ByVal xPolTerm As Integer, ByVal xPPT As String, ByVal xSA As Double, ByVal xMode As String, ByVal xDOC As String, ByVal xFUP As String)
        Dim error1 As Boolean = False
        Dim Skip1, Skip2, CheckMVBonus As Boolean
        Skip1 = False
        Skip2 = False
        CheckMVBonus = False
        error1 = False
        vestedbonus = 0
        SV = 0
        LV = 0
        MV = 0
        Dim CurrentSA As Double = 0
        Dim PolYY, RemainingYear As Integer
        Dim CheckDocDiff As Double
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        If CmbStatusCode.Text <> "Others" Then
            If Mid(xPlanCode, 1, 1) = "0" Then
                xPlanCode = Mid(xPlanCode, 2, 2)
            End If
            CalBonusFromTable02(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            VBsavedForMaturity = vestedbonus
            Dim DocDifference As Integer = 0
            Dim xFUPMM, xDOCMM, PolMMCalc, MonthRemainder, MVBonus, MVFAB As Double
            Dim PolMM As Integer
            xFUPMM = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
            xDOCMM = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
            If Mid(xMode, 1, 1) = "Y" Then
                DocDifference = 12
            Else
                If Mid(xMode, 1, 1) = "H" Then
                    DocDifference = 6
                Else
                    If Mid(xMode, 1, 1) = "Q" Then
                        DocDifference = 3
                    Else
                        If Mid(xMode, 1, 1) = "M" Then
                            DocDifference = 1
                        Else
                            If Mid(xMode, 1, 1) = "S" Then
                                DocDifference = 1
                            End If
                        End If
                    End If
                End If
            End If

            If (xFUPMM - xDOCMM) Mod DocDifference = 0 Then
                If xFUPMM - xDOCMM >= 36 Then
                    ' Paid-up value is xSA scaled by installments paid over total installments in
                    ' xPPT years. For example, yearly, 48 months, xPPT "20" and xSA 100000 give (4
                    ' × 100000) / 20 = 20000.
                    CurrentSA = CInt((CInt(xFUPMM - xDOCMM) / DocDifference * xSA) / ((xPPT * 12) / DocDifference))
                    CurrentSA = CurrentSA + vestedbonus
                    PolMM = 0
                    PolMM = Val(Mid(TodayDate.Text, 4, 2)) + (Val(Mid(TodayDate.Text, 7, 4)) * 12)
                    docMM = CInt(Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))
                    CheckDocDiff = PolMM - docMM
                    If Val(Mid(Mid(TodayDate.Text, 1, 2), 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        CheckDocDiff -= 1
                    End If
                    CheckMVBonus = docMM + (xPolTerm * 12) < PolMM
                    If CheckMVBonus = False Then
                        MonthRemainder = CheckDocDiff Mod 12
                        PolMMCalc = (CheckDocDiff - (CheckDocDiff Mod 12)) / 12
                        If MonthRemainder > 3 And MonthRemainder < 9 Then PolMMCalc += 0.5 : GoTo M
                        If MonthRemainder > 8 Then PolMMCalc += 1
' Unlike the other routine, the half-year count is not capped before the rate lookup.
M:                      FindSVrate(xPolTerm, PolMMCalc)
                        SV = Math.Round((CurrentSA * svRATE) / 100)
                        PolYY = (xFUPMM - xDOCMM)
                        PolYY = (PolYY - (PolYY Mod 12))
                        PolYY = PolYY / 12
                        ' In the last three years before term end, 25%, 50% or 75% of xSA is taken
                        ' off the surrender value, matching completed years of term-3, term-2 and
                        ' term-1.
                        If PolYY = xPolTerm - 3 Then
                            SV -= Val(xSA * 0.25)
                        Else
                            If PolYY = xPolTerm - 2 Then
                                SV -= Val(xSA * 0.5)
                            Else
                                If PolYY = xPolTerm - 1 Then
                                    SV -= Val(xSA * 0.75)
                                End If
                            End If
                        End If
                        LV = (SV * 0.9)
                        LV = Math.Round(LV - (LV Mod 250))
                    End If
                Else
                    CurrentSA = 0
                    vestedbonus = 0
                    SV = 0
                    LV = 0

                End If
                If CheckMVBonus = False Then
                    PolYY = (xFUPMM - xDOCMM)
                    PolYY = (PolYY - (PolYY Mod 12))
                    PolYY = PolYY / 12
                    RemainingYear = xPolTerm - PolYY
                    ' PolMM is reused as January of the current year in months. A due date more
                    ' than six months before that sets Skip1 (three or more years paid) or Skip2
                    ' (fewer). For example, in 2024 a due date of 05/2023 gives 24281 < 24282.
                    PolMM = Today.Year * 12
                    If PolYY >= 3 Then
                        Skip1 = xFUPMM < PolMM - 6
                    Else
                        Skip2 = xFUPMM < PolMM - 6
                    End If
                    If Skip2 = False Then
                        If Skip1 = False Then
                            If Mid(xPlanCode, 1, 1) = "0" Then
                                xPlanCode = Mid(xPlanCode, 2, 2)
                            End If
                            FindCurrentBonusRate(xPlanCode, xPolTerm, xPPT)
                            MVBonus = (xSA * BonuscurrentRate * RemainingYear) / 1000
                            FindFAB(xSA, xPolTerm)
                            MVFAB = (xSA * FABrate) / 1000
                            ' Only a quarter of xSA enters the maturity value here.
                            MV = (xSA * 0.25) + MVFAB + VBsavedForMaturity + MVBonus

                        End If
                    End If

                End If
            Else
                MsgBox(("Error in DOC/FUP" + xPol), MsgBoxStyle.Information, strCompany)
                error1 = True
            End If

        Else
            vestedbonus = 0
            CurrentSA = 0
            SV = 0
            LV = 0
            MV = 0
        End If
        ' Skip flags are set only when the policy has not matured, so the jumps to s1 below write
        ' the boxes and then exit at s.
        If Skip2 = False Then
            If Skip1 = False Then
                If CheckMVBonus = False Then
                    If error1 = False Then
s1:                     txtVB.Text = vestedbonus
                        txtPV.Text = CurrentSA
                        txtSV.Text = SV
                        txtLV.Text = LV
                        txtMatValue.Text = MV
                    End If
                End If
s:              If CheckMVBonus = False Then
                    error1 = False
                    Exit Sub
                End If
                CheckMVBonus = False
                MsgBox("Policy has matured", MsgBoxStyle.Information, strCompany)
                CurrentSA = 0
                vestedbonus = 0
                SV = 0
                LV = 0
                MV = 0
                GoTo s
            End If
            Skip1 = False
            ' For a lapsed policy with three or more years paid, the maturity box shows the
            ' paid-up value instead.
            MV = CurrentSA
            GoTo s1
        End If
        Skip2 = False
        ' For a lapsed policy with under three years paid, the maturity value shown is zero.
        MV = 0
        GoTo s1
    End Sub

End Class
