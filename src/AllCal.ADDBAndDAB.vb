' Computes two sets of rider benefit amounts from a plan number PN, age A, term T, a second plan
' parameter P and a sum S. It also provides a helper that puts commas into a digit string. calADDB
' gets a per-thousand rate from ADDB_Rate, which uses its own tables, ADDB853 or
' perfectDBnew.PlanDB depending on PN. It caps S and derives five amounts as fixed fractions of
' sum times rate, plus a lump amount. calDAB has the same shape but keeps its rates inline as
' plain fractions. Both return a seven-element Double array with the same slot order, and calADDB
' also stores its rate and capped sum on X for the plan groups it prices.
Imports System.Environment
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Mail
Partial Public Class AllCal

    ''' <summary>
    ''' Groups a digit string in the 3-then-2 style: the last three characters form one group and
    ''' each earlier pair forms another. For example "1234567" (length 7) becomes "12,34,567".
    ''' Strings of up to three characters come back unchanged, and anything longer than twelve
    ''' characters returns an empty string. A Nothing argument throws on a.Length.
    ''' </summary>
    Public Shared Function IC(ByVal a As String)

        Dim b As String = ""
        If a.Length = 0 Then
            b = a
        End If

        If a.Length = 1 Then
            b = a
        End If

        If a.Length = 2 Then
            b = a
        End If

        If a.Length = 3 Then
            b = a
        End If

        If a.Length = 4 Then
            ' For even lengths the leading group has one character, and for odd lengths above
            ' three it has two; "1234" becomes "1,234" and "12345" becomes "12,345".
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 3)
        End If
        If a.Length = 5 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 3)
        End If
        If a.Length = 6 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 3)
        End If
        If a.Length = 7 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 3)
        End If
        If a.Length = 8 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 3)
        End If
        If a.Length = 9 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 3)
        End If
        If a.Length = 10 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 3)
        End If
        If a.Length = 11 Then
            b = Mid(a, 1, 2) & "," & Mid(a, 3, 2) & "," & Mid(a, 5, 2) & "," & Mid(a, 7, 2) & "," & Mid(a, 9, 3)
        End If
        If a.Length = 12 Then
            b = Mid(a, 1, 1) & "," & Mid(a, 2, 2) & "," & Mid(a, 4, 2) & "," & Mid(a, 6, 2) & "," & Mid(a, 8, 2) & "," & Mid(a, 10, 3)
        End If

        Return b
    End Function
    ''' <summary>
    ''' Returns the benefit array for the ADDB rider in this order: ED, NA_ED, OPD, OPI, HBP, capped
    ''' sum, UMB. Every slot is 0 when the case is excluded or the PN has no branch below.
    ''' </summary>
    Public Shared Function calADDB(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal S As Integer) As Double()
        Dim ADDB_3_Rate As Double
        ' ADDB_Rate returns a per-thousand figure, so dividing by 1000 gives a fraction of the
        ' sum. For example, a rate of 1.65 becomes 0.00165. An unmatched PN/T/P gives 0, which
        ' makes every amount 0 even though AD_SA still holds the capped sum.
        ADDB_3_Rate = ADDB_Rate(PN, A, T, P) / 1000
        Dim R() As Double
        Dim AD_ED As Double = 0, AD_NA_ED As Double = 0, AD_OPD As Double = 0, AD_OPI As Double = 0, AD_HBP As Double = 0, AD_PT As Double = 0, AD_SA As Double = 0, AD_UMB As Double = 0
        Dim d1 As Double = 0, d2 As Double = 0, d3 As Double = 0, d4 As Double = 0, d5 As Double = 0, d6 As Double = 0, d7 As Double = 0

        ' This exclusion is tested first, so age 17 or under zeroes the result even for plans
        ' priced below. PN 918 is excluded only when P is 1.
        If A <= 17 OrElse PN = 916 OrElse PN = 917 OrElse PN = 932 OrElse PN = 922 OrElse PN = 923 OrElse (PN = 918 AndAlso P = 1) OrElse PN = 934 OrElse PN = 937 OrElse PN = 905 Then
            AD_ED = 0 : AD_NA_ED = 0 : AD_OPD = 0 : AD_OPI = 0 : AD_HBP = 0 : AD_SA = 0
        ElseIf PN = 945 Or PN = 861 Or PN = 860 Then
            ' Plans 945, 861 and 860 cap the sum at 10,000,000. A larger S is priced as if it were
            ' exactly that amount.
            If S >= 10000000 Then
                AD_SA = 10000000
            Else
                AD_SA = S
            End If
            ' The rate and the capped sum are written to X only in these three priced branches.
            ' Excluded or unlisted PNs leave the X values from any earlier call untouched.
            X.AD_DB_845 = ADDB_3_Rate
            X.AD_DB_SA_845 = AD_SA
            ' The derived amounts are ED at the full rate, NA_ED at half, OPD at a quarter, and
            ' OPI and HBP at a twelfth. UMB is at the full rate. Math.Round rounds halves to even.
            ' Example: S = 5,000,000 with rate 0.00165 gives ED 8250, NA_ED 4125, OPD 2062 (from
            ' 2062.5) and OPI 688 (from 687.5).
            AD_ED = Math.Round(AD_SA * ADDB_3_Rate)
            AD_NA_ED = Math.Round(AD_SA * ADDB_3_Rate / 2)
            AD_OPD = Math.Round(AD_SA * ADDB_3_Rate / 4)
            AD_OPI = Math.Round(AD_SA * ADDB_3_Rate / 12)
            AD_HBP = Math.Round(AD_SA * ADDB_3_Rate / 12)
            AD_UMB = Math.Round(AD_SA * ADDB_3_Rate)
        ElseIf PN = 947 Or PN = 853 Then
            ' Plans 947 and 853 allow a higher cap of 20,000,000. The fractions are the same as in
            ' the other branches.
            If S >= 20000000 Then
                AD_SA = 20000000
            Else
                AD_SA = S
            End If
            X.AD_DB_845 = ADDB_3_Rate
            X.AD_DB_SA_845 = AD_SA
            AD_ED = Math.Round(AD_SA * ADDB_3_Rate)
            AD_NA_ED = Math.Round(AD_SA * ADDB_3_Rate / 2)
            AD_OPD = Math.Round(AD_SA * ADDB_3_Rate / 4)
            AD_OPI = Math.Round(AD_SA * ADDB_3_Rate / 12)
            AD_HBP = Math.Round(AD_SA * ADDB_3_Rate / 12)
            AD_UMB = Math.Round(AD_SA * ADDB_3_Rate)
        ElseIf PN = 948 Then
            ' Plan 948 uses the 10,000,000 cap and the same fractions as 945/861/860.
            If S >= 10000000 Then
                AD_SA = 10000000
            Else
                AD_SA = S
            End If
            X.AD_DB_845 = ADDB_3_Rate
            X.AD_DB_SA_845 = AD_SA
            AD_ED = Math.Round(AD_SA * ADDB_3_Rate)
            AD_NA_ED = Math.Round(AD_SA * ADDB_3_Rate / 2)
            AD_OPD = Math.Round(AD_SA * ADDB_3_Rate / 4)
            AD_OPI = Math.Round(AD_SA * ADDB_3_Rate / 12)
            AD_HBP = Math.Round(AD_SA * ADDB_3_Rate / 12)
            AD_UMB = Math.Round(AD_SA * ADDB_3_Rate)
        End If

        '71.2	ADDB	ความคุ้มครอง ADDB สำหรับประกันอุบัติเหตุ
        If P = 1 Then
            '71.2.1 เงื่อนไขการชดเชย AD_ED AD_NA_ED AD_OPD AD_OPI AD_HBP
            AD_ED = 0
            AD_NA_ED = 0
            AD_OPD = 0
            AD_OPI = 0
            AD_HBP = 0
        Else
            ' Only one family of amounts survives this step. When P is 1, the five ED..HBP amounts
            ' were cleared above and AD_UMB is kept. For any other P, AD_UMB is cleared here and
            ' the five amounts are kept.
            AD_UMB = 0
        End If

        'b40 อัตราพิเศษ
        If PN = 189 Or PN = 826 Or PN = 831 Then
            ' This override runs last, so it beats every earlier branch. AD_UMB is left as is, but
            ' no branch above sets it for these plan numbers, so their result is all zeros.
            AD_ED = 0 : AD_NA_ED = 0 : AD_OPD = 0 : AD_OPI = 0 : AD_HBP = 0 : AD_SA = 0
        End If

        ' ReDim R(6) makes seven slots, 0 to 6. Callers read the amounts by position, so the slot
        ' order here must match calDAB.
        ReDim R(6)
        R(0) = AD_ED
        R(1) = AD_NA_ED
        R(2) = AD_OPD
        R(3) = AD_OPI
        R(4) = AD_HBP
        R(5) = AD_SA
        R(6) = AD_UMB 'add AD_UMB
        calADDB = R
    End Function
    ''' <summary>
    ''' Returns the per-thousand ADDB rate for a plan, or 0 when no rule matches. The first matching
    ''' block sets the result, because each PN is tested by exactly one block.
    ''' </summary>
    Public Shared Function ADDB_Rate(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer) As Double
        Dim R As Double = 0
        '3.1.1	AD_UMB
        If PN = 947 Then
            ' For plan 947 the rate applies only when T and P come as matched pairs with P equal
            ' to T minus 4. For example, T = 12 with P = 8 gives 1.4, while T = 12 with any other
            ' P gives 0.
            If T = 9 And P = 5 Then
                R = 1.65
            End If
            If T = 10 And P = 6 Then
                R = 1.55
            End If
            If T = 11 And P = 7 Then
                R = 1.45
            End If
            If T = 12 And P = 8 Then
                R = 1.4
            End If
            If T = 13 And P = 9 Then
                R = 1.35
            End If
            If T = 14 And P = 10 Then
                R = 1.3
            End If
            If T = 15 And P = 11 Then
                R = 1.25
            End If
            If T = 16 And P = 12 Then
                R = 1.25
            End If
            If T = 17 And P = 13 Then
                R = 1.2
            End If
            If T = 18 And P = 14 Then
                R = 1.2
            End If
            If T = 19 And P = 15 Then
                R = 1.2
            End If
            If T = 20 And P = 16 Then
                R = 1.15
            End If

        End If

        If PN = 948 Then
            ' Plan 948 is keyed on T alone, and only for the even terms 14 to 20. P is ignored.
            If T = 14 Then
                R = 1.3
            End If
            If T = 16 Then
                R = 1.25
            End If
            If T = 18 Then
                R = 1.2
            End If
            If T = 20 Then
                R = 1.15
            End If
        End If
        If PN = 860 Then
            ' The 860 and 861 lookups come from perfectDBnew.PlanDB. Note the argument order: 860
            ' passes (T, P) and 861 passes (P, T).
            R = perfectDBnew.PlanDB.fnDAB860(T, P)
        End If
        If PN = 861 Then
            R = perfectDBnew.PlanDB.fnDAB861(P, T)

        End If
        If PN = 945 Then
            ' Plan 945 is keyed on age A and P rather than on term.
            R = perfectDBnew.PlanDB.AD_DB845(A, P)

        End If
        If PN = 853 Then
            ' The nullable result of ADDB853 is stored into the Double R. ADDB853 always returns a
            ' number, so this never sees Nothing.
            R = ADDB853(T, P)

        End If

        Return R
    End Function

    ''' <summary>
    ''' Per-thousand rate table for plan 853, keyed on term T and P. It covers P = 1 for terms 10 to
    ''' 18 and P = 5 for terms 5 to 18. Any other pair returns 0, not Nothing.
    ''' </summary>
    Public Shared Function ADDB853(ByVal T As Integer, ByVal P As Integer) As Double?
        Dim R As Double = 0
        If T = 10 And P = 1 Then
            R = 7.95
        End If
        If T = 11 And P = 1 Then
            R = 8.55
        End If
        If T = 12 And P = 1 Then
            R = 9.1
        End If
        If T = 13 And P = 1 Then
            R = 9.65
        End If
        If T = 14 And P = 1 Then
            R = 10.15
        End If
        If T = 15 And P = 1 Then
            R = 10.6
        End If
        If T = 16 And P = 1 Then
            R = 11.05
        End If
        If T = 17 And P = 1 Then
            R = 11.5
        End If
        If T = 18 And P = 1 Then
            R = 11.9
        End If

        ' The P = 5 rates are far lower than the P = 1 rates for the same term. At T = 10, for
        ' example, they are 1.8 against 7.95.
        If T = 5 And P = 5 Then
            R = 1
        End If
        If T = 6 And P = 5 Then
            R = 1.2
        End If
        If T = 7 And P = 5 Then
            R = 1.35
        End If
        If T = 8 And P = 5 Then
            R = 1.5
        End If
        If T = 9 And P = 5 Then
            R = 1.65
        End If
        If T = 10 And P = 5 Then
            R = 1.8
        End If
        If T = 11 And P = 5 Then
            R = 1.9
        End If
        If T = 12 And P = 5 Then
            R = 2.05
        End If
        If T = 13 And P = 5 Then
            R = 2.15
        End If
        If T = 14 And P = 5 Then
            R = 2.25
        End If
        If T = 15 And P = 5 Then
            R = 2.35
        End If
        If T = 16 And P = 5 Then
            R = 2.45
        End If
        If T = 17 And P = 5 Then
            R = 2.55
        End If
        If T = 18 And P = 5 Then
            R = 2.65
        End If

        Return R

    End Function
    ''' <summary>
    ''' Returns the DAB benefit array in the same seven-slot order as calADDB. Here the rate is a
    ''' fraction written inline in each branch, with no per-thousand lookup.
    ''' </summary>
    Public Shared Function calDAB(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal S As Integer) As Double()
        Dim R() As Double

        Dim DAB_ED As Double = 0, DAB_NA_ED As Double = 0, DAB_OPD As Double = 0, DAB_OPI As Double = 0, DAB_HBP As Double = 0, DAB_PT As Double = 0, DAB_SA As Double = 0, DAB_UMB As Double = 0

        Dim d1 As Double = 0, d2 As Double = 0, d3 As Double = 0, d4 As Double = 0, d5 As Double = 0, d6 As Double = 0, d7 As Double = 0
        '15.1	DAB	ความคุ้มครองค่าชดเชยรายวันจากการบาดเจ็บ
        If A <= 17 OrElse PN = 916 OrElse PN = 917 OrElse PN = 932 OrElse PN = 922 OrElse PN = 923 OrElse (PN = 918 AndAlso P = 1) OrElse PN = 934 OrElse PN = 937 OrElse PN = 905 Then
            ' This is the same exclusion list as calADDB, and it is tested before any plan branch.
            DAB_ED = 0 : DAB_NA_ED = 0 : DAB_OPD = 0 : DAB_OPI = 0 : DAB_HBP = 0 : DAB_SA = 0
        Else
            ' Every non-excluded case caps the sum at 10,000,000, including plans that have no
            ' rate branch below. Those plans return a capped DAB_SA with all amounts 0.
            If S >= 10000000 Then
                DAB_SA = 10000000
            Else
                DAB_SA = S
            End If

            If PN = 914 OrElse PN = 915 OrElse PN = 818 OrElse PN = 938 Then
                ' The first matching ElseIf wins. The amounts follow the same full, half, quarter
                ' and twelfth split as ADDB. Example for a rate of 0.001 with S = 3,000,000: ED
                ' 3000, NA_ED 1500, OPD 750, OPI 250, HBP 250.
                DAB_ED = Math.Round(DAB_SA * 0.001)
                DAB_NA_ED = Math.Round(DAB_SA * 0.001 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.001 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.001 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.001 / 12)
            ElseIf PN = 920 Then
                DAB_ED = Math.Round(DAB_SA * 0.0012)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0012 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0012 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0012 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0012 / 12)

            ElseIf PN = 947 Then
                DAB_ED = Math.Round(DAB_SA * 0.0005)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0005 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0005 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0005 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0005 / 12)

            ElseIf PN = 948 Then
                DAB_ED = Math.Round(DAB_SA * 0.0005)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0005 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0005 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0005 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0005 / 12)
            ElseIf PN = 921 Then
                DAB_ED = Math.Round(DAB_SA * 0.00115)
                DAB_NA_ED = Math.Round(DAB_SA * 0.00115 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.00115 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.00115 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.00115 / 12)
            ElseIf PN = 827 OrElse PN = 943 OrElse PN = 944 OrElse PN = 945 Then
                DAB_ED = Math.Round(DAB_SA * 0.0005)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0005 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0005 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0005 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0005 / 12)

            ElseIf PN = 830 And T = 12 And P = 9 Then
                ' Plan 830 is priced only for T of 12, 16 or 21 combined with P of 8 or 9. Other
                ' combinations fall through and return zero amounts. At each listed term, P = 8
                ' carries a higher rate than P = 9.
                DAB_ED = Math.Round(DAB_SA * 0.00125)
                DAB_NA_ED = Math.Round(DAB_SA * 0.00125 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.00125 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.00125 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.00125 / 12)
            ElseIf PN = 830 And T = 16 And P = 9 Then
                DAB_ED = Math.Round(DAB_SA * 0.0015)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0015 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0015 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0015 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0015 / 12)

            ElseIf PN = 830 And T = 21 And P = 9 Then
                DAB_ED = Math.Round(DAB_SA * 0.0018)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0018 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0018 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0018 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0018 / 12)

            ElseIf PN = 830 And T = 12 And P = 8 Then
                DAB_ED = Math.Round(DAB_SA * 0.0014)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0014 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0014 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0014 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0014 / 12)
            ElseIf PN = 830 And T = 16 And P = 8 Then
                DAB_ED = Math.Round(DAB_SA * 0.00165)
                DAB_NA_ED = Math.Round(DAB_SA * 0.00165 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.00165 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.00165 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.00165 / 12)
            ElseIf PN = 830 And T = 21 And P = 8 Then
                DAB_ED = Math.Round(DAB_SA * 0.00195)
                DAB_NA_ED = Math.Round(DAB_SA * 0.00195 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.00195 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.00195 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.00195 / 12)

            ElseIf PN = 833 And T = 13 Then
                DAB_ED = Math.Round(DAB_SA * 0.00125)
                DAB_NA_ED = Math.Round(DAB_SA * 0.00125 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.00125 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.00125 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.00125 / 12)

            ElseIf PN = 933 And T = 14 Or PN = 933 And T = 15 Then
                ' In VB, And binds tighter than Or, so this condition reads as (933 with T 14) or
                ' (933 with T 15). Plan 933 with T below 14 matches no branch and returns zero
                ' amounts.
                DAB_ED = Math.Round(DAB_SA * 0.0012)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0012 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0012 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0012 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0012 / 12)
            ElseIf PN = 933 And T = 16 Or PN = 933 And T = 17 Or PN = 933 And T = 18 Or PN = 933 And T = 19 Then
                DAB_ED = Math.Round(DAB_SA * 0.00115)
                DAB_NA_ED = Math.Round(DAB_SA * 0.00115 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.00115 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.00115 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.00115 / 12)
            ElseIf PN = 933 And T > 19 Then
                ' Any plan 933 term above 19 gets 0.0011, so the rate falls in steps as T rises:
                ' 0.0012, then 0.00115, then 0.0011.
                DAB_ED = Math.Round(DAB_SA * 0.0011)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0011 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0011 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0011 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0011 / 12)

            ElseIf PN = 936 And T = 16 Then
                DAB_ED = Math.Round(DAB_SA * 0.0014)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0014 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0014 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0014 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0014 / 12)
            ElseIf PN = 936 And T = 21 Then
                DAB_ED = Math.Round(DAB_SA * 0.00125)
                DAB_NA_ED = Math.Round(DAB_SA * 0.00125 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.00125 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.00125 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.00125 / 12)
            ElseIf PN = 936 And T = 25 Then
                DAB_ED = Math.Round(DAB_SA * 0.0013)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0013 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0013 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0013 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0013 / 12)
            ElseIf PN = 941 And T = 16 Then
                DAB_ED = Math.Round(DAB_SA * 0.0014)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0014 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0014 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0014 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0014 / 12)

            ElseIf PN = 941 And T = 20 Then
                DAB_ED = Math.Round(DAB_SA * 0.0014)
                DAB_NA_ED = Math.Round(DAB_SA * 0.0014 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.0014 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.0014 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.0014 / 12)
            ElseIf PN = 941 And T = 24 Then
                DAB_ED = Math.Round(DAB_SA * 0.00135)
                DAB_NA_ED = Math.Round(DAB_SA * 0.00135 / 2)
                DAB_OPD = Math.Round(DAB_SA * 0.00135 / 4)
                DAB_OPI = Math.Round(DAB_SA * 0.00135 / 12)
                DAB_HBP = Math.Round(DAB_SA * 0.00135 / 12)
            ElseIf PN = 946 Then
                ' Plan 946 is the only DAB case that fills the UMB slot. It sets UMB to the capped
                ' sum times 0.0091, and the five other amounts stay 0. No P = 1 split is applied
                ' here, unlike in calADDB.
                DAB_ED = 0
                DAB_NA_ED = 0
                DAB_OPD = 0
                DAB_OPI = 0
                DAB_HBP = 0
                DAB_UMB = Math.Round(DAB_SA * 0.0091)
            End If
        End If

        'b40 อัตราพิเศษ
        If PN = 189 Or PN = 826 Or PN = 831 Then
            ' As in calADDB, this override comes last. DAB_UMB is only set for plan 946, so these
            ' plan numbers return all zeros.
            DAB_ED = 0 : DAB_NA_ED = 0 : DAB_OPD = 0 : DAB_OPI = 0 : DAB_HBP = 0 : DAB_SA = 0
        End If

        ' The slot order must stay the same as calADDB's so that callers can read both arrays the
        ' same way.
        ReDim R(6)
        R(0) = DAB_ED
        R(1) = DAB_NA_ED
        R(2) = DAB_OPD
        R(3) = DAB_OPI
        R(4) = DAB_HBP
        R(5) = DAB_SA
        R(6) = DAB_UMB 'add DAB_UMB
        calDAB = R
    End Function

End Class
