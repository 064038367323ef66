' Computes surrender, maturity and vested bonus figures for one policy from its status, term,
' premium-paying term, sum assured, mode, commencement date and paid-up date, writing results into
' shared fields such as VestedBonus, SV, LV and MV. Dates are read by position, the commencement
' date as day/month/year and the paid-up date as month/year, and turned into absolute month
' counts. The bonus comes from completed years paid, the surrender value from the paid-up share of
' the sum assured plus that bonus, and MV from a full-term projection. The labels nochange and
' finish route control, and finish runs twice to clear all outputs when the policy has reached its
' term.
Partial Public Class LSMclass

    Public Shared Sub docalculations169(ByVal StatusCode As Object, ByVal xPlanCode As Object, _
                          ByVal xPolTerm As Object, ByVal xPPT As Object, _
                          ByVal xSA As Object, ByVal xMode As Object, _
                          ByVal xDOC As Object, ByVal xFUP As Object)
        '----------------------------------------
        'SV against the original SA

        Dim result1 As Double
        Dim done As Boolean
        Dim FutureBonus As Double

        result1 = 0.0#
        done = False
        FutureBonus = 0.0#

        '-----------------------------------------

        Dim FUPyr As Integer
        Dim FUPmth As Integer
        Dim FYrMTH As Integer
        Dim DOCmth As Integer
        Dim DOCYr As Integer
        Dim DoneFullYrs As Integer

        Dim k As Integer

        ' AorJ depends only on whether the commencement month is April or later.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' Any status outside these six codes zeroes the values and jumps to finish, which then
        ' sets MV to the still-zero FutureBonus.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or _
       CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0.0
            result1 = 0.0#
            SV = 0.0#
            LV = 0.0#
            MV = 0.0#
            GoTo finish
        End If

        FUPmth = Mid(xFUP, 1, 2)
        FYrMTH = Mid(xFUP, 4, 4)
        DoneFullYrs = (FYrMTH * 12 + FUPmth)

        DOCmth = Mid(xDOC, 4, 2)
        DOCYr = Mid(xDOC, 7, 4)

        ' Whole months from commencement to the paid-up date; the next two steps drop the part
        ' year and divide, so 29 months gives 2 completed years.
        k = DoneFullYrs - (DOCmth + (DOCYr * 12))

        k = (k - (k Mod 12))
        k = k / 12
        ' Up to five years earn 50 per thousand of SA a year; later years keep five years at 50
        ' and add a term-dependent rate, e.g. SA 100000, 8 years, term 15: 25000 + 3 × 3400 =
        ' 35200.
        If k < 6 Then
            VestedBonus = ((xSA * 50 * k) / 1000)
            GoTo docalculated1
        End If
        If xPolTerm < 11 Then
            VestedBonus = ((xSA * 50 * 5) / 1000) + (((xSA * 32 * (k - 5)) / 1000))
            GoTo docalculated1
        End If
        If xPolTerm > 10 And xPolTerm < 16 Then
            VestedBonus = ((xSA * 50 * 5) / 1000) + (((xSA * 34 * (k - 5)) / 1000))
            GoTo docalculated1
        End If
        If xPolTerm > 15 And xPolTerm < 21 Then
            VestedBonus = ((xSA * 50 * 5) / 1000) + (((xSA * 36 * (k - 5)) / 1000))
            GoTo docalculated1
        End If
        If xPolTerm > 20 Then
            VestedBonus = ((xSA * 50 * 5) / 1000) + (((xSA * 38 * (k - 5)) / 1000))
            GoTo docalculated1
        End If
docalculated1:
        VBsavedForMaturity = VestedBonus
        Dim PayDivisor As Integer
        k = 0

        FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

        ' k now holds months per installment for the mode, replacing the year count.
        If xMode = "Y" Then k = 12
        If xMode = "H" Then k = 6
        If xMode = "Q" Then k = 3
        If xMode = "M" Then k = 1
        ' When the months paid are not a whole number of installments, no surrender value is
        ' worked out.
        If (FUPmm - DOCmm) Mod k <> 0 Then
            GoTo finish
        End If
        If FUPmm - DOCmm < 36 Then
            result1 = 0.0#
            VestedBonus = 0.0#
            SV = 0.0#
            LV = 0.0#
            GoTo nochange
        Else
            ' Installments paid over total installments, times SA, rounded by CInt; 60 months
            ' quarterly with PPT 20 and SA 100000 gives 20/80 × 100000 = 25000.
            result1 = CInt((((FUPmm - DOCmm) / k) * xSA) / _
            ((xPPT * 12) / k))
            result1 = result1 + VestedBonus

            Dim FullMonths As Integer = 0
            FullMonths = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            DURATIONmm = FullMonths - DOCmm
            ' A month whose day has not yet reached the commencement day is not counted.
            If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                DURATIONmm = DURATIONmm - 1
            End If
            DurationInMonths = DURATIONmm Mod 12
            DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12
            ' Leftover months round the duration: 4 to 8 add half a year, 9 to 11 a full year, so
            ' 41 months becomes 3.5 years.
            If DurationInMonths > 3 And DurationInMonths < 9 Then
                DurationInYrs = DurationInYrs + 0.5
            End If
            If DurationInMonths > 8 Then
                DurationInYrs = DurationInYrs + 1
            End If



            ' Once the rounded duration reaches the term, done makes finish clear every output.
            If DurationInYrs >= xPolTerm Then
                done = True
                GoTo nochange
            End If

            ' SV is result1 taken as the SVrate percentage after FindSVrate is called with the
            ' term and rounded duration.
            If DurationInYrs >= 3 Then
                FindSVrate(xPolTerm, DurationInYrs)
                SV = result1 * SVrate / 100
                GoTo nochange
            Else
                result1 = 0.0#
                VestedBonus = 0.0#
                SV = 0.0#
                LV = 0.0#
                GoTo nochange
            End If
        End If
nochange:
        If done = False Then
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            ' FUPmm is reused here as completed years paid, not months.
            FUPmm = FUPmm - DOCmm
            FUPmm = (FUPmm - (FUPmm Mod 12))
            FUPmm = FUPmm / 12
            PayDivisor = xPolTerm - FUPmm
            FutureBonus = 0.0#
            ' MV projects the full term: SA, plus five years at 50 per thousand, plus the
            ' remaining years at the term's rate; SA 100000, term 15 gives 100000 + 25000 + 34000
            ' = 159000.
            If FUPmm >= 3 Then
                Dim SurrenderValue1 As Double
                SurrenderValue1 = (50 * xSA * 5) / 1000
                Dim SurrValue2 As Double
                Dim FutureSurrBonusRate As Double = 0
                If xPolTerm < 11 Then
                    FutureSurrBonusRate = 32
                ElseIf (xPolTerm > 10 And xPolTerm < 16) Then
                    FutureSurrBonusRate = 34
                ElseIf (xPolTerm > 15 And xPolTerm < 21) Then
                    FutureSurrBonusRate = 36
                ElseIf xPolTerm > 20 Then
                    FutureSurrBonusRate = 38
                End If
                SurrValue2 = (xPolTerm - 5) * FutureSurrBonusRate * xSA / 1000
                FutureBonus = xSA + SurrenderValue1 + SurrValue2
            Else
                FutureBonus = 0.0#
            End If
        End If

finish:
        If done = False Then
            LV = 0.0#
            MV = FutureBonus
            Exit Sub
        End If

        ' Clearing done before jumping back lets the second pass through finish set LV and MV and
        ' exit.
        done = False
        result1 = 0.0#
        VestedBonus = 0.0#
        SV = 0.0#
        LV = 0.0#
        MV = 0.0#
        GoTo finish
    End Sub
End Class
