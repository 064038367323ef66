' Works out surrender, loan and maturity figures for a policy from its status, term,
' premium-paying term, sum assured, mode and two dates, and writes them into shared fields
' (VestedBonus, SV, LV, MV) instead of returning them. Dates are read by position: xDOC as
' dd/mm/yyyy and xFUP as mm/yyyy. Both become month counts (month + year*12), so gaps between them
' are plain subtractions. Each routine first calls CalBonusFromTable01 for the vested bonus, then
' FindSVrateWL, FindCurrentBonusRate and FindFAB to fill the shared factors it multiplies by. Both
' routines end at a label whose loop zeroes every output once the duration has reached the policy
' term.
Partial Public Class LSMclass


    ''' <summary>
    ''' This variant scales the sum assured by the share of premiums paid; the mode maps to months
    ''' per instalment (Y 12, H 6, Q 3, M 1).
    ''' </summary>
    Public Shared Sub docalculations05(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA,
                                       ByVal xMode, ByVal xDOC, ByVal xFUP, ByVal agetoday)
        Dim ourIsBonusFound As Boolean
        Dim doLooponce2 As Boolean
        Dim fupbalance As Boolean
        Dim iDOC As Integer
        Dim multifactor As Integer
        Dim Bonus_Yrs_PremPaid, futureBonus As Double
        Dim presentvalueoffuturebonus As Double
        Dim futureBonusbbef2011 As Double

        futureBonus = 0
        ourIsBonusFound = False
        doLooponce2 = False
        fupbalance = False
        Bonus_Yrs_PremPaid = 0

        ' AorJ depends only on the commencement month: January to March give "J", April onward
        ' give "A". CalBonusFromTable01 receives it.
        If Val(Mid(xDOC, 4, 2)) < 4 Then AorJ = "J" Else AorJ = "A"

        ' Statuses other than these leave every value at zero.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or
            CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then

            VestedBonus = 0
            Bonus_Yrs_PremPaid = 0
            SV = 0
            LV = 0
            MV = 0

            GoTo KeepBalanceUnavailableFUND 'come out
        End If

        If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

        CalBonusFromTable01(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

        ' Saved before VestedBonus can be zeroed below, so the future total still includes the
        ' bonus vested so far.
        VBsavedForMaturity = VestedBonus

        multifactor = 0

        ' Example month counts: xFUP 06/2015 gives 6 + 2015*12 = 24186, and xDOC 15/06/2010 gives
        ' 24126, a gap of 60 months.
        FUPmm = CInt(Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12)

        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

        If xMode = "Y" Then
            multifactor = 12
        ElseIf xMode = "H" Then
            multifactor = 6
        ElseIf xMode = "Q" Then
            multifactor = 3
        ElseIf xMode = "M" Then
            multifactor = 1
        End If

        ' True when the gap is not a whole number of instalments, e.g. quarterly with a 61-month
        ' gap (61 Mod 3 = 1). Then no value is computed here, and the closing loop leaves MV as it
        ' was.
        fupbalance = ((FUPmm - DOCmm) Mod (multifactor)) <> 0

        If fupbalance = False Then

            ' With at least three years paid, the sum assured is scaled by instalments paid over
            ' instalments due. With the 60-month gap, yearly mode, SA 100000 and PPT 20, this
            ' gives 5 * 100000 / 20 = 25000 before the vested bonus is added.
            If (FUPmm - DOCmm) >= 36 Then
                Bonus_Yrs_PremPaid = CInt((((FUPmm - DOCmm) / multifactor) * xSA) / ((xPPT * 12) / multifactor))
                Bonus_Yrs_PremPaid = Bonus_Yrs_PremPaid + VestedBonus

                Dim todaymm As Integer
                todaymm = 0
                todaymm = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                DURATIONmm = todaymm - DOCmm

                ' If today's day of month is before the commencement day, the current month is
                ' incomplete and is dropped.
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1

                ' Rounds the duration to half years: 4 to 8 spare months add 0.5, and 9 to 11 add
                ' a full year, so 65 months becomes 5.5 years.
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = ((DURATIONmm - DurationInMonths) / 12)
                If DurationInMonths > 3 And DurationInMonths < 9 Then
                    DurationInYrs = DurationInYrs + 0.5
                ElseIf DurationInMonths > 8 Then
                    DurationInYrs = DurationInYrs + 1
                End If

                ' Once the rounded duration reaches the term, the value steps are skipped and the
                ' closing loop clears all outputs.
                ourIsBonusFound = DurationInYrs >= xPolTerm

                If ourIsBonusFound = False Then

                    If DurationInYrs >= 3 Then

                        FindSVrateWL(agetoday, DurationInYrs)
                        SV = ((Bonus_Yrs_PremPaid * SVfactorWL) / 100)
                        ' Loan value is 90% of SV, cut down to a multiple of 250: SV 10100 gives
                        ' 9090, minus 90, so 9000.
                        LV = (SV * 0.9)
                        LV = LV - (LV Mod 250)

                    Else
                        Bonus_Yrs_PremPaid = 0
                        VestedBonus = 0
                        SV = 0 : LV = 0
                    End If

                End If

            Else
                Bonus_Yrs_PremPaid = 0
                VestedBonus = 0
                SV = 0 : LV = 0
            End If


            If ourIsBonusFound = False Then

                ' Whole years between commencement and xFUP: 60 months gives 5, so futureBonusTerm
                ' is the number of years left to the term.
                iDOC = FUPmm - DOCmm
                iDOC = iDOC - (iDOC Mod 12)
                iDOC = iDOC / 12

                Dim futureBonusTerm As Integer
                futureBonusTerm = xPolTerm - iDOC

                futureBonus = 0
                If iDOC >= 3 Then

                    FindCurrentBonusRate(5, xPolTerm, xPPT)
                    futureBonusbbef2011 = (xSA * BonuscurrentRate * futureBonusTerm) / 1000

                    FindFAB(xSA, xPolTerm)
                    presentvalueoffuturebonus = (xSA * FABrate) / 1000

                    ' The total is the sum assured, plus FABrate per thousand, plus the current
                    ' bonus rate per thousand for the remaining years, plus the vested bonus saved
                    ' earlier.
                    futureBonus = xSA + presentvalueoffuturebonus + VBsavedForMaturity + futureBonusbbef2011

                Else
                    futureBonus = 0
                End If

            End If

        End If

KeepBalanceUnavailableFUND:
        ' Reached from the status check or after the calculation. When not at term, MV takes
        ' futureBonus unless this is the first pass with fupbalance set, and the inner loop exits
        ' the sub either way. At term, the outputs are zeroed and one more pass sets MV from
        ' futureBonus, which is still 0 in that case.
        Do

            If ourIsBonusFound = False Then

                If Not (doLooponce2 = False AndAlso fupbalance = True) Then
                    doLooponce2 = False
                    MV = futureBonus
                End If

                Do
                    If fupbalance = False Then

                        Exit Sub
                    Else
                        fupbalance = False
                    End If
                Loop

            End If

            ourIsBonusFound = False
            Bonus_Yrs_PremPaid = 0
            VestedBonus = 0
            SV = 0 : LV = 0
            MV = 0
            doLooponce2 = True

        Loop While doLooponce2 = True

    End Sub
    ''' <summary>
    ''' This variant rebuilds xFUP from the term and commencement date and needs only one year of
    ''' gap. It values the full sum assured plus the vested bonus, with a surrender value from two
    ''' years' duration.
    ''' </summary>
    Public Shared Sub docalculations08(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA,
                                       ByVal xMode, ByVal xDOC, ByVal xFUP, ByVal agetoday)
        Dim ourIsBonusFound As Boolean
        Dim iFUP As Integer
        Dim CumulativeBonus As Double
        Dim Bonus_Yrs_PremPaid As Double
        Dim presentvalueoffuturebonus As Double
        Dim futureBonusbbef2011 As Double

        CumulativeBonus = 0
        ourIsBonusFound = False
        Bonus_Yrs_PremPaid = 0

        If Val(Mid(xDOC, 4, 2)) < 4 Then AorJ = "J" Else AorJ = "A"

        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or
            CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0
            Bonus_Yrs_PremPaid = 0
            SV = 0
            LV = 0
            MV = 0
            GoTo KeepBalanceUnavailableFUND 'come out
        End If

        If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

        ' CalFUPforBonusCalculation sets the shared FUPforBonusCal, which replaces the supplied
        ' xFUP for every step below.
        CalFUPforBonusCalculation(xPolTerm, xDOC)

        xFUP = FUPforBonusCal

        CalBonusFromTable01(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)

        VBsavedForMaturity = VestedBonus

        FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12

        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

        If (FUPmm - DOCmm) >= 12 Then

            ' Unlike docalculations05, the full sum assured is used, not a share scaled by
            ' instalments paid.
            Bonus_Yrs_PremPaid = xSA
            Bonus_Yrs_PremPaid = Bonus_Yrs_PremPaid + VestedBonus

            Dim todaymm As Integer
            todaymm = 0
            todaymm = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
            DURATIONmm = todaymm - DOCmm

            If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm = DURATIONmm - 1

            DurationInMonths = DURATIONmm Mod 12
            DurationInYrs = ((DURATIONmm - DurationInMonths) / 12)
            If DurationInMonths > 3 And DurationInMonths < 9 Then
                DurationInYrs = DurationInYrs + 0.5
            ElseIf DurationInMonths > 8 Then
                DurationInYrs = DurationInYrs + 1
            End If

            ourIsBonusFound = DurationInYrs >= xPolTerm

            If ourIsBonusFound = False Then

                ' The surrender value starts at two rounded years here, against three in
                ' docalculations05.
                If DurationInYrs >= 2 Then
                    FindSVrateWL(agetoday, DurationInYrs)
                    SV = ((Bonus_Yrs_PremPaid * SVfactorWL) / 100)
                    LV = (SV * 0.9)
                    LV = LV - (LV Mod 250)
                Else
                    Bonus_Yrs_PremPaid = 0
                    Bonus_Yrs_PremPaid = 0
                    SV = 0 : LV = 0
                End If

            End If


        Else
            Bonus_Yrs_PremPaid = 0
            Bonus_Yrs_PremPaid = 0
            SV = 0 : LV = 0
        End If

        If ourIsBonusFound = False Then

            iFUP = FUPmm - DOCmm
            iFUP = iFUP - (iFUP Mod 12)
            iFUP = iFUP / 12
            Dim futureBonusTerm As Integer

            futureBonusTerm = xPolTerm - iFUP

            CumulativeBonus = 0
            ' The future total needs at least three whole years up to the rebuilt date, although
            ' the surrender branch above opens after one.
            If iFUP >= 3 Then

                FindCurrentBonusRate(5, xPolTerm, xPPT)

                futureBonusbbef2011 = (xSA * BonuscurrentRate * futureBonusTerm) / 1000

                FindFAB(xSA, xPolTerm)

                presentvalueoffuturebonus = (xSA * FABrate) / 1000

                CumulativeBonus = xSA + presentvalueoffuturebonus + VBsavedForMaturity +
                    futureBonusbbef2011
            Else
                CumulativeBonus = 0
            End If

        End If

KeepBalanceUnavailableFUND:
        ' When not at term, MV gets CumulativeBonus and the routine ends. At term, the outputs are
        ' cleared and the loop runs once more, setting MV from CumulativeBonus, which is still 0
        ' on that path and on the status path.
        Do
            If ourIsBonusFound = False Then

                MV = CumulativeBonus

                Exit Do

            End If

            ourIsBonusFound = False
            Bonus_Yrs_PremPaid = 0
            Bonus_Yrs_PremPaid = 0
            SV = 0 : LV = 0
            MV = 0


        Loop While True
    End Sub


End Class
