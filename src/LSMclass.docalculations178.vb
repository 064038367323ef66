' Computes surrender, loan and maturity values for plan 178 policies. It first resets all values
' to zero unless the status code is in the accepted list. Otherwise it fetches the vested bonus
' from the table and scales the sum assured by the share of premiums paid. It then derives the
' policy duration from TodaySt and the commencement date, and values the policy from rate lookups.
' The lookups (CalBonusFromTable10, FindSVrate, FindCurrentBonusRate, FindFAB) report their
' results through shared fields such as VestedBonus, SVrate, BonuscurrentRate and FABrate, so each
' must run before the field is read.
Partial Public Class LSMclass
    Public Shared Sub docalculations178(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim CV As Double = 0
        Dim flagMV As Boolean = False, currentBonus As Double = 0
        Dim sm As Integer
        Dim NoOfEpochsFULLPolicyYears As Integer
        Dim NoOfFullPolicyYears As Integer
        Dim redfullyrs As Integer
        Dim brInc As Double
        Dim FAB As Double
        ' Characters 4–5 of xDOC are read as the month, so a commencement month of April or later
        ' selects "A" and January to March selects "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0
            currentBonus = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            ' For any premium term other than 6, the term passed on to the bonus lookup becomes
            ' the premium term.
            If xPPT <> 6 Then
                xPolTerm = xPPT
            Else
                If Not ((xPolTerm = 10) Or (xPolTerm = 15) Or (xPolTerm = 20)) Then
                    MsgBox("This Policy " & "" & "ppt =6 " & "Pol. term should be 15/20/25" & "It is =" & xPolTerm, MsgBoxStyle.Information, u.strCompany)
                End If
            End If
            CalBonusFromTable10(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            ' The vested bonus is kept here because later branches may reset VestedBonus to zero,
            ' while the maturity-style value still needs it.
            VBsavedForMaturity = VestedBonus
            sm = 0
            ' Dates become absolute month counts, e.g. "06/2020" gives 6 + 2020*12 = 24246, so
            ' subtracting gives the months between them.
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            If xMode = "Y" Then
                sm = 12
            ElseIf xMode = "H" Then
                sm = 6
            ElseIf xMode = "Q" Then
                sm = 3
            ElseIf xMode = "M" Then
                sm = 1
            End If

            ' Valuation continues only when the paid-up gap is a whole number of mode intervals.
            If (FUPmm - DOCmm) Mod sm = 0 Then
                If (FUPmm - DOCmm >= 36) Then
                    ' Sum assured is scaled by instalments paid over instalments due, e.g. 60
                    ' months yearly on 100000 with a term of 10 gives 5*100000/10 = 50000.
                    currentBonus = CInt((((FUPmm - DOCmm) / sm) * xSA) / ((xPPT * 12) / sm))
                    currentBonus = currentBonus + VestedBonus
                    'Bonus from TodaySt
                    NoOfEpochsFULLPolicyYears = 0
                    NoOfEpochsFULLPolicyYears = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
                    'Duration
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = NoOfEpochsFULLPolicyYears - DOCmm
                    ' A today's day earlier than the commencement day means the current month is
                    ' not yet complete.
                    If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12
                    ' Leftover months are rounded: 4–8 add half a year and 9–11 add a full year,
                    ' so 41 months gives 3.5.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If
                    flagMV = (DurationInYrs >= xPPT)
                    If Not flagMV Then
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPPT, DurationInYrs)
                            SV = (currentBonus * SVrate) / 100
                            LV = SV * 0.9
                            ' The loan value is rounded down to a multiple of 250, e.g. 9100
                            ' becomes 9000.
                            LV = LV - (LV Mod 250)
                        Else
                            currentBonus = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    currentBonus = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If
                If Not flagMV Then
                    NoOfFullPolicyYears = NoOfEpochsFULLPolicyYears - DOCmm
                    NoOfFullPolicyYears = NoOfFullPolicyYears - NoOfFullPolicyYears Mod 12
                    NoOfFullPolicyYears = NoOfFullPolicyYears / 12
                    ' Premium years still remaining, used to add bonus for the unexpired term.
                    redfullyrs = xPPT - NoOfFullPolicyYears
                    CV = 0
                    If (NoOfFullPolicyYears >= 3) Then
                        FindCurrentBonusRate(178, xPolTerm, xPPT)
                        brInc = xSA * BonuscurrentRate * redfullyrs / 1000
                        FindFAB(xSA, xPPT)
                        FAB = (xSA * FABrate) / 1000
                        ' The two xSA terms cancel, so CV equals FAB plus the saved vested bonus
                        ' plus the added bonus.
                        CV = xSA + FAB + VBsavedForMaturity + brInc - xSA
                    Else
                        CV = 0
                    End If
                End If
            End If
        End If
        ' When flagMV is set, the first pass zeroes every value and clears the flag, and the
        ' second pass copies CV into MV.
        Do
            If Not flagMV Then
                MV = CV
                Exit Do
            End If
            flagMV = False
            currentBonus = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
        Loop While True
    End Sub

End Class
