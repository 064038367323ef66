' Computes surrender, loan and maturity figures for a policy under plan 133 and leaves them in
' shared class fields (VestedBonus, SV, LV, MV), not in a return value. Policy dates are read from
' fixed character positions: the commencement date as day, month and year, and the first-unpaid
' date as month and year. Both are turned into month counts. Only listed status codes whose
' premiums stop on an instalment boundary are valued. The bonus routine must run before the rest,
' because its VestedBonus result feeds the paid-up value and is saved for the maturity sum.
Partial Public Class LSMclass

    Public Shared Sub docalculations133(StatusCode, xPlanCode, xPolTerm, xPPT, xSA, xMode, xDOC, xFUP)
        Dim FABmaturityValue As Double = 0
        Dim FUPmm As Integer = 0
        Dim FUPlapsed As Boolean = False
        Dim MVcalcseen As Boolean = False
        Dim SurrenderTime As Boolean = False
        Dim doFUPcheck As Boolean = False
        Dim LMPseen As Boolean = False
        Dim SurrenderValue As Double = 0
        Dim PUinterval As Integer
        Dim RevCount As Integer
        Dim NumbOfLMPyrs As Integer
        Dim NumbOfLMPmonths As Integer
        Dim TodayMonth As Date
        Dim TodayMonthmm As Integer
        Dim CBcomponent As Double
        Dim FABcomponent As Double

        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' Status codes other than 21, 31, 32, 33, 41 and 42 get every output set to zero and skip
        ' all calculation.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0
            SurrenderValue = 0
            SV = 0
            LV = 0
            MV = 0
        Else

            ' A three-character code with a leading zero keeps its next two characters, so "012"
            ' becomes "12".
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

            CalBonusFromTable133(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            ' VestedBonus may be zeroed below, so this copy keeps the bonus for the maturity sum.
            VBsavedForMaturity = VestedBonus

            PUinterval = 0

            ' Dates become month + year*12, so "06/2020" gives 24246. A commencement date of
            ' 15/03/2017 gives 24207, which is a gap of 39 months.
            FUPmm = CInt(Val(Mid$(xFUP, 1, 2)) + Val(Mid$(xFUP, 4, 4)) * 12)
            DOCmm = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12

            If xMode = "Y" Then
                PUinterval = 12
            ElseIf xMode = "H" Then
                PUinterval = 6
            ElseIf xMode = "Q" Then
                PUinterval = 3
            ElseIf xMode = "M" Then
                PUinterval = 1
            End If

            ' The remainder becomes a Boolean, so zero is False. The later `= 0` and `Not LMPseen`
            ' tests are true only when the months paid fall on an instalment boundary.
            LMPseen = (FUPmm - DOCmm) Mod PUinterval

            If LMPseen = 0 Then
                If (FUPmm - DOCmm) >= 36 Then
                    ' This is the paid-up value: instalments paid times SA over total instalments.
                    ' With 39 months, quarterly mode, a PPT of 10 and an SA of 100000, that is 13
                    ' × 100000 / 40 = 32500.
                    SurrenderValue = CInt(((FUPmm - DOCmm) / PUinterval) * xSA / (xPPT * 12 / PUinterval))
                    SurrenderValue = SurrenderValue + VestedBonus

                    RevCount = 0
                    RevCount = CInt(Val(Mid$(TodaySt, 4, 2)) + Val(Mid$(TodaySt, 7, 4)) * 12)

                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = RevCount - DOCmm

                    ' A month is counted only once today's day reaches the commencement day.
                    If Val(Mid$(TodaySt, 1, 2)) < Val(Mid$(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If

                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm) Mod 12) / 12

                    ' Leftover months round the years, so 4–8 months add half a year and 9–11 add
                    ' a whole year. 53 months gives 4.5 years.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs = DurationInYrs + 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs = DurationInYrs + 1
                    End If


                    If DurationInYrs >= xPolTerm Then
                        SurrenderTime = True
                    End If

                    'SURRENDERvalue calculations
                    If SurrenderTime = False Then
                        If DurationInYrs >= 3 Then
                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = SurrenderValue * SVrate / 100
                            LV = SV * 0.9
                            ' LV is 90% of SV rounded down to a multiple of 250, so an SV of 20100
                            ' gives 18090 and then 18000.
                            LV = LV - (LV Mod 250)
                        Else
                            SurrenderValue = 0
                            VestedBonus = 0

                            SV = 0
                            LV = 0
                        End If 'DURATION CHECK
                    End If 'SURRENDER CHECK


                Else
                    SurrenderValue = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                'SURRENDER calculations
                If SurrenderTime = False Then
                    NumbOfLMPyrs = (FUPmm - DOCmm)
                    NumbOfLMPyrs = NumbOfLMPyrs - (NumbOfLMPyrs) Mod 12
                    NumbOfLMPyrs = NumbOfLMPyrs / 12
                    ' These are remaining whole years of term, for example a 15-year term less 3
                    ' paid years gives 12.
                    NumbOfLMPmonths = xPolTerm - NumbOfLMPyrs

                    'FABcalculation
                    FABmaturityValue = 0

                    TodayMonth = Today
                    TodayMonthmm = (TodayMonth.Year * 12 + 0 + 0) + 0

                    ' With three or more paid years, an FUP more than six months behind flags the
                    ' paid-up route. Otherwise it flags a lapse.
                    If NumbOfLMPyrs >= 3 Then
                        MVcalcseen = FUPmm < TodayMonthmm - 6
                    Else
                        FUPlapsed = FUPmm < TodayMonthmm - 6
                    End If

                    If FUPlapsed = False Then
                        If MVcalcseen = False Then
                            FindCurrentBonusRate(133, xPolTerm, xPPT)

                            CBcomponent = xSA * BonuscurrentRate * NumbOfLMPmonths / 1000
                            FindFAB(xSA, xPolTerm)
                            FABcomponent = xSA * FABrate / 1000

                            ' Maturity adds SA, the FAB and current-bonus amounts (rates per 1000
                            ' of SA) and the saved vested bonus.
                            FABmaturityValue = xSA + FABcomponent + VBsavedForMaturity + CBcomponent
                        End If
                    End If
                End If          'SurrendertimeFALSE
            End If 'LMPseen=0
        End If

        If FUPlapsed = True Then
            FABmaturityValue = 0
            doFUPcheck = True
        End If

        If MVcalcseen = True Then
            FABmaturityValue = SurrenderValue
            doFUPcheck = True
        End If

        ' When duration reaches the term, FABmaturityValue was never set, so MV ends at zero.
        If SurrenderTime = True Then
            SurrenderValue = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            doFUPcheck = True
        End If

        ' When no flag is set and the remainder was nonzero, MV keeps whatever value it held
        ' before this call.
        If doFUPcheck Or Not LMPseen Then
            MV = FABmaturityValue
        End If

    End Sub

End Class
