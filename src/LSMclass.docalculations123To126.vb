' Computes the surrender value (SV), loan value (LV), maturity figure (MV) and VBsavedForMaturity
' for one policy from its status, plan, term, sum assured, payment mode and dates. Dates become
' month counts (month + year × 12), and whole years paid drive a vested bonus of 70 per thousand
' per year. When the months paid fit the mode and reach 36, a paid-up factor and an SV rate give
' SV and LV, and a plan-specific guaranteed benefit is built. Closing flag checks then choose what
' MV receives. FindPaidUpFactorMB and FindSVrate must run before PaidUpFactorMB and SVrate are
' read.
Option Explicit On
Partial Public Class LSMclass
    ''' <summary>
    ''' Dates xDOC and TodaySt are read by position as dd/mm/yyyy, and xFUP as mm/yyyy; results are
    ''' left in SV, LV, MV and VBsavedForMaturity.
    ''' </summary>
    Public Shared Sub docalculations123To126(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        ' POLSTAT-CODE--- *
        ' POLPLAN-CODE--- *
        ' POLPTERM-DATE-- *
        ' POLPPT-DATE----*
        ' POLSUMASSURED--*
        ' POLMOPFREQ
        ' DOC
        ' FUP
        ' FOR MB PLANS
        Dim GuarBenefAmt As Double = 0
        Dim StillPremPayingYN, BPifYN, CutoffYN, ResetYN, ForMB12XN As Boolean
        StillPremPayingYN = False
        BPifYN = False
        CutoffYN = False
        ResetYN = False
        ForMB12XN = False
        Dim VestedBonus As Double = 0
        Dim pat, ModeMonths, EB, datediff2F, ptnear, FUPmm As Integer

        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' Only these six status codes are valued; any other status zeroes SV, LV and MV, and MV is
        ' then set again to the zero GuarBenefAmt at the end.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            ' A leading "0" is dropped by keeping the next two characters, so "012" becomes "12".
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2) 'Removes leading 0

            ModeMonths = 0
            ' Example: FUP "05/2010" gives 5 + 2010 × 12 = 24125.
            FUPmm = CInt(Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12))

            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)

            pat = 0
            pat = FUPmm - DOCmm
            ' Drops part years. With DOC "15/03/2005" (24063), the difference is 62, which becomes
            ' 60, so EB is 5.
            pat = pat - (pat Mod 12)

            EB = 0
            EB = pat / 12

            'EB is number of years
            VestedBonus = ((70 * (EB * xSA)) / 1000)
            ' Example: SA 100000 and EB 5 give 35000, which is kept for the guaranteed benefit
            ' below.
            VBsavedForMaturity = VestedBonus
            ' Any other mode leaves ModeMonths at 0.
            If xMode = "Y" Then
                ModeMonths = 12
            ElseIf xMode = "H" Then
                ModeMonths = 6
            ElseIf xMode = "Q" Then
                ModeMonths = 3
            ElseIf xMode = "M" Then
                ModeMonths = 1
            End If
            ' Example: 62 months on mode "Q" gives 62 Mod 3 = 2, so the flag is True. Every value
            ' below is then skipped, and MV is left unassigned at the end.
            ForMB12XN = (FUPmm - DOCmm) Mod ModeMonths <> 0

            If Not (ForMB12XN) Then
                If (FUPmm - DOCmm >= 36) Then
                    datediff2F = FUPmm - DOCmm
                    datediff2F = (datediff2F - (datediff2F Mod 12)) / 12
                    ' Sets PaidUpFactorMB, which the next line reads as a per-thousand rate.
                    FindPaidUpFactorMB((xPlanCode), datediff2F)
                    VestedBonus = ((((xSA) * (PaidUpFactorMB)) / 1000))
                    VestedBonus = VestedBonus + VBsavedForMaturity
                    ptnear = 0
                    ptnear = Val(Mid(TodaySt, 4, 2)) + (Val(Mid(TodaySt, 7, 4)) * 12)
                    DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                    DURATIONmm = ptnear - DOCmm
                    ' When today's day of the month is before the DOC day, the current month is
                    ' not complete, so it is not counted.
                    If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If
                    ' True once today's month count passes DOC plus the full term in months.
                    CutoffYN = DOCmm + (xPolTerm * 12) < ptnear
                    If Not (CutoffYN) Then
                        DurationInMonths = DURATIONmm Mod 12
                        DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                        ' A remainder of 4–8 months adds half a year and 9–11 adds a whole year,
                        ' so 65 months gives 5.5 and 70 gives 6.
                        If DurationInMonths > 3 And DurationInMonths < 9 Then
                            DurationInYrs = DurationInYrs + 0.5
                        Else
                            If DurationInMonths > 8 Then
                                DurationInYrs = DurationInYrs + 1
                            End If
                        End If

                        If DurationInYrs < 3 Then
                            VestedBonus = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        Else
                            ' Sets SVrate, a percentage applied to the bonus total.
                            FindSVrate((xPolTerm), DurationInYrs)
                            SV = (VestedBonus * SVrate) / 100
                            LV = SV * 0.9
                            ' Rounds down to a multiple of 250: SV 41000 gives 36900, which
                            ' becomes 36750.
                            LV = LV - (LV Mod 250)
                        End If
                    End If
                Else
                    VestedBonus = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If Not (CutoffYN) Then
                    EB = FUPmm - DOCmm
                    EB = EB - (EB Mod 12)
                    EB = EB / 12

                    Dim DEPPOLTERM As Integer
                    ' Years of the term still left after the completed years paid.
                    DEPPOLTERM = xPolTerm - EB
                    Dim BasicSA, GuarBenefAmt0 As Double
                    GuarBenefAmt = 0
                    Dim MyTodayDate As DateTime = Today
                    Dim currentyear As Integer

                    ' Uses the same month + year × 12 scale. In 2024, currentyear − 6 is 24282,
                    ' which equals 06/2023, so an earlier FUP sets one of the two flags.
                    currentyear = MyTodayDate.Year * 12
                    If (EB) >= 3 Then
                        BPifYN = FUPmm < (currentyear - 6)
                    Else
                        StillPremPayingYN = FUPmm < (currentyear - 6)
                    End If
                    If Not (StillPremPayingYN) Then
                        If Not (BPifYN) Then
                            BonuscurrentRate = 70
                            'VB-stands for vested benefit
                            BasicSA = ((xSA) * (BonuscurrentRate) * (DEPPOLTERM)) / 1000
                            ' Plans other than 124, 125 and 126 get a rate of 0.
                            FABrate = 0
                            If (xPlanCode) = 124 Then
                                FABrate = 30
                            ElseIf (xPlanCode) = 125 Then
                                FABrate = 45
                            ElseIf (xPlanCode) = 126 Then
                                FABrate = 25
                            End If

                            GuarBenefAmt0 = ((xSA) * FABrate) / 1000
                            ' Example for plan 124 with SA 100000, 15 years left and VB 35000:
                            ' 50000 + 3000 + 35000 + 105000 = 193000.
                            If (xPlanCode) = 126 Then
                                GuarBenefAmt = ((xSA) * 0.4) + GuarBenefAmt0 + VBsavedForMaturity + BasicSA
                            Else
                                If Not (xPlanCode) = 125 Then
                                    If Not (xPlanCode) = 124 Then
                                        GuarBenefAmt = ((xSA) * 0.6) + GuarBenefAmt0 + VBsavedForMaturity + BasicSA
                                    Else
                                        GuarBenefAmt = ((xSA) * 0.5) + GuarBenefAmt0 + VBsavedForMaturity + BasicSA
                                    End If
                                Else
                                    GuarBenefAmt = ((xSA) * 0.4) + GuarBenefAmt0 + VBsavedForMaturity + BasicSA
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' These overrides run after the calculation. A set flag replaces GuarBenefAmt, with BPifYN
        ' taking the bonus total including any paid-up value.
        If StillPremPayingYN Then
            GuarBenefAmt = 0
            ResetYN = True
        End If
        If BPifYN Then
            GuarBenefAmt = VestedBonus
            ResetYN = True
        End If
        If CutoffYN Then
            SV = 0
            LV = 0
            MV = 0
            ResetYN = True
        End If
        ' After a cutoff, GuarBenefAmt is still 0 here, so MV stays 0.
        If ResetYN Or Not ForMB12XN Then
            MV = GuarBenefAmt
        End If
    End Sub
End Class
