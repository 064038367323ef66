' Returns a fixed number looked up from a pair of inputs, a half-step value T and a whole number
' A, with no interpolation or arithmetic. The one shared function tests hard-coded (A, T) pairs
' with separate If statements and assigns the stored literal when both parts match exactly. There
' are rows for T from 2 to 6.5 in steps of 0.5, and each row lists A from 15 into the nineties.
' Most rows end in a run of explicit zeros, and any pair with no test leaves the implicit return
' value at 0. A 0 result therefore cannot show whether A was inside a row's listed range.
Partial Module perfectDBnew
    Partial Friend NotInheritable Class PlanDB


        ''' <summary>
        ''' Shared, so it is called without a PlanDB instance. T is compared with = against the
        ''' literals 2, 2.5, 3 and so on up to 6.5. Each of these is exactly representable as a
        ''' Double, so a caller passing such a literal gets a match. A T with rounding error, such
        ''' as 2.4999999, or an in-between value such as 2.25, matches no test and yields 0. No If
        ''' has an Else or Exit, so every test runs on every call. Each (A, T) pair appears in at
        ''' most one test, so the order of blocks does not affect the result; if a duplicate pair
        ''' were added, the later assignment would win.
        ''' </summary>
        Public Shared Function sv2atable(ByVal T As Double, ByVal A As Integer) As Double

            ' The T = 3 row is split: these tests hold its zeros for A = 93 to 99, and A = 15 to
            ' 92 come much later in the block that starts with A = 15 And T = 3. Because no pair
            ' is tested twice, placing these first changes nothing. A call such as sv2atable(3,
            ' 95) gets 0 here, the same value it would get if no test matched.
            If A = 93 And T = 3 Then
                sv2atable = 0
            End If
            If A = 94 And T = 3 Then
                sv2atable = 0
            End If
            If A = 95 And T = 3 Then
                sv2atable = 0
            End If
            If A = 96 And T = 3 Then
                sv2atable = 0
            End If
            If A = 97 And T = 3 Then
                sv2atable = 0
            End If
            If A = 98 And T = 3 Then
                sv2atable = 0
            End If
            If A = 99 And T = 3 Then
                sv2atable = 0
            End If


            ' Row T = 4 starts at 2.58 for A = 15. At the same A the T = 3 and T = 5 rows hold
            ' 2.25 and 2.9, so this entry lies between its neighbours, as do the other cross-row
            ' checks noted below. The nonzero part of this row runs from A = 15 to 64, and from A
            ' = 65 the row stores zeros.
            If A = 15 And T = 4 Then
                sv2atable = 2.58
            End If
            If A = 16 And T = 4 Then
                sv2atable = 2.68
            End If
            If A = 17 And T = 4 Then
                sv2atable = 2.79
            End If
            If A = 18 And T = 4 Then
                sv2atable = 2.92
            End If
            ' The gap between neighbouring A values grows as A rises. From 15 to 16 the value goes
            ' up 0.10 (2.58 to 2.68), from 19 to 20 it goes up 0.16 (3.06 to 3.22), and further
            ' down, from 63 to 64, it goes up 1.25. The row is therefore not linear in A, and a
            ' straight line drawn between two distant entries misses the values in between.
            If A = 19 And T = 4 Then
                sv2atable = 3.06
            End If
            If A = 20 And T = 4 Then
                sv2atable = 3.22
            End If
            If A = 21 And T = 4 Then
                sv2atable = 3.4
            End If
            If A = 22 And T = 4 Then
                sv2atable = 3.59
            End If
            If A = 23 And T = 4 Then
                sv2atable = 3.79
            End If
            If A = 24 And T = 4 Then
                ' For T = 4 the value passes 4 at A = 24 (4.02) and passes 8 at A = 36 (8.41), so
                ' over this stretch it roughly doubles every twelve steps of A.
                sv2atable = 4.02
            End If
            If A = 25 And T = 4 Then
                sv2atable = 4.26
            End If
            If A = 26 And T = 4 Then
                sv2atable = 4.52
            End If
            If A = 27 And T = 4 Then
                sv2atable = 4.81
            End If
            If A = 28 And T = 4 Then
                sv2atable = 5.11
            End If
            If A = 29 And T = 4 Then
                sv2atable = 5.44
            End If

            ' From A = 30 (5.79) the T = 4 value first goes above twice that figure (11.58) at A =
            ' 42, which holds 12.14. A = 41 is still below it at 11.44.
            If A = 30 And T = 4 Then
                sv2atable = 5.79
            End If
            If A = 31 And T = 4 Then
                sv2atable = 6.16
            End If
            If A = 32 And T = 4 Then
                sv2atable = 6.56
            End If
            If A = 33 And T = 4 Then
                sv2atable = 6.98
            End If
            If A = 34 And T = 4 Then
                sv2atable = 7.43
            End If
            If A = 35 And T = 4 Then
                sv2atable = 7.91
            End If
            If A = 36 And T = 4 Then
                sv2atable = 8.41
            End If
            If A = 37 And T = 4 Then
                sv2atable = 8.95
            End If
            If A = 38 And T = 4 Then
                sv2atable = 9.52
            End If
            If A = 39 And T = 4 Then
                sv2atable = 10.12
            End If

            ' Worked lookup: sv2atable(4, 40) fails every earlier test, matches here and sets
            ' 10.76. Every later test is still evaluated, but none matches A = 40 with T = 4, so
            ' 10.76 is returned. At the same A, T = 3 gives 9.42 and T = 5 gives 12.11, which are
            ' 1.34 below and 1.35 above this entry.
            If A = 40 And T = 4 Then
                sv2atable = 10.76
            End If
            If A = 41 And T = 4 Then
                sv2atable = 11.44
            End If
            If A = 42 And T = 4 Then
                sv2atable = 12.14
            End If
            If A = 43 And T = 4 Then
                sv2atable = 12.88
            End If
            If A = 44 And T = 4 Then
                sv2atable = 13.65
            End If
            If A = 45 And T = 4 Then
                sv2atable = 14.45
            End If
            If A = 46 And T = 4 Then
                sv2atable = 15.28
            End If
            If A = 47 And T = 4 Then
                sv2atable = 16.14
            End If
            If A = 48 And T = 4 Then
                sv2atable = 17.04
            End If
            If A = 49 And T = 4 Then
                sv2atable = 17.96
            End If

            ' At A = 50 the values go up in nearly equal steps as T grows. The T = 2, 3, 4, 5 and
            ' 6 entries are 14.19, 16.55, 18.92, 21.28 and 23.64, about 2.36 apart for each whole
            ' unit of T.
            If A = 50 And T = 4 Then
                sv2atable = 18.92
            End If
            If A = 51 And T = 4 Then
                sv2atable = 19.9
            End If
            If A = 52 And T = 4 Then
                sv2atable = 20.91
            End If
            If A = 53 And T = 4 Then
                sv2atable = 21.95
            End If
            If A = 54 And T = 4 Then
                sv2atable = 23.02
            End If
            ' At A = 55 the T = 4 entry is 24.11. The T = 3 and T = 5 rows give 21.1 and 27.12,
            ' which are 3.01 away on each side.
            If A = 55 And T = 4 Then
                sv2atable = 24.11
            End If
            If A = 56 And T = 4 Then
                sv2atable = 25.22
            End If
            If A = 57 And T = 4 Then
                sv2atable = 26.36
            End If
            If A = 58 And T = 4 Then
                sv2atable = 27.52
            End If
            If A = 59 And T = 4 Then
                sv2atable = 28.7
            End If

            ' These are the last nonzero T = 4 entries, from A = 60 (29.89) to A = 64 (34.8). Each
            ' step is a little larger than the one before: 1.21, 1.22, 1.23 and 1.25.
            If A = 60 And T = 4 Then
                sv2atable = 29.89
            End If
            If A = 61 And T = 4 Then
                sv2atable = 31.1
            End If
            If A = 62 And T = 4 Then
                sv2atable = 32.32
            End If
            If A = 63 And T = 4 Then
                sv2atable = 33.55
            End If
            If A = 64 And T = 4 Then
                sv2atable = 34.8
            End If
            ' From A = 65 the T = 4 row is zero through A = 99, spread over several blocks below.
            ' The value drops from 34.8 at A = 64 straight to 0 at A = 65. These assignments give
            ' the same 0 as an unmatched pair, so a 0 result cannot tell a listed zero from an A
            ' or T with no test.
            If A = 65 And T = 4 Then
                sv2atable = 0
            End If
            If A = 66 And T = 4 Then
                sv2atable = 0
            End If
            If A = 67 And T = 4 Then
                sv2atable = 0
            End If
            If A = 68 And T = 4 Then
                sv2atable = 0
            End If
            If A = 69 And T = 4 Then
                sv2atable = 0
            End If
            If A = 70 And T = 4 Then
                sv2atable = 0
            End If
            If A = 71 And T = 4 Then
                sv2atable = 0
            End If
            If A = 72 And T = 4 Then
                sv2atable = 0
            End If
            If A = 73 And T = 4 Then
                sv2atable = 0
            End If
            If A = 74 And T = 4 Then
                sv2atable = 0
            End If
            If A = 75 And T = 4 Then
                sv2atable = 0
            End If

            ' These are still T = 4 zeros, for A = 76 to 79. The function never throws for any
            ' input; it only returns 0, so any arithmetic that divides by the result has to allow
            ' for 0 at every A of 65 or more with this T.
            If A = 76 And T = 4 Then
                sv2atable = 0
            End If
            If A = 77 And T = 4 Then
                sv2atable = 0
            End If
            If A = 78 And T = 4 Then
                sv2atable = 0
            End If
            If A = 79 And T = 4 Then
                sv2atable = 0
            End If

            If A = 80 And T = 4 Then
                sv2atable = 0
            End If
            If A = 81 And T = 4 Then
                sv2atable = 0
            End If
            If A = 82 And T = 4 Then
                sv2atable = 0
            End If
            If A = 83 And T = 4 Then
                sv2atable = 0
            End If
            If A = 84 And T = 4 Then
                sv2atable = 0
            End If
            If A = 85 And T = 4 Then
                sv2atable = 0
            End If

            If A = 86 And T = 4 Then
                sv2atable = 0
            End If
            If A = 87 And T = 4 Then
                sv2atable = 0
            End If
            If A = 88 And T = 4 Then
                sv2atable = 0
            End If
            If A = 89 And T = 4 Then
                sv2atable = 0
            End If

            ' These are the last T = 4 zeros, for A = 90 to 99. No test covers any A above 99, so
            ' A = 100, A = 0 or a negative A also returns 0 through the default, for this T and
            ' every other.
            If A = 90 And T = 4 Then
                sv2atable = 0
            End If
            If A = 91 And T = 4 Then
                sv2atable = 0
            End If
            If A = 92 And T = 4 Then
                sv2atable = 0
            End If
            If A = 93 And T = 4 Then
                sv2atable = 0
            End If
            If A = 94 And T = 4 Then
                sv2atable = 0
            End If
            If A = 95 And T = 4 Then
                sv2atable = 0
            End If
            If A = 96 And T = 4 Then
                sv2atable = 0
            End If
            If A = 97 And T = 4 Then
                sv2atable = 0
            End If
            If A = 98 And T = 4 Then
                sv2atable = 0
            End If
            If A = 99 And T = 4 Then
                sv2atable = 0
            End If

            ' Row T = 5 starts with 2.9 at A = 15. That is 0.32 above T = 4's 2.58 and 0.32 below
            ' T = 6's 3.22. Its nonzero range reaches one A further than T = 4, up to A = 65
            ' (40.55), and zeros begin at A = 66.
            If A = 15 And T = 5 Then
                sv2atable = 2.9
            End If
            If A = 16 And T = 5 Then
                sv2atable = 3.01
            End If
            If A = 17 And T = 5 Then
                sv2atable = 3.14
            End If
            If A = 18 And T = 5 Then
                sv2atable = 3.29
            End If
            If A = 19 And T = 5 Then
                sv2atable = 3.45
            End If

            ' For A = 20 to 23 the T = 5 values are 3.62, 3.82, 4.03 and 4.27. Each is about 5 to
            ' 6 percent above the one before.
            If A = 20 And T = 5 Then
                sv2atable = 3.62
            End If
            If A = 21 And T = 5 Then
                sv2atable = 3.82
            End If
            If A = 22 And T = 5 Then
                sv2atable = 4.03
            End If
            If A = 23 And T = 5 Then
                sv2atable = 4.27
            End If

            ' Over A = 24 to 35 the T = 5 row nearly doubles, from 4.52 to 8.89.
            If A = 24 And T = 5 Then
                sv2atable = 4.52
            End If
            If A = 25 And T = 5 Then
                sv2atable = 4.79
            End If
            If A = 26 And T = 5 Then
                sv2atable = 5.09
            End If
            If A = 27 And T = 5 Then
                sv2atable = 5.41
            End If
            If A = 28 And T = 5 Then
                sv2atable = 5.75
            End If
            If A = 29 And T = 5 Then
                sv2atable = 6.12
            End If
            If A = 30 And T = 5 Then
                sv2atable = 6.51
            End If
            If A = 31 And T = 5 Then
                sv2atable = 6.93
            End If
            If A = 32 And T = 5 Then
                sv2atable = 7.38
            End If
            If A = 33 And T = 5 Then
                sv2atable = 7.85
            End If
            If A = 34 And T = 5 Then
                sv2atable = 8.36
            End If
            If A = 35 And T = 5 Then
                sv2atable = 8.89
            End If

            ' Worked lookup: sv2atable(5, 36) matches only this test and returns 9.46.
            ' sv2atable(5.0000001, 36) matches no test and returns 0, because T is compared with =
            ' and not within a tolerance.
            If A = 36 And T = 5 Then
                sv2atable = 9.46
            End If
            If A = 37 And T = 5 Then
                sv2atable = 10.06
            End If
            If A = 38 And T = 5 Then
                sv2atable = 10.71
            End If
            If A = 39 And T = 5 Then
                sv2atable = 11.39
            End If
            If A = 40 And T = 5 Then
                sv2atable = 12.11
            End If
            If A = 41 And T = 5 Then
                sv2atable = 12.87
            End If
            If A = 42 And T = 5 Then
                sv2atable = 13.66
            End If
            If A = 43 And T = 5 Then
                sv2atable = 14.49
            End If
            If A = 44 And T = 5 Then
                sv2atable = 15.35
            End If

            ' Along A = 45 to 65 for T = 5 the steps widen from 0.94 (45 to 46) to 1.41 (64 to
            ' 65). At A = 50 the entry 21.28 sits 2.36 above T = 4's 18.92, the same spacing noted
            ' for that A.
            If A = 45 And T = 5 Then
                sv2atable = 16.25
            End If
            If A = 46 And T = 5 Then
                sv2atable = 17.19
            End If
            If A = 47 And T = 5 Then
                sv2atable = 18.16
            End If
            If A = 48 And T = 5 Then
                sv2atable = 19.17
            End If
            If A = 49 And T = 5 Then
                sv2atable = 20.21
            End If
            If A = 50 And T = 5 Then
                sv2atable = 21.28
            End If
            If A = 51 And T = 5 Then
                sv2atable = 22.39
            End If
            If A = 52 And T = 5 Then
                sv2atable = 23.53
            End If
            If A = 53 And T = 5 Then
                sv2atable = 24.7
            End If
            If A = 54 And T = 5 Then
                sv2atable = 25.9
            End If
            If A = 55 And T = 5 Then
                sv2atable = 27.12
            End If
            If A = 56 And T = 5 Then
                sv2atable = 28.38
            End If
            If A = 57 And T = 5 Then
                sv2atable = 29.66
            End If
            If A = 58 And T = 5 Then
                sv2atable = 30.96
            End If
            If A = 59 And T = 5 Then
                sv2atable = 32.28
            End If
            ' At A = 60, T = 5 gives 33.63. That is 3.74 above T = 4's 29.89 and 3.73 below T =
            ' 6's 37.36.
            If A = 60 And T = 5 Then
                sv2atable = 33.63
            End If
            If A = 61 And T = 5 Then
                sv2atable = 34.99
            End If
            If A = 62 And T = 5 Then
                sv2atable = 36.36
            End If
            If A = 63 And T = 5 Then
                sv2atable = 37.75
            End If
            If A = 64 And T = 5 Then
                sv2atable = 39.14
            End If
            ' A = 65 is the last nonzero T = 5 entry. T = 4 already gives 0 at this A, while T =
            ' 5.5 also stops here, with 42.8.
            If A = 65 And T = 5 Then
                sv2atable = 40.55
            End If
            ' These are the T = 5 zeros, from A = 66 through 99. Across all rows the end of the
            ' nonzero range forms a staircase: the last nonzero A is 62 for T = 2 and 2.5, 63 for
            ' T = 3 and 3.5, 64 for T = 4 and 4.5, and 65 for T = 5 and 5.5. The T = 6 and T = 6.5
            ' rows stay nonzero into the nineties.
            If A = 66 And T = 5 Then
                sv2atable = 0
            End If
            If A = 67 And T = 5 Then
                sv2atable = 0
            End If
            If A = 68 And T = 5 Then
                sv2atable = 0
            End If
            If A = 69 And T = 5 Then
                sv2atable = 0
            End If
            If A = 70 And T = 5 Then
                sv2atable = 0
            End If
            If A = 71 And T = 5 Then
                sv2atable = 0
            End If
            If A = 72 And T = 5 Then
                sv2atable = 0
            End If
            If A = 73 And T = 5 Then
                sv2atable = 0
            End If
            If A = 74 And T = 5 Then
                sv2atable = 0
            End If
            If A = 75 And T = 5 Then
                sv2atable = 0
            End If
            If A = 76 And T = 5 Then
                sv2atable = 0
            End If
            If A = 77 And T = 5 Then
                sv2atable = 0
            End If
            If A = 78 And T = 5 Then
                sv2atable = 0
            End If
            If A = 79 And T = 5 Then
                sv2atable = 0
            End If
            If A = 80 And T = 5 Then
                sv2atable = 0
            End If
            If A = 81 And T = 5 Then
                sv2atable = 0
            End If
            If A = 82 And T = 5 Then
                sv2atable = 0
            End If
            If A = 83 And T = 5 Then
                sv2atable = 0
            End If
            If A = 84 And T = 5 Then
                sv2atable = 0
            End If
            If A = 85 And T = 5 Then
                sv2atable = 0
            End If
            If A = 86 And T = 5 Then
                sv2atable = 0
            End If
            If A = 87 And T = 5 Then
                sv2atable = 0
            End If
            If A = 88 And T = 5 Then
                sv2atable = 0
            End If
            If A = 89 And T = 5 Then
                sv2atable = 0
            End If
            If A = 90 And T = 5 Then
                sv2atable = 0
            End If
            If A = 91 And T = 5 Then
                sv2atable = 0
            End If
            If A = 92 And T = 5 Then
                sv2atable = 0
            End If
            If A = 93 And T = 5 Then
                sv2atable = 0
            End If
            If A = 94 And T = 5 Then
                sv2atable = 0
            End If
            If A = 95 And T = 5 Then
                sv2atable = 0
            End If
            If A = 96 And T = 5 Then
                sv2atable = 0
            End If
            If A = 97 And T = 5 Then
                sv2atable = 0
            End If
            If A = 98 And T = 5 Then
                sv2atable = 0
            End If
            If A = 99 And T = 5 Then
                sv2atable = 0
            End If
            ' Row T = 6 has no zero entries. Every A from 15 to 99 gets a positive number, ending
            ' with the largest value the function returns, 95.25 at A = 99. Its first entry, 3.22
            ' at A = 15, is also the first entry of the T = 6.5 row.
            If A = 15 And T = 6 Then
                sv2atable = 3.22
            End If
            If A = 16 And T = 6 Then
                sv2atable = 3.35
            End If
            If A = 17 And T = 6 Then
                sv2atable = 3.49
            End If
            If A = 18 And T = 6 Then
                sv2atable = 3.65
            End If
            If A = 19 And T = 6 Then
                sv2atable = 3.83
            End If
            ' At A = 20 the rows T = 2 through T = 6 read 2.42, 2.82, 3.22, 3.62 and 4.03. That is
            ' a step of 0.40 per whole unit of T, and 0.41 for the last step.
            If A = 20 And T = 6 Then
                sv2atable = 4.03
            End If
            If A = 21 And T = 6 Then
                sv2atable = 4.24
            End If
            If A = 22 And T = 6 Then
                sv2atable = 4.48
            End If
            If A = 23 And T = 6 Then
                sv2atable = 4.74
            End If
            If A = 24 And T = 6 Then
                sv2atable = 5.02
            End If
            If A = 25 And T = 6 Then
                sv2atable = 5.33
            End If
            If A = 26 And T = 6 Then
                sv2atable = 5.66
            End If
            If A = 27 And T = 6 Then
                sv2atable = 6.01
            End If
            If A = 28 And T = 6 Then
                sv2atable = 6.39
            End If
            If A = 29 And T = 6 Then
                sv2atable = 6.8
            End If
            ' At A = 30, T = 6 gives 7.23. Each half step of T adds about 0.36 at this A: T = 5
            ' holds 6.51 and T = 5.5 holds 6.87.
            If A = 30 And T = 6 Then
                sv2atable = 7.23
            End If
            If A = 31 And T = 6 Then
                sv2atable = 7.7
            End If
            If A = 32 And T = 6 Then
                sv2atable = 8.2
            End If
            If A = 33 And T = 6 Then
                sv2atable = 8.73
            End If
            If A = 34 And T = 6 Then
                sv2atable = 9.29
            End If
            If A = 35 And T = 6 Then
                sv2atable = 9.88
            End If
            If A = 36 And T = 6 Then
                sv2atable = 10.51
            End If
            If A = 37 And T = 6 Then
                sv2atable = 11.18
            End If
            If A = 38 And T = 6 Then
                sv2atable = 11.9
            End If
            If A = 39 And T = 6 Then
                sv2atable = 12.65
            End If
            ' sv2atable(6, 40) returns 13.45. At A = 40 the T = 2, 4 and 6 entries are 8.07, 10.76
            ' and 13.45, which are exactly 3, 4 and 5 times 2.69. At this A the values scale with
            ' T + 4.
            If A = 40 And T = 6 Then
                sv2atable = 13.45
            End If
            If A = 41 And T = 6 Then
                sv2atable = 14.3
            End If
            If A = 42 And T = 6 Then
                sv2atable = 15.18
            End If
            If A = 43 And T = 6 Then
                sv2atable = 16.1
            End If
            If A = 44 And T = 6 Then
                sv2atable = 17.06
            End If
            If A = 45 And T = 6 Then
                sv2atable = 18.06
            End If
            If A = 46 And T = 6 Then
                sv2atable = 19.1
            End If
            If A = 47 And T = 6 Then
                sv2atable = 20.18
            End If
            If A = 48 And T = 6 Then
                sv2atable = 21.3
            End If
            If A = 49 And T = 6 Then
                sv2atable = 22.45
            End If
            ' At A = 50, T = 6 gives 23.64, the top end of the 2.36-per-unit spacing seen at this
            ' A in the lower rows.
            If A = 50 And T = 6 Then
                sv2atable = 23.64
            End If
            If A = 51 And T = 6 Then
                sv2atable = 24.87
            End If
            If A = 52 And T = 6 Then
                sv2atable = 26.14
            End If
            If A = 53 And T = 6 Then
                sv2atable = 27.24
            End If
            If A = 54 And T = 6 Then
                sv2atable = 28.77
            End If
            If A = 55 And T = 6 Then
                sv2atable = 30.14
            End If
            If A = 56 And T = 6 Then
                sv2atable = 31.53
            End If
            If A = 57 And T = 6 Then
                sv2atable = 32.95
            End If
            If A = 58 And T = 6 Then
                sv2atable = 34.4
            End If
            If A = 59 And T = 6 Then
                sv2atable = 35.87
            End If
            ' From A = 60 (37.36) the T = 6 row keeps rising, while every whole-T row below it has
            ' turned to zero by A = 66.
            If A = 60 And T = 6 Then
                sv2atable = 37.36
            End If
            If A = 61 And T = 6 Then
                sv2atable = 38.88
            End If
            If A = 62 And T = 6 Then
                sv2atable = 40.4
            End If
            If A = 63 And T = 6 Then
                sv2atable = 41.94
            End If
            If A = 64 And T = 6 Then
                sv2atable = 43.49
            End If
            If A = 65 And T = 6 Then
                sv2atable = 45.05
            End If
            If A = 66 And T = 6 Then
                sv2atable = 46.62
            End If
            If A = 67 And T = 6 Then
                sv2atable = 48.18
            End If
            If A = 68 And T = 6 Then
                sv2atable = 49.74
            End If
            If A = 69 And T = 6 Then
                sv2atable = 51.3
            End If
            ' From about A = 70 the gain per step in T = 6 gets smaller. It is 1.55 from 69 to 70,
            ' 1.32 from 79 to 80 and 0.98 from 89 to 90, so the values level off through the
            ' seventies and eighties.
            If A = 70 And T = 6 Then
                sv2atable = 52.85
            End If
            If A = 71 And T = 6 Then
                sv2atable = 54.39
            End If
            If A = 72 And T = 6 Then
                sv2atable = 55.92
            End If
            If A = 73 And T = 6 Then
                sv2atable = 57.43
            End If
            If A = 74 And T = 6 Then
                sv2atable = 58.92
            End If
            If A = 75 And T = 6 Then
                sv2atable = 60.38
            End If
            If A = 76 And T = 6 Then
                sv2atable = 61.82
            End If
            If A = 77 And T = 6 Then
                sv2atable = 63.24
            End If
            If A = 78 And T = 6 Then
                sv2atable = 64.62
            End If
            If A = 79 And T = 6 Then
                sv2atable = 65.98
            End If
            ' At A = 80 every row below T = 6 returns 0. A caller stepping T from 2 to 5.5 at this
            ' A gets zeros, then 67.3 at T = 6.
            If A = 80 And T = 6 Then
                sv2atable = 67.3
            End If
            If A = 81 And T = 6 Then
                sv2atable = 68.58
            End If
            If A = 82 And T = 6 Then
                sv2atable = 69.83
            End If
            If A = 83 And T = 6 Then
                sv2atable = 71.04
            End If
            If A = 84 And T = 6 Then
                sv2atable = 72.21
            End If
            If A = 85 And T = 6 Then
                sv2atable = 73.35
            End If
            If A = 86 And T = 6 Then
                sv2atable = 74.44
            End If
            If A = 87 And T = 6 Then
                sv2atable = 75.5
            End If
            If A = 88 And T = 6 Then
                sv2atable = 76.52
            End If
            If A = 89 And T = 6 Then
                sv2atable = 77.54
            End If
            ' Around A = 90 the step settles near 1.0: 78.52, 79.52, 80.51 and 81.53. It widens
            ' again from A = 94, which holds 82.83.
            If A = 90 And T = 6 Then
                sv2atable = 78.52
            End If
            If A = 91 And T = 6 Then
                sv2atable = 79.52
            End If
            If A = 92 And T = 6 Then
                sv2atable = 80.51
            End If
            If A = 93 And T = 6 Then
                sv2atable = 81.53
            End If
            If A = 94 And T = 6 Then
                sv2atable = 82.83
            End If
            If A = 95 And T = 6 Then
                sv2atable = 83.97
            End If
            ' Near the top of the row the values rise faster: 83.97 at A = 95, then 86.13, 88.24,
            ' 93.1 and 95.25. The steps are 2.16, 2.11, 4.86 and 2.15.
            If A = 96 And T = 6 Then
                sv2atable = 86.13
            End If
            If A = 97 And T = 6 Then
                sv2atable = 88.24
            End If
            If A = 98 And T = 6 Then
                sv2atable = 93.1
            End If
            ' A = 99 is the highest A tested for this row. With T = 6 it returns 95.25, the
            ' largest number in the function.
            If A = 99 And T = 6 Then
                sv2atable = 95.25
            End If

            ' Row T = 2.5 starts at 2.09. Its entries lie about midway between the T = 2 and T = 3
            ' rows: at A = 15, (1.93 + 2.25) / 2 = 2.09, and at A = 40, (8.07 + 9.42) / 2 = 8.745
            ' against the stored 8.74. The entries are fixed literals, not computed, so editing a
            ' whole-T row does not change this one.
            If A = 15 And T = 2.5 Then
                sv2atable = 2.09
            End If
            If A = 16 And T = 2.5 Then
                sv2atable = 2.17
            End If
            If A = 17 And T = 2.5 Then
                sv2atable = 2.26
            End If
            If A = 18 And T = 2.5 Then
                sv2atable = 2.37
            End If
            If A = 19 And T = 2.5 Then
                sv2atable = 2.49
            End If
            If A = 20 And T = 2.5 Then
                sv2atable = 2.62
            End If
            If A = 21 And T = 2.5 Then
                sv2atable = 2.76
            End If
            If A = 22 And T = 2.5 Then
                sv2atable = 2.91
            End If
            If A = 23 And T = 2.5 Then
                sv2atable = 3.08
            End If
            If A = 24 And T = 2.5 Then
                sv2atable = 3.26
            End If
            If A = 25 And T = 2.5 Then
                sv2atable = 3.46
            End If
            If A = 26 And T = 2.5 Then
                sv2atable = 3.67
            End If
            If A = 27 And T = 2.5 Then
                sv2atable = 3.91
            End If
            If A = 28 And T = 2.5 Then
                sv2atable = 4.15
            End If
            If A = 29 And T = 2.5 Then
                sv2atable = 4.42
            End If
            ' From A = 30 to 40, T = 2.5 goes from 4.7 to 8.74. The 5 stored at A = 31 is an
            ' integer literal, which VB widens to the Double return type without loss.
            If A = 30 And T = 2.5 Then
                sv2atable = 4.7
            End If
            If A = 31 And T = 2.5 Then
                sv2atable = 5
            End If
            If A = 32 And T = 2.5 Then
                sv2atable = 5.33
            End If
            If A = 33 And T = 2.5 Then
                sv2atable = 5.67
            End If
            If A = 34 And T = 2.5 Then
                sv2atable = 6.03
            End If
            ' At A = 35, the T = 2 and T = 3 rows give (5.93 + 6.92) / 2 = 6.425, and the value
            ' stored here is 6.42.
            If A = 35 And T = 2.5 Then
                sv2atable = 6.42
            End If
            If A = 36 And T = 2.5 Then
                sv2atable = 6.83
            End If
            If A = 37 And T = 2.5 Then
                sv2atable = 7.27
            End If
            If A = 38 And T = 2.5 Then
                sv2atable = 7.73
            End If
            If A = 39 And T = 2.5 Then
                sv2atable = 8.22
            End If
            If A = 40 And T = 2.5 Then
                sv2atable = 8.74
            End If
            If A = 41 And T = 2.5 Then
                sv2atable = 9.29
            End If
            If A = 42 And T = 2.5 Then
                sv2atable = 9.86
            End If
            If A = 43 And T = 2.5 Then
                sv2atable = 10.46
            End If
            If A = 44 And T = 2.5 Then
                sv2atable = 11.09
            End If
            If A = 45 And T = 2.5 Then
                sv2atable = 11.74
            End If
            If A = 46 And T = 2.5 Then
                sv2atable = 12.41
            End If
            If A = 47 And T = 2.5 Then
                sv2atable = 13.11
            End If
            If A = 48 And T = 2.5 Then
                sv2atable = 13.84
            End If
            If A = 49 And T = 2.5 Then
                sv2atable = 14.59
            End If
            ' At A = 50 this row holds 15.37, which is exactly the midpoint of T = 2's 14.19 and T
            ' = 3's 16.55.
            If A = 50 And T = 2.5 Then
                sv2atable = 15.37
            End If
            If A = 51 And T = 2.5 Then
                sv2atable = 16.16
            End If
            If A = 52 And T = 2.5 Then
                sv2atable = 16.99
            End If
            If A = 53 And T = 2.5 Then
                sv2atable = 17.83
            End If
            If A = 54 And T = 2.5 Then
                sv2atable = 18.7
            End If
            If A = 55 And T = 2.5 Then
                sv2atable = 19.59
            End If
            If A = 56 And T = 2.5 Then
                sv2atable = 20.49
            End If
            If A = 57 And T = 2.5 Then
                sv2atable = 21.42
            End If
            If A = 58 And T = 2.5 Then
                sv2atable = 22.36
            End If
            If A = 59 And T = 2.5 Then
                sv2atable = 23.31
            End If
            If A = 60 And T = 2.5 Then
                sv2atable = 24.28
            End If
            If A = 61 And T = 2.5 Then
                sv2atable = 25.27
            End If
            ' A = 62 is the last nonzero T = 2.5 entry, 26.26. At this A the rows from T = 2 to T
            ' = 6 read 24.24, 26.26, 28.28, 30.3, 32.32, 34.34, 36.36, 38.38 and 40.4. That is an
            ' even 2.02 for each 0.5 of T, running from 12 to 20 times 2.02.
            If A = 62 And T = 2.5 Then
                sv2atable = 26.26
            End If
            ' From A = 63 the T = 2.5 row is zero, one A earlier than T = 3. So (2.5, 63) returns
            ' 0 while (3, 63) returns 29.36.
            If A = 63 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 64 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 65 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 66 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 67 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 68 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 69 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 70 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 71 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 72 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 73 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 74 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 75 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 76 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 77 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 78 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 79 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 80 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 81 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 82 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 83 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 84 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 85 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 86 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 87 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 88 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 89 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 90 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 91 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 92 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 93 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 94 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 95 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 96 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 97 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 98 And T = 2.5 Then
                sv2atable = 0
            End If
            If A = 99 And T = 2.5 Then
                sv2atable = 0
            End If

            ' Row T = 3.5 starts at 2.41. The T = 3 and T = 4 entries, 2.25 and 2.58, have a
            ' midpoint of 2.415. Its nonzero entries run to A = 63, the same as T = 3.
            If A = 15 And T = 3.5 Then
                sv2atable = 2.41
            End If
            If A = 16 And T = 3.5 Then
                sv2atable = 2.51
            End If
            If A = 17 And T = 3.5 Then
                sv2atable = 2.61
            End If
            If A = 18 And T = 3.5 Then
                sv2atable = 2.74
            End If
            If A = 19 And T = 3.5 Then
                sv2atable = 2.87
            End If
            If A = 20 And T = 3.5 Then
                sv2atable = 3.02
            End If
            If A = 21 And T = 3.5 Then
                sv2atable = 3.18
            End If
            If A = 22 And T = 3.5 Then
                sv2atable = 3.36
            End If
            If A = 23 And T = 3.5 Then
                sv2atable = 3.55
            End If
            If A = 24 And T = 3.5 Then
                sv2atable = 3.77
            End If
            If A = 25 And T = 3.5 Then
                sv2atable = 3.99
            End If
            If A = 26 And T = 3.5 Then
                sv2atable = 4.24
            End If
            If A = 27 And T = 3.5 Then
                sv2atable = 4.51
            End If
            If A = 28 And T = 3.5 Then
                sv2atable = 4.79
            End If
            If A = 29 And T = 3.5 Then
                sv2atable = 5.1
            End If
            If A = 30 And T = 3.5 Then
                sv2atable = 5.42
            End If
            If A = 31 And T = 3.5 Then
                sv2atable = 5.77
            End If
            If A = 32 And T = 3.5 Then
                sv2atable = 6.15
            End If
            If A = 33 And T = 3.5 Then
                sv2atable = 6.54
            End If
            If A = 34 And T = 3.5 Then
                sv2atable = 6.96
            End If
            If A = 35 And T = 3.5 Then
                sv2atable = 7.41
            End If
            If A = 36 And T = 3.5 Then
                sv2atable = 7.88
            End If
            If A = 37 And T = 3.5 Then
                sv2atable = 8.39
            End If
            If A = 38 And T = 3.5 Then
                sv2atable = 8.92
            End If
            If A = 39 And T = 3.5 Then
                sv2atable = 9.49
            End If
            ' sv2atable(3.5, 40) returns 10.09, which is exactly (9.42 + 10.76) / 2, the midpoint
            ' of the T = 3 and T = 4 values at A = 40.
            If A = 40 And T = 3.5 Then
                sv2atable = 10.09
            End If
            If A = 41 And T = 3.5 Then
                sv2atable = 10.72
            End If
            If A = 42 And T = 3.5 Then
                sv2atable = 11.38
            End If
            If A = 43 And T = 3.5 Then
                sv2atable = 12.07
            End If
            If A = 44 And T = 3.5 Then
                sv2atable = 12.79
            End If
            If A = 45 And T = 3.5 Then
                sv2atable = 13.54
            End If
            If A = 46 And T = 3.5 Then
                sv2atable = 14.32
            End If
            If A = 47 And T = 3.5 Then
                sv2atable = 15.13
            End If
            If A = 48 And T = 3.5 Then
                sv2atable = 15.97
            End If
            If A = 49 And T = 3.5 Then
                sv2atable = 16.84
            End If
            ' At A = 50 the T = 3 and T = 4 rows give (16.55 + 18.92) / 2 = 17.735, and 17.73 is
            ' stored here.
            If A = 50 And T = 3.5 Then
                sv2atable = 17.73
            End If
            If A = 51 And T = 3.5 Then
                sv2atable = 18.65
            End If
            If A = 52 And T = 3.5 Then
                sv2atable = 19.62
            End If
            If A = 53 And T = 3.5 Then
                sv2atable = 20.58
            End If
            If A = 54 And T = 3.5 Then
                sv2atable = 21.58
            End If
            If A = 55 And T = 3.5 Then
                sv2atable = 22.6
            End If
            If A = 56 And T = 3.5 Then
                sv2atable = 23.64
            End If
            If A = 57 And T = 3.5 Then
                sv2atable = 24.71
            End If
            If A = 58 And T = 3.5 Then
                sv2atable = 25.8
            End If
            If A = 59 And T = 3.5 Then
                sv2atable = 26.9
            End If
            If A = 60 And T = 3.5 Then
                sv2atable = 28.02
            End If
            If A = 61 And T = 3.5 Then
                sv2atable = 29.15
            End If
            If A = 62 And T = 3.5 Then
                sv2atable = 30.3
            End If
            ' A = 63 gives 31.45, the last nonzero T = 3.5 value. From A = 64 on the row holds
            ' zeros, the same boundary as T = 3.
            If A = 63 And T = 3.5 Then
                sv2atable = 31.45
            End If
            ' These zero tests run on every call, whatever the arguments, because the function
            ' never leaves early. VB's And evaluates both comparisons even when the first is
            ' false, so each test costs two comparisons.
            If A = 64 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 65 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 66 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 67 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 68 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 69 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 70 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 71 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 72 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 73 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 74 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 75 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 76 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 77 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 78 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 79 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 80 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 81 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 82 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 83 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 84 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 85 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 86 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 87 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 88 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 89 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 90 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 91 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 92 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 93 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 94 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 95 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 96 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 97 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 98 And T = 3.5 Then
                sv2atable = 0
            End If
            If A = 99 And T = 3.5 Then
                sv2atable = 0
            End If
            ' Row T = 4.5 starts at 2.74, which is (2.58 + 2.9) / 2 from the T = 4 and T = 5 rows.
            ' Its zeros are split: A = 65 to 71 follow this row directly, and A = 72 to 99 come
            ' later, after the T = 3 zeros.
            If A = 15 And T = 4.5 Then
                sv2atable = 2.74
            End If
            If A = 16 And T = 4.5 Then
                sv2atable = 2.84
            End If
            If A = 17 And T = 4.5 Then
                sv2atable = 2.96
            End If
            If A = 18 And T = 4.5 Then
                sv2atable = 3.1
            End If
            If A = 19 And T = 4.5 Then
                sv2atable = 3.25
            End If
            If A = 20 And T = 4.5 Then
                sv2atable = 3.42
            End If
            If A = 21 And T = 4.5 Then
                sv2atable = 3.61
            End If
            If A = 22 And T = 4.5 Then
                sv2atable = 3.81
            End If
            If A = 23 And T = 4.5 Then
                sv2atable = 4.03
            End If
            If A = 24 And T = 4.5 Then
                sv2atable = 4.27
            End If
            If A = 25 And T = 4.5 Then
                sv2atable = 4.52
            End If
            If A = 26 And T = 4.5 Then
                sv2atable = 4.8
            End If
            If A = 27 And T = 4.5 Then
                sv2atable = 5.11
            End If
            If A = 28 And T = 4.5 Then
                sv2atable = 5.43
            End If
            If A = 29 And T = 4.5 Then
                sv2atable = 5.78
            End If
            If A = 30 And T = 4.5 Then
                sv2atable = 6.15
            End If
            If A = 31 And T = 4.5 Then
                sv2atable = 6.54
            End If
            If A = 32 And T = 4.5 Then
                sv2atable = 6.97
            End If
            If A = 33 And T = 4.5 Then
                sv2atable = 7.41
            End If
            If A = 34 And T = 4.5 Then
                sv2atable = 7.89
            End If
            If A = 35 And T = 4.5 Then
                sv2atable = 8.4
            End If
            If A = 36 And T = 4.5 Then
                sv2atable = 8.93
            End If
            If A = 37 And T = 4.5 Then
                sv2atable = 9.5
            End If
            If A = 38 And T = 4.5 Then
                sv2atable = 10.11
            End If
            If A = 39 And T = 4.5 Then
                sv2atable = 10.75
            End If
            ' sv2atable(4.5, 40) gives 11.43. The T = 4 and T = 5 values at this A are 10.76 and
            ' 12.11, whose midpoint 11.435 is stored as 11.43.
            If A = 40 And T = 4.5 Then
                sv2atable = 11.43
            End If
            If A = 41 And T = 4.5 Then
                sv2atable = 12.15
            End If
            If A = 42 And T = 4.5 Then
                sv2atable = 12.9
            End If
            If A = 43 And T = 4.5 Then
                sv2atable = 13.68
            End If
            If A = 44 And T = 4.5 Then
                sv2atable = 14.5
            End If
            If A = 45 And T = 4.5 Then
                sv2atable = 15.35
            End If
            If A = 46 And T = 4.5 Then
                sv2atable = 16.23
            End If
            If A = 47 And T = 4.5 Then
                sv2atable = 17.15
            End If
            If A = 48 And T = 4.5 Then
                sv2atable = 18.1
            End If
            If A = 49 And T = 4.5 Then
                sv2atable = 19.08
            End If
            ' At A = 50, (18.92 + 21.28) / 2 = 20.1, which matches the value stored here exactly.
            If A = 50 And T = 4.5 Then
                sv2atable = 20.1
            End If
            If A = 51 And T = 4.5 Then
                sv2atable = 21.14
            End If
            If A = 52 And T = 4.5 Then
                sv2atable = 22.22
            End If
            If A = 53 And T = 4.5 Then
                sv2atable = 23.32
            End If
            If A = 54 And T = 4.5 Then
                sv2atable = 24.46
            End If
            If A = 55 And T = 4.5 Then
                sv2atable = 25.61
            End If
            If A = 56 And T = 4.5 Then
                sv2atable = 26.8
            End If
            If A = 57 And T = 4.5 Then
                sv2atable = 28.01
            End If
            If A = 58 And T = 4.5 Then
                sv2atable = 29.24
            End If
            If A = 59 And T = 4.5 Then
                sv2atable = 30.49
            End If
            If A = 60 And T = 4.5 Then
                sv2atable = 31.76
            End If
            If A = 61 And T = 4.5 Then
                sv2atable = 33.04
            End If
            If A = 62 And T = 4.5 Then
                sv2atable = 34.34
            End If
            If A = 63 And T = 4.5 Then
                sv2atable = 35.65
            End If
            ' A = 64 (36.97) ends the nonzero part of T = 4.5, just as 34.8 ends T = 4 at the same
            ' A.
            If A = 64 And T = 4.5 Then
                sv2atable = 36.97
            End If
            ' These are the first T = 4.5 zeros, A = 65 to 71. The rest of this run comes after
            ' the T = 3 zeros further down.
            If A = 65 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 66 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 67 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 68 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 69 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 70 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 71 And T = 4.5 Then
                sv2atable = 0
            End If
            ' Row T = 2 is the smallest T in the table. It starts at 1.93, the smallest nonzero
            ' value the function returns. Any T below 2, including 0 or a negative T, matches no
            ' test and gives 0.
            If A = 15 And T = 2 Then
                sv2atable = 1.93
            End If
            If A = 16 And T = 2 Then
                sv2atable = 2.01
            End If
            If A = 17 And T = 2 Then
                sv2atable = 2.09
            End If
            If A = 18 And T = 2 Then
                sv2atable = 2.19
            End If
            If A = 19 And T = 2 Then
                sv2atable = 2.3
            End If
            If A = 20 And T = 2 Then
                sv2atable = 2.42
            End If
            If A = 21 And T = 2 Then
                sv2atable = 2.55
            End If
            If A = 22 And T = 2 Then
                sv2atable = 2.69
            End If
            If A = 23 And T = 2 Then
                sv2atable = 2.84
            End If
            If A = 24 And T = 2 Then
                sv2atable = 3.01
            End If
            If A = 25 And T = 2 Then
                sv2atable = 3.2
            End If
            If A = 26 And T = 2 Then
                sv2atable = 3.39
            End If
            If A = 27 And T = 2 Then
                sv2atable = 3.61
            End If
            If A = 28 And T = 2 Then
                sv2atable = 3.83
            End If
            If A = 29 And T = 2 Then
                sv2atable = 4.08
            End If
            ' At A = 30 the T = 2 entry is 4.34, while T = 3 holds 5.06 and T = 4 holds 5.79. The
            ' steps are 0.72 and 0.73, so each whole unit of T adds about 0.72 at this A.
            If A = 30 And T = 2 Then
                sv2atable = 4.34
            End If
            If A = 31 And T = 2 Then
                sv2atable = 4.62
            End If
            If A = 32 And T = 2 Then
                sv2atable = 4.92
            End If
            If A = 33 And T = 2 Then
                sv2atable = 5.24
            End If
            If A = 34 And T = 2 Then
                sv2atable = 5.57
            End If
            If A = 35 And T = 2 Then
                sv2atable = 5.93
            End If
            If A = 36 And T = 2 Then
                sv2atable = 6.31
            End If
            If A = 37 And T = 2 Then
                sv2atable = 6.71
            End If
            If A = 38 And T = 2 Then
                sv2atable = 7.14
            End If
            If A = 39 And T = 2 Then
                sv2atable = 7.59
            End If
            ' sv2atable(2, 40) returns 8.07, which is 3 times the 2.69 that T = 4 and T = 6 give 4
            ' and 5 times of at this A.
            If A = 40 And T = 2 Then
                sv2atable = 8.07
            End If
            If A = 41 And T = 2 Then
                sv2atable = 8.58
            End If
            If A = 42 And T = 2 Then
                sv2atable = 9.11
            End If
            If A = 43 And T = 2 Then
                sv2atable = 9.66
            End If
            If A = 44 And T = 2 Then
                sv2atable = 10.24
            End If
            If A = 45 And T = 2 Then
                sv2atable = 10.84
            End If
            If A = 46 And T = 2 Then
                sv2atable = 11.46
            End If
            If A = 47 And T = 2 Then
                sv2atable = 12.11
            End If
            If A = 48 And T = 2 Then
                sv2atable = 12.78
            End If
            If A = 49 And T = 2 Then
                sv2atable = 13.47
            End If
            ' A = 50 gives 14.19, the bottom of the 2.36-per-unit spacing that runs through the
            ' rows at this A.
            If A = 50 And T = 2 Then
                sv2atable = 14.19
            End If
            If A = 51 And T = 2 Then
                sv2atable = 14.92
            End If
            If A = 52 And T = 2 Then
                sv2atable = 15.68
            End If
            If A = 53 And T = 2 Then
                sv2atable = 16.46
            End If
            If A = 54 And T = 2 Then
                sv2atable = 17.26
            End If
            If A = 55 And T = 2 Then
                sv2atable = 18.08
            End If
            If A = 56 And T = 2 Then
                sv2atable = 18.92
            End If
            If A = 57 And T = 2 Then
                sv2atable = 19.77
            End If
            If A = 58 And T = 2 Then
                sv2atable = 20.64
            End If
            If A = 59 And T = 2 Then
                sv2atable = 21.52
            End If
            If A = 60 And T = 2 Then
                sv2atable = 22.42
            End If
            If A = 61 And T = 2 Then
                sv2atable = 23.33
            End If
            ' A = 62 (24.24) ends the nonzero part of T = 2. The value is 12 times the 2.02
            ' spacing seen across the rows at this A.
            If A = 62 And T = 2 Then
                sv2atable = 24.24
            End If
            ' These are the T = 2 zeros from A = 63 to 99, the same boundary as T = 2.5.
            If A = 63 And T = 2 Then
                sv2atable = 0
            End If
            If A = 64 And T = 2 Then
                sv2atable = 0
            End If
            If A = 65 And T = 2 Then
                sv2atable = 0
            End If
            If A = 66 And T = 2 Then
                sv2atable = 0
            End If
            If A = 67 And T = 2 Then
                sv2atable = 0
            End If
            If A = 68 And T = 2 Then
                sv2atable = 0
            End If
            If A = 69 And T = 2 Then
                sv2atable = 0
            End If
            If A = 70 And T = 2 Then
                sv2atable = 0
            End If
            If A = 71 And T = 2 Then
                sv2atable = 0
            End If
            If A = 72 And T = 2 Then
                sv2atable = 0
            End If
            If A = 73 And T = 2 Then
                sv2atable = 0
            End If
            If A = 74 And T = 2 Then
                sv2atable = 0
            End If
            If A = 75 And T = 2 Then
                sv2atable = 0
            End If
            If A = 76 And T = 2 Then
                sv2atable = 0
            End If
            If A = 77 And T = 2 Then
                sv2atable = 0
            End If
            If A = 78 And T = 2 Then
                sv2atable = 0
            End If
            If A = 79 And T = 2 Then
                sv2atable = 0
            End If
            If A = 80 And T = 2 Then
                sv2atable = 0
            End If
            If A = 81 And T = 2 Then
                sv2atable = 0
            End If
            If A = 82 And T = 2 Then
                sv2atable = 0
            End If
            If A = 83 And T = 2 Then
                sv2atable = 0
            End If
            If A = 84 And T = 2 Then
                sv2atable = 0
            End If
            If A = 85 And T = 2 Then
                sv2atable = 0
            End If
            If A = 86 And T = 2 Then
                sv2atable = 0
            End If
            If A = 87 And T = 2 Then
                sv2atable = 0
            End If
            If A = 88 And T = 2 Then
                sv2atable = 0
            End If
            If A = 89 And T = 2 Then
                sv2atable = 0
            End If
            If A = 90 And T = 2 Then
                sv2atable = 0
            End If
            If A = 91 And T = 2 Then
                sv2atable = 0
            End If
            If A = 92 And T = 2 Then
                sv2atable = 0
            End If
            If A = 93 And T = 2 Then
                sv2atable = 0
            End If
            If A = 94 And T = 2 Then
                sv2atable = 0
            End If
            If A = 95 And T = 2 Then
                sv2atable = 0
            End If
            If A = 96 And T = 2 Then
                sv2atable = 0
            End If
            If A = 97 And T = 2 Then
                sv2atable = 0
            End If
            If A = 98 And T = 2 Then
                sv2atable = 0
            End If
            If A = 99 And T = 2 Then
                sv2atable = 0
            End If

            ' This is the main body of row T = 3, for A = 15 to 92; its zeros for A = 93 to 99 are
            ' at the top of the function. It starts at 2.25, which is 0.32 above T = 2 and 0.33
            ' below T = 4.
            If A = 15 And T = 3 Then
                sv2atable = 2.25
            End If
            If A = 16 And T = 3 Then
                sv2atable = 2.34
            End If
            If A = 17 And T = 3 Then
                sv2atable = 2.44
            End If
            If A = 18 And T = 3 Then
                sv2atable = 2.56
            End If
            If A = 19 And T = 3 Then
                sv2atable = 2.68
            End If
            If A = 20 And T = 3 Then
                sv2atable = 2.82
            End If
            If A = 21 And T = 3 Then
                sv2atable = 2.97
            End If
            If A = 22 And T = 3 Then
                sv2atable = 3.14
            End If
            If A = 23 And T = 3 Then
                sv2atable = 3.32
            End If
            If A = 24 And T = 3 Then
                sv2atable = 3.52
            End If
            If A = 25 And T = 3 Then
                sv2atable = 3.73
            End If
            If A = 26 And T = 3 Then
                sv2atable = 3.96
            End If
            If A = 27 And T = 3 Then
                sv2atable = 4.21
            End If
            If A = 28 And T = 3 Then
                sv2atable = 4.47
            End If
            If A = 29 And T = 3 Then
                sv2atable = 4.76
            End If
            If A = 30 And T = 3 Then
                sv2atable = 5.06
            End If
            If A = 31 And T = 3 Then
                sv2atable = 5.39
            End If
            If A = 32 And T = 3 Then
                sv2atable = 5.74
            End If
            If A = 33 And T = 3 Then
                sv2atable = 6.11
            End If
            If A = 34 And T = 3 Then
                sv2atable = 6.5
            End If
            If A = 35 And T = 3 Then
                sv2atable = 6.92
            End If
            If A = 36 And T = 3 Then
                sv2atable = 7.36
            End If
            If A = 37 And T = 3 Then
                sv2atable = 7.83
            End If
            If A = 38 And T = 3 Then
                sv2atable = 8.33
            End If
            If A = 39 And T = 3 Then
                sv2atable = 8.86
            End If
            ' sv2atable(3, 40) returns 9.42. Seven times 1.345 is 9.415, which fits the T + 4
            ' scaling that holds at this A for the whole-T rows.
            If A = 40 And T = 3 Then
                sv2atable = 9.42
            End If
            If A = 41 And T = 3 Then
                sv2atable = 10.01
            End If
            If A = 42 And T = 3 Then
                sv2atable = 10.62
            End If
            If A = 43 And T = 3 Then
                sv2atable = 11.27
            End If
            If A = 44 And T = 3 Then
                sv2atable = 11.94
            End If
            If A = 45 And T = 3 Then
                sv2atable = 12.64
            End If
            If A = 46 And T = 3 Then
                sv2atable = 13.37
            End If
            If A = 47 And T = 3 Then
                sv2atable = 14.12
            End If
            If A = 48 And T = 3 Then
                sv2atable = 14.91
            End If
            If A = 49 And T = 3 Then
                sv2atable = 15.72
            End If
            ' At A = 50, T = 3 gives 16.55. That is 2.36 above T = 2 and 2.37 below T = 4.
            If A = 50 And T = 3 Then
                sv2atable = 16.55
            End If
            If A = 51 And T = 3 Then
                sv2atable = 17.41
            End If
            If A = 52 And T = 3 Then
                sv2atable = 18.3
            End If
            If A = 53 And T = 3 Then
                sv2atable = 19.21
            End If
            If A = 54 And T = 3 Then
                sv2atable = 20.14
            End If
            If A = 55 And T = 3 Then
                sv2atable = 21.1
            End If
            If A = 56 And T = 3 Then
                sv2atable = 22.07
            End If
            If A = 57 And T = 3 Then
                sv2atable = 23.07
            End If
            If A = 58 And T = 3 Then
                sv2atable = 24.08
            End If
            If A = 59 And T = 3 Then
                sv2atable = 25.11
            End If
            If A = 60 And T = 3 Then
                sv2atable = 26.15
            End If
            If A = 61 And T = 3 Then
                sv2atable = 27.21
            End If
            If A = 62 And T = 3 Then
                sv2atable = 28.28
            End If
            ' A = 63 (29.36) is the last nonzero T = 3 entry.
            If A = 63 And T = 3 Then
                sv2atable = 29.36
            End If
            ' These are the T = 3 zeros for A = 64 to 92. Together with A = 93 to 99 at the top of
            ' the function they cover A = 64 to 99 with no overlap.
            If A = 64 And T = 3 Then
                sv2atable = 0
            End If
            If A = 65 And T = 3 Then
                sv2atable = 0
            End If
            If A = 66 And T = 3 Then
                sv2atable = 0
            End If
            If A = 67 And T = 3 Then
                sv2atable = 0
            End If
            If A = 68 And T = 3 Then
                sv2atable = 0
            End If
            If A = 69 And T = 3 Then
                sv2atable = 0
            End If
            If A = 70 And T = 3 Then
                sv2atable = 0
            End If
            If A = 71 And T = 3 Then
                sv2atable = 0
            End If
            If A = 72 And T = 3 Then
                sv2atable = 0
            End If
            If A = 73 And T = 3 Then
                sv2atable = 0
            End If
            If A = 74 And T = 3 Then
                sv2atable = 0
            End If
            If A = 75 And T = 3 Then
                sv2atable = 0
            End If
            If A = 76 And T = 3 Then
                sv2atable = 0
            End If
            If A = 77 And T = 3 Then
                sv2atable = 0
            End If
            If A = 78 And T = 3 Then
                sv2atable = 0
            End If
            If A = 79 And T = 3 Then
                sv2atable = 0
            End If
            If A = 80 And T = 3 Then
                sv2atable = 0
            End If
            If A = 81 And T = 3 Then
                sv2atable = 0
            End If
            If A = 82 And T = 3 Then
                sv2atable = 0
            End If
            If A = 83 And T = 3 Then
                sv2atable = 0
            End If
            If A = 84 And T = 3 Then
                sv2atable = 0
            End If
            If A = 85 And T = 3 Then
                sv2atable = 0
            End If
            If A = 86 And T = 3 Then
                sv2atable = 0
            End If
            If A = 87 And T = 3 Then
                sv2atable = 0
            End If
            If A = 88 And T = 3 Then
                sv2atable = 0
            End If
            If A = 89 And T = 3 Then
                sv2atable = 0
            End If
            If A = 90 And T = 3 Then
                sv2atable = 0
            End If
            If A = 91 And T = 3 Then
                sv2atable = 0
            End If
            If A = 92 And T = 3 Then
                sv2atable = 0
            End If
            ' This continues the T = 4.5 zeros, A = 72 to 99, placed between unrelated rows.
            ' Moving these blocks would not change any result, because no (A, T) pair is tested
            ' twice.
            If A = 72 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 73 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 74 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 75 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 76 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 77 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 78 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 79 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 80 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 81 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 82 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 83 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 84 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 85 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 86 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 87 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 88 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 89 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 90 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 91 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 92 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 93 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 94 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 95 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 96 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 97 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 98 And T = 4.5 Then
                sv2atable = 0
            End If
            If A = 99 And T = 4.5 Then
                sv2atable = 0
            End If

            ' Row T = 5.5 starts at 3.06, the midpoint of T = 5's 2.9 and T = 6's 3.22. It is
            ' nonzero through A = 65, like T = 5.
            If A = 15 And T = 5.5 Then
                sv2atable = 3.06
            End If
            If A = 16 And T = 5.5 Then
                sv2atable = 3.18
            End If
            If A = 17 And T = 5.5 Then
                sv2atable = 3.31
            End If
            If A = 18 And T = 5.5 Then
                sv2atable = 3.47
            End If
            If A = 19 And T = 5.5 Then
                sv2atable = 3.64
            End If
            If A = 20 And T = 5.5 Then
                sv2atable = 3.82
            End If
            If A = 21 And T = 5.5 Then
                sv2atable = 4.03
            End If
            If A = 22 And T = 5.5 Then
                sv2atable = 4.25
            End If
            If A = 23 And T = 5.5 Then
                sv2atable = 4.5
            End If
            If A = 24 And T = 5.5 Then
                sv2atable = 4.77
            End If
            If A = 25 And T = 5.5 Then
                sv2atable = 5.06
            End If
            If A = 26 And T = 5.5 Then
                sv2atable = 5.37
            End If
            If A = 27 And T = 5.5 Then
                sv2atable = 5.71
            End If
            If A = 28 And T = 5.5 Then
                sv2atable = 6.07
            End If
            If A = 29 And T = 5.5 Then
                sv2atable = 6.46
            End If
            If A = 30 And T = 5.5 Then
                sv2atable = 6.87
            End If
            If A = 31 And T = 5.5 Then
                sv2atable = 7.31
            End If
            If A = 32 And T = 5.5 Then
                sv2atable = 7.79
            End If
            If A = 33 And T = 5.5 Then
                sv2atable = 8.29
            End If
            If A = 34 And T = 5.5 Then
                sv2atable = 8.82
            End If
            If A = 35 And T = 5.5 Then
                sv2atable = 9.38
            End If
            If A = 36 And T = 5.5 Then
                sv2atable = 9.98
            End If
            If A = 37 And T = 5.5 Then
                sv2atable = 10.62
            End If
            If A = 38 And T = 5.5 Then
                sv2atable = 11.3
            End If
            If A = 39 And T = 5.5 Then
                sv2atable = 12.02
            End If
            ' sv2atable(5.5, 40) gives 12.78, which equals (12.11 + 13.45) / 2 from the T = 5 and
            ' T = 6 rows.
            If A = 40 And T = 5.5 Then
                sv2atable = 12.78
            End If
            If A = 41 And T = 5.5 Then
                sv2atable = 13.58
            End If
            If A = 42 And T = 5.5 Then
                sv2atable = 14.42
            End If
            If A = 43 And T = 5.5 Then
                sv2atable = 15.29
            End If
            If A = 44 And T = 5.5 Then
                sv2atable = 16.2
            End If
            If A = 45 And T = 5.5 Then
                sv2atable = 17.15
            End If
            If A = 46 And T = 5.5 Then
                sv2atable = 18.14
            End If
            If A = 47 And T = 5.5 Then
                sv2atable = 19.17
            End If
            If A = 48 And T = 5.5 Then
                sv2atable = 20.23
            End If
            If A = 49 And T = 5.5 Then
                sv2atable = 21.33
            End If
            ' At A = 50, (21.28 + 23.64) / 2 = 22.46, which matches the value stored here exactly.
            If A = 50 And T = 5.5 Then
                sv2atable = 22.46
            End If
            If A = 51 And T = 5.5 Then
                sv2atable = 23.63
            End If
            If A = 52 And T = 5.5 Then
                sv2atable = 24.83
            End If
            If A = 53 And T = 5.5 Then
                sv2atable = 26.07
            End If
            If A = 54 And T = 5.5 Then
                sv2atable = 27.33
            End If
            If A = 55 And T = 5.5 Then
                sv2atable = 28.63
            End If
            If A = 56 And T = 5.5 Then
                sv2atable = 29.95
            End If
            If A = 57 And T = 5.5 Then
                sv2atable = 31.3
            End If
            If A = 58 And T = 5.5 Then
                sv2atable = 32.68
            End If
            If A = 59 And T = 5.5 Then
                sv2atable = 34.07
            End If
            If A = 60 And T = 5.5 Then
                sv2atable = 35.49
            End If
            If A = 61 And T = 5.5 Then
                sv2atable = 36.93
            End If
            If A = 62 And T = 5.5 Then
                sv2atable = 38.38
            End If
            If A = 63 And T = 5.5 Then
                sv2atable = 39.84
            End If
            If A = 64 And T = 5.5 Then
                sv2atable = 41.31
            End If
            ' A = 65 is the last nonzero entry in this row, 42.8.
            If A = 65 And T = 5.5 Then
                sv2atable = 42.8
            End If
            ' These are the T = 5.5 zeros from A = 66 to 99. Past this A only the T = 6 and T =
            ' 6.5 rows have nonzero values.
            If A = 66 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 67 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 68 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 69 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 70 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 71 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 72 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 73 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 74 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 75 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 76 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 77 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 78 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 79 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 80 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 81 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 82 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 83 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 84 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 85 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 86 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 87 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 88 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 89 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 90 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 91 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 92 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 93 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 94 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 95 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 96 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 97 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 98 And T = 5.5 Then
                sv2atable = 0
            End If
            If A = 99 And T = 5.5 Then
                sv2atable = 0
            End If
            ' Row T = 6.5 starts at 3.22, the same as T = 6 at A = 15. No row exists above 6.5, so
            ' any larger T returns 0. This row does not sit midway between two whole-T rows the
            ' way the other half-step rows do.
            If A = 15 And T = 6.5 Then
                sv2atable = 3.22
            End If

            If A = 16 And T = 6.5 Then
                sv2atable = 3.35
            End If
            If A = 17 And T = 6.5 Then
                sv2atable = 3.49
            End If
            If A = 18 And T = 6.5 Then
                sv2atable = 3.65
            End If
            If A = 19 And T = 6.5 Then
                sv2atable = 3.83
            End If
            If A = 20 And T = 6.5 Then
                sv2atable = 4.03
            End If
            If A = 21 And T = 6.5 Then
                sv2atable = 4.24
            End If
            If A = 22 And T = 6.5 Then
                sv2atable = 4.48
            End If
            If A = 23 And T = 6.5 Then
                sv2atable = 4.74
            End If
            If A = 24 And T = 6.5 Then
                sv2atable = 5.02
            End If
            If A = 25 And T = 6.5 Then
                sv2atable = 5.33
            End If
            If A = 26 And T = 6.5 Then
                sv2atable = 5.66
            End If
            If A = 27 And T = 6.5 Then
                sv2atable = 6.01
            End If
            If A = 28 And T = 6.5 Then
                sv2atable = 6.39
            End If
            If A = 29 And T = 6.5 Then
                sv2atable = 6.8
            End If
            If A = 30 And T = 6.5 Then
                sv2atable = 7.29
            End If
            If A = 31 And T = 6.5 Then
                sv2atable = 7.7
            End If
            If A = 32 And T = 6.5 Then
                sv2atable = 8.2
            End If
            If A = 33 And T = 6.5 Then
                sv2atable = 8.73
            End If
            If A = 34 And T = 6.5 Then
                sv2atable = 9.29
            End If
            If A = 35 And T = 6.5 Then
                sv2atable = 9.88
            End If
            If A = 36 And T = 6.5 Then
                sv2atable = 10.51
            End If
            If A = 37 And T = 6.5 Then
                sv2atable = 11.18
            End If
            If A = 38 And T = 6.5 Then
                sv2atable = 11.9
            End If
            If A = 39 And T = 6.5 Then
                sv2atable = 12.65
            End If
            If A = 40 And T = 6.5 Then
                sv2atable = 13.45
            End If
            If A = 41 And T = 6.5 Then
                sv2atable = 14.3
            End If
            If A = 42 And T = 6.5 Then
                sv2atable = 15.18
            End If
            If A = 43 And T = 6.5 Then
                sv2atable = 16.1
            End If
            If A = 44 And T = 6.5 Then
                sv2atable = 17.06
            End If
            If A = 45 And T = 6.5 Then
                sv2atable = 18.06
            End If
            If A = 46 And T = 6.5 Then
                sv2atable = 19.1
            End If
            If A = 47 And T = 6.5 Then
                sv2atable = 20.18
            End If
            If A = 48 And T = 6.5 Then
                sv2atable = 21.3
            End If
            If A = 49 And T = 6.5 Then
                sv2atable = 22.45
            End If
            ' At A = 50 this row holds 23.64, the same as T = 6, so moving T from 6 to 6.5 leaves
            ' the result unchanged for this A.
            If A = 50 And T = 6.5 Then
                sv2atable = 23.64
            End If
            If A = 51 And T = 6.5 Then
                sv2atable = 24.87
            End If
            If A = 52 And T = 6.5 Then
                sv2atable = 26.14
            End If
            If A = 53 And T = 6.5 Then
                sv2atable = 27.24
            End If
            If A = 54 And T = 6.5 Then
                sv2atable = 28.77
            End If
            If A = 55 And T = 6.5 Then
                sv2atable = 30.14
            End If
            If A = 56 And T = 6.5 Then
                sv2atable = 31.53
            End If
            If A = 57 And T = 6.5 Then
                sv2atable = 32.95
            End If
            If A = 58 And T = 6.5 Then
                sv2atable = 34.4
            End If
            If A = 59 And T = 6.5 Then
                sv2atable = 35.87
            End If
            ' At A = 60 this row gives 37.36, again the same as the T = 6 entry.
            If A = 60 And T = 6.5 Then
                sv2atable = 37.36
            End If
            If A = 61 And T = 6.5 Then
                sv2atable = 38.88
            End If
            If A = 62 And T = 6.5 Then
                sv2atable = 40.4
            End If
            If A = 63 And T = 6.5 Then
                sv2atable = 41.94
            End If
            If A = 64 And T = 6.5 Then
                sv2atable = 43.49
            End If
            If A = 65 And T = 6.5 Then
                sv2atable = 45.03
            End If
            If A = 66 And T = 6.5 Then
                sv2atable = 46.62
            End If
            If A = 67 And T = 6.5 Then
                sv2atable = 48.18
            End If
            If A = 68 And T = 6.5 Then
                sv2atable = 49.74
            End If
            If A = 69 And T = 6.5 Then
                sv2atable = 51.3
            End If
            If A = 70 And T = 6.5 Then
                sv2atable = 52.85
            End If
            If A = 71 And T = 6.5 Then
                sv2atable = 54.39
            End If
            If A = 72 And T = 6.5 Then
                sv2atable = 55.92
            End If
            If A = 73 And T = 6.5 Then
                sv2atable = 57.43
            End If
            If A = 74 And T = 6.5 Then
                sv2atable = 58.92
            End If
            If A = 75 And T = 6.5 Then
                sv2atable = 60.38
            End If
            If A = 76 And T = 6.5 Then
                sv2atable = 61.82
            End If
            If A = 77 And T = 6.5 Then
                sv2atable = 63.24
            End If
            If A = 78 And T = 6.5 Then
                sv2atable = 64.62
            End If
            If A = 79 And T = 6.5 Then
                sv2atable = 65.98
            End If
            If A = 80 And T = 6.5 Then
                sv2atable = 67.3
            End If
            If A = 81 And T = 6.5 Then
                sv2atable = 68.58
            End If
            If A = 82 And T = 6.5 Then
                sv2atable = 69.83
            End If
            If A = 83 And T = 6.5 Then
                sv2atable = 71.04
            End If
            If A = 84 And T = 6.5 Then
                sv2atable = 72.21
            End If
            If A = 85 And T = 6.5 Then
                sv2atable = 73.35
            End If
            If A = 86 And T = 6.5 Then
                sv2atable = 74.44
            End If
            If A = 87 And T = 6.5 Then
                sv2atable = 75.5
            End If
            If A = 88 And T = 6.5 Then
                sv2atable = 76.52
            End If
            If A = 89 And T = 6.5 Then
                sv2atable = 77.54
            End If
            ' For A = 90 to 98 with T = 6.5 the values run from 78.52 up to 93.1. These are the
            ' same numbers the T = 6 row holds at those A.
            If A = 90 And T = 6.5 Then
                sv2atable = 78.52
            End If
            If A = 91 And T = 6.5 Then
                sv2atable = 79.52
            End If
            If A = 92 And T = 6.5 Then
                sv2atable = 80.51
            End If
            If A = 93 And T = 6.5 Then
                sv2atable = 81.53
            End If
            If A = 94 And T = 6.5 Then
                sv2atable = 82.83
            End If
            If A = 95 And T = 6.5 Then
                sv2atable = 83.97
            End If
            If A = 96 And T = 6.5 Then
                sv2atable = 86.13
            End If
            If A = 97 And T = 6.5 Then
                sv2atable = 88.24
            End If
            ' This is the last test in the function. After it control reaches End Function, which
            ' returns the value set by the single matching test above, or 0 when no test matched.
            If A = 98 And T = 6.5 Then
                sv2atable = 93.1
            End If

        End Function

    End Class
End Module
