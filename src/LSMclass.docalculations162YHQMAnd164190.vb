' Computes bonus, surrender, loan and maturity figures for two plan groups and writes them to
' shared class fields (VestedBonus, SV, LV, MV, AorJ and others) instead of returning them, so
' callers read those fields after each call. Both methods set AorJ from the commencement month and
' zero everything unless the status code is one of six listed values. Commencement and today dates
' are read with the month at position 4 and the year at 7, while FUP holds the month at position 1
' and the year at 4. The first method also relies on FindSVrate and FindFAB filling SVrate and
' FABrate.
Option Explicit On
Partial Public Class LSMclass

    Public Shared Sub docalculations162YHQM(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim DBFlag As Boolean
        Dim c As Double
        Dim A01 As Double = 0
        Dim datecnt1, datecnt2, yy, mm As Integer
        DBFlag = False
        c = 0
        Dim TYYYYmm As Integer
        Dim FDYYYYmm As Integer

        ' A commencement month of 4 or later gives "A", earlier months give "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' Any status outside these six zeroes the outputs and returns before any date is parsed.
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0
            c = 0
            SV = 0
            LV = 0
            MV = 0
            Exit Sub
        End If

        If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)
        datecnt1 = CInt(Mid(xFUP, 1, 2))
        yy = CInt(Mid(xFUP, 4, 4))
        TYYYYmm = yy * 12 + datecnt1

        mm = CInt(Mid(xDOC, 4, 2))
        yy = CInt(Mid(xDOC, 7, 4))
        FDYYYYmm = yy * 12 + mm

        ' Months are converted to whole completed years, e.g. DOC month 4/2010 is 24124, FUP
        ' 03/2016 is 24195, so 71 months gives 5 years.
        datecnt2 = TYYYYmm - FDYYYYmm
        datecnt2 = datecnt2 - (datecnt2 Mod 12)
        datecnt2 = datecnt2 / 12

        ' The first five years accrue 50 per thousand and later years 40, 44 or 48 by term, e.g.
        ' SA 100000, 7 years, term 20 gives 25000 + 8800 = 33800; other terms keep the prior
        ' VestedBonus.
        If datecnt2 < 6 Then
            VestedBonus = (xSA * 50 * datecnt2) / 1000
        Else
            If xPolTerm < 16 Then
                VestedBonus = (xSA * 50 * 5) / 1000 + (xSA * 40 * (datecnt2 - 5)) / 1000
            ElseIf xPolTerm = 20 Then
                VestedBonus = (xSA * 50 * 5) / 1000 + (xSA * 44 * (datecnt2 - 5)) / 1000
            ElseIf xPolTerm = 25 Then
                VestedBonus = (xSA * 50 * 5) / 1000 + (xSA * 48 * (datecnt2 - 5)) / 1000
            End If
        End If
        VBsavedForMaturity = VestedBonus

        Dim NoOfDue As Integer = 0
        FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
        If xMode = "Y" Then
            NoOfDue = 12
        ElseIf xMode = "H" Then
            NoOfDue = 6
        ElseIf xMode = "Q" Then
            NoOfDue = 3
        ElseIf xMode = "M" Then
            NoOfDue = 1
        End If

        ' Values are computed only when FUP lands on an instalment boundary and at least 36 months
        ' are paid.
        If (FUPmm - DOCmm) Mod NoOfDue = 0 Then
            If FUPmm - DOCmm >= 36 Then
                ' Paid-up value is instalments paid over total instalments times SA, e.g. monthly,
                ' 60 months paid, PPT 20 gives 60/240 of SA.
                c = CInt(((FUPmm - DOCmm) / NoOfDue) * xSA / ((xPPT * 12) / NoOfDue))

                'add vested bonus
                c = c + VestedBonus
                Dim tt As Integer = 0

                tt = Val(Mid(TodaySt, 4, 2)) + Val(Mid(TodaySt, 7, 4)) * 12

                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                DURATIONmm = tt - DOCmm
                ' If today's day precedes the commencement day, the current month is not yet
                ' complete.
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                    DURATIONmm = DURATIONmm - 1
                End If
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                ' Leftover months 4 to 8 add half a year, and 9 to 11 round up to a whole year.
                If (DurationInMonths > 3) And (DurationInMonths < 9) Then
                    DurationInYrs = DurationInYrs + 0.5
                ElseIf DurationInMonths > 8 Then
                    DurationInYrs = DurationInYrs + 1
                End If

                ' A duration at or past the term sends control to r22, which zeroes every output.
                If DurationInYrs >= xPolTerm Then DBFlag = True
                If Not DBFlag Then
                    If DurationInYrs >= 3 Then
                        FindSVrate((xPolTerm), DurationInYrs)
                        SV = (c * SVrate) / 100
                        LV = SV * 0.9
                        ' Loan value is 90 percent of SV, rounded down to a multiple of 250.
                        LV = LV - (LV Mod 250)
                    Else
                        c = 0
                        VestedBonus = 0
                        SV = 0
                        LV = 0
                    End If

                End If
            Else
                c = 0
                VestedBonus = 0
                SV = 0
                LV = 0
            End If

            If Not DBFlag Then
                'Maturity Value
                'calculation of remaining number of dues = FUPmm - DOCmm
                FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
                DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12
                FUPmm = FUPmm - DOCmm
                FUPmm = FUPmm - (FUPmm Mod 12)
                FUPmm = FUPmm / 12
                NoOfDue = xPolTerm - FUPmm
                Dim A02, A03, A04 As Double
                Dim NOofQtrsDue As Double
                A01 = 0
                ' Maturity adds SA, the final additional bonus from FABrate, five years at 50 per
                ' thousand and the remaining term years at the term's rate.
                If FUPmm >= 3 Then
                    A04 = ((50 * xSA * 5) / 1000)
                    NOofQtrsDue = 0
                    If xPolTerm < 16 Then
                        NOofQtrsDue = 40
                    ElseIf xPolTerm = 20 Then
                        NOofQtrsDue = 44
                    ElseIf xPolTerm = 25 Then
                        NOofQtrsDue = 48
                    End If
                    A02 = (((xPolTerm - 5) * NOofQtrsDue * xSA) / 1000)           ''10-4-08
                    FindFAB(xSA, xPolTerm)
                    A03 = (xSA * FABrate) / 1000
                    A01 = xSA + A03 + A04 + A02
                Else
                    A01 = 0
                End If
            End If

        End If
rr2:
        If DBFlag Then GoTo r22
        MV = A01
        Exit Sub

r22:
        DBFlag = False
        c = 0
        VestedBonus = 0
        SV = 0
        LV = 0
        MV = 0
        GoTo rr2
    End Sub

    ''' <summary>
    ''' Sets AorJ like the first method, but every path leaves VestedBonus, SV and LV at zero, and
    ''' MV is zero on both paths.
    ''' </summary>
    Public Shared Sub docalculations164190(ByVal StatusCode, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim SURRENDERVALUE As Double = 0
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        If Not (CStr(StatusCode) = "21" Or CStr(StatusCode) = "31" Or CStr(StatusCode) = "41" Or CStr(StatusCode) = "42" Or CStr(StatusCode) = "32" Or CStr(StatusCode) = "33") Then
            VestedBonus = 0
            SURRENDERVALUE = 0
            SV = 0
            LV = 0
            MV = 0
            Exit Sub
        End If

        VestedBonus = 0
        SURRENDERVALUE = 0
        SV = 0
        LV = 0
        Dim A01 As Double = 0
        MV = A01
        Exit Sub
    End Sub
End Class
