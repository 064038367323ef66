' Works out a surrender value (SV) and a full-term total (MV) for one policy, and writes them into
' shared class fields; LV always ends at zero. Only the six listed status codes are valued; any
' other status clears SV, LV and MV and exits. CalFUPforBonusCalculation supplies the paid-up date
' that replaces xFUP, and FindSVrate must set SVrate before SV is scaled by it. Dates are cut from
' fixed character positions, so the slash-separated layouts must hold.
Option Strict Off
Option Explicit On

Partial Public Class LSMclass


    Public Shared Sub docalculations169S(ByVal StatusCode As Object, ByVal xPlanCode As Object, ByVal xPolTerm As Object, ByVal xPPT As Object, ByVal xSA As Object, ByVal xMode As Object, ByVal xDOC As Object, ByVal xFUP As Object)

        Dim LeadingTo8PercentSV As Double = 0, LeadingTo4PercentSV As Double = 0

        Dim Tvb As Double

        Dim TotalYrsInForce As Integer, TotalMonthsInForce As Integer, ExactMonthsAfterFUP As Integer, YearFUP As Integer, MonthFUP As Integer

        Dim FUPyyyymm As Integer, DOCyyyymm As Integer

        Dim Multiplier As Double

        Dim CYGP As Double

        Dim CurrentMonth As Integer

        ' AorJ is set before the status check, so it is set even when the status is rejected.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"

        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            LeadingTo4PercentSV = 0
            LeadingTo8PercentSV = 0
            SV = 0 : LV = 0 : MV = 0
            Exit Sub
        End If


        CalFUPforBonusCalculation(xPolTerm, xDOC)
        xFUP = FUPforBonusCal


        YearFUP = Mid(xFUP, 1, 2) : MonthFUP = Mid(xFUP, 4, 4)
        FUPyyyymm = MonthFUP * 12 + YearFUP


        DOCyyyymm = CInt(Mid(xDOC, 4, 2)) + CInt(Mid(xDOC, 7, 4)) * 12
        TotalMonthsInForce = FUPyyyymm - DOCyyyymm
        ' Drops part years: FUP 03/2020 is 24243 and DOC ??/04/2012 is 24148; 95 months becomes
        ' 84, so 7 years.
        TotalMonthsInForce = TotalMonthsInForce - (TotalMonthsInForce Mod 12)
        TotalYrsInForce = TotalMonthsInForce / 12

        ' The first five years accrue 50 per thousand of SA, and later years a term-based rate.
        ' For example, with SA 100000, term 12 and 7 years, this gives 25000 + 6800 = 31800.
        If TotalYrsInForce < 6 Then
            LeadingTo4PercentSV = xSA * 50 * TotalYrsInForce / 1000

        ElseIf xPolTerm < 11 Then
            LeadingTo4PercentSV = xSA * 50 * 5 / 1000 + xSA * 32 * (TotalYrsInForce - 5) / 1000
        ElseIf xPolTerm > 10 And xPolTerm < 16 Then
            LeadingTo4PercentSV = xSA * 50 * 5 / 1000 + xSA * 34 * (TotalYrsInForce - 5) / 1000
        ElseIf xPolTerm > 15 And xPolTerm < 21 Then
            LeadingTo4PercentSV = xSA * 50 * 5 / 1000 + xSA * 36 * (TotalYrsInForce - 5) / 1000
        ElseIf xPolTerm > 20 Then
            LeadingTo4PercentSV = xSA * 50 * 5 / 1000 + xSA * 38 * (TotalYrsInForce - 5) / 1000
        End If
        ' This is stored before the duration checks, so the later zeroing leaves it unchanged.
        VBsavedForMaturity = LeadingTo4PercentSV

        Tvb = xSA
        Tvb = Tvb + LeadingTo4PercentSV


        Dim PaidYears As Integer


        PaidYears = 0
        CurrentMonth = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
        DURATIONmm = CurrentMonth - DOCmm

        ' A month counts only once today's day of month reaches the DOC day.
        If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
            DURATIONmm = DURATIONmm - 1
        End If

        DurationInMonths = DURATIONmm Mod 12
        DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

        ' Leftover months 4–8 add half a year and 9–11 a full year, so 5 years 10 months becomes
        ' 6.
        If DurationInMonths > 3 And DurationInMonths < 9 Then
            DurationInYrs = DurationInYrs + 0.5
        ElseIf DurationInMonths > 8 Then
            DurationInYrs = DurationInYrs + 1
        End If

        If DurationInYrs < xPolTerm Then
            ' Under three years no surrender value is given.
            If DurationInYrs >= 3 Then
                FindSVrate(xPolTerm, DurationInYrs)
                SV = Tvb * SVrate / 100
            Else
                Tvb = 0
                LeadingTo4PercentSV = 0
                LeadingTo8PercentSV = 0
                SV = 0 : LV = 0

            End If

            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            FUPmm = FUPmm - DOCmm

            FUPmm = FUPmm - (FUPmm Mod 12)
            FUPmm = FUPmm / 12

            ExactMonthsAfterFUP = xPolTerm - FUPmm

            LeadingTo8PercentSV = 0


            ' MV needs at least three whole paid years. It is SA plus bonus over the full term.
            ' For example, SA 100000 and term 12 give 100000 + 25000 + 23800 = 148800.
            If FUPmm >= 3 Then
                CYGP = 50 * xSA * 5 / 1000
                Multiplier = 0
                If xPolTerm < 11 Then
                    Multiplier = 32
                ElseIf xPolTerm > 10 And xPolTerm < 16 Then
                    Multiplier = 34
                ElseIf xPolTerm > 15 And xPolTerm < 21 Then
                    Multiplier = 36
                ElseIf xPolTerm > 20 Then
                    Multiplier = 38
                End If
                Dim mmg As Double

                mmg = (xPolTerm - 5) * Multiplier * xSA / 1000

                LeadingTo8PercentSV = xSA + CYGP + mmg
            Else
                LeadingTo8PercentSV = 0
            End If

        Else
            Tvb = 0
            LeadingTo4PercentSV = 0
            LeadingTo8PercentSV = 0
            SV = 0 : LV = 0 : MV = 0
        End If


        ' LV is zeroed on every path that reaches here, and MV is zero whenever no full-term total
        ' was built.
        LV = 0
        MV = LeadingTo8PercentSV

    End Sub


End Class
