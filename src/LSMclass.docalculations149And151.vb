' Works out VestedBonus, SV, LV and MV for plans 149 and 151 from a status code, xPPT, xSA, xMode
' and the xDOC and xFUP date strings, writing every result to class-level fields rather than
' returning it. Each routine sets AorJ, then exits with zeroed results unless the status code is
' 21, 31, 32, 33, 41 or 42. Both convert the dates to month counts and check that the paid months
' fit whole xMode instalments. They then derive a paid-up claim and a half-year-rounded duration
' from TodaySt, which choose SV and LV. Routine 149 takes its bonuses from table lookups, while
' 151 uses a flat 70 per 1000 of xSA per year.
Partial Public Class LSMclass

    Public Shared Sub docalculations149(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim ModeFollowsFUP As Boolean = False
        Dim FUPmm As Integer
        Dim afterMaturity As Boolean = False
        Dim PPTcompleted As Boolean = False
        Dim NotPaidUpToDate As Boolean = False
        Dim NotPaidUpToDatemm As Boolean = False
        Dim DeathClaim As Double = 0
        Dim FreqCH As Integer
        Dim PPTnYrs As Integer = 0
        Dim PPTdiff As Integer
        Dim y3 As Integer
        Dim todaysdate As Date
        Dim todaysdatemm As Integer

        Dim DeathpayClaim As Double
        Dim CurrentBonus As Double
        Dim DeathPayFAB As Double


        Dim investGA As Boolean
        ' A commencement month of 4 or later gives "A" and months 1 to 3 give "J"; investGA is
        ' then reused for the status test.
        investGA = (Val(Mid(xDOC, 4, 2)) >= 4)
        If investGA = True Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        ' Any status code outside the six listed zeroes the outputs and leaves before any date is
        ' parsed.
        investGA = Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33")
        If investGA = True Then
            VestedBonus = 0
            DeathClaim = 0
            SV = 0
            LV = 0
            MV = 0
            Exit Sub
        End If


        If Mid(xPlanCode, 1, 1) = "0" Then
            xPlanCode = Mid(xPlanCode, 2, 2)
        End If
        CalBonusFromTable06(xSA, xPPT, xDOC, xFUP, AorJ, xPPT)
        ' The bonus is copied here because the duration checks below may zero VestedBonus, yet the
        ' death-pay total still needs it.
        VBsavedForMaturity = VestedBonus
        FreqCH = 0
        ' xFUP's month is read from characters 1-2 and its year from 4-7, while xDOC's come from
        ' 4-5 and 7-10, so both become month + year*12 and can be subtracted.
        FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

        ' FreqCH is the number of months per instalment; a mode other than Y, H, Q or M leaves it
        ' 0, and the Mod below then divides by zero.
        If xMode = "Y" Then
            FreqCH = 12
        ElseIf xMode = "H" Then
            FreqCH = 6
        ElseIf xMode = "Q" Then
            FreqCH = 3
        ElseIf xMode = "M" Then
            FreqCH = 1
        End If

        ' True when the months paid are not a whole number of instalments, e.g. 10 months on mode
        ' Q.
        NotPaidUpToDatemm = ((FUPmm - DOCmm) Mod FreqCH <> 0)

        If NotPaidUpToDatemm = False Then
            If FUPmm - DOCmm >= 36 Then
                ' The paid share of xSA, e.g. xSA 100000, xPPT 10, 48 months on Q: 16 instalments
                ' of 40 give 40000.
                DeathClaim = CInt((FUPmm - DOCmm) / FreqCH * xSA / (xPPT * 12 / FreqCH))
                DeathClaim = DeathClaim + VestedBonus
                todaysdatemm = 0
                todaysdatemm = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12
                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12 ' now changed to month + year *12
                DURATIONmm = todaysdatemm - DOCmm
                ' A day of the month in TodaySt earlier than xDOC's means the current month is not
                ' yet complete, so one month is dropped.
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                    DURATIONmm = DURATIONmm - 1
                End If
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                ' Rounds the duration to half years: 62 months stays 5, 65 becomes 5.5 and 69
                ' becomes 6.
                If DurationInMonths > 3 And DurationInMonths < 9 Then
                    DurationInYrs = DurationInYrs + 0.5

                ElseIf DurationInMonths > 8 Then
                    DurationInYrs = DurationInYrs + 1
                End If

                PPTcompleted = CBool(DurationInYrs >= xPPT)

                If PPTcompleted = False Then
                    If DurationInYrs >= 3 Then
                        FindSVrate(xPPT, DurationInYrs)
                        SV = DeathClaim * SVrate / 100
                        LV = SV * 0.9
                        ' LV is 90% of SV rounded down to a multiple of 250; SV 12345 gives
                        ' 11110.5, then 11000.
                        LV = LV - (LV Mod 250)
                    Else
                        DeathClaim = 0
                        VestedBonus = 0
                        SV = 0
                        LV = 0
                    End If
                End If
            Else
                DeathClaim = 0
                VestedBonus = 0
                SV = 0
                LV = 0
            End If


            If PPTcompleted = False Then
                ' Whole years paid; PPTdiff is the number of premium years still to come.
                PPTnYrs = CInt((FUPmm - DOCmm - (FUPmm - DOCmm) Mod 12) / 12)

                PPTdiff = xPPT - PPTnYrs
                DeathpayClaim = 0
                todaysdate = Today
                y3 = todaysdate.Year * 12
                If PPTnYrs >= 3 Then
                    ' y3 - 6 equals month 6 of the previous calendar year in the same month-count
                    ' scale, so the test is whether xFUP falls before that.
                    afterMaturity = (FUPmm < (y3 - 6))
                Else
                    ModeFollowsFUP = (FUPmm < (y3 - 6))

                End If
                If ModeFollowsFUP = False Then
                    If afterMaturity = False Then
                        ' The current bonus is accrued for the unpaid years only and is then added
                        ' to xSA, FAB and the saved vested bonus.
                        FindCurrentBonusRate(149, xPPT, xPPT)
                        CurrentBonus = xSA * BonuscurrentRate * PPTdiff / 1000
                        FindFAB(xSA, xPPT)
                        DeathPayFAB = xSA * FABrate / 1000
                        DeathpayClaim = xSA + DeathPayFAB + VBsavedForMaturity + CurrentBonus
                    End If
                End If

            End If

        End If

        ' These overrides run in order, so a completed premium term finally zeroes everything that
        ' an earlier branch set.
        If ModeFollowsFUP = True Then
            DeathpayClaim = 0
            NotPaidUpToDate = True
        End If
        If afterMaturity = True Then
            DeathpayClaim = DeathClaim
            NotPaidUpToDate = True
        End If
        If PPTcompleted = True Then
            DeathClaim = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            NotPaidUpToDate = True
        End If
        ' When the paid months are misaligned and no flag is set, MV is left holding its value
        ' from before the call.
        If NotPaidUpToDate Or NotPaidUpToDatemm = False Then
            MV = DeathpayClaim
        End If

    End Sub

    Public Shared Sub docalculations151(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim ModeFollowsFUP As Boolean = False
        Dim FUPmm As Integer
        Dim PPTcompleted As Boolean = False
        Dim NotPaidUpToDate As Boolean = False
        Dim DeathClaim As Double = 0
        Dim PPTnYrs As Integer = 0
        Dim y3, situationDateMonths As Integer

        Dim DeathpayClaim As Double
        Dim DeathPayFAB As Double


        Dim investGA As Boolean
        investGA = (Val(Mid(xDOC, 4, 2)) >= 4)
        If investGA = True Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        investGA = Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33")
        If investGA = True Then
            VestedBonus = 0
            DeathClaim = 0
            SV = 0
            LV = 0
            MV = 0
            Exit Sub
        End If


        ' Plan 151 has no bonus table, so the saved bonus starts at zero and is only filled once
        ' three or more years are paid.
        VBsavedForMaturity = 0
        Dim NoCycles As Integer = 0
        FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

        If xMode = "Y" Then
            NoCycles = 12
        ElseIf xMode = "H" Then
            NoCycles = 6
        ElseIf xMode = "Q" Then
            NoCycles = 3
        ElseIf xMode = "M" Then
            NoCycles = 1
        End If

        ModeFollowsFUP = ((FUPmm - DOCmm) Mod NoCycles <> 0)

        If ModeFollowsFUP = False Then
            If FUPmm - DOCmm >= 36 Then

                Dim NoAnniversaries As Integer
                ' Integer division, so 47 months count as 3 anniversaries.
                NoAnniversaries = (FUPmm - DOCmm) \ 12

                DeathClaim = CInt((FUPmm - DOCmm) / NoCycles * xSA / (xPPT * 12 / NoCycles))
                ' The flat bonus is 70 per 1000 of xSA per anniversary, e.g. xSA 100000 over 4
                ' years gives 28000.
                VestedBonus = (xSA * 70 * NoAnniversaries) / 1000
                VBsavedForMaturity = VestedBonus
                DeathClaim = DeathClaim + VestedBonus


                situationDateMonths = 0
                situationDateMonths = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12 ' gets the situation date in months
                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12 ' gets the Date of commencement 
                DURATIONmm = situationDateMonths - DOCmm ' gets the durations in months from the date of commencement
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                    DURATIONmm = DURATIONmm - 1
                End If
                DurationInMonths = DURATIONmm Mod 12  ' gets the durations in months
                DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12 'gets the durations in years without months ....
                If DurationInMonths > 3 And DurationInMonths < 9 Then   ' no monthly durations so if the months are between 3 and 9 durationyears is added by 0.5 so .5 or 1.0 makes the year count as a duration
                    DurationInYrs = DurationInYrs + 0.5
                ElseIf DurationInMonths > 8 Then
                    DurationInYrs = DurationInYrs + 1
                End If

                PPTcompleted = CBool(DurationInYrs >= xPPT)

                If PPTcompleted = False Then
                    If DurationInYrs >= 3 Then
                        FindSVrate(xPPT, DurationInYrs)
                        SV = DeathClaim * SVrate / 100
                        LV = SV * 0.9
                        LV = LV - (LV Mod 250)
                    Else
                        DeathClaim = 0
                        VestedBonus = 0
                        SV = 0
                        LV = 0
                    End If
                End If
            Else
                DeathClaim = 0
                VestedBonus = 0
                SV = 0
                LV = 0
            End If


            If PPTcompleted = False Then
                ' These two steps together give whole years paid, e.g. 50 months becomes 48 and
                ' then 4.
                PPTnYrs = FUPmm - DOCmm - (FUPmm - DOCmm) Mod 12

                PPTnYrs = (PPTnYrs - (PPTnYrs Mod 12)) / 12

                ' y3 holds the number of premium years remaining, and it scales the flat bonus
                ' below.
                y3 = xPPT - PPTnYrs
                DeathpayClaim = 0

                ' Fewer than three years paid gives no death-pay claim, so MV ends at 0 for
                ' aligned, short-duration policies.
                If PPTnYrs >= 3 Then
                    BonuscurrentRate = 70

                    DeathpayClaim = xSA * BonuscurrentRate * y3 / 1000
                    FindFAB(xSA, xPPT)
                    DeathPayFAB = xSA * FABrate / 1000

                    DeathPayFAB = 0
                    DeathpayClaim = xSA + DeathPayFAB + VBsavedForMaturity + DeathpayClaim
                Else
                    DeathpayClaim = 0
                End If


            End If

        End If

        If PPTcompleted = True Then
            DeathClaim = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            NotPaidUpToDate = True
        End If
        ' Unlike 149, only a completed term or aligned payments update MV; otherwise it keeps its
        ' earlier value.
        If NotPaidUpToDate Or ModeFollowsFUP = False Then
            MV = DeathpayClaim
        End If

    End Sub

End Class
