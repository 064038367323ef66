' Calculates year-end bonus, surrender value, loan value and a combined amount for a plan-168
' policy, then saves and redisplays them. Date strings are turned into month counts to get the
' elapsed policy duration, which is rounded to half or whole years. Helper routines pass results
' back through shared fields (FUPforBonusCal, VestedBonus, SVrate, BonuscurrentRate, FABrate), so
' each must run before its field is read. Only certain status codes get values; all other cases
' store zeros.
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    '***************************************************************************
    '* 168 SeniorLifePro
    '***************************************************************************

    Private Sub docalculations168S(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT,
          ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        'CALCULATIONS FOR ALL PLANS WITHOUT REIMBURSEMENT
        Dim SAerrol As Double = 0
        Dim SA As Double = 0
        Dim PolYear As Integer
        Dim PolMonth As Integer

        Dim DiffinMonths As Integer

        ' Month from characters 4-5 of the date, e.g. "15/06/2010" gives 6, so "A"; months 1-3
        ' give "J".
        AorJ = If(Val(Mid(xDOC, 4, 2)) >= 4, "A", "J")

        ' Only these status codes get computed values; any other status zeroes every value.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" _
        Or StatusCode = "32" Or StatusCode = "33") Then
            VestedBonus = 0
            SA = 0
            SV = 0
            LV = 0
            MV = 0
            GoTo updatePolmasWithvalues
        End If

        CalFUPforBonusCalculation(xPolTerm, xDOC)
        xFUP = FUPforBonusCal

        CalBonusFromTable09(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
        VBsavedForMaturity = VestedBonus

        ' FUP is read as mm/yyyy, e.g. "03/2015" becomes 3 + 2015*12 = 24183.
        FUPmm = Math.Round(Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12))
        DOCmm = Math.Round(Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))
        SA = xSA

        SA += VestedBonus

        DiffinMonths = 0
        DiffinMonths = Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12)

        DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
        DURATIONmm = DiffinMonths - DOCmm

        ' Drops a month when today's day is before the commencement day, e.g. today 10/08/2020 and
        ' DOC 15/06/2010 give 24248 - 24126 = 122, then 121.
        If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
            DURATIONmm = DURATIONmm - 1
        End If

        DurationInMonths = (DURATIONmm Mod 12)
        DurationInYrs = ((DURATIONmm - (DURATIONmm Mod 12)) / 12)

        ' 121 months gives 10 years and 1 month, so 10; 4-8 leftover months add 0.5, 9-11 add 1.
        If (DurationInMonths > 3) And (DurationInMonths < 9) Then DurationInYrs = DurationInYrs + (0.5) Else _
           If DurationInMonths > 8 Then DurationInYrs = DurationInYrs + 1

        If DurationInYrs < xPolTerm Then

            If DurationInYrs >= 1 Then
                ' In the last three years, 20%, 40% or 60% of the base sum is deducted.
                If (xPolTerm - DurationInYrs) = 3 Then SA -= xSA * 0.2
                If (xPolTerm - DurationInYrs) = 2 Then SA -= xSA * 0.4
                If (xPolTerm - DurationInYrs) = 1 Then SA -= xSA * 0.6

                FindSVrate(xPolTerm, DurationInYrs)
                SV = SA * SVrate / 100
                LV = SV * 0.9
                ' Loan value is 90% of SV rounded down to a multiple of 250, e.g. SV 1000 gives
                ' 900 then 750.
                LV = LV - (LV Mod 250)

            Else
                SA = 0
                VestedBonus = 0
                SV = 0
                LV = 0
            End If

            ' Whole years between FUP and commencement; PolMonth is the term left after them.
            PolYear = FUPmm - DOCmm
            PolYear = PolYear - (PolYear Mod 12)
            PolYear = Math.Round(PolYear / 12)
            PolMonth = xPolTerm - PolYear

            Dim SAsurrend As Double = 0
            Dim SAerrolFurther As Double = 0


            If PolYear >= 1 Then


                FindCurrentBonusRate(168, xPolTerm, xPolTerm)
                If PolMonth < xPolTerm Then

                    ' Fills the bonus only when the table lookup returned zero.
                    If VestedBonus = 0 AndAlso DurationInYrs >= 1 Then VestedBonus = (xSA * BonuscurrentRate * (xPolTerm - PolMonth)) / 1000

                End If

                '---add the current bonus---

                SAsurrend = ((xSA * BonuscurrentRate * PolMonth) / 1000)

                FindFAB(xSA, xPolTerm)
                SAerrolFurther = ((xSA * FABrate) / 1000)

                SAerrol = xSA * 0.4 + SAerrolFurther + VBsavedForMaturity + SAsurrend

            Else
                SAerrol = 0
            End If

updatePolmasWithvalues:
        Else
            txtPolTerm.Focus()
            SA = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
        End If
        ' Stores the values, then refreshes the display.
        DoUpdatePolmasWithvalues(xPol, VestedBonus, SA, SV, LV, SAerrol)
        ShowData(xPol)

    End Sub

End Class
