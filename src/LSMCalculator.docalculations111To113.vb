' Computes surrender, loan and maturity-benefit values for three plan codes and writes them to the
' policy record through DoUpdatePolmasWithvalues, then refreshes the screen with ShowData. Each
' routine turns dates into month counts (month plus year times 12) and checks that the span from
' commencement to first-unpaid premium is a whole number of premium periods before storing
' anything. docalculations111 reads FUPmm and DOCmm as they already stand on the form, while the
' other two recompute them from xFUP and xDOC. Results pass through shared form fields
' (VestedBonus, SV, LV, MV, SVrate, DurationInYrs), which each routine overwrites.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the mode to months per payment (PremFrequency) and payments per year
    ''' (PremReflectionFactor); single mode "S" uses 1 and 1, and an unlisted mode leaves both at 0.
    ''' </summary>
    Private Sub docalculations111(xPol, xPlanCode, xPolTerm, xPPT, xSA, xMode, xDOC, xFUP)
        Dim DivCalcPerVbTerm As Double = 0
        Dim PremFrequency As Integer = 0
        Dim PremReflectionFactor As Integer = 0
        Dim BASEprm As Double
        Dim LAprm As Double
        Dim LAF As Double
        Dim LApremium As Double
        Dim TotalModalPrm As Object
        If xMode = "Y" Then
            PremFrequency = 12
            PremReflectionFactor = 1
        ElseIf xMode = "H" Then
            PremFrequency = 6
            PremReflectionFactor = 2
        ElseIf xMode = "Q" Then
            PremFrequency = 3
            PremReflectionFactor = 4
        ElseIf xMode = "M" Then
            PremFrequency = 1
            PremReflectionFactor = 12
        ElseIf xMode = "S" Then
            PremFrequency = 1
            PremReflectionFactor = 1
        End If

        ' The paid span must be whole periods: quarterly with 9 months passes, 10 months fails and
        ' only moves focus to txtDOC, storing nothing.
        If (FUPmm - DOCmm) Mod PremFrequency = 0 Then
            DivCalcPerVbTerm = 0

            DivCalcPerVbTerm = 0
            SV = 0
            LV = 0
            LV = 0

            ' Annualises the modal premium, so a quarterly 500 becomes 2000, then LAprm multiplies
            ' that by the term.
            BASEprm = xModalprm * PremReflectionFactor
            LAprm = BASEprm * xPolTerm
            LAF = getLArate("111", 0S, "D")
            ' The 0S multiplier makes LApremium zero whatever getLArate returns, so TotalModalPrm
            ' equals LAprm.
            LApremium = System.Math.Round((BASEprm * 0S * LAF) / 100)
            TotalModalPrm = LAprm + LApremium
            DoUpdatePolmasWithvalues(xPol, VestedBonus, DivCalcPerVbTerm, SV, LV, TotalModalPrm)
            ShowData(xPol)
        Else
            txtDOC.Focus()
        End If

    End Sub

    Private Sub docalculations112(xPol, xPlanCode, xPolTerm, xPPT, xSA, xMode, xDOC, xFUP)

        Dim TooOldForFAB As Boolean = False
        Dim OKtoContinue As Boolean = False
        Dim DoNotContinue As Boolean = False
        Dim PremFrequency As Integer = 0
        Dim FABsa As Double
        Dim FAB As Double = 0
        ' The DOC month sits in characters 4-5; April or later gives "A", earlier months give "J".
        AorJ = If(Val(Mid(xDOC, 4, 2)) >= 4, "A", "J")

        ' Other status codes zero the values, yet the loop below still saves and shows those
        ' zeros.
        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then

            VestedBonus = 0
            FABsa = 0
            SV = 0
            LV = 0
            MV = 0

        Else
            VBsavedForMaturity = 0
            PremFrequency = 0
            ' xFUP holds the month in characters 1-2 and the year in 4-7; xDOC holds the day in
            ' 1-2, month in 4-5 and year in 7-10.
            FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
            If xMode = "Y" Then
                PremFrequency = 12
            ElseIf xMode = "H" Then
                PremFrequency = 6
            ElseIf xMode = "Q" Then
                PremFrequency = 3
            ElseIf xMode = "M" Then
                PremFrequency = 1
            End If

            ' Mode "S" is not mapped here, so PremFrequency stays 0 for it. A remainder sets
            ' DoNotContinue, which makes the loop below skip the save.
            DoNotContinue = If(((FUPmm - DOCmm) Mod PremFrequency) <> 0, True, False)

            If DoNotContinue = False Then

                ' Values accrue only after at least 36 months (three years) of premiums.
                If (FUPmm - DOCmm) >= 36 Then

                    ' Integer division drops leftover months, so 66 months gives 5 years.
                    Dim YrsOfPremPayments As Integer = (FUPmm - DOCmm) \ 12
                    ' Paid-up sum is SA times paid months over PPT years of months: yearly, 60
                    ' months, PPT 20, SA 100000 gives 5 x 100000 / 20 = 25000.
                    FABsa = CInt((((FUPmm - DOCmm) / PremFrequency) * xSA) / ((xPPT * 12) / PremFrequency))
                    ' Bonus is 75 per thousand SA per whole year paid: SA 100000 over 5 years
                    ' gives 37500, lifting FABsa to 62500.
                    VestedBonus = ((xSA * 75) * YrsOfPremPayments) / 1000
                    VBsavedForMaturity = VestedBonus
                    FABsa += VestedBonus

                    Dim Durationtoday As Integer = 0
                    ' find duration in years and months elapsed so far since the policy started
                    Durationtoday = Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12)
                    DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                    DURATIONmm = Durationtoday - DOCmm
                    ' When today's day is before the DOC day, the current month is not complete
                    ' and is not counted.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm -= 1
                    End If
                    ' Leftover months round the years: 0-3 add nothing, 4-8 add half a year, 9-11
                    ' add a full year, so 62 months gives 5, 67 gives 5.5 and 70 gives 6.
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs += 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs += 1
                    End If
                    ' Once elapsed years reach PPT, no values are computed and the loop below
                    ' zeroes everything before saving.
                    TooOldForFAB = If((DurationInYrs >= xPPT), True, False)

                    If Not TooOldForFAB Then

                        If DurationInYrs >= 3 Then

                            FindSVrate(xPPT, DurationInYrs)
                            ' FindSVrate sets the shared SVrate as a percentage of FABsa. The loan
                            ' value is 90% of SV cut down to a multiple of 250, so SV 10100 gives
                            ' 9090 and then 9000.
                            SV = (FABsa * SVrate) / 100

                            LV = SV * 0.9
                            LV -= LV Mod 250
                        Else
                            FABsa = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If

                    End If

                Else ' not entitled to fab now
                    FABsa = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If Not TooOldForFAB Then
                    ' Whole years paid are derived again from FUPmm and DOCmm; LeftNoOfPrm is the
                    ' years still due under PPT.
                    Dim LeftYrsOfPramPayments As Integer = FUPmm - DOCmm
                    LeftYrsOfPramPayments = LeftYrsOfPramPayments - (LeftYrsOfPramPayments Mod 12)
                    LeftYrsOfPramPayments = LeftYrsOfPramPayments / 12
                    Dim LeftNoOfPrm As Integer = xPPT - LeftYrsOfPramPayments
                    FAB = 0

                    If LeftYrsOfPramPayments >= 3 Then
                        BonuscurrentRate = 75
                        ' Survival bonus applies 75 per thousand to the years still due: SA
                        ' 100000, PPT 20, 5 paid gives 15 x 7500 = 112500.
                        Dim SurvivValuePerPayment As Double = ((xSA * BonuscurrentRate) * (LeftNoOfPrm)) / 1000
                        FindFAB(xSA, xPPT)
                        Dim FabValuePerPayment As Double = (xSA * FABrate) / 1000
                        ' With this term zeroed, FAB is SA plus the saved vested bonus plus the
                        ' survival bonus; in the example 100000 + 37500 + 112500 = 250000.
                        FabValuePerPayment = 0

                        FAB = xSA + FabValuePerPayment + VBsavedForMaturity + SurvivValuePerPayment
                    Else
                        FAB = 0

                    End If
                End If

            End If
        End If

        ' Three outcomes: a normal run saves and shows once; a period mismatch saves nothing and
        ' moves focus to txtDOC; a too-old policy has its values zeroed and focus moved to
        ' txtPolTerm, then loops a second time, where OKtoContinue being True flips it to False
        ' and the zeros are saved.
        Do
            If Not TooOldForFAB Then

                If OKtoContinue = False And DoNotContinue = True Then
                    OKtoContinue = True
                Else
                    OKtoContinue = False
                End If

                If OKtoContinue = False Then
                    DoUpdatePolmasWithvalues(xPol, VestedBonus, FABsa, SV, LV, FAB)
                    ShowData(xPol)
                End If
                If DoNotContinue = False Then Exit Do
                DoNotContinue = False
                txtDOC.Focus()
                Exit Sub

            End If
            TooOldForFAB = False
            txtPolTerm.Focus()
            FABsa = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            OKtoContinue = True

        Loop While OKtoContinue = True

    End Sub
   
    ''' <summary>
    ''' Same flow as docalculations112, but with an 80 per thousand bonus, an age deduction from SV,
    ''' LV always zero, and FAB built from term and a getLArate rate.
    ''' </summary>
    Private Sub docalculations113(xPol, xPlanCode, xPolTerm, xPPT, xSA, xMode, xDOC, xFUP)

        Dim TooOldForFAB As Boolean = False
        Dim OKtoContinue As Boolean = False
        Dim DoNotContinue As Boolean = False
        Dim PremFrequency As Integer = 0
        Dim FABsa As Double
        Dim FAB As Double = 0
        AorJ = If(Val(Mid(xDOC, 4, 2)) >= 4, "A", "J")

        If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or StatusCode = "32" Or StatusCode = "33") Then

            VestedBonus = 0
            FABsa = 0
            SV = 0
            LV = 0
            MV = 0

        Else
            VBsavedForMaturity = 0
            PremFrequency = 0
            FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
            If xMode = "Y" Then
                PremFrequency = 12
            ElseIf xMode = "H" Then
                PremFrequency = 6
            ElseIf xMode = "Q" Then
                PremFrequency = 3
            ElseIf xMode = "M" Then
                PremFrequency = 1
            End If

            DoNotContinue = If(((FUPmm - DOCmm) Mod PremFrequency) <> 0, True, False)

            If DoNotContinue = False Then

                If (FUPmm - DOCmm) >= 36 Then

                    Dim YrsOfPremPayments As Integer = (FUPmm - DOCmm) \ 12
                    FABsa = CInt((((FUPmm - DOCmm) / PremFrequency) * xSA) / ((xPPT * 12) / PremFrequency))
                    ' 80 per thousand SA per whole year paid: SA 100000 over 5 years gives 40000.
                    VestedBonus = ((xSA * 80) * YrsOfPremPayments) / 1000
                    VBsavedForMaturity = VestedBonus
                    FABsa += VestedBonus

                    Dim Durationtoday As Integer = 0
                    ' find duration in years and months elapsed so far since the policy started
                    Durationtoday = Val(Mid(txttoday.Text, 4, 2)) + (Val(Mid(txttoday.Text, 7, 4)) * 12)
                    DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                    DURATIONmm = Durationtoday - DOCmm
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm -= 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                        DurationInYrs += 0.5
                    ElseIf DurationInMonths > 8 Then
                        DurationInYrs += 1
                    End If
                    TooOldForFAB = If((DurationInYrs >= xPPT), True, False)

                    If Not TooOldForFAB Then

                        If DurationInYrs >= 3 Then

                            FindSVrate(xPPT, DurationInYrs)
                            SV = (FABsa * SVrate) / 100

                            ' Calculate the AGE Factor in sv's caclulations
                            Dim dtToday As Date = Now
                            ' This age duration uses the system clock rather than txttoday and
                            ' counts whole years only, with no day-of-month adjustment.
                            Dim todayYear, todayMonth, MonthsForToday, DurationInYrsForToday, AgeFactor As Integer
                            todayYear = dtToday.Year * 12
                            todayMonth = Today.Month
                            ' Months since commencement are today's year times 12 plus month,
                            ' minus DOCmm.
                            MonthsForToday = (todayYear + todayMonth) - DOCmm
                            DurationInYrsForToday = ((MonthsForToday - (MonthsForToday Mod 12)) / 12)

                            AgeFactor = 0
                            If DurationInYrsForToday <= 0 Then
                                AgeFactor = 0
                            Else
                                Dim Age As Integer = EntryAge113 + DurationInYrsForToday
                                ' Bands by attained age (EntryAge113 plus whole years): under 18
                                ' deducts 0, 18-19 deducts 20, 20 deducts 40, 21-22 deducts 70,
                                ' and 23 or over deducts 100.
                                If Age < 18 Then

                                    AgeFactor = 0

                                ElseIf Age > 17 And Age < 20 Then

                                    AgeFactor = 20

                                ElseIf Age > 19 And Age < 21 Then

                                    AgeFactor = 40

                                ElseIf Age > 20 And Age < 23 Then

                                    AgeFactor = 70

                                ElseIf Age > 22 Then

                                    AgeFactor = 100

                                End If

                            End If

                            ' The deduction is a flat amount from SV, floored at zero, so SV 60
                            ' less 100 stores 0.
                            SV = SV - AgeFactor
                            If SV < 0 Then SV = 0

                            ' No loan value is given for this plan.
                            LV = 0
                            LV = 0
                        Else
                            FABsa = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If

                    End If

                Else ' not entitled to fab now
                    FABsa = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If Not TooOldForFAB Then
                    Dim LeftYrsOfPramPayments As Integer = FUPmm - DOCmm
                    LeftYrsOfPramPayments = LeftYrsOfPramPayments - (LeftYrsOfPramPayments Mod 12)
                    LeftYrsOfPramPayments = LeftYrsOfPramPayments / 12
                    Dim LeftNoOfPrm As Integer = xPPT - LeftYrsOfPramPayments
                    FAB = 0

                    If LeftYrsOfPramPayments >= 3 Then
                        BonuscurrentRate = 80
                        Dim SurvivValuePerPayment As Double = ((xSA * BonuscurrentRate) * (LeftNoOfPrm)) / 1000
                        ' The sum below does not read FABrate.
                        FindFAB(xSA, xPPT)
                        Dim xFab As Double = 0
                        u.FAB = 0
                        ' Reads term and SA from the form text boxes rather than the xPolTerm and
                        ' xSA arguments: SA 100000 and term 15 give 120000, plus SA times the
                        ' looked-up rate per thousand.
                        FAB = (xSA * 80 * Val(txtPolTerm.Text)) / 1000
                        xFab = getLArate("113", Val(txtPolTerm.Text), "M")
                        FAB += (Val(txtSA.Text) * xFab) / 1000
                    Else
                        FAB = 0
                    End If
                End If

            End If
        End If

        ' Same three outcomes as in docalculations112: save once, skip the save on a period
        ' mismatch, or save zeros for a too-old policy.
        Do
            If Not TooOldForFAB Then

                If OKtoContinue = False And DoNotContinue = True Then
                    OKtoContinue = True
                Else
                    OKtoContinue = False
                End If

                If OKtoContinue = False Then

                    DoUpdatePolmasWithvalues(xPol, VestedBonus, FABsa, SV, LV, FAB)
                    ShowData(xPol)
                End If
                If DoNotContinue = False Then Exit Do
                DoNotContinue = False
                txtDOC.Focus()
                Exit Sub

            End If
            TooOldForFAB = False
            txtPolTerm.Focus()
            FABsa = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            OKtoContinue = True

        Loop While OKtoContinue = True
    End Sub
    

End Class
