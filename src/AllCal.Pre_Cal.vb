' Pre_Cal snaps the integer amount S down to a step chosen by PN (and sometimes P and S). SA_Range
' then snaps it again and clamps it to per-PN limits, using T for PN 918 and 916. The clamped S,
' together with PN, T, P and A, selects a rate TTP from CTPrate.CTPRateTables.TPratesNew, and
' N5_Val supplies a deduction N5. Up to six amounts are computed per thousand of S, in two forms:
' rounded with N5 and unrounded without it. Everything comes back as a 13-slot Double array, with
' slots 0-5 holding the amounts, slot 6 the final S, and slots 7-12 the forms without N5.
Imports System.Data.SQLite
Partial Public Class AllCal

    Public Shared Function Pre_Cal(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal S As Integer) As Double()

        ' Every result starts at zero, so any slot that no PN branch below assigns is returned as
        ' 0.
        Dim All1, All2, All3, All4, All5, All6, TTP, N5, All1B, All2B, All3B, All4B, All5B, All6B As Double
        All1 = 0
        All2 = 0
        All3 = 0
        All4 = 0
        All5 = 0
        All6 = 0
        N5 = 0
        TTP = 0
        All1B = 0
        All2B = 0
        All3B = 0
        All4B = 0
        All5B = 0
        All6B = 0

        ' Subtracting S Mod step truncates S to a multiple of the step. For example, PN 914 falls
        ' to the Else branch, and S = 123456 gives 123456 Mod 5000 = 3456, so S = 120000. Only the
        ' first matching condition applies.
        If PN = 822 Or PN = 923 Or PN = 905 Or PN = 948 Then
            S = S - (S Mod 100000)
        ElseIf PN = 930 Or PN = 931 Or PN = 932 Or PN = 933 Or (PN = 934 And S >= 100000) Or PN = 936 Or PN = 938 Or (PN = 943 And S > 150000) Or (PN = 944 And S > 150000) Or (PN = 946 And S >= 300000) Then
            S = S - (S Mod 10000)
        ElseIf PN = 937 Or PN = 941 Then
            S = S - (S Mod 20000)
        ElseIf PN = 945 Or PN = 860 Then
            S = S - (S Mod 25000)
        ElseIf PN = 947 Then
            S = S - (S Mod 500000)
        ElseIf PN = 953 And P = 1 And S <= 900000 Then
            S = S - (S Mod 20000)
        ElseIf PN = 953 And P = 1 And S > 900000 Then
            S = S - (S Mod 50000)
        ElseIf PN = 953 And P = 5 And S <= 900000 Then
            S = S - (S Mod 20000)
        ElseIf PN = 953 And P = 5 And S > 900000 Then
            S = S - (S Mod 25000)
        ElseIf PN = 861 And P = 1 And S <= 900000 Then
            S = S - (S Mod 20000)
        ElseIf PN = 861 And P = 1 And S > 900000 Then
            S = S - (S Mod 50000)
        ElseIf PN = 861 And P = 5 And S <= 900000 Then
            S = S - (S Mod 20000)
        ElseIf PN = 861 And P = 5 And S > 900000 Then
            S = S - (S Mod 25000)
        ElseIf PN = 855 And S <= 4000000 Then
            S = S - (S Mod 100000)
        ElseIf PN = 855 And P = 5 And S > 4000000 Then
            S = S - (S Mod 1000000)
        Else : S = S - (S Mod 5000)
        End If

        ' SA_Range may round the already-rounded S again and then raise or lower it to PN limits,
        ' so S here is the value every later calculation uses and the one returned in slot 6.
        S = SA_Range(PN, S, T)

        ' TPratesNew takes its four keys as strings, so each integer is converted before the
        ' lookup.
        TTP = CTPrate.CTPRateTables.TPratesNew(Convert.ToString(PN), Convert.ToString(T), Convert.ToString(P), Convert.ToString(A))
        ' For PN 861 a rate of 0 returns at once, with all amounts at 0 and only the adjusted S
        ' filled in, so N5_Val is never called.
        If PN = 861 Then
            If TTP = 0 Then
                Dim List(12) As Double
                List(0) = All1
                List(1) = All2
                List(2) = All3
                List(3) = All4
                List(4) = All5
                List(5) = All6
                List(6) = S
                List(7) = All1B
                List(8) = All2B
                List(9) = All3B
                List(10) = All4B
                List(11) = All5B
                List(12) = All6B
                Return List
            End If
        End If
        N5 = N5_Val(PN, S, T, P)


        ' Each amount equals the rate, adjusted by a percentage of itself, minus N5, per thousand
        ' of S, then split into 1, 2, 4 or 12 parts. A negative percentage raises the rate. With
        ' TTP = 10, N5 = 1 and S = 120000, All1 = (9.8 - 1) * 120 = 1056, All2 = 8.9 * 120 / 2 =
        ' 534, and All4 = (10.5 - 1) * 120 / 12 = 95. Math.Round rounds midpoints to even.
        If PN = 860 Or PN = 914 Or PN = 915 Or PN = 920 Or PN = 921 Or PN = 918 Or PN = 927 Or PN = 930 Or PN = 932 Or PN = 933 Or PN = 934 Or PN = 936 Or PN = 938 Or PN = 941 Or PN = 943 Or PN = 944 Or PN = 945 Or PN = 947 Or PN = 948 Then

            All1 = Math.Round(((TTP - (TTP * 2 / 100)) - N5) * S / 1000 / 1)
            All2 = Math.Round(((TTP - (TTP * 1 / 100)) - N5) * S / 1000 / 2)
            All3 = Math.Round(((TTP - (TTP * 0 / 100)) - N5) * S / 1000 / 4)
            All4 = Math.Round(((TTP - (TTP * -5 / 100)) - N5) * S / 1000 / 12)
            All5 = Math.Round(((TTP - (TTP * 0 / 100)) - N5) * S / 1000 / 12)

            ' The B values use the same formula with zero in place of N5 and are left unrounded.
            All1B = ((TTP - (TTP * 2 / 100)) - 0) * S / 1000 / 1
            All2B = ((TTP - (TTP * 1 / 100)) - 0) * S / 1000 / 2
            All3B = ((TTP - (TTP * 0 / 100)) - 0) * S / 1000 / 4
            All4B = ((TTP - (TTP * -5 / 100)) - 0) * S / 1000 / 12
            All5B = ((TTP - (TTP * 0 / 100)) - 0) * S / 1000 / 12
        ElseIf PN = 861 And P = 5 Then
            All1 = Math.Round(((TTP - (TTP * 0 / 100)) - N5) * S / 1000 / 1)
            All2 = Math.Round(((TTP - (TTP * -1.5 / 100)) - N5) * S / 1000 / 2)
            All3 = Math.Round(((TTP - (TTP * -2.5 / 100)) - N5) * S / 1000 / 4)
            All4 = Math.Round(((TTP - (TTP * -3 / 100)) - N5) * S / 1000 / 12)
            All5 = Math.Round(((TTP - (TTP * -3 / 100)) - N5) * S / 1000 / 12)

            All1B = ((TTP - (TTP * 0 / 100)) - 0) * S / 1000 / 1
            All2B = ((TTP - (TTP * -1.5 / 100)) - 0) * S / 1000 / 2
            All3B = ((TTP - (TTP * -2.5 / 100)) - 0) * S / 1000 / 4
            All4B = ((TTP - (TTP * -3 / 100)) - 0) * S / 1000 / 12
            All5B = ((TTP - (TTP * -3 / 100)) - 0) * S / 1000 / 12

        ElseIf PN = 861 And P = 1 Then
            All6 = Math.Round(((TTP - (TTP * 0 / 100)) - N5) * S / 1000 / 1)
            All6B = ((TTP - (TTP * 0 / 100)) - 0) * S / 1000 / 1
        ElseIf PN = 818 And P = 1 Then
            All6 = Math.Round(((TTP - (TTP * 0 / 100)) - N5) * S / 1000 / 1)
            All6B = ((TTP - (TTP * 0 / 100)) - 0) * S / 1000 / 1
        ElseIf PN = 916 Then
            ' For PN 916, N5 acts as a percentage off the rate rather than an amount subtracted
            ' from it. With TTP = 10, N5 = 5 and S = 50000, All6 = 9.5 * 50 = 475.
            All6 = Math.Round((TTP - (TTP * N5 / 100)) * S / 1000)
            All6B = (TTP - (TTP * 0 / 100)) * S / 1000
        ElseIf PN = 917 Then
            ' For PN 917, N5 is subtracted once from the scaled total instead of from the rate.
            All6 = Math.Round(TTP * (S / 1000) - N5)
            All6B = TTP * (S / 1000) - 0
        ElseIf PN = 922 Or PN = 923 Or PN = 905 Then
            All1 = Math.Round(((TTP - (TTP * 0 / 100)) - N5) * S / 1000 / 1)
            All2 = Math.Round(((TTP - (TTP * -2 / 100)) - N5) * S / 1000 / 2)

            All1B = ((TTP - (TTP * 0 / 100)) - 0) * S / 1000 / 1
            All2B = ((TTP - (TTP * -2 / 100)) - 0) * S / 1000 / 2
        ElseIf PN = 926 Then
            ' S is a multiple of 5000 here, so the three bands cover every value. Amounts from
            ' 150000 to 395000 lose 15 from the rate, and amounts of 400000 or more lose 20. All6B
            ' always keeps the full rate.
            If S <= 145000 Then
                All6 = TTP * (S / 1000)
                All6B = TTP * (S / 1000)
            End If
            If S >= 150000 And S <= 395000 Then
                All6 = (TTP - 15) * (S / 1000)
                All6B = TTP * (S / 1000)
            End If

            If S >= 400000 Then
                All6 = (TTP - 20) * (S / 1000)
                All6B = TTP * (S / 1000)
            End If

            All6 = Math.Round(All6)
        ElseIf PN = 931 Then
            ' For PN 931, S is a multiple of 10000, so the bands at 190000, 200000 and 400000
            ' leave no gap.
            If S <= 190000 Then
                All6 = TTP * (S / 1000)
                All6B = TTP * (S / 1000)
            End If
            If S >= 200000 And S <= 390000 Then
                All6 = (TTP - 15) * (S / 1000)
                All6B = TTP * (S / 1000)
            End If

            If S >= 400000 Then
                All6 = (TTP - 20) * (S / 1000)
                All6B = TTP * (S / 1000)
            End If

            All6 = Math.Round(All6)
        ElseIf PN = 937 Then
            All6 = (TTP - N5) * (S / 1000)
            All6B = TTP * (S / 1000)
            All6 = Math.Round(All6)
        ElseIf PN = 946 Then
            All6 = (TTP - N5) * (S / 1000)
            All6B = TTP * (S / 1000)
            All6 = Math.Round(All6)
        End If

        ' PN 853 is checked after the chain above and is not part of it, so these blocks are the
        ' only ones that set its amounts.
        If PN = 853 And P = 5 Then
            All1 = Math.Round(((TTP - (TTP * 0 / 100)) - N5) * S / 1000 / 1)
            All2 = Math.Round(((TTP - (TTP * -2 / 100)) - N5) * S / 1000 / 2)
            All3 = Math.Round(((TTP - (TTP * -3 / 100)) - N5) * S / 1000 / 4)
            All4 = Math.Round(((TTP - (TTP * -3.5 / 100)) - N5) * S / 1000 / 12)
            All5 = Math.Round(((TTP - (TTP * -3.5 / 100)) - N5) * S / 1000 / 12)

            All1B = ((TTP - (TTP * 0 / 100)) - 0) * S / 1000 / 1
            All2B = ((TTP - (TTP * -2 / 100)) - 0) * S / 1000 / 2
            All3B = ((TTP - (TTP * -3 / 100)) - 0) * S / 1000 / 4
            All4B = ((TTP - (TTP * -3.5 / 100)) - 0) * S / 1000 / 12
            All5B = ((TTP - (TTP * -3.5 / 100)) - 0) * S / 1000 / 12
        End If

        If PN = 853 And P = 1 Then
            ' This P = 1 amount is not passed through Math.Round, unlike the other single amounts.
            All6 = (TTP - N5) * (S / 1000)
            All6B = TTP * (S / 1000)
        End If

        ' Slots 0 to 4 hold the split amounts, slot 5 the single amount, slot 6 the adjusted S,
        ' and slots 7 to 12 the same amounts without N5, in the same order.
        Dim List1(12) As Double
        List1(0) = All1
        List1(1) = All2
        List1(2) = All3
        List1(3) = All4
        List1(4) = All5
        List1(5) = All6
        List1(6) = S

        List1(7) = All1B
        List1(8) = All2B
        List1(9) = All3B
        List1(10) = All4B
        List1(11) = All5B
        List1(12) = All6B
        Return List1
    End Function

    ''' <summary>
    ''' SA_Range returns S rounded down to a PN step and then clamped. The clamps run in sequence on
    ''' the rounded value, so a lower bound such as 100000 replaces any smaller S outright.
    ''' </summary>
    Shared Function SA_Range(ByVal PN As Integer, ByVal S As Integer, ByVal T As Integer) As Integer

        If PN = 922 Or PN = 923 Then
            S = S - (S Mod 100000)
        ElseIf PN = 930 Or PN = 931 Or PN = 932 Or (PN = 934 And S >= 100000) Or PN = 936 Or (PN = 943 And S > 150000) Or (PN = 944 And S > 150000) Then
            S = S - (S Mod 10000)
        ElseIf PN = 837 Or PN = 841 Then
            S = S - (S Mod 20000)
        ElseIf PN = 847 Then
            S = S - (S Mod 500000)
        Else : S = S - (S Mod 5000)
        End If

        ' PN 860, 861, 914, 915, 920, 921, 932 and 933 share a floor of 100000.
        If (PN = 860 And S < 100000) Or (PN = 861 And S < 100000) Or (PN = 914 And S < 100000) Or (PN = 915 And S < 100000) Or (PN = 920 And S < 100000) Or (PN = 921 And S < 100000) Or (PN = 932 And S < 100000) Or (PN = 933 And S < 100000) Then S = 100000
        If PN = 917 And S < 50000 Then S = 50000
        If PN = 930 And S < 300000 Then S = 300000
        If PN = 926 And S < 60000 Then S = 60000
        If PN = 927 And S < 75000 Then S = 75000
        If PN = 953 And S < 100000 Then S = 100000
        If PN = 931 And S < 75000 Then S = 75000
        If PN = 934 And S < 75000 Then S = 75000
        ' PN 927 has both a floor of 75000 and a cap of 200000. For PN 943 and 944 the cap at
        ' 300000 and floor at 75000 do not overlap, so their order does not change the result.
        If PN = 927 And S > 200000 Then S = 200000
        If PN = 922 And S < 600000 Then S = 600000
        If PN = 922 And S > 2400000 Then S = 2400000
        If PN = 923 And S < 2500000 Then S = 2500000
        If PN = 905 And S < 1000000 Then S = 1000000
        If PN = 905 And S > 5000000 Then S = 5000000
        If PN = 936 And S < 200000 Then S = 200000
        If PN = 937 And S < 100000 Then S = 100000
        If PN = 938 And S < 150000 Then S = 150000
        If PN = 941 And S < 100000 Then S = 100000
        If PN = 941 And S > 500000 Then S = 500000
        If PN = 946 And S < 75000 Then S = 75000
        If PN = 947 And S < 10000000 Then S = 10000000
        If PN = 943 And S > 300000 Then S = 300000
        If PN = 944 And S > 300000 Then S = 300000
        If PN = 943 And S < 75000 Then S = 75000
        If PN = 944 And S < 75000 Then S = 75000
        If PN = 945 And S < 200000 Then S = 200000
        If PN = 948 And S < 1000000 Then S = 1000000

        ' The floor for PN 918 depends on T: 150000 when T is 1, otherwise 100000.
        If PN = 918 Then
            If T = 1 And S < 150000 Then S = 150000
            If T <> 1 And S < 100000 Then S = 100000
        End If

        ' PN 916 has a floor only when T is 9, 12 or 15. Any other T leaves S as rounded.
        If PN = 916 Then
            If T = 9 And S < 35000 Then
                S = 35000
            ElseIf T = 12 And S < 50000 Then
                S = 50000
            ElseIf T = 15 And S < 70000 Then
                S = 70000
            End If
        End If
        Return S
    End Function

End Class
