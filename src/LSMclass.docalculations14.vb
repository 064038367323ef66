' Works out the surrender (SV), loan (LV) and maturity (MV) values for policies with the plan
' codes listed below, writing every result into shared fields rather than returning it. One pass
' parses the dates, pulls the vested bonus through CalBonusFromTable02 and reads SVrate,
' BonuscurrentRate and FABrate after calling the Find helpers. It then sets the flags myYear,
' CalculateFromFirstYr or TimeLimit. GoTo jumps send control back to FirstLine with
' DoneForFirstTime set, so the second pass only runs the MV block and then exits.
Imports System.Data.SQLite
Imports System.Math

Partial Public Class LSMclass

    ''' <summary>
    ''' Dates arrive as text, xDOC as dd/mm/yyyy and xFUP as mm/yyyy, going by the Mid offsets; each
    ''' is turned into month + year*12 so that subtracting two of them gives elapsed months.
    ''' </summary>
    Public Shared Sub docalculations14(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, _
                                ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)

        Dim z As Integer
        Dim myYear As Boolean = False
        Dim FUPmm As Integer
        Dim CalculateFromFirstYr As Boolean = False
        Dim TimeLimit As Boolean = False
        Dim DoneForFirstTime As Boolean = False
        Dim NoAdditionForThisYear As Boolean = False
        Dim Temp2, Temp1, TotMonthFromIssToday As Integer
        Dim BonusAtThisDuration As Double = 0
        Dim TempDate As Date
        Dim FABonLeft As Double
        Dim BonFromTable As Double
        Dim TotAmtAvailable As Double = 0
        Dim TmmFirst As String
        Dim t1mymode As Integer

        TmmFirst = Mid(xDOC, 4, 2)
        ' AorJ is a shared field passed to CalBonusFromTable02; a commencement month of April or
        ' later gives "A", and January to March gives "J", so "15/03/..." yields "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"

FirstLine:
        ' On re-entry DoneForFirstTime is True, so the plan-code test is bypassed and only the MV
        ' block runs; other plan codes on the first pass fall straight through to the exit.
        If DoneForFirstTime OrElse (xPlanCode = "14" Or xPlanCode = "014" Or xPlanCode = "90" Or xPlanCode = "090" _
            Or xPlanCode = "91" Or xPlanCode = "091" Or xPlanCode = "103" Or xPlanCode = "102") Then

            If Not (DoneForFirstTime) Then
                If Not (DoneForFirstTime) Then
                    If Not (DoneForFirstTime) Then
                        ' Any status outside these codes zeroes the results, and the MV block then
                        ' copies the zero TotAmtAvailable into MV.
                        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or _
                                CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
                            'First calculate for every year from first year
                            VestedBonus = 0
                            BonusAtThisDuration = 0
                            SV = 0
                            LV = 0
                            MV = 0
                        Else
                            If Mid(xPlanCode, 1, 1) = "0" Then
                                xPlanCode = Mid(xPlanCode, 2, 2)
                            End If
                            ' VestedBonus is saved in VBsavedForMaturity right after this call
                            ' because it may be zeroed below while the maturity total still uses
                            ' it.
                            CalBonusFromTable02(xSA, xPolTerm, xDOC, xFUP, _
                                                AorJ, xPPT)
                            VBsavedForMaturity = VestedBonus
                            t1mymode = 0
                            FUPmm = CInt(Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12)
                            DOCmm = (Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))
                            ' t1mymode is months per instalment; any other mode letter leaves it
                            ' 0.
                            If xMode = "Y" Then
                                t1mymode = 12
                            ElseIf xMode = "H" Then
                                t1mymode = 6
                            ElseIf xMode = "Q" Then
                                t1mymode = 3
                            ElseIf xMode = "M" Then
                                t1mymode = 1
                            End If

                            ' A paid month count that is not a whole number of instalments sets
                            ' NoAdditionForThisYear, which skips this branch and the MV
                            ' assignment, leaving MV unchanged; for example, 30 months in mode "Y"
                            ' gives 30 Mod 12 = 6.
                            NoAdditionForThisYear = Not (((FUPmm) - DOCmm) Mod t1mymode = 0)
                            If Not NoAdditionForThisYear Then
                                If ((FUPmm) - DOCmm) >= 36 Then
                                    ' The instalment counts cancel, so this is SA scaled by months
                                    ' paid over months payable: 60 months yearly, SA 100000, PPT
                                    ' 20 gives (5*100000)/20 = 25000, before the vested bonus is
                                    ' added.
                                    BonusAtThisDuration = CInt(((((FUPmm) - DOCmm) / t1mymode) * xSA) / ((xPPT * 12) / t1mymode))
                                    'now add the earlier BonusForEachPrem in this
                                    'year did not version file so we get problem , v. isue
                                    BonusAtThisDuration += VestedBonus

                                    z = 0
                                    ' Today's month count comes from TodaySt; one month is dropped
                                    ' when today's day is before the commencement day, so only
                                    ' completed months count.
                                    z = (Val(Mid(TodaySt, 4, 2)) + (Val(Mid(TodaySt, 7, 4)) * 12))
                                    DOCmm = (Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12))
                                    DURATIONmm = z - DOCmm
                                    If (Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2))) Then
                                        DURATIONmm = DURATIONmm - 1
                                    End If
                                    ' Once today is past the end of the term, SV and LV are not
                                    ' recomputed here, and the TimeLimit path further down clears
                                    ' them.
                                    TimeLimit = (DOCmm + xPolTerm * 12) < z
                                    If Not TimeLimit Then
                                        DurationInMonths = DURATIONmm Mod 12
                                        DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                                        ' Spare months of 0 to 3 add nothing, 4 to 8 add half a
                                        ' year and 9 to 11 add a full year, so 67 months (5 years
                                        ' 7 months) gives 5.5.
                                        If DurationInMonths > 3 And DurationInMonths < 9 Then
                                            DurationInYrs = DurationInYrs + 0.5
                                        ElseIf DurationInMonths > 8 Then
                                            DurationInYrs = DurationInYrs + 1
                                        End If
                                        ' Below 3 rounded years no surrender value is allowed and
                                        ' the bonus figures are cleared.
                                        If DurationInYrs >= 3 Then
                                            FindSVrate(xPolTerm, DurationInYrs)
                                            SV = (BonusAtThisDuration * SVrate) / 100
                                            LV = SV * 0.9
                                            ' LV is 90% of SV, cut down to a multiple of 250: SV
                                            ' 10100 gives 9090, less 90, which is 9000.
                                            LV = LV - (LV Mod 250)
                                        Else
                                            BonusAtThisDuration = 0
                                            VestedBonus = 0
                                            SV = 0
                                            LV = 0
                                        End If
                                    End If

                                    'now noGbonus yr may have come , so need condition
                                Else 'if time is not crossed then
                                    BonusAtThisDuration = 0
                                    VestedBonus = 0
                                    SV = 0
                                    LV = 0
                                End If

                                If Not (TimeLimit) Then
                                    ' Temp2 is whole years paid, measured up to FUP and not today;
                                    ' Temp1 is the years of term left, used to project the future
                                    ' bonus.
                                    Temp2 = ((FUPmm) - DOCmm)
                                    Temp2 = (Temp2 - Temp2 Mod 12) / 12
                                    Temp1 = xPolTerm - Temp2

                                    TotAmtAvailable = 0
                                    TempDate = Today
                                    ' Only the current year is used, so year*12 - 6 is month 6 of
                                    ' the previous year in this encoding; a due month before that
                                    ' sets CalculateFromFirstYr when 3 or more years are paid, and
                                    ' myYear otherwise.
                                    TotMonthFromIssToday = TempDate.Year * 12
                                    If Temp2 >= 3 Then
                                        CalculateFromFirstYr = ((FUPmm) < (TotMonthFromIssToday - 6))
                                    Else
                                        myYear = ((FUPmm) < (TotMonthFromIssToday - 6))
                                    End If
                                    If Not (myYear) Then
                                        If Not (CalculateFromFirstYr) Then
                                            FindCurrentBonusRate(14, xPolTerm, xPPT)
                                            ' Projected bonus is SA times the rate per thousand
                                            ' times the remaining years: SA 100000, rate 50 and 10
                                            ' years give 50000; the total then adds SA, the FAB
                                            ' amount and the saved vested bonus.
                                            BonFromTable = ((xSA * BonuscurrentRate) * Temp1) / 1000
                                            FindFAB(xSA, xPolTerm)
                                            FABonLeft = ((xSA * FABrate) / 1000)
                                            ''now total vesting amount 
                                            TotAmtAvailable = (xSA + FABonLeft + VBsavedForMaturity + BonFromTable)
                                        End If
                                    End If
                                End If
                            End If

                        End If
                    End If
                End If
                'n yrs calculation stop
            End If

            'we write new sa after clicking maturity intimation , one thing else 
            If Not (myYear) Then
                ' DoneForFirstTime is cleared here, so after writing MV the second pass falls
                ' through to the exit.
                If Not (CalculateFromFirstYr) Then
                    If Not (TimeLimit) Then
                        If (DoneForFirstTime OrElse Not NoAdditionForThisYear) Then
                            DoneForFirstTime = False
                            MV = TotAmtAvailable
                            VestedBonus = VestedBonus
                            SV = SV
                            LV = LV
                        End If
                    End If
                End If
            End If
        End If

        ' myYear re-enters with MV ending at 0; CalculateFromFirstYr re-enters with MV set to
        ' BonusAtThisDuration.
        If (myYear) Then
            GoTo ResetFromFirstYr
        ElseIf (CalculateFromFirstYr) Then
            GoTo CalculateYrs
        End If

        If Not (TimeLimit) Then
NoAdditionCheck:
            ' This loop runs at most twice and always ends the sub.
            If NoAdditionForThisYear = False Then
                Exit Sub
            End If
            NoAdditionForThisYear = False
            GoTo NoAdditionCheck
        End If

        'mmtfix
        TimeLimit = False
        ' The term has ended, so everything is cleared; the next pass sets MV from
        ' TotAmtAvailable, which stayed 0 because the projection was skipped.
        BonusAtThisDuration = 0
        VestedBonus = 0
        'todayvbtime
        SV = 0
        LV = 0
        MV = 0
        DoneForFirstTime = True
        GoTo FirstLine

CalculateYrs:
        If (myYear) Then
            GoTo ResetFromFirstYr
        End If

        'calculate for 30/40/10 years part

        'do for n 30,40 yrs in every yr loop
        CalculateFromFirstYr = False
        ' MV on the next pass becomes the paid-up value plus vested bonus computed above.
        TotAmtAvailable = BonusAtThisDuration
        DoneForFirstTime = True
        GoTo FirstLine

ResetFromFirstYr:
        myYear = False
        ' myYear is only set with fewer than 3 years paid, so the values were already zeroed and
        ' the next pass writes MV = 0.
        TotAmtAvailable = 0
        DoneForFirstTime = True
        GoTo FirstLine

    End Sub

End Class
