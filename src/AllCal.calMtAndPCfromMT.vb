' Computes a plan's maturity total in two directions: calMt works forward from a sum S, and
' PCfromMT works back from a target PMT by raising a trial sum until the rounded total reaches
' PMT. Both branch on the plan code PN and build the total from five parts: bonus over the term
' (DB), FAB per thousand (GB), loyalty per thousand (RTLB), a base amount (PFTB) and survival
' amounts (SB). Money-back plans then lose 60% of the sum, and plan 934 loses an age-banded share.
' A rate passed in replaces the table rate only when its flag is exactly "Yes". Both functions
' call Pre_Cal and return its first seven elements, then the total, then the bonus and FAB rates,
' in a different order for each function.
Partial Public Class AllCal
    ''' <summary>
    ''' Each part is set only by the plan blocks that PN matches, so a plan that matches none ends
    ''' with a total of 0. The blocks run in order and later ones overwrite PFTB, so their order
    ''' matters. The result holds Pre_Cal's elements 0 to 6, then the rounded total, then BB, then
    ''' FB.
    ''' </summary>
    Public Shared Function calMt(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal S As Integer, ByVal BRate As Double, ByVal Btype As String, ByVal FRate As Double, ByVal Ftype As String, ByVal LRate As Double, ByVal Ltype As String) As Double()
        Dim TB, FB, BB, LB, DB, SB, GB, NETB, RTLB, ACB, PFTB, TPRATEB, MPREMIUMB, PERB, PERCENTAGEB As Double
        Dim tempPERA As Double = 0.0
        Dim FABMONEYB As Double = 0.0
        Dim ACSB As Double = 0.0

        TB = 0.0 : BB = 0.0 : SB = 0.0 : FB = 0.0 : DB = 0.0 : GB = 0.0 : NETB = 0.0 : RTLB = 0.0 : ACB = 0.0 : PFTB = 0.0
        LB = 0.0 : PERB = 0.0 : TPRATEB = 0.0 : MPREMIUMB = 0.0 : PERCENTAGEB = 0.0
        ' Looked up by plan, term, P and A; in this function only the 916 block reads it, where a
        ' size rebate discounts it.
        TPRATEB = CTPrate.CTPRateTables.TPratesNew(PN, T, P, A)
        ''=== for FAB

        If PN = 914 OrElse PN = 915 OrElse PN = 917 OrElse PN = 918 OrElse PN = 930 OrElse PN = 932 OrElse PN = 933 OrElse PN = 934 OrElse PN = 936 OrElse PN = 938 OrElse PN = 945 Then
            ' FAB rate per thousand; GB is that rate times the thousands of the sum, so a rate of
            ' 40 on 200000 gives 8000. Equals is ordinal and case-sensitive, so "yes" or "YES"
            ' leave the table rate in place, and a Nothing Ftype raises NullReferenceException
            ' here.
            Dim TMP As Integer = T
            FB = Fab2007(S, TMP)
            If Ftype.Equals("Yes") Then
                FB = FRate
            End If

            GB = FB * S / 1000
            PFTB = S
        End If

        ''=== Money back include fab
        Select Case PN
            ' Money-back plans use their own FAB table and keep only 40% of the sum as the base,
            ' so 100000 gives 40000; after the grand total the total is cut again by 60% of S.
            Case 920, 921
                FB = FabMoneyBack(S, T)
                If Ftype.Equals("Yes") Then
                    FB = FRate
                End If

                GB = FB * S / 1000
                PFTB = S - (0.6 * S)
        End Select

        ''=== Rate for Bonus
        If PN = 914 OrElse PN = 915 OrElse PN = 917 OrElse PN = 918 OrElse PN = 920 OrElse PN = 921 OrElse PN = 930 OrElse PN = 932 OrElse PN = 933 OrElse PN = 934 OrElse PN = 936 OrElse PN = 938 OrElse PN = 945 Then
            ' Bonus2013 gives a rate per thousand per year, so DB multiplies by the term: a rate
            ' of 45 on 100000 for 20 years gives 90000. This block also resets PFTB to S, which
            ' for 920 and 921 replaces the 40% base set just above.
            Dim TMP As Integer = T
            BB = Bonus2013(TMP, PN)
            If Btype.Equals("Yes") Then
                BB = BRate
            End If
            DB = BB * S * TMP / 1000
            PFTB = S
        End If

        ' Plan 916 discounts the table rate by a rebate percent chosen by term and sum band, and
        ' terms other than 9, 12 and 15 keep PERB at 0. The base becomes the discounted rate per
        ' thousand, not the sum: with a table rate of 50, T 12 and S 100000, PERB is 4 and ACSB is
        ' (50 - 2) * 100 = 4800.
        If PN = 916 Then
            If T = 9 Then
                If S < 75000 Then
                    PERB = 0.0
                End If
                If S >= 75000 AndAlso S < 150000 Then
                    PERB = 6
                End If
                If S >= 150000 Then
                    PERB = 8
                End If
            End If

            If T = 12 Then
                If S < 75000 Then
                    PERB = 0.0
                End If
                If S >= 75000 AndAlso S < 150000 Then
                    PERB = 4
                End If
                If S >= 150000 Then
                    PERB = 6
                End If
            End If

            If T = 15 Then
                If S < 150000 Then
                    PERB = 0.0
                End If
                If S >= 150000 AndAlso S < 300000 Then
                    PERB = 3
                End If
                If S >= 300000 Then
                    PERB = 5
                End If
            End If

            ' Without an override, this plan's loyalty is 130 per thousand whatever the term.
            If Ltype.Equals("Yes") Then
                LB = LRate
            Else
                LB = 130
            End If
            ACSB = Math.Round(((TPRATEB - ((TPRATEB * PERB) / 100)) * S) / 1000)
            RTLB = S / 1000 * LB
            PFTB = ACSB
        End If

        ' Loyalty rises by 25 per thousand for each year of term, from 250 at 10 to 500 at 20, and
        ' any term outside 10 to 20 leaves LB at 0 unless overridden. For T 15 and S 200000, RTLB
        ' is 200 * 375 = 75000.
        If PN = 827 OrElse PN = 943 OrElse PN = 944 OrElse PN = 853 Then
            If T = 10 Then
                LB = 250
            End If
            If T = 11 Then
                LB = 275
            End If
            If T = 12 Then
                LB = 300
            End If
            If T = 13 Then
                LB = 325
            End If
            If T = 14 Then
                LB = 350
            End If
            If T = 15 Then
                LB = 375
            End If
            If T = 16 Then
                LB = 400
            End If
            If T = 17 Then
                LB = 425
            End If
            If T = 18 Then
                LB = 450
            End If
            If T = 19 Then
                LB = 475
            End If
            If T = 20 Then
                LB = 500
            End If
            If Ltype.Equals("Yes") Then
                LB = LRate
            End If
            RTLB = S / 1000 * LB
            PFTB = S
        End If

        ' Plan 861 has its own loyalty table for terms 10 to 25; any other term gives no loyalty
        ' unless LRate overrides it.
        If PN = 861 Then
            If T = 10 Then
                LB = 120
            End If
            If T = 11 Then
                LB = 140
            End If
            If T = 12 Then
                LB = 160
            End If
            If T = 13 Then
                LB = 180
            End If
            If T = 14 Then
                LB = 200
            End If
            If T = 15 Then
                LB = 225
            End If
            If T = 16 Then
                LB = 250
            End If
            If T = 17 Then
                LB = 275
            End If
            If T = 18 Then
                LB = 300
            End If
            If T = 19 Then
                LB = 330
            End If
            If T = 20 Then
                LB = 360
            End If
            If T = 21 Then
                LB = 390
            End If
            If T = 22 Then
                LB = 430
            End If
            If T = 23 Then
                LB = 470
            End If
            If T = 24 Then
                LB = 510
            End If
            If T = 25 Then
                LB = 560
            End If
            If Ltype.Equals("Yes") Then
                LB = LRate
            End If
            RTLB = S / 1000 * LB
            PFTB = S
        End If

        ' Pays 50 per thousand per year as SB, so S 100000 over 10 years gives 50000 and a total
        ' of 150000. The grand total below recomputes the same value, because DB, GB and RTLB stay
        ' 0 for this plan.
        If PN = 860 Then
            SB = 50 * (S / 1000) * T
            PFTB = S
            ACB = Math.Round(SB + PFTB)
        End If

        ' Plan 826 keeps 65% of the sum as its base.
        If PN = 826 Then
            LB = 70
            If Ltype.Equals("Yes") Then
                LB = LRate
            End If
            RTLB = S / 1000 * LB
            PFTB = S * 0.65
        End If

        If PN = 946 Then
            LB = 200
            If Ltype.Equals("Yes") Then
                LB = LRate
            End If
            RTLB = S / 1000 * LB
            PFTB = S
        End If

        If PN = 831 Then
            LB = 150
            If Ltype.Equals("Yes") Then
                LB = LRate
            End If
            RTLB = S / 1000 * LB
            PFTB = S
        End If

        If PN = 937 Then
            LB = 500
            If Ltype.Equals("Yes") Then
                LB = LRate
            End If
            RTLB = S / 1000 * LB
            PFTB = S
        End If

        ' Plan 818 is not in this function's bonus list, so BB is still 0 and SB reduces to 50 per
        ' thousand for five years: 100000 gives 25000. PFTB stays 0 for this plan here.
        If PN = 818 Then
            DB = 0
            SB = Math.Round(50 * S / 1000 * 5 + (BB * S / 1000 * (T - 5)))
        End If

        ' Loyalty for 941 is set only for terms 16, 20 and 24. The base is 55% of S, or 40% for
        ' terms 20 and 24.
        If PN = 941 Then
            If T = 16 Then
                LB = 150
            End If
            If T = 20 Then
                LB = 200
            End If
            If T = 24 Then
                LB = 230
            End If
            If Ltype.Equals("Yes") Then
                LB = LRate
            End If
            RTLB = S / 1000 * LB
            PFTB = S * 0.55
            If T = 20 Or T = 24 Then
                PFTB = S * 0.4
            End If
        End If

        ' SB is 50 per thousand for 5 years plus 55 per thousand for the rest of the term, so S
        ' 1000000 and T 20 give 250000 + 825000 = 1075000. The base share falls as the term grows,
        ' from 40% at term 14 to 10% at term 20, and any other term leaves SB and PFTB at 0.
        If PN = 947 Then
            If T = 20 Then
                SB = (S / 1000) * (50) * (5) + (S / 1000) * (55) * (15)
                PFTB = S * 0.1
            End If
            If T = 18 Then
                SB = (S / 1000) * (50) * (5) + (S / 1000) * (55) * (13)
                PFTB = S * 0.2
            End If
            If T = 16 Then
                SB = (S / 1000) * (50) * (5) + (S / 1000) * (55) * (11)
                PFTB = S * 0.3
            End If
            If T = 14 Then
                SB = (S / 1000) * (50) * (5) + (S / 1000) * (55) * (9)
                PFTB = S * 0.4
            End If

            LB = 200
            If Ltype.Equals("Yes") Then
                LB = LRate
            End If
            RTLB = S / 1000 * LB
        End If

        ''Grand Total
        ACB = Math.Round(DB + GB + RTLB + PFTB + SB)

        ''Money back include fab deduct 60%
        If PN = 920 Or PN = 921 Or PN = 932 Then
            ' The grand total above is rounded once, and then 60% of S comes off. For 932 the base
            ' was the full S, because 932 is in the FAB and bonus lists.
            ACB = Math.Round(ACB - (S * 0.6))
        End If

        Select Case PN
            Case 822, 823
                ' Zeroing S here means Pre_Cal below receives a sum of 0 for these plans, and
                ' their total is reported as 0.
                S = 0
                ACB = 0
        End Select

        ' Subtracts a share of S chosen by age band, so A 45 takes 25% and S 100000 removes 25000.
        ' Ages between the bands, such as 35, and ages outside 20 to 92 take nothing.
        If PN = 934 Then
            tempPERA = 0.0
            If A >= 20 And A <= 32 Then
                tempPERA = 0.0
            End If

            If A >= 40 And A <= 52 Then
                tempPERA = 0.25
            End If

            If A >= 60 And A <= 72 Then
                tempPERA = 0.5
            End If

            If A >= 80 And A <= 92 Then
                tempPERA = 0.75
            End If
            ACB = Math.Round(ACB - (S * tempPERA))
        End If

        ' Pre_Cal receives S after any zeroing above, and its first seven elements are copied
        ' unchanged.
        Dim tempArr() As Double = Pre_Cal(PN, A, T, P, S)

        ' This function returns BB and then FB in the last two slots; PCfromMT puts FB first.
        Dim CalMtArr() As Double = {tempArr(0), tempArr(1), tempArr(2), tempArr(3), tempArr(4), tempArr(5), tempArr(6), ACB, BB, FB}
        Return CalMtArr
    End Function

    ''' <summary>
    ''' The search starts at a plan minimum and raises the trial sum by a plan-specific step,
    ''' running the same kind of plan blocks on each trial sum until the rounded total is at least
    ''' PMT. After the loop, Pre_Cal runs on the sum found, and FAB and base are rebuilt from its
    ''' element 6, while DB, RTLB and SB keep their values from the final loop pass.
    ''' </summary>
    Public Shared Function PCfromMT(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal PMT As Integer, ByVal BRate As Double, ByVal Btype As String, ByVal FRate As Double, ByVal Ftype As String, ByVal LRate As Double, ByVal Ltype As String) As Double()
        Dim TB, FB, BB, LB, DB, SB, GB, NETB, RTLB, ACB, PFTB, TPRATEB, MPREMIUMB, PERB, PERCENTAGEB As Double
        Dim tempPERA As Double = 0.0
        Dim FABMONEYB As Double = 0.0
        Dim ACSB As Double = 0.0

        TB = 0.0 : BB = 0.0 : SB = 0.0 : FB = 0.0 : DB = 0.0 : GB = 0.0 : NETB = 0.0 : RTLB = 0.0 : ACB = 0.0 : PFTB = 0.0
        LB = 0.0 : PERB = 0.0 : TPRATEB = 0.0 : MPREMIUMB = 0.0 : PERCENTAGEB = 0.0
        ' Starting sums per plan. Plans not listed, and 916 with a term other than 9, 12 or 15,
        ' start from 0.
        If PN = 914 OrElse PN = 915 OrElse PN = 920 OrElse PN = 921 Then
            MPREMIUMB = 95000
        End If

        If PN = 860 Or PN = 861 Then
            MPREMIUMB = 75000
        End If

        If PN = 830 Then
            MPREMIUMB = 290000
        End If

        If PN = 933 Then
            MPREMIUMB = 90000
        End If

        If PN = 917 Then
            MPREMIUMB = 45000
        End If

        If PN = 827 Then
            MPREMIUMB = 70000
        End If

        If PN = 934 Then
            MPREMIUMB = 70000
        End If

        If PN = 946 Then
            MPREMIUMB = 70000
        End If

        If PN = 826 Then
            MPREMIUMB = 55000
        End If

        If PN = 831 Then
            MPREMIUMB = 65000
        End If

        If PN = 822 Then
            MPREMIUMB = 500000
        End If

        If PN = 823 Then
            MPREMIUMB = 2400000
        End If

        If PN = 932 Then
            MPREMIUMB = 90000
        End If

        If PN = 943 OrElse PN = 944 Then
            MPREMIUMB = 70000
        End If

        If PN = 945 Then
            MPREMIUMB = 175000
        End If

        If PN = 853 Then
            MPREMIUMB = 80000
        End If

        ' Plan 818 starts higher for term 1 than for any other term.
        If PN = 818 Then
            If T = 1 Then
                MPREMIUMB = 145000
            Else
                MPREMIUMB = 95000
            End If
        End If

        If PN = 916 Then
            If T = 9 Then
                MPREMIUMB = 30000
            ElseIf T = 12 Then
                MPREMIUMB = 45000
            ElseIf T = 15 Then
                MPREMIUMB = 65000
            End If
        End If

        If PN = 937 OrElse PN = 941 Then
            MPREMIUMB = 80000
        End If

        If PN = 936 Then
            MPREMIUMB = 190000
        End If

        If PN = 938 Then
            MPREMIUMB = 140000
        End If

        If PN = 947 Then
            MPREMIUMB = 9500000
        End If
        ' Looked up once before the loop, because it depends only on PN, T, P and A and not on the
        ' trial sum.
        TPRATEB = CTPrate.CTPRateTables.TPratesNew(PN, T, P, A)
        ' MPREMIUMB is raised before each evaluation, so the first sum tried is one step above the
        ' start, e.g. 95000 + 5000 = 100000 for plan 914. The loop ends only once ACB reaches PMT,
        ' or at once for 822, 823, 922 and 923. If PMT is 0 or less the loop never runs and the start value
        ' is kept.
        While ACB < PMT
            ' Plans 822, 823, 922 and 923 are not searched. The sum is fixed at 100000 (822 and 823 are
            ' cleared to 0 after the loop) and every payout component stays 0.
            If PN = 922 OrElse PN = 923 OrElse PN = 822 OrElse PN = 823 Then
                MPREMIUMB = 100000
                Exit While
            End If

            ' And binds tighter than Or, so 934 steps by 10000 only once the sum is at least
            ' 100000; from its start of 70000 it moves in steps of 5000 up to 100000. Plans 943
            ' and 944 likewise step by 5000 up to 150000, then to 155000, then by 10000. Any plan
            ' not named takes the default step of 5000.
            If PN = 930 Or PN = 831 Or PN = 932 Or PN = 933 Or PN = 934 And MPREMIUMB >= 100000 Or PN = 936 Or PN = 938 Then
                MPREMIUMB += 10000
            ElseIf PN = 937 Or PN = 941 Then
                MPREMIUMB += 20000
            ElseIf PN = 947 Then
                MPREMIUMB += 500000
            ElseIf PN = 953 Then
                MPREMIUMB += 20000
            ElseIf PN = 861 Then
                MPREMIUMB += 25000
            ElseIf PN = 860 Then
                MPREMIUMB += 25000
            ElseIf PN = 943 And MPREMIUMB > 150000 Then
                MPREMIUMB += 10000
            ElseIf PN = 944 And MPREMIUMB > 150000 Then
                MPREMIUMB += 10000
            ElseIf PN = 946 And MPREMIUMB < 300000 Then
                MPREMIUMB += 5000
            ElseIf PN = 946 And MPREMIUMB >= 300000 Then
                MPREMIUMB += 10000
            ElseIf PN = 945 Then
                MPREMIUMB += 25000
            Else
                MPREMIUMB += 5000
            End If

            If PN = 914 OrElse PN = 915 OrElse PN = 917 OrElse PN = 918 OrElse PN = 930 OrElse PN = 932 OrElse PN = 933 OrElse PN = 934 OrElse PN = 936 OrElse PN = 938 OrElse PN = 945 Then
                Dim TMP As Integer = T
                ' Inside the loop every plan uses the term T for these lookups; after the loop,
                ' plan 945 uses P instead.
                FB = Fab2007(Fix(MPREMIUMB), TMP)
                If Ftype.Equals("Yes") Then
                    FB = FRate
                End If

                GB = FB * MPREMIUMB / 1000
                PFTB = MPREMIUMB
            End If

            If PN = 920 OrElse PN = 921 Then
                FB = FabMoneyBack(Fix(MPREMIUMB), T)
                If Ftype.Equals("Yes") Then
                    FB = FRate
                End If

                GB = FB * MPREMIUMB / 1000
                PFTB = MPREMIUMB - (0.6 * MPREMIUMB)
            End If

            ' This list is wider than calMt's because it adds 818 and 830, so here SB for 818 uses
            ' a bonus rate that is not zero.
            If PN = 914 OrElse PN = 915 OrElse PN = 917 OrElse PN = 818 OrElse PN = 920 OrElse PN = 921 OrElse PN = 830 OrElse PN = 932 OrElse
               PN = 918 OrElse PN = 930 OrElse PN = 933 OrElse PN = 934 OrElse PN = 936 OrElse PN = 938 OrElse PN = 945 Then
                Dim TMP As Integer = T
                BB = Bonus2013(TMP, PN)
                If Btype.Equals("Yes") Then
                    BB = BRate
                End If
                DB = BB * MPREMIUMB * TMP / 1000
                PFTB = MPREMIUMB
            End If

            If PN = 916 Then
                If T = 9 Then
                    If MPREMIUMB < 75000 Then
                        PERB = 0.0
                    End If
                    If MPREMIUMB >= 75000 AndAlso MPREMIUMB < 150000 Then
                        PERB = 6
                    End If
                    If MPREMIUMB >= 150000 Then
                        PERB = 8
                    End If
                End If

                If T = 12 Then
                    If MPREMIUMB < 75000 Then
                        PERB = 0.0
                    End If
                    If MPREMIUMB >= 75000 AndAlso MPREMIUMB < 150000 Then
                        PERB = 4
                    End If
                    If MPREMIUMB >= 150000 Then
                        PERB = 6
                    End If
                End If

                If T = 15 Then
                    If MPREMIUMB < 150000 Then
                        PERB = 0.0
                    End If
                    If MPREMIUMB >= 150000 AndAlso MPREMIUMB < 300000 Then
                        PERB = 3
                    End If
                    If MPREMIUMB >= 300000 Then
                        PERB = 5
                    End If
                End If

                If Ltype.Equals("Yes") Then
                    LB = LRate
                Else
                    LB = 130
                End If
                ' The same rebate as in calMt, applied to the trial sum, so crossing 75000 or
                ' 150000 during the search changes the percent.
                ACSB = Math.Round(((TPRATEB - ((TPRATEB * PERB) / 100)) * MPREMIUMB) / 1000.0)
                RTLB = MPREMIUMB / 1000 * LB
                PFTB = ACSB
            End If

            If PN = 861 Then
                If T = 10 Then
                    LB = 120
                End If
                If T = 11 Then
                    LB = 140
                End If
                If T = 12 Then
                    LB = 160
                End If
                If T = 13 Then
                    LB = 180
                End If
                If T = 14 Then
                    LB = 200
                End If
                If T = 15 Then
                    LB = 225
                End If
                If T = 16 Then
                    LB = 250
                End If
                If T = 17 Then
                    LB = 275
                End If
                If T = 18 Then
                    LB = 300
                End If
                If T = 19 Then
                    LB = 330
                End If
                If T = 20 Then
                    LB = 360
                End If
                If T = 21 Then
                    LB = 390
                End If
                If T = 22 Then
                    LB = 430
                End If
                If T = 23 Then
                    LB = 470
                End If
                If T = 24 Then
                    LB = 510
                End If
                If T = 25 Then
                    LB = 560
                End If
                If Ltype.Equals("Yes") Then
                    LB = LRate
                End If
                RTLB = MPREMIUMB / 1000 * LB
                PFTB = MPREMIUMB
            End If

            ' The total set here is replaced by the grand total below, which comes to the same
            ' value for this plan.
            If PN = 860 Then
                SB = 50 * (MPREMIUMB / 1000) * T
                PFTB = MPREMIUMB
                ACB = Math.Round(SB + PFTB)
            End If

            If PN = 827 OrElse PN = 943 OrElse PN = 944 OrElse PN = 853 Then
                If T = 10 Then
                    LB = 250
                End If
                If T = 11 Then
                    LB = 275
                End If
                If T = 12 Then
                    LB = 300
                End If
                If T = 13 Then
                    LB = 325
                End If
                If T = 14 Then
                    LB = 350
                End If
                If T = 15 Then
                    LB = 375
                End If
                If T = 16 Then
                    LB = 400
                End If
                If T = 17 Then
                    LB = 425
                End If
                If T = 18 Then
                    LB = 450
                End If
                If T = 19 Then
                    LB = 475
                End If
                If T = 20 Then
                    LB = 500
                End If
                If Ltype.Equals("Yes") Then
                    LB = LRate
                End If
                RTLB = MPREMIUMB / 1000 * LB
                PFTB = MPREMIUMB
            End If

            ' DB and GB are zeroed for 826 and 831 so that no FAB or bonus value can enter their
            ' total.
            If PN = 826 Then
                LB = 70
                If Ltype.Equals("Yes") Then
                    LB = LRate
                End If
                RTLB = MPREMIUMB / 1000 * LB
                DB = 0.0
                GB = 0.0
                PFTB = MPREMIUMB * 0.65
            End If

            If PN = 831 Then
                LB = 150
                If Ltype.Equals("Yes") Then
                    LB = LRate
                End If
                RTLB = MPREMIUMB / 1000 * LB
                DB = 0.0
                GB = 0.0
                PFTB = MPREMIUMB
            End If

            If PN = 937 Then
                LB = 500
                If Ltype.Equals("Yes") Then
                    LB = LRate
                End If
                RTLB = MPREMIUMB / 1000 * LB
                PFTB = MPREMIUMB
            End If

            ' Plan 841 shares 941's loyalty and base rules here; it has no starting sum, so its
            ' search begins at 0.
            If PN = 841 OrElse PN = 941 Then
                If T = 16 Then
                    LB = 150
                End If
                If T = 20 Then
                    LB = 200
                End If
                If T = 24 Then
                    LB = 230
                End If
                If Ltype.Equals("Yes") Then
                    LB = LRate
                End If
                RTLB = MPREMIUMB / 1000 * LB
                PFTB = MPREMIUMB * 0.55
                If T = 20 Or T = 24 Then
                    PFTB = MPREMIUMB * 0.4
                End If
            End If

            If PN = 946 Then
                LB = 200
                If Ltype.Equals("Yes") Then
                    LB = LRate
                End If
                RTLB = MPREMIUMB / 1000 * LB
                PFTB = MPREMIUMB
            End If

            ' With BB taken from the bonus block above, a rate of 40, a sum of 100000 and a term
            ' of 10 give SB = 25000 + 40 * 100 * 5 = 45000.
            If PN = 818 Then
                DB = 0.0
                SB = Math.Round(50 * MPREMIUMB / 1000 * 5 + (BB * MPREMIUMB / 1000 * (T - 5)))
            End If

            ' This runs after the FAB and bonus blocks, so for these three plans the trial base is
            ' 40% of the sum, replacing the full sum those blocks set.
            If PN = 920 Or PN = 921 Or PN = 932 Then
                PFTB = MPREMIUMB - (MPREMIUMB * 0.6)
            End If

            If PN = 947 Then
                If T = 20 Then
                    SB = MPREMIUMB / 1000 * (50) * (5) + MPREMIUMB / 1000 * (55) * (15)
                    PFTB = MPREMIUMB * 0.1
                End If
                If T = 18 Then
                    SB = MPREMIUMB / 1000 * (50) * (5) + MPREMIUMB / 1000 * (55) * (13)
                    PFTB = MPREMIUMB * 0.2
                End If
                If T = 16 Then
                    SB = MPREMIUMB / 1000 * (50) * (5) + MPREMIUMB / 1000 * (55) * (11)
                    PFTB = MPREMIUMB * 0.3
                End If
                If T = 14 Then
                    SB = MPREMIUMB / 1000 * (50) * (5) + MPREMIUMB / 1000 * (55) * (9)
                    PFTB = MPREMIUMB * 0.4
                End If

                LB = 200
                If Ltype.Equals("Yes") Then
                    LB = LRate
                End If
                RTLB = MPREMIUMB / 1000 * LB
            End If

            ' Total for this trial sum; the While condition compares it with PMT, so the search
            ' stops at the first step whose rounded total is at least PMT.
            ACB = Math.Round(DB + GB + RTLB + PFTB + SB)

            If PN = 934 Then
                tempPERA = 0.0
                If A >= 20 And A <= 32 Then
                    tempPERA = 0.0
                End If

                If A >= 40 And A <= 52 Then
                    tempPERA = 0.25
                End If

                If A >= 60 And A <= 72 Then
                    tempPERA = 0.5
                End If

                If A >= 80 And A <= 92 Then
                    tempPERA = 0.75
                End If
                ' The age deduction is applied inside the loop so the comparison with PMT already
                ' includes it.
                ACB = Math.Round(ACB - (MPREMIUMB * tempPERA))
            End If
        End While

        Select Case PN
            Case 822, 823
                ' These plans are zeroed after the loop, so Pre_Cal receives a sum of 0 for them.
                MPREMIUMB = 0
                ACB = 0
        End Select

        ' Element 6 of this result drives the FAB and base rebuild below.
        Dim tempArr() As Double = Pre_Cal(PN, A, T, P, Fix(MPREMIUMB))

        ' FAB and base are rebuilt from Pre_Cal's element 6 instead of the trial sum, while BB
        ' keeps its value from the last loop pass.
        If PN = 914 OrElse PN = 915 OrElse PN = 917 OrElse PN = 818 OrElse PN = 830 OrElse PN = 932 OrElse PN = 933 OrElse PN = 934 OrElse PN = 936 OrElse PN = 938 OrElse PN = 945 Then
            Dim TMP As Integer = T
            If PN = 945 Then
                TMP = P
            End If
            FB = Fab2007(Fix(tempArr(6)), TMP)
            If Ftype.Equals("Yes") Then
                FB = FRate
            End If

            GB = FB * tempArr(6) / 1000
            PFTB = tempArr(6)
        End If

        ' Plan 932 is also in the block above. This block runs second, so its PFTB of the full
        ' tempArr(6) is the value kept, and the 60% is taken off the total below.
        If PN = 920 OrElse PN = 921 OrElse PN = 932 Then
            If PN = 932 Then
                FB = Fab2007(Fix(tempArr(6)), T)
            Else
                FB = FabMoneyBack(Fix(tempArr(6)), T)
            End If
            If Ftype.Equals("Yes") Then
                FB = FRate
            End If

            GB = FB * tempArr(6) / 1000
            PFTB = tempArr(6)
        End If

        ' DB, RTLB and SB still hold their last loop values, computed on MPREMIUMB, while GB and
        ' PFTB may now come from element 6. For plans outside both blocks above, this equals the
        ' loop's final total.
        ACB = Math.Round(DB + GB + RTLB + PFTB + SB)

        If PN = 920 Or PN = 921 Or PN = 932 Then
            ' The 60% is taken from the searched sum MPREMIUMB, not from element 6.
            ACB = Math.Round(ACB - (MPREMIUMB * 0.6))
        End If

        ' The total recomputed above dropped the age deduction made in the loop, so it is applied
        ' again here with the same bands.
        If PN = 934 Then
            Dim tempPERB As Double = 0.0
            If A >= 20 And A <= 32 Then
                tempPERB = 0.0
            End If

            If A >= 40 And A <= 52 Then
                tempPERB = 0.25
            End If

            If A >= 60 And A <= 72 Then
                tempPERB = 0.5
            End If

            If A >= 80 And A <= 92 Then
                tempPERB = 0.75
            End If
            ACB = Math.Round(ACB - (MPREMIUMB * tempPERB))
        End If

        ' Here FB comes before BB, the reverse of calMt's order.
        Dim CalMtArr() As Double = {tempArr(0), tempArr(1), tempArr(2), tempArr(3), tempArr(4), tempArr(5), tempArr(6), ACB, FB, BB}
        Return CalMtArr
    End Function

End Class
