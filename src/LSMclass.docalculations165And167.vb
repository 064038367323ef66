' Computes policy values for two plans from the policy status, dates, term, sum assured and
' premium, and writes the results into values held outside the methods (LV, MV, SV, VestedBonus,
' DURATIONmm and others) rather than returning them. Both methods act only on status codes 21, 31,
' 32, 33, 41 and 42, and turn xDOC (read as DD/MM/YYYY) and xFUP (read as MM/YYYY) into absolute
' month counts whose difference is the elapsed premium period. docalculations165 combines the rate
' from getGMV165 with premiums grown at LA165, while docalculations167 derives a proportional
' value, bonus and lump sum from the sum assured. The helper calls getEntryAge, getGMV165,
' FindSVrate and FindFAB must run before EntryAge, gmv165, SVrate and FABrate are read, and
' TodaySt must already hold the current date.
Partial Public Class LSMclass


    Public Shared Sub docalculations165(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP, ByVal xmodalprm, ByVal xdob)
        Dim i As Integer
        Dim foundEoP As Boolean
        Dim CbAvailable As Boolean
        Dim remainder As Boolean
        Dim gmv165k As Double
        Dim fv165k As Double
        Dim CBsum As Double
        Dim yearlyPremium As Double
        CbAvailable = False
        foundEoP = False
        remainder = False
        gmv165k = 0

        ' Any other status skips the calculation; the final loop then sets MV to the zero gmv165k.
        If CStr(StatusCode) <> "21" And CStr(StatusCode) <> "31" And CStr(StatusCode) <> "41" And
           CStr(StatusCode) <> "42" And CStr(StatusCode) <> "32" And CStr(StatusCode) <> "33" Then
            VestedBonus = 0
            gmv165k = 0
            LV = 0
            MV = 0
        Else
            Dim PolYear As Integer
            Dim premiumMonths As Integer
            Dim fupMonths As Integer
            Dim xrate As Double

            PolYear = 0 : premiumMonths = 0

            ' Example: xFUP "03/2020" gives 3 + 2020*12 = 24243, and xDOC "15/06/2015" gives 6 +
            ' 2015*12 = 24186, so 57 months have elapsed.
            fupMonths = CInt(Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12)

            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            ' PolYear is months per instalment and premiumMonths is instalments per year; a mode
            ' outside Y, H, Q and M leaves PolYear at 0 for the Mod below.
            If xMode = "Y" Then
                PolYear = 12 : premiumMonths = 1
            ElseIf xMode = "H" Then
                PolYear = 6 : premiumMonths = 2
            ElseIf xMode = "Q" Then
                PolYear = 3 : premiumMonths = 4
            ElseIf xMode = "M" Then
                PolYear = 1 : premiumMonths = 12
            End If
            yearlyPremium = xmodalprm * premiumMonths
            xrate = yearlyPremium / 12
            ' True when the elapsed months stop partway through an instalment, e.g. 57 Mod 3 = 0
            ' for quarterly gives False.
            remainder = Not (((fupMonths - DOCmm) Mod PolYear) = 0)

            If remainder = False Then
                If fupMonths - DOCmm >= 36 Then
                    gmv165k = 0
                    DURATIONmm = fupMonths - DOCmm
                    ' One month is dropped when today's day of month is before the commencement
                    ' day.
                    If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm -= 1
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    CBsum = 0

                    ' Once the paid years reach xPPT, CbAvailable makes the final loop zero every
                    ' value.
                    If DurationInYrs >= xPPT Then
                        CbAvailable = True

                    Else
                        If DurationInYrs >= 3 Then
                            getEntryAge(xdob, xDOC)
                            getGMV165(EntryAge, DurationInYrs)
                            ' gmv165 holds a rate from getGMV165 and is scaled here by the monthly
                            ' premium divided by 100.
                            gmv165 = gmv165 * xrate / 100

                            fv165k = 0
                            i = CInt(DurationInYrs)
                            Do
                                ' Sums yearlyPremium*((1+LA165/100)^i - 1) for i from the year
                                ' count down to 1; with 1000 and LA165 = 10 over 3 years that is
                                ' 331 + 210 + 100 = 641.
                                fv165k = fv165k + yearlyPremium * (1 + LA165 / 100) ^ i - yearlyPremium
                                i -= 1
                            Loop While i > 0
                            ' Up to 9 years only the gmv165 part counts; beyond that the
                            ' accumulated growth is added.
                            If DurationInYrs <= 9 Then
                                gmv165k = gmv165
                            Else
                                gmv165k = gmv165 + fv165k
                            End If
                            CBsum = gmv165k
                            ' LV is 90% floored to a multiple of 250, e.g. 10300 gives 9270, less
                            ' 20, so 9250.
                            LV = (gmv165k * 0.9) : LV = LV - (LV Mod 250)
                        Else
                            gmv165k = 0
                            VestedBonus = 0
                            CBsum = gmv165k
                            LV = 0
                        End If

                    End If

                Else
                    gmv165k = 0
                    VestedBonus = 0
                    LV = 0
                End If

                ' Recomputed over the full xPolTerm; this overwrites the duration-based gmv165k
                ' above, and its rounded result becomes MV.
                If CbAvailable = False Then
                    getEntryAge(xdob, xDOC)
                    getGMV165(EntryAge, xPolTerm)
                    gmv165 = gmv165 * xrate / 100
                    fv165k = 0
                    i = CInt(xPolTerm)
                    Do
                        fv165k = fv165k + yearlyPremium * (1 + LA165 / 100) ^ i - yearlyPremium
                        i -= 1
                    Loop While i > 0

                    gmv165k = gmv165 + fv165k

                    gmv165k = Math.Round(gmv165k)

                End If
            End If
        End If

        ' Runs at most twice: the second pass happens only after CbAvailable has been cleared.
        Do
            If CbAvailable = False Then
                ' When remainder is True, MV is left unchanged on the first pass.
                If foundEoP = True Or remainder = False Then
                    foundEoP = False
                    VestedBonus = 0
                    MV = gmv165k

                End If

                If remainder = True Then
                    remainder = False
                End If
                Exit Do
            End If
            ' Reached only when CbAvailable is True; everything is zeroed and the next pass sets
            ' MV to 0.
            CbAvailable = False
            gmv165k = 0
            VestedBonus = 0
            CBsum = gmv165k
            LV = 0
            MV = 0
            foundEoP = True
        Loop While foundEoP = True
    End Sub
    Public Shared Sub docalculations167(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim CbAvailable As Boolean
        Dim CBsum As Double
        Dim ndoc, num, yr, y, MonthsInTerm, PTm, MytProm, yrs As Integer
        Dim xGMV As Double
        CbAvailable = False
        xGMV = 0
        CBsum = 0

        Dim xCBrate As Double
        Dim xFAB As Double

        ' AorJ is "A" for commencement months 4 to 12 and "J" for 1 to 3.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then AorJ = "A" Else AorJ = "J"
        If CStr(StatusCode) <> "21" And CStr(StatusCode) <> "31" And CStr(StatusCode) <> "41" And
           CStr(StatusCode) <> "42" And CStr(StatusCode) <> "32" And CStr(StatusCode) <> "33" Then
            VestedBonus = 0
            xGMV = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            Dim PTp As Integer
            Dim CB_Tp, Dbr As Double

            ' CInt is used here, unlike Val elsewhere, so these characters must be numeric.
            y = CInt(Mid(xFUP, 1, 2))
            yr = CInt(Mid(xFUP, 4, 4))

            MonthsInTerm = (yr * 12) + y
            ndoc = CInt(Mid(xDOC, 4, 2))
            num = CInt(Mid(xDOC, 7, 4))
            ' PTm becomes whole years between commencement and xFUP, e.g. 57 months gives 48 and
            ' then 4.
            PTm = MonthsInTerm - (ndoc + num * 12)
            PTm -= (PTm Mod 12)
            PTm = PTm / 12
            ' Example: SA 100000, PTm 8, term 20 gives 25000 + 13200 = 38200; for a term none of
            ' the branches matches, VestedBonus keeps its earlier value.
            If PTm < 6 Then
                VestedBonus = ((xSA * 50 * PTm) / 1000)
            Else
                If xPolTerm < 16 Then
                    VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 40 * (PTm - 5) / 1000)
                ElseIf xPolTerm = 20 Then
                    VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 44 * (PTm - 5) / 1000)
                ElseIf xPolTerm = 25 Then
                    VestedBonus = (xSA * 50 * 5 / 1000) + (xSA * 48 * (PTm - 5) / 1000)
                End If
            End If
            VBsavedForMaturity = VestedBonus
            MytProm = 0
            FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
            DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

            If xMode = "Y" Then
                MytProm = 12
            ElseIf xMode = "H" Then
                MytProm = 6
            ElseIf xMode = "Q" Then
                MytProm = 3
            ElseIf xMode = "M" Then
                MytProm = 1
            End If


            ' For elapsed months that are not a whole number of instalments, CBsum stays 0 and MV
            ' ends 0.
            If ((FUPmm - DOCmm) Mod MytProm) = 0 Then
                If FUPmm - DOCmm >= 36 Then
                    ' Instalments paid over instalments due in xPPT, times xSA, e.g. 60 months
                    ' yearly with xPPT 20 gives 5/20 of 100000 = 25000.
                    xGMV = CInt((((FUPmm - DOCmm) / MytProm) * xSA) / (((xPPT) * 12) / MytProm))
                    xGMV = xGMV + VestedBonus
                    yrs = (Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12)
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    DURATIONmm = yrs - DOCmm
                    If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then DURATIONmm -= 1
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12

                    ' Leftover months 4 to 8 add half a year, and 9 to 11 add a full year.
                    If DurationInMonths > 3 And DurationInMonths < 9 Then DurationInYrs += 0.5 Else If DurationInMonths > 8 Then DurationInYrs += 1

                    If (DurationInYrs) >= xPolTerm Then
                        CbAvailable = True
                    Else
                        If DurationInYrs >= 3 Then

                            FindSVrate(xPolTerm, DurationInYrs)
                            SV = xGMV * SVrate / 100
                            LV = (SV * 0.9) : LV = LV - (LV Mod 250)
                        Else
                            xGMV = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    xGMV = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If CbAvailable = False Then

                    FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
                    DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                    FUPmm = FUPmm - DOCmm
                    FUPmm -= (FUPmm Mod 12)
                    FUPmm = FUPmm / 12

                    PTp = xPolTerm - FUPmm

                    CBsum = 0
                    ' CBsum adds xSA, the FindFAB amount, five years at 50 per thousand and the
                    ' remaining term at Dbr per thousand, e.g. SA 100000, term 20 gives 25000 +
                    ' 66000 plus the other two.
                    If FUPmm >= 3 Then
                        xFAB = (((50 * xSA) * 5) / 1000)
                        Dbr = 0

                        If xPolTerm < 16 Then
                            Dbr = 40
                        ElseIf xPolTerm = 20 Then
                            Dbr = 44
                        ElseIf xPolTerm = 25 Then
                            Dbr = 48
                        End If
                        CB_Tp = ((xPolTerm - 5) * Dbr * xSA) / 1000

                        FindFAB(xSA, xPolTerm)
                        xCBrate = (xSA * FABrate) / 1000

                        CBsum = xSA + xCBrate + xFAB + CB_Tp
                    Else
                        CBsum = 0
                    End If
                End If
            End If
        End If

        ' CbAvailable True zeroes the values once and then exits; CBsum was not set on that path,
        ' so MV becomes 0.
        Do
            If CbAvailable = False Then

                Exit Do

            Else
                CbAvailable = False
                xGMV = 0
                VestedBonus = 0
                SV = 0
                LV = 0
                MV = 0
            End If
        Loop
        ' MV is always CBsum here, replacing any MV set earlier in this method.
        MV = CBsum
    End Sub

End Class
