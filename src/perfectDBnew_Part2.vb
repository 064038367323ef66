Imports System.Data.SqlClient
Imports PdfSharp
Imports System.Drawing.Printing

Partial Module perfectDBnew_Part2


    Partial Class AgeExtraTables


        ''' <summary>
        ''' AE814 returns a rate for age A and term T from a fixed grid. Ages 8 to 74 and terms 2 to
        ''' 35 each have a test of their own. Any other pair matches nothing and returns 0.0,
        ''' because a Double function result starts at zero and no statement assigns it. Nonzero
        ''' rates occur only where 20 &lt;= A + T &lt;= 75. For example, AE814(40, 10) gives 0.5,
        ''' AE814(74, 2) gives 0.0 since 74 + 2 = 76, and AE814(7, 12) and AE814(30, 1) give 0.0
        ''' because no test names age 7 or term 1.
        ''' </summary>
        Public Shared Function AE814(ByVal A As Integer, ByVal T As Integer) As Double

            ' Each cell is a separate If, with no ElseIf and no early Exit Function. All 2278
            ' tests (67 ages times 34 terms) run on every call, and the last test that matches
            ' sets the result. No pair appears twice, so order does not matter today, but a second
            ' cell for an existing pair placed further down would silently override the first.
            If A = 8 And T = 2 Then
                ' A Double function result starts at 0.0, so this assignment leaves the result
                ' where it already was. For (8, 2) the call returns the same 0.0 with or without
                ' this cell. Deleting any 0.0 cell in the grid changes no result, because no other
                ' test names the same pair. Turning a zero cell into a nonzero value changes the
                ' result for that one pair only.
                AE814 = 0.0
            End If
            ' VB's And evaluates both comparisons even when the first is False. Each If here also
            ' stands alone, so a call for (9, 2) still runs every later test in the method. Only
            ' the assignment inside a matching If has any effect. Since 9 + 2 = 11 is below 20,
            ' this cell holds 0.0.
            If A = 9 And T = 2 Then
                AE814 = 0.0
            End If
            ' Each test compares exact Integer values, so age and term are never rounded or
            ' bucketed. The method never interpolates between neighbouring cells, and the result
            ' is exactly the literal written in the one matching cell. For example, (10, 2)
            ' returns 0.0 from this cell and (11, 2) returns 0.0 from the next, with nothing in
            ' between.
            If A = 10 And T = 2 Then
                AE814 = 0.0
            End If
            ' Literals such as 0.1 and 0.15 are held as the nearest binary Double, not as exact
            ' decimals. Each call returns the very literal written in its cell. A caller that adds
            ' several rates and compares the sum with = may still see a tiny difference from the
            ' decimal it expects.
            If A = 11 And T = 2 Then
                AE814 = 0.0
            End If
            ' The method is Shared and reads or writes no field. It keeps no state between calls,
            ' so two calls with the same pair always return the same value, and calls running at
            ' the same time cannot affect each other.
            If A = 12 And T = 2 Then
                AE814 = 0.0
            End If
            ' Nothing in the method computes A + T. The band of nonzero rates exists only because
            ' of which cells hold nonzero literals. Moving the edge of the band for a term means
            ' editing the cells of that term one by one.
            If A = 13 And T = 2 Then
                AE814 = 0.0
            End If
            ' No arithmetic is done on A or T, so no input can overflow. Negative ages, zero, or
            ' values such as 1000 simply match no test, and the result stays at its starting 0.0.
            If A = 14 And T = 2 Then
                AE814 = 0.0
            End If
            ' Within term 2, no cell is lower than the cell for the age before it, up to the zero
            ' at age 74. A caller stepping age upward from 18 to 73 with term 2 therefore sees a
            ' result that never falls.
            If A = 15 And T = 2 Then
                AE814 = 0.0
            End If
            If A = 16 And T = 2 Then
                AE814 = 0.0
            End If
            ' Age 17 is the last leading zero for term 2, since 17 + 2 = 19. One age later the sum
            ' reaches 20 and the rate jumps from 0.0 to 0.1. A caller stepping age upward sees the
            ' first nonzero result appear between these two cells.
            If A = 17 And T = 2 Then
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 2, at 18 + 2 = 20, the lower edge of the
            ' band. It opens at 0.1 and moves to 0.15 at age 19.
            If A = 18 And T = 2 Then
                AE814 = 0.1
            End If
            ' From age 19 through age 33, every cell of term 2 holds 0.15. That is fifteen cells
            ' in a row, the longest flat run in this block. AE814(19, 2) and AE814(33, 2)
            ' therefore both return 0.15.
            If A = 19 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 20 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 21 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 22 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 23 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 24 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 25 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 26 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 27 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 28 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 29 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 30 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 31 And T = 2 Then
                AE814 = 0.15
            End If
            If A = 32 And T = 2 Then
                AE814 = 0.15
            End If
            ' Age 33 is the last cell of the 0.15 run. The next cell, age 34, moves to 0.2. So
            ' AE814(33, 2) gives 0.15 and AE814(34, 2) gives 0.2, a step of 0.05.
            If A = 33 And T = 2 Then
                AE814 = 0.15
            End If
            ' Ages 34 to 38 hold 0.2, five cells. Term 3 also gives 0.2 at age 34, so at this age
            ' terms 2 and 3 return the same rate.
            If A = 34 And T = 2 Then
                AE814 = 0.2
            End If
            If A = 35 And T = 2 Then
                AE814 = 0.2
            End If
            If A = 36 And T = 2 Then
                AE814 = 0.2
            End If
            If A = 37 And T = 2 Then
                AE814 = 0.2
            End If
            If A = 38 And T = 2 Then
                AE814 = 0.2
            End If
            ' Age 39 opens a run of 0.25 that lasts three cells, ages 39 to 41. Ages 42 and 43
            ' then share 0.3, and after that the rate rises at every age.
            If A = 39 And T = 2 Then
                AE814 = 0.25
            End If
            ' At age 40, term 2 gives 0.25. The same age gives 0.3 for term 3, 0.5 for term 10 and
            ' 1.55 for term 35, so at this age a longer term never gives a lower rate.
            If A = 40 And T = 2 Then
                AE814 = 0.25
            End If
            If A = 41 And T = 2 Then
                AE814 = 0.25
            End If
            If A = 42 And T = 2 Then
                AE814 = 0.3
            End If
            If A = 43 And T = 2 Then
                AE814 = 0.3
            End If
            ' From age 44 to age 50, each age adds exactly 0.05: 0.35, 0.4, 0.45, 0.5, 0.55, 0.6,
            ' 0.65. AE814(47, 2) gives 0.5, the midpoint of that run.
            If A = 44 And T = 2 Then
                AE814 = 0.35
            End If
            If A = 45 And T = 2 Then
                AE814 = 0.4
            End If
            If A = 46 And T = 2 Then
                AE814 = 0.45
            End If
            If A = 47 And T = 2 Then
                AE814 = 0.5
            End If
            If A = 48 And T = 2 Then
                AE814 = 0.55
            End If
            If A = 49 And T = 2 Then
                AE814 = 0.6
            End If
            If A = 50 And T = 2 Then
                AE814 = 0.65
            End If
            ' At age 51 the yearly step widens. Ages 51 to 54 take steps of 0.1, 0.05, 0.1 and
            ' 0.05 (0.75, 0.8, 0.9, 0.95). From age 55 to 61, every step is 0.1.
            If A = 51 And T = 2 Then
                AE814 = 0.75
            End If
            If A = 52 And T = 2 Then
                AE814 = 0.8
            End If
            If A = 53 And T = 2 Then
                AE814 = 0.9
            End If
            If A = 54 And T = 2 Then
                AE814 = 0.95
            End If
            ' Age 55 is the first age where term 2 reaches 1.0 or more, at 1.05; age 54 gives
            ' 0.95. Longer terms get there at younger ages. Term 3 reaches 1.0 at age 52, and term
            ' 10 at age 47.
            If A = 55 And T = 2 Then
                AE814 = 1.05
            End If
            If A = 56 And T = 2 Then
                AE814 = 1.15
            End If
            If A = 57 And T = 2 Then
                AE814 = 1.25
            End If
            If A = 58 And T = 2 Then
                AE814 = 1.35
            End If
            If A = 59 And T = 2 Then
                AE814 = 1.45
            End If
            If A = 60 And T = 2 Then
                AE814 = 1.55
            End If
            If A = 61 And T = 2 Then
                AE814 = 1.65
            End If
            ' Age 62 starts a run of 0.15 steps: 1.65 to 1.8, then 1.95, then 2.1 at age 64. The
            ' steps grow to 0.2 at ages 65 to 67, so term 2 rises faster as age nears the top of
            ' the band.
            If A = 62 And T = 2 Then
                AE814 = 1.8
            End If
            If A = 63 And T = 2 Then
                AE814 = 1.95
            End If
            If A = 64 And T = 2 Then
                AE814 = 2.1
            End If
            ' AE814(65, 2) gives 2.3. At the same age, term 4 gives 3.2 and term 5 gives 3.5. So
            ' at age 65 the rate gains 1.2 between term 2 and term 5.
            If A = 65 And T = 2 Then
                AE814 = 2.3
            End If
            If A = 66 And T = 2 Then
                AE814 = 2.5
            End If
            If A = 67 And T = 2 Then
                AE814 = 2.7
            End If
            ' Age 68 gives 2.95, a step of 0.25 from 2.7. The steps then run 0.3, 0.3, 0.35 and
            ' 0.35 up to 4.25 at age 72. The last ages of term 2 therefore move the result the
            ' most.
            If A = 68 And T = 2 Then
                AE814 = 2.95
            End If
            If A = 69 And T = 2 Then
                AE814 = 3.25
            End If
            If A = 70 And T = 2 Then
                AE814 = 3.55
            End If
            If A = 71 And T = 2 Then
                AE814 = 3.9
            End If
            ' Age 72 gives 4.25 for term 2 but 5.4 for term 3, whose last nonzero cell is also age
            ' 72. Term 4 already gives 0.0 at age 72, because 72 + 4 = 76.
            If A = 72 And T = 2 Then
                AE814 = 4.25
            End If
            ' This is the last nonzero cell for term 2, at 73 + 2 = 75, the upper edge of the
            ' band. The 4.65 here is a step of 0.4 up from the 4.25 at age 72.
            If A = 73 And T = 2 Then
                AE814 = 4.65
            End If
            ' Because 74 + 2 = 76, this cell holds 0.0, the same result an unmatched pair gives. A
            ' caller stepping age up by one sees term 2 fall from 4.65 straight to zero here.
            If A = 74 And T = 2 Then
                AE814 = 0.0
            End If
            ' In the term 3 block, ages 8 to 16 hold 0.0 (16 + 3 = 19, below 20). Ages 17 to 72
            ' carry rates, 56 cells. Ages 73 and 74 hold 0.0 because 73 + 3 = 76.
            If A = 8 And T = 3 Then
                AE814 = 0.0
            End If
            ' Term 3's leading zero cells run from age 8 to 16. AE814(9, 3) returns 0.0 both
            ' through this cell and through the starting value, since 9 + 3 = 12 is below 20.
            If A = 9 And T = 3 Then
                AE814 = 0.0
            End If
            If A = 10 And T = 3 Then
                AE814 = 0.0
            End If
            If A = 11 And T = 3 Then
                AE814 = 0.0
            End If
            If A = 12 And T = 3 Then
                AE814 = 0.0
            End If
            If A = 13 And T = 3 Then
                AE814 = 0.0
            End If
            If A = 14 And T = 3 Then
                AE814 = 0.0
            End If
            If A = 15 And T = 3 Then
                AE814 = 0.0
            End If
            If A = 16 And T = 3 Then
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 3, at 17 + 3 = 20. Unlike term 2, this block
            ' opens at 0.15 rather than 0.1.
            If A = 17 And T = 3 Then
                AE814 = 0.15
            End If
            If A = 18 And T = 3 Then
                AE814 = 0.15
            End If
            If A = 19 And T = 3 Then
                AE814 = 0.15
            End If
            If A = 20 And T = 3 Then
                AE814 = 0.15
            End If
            If A = 21 And T = 3 Then
                AE814 = 0.15
            End If
            If A = 22 And T = 3 Then
                AE814 = 0.15
            End If
            If A = 23 And T = 3 Then
                AE814 = 0.15
            End If
            If A = 24 And T = 3 Then
                AE814 = 0.15
            End If
            If A = 25 And T = 3 Then
                AE814 = 0.15
            End If
            ' Age 26 starts a run of 0.2 that covers ten cells, ages 26 to 35. Nine cells of 0.15
            ' come before it, ages 17 to 25. So term 3 stays at or below 0.2 up to age 35.
            If A = 26 And T = 3 Then
                AE814 = 0.2
            End If
            If A = 27 And T = 3 Then
                AE814 = 0.2
            End If
            If A = 28 And T = 3 Then
                AE814 = 0.2
            End If
            If A = 29 And T = 3 Then
                AE814 = 0.2
            End If
            If A = 30 And T = 3 Then
                AE814 = 0.2
            End If
            If A = 31 And T = 3 Then
                AE814 = 0.2
            End If
            If A = 32 And T = 3 Then
                AE814 = 0.2
            End If
            If A = 33 And T = 3 Then
                AE814 = 0.2
            End If
            If A = 34 And T = 3 Then
                AE814 = 0.2
            End If
            If A = 35 And T = 3 Then
                AE814 = 0.2
            End If
            ' Ages 36 to 38 hold 0.25, ages 39 and 40 hold 0.3, and ages 41 and 42 hold 0.35.
            ' After age 42 each age gets its own value, starting with 0.4 at age 43.
            If A = 36 And T = 3 Then
                AE814 = 0.25
            End If
            If A = 37 And T = 3 Then
                AE814 = 0.25
            End If
            If A = 38 And T = 3 Then
                AE814 = 0.25
            End If
            If A = 39 And T = 3 Then
                AE814 = 0.3
            End If
            If A = 40 And T = 3 Then
                AE814 = 0.3
            End If
            If A = 41 And T = 3 Then
                AE814 = 0.35
            End If
            If A = 42 And T = 3 Then
                AE814 = 0.35
            End If
            If A = 43 And T = 3 Then
                AE814 = 0.4
            End If
            If A = 44 And T = 3 Then
                AE814 = 0.45
            End If
            If A = 45 And T = 3 Then
                AE814 = 0.5
            End If
            If A = 46 And T = 3 Then
                AE814 = 0.55
            End If
            If A = 47 And T = 3 Then
                AE814 = 0.6
            End If
            If A = 48 And T = 3 Then
                AE814 = 0.65
            End If
            ' Age 49 gives 0.75, a step of 0.1 from the 0.65 at age 48. It is the first step in
            ' term 3 larger than 0.05. Age 50 steps another 0.1, to 0.85.
            If A = 49 And T = 3 Then
                AE814 = 0.75
            End If
            If A = 50 And T = 3 Then
                AE814 = 0.85
            End If
            If A = 51 And T = 3 Then
                AE814 = 0.9
            End If
            ' Term 3 first reaches 1.0 at age 52, three ages before term 2 does. From age 52 to 56
            ' the rate rises by exactly 0.1 at each age: 1.0, 1.1, 1.2, 1.3, 1.4.
            If A = 52 And T = 3 Then
                AE814 = 1.0
            End If
            If A = 53 And T = 3 Then
                AE814 = 1.1
            End If
            If A = 54 And T = 3 Then
                AE814 = 1.2
            End If
            If A = 55 And T = 3 Then
                AE814 = 1.3
            End If
            If A = 56 And T = 3 Then
                AE814 = 1.4
            End If
            ' Age 57 gives 1.55, a step of 0.15 from 1.4. After one step of 0.1 to 1.65 at age 58,
            ' the steps stay at 0.15 through age 62: 1.8, 1.95, 2.1, 2.25.
            If A = 57 And T = 3 Then
                AE814 = 1.55
            End If
            If A = 58 And T = 3 Then
                AE814 = 1.65
            End If
            If A = 59 And T = 3 Then
                AE814 = 1.8
            End If
            If A = 60 And T = 3 Then
                AE814 = 1.95
            End If
            If A = 61 And T = 3 Then
                AE814 = 2.1
            End If
            If A = 62 And T = 3 Then
                AE814 = 2.25
            End If
            If A = 63 And T = 3 Then
                AE814 = 2.45
            End If
            If A = 64 And T = 3 Then
                AE814 = 2.65
            End If
            ' AE814(65, 3) gives 2.9. The steps keep widening toward the band edge: 0.25 to 3.15,
            ' 0.3 to 3.45, 0.3 to 3.75, 0.35 to 4.1, then 0.4 to 4.5 at age 70.
            If A = 65 And T = 3 Then
                AE814 = 2.9
            End If
            If A = 66 And T = 3 Then
                AE814 = 3.15
            End If
            If A = 67 And T = 3 Then
                AE814 = 3.45
            End If
            If A = 68 And T = 3 Then
                AE814 = 3.75
            End If
            If A = 69 And T = 3 Then
                AE814 = 4.1
            End If
            If A = 70 And T = 3 Then
                AE814 = 4.5
            End If
            If A = 71 And T = 3 Then
                AE814 = 4.95
            End If
            ' This is the last nonzero cell for term 3, at 72 + 3 = 75. The 5.4 is a step of 0.45
            ' from the 4.95 at age 71. It is higher than the last term 2 rate of 4.65, which sits
            ' one age later.
            If A = 72 And T = 3 Then
                AE814 = 5.4
            End If
            ' From here to age 74, A + T is 76 or more, so both remaining cells of term 3 hold
            ' 0.0.
            If A = 73 And T = 3 Then
                AE814 = 0.0
            End If
            ' Age 74 is the last cell of term 3. A caller asking for age 75 or more with term 3
            ' matches no test at all, and gets the same 0.0 that this cell gives for age 74.
            If A = 74 And T = 3 Then
                AE814 = 0.0
            End If
            ' In the term 4 block, ages 8 to 15 hold 0.0 (15 + 4 = 19). Ages 16 to 71 carry rates,
            ' 56 cells. Ages 72 to 74 hold 0.0.
            If A = 8 And T = 4 Then
                AE814 = 0.0
            End If
            ' AE814(9, 4) gives 0.0 because 9 + 4 = 13 is below 20. Term 4 has eight leading
            ' zeros, one fewer than term 3's nine. Up to term 12, each extra year of term lowers
            ' the first rated age by one.
            If A = 9 And T = 4 Then
                AE814 = 0.0
            End If
            If A = 10 And T = 4 Then
                AE814 = 0.0
            End If
            If A = 11 And T = 4 Then
                AE814 = 0.0
            End If
            If A = 12 And T = 4 Then
                AE814 = 0.0
            End If
            If A = 13 And T = 4 Then
                AE814 = 0.0
            End If
            If A = 14 And T = 4 Then
                AE814 = 0.0
            End If
            If A = 15 And T = 4 Then
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 4, at 16 + 4 = 20, with rate 0.15.
            If A = 16 And T = 4 Then
                AE814 = 0.15
            End If
            If A = 17 And T = 4 Then
                AE814 = 0.15
            End If
            If A = 18 And T = 4 Then
                AE814 = 0.15
            End If
            If A = 19 And T = 4 Then
                AE814 = 0.15
            End If
            If A = 20 And T = 4 Then
                AE814 = 0.15
            End If
            ' Age 21 starts a run of 0.2 that lasts thirteen cells, ages 21 to 33, the longest
            ' flat run in term 4. Five cells of 0.15 come before it, ages 16 to 20.
            If A = 21 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 22 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 23 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 24 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 25 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 26 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 27 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 28 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 29 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 30 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 31 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 32 And T = 4 Then
                AE814 = 0.2
            End If
            If A = 33 And T = 4 Then
                AE814 = 0.2
            End If
            ' Ages 34 to 37 hold 0.25. Then pairs of ages share 0.3 (38 and 39) and 0.35 (40 and
            ' 41). From age 42, each age rises 0.05, from 0.4 up to 0.65 at age 47.
            If A = 34 And T = 4 Then
                AE814 = 0.25
            End If
            If A = 35 And T = 4 Then
                AE814 = 0.25
            End If
            If A = 36 And T = 4 Then
                AE814 = 0.25
            End If
            If A = 37 And T = 4 Then
                AE814 = 0.25
            End If
            If A = 38 And T = 4 Then
                AE814 = 0.3
            End If
            If A = 39 And T = 4 Then
                AE814 = 0.3
            End If
            If A = 40 And T = 4 Then
                AE814 = 0.35
            End If
            If A = 41 And T = 4 Then
                AE814 = 0.35
            End If
            If A = 42 And T = 4 Then
                AE814 = 0.4
            End If
            If A = 43 And T = 4 Then
                AE814 = 0.45
            End If
            If A = 44 And T = 4 Then
                AE814 = 0.5
            End If
            If A = 45 And T = 4 Then
                AE814 = 0.55
            End If
            If A = 46 And T = 4 Then
                AE814 = 0.6
            End If
            If A = 47 And T = 4 Then
                AE814 = 0.65
            End If
            ' Age 48 gives 0.75, a jump of 0.1 from 0.65. Term 3 makes the same jump one age
            ' later, from 0.65 at 48 to 0.75 at 49. So at age 48, term 4 is one step ahead of term
            ' 3.
            If A = 48 And T = 4 Then
                AE814 = 0.75
            End If
            If A = 49 And T = 4 Then
                AE814 = 0.85
            End If
            If A = 50 And T = 4 Then
                AE814 = 0.9
            End If
            ' Term 4 first reaches 1.0 at age 51. That is one age earlier than term 3 (52) and
            ' four ages earlier than term 2 (55). The next age adds 0.1, to 1.1 at age 52.
            If A = 51 And T = 4 Then
                AE814 = 1.0
            End If
            If A = 52 And T = 4 Then
                AE814 = 1.1
            End If
            ' Age 53 gives 1.25, a step of 0.15. Three steps of 0.1 then bring it to 1.55 at age
            ' 56. From age 56 to 61 there are five steps of 0.15 each, ending at 2.3.
            If A = 53 And T = 4 Then
                AE814 = 1.25
            End If
            If A = 54 And T = 4 Then
                AE814 = 1.35
            End If
            If A = 55 And T = 4 Then
                AE814 = 1.45
            End If
            If A = 56 And T = 4 Then
                AE814 = 1.55
            End If
            If A = 57 And T = 4 Then
                AE814 = 1.7
            End If
            If A = 58 And T = 4 Then
                AE814 = 1.85
            End If
            If A = 59 And T = 4 Then
                AE814 = 2.0
            End If
            If A = 60 And T = 4 Then
                AE814 = 2.15
            End If
            If A = 61 And T = 4 Then
                AE814 = 2.3
            End If
            If A = 62 And T = 4 Then
                AE814 = 2.5
            End If
            If A = 63 And T = 4 Then
                AE814 = 2.7
            End If
            If A = 64 And T = 4 Then
                AE814 = 2.95
            End If
            If A = 65 And T = 4 Then
                AE814 = 3.2
            End If
            ' AE814(66, 4) gives 3.5, the same value term 5 gives at age 65. Past age 66, the
            ' steps run 0.35, 0.35, 0.4 and 0.45, ending at 5.05 at age 70.
            If A = 66 And T = 4 Then
                AE814 = 3.5
            End If
            If A = 67 And T = 4 Then
                AE814 = 3.85
            End If
            If A = 68 And T = 4 Then
                AE814 = 4.2
            End If
            If A = 69 And T = 4 Then
                AE814 = 4.6
            End If
            If A = 70 And T = 4 Then
                AE814 = 5.05
            End If
            ' This is the last nonzero cell for term 4, at 71 + 4 = 75. Its 5.55 is the largest
            ' value the method can return, a step of 0.5 from the 5.05 at age 70.
            If A = 71 And T = 4 Then
                AE814 = 5.55
            End If
            ' Because 72 + 4 = 76, this cell and the two after it hold 0.0. Term 4 drops from 5.55
            ' to zero between ages 71 and 72.
            If A = 72 And T = 4 Then
                AE814 = 0.0
            End If
            ' AE814(73, 4) gives 0.0, since 73 + 4 = 77. For ages 72 to 74, every term from 4
            ' upward gives 0.0. Term 2 still carries rates at ages 72 and 73, and term 3 at age
            ' 72.
            If A = 73 And T = 4 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 4 Then
                AE814 = 0.0
            End If
            ' In the term 5 block, ages 8 to 14 hold 0.0 (14 + 5 = 19). Ages 15 to 70 carry rates,
            ' 56 cells. Ages 71 to 74 hold 0.0.
            If A = 8 And T = 5 Then
                AE814 = 0.0
            End If
            If A = 9 And T = 5 Then
                AE814 = 0.0
            End If
            ' AE814(10, 5) gives 0.0, since 10 + 5 = 15. Term 5 has seven leading zero cells, ages
            ' 8 to 14.
            If A = 10 And T = 5 Then
                AE814 = 0.0
            End If
            If A = 11 And T = 5 Then
                AE814 = 0.0
            End If
            If A = 12 And T = 5 Then
                AE814 = 0.0
            End If
            If A = 13 And T = 5 Then
                AE814 = 0.0
            End If
            If A = 14 And T = 5 Then
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 5, at 15 + 5 = 20, with rate 0.15.
            If A = 15 And T = 5 Then
                AE814 = 0.15
            End If
            If A = 16 And T = 5 Then
                AE814 = 0.15
            End If
            If A = 17 And T = 5 Then
                AE814 = 0.15
            End If
            If A = 18 And T = 5 Then
                AE814 = 0.15
            End If
            If A = 19 And T = 5 Then
                AE814 = 0.15
            End If
            ' Age 20 starts a run of 0.2 covering ages 20 to 32. That is thirteen cells, the same
            ' length as term 4's run of 0.2, but starting one age earlier.
            If A = 20 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 21 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 22 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 23 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 24 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 25 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 26 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 27 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 28 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 29 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 30 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 31 And T = 5 Then
                AE814 = 0.2
            End If
            If A = 32 And T = 5 Then
                AE814 = 0.2
            End If
            ' Ages 33 to 36 hold 0.25. Pairs follow at 0.3 (37 and 38) and 0.35 (39 and 40). Then
            ' single ages rise by 0.05, from 0.4 at age 41 to 0.65 at age 46.
            If A = 33 And T = 5 Then
                AE814 = 0.25
            End If
            If A = 34 And T = 5 Then
                AE814 = 0.25
            End If
            If A = 35 And T = 5 Then
                AE814 = 0.25
            End If
            If A = 36 And T = 5 Then
                AE814 = 0.25
            End If
            If A = 37 And T = 5 Then
                AE814 = 0.3
            End If
            If A = 38 And T = 5 Then
                AE814 = 0.3
            End If
            If A = 39 And T = 5 Then
                AE814 = 0.35
            End If
            If A = 40 And T = 5 Then
                AE814 = 0.35
            End If
            If A = 41 And T = 5 Then
                AE814 = 0.4
            End If
            If A = 42 And T = 5 Then
                AE814 = 0.45
            End If
            If A = 43 And T = 5 Then
                AE814 = 0.5
            End If
            If A = 44 And T = 5 Then
                AE814 = 0.55
            End If
            If A = 45 And T = 5 Then
                AE814 = 0.6
            End If
            If A = 46 And T = 5 Then
                AE814 = 0.65
            End If
            ' Age 47 gives 0.75, the first step of 0.1 in term 5. Next come 0.8 at age 48 (a step
            ' of 0.05), then 0.9 at age 49 and 1.0 at age 50 (steps of 0.1).
            If A = 47 And T = 5 Then
                AE814 = 0.75
            End If
            If A = 48 And T = 5 Then
                AE814 = 0.8
            End If
            If A = 49 And T = 5 Then
                AE814 = 0.9
            End If
            ' Term 5 first reaches 1.0 at age 50. The rate gains 0.1 at each of the next three
            ' ages, reaching 1.3 at age 53. It then gains 0.15, to 1.45 at age 54.
            If A = 50 And T = 5 Then
                AE814 = 1.0
            End If
            If A = 51 And T = 5 Then
                AE814 = 1.1
            End If
            If A = 52 And T = 5 Then
                AE814 = 1.2
            End If
            If A = 53 And T = 5 Then
                AE814 = 1.3
            End If
            ' From age 54 the steps alternate between 0.1 and 0.15: 1.45, 1.55, 1.7, 1.8 and 1.95
            ' at ages 54 to 58. Age 59 then adds 0.2, to 2.15.
            If A = 54 And T = 5 Then
                AE814 = 1.45
            End If
            If A = 55 And T = 5 Then
                AE814 = 1.55
            End If
            If A = 56 And T = 5 Then
                AE814 = 1.7
            End If
            If A = 57 And T = 5 Then
                AE814 = 1.8
            End If
            If A = 58 And T = 5 Then
                AE814 = 1.95
            End If
            If A = 59 And T = 5 Then
                AE814 = 2.15
            End If
            If A = 60 And T = 5 Then
                AE814 = 2.3
            End If
            If A = 61 And T = 5 Then
                AE814 = 2.5
            End If
            If A = 62 And T = 5 Then
                AE814 = 2.7
            End If
            If A = 63 And T = 5 Then
                AE814 = 2.95
            End If
            If A = 64 And T = 5 Then
                AE814 = 3.2
            End If
            If A = 65 And T = 5 Then
                AE814 = 3.5
            End If
            If A = 66 And T = 5 Then
                AE814 = 3.8
            End If
            If A = 67 And T = 5 Then
                AE814 = 4.15
            End If
            If A = 68 And T = 5 Then
                AE814 = 4.55
            End If
            ' AE814(69, 5) gives exactly 5.0. At age 69, term 4 gives 4.6 and term 6 gives 5.4. So
            ' terms 4, 5 and 6 are spaced 0.4 apart at this age.
            If A = 69 And T = 5 Then
                AE814 = 5.0
            End If
            ' This is the last nonzero cell for term 5, at 70 + 5 = 75. The 5.5 is a step of 0.5
            ' from the 5.0 at age 69.
            If A = 70 And T = 5 Then
                AE814 = 5.5
            End If
            ' Because 71 + 5 = 76, the four cells from here to age 74 hold 0.0.
            If A = 71 And T = 5 Then
                AE814 = 0.0
            End If
            ' AE814(72, 5) gives 0.0, since 72 + 5 = 77. Removing this cell, or any other zero
            ' cell in the tail, would leave every result unchanged, because no other test names
            ' the same pair.
            If A = 72 And T = 5 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 5 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 5 Then
                AE814 = 0.0
            End If
            ' In the term 6 block, ages 8 to 13 hold 0.0 (13 + 6 = 19). Ages 14 to 69 carry rates,
            ' 56 cells. Ages 70 to 74 hold 0.0.
            If A = 8 And T = 6 Then
                AE814 = 0.0
            End If
            ' AE814(9, 6) gives 0.0, since 9 + 6 = 15. Term 6 has six leading zero cells, ages 8
            ' to 13.
            If A = 9 And T = 6 Then
                AE814 = 0.0
            End If
            If A = 10 And T = 6 Then
                AE814 = 0.0
            End If
            If A = 11 And T = 6 Then
                AE814 = 0.0
            End If
            If A = 12 And T = 6 Then
                AE814 = 0.0
            End If
            If A = 13 And T = 6 Then
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 6, at 14 + 6 = 20, with rate 0.15.
            If A = 14 And T = 6 Then
                AE814 = 0.15
            End If
            If A = 15 And T = 6 Then
                AE814 = 0.15
            End If
            If A = 16 And T = 6 Then
                AE814 = 0.15
            End If
            If A = 17 And T = 6 Then
                AE814 = 0.15
            End If
            If A = 18 And T = 6 Then
                AE814 = 0.15
            End If
            ' Age 19 starts twelve cells of 0.2, ages 19 to 30, one fewer than the runs in terms 4
            ' and 5. The run of 0.25 after it, ages 31 to 35, is five cells long instead of four.
            If A = 19 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 20 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 21 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 22 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 23 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 24 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 25 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 26 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 27 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 28 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 29 And T = 6 Then
                AE814 = 0.2
            End If
            If A = 30 And T = 6 Then
                AE814 = 0.2
            End If
            ' Ages 31 to 35 hold 0.25. Pairs follow at 0.3 (36 and 37), 0.35 (38 and 39) and 0.4
            ' (40 and 41). Then come 0.45 at age 42, 0.5 at 43 and 0.55 at 44.
            If A = 31 And T = 6 Then
                AE814 = 0.25
            End If
            If A = 32 And T = 6 Then
                AE814 = 0.25
            End If
            If A = 33 And T = 6 Then
                AE814 = 0.25
            End If
            If A = 34 And T = 6 Then
                AE814 = 0.25
            End If
            If A = 35 And T = 6 Then
                AE814 = 0.25
            End If
            If A = 36 And T = 6 Then
                AE814 = 0.3
            End If
            If A = 37 And T = 6 Then
                AE814 = 0.3
            End If
            If A = 38 And T = 6 Then
                AE814 = 0.35
            End If
            If A = 39 And T = 6 Then
                AE814 = 0.35
            End If
            If A = 40 And T = 6 Then
                AE814 = 0.4
            End If
            If A = 41 And T = 6 Then
                AE814 = 0.4
            End If
            If A = 42 And T = 6 Then
                AE814 = 0.45
            End If
            If A = 43 And T = 6 Then
                AE814 = 0.5
            End If
            If A = 44 And T = 6 Then
                AE814 = 0.55
            End If
            ' Age 45 gives 0.65, a step of 0.1 from 0.55, the first step of 0.1 in term 6. Steps
            ' of 0.05 and 0.1 then alternate through age 49 (0.7, 0.8, 0.85, 0.95). Age 50 takes
            ' another 0.1 step, to 1.05.
            If A = 45 And T = 6 Then
                AE814 = 0.65
            End If
            If A = 46 And T = 6 Then
                AE814 = 0.7
            End If
            If A = 47 And T = 6 Then
                AE814 = 0.8
            End If
            If A = 48 And T = 6 Then
                AE814 = 0.85
            End If
            If A = 49 And T = 6 Then
                AE814 = 0.95
            End If
            ' Term 6 passes 1.0 between ages 49 and 50 without landing on it: 0.95 at age 49, 1.05
            ' here. A caller looking for a rate of exactly 1.0 finds none in term 6.
            If A = 50 And T = 6 Then
                AE814 = 1.05
            End If
            If A = 51 And T = 6 Then
                AE814 = 1.15
            End If
            ' Age 52 gives 1.3, a step of 0.15 from 1.15. Ages 52 to 56 alternate steps of 0.1 and
            ' 0.15 (1.3, 1.4, 1.55, 1.65, 1.8). From age 56 to 59, each step is 0.15 (1.95, 2.1,
            ' 2.25).
            If A = 52 And T = 6 Then
                AE814 = 1.3
            End If
            If A = 53 And T = 6 Then
                AE814 = 1.4
            End If
            If A = 54 And T = 6 Then
                AE814 = 1.55
            End If
            If A = 55 And T = 6 Then
                AE814 = 1.65
            End If
            If A = 56 And T = 6 Then
                AE814 = 1.8
            End If
            If A = 57 And T = 6 Then
                AE814 = 1.95
            End If
            If A = 58 And T = 6 Then
                AE814 = 2.1
            End If
            If A = 59 And T = 6 Then
                AE814 = 2.25
            End If
            If A = 60 And T = 6 Then
                AE814 = 2.45
            End If
            If A = 61 And T = 6 Then
                AE814 = 2.65
            End If
            If A = 62 And T = 6 Then
                AE814 = 2.9
            End If
            If A = 63 And T = 6 Then
                AE814 = 3.15
            End If
            ' AE814(64, 6) gives 3.4. The next steps are 0.35 to 3.75, 0.35 to 4.1, 0.4 to 4.5,
            ' and 0.4 to 4.9 at age 68.
            If A = 64 And T = 6 Then
                AE814 = 3.4
            End If
            If A = 65 And T = 6 Then
                AE814 = 3.75
            End If
            If A = 66 And T = 6 Then
                AE814 = 4.1
            End If
            If A = 67 And T = 6 Then
                AE814 = 4.5
            End If
            If A = 68 And T = 6 Then
                AE814 = 4.9
            End If
            ' This is the last nonzero cell for term 6, at 69 + 6 = 75. The 5.4 is a step of 0.5
            ' from the 4.9 at age 68, and it equals the top rate of term 3.
            If A = 69 And T = 6 Then
                AE814 = 5.4
            End If
            ' Because 70 + 6 = 76, the five cells from here to age 74 hold 0.0.
            If A = 70 And T = 6 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 6 Then
                AE814 = 0.0
            End If
            ' AE814(72, 6) gives 0.0, since 72 + 6 = 78. The same age with term 3 gives 5.4. At
            ' age 72, only terms 2 and 3 still carry a rate.
            If A = 72 And T = 6 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 6 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 6 Then
                AE814 = 0.0
            End If
            ' In the term 7 block, ages 8 to 12 hold 0.0 (12 + 7 = 19). Ages 13 to 68 carry rates,
            ' 56 cells. Ages 69 to 74 hold 0.0.
            If A = 8 And T = 7 Then
                AE814 = 0.0
            End If
            ' AE814(9, 7) gives 0.0, since 9 + 7 = 16. Term 7 has five leading zero cells, ages 8
            ' to 12.
            If A = 9 And T = 7 Then
                AE814 = 0.0
            End If
            If A = 10 And T = 7 Then
                AE814 = 0.0
            End If
            If A = 11 And T = 7 Then
                AE814 = 0.0
            End If
            If A = 12 And T = 7 Then
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 7, at 13 + 7 = 20, with rate 0.15.
            If A = 13 And T = 7 Then
                AE814 = 0.15
            End If
            If A = 14 And T = 7 Then
                AE814 = 0.15
            End If
            If A = 15 And T = 7 Then
                AE814 = 0.15
            End If
            If A = 16 And T = 7 Then
                AE814 = 0.15
            End If
            If A = 17 And T = 7 Then
                AE814 = 0.15
            End If
            ' Age 18 starts twelve cells of 0.2, ages 18 to 29. Five cells of 0.15 come before it,
            ' ages 13 to 17, the same count as in terms 4, 5 and 6.
            If A = 18 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 19 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 20 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 21 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 22 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 23 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 24 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 25 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 26 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 27 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 28 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 29 And T = 7 Then
                AE814 = 0.2
            End If
            If A = 30 And T = 7 Then
                AE814 = 0.25
            End If
            If A = 31 And T = 7 Then
                AE814 = 0.25
            End If
            If A = 32 And T = 7 Then
                AE814 = 0.25
            End If
            If A = 33 And T = 7 Then
                AE814 = 0.25
            End If
            If A = 34 And T = 7 Then
                AE814 = 0.25
            End If
            ' Ages 35 to 37 hold 0.3, a run of three. Term 6 holds 0.3 only at ages 36 and 37. So
            ' AE814(35, 6) gives 0.25, while AE814(35, 7) gives 0.3.
            If A = 35 And T = 7 Then
                AE814 = 0.3
            End If
            If A = 36 And T = 7 Then
                AE814 = 0.3
            End If
            If A = 37 And T = 7 Then
                AE814 = 0.3
            End If
            ' Age 38 gives 0.35 as a single cell, and 0.4 covers ages 39 and 40. From age 40, each
            ' age adds 0.05, up to 0.65 at age 45.
            If A = 38 And T = 7 Then
                AE814 = 0.35
            End If
            If A = 39 And T = 7 Then
                AE814 = 0.4
            End If
            If A = 40 And T = 7 Then
                AE814 = 0.4
            End If
            If A = 41 And T = 7 Then
                AE814 = 0.45
            End If
            If A = 42 And T = 7 Then
                AE814 = 0.5
            End If
            If A = 43 And T = 7 Then
                AE814 = 0.55
            End If
            If A = 44 And T = 7 Then
                AE814 = 0.6
            End If
            If A = 45 And T = 7 Then
                AE814 = 0.65
            End If
            If A = 46 And T = 7 Then
                AE814 = 0.75
            End If
            If A = 47 And T = 7 Then
                AE814 = 0.85
            End If
            If A = 48 And T = 7 Then
                AE814 = 0.9
            End If
            ' Term 7 first reaches 1.0 at age 49, by a step of 0.1 from 0.9. The next step, to
            ' 1.15 at age 50, is 0.15.
            If A = 49 And T = 7 Then
                AE814 = 1.0
            End If
            ' From age 50 to 55 the steps are 0.1, 0.1, 0.15, 0.1 and 0.15, going from 1.15 to
            ' 1.75. Then each step is 0.15, up to 2.2 at age 58.
            If A = 50 And T = 7 Then
                AE814 = 1.15
            End If
            If A = 51 And T = 7 Then
                AE814 = 1.25
            End If
            If A = 52 And T = 7 Then
                AE814 = 1.35
            End If
            If A = 53 And T = 7 Then
                AE814 = 1.5
            End If
            If A = 54 And T = 7 Then
                AE814 = 1.6
            End If
            If A = 55 And T = 7 Then
                AE814 = 1.75
            End If
            If A = 56 And T = 7 Then
                AE814 = 1.9
            End If
            If A = 57 And T = 7 Then
                AE814 = 2.05
            End If
            If A = 58 And T = 7 Then
                AE814 = 2.2
            End If
            If A = 59 And T = 7 Then
                AE814 = 2.4
            End If
            If A = 60 And T = 7 Then
                AE814 = 2.6
            End If
            If A = 61 And T = 7 Then
                AE814 = 2.8
            End If
            If A = 62 And T = 7 Then
                AE814 = 3.05
            End If
            If A = 63 And T = 7 Then
                AE814 = 3.35
            End If
            If A = 64 And T = 7 Then
                AE814 = 3.65
            End If
            ' AE814(65, 7) gives exactly 4.0, a step of 0.35 from 3.65. Age 66 adds another 0.35,
            ' to 4.35. Age 67 then adds 0.45, to 4.8.
            If A = 65 And T = 7 Then
                AE814 = 4.0
            End If
            If A = 66 And T = 7 Then
                AE814 = 4.35
            End If
            If A = 67 And T = 7 Then
                AE814 = 4.8
            End If
            ' This is the last nonzero cell for term 7, at 68 + 7 = 75. The 5.25 is a step of 0.45
            ' from the 4.8 at age 67.
            If A = 68 And T = 7 Then
                AE814 = 5.25
            End If
            ' Because 69 + 7 = 76, the six cells from here to age 74 hold 0.0.
            If A = 69 And T = 7 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 7 Then
                AE814 = 0.0
            End If
            ' AE814(71, 7) gives 0.0, since 71 + 7 = 78, while AE814(71, 4) gives 5.55. At age 71,
            ' terms 2, 3 and 4 carry rates, and every term from 5 onward gives 0.0.
            If A = 71 And T = 7 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 7 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 7 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 7 Then
                AE814 = 0.0
            End If
            ' In the term 8 block, ages 8 to 11 hold 0.0 (11 + 8 = 19). Ages 12 to 67 carry rates,
            ' 56 cells. Ages 68 to 74 hold 0.0.
            If A = 8 And T = 8 Then
                AE814 = 0.0
            End If
            ' AE814(9, 8) gives 0.0, since 9 + 8 = 17. Term 8 has four leading zero cells, ages 8
            ' to 11.
            If A = 9 And T = 8 Then
                AE814 = 0.0
            End If
            If A = 10 And T = 8 Then
                AE814 = 0.0
            End If
            If A = 11 And T = 8 Then
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 8, at 12 + 8 = 20. It opens at 0.1, as term
            ' 2 does, while terms 3 to 7 open at 0.15.
            If A = 12 And T = 8 Then
                AE814 = 0.1
            End If
            ' Age 13 already gives 0.15, one age after the opening 0.1. Ages 13 to 16 share 0.15,
            ' four cells, and age 17 moves to 0.2.
            If A = 13 And T = 8 Then
                AE814 = 0.15
            End If
            If A = 14 And T = 8 Then
                AE814 = 0.15
            End If
            If A = 15 And T = 8 Then
                AE814 = 0.15
            End If
            If A = 16 And T = 8 Then
                AE814 = 0.15
            End If
            If A = 17 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 18 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 19 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 20 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 21 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 22 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 23 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 24 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 25 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 26 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 27 And T = 8 Then
                AE814 = 0.2
            End If
            If A = 28 And T = 8 Then
                AE814 = 0.2
            End If
            ' Ages 29 to 33 hold 0.25, five cells. They follow twelve cells of 0.2, ages 17 to 28.
            ' Then 0.3 covers ages 34 to 36, and 0.35 covers ages 37 and 38.
            If A = 29 And T = 8 Then
                AE814 = 0.25
            End If
            If A = 30 And T = 8 Then
                AE814 = 0.25
            End If
            If A = 31 And T = 8 Then
                AE814 = 0.25
            End If
            If A = 32 And T = 8 Then
                AE814 = 0.25
            End If
            If A = 33 And T = 8 Then
                AE814 = 0.25
            End If
            If A = 34 And T = 8 Then
                AE814 = 0.3
            End If
            If A = 35 And T = 8 Then
                AE814 = 0.3
            End If
            If A = 36 And T = 8 Then
                AE814 = 0.3
            End If
            If A = 37 And T = 8 Then
                AE814 = 0.35
            End If
            If A = 38 And T = 8 Then
                AE814 = 0.35
            End If
            If A = 39 And T = 8 Then
                AE814 = 0.4
            End If
            If A = 40 And T = 8 Then
                AE814 = 0.45
            End If
            ' Ages 41 and 42 both give 0.5. This is the only place in term 8 where two ages share
            ' a value above 0.4. The next age jumps 0.1, to 0.6.
            If A = 41 And T = 8 Then
                AE814 = 0.5
            End If
            If A = 42 And T = 8 Then
                AE814 = 0.5
            End If
            ' AE814(43, 8) gives 0.6 by a step of 0.1, after no change between ages 41 and 42.
            ' Over those two steps the rise averages 0.05 per age, the same rate as from age 43 to
            ' 45 (0.6, 0.65, 0.7).
            If A = 43 And T = 8 Then
                AE814 = 0.6
            End If
            If A = 44 And T = 8 Then
                AE814 = 0.65
            End If
            If A = 45 And T = 8 Then
                AE814 = 0.7
            End If
            If A = 46 And T = 8 Then
                AE814 = 0.8
            End If
            If A = 47 And T = 8 Then
                AE814 = 0.9
            End If
            ' Term 8 first reaches 1.0 at age 48. From age 46 to 51, every step is 0.1: 0.8, 0.9,
            ' 1.0, 1.1, 1.2, 1.3.
            If A = 48 And T = 8 Then
                AE814 = 1.0
            End If
            If A = 49 And T = 8 Then
                AE814 = 1.1
            End If
            If A = 50 And T = 8 Then
                AE814 = 1.2
            End If
            If A = 51 And T = 8 Then
                AE814 = 1.3
            End If
            If A = 52 And T = 8 Then
                AE814 = 1.45
            End If
            If A = 53 And T = 8 Then
                AE814 = 1.55
            End If
            If A = 54 And T = 8 Then
                AE814 = 1.7
            End If
            If A = 55 And T = 8 Then
                AE814 = 1.85
            End If
            If A = 56 And T = 8 Then
                AE814 = 2.0
            End If
            If A = 57 And T = 8 Then
                AE814 = 2.15
            End If
            If A = 58 And T = 8 Then
                AE814 = 2.35
            End If
            If A = 59 And T = 8 Then
                AE814 = 2.55
            End If
            If A = 60 And T = 8 Then
                AE814 = 2.75
            End If
            ' AE814(61, 8) gives exactly 3.0. Steps of 0.25, 0.3 and 0.3 follow (3.25, 3.55,
            ' 3.85). Then come steps of 0.4, to 4.25 at age 65 and 4.65 at age 66.
            If A = 61 And T = 8 Then
                AE814 = 3.0
            End If
            If A = 62 And T = 8 Then
                AE814 = 3.25
            End If
            If A = 63 And T = 8 Then
                AE814 = 3.55
            End If
            If A = 64 And T = 8 Then
                AE814 = 3.85
            End If
            If A = 65 And T = 8 Then
                AE814 = 4.25
            End If
            If A = 66 And T = 8 Then
                AE814 = 4.65
            End If
            ' This is the last nonzero cell for term 8, at 67 + 8 = 75. The 5.1 is a step of 0.45
            ' from the 4.65 at age 66.
            If A = 67 And T = 8 Then
                AE814 = 5.1
            End If
            ' Because 68 + 8 = 76, the seven cells from here to age 74 hold 0.0.
            If A = 68 And T = 8 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 8 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 8 Then
                AE814 = 0.0
            End If
            ' AE814(71, 8) gives 0.0, since 71 + 8 = 79. Term 8's zero tail holds seven cells,
            ' ages 68 to 74, one more than term 7's.
            If A = 71 And T = 8 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 8 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 8 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 8 Then
                AE814 = 0.0
            End If
            ' In the term 9 block, ages 8 to 10 hold 0.0 (10 + 9 = 19). Ages 11 to 66 carry rates,
            ' 56 cells. Ages 67 to 74 hold 0.0.
            If A = 8 And T = 9 Then
                AE814 = 0.0
            End If
            ' AE814(9, 9) gives 0.0, since 9 + 9 = 18. Term 9 has three leading zero cells, ages 8
            ' to 10.
            If A = 9 And T = 9 Then
                AE814 = 0.0
            End If
            If A = 10 And T = 9 Then
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 9, at 11 + 9 = 20, with rate 0.1.
            If A = 11 And T = 9 Then
                AE814 = 0.1
            End If
            ' Age 12 moves to 0.15 after the 0.1 at age 11. Ages 12 to 16 share 0.15, five cells,
            ' and age 17 moves to 0.2.
            If A = 12 And T = 9 Then
                AE814 = 0.15
            End If
            If A = 13 And T = 9 Then
                AE814 = 0.15
            End If
            If A = 14 And T = 9 Then
                AE814 = 0.15
            End If
            If A = 15 And T = 9 Then
                AE814 = 0.15
            End If
            If A = 16 And T = 9 Then
                AE814 = 0.15
            End If
            If A = 17 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 18 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 19 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 20 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 21 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 22 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 23 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 24 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 25 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 26 And T = 9 Then
                AE814 = 0.2
            End If
            If A = 27 And T = 9 Then
                AE814 = 0.2
            End If
            ' Ages 28 to 32 hold 0.25, five cells, after eleven cells of 0.2 at ages 17 to 27.
            ' Term 8's run of 0.2 has twelve cells, so term 9 leaves 0.2 one age sooner.
            If A = 28 And T = 9 Then
                AE814 = 0.25
            End If
            If A = 29 And T = 9 Then
                AE814 = 0.25
            End If
            If A = 30 And T = 9 Then
                AE814 = 0.25
            End If
            If A = 31 And T = 9 Then
                AE814 = 0.25
            End If
            If A = 32 And T = 9 Then
                AE814 = 0.25
            End If
            If A = 33 And T = 9 Then
                AE814 = 0.3
            End If
            If A = 34 And T = 9 Then
                AE814 = 0.3
            End If
            If A = 35 And T = 9 Then
                AE814 = 0.3
            End If
            If A = 36 And T = 9 Then
                AE814 = 0.35
            End If
            If A = 37 And T = 9 Then
                AE814 = 0.35
            End If
            If A = 38 And T = 9 Then
                AE814 = 0.4
            End If
            If A = 39 And T = 9 Then
                AE814 = 0.4
            End If
            If A = 40 And T = 9 Then
                AE814 = 0.45
            End If
            If A = 41 And T = 9 Then
                AE814 = 0.5
            End If
            If A = 42 And T = 9 Then
                AE814 = 0.55
            End If
            If A = 43 And T = 9 Then
                AE814 = 0.6
            End If
            ' Age 44 gives 0.7, a step of 0.1 from 0.6. From age 40 to 43 the steps were 0.05 each
            ' (0.45, 0.5, 0.55, 0.6).
            If A = 44 And T = 9 Then
                AE814 = 0.7
            End If
            If A = 45 And T = 9 Then
                AE814 = 0.75
            End If
            If A = 46 And T = 9 Then
                AE814 = 0.85
            End If
            If A = 47 And T = 9 Then
                AE814 = 0.95
            End If
            ' Term 9 skips 1.0: age 47 gives 0.95 and age 48 gives 1.05. From age 45 to 50, each
            ' step is 0.1, from 0.75 to 1.25.
            If A = 48 And T = 9 Then
                AE814 = 1.05
            End If
            If A = 49 And T = 9 Then
                AE814 = 1.15
            End If
            If A = 50 And T = 9 Then
                AE814 = 1.25
            End If
            If A = 51 And T = 9 Then
                AE814 = 1.4
            End If
            If A = 52 And T = 9 Then
                AE814 = 1.5
            End If
            If A = 53 And T = 9 Then
                AE814 = 1.65
            End If
            If A = 54 And T = 9 Then
                AE814 = 1.8
            End If
            If A = 55 And T = 9 Then
                AE814 = 1.95
            End If
            If A = 56 And T = 9 Then
                AE814 = 2.1
            End If
            If A = 57 And T = 9 Then
                AE814 = 2.3
            End If
            ' AE814(58, 9) gives 2.45, a step of only 0.15 from 2.3. The step before it is 0.2 and
            ' the step after it is 0.25, so term 9's steps do not grow at every age.
            If A = 58 And T = 9 Then
                AE814 = 2.45
            End If
            ' Age 59 gives 2.7. The steps then run 0.2 to 2.9, 0.25 to 3.15, 0.3 to 3.45, 0.3 to
            ' 3.75, 0.35 to 4.1, and 0.4 to 4.5 at age 65.
            If A = 59 And T = 9 Then
                AE814 = 2.7
            End If
            If A = 60 And T = 9 Then
                AE814 = 2.9
            End If
            If A = 61 And T = 9 Then
                AE814 = 3.15
            End If
            If A = 62 And T = 9 Then
                AE814 = 3.45
            End If
            If A = 63 And T = 9 Then
                AE814 = 3.75
            End If
            If A = 64 And T = 9 Then
                AE814 = 4.1
            End If
            If A = 65 And T = 9 Then
                AE814 = 4.5
            End If
            ' This is the last nonzero cell for term 9, at 66 + 9 = 75. The 4.9 is a step of 0.4
            ' from the 4.5 at age 65.
            If A = 66 And T = 9 Then
                AE814 = 4.9
            End If
            ' Because 67 + 9 = 76, the eight cells from here to age 74 hold 0.0.
            If A = 67 And T = 9 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 9 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 9 Then
                AE814 = 0.0
            End If
            ' AE814(70, 9) gives 0.0, since 70 + 9 = 79. AE814(70, 3) gives 4.5 and AE814(70, 4)
            ' gives 5.05. At age 70, only terms 2 to 5 carry rates.
            If A = 70 And T = 9 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 9 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 9 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 9 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 9 Then
                AE814 = 0.0
            End If
            ' In the term 10 block, ages 8 and 9 hold 0.0 (9 + 10 = 19). Ages 10 to 65 carry
            ' rates, 56 cells. Ages 66 to 74 hold 0.0.
            If A = 8 And T = 10 Then
                AE814 = 0.0
            End If
            ' AE814(9, 10) gives 0.0, since 9 + 10 = 19, one short of the band. This is the last
            ' zero cell before term 10's rates begin at age 10.
            If A = 9 And T = 10 Then
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 10, at 10 + 10 = 20, with rate 0.1.
            If A = 10 And T = 10 Then
                AE814 = 0.1
            End If
            ' Ages 11 to 15 share 0.15, five cells, and ages 16 to 25 share 0.2, ten cells. So
            ' AE814(11, 10) and AE814(15, 10) both give 0.15, and AE814(16, 10) gives 0.2.
            If A = 11 And T = 10 Then
                AE814 = 0.15
            End If
            If A = 12 And T = 10 Then
                AE814 = 0.15
            End If
            If A = 13 And T = 10 Then
                AE814 = 0.15
            End If
            If A = 14 And T = 10 Then
                AE814 = 0.15
            End If
            If A = 15 And T = 10 Then
                AE814 = 0.15
            End If
            If A = 16 And T = 10 Then
                AE814 = 0.2
            End If
            If A = 17 And T = 10 Then
                AE814 = 0.2
            End If
            If A = 18 And T = 10 Then
                AE814 = 0.2
            End If
            If A = 19 And T = 10 Then
                AE814 = 0.2
            End If
            If A = 20 And T = 10 Then
                AE814 = 0.2
            End If
            If A = 21 And T = 10 Then
                AE814 = 0.2
            End If
            If A = 22 And T = 10 Then
                AE814 = 0.2
            End If
            If A = 23 And T = 10 Then
                AE814 = 0.2
            End If
            If A = 24 And T = 10 Then
                AE814 = 0.2
            End If
            If A = 25 And T = 10 Then
                AE814 = 0.2
            End If
            ' Ages 26 to 32 hold 0.25, seven cells, longer than any run of 0.25 in terms 2 to 9.
            ' Pairs then follow at 0.3 (33 and 34), 0.35 (35 and 36) and 0.4 (37 and 38).
            If A = 26 And T = 10 Then
                AE814 = 0.25
            End If
            If A = 27 And T = 10 Then
                AE814 = 0.25
            End If
            If A = 28 And T = 10 Then
                AE814 = 0.25
            End If
            If A = 29 And T = 10 Then
                AE814 = 0.25
            End If
            If A = 30 And T = 10 Then
                AE814 = 0.25
            End If
            If A = 31 And T = 10 Then
                AE814 = 0.25
            End If
            If A = 32 And T = 10 Then
                AE814 = 0.25
            End If
            If A = 33 And T = 10 Then
                AE814 = 0.3
            End If
            If A = 34 And T = 10 Then
                AE814 = 0.3
            End If
            If A = 35 And T = 10 Then
                AE814 = 0.35
            End If
            If A = 36 And T = 10 Then
                AE814 = 0.35
            End If
            If A = 37 And T = 10 Then
                AE814 = 0.4
            End If
            If A = 38 And T = 10 Then
                AE814 = 0.4
            End If
            If A = 39 And T = 10 Then
                AE814 = 0.45
            End If
            ' AE814(40, 10) returns 0.5 from this cell. Since 40 + 10 = 50, the pair lies well
            ' inside the band.
            If A = 40 And T = 10 Then
                AE814 = 0.5
            End If
            If A = 41 And T = 10 Then
                AE814 = 0.55
            End If
            If A = 42 And T = 10 Then
                AE814 = 0.6
            End If
            If A = 43 And T = 10 Then
                AE814 = 0.65
            End If
            ' Age 44 gives 0.75, a step of 0.1 from 0.65. From age 39 to 43, each age added 0.05
            ' (0.45, 0.5, 0.55, 0.6, 0.65).
            If A = 44 And T = 10 Then
                AE814 = 0.75
            End If
            If A = 45 And T = 10 Then
                AE814 = 0.8
            End If
            If A = 46 And T = 10 Then
                AE814 = 0.9
            End If
            ' Term 10 first reaches 1.0 at age 47. Steps of 0.1 continue to 1.2 at age 49. Age 50
            ' then adds 0.15, to 1.35.
            If A = 47 And T = 10 Then
                AE814 = 1.0
            End If
            If A = 48 And T = 10 Then
                AE814 = 1.1
            End If
            If A = 49 And T = 10 Then
                AE814 = 1.2
            End If
            If A = 50 And T = 10 Then
                AE814 = 1.35
            End If
            If A = 51 And T = 10 Then
                AE814 = 1.45
            End If
            If A = 52 And T = 10 Then
                AE814 = 1.6
            End If
            If A = 53 And T = 10 Then
                AE814 = 1.75
            End If
            If A = 54 And T = 10 Then
                AE814 = 1.9
            End If
            If A = 55 And T = 10 Then
                AE814 = 2.05
            End If
            If A = 56 And T = 10 Then
                AE814 = 2.2
            End If
            If A = 57 And T = 10 Then
                AE814 = 2.4
            End If
            If A = 58 And T = 10 Then
                AE814 = 2.6
            End If
            If A = 59 And T = 10 Then
                AE814 = 2.8
            End If
            ' AE814(60, 10) gives 3.05, a step of 0.25 from 2.8. Steps of 0.3 follow at ages 61,
            ' 62 and 63 (3.35, 3.65, 3.95). Age 64 then adds 0.4, to 4.35.
            If A = 60 And T = 10 Then
                AE814 = 3.05
            End If
            If A = 61 And T = 10 Then
                AE814 = 3.35
            End If
            If A = 62 And T = 10 Then
                AE814 = 3.65
            End If
            If A = 63 And T = 10 Then
                AE814 = 3.95
            End If
            If A = 64 And T = 10 Then
                AE814 = 4.35
            End If
            ' This is the last nonzero cell for term 10, at 65 + 10 = 75. The 4.75 is a step of
            ' 0.4 from the 4.35 at age 64.
            If A = 65 And T = 10 Then
                AE814 = 4.75
            End If
            ' Because 66 + 10 = 76, the nine cells from here to age 74 hold 0.0.
            If A = 66 And T = 10 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 10 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 10 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 10 Then
                AE814 = 0.0
            End If
            ' AE814(70, 10) gives 0.0, since 70 + 10 = 80. Term 10's zero tail has nine cells,
            ' ages 66 to 74, and it has two leading zeros, ages 8 and 9.
            If A = 70 And T = 10 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 10 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 10 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 10 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 10 Then
                AE814 = 0.0
            End If
            ' In the term 11 block, only age 8 holds 0.0 at the low end (8 + 11 = 19). Ages 9 to
            ' 64 carry rates, 56 cells. Ages 65 to 74 hold 0.0.
            If A = 8 And T = 11 Then
                ' For (8, 11) the sum is 19, so this cell holds 0.0. It is the only leading zero
                ' in term 11, and the last leading zero in the grid.
                AE814 = 0.0
            End If
            ' This is the first nonzero cell for term 11, at 9 + 11 = 20. It is the last block
            ' whose first rate is 0.1.
            If A = 9 And T = 11 Then
                AE814 = 0.1
            End If
            ' Ages 10 to 14 share 0.15, five cells. A run of 0.2 follows at ages 15 to 23, nine
            ' cells. Term 10's run of 0.2 ends at age 25, and term 11's ends at age 23.
            If A = 10 And T = 11 Then
                AE814 = 0.15
            End If
            If A = 11 And T = 11 Then
                AE814 = 0.15
            End If
            If A = 12 And T = 11 Then
                AE814 = 0.15
            End If
            If A = 13 And T = 11 Then
                AE814 = 0.15
            End If
            If A = 14 And T = 11 Then
                AE814 = 0.15
            End If
            If A = 15 And T = 11 Then
                AE814 = 0.2
            End If
            If A = 16 And T = 11 Then
                AE814 = 0.2
            End If
            If A = 17 And T = 11 Then
                AE814 = 0.2
            End If
            If A = 18 And T = 11 Then
                AE814 = 0.2
            End If
            If A = 19 And T = 11 Then
                AE814 = 0.2
            End If
            If A = 20 And T = 11 Then
                AE814 = 0.2
            End If
            If A = 21 And T = 11 Then
                AE814 = 0.2
            End If
            If A = 22 And T = 11 Then
                AE814 = 0.2
            End If
            If A = 23 And T = 11 Then
                AE814 = 0.2
            End If
            ' Ages 24 to 31 hold 0.25, eight cells. Terms 10 and 11 both give 0.25 at age 31. They
            ' split at age 32, where term 11 gives 0.3 and term 10 still gives 0.25.
            If A = 24 And T = 11 Then
                AE814 = 0.25
            End If
            If A = 25 And T = 11 Then
                AE814 = 0.25
            End If
            If A = 26 And T = 11 Then
                AE814 = 0.25
            End If
            If A = 27 And T = 11 Then
                AE814 = 0.25
            End If
            If A = 28 And T = 11 Then
                AE814 = 0.25
            End If
            If A = 29 And T = 11 Then
                AE814 = 0.25
            End If
            If A = 30 And T = 11 Then
                AE814 = 0.25
            End If
            If A = 31 And T = 11 Then
                AE814 = 0.25
            End If
            If A = 32 And T = 11 Then
                AE814 = 0.3
            End If
            If A = 33 And T = 11 Then
                AE814 = 0.3
            End If
            If A = 34 And T = 11 Then
                AE814 = 0.3
            End If
            If A = 35 And T = 11 Then
                AE814 = 0.35
            End If
            If A = 36 And T = 11 Then
                AE814 = 0.35
            End If
            If A = 37 And T = 11 Then
                AE814 = 0.4
            End If
            If A = 38 And T = 11 Then
                AE814 = 0.45
            End If
            If A = 39 And T = 11 Then
                AE814 = 0.45
            End If
            If A = 40 And T = 11 Then
                AE814 = 0.5
            End If
            If A = 41 And T = 11 Then
                AE814 = 0.55
            End If
            ' Age 42 gives 0.65, a step of 0.1 from 0.55. AE814(42, 10) gives 0.6, so at age 42
            ' term 11 is 0.05 above term 10.
            If A = 42 And T = 11 Then
                AE814 = 0.65
            End If
            If A = 43 And T = 11 Then
                AE814 = 0.7
            End If
            If A = 44 And T = 11 Then
                AE814 = 0.75
            End If
            If A = 45 And T = 11 Then
                AE814 = 0.85
            End If
            If A = 46 And T = 11 Then
                AE814 = 0.95
            End If
            ' Term 11 skips 1.0: age 46 gives 0.95 and age 47 gives 1.05. Steps of 0.1 run from
            ' 0.75 at age 44 to 1.15 at age 48.
            If A = 47 And T = 11 Then
                AE814 = 1.05
            End If
            If A = 48 And T = 11 Then
                AE814 = 1.15
            End If
            If A = 49 And T = 11 Then
                AE814 = 1.3
            End If
            If A = 50 And T = 11 Then
                AE814 = 1.4
            End If
            If A = 51 And T = 11 Then
                AE814 = 1.55
            End If
            If A = 52 And T = 11 Then
                AE814 = 1.7
            End If
            If A = 53 And T = 11 Then
                AE814 = 1.85
            End If
            If A = 54 And T = 11 Then
                AE814 = 2.0
            End If
            If A = 55 And T = 11 Then
                AE814 = 2.15
            End If
            If A = 56 And T = 11 Then
                AE814 = 2.35
            End If
            If A = 57 And T = 11 Then
                AE814 = 2.55
            End If
            If A = 58 And T = 11 Then
                AE814 = 2.75
            End If
            If A = 59 And T = 11 Then
                AE814 = 2.95
            End If
            If A = 60 And T = 11 Then
                AE814 = 3.25
            End If
            ' AE814(61, 11) gives 3.5, a step of 0.25 from 3.25. The step from age 59 to 60 is 0.3
            ' (2.95 to 3.25), and the step from 61 to 62 is 0.35. So this step is smaller than
            ' both of its neighbours.
            If A = 61 And T = 11 Then
                AE814 = 3.5
            End If
            If A = 62 And T = 11 Then
                AE814 = 3.85
            End If
            If A = 63 And T = 11 Then
                AE814 = 4.2
            End If
            ' This is the last nonzero cell for term 11, at 64 + 11 = 75. The 4.55 is a step of
            ' 0.35 from the 4.2 at age 63.
            If A = 64 And T = 11 Then
                AE814 = 4.55
            End If
            ' Because 65 + 11 = 76, the ten cells from here to age 74 hold 0.0.
            If A = 65 And T = 11 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 11 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 11 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 11 Then
                AE814 = 0.0
            End If
            ' AE814(69, 11) gives 0.0, since 69 + 11 = 80. Term 11's zero tail has ten cells, ages
            ' 65 to 74.
            If A = 69 And T = 11 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 11 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 11 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 11 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 11 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 11 Then
                AE814 = 0.0
            End If
            ' From term 12 on, even the youngest age with cells reaches the band, since 8 + 12 =
            ' 20, so no later block has leading zeros. Term 12 has rates for ages 8 to 63, 56
            ' cells, opening at 0.15.
            If A = 8 And T = 12 Then
                AE814 = 0.15
            End If
            ' AE814(9, 12) gives 0.15, not 0.0, because 9 + 12 = 21 lies inside the band. Ages 8
            ' to 14 all give 0.15, seven cells.
            If A = 9 And T = 12 Then
                AE814 = 0.15
            End If
            If A = 10 And T = 12 Then
                AE814 = 0.15
            End If
            If A = 11 And T = 12 Then
                AE814 = 0.15
            End If
            If A = 12 And T = 12 Then
                AE814 = 0.15
            End If
            If A = 13 And T = 12 Then
                AE814 = 0.15
            End If
            If A = 14 And T = 12 Then
                AE814 = 0.15
            End If
            ' Ages 15 to 22 hold 0.2, eight cells. AE814(15, 12) gives 0.2, and AE814(15, 11)
            ' gives 0.2 as well.
            If A = 15 And T = 12 Then
                AE814 = 0.2
            End If
            If A = 16 And T = 12 Then
                AE814 = 0.2
            End If
            If A = 17 And T = 12 Then
                AE814 = 0.2
            End If
            If A = 18 And T = 12 Then
                AE814 = 0.2
            End If
            If A = 19 And T = 12 Then
                AE814 = 0.2
            End If
            If A = 20 And T = 12 Then
                AE814 = 0.2
            End If
            If A = 21 And T = 12 Then
                AE814 = 0.2
            End If
            If A = 22 And T = 12 Then
                AE814 = 0.2
            End If
            ' Ages 23 to 30 hold 0.25, eight cells. That matches the length of term 11's run of
            ' 0.25, but starts one age earlier. From age 31 the values pass through 0.3 (ages 31
            ' to 33), 0.35 (34 and 35) and 0.4 (36 and 37).
            If A = 23 And T = 12 Then
                AE814 = 0.25
            End If
            If A = 24 And T = 12 Then
                AE814 = 0.25
            End If
            If A = 25 And T = 12 Then
                AE814 = 0.25
            End If
            If A = 26 And T = 12 Then
                AE814 = 0.25
            End If
            If A = 27 And T = 12 Then
                AE814 = 0.25
            End If
            If A = 28 And T = 12 Then
                AE814 = 0.25
            End If
            If A = 29 And T = 12 Then
                AE814 = 0.25
            End If
            If A = 30 And T = 12 Then
                AE814 = 0.25
            End If
            If A = 31 And T = 12 Then
                AE814 = 0.3
            End If
            If A = 32 And T = 12 Then
                AE814 = 0.3
            End If
            If A = 33 And T = 12 Then
                AE814 = 0.3
            End If
            If A = 34 And T = 12 Then
                AE814 = 0.35
            End If
            If A = 35 And T = 12 Then
                AE814 = 0.35
            End If
            If A = 36 And T = 12 Then
                AE814 = 0.4
            End If
            If A = 37 And T = 12 Then
                AE814 = 0.4
            End If
            If A = 38 And T = 12 Then
                AE814 = 0.45
            End If
            If A = 39 And T = 12 Then
                AE814 = 0.5
            End If
            If A = 40 And T = 12 Then
                AE814 = 0.55
            End If
            If A = 41 And T = 12 Then
                AE814 = 0.6
            End If
            If A = 42 And T = 12 Then
                AE814 = 0.65
            End If
            If A = 43 And T = 12 Then
                AE814 = 0.75
            End If
            If A = 44 And T = 12 Then
                AE814 = 0.8
            End If
            If A = 45 And T = 12 Then
                AE814 = 0.9
            End If
            ' Term 12 first reaches 1.0 at age 46. Steps of 0.1 run from 0.8 at age 44 to 1.2 at
            ' age 48. The steps then widen to 0.15 at ages 49 and 50 (1.35, 1.5).
            If A = 46 And T = 12 Then
                AE814 = 1.0
            End If
            If A = 47 And T = 12 Then
                AE814 = 1.1
            End If
            If A = 48 And T = 12 Then
                AE814 = 1.2
            End If
            If A = 49 And T = 12 Then
                AE814 = 1.35
            End If
            If A = 50 And T = 12 Then
                AE814 = 1.5
            End If
            If A = 51 And T = 12 Then
                AE814 = 1.6
            End If
            If A = 52 And T = 12 Then
                AE814 = 1.75
            End If
            If A = 53 And T = 12 Then
                AE814 = 1.9
            End If
            ' AE814(54, 12) gives 2.1, a step of 0.2 from 1.9. The step after it is 0.15, to 2.25,
            ' so term 12 does not widen its steps at every age.
            If A = 54 And T = 12 Then
                AE814 = 2.1
            End If
            If A = 55 And T = 12 Then
                AE814 = 2.25
            End If
            If A = 56 And T = 12 Then
                AE814 = 2.45
            End If
            If A = 57 And T = 12 Then
                AE814 = 2.65
            End If
            If A = 58 And T = 12 Then
                AE814 = 2.9
            End If
            ' AE814(59, 12) gives 3.1, a step of only 0.2 after a step of 0.25 to 2.9 at age 58.
            ' Steps of 0.3, 0.3 and 0.35 follow, up to 4.05 at age 62.
            If A = 59 And T = 12 Then
                AE814 = 3.1
            End If
            If A = 60 And T = 12 Then
                AE814 = 3.4
            End If
            If A = 61 And T = 12 Then
                AE814 = 3.7
            End If
            If A = 62 And T = 12 Then
                AE814 = 4.05
            End If
            ' This is the last nonzero cell for term 12, at 63 + 12 = 75. The 4.4 is a step of
            ' 0.35 from the 4.05 at age 62.
            If A = 63 And T = 12 Then
                AE814 = 4.4
            End If
            ' Because 64 + 12 = 76, the eleven cells from here to age 74 hold 0.0.
            If A = 64 And T = 12 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 12 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 12 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 12 Then
                AE814 = 0.0
            End If
            ' AE814(68, 12) gives 0.0, since 68 + 12 = 80. Term 12's zero tail has eleven cells,
            ' ages 64 to 74.
            If A = 68 And T = 12 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 12 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 12 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 12 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 12 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 12 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 12 Then
                AE814 = 0.0
            End If
            ' Term 13 has rates for ages 8 to 62, 55 cells, opening at 0.15. From here on each
            ' longer term keeps one fewer age. The upper edge stays at A + T = 75 while the lower
            ' end is fixed at age 8.
            If A = 8 And T = 13 Then
                AE814 = 0.15
            End If
            ' AE814(9, 13) gives 0.15. Ages 8 to 13 share 0.15, six cells, one fewer than term
            ' 12's seven.
            If A = 9 And T = 13 Then
                AE814 = 0.15
            End If
            If A = 10 And T = 13 Then
                AE814 = 0.15
            End If
            If A = 11 And T = 13 Then
                AE814 = 0.15
            End If
            If A = 12 And T = 13 Then
                AE814 = 0.15
            End If
            If A = 13 And T = 13 Then
                AE814 = 0.15
            End If
            ' Ages 14 to 20 hold 0.2, seven cells. At age 14, term 13 gives 0.2 while term 12
            ' still gives 0.15.
            If A = 14 And T = 13 Then
                AE814 = 0.2
            End If
            If A = 15 And T = 13 Then
                AE814 = 0.2
            End If
            If A = 16 And T = 13 Then
                AE814 = 0.2
            End If
            If A = 17 And T = 13 Then
                AE814 = 0.2
            End If
            If A = 18 And T = 13 Then
                AE814 = 0.2
            End If
            If A = 19 And T = 13 Then
                AE814 = 0.2
            End If
            If A = 20 And T = 13 Then
                AE814 = 0.2
            End If
            ' Ages 21 to 29 hold 0.25, nine cells, one more than term 12's run. Then 0.3 covers
            ' ages 30 to 32, 0.35 covers 33 and 34, and 0.4 covers 35 and 36.
            If A = 21 And T = 13 Then
                AE814 = 0.25
            End If
            If A = 22 And T = 13 Then
                AE814 = 0.25
            End If
            If A = 23 And T = 13 Then
                AE814 = 0.25
            End If
            If A = 24 And T = 13 Then
                AE814 = 0.25
            End If
            If A = 25 And T = 13 Then
                AE814 = 0.25
            End If
            If A = 26 And T = 13 Then
                AE814 = 0.25
            End If
            If A = 27 And T = 13 Then
                AE814 = 0.25
            End If
            If A = 28 And T = 13 Then
                AE814 = 0.25
            End If
            If A = 29 And T = 13 Then
                AE814 = 0.25
            End If
            If A = 30 And T = 13 Then
                AE814 = 0.3
            End If
            If A = 31 And T = 13 Then
                AE814 = 0.3
            End If
            If A = 32 And T = 13 Then
                AE814 = 0.3
            End If
            If A = 33 And T = 13 Then
                AE814 = 0.35
            End If
            If A = 34 And T = 13 Then
                AE814 = 0.35
            End If
            If A = 35 And T = 13 Then
                AE814 = 0.4
            End If
            If A = 36 And T = 13 Then
                AE814 = 0.4
            End If
            If A = 37 And T = 13 Then
                AE814 = 0.45
            End If
            If A = 38 And T = 13 Then
                AE814 = 0.5
            End If
            If A = 39 And T = 13 Then
                AE814 = 0.5
            End If
            ' AE814(40, 13) gives 0.6, a step of 0.1 after ages 38 and 39 share 0.5. At age 40,
            ' term 12 gives 0.55 and term 14 gives 0.6.
            If A = 40 And T = 13 Then
                AE814 = 0.6
            End If
            If A = 41 And T = 13 Then
                AE814 = 0.65
            End If
            If A = 42 And T = 13 Then
                AE814 = 0.7
            End If
            If A = 43 And T = 13 Then
                AE814 = 0.8
            End If
            If A = 44 And T = 13 Then
                AE814 = 0.85
            End If
            If A = 45 And T = 13 Then
                AE814 = 0.95
            End If
            ' Term 13 skips 1.0: age 45 gives 0.95 and age 46 gives 1.05. The steps on either side
            ' are 0.1 (0.85, 0.95, 1.05, 1.15).
            If A = 46 And T = 13 Then
                AE814 = 1.05
            End If
            If A = 47 And T = 13 Then
                AE814 = 1.15
            End If
            If A = 48 And T = 13 Then
                AE814 = 1.3
            End If
            If A = 49 And T = 13 Then
                AE814 = 1.4
            End If
            If A = 50 And T = 13 Then
                AE814 = 1.55
            End If
            If A = 51 And T = 13 Then
                AE814 = 1.7
            End If
            If A = 52 And T = 13 Then
                AE814 = 1.85
            End If
            If A = 53 And T = 13 Then
                AE814 = 2.0
            End If
            If A = 54 And T = 13 Then
                AE814 = 2.2
            End If
            If A = 55 And T = 13 Then
                AE814 = 2.35
            End If
            If A = 56 And T = 13 Then
                AE814 = 2.55
            End If
            ' AE814(57, 13) gives 2.8, a step of 0.25 from 2.55. Age 58 adds only 0.2, to 3.0, and
            ' age 59 then adds 0.3, to 3.3.
            If A = 57 And T = 13 Then
                AE814 = 2.8
            End If
            If A = 58 And T = 13 Then
                AE814 = 3.0
            End If
            If A = 59 And T = 13 Then
                AE814 = 3.3
            End If
            If A = 60 And T = 13 Then
                AE814 = 3.55
            End If
            If A = 61 And T = 13 Then
                AE814 = 3.9
            End If
            ' This is the last nonzero cell for term 13, at 62 + 13 = 75. The 4.25 is a step of
            ' 0.35 from the 3.9 at age 61.
            If A = 62 And T = 13 Then
                AE814 = 4.25
            End If
            ' Because 63 + 13 = 76, the twelve cells from here to age 74 hold 0.0.
            If A = 63 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 13 Then
                AE814 = 0.0
            End If
            ' AE814(68, 13) gives 0.0, since 68 + 13 = 81. Term 13's zero tail has twelve cells,
            ' ages 63 to 74.
            If A = 68 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 13 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 13 Then
                AE814 = 0.0
            End If
            ' Term 14 has rates for ages 8 to 61, 54 cells, opening at 0.15. Ages 62 to 74,
            ' thirteen cells, hold 0.0.
            If A = 8 And T = 14 Then
                AE814 = 0.15
            End If
            ' AE814(9, 14) gives 0.15. Ages 8 to 13 share 0.15, and ages 14 to 19 share 0.2, six
            ' cells each.
            If A = 9 And T = 14 Then
                AE814 = 0.15
            End If
            If A = 10 And T = 14 Then
                AE814 = 0.15
            End If
            If A = 11 And T = 14 Then
                AE814 = 0.15
            End If
            If A = 12 And T = 14 Then
                AE814 = 0.15
            End If
            If A = 13 And T = 14 Then
                AE814 = 0.15
            End If
            If A = 14 And T = 14 Then
                AE814 = 0.2
            End If
            If A = 15 And T = 14 Then
                AE814 = 0.2
            End If
            If A = 16 And T = 14 Then
                AE814 = 0.2
            End If
            If A = 17 And T = 14 Then
                AE814 = 0.2
            End If
            If A = 18 And T = 14 Then
                AE814 = 0.2
            End If
            If A = 19 And T = 14 Then
                AE814 = 0.2
            End If
            ' Ages 20 to 28 hold 0.25, nine cells. That is the same length as term 13's run of
            ' 0.25, but it starts one age earlier. Ages 29 to 32 then hold 0.3, four cells.
            If A = 20 And T = 14 Then
                AE814 = 0.25
            End If
            If A = 21 And T = 14 Then
                AE814 = 0.25
            End If
            If A = 22 And T = 14 Then
                AE814 = 0.25
            End If
            If A = 23 And T = 14 Then
                AE814 = 0.25
            End If
            If A = 24 And T = 14 Then
                AE814 = 0.25
            End If
            If A = 25 And T = 14 Then
                AE814 = 0.25
            End If
            If A = 26 And T = 14 Then
                AE814 = 0.25
            End If
            If A = 27 And T = 14 Then
                AE814 = 0.25
            End If
            If A = 28 And T = 14 Then
                AE814 = 0.25
            End If
            If A = 29 And T = 14 Then
                AE814 = 0.3
            End If
            If A = 30 And T = 14 Then
                AE814 = 0.3
            End If
            If A = 31 And T = 14 Then
                AE814 = 0.3
            End If
            If A = 32 And T = 14 Then
                AE814 = 0.3
            End If
            If A = 33 And T = 14 Then
                AE814 = 0.35
            End If
            If A = 34 And T = 14 Then
                AE814 = 0.35
            End If
            ' Age 35 gives 0.4 as a single cell. It sits between 0.35 at ages 33 and 34 and 0.45
            ' at ages 36 and 37. From age 37 to 41, each age adds 0.05, up to 0.65.
            If A = 35 And T = 14 Then
                AE814 = 0.4
            End If
            If A = 36 And T = 14 Then
                AE814 = 0.45
            End If
            If A = 37 And T = 14 Then
                AE814 = 0.45
            End If
            If A = 38 And T = 14 Then
                AE814 = 0.5
            End If
            If A = 39 And T = 14 Then
                AE814 = 0.55
            End If
            If A = 40 And T = 14 Then
                AE814 = 0.6
            End If
            If A = 41 And T = 14 Then
                AE814 = 0.65
            End If
            If A = 42 And T = 14 Then
                AE814 = 0.75
            End If
            If A = 43 And T = 14 Then
                AE814 = 0.8
            End If
            If A = 44 And T = 14 Then
                AE814 = 0.9
            End If
            ' Term 14 first reaches 1.0 at age 45, after 0.9 at age 44. A step of 0.1 follows to
            ' 1.1 at age 46, then a step of 0.15 to 1.25 at age 47.
            If A = 45 And T = 14 Then
                AE814 = 1.0
            End If
            If A = 46 And T = 14 Then
                AE814 = 1.1
            End If
            If A = 47 And T = 14 Then
                AE814 = 1.25
            End If
            If A = 48 And T = 14 Then
                AE814 = 1.35
            End If
            If A = 49 And T = 14 Then
                AE814 = 1.5
            End If
            If A = 50 And T = 14 Then
                AE814 = 1.65
            End If
            If A = 51 And T = 14 Then
                AE814 = 1.8
            End If
            If A = 52 And T = 14 Then
                AE814 = 1.95
            End If
            If A = 53 And T = 14 Then
                AE814 = 2.1
            End If
            ' AE814(54, 14) gives 2.3, a step of 0.2 from 2.1. The steps stay at 0.2 through age
            ' 57 (2.5, 2.7, 2.9), then grow to 0.25 and 0.3.
            If A = 54 And T = 14 Then
                AE814 = 2.3
            End If
            If A = 55 And T = 14 Then
                AE814 = 2.5
            End If
            If A = 56 And T = 14 Then
                AE814 = 2.7
            End If
            If A = 57 And T = 14 Then
                AE814 = 2.9
            End If
            If A = 58 And T = 14 Then
                AE814 = 3.15
            End If
            If A = 59 And T = 14 Then
                AE814 = 3.45
            End If
            If A = 60 And T = 14 Then
                AE814 = 3.75
            End If
            ' This is the last nonzero cell for term 14, at 61 + 14 = 75. The 4.1 is a step of
            ' 0.35 from the 3.75 at age 60.
            If A = 61 And T = 14 Then
                AE814 = 4.1
            End If
            ' Because 62 + 14 = 76, every cell from here to age 74 holds 0.0.
            If A = 62 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 14 Then
                AE814 = 0.0
            End If
            ' AE814(68, 14) gives 0.0, since 68 + 14 = 82. Term 14's zero tail begins at age 62,
            ' so every age from 62 on gives 0.0 for this term.
            If A = 68 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 14 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 14 Then
                AE814 = 0.0
            End If
            ' Term 15 has rates for ages 8 to 60, 53 cells, opening at 0.15. Ages 61 to 74,
            ' fourteen cells, hold 0.0.
            If A = 8 And T = 15 Then
                AE814 = 0.15
            End If
            If A = 9 And T = 15 Then
                AE814 = 0.15
            End If
            If A = 10 And T = 15 Then
                AE814 = 0.15
            End If
            If A = 11 And T = 15 Then
                AE814 = 0.15
            End If
            If A = 12 And T = 15 Then
                AE814 = 0.15
            End If
            ' Age 13 gives 0.2 after five cells of 0.15, ages 8 to 12. Ages 13 to 17 share 0.2,
            ' also five cells.
            If A = 13 And T = 15 Then
                AE814 = 0.2
            End If
            If A = 14 And T = 15 Then
                AE814 = 0.2
            End If
            If A = 15 And T = 15 Then
                AE814 = 0.2
            End If
            If A = 16 And T = 15 Then
                AE814 = 0.2
            End If
            If A = 17 And T = 15 Then
                AE814 = 0.2
            End If
            ' Ages 18 to 26 hold 0.25, nine cells. Term 14 gives 0.2 at ages 18 and 19, so at
            ' these ages term 15 is 0.05 higher.
            If A = 18 And T = 15 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 15 Then
                AE814 = 0.25
            End If
            If A = 20 And T = 15 Then
                AE814 = 0.25
            End If
            If A = 21 And T = 15 Then
                AE814 = 0.25
            End If
            If A = 22 And T = 15 Then
                AE814 = 0.25
            End If
            If A = 23 And T = 15 Then
                AE814 = 0.25
            End If
            If A = 24 And T = 15 Then
                AE814 = 0.25
            End If
            If A = 25 And T = 15 Then
                AE814 = 0.25
            End If
            If A = 26 And T = 15 Then
                AE814 = 0.25
            End If
            If A = 27 And T = 15 Then
                AE814 = 0.3
            End If
            If A = 28 And T = 15 Then
                AE814 = 0.3
            End If
            If A = 29 And T = 15 Then
                AE814 = 0.3
            End If
            If A = 30 And T = 15 Then
                AE814 = 0.3
            End If
            If A = 31 And T = 15 Then
                AE814 = 0.35
            End If
            If A = 32 And T = 15 Then
                AE814 = 0.35
            End If
            If A = 33 And T = 15 Then
                AE814 = 0.35
            End If
            ' Age 34 gives 0.4 as a single cell. Then 0.45 covers ages 35 and 36. From age 36 to
            ' 40, each age adds 0.05, up to 0.65.
            If A = 34 And T = 15 Then
                AE814 = 0.4
            End If
            If A = 35 And T = 15 Then
                AE814 = 0.45
            End If
            If A = 36 And T = 15 Then
                AE814 = 0.45
            End If
            If A = 37 And T = 15 Then
                AE814 = 0.5
            End If
            If A = 38 And T = 15 Then
                AE814 = 0.55
            End If
            If A = 39 And T = 15 Then
                AE814 = 0.6
            End If
            If A = 40 And T = 15 Then
                AE814 = 0.65
            End If
            If A = 41 And T = 15 Then
                AE814 = 0.75
            End If
            If A = 42 And T = 15 Then
                AE814 = 0.8
            End If
            If A = 43 And T = 15 Then
                AE814 = 0.9
            End If
            ' Term 15 first reaches 1.0 at age 44. From age 42 to 46, each step is 0.1: 0.8, 0.9,
            ' 1.0, 1.1, 1.2.
            If A = 44 And T = 15 Then
                AE814 = 1.0
            End If
            If A = 45 And T = 15 Then
                AE814 = 1.1
            End If
            If A = 46 And T = 15 Then
                AE814 = 1.2
            End If
            If A = 47 And T = 15 Then
                AE814 = 1.35
            End If
            If A = 48 And T = 15 Then
                AE814 = 1.45
            End If
            If A = 49 And T = 15 Then
                AE814 = 1.6
            End If
            If A = 50 And T = 15 Then
                AE814 = 1.75
            End If
            If A = 51 And T = 15 Then
                AE814 = 1.9
            End If
            ' AE814(52, 15) gives 2.1, a step of 0.2 from 1.9. Then comes a step of 0.15, to 2.25
            ' at age 53, and a step of 0.2, to 2.45 at age 54.
            If A = 52 And T = 15 Then
                AE814 = 2.1
            End If
            If A = 53 And T = 15 Then
                AE814 = 2.25
            End If
            If A = 54 And T = 15 Then
                AE814 = 2.45
            End If
            If A = 55 And T = 15 Then
                AE814 = 2.7
            End If
            If A = 56 And T = 15 Then
                AE814 = 2.9
            End If
            If A = 57 And T = 15 Then
                AE814 = 3.15
            End If
            If A = 58 And T = 15 Then
                AE814 = 3.4
            End If
            If A = 59 And T = 15 Then
                AE814 = 3.7
            End If
            ' This is the last nonzero cell for term 15, at 60 + 15 = 75. The 4.05 is a step of
            ' 0.35 from the 3.7 at age 59.
            If A = 60 And T = 15 Then
                AE814 = 4.05
            End If
            ' Because 61 + 15 = 76, every cell from here to age 74 holds 0.0.
            If A = 61 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 15 Then
                AE814 = 0.0
            End If
            ' AE814(67, 15) gives 0.0, since 67 + 15 = 82. Term 15's zero tail begins at age 61.
            If A = 67 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 15 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 15 Then
                AE814 = 0.0
            End If
            ' Term 16 has rates for ages 8 to 59, 52 cells, opening at 0.15. Ages 60 to 74,
            ' fifteen cells, hold 0.0.
            If A = 8 And T = 16 Then
                AE814 = 0.15
            End If
            If A = 9 And T = 16 Then
                AE814 = 0.15
            End If
            If A = 10 And T = 16 Then
                AE814 = 0.15
            End If
            If A = 11 And T = 16 Then
                AE814 = 0.15
            End If
            ' Age 12 gives 0.2 after four cells of 0.15, ages 8 to 11. Ages 12 to 16 share 0.2,
            ' five cells.
            If A = 12 And T = 16 Then
                AE814 = 0.2
            End If
            If A = 13 And T = 16 Then
                AE814 = 0.2
            End If
            If A = 14 And T = 16 Then
                AE814 = 0.2
            End If
            If A = 15 And T = 16 Then
                AE814 = 0.2
            End If
            If A = 16 And T = 16 Then
                AE814 = 0.2
            End If
            ' Ages 17 to 25 hold 0.25, nine cells, and 0.3 then covers ages 26 to 30, five cells.
            ' Pairs follow at 0.35 (31 and 32) and 0.4 (33 and 34).
            If A = 17 And T = 16 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 16 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 16 Then
                AE814 = 0.25
            End If
            If A = 20 And T = 16 Then
                AE814 = 0.25
            End If
            If A = 21 And T = 16 Then
                AE814 = 0.25
            End If
            If A = 22 And T = 16 Then
                AE814 = 0.25
            End If
            If A = 23 And T = 16 Then
                AE814 = 0.25
            End If
            If A = 24 And T = 16 Then
                AE814 = 0.25
            End If
            If A = 25 And T = 16 Then
                AE814 = 0.25
            End If
            If A = 26 And T = 16 Then
                AE814 = 0.3
            End If
            If A = 27 And T = 16 Then
                AE814 = 0.3
            End If
            If A = 28 And T = 16 Then
                AE814 = 0.3
            End If
            If A = 29 And T = 16 Then
                AE814 = 0.3
            End If
            If A = 30 And T = 16 Then
                AE814 = 0.3
            End If
            If A = 31 And T = 16 Then
                AE814 = 0.35
            End If
            If A = 32 And T = 16 Then
                AE814 = 0.35
            End If
            If A = 33 And T = 16 Then
                AE814 = 0.4
            End If
            If A = 34 And T = 16 Then
                AE814 = 0.4
            End If
            ' From age 35 to 41, each age adds exactly 0.05, seven cells going from 0.45 to 0.75.
            ' Age 42 then adds 0.1, to 0.85.
            If A = 35 And T = 16 Then
                AE814 = 0.45
            End If
            If A = 36 And T = 16 Then
                AE814 = 0.5
            End If
            If A = 37 And T = 16 Then
                AE814 = 0.55
            End If
            If A = 38 And T = 16 Then
                AE814 = 0.6
            End If
            If A = 39 And T = 16 Then
                AE814 = 0.65
            End If
            If A = 40 And T = 16 Then
                AE814 = 0.7
            End If
            If A = 41 And T = 16 Then
                AE814 = 0.75
            End If
            If A = 42 And T = 16 Then
                AE814 = 0.85
            End If
            If A = 43 And T = 16 Then
                AE814 = 0.95
            End If
            ' Term 16 skips 1.0: age 43 gives 0.95 and age 44 gives 1.05. From age 41 to 46, each
            ' step is 0.1, from 0.75 to 1.25.
            If A = 44 And T = 16 Then
                AE814 = 1.05
            End If
            If A = 45 And T = 16 Then
                AE814 = 1.15
            End If
            If A = 46 And T = 16 Then
                AE814 = 1.25
            End If
            If A = 47 And T = 16 Then
                AE814 = 1.4
            End If
            If A = 48 And T = 16 Then
                AE814 = 1.55
            End If
            If A = 49 And T = 16 Then
                AE814 = 1.7
            End If
            If A = 50 And T = 16 Then
                AE814 = 1.85
            End If
            If A = 51 And T = 16 Then
                AE814 = 2.0
            End If
            If A = 52 And T = 16 Then
                AE814 = 2.2
            End If
            If A = 53 And T = 16 Then
                AE814 = 2.4
            End If
            If A = 54 And T = 16 Then
                AE814 = 2.6
            End If
            If A = 55 And T = 16 Then
                AE814 = 2.8
            End If
            ' AE814(56, 16) gives 3.05, a step of 0.25 from 2.8. Steps of 0.25 and 0.3 follow, to
            ' 3.3 at age 57 and 3.6 at age 58.
            If A = 56 And T = 16 Then
                AE814 = 3.05
            End If
            If A = 57 And T = 16 Then
                AE814 = 3.3
            End If
            If A = 58 And T = 16 Then
                AE814 = 3.6
            End If
            ' This is the last nonzero cell for term 16, at 59 + 16 = 75. The 3.9 is a step of 0.3
            ' from the 3.6 at age 58.
            If A = 59 And T = 16 Then
                AE814 = 3.9
            End If
            ' Because 60 + 16 = 76, every cell from here to age 74 holds 0.0.
            If A = 60 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 16 Then
                AE814 = 0.0
            End If
            ' AE814(67, 16) gives 0.0, since 67 + 16 = 83. Term 16's zero tail begins at age 60.
            If A = 67 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 16 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 16 Then
                AE814 = 0.0
            End If
            ' Term 17 has rates for ages 8 to 58, 51 cells, opening at 0.15. Ages 59 to 74,
            ' sixteen cells, hold 0.0.
            If A = 8 And T = 17 Then
                AE814 = 0.15
            End If
            If A = 9 And T = 17 Then
                AE814 = 0.15
            End If
            If A = 10 And T = 17 Then
                AE814 = 0.15
            End If
            If A = 11 And T = 17 Then
                AE814 = 0.15
            End If
            ' Age 12 gives 0.2 after four cells of 0.15. For ages 8 to 16, term 17 gives the same
            ' values as term 16: 0.15 at ages 8 to 11, and 0.2 at ages 12 to 16.
            If A = 12 And T = 17 Then
                AE814 = 0.2
            End If
            If A = 13 And T = 17 Then
                AE814 = 0.2
            End If
            If A = 14 And T = 17 Then
                AE814 = 0.2
            End If
            If A = 15 And T = 17 Then
                AE814 = 0.2
            End If
            If A = 16 And T = 17 Then
                AE814 = 0.2
            End If
            If A = 17 And T = 17 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 17 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 17 Then
                AE814 = 0.25
            End If
            If A = 20 And T = 17 Then
                AE814 = 0.25
            End If
            If A = 21 And T = 17 Then
                AE814 = 0.25
            End If
            If A = 22 And T = 17 Then
                AE814 = 0.25
            End If
            If A = 23 And T = 17 Then
                AE814 = 0.25
            End If
            If A = 24 And T = 17 Then
                AE814 = 0.25
            End If
            ' Age 25 gives 0.3, where term 16 still gives 0.25. Ages 25 to 29 share 0.3, five
            ' cells. They follow eight cells of 0.25, ages 17 to 24.
            If A = 25 And T = 17 Then
                AE814 = 0.3
            End If
            If A = 26 And T = 17 Then
                AE814 = 0.3
            End If
            If A = 27 And T = 17 Then
                AE814 = 0.3
            End If
            If A = 28 And T = 17 Then
                AE814 = 0.3
            End If
            If A = 29 And T = 17 Then
                AE814 = 0.3
            End If
            If A = 30 And T = 17 Then
                AE814 = 0.35
            End If
            If A = 31 And T = 17 Then
                AE814 = 0.35
            End If
            If A = 32 And T = 17 Then
                AE814 = 0.4
            End If
            If A = 33 And T = 17 Then
                AE814 = 0.4
            End If
            If A = 34 And T = 17 Then
                AE814 = 0.45
            End If
            If A = 35 And T = 17 Then
                AE814 = 0.45
            End If
            If A = 36 And T = 17 Then
                AE814 = 0.5
            End If
            If A = 37 And T = 17 Then
                AE814 = 0.55
            End If
            If A = 38 And T = 17 Then
                AE814 = 0.6
            End If
            If A = 39 And T = 17 Then
                AE814 = 0.65
            End If
            ' AE814(40, 17) gives 0.75, a step of 0.1 from 0.65. From age 36 to 39, each age added
            ' 0.05 (0.5, 0.55, 0.6, 0.65).
            If A = 40 And T = 17 Then
                AE814 = 0.75
            End If
            If A = 41 And T = 17 Then
                AE814 = 0.8
            End If
            If A = 42 And T = 17 Then
                AE814 = 0.9
            End If
            ' Term 17 first reaches 1.0 at age 43, after 0.9 at age 42. Steps of 0.1 continue to
            ' 1.2 at age 45. Age 46 then adds 0.15, to 1.35.
            If A = 43 And T = 17 Then
                AE814 = 1.0
            End If
            If A = 44 And T = 17 Then
                AE814 = 1.1
            End If
            If A = 45 And T = 17 Then
                AE814 = 1.2
            End If
            If A = 46 And T = 17 Then
                AE814 = 1.35
            End If
            If A = 47 And T = 17 Then
                AE814 = 1.45
            End If
            If A = 48 And T = 17 Then
                AE814 = 1.6
            End If
            If A = 49 And T = 17 Then
                AE814 = 1.75
            End If
            If A = 50 And T = 17 Then
                AE814 = 1.9
            End If
            ' AE814(51, 17) gives 2.1, a step of 0.2 from 1.9. The steps stay at 0.2 up to 2.9 at
            ' age 55, then grow to 0.25 and 0.3.
            If A = 51 And T = 17 Then
                AE814 = 2.1
            End If
            If A = 52 And T = 17 Then
                AE814 = 2.3
            End If
            If A = 53 And T = 17 Then
                AE814 = 2.5
            End If
            If A = 54 And T = 17 Then
                AE814 = 2.7
            End If
            If A = 55 And T = 17 Then
                AE814 = 2.9
            End If
            If A = 56 And T = 17 Then
                AE814 = 3.15
            End If
            If A = 57 And T = 17 Then
                AE814 = 3.45
            End If
            ' This is the last nonzero cell for term 17, at 58 + 17 = 75. The 3.75 is a step of
            ' 0.3 from the 3.45 at age 57.
            If A = 58 And T = 17 Then
                AE814 = 3.75
            End If
            ' Because 59 + 17 = 76, every cell from here to age 74 holds 0.0.
            If A = 59 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 17 Then
                AE814 = 0.0
            End If
            ' AE814(66, 17) gives 0.0, since 66 + 17 = 83. Term 17's zero tail begins at age 59.
            If A = 66 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 17 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 17 Then
                AE814 = 0.0
            End If
            ' Term 18 has rates for ages 8 to 57, 50 cells, opening at 0.15. Ages 58 to 74,
            ' seventeen cells, hold 0.0.
            If A = 8 And T = 18 Then
                AE814 = 0.15
            End If
            If A = 9 And T = 18 Then
                AE814 = 0.15
            End If
            If A = 10 And T = 18 Then
                AE814 = 0.15
            End If
            ' Age 11 gives 0.2 after three cells of 0.15, ages 8 to 10. Ages 11 to 15 share 0.2,
            ' five cells.
            If A = 11 And T = 18 Then
                AE814 = 0.2
            End If
            If A = 12 And T = 18 Then
                AE814 = 0.2
            End If
            If A = 13 And T = 18 Then
                AE814 = 0.2
            End If
            If A = 14 And T = 18 Then
                AE814 = 0.2
            End If
            If A = 15 And T = 18 Then
                AE814 = 0.2
            End If
            If A = 16 And T = 18 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 18 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 18 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 18 Then
                AE814 = 0.25
            End If
            If A = 20 And T = 18 Then
                AE814 = 0.25
            End If
            If A = 21 And T = 18 Then
                AE814 = 0.25
            End If
            If A = 22 And T = 18 Then
                AE814 = 0.25
            End If
            If A = 23 And T = 18 Then
                AE814 = 0.25
            End If
            ' Ages 24 to 28 hold 0.3, five cells. They follow eight cells of 0.25, ages 16 to 23.
            ' Ages 29 to 31 then hold 0.35, and ages 32 and 33 hold 0.4.
            If A = 24 And T = 18 Then
                AE814 = 0.3
            End If
            If A = 25 And T = 18 Then
                AE814 = 0.3
            End If
            If A = 26 And T = 18 Then
                AE814 = 0.3
            End If
            If A = 27 And T = 18 Then
                AE814 = 0.3
            End If
            If A = 28 And T = 18 Then
                AE814 = 0.3
            End If
            If A = 29 And T = 18 Then
                AE814 = 0.35
            End If
            If A = 30 And T = 18 Then
                AE814 = 0.35
            End If
            If A = 31 And T = 18 Then
                AE814 = 0.35
            End If
            If A = 32 And T = 18 Then
                AE814 = 0.4
            End If
            If A = 33 And T = 18 Then
                AE814 = 0.4
            End If
            If A = 34 And T = 18 Then
                AE814 = 0.45
            End If
            If A = 35 And T = 18 Then
                AE814 = 0.5
            End If
            If A = 36 And T = 18 Then
                AE814 = 0.55
            End If
            If A = 37 And T = 18 Then
                AE814 = 0.6
            End If
            If A = 38 And T = 18 Then
                AE814 = 0.65
            End If
            If A = 39 And T = 18 Then
                AE814 = 0.7
            End If
            ' AE814(40, 18) gives 0.8, a step of 0.1 from 0.7. From age 34 to 39, each age added
            ' 0.05, going from 0.45 to 0.7.
            If A = 40 And T = 18 Then
                AE814 = 0.8
            End If
            If A = 41 And T = 18 Then
                AE814 = 0.85
            End If
            If A = 42 And T = 18 Then
                AE814 = 0.95
            End If
            ' Term 18 skips 1.0: age 42 gives 0.95 and age 43 gives 1.05. Steps of 0.1 run from
            ' 0.85 at age 41 to 1.25 at age 45.
            If A = 43 And T = 18 Then
                AE814 = 1.05
            End If
            If A = 44 And T = 18 Then
                AE814 = 1.15
            End If
            If A = 45 And T = 18 Then
                AE814 = 1.25
            End If
            If A = 46 And T = 18 Then
                AE814 = 1.4
            End If
            If A = 47 And T = 18 Then
                AE814 = 1.55
            End If
            If A = 48 And T = 18 Then
                AE814 = 1.7
            End If
            If A = 49 And T = 18 Then
                AE814 = 1.85
            End If
            If A = 50 And T = 18 Then
                AE814 = 2.0
            End If
            ' AE814(51, 18) gives 2.2, a step of 0.2 from 2.0. The steps stay at 0.2 up to 2.8 at
            ' age 54. Then come steps of 0.25, to 3.05 and then 3.3.
            If A = 51 And T = 18 Then
                AE814 = 2.2
            End If
            If A = 52 And T = 18 Then
                AE814 = 2.4
            End If
            If A = 53 And T = 18 Then
                AE814 = 2.6
            End If
            If A = 54 And T = 18 Then
                AE814 = 2.8
            End If
            If A = 55 And T = 18 Then
                AE814 = 3.05
            End If
            If A = 56 And T = 18 Then
                AE814 = 3.3
            End If
            ' This is the last nonzero cell for term 18, at 57 + 18 = 75. The 3.6 is a step of 0.3
            ' from the 3.3 at age 56.
            If A = 57 And T = 18 Then
                AE814 = 3.6
            End If
            ' Because 58 + 18 = 76, every cell from here to age 74 holds 0.0.
            If A = 58 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 18 Then
                AE814 = 0.0
            End If
            ' AE814(66, 18) gives 0.0, since 66 + 18 = 84. Term 18's zero tail begins at age 58.
            If A = 66 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 18 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 18 Then
                AE814 = 0.0
            End If
            ' Term 19 has rates for ages 8 to 56, 49 cells, opening at 0.15. Ages 57 to 74,
            ' eighteen cells, hold 0.0.
            If A = 8 And T = 19 Then
                AE814 = 0.15
            End If
            If A = 9 And T = 19 Then
                AE814 = 0.15
            End If
            If A = 10 And T = 19 Then
                AE814 = 0.15
            End If
            ' Age 11 gives 0.2 after three cells of 0.15. For ages 8 to 22, term 19 gives the same
            ' values as term 18. At age 23, term 19 gives 0.3 against term 18's 0.25.
            If A = 11 And T = 19 Then
                AE814 = 0.2
            End If
            If A = 12 And T = 19 Then
                AE814 = 0.2
            End If
            If A = 13 And T = 19 Then
                AE814 = 0.2
            End If
            If A = 14 And T = 19 Then
                AE814 = 0.2
            End If
            If A = 15 And T = 19 Then
                AE814 = 0.2
            End If
            If A = 16 And T = 19 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 19 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 19 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 19 Then
                AE814 = 0.25
            End If
            If A = 20 And T = 19 Then
                AE814 = 0.25
            End If
            If A = 21 And T = 19 Then
                AE814 = 0.25
            End If
            If A = 22 And T = 19 Then
                AE814 = 0.25
            End If
            If A = 23 And T = 19 Then
                AE814 = 0.3
            End If
            If A = 24 And T = 19 Then
                AE814 = 0.3
            End If
            If A = 25 And T = 19 Then
                AE814 = 0.3
            End If
            If A = 26 And T = 19 Then
                AE814 = 0.3
            End If
            If A = 27 And T = 19 Then
                AE814 = 0.3
            End If
            If A = 28 And T = 19 Then
                AE814 = 0.35
            End If
            If A = 29 And T = 19 Then
                AE814 = 0.35
            End If
            If A = 30 And T = 19 Then
                AE814 = 0.35
            End If
            If A = 31 And T = 19 Then
                AE814 = 0.4
            End If
            If A = 32 And T = 19 Then
                AE814 = 0.4
            End If
            If A = 33 And T = 19 Then
                AE814 = 0.45
            End If
            ' Ages 34 and 35 both give 0.5. This is the only pair of ages in term 19 that shares a
            ' value above 0.45. Age 36 then adds 0.05, to 0.55.
            If A = 34 And T = 19 Then
                AE814 = 0.5
            End If
            If A = 35 And T = 19 Then
                AE814 = 0.5
            End If
            If A = 36 And T = 19 Then
                AE814 = 0.55
            End If
            If A = 37 And T = 19 Then
                AE814 = 0.6
            End If
            ' AE814(38, 19) gives 0.7, a step of 0.1 from 0.6. Steps of 0.05 follow, to 0.75 at
            ' age 39 and 0.8 at age 40.
            If A = 38 And T = 19 Then
                AE814 = 0.7
            End If
            If A = 39 And T = 19 Then
                AE814 = 0.75
            End If
            If A = 40 And T = 19 Then
                AE814 = 0.8
            End If
            If A = 41 And T = 19 Then
                AE814 = 0.9
            End If
            ' Term 19 first reaches 1.0 at age 42, after 0.9 at age 41. Steps of 0.1 continue to
            ' 1.2 at age 44. Age 45 then adds 0.15, to 1.35.
            If A = 42 And T = 19 Then
                AE814 = 1.0
            End If
            If A = 43 And T = 19 Then
                AE814 = 1.1
            End If
            If A = 44 And T = 19 Then
                AE814 = 1.2
            End If
            If A = 45 And T = 19 Then
                AE814 = 1.35
            End If
            If A = 46 And T = 19 Then
                AE814 = 1.45
            End If
            If A = 47 And T = 19 Then
                AE814 = 1.6
            End If
            If A = 48 And T = 19 Then
                AE814 = 1.75
            End If
            If A = 49 And T = 19 Then
                AE814 = 1.9
            End If
            ' AE814(50, 19) gives 2.1, a step of 0.2 from 1.9. The steps stay at 0.2 up to 2.7 at
            ' age 53. Then each step is 0.25, up to 3.2 at age 55.
            If A = 50 And T = 19 Then
                AE814 = 2.1
            End If
            If A = 51 And T = 19 Then
                AE814 = 2.3
            End If
            If A = 52 And T = 19 Then
                AE814 = 2.5
            End If
            If A = 53 And T = 19 Then
                AE814 = 2.7
            End If
            If A = 54 And T = 19 Then
                AE814 = 2.95
            End If
            If A = 55 And T = 19 Then
                AE814 = 3.2
            End If
            ' This is the last nonzero cell for term 19, at 56 + 19 = 75. The 3.45 is a step of
            ' 0.25 from the 3.2 at age 55.
            If A = 56 And T = 19 Then
                AE814 = 3.45
            End If
            ' Because 57 + 19 = 76, every cell from here to age 74 holds 0.0.
            If A = 57 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 19 Then
                AE814 = 0.0
            End If
            ' AE814(65, 19) gives 0.0, since 65 + 19 = 84. Term 19's zero tail begins at age 57.
            If A = 65 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 19 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 19 Then
                AE814 = 0.0
            End If
            ' Term 20 has rates for ages 8 to 55, 48 cells, opening at 0.15. Ages 56 to 74,
            ' nineteen cells, hold 0.0.
            If A = 8 And T = 20 Then
                AE814 = 0.15
            End If
            If A = 9 And T = 20 Then
                AE814 = 0.15
            End If
            ' Age 10 gives 0.2 after two cells of 0.15, ages 8 and 9. Ages 10 to 14 share 0.2,
            ' five cells.
            If A = 10 And T = 20 Then
                AE814 = 0.2
            End If
            If A = 11 And T = 20 Then
                AE814 = 0.2
            End If
            If A = 12 And T = 20 Then
                AE814 = 0.2
            End If
            If A = 13 And T = 20 Then
                AE814 = 0.2
            End If
            If A = 14 And T = 20 Then
                AE814 = 0.2
            End If
            If A = 15 And T = 20 Then
                AE814 = 0.25
            End If
            If A = 16 And T = 20 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 20 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 20 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 20 Then
                AE814 = 0.25
            End If
            If A = 20 And T = 20 Then
                AE814 = 0.25
            End If
            If A = 21 And T = 20 Then
                AE814 = 0.25
            End If
            ' Ages 22 to 26 hold 0.3, five cells. They follow seven cells of 0.25, ages 15 to 21.
            ' Ages 27 to 29 then hold 0.35.
            If A = 22 And T = 20 Then
                AE814 = 0.3
            End If
            If A = 23 And T = 20 Then
                AE814 = 0.3
            End If
            If A = 24 And T = 20 Then
                AE814 = 0.3
            End If
            If A = 25 And T = 20 Then
                AE814 = 0.3
            End If
            If A = 26 And T = 20 Then
                AE814 = 0.3
            End If
            If A = 27 And T = 20 Then
                AE814 = 0.35
            End If
            If A = 28 And T = 20 Then
                AE814 = 0.35
            End If
            If A = 29 And T = 20 Then
                AE814 = 0.35
            End If
            If A = 30 And T = 20 Then
                AE814 = 0.4
            End If
            If A = 31 And T = 20 Then
                AE814 = 0.4
            End If
            If A = 32 And T = 20 Then
                AE814 = 0.45
            End If
            If A = 33 And T = 20 Then
                AE814 = 0.45
            End If
            If A = 34 And T = 20 Then
                AE814 = 0.5
            End If
            If A = 35 And T = 20 Then
                AE814 = 0.55
            End If
            If A = 36 And T = 20 Then
                AE814 = 0.6
            End If
            If A = 37 And T = 20 Then
                AE814 = 0.65
            End If
            If A = 38 And T = 20 Then
                AE814 = 0.7
            End If
            ' AE814(39, 20) gives 0.8, a step of 0.1 from 0.7. From age 33 to 38, each age added
            ' 0.05, going from 0.45 to 0.7.
            If A = 39 And T = 20 Then
                AE814 = 0.8
            End If
            If A = 40 And T = 20 Then
                AE814 = 0.85
            End If
            If A = 41 And T = 20 Then
                AE814 = 0.95
            End If
            ' Term 20 skips 1.0: age 41 gives 0.95 and age 42 gives 1.05. Steps of 0.1 run from
            ' 0.85 at age 40 to 1.25 at age 44.
            If A = 42 And T = 20 Then
                AE814 = 1.05
            End If
            If A = 43 And T = 20 Then
                AE814 = 1.15
            End If
            If A = 44 And T = 20 Then
                AE814 = 1.25
            End If
            If A = 45 And T = 20 Then
                AE814 = 1.4
            End If
            If A = 46 And T = 20 Then
                AE814 = 1.55
            End If
            If A = 47 And T = 20 Then
                AE814 = 1.7
            End If
            If A = 48 And T = 20 Then
                AE814 = 1.85
            End If
            If A = 49 And T = 20 Then
                AE814 = 2.0
            End If
            ' AE814(50, 20) gives 2.2, a step of 0.2 from 2.0. The steps stay at 0.2 up to 2.8 at
            ' age 53. Age 54 then adds 0.25, to 3.05.
            If A = 50 And T = 20 Then
                AE814 = 2.2
            End If
            If A = 51 And T = 20 Then
                AE814 = 2.4
            End If
            If A = 52 And T = 20 Then
                AE814 = 2.6
            End If
            If A = 53 And T = 20 Then
                AE814 = 2.8
            End If
            If A = 54 And T = 20 Then
                AE814 = 3.05
            End If
            ' This is the last nonzero cell for term 20, at 55 + 20 = 75. The 3.3 is a step of
            ' 0.25 from the 3.05 at age 54.
            If A = 55 And T = 20 Then
                AE814 = 3.3
            End If
            ' Because 56 + 20 = 76, every cell from here to age 74 holds 0.0.
            If A = 56 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 20 Then
                AE814 = 0.0
            End If
            ' AE814(65, 20) gives 0.0, since 65 + 20 = 85. Term 20's zero tail begins at age 56.
            If A = 65 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 20 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 20 Then
                AE814 = 0.0
            End If
            ' Term 21 has rates for ages 8 to 54, 47 cells. Ages 55 to 74, twenty cells, hold 0.0.
            ' This is the last term that opens at 0.15, and here age 9 already reaches 0.2.
            If A = 8 And T = 21 Then
                AE814 = 0.15
            End If
            ' Age 9 gives 0.2 after a single cell of 0.15. Ages 9 to 14 share 0.2, six cells.
            If A = 9 And T = 21 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 21 Then
                AE814 = 0.2
            End If
            If A = 11 And T = 21 Then
                AE814 = 0.2
            End If
            If A = 12 And T = 21 Then
                AE814 = 0.2
            End If
            If A = 13 And T = 21 Then
                AE814 = 0.2
            End If
            If A = 14 And T = 21 Then
                AE814 = 0.2
            End If
            If A = 15 And T = 21 Then
                AE814 = 0.25
            End If
            If A = 16 And T = 21 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 21 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 21 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 21 Then
                AE814 = 0.25
            End If
            If A = 20 And T = 21 Then
                AE814 = 0.25
            End If
            ' Ages 21 to 26 hold 0.3, six cells. They follow six cells of 0.25, ages 15 to 20.
            ' Term 21's runs of 0.2, 0.25 and 0.3 are all six cells long.
            If A = 21 And T = 21 Then
                AE814 = 0.3
            End If
            If A = 22 And T = 21 Then
                AE814 = 0.3
            End If
            If A = 23 And T = 21 Then
                AE814 = 0.3
            End If
            If A = 24 And T = 21 Then
                AE814 = 0.3
            End If
            If A = 25 And T = 21 Then
                AE814 = 0.3
            End If
            If A = 26 And T = 21 Then
                AE814 = 0.3
            End If
            If A = 27 And T = 21 Then
                AE814 = 0.35
            End If
            If A = 28 And T = 21 Then
                AE814 = 0.35
            End If
            If A = 29 And T = 21 Then
                AE814 = 0.35
            End If
            If A = 30 And T = 21 Then
                AE814 = 0.4
            End If
            If A = 31 And T = 21 Then
                AE814 = 0.4
            End If
            If A = 32 And T = 21 Then
                AE814 = 0.45
            End If
            If A = 33 And T = 21 Then
                AE814 = 0.5
            End If
            If A = 34 And T = 21 Then
                AE814 = 0.55
            End If
            If A = 35 And T = 21 Then
                AE814 = 0.55
            End If
            ' AE814(36, 21) gives 0.65, a step of 0.1 after ages 34 and 35 share 0.55. Steps of
            ' 0.05 then follow, up to 0.8 at age 39.
            If A = 36 And T = 21 Then
                AE814 = 0.65
            End If
            If A = 37 And T = 21 Then
                AE814 = 0.7
            End If
            If A = 38 And T = 21 Then
                AE814 = 0.75
            End If
            If A = 39 And T = 21 Then
                AE814 = 0.8
            End If
            If A = 40 And T = 21 Then
                AE814 = 0.9
            End If
            ' Term 21 first reaches 1.0 at age 41. From age 39 to 44, each step is 0.1: 0.8, 0.9,
            ' 1.0, 1.1, 1.2, 1.3.
            If A = 41 And T = 21 Then
                AE814 = 1.0
            End If
            If A = 42 And T = 21 Then
                AE814 = 1.1
            End If
            If A = 43 And T = 21 Then
                AE814 = 1.2
            End If
            If A = 44 And T = 21 Then
                AE814 = 1.3
            End If
            If A = 45 And T = 21 Then
                AE814 = 1.45
            End If
            If A = 46 And T = 21 Then
                AE814 = 1.6
            End If
            If A = 47 And T = 21 Then
                AE814 = 1.75
            End If
            If A = 48 And T = 21 Then
                AE814 = 1.9
            End If
            ' AE814(49, 21) gives 2.1, a step of 0.2 from 1.9. The next step is only 0.15, to
            ' 2.25. Then come steps of 0.2, to 2.45, and 0.25, to 2.7.
            If A = 49 And T = 21 Then
                AE814 = 2.1
            End If
            If A = 50 And T = 21 Then
                AE814 = 2.25
            End If
            If A = 51 And T = 21 Then
                AE814 = 2.45
            End If
            If A = 52 And T = 21 Then
                AE814 = 2.7
            End If
            If A = 53 And T = 21 Then
                AE814 = 2.9
            End If
            ' This is the last nonzero cell for term 21, at 54 + 21 = 75. The 3.15 is a step of
            ' 0.25 from the 2.9 at age 53.
            If A = 54 And T = 21 Then
                AE814 = 3.15
            End If
            ' Because 55 + 21 = 76, every cell from here to age 74 holds 0.0.
            If A = 55 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 21 Then
                AE814 = 0.0
            End If
            ' AE814(64, 21) gives 0.0, since 64 + 21 = 85. Term 21's zero tail begins at age 55.
            If A = 64 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 21 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 21 Then
                AE814 = 0.0
            End If
            ' Term 22 has rates for ages 8 to 53, 46 cells. Ages 54 to 74, twenty-one cells, hold
            ' 0.0. It opens at 0.2, as every term through 33 does.
            If A = 8 And T = 22 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 22 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 22 Then
                AE814 = 0.2
            End If
            If A = 11 And T = 22 Then
                AE814 = 0.2
            End If
            If A = 12 And T = 22 Then
                AE814 = 0.2
            End If
            If A = 13 And T = 22 Then
                AE814 = 0.2
            End If
            ' Age 14 gives 0.25 after six cells of 0.2, ages 8 to 13. Ages 14 to 19 share 0.25,
            ' six cells.
            If A = 14 And T = 22 Then
                AE814 = 0.25
            End If
            If A = 15 And T = 22 Then
                AE814 = 0.25
            End If
            If A = 16 And T = 22 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 22 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 22 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 22 Then
                AE814 = 0.25
            End If
            ' Ages 20 to 25 hold 0.3, six cells. Term 21 still gives 0.25 at age 20, so at that
            ' age term 22 is 0.05 higher.
            If A = 20 And T = 22 Then
                AE814 = 0.3
            End If
            If A = 21 And T = 22 Then
                AE814 = 0.3
            End If
            If A = 22 And T = 22 Then
                AE814 = 0.3
            End If
            If A = 23 And T = 22 Then
                AE814 = 0.3
            End If
            If A = 24 And T = 22 Then
                AE814 = 0.3
            End If
            If A = 25 And T = 22 Then
                AE814 = 0.3
            End If
            If A = 26 And T = 22 Then
                AE814 = 0.35
            End If
            If A = 27 And T = 22 Then
                AE814 = 0.35
            End If
            If A = 28 And T = 22 Then
                AE814 = 0.35
            End If
            If A = 29 And T = 22 Then
                AE814 = 0.4
            End If
            If A = 30 And T = 22 Then
                AE814 = 0.4
            End If
            If A = 31 And T = 22 Then
                AE814 = 0.45
            End If
            If A = 32 And T = 22 Then
                AE814 = 0.45
            End If
            If A = 33 And T = 22 Then
                AE814 = 0.5
            End If
            If A = 34 And T = 22 Then
                AE814 = 0.55
            End If
            If A = 35 And T = 22 Then
                AE814 = 0.6
            End If
            If A = 36 And T = 22 Then
                AE814 = 0.65
            End If
            If A = 37 And T = 22 Then
                AE814 = 0.7
            End If
            ' AE814(38, 22) gives 0.8, a step of 0.1 from 0.7. From age 33 to 37, each age added
            ' 0.05, going from 0.5 to 0.7.
            If A = 38 And T = 22 Then
                AE814 = 0.8
            End If
            If A = 39 And T = 22 Then
                AE814 = 0.85
            End If
            If A = 40 And T = 22 Then
                AE814 = 0.95
            End If
            ' Term 22 skips 1.0: age 40 gives 0.95 and age 41 gives 1.05. Steps of 0.1 run up to
            ' 1.25 at age 43. Age 44 then adds 0.15, to 1.4.
            If A = 41 And T = 22 Then
                AE814 = 1.05
            End If
            If A = 42 And T = 22 Then
                AE814 = 1.15
            End If
            If A = 43 And T = 22 Then
                AE814 = 1.25
            End If
            If A = 44 And T = 22 Then
                AE814 = 1.4
            End If
            If A = 45 And T = 22 Then
                AE814 = 1.5
            End If
            If A = 46 And T = 22 Then
                AE814 = 1.65
            End If
            If A = 47 And T = 22 Then
                AE814 = 1.8
            End If
            ' AE814(48, 22) gives exactly 2.0, a step of 0.2 from 1.8. The steps after it are
            ' 0.15, 0.2, 0.2 and 0.25 (2.15, 2.35, 2.55, 2.8).
            If A = 48 And T = 22 Then
                AE814 = 2.0
            End If
            If A = 49 And T = 22 Then
                AE814 = 2.15
            End If
            If A = 50 And T = 22 Then
                AE814 = 2.35
            End If
            If A = 51 And T = 22 Then
                AE814 = 2.55
            End If
            If A = 52 And T = 22 Then
                AE814 = 2.8
            End If
            ' This is the last nonzero cell for term 22, at 53 + 22 = 75. The 3.0 is a step of 0.2
            ' from the 2.8 at age 52.
            If A = 53 And T = 22 Then
                AE814 = 3.0
            End If
            ' Because 54 + 22 = 76, every cell from here to age 74 holds 0.0.
            If A = 54 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 22 Then
                AE814 = 0.0
            End If
            ' AE814(64, 22) gives 0.0, since 64 + 22 = 86. Term 22's zero tail begins at age 54.
            If A = 64 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 22 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 22 Then
                AE814 = 0.0
            End If
            ' Term 23 has rates for ages 8 to 52, 45 cells, opening at 0.2. Ages 53 to 74,
            ' twenty-two cells, hold 0.0.
            If A = 8 And T = 23 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 23 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 23 Then
                AE814 = 0.2
            End If
            If A = 11 And T = 23 Then
                AE814 = 0.2
            End If
            If A = 12 And T = 23 Then
                AE814 = 0.2
            End If
            If A = 13 And T = 23 Then
                AE814 = 0.2
            End If
            ' Age 14 gives 0.25 after six cells of 0.2. Ages 14 to 18 share 0.25, five cells, and
            ' ages 19 to 24 share 0.3, six cells.
            If A = 14 And T = 23 Then
                AE814 = 0.25
            End If
            If A = 15 And T = 23 Then
                AE814 = 0.25
            End If
            If A = 16 And T = 23 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 23 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 23 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 23 Then
                AE814 = 0.3
            End If
            If A = 20 And T = 23 Then
                AE814 = 0.3
            End If
            If A = 21 And T = 23 Then
                AE814 = 0.3
            End If
            If A = 22 And T = 23 Then
                AE814 = 0.3
            End If
            If A = 23 And T = 23 Then
                AE814 = 0.3
            End If
            If A = 24 And T = 23 Then
                AE814 = 0.3
            End If
            If A = 25 And T = 23 Then
                AE814 = 0.35
            End If
            If A = 26 And T = 23 Then
                AE814 = 0.35
            End If
            If A = 27 And T = 23 Then
                AE814 = 0.35
            End If
            If A = 28 And T = 23 Then
                AE814 = 0.4
            End If
            If A = 29 And T = 23 Then
                AE814 = 0.4
            End If
            If A = 30 And T = 23 Then
                AE814 = 0.45
            End If
            If A = 31 And T = 23 Then
                AE814 = 0.45
            End If
            ' From age 32 to 38, each age adds exactly 0.05, seven cells going from 0.5 to 0.8.
            ' Age 39 then adds 0.1, to 0.9.
            If A = 32 And T = 23 Then
                AE814 = 0.5
            End If
            If A = 33 And T = 23 Then
                AE814 = 0.55
            End If
            If A = 34 And T = 23 Then
                AE814 = 0.6
            End If
            If A = 35 And T = 23 Then
                AE814 = 0.65
            End If
            If A = 36 And T = 23 Then
                AE814 = 0.7
            End If
            If A = 37 And T = 23 Then
                AE814 = 0.75
            End If
            If A = 38 And T = 23 Then
                AE814 = 0.8
            End If
            If A = 39 And T = 23 Then
                AE814 = 0.9
            End If
            ' At age 40, term 22 gives 0.95 and term 24 gives 1.05. So term 23 is the only term
            ' whose cell at age 40 holds exactly 1.0.
            If A = 40 And T = 23 Then
                AE814 = 1.0
            End If
            If A = 41 And T = 23 Then
                AE814 = 1.1
            End If
            If A = 42 And T = 23 Then
                AE814 = 1.2
            End If
            If A = 43 And T = 23 Then
                AE814 = 1.3
            End If
            If A = 44 And T = 23 Then
                AE814 = 1.45
            End If
            If A = 45 And T = 23 Then
                AE814 = 1.55
            End If
            If A = 46 And T = 23 Then
                AE814 = 1.7
            End If
            ' AE814(47, 23) gives 1.9, a step of 0.2 from 1.7. The next step is 0.15, to 2.05.
            ' Then each step is 0.2, up to 2.65 at age 51.
            If A = 47 And T = 23 Then
                AE814 = 1.9
            End If
            If A = 48 And T = 23 Then
                AE814 = 2.05
            End If
            If A = 49 And T = 23 Then
                AE814 = 2.25
            End If
            If A = 50 And T = 23 Then
                AE814 = 2.45
            End If
            If A = 51 And T = 23 Then
                AE814 = 2.65
            End If
            ' This is the last nonzero cell for term 23, at 52 + 23 = 75. The 2.9 is a step of
            ' 0.25 from the 2.65 at age 51.
            If A = 52 And T = 23 Then
                AE814 = 2.9
            End If
            ' Because 53 + 23 = 76, every cell from here to age 74 holds 0.0.
            If A = 53 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 23 Then
                AE814 = 0.0
            End If
            ' AE814(64, 23) gives 0.0, since 64 + 23 = 87. Term 23's zero tail begins at age 53.
            If A = 64 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 23 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 23 Then
                AE814 = 0.0
            End If
            ' Term 24 has rates for ages 8 to 51, 44 cells, opening at 0.2. Ages 52 to 74,
            ' twenty-three cells, hold 0.0.
            If A = 8 And T = 24 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 24 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 24 Then
                AE814 = 0.2
            End If
            If A = 11 And T = 24 Then
                AE814 = 0.2
            End If
            If A = 12 And T = 24 Then
                AE814 = 0.2
            End If
            ' Age 13 gives 0.25 after five cells of 0.2, ages 8 to 12. Ages 13 to 18 share 0.25,
            ' six cells.
            If A = 13 And T = 24 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 24 Then
                AE814 = 0.25
            End If
            If A = 15 And T = 24 Then
                AE814 = 0.25
            End If
            If A = 16 And T = 24 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 24 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 24 Then
                AE814 = 0.25
            End If
            If A = 19 And T = 24 Then
                AE814 = 0.3
            End If
            If A = 20 And T = 24 Then
                AE814 = 0.3
            End If
            If A = 21 And T = 24 Then
                AE814 = 0.3
            End If
            If A = 22 And T = 24 Then
                AE814 = 0.3
            End If
            If A = 23 And T = 24 Then
                AE814 = 0.3
            End If
            ' Ages 24 to 27 hold 0.35, four cells. They follow five cells of 0.3, ages 19 to 23.
            ' Ages 28 and 29 then hold 0.4, and age 30 holds 0.45.
            If A = 24 And T = 24 Then
                AE814 = 0.35
            End If
            If A = 25 And T = 24 Then
                AE814 = 0.35
            End If
            If A = 26 And T = 24 Then
                AE814 = 0.35
            End If
            If A = 27 And T = 24 Then
                AE814 = 0.35
            End If
            If A = 28 And T = 24 Then
                AE814 = 0.4
            End If
            If A = 29 And T = 24 Then
                AE814 = 0.4
            End If
            If A = 30 And T = 24 Then
                AE814 = 0.45
            End If
            ' Ages 31 and 32 both give 0.5. From age 32 to 36, each age adds 0.05, going from 0.5
            ' to 0.7. Age 37 then adds 0.1, to 0.8.
            If A = 31 And T = 24 Then
                AE814 = 0.5
            End If
            If A = 32 And T = 24 Then
                AE814 = 0.5
            End If
            If A = 33 And T = 24 Then
                AE814 = 0.55
            End If
            If A = 34 And T = 24 Then
                AE814 = 0.6
            End If
            If A = 35 And T = 24 Then
                AE814 = 0.65
            End If
            If A = 36 And T = 24 Then
                AE814 = 0.7
            End If
            If A = 37 And T = 24 Then
                AE814 = 0.8
            End If
            If A = 38 And T = 24 Then
                AE814 = 0.85
            End If
            If A = 39 And T = 24 Then
                AE814 = 0.95
            End If
            ' Term 24 skips 1.0: age 39 gives 0.95 and age 40 gives 1.05. Steps of 0.1 run up to
            ' 1.35 at age 43. Then each step is 0.15, up to 1.95 at age 47.
            If A = 40 And T = 24 Then
                AE814 = 1.05
            End If
            If A = 41 And T = 24 Then
                AE814 = 1.15
            End If
            If A = 42 And T = 24 Then
                AE814 = 1.25
            End If
            If A = 43 And T = 24 Then
                AE814 = 1.35
            End If
            If A = 44 And T = 24 Then
                AE814 = 1.5
            End If
            If A = 45 And T = 24 Then
                AE814 = 1.65
            End If
            If A = 46 And T = 24 Then
                AE814 = 1.8
            End If
            If A = 47 And T = 24 Then
                AE814 = 1.95
            End If
            ' AE814(48, 24) gives 2.15, a step of 0.2 from 1.95. Every later step in term 24 is
            ' also 0.2: 2.35 at age 49 and 2.55 at age 50.
            If A = 48 And T = 24 Then
                AE814 = 2.15
            End If
            If A = 49 And T = 24 Then
                AE814 = 2.35
            End If
            If A = 50 And T = 24 Then
                AE814 = 2.55
            End If
            ' This is the last nonzero cell for term 24, at 51 + 24 = 75. The 2.75 is a step of
            ' 0.2 from the 2.55 at age 50.
            If A = 51 And T = 24 Then
                AE814 = 2.75
            End If
            ' Because 52 + 24 = 76, every cell from here to age 74 holds 0.0.
            If A = 52 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 24 Then
                AE814 = 0.0
            End If
            ' AE814(63, 24) gives 0.0, since 63 + 24 = 87. Term 24's zero tail begins at age 52.
            If A = 63 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 24 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 24 Then
                AE814 = 0.0
            End If
            ' Term 25 has rates for ages 8 to 50, 43 cells, opening at 0.2. Ages 51 to 74,
            ' twenty-four cells, hold 0.0.
            If A = 8 And T = 25 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 25 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 25 Then
                AE814 = 0.2
            End If
            If A = 11 And T = 25 Then
                AE814 = 0.2
            End If
            If A = 12 And T = 25 Then
                AE814 = 0.2
            End If
            ' Age 13 gives 0.25 after five cells of 0.2. Ages 13 to 17 share 0.25, and ages 18 to
            ' 22 share 0.3, five cells each.
            If A = 13 And T = 25 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 25 Then
                AE814 = 0.25
            End If
            If A = 15 And T = 25 Then
                AE814 = 0.25
            End If
            If A = 16 And T = 25 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 25 Then
                AE814 = 0.25
            End If
            If A = 18 And T = 25 Then
                AE814 = 0.3
            End If
            If A = 19 And T = 25 Then
                AE814 = 0.3
            End If
            If A = 20 And T = 25 Then
                AE814 = 0.3
            End If
            If A = 21 And T = 25 Then
                AE814 = 0.3
            End If
            If A = 22 And T = 25 Then
                AE814 = 0.3
            End If
            If A = 23 And T = 25 Then
                AE814 = 0.35
            End If
            If A = 24 And T = 25 Then
                AE814 = 0.35
            End If
            If A = 25 And T = 25 Then
                AE814 = 0.35
            End If
            If A = 26 And T = 25 Then
                AE814 = 0.35
            End If
            ' Ages 27 and 28 hold 0.4, and ages 29 and 30 hold 0.45. From age 30 to 37, each age
            ' adds 0.05, going from 0.45 to 0.8.
            If A = 27 And T = 25 Then
                AE814 = 0.4
            End If
            If A = 28 And T = 25 Then
                AE814 = 0.4
            End If
            If A = 29 And T = 25 Then
                AE814 = 0.45
            End If
            If A = 30 And T = 25 Then
                AE814 = 0.45
            End If
            If A = 31 And T = 25 Then
                AE814 = 0.5
            End If
            If A = 32 And T = 25 Then
                AE814 = 0.55
            End If
            If A = 33 And T = 25 Then
                AE814 = 0.6
            End If
            If A = 34 And T = 25 Then
                AE814 = 0.65
            End If
            If A = 35 And T = 25 Then
                AE814 = 0.7
            End If
            If A = 36 And T = 25 Then
                AE814 = 0.75
            End If
            If A = 37 And T = 25 Then
                AE814 = 0.8
            End If
            If A = 38 And T = 25 Then
                AE814 = 0.9
            End If
            ' Term 25 first reaches 1.0 at age 39. From age 39 to 43, each age adds exactly 0.1
            ' (1.0 to 1.4). Age 44 then adds 0.15, to 1.55.
            If A = 39 And T = 25 Then
                AE814 = 1.0
            End If
            If A = 40 And T = 25 Then
                AE814 = 1.1
            End If
            If A = 41 And T = 25 Then
                AE814 = 1.2
            End If
            If A = 42 And T = 25 Then
                AE814 = 1.3
            End If
            If A = 43 And T = 25 Then
                AE814 = 1.4
            End If
            If A = 44 And T = 25 Then
                AE814 = 1.55
            End If
            If A = 45 And T = 25 Then
                AE814 = 1.7
            End If
            If A = 46 And T = 25 Then
                AE814 = 1.85
            End If
            ' AE814(47, 25) gives 2.05, a step of 0.2 from 1.85. The next step is 0.15, to 2.2.
            ' Then comes a step of 0.2, to 2.4 at age 49.
            If A = 47 And T = 25 Then
                AE814 = 2.05
            End If
            If A = 48 And T = 25 Then
                AE814 = 2.2
            End If
            If A = 49 And T = 25 Then
                AE814 = 2.4
            End If
            ' This is the last nonzero cell for term 25, at 50 + 25 = 75. The 2.6 is a step of 0.2
            ' from the 2.4 at age 49.
            If A = 50 And T = 25 Then
                AE814 = 2.6
            End If
            ' Because 51 + 25 = 76, every cell from here to age 74 holds 0.0.
            If A = 51 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 25 Then
                AE814 = 0.0
            End If
            ' AE814(62, 25) gives 0.0, since 62 + 25 = 87. Term 25's zero tail begins at age 51.
            If A = 62 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 25 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 25 Then
                AE814 = 0.0
            End If
            ' Term 26 has rates for ages 8 to 49, 42 cells, opening at 0.2. Ages 50 to 74,
            ' twenty-five cells, hold 0.0.
            If A = 8 And T = 26 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 26 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 26 Then
                AE814 = 0.2
            End If
            If A = 11 And T = 26 Then
                AE814 = 0.2
            End If
            ' Age 12 gives 0.25 after four cells of 0.2, ages 8 to 11. Ages 12 to 16 share 0.25,
            ' and ages 17 to 21 share 0.3.
            If A = 12 And T = 26 Then
                AE814 = 0.25
            End If
            If A = 13 And T = 26 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 26 Then
                AE814 = 0.25
            End If
            If A = 15 And T = 26 Then
                AE814 = 0.25
            End If
            If A = 16 And T = 26 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 26 Then
                AE814 = 0.3
            End If
            If A = 18 And T = 26 Then
                AE814 = 0.3
            End If
            If A = 19 And T = 26 Then
                AE814 = 0.3
            End If
            If A = 20 And T = 26 Then
                AE814 = 0.3
            End If
            If A = 21 And T = 26 Then
                AE814 = 0.3
            End If
            If A = 22 And T = 26 Then
                AE814 = 0.35
            End If
            If A = 23 And T = 26 Then
                AE814 = 0.35
            End If
            If A = 24 And T = 26 Then
                AE814 = 0.35
            End If
            If A = 25 And T = 26 Then
                AE814 = 0.35
            End If
            ' Three pairs of ages follow in a row: 26 and 27 hold 0.4, 28 and 29 hold 0.45, and 30
            ' and 31 hold 0.5. Single ages follow, starting with 0.55 at age 32.
            If A = 26 And T = 26 Then
                AE814 = 0.4
            End If
            If A = 27 And T = 26 Then
                AE814 = 0.4
            End If
            If A = 28 And T = 26 Then
                AE814 = 0.45
            End If
            If A = 29 And T = 26 Then
                AE814 = 0.45
            End If
            If A = 30 And T = 26 Then
                AE814 = 0.5
            End If
            If A = 31 And T = 26 Then
                AE814 = 0.5
            End If
            If A = 32 And T = 26 Then
                AE814 = 0.55
            End If
            If A = 33 And T = 26 Then
                AE814 = 0.6
            End If
            If A = 34 And T = 26 Then
                AE814 = 0.65
            End If
            If A = 35 And T = 26 Then
                AE814 = 0.7
            End If
            ' AE814(36, 26) gives 0.8, a step of 0.1 from 0.7. Next comes a step of 0.05, to 0.85
            ' at age 37. Then come steps of 0.1, to 0.95 at age 38 and 1.05 at age 39.
            If A = 36 And T = 26 Then
                AE814 = 0.8
            End If
            If A = 37 And T = 26 Then
                AE814 = 0.85
            End If
            If A = 38 And T = 26 Then
                AE814 = 0.95
            End If
            ' Term 26 skips 1.0: age 38 gives 0.95 and age 39 gives 1.05. Steps of 0.1 run up to
            ' 1.35 at age 42. Age 43 then adds 0.15, to 1.5.
            If A = 39 And T = 26 Then
                AE814 = 1.05
            End If
            If A = 40 And T = 26 Then
                AE814 = 1.15
            End If
            If A = 41 And T = 26 Then
                AE814 = 1.25
            End If
            If A = 42 And T = 26 Then
                AE814 = 1.35
            End If
            If A = 43 And T = 26 Then
                AE814 = 1.5
            End If
            If A = 44 And T = 26 Then
                AE814 = 1.6
            End If
            If A = 45 And T = 26 Then
                AE814 = 1.75
            End If
            ' AE814(46, 26) gives 1.95, a step of 0.2 from 1.75. The step before it was 0.15, from
            ' 1.6 to 1.75.
            If A = 46 And T = 26 Then
                AE814 = 1.95
            End If
            If A = 47 And T = 26 Then
                AE814 = 2.1
            End If
            If A = 48 And T = 26 Then
                AE814 = 2.3
            End If
            ' This is the last nonzero cell for term 26, at 49 + 26 = 75. The 2.5 is a step of 0.2
            ' from the 2.3 at age 48.
            If A = 49 And T = 26 Then
                AE814 = 2.5
            End If
            ' Because 50 + 26 = 76, every cell from here to age 74 holds 0.0.
            If A = 50 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 26 Then
                AE814 = 0.0
            End If
            ' AE814(62, 26) gives 0.0, since 62 + 26 = 88. Term 26's zero tail begins at age 50.
            If A = 62 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 26 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 26 Then
                AE814 = 0.0
            End If
            ' Term 27 has rates for ages 8 to 48, 41 cells, opening at 0.2. Ages 49 to 74,
            ' twenty-six cells, hold 0.0.
            If A = 8 And T = 27 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 27 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 27 Then
                AE814 = 0.2
            End If
            If A = 11 And T = 27 Then
                AE814 = 0.2
            End If
            ' Age 12 gives 0.25 after four cells of 0.2. For ages 8 to 24, term 27 gives the same
            ' values as term 26. The two terms first differ at age 25, where term 27 gives 0.4
            ' against 0.35.
            If A = 12 And T = 27 Then
                AE814 = 0.25
            End If
            If A = 13 And T = 27 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 27 Then
                AE814 = 0.25
            End If
            If A = 15 And T = 27 Then
                AE814 = 0.25
            End If
            If A = 16 And T = 27 Then
                AE814 = 0.25
            End If
            If A = 17 And T = 27 Then
                AE814 = 0.3
            End If
            If A = 18 And T = 27 Then
                AE814 = 0.3
            End If
            If A = 19 And T = 27 Then
                AE814 = 0.3
            End If
            If A = 20 And T = 27 Then
                AE814 = 0.3
            End If
            If A = 21 And T = 27 Then
                AE814 = 0.3
            End If
            If A = 22 And T = 27 Then
                AE814 = 0.35
            End If
            If A = 23 And T = 27 Then
                AE814 = 0.35
            End If
            If A = 24 And T = 27 Then
                AE814 = 0.35
            End If
            ' Ages 25 to 27 hold 0.4, three cells. Then come 0.45 at age 28 and 0.5 at ages 29 and
            ' 30. From age 30 to 35, each age adds 0.05, up to 0.75.
            If A = 25 And T = 27 Then
                AE814 = 0.4
            End If
            If A = 26 And T = 27 Then
                AE814 = 0.4
            End If
            If A = 27 And T = 27 Then
                AE814 = 0.4
            End If
            If A = 28 And T = 27 Then
                AE814 = 0.45
            End If
            If A = 29 And T = 27 Then
                AE814 = 0.5
            End If
            If A = 30 And T = 27 Then
                AE814 = 0.5
            End If
            If A = 31 And T = 27 Then
                AE814 = 0.55
            End If
            If A = 32 And T = 27 Then
                AE814 = 0.6
            End If
            If A = 33 And T = 27 Then
                AE814 = 0.65
            End If
            If A = 34 And T = 27 Then
                AE814 = 0.7
            End If
            If A = 35 And T = 27 Then
                AE814 = 0.75
            End If
            If A = 36 And T = 27 Then
                AE814 = 0.85
            End If
            If A = 37 And T = 27 Then
                AE814 = 0.9
            End If
            ' Term 27 first reaches 1.0 at age 38. From age 37 to 42, each age adds 0.1, going
            ' from 0.9 to 1.4. Age 43 then adds 0.15, to 1.55.
            If A = 38 And T = 27 Then
                AE814 = 1.0
            End If
            If A = 39 And T = 27 Then
                AE814 = 1.1
            End If
            If A = 40 And T = 27 Then
                AE814 = 1.2
            End If
            If A = 41 And T = 27 Then
                AE814 = 1.3
            End If
            If A = 42 And T = 27 Then
                AE814 = 1.4
            End If
            ' AE814(43, 27) gives 1.55. Steps of 0.15 continue up to 2.0 at age 46. Age 47 then
            ' adds 0.2, to 2.2.
            If A = 43 And T = 27 Then
                AE814 = 1.55
            End If
            If A = 44 And T = 27 Then
                AE814 = 1.7
            End If
            If A = 45 And T = 27 Then
                AE814 = 1.85
            End If
            If A = 46 And T = 27 Then
                AE814 = 2.0
            End If
            If A = 47 And T = 27 Then
                AE814 = 2.2
            End If
            ' This is the last nonzero cell for term 27, at 48 + 27 = 75. The 2.4 is a step of 0.2
            ' from the 2.2 at age 47.
            If A = 48 And T = 27 Then
                AE814 = 2.4
            End If
            ' Because 49 + 27 = 76, every cell from here to age 74 holds 0.0.
            If A = 49 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 50 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 60 And T = 27 Then
                AE814 = 0.0
            End If
            ' AE814(61, 27) gives 0.0, since 61 + 27 = 88. Term 27's zero tail begins at age 49.
            If A = 61 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 27 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 27 Then
                AE814 = 0.0
            End If
            ' Term 28 has rates for ages 8 to 47, 40 cells, opening at 0.2. Ages 48 to 74,
            ' twenty-seven cells, hold 0.0.
            If A = 8 And T = 28 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 28 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 28 Then
                AE814 = 0.2
            End If
            If A = 11 And T = 28 Then
                AE814 = 0.2
            End If
            ' Age 12 gives 0.25 after four cells of 0.2. Ages 12 to 15 share 0.25, four cells, and
            ' 0.3 covers ages 16 to 20.
            If A = 12 And T = 28 Then
                AE814 = 0.25
            End If
            If A = 13 And T = 28 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 28 Then
                AE814 = 0.25
            End If
            If A = 15 And T = 28 Then
                AE814 = 0.25
            End If
            If A = 16 And T = 28 Then
                AE814 = 0.3
            End If
            If A = 17 And T = 28 Then
                AE814 = 0.3
            End If
            If A = 18 And T = 28 Then
                AE814 = 0.3
            End If
            If A = 19 And T = 28 Then
                AE814 = 0.3
            End If
            If A = 20 And T = 28 Then
                AE814 = 0.3
            End If
            If A = 21 And T = 28 Then
                AE814 = 0.35
            End If
            If A = 22 And T = 28 Then
                AE814 = 0.35
            End If
            If A = 23 And T = 28 Then
                AE814 = 0.35
            End If
            If A = 24 And T = 28 Then
                AE814 = 0.35
            End If
            If A = 25 And T = 28 Then
                AE814 = 0.4
            End If
            If A = 26 And T = 28 Then
                AE814 = 0.4
            End If
            If A = 27 And T = 28 Then
                AE814 = 0.45
            End If
            If A = 28 And T = 28 Then
                AE814 = 0.45
            End If
            If A = 29 And T = 28 Then
                AE814 = 0.5
            End If
            If A = 30 And T = 28 Then
                AE814 = 0.55
            End If
            If A = 31 And T = 28 Then
                AE814 = 0.55
            End If
            If A = 32 And T = 28 Then
                AE814 = 0.6
            End If
            If A = 33 And T = 28 Then
                AE814 = 0.65
            End If
            ' AE814(34, 28) gives 0.75, a step of 0.1 from 0.65. Steps of 0.05 follow, to 0.8 and
            ' then 0.85. Age 37 then adds 0.1, to 0.95.
            If A = 34 And T = 28 Then
                AE814 = 0.75
            End If
            If A = 35 And T = 28 Then
                AE814 = 0.8
            End If
            If A = 36 And T = 28 Then
                AE814 = 0.85
            End If
            If A = 37 And T = 28 Then
                AE814 = 0.95
            End If
            ' Term 28 skips 1.0: age 37 gives 0.95 and age 38 gives 1.05. The next step is only
            ' 0.05, to 1.1 at age 39.
            If A = 38 And T = 28 Then
                AE814 = 1.05
            End If
            ' AE814(39, 28) gives 1.1. The step to age 40 is 0.15, to 1.25. So the steps of 0.05
            ' and 0.15 on either side of this cell average 0.1 per age.
            If A = 39 And T = 28 Then
                AE814 = 1.1
            End If
            ' AE814(40, 28) gives 1.25. Steps of 0.1 follow, up to 1.45 at age 42. Then each step
            ' is 0.15, up to 1.9 at age 45.
            If A = 40 And T = 28 Then
                AE814 = 1.25
            End If
            If A = 41 And T = 28 Then
                AE814 = 1.35
            End If
            If A = 42 And T = 28 Then
                AE814 = 1.45
            End If
            If A = 43 And T = 28 Then
                AE814 = 1.6
            End If
            If A = 44 And T = 28 Then
                AE814 = 1.75
            End If
            If A = 45 And T = 28 Then
                AE814 = 1.9
            End If
            If A = 46 And T = 28 Then
                AE814 = 2.1
            End If
            ' This is the last nonzero cell for term 28, at 47 + 28 = 75. The 2.25 is a step of
            ' 0.15 from the 2.1 at age 46.
            If A = 47 And T = 28 Then
                AE814 = 2.25
            End If
            ' Because 48 + 28 = 76, every cell from here to age 74 holds 0.0.
            If A = 48 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 49 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 50 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 28 Then
                AE814 = 0.0
            End If
            ' AE814(60, 28) gives 0.0, since 60 + 28 = 88. Term 28's zero tail begins at age 48.
            If A = 60 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 28 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 28 Then
                AE814 = 0.0
            End If
            ' Term 29 has rates for ages 8 to 46, 39 cells, opening at 0.2. Ages 47 to 74,
            ' twenty-eight cells, hold 0.0.
            If A = 8 And T = 29 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 29 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 29 Then
                AE814 = 0.2
            End If
            ' Age 11 gives 0.25 after three cells of 0.2, ages 8 to 10. Ages 11 to 14 share 0.25,
            ' and ages 15 to 19 share 0.3.
            If A = 11 And T = 29 Then
                AE814 = 0.25
            End If
            If A = 12 And T = 29 Then
                AE814 = 0.25
            End If
            If A = 13 And T = 29 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 29 Then
                AE814 = 0.25
            End If
            If A = 15 And T = 29 Then
                AE814 = 0.3
            End If
            If A = 16 And T = 29 Then
                AE814 = 0.3
            End If
            If A = 17 And T = 29 Then
                AE814 = 0.3
            End If
            If A = 18 And T = 29 Then
                AE814 = 0.3
            End If
            If A = 19 And T = 29 Then
                AE814 = 0.3
            End If
            If A = 20 And T = 29 Then
                AE814 = 0.35
            End If
            If A = 21 And T = 29 Then
                AE814 = 0.35
            End If
            If A = 22 And T = 29 Then
                AE814 = 0.35
            End If
            If A = 23 And T = 29 Then
                AE814 = 0.35
            End If
            If A = 24 And T = 29 Then
                AE814 = 0.4
            End If
            If A = 25 And T = 29 Then
                AE814 = 0.4
            End If
            If A = 26 And T = 29 Then
                AE814 = 0.45
            End If
            If A = 27 And T = 29 Then
                AE814 = 0.45
            End If
            ' Ages 28 and 29 both give 0.5. From age 29 to 34, each age adds 0.05, going from 0.5
            ' to 0.75. Age 35 then adds 0.1, to 0.85.
            If A = 28 And T = 29 Then
                AE814 = 0.5
            End If
            If A = 29 And T = 29 Then
                AE814 = 0.5
            End If
            If A = 30 And T = 29 Then
                AE814 = 0.55
            End If
            If A = 31 And T = 29 Then
                AE814 = 0.6
            End If
            If A = 32 And T = 29 Then
                AE814 = 0.65
            End If
            If A = 33 And T = 29 Then
                AE814 = 0.7
            End If
            If A = 34 And T = 29 Then
                AE814 = 0.75
            End If
            If A = 35 And T = 29 Then
                AE814 = 0.85
            End If
            If A = 36 And T = 29 Then
                AE814 = 0.9
            End If
            ' Term 29 first reaches 1.0 at age 37. The next step is only 0.05, to 1.05 at age 38.
            ' Then comes a step of 0.1, to 1.15 at age 39.
            If A = 37 And T = 29 Then
                AE814 = 1.0
            End If
            If A = 38 And T = 29 Then
                AE814 = 1.05
            End If
            If A = 39 And T = 29 Then
                AE814 = 1.15
            End If
            ' AE814(40, 29) gives 1.3, a step of 0.15 from 1.15. Steps of 0.1, 0.1, 0.15, 0.15 and
            ' 0.15 follow, giving 1.4, 1.5, 1.65, 1.8 and 1.95 at ages 41 to 45.
            If A = 40 And T = 29 Then
                AE814 = 1.3
            End If
            If A = 41 And T = 29 Then
                AE814 = 1.4
            End If
            If A = 42 And T = 29 Then
                AE814 = 1.5
            End If
            If A = 43 And T = 29 Then
                AE814 = 1.65
            End If
            If A = 44 And T = 29 Then
                AE814 = 1.8
            End If
            If A = 45 And T = 29 Then
                AE814 = 1.95
            End If
            ' This is the last nonzero cell for term 29, at 46 + 29 = 75. The 2.15 is a step of
            ' 0.2 from the 1.95 at age 45.
            If A = 46 And T = 29 Then
                AE814 = 2.15
            End If
            ' Because 47 + 29 = 76, every cell from here to age 74 holds 0.0.
            If A = 47 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 48 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 49 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 50 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 29 Then
                AE814 = 0.0
            End If
            ' AE814(60, 29) gives 0.0, since 60 + 29 = 89. Term 29's zero tail begins at age 47.
            If A = 60 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 29 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 29 Then
                AE814 = 0.0
            End If
            ' Term 30 has rates for ages 8 to 45, 38 cells, opening at 0.2. Ages 46 to 74,
            ' twenty-nine cells, hold 0.0.
            If A = 8 And T = 30 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 30 Then
                AE814 = 0.2
            End If
            If A = 10 And T = 30 Then
                AE814 = 0.2
            End If
            ' Age 11 gives 0.25 after three cells of 0.2. Ages 11 to 14 share 0.25, and ages 15 to
            ' 18 share 0.3, four cells each.
            If A = 11 And T = 30 Then
                AE814 = 0.25
            End If
            If A = 12 And T = 30 Then
                AE814 = 0.25
            End If
            If A = 13 And T = 30 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 30 Then
                AE814 = 0.25
            End If
            If A = 15 And T = 30 Then
                AE814 = 0.3
            End If
            If A = 16 And T = 30 Then
                AE814 = 0.3
            End If
            If A = 17 And T = 30 Then
                AE814 = 0.3
            End If
            If A = 18 And T = 30 Then
                AE814 = 0.3
            End If
            If A = 19 And T = 30 Then
                AE814 = 0.35
            End If
            If A = 20 And T = 30 Then
                AE814 = 0.35
            End If
            If A = 21 And T = 30 Then
                AE814 = 0.35
            End If
            If A = 22 And T = 30 Then
                AE814 = 0.35
            End If
            If A = 23 And T = 30 Then
                AE814 = 0.4
            End If
            If A = 24 And T = 30 Then
                AE814 = 0.4
            End If
            If A = 25 And T = 30 Then
                AE814 = 0.4
            End If
            If A = 26 And T = 30 Then
                AE814 = 0.45
            End If
            If A = 27 And T = 30 Then
                AE814 = 0.5
            End If
            If A = 28 And T = 30 Then
                AE814 = 0.5
            End If
            ' From age 29 to 35, each age adds exactly 0.05, seven cells going from 0.55 to 0.85.
            ' Age 36 then adds 0.1, to 0.95.
            If A = 29 And T = 30 Then
                AE814 = 0.55
            End If
            If A = 30 And T = 30 Then
                AE814 = 0.6
            End If
            If A = 31 And T = 30 Then
                AE814 = 0.65
            End If
            If A = 32 And T = 30 Then
                AE814 = 0.7
            End If
            If A = 33 And T = 30 Then
                AE814 = 0.75
            End If
            If A = 34 And T = 30 Then
                AE814 = 0.8
            End If
            If A = 35 And T = 30 Then
                AE814 = 0.85
            End If
            ' Term 30 skips 1.0: age 36 gives 0.95 and age 37 gives 1.05. The next step is 0.05,
            ' to 1.1 at age 38. Then comes a step of 0.1, to 1.2.
            If A = 36 And T = 30 Then
                AE814 = 0.95
            End If
            If A = 37 And T = 30 Then
                AE814 = 1.05
            End If
            If A = 38 And T = 30 Then
                AE814 = 1.1
            End If
            If A = 39 And T = 30 Then
                AE814 = 1.2
            End If
            ' At age 40, terms 30 and 31 give the same rate, 1.35. Term 29 gives 1.3 at that age,
            ' and term 32 gives 1.4.
            If A = 40 And T = 30 Then
                AE814 = 1.35
            End If
            If A = 41 And T = 30 Then
                AE814 = 1.45
            End If
            If A = 42 And T = 30 Then
                AE814 = 1.6
            End If
            If A = 43 And T = 30 Then
                AE814 = 1.7
            End If
            If A = 44 And T = 30 Then
                AE814 = 1.85
            End If
            ' This is the last nonzero cell for term 30, at 45 + 30 = 75. The 2.05 is a step of
            ' 0.2 from the 1.85 at age 44.
            If A = 45 And T = 30 Then
                AE814 = 2.05
            End If
            ' Because 46 + 30 = 76, every cell from here to age 74 holds 0.0.
            If A = 46 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 47 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 48 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 49 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 50 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 30 Then
                AE814 = 0.0
            End If
            ' AE814(60, 30) gives 0.0, since 60 + 30 = 90. Term 30's zero tail begins at age 46.
            If A = 60 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 30 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 30 Then
                AE814 = 0.0
            End If
            ' Term 31 has rates for ages 8 to 44, 37 cells, opening at 0.2. Ages 45 to 74, thirty
            ' cells, hold 0.0.
            If A = 8 And T = 31 Then
                AE814 = 0.2
            End If
            If A = 9 And T = 31 Then
                AE814 = 0.2
            End If
            ' Age 10 gives 0.25 after two cells of 0.2, ages 8 and 9. Ages 10 to 13 share 0.25,
            ' and ages 14 to 18 share 0.3.
            If A = 10 And T = 31 Then
                AE814 = 0.25
            End If
            If A = 11 And T = 31 Then
                AE814 = 0.25
            End If
            If A = 12 And T = 31 Then
                AE814 = 0.25
            End If
            If A = 13 And T = 31 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 31 Then
                AE814 = 0.3
            End If
            If A = 15 And T = 31 Then
                AE814 = 0.3
            End If
            If A = 16 And T = 31 Then
                AE814 = 0.3
            End If
            If A = 17 And T = 31 Then
                AE814 = 0.3
            End If
            If A = 18 And T = 31 Then
                AE814 = 0.3
            End If
            If A = 19 And T = 31 Then
                AE814 = 0.35
            End If
            If A = 20 And T = 31 Then
                AE814 = 0.35
            End If
            If A = 21 And T = 31 Then
                AE814 = 0.35
            End If
            If A = 22 And T = 31 Then
                AE814 = 0.4
            End If
            If A = 23 And T = 31 Then
                AE814 = 0.4
            End If
            If A = 24 And T = 31 Then
                AE814 = 0.4
            End If
            If A = 25 And T = 31 Then
                AE814 = 0.45
            End If
            If A = 26 And T = 31 Then
                AE814 = 0.45
            End If
            ' AE814(27, 31) gives 0.5, and ages 28 and 29 then share 0.55. From age 29 to 33, each
            ' age adds 0.05, up to 0.75. Age 34 then adds 0.1, to 0.85.
            If A = 27 And T = 31 Then
                AE814 = 0.5
            End If
            If A = 28 And T = 31 Then
                AE814 = 0.55
            End If
            If A = 29 And T = 31 Then
                AE814 = 0.55
            End If
            If A = 30 And T = 31 Then
                AE814 = 0.6
            End If
            If A = 31 And T = 31 Then
                AE814 = 0.65
            End If
            If A = 32 And T = 31 Then
                AE814 = 0.7
            End If
            If A = 33 And T = 31 Then
                AE814 = 0.75
            End If
            If A = 34 And T = 31 Then
                AE814 = 0.85
            End If
            If A = 35 And T = 31 Then
                AE814 = 0.9
            End If
            ' Term 31 first reaches 1.0 at age 36, after 0.9 at age 35. The next step is 0.05, to
            ' 1.05 at age 37. Then each step is 0.1, up to 1.35 at age 40.
            If A = 36 And T = 31 Then
                AE814 = 1.0
            End If
            If A = 37 And T = 31 Then
                AE814 = 1.05
            End If
            If A = 38 And T = 31 Then
                AE814 = 1.15
            End If
            If A = 39 And T = 31 Then
                AE814 = 1.25
            End If
            ' AE814(40, 31) gives 1.35. Steps of 0.15 follow, giving 1.5, 1.65 and 1.8 at ages 41
            ' to 43.
            If A = 40 And T = 31 Then
                AE814 = 1.35
            End If
            If A = 41 And T = 31 Then
                AE814 = 1.5
            End If
            If A = 42 And T = 31 Then
                AE814 = 1.65
            End If
            If A = 43 And T = 31 Then
                AE814 = 1.8
            End If
            ' This is the last nonzero cell for term 31, at 44 + 31 = 75. The 1.95 is a step of
            ' 0.15 from the 1.8 at age 43.
            If A = 44 And T = 31 Then
                AE814 = 1.95
            End If
            ' Because 45 + 31 = 76, every cell from here to age 74 holds 0.0.
            If A = 45 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 46 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 47 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 48 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 49 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 50 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 31 Then
                AE814 = 0.0
            End If
            ' AE814(60, 31) gives 0.0, since 60 + 31 = 91. Term 31's zero tail begins at age 45.
            If A = 60 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 31 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 31 Then
                AE814 = 0.0
            End If
            ' Term 32 has rates for ages 8 to 43, 36 cells, opening at 0.2. Ages 44 to 74,
            ' thirty-one cells, hold 0.0.
            If A = 8 And T = 32 Then
                AE814 = 0.2
            End If
            ' Age 9 gives 0.25 after a single cell of 0.2 at age 8. Ages 9 to 13 share 0.25, five
            ' cells.
            If A = 9 And T = 32 Then
                AE814 = 0.25
            End If
            If A = 10 And T = 32 Then
                AE814 = 0.25
            End If
            If A = 11 And T = 32 Then
                AE814 = 0.25
            End If
            If A = 12 And T = 32 Then
                AE814 = 0.25
            End If
            If A = 13 And T = 32 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 32 Then
                AE814 = 0.3
            End If
            If A = 15 And T = 32 Then
                AE814 = 0.3
            End If
            If A = 16 And T = 32 Then
                AE814 = 0.3
            End If
            If A = 17 And T = 32 Then
                AE814 = 0.3
            End If
            If A = 18 And T = 32 Then
                AE814 = 0.35
            End If
            If A = 19 And T = 32 Then
                AE814 = 0.35
            End If
            If A = 20 And T = 32 Then
                AE814 = 0.35
            End If
            If A = 21 And T = 32 Then
                AE814 = 0.35
            End If
            If A = 22 And T = 32 Then
                AE814 = 0.4
            End If
            If A = 23 And T = 32 Then
                AE814 = 0.4
            End If
            If A = 24 And T = 32 Then
                AE814 = 0.45
            End If
            If A = 25 And T = 32 Then
                AE814 = 0.45
            End If
            If A = 26 And T = 32 Then
                AE814 = 0.5
            End If
            If A = 27 And T = 32 Then
                AE814 = 0.5
            End If
            ' From age 28 to 34, each age adds exactly 0.05, seven cells going from 0.55 to 0.85.
            ' Age 35 then adds 0.1, to 0.95.
            If A = 28 And T = 32 Then
                AE814 = 0.55
            End If
            If A = 29 And T = 32 Then
                AE814 = 0.6
            End If
            If A = 30 And T = 32 Then
                AE814 = 0.65
            End If
            If A = 31 And T = 32 Then
                AE814 = 0.7
            End If
            If A = 32 And T = 32 Then
                AE814 = 0.75
            End If
            If A = 33 And T = 32 Then
                AE814 = 0.8
            End If
            If A = 34 And T = 32 Then
                AE814 = 0.85
            End If
            If A = 35 And T = 32 Then
                AE814 = 0.95
            End If
            ' Term 32 first reaches 1.0 at age 36, by a step of only 0.05 from 0.95. Steps of 0.1
            ' follow, up to 1.4 at age 40.
            If A = 36 And T = 32 Then
                AE814 = 1.0
            End If
            If A = 37 And T = 32 Then
                AE814 = 1.1
            End If
            If A = 38 And T = 32 Then
                AE814 = 1.2
            End If
            If A = 39 And T = 32 Then
                AE814 = 1.3
            End If
            If A = 40 And T = 32 Then
                AE814 = 1.4
            End If
            ' AE814(41, 32) gives 1.55, a step of 0.15 from 1.4. Age 42 adds another 0.15, to 1.7.
            If A = 41 And T = 32 Then
                AE814 = 1.55
            End If
            If A = 42 And T = 32 Then
                AE814 = 1.7
            End If
            ' This is the last nonzero cell for term 32, at 43 + 32 = 75. The 1.85 is a step of
            ' 0.15 from the 1.7 at age 42.
            If A = 43 And T = 32 Then
                AE814 = 1.85
            End If
            ' Because 44 + 32 = 76, every cell from here to age 74 holds 0.0.
            If A = 44 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 45 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 46 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 47 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 48 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 49 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 50 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 32 Then
                AE814 = 0.0
            End If
            ' AE814(60, 32) gives 0.0, since 60 + 32 = 92. Term 32's zero tail begins at age 44.
            If A = 60 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 32 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 32 Then
                AE814 = 0.0
            End If
            ' Term 33 has rates for ages 8 to 42, 35 cells, opening at 0.2. Ages 43 to 74,
            ' thirty-two cells, hold 0.0.
            If A = 8 And T = 33 Then
                AE814 = 0.2
            End If
            ' Age 9 gives 0.25 after a single 0.2 at age 8. For ages 8 to 16, term 33 gives the
            ' same values as term 32. The two terms first differ at age 17, where term 33 gives
            ' 0.35 against 0.3.
            If A = 9 And T = 33 Then
                AE814 = 0.25
            End If
            If A = 10 And T = 33 Then
                AE814 = 0.25
            End If
            If A = 11 And T = 33 Then
                AE814 = 0.25
            End If
            If A = 12 And T = 33 Then
                AE814 = 0.25
            End If
            If A = 13 And T = 33 Then
                AE814 = 0.25
            End If
            If A = 14 And T = 33 Then
                AE814 = 0.3
            End If
            If A = 15 And T = 33 Then
                AE814 = 0.3
            End If
            If A = 16 And T = 33 Then
                AE814 = 0.3
            End If
            If A = 17 And T = 33 Then
                AE814 = 0.35
            End If
            If A = 18 And T = 33 Then
                AE814 = 0.35
            End If
            If A = 19 And T = 33 Then
                AE814 = 0.35
            End If
            If A = 20 And T = 33 Then
                AE814 = 0.35
            End If
            If A = 21 And T = 33 Then
                AE814 = 0.4
            End If
            If A = 22 And T = 33 Then
                AE814 = 0.4
            End If
            If A = 23 And T = 33 Then
                AE814 = 0.4
            End If
            If A = 24 And T = 33 Then
                AE814 = 0.45
            End If
            If A = 25 And T = 33 Then
                AE814 = 0.45
            End If
            ' AE814(26, 33) gives 0.5, and ages 27 and 28 then share 0.55. From age 28 to 33, each
            ' age adds 0.05, up to 0.8.
            If A = 26 And T = 33 Then
                AE814 = 0.5
            End If
            If A = 27 And T = 33 Then
                AE814 = 0.55
            End If
            If A = 28 And T = 33 Then
                AE814 = 0.55
            End If
            If A = 29 And T = 33 Then
                AE814 = 0.6
            End If
            If A = 30 And T = 33 Then
                AE814 = 0.65
            End If
            If A = 31 And T = 33 Then
                AE814 = 0.7
            End If
            If A = 32 And T = 33 Then
                AE814 = 0.75
            End If
            If A = 33 And T = 33 Then
                AE814 = 0.8
            End If
            If A = 34 And T = 33 Then
                AE814 = 0.9
            End If
            If A = 35 And T = 33 Then
                AE814 = 0.95
            End If
            ' Term 33 skips 1.0: age 35 gives 0.95 and age 36 gives 1.05. Steps of 0.1 run up to
            ' 1.45 at age 40.
            If A = 36 And T = 33 Then
                AE814 = 1.05
            End If
            If A = 37 And T = 33 Then
                AE814 = 1.15
            End If
            If A = 38 And T = 33 Then
                AE814 = 1.25
            End If
            If A = 39 And T = 33 Then
                AE814 = 1.35
            End If
            ' AE814(40, 33) gives 1.45, and age 41 adds 0.15, to 1.6. At age 40, term 33 sits 0.05
            ' above term 32's 1.4.
            If A = 40 And T = 33 Then
                AE814 = 1.45
            End If
            If A = 41 And T = 33 Then
                AE814 = 1.6
            End If
            ' This is the last nonzero cell for term 33, at 42 + 33 = 75. The 1.75 is a step of
            ' 0.15 from the 1.6 at age 41.
            If A = 42 And T = 33 Then
                AE814 = 1.75
            End If
            ' Because 43 + 33 = 76, every cell from here to age 74 holds 0.0.
            If A = 43 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 44 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 45 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 46 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 47 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 48 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 49 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 50 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 33 Then
                AE814 = 0.0
            End If
            ' AE814(60, 33) gives 0.0, since 60 + 33 = 93. Term 33's zero tail begins at age 43.
            If A = 60 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 33 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 33 Then
                AE814 = 0.0
            End If
            ' Term 34 has rates for ages 8 to 41, 34 cells. Ages 42 to 74, thirty-three cells,
            ' hold 0.0. Along with term 35, it opens at 0.25, the highest starting rate of any
            ' term.
            If A = 8 And T = 34 Then
                AE814 = 0.25
            End If
            If A = 9 And T = 34 Then
                AE814 = 0.25
            End If
            If A = 10 And T = 34 Then
                AE814 = 0.25
            End If
            If A = 11 And T = 34 Then
                AE814 = 0.25
            End If
            If A = 12 And T = 34 Then
                AE814 = 0.25
            End If
            ' Age 13 gives 0.3 after five cells of 0.25. Ages 13 to 16 share 0.3, and ages 17 to
            ' 19 share 0.35.
            If A = 13 And T = 34 Then
                AE814 = 0.3
            End If
            If A = 14 And T = 34 Then
                AE814 = 0.3
            End If
            If A = 15 And T = 34 Then
                AE814 = 0.3
            End If
            If A = 16 And T = 34 Then
                AE814 = 0.3
            End If
            If A = 17 And T = 34 Then
                AE814 = 0.35
            End If
            If A = 18 And T = 34 Then
                AE814 = 0.35
            End If
            If A = 19 And T = 34 Then
                AE814 = 0.35
            End If
            If A = 20 And T = 34 Then
                AE814 = 0.4
            End If
            If A = 21 And T = 34 Then
                AE814 = 0.4
            End If
            If A = 22 And T = 34 Then
                AE814 = 0.4
            End If
            If A = 23 And T = 34 Then
                AE814 = 0.45
            End If
            If A = 24 And T = 34 Then
                AE814 = 0.45
            End If
            ' Ages 25 and 26 both give 0.5. From age 26 to 33, each age adds 0.05, going from 0.5
            ' to 0.85. Age 34 then adds 0.1, to 0.95.
            If A = 25 And T = 34 Then
                AE814 = 0.5
            End If
            If A = 26 And T = 34 Then
                AE814 = 0.5
            End If
            If A = 27 And T = 34 Then
                AE814 = 0.55
            End If
            If A = 28 And T = 34 Then
                AE814 = 0.6
            End If
            If A = 29 And T = 34 Then
                AE814 = 0.65
            End If
            If A = 30 And T = 34 Then
                AE814 = 0.7
            End If
            If A = 31 And T = 34 Then
                AE814 = 0.75
            End If
            If A = 32 And T = 34 Then
                AE814 = 0.8
            End If
            If A = 33 And T = 34 Then
                AE814 = 0.85
            End If
            If A = 34 And T = 34 Then
                AE814 = 0.95
            End If
            ' Term 34 first reaches 1.0 at age 35, by a step of 0.05 from 0.95. Steps of 0.1
            ' follow, up to 1.5 at age 40.
            If A = 35 And T = 34 Then
                AE814 = 1.0
            End If
            If A = 36 And T = 34 Then
                AE814 = 1.1
            End If
            If A = 37 And T = 34 Then
                AE814 = 1.2
            End If
            If A = 38 And T = 34 Then
                AE814 = 1.3
            End If
            If A = 39 And T = 34 Then
                AE814 = 1.4
            End If
            ' AE814(40, 34) gives 1.5. At the same age, term 33 gives 1.45 and term 35 gives 1.55,
            ' so term 34 sits between them.
            If A = 40 And T = 34 Then
                AE814 = 1.5
            End If
            ' This is the last nonzero cell for term 34, at 41 + 34 = 75. The 1.65 is a step of
            ' 0.15 from the 1.5 at age 40.
            If A = 41 And T = 34 Then
                AE814 = 1.65
            End If
            ' Because 42 + 34 = 76, every cell from here to age 74 holds 0.0.
            If A = 42 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 43 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 44 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 45 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 46 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 47 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 48 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 49 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 50 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 34 Then
                AE814 = 0.0
            End If
            ' AE814(60, 34) gives 0.0, since 60 + 34 = 94. Term 34's zero tail begins at age 42.
            If A = 60 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 34 Then
                AE814 = 0.0
            End If
            If A = 74 And T = 34 Then
                AE814 = 0.0
            End If
            ' Term 35 is the longest term with cells. A T of 36 or more matches no test and
            ' returns 0.0. Ages 8 to 40 carry rates, 33 cells, opening at 0.25. Ages 41 to 74,
            ' thirty-four cells, hold 0.0.
            If A = 8 And T = 35 Then
                AE814 = 0.25
            End If
            If A = 9 And T = 35 Then
                AE814 = 0.25
            End If
            If A = 10 And T = 35 Then
                AE814 = 0.25
            End If
            If A = 11 And T = 35 Then
                AE814 = 0.25
            End If
            If A = 12 And T = 35 Then
                AE814 = 0.25
            End If
            ' Age 13 gives 0.3 after five cells of 0.25, as in term 34. The two terms first differ
            ' at age 16, where term 35 gives 0.35 and term 34 gives 0.3.
            If A = 13 And T = 35 Then
                AE814 = 0.3
            End If
            If A = 14 And T = 35 Then
                AE814 = 0.3
            End If
            If A = 15 And T = 35 Then
                AE814 = 0.3
            End If
            If A = 16 And T = 35 Then
                AE814 = 0.35
            End If
            If A = 17 And T = 35 Then
                AE814 = 0.35
            End If
            If A = 18 And T = 35 Then
                AE814 = 0.35
            End If
            If A = 19 And T = 35 Then
                AE814 = 0.4
            End If
            If A = 20 And T = 35 Then
                AE814 = 0.4
            End If
            If A = 21 And T = 35 Then
                AE814 = 0.4
            End If
            If A = 22 And T = 35 Then
                AE814 = 0.45
            End If
            If A = 23 And T = 35 Then
                AE814 = 0.45
            End If
            If A = 24 And T = 35 Then
                AE814 = 0.5
            End If
            If A = 25 And T = 35 Then
                AE814 = 0.5
            End If
            If A = 26 And T = 35 Then
                AE814 = 0.55
            End If
            If A = 27 And T = 35 Then
                AE814 = 0.55
            End If
            If A = 28 And T = 35 Then
                AE814 = 0.6
            End If
            If A = 29 And T = 35 Then
                AE814 = 0.65
            End If
            If A = 30 And T = 35 Then
                AE814 = 0.7
            End If
            If A = 31 And T = 35 Then
                AE814 = 0.75
            End If
            If A = 32 And T = 35 Then
                AE814 = 0.8
            End If
            If A = 33 And T = 35 Then
                AE814 = 0.9
            End If
            If A = 34 And T = 35 Then
                AE814 = 0.95
            End If
            ' Term 35 skips 1.0: age 34 gives 0.95 and age 35 gives 1.05. Age 36 adds 0.1, to
            ' 1.15.
            If A = 35 And T = 35 Then
                AE814 = 1.05
            End If
            If A = 36 And T = 35 Then
                AE814 = 1.15
            End If
            ' AE814(37, 35) gives 1.2, a step of only 0.05 from 1.15. The step after it is 0.15,
            ' to 1.35.
            If A = 37 And T = 35 Then
                AE814 = 1.2
            End If
            ' AE814(38, 35) gives 1.35, a step of 0.15 from 1.2. Age 39 then adds 0.1, to 1.45.
            If A = 38 And T = 35 Then
                AE814 = 1.35
            End If
            If A = 39 And T = 35 Then
                AE814 = 1.45
            End If
            ' This is the last nonzero cell for term 35, at 40 + 35 = 75. The 1.55 is a step of
            ' 0.1 from the 1.45 at age 39. It is also the highest rate any term gives at age 40,
            ' against 0.25 for term 2.
            If A = 40 And T = 35 Then
                AE814 = 1.55
            End If
            ' Because 41 + 35 = 76, every cell from here to age 74 holds 0.0. This is the longest
            ' run of zero cells in any term.
            If A = 41 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 42 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 43 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 44 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 45 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 46 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 47 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 48 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 49 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 50 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 51 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 52 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 53 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 54 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 55 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 56 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 57 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 58 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 59 And T = 35 Then
                AE814 = 0.0
            End If
            ' AE814(60, 35) gives 0.0, since 60 + 35 = 95. At age 60, only terms 2 to 15 carry
            ' rates, because 60 + 15 = 75.
            If A = 60 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 61 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 62 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 63 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 64 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 65 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 66 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 67 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 68 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 69 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 70 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 71 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 72 And T = 35 Then
                AE814 = 0.0
            End If
            If A = 73 And T = 35 Then
                AE814 = 0.0
            End If
            ' This is the last test in the method. After it, the function returns the value
            ' assigned by the matching test, or the starting 0.0 if no test matched. For (74, 35)
            ' the result is 0.0 either way.
            If A = 74 And T = 35 Then
                AE814 = 0.0
            End If
        End Function


    End Class

End Module
