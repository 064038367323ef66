' Values a policy as at the FUP month from its DOC, sum assured, term and premium mode, leaving
' the results in shared fields SV, LV and MV. Only listed status codes are valued. For these, a
' bonus is accrued from DOC to FUP and added to the sum assured. A duration measured to TodaySt,
' rounded to half years, then decides maturity and the SV and LV. GSV is built from FindFAB's
' rate, and a closing loop copies it to MV. TodaySt must be set before the call, and dates are
' read by fixed character positions.
Option Explicit On
Option Strict Off

Imports System.Data.SQLite
Imports System
Imports System.Math
Imports AcroPDFLib
Imports System.Management


Partial Public Class LSMclass


    Public Shared Sub docalculations162S(StatusCode, xPlanCode, xPolTerm, xPPT, xSA, xMode, xDOC, xFUP)
        Dim MAorDT As Date
        Dim FUPyrs, FUPmths As Integer
        Dim DOCyrs, DOCmths As Integer
        Dim FUPmmToMaturity As Integer
        Dim PA, DPa, TPa, GSV, DSV, DS As Double
        Dim SVFactor As Double
        Dim FABper1000 As Double
        Dim FABvalue As Double

        Dim LoopTerminated As Boolean
        Dim MVmaturity As Boolean
        Dim STARTDATEdate As Date
        Dim FUPvalue As Double

        Dim PremiumType As String = ""
        Dim PT As String
        Dim PPT As Integer
        Dim PremiumModeMM As Integer
        Dim ModulusFUPmmFromDocmm As Integer
        Dim CurrentYear As Integer
        Dim CurrentMonth As Integer
        Dim DurationInMonthsAndYears As Integer

        FUPvalue = 0
        MVmaturity = False
        PT = ""


        ' AorJ is set from the DOC month (characters 4-5 of dd/mm/yyyy): April or later gives "A",
        ' January to March gives "J".
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        ' Only status codes 21, 31, 32, 33, 41 and 42 are valued; any other code zeroes the
        ' outputs and jumps to the closing loop, where MV takes GSV, still 0.
        If Not (CStr(StatusCode) = "21" Or
                        CStr(StatusCode) = "31" Or
                        CStr(StatusCode) = "41" Or
                        CStr(StatusCode) = "42" Or
                        CStr(StatusCode) = "32" Or
                        CStr(StatusCode) = "33") Then
            FUPvalue = 0 'BACTIVE
            TPa = 0 'B1ACTIVE
            SV = 0 'B3ACTIVE
            LV = 0 'B4ACTIVE
            MV = 0
            GoTo StatusCode5OrHHHHH
        End If
        ' A leading zero is dropped and the next two characters kept, so "012" becomes "12".
        If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)

        'block is flow down
        PA = 0

        ' xFUP is read as mm/yyyy; Option Strict Off converts the substrings to Integer.
        FUPmths = Mid(xFUP, 1, 2) 'Valuation Date at which the MV is sought.
        FUPyrs = Mid(xFUP, 4, 4)

        FUPmmToMaturity = FUPyrs * 12 + FUPmths

        DOCmths = Mid(xDOC, 4, 2)
        DOCyrs = Mid(xDOC, 7, 4)
        ' Whole years from the DOC month to the FUP month: DOC 15/04/2010 and FUP 06/2018 give 98
        ' months, trimmed to 96, so 8 years.
        DurationInMonthsAndYears = FUPmmToMaturity - (DOCmths + DOCyrs * 12)
        DurationInMonthsAndYears = DurationInMonthsAndYears - DurationInMonthsAndYears Mod 12
        DurationInMonthsAndYears /= 12
        ' Bonus accrues at 50 per 1000 for five years, then 40, 44 or 48 per 1000 for terms under
        ' 16, 20 or 25; SA 100000, term 15, 8 years gives 25000 + 12000 = 37000, while other terms
        ' of 16 or more stay 0 from year six.
        If DurationInMonthsAndYears < 6 Then
            FUPvalue = xSA * 50 * DurationInMonthsAndYears / 1000 'BACTIVE
        Else
            If xPolTerm < 16 Then
                FUPvalue = (xSA * 50 * 5 / 1000) + (xSA * 40 * (DurationInMonthsAndYears - 5) / 1000)
            ElseIf xPolTerm = 20 Then
                FUPvalue = (xSA * 50 * 5 / 1000) + (xSA * 44 * (DurationInMonthsAndYears - 5) / 1000)
            ElseIf xPolTerm = 25 Then
                FUPvalue = (xSA * 50 * 5 / 1000) + (xSA * 48 * (DurationInMonthsAndYears - 5) / 1000)
            End If
        End If
        ' This keeps the accrued bonus before FUPvalue is reused as the sum assured plus that bonus.
        VBsavedForMaturity = FUPvalue

        PremiumModeMM = 0
        FUPmm = Val(Mid(xFUP, 1, 2)) + Val(Mid(xFUP, 4, 4)) * 12
        DOCmm = Val(Mid(xDOC, 4, 2)) + Val(Mid(xDOC, 7, 4)) * 12

        If xMode = "Y" Then
            PremiumModeMM = 12
        ElseIf xMode = "H" Then
            PremiumModeMM = 6
        ElseIf xMode = "Q" Then
            PremiumModeMM = 3
        ElseIf xMode = "M" Then
            PremiumModeMM = 1
        End If

        ' Work continues only when elapsed months are a whole number of premium periods; otherwise
        ' NoWork leaves MV at GSV, which is 0.
        ModulusFUPmmFromDocmm = (FUPmm - DOCmm) Mod PremiumModeMM
        If ModulusFUPmmFromDocmm = 0 Then
            ' Under 12 elapsed months zeroes the outputs but leaves MVmaturity False, so the GSV
            ' step still runs and gives 0 for under three years.
            If (FUPmm - DOCmm) >= 12 Then
                FUPvalue = xSA
                FUPvalue = FUPvalue + VBsavedForMaturity
                '-----------------------------
                '01 page 102 changes followed from page 99.
                CurrentYear = 0
                ' CurrentYear holds TodaySt (dd/mm/yyyy) as total months, not a year.
                CurrentYear = Val(Mid(TodaySt, 4, 2)) + (Val(Mid(TodaySt, 7, 4)) * 12)

                DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                DURATIONmm = CurrentYear - DOCmm
                ' A month counts only once today's day reaches the DOC day.
                If Val(Mid(TodaySt, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                    DURATIONmm = DURATIONmm - 1
                End If
                DurationInMonths = DURATIONmm Mod 12
                DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                ' Duration is rounded to half years: remainders of 4-8 months add 0.5 and 9-11 add
                ' 1, so 41 months gives 3.5 and 45 gives 4.
                If DurationInMonths > 3 And DurationInMonths < 9 Then
                    DurationInYrs += 0.5
                ElseIf DurationInMonths > 8 Then
                    DurationInYrs += 1
                End If

                MVmaturity = (DurationInYrs >= xPolTerm)
                '--04 matures case
                If Not MVmaturity Then
                    '--05 If Lum sum Not expired
                    If DurationInYrs >= 1.0 Then
                        ' SV is SVrate percent of sum assured plus bonus, taking SVrate as it
                        ' stands after FindSVrate is called with term and rounded duration.
                        Call FindSVrate(xPolTerm, DurationInYrs)
                        SV = (FUPvalue * SVrate / 100)
                        ' LV is 90% of SV trimmed down to a multiple of 250: SV 37000 gives 33300,
                        ' then 33250.
                        LV = SV * 0.9
                        LV = LV - LV Mod 250
                    Else
                        FUPvalue = 0 'BACTIVE
                        TPa = 0 'B1ACTIVE
                        SV = 0 'B3ACTIVE
                        LV = 0 'B4ACTIVE
                    End If
                    '--05
                End If
                '--04
            Else
                '03 maturity Done
                FUPvalue = 0 'BACTIVE
                TPa = 0 'B1ACTIVE
                SV = 0 'B3ACTIVE
                LV = 0 'B4ACTIVE
            End If
            If Not MVmaturity Then
                '---06 java code followed here on 102 changes
                FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
                DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                ' FUPmm is reused to hold whole elapsed years, worked out as in the bonus step.
                FUPmm -= DOCmm
                FUPmm -= (FUPmm Mod 12)
                FUPmm /= 12
                PPT = xPolTerm - FUPmm
                GSV = 0
                ' GSV needs at least three whole years and uses the full term's bonus, not the
                ' accrued one: SA 100000, term 20 gives 25000 plus 15×44×100 = 66000, plus sum
                ' assured and FAB.
                If FUPmm >= 3 Then
                    DSV = (50 * xSA * 5) / 1000
                    DPa = 0
                    If xPolTerm < 16 Then
                        DPa = 40
                    ElseIf xPolTerm = 20 Then
                        DPa = 44
                    ElseIf xPolTerm = 25 Then
                        DPa = 48
                    End If
                    DS = ((xPolTerm - 5) * DPa * xSA) / 1000
                    ' FABrate, read after FindFAB, is applied per 1000 of sum assured.
                    Call FindFAB(xSA, xPolTerm)
                    FABvalue = (xSA * FABrate) / 1000
                    GSV = xSA + FABvalue + DSV + DS
                Else
                    GSV = 0
                End If
                '---06
            End If
        Else
            GoTo NoWork
        End If
        '--02

NoWork:
        'Thus, Actuarial reserve is the amount that, when invested at interest, will be just enough to make up the difference between the future premiums 
        'and future benefits.
        '02 work done
StatusCode5OrHHHHH:
        '------cut out begin
        Do
            ' A matured policy first has its outputs zeroed and the flag cleared, so the second
            ' pass gives MV the GSV never computed for it, 0.
            If Not MVmaturity Then
                MV = GSV
                Exit Do
            Else
                MVmaturity = False
                FUPvalue = 0 'BACTIVE
                TPa = 0 'B1ACTIVE
                SV = 0 'B3ACTIVE
                LV = 0 'B4ACTIVE
                MV = 0
            End If
        Loop While True

EmptyOutputLabel:
    End Sub

End Class
