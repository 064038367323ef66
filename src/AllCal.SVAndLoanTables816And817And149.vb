Partial Public Class AllCal


    ''' <summary>
    ''' Factor for D within term T. Defined only for T from 10 to 25 and D from 1 to T. Any other
    ''' pair, including D = 0 or D greater than T, leaves the result at 0.
    ''' </summary>
    Public Shared Function SVtable817(D As Integer, T As Integer) As Double

        ' Nothing on a Double is 0, which is what callers get for an unlisted pair. Every If below
        ' runs with no early exit, and And evaluates both sides, so if a pair were ever listed
        ' twice the later line would win.
        SVtable817 = Nothing
        ' Each value depends only on T - D: 35 at T = D, 30 at a gap of 1, 27.06 at 2, down to
        ' 14.94 at 24. For example, D = 3, T = 12 is a gap of 9 and gives 18.6, the same as D = 1,
        ' T = 10. Changing one factor means changing it on every row with that gap.
        If D = 1 And T = 10 Then SVtable817 = 18.6
        ' As D rises by 1 within a term, the gap T - D shrinks by 1, so each term's factors climb
        ' toward 35: for T = 10 they run 18.6, 19.18, 19.93 and so on.
        If D = 2 And T = 10 Then SVtable817 = 19.18
        If D = 3 And T = 10 Then SVtable817 = 19.93
        If D = 4 And T = 10 Then SVtable817 = 20.85
        If D = 5 And T = 10 Then SVtable817 = 21.99
        If D = 6 And T = 10 Then SVtable817 = 23.38
        If D = 7 And T = 10 Then SVtable817 = 25.05
        If D = 8 And T = 10 Then SVtable817 = 27.06
        ' The step from gap 0 to gap 1 is 5, the largest in the table. Later steps shrink: 2.94 to
        ' gap 2, 2.01 to gap 3 and 1.67 to gap 4.
        If D = 9 And T = 10 Then SVtable817 = 30
        ' Every term ends with D = T at 35, the largest value the function returns. No listed
        ' factor is 0, so a 0 result always means the pair was not listed.
        If D = 10 And T = 10 Then SVtable817 = 35

        ' T = 11 brings gap 10 at D = 1 with 18.16, 0.44 below the 18.6 for gap 9. Its other ten
        ' rows repeat the T = 10 values, each one D later.
        If D = 1 And T = 11 Then SVtable817 = 18.16
        If D = 2 And T = 11 Then SVtable817 = 18.6
        If D = 3 And T = 11 Then SVtable817 = 19.18
        If D = 4 And T = 11 Then SVtable817 = 19.93
        If D = 5 And T = 11 Then SVtable817 = 20.85
        If D = 6 And T = 11 Then SVtable817 = 21.99
        If D = 7 And T = 11 Then SVtable817 = 23.38
        If D = 8 And T = 11 Then SVtable817 = 25.05
        If D = 9 And T = 11 Then SVtable817 = 27.06
        If D = 10 And T = 11 Then SVtable817 = 30
        If D = 11 And T = 11 Then SVtable817 = 35

        ' T = 12 adds 17.85 for gap 11. As a check, D = 12, T = 12 and D = 10, T = 10 both have a
        ' gap of 0 and both give 35.
        If D = 1 And T = 12 Then SVtable817 = 17.85
        If D = 2 And T = 12 Then SVtable817 = 18.16
        If D = 3 And T = 12 Then SVtable817 = 18.6
        If D = 4 And T = 12 Then SVtable817 = 19.18
        If D = 5 And T = 12 Then SVtable817 = 19.93
        If D = 6 And T = 12 Then SVtable817 = 20.85
        If D = 7 And T = 12 Then SVtable817 = 21.99
        If D = 8 And T = 12 Then SVtable817 = 23.38
        If D = 9 And T = 12 Then SVtable817 = 25.05
        If D = 10 And T = 12 Then SVtable817 = 27.06
        If D = 11 And T = 12 Then SVtable817 = 30
        If D = 12 And T = 12 Then SVtable817 = 35

        ' T = 13 adds 17.66 for gap 12, only 0.19 below gap 11, so the step between gaps keeps
        ' shrinking toward the flat pair at gaps 13 and 14.
        If D = 1 And T = 13 Then SVtable817 = 17.66
        If D = 2 And T = 13 Then SVtable817 = 17.85
        If D = 3 And T = 13 Then SVtable817 = 18.16
        If D = 4 And T = 13 Then SVtable817 = 18.6
        If D = 5 And T = 13 Then SVtable817 = 19.18
        If D = 6 And T = 13 Then SVtable817 = 19.93
        If D = 7 And T = 13 Then SVtable817 = 20.85
        If D = 8 And T = 13 Then SVtable817 = 21.99
        If D = 9 And T = 13 Then SVtable817 = 23.38
        If D = 10 And T = 13 Then SVtable817 = 25.05
        If D = 11 And T = 13 Then SVtable817 = 27.06
        If D = 12 And T = 13 Then SVtable817 = 30
        If D = 13 And T = 13 Then SVtable817 = 35

        ' T = 14 adds 17.58 for gap 13. It is 0.08 below gap 12, the smallest nonzero step
        ' anywhere in the table.
        If D = 1 And T = 14 Then SVtable817 = 17.58
        If D = 2 And T = 14 Then SVtable817 = 17.66
        If D = 3 And T = 14 Then SVtable817 = 17.85
        If D = 4 And T = 14 Then SVtable817 = 18.16
        If D = 5 And T = 14 Then SVtable817 = 18.6
        If D = 6 And T = 14 Then SVtable817 = 19.18
        If D = 7 And T = 14 Then SVtable817 = 19.93
        If D = 8 And T = 14 Then SVtable817 = 20.85
        If D = 9 And T = 14 Then SVtable817 = 21.99
        If D = 10 And T = 14 Then SVtable817 = 23.38
        If D = 11 And T = 14 Then SVtable817 = 25.05
        If D = 12 And T = 14 Then SVtable817 = 27.06
        If D = 13 And T = 14 Then SVtable817 = 30
        If D = 14 And T = 14 Then SVtable817 = 35

        ' 17.58 appears for both gap 14 and gap 13. It is the only repeated value in the sequence,
        ' and it shows up as two equal neighbours in every term from here on.
        If D = 1 And T = 15 Then SVtable817 = 17.58
        If D = 2 And T = 15 Then SVtable817 = 17.58
        If D = 3 And T = 15 Then SVtable817 = 17.66
        If D = 4 And T = 15 Then SVtable817 = 17.85
        If D = 5 And T = 15 Then SVtable817 = 18.16
        If D = 6 And T = 15 Then SVtable817 = 18.6
        If D = 7 And T = 15 Then SVtable817 = 19.18
        If D = 8 And T = 15 Then SVtable817 = 19.93
        If D = 9 And T = 15 Then SVtable817 = 20.85
        If D = 10 And T = 15 Then SVtable817 = 21.99
        If D = 11 And T = 15 Then SVtable817 = 23.38
        If D = 12 And T = 15 Then SVtable817 = 25.05
        If D = 13 And T = 15 Then SVtable817 = 27.06
        If D = 14 And T = 15 Then SVtable817 = 30
        If D = 15 And T = 15 Then SVtable817 = 35

        ' Each new term adds one new, smaller factor at D = 1 and shifts the earlier ones one row
        ' down. T = 16 adds 17.03 for a gap of 15.
        If D = 1 And T = 16 Then SVtable817 = 17.03
        ' After the flat pair the step grows again. The drop from 17.58 to 17.03 is 0.55, which is
        ' larger than each of the five steps from gap 9 to gap 14 just before it.
        If D = 2 And T = 16 Then SVtable817 = 17.58
        If D = 3 And T = 16 Then SVtable817 = 17.58
        If D = 4 And T = 16 Then SVtable817 = 17.66
        If D = 5 And T = 16 Then SVtable817 = 17.85
        If D = 6 And T = 16 Then SVtable817 = 18.16
        If D = 7 And T = 16 Then SVtable817 = 18.6
        If D = 8 And T = 16 Then SVtable817 = 19.18
        If D = 9 And T = 16 Then SVtable817 = 19.93
        If D = 10 And T = 16 Then SVtable817 = 20.85
        If D = 11 And T = 16 Then SVtable817 = 21.99
        If D = 12 And T = 16 Then SVtable817 = 23.38
        If D = 13 And T = 16 Then SVtable817 = 25.05
        If D = 14 And T = 16 Then SVtable817 = 27.06
        If D = 15 And T = 16 Then SVtable817 = 30
        If D = 16 And T = 16 Then SVtable817 = 35

        ' T = 17 adds 16.58 for gap 16. To find a pair's value, compute T - D: D = 5, T = 17 is a
        ' gap of 12 and gives 17.66.
        If D = 1 And T = 17 Then SVtable817 = 16.58
        If D = 2 And T = 17 Then SVtable817 = 17.03
        If D = 3 And T = 17 Then SVtable817 = 17.58
        If D = 4 And T = 17 Then SVtable817 = 17.58
        If D = 5 And T = 17 Then SVtable817 = 17.66
        If D = 6 And T = 17 Then SVtable817 = 17.85
        If D = 7 And T = 17 Then SVtable817 = 18.16
        If D = 8 And T = 17 Then SVtable817 = 18.6
        If D = 9 And T = 17 Then SVtable817 = 19.18
        If D = 10 And T = 17 Then SVtable817 = 19.93
        If D = 11 And T = 17 Then SVtable817 = 20.85
        If D = 12 And T = 17 Then SVtable817 = 21.99
        If D = 13 And T = 17 Then SVtable817 = 23.38
        If D = 14 And T = 17 Then SVtable817 = 25.05
        If D = 15 And T = 17 Then SVtable817 = 27.06
        If D = 16 And T = 17 Then SVtable817 = 30
        If D = 17 And T = 17 Then SVtable817 = 35

        ' T = 18 adds 16.22 for gap 17. The drops at D = 1 for terms 18 through 22 run 0.36, 0.29,
        ' 0.21, 0.17 and 0.13.
        If D = 1 And T = 18 Then SVtable817 = 16.22
        If D = 2 And T = 18 Then SVtable817 = 16.58
        If D = 3 And T = 18 Then SVtable817 = 17.03
        If D = 4 And T = 18 Then SVtable817 = 17.58
        If D = 5 And T = 18 Then SVtable817 = 17.58
        If D = 6 And T = 18 Then SVtable817 = 17.66
        If D = 7 And T = 18 Then SVtable817 = 17.85
        If D = 8 And T = 18 Then SVtable817 = 18.16
        If D = 9 And T = 18 Then SVtable817 = 18.6
        If D = 10 And T = 18 Then SVtable817 = 19.18
        If D = 11 And T = 18 Then SVtable817 = 19.93
        If D = 12 And T = 18 Then SVtable817 = 20.85
        If D = 13 And T = 18 Then SVtable817 = 21.99
        If D = 14 And T = 18 Then SVtable817 = 23.38
        If D = 15 And T = 18 Then SVtable817 = 25.05
        If D = 16 And T = 18 Then SVtable817 = 27.06
        If D = 17 And T = 18 Then SVtable817 = 30
        If D = 18 And T = 18 Then SVtable817 = 35

        ' D = 19 still gives 35 and D = 18 gives 30, so the top two rows of a term are the same
        ' whatever T is.
        If D = 1 And T = 19 Then SVtable817 = 15.93
        If D = 2 And T = 19 Then SVtable817 = 16.22
        If D = 3 And T = 19 Then SVtable817 = 16.58
        If D = 4 And T = 19 Then SVtable817 = 17.03
        If D = 5 And T = 19 Then SVtable817 = 17.58
        If D = 6 And T = 19 Then SVtable817 = 17.58
        If D = 7 And T = 19 Then SVtable817 = 17.66
        If D = 8 And T = 19 Then SVtable817 = 17.85
        If D = 9 And T = 19 Then SVtable817 = 18.16
        If D = 10 And T = 19 Then SVtable817 = 18.6
        If D = 11 And T = 19 Then SVtable817 = 19.18
        If D = 12 And T = 19 Then SVtable817 = 19.93
        If D = 13 And T = 19 Then SVtable817 = 20.85
        If D = 14 And T = 19 Then SVtable817 = 21.99
        If D = 15 And T = 19 Then SVtable817 = 23.38
        If D = 16 And T = 19 Then SVtable817 = 25.05
        If D = 17 And T = 19 Then SVtable817 = 27.06
        If D = 18 And T = 19 Then SVtable817 = 30
        If D = 19 And T = 19 Then SVtable817 = 35

        ' T = 20 adds 15.72 for gap 19. Here D = 6 and D = 7 are gaps 14 and 13, so both give
        ' 17.58.
        If D = 1 And T = 20 Then SVtable817 = 15.72
        If D = 2 And T = 20 Then SVtable817 = 15.93
        If D = 3 And T = 20 Then SVtable817 = 16.22
        If D = 4 And T = 20 Then SVtable817 = 16.58
        If D = 5 And T = 20 Then SVtable817 = 17.03
        If D = 6 And T = 20 Then SVtable817 = 17.58
        If D = 7 And T = 20 Then SVtable817 = 17.58
        If D = 8 And T = 20 Then SVtable817 = 17.66
        If D = 9 And T = 20 Then SVtable817 = 17.85
        If D = 10 And T = 20 Then SVtable817 = 18.16
        If D = 11 And T = 20 Then SVtable817 = 18.6
        If D = 12 And T = 20 Then SVtable817 = 19.18
        If D = 13 And T = 20 Then SVtable817 = 19.93
        If D = 14 And T = 20 Then SVtable817 = 20.85
        If D = 15 And T = 20 Then SVtable817 = 21.99
        If D = 16 And T = 20 Then SVtable817 = 23.38
        If D = 17 And T = 20 Then SVtable817 = 25.05
        If D = 18 And T = 20 Then SVtable817 = 27.06
        If D = 19 And T = 20 Then SVtable817 = 30
        If D = 20 And T = 20 Then SVtable817 = 35

        ' T = 21 adds 15.55 for gap 20. For example, D = 11, T = 21 is a gap of 10 and gives
        ' 18.16, the same as D = 1, T = 11.
        If D = 1 And T = 21 Then SVtable817 = 15.55
        If D = 2 And T = 21 Then SVtable817 = 15.72
        If D = 3 And T = 21 Then SVtable817 = 15.93
        If D = 4 And T = 21 Then SVtable817 = 16.22
        If D = 5 And T = 21 Then SVtable817 = 16.58
        If D = 6 And T = 21 Then SVtable817 = 17.03
        If D = 7 And T = 21 Then SVtable817 = 17.58
        If D = 8 And T = 21 Then SVtable817 = 17.58
        If D = 9 And T = 21 Then SVtable817 = 17.66
        If D = 10 And T = 21 Then SVtable817 = 17.85
        If D = 11 And T = 21 Then SVtable817 = 18.16
        If D = 12 And T = 21 Then SVtable817 = 18.6
        If D = 13 And T = 21 Then SVtable817 = 19.18
        If D = 14 And T = 21 Then SVtable817 = 19.93
        If D = 15 And T = 21 Then SVtable817 = 20.85
        If D = 16 And T = 21 Then SVtable817 = 21.99
        If D = 17 And T = 21 Then SVtable817 = 23.38
        If D = 18 And T = 21 Then SVtable817 = 25.05
        If D = 19 And T = 21 Then SVtable817 = 27.06
        If D = 20 And T = 21 Then SVtable817 = 30
        If D = 21 And T = 21 Then SVtable817 = 35

        ' T = 22 adds 15.42 for gap 21. At 0.13 below gap 20, this is the smallest of the late
        ' drops.
        If D = 1 And T = 22 Then SVtable817 = 15.42
        If D = 2 And T = 22 Then SVtable817 = 15.55
        If D = 3 And T = 22 Then SVtable817 = 15.72
        If D = 4 And T = 22 Then SVtable817 = 15.93
        If D = 5 And T = 22 Then SVtable817 = 16.22
        If D = 6 And T = 22 Then SVtable817 = 16.58
        If D = 7 And T = 22 Then SVtable817 = 17.03
        If D = 8 And T = 22 Then SVtable817 = 17.58
        If D = 9 And T = 22 Then SVtable817 = 17.58
        If D = 10 And T = 22 Then SVtable817 = 17.66
        If D = 11 And T = 22 Then SVtable817 = 17.85
        If D = 12 And T = 22 Then SVtable817 = 18.16
        If D = 13 And T = 22 Then SVtable817 = 18.6
        If D = 14 And T = 22 Then SVtable817 = 19.18
        If D = 15 And T = 22 Then SVtable817 = 19.93
        If D = 16 And T = 22 Then SVtable817 = 20.85
        If D = 17 And T = 22 Then SVtable817 = 21.99
        If D = 18 And T = 22 Then SVtable817 = 23.38
        If D = 19 And T = 22 Then SVtable817 = 25.05
        If D = 20 And T = 22 Then SVtable817 = 27.06
        If D = 21 And T = 22 Then SVtable817 = 30
        If D = 22 And T = 22 Then SVtable817 = 35

        ' T = 23 adds 15.28 for gap 22. The drops at D = 1 now grow slightly again: 0.14 here,
        ' 0.15 at T = 24 and 0.19 at T = 25.
        If D = 1 And T = 23 Then SVtable817 = 15.28
        If D = 2 And T = 23 Then SVtable817 = 15.42
        If D = 3 And T = 23 Then SVtable817 = 15.55
        If D = 4 And T = 23 Then SVtable817 = 15.72
        If D = 5 And T = 23 Then SVtable817 = 15.93
        If D = 6 And T = 23 Then SVtable817 = 16.22
        If D = 7 And T = 23 Then SVtable817 = 16.58
        If D = 8 And T = 23 Then SVtable817 = 17.03
        If D = 9 And T = 23 Then SVtable817 = 17.58
        If D = 10 And T = 23 Then SVtable817 = 17.58
        If D = 11 And T = 23 Then SVtable817 = 17.66
        If D = 12 And T = 23 Then SVtable817 = 17.85
        If D = 13 And T = 23 Then SVtable817 = 18.16
        If D = 14 And T = 23 Then SVtable817 = 18.6
        If D = 15 And T = 23 Then SVtable817 = 19.18
        If D = 16 And T = 23 Then SVtable817 = 19.93
        If D = 17 And T = 23 Then SVtable817 = 20.85
        If D = 18 And T = 23 Then SVtable817 = 21.99
        If D = 19 And T = 23 Then SVtable817 = 23.38
        If D = 20 And T = 23 Then SVtable817 = 25.05
        If D = 21 And T = 23 Then SVtable817 = 27.06
        If D = 22 And T = 23 Then SVtable817 = 30
        If D = 23 And T = 23 Then SVtable817 = 35

        ' T = 24 adds 15.13 for gap 23. Its 24 rows hold the factor for each gap from 0 to 23
        ' once, and 17.58 sits on two rows.
        If D = 1 And T = 24 Then SVtable817 = 15.13
        If D = 2 And T = 24 Then SVtable817 = 15.28
        If D = 3 And T = 24 Then SVtable817 = 15.42
        If D = 4 And T = 24 Then SVtable817 = 15.55
        If D = 5 And T = 24 Then SVtable817 = 15.72
        If D = 6 And T = 24 Then SVtable817 = 15.93
        If D = 7 And T = 24 Then SVtable817 = 16.22
        If D = 8 And T = 24 Then SVtable817 = 16.58
        If D = 9 And T = 24 Then SVtable817 = 17.03
        If D = 10 And T = 24 Then SVtable817 = 17.58
        If D = 11 And T = 24 Then SVtable817 = 17.58
        If D = 12 And T = 24 Then SVtable817 = 17.66
        If D = 13 And T = 24 Then SVtable817 = 17.85
        If D = 14 And T = 24 Then SVtable817 = 18.16
        If D = 15 And T = 24 Then SVtable817 = 18.6
        If D = 16 And T = 24 Then SVtable817 = 19.18
        If D = 17 And T = 24 Then SVtable817 = 19.93
        If D = 18 And T = 24 Then SVtable817 = 20.85
        If D = 19 And T = 24 Then SVtable817 = 21.99
        If D = 20 And T = 24 Then SVtable817 = 23.38
        If D = 21 And T = 24 Then SVtable817 = 25.05
        If D = 22 And T = 24 Then SVtable817 = 27.06
        If D = 23 And T = 24 Then SVtable817 = 30
        If D = 24 And T = 24 Then SVtable817 = 35

        ' Last term listed. T above 25 returns 0 for every D.
        If D = 1 And T = 25 Then SVtable817 = 14.94
        ' For example, D = 20, T = 25 is a gap of 5 and gives 21.99, the same as D = 5, T = 10.
        If D = 2 And T = 25 Then SVtable817 = 15.13
        If D = 3 And T = 25 Then SVtable817 = 15.28
        If D = 4 And T = 25 Then SVtable817 = 15.42
        If D = 5 And T = 25 Then SVtable817 = 15.55
        If D = 6 And T = 25 Then SVtable817 = 15.72
        If D = 7 And T = 25 Then SVtable817 = 15.93
        If D = 8 And T = 25 Then SVtable817 = 16.22
        If D = 9 And T = 25 Then SVtable817 = 16.58
        If D = 10 And T = 25 Then SVtable817 = 17.03
        If D = 11 And T = 25 Then SVtable817 = 17.58
        If D = 12 And T = 25 Then SVtable817 = 17.58
        If D = 13 And T = 25 Then SVtable817 = 17.66
        If D = 14 And T = 25 Then SVtable817 = 17.85
        If D = 15 And T = 25 Then SVtable817 = 18.16
        If D = 16 And T = 25 Then SVtable817 = 18.6
        If D = 17 And T = 25 Then SVtable817 = 19.18
        If D = 18 And T = 25 Then SVtable817 = 19.93
        If D = 19 And T = 25 Then SVtable817 = 20.85
        If D = 20 And T = 25 Then SVtable817 = 21.99
        If D = 21 And T = 25 Then SVtable817 = 23.38
        If D = 22 And T = 25 Then SVtable817 = 25.05
        If D = 23 And T = 25 Then SVtable817 = 27.06
        If D = 24 And T = 25 Then SVtable817 = 30
        If D = 25 And T = 25 Then SVtable817 = 35

    End Function

    ''' <summary>
    ''' Loan percentage for Y and term T, in three term bands: 10 to 15, 16 to 20 and 21 to 25. Y =
    ''' 1, Y above the top of the band, and T outside 10 to 25 all return 0.
    ''' </summary>
    Public Shared Function LoanTable817(Y As Integer, T As Integer) As Double
        ' Nothing sets the Double result to 0. Since no row assigns 0, a 0 return always marks an
        ' unmatched Y or T.
        LoanTable817 = Nothing
        ' Y is checked only against the band's upper end, not against T itself, so T = 12 with Y =
        ' 14 returns 90. This band reaches the 90 cap at Y = 7.
        If Y = 2 And T >= 10 And T <= 15 Then LoanTable817 = 55
        ' Steps in this band are 5, except for two 10-point jumps: 65 to 75 from Y = 4 to Y = 5,
        ' and 80 to 90 from Y = 6 to Y = 7.
        If Y = 3 And T >= 10 And T <= 15 Then LoanTable817 = 60
        If Y = 4 And T >= 10 And T <= 15 Then LoanTable817 = 65
        If Y = 5 And T >= 10 And T <= 15 Then LoanTable817 = 75
        If Y = 6 And T >= 10 And T <= 15 Then LoanTable817 = 80
        If Y = 7 And T >= 10 And T <= 15 Then LoanTable817 = 90
        If Y = 8 And T >= 10 And T <= 15 Then LoanTable817 = 90
        If Y = 9 And T >= 10 And T <= 15 Then LoanTable817 = 90
        If Y = 10 And T >= 10 And T <= 15 Then LoanTable817 = 90
        If Y = 11 And T >= 10 And T <= 15 Then LoanTable817 = 90
        If Y = 12 And T >= 10 And T <= 15 Then LoanTable817 = 90
        If Y = 13 And T >= 10 And T <= 15 Then LoanTable817 = 90
        If Y = 14 And T >= 10 And T <= 15 Then LoanTable817 = 90
        ' Y = 15 is this band's last row. So Y = 16 with T = 15 returns 0, while Y = 16 with T =
        ' 16 returns 90 from the next band.
        If Y = 15 And T >= 10 And T <= 15 Then LoanTable817 = 90

        ' This band starts lower, at 40 for Y = 2, and reaches 90 at Y = 10. Y up to 20 is
        ' accepted for any T in the band.
        If Y = 2 And T >= 16 And T <= 20 Then LoanTable817 = 40
        ' The three T ranges do not overlap and each Y appears once per band, so at most one row
        ' can match any pair. Reordering the lines would not change a result.
        If Y = 3 And T >= 16 And T <= 20 Then LoanTable817 = 45
        If Y = 4 And T >= 16 And T <= 20 Then LoanTable817 = 50
        If Y = 5 And T >= 16 And T <= 20 Then LoanTable817 = 55
        If Y = 6 And T >= 16 And T <= 20 Then LoanTable817 = 60
        If Y = 7 And T >= 16 And T <= 20 Then LoanTable817 = 65
        ' In this band the 10-point jumps fall at 65 to 75 (Y = 7 to 8) and 80 to 90 (Y = 9 to
        ' 10). For example, T = 18 with Y = 8 gives 75.
        If Y = 8 And T >= 16 And T <= 20 Then LoanTable817 = 75
        If Y = 9 And T >= 16 And T <= 20 Then LoanTable817 = 80
        If Y = 10 And T >= 16 And T <= 20 Then LoanTable817 = 90
        If Y = 11 And T >= 16 And T <= 20 Then LoanTable817 = 90
        If Y = 12 And T >= 16 And T <= 20 Then LoanTable817 = 90
        If Y = 13 And T >= 16 And T <= 20 Then LoanTable817 = 90
        If Y = 14 And T >= 16 And T <= 20 Then LoanTable817 = 90
        If Y = 15 And T >= 16 And T <= 20 Then LoanTable817 = 90
        If Y = 16 And T >= 16 And T <= 20 Then LoanTable817 = 90
        If Y = 17 And T >= 16 And T <= 20 Then LoanTable817 = 90
        If Y = 18 And T >= 16 And T <= 20 Then LoanTable817 = 90
        If Y = 19 And T >= 16 And T <= 20 Then LoanTable817 = 90
        ' Crossing a band edge lowers the result for the same Y. Y = 5 gives 75 at T = 15, 55 at T
        ' = 16 and 40 at T = 21.
        If Y = 20 And T >= 16 And T <= 20 Then LoanTable817 = 90

        ' This band starts at 30 for both Y = 2 and Y = 3 and reaches 90 at Y = 13.
        If Y = 2 And T >= 21 And T <= 25 Then LoanTable817 = 30
        ' Y = 2 and Y = 3 share 30. After that each step is 5 up to 70 at Y = 11, followed by two
        ' 10-point jumps to 80 and 90.
        If Y = 3 And T >= 21 And T <= 25 Then LoanTable817 = 30
        If Y = 4 And T >= 21 And T <= 25 Then LoanTable817 = 35
        If Y = 5 And T >= 21 And T <= 25 Then LoanTable817 = 40
        If Y = 6 And T >= 21 And T <= 25 Then LoanTable817 = 45
        If Y = 7 And T >= 21 And T <= 25 Then LoanTable817 = 50
        If Y = 8 And T >= 21 And T <= 25 Then LoanTable817 = 55
        If Y = 9 And T >= 21 And T <= 25 Then LoanTable817 = 60
        If Y = 10 And T >= 21 And T <= 25 Then LoanTable817 = 65
        If Y = 11 And T >= 21 And T <= 25 Then LoanTable817 = 70
        If Y = 12 And T >= 21 And T <= 25 Then LoanTable817 = 80
        If Y = 13 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 14 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 15 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 16 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 17 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 18 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 19 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 20 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 21 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 22 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 23 And T >= 21 And T <= 25 Then LoanTable817 = 90
        If Y = 24 And T >= 21 And T <= 25 Then LoanTable817 = 90
        ' Y = 25 is the highest Y accepted in any band, so Y = 26 or more returns 0 for every T.
        If Y = 25 And T >= 21 And T <= 25 Then LoanTable817 = 90
    End Function
    ''' <summary>
    ''' D is a Double compared with =, so only 0 and exact multiples of 0.25 from 1 to 14.75 hit a
    ''' row. Quarters are exact in binary floating point, but a value such as 2.3, or a computed
    ''' result like 2.2499999, falls through to 0. D from 0.25 to 0.75, anything from 15 up, and
    ''' negatives also return 0.
    ''' </summary>
    Public Shared Function SV816(D As Double) As Double
        ' Nothing starts the result at 0, and no row assigns 0, so 0 marks an unlisted D. D = 0
        ' itself returns 70, not 0.
        SV816 = Nothing
        ' D = 0 has its own value, 70, which is below every other listed factor.
        If D = 0 Then SV816 = 70
        ' From 1 to 2.75 each quarter adds 1.25, reaching 99 at 2.75. That is the largest value
        ' this function returns.
        If D = 1 Then SV816 = 90.25
        If D = 1.25 Then SV816 = 91.5
        If D = 1.5 Then SV816 = 92.75
        If D = 1.75 Then SV816 = 94
        If D = 2 Then SV816 = 95.25
        If D = 2.25 Then SV816 = 96.5
        If D = 2.5 Then SV816 = 97.75
        If D = 2.75 Then SV816 = 99
        ' The factor drops back at 3, 6, 9 and 12 (here from 99 to 84), so values do not rise with
        ' D across those points. Between them each quarter adds 1.25. For example, D = 4.5 is six
        ' quarters past 3, giving 84 + 6 × 1.25 = 91.5.
        If D = 3 Then SV816 = 84
        If D = 3.25 Then SV816 = 85.25
        If D = 3.5 Then SV816 = 86.5
        If D = 3.75 Then SV816 = 87.75
        ' D = 4 is four quarters past 3, so it gives 84 + 4 × 1.25 = 89.
        If D = 4 Then SV816 = 89
        ' Several D share a factor: 4.25 gives 90.25, the same as D = 1 and D = 11.
        If D = 4.25 Then SV816 = 90.25
        If D = 4.5 Then SV816 = 91.5
        If D = 4.75 Then SV816 = 92.75
        If D = 5 Then SV816 = 94
        If D = 5.25 Then SV816 = 95.25
        If D = 5.5 Then SV816 = 96.5
        If D = 5.75 Then SV816 = 97.75
        ' Each restart is 1 lower than the one before: 84 at 3, 83 at 6, 82 at 9 and 81 at 12.
        ' From 6 the quarter step is again 1.25, so D = 7 gives 83 + 4 × 1.25 = 88.
        If D = 6 Then SV816 = 83
        If D = 6.25 Then SV816 = 84.25
        If D = 6.5 Then SV816 = 85.5
        If D = 6.75 Then SV816 = 86.75
        If D = 7 Then SV816 = 88
        If D = 7.25 Then SV816 = 89.25
        If D = 7.5 Then SV816 = 90.5
        If D = 7.75 Then SV816 = 91.75
        If D = 8 Then SV816 = 93
        If D = 8.25 Then SV816 = 94.25
        If D = 8.5 Then SV816 = 95.5
        ' 8.75 ends this block at 96.75. The next quarter, 9, drops to 82.
        If D = 8.75 Then SV816 = 96.75
        ' From 9 to 10.75 each quarter adds only 1. From 11 to 11.75 the step returns to 1.25, so
        ' the value goes from 89 to 90.25 at 11.
        If D = 9 Then SV816 = 82
        ' For example, D = 10.5 is six quarters past 9, giving 82 + 6 × 1 = 88, the same value as
        ' D = 7.
        If D = 9.25 Then SV816 = 83
        If D = 9.5 Then SV816 = 84
        If D = 9.75 Then SV816 = 85
        If D = 10 Then SV816 = 86
        If D = 10.25 Then SV816 = 87
        If D = 10.5 Then SV816 = 88
        If D = 10.75 Then SV816 = 89
        If D = 11 Then SV816 = 90.25
        If D = 11.25 Then SV816 = 91.5
        If D = 11.5 Then SV816 = 92.75
        ' The rows from 11 to 11.75 repeat the values for 1 to 1.75 exactly: 90.25, 91.5, 92.75
        ' and 94.
        If D = 11.75 Then SV816 = 94
        ' From 12 on each quarter adds 1.5, ending at 97.5 for 14.75, the last listed value.
        If D = 12 Then SV816 = 81
        ' For example, D = 13.5 is six quarters past 12, giving 81 + 6 × 1.5 = 90.
        If D = 12.25 Then SV816 = 82.5
        If D = 12.5 Then SV816 = 84
        If D = 12.75 Then SV816 = 85.5
        If D = 13 Then SV816 = 87
        If D = 13.25 Then SV816 = 88.5
        If D = 13.5 Then SV816 = 90
        If D = 13.75 Then SV816 = 91.5
        If D = 14 Then SV816 = 93
        If D = 14.25 Then SV816 = 94.5
        If D = 14.5 Then SV816 = 96
        ' Anything above 14.75, such as 14.8 or 15, matches no row and returns 0.
        If D = 14.75 Then SV816 = 97.5
    End Function
    ''' <summary>
    ''' Factor for A. Listed for A from 15 to 98, where it rises with every step of A. A below 15,
    ''' including 0 and negatives, returns 0, while every A of 99 or more returns 98.26.
    ''' </summary>
    Public Shared Function FindSVFactor149(A As Integer) As Double
        ' This starting 0 is what A below 15 returns, since no row matches there.
        FindSVFactor149 = 0
        ' Splitting on 99 sends any larger A, however high, to the single top value instead of 0.
        If A < 99 Then
            ' Each A from 15 to 98 has its own row with no gaps, so inside this branch every A of
            ' 15 or more matches exactly one line.
            If A = 15 Then FindSVFactor149 = 3.22
            ' Early steps are small and grow slowly: 0.13 from 15 to 16, 0.14 to 17, 0.16 to 18,
            ' and 0.2 from 19 to 20.
            If A = 16 Then FindSVFactor149 = 3.35
            If A = 17 Then FindSVFactor149 = 3.49
            If A = 18 Then FindSVFactor149 = 3.65
            If A = 19 Then FindSVFactor149 = 3.83
            If A = 20 Then FindSVFactor149 = 4.03
            If A = 21 Then FindSVFactor149 = 4.24
            If A = 22 Then FindSVFactor149 = 4.48
            If A = 23 Then FindSVFactor149 = 4.74
            If A = 24 Then FindSVFactor149 = 5.02
            If A = 25 Then FindSVFactor149 = 5.33
            If A = 26 Then FindSVFactor149 = 5.66
            If A = 27 Then FindSVFactor149 = 6.01
            If A = 28 Then FindSVFactor149 = 6.39
            If A = 29 Then FindSVFactor149 = 6.8
            If A = 30 Then FindSVFactor149 = 7.23
            If A = 31 Then FindSVFactor149 = 7.7
            If A = 32 Then FindSVFactor149 = 8.2
            If A = 33 Then FindSVFactor149 = 8.73
            If A = 34 Then FindSVFactor149 = 9.29
            If A = 35 Then FindSVFactor149 = 9.88
            If A = 36 Then FindSVFactor149 = 10.51
            If A = 37 Then FindSVFactor149 = 11.18
            If A = 38 Then FindSVFactor149 = 11.9
            If A = 39 Then FindSVFactor149 = 12.65
            If A = 40 Then FindSVFactor149 = 13.45
            If A = 41 Then FindSVFactor149 = 14.3
            If A = 42 Then FindSVFactor149 = 15.18
            If A = 43 Then FindSVFactor149 = 16.1
            If A = 44 Then FindSVFactor149 = 17.06
            If A = 45 Then FindSVFactor149 = 18.06
            If A = 46 Then FindSVFactor149 = 19.1
            If A = 47 Then FindSVFactor149 = 20.18
            If A = 48 Then FindSVFactor149 = 21.3
            If A = 49 Then FindSVFactor149 = 22.45
            ' A = 50 gives 23.64, more than seven times the 3.22 at A = 15.
            If A = 50 Then FindSVFactor149 = 23.64
            If A = 51 Then FindSVFactor149 = 24.87
            If A = 52 Then FindSVFactor149 = 26.14
            If A = 53 Then FindSVFactor149 = 27.44
            If A = 54 Then FindSVFactor149 = 28.77
            If A = 55 Then FindSVFactor149 = 30.14
            If A = 56 Then FindSVFactor149 = 31.53
            If A = 57 Then FindSVFactor149 = 32.95
            If A = 58 Then FindSVFactor149 = 34.4
            If A = 59 Then FindSVFactor149 = 35.87
            If A = 60 Then FindSVFactor149 = 37.36
            If A = 61 Then FindSVFactor149 = 38.88
            If A = 62 Then FindSVFactor149 = 40.4
            If A = 63 Then FindSVFactor149 = 41.94
            If A = 64 Then FindSVFactor149 = 43.49
            ' Below 94 the widest step is 1.57, from 65 to 66. Steps stay near 1.55 from 63 to 70,
            ' then shrink.
            If A = 65 Then FindSVFactor149 = 45.05
            If A = 66 Then FindSVFactor149 = 46.62
            If A = 67 Then FindSVFactor149 = 48.18
            If A = 68 Then FindSVFactor149 = 49.74
            ' A = 69 gives 51.3, the first value above 50, while A = 68 gives 49.74.
            If A = 69 Then FindSVFactor149 = 51.3
            If A = 70 Then FindSVFactor149 = 52.85
            If A = 71 Then FindSVFactor149 = 54.39
            If A = 72 Then FindSVFactor149 = 55.92
            If A = 73 Then FindSVFactor149 = 57.43
            If A = 74 Then FindSVFactor149 = 58.92
            If A = 75 Then FindSVFactor149 = 60.38
            If A = 76 Then FindSVFactor149 = 61.82
            If A = 77 Then FindSVFactor149 = 63.24
            If A = 78 Then FindSVFactor149 = 64.62
            If A = 79 Then FindSVFactor149 = 65.98
            If A = 80 Then FindSVFactor149 = 67.3
            If A = 81 Then FindSVFactor149 = 68.58
            If A = 82 Then FindSVFactor149 = 69.83
            If A = 83 Then FindSVFactor149 = 71.04
            If A = 84 Then FindSVFactor149 = 72.21
            If A = 85 Then FindSVFactor149 = 73.35
            If A = 86 Then FindSVFactor149 = 74.44
            ' From 86 to 93 each step lies between 0.98 and 1.06. The step then rises to 1.3 from
            ' 93 to 94.
            If A = 87 Then FindSVFactor149 = 75.5
            If A = 88 Then FindSVFactor149 = 76.52
            If A = 89 Then FindSVFactor149 = 77.54
            If A = 90 Then FindSVFactor149 = 78.52
            If A = 91 Then FindSVFactor149 = 79.52
            If A = 92 Then FindSVFactor149 = 80.51
            If A = 93 Then FindSVFactor149 = 81.53
            If A = 94 Then FindSVFactor149 = 82.83
            ' Steps widen near the top of the table: 1.14 from 94 to 95, 2.16 to 96, 2.11 to 97,
            ' 4.86 to 98, and 5.16 from 98 to the value for 99 and above.
            If A = 95 Then FindSVFactor149 = 83.97
            If A = 96 Then FindSVFactor149 = 86.13
            If A = 97 Then FindSVFactor149 = 88.24
            If A = 98 Then FindSVFactor149 = 93.1
        Else
            ' A = 99 and every larger Integer land here. Because A is only compared, any value of
            ' A is accepted, and the result stops rising at 98.26.
            FindSVFactor149 = 98.26
        End If
    End Function
End Class
