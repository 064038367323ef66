' Looks up a two-decimal factor from a fixed table keyed by the pair (Y, T), where T is a whole
' number and Y is a multiple of 0.5. The inputs go through no arithmetic. The one Shared function
' runs 2,897 independent If tests. Each test compares Y and T against one literal pair and, on a
' match, copies one literal into a local that becomes the return value. No pair appears twice, so
' at most one test fires. Any pair missing from the table leaves the local at its default of 0. No
' field is read or written, so calls need no set-up and may come in any order.
Partial Module perfectDBnew
    Partial Class PlanDB

        ''' <summary>
        ''' Returns the factor stored for the exact pair (Y, T), or 0 when that pair is absent. The
        ''' table covers T from 5 to 55. Within each T, Y runs in steps of 0.5 from 1 or 2 up to T −
        ''' 1. Inputs are never interpolated, clamped or rounded. Y = 2.25, Y = 0, a negative Y, a Y
        ''' above T − 1, NaN or infinity all fall through to 0. Zero is also stored on purpose for
        ''' 82 pairs, so a caller cannot tell a missing pair from a stored zero by the result.
        ''' </summary>
        Public Shared Function svfactorforendowment(ByVal Y As Double, ByVal T As Integer) As Double
            ' x starts at 0, as every Double local does in VB, and the body only ever overwrites
            ' it with a table literal. All 2,897 If tests below run on every call, because none
            ' returns early and there is no ElseIf chain. The non-short-circuit And also evaluates
            ' both comparisons in each test. A call therefore costs the same whether its pair sits
            ' near the top, near the bottom or nowhere in the table.
            Dim x As Double

            ' The rows for T = 5 run from Y = 1 to Y = 4 in half steps, seven rows in all. T = 5
            ' is the smallest T in the table, so T from 0 to 4, or any negative T, fails every
            ' test and returns 0. The whole-Y values here are 56.71, 61.8, 67.34 and 73.39. Each
            ' unit of Y adds a little more than the one before it: 5.09, then 5.54, then 6.05.
            If Y = 1 And T = 5 Then
                x = 56.71
            End If
            ' Each half-step value sits at the midpoint of the whole-step values on either side,
            ' rounded to a cent. Here (56.71 + 61.8) / 2 = 59.255, stored as 59.25. The table does
            ' not interpolate between its rows: Y = 1.25 with T = 5 matches no test and returns 0.
            If Y = 1.5 And T = 5 Then
                x = 59.25
            End If
            If Y = 2 And T = 5 Then
                x = 61.8
            End If
            If Y = 2.5 And T = 5 Then
                x = 64.57
            End If
            ' The comparison is exact Double equality. Y = 3 with T = 5 returns 67.34 only when Y
            ' is exactly 3.0. A Y of 2.9999999 left over from earlier arithmetic compares unequal,
            ' so x stays 0. Callers must pass Y already sitting on the half-step grid.
            If Y = 3 And T = 5 Then
                x = 67.34
            End If
            If Y = 3.5 And T = 5 Then
                x = 70.36
            End If
            ' Y = 4 is the top row for T = 5, which is Y = T − 1. Y = 4.5 with T = 5 has no row
            ' and returns 0. The same top row, Y = T − 1, closes every T block in the table, from
            ' T = 5 through T = 55.
            If Y = 4 And T = 5 Then
                x = 73.39
            End If
            ' T = 6 starts at Y = 2, not Y = 1. There are no rows for Y = 1 or 1.5, so those
            ' inputs return 0 by falling through rather than by an explicit zero row. Seven rows
            ' cover Y = 2 to 5, rising from 58.13 to 75.23. Every Y shared with T = 5 gives a
            ' lower value here: Y = 2 gives 61.8 under T = 5 but 58.13 under T = 6.
            If Y = 2 And T = 6 Then
                x = 58.13
            End If
            ' Midpoint check for this block: (58.13 + 63.34) / 2 = 60.735, stored as 60.73 for Y =
            ' 2.5. The same rounding to the cent below the exact midpoint appears in many blocks.
            ' Averaging the whole-step rows would therefore not reproduce every half-step literal
            ' exactly.
            If Y = 2.5 And T = 6 Then
                x = 60.73
            End If
            If Y = 3 And T = 6 Then
                x = 63.34
            End If
            If Y = 3.5 And T = 6 Then
                x = 66.18
            End If
            If Y = 4 And T = 6 Then
                x = 69.03
            End If
            If Y = 4.5 And T = 6 Then
                x = 72.13
            End If
            ' Y = 5 is the top row for T = 6, at 75.23. That is 1.84 above the top of the T = 5
            ' block, 73.39. The tops of the blocks for T = 5 to 14 climb by 1.83 or 1.84 each
            ' time: 73.39, 75.23, 77.06, 78.9, 80.73, 82.57, 84.4, 86.24, 88.07, 89.91.
            If Y = 5 And T = 6 Then
                x = 75.23
            End If
            ' T = 7 also begins at Y = 2 and runs to Y = 6: nine rows from 54.66 to 77.06. Its
            ' lowest value, 54.66, is below the 58.13 of T = 6. Down the Y = 2 column, the value
            ' falls with every step up in T, from 61.8 at T = 5 to 3.73 at T = 55.
            If Y = 2 And T = 7 Then
                x = 54.66
            End If
            ' Midpoint check: (54.66 + 59.55) / 2 = 57.105, stored as 57.1 for Y = 2.5. Half-step
            ' inputs must be written exactly, such as 2.5. Since 2.5 is exactly representable as a
            ' Double, a literal or a value computed exactly as a half matches.
            If Y = 2.5 And T = 7 Then
                x = 57.1
            End If
            If Y = 3 And T = 7 Then
                x = 59.55
            End If
            If Y = 3.5 And T = 7 Then
                x = 62.22
            End If
            ' The gaps between whole-Y rows widen as Y grows. From 54.66 to 59.55 is 4.89, from
            ' 59.55 to 64.89 is 5.34, from 64.89 to 70.71 is 5.82, and from 70.71 to 77.06 is
            ' 6.35. The returned value therefore grows faster than linearly in Y within this
            ' block.
            If Y = 4 And T = 7 Then
                x = 64.89
            End If
            If Y = 4.5 And T = 7 Then
                x = 67.8
            End If
            If Y = 5 And T = 7 Then
                x = 70.71
            End If
            If Y = 5.5 And T = 7 Then
                x = 73.88
            End If
            ' Y = 6 with T = 7 gives the block's top value, 77.06. Y = 6.5 or 7 with T = 7 has no
            ' row and returns 0. A caller that lets Y reach T must expect the 0 result, not a
            ' larger factor.
            If Y = 6 And T = 7 Then
                x = 77.06
            End If
            ' T = 8 covers Y = 2 to 7 in eleven rows, from 51.96 to 78.9. There is again no Y = 1
            ' or 1.5 row, so those inputs return 0. The first three rows (51.96, 53.96, 55.97)
            ' step by almost exactly 2.0. Further up, the steps grow to about 3.25 per half unit
            ' near the top.
            If Y = 2 And T = 8 Then
                x = 51.96
            End If
            ' Midpoint check: (51.96 + 55.97) / 2 = 53.965, stored as 53.96 for Y = 2.5. A lookup
            ' of (2.5, 8) walks every test in order. Only this one matches, so 53.96 is returned.
            If Y = 2.5 And T = 8 Then
                x = 53.96
            End If
            If Y = 3 And T = 8 Then
                x = 55.97
            End If
            If Y = 3.5 And T = 8 Then
                x = 58.47
            End If
            If Y = 4 And T = 8 Then
                x = 60.98
            End If
            If Y = 4.5 And T = 8 Then
                x = 63.71
            End If
            If Y = 5 And T = 8 Then
                x = 66.44
            End If
            If Y = 5.5 And T = 8 Then
                x = 69.42
            End If
            If Y = 6 And T = 8 Then
                x = 72.4
            End If
            If Y = 6.5 And T = 8 Then
                x = 75.65
            End If
            ' Y = 7 with T = 8 is the top row, at 78.9. It is written with one decimal place but
            ' is the same Double as 78.90. The jump from the row below, 75.65, is 3.25.
            If Y = 7 And T = 8 Then
                x = 78.9
            End If
            ' T = 9 runs from Y = 2 to Y = 8 in thirteen rows, from 49.56 to 80.73. At the shared
            ' Y = 4 the value is 57.28, against 60.98 under T = 8. That 3.7 drop for one step of T
            ' is typical of this part of the table.
            If Y = 2 And T = 9 Then
                x = 49.56
            End If
            If Y = 2.5 And T = 9 Then
                x = 51.37
            End If
            If Y = 3 And T = 9 Then
                x = 53.18
            End If
            If Y = 3.5 And T = 9 Then
                x = 55.23
            End If
            If Y = 4 And T = 9 Then
                x = 57.28
            End If
            If Y = 4.5 And T = 9 Then
                x = 59.84
            End If
            ' To trace Y = 5 with T = 9: every earlier test fails, this one succeeds and sets x to
            ' 62.4, and every later test fails because each names a different pair. The function
            ' therefore returns 62.4. Were a duplicate of this pair added lower down, its literal
            ' would win, because x is overwritten with no early exit.
            If Y = 5 And T = 9 Then
                x = 62.4
            End If
            If Y = 5.5 And T = 9 Then
                x = 65.19
            End If
            If Y = 6 And T = 9 Then
                x = 67.98
            End If
            If Y = 6.5 And T = 9 Then
                x = 71.03
            End If
            If Y = 7 And T = 9 Then
                x = 74.08
            End If
            If Y = 7.5 And T = 9 Then
                x = 77.4
            End If
            ' Y = 8 is the top row for T = 9, at 80.73. It is 7.32 above the Y = 7 row's 73.41?
            ' No: the Y = 7 row holds 74.08, so the last whole-step gap is 6.65. The half-step row
            ' between them, 77.4, is within half a cent of their midpoint, 77.405.
            If Y = 8 And T = 9 Then
                x = 80.73
            End If
            ' T = 10 is one of five blocks, for T = 5, 10, 15, 20 and 25, whose Y = 1 and Y = 1.5
            ' rows hold non-zero values. Here Y = 1 gives 44.52. In all, seventeen rows run from Y
            ' = 1 to Y = 9. Blocks for T = 6 to 9 and T = 11 have no Y = 1 row at all. Blocks from
            ' T = 12 on, apart from 15, 20 and 25, store 0 there explicitly.
            If Y = 1 And T = 10 Then
                x = 44.52
            End If
            ' Midpoint check: (44.52 + 47.43) / 2 = 45.975, stored as 45.97 for Y = 1.5. The
            ' rounding always lands on two decimals, so every value this function returns is a
            ' two-decimal literal or 0.
            If Y = 1.5 And T = 10 Then
                x = 45.97
            End If
            If Y = 2 And T = 10 Then
                x = 47.43
            End If
            If Y = 2.5 And T = 10 Then
                x = 49.06
            End If
            If Y = 3 And T = 10 Then
                x = 50.7
            End If
            If Y = 3.5 And T = 10 Then
                x = 52.55
            End If
            If Y = 4 And T = 10 Then
                x = 54.4
            End If
            If Y = 4.5 And T = 10 Then
                x = 56.49
            End If
            If Y = 5 And T = 10 Then
                x = 58.59
            End If
            ' The whole-step gaps in this block are 2.91, 3.27, 3.7 and 4.19 up to Y = 5. From Y =
            ' 5 to 6 the gap jumps to 5.23 (58.59 to 63.82), then runs 5.71, 6.23 and 6.81. A
            ' caller that assumes smooth growth between Y = 5 and Y = 6 would see a larger step
            ' here than in the rows below.
            If Y = 5.5 And T = 10 Then
                x = 61.2
            End If
            If Y = 6 And T = 10 Then
                x = 63.82
            End If
            If Y = 6.5 And T = 10 Then
                x = 66.67
            End If
            If Y = 7 And T = 10 Then
                x = 69.53
            End If
            If Y = 7.5 And T = 10 Then
                x = 72.64
            End If
            If Y = 8 And T = 10 Then
                x = 75.76
            End If
            If Y = 8.5 And T = 10 Then
                x = 79.16
            End If
            ' Y = 9 with T = 10 is the block's top row, at 82.57. Like every top row for T below
            ' 15, it is lower than the 91.74 that closes each block from T = 15 on.
            If Y = 9 And T = 10 Then
                x = 82.57
            End If
            ' T = 11 returns to starting at Y = 2, so Y = 1 and 1.5 again return 0 by falling
            ' through. Seventeen rows run from 45.52 at Y = 2 to 84.4 at Y = 10. At the shared Y =
            ' 2, this block's 45.52 sits below the 47.43 of T = 10.
            If Y = 2 And T = 11 Then
                x = 45.52
            End If
            If Y = 2.5 And T = 11 Then
                ' The literal 47 has no decimal part but still becomes the Double 47.0 on
                ' assignment. Whole-number literals like this appear in several blocks and need no
                ' special handling by callers.
                x = 47
            End If
            If Y = 3 And T = 11 Then
                x = 48.49
            End If
            If Y = 3.5 And T = 11 Then
                x = 50.16
            End If
            If Y = 4 And T = 11 Then
                x = 51.84
            End If
            If Y = 4.5 And T = 11 Then
                x = 53.73
            End If
            If Y = 5 And T = 11 Then
                x = 55.62
            End If
            ' Midpoint check: (55.62 + 59.9) / 2 = 57.76, stored exactly for Y = 5.5. Where the
            ' two whole-step values add to an even number of cents, as here, the half-step literal
            ' is the exact midpoint.
            If Y = 5.5 And T = 11 Then
                x = 57.76
            End If
            If Y = 6 And T = 11 Then
                x = 59.9
            End If
            If Y = 6.5 And T = 11 Then
                x = 62.57
            End If
            If Y = 7 And T = 11 Then
                x = 65.24
            End If
            If Y = 7.5 And T = 11 Then
                x = 68.16
            End If
            If Y = 8 And T = 11 Then
                x = 71.08
            End If
            If Y = 8.5 And T = 11 Then
                x = 74.26
            End If
            If Y = 9 And T = 11 Then
                x = 77.45
            End If
            If Y = 9.5 And T = 11 Then
                x = 80.92
            End If
            ' Y = 10 with T = 11 is the top row, at 84.4. Y = 10.5 or any larger Y with T = 11
            ' returns 0.
            If Y = 10 And T = 11 Then
                x = 84.4
            End If
            ' T = 12 is the first block that stores explicit zero rows for Y = 1 and Y = 1.5.
            ' Assigning 0 gives the same result as having no row at all, because x already starts
            ' at 0. From here to T = 55, every block except T = 15, 20 and 25 opens with these two
            ' zero rows, 82 of them in all.
            If Y = 1 And T = 12 Then
                x = 0
            End If
            If Y = 1.5 And T = 12 Then
                x = 0
            End If
            ' Y = 2 with T = 12 gives 43.83, the first non-zero row of the block. Nineteen
            ' non-zero rows follow in half steps up to 86.24 at Y = 11. The block has 21 rows in
            ' all, which fits the rule that a block starting at Y = 1 holds 2T − 3 rows.
            If Y = 2 And T = 12 Then
                x = 43.83
            End If
            If Y = 2.5 And T = 12 Then
                x = 45.18
            End If
            If Y = 3 And T = 12 Then
                x = 46.53
            End If
            If Y = 3.5 And T = 12 Then
                x = 48.05
            End If
            If Y = 4 And T = 12 Then
                x = 49.57
            End If
            If Y = 4.5 And T = 12 Then
                x = 51.27
            End If
            If Y = 5 And T = 12 Then
                x = 52.98
            End If
            ' Midpoint check: (52.98 + 56.84) / 2 = 54.91, stored exactly for Y = 5.5. The same
            ' midpoint relation lets a maintainer check a freshly typed half-step value against
            ' its neighbours before adding it.
            If Y = 5.5 And T = 12 Then
                x = 54.91
            End If
            If Y = 6 And T = 12 Then
                x = 56.84
            End If
            If Y = 6.5 And T = 12 Then
                x = 59.02
            End If
            If Y = 7 And T = 12 Then
                x = 61.21
            End If
            If Y = 7.5 And T = 12 Then
                x = 63.94
            End If
            If Y = 8 And T = 12 Then
                x = 66.67
            End If
            If Y = 8.5 And T = 12 Then
                x = 69.65
            End If
            If Y = 9 And T = 12 Then
                x = 72.63
            End If
            If Y = 9.5 And T = 12 Then
                x = 75.88
            End If
            If Y = 10 And T = 12 Then
                x = 79.13
            End If
            If Y = 10.5 And T = 12 Then
                x = 82.68
            End If
            ' Y = 11 is the top row for T = 12, at 86.24, which is 1.84 above the 84.4 that tops T
            ' = 11. Y = 11.5 with T = 12 matches nothing and returns 0.
            If Y = 11 And T = 12 Then
                x = 86.24
            End If
            ' T = 13 opens with two zero rows, for Y = 1 and 1.5, then 21 non-zero rows from Y = 2
            ' to Y = 12. They run from 41.52 to 88.07. At the shared Y = 2, the value fell by 2.31
            ' from the 43.83 of T = 12.
            If Y = 1 And T = 13 Then
                x = 0
            End If
            If Y = 1.5 And T = 13 Then
                x = 0
            End If
            If Y = 2 And T = 13 Then
                x = 41.52
            End If
            If Y = 2.5 And T = 13 Then
                x = 43.15
            End If
            ' The whole-step gaps in this block are uneven. From Y = 2 to 3 the value rises 3.26
            ' (41.52 to 44.78), but from Y = 3 to 4 it rises only 2.76 (44.78 to 47.54). The table
            ' is a list of stored values, not one formula, and no single rule gives the step size.
            If Y = 3 And T = 13 Then
                x = 44.78
            End If
            If Y = 3.5 And T = 13 Then
                x = 46.16
            End If
            If Y = 4 And T = 13 Then
                x = 47.54
            End If
            If Y = 4.5 And T = 13 Then
                x = 49.09
            End If
            If Y = 5 And T = 13 Then
                x = 50.64
            End If
            If Y = 5.5 And T = 13 Then
                x = 52.38
            End If
            If Y = 6 And T = 13 Then
                x = 54.12
            End If
            If Y = 6.5 And T = 13 Then
                x = 56.09
            End If
            If Y = 7 And T = 13 Then
                x = 58.06
            End If
            If Y = 7.5 And T = 13 Then
                x = 60.29
            End If
            If Y = 8 And T = 13 Then
                x = 62.52
            End If
            If Y = 8.5 And T = 13 Then
                x = 65.3
            End If
            If Y = 9 And T = 13 Then
                x = 68.09
            End If
            If Y = 9.5 And T = 13 Then
                x = 71.13
            End If
            If Y = 10 And T = 13 Then
                x = 74.18
            End If
            If Y = 10.5 And T = 13 Then
                x = 77.5
            End If
            If Y = 11 And T = 13 Then
                x = 80.82
            End If
            If Y = 11.5 And T = 13 Then
                x = 84.44
            End If
            ' Y = 12 with T = 13 is the top row, at 88.07. Reaching this row takes the same 2,897
            ' tests as any other lookup, because every test runs on every call.
            If Y = 12 And T = 13 Then
                x = 88.07
            End If
            ' T = 14 has the two zero rows and then 23 non-zero rows from Y = 2 (39.34) to Y = 13
            ' (89.91). It is the last block whose top value is below 91.74. The tops of the blocks
            ' from T = 5 to here climb by about 1.84 per block.
            If Y = 1 And T = 14 Then
                x = 0
            End If
            If Y = 1.5 And T = 14 Then
                x = 0
            End If
            If Y = 2 And T = 14 Then
                x = 39.34
            End If
            If Y = 2.5 And T = 14 Then
                x = 40.88
            End If
            If Y = 3 And T = 14 Then
                x = 42.42
            End If
            If Y = 3.5 And T = 14 Then
                x = 44.08
            End If
            If Y = 4 And T = 14 Then
                x = 45.74
            End If
            ' Midpoint check: (45.74 + 48.56) / 2 = 47.15, stored exactly for Y = 4.5. Y = 4.25
            ' would match no row and return 0. The function never estimates between grid points.
            If Y = 4.5 And T = 14 Then
                x = 47.15
            End If
            If Y = 5 And T = 14 Then
                x = 48.56
            End If
            If Y = 5.5 And T = 14 Then
                x = 50.14
            End If
            If Y = 6 And T = 14 Then
                x = 51.72
            End If
            If Y = 6.5 And T = 14 Then
                x = 53.49
            End If
            If Y = 7 And T = 14 Then
                x = 55.27
            End If
            If Y = 7.5 And T = 14 Then
                x = 57.28
            End If
            If Y = 8 And T = 14 Then
                x = 59.29
            End If
            If Y = 8.5 And T = 14 Then
                x = 61.56
            End If
            If Y = 9 And T = 14 Then
                x = 63.83
            End If
            If Y = 9.5 And T = 14 Then
                x = 66.67
            End If
            If Y = 10 And T = 14 Then
                x = 69.52
            End If
            If Y = 10.5 And T = 14 Then
                x = 72.62
            End If
            If Y = 11 And T = 14 Then
                x = 75.73
            End If
            If Y = 11.5 And T = 14 Then
                x = 79.11
            End If
            If Y = 12 And T = 14 Then
                x = 82.5
            End If
            If Y = 12.5 And T = 14 Then
                x = 86.2
            End If
            ' Y = 13 with T = 14 gives 89.91. Starting with T = 15, every block's top row, at Y =
            ' T − 1, holds 91.74.
            If Y = 13 And T = 14 Then
                x = 89.91
            End If
            ' T = 15 stores non-zero values for Y = 1 (34.57) and Y = 1.5 (35.92). It is the third
            ' of the five blocks with that property. Its 27 rows run from Y = 1 to Y = 14 with no
            ' zero entries.
            If Y = 1 And T = 15 Then
                x = 34.57
            End If
            ' Midpoint check: (34.57 + 37.27) / 2 = 35.92, stored exactly for Y = 1.5. In blocks
            ' whose Y = 1 row is zero, no such check can be made for Y = 1.5, because both rows
            ' hold 0.
            If Y = 1.5 And T = 15 Then
                x = 35.92
            End If
            If Y = 2 And T = 15 Then
                x = 37.27
            End If
            If Y = 2.5 And T = 15 Then
                x = 38.72
            End If
            If Y = 3 And T = 15 Then
                x = 40.18
            End If
            If Y = 3.5 And T = 15 Then
                x = 41.75
            End If
            If Y = 4 And T = 15 Then
                x = 43.32
            End If
            If Y = 4.5 And T = 15 Then
                x = 45.01
            End If
            If Y = 5 And T = 15 Then
                x = 46.71
            End If
            If Y = 5.5 And T = 15 Then
                x = 48.14
            End If
            If Y = 6 And T = 15 Then
                x = 49.58
            End If
            If Y = 6.5 And T = 15 Then
                x = 51.18
            End If
            If Y = 7 And T = 15 Then
                x = 52.79
            End If
            If Y = 7.5 And T = 15 Then
                x = 54.6
            End If
            If Y = 8 And T = 15 Then
                x = 56.42
            End If
            If Y = 8.5 And T = 15 Then
                x = 58.46
            End If
            If Y = 9 And T = 15 Then
                x = 60.51
            End If
            If Y = 9.5 And T = 15 Then
                x = 62.83
            End If
            ' Y = 10 with T = 15 gives 65.15. Down the Y = 10 column the value falls with T: 84.4
            ' at T = 11, 79.13 at T = 12, 74.18 at T = 13, 69.52 at T = 14, and 65.15 here.
            If Y = 10 And T = 15 Then
                x = 65.15
            End If
            If Y = 10.5 And T = 15 Then
                x = 68.05
            End If
            If Y = 11 And T = 15 Then
                x = 70.95
            End If
            If Y = 11.5 And T = 15 Then
                x = 74.11
            End If
            If Y = 12 And T = 15 Then
                x = 77.28
            End If
            If Y = 12.5 And T = 15 Then
                x = 80.73
            End If
            If Y = 13 And T = 15 Then
                x = 84.19
            End If
            If Y = 13.5 And T = 15 Then
                x = 87.96
            End If
            ' Y = 14 with T = 15 gives 91.74. Every block from here to T = 55 ends at this same
            ' value on its Y = T − 1 row. The two rows below it, Y = T − 2 and T − 1.5, hold 84.19
            ' and 87.96 here. Those two values drift up by about a cent every block or two,
            ' reaching 84.48 and 88.11 at T = 40.
            If Y = 14 And T = 15 Then
                x = 91.74
            End If
            ' T = 16 opens with zero rows for Y = 1 and 1.5, unlike T = 15 just above. A Y = 1
            ' lookup returns 34.57 with T = 15 but 0 with T = 16. The 27 non-zero rows run from Y
            ' = 2 (34.62) to Y = 15 (91.74).
            If Y = 1 And T = 16 Then
                x = 0
            End If
            If Y = 1.5 And T = 16 Then
                x = 0
            End If
            ' Y = 2 with T = 16 gives 34.62, close to but not equal to the 34.57 of T = 15 at Y =
            ' 1. Blocks in this range are not one-step shifts of their neighbours. Every value has
            ' to be read from its own row rather than derived from the block above.
            If Y = 2 And T = 16 Then
                x = 34.62
            End If
            If Y = 2.5 And T = 16 Then
                x = 35.96
            End If
            If Y = 3 And T = 16 Then
                x = 37.31
            End If
            If Y = 3.5 And T = 16 Then
                x = 38.76
            End If
            If Y = 4 And T = 16 Then
                x = 40.22
            End If
            If Y = 4.5 And T = 16 Then
                x = 41.78
            End If
            If Y = 5 And T = 16 Then
                x = 43.35
            End If
            If Y = 5.5 And T = 16 Then
                x = 45.04
            End If
            If Y = 6 And T = 16 Then
                x = 46.74
            End If
            If Y = 6.5 And T = 16 Then
                x = 48.17
            End If
            If Y = 7 And T = 16 Then
                x = 49.61
            End If
            If Y = 7.5 And T = 16 Then
                x = 51.21
            End If
            If Y = 8 And T = 16 Then
                x = 52.82
            End If
            If Y = 8.5 And T = 16 Then
                x = 54.63
            End If
            If Y = 9 And T = 16 Then
                x = 56.44
            End If
            If Y = 9.5 And T = 16 Then
                x = 58.48
            End If
            If Y = 10 And T = 16 Then
                x = 60.53
            End If
            If Y = 10.5 And T = 16 Then
                x = 62.85
            End If
            If Y = 11 And T = 16 Then
                x = 65.17
            End If
            If Y = 11.5 And T = 16 Then
                x = 68.06
            End If
            If Y = 12 And T = 16 Then
                x = 70.96
            End If
            If Y = 12.5 And T = 16 Then
                x = 74.12
            End If
            If Y = 13 And T = 16 Then
                x = 77.29
            End If
            If Y = 13.5 And T = 16 Then
                x = 80.74
            End If
            ' The top three rows here, 84.19, 87.96 and 91.74, equal the top three of T = 15 when
            ' matched by T − Y, that is by how far Y sits below T. One step lower the match breaks
            ' by a cent: T = 15 has 77.28 at Y = 12, while T = 16 has 77.29 at Y = 13.
            If Y = 14 And T = 16 Then
                x = 84.19
            End If
            If Y = 14.5 And T = 16 Then
                x = 87.96
            End If
            If Y = 15 And T = 16 Then
                x = 91.74
            End If
            ' T = 17 has the two zero rows and then 29 non-zero rows from Y = 2 (32.17) to Y = 16
            ' (91.74). The Y = 2 value falls by 2.45 from the 34.62 of T = 16.
            If Y = 1 And T = 17 Then
                x = 0
            End If
            If Y = 1.5 And T = 17 Then
                x = 0
            End If
            If Y = 2 And T = 17 Then
                x = 32.17
            End If
            If Y = 2.5 And T = 17 Then
                x = 33.41
            End If
            If Y = 3 And T = 17 Then
                x = 34.66
            End If
            If Y = 3.5 And T = 17 Then
                x = 36.01
            End If
            If Y = 4 And T = 17 Then
                x = 37.36
            End If
            If Y = 4.5 And T = 17 Then
                x = 38.81
            End If
            If Y = 5 And T = 17 Then
                x = 40.26
            End If
            If Y = 5.5 And T = 17 Then
                x = 41.83
            End If
            If Y = 6 And T = 17 Then
                x = 43.4
            End If
            If Y = 6.5 And T = 17 Then
                x = 45.09
            End If
            If Y = 7 And T = 17 Then
                x = 46.78
            End If
            If Y = 7.5 And T = 17 Then
                x = 48.21
            End If
            If Y = 8 And T = 17 Then
                x = 49.64
            End If
            If Y = 8.5 And T = 17 Then
                x = 51.25
            End If
            If Y = 9 And T = 17 Then
                x = 52.86
            End If
            If Y = 9.5 And T = 17 Then
                x = 54.66
            End If
            If Y = 10 And T = 17 Then
                x = 56.47
            End If
            If Y = 10.5 And T = 17 Then
                x = 58.51
            End If
            If Y = 11 And T = 17 Then
                x = 60.56
            End If
            If Y = 11.5 And T = 17 Then
                x = 62.87
            End If
            If Y = 12 And T = 17 Then
                x = 65.19
            End If
            If Y = 12.5 And T = 17 Then
                x = 68.08
            End If
            If Y = 13 And T = 17 Then
                x = 70.98
            End If
            If Y = 13.5 And T = 17 Then
                x = 74.14
            End If
            If Y = 14 And T = 17 Then
                x = 77.3
            End If
            If Y = 14.5 And T = 17 Then
                x = 80.75
            End If
            ' Y = 15 with T = 17 gives 84.2, one cent above the 84.19 that T = 16 holds at the
            ' same distance from its top. This one-cent drift at Y = T − 2 repeats block after
            ' block. It stops at 84.48 from T = 40 onward.
            If Y = 15 And T = 17 Then
                x = 84.2
            End If
            If Y = 15.5 And T = 17 Then
                x = 87.97
            End If
            If Y = 16 And T = 17 Then
                x = 91.74
            End If
            ' T = 18 has the two zero rows and then 31 non-zero rows from Y = 2 (29.92) to Y = 17
            ' (91.74). A T = 18 lookup with a Y in steps of 0.25 gets 0 for every quarter point,
            ' because only halves and whole numbers have rows.
            If Y = 1 And T = 18 Then
                x = 0
            End If
            If Y = 1.5 And T = 18 Then
                x = 0
            End If
            If Y = 2 And T = 18 Then
                x = 29.92
            End If
            If Y = 2.5 And T = 18 Then
                x = 31.07
            End If
            If Y = 3 And T = 18 Then
                x = 32.23
            End If
            If Y = 3.5 And T = 18 Then
                x = 33.47
            End If
            If Y = 4 And T = 18 Then
                x = 34.72
            End If
            If Y = 4.5 And T = 18 Then
                x = 36.06
            End If
            If Y = 5 And T = 18 Then
                x = 37.41
            End If
            If Y = 5.5 And T = 18 Then
                x = 38.86
            End If
            If Y = 6 And T = 18 Then
                x = 40.31
            End If
            If Y = 6.5 And T = 18 Then
                x = 41.88
            End If
            If Y = 7 And T = 18 Then
                x = 43.45
            End If
            If Y = 7.5 And T = 18 Then
                x = 45.14
            End If
            If Y = 8 And T = 18 Then
                x = 46.83
            End If
            If Y = 8.5 And T = 18 Then
                x = 48.26
            End If
            If Y = 9 And T = 18 Then
                x = 49.69
            End If
            If Y = 9.5 And T = 18 Then
                x = 51.29
            End If
            If Y = 10 And T = 18 Then
                x = 52.9
            End If
            If Y = 10.5 And T = 18 Then
                x = 54.7
            End If
            If Y = 11 And T = 18 Then
                x = 56.51
            End If
            If Y = 11.5 And T = 18 Then
                x = 58.55
            End If
            If Y = 12 And T = 18 Then
                x = 60.59
            End If
            If Y = 12.5 And T = 18 Then
                x = 62.9
            End If
            If Y = 13 And T = 18 Then
                x = 65.22
            End If
            If Y = 13.5 And T = 18 Then
                x = 68.11
            End If
            ' The whole-number literal 71 at Y = 14 is stored and returned as 71.0. It sits
            ' between 68.11 at Y = 13.5 and 74.15 at Y = 14.5. Their midpoint, 71.13, is 13 cents
            ' off. Not every whole-step value is the midpoint of its half-step neighbours; the
            ' midpoint relation runs only from whole steps to the half step between them.
            If Y = 14 And T = 18 Then
                x = 71
            End If
            If Y = 14.5 And T = 18 Then
                x = 74.15
            End If
            If Y = 15 And T = 18 Then
                x = 77.31
            End If
            If Y = 15.5 And T = 18 Then
                x = 80.75
            End If
            If Y = 16 And T = 18 Then
                x = 84.2
            End If
            If Y = 16.5 And T = 18 Then
                x = 87.97
            End If
            If Y = 17 And T = 18 Then
                x = 91.74
            End If
            ' T = 19 has the two zero rows and then 33 non-zero rows from Y = 2 (27.84) to Y = 18
            ' (91.74). The Y = 2 value drops 2.08 from the 29.92 of T = 18. The drops in this
            ' column shrink as T grows.
            If Y = 1 And T = 19 Then
                x = 0
            End If
            If Y = 1.5 And T = 19 Then
                x = 0
            End If
            If Y = 2 And T = 19 Then
                x = 27.84
            End If
            If Y = 2.5 And T = 19 Then
                x = 28.91
            End If
            If Y = 3 And T = 19 Then
                x = 29.98
            End If
            If Y = 3.5 And T = 19 Then
                x = 31.13
            End If
            If Y = 4 And T = 19 Then
                x = 32.29
            End If
            If Y = 4.5 And T = 19 Then
                x = 33.53
            End If
            If Y = 5 And T = 19 Then
                x = 34.78
            End If
            If Y = 5.5 And T = 19 Then
                x = 36.12
            End If
            If Y = 6 And T = 19 Then
                x = 37.47
            End If
            If Y = 6.5 And T = 19 Then
                x = 38.92
            End If
            If Y = 7 And T = 19 Then
                x = 40.37
            End If
            If Y = 7.5 And T = 19 Then
                x = 41.93
            End If
            If Y = 8 And T = 19 Then
                x = 43.5
            End If
            If Y = 8.5 And T = 19 Then
                x = 45.19
            End If
            If Y = 9 And T = 19 Then
                x = 46.88
            End If
            If Y = 9.5 And T = 19 Then
                x = 48.31
            End If
            ' Y = 10 with T = 19 gives 49.74. The Y = 10 column has fallen from 65.15 at T = 15
            ' through 60.53, 56.47 and 52.9 to this value. Each one-step rise in T costs between
            ' 3.16 and 4.62 at this Y.
            If Y = 10 And T = 19 Then
                x = 49.74
            End If
            If Y = 10.5 And T = 19 Then
                x = 51.34
            End If
            If Y = 11 And T = 19 Then
                x = 52.94
            End If
            If Y = 11.5 And T = 19 Then
                x = 54.74
            End If
            If Y = 12 And T = 19 Then
                x = 56.55
            End If
            If Y = 12.5 And T = 19 Then
                x = 58.59
            End If
            If Y = 13 And T = 19 Then
                x = 60.63
            End If
            If Y = 13.5 And T = 19 Then
                x = 62.93
            End If
            If Y = 14 And T = 19 Then
                x = 65.24
            End If
            If Y = 14.5 And T = 19 Then
                x = 68.13
            End If
            If Y = 15 And T = 19 Then
                x = 71.02
            End If
            If Y = 15.5 And T = 19 Then
                x = 74.17
            End If
            If Y = 16 And T = 19 Then
                x = 77.32
            End If
            If Y = 16.5 And T = 19 Then
                x = 80.76
            End If
            If Y = 17 And T = 19 Then
                x = 84.21
            End If
            If Y = 17.5 And T = 19 Then
                x = 87.97
            End If
            ' Y = 18 with T = 19 is the top row at 91.74. The next row below it, Y = 17.5, holds
            ' 87.97.
            If Y = 18 And T = 19 Then
                x = 91.74
            End If
            ' T = 20 is the fourth of the five blocks with non-zero Y = 1 and 1.5 rows: 24.09 and
            ' 25.01. Its 37 rows run without zeros from Y = 1 to Y = 19. The pattern for T = 5,
            ' 10, 15, 20 and 25 does not continue to T = 30, which stores zeros there.
            If Y = 1 And T = 20 Then
                x = 24.09
            End If
            If Y = 1.5 And T = 20 Then
                x = 25.01
            End If
            If Y = 2 And T = 20 Then
                x = 25.93
            End If
            If Y = 2.5 And T = 20 Then
                x = 26.92
            End If
            If Y = 3 And T = 20 Then
                x = 27.91
            End If
            If Y = 3.5 And T = 20 Then
                x = 28.98
            End If
            If Y = 4 And T = 20 Then
                x = 30.06
            End If
            If Y = 4.5 And T = 20 Then
                x = 31.21
            End If
            If Y = 5 And T = 20 Then
                x = 32.37
            End If
            If Y = 5.5 And T = 20 Then
                x = 33.61
            End If
            If Y = 6 And T = 20 Then
                x = 34.86
            End If
            If Y = 6.5 And T = 20 Then
                x = 36.2
            End If
            If Y = 7 And T = 20 Then
                x = 37.54
            End If
            If Y = 7.5 And T = 20 Then
                x = 38.99
            End If
            If Y = 8 And T = 20 Then
                x = 40.44
            End If
            ' Y = 8.5 with T = 20 stores the whole-number literal 42, returned as 42.0. It is the
            ' midpoint of 40.44 at Y = 8 and 43.57 at Y = 9 (84.01 / 2 = 42.005), rounded down.
            If Y = 8.5 And T = 20 Then
                x = 42
            End If
            If Y = 9 And T = 20 Then
                x = 43.57
            End If
            If Y = 9.5 And T = 20 Then
                x = 45.25
            End If
            If Y = 10 And T = 20 Then
                x = 46.94
            End If
            If Y = 10.5 And T = 20 Then
                x = 48.37
            End If
            If Y = 11 And T = 20 Then
                x = 49.8
            End If
            If Y = 11.5 And T = 20 Then
                x = 51.4
            End If
            ' Y = 12 with T = 20 stores another whole-number literal, 53. Values like this are
            ' ordinary entries. The function treats them no differently from two-decimal ones.
            If Y = 12 And T = 20 Then
                x = 53
            End If
            If Y = 12.5 And T = 20 Then
                x = 54.8
            End If
            If Y = 13 And T = 20 Then
                x = 56.6
            End If
            If Y = 13.5 And T = 20 Then
                x = 58.63
            End If
            If Y = 14 And T = 20 Then
                x = 60.67
            End If
            If Y = 14.5 And T = 20 Then
                x = 62.97
            End If
            If Y = 15 And T = 20 Then
                x = 65.28
            End If
            If Y = 15.5 And T = 20 Then
                x = 68.16
            End If
            If Y = 16 And T = 20 Then
                x = 71.04
            End If
            If Y = 16.5 And T = 20 Then
                x = 74.18
            End If
            If Y = 17 And T = 20 Then
                x = 77.33
            End If
            If Y = 17.5 And T = 20 Then
                x = 80.77
            End If
            If Y = 18 And T = 20 Then
                x = 84.21
            End If
            If Y = 18.5 And T = 20 Then
                x = 87.97
            End If
            ' Y = 19 with T = 20 gives 91.74, the block's top. The row for Y = 18.5 holds 87.97,
            ' the same as at the same distance from the top in T = 17, 18 and 19.
            If Y = 19 And T = 20 Then
                x = 91.74
            End If
            ' T = 21 returns to two zero rows for Y = 1 and 1.5. Its 37 non-zero rows run from Y =
            ' 2 (24.17) to Y = 20 (91.74). Y = 2 gives 24.17 here against 25.93 under T = 20,
            ' still falling with T.
            If Y = 1 And T = 21 Then
                x = 0
            End If
            If Y = 1.5 And T = 21 Then
                x = 0
            End If
            If Y = 2 And T = 21 Then
                x = 24.17
            End If
            If Y = 2.5 And T = 21 Then
                x = 25.09
            End If
            If Y = 3 And T = 21 Then
                x = 26.01
            End If
            ' The literals 27 at Y = 3.5 and 28 at Y = 4 are whole numbers stored as Doubles. The
            ' 27 is the midpoint of 26.01 at Y = 3 and 28 at Y = 4, rounded to the cent (27.005
            ' becomes 27).
            If Y = 3.5 And T = 21 Then
                x = 27
            End If
            If Y = 4 And T = 21 Then
                x = 28
            End If
            If Y = 4.5 And T = 21 Then
                x = 29.07
            End If
            If Y = 5 And T = 21 Then
                x = 30.14
            End If
            If Y = 5.5 And T = 21 Then
                x = 31.29
            End If
            If Y = 6 And T = 21 Then
                x = 32.45
            End If
            If Y = 6.5 And T = 21 Then
                x = 33.69
            End If
            If Y = 7 And T = 21 Then
                x = 34.94
            End If
            If Y = 7.5 And T = 21 Then
                x = 36.28
            End If
            If Y = 8 And T = 21 Then
                x = 37.62
            End If
            If Y = 8.5 And T = 21 Then
                x = 39.07
            End If
            If Y = 9 And T = 21 Then
                x = 40.52
            End If
            If Y = 9.5 And T = 21 Then
                x = 42.08
            End If
            If Y = 10 And T = 21 Then
                x = 43.64
            End If
            If Y = 10.5 And T = 21 Then
                x = 45.33
            End If
            If Y = 11 And T = 21 Then
                x = 47.02
            End If
            If Y = 11.5 And T = 21 Then
                x = 48.44
            End If
            If Y = 12 And T = 21 Then
                x = 49.87
            End If
            If Y = 12.5 And T = 21 Then
                x = 51.47
            End If
            If Y = 13 And T = 21 Then
                x = 53.07
            End If
            If Y = 13.5 And T = 21 Then
                x = 54.86
            End If
            If Y = 14 And T = 21 Then
                x = 56.66
            End If
            If Y = 14.5 And T = 21 Then
                x = 58.69
            End If
            If Y = 15 And T = 21 Then
                x = 60.72
            End If
            If Y = 15.5 And T = 21 Then
                x = 63.01
            End If
            If Y = 16 And T = 21 Then
                x = 65.31
            End If
            If Y = 16.5 And T = 21 Then
                x = 68.18
            End If
            If Y = 17 And T = 21 Then
                x = 71.06
            End If
            If Y = 17.5 And T = 21 Then
                x = 74.2
            End If
            If Y = 18 And T = 21 Then
                x = 77.34
            End If
            If Y = 18.5 And T = 21 Then
                x = 80.78
            End If
            If Y = 19 And T = 21 Then
                x = 84.22
            End If
            If Y = 19.5 And T = 21 Then
                x = 87.98
            End If
            ' Y = 20 with T = 21 gives 91.74. Down the Y = 20 column, this is the largest value,
            ' since T = 21 is the smallest T that has a Y = 20 row. The column then falls through
            ' 84.22, 77.38, 71.15 and 65.49 for T = 22 to 25.
            If Y = 20 And T = 21 Then
                x = 91.74
            End If
            ' T = 22 has the two zero rows and then 39 non-zero rows from Y = 2 (22.55) to Y = 21
            ' (91.74). Row counts grow by two per block, because each extra unit of T adds one
            ' whole-step row and one half-step row at the top.
            If Y = 1 And T = 22 Then
                x = 0
            End If
            If Y = 1.5 And T = 22 Then
                x = 0
            End If
            If Y = 2 And T = 22 Then
                x = 22.55
            End If
            If Y = 2.5 And T = 22 Then
                x = 23.4
            End If
            If Y = 3 And T = 22 Then
                x = 24.26
            End If
            If Y = 3.5 And T = 22 Then
                x = 25.18
            End If
            If Y = 4 And T = 22 Then
                x = 26.11
            End If
            If Y = 4.5 And T = 22 Then
                x = 27.1
            End If
            If Y = 5 And T = 22 Then
                x = 28.1
            End If
            If Y = 5.5 And T = 22 Then
                x = 29.17
            End If
            If Y = 6 And T = 22 Then
                x = 30.24
            End If
            If Y = 6.5 And T = 22 Then
                x = 31.39
            End If
            If Y = 7 And T = 22 Then
                x = 32.55
            End If
            If Y = 7.5 And T = 22 Then
                x = 33.79
            End If
            If Y = 8 And T = 22 Then
                x = 35.03
            End If
            If Y = 8.5 And T = 22 Then
                x = 36.37
            End If
            If Y = 9 And T = 22 Then
                x = 37.72
            End If
            If Y = 9.5 And T = 22 Then
                x = 39.16
            End If
            ' Y = 10 with T = 22 gives 40.61. Along the Y = 10 column, this is 3.03 below the
            ' 43.64 of T = 21 and 3.13 below T = 20's 46.94... rather, 6.33 below T = 20's 46.94,
            ' with the one-step drops shrinking as T rises.
            If Y = 10 And T = 22 Then
                x = 40.61
            End If
            If Y = 10.5 And T = 22 Then
                x = 42.17
            End If
            If Y = 11 And T = 22 Then
                x = 43.74
            End If
            If Y = 11.5 And T = 22 Then
                x = 45.42
            End If
            If Y = 12 And T = 22 Then
                x = 47.1
            End If
            If Y = 12.5 And T = 22 Then
                x = 48.52
            End If
            If Y = 13 And T = 22 Then
                x = 49.95
            End If
            If Y = 13.5 And T = 22 Then
                x = 51.54
            End If
            If Y = 14 And T = 22 Then
                x = 53.14
            End If
            If Y = 14.5 And T = 22 Then
                x = 54.93
            End If
            If Y = 15 And T = 22 Then
                x = 56.72
            End If
            If Y = 15.5 And T = 22 Then
                x = 58.74
            End If
            If Y = 16 And T = 22 Then
                x = 60.77
            End If
            If Y = 16.5 And T = 22 Then
                x = 63.06
            End If
            If Y = 17 And T = 22 Then
                x = 65.35
            End If
            If Y = 17.5 And T = 22 Then
                x = 68.22
            End If
            If Y = 18 And T = 22 Then
                x = 71.09
            End If
            If Y = 18.5 And T = 22 Then
                x = 74.22
            End If
            If Y = 19 And T = 22 Then
                x = 77.36
            End If
            If Y = 19.5 And T = 22 Then
                x = 80.79
            End If
            If Y = 20 And T = 22 Then
                x = 84.22
            End If
            If Y = 20.5 And T = 22 Then
                x = 87.98
            End If
            ' Y = 21 is the top row for T = 22, at 91.74. The rows just below hold 87.98 and
            ' 84.22, each a cent or so above the matching rows of T = 20.
            If Y = 21 And T = 22 Then
                x = 91.74
            End If
            ' T = 23 has the two zero rows and then 41 non-zero rows from Y = 2 (21.06) to Y = 22
            ' (91.74). With T = 23, any Y at or below 1.5 returns 0, whether a stored zero row
            ' matches it or no row matches at all.
            If Y = 1 And T = 23 Then
                x = 0
            End If
            If Y = 1.5 And T = 23 Then
                x = 0
            End If
            If Y = 2 And T = 23 Then
                x = 21.06
            End If
            If Y = 2.5 And T = 23 Then
                x = 21.86
            End If
            If Y = 3 And T = 23 Then
                x = 22.66
            End If
            If Y = 3.5 And T = 23 Then
                x = 23.51
            End If
            If Y = 4 And T = 23 Then
                x = 24.37
            End If
            If Y = 4.5 And T = 23 Then
                x = 25.29
            End If
            If Y = 5 And T = 23 Then
                x = 26.22
            End If
            If Y = 5.5 And T = 23 Then
                x = 27.21
            End If
            If Y = 6 And T = 23 Then
                x = 28.21
            End If
            If Y = 6.5 And T = 23 Then
                x = 29.28
            End If
            If Y = 7 And T = 23 Then
                x = 30.35
            End If
            If Y = 7.5 And T = 23 Then
                x = 31.5
            End If
            If Y = 8 And T = 23 Then
                x = 32.65
            End If
            If Y = 8.5 And T = 23 Then
                x = 33.89
            End If
            If Y = 9 And T = 23 Then
                x = 35.14
            End If
            If Y = 9.5 And T = 23 Then
                x = 36.48
            End If
            If Y = 10 And T = 23 Then
                x = 37.83
            End If
            If Y = 10.5 And T = 23 Then
                x = 39.27
            End If
            If Y = 11 And T = 23 Then
                x = 40.72
            End If
            If Y = 11.5 And T = 23 Then
                x = 42.28
            End If
            If Y = 12 And T = 23 Then
                x = 43.84
            End If
            If Y = 12.5 And T = 23 Then
                x = 45.52
            End If
            If Y = 13 And T = 23 Then
                x = 47.2
            End If
            If Y = 13.5 And T = 23 Then
                x = 48.62
            End If
            If Y = 14 And T = 23 Then
                x = 50.04
            End If
            If Y = 14.5 And T = 23 Then
                x = 51.63
            End If
            If Y = 15 And T = 23 Then
                x = 53.22
            End If
            ' The literal 55 at Y = 15.5 is the whole-number midpoint of 53.22 at Y = 15 and 56.79
            ' at Y = 16, whose average is 55.005. Rounding to the cent gives 55.00, written here
            ' without decimals.
            If Y = 15.5 And T = 23 Then
                x = 55
            End If
            If Y = 16 And T = 23 Then
                x = 56.79
            End If
            If Y = 16.5 And T = 23 Then
                x = 58.8
            End If
            If Y = 17 And T = 23 Then
                x = 60.82
            End If
            If Y = 17.5 And T = 23 Then
                x = 63.1
            End If
            If Y = 18 And T = 23 Then
                x = 65.39
            End If
            If Y = 18.5 And T = 23 Then
                x = 68.25
            End If
            If Y = 19 And T = 23 Then
                x = 71.12
            End If
            If Y = 19.5 And T = 23 Then
                x = 74.25
            End If
            If Y = 20 And T = 23 Then
                x = 77.38
            End If
            If Y = 20.5 And T = 23 Then
                x = 80.8
            End If
            If Y = 21 And T = 23 Then
                x = 84.23
            End If
            If Y = 21.5 And T = 23 Then
                x = 87.98
            End If
            ' Y = 22 with T = 23 gives 91.74. Y = 22.5 with T = 23 has no row and returns 0, like
            ' any Y above T − 1.
            If Y = 22 And T = 23 Then
                x = 91.74
            End If
            ' T = 24 has the two zero rows and then 43 non-zero rows from Y = 2 (19.7) to Y = 23
            ' (91.74). The Y = 2 value is 1.36 below the 21.06 of T = 23.
            If Y = 1 And T = 24 Then
                x = 0
            End If
            If Y = 1.5 And T = 24 Then
                x = 0
            End If
            If Y = 2 And T = 24 Then
                x = 19.7
            End If
            If Y = 2.5 And T = 24 Then
                x = 20.44
            End If
            If Y = 3 And T = 24 Then
                x = 21.18
            End If
            If Y = 3.5 And T = 24 Then
                x = 21.98
            End If
            If Y = 4 And T = 24 Then
                x = 22.78
            End If
            If Y = 4.5 And T = 24 Then
                x = 23.63
            End If
            If Y = 5 And T = 24 Then
                x = 24.49
            End If
            If Y = 5.5 And T = 24 Then
                x = 25.41
            End If
            If Y = 6 And T = 24 Then
                x = 26.34
            End If
            If Y = 6.5 And T = 24 Then
                x = 27.33
            End If
            If Y = 7 And T = 24 Then
                x = 28.33
            End If
            If Y = 7.5 And T = 24 Then
                x = 29.4
            End If
            If Y = 8 And T = 24 Then
                x = 30.47
            End If
            If Y = 8.5 And T = 24 Then
                x = 31.62
            End If
            If Y = 9 And T = 24 Then
                x = 32.78
            End If
            If Y = 9.5 And T = 24 Then
                x = 34.02
            End If
            If Y = 10 And T = 24 Then
                x = 35.27
            End If
            If Y = 10.5 And T = 24 Then
                x = 36.61
            End If
            If Y = 11 And T = 24 Then
                x = 37.95
            End If
            If Y = 11.5 And T = 24 Then
                x = 39.39
            End If
            ' Y = 12 with T = 24 gives 40.84. At T = 22 the same value, 40.61 at Y = 10, sits two
            ' whole steps lower in Y. The table therefore pairs higher Y with higher T for similar
            ' factors, but only approximately. Callers cannot substitute one pair for another.
            If Y = 12 And T = 24 Then
                x = 40.84
            End If
            If Y = 12.5 And T = 24 Then
                x = 42.4
            End If
            If Y = 13 And T = 24 Then
                x = 43.96
            End If
            If Y = 13.5 And T = 24 Then
                x = 45.63
            End If
            If Y = 14 And T = 24 Then
                x = 47.31
            End If
            If Y = 14.5 And T = 24 Then
                x = 48.72
            End If
            If Y = 15 And T = 24 Then
                x = 50.14
            End If
            If Y = 15.5 And T = 24 Then
                x = 51.72
            End If
            If Y = 16 And T = 24 Then
                x = 53.31
            End If
            If Y = 16.5 And T = 24 Then
                x = 55.09
            End If
            If Y = 17 And T = 24 Then
                x = 56.87
            End If
            If Y = 17.5 And T = 24 Then
                x = 58.88
            End If
            If Y = 18 And T = 24 Then
                x = 60.89
            End If
            If Y = 18.5 And T = 24 Then
                x = 63.16
            End If
            If Y = 19 And T = 24 Then
                x = 65.44
            End If
            If Y = 19.5 And T = 24 Then
                x = 68.29
            End If
            If Y = 20 And T = 24 Then
                x = 71.15
            End If
            If Y = 20.5 And T = 24 Then
                x = 74.27
            End If
            If Y = 21 And T = 24 Then
                x = 77.39
            End If
            If Y = 21.5 And T = 24 Then
                x = 80.81
            End If
            If Y = 22 And T = 24 Then
                x = 84.23
            End If
            If Y = 22.5 And T = 24 Then
                x = 87.98
            End If
            ' Y = 23 with T = 24 gives 91.74. The rows below hold 87.98 at Y = 22.5 and 84.23 at Y
            ' = 22.
            If Y = 23 And T = 24 Then
                x = 91.74
            End If
            ' T = 25 is the last of the five blocks with non-zero Y = 1 and 1.5 rows: 17.17 and
            ' 17.81. Its 47 rows run without zeros from Y = 1 to Y = 24. From T = 26 on, every
            ' block opens with two zero rows.
            If Y = 1 And T = 25 Then
                x = 17.17
            End If
            If Y = 1.5 And T = 25 Then
                x = 17.81
            End If
            If Y = 2 And T = 25 Then
                x = 18.45
            End If
            If Y = 2.5 And T = 25 Then
                x = 19.14
            End If
            If Y = 3 And T = 25 Then
                x = 19.83
            End If
            If Y = 3.5 And T = 25 Then
                x = 20.57
            End If
            If Y = 4 And T = 25 Then
                x = 21.31
            End If
            If Y = 4.5 And T = 25 Then
                x = 22.11
            End If
            If Y = 5 And T = 25 Then
                x = 22.91
            End If
            If Y = 5.5 And T = 25 Then
                x = 23.77
            End If
            If Y = 6 And T = 25 Then
                x = 24.63
            End If
            ' Here the half-step value 25.53 at Y = 6.5 is 2.5 cents below the midpoint of 24.63
            ' and 26.48, which is 25.555. Averaging the whole-step rows would not reproduce every
            ' stored half-step literal. The literals are the only source of truth.
            If Y = 6.5 And T = 25 Then
                x = 25.53
            End If
            If Y = 7 And T = 25 Then
                x = 26.48
            End If
            If Y = 7.5 And T = 25 Then
                x = 27.47
            End If
            If Y = 8 And T = 25 Then
                x = 28.47
            End If
            If Y = 8.5 And T = 25 Then
                x = 29.54
            End If
            If Y = 9 And T = 25 Then
                x = 30.61
            End If
            If Y = 9.5 And T = 25 Then
                x = 31.76
            End If
            If Y = 10 And T = 25 Then
                x = 32.92
            End If
            If Y = 10.5 And T = 25 Then
                x = 34.17
            End If
            If Y = 11 And T = 25 Then
                x = 35.42
            End If
            If Y = 11.5 And T = 25 Then
                x = 36.76
            End If
            If Y = 12 And T = 25 Then
                x = 38.1
            End If
            If Y = 12.5 And T = 25 Then
                x = 39.54
            End If
            If Y = 13 And T = 25 Then
                x = 40.98
            End If
            If Y = 13.5 And T = 25 Then
                x = 42.53
            End If
            If Y = 14 And T = 25 Then
                x = 44.09
            End If
            If Y = 14.5 And T = 25 Then
                x = 45.76
            End If
            If Y = 15 And T = 25 Then
                x = 47.43
            End If
            If Y = 15.5 And T = 25 Then
                x = 48.84
            End If
            If Y = 16 And T = 25 Then
                x = 50.25
            End If
            If Y = 16.5 And T = 25 Then
                x = 51.82
            End If
            If Y = 17 And T = 25 Then
                x = 53.4
            End If
            If Y = 17.5 And T = 25 Then
                x = 55.17
            End If
            If Y = 18 And T = 25 Then
                x = 56.95
            End If
            If Y = 18.5 And T = 25 Then
                x = 58.95
            End If
            If Y = 19 And T = 25 Then
                x = 60.95
            End If
            If Y = 19.5 And T = 25 Then
                x = 63.22
            End If
            If Y = 20 And T = 25 Then
                x = 65.49
            End If
            If Y = 20.5 And T = 25 Then
                x = 68.34
            End If
            If Y = 21 And T = 25 Then
                x = 71.19
            End If
            If Y = 21.5 And T = 25 Then
                x = 74.3
            End If
            If Y = 22 And T = 25 Then
                x = 77.41
            End If
            If Y = 22.5 And T = 25 Then
                x = 80.82
            End If
            If Y = 23 And T = 25 Then
                x = 84.24
            End If
            If Y = 23.5 And T = 25 Then
                x = 87.99
            End If
            ' Y = 24 with T = 25 gives 91.74. The next two rows below hold 87.99 and 84.24.
            If Y = 24 And T = 25 Then
                x = 91.74
            End If
            ' T = 26 has the two zero rows and then 47 non-zero rows from Y = 2 (17.31) to Y = 25
            ' (91.74). Its Y = 2 value, 17.31, is above the 17.17 that T = 25 stores for Y = 1 but
            ' below T = 25's 18.45 at Y = 2.
            If Y = 1 And T = 26 Then
                x = 0
            End If
            If Y = 1.5 And T = 26 Then
                x = 0
            End If
            ' Midpoint check: (17.31 + 18.59) / 2 = 17.95, stored exactly for Y = 2.5. A lookup of
            ' (2.5, 26) returns 17.95 after all 2,897 tests have run.
            If Y = 2 And T = 26 Then
                x = 17.31
            End If
            If Y = 2.5 And T = 26 Then
                x = 17.95
            End If
            If Y = 3 And T = 26 Then
                x = 18.59
            End If
            If Y = 3.5 And T = 26 Then
                x = 19.28
            End If
            If Y = 4 And T = 26 Then
                x = 19.97
            End If
            If Y = 4.5 And T = 26 Then
                x = 20.71
            End If
            If Y = 5 And T = 26 Then
                x = 21.46
            End If
            If Y = 5.5 And T = 26 Then
                x = 22.26
            End If
            If Y = 6 And T = 26 Then
                x = 23.06
            End If
            If Y = 6.5 And T = 26 Then
                x = 23.92
            End If
            If Y = 7 And T = 26 Then
                x = 24.78
            End If
            If Y = 7.5 And T = 26 Then
                x = 25.71
            End If
            If Y = 8 And T = 26 Then
                x = 26.64
            End If
            If Y = 8.5 And T = 26 Then
                x = 27.63
            End If
            If Y = 9 And T = 26 Then
                x = 28.63
            End If
            If Y = 9.5 And T = 26 Then
                x = 29.7
            End If
            ' Y = 10 with T = 26 gives 30.78. The Y = 10 column keeps falling with T: 32.92 at T =
            ' 25, 30.78 here, 28.81 at T = 27 and 27.02 at T = 28.
            If Y = 10 And T = 26 Then
                x = 30.78
            End If
            If Y = 10.5 And T = 26 Then
                x = 31.93
            End If
            If Y = 11 And T = 26 Then
                x = 33.09
            End If
            If Y = 11.5 And T = 26 Then
                x = 34.33
            End If
            If Y = 12 And T = 26 Then
                x = 35.58
            End If
            If Y = 12.5 And T = 26 Then
                x = 36.92
            End If
            If Y = 13 And T = 26 Then
                x = 38.26
            End If
            If Y = 13.5 And T = 26 Then
                x = 39.7
            End If
            If Y = 14 And T = 26 Then
                x = 41.14
            End If
            If Y = 14.5 And T = 26 Then
                x = 42.68
            End If
            If Y = 15 And T = 26 Then
                x = 44.23
            End If
            If Y = 15.5 And T = 26 Then
                x = 45.9
            End If
            If Y = 16 And T = 26 Then
                x = 47.57
            End If
            If Y = 16.5 And T = 26 Then
                x = 48.97
            End If
            If Y = 17 And T = 26 Then
                x = 50.37
            End If
            If Y = 17.5 And T = 26 Then
                x = 51.94
            End If
            If Y = 18 And T = 26 Then
                x = 53.51
            End If
            If Y = 18.5 And T = 26 Then
                x = 55.27
            End If
            If Y = 19 And T = 26 Then
                x = 57.04
            End If
            If Y = 19.5 And T = 26 Then
                x = 59.03
            End If
            If Y = 20 And T = 26 Then
                x = 61.03
            End If
            If Y = 20.5 And T = 26 Then
                x = 63.29
            End If
            If Y = 21 And T = 26 Then
                x = 65.55
            End If
            If Y = 21.5 And T = 26 Then
                x = 68.38
            End If
            If Y = 22 And T = 26 Then
                x = 71.22
            End If
            If Y = 22.5 And T = 26 Then
                x = 74.33
            End If
            If Y = 23 And T = 26 Then
                x = 77.44
            End If
            If Y = 23.5 And T = 26 Then
                x = 80.84
            End If
            ' Y = 24 with T = 26 gives 84.25, and Y = 24.5 gives 87.99. The Y = T − 2 row creeps
            ' up about a cent per block, from 84.19 at T = 15 to 84.25 here.
            If Y = 24 And T = 26 Then
                x = 84.25
            End If
            If Y = 24.5 And T = 26 Then
                x = 87.99
            End If
            If Y = 25 And T = 26 Then
                x = 91.74
            End If
            ' T = 27 has the two zero rows and then 49 non-zero rows from Y = 2 (16.26) to Y = 26
            ' (91.74). The Y = 2 value drops 1.05 from the 17.31 of T = 26.
            If Y = 1 And T = 27 Then
                x = 0
            End If
            If Y = 1.5 And T = 27 Then
                x = 0
            End If
            If Y = 2 And T = 27 Then
                x = 16.26
            End If
            If Y = 2.5 And T = 27 Then
                x = 16.86
            End If
            If Y = 3 And T = 27 Then
                x = 17.46
            End If
            If Y = 3.5 And T = 27 Then
                x = 18.1
            End If
            If Y = 4 And T = 27 Then
                x = 18.75
            End If
            If Y = 4.5 And T = 27 Then
                x = 19.44
            End If
            If Y = 5 And T = 27 Then
                x = 20.14
            End If
            If Y = 5.5 And T = 27 Then
                x = 20.88
            End If
            If Y = 6 And T = 27 Then
                x = 21.63
            End If
            If Y = 6.5 And T = 27 Then
                x = 22.43
            End If
            If Y = 7 And T = 27 Then
                x = 23.23
            End If
            If Y = 7.5 And T = 27 Then
                x = 24.09
            End If
            If Y = 8 And T = 27 Then
                x = 24.96
            End If
            If Y = 8.5 And T = 27 Then
                x = 25.89
            End If
            If Y = 9 And T = 27 Then
                x = 26.82
            End If
            If Y = 9.5 And T = 27 Then
                x = 27.81
            End If
            ' Y = 10 with T = 27 gives 28.81. That is 1.97 below the 30.78 of T = 26 and 1.79
            ' above the 27.02 of T = 28.
            If Y = 10 And T = 27 Then
                x = 28.81
            End If
            If Y = 10.5 And T = 27 Then
                x = 29.89
            End If
            If Y = 11 And T = 27 Then
                x = 30.97
            End If
            If Y = 11.5 And T = 27 Then
                x = 32.12
            End If
            If Y = 12 And T = 27 Then
                x = 33.28
            End If
            If Y = 12.5 And T = 27 Then
                x = 34.52
            End If
            If Y = 13 And T = 27 Then
                x = 35.77
            End If
            If Y = 13.5 And T = 27 Then
                x = 37.1
            End If
            If Y = 14 And T = 27 Then
                x = 38.44
            End If
            If Y = 14.5 And T = 27 Then
                x = 39.87
            End If
            If Y = 15 And T = 27 Then
                x = 41.31
            End If
            If Y = 15.5 And T = 27 Then
                x = 42.85
            End If
            If Y = 16 And T = 27 Then
                x = 44.39
            End If
            If Y = 16.5 And T = 27 Then
                x = 46.05
            End If
            If Y = 17 And T = 27 Then
                x = 47.71
            End If
            If Y = 17.5 And T = 27 Then
                x = 49.1
            End If
            If Y = 18 And T = 27 Then
                x = 50.5
            End If
            If Y = 18.5 And T = 27 Then
                x = 52.06
            End If
            If Y = 19 And T = 27 Then
                x = 53.63
            End If
            If Y = 19.5 And T = 27 Then
                x = 55.38
            End If
            If Y = 20 And T = 27 Then
                x = 57.14
            End If
            If Y = 20.5 And T = 27 Then
                x = 59.12
            End If
            If Y = 21 And T = 27 Then
                x = 61.11
            End If
            If Y = 21.5 And T = 27 Then
                x = 63.36
            End If
            If Y = 22 And T = 27 Then
                x = 65.61
            End If
            If Y = 22.5 And T = 27 Then
                x = 68.44
            End If
            If Y = 23 And T = 27 Then
                x = 71.27
            End If
            If Y = 23.5 And T = 27 Then
                x = 74.36
            End If
            If Y = 24 And T = 27 Then
                x = 77.46
            End If
            If Y = 24.5 And T = 27 Then
                x = 80.86
            End If
            If Y = 25 And T = 27 Then
                x = 84.26
            End If
            ' Y = 25.5 with T = 27 stores the whole-number literal 88, returned as 88.0. Next to
            ' it sit 84.26 at Y = 25 and 91.74 at Y = 26. The half-step row near the top is not
            ' their midpoint: the midpoint would be 88.0 only by coincidence of rounding.
            If Y = 25.5 And T = 27 Then
                x = 88
            End If
            If Y = 26 And T = 27 Then
                x = 91.74
            End If
            ' T = 28 has the two zero rows and then 51 non-zero rows from Y = 2 (15.3) to Y = 27
            ' (91.74). Y = 1 with T = 28 returns 0 whether or not the stored zero row is reached.
            If Y = 1 And T = 28 Then
                x = 0
            End If
            If Y = 1.5 And T = 28 Then
                x = 0
            End If
            If Y = 2 And T = 28 Then
                x = 15.3
            End If
            If Y = 2.5 And T = 28 Then
                x = 15.86
            End If
            If Y = 3 And T = 28 Then
                x = 16.42
            End If
            If Y = 3.5 And T = 28 Then
                x = 17.02
            End If
            If Y = 4 And T = 28 Then
                x = 17.63
            End If
            If Y = 4.5 And T = 28 Then
                x = 18.28
            End If
            If Y = 5 And T = 28 Then
                x = 18.93
            End If
            If Y = 5.5 And T = 28 Then
                x = 19.62
            End If
            If Y = 6 And T = 28 Then
                x = 20.32
            End If
            If Y = 6.5 And T = 28 Then
                x = 21.07
            End If
            If Y = 7 And T = 28 Then
                x = 21.82
            End If
            If Y = 7.5 And T = 28 Then
                x = 22.62
            End If
            If Y = 8 And T = 28 Then
                x = 23.43
            End If
            If Y = 8.5 And T = 28 Then
                x = 24.29
            End If
            If Y = 9 And T = 28 Then
                x = 25.16
            End If
            If Y = 9.5 And T = 28 Then
                x = 26.09
            End If
            If Y = 10 And T = 28 Then
                x = 27.02
            End If
            If Y = 10.5 And T = 28 Then
                x = 28.02
            End If
            If Y = 11 And T = 28 Then
                x = 29.02
            End If
            If Y = 11.5 And T = 28 Then
                x = 30.1
            End If
            If Y = 12 And T = 28 Then
                x = 31.18
            End If
            If Y = 12.5 And T = 28 Then
                x = 32.33
            End If
            If Y = 13 And T = 28 Then
                x = 33.49
            End If
            If Y = 13.5 And T = 28 Then
                x = 34.73
            End If
            If Y = 14 And T = 28 Then
                x = 35.97
            End If
            ' Midpoint check: (35.97 + 38.63) / 2 = 37.3, stored exactly for Y = 14.5. Matching
            ' relies on 14.5 being exactly representable. Any half-integer up to 55 is exact as a
            ' Double, so literal inputs on the grid always compare equal.
            If Y = 14.5 And T = 28 Then
                x = 37.3
            End If
            If Y = 15 And T = 28 Then
                x = 38.63
            End If
            If Y = 15.5 And T = 28 Then
                x = 40.06
            End If
            If Y = 16 And T = 28 Then
                x = 41.5
            End If
            If Y = 16.5 And T = 28 Then
                x = 43.03
            End If
            If Y = 17 And T = 28 Then
                x = 44.57
            End If
            If Y = 17.5 And T = 28 Then
                x = 46.22
            End If
            If Y = 18 And T = 28 Then
                x = 47.87
            End If
            If Y = 18.5 And T = 28 Then
                x = 49.26
            End If
            If Y = 19 And T = 28 Then
                x = 50.65
            End If
            If Y = 19.5 And T = 28 Then
                x = 52.2
            End If
            If Y = 20 And T = 28 Then
                x = 53.76
            End If
            If Y = 20.5 And T = 28 Then
                x = 55.5
            End If
            If Y = 21 And T = 28 Then
                x = 57.25
            End If
            If Y = 21.5 And T = 28 Then
                x = 59.22
            End If
            If Y = 22 And T = 28 Then
                x = 61.2
            End If
            If Y = 22.5 And T = 28 Then
                x = 63.44
            End If
            If Y = 23 And T = 28 Then
                x = 65.68
            End If
            If Y = 23.5 And T = 28 Then
                x = 68.49
            End If
            If Y = 24 And T = 28 Then
                x = 71.31
            End If
            If Y = 24.5 And T = 28 Then
                x = 74.4
            End If
            If Y = 25 And T = 28 Then
                x = 77.49
            End If
            If Y = 25.5 And T = 28 Then
                x = 80.88
            End If
            If Y = 26 And T = 28 Then
                x = 84.27
            End If
            ' Y = 26.5 with T = 28 again stores the literal 88, as the same-distance row does in T
            ' = 27. The row below, Y = 26, holds 84.27, one cent above T = 27's 84.26.
            If Y = 26.5 And T = 28 Then
                x = 88
            End If
            If Y = 27 And T = 28 Then
                x = 91.74
            End If
            ' T = 29 has the two zero rows and then 53 non-zero rows from Y = 2 (14.43) to Y = 28
            ' (91.74). The Y = 2 value falls 0.87 from the 15.3 of T = 28.
            If Y = 1 And T = 29 Then
                x = 0
            End If
            If Y = 1.5 And T = 29 Then
                x = 0
            End If
            If Y = 2 And T = 29 Then
                x = 14.43
            End If
            If Y = 2.5 And T = 29 Then
                x = 14.95
            End If
            If Y = 3 And T = 29 Then
                x = 15.48
            End If
            If Y = 3.5 And T = 29 Then
                x = 16.04
            End If
            If Y = 4 And T = 29 Then
                x = 16.61
            End If
            If Y = 4.5 And T = 29 Then
                x = 17.21
            End If
            If Y = 5 And T = 29 Then
                x = 17.82
            End If
            If Y = 5.5 And T = 29 Then
                x = 18.47
            End If
            If Y = 6 And T = 29 Then
                x = 19.13
            End If
            If Y = 6.5 And T = 29 Then
                x = 19.83
            End If
            If Y = 7 And T = 29 Then
                x = 20.53
            End If
            If Y = 7.5 And T = 29 Then
                x = 21.28
            End If
            If Y = 8 And T = 29 Then
                x = 22.03
            End If
            If Y = 8.5 And T = 29 Then
                x = 22.84
            End If
            If Y = 9 And T = 29 Then
                x = 23.65
            End If
            If Y = 9.5 And T = 29 Then
                x = 24.51
            End If
            If Y = 10 And T = 29 Then
                x = 25.38
            End If
            If Y = 10.5 And T = 29 Then
                x = 26.31
            End If
            If Y = 11 And T = 29 Then
                x = 27.25
            End If
            If Y = 11.5 And T = 29 Then
                x = 28.25
            End If
            If Y = 12 And T = 29 Then
                x = 29.26
            End If
            If Y = 12.5 And T = 29 Then
                x = 30.33
            End If
            If Y = 13 And T = 29 Then
                x = 31.41
            End If
            If Y = 13.5 And T = 29 Then
                x = 32.56
            End If
            If Y = 14 And T = 29 Then
                x = 33.72
            End If
            If Y = 14.5 And T = 29 Then
                x = 34.96
            End If
            If Y = 15 And T = 29 Then
                x = 36.2
            End If
            If Y = 15.5 And T = 29 Then
                x = 37.52
            End If
            If Y = 16 And T = 29 Then
                x = 38.85
            End If
            If Y = 16.5 And T = 29 Then
                x = 40.27
            End If
            If Y = 17 And T = 29 Then
                x = 41.7
            End If
            If Y = 17.5 And T = 29 Then
                x = 43.23
            End If
            If Y = 18 And T = 29 Then
                x = 44.76
            End If
            If Y = 18.5 And T = 29 Then
                x = 46.4
            End If
            If Y = 19 And T = 29 Then
                x = 48.05
            End If
            ' Midpoint check: (48.05 + 50.81) / 2 = 49.43, stored exactly for Y = 19.5. Y = 19.5
            ' with any T below 21 returns 0 except where that T has a row for it, which requires T
            ' ≥ 20.5, so T ≥ 21.
            If Y = 19.5 And T = 29 Then
                x = 49.43
            End If
            If Y = 20 And T = 29 Then
                x = 50.81
            End If
            If Y = 20.5 And T = 29 Then
                x = 52.35
            End If
            If Y = 21 And T = 29 Then
                x = 53.9
            End If
            If Y = 21.5 And T = 29 Then
                x = 55.63
            End If
            If Y = 22 And T = 29 Then
                x = 57.37
            End If
            If Y = 22.5 And T = 29 Then
                x = 59.33
            End If
            If Y = 23 And T = 29 Then
                x = 61.3
            End If
            If Y = 23.5 And T = 29 Then
                x = 63.53
            End If
            If Y = 24 And T = 29 Then
                x = 65.76
            End If
            If Y = 24.5 And T = 29 Then
                x = 68.56
            End If
            If Y = 25 And T = 29 Then
                x = 71.36
            End If
            If Y = 25.5 And T = 29 Then
                x = 74.44
            End If
            If Y = 26 And T = 29 Then
                x = 77.52
            End If
            If Y = 26.5 And T = 29 Then
                x = 80.9
            End If
            If Y = 27 And T = 29 Then
                x = 84.28
            End If
            If Y = 27.5 And T = 29 Then
                x = 88.01
            End If
            ' Y = 28 with T = 29 gives 91.74. The rows below hold 88.01 and 84.28, each a cent or
            ' so above T = 28.
            If Y = 28 And T = 29 Then
                x = 91.74
            End If
            ' T = 30 opens with zero rows for Y = 1 and 1.5, even though T = 5, 10, 15, 20 and 25
            ' carry non-zero values there. Code that expects a non-zero Y = 1 result for every
            ' multiple of 5 would get 0 here. Its 55 non-zero rows run from Y = 2 (13.63) to Y =
            ' 29 (91.74).
            If Y = 1 And T = 30 Then
                x = 0
            End If
            If Y = 1.5 And T = 30 Then
                x = 0
            End If
            If Y = 2 And T = 30 Then
                x = 13.63
            End If
            If Y = 2.5 And T = 30 Then
                x = 14.12
            End If
            If Y = 3 And T = 30 Then
                x = 14.62
            End If
            If Y = 3.5 And T = 30 Then
                x = 15.15
            End If
            If Y = 4 And T = 30 Then
                x = 15.68
            End If
            If Y = 4.5 And T = 30 Then
                x = 16.25
            End If
            If Y = 5 And T = 30 Then
                x = 16.82
            End If
            If Y = 5.5 And T = 30 Then
                x = 17.43
            End If
            If Y = 6 And T = 30 Then
                x = 18.04
            End If
            If Y = 6.5 And T = 30 Then
                x = 18.69
            End If
            If Y = 7 And T = 30 Then
                x = 19.35
            End If
            If Y = 7.5 And T = 30 Then
                x = 20.05
            End If
            If Y = 8 And T = 30 Then
                x = 20.76
            End If
            If Y = 8.5 And T = 30 Then
                x = 21.51
            End If
            If Y = 9 And T = 30 Then
                x = 22.27
            End If
            If Y = 9.5 And T = 30 Then
                x = 23.08
            End If
            If Y = 10 And T = 30 Then
                x = 23.89
            End If
            If Y = 10.5 And T = 30 Then
                x = 24.76
            End If
            If Y = 11 And T = 30 Then
                x = 25.64
            End If
            If Y = 11.5 And T = 30 Then
                x = 26.57
            End If
            If Y = 12 And T = 30 Then
                x = 27.51
            End If
            If Y = 12.5 And T = 30 Then
                x = 28.51
            End If
            If Y = 13 And T = 30 Then
                x = 29.52
            End If
            If Y = 13.5 And T = 30 Then
                x = 30.59
            End If
            If Y = 14 And T = 30 Then
                x = 31.67
            End If
            If Y = 14.5 And T = 30 Then
                x = 32.82
            End If
            ' Y = 15 with T = 30 gives 33.98, halfway through this block's range of Y. Values in
            ' the lower half of the block grow slowly (13.63 to 33.98 over 13 units of Y). The
            ' upper half climbs faster, to 91.74 over the next 14 units.
            If Y = 15 And T = 30 Then
                x = 33.98
            End If
            If Y = 15.5 And T = 30 Then
                x = 35.21
            End If
            If Y = 16 And T = 30 Then
                x = 36.44
            End If
            If Y = 16.5 And T = 30 Then
                x = 37.76
            End If
            If Y = 17 And T = 30 Then
                x = 39.09
            End If
            If Y = 17.5 And T = 30 Then
                x = 40.5
            End If
            If Y = 18 And T = 30 Then
                x = 41.92
            End If
            If Y = 18.5 And T = 30 Then
                x = 43.44
            End If
            If Y = 19 And T = 30 Then
                x = 44.97
            End If
            If Y = 19.5 And T = 30 Then
                x = 46.6
            End If
            If Y = 20 And T = 30 Then
                x = 48.24
            End If
            If Y = 20.5 And T = 30 Then
                x = 49.61
            End If
            If Y = 21 And T = 30 Then
                x = 50.98
            End If
            If Y = 21.5 And T = 30 Then
                x = 52.51
            End If
            If Y = 22 And T = 30 Then
                x = 54.05
            End If
            If Y = 22.5 And T = 30 Then
                x = 55.77
            End If
            If Y = 23 And T = 30 Then
                x = 57.5
            End If
            If Y = 23.5 And T = 30 Then
                x = 59.45
            End If
            If Y = 24 And T = 30 Then
                x = 61.41
            End If
            If Y = 24.5 And T = 30 Then
                x = 63.62
            End If
            If Y = 25 And T = 30 Then
                x = 65.84
            End If
            If Y = 25.5 And T = 30 Then
                x = 68.63
            End If
            If Y = 26 And T = 30 Then
                x = 71.42
            End If
            If Y = 26.5 And T = 30 Then
                x = 74.48
            End If
            If Y = 27 And T = 30 Then
                x = 77.55
            End If
            If Y = 27.5 And T = 30 Then
                x = 80.92
            End If
            If Y = 28 And T = 30 Then
                x = 84.29
            End If
            If Y = 28.5 And T = 30 Then
                x = 88.01
            End If
            ' Y = 29 with T = 30 gives 91.74. Y = 29.5 or Y = 30 with T = 30 returns 0.
            If Y = 29 And T = 30 Then
                x = 91.74
            End If
            ' T = 31 has the two zero rows and then 57 non-zero rows from Y = 2 (12.91) to Y = 30
            ' (91.74). The Y = 2 value is 0.72 below T = 30's 13.63.
            If Y = 1 And T = 31 Then
                x = 0
            End If
            If Y = 1.5 And T = 31 Then
                x = 0
            End If
            If Y = 2 And T = 31 Then
                x = 12.91
            End If
            If Y = 2.5 And T = 31 Then
                x = 13.37
            End If
            If Y = 3 And T = 31 Then
                x = 13.84
            End If
            If Y = 3.5 And T = 31 Then
                x = 14.34
            End If
            If Y = 4 And T = 31 Then
                x = 14.84
            End If
            If Y = 4.5 And T = 31 Then
                x = 15.37
            End If
            ' Y = 5 with T = 31 gives 15.91. At this T, the first six units of Y lift the value
            ' only from 12.91 to about 17, which shows how flat the low end of the larger blocks
            ' is.
            If Y = 5 And T = 31 Then
                x = 15.91
            End If
            If Y = 5.5 And T = 31 Then
                x = 16.48
            End If
            If Y = 6 And T = 31 Then
                x = 17.05
            End If
            If Y = 6.5 And T = 31 Then
                x = 17.66
            End If
            If Y = 7 And T = 31 Then
                x = 18.28
            End If
            If Y = 7.5 And T = 31 Then
                x = 18.94
            End If
            If Y = 8 And T = 31 Then
                x = 19.6
            End If
            If Y = 8.5 And T = 31 Then
                x = 20.31
            End If
            If Y = 9 And T = 31 Then
                x = 21.02
            End If
            If Y = 9.5 And T = 31 Then
                x = 21.78
            End If
            If Y = 10 And T = 31 Then
                x = 22.54
            End If
            If Y = 10.5 And T = 31 Then
                x = 23.35
            End If
            If Y = 11 And T = 31 Then
                x = 24.17
            End If
            If Y = 11.5 And T = 31 Then
                x = 25.05
            End If
            If Y = 12 And T = 31 Then
                x = 25.93
            End If
            If Y = 12.5 And T = 31 Then
                x = 26.86
            End If
            If Y = 13 And T = 31 Then
                x = 27.8
            End If
            If Y = 13.5 And T = 31 Then
                x = 28.8
            End If
            If Y = 14 And T = 31 Then
                x = 29.81
            End If
            If Y = 14.5 And T = 31 Then
                x = 30.88
            End If
            If Y = 15 And T = 31 Then
                x = 31.96
            End If
            If Y = 15.5 And T = 31 Then
                x = 33.1
            End If
            If Y = 16 And T = 31 Then
                x = 34.25
            End If
            If Y = 16.5 And T = 31 Then
                x = 35.48
            End If
            If Y = 17 And T = 31 Then
                x = 36.71
            End If
            If Y = 17.5 And T = 31 Then
                x = 38.03
            End If
            If Y = 18 And T = 31 Then
                x = 39.35
            End If
            If Y = 18.5 And T = 31 Then
                x = 40.76
            End If
            If Y = 19 And T = 31 Then
                x = 42.17
            End If
            If Y = 19.5 And T = 31 Then
                x = 43.68
            End If
            If Y = 20 And T = 31 Then
                x = 45.2
            End If
            If Y = 20.5 And T = 31 Then
                x = 46.82
            End If
            If Y = 21 And T = 31 Then
                x = 48.45
            End If
            If Y = 21.5 And T = 31 Then
                x = 49.81
            End If
            If Y = 22 And T = 31 Then
                x = 51.17
            End If
            If Y = 22.5 And T = 31 Then
                x = 52.69
            End If
            If Y = 23 And T = 31 Then
                x = 54.22
            End If
            If Y = 23.5 And T = 31 Then
                x = 55.93
            End If
            If Y = 24 And T = 31 Then
                x = 57.65
            End If
            If Y = 24.5 And T = 31 Then
                x = 59.58
            End If
            If Y = 25 And T = 31 Then
                x = 61.52
            End If
            If Y = 25.5 And T = 31 Then
                x = 63.72
            End If
            If Y = 26 And T = 31 Then
                x = 65.93
            End If
            If Y = 26.5 And T = 31 Then
                x = 68.7
            End If
            If Y = 27 And T = 31 Then
                x = 71.48
            End If
            If Y = 27.5 And T = 31 Then
                x = 74.53
            End If
            If Y = 28 And T = 31 Then
                x = 77.58
            End If
            If Y = 28.5 And T = 31 Then
                x = 80.94
            End If
            If Y = 29 And T = 31 Then
                x = 84.31
            End If
            If Y = 29.5 And T = 31 Then
                x = 88.02
            End If
            ' Y = 30 with T = 31 gives 91.74. The row below, Y = 29.5, holds 88.02; the one below
            ' that, Y = 29, holds 84.31.
            If Y = 30 And T = 31 Then
                x = 91.74
            End If
            ' T = 32 has the two zero rows and then 59 non-zero rows from Y = 2 (12.26) to Y = 31
            ' (91.74). In the Y = 2 column, T = 31 to 32 drops 0.65, against 0.72 from T = 30 to
            ' 31, so the drops keep shrinking.
            If Y = 1 And T = 32 Then
                x = 0
            End If
            If Y = 1.5 And T = 32 Then
                x = 0
            End If
            If Y = 2 And T = 32 Then
                x = 12.26
            End If
            If Y = 2.5 And T = 32 Then
                x = 12.69
            End If
            If Y = 3 And T = 32 Then
                x = 13.13
            End If
            If Y = 3.5 And T = 32 Then
                x = 13.6
            End If
            If Y = 4 And T = 32 Then
                x = 14.07
            End If
            If Y = 4.5 And T = 32 Then
                x = 14.57
            End If
            If Y = 5 And T = 32 Then
                x = 15.08
            End If
            If Y = 5.5 And T = 32 Then
                x = 15.62
            End If
            If Y = 6 And T = 32 Then
                x = 16.16
            End If
            If Y = 6.5 And T = 32 Then
                x = 16.73
            End If
            If Y = 7 And T = 32 Then
                x = 17.31
            End If
            If Y = 7.5 And T = 32 Then
                x = 17.93
            End If
            If Y = 8 And T = 32 Then
                x = 18.55
            End If
            If Y = 8.5 And T = 32 Then
                x = 19.21
            End If
            If Y = 9 And T = 32 Then
                x = 19.88
            End If
            If Y = 9.5 And T = 32 Then
                x = 20.59
            End If
            If Y = 10 And T = 32 Then
                x = 21.31
            End If
            If Y = 10.5 And T = 32 Then
                x = 22.07
            End If
            If Y = 11 And T = 32 Then
                x = 22.84
            End If
            If Y = 11.5 And T = 32 Then
                x = 23.66
            End If
            If Y = 12 And T = 32 Then
                x = 24.49
            End If
            If Y = 12.5 And T = 32 Then
                x = 25.36
            End If
            If Y = 13 And T = 32 Then
                x = 26.24
            End If
            If Y = 13.5 And T = 32 Then
                x = 27.18
            End If
            If Y = 14 And T = 32 Then
                x = 28.12
            End If
            If Y = 14.5 And T = 32 Then
                x = 29.12
            End If
            If Y = 15 And T = 32 Then
                x = 30.13
            End If
            If Y = 15.5 And T = 32 Then
                x = 31.2
            End If
            If Y = 16 And T = 32 Then
                x = 32.27
            End If
            ' Midpoint check: (32.27 + 34.56) / 2 = 33.415, stored as 33.41 for Y = 16.5. Where
            ' the exact midpoint ends in a half cent, the stored literal in this block is rounded
            ' down.
            If Y = 16.5 And T = 32 Then
                x = 33.41
            End If
            If Y = 17 And T = 32 Then
                x = 34.56
            End If
            If Y = 17.5 And T = 32 Then
                x = 35.78
            End If
            If Y = 18 And T = 32 Then
                x = 37.01
            End If
            If Y = 18.5 And T = 32 Then
                x = 38.32
            End If
            If Y = 19 And T = 32 Then
                x = 39.63
            End If
            If Y = 19.5 And T = 32 Then
                x = 41.03
            End If
            If Y = 20 And T = 32 Then
                x = 42.44
            End If
            If Y = 20.5 And T = 32 Then
                x = 43.94
            End If
            If Y = 21 And T = 32 Then
                x = 45.45
            End If
            If Y = 21.5 And T = 32 Then
                x = 47.06
            End If
            If Y = 22 And T = 32 Then
                x = 48.68
            End If
            If Y = 22.5 And T = 32 Then
                x = 50.03
            End If
            If Y = 23 And T = 32 Then
                x = 51.38
            End If
            If Y = 23.5 And T = 32 Then
                x = 52.89
            End If
            If Y = 24 And T = 32 Then
                x = 54.4
            End If
            If Y = 24.5 And T = 32 Then
                x = 56.1
            End If
            If Y = 25 And T = 32 Then
                x = 57.8
            End If
            If Y = 25.5 And T = 32 Then
                x = 59.72
            End If
            If Y = 26 And T = 32 Then
                x = 61.65
            End If
            If Y = 26.5 And T = 32 Then
                x = 63.84
            End If
            If Y = 27 And T = 32 Then
                x = 66.03
            End If
            If Y = 27.5 And T = 32 Then
                x = 68.79
            End If
            If Y = 28 And T = 32 Then
                x = 71.55
            End If
            If Y = 28.5 And T = 32 Then
                x = 74.58
            End If
            If Y = 29 And T = 32 Then
                x = 77.62
            End If
            If Y = 29.5 And T = 32 Then
                x = 80.97
            End If
            If Y = 30 And T = 32 Then
                x = 84.32
            End If
            If Y = 30.5 And T = 32 Then
                x = 88.03
            End If
            ' Y = 31 with T = 32 gives 91.74. Just below it are 88.03 at Y = 30.5 and 84.32 at Y =
            ' 30.
            If Y = 31 And T = 32 Then
                x = 91.74
            End If
            ' T = 33 has the two zero rows and then 61 non-zero rows from Y = 2 (11.66) to Y = 32
            ' (91.74). From here to T = 39, the Y = 2 value drops by roughly 0.3 to 0.6 per step
            ' of T.
            If Y = 1 And T = 33 Then
                x = 0
            End If
            If Y = 1.5 And T = 33 Then
                x = 0
            End If
            If Y = 2 And T = 33 Then
                x = 11.66
            End If
            If Y = 2.5 And T = 33 Then
                x = 12.07
            End If
            If Y = 3 And T = 33 Then
                x = 12.49
            End If
            If Y = 3.5 And T = 33 Then
                x = 12.93
            End If
            If Y = 4 And T = 33 Then
                x = 13.37
            End If
            If Y = 4.5 And T = 33 Then
                x = 13.84
            End If
            If Y = 5 And T = 33 Then
                x = 14.32
            End If
            If Y = 5.5 And T = 33 Then
                x = 14.83
            End If
            If Y = 6 And T = 33 Then
                x = 15.34
            End If
            If Y = 6.5 And T = 33 Then
                x = 15.88
            End If
            If Y = 7 And T = 33 Then
                x = 16.43
            End If
            If Y = 7.5 And T = 33 Then
                x = 17.01
            End If
            If Y = 8 And T = 33 Then
                x = 17.6
            End If
            If Y = 8.5 And T = 33 Then
                x = 18.22
            End If
            If Y = 9 And T = 33 Then
                x = 18.85
            End If
            If Y = 9.5 And T = 33 Then
                x = 19.52
            End If
            If Y = 10 And T = 33 Then
                x = 20.2
            End If
            If Y = 10.5 And T = 33 Then
                x = 20.92
            End If
            If Y = 11 And T = 33 Then
                x = 21.64
            End If
            If Y = 11.5 And T = 33 Then
                x = 22.41
            End If
            If Y = 12 And T = 33 Then
                x = 23.18
            End If
            ' The literal 24 at Y = 12.5 is stored as 24.0. It is the midpoint of 23.18 at Y = 12
            ' and 24.83 at Y = 13 (48.01 / 2 = 24.005), rounded down to the cent.
            If Y = 12.5 And T = 33 Then
                x = 24
            End If
            If Y = 13 And T = 33 Then
                x = 24.83
            End If
            If Y = 13.5 And T = 33 Then
                x = 25.71
            End If
            If Y = 14 And T = 33 Then
                x = 26.59
            End If
            If Y = 14.5 And T = 33 Then
                x = 27.53
            End If
            If Y = 15 And T = 33 Then
                x = 28.47
            End If
            If Y = 15.5 And T = 33 Then
                x = 29.47
            End If
            If Y = 16 And T = 33 Then
                x = 30.47
            End If
            If Y = 16.5 And T = 33 Then
                x = 31.54
            End If
            If Y = 17 And T = 33 Then
                x = 32.61
            End If
            If Y = 17.5 And T = 33 Then
                x = 33.75
            End If
            If Y = 18 And T = 33 Then
                x = 34.89
            End If
            If Y = 18.5 And T = 33 Then
                x = 36.11
            End If
            If Y = 19 And T = 33 Then
                x = 37.33
            End If
            If Y = 19.5 And T = 33 Then
                x = 38.63
            End If
            ' Y = 20 with T = 33 gives 39.94. The Y = 20 column has come down from 91.74 at T = 21
            ' to this value at T = 33. The steps shrink from about 7 near the start to 2.5 here.
            If Y = 20 And T = 33 Then
                x = 39.94
            End If
            If Y = 20.5 And T = 33 Then
                x = 41.33
            End If
            If Y = 21 And T = 33 Then
                x = 42.73
            End If
            If Y = 21.5 And T = 33 Then
                x = 44.22
            End If
            If Y = 22 And T = 33 Then
                x = 45.72
            End If
            If Y = 22.5 And T = 33 Then
                x = 47.32
            End If
            If Y = 23 And T = 33 Then
                x = 48.92
            End If
            If Y = 23.5 And T = 33 Then
                x = 50.26
            End If
            If Y = 24 And T = 33 Then
                x = 51.6
            End If
            If Y = 24.5 And T = 33 Then
                x = 53.1
            End If
            If Y = 25 And T = 33 Then
                x = 54.6
            End If
            If Y = 25.5 And T = 33 Then
                x = 56.28
            End If
            If Y = 26 And T = 33 Then
                x = 57.97
            End If
            If Y = 26.5 And T = 33 Then
                x = 59.88
            End If
            If Y = 27 And T = 33 Then
                x = 61.79
            End If
            If Y = 27.5 And T = 33 Then
                x = 63.96
            End If
            If Y = 28 And T = 33 Then
                x = 66.13
            End If
            If Y = 28.5 And T = 33 Then
                x = 68.87
            End If
            If Y = 29 And T = 33 Then
                x = 71.62
            End If
            If Y = 29.5 And T = 33 Then
                x = 74.64
            End If
            If Y = 30 And T = 33 Then
                x = 77.66
            End If
            If Y = 30.5 And T = 33 Then
                x = 80.99
            End If
            If Y = 31 And T = 33 Then
                x = 84.33
            End If
            If Y = 31.5 And T = 33 Then
                x = 88.03
            End If
            If Y = 32 And T = 33 Then
                x = 91.74
            End If
            ' T = 34 has the two zero rows and then 63 non-zero rows from Y = 2 (11.13) to Y = 33
            ' (91.74). Every value in this block sits below the value T = 33 holds at the same Y;
            ' for instance Y = 2 gives 11.13 here against 11.66.
            If Y = 1 And T = 34 Then
                x = 0
            End If
            If Y = 1.5 And T = 34 Then
                x = 0
            End If
            If Y = 2 And T = 34 Then
                x = 11.13
            End If
            If Y = 2.5 And T = 34 Then
                x = 11.52
            End If
            If Y = 3 And T = 34 Then
                x = 11.91
            End If
            If Y = 3.5 And T = 34 Then
                x = 12.33
            End If
            If Y = 4 And T = 34 Then
                x = 12.75
            End If
            If Y = 4.5 And T = 34 Then
                x = 13.2
            End If
            If Y = 5 And T = 34 Then
                x = 13.65
            End If
            If Y = 5.5 And T = 34 Then
                x = 14.13
            End If
            If Y = 6 And T = 34 Then
                x = 14.61
            End If
            If Y = 6.5 And T = 34 Then
                x = 15.12
            End If
            If Y = 7 And T = 34 Then
                x = 15.64
            End If
            If Y = 7.5 And T = 34 Then
                x = 16.19
            End If
            If Y = 8 And T = 34 Then
                x = 16.74
            End If
            If Y = 8.5 And T = 34 Then
                x = 17.33
            End If
            If Y = 9 And T = 34 Then
                x = 17.92
            End If
            If Y = 9.5 And T = 34 Then
                x = 18.55
            End If
            If Y = 10 And T = 34 Then
                x = 19.19
            End If
            If Y = 10.5 And T = 34 Then
                x = 19.87
            End If
            If Y = 11 And T = 34 Then
                x = 20.55
            End If
            If Y = 11.5 And T = 34 Then
                x = 21.27
            End If
            ' The literal 22 at Y = 12 is a whole-step value stored without decimals. It sits
            ' between 21.27 at Y = 11.5 and 22.77 at Y = 12.5.
            If Y = 12 And T = 34 Then
                x = 22
            End If
            If Y = 12.5 And T = 34 Then
                x = 22.77
            End If
            If Y = 13 And T = 34 Then
                x = 23.55
            End If
            If Y = 13.5 And T = 34 Then
                x = 24.38
            End If
            If Y = 14 And T = 34 Then
                x = 25.21
            End If
            If Y = 14.5 And T = 34 Then
                x = 26.09
            End If
            If Y = 15 And T = 34 Then
                x = 26.97
            End If
            If Y = 15.5 And T = 34 Then
                x = 27.9
            End If
            If Y = 16 And T = 34 Then
                x = 28.84
            End If
            If Y = 16.5 And T = 34 Then
                x = 29.84
            End If
            If Y = 17 And T = 34 Then
                x = 30.84
            End If
            If Y = 17.5 And T = 34 Then
                x = 31.91
            End If
            If Y = 18 And T = 34 Then
                x = 32.98
            End If
            If Y = 18.5 And T = 34 Then
                x = 34.11
            End If
            If Y = 19 And T = 34 Then
                x = 35.25
            End If
            ' Midpoint check: (35.25 + 37.68) / 2 = 36.465, yet Y = 19.5 stores 36.45, a cent and
            ' a half lower. Half-step literals in this block are therefore not guaranteed to match
            ' a rounded average of their neighbours.
            If Y = 19.5 And T = 34 Then
                x = 36.45
            End If
            If Y = 20 And T = 34 Then
                x = 37.68
            End If
            If Y = 20.5 And T = 34 Then
                x = 38.97
            End If
            If Y = 21 And T = 34 Then
                x = 40.27
            End If
            If Y = 21.5 And T = 34 Then
                x = 41.65
            End If
            If Y = 22 And T = 34 Then
                x = 43.04
            End If
            If Y = 22.5 And T = 34 Then
                x = 44.52
            End If
            If Y = 23 And T = 34 Then
                x = 46.01
            End If
            If Y = 23.5 And T = 34 Then
                x = 47.6
            End If
            If Y = 24 And T = 34 Then
                x = 49.19
            End If
            If Y = 24.5 And T = 34 Then
                x = 50.51
            End If
            If Y = 25 And T = 34 Then
                x = 51.84
            End If
            If Y = 25.5 And T = 34 Then
                x = 53.32
            End If
            If Y = 26 And T = 34 Then
                x = 54.81
            End If
            If Y = 26.5 And T = 34 Then
                x = 56.48
            End If
            If Y = 27 And T = 34 Then
                x = 58.15
            End If
            If Y = 27.5 And T = 34 Then
                x = 60.04
            End If
            If Y = 28 And T = 34 Then
                x = 61.94
            End If
            If Y = 28.5 And T = 34 Then
                x = 64.09
            End If
            If Y = 29 And T = 34 Then
                x = 66.25
            End If
            If Y = 29.5 And T = 34 Then
                x = 68.97
            End If
            If Y = 30 And T = 34 Then
                x = 71.69
            End If
            If Y = 30.5 And T = 34 Then
                x = 74.69
            End If
            If Y = 31 And T = 34 Then
                x = 77.7
            End If
            If Y = 31.5 And T = 34 Then
                x = 81.02
            End If
            If Y = 32 And T = 34 Then
                x = 84.35
            End If
            If Y = 32.5 And T = 34 Then
                x = 88.04
            End If
            ' Y = 33 with T = 34 gives 91.74. The rows below hold 88.04 and 84.35.
            If Y = 33 And T = 34 Then
                x = 91.74
            End If
            ' T = 35 has the two zero rows and then 65 non-zero rows from Y = 2 (10.64) to Y = 34
            ' (91.74). The Y = 2 value is 0.49 below the 11.13 of T = 34.
            If Y = 1 And T = 35 Then
                x = 0
            End If
            If Y = 1.5 And T = 35 Then
                x = 0
            End If
            If Y = 2 And T = 35 Then
                x = 10.64
            End If
            If Y = 2.5 And T = 35 Then
                x = 11.01
            End If
            If Y = 3 And T = 35 Then
                x = 11.39
            End If
            If Y = 3.5 And T = 35 Then
                x = 11.78
            End If
            If Y = 4 And T = 35 Then
                x = 12.18
            End If
            If Y = 4.5 And T = 35 Then
                x = 12.6
            End If
            If Y = 5 And T = 35 Then
                x = 13.03
            End If
            If Y = 5.5 And T = 35 Then
                x = 13.49
            End If
            If Y = 6 And T = 35 Then
                x = 13.95
            End If
            If Y = 6.5 And T = 35 Then
                x = 14.43
            End If
            If Y = 7 And T = 35 Then
                x = 14.92
            End If
            If Y = 7.5 And T = 35 Then
                x = 15.44
            End If
            If Y = 8 And T = 35 Then
                x = 15.97
            End If
            If Y = 8.5 And T = 35 Then
                x = 16.53
            End If
            If Y = 9 And T = 35 Then
                x = 17.09
            End If
            If Y = 9.5 And T = 35 Then
                x = 17.68
            End If
            If Y = 10 And T = 35 Then
                x = 18.28
            End If
            If Y = 10.5 And T = 35 Then
                x = 18.92
            End If
            If Y = 11 And T = 35 Then
                x = 19.57
            End If
            If Y = 11.5 And T = 35 Then
                x = 20.25
            End If
            If Y = 12 And T = 35 Then
                x = 20.94
            End If
            If Y = 12.5 And T = 35 Then
                x = 21.67
            End If
            If Y = 13 And T = 35 Then
                x = 22.4
            End If
            If Y = 13.5 And T = 35 Then
                x = 23.18
            End If
            If Y = 14 And T = 35 Then
                x = 23.96
            End If
            If Y = 14.5 And T = 35 Then
                x = 24.79
            End If
            If Y = 15 And T = 35 Then
                x = 25.62
            End If
            If Y = 15.5 And T = 35 Then
                x = 26.5
            End If
            If Y = 16 And T = 35 Then
                x = 27.38
            End If
            If Y = 16.5 And T = 35 Then
                x = 28.32
            End If
            If Y = 17 And T = 35 Then
                x = 29.26
            End If
            If Y = 17.5 And T = 35 Then
                x = 30.25
            End If
            If Y = 18 And T = 35 Then
                x = 31.25
            End If
            If Y = 18.5 And T = 35 Then
                x = 32.31
            End If
            If Y = 19 And T = 35 Then
                x = 33.38
            End If
            If Y = 19.5 And T = 35 Then
                x = 34.51
            End If
            ' Y = 20 with T = 35 gives 35.64, 2.04 below T = 34's 37.68 at the same Y. The Y = 20
            ' column keeps falling, to 33.81 at T = 36 and 32.17 at T = 37.
            If Y = 20 And T = 35 Then
                x = 35.64
            End If
            If Y = 20.5 And T = 35 Then
                x = 36.85
            End If
            If Y = 21 And T = 35 Then
                x = 38.06
            End If
            If Y = 21.5 And T = 35 Then
                x = 39.34
            End If
            If Y = 22 And T = 35 Then
                x = 40.63
            End If
            ' The literal 42 at Y = 22.5 is stored as 42.0. It is the midpoint of 40.63 at Y = 22
            ' and 43.38 at Y = 23 (84.01 / 2 = 42.005), rounded down.
            If Y = 22.5 And T = 35 Then
                x = 42
            End If
            If Y = 23 And T = 35 Then
                x = 43.38
            End If
            If Y = 23.5 And T = 35 Then
                x = 44.85
            End If
            If Y = 24 And T = 35 Then
                x = 46.33
            End If
            If Y = 24.5 And T = 35 Then
                x = 47.9
            End If
            If Y = 25 And T = 35 Then
                x = 49.48
            End If
            If Y = 25.5 And T = 35 Then
                x = 50.79
            End If
            If Y = 26 And T = 35 Then
                x = 52.11
            End If
            If Y = 26.5 And T = 35 Then
                x = 53.58
            End If
            If Y = 27 And T = 35 Then
                x = 55.05
            End If
            If Y = 27.5 And T = 35 Then
                x = 56.7
            End If
            If Y = 28 And T = 35 Then
                x = 58.35
            End If
            If Y = 28.5 And T = 35 Then
                x = 60.22
            End If
            If Y = 29 And T = 35 Then
                x = 62.1
            End If
            If Y = 29.5 And T = 35 Then
                x = 64.23
            End If
            If Y = 30 And T = 35 Then
                x = 66.37
            End If
            If Y = 30.5 And T = 35 Then
                x = 69.07
            End If
            If Y = 31 And T = 35 Then
                x = 71.78
            End If
            If Y = 31.5 And T = 35 Then
                x = 74.76
            End If
            If Y = 32 And T = 35 Then
                x = 77.75
            End If
            If Y = 32.5 And T = 35 Then
                x = 81.06
            End If
            If Y = 33 And T = 35 Then
                x = 84.37
            End If
            If Y = 33.5 And T = 35 Then
                x = 88.05
            End If
            ' Y = 34 with T = 35 gives 91.74. Y = 34.5 with T = 35 has no row and returns 0.
            If Y = 34 And T = 35 Then
                x = 91.74
            End If
            ' T = 36 has the two zero rows and then 67 non-zero rows from Y = 2 (10.21) to Y = 35
            ' (91.74). At this size, a block holds 69 rows, or 2 × 36 − 3, counting its two zeros.
            If Y = 1 And T = 36 Then
                x = 0
            End If
            If Y = 1.5 And T = 36 Then
                x = 0
            End If
            If Y = 2 And T = 36 Then
                x = 10.21
            End If
            If Y = 2.5 And T = 36 Then
                x = 10.56
            End If
            If Y = 3 And T = 36 Then
                x = 10.92
            End If
            If Y = 3.5 And T = 36 Then
                x = 11.29
            End If
            If Y = 4 And T = 36 Then
                x = 11.67
            End If
            If Y = 4.5 And T = 36 Then
                x = 12.07
            End If
            If Y = 5 And T = 36 Then
                x = 12.48
            End If
            If Y = 5.5 And T = 36 Then
                x = 12.91
            End If
            If Y = 6 And T = 36 Then
                x = 13.35
            End If
            If Y = 6.5 And T = 36 Then
                x = 13.81
            End If
            If Y = 7 And T = 36 Then
                x = 14.28
            End If
            If Y = 7.5 And T = 36 Then
                x = 14.77
            End If
            If Y = 8 And T = 36 Then
                x = 15.27
            End If
            If Y = 8.5 And T = 36 Then
                x = 15.8
            End If
            If Y = 9 And T = 36 Then
                x = 16.33
            End If
            If Y = 9.5 And T = 36 Then
                x = 16.9
            End If
            If Y = 10 And T = 36 Then
                x = 17.47
            End If
            If Y = 10.5 And T = 36 Then
                x = 18.08
            End If
            If Y = 11 And T = 36 Then
                x = 18.69
            End If
            If Y = 11.5 And T = 36 Then
                x = 19.33
            End If
            If Y = 12 And T = 36 Then
                x = 19.98
            End If
            If Y = 12.5 And T = 36 Then
                x = 20.67
            End If
            If Y = 13 And T = 36 Then
                x = 21.37
            End If
            If Y = 13.5 And T = 36 Then
                x = 22.1
            End If
            If Y = 14 And T = 36 Then
                x = 22.84
            End If
            If Y = 14.5 And T = 36 Then
                x = 23.62
            End If
            If Y = 15 And T = 36 Then
                x = 24.4
            End If
            If Y = 15.5 And T = 36 Then
                x = 25.23
            End If
            If Y = 16 And T = 36 Then
                x = 26.06
            End If
            If Y = 16.5 And T = 36 Then
                x = 26.94
            End If
            If Y = 17 And T = 36 Then
                x = 27.83
            End If
            If Y = 17.5 And T = 36 Then
                x = 28.76
            End If
            If Y = 18 And T = 36 Then
                x = 29.7
            End If
            If Y = 18.5 And T = 36 Then
                x = 30.69
            End If
            If Y = 19 And T = 36 Then
                x = 31.69
            End If
            If Y = 19.5 And T = 36 Then
                x = 32.75
            End If
            ' Y = 20 with T = 36 gives 33.81, 1.83 below the 35.64 of T = 35. The steps down the Y
            ' = 20 column keep shrinking as T grows.
            If Y = 20 And T = 36 Then
                x = 33.81
            End If
            If Y = 20.5 And T = 36 Then
                x = 34.93
            End If
            If Y = 21 And T = 36 Then
                x = 36.06
            End If
            If Y = 21.5 And T = 36 Then
                x = 37.26
            End If
            If Y = 22 And T = 36 Then
                x = 38.46
            End If
            If Y = 22.5 And T = 36 Then
                x = 39.74
            End If
            If Y = 23 And T = 36 Then
                x = 41.02
            End If
            If Y = 23.5 And T = 36 Then
                x = 42.38
            End If
            If Y = 24 And T = 36 Then
                x = 43.75
            End If
            If Y = 24.5 And T = 36 Then
                x = 45.21
            End If
            If Y = 25 And T = 36 Then
                x = 46.67
            End If
            If Y = 25.5 And T = 36 Then
                x = 48.23
            End If
            If Y = 26 And T = 36 Then
                x = 49.8
            End If
            If Y = 26.5 And T = 36 Then
                x = 51.09
            End If
            If Y = 27 And T = 36 Then
                x = 52.39
            End If
            If Y = 27.5 And T = 36 Then
                x = 53.84
            End If
            If Y = 28 And T = 36 Then
                x = 55.3
            End If
            If Y = 28.5 And T = 36 Then
                x = 56.93
            End If
            If Y = 29 And T = 36 Then
                x = 58.57
            End If
            If Y = 29.5 And T = 36 Then
                x = 60.42
            End If
            If Y = 30 And T = 36 Then
                x = 62.27
            End If
            If Y = 30.5 And T = 36 Then
                x = 64.38
            End If
            If Y = 31 And T = 36 Then
                x = 66.5
            End If
            If Y = 31.5 And T = 36 Then
                x = 69.18
            End If
            If Y = 32 And T = 36 Then
                x = 71.87
            End If
            If Y = 32.5 And T = 36 Then
                x = 74.83
            End If
            If Y = 33 And T = 36 Then
                x = 77.8
            End If
            If Y = 33.5 And T = 36 Then
                x = 81.09
            End If
            If Y = 34 And T = 36 Then
                x = 84.39
            End If
            If Y = 34.5 And T = 36 Then
                x = 88.06
            End If
            ' Y = 35 with T = 36 gives 91.74. Below it are 88.06 at Y = 34.5 and 84.39 at Y = 34.
            If Y = 35 And T = 36 Then
                x = 91.74
            End If
            ' T = 37 has the two zero rows and then 69 non-zero rows from Y = 2 (9.82) to Y = 36
            ' (91.74). This is the first block whose Y = 2 value is below 10.
            If Y = 1 And T = 37 Then
                x = 0
            End If
            If Y = 1.5 And T = 37 Then
                x = 0
            End If
            If Y = 2 And T = 37 Then
                x = 9.82
            End If
            If Y = 2.5 And T = 37 Then
                x = 10.15
            End If
            If Y = 3 And T = 37 Then
                x = 10.49
            End If
            If Y = 3.5 And T = 37 Then
                x = 10.85
            End If
            If Y = 4 And T = 37 Then
                x = 11.22
            End If
            If Y = 4.5 And T = 37 Then
                x = 11.6
            End If
            If Y = 5 And T = 37 Then
                x = 11.99
            End If
            If Y = 5.5 And T = 37 Then
                x = 12.4
            End If
            If Y = 6 And T = 37 Then
                x = 12.82
            End If
            If Y = 6.5 And T = 37 Then
                x = 13.26
            End If
            If Y = 7 And T = 37 Then
                x = 13.7
            End If
            If Y = 7.5 And T = 37 Then
                x = 14.17
            End If
            If Y = 8 And T = 37 Then
                x = 14.65
            End If
            If Y = 8.5 And T = 37 Then
                x = 15.15
            End If
            If Y = 9 And T = 37 Then
                x = 15.66
            End If
            If Y = 9.5 And T = 37 Then
                x = 16.2
            End If
            If Y = 10 And T = 37 Then
                x = 16.74
            End If
            If Y = 10.5 And T = 37 Then
                x = 17.31
            End If
            If Y = 11 And T = 37 Then
                x = 17.89
            End If
            If Y = 11.5 And T = 37 Then
                x = 18.51
            End If
            If Y = 12 And T = 37 Then
                x = 19.13
            End If
            If Y = 12.5 And T = 37 Then
                x = 19.78
            End If
            If Y = 13 And T = 37 Then
                x = 20.44
            End If
            If Y = 13.5 And T = 37 Then
                x = 21.13
            End If
            If Y = 14 And T = 37 Then
                x = 21.83
            End If
            If Y = 14.5 And T = 37 Then
                x = 22.57
            End If
            If Y = 15 And T = 37 Then
                x = 23.31
            End If
            If Y = 15.5 And T = 37 Then
                x = 24.09
            End If
            If Y = 16 And T = 37 Then
                x = 24.88
            End If
            If Y = 16.5 And T = 37 Then
                x = 25.71
            End If
            If Y = 17 And T = 37 Then
                x = 26.55
            End If
            If Y = 17.5 And T = 37 Then
                x = 27.43
            End If
            If Y = 18 And T = 37 Then
                x = 28.31
            End If
            If Y = 18.5 And T = 37 Then
                x = 29.24
            End If
            If Y = 19 And T = 37 Then
                x = 30.18
            End If
            If Y = 19.5 And T = 37 Then
                x = 31.17
            End If
            ' Y = 20 with T = 37 gives 32.17, 1.64 below T = 36's 33.81. The same literal 32.17
            ' also appears at Y = 2 with T = 17. Equal values at different pairs are independent
            ' entries; changing one does not affect the other.
            If Y = 20 And T = 37 Then
                x = 32.17
            End If
            If Y = 20.5 And T = 37 Then
                x = 33.22
            End If
            If Y = 21 And T = 37 Then
                x = 34.28
            End If
            If Y = 21.5 And T = 37 Then
                x = 35.4
            End If
            If Y = 22 And T = 37 Then
                x = 36.52
            End If
            If Y = 22.5 And T = 37 Then
                x = 37.71
            End If
            If Y = 23 And T = 37 Then
                x = 38.9
            End If
            If Y = 23.5 And T = 37 Then
                x = 40.17
            End If
            If Y = 24 And T = 37 Then
                x = 41.44
            End If
            If Y = 24.5 And T = 37 Then
                x = 42.79
            End If
            If Y = 25 And T = 37 Then
                x = 44.15
            End If
            If Y = 25.5 And T = 37 Then
                x = 45.59
            End If
            If Y = 26 And T = 37 Then
                x = 47.04
            End If
            If Y = 26.5 And T = 37 Then
                x = 48.58
            End If
            If Y = 27 And T = 37 Then
                x = 50.13
            End If
            If Y = 27.5 And T = 37 Then
                x = 51.41
            End If
            If Y = 28 And T = 37 Then
                x = 52.7
            End If
            If Y = 28.5 And T = 37 Then
                x = 54.13
            End If
            If Y = 29 And T = 37 Then
                x = 55.57
            End If
            If Y = 29.5 And T = 37 Then
                x = 57.18
            End If
            If Y = 30 And T = 37 Then
                x = 58.8
            End If
            If Y = 30.5 And T = 37 Then
                x = 60.63
            End If
            If Y = 31 And T = 37 Then
                x = 62.46
            End If
            If Y = 31.5 And T = 37 Then
                x = 64.55
            End If
            If Y = 32 And T = 37 Then
                x = 66.65
            End If
            If Y = 32.5 And T = 37 Then
                x = 69.31
            End If
            If Y = 33 And T = 37 Then
                x = 71.97
            End If
            If Y = 33.5 And T = 37 Then
                x = 74.91
            End If
            If Y = 34 And T = 37 Then
                x = 77.86
            End If
            If Y = 34.5 And T = 37 Then
                x = 81.13
            End If
            If Y = 35 And T = 37 Then
                x = 84.41
            End If
            If Y = 35.5 And T = 37 Then
                x = 88.07
            End If
            ' Y = 36 with T = 37 gives 91.74. The rows below hold 88.07 and 84.41.
            If Y = 36 And T = 37 Then
                x = 91.74
            End If
            ' T = 38 has the two zero rows and then 71 non-zero rows from Y = 2 (9.47) to Y = 37
            ' (91.74). The Y = 2 value falls by 0.35 from T = 37's 9.82.
            If Y = 1 And T = 38 Then
                x = 0
            End If
            If Y = 1.5 And T = 38 Then
                x = 0
            End If
            If Y = 2 And T = 38 Then
                x = 9.47
            End If
            If Y = 2.5 And T = 38 Then
                x = 9.79
            End If
            If Y = 3 And T = 38 Then
                x = 10.12
            End If
            If Y = 3.5 And T = 38 Then
                x = 10.46
            End If
            If Y = 4 And T = 38 Then
                x = 10.81
            End If
            If Y = 4.5 And T = 38 Then
                x = 11.18
            End If
            If Y = 5 And T = 38 Then
                x = 11.55
            End If
            If Y = 5.5 And T = 38 Then
                x = 11.94
            End If
            If Y = 6 And T = 38 Then
                x = 12.34
            End If
            If Y = 6.5 And T = 38 Then
                x = 12.76
            End If
            If Y = 7 And T = 38 Then
                x = 13.19
            End If
            If Y = 7.5 And T = 38 Then
                x = 13.64
            End If
            If Y = 8 And T = 38 Then
                x = 14.09
            End If
            If Y = 8.5 And T = 38 Then
                x = 14.57
            End If
            If Y = 9 And T = 38 Then
                x = 15.05
            End If
            If Y = 9.5 And T = 38 Then
                x = 15.57
            End If
            If Y = 10 And T = 38 Then
                x = 16.09
            End If
            If Y = 10.5 And T = 38 Then
                x = 16.64
            End If
            If Y = 11 And T = 38 Then
                x = 17.19
            End If
            If Y = 11.5 And T = 38 Then
                x = 17.77
            End If
            If Y = 12 And T = 38 Then
                x = 18.36
            End If
            If Y = 12.5 And T = 38 Then
                x = 18.98
            End If
            If Y = 13 And T = 38 Then
                x = 19.61
            End If
            If Y = 13.5 And T = 38 Then
                x = 20.27
            End If
            If Y = 14 And T = 38 Then
                x = 20.94
            End If
            If Y = 14.5 And T = 38 Then
                x = 21.64
            End If
            If Y = 15 And T = 38 Then
                x = 22.34
            End If
            If Y = 15.5 And T = 38 Then
                x = 23.08
            End If
            If Y = 16 And T = 38 Then
                x = 23.83
            End If
            If Y = 16.5 And T = 38 Then
                x = 24.61
            End If
            If Y = 17 And T = 38 Then
                x = 25.4
            End If
            If Y = 17.5 And T = 38 Then
                x = 26.23
            End If
            If Y = 18 And T = 38 Then
                x = 27.07
            End If
            If Y = 18.5 And T = 38 Then
                x = 27.95
            End If
            If Y = 19 And T = 38 Then
                x = 28.83
            End If
            If Y = 19.5 And T = 38 Then
                x = 29.76
            End If
            ' Y = 20 with T = 38 gives 30.7, 1.47 below T = 37's 32.17. Whether Y = 20 comes in as
            ' an Integer, a Double or a literal makes no difference, because the comparison widens
            ' to Double.
            If Y = 20 And T = 38 Then
                x = 30.7
            End If
            If Y = 20.5 And T = 38 Then
                x = 31.69
            End If
            If Y = 21 And T = 38 Then
                x = 32.69
            End If
            If Y = 21.5 And T = 38 Then
                x = 33.74
            End If
            If Y = 22 And T = 38 Then
                x = 34.79
            End If
            If Y = 22.5 And T = 38 Then
                x = 35.9
            End If
            If Y = 23 And T = 38 Then
                x = 37.01
            End If
            If Y = 23.5 And T = 38 Then
                x = 38.19
            End If
            If Y = 24 And T = 38 Then
                x = 39.38
            End If
            If Y = 24.5 And T = 38 Then
                x = 40.64
            End If
            If Y = 25 And T = 38 Then
                x = 41.9
            End If
            If Y = 25.5 And T = 38 Then
                x = 43.24
            End If
            If Y = 26 And T = 38 Then
                x = 44.58
            End If
            If Y = 26.5 And T = 38 Then
                x = 46.01
            End If
            If Y = 27 And T = 38 Then
                x = 47.44
            End If
            If Y = 27.5 And T = 38 Then
                x = 48.97
            End If
            If Y = 28 And T = 38 Then
                x = 50.5
            End If
            If Y = 28.5 And T = 38 Then
                x = 51.76
            End If
            If Y = 29 And T = 38 Then
                x = 53.03
            End If
            If Y = 29.5 And T = 38 Then
                x = 54.44
            End If
            If Y = 30 And T = 38 Then
                x = 55.86
            End If
            If Y = 30.5 And T = 38 Then
                x = 57.45
            End If
            If Y = 31 And T = 38 Then
                x = 59.05
            End If
            If Y = 31.5 And T = 38 Then
                x = 60.86
            End If
            If Y = 32 And T = 38 Then
                x = 62.67
            End If
            If Y = 32.5 And T = 38 Then
                x = 64.73
            End If
            If Y = 33 And T = 38 Then
                x = 66.8
            End If
            If Y = 33.5 And T = 38 Then
                x = 69.43
            End If
            If Y = 34 And T = 38 Then
                x = 72.07
            End If
            If Y = 34.5 And T = 38 Then
                x = 74.99
            End If
            If Y = 35 And T = 38 Then
                x = 77.92
            End If
            If Y = 35.5 And T = 38 Then
                x = 81.17
            End If
            If Y = 36 And T = 38 Then
                x = 84.42
            End If
            If Y = 36.5 And T = 38 Then
                x = 88.08
            End If
            ' Y = 37 with T = 38 gives 91.74. The rows below hold 88.08 and 84.42.
            If Y = 37 And T = 38 Then
                x = 91.74
            End If
            ' T = 39 has the two zero rows and then 73 non-zero rows from Y = 2 (9.16) to Y = 38
            ' (91.74). It is the last block whose values cannot be read off by distance from the
            ' top: from T = 40 on, the stored value depends only on T − Y.
            If Y = 1 And T = 39 Then
                x = 0
            End If
            If Y = 1.5 And T = 39 Then
                x = 0
            End If
            If Y = 2 And T = 39 Then
                x = 9.16
            End If
            If Y = 2.5 And T = 39 Then
                x = 9.47
            End If
            If Y = 3 And T = 39 Then
                x = 9.78
            End If
            If Y = 3.5 And T = 39 Then
                x = 10.11
            End If
            If Y = 4 And T = 39 Then
                x = 10.45
            End If
            If Y = 4.5 And T = 39 Then
                x = 10.8
            End If
            If Y = 5 And T = 39 Then
                x = 11.16
            End If
            If Y = 5.5 And T = 39 Then
                x = 11.54
            End If
            If Y = 6 And T = 39 Then
                x = 11.92
            End If
            If Y = 6.5 And T = 39 Then
                x = 12.32
            End If
            If Y = 7 And T = 39 Then
                x = 12.73
            End If
            If Y = 7.5 And T = 39 Then
                x = 13.16
            End If
            If Y = 8 And T = 39 Then
                x = 13.59
            End If
            If Y = 8.5 And T = 39 Then
                x = 14.05
            End If
            If Y = 9 And T = 39 Then
                x = 14.52
            End If
            If Y = 9.5 And T = 39 Then
                x = 15.01
            End If
            If Y = 10 And T = 39 Then
                x = 15.5
            End If
            If Y = 10.5 And T = 39 Then
                x = 16.03
            End If
            If Y = 11 And T = 39 Then
                x = 16.56
            End If
            If Y = 11.5 And T = 39 Then
                x = 17.12
            End If
            If Y = 12 And T = 39 Then
                x = 17.68
            End If
            If Y = 12.5 And T = 39 Then
                x = 18.27
            End If
            If Y = 13 And T = 39 Then
                x = 18.87
            End If
            If Y = 13.5 And T = 39 Then
                x = 19.5
            End If
            If Y = 14 And T = 39 Then
                x = 20.14
            End If
            If Y = 14.5 And T = 39 Then
                x = 20.8
            End If
            If Y = 15 And T = 39 Then
                x = 21.47
            End If
            If Y = 15.5 And T = 39 Then
                x = 22.18
            End If
            ' At Y = 16 the stored 22.87 sits between 22.18 at Y = 15.5 and 23.63 at Y = 16.5. The
            ' midpoints come out close: (21.47 + 22.87) / 2 = 22.17 against the stored 22.18, and
            ' (22.87 + 24.38) / 2 = 23.625 against the stored 23.63.
            If Y = 16 And T = 39 Then
                x = 22.87
            End If
            If Y = 16.5 And T = 39 Then
                x = 23.63
            End If
            If Y = 17 And T = 39 Then
                x = 24.38
            End If
            If Y = 17.5 And T = 39 Then
                x = 25.17
            End If
            If Y = 18 And T = 39 Then
                x = 25.96
            End If
            If Y = 18.5 And T = 39 Then
                x = 26.79
            End If
            If Y = 19 And T = 39 Then
                x = 27.63
            End If
            If Y = 19.5 And T = 39 Then
                x = 28.51
            End If
            If Y = 20 And T = 39 Then
                x = 29.4
            End If
            If Y = 20.5 And T = 39 Then
                x = 30.33
            End If
            If Y = 21 And T = 39 Then
                x = 31.27
            End If
            If Y = 21.5 And T = 39 Then
                x = 32.25
            End If
            If Y = 22 And T = 39 Then
                x = 33.24
            End If
            If Y = 22.5 And T = 39 Then
                x = 34.28
            End If
            If Y = 23 And T = 39 Then
                x = 35.33
            End If
            If Y = 23.5 And T = 39 Then
                x = 36.43
            End If
            If Y = 24 And T = 39 Then
                x = 37.54
            End If
            If Y = 24.5 And T = 39 Then
                x = 38.71
            End If
            If Y = 25 And T = 39 Then
                x = 39.89
            End If
            If Y = 25.5 And T = 39 Then
                x = 41.13
            End If
            If Y = 26 And T = 39 Then
                x = 42.38
            End If
            If Y = 26.5 And T = 39 Then
                x = 43.71
            End If
            If Y = 27 And T = 39 Then
                x = 45.04
            End If
            If Y = 27.5 And T = 39 Then
                x = 46.45
            End If
            If Y = 28 And T = 39 Then
                x = 47.87
            End If
            If Y = 28.5 And T = 39 Then
                x = 49.38
            End If
            If Y = 29 And T = 39 Then
                x = 50.89
            End If
            If Y = 29.5 And T = 39 Then
                x = 52.13
            End If
            If Y = 30 And T = 39 Then
                x = 53.38
            End If
            If Y = 30.5 And T = 39 Then
                x = 54.77
            End If
            If Y = 31 And T = 39 Then
                x = 56.17
            End If
            If Y = 31.5 And T = 39 Then
                x = 57.74
            End If
            If Y = 32 And T = 39 Then
                x = 59.32
            End If
            If Y = 32.5 And T = 39 Then
                x = 61.1
            End If
            If Y = 33 And T = 39 Then
                x = 62.89
            End If
            If Y = 33.5 And T = 39 Then
                x = 64.93
            End If
            If Y = 34 And T = 39 Then
                x = 66.97
            End If
            If Y = 34.5 And T = 39 Then
                x = 69.58
            End If
            If Y = 35 And T = 39 Then
                x = 72.19
            End If
            If Y = 35.5 And T = 39 Then
                x = 75.08
            End If
            If Y = 36 And T = 39 Then
                x = 77.98
            End If
            If Y = 36.5 And T = 39 Then
                x = 81.22
            End If
            If Y = 37 And T = 39 Then
                x = 84.46
            End If
            ' Y = 37.5 with T = 39 gives 88.1. The matching row of T = 40, one unit higher in Y,
            ' holds 88.11. That one-cent difference is why T = 39 does not fit the T − Y rule that
            ' the blocks from T = 40 on follow.
            If Y = 37.5 And T = 39 Then
                x = 88.1
            End If
            If Y = 38 And T = 39 Then
                x = 91.74
            End If
            ' T = 40 has the two zero rows and then 75 non-zero rows from Y = 2 (8.88) to Y = 39
            ' (91.74). From this block to T = 55, the non-zero value for a pair depends only on d
            ' = T − Y. For example, d = 1 always gives 91.74, d = 10 gives 51.31, and d = 38 gives
            ' 8.88.
            If Y = 1 And T = 40 Then
                x = 0
            End If
            If Y = 1.5 And T = 40 Then
                x = 0
            End If
            If Y = 2 And T = 40 Then
                x = 8.88
            End If
            If Y = 2.5 And T = 40 Then
                x = 9.18
            End If
            If Y = 3 And T = 40 Then
                x = 9.48
            End If
            If Y = 3.5 And T = 40 Then
                x = 9.8
            End If
            If Y = 4 And T = 40 Then
                x = 10.13
            End If
            If Y = 4.5 And T = 40 Then
                x = 10.47
            End If
            If Y = 5 And T = 40 Then
                x = 10.81
            End If
            If Y = 5.5 And T = 40 Then
                x = 11.17
            End If
            If Y = 6 And T = 40 Then
                x = 11.54
            End If
            If Y = 6.5 And T = 40 Then
                x = 11.93
            End If
            If Y = 7 And T = 40 Then
                x = 12.32
            End If
            If Y = 7.5 And T = 40 Then
                x = 12.73
            End If
            If Y = 8 And T = 40 Then
                x = 13.15
            End If
            If Y = 8.5 And T = 40 Then
                x = 13.59
            End If
            If Y = 9 And T = 40 Then
                x = 14.04
            End If
            If Y = 9.5 And T = 40 Then
                x = 14.51
            End If
            ' Y = 10 with T = 40 gives 14.99, the value for d = 30. The same 14.99 returns for
            ' (16, 46), (20, 50) and every other non-zero pair from T = 40 on whose Y sits 30
            ' below T.
            If Y = 10 And T = 40 Then
                x = 14.99
            End If
            If Y = 10.5 And T = 40 Then
                x = 15.49
            End If
            If Y = 11 And T = 40 Then
                x = 16
            End If
            If Y = 11.5 And T = 40 Then
                x = 16.54
            End If
            If Y = 12 And T = 40 Then
                x = 17.08
            End If
            If Y = 12.5 And T = 40 Then
                x = 17.65
            End If
            If Y = 13 And T = 40 Then
                x = 18.22
            End If
            If Y = 13.5 And T = 40 Then
                x = 18.82
            End If
            If Y = 14 And T = 40 Then
                x = 19.43
            End If
            If Y = 14.5 And T = 40 Then
                x = 20.07
            End If
            If Y = 15 And T = 40 Then
                x = 20.71
            End If
            If Y = 15.5 And T = 40 Then
                x = 21.38
            End If
            If Y = 16 And T = 40 Then
                x = 22.06
            End If
            If Y = 16.5 And T = 40 Then
                x = 22.77
            End If
            If Y = 17 And T = 40 Then
                x = 23.48
            End If
            If Y = 17.5 And T = 40 Then
                x = 24.23
            End If
            If Y = 18 And T = 40 Then
                x = 24.98
            End If
            If Y = 18.5 And T = 40 Then
                x = 25.77
            End If
            If Y = 19 And T = 40 Then
                x = 26.57
            End If
            If Y = 19.5 And T = 40 Then
                x = 27.4
            End If
            ' Y = 20 with T = 40 gives 28.24, the value for d = 20. T = 48 with Y = 28 also has d
            ' = 20 and stores the same 28.24.
            If Y = 20 And T = 40 Then
                x = 28.24
            End If
            If Y = 20.5 And T = 40 Then
                x = 29.12
            End If
            If Y = 21 And T = 40 Then
                x = 30.01
            End If
            If Y = 21.5 And T = 40 Then
                x = 30.94
            End If
            If Y = 22 And T = 40 Then
                x = 31.87
            End If
            If Y = 22.5 And T = 40 Then
                x = 32.85
            End If
            If Y = 23 And T = 40 Then
                x = 33.83
            End If
            If Y = 23.5 And T = 40 Then
                x = 34.87
            End If
            If Y = 24 And T = 40 Then
                x = 35.91
            End If
            If Y = 24.5 And T = 40 Then
                x = 37.01
            End If
            ' Y = 25 with T = 40 gives 38.11, the value for d = 15. The same literal appears at
            ' (30, 45), (36, 51) and (40, 55). Changing the value for one d in one block alone
            ' would break that agreement with the other blocks.
            If Y = 25 And T = 40 Then
                x = 38.11
            End If
            If Y = 25.5 And T = 40 Then
                x = 39.27
            End If
            If Y = 26 And T = 40 Then
                x = 40.44
            End If
            If Y = 26.5 And T = 40 Then
                x = 41.67
            End If
            If Y = 27 And T = 40 Then
                x = 42.91
            End If
            If Y = 27.5 And T = 40 Then
                x = 44.22
            End If
            If Y = 28 And T = 40 Then
                x = 45.53
            End If
            If Y = 28.5 And T = 40 Then
                x = 46.92
            End If
            If Y = 29 And T = 40 Then
                x = 48.32
            End If
            If Y = 29.5 And T = 40 Then
                x = 49.81
            End If
            If Y = 30 And T = 40 Then
                x = 51.31
            End If
            If Y = 30.5 And T = 40 Then
                x = 52.53
            End If
            If Y = 31 And T = 40 Then
                x = 53.76
            End If
            If Y = 31.5 And T = 40 Then
                x = 55.13
            End If
            If Y = 32 And T = 40 Then
                x = 56.51
            End If
            If Y = 32.5 And T = 40 Then
                x = 58.05
            End If
            If Y = 33 And T = 40 Then
                x = 59.6
            End If
            If Y = 33.5 And T = 40 Then
                x = 61.36
            End If
            If Y = 34 And T = 40 Then
                x = 63.12
            End If
            If Y = 34.5 And T = 40 Then
                x = 65.13
            End If
            If Y = 35 And T = 40 Then
                x = 67.15
            End If
            If Y = 35.5 And T = 40 Then
                x = 69.73
            End If
            If Y = 36 And T = 40 Then
                x = 72.31
            End If
            If Y = 36.5 And T = 40 Then
                x = 75.18
            End If
            If Y = 37 And T = 40 Then
                x = 78.05
            End If
            If Y = 37.5 And T = 40 Then
                x = 81.26
            End If
            If Y = 38 And T = 40 Then
                x = 84.48
            End If
            If Y = 38.5 And T = 40 Then
                x = 88.11
            End If
            ' Y = 39 with T = 40 gives 91.74 (d = 1). Below it, the d = 1.5 and d = 2 rows hold
            ' 88.11 and 84.48, the final values of the top-row drift. Every block from here on
            ' repeats those two values.
            If Y = 39 And T = 40 Then
                x = 91.74
            End If
            ' T = 41 has the two zero rows and then 77 non-zero rows from Y = 2 (8.32) to Y = 40
            ' (91.74). Each non-zero row equals the T = 40 row one unit lower in Y. The only new
            ' values are at Y = 2 (8.32, d = 39) and Y = 2.5 (8.6, d = 38.5).
            If Y = 1 And T = 41 Then
                x = 0
            End If
            If Y = 1.5 And T = 41 Then
                x = 0
            End If
            If Y = 2 And T = 41 Then
                x = 8.32
            End If
            If Y = 2.5 And T = 41 Then
                x = 8.6
            End If
            ' Y = 3 with T = 41 gives 8.88, which is d = 38, the same as Y = 2 with T = 40. This
            ' shows the one-unit shift between neighbouring blocks that holds from T = 40 upward.
            If Y = 3 And T = 41 Then
                x = 8.88
            End If
            If Y = 3.5 And T = 41 Then
                x = 9.18
            End If
            If Y = 4 And T = 41 Then
                x = 9.48
            End If
            If Y = 4.5 And T = 41 Then
                x = 9.8
            End If
            If Y = 5 And T = 41 Then
                x = 10.13
            End If
            If Y = 5.5 And T = 41 Then
                x = 10.47
            End If
            If Y = 6 And T = 41 Then
                x = 10.81
            End If
            If Y = 6.5 And T = 41 Then
                x = 11.17
            End If
            If Y = 7 And T = 41 Then
                x = 11.54
            End If
            If Y = 7.5 And T = 41 Then
                x = 11.93
            End If
            If Y = 8 And T = 41 Then
                x = 12.32
            End If
            If Y = 8.5 And T = 41 Then
                x = 12.73
            End If
            If Y = 9 And T = 41 Then
                x = 13.15
            End If
            If Y = 9.5 And T = 41 Then
                x = 13.59
            End If
            If Y = 10 And T = 41 Then
                x = 14.04
            End If
            If Y = 10.5 And T = 41 Then
                x = 14.51
            End If
            If Y = 11 And T = 41 Then
                x = 14.99
            End If
            If Y = 11.5 And T = 41 Then
                x = 15.49
            End If
            If Y = 12 And T = 41 Then
                x = 16
            End If
            If Y = 12.5 And T = 41 Then
                x = 16.54
            End If
            If Y = 13 And T = 41 Then
                x = 17.08
            End If
            If Y = 13.5 And T = 41 Then
                x = 17.65
            End If
            If Y = 14 And T = 41 Then
                x = 18.22
            End If
            If Y = 14.5 And T = 41 Then
                x = 18.82
            End If
            If Y = 15 And T = 41 Then
                x = 19.43
            End If
            If Y = 15.5 And T = 41 Then
                x = 20.07
            End If
            If Y = 16 And T = 41 Then
                x = 20.71
            End If
            If Y = 16.5 And T = 41 Then
                x = 21.38
            End If
            If Y = 17 And T = 41 Then
                x = 22.06
            End If
            If Y = 17.5 And T = 41 Then
                x = 22.77
            End If
            If Y = 18 And T = 41 Then
                x = 23.48
            End If
            If Y = 18.5 And T = 41 Then
                x = 24.23
            End If
            If Y = 19 And T = 41 Then
                x = 24.98
            End If
            If Y = 19.5 And T = 41 Then
                x = 25.77
            End If
            If Y = 20 And T = 41 Then
                x = 26.57
            End If
            If Y = 20.5 And T = 41 Then
                x = 27.4
            End If
            If Y = 21 And T = 41 Then
                x = 28.24
            End If
            If Y = 21.5 And T = 41 Then
                x = 29.12
            End If
            If Y = 22 And T = 41 Then
                x = 30.01
            End If
            If Y = 22.5 And T = 41 Then
                x = 30.94
            End If
            If Y = 23 And T = 41 Then
                x = 31.87
            End If
            If Y = 23.5 And T = 41 Then
                x = 32.85
            End If
            If Y = 24 And T = 41 Then
                x = 33.83
            End If
            If Y = 24.5 And T = 41 Then
                x = 34.87
            End If
            If Y = 25 And T = 41 Then
                x = 35.91
            End If
            If Y = 25.5 And T = 41 Then
                x = 37.01
            End If
            If Y = 26 And T = 41 Then
                x = 38.11
            End If
            If Y = 26.5 And T = 41 Then
                x = 39.27
            End If
            If Y = 27 And T = 41 Then
                x = 40.44
            End If
            If Y = 27.5 And T = 41 Then
                x = 41.67
            End If
            If Y = 28 And T = 41 Then
                x = 42.91
            End If
            If Y = 28.5 And T = 41 Then
                x = 44.22
            End If
            If Y = 29 And T = 41 Then
                x = 45.53
            End If
            If Y = 29.5 And T = 41 Then
                x = 46.92
            End If
            If Y = 30 And T = 41 Then
                x = 48.32
            End If
            If Y = 30.5 And T = 41 Then
                x = 49.81
            End If
            ' Y = 31 with T = 41 gives 51.31, matching Y = 30 with T = 40 (d = 10). Tracing (31,
            ' 41): no earlier test matches, this one sets x to 51.31, and the later tests all name
            ' other pairs, so 51.31 is returned.
            If Y = 31 And T = 41 Then
                x = 51.31
            End If
            If Y = 31.5 And T = 41 Then
                x = 52.53
            End If
            If Y = 32 And T = 41 Then
                x = 53.76
            End If
            If Y = 32.5 And T = 41 Then
                x = 55.13
            End If
            If Y = 33 And T = 41 Then
                x = 56.51
            End If
            If Y = 33.5 And T = 41 Then
                x = 58.05
            End If
            If Y = 34 And T = 41 Then
                x = 59.6
            End If
            If Y = 34.5 And T = 41 Then
                x = 61.36
            End If
            If Y = 35 And T = 41 Then
                x = 63.12
            End If
            If Y = 35.5 And T = 41 Then
                x = 65.13
            End If
            If Y = 36 And T = 41 Then
                x = 67.15
            End If
            If Y = 36.5 And T = 41 Then
                x = 69.73
            End If
            If Y = 37 And T = 41 Then
                x = 72.31
            End If
            If Y = 37.5 And T = 41 Then
                x = 75.18
            End If
            If Y = 38 And T = 41 Then
                x = 78.05
            End If
            If Y = 38.5 And T = 41 Then
                x = 81.26
            End If
            If Y = 39 And T = 41 Then
                x = 84.48
            End If
            If Y = 39.5 And T = 41 Then
                x = 88.11
            End If
            ' Y = 40 with T = 41 gives 91.74 (d = 1). Y = 40.5 or above with T = 41 returns 0.
            If Y = 40 And T = 41 Then
                x = 91.74
            End If
            ' T = 42 has the two zero rows and then 79 non-zero rows from Y = 2 (7.8, d = 40) to Y
            ' = 41 (91.74). Every other non-zero row repeats T = 41 one unit higher in Y.
            If Y = 1 And T = 42 Then
                x = 0
            End If
            If Y = 1.5 And T = 42 Then
                x = 0
            End If
            If Y = 2 And T = 42 Then
                x = 7.8
            End If
            If Y = 2.5 And T = 42 Then
                x = 8.06
            End If
            ' Y = 3 with T = 42 gives 8.32, which is d = 39, the same as Y = 2 with T = 41. The
            ' value for a given d is fixed across blocks, so only the two lowest Y rows add
            ' anything new to each block.
            If Y = 3 And T = 42 Then
                x = 8.32
            End If
            If Y = 3.5 And T = 42 Then
                x = 8.6
            End If
            If Y = 4 And T = 42 Then
                x = 8.88
            End If
            If Y = 4.5 And T = 42 Then
                x = 9.18
            End If
            If Y = 5 And T = 42 Then
                x = 9.48
            End If
            If Y = 5.5 And T = 42 Then
                x = 9.8
            End If
            If Y = 6 And T = 42 Then
                x = 10.13
            End If
            If Y = 6.5 And T = 42 Then
                x = 10.47
            End If
            If Y = 7 And T = 42 Then
                x = 10.81
            End If
            If Y = 7.5 And T = 42 Then
                x = 11.17
            End If
            If Y = 8 And T = 42 Then
                x = 11.54
            End If
            If Y = 8.5 And T = 42 Then
                x = 11.93
            End If
            If Y = 9 And T = 42 Then
                x = 12.32
            End If
            If Y = 9.5 And T = 42 Then
                x = 12.73
            End If
            If Y = 10 And T = 42 Then
                x = 13.15
            End If
            If Y = 10.5 And T = 42 Then
                x = 13.59
            End If
            If Y = 11 And T = 42 Then
                x = 14.04
            End If
            If Y = 11.5 And T = 42 Then
                x = 14.51
            End If
            If Y = 12 And T = 42 Then
                x = 14.99
            End If
            If Y = 12.5 And T = 42 Then
                x = 15.49
            End If
            If Y = 13 And T = 42 Then
                x = 16
            End If
            If Y = 13.5 And T = 42 Then
                x = 16.54
            End If
            If Y = 14 And T = 42 Then
                x = 17.08
            End If
            If Y = 14.5 And T = 42 Then
                x = 17.65
            End If
            If Y = 15 And T = 42 Then
                x = 18.22
            End If
            If Y = 15.5 And T = 42 Then
                x = 18.82
            End If
            If Y = 16 And T = 42 Then
                x = 19.43
            End If
            If Y = 16.5 And T = 42 Then
                x = 20.07
            End If
            If Y = 17 And T = 42 Then
                x = 20.71
            End If
            If Y = 17.5 And T = 42 Then
                x = 21.38
            End If
            If Y = 18 And T = 42 Then
                x = 22.06
            End If
            If Y = 18.5 And T = 42 Then
                x = 22.77
            End If
            If Y = 19 And T = 42 Then
                x = 23.48
            End If
            If Y = 19.5 And T = 42 Then
                x = 24.23
            End If
            ' Y = 20 with T = 42 gives 24.98, the value for d = 22, also stored at Y = 18 with T =
            ' 40. From T = 40 on, the Y = 20 column falls through 28.24, 26.57 and 24.98, one d
            ' step at a time.
            If Y = 20 And T = 42 Then
                x = 24.98
            End If
            If Y = 20.5 And T = 42 Then
                x = 25.77
            End If
            If Y = 21 And T = 42 Then
                x = 26.57
            End If
            If Y = 21.5 And T = 42 Then
                x = 27.4
            End If
            If Y = 22 And T = 42 Then
                x = 28.24
            End If
            If Y = 22.5 And T = 42 Then
                x = 29.12
            End If
            If Y = 23 And T = 42 Then
                x = 30.01
            End If
            If Y = 23.5 And T = 42 Then
                x = 30.94
            End If
            If Y = 24 And T = 42 Then
                x = 31.87
            End If
            If Y = 24.5 And T = 42 Then
                x = 32.85
            End If
            If Y = 25 And T = 42 Then
                x = 33.83
            End If
            If Y = 25.5 And T = 42 Then
                x = 34.87
            End If
            If Y = 26 And T = 42 Then
                x = 35.91
            End If
            If Y = 26.5 And T = 42 Then
                x = 37.01
            End If
            If Y = 27 And T = 42 Then
                x = 38.11
            End If
            If Y = 27.5 And T = 42 Then
                x = 39.27
            End If
            If Y = 28 And T = 42 Then
                x = 40.44
            End If
            If Y = 28.5 And T = 42 Then
                x = 41.67
            End If
            If Y = 29 And T = 42 Then
                x = 42.91
            End If
            If Y = 29.5 And T = 42 Then
                x = 44.22
            End If
            If Y = 30 And T = 42 Then
                x = 45.53
            End If
            If Y = 30.5 And T = 42 Then
                x = 46.92
            End If
            If Y = 31 And T = 42 Then
                x = 48.32
            End If
            If Y = 31.5 And T = 42 Then
                x = 49.81
            End If
            If Y = 32 And T = 42 Then
                x = 51.31
            End If
            If Y = 32.5 And T = 42 Then
                x = 52.53
            End If
            If Y = 33 And T = 42 Then
                x = 53.76
            End If
            If Y = 33.5 And T = 42 Then
                x = 55.13
            End If
            If Y = 34 And T = 42 Then
                x = 56.51
            End If
            If Y = 34.5 And T = 42 Then
                x = 58.05
            End If
            If Y = 35 And T = 42 Then
                x = 59.6
            End If
            If Y = 35.5 And T = 42 Then
                x = 61.36
            End If
            If Y = 36 And T = 42 Then
                x = 63.12
            End If
            If Y = 36.5 And T = 42 Then
                x = 65.13
            End If
            If Y = 37 And T = 42 Then
                x = 67.15
            End If
            If Y = 37.5 And T = 42 Then
                x = 69.73
            End If
            If Y = 38 And T = 42 Then
                x = 72.31
            End If
            If Y = 38.5 And T = 42 Then
                x = 75.18
            End If
            If Y = 39 And T = 42 Then
                x = 78.05
            End If
            If Y = 39.5 And T = 42 Then
                x = 81.26
            End If
            If Y = 40 And T = 42 Then
                x = 84.48
            End If
            If Y = 40.5 And T = 42 Then
                x = 88.11
            End If
            ' Y = 41 with T = 42 gives 91.74. The two rows below hold 88.11 and 84.48, the same as
            ' in every block from T = 40.
            If Y = 41 And T = 42 Then
                x = 91.74
            End If
            ' T = 43 has the two zero rows and then 81 non-zero rows from Y = 2 (7.31, d = 41) to
            ' Y = 42 (91.74). Its Y = 2.5 row, 7.55 (d = 40.5), is the other value new to this
            ' block.
            If Y = 1 And T = 43 Then
                x = 0
            End If
            If Y = 1.5 And T = 43 Then
                x = 0
            End If
            If Y = 2 And T = 43 Then
                x = 7.31
            End If
            If Y = 2.5 And T = 43 Then
                x = 7.55
            End If
            If Y = 3 And T = 43 Then
                x = 7.8
            End If
            If Y = 3.5 And T = 43 Then
                x = 8.06
            End If
            If Y = 4 And T = 43 Then
                x = 8.32
            End If
            If Y = 4.5 And T = 43 Then
                x = 8.6
            End If
            If Y = 5 And T = 43 Then
                x = 8.88
            End If
            If Y = 5.5 And T = 43 Then
                x = 9.18
            End If
            If Y = 6 And T = 43 Then
                x = 9.48
            End If
            If Y = 6.5 And T = 43 Then
                x = 9.8
            End If
            If Y = 7 And T = 43 Then
                x = 10.13
            End If
            If Y = 7.5 And T = 43 Then
                x = 10.47
            End If
            If Y = 8 And T = 43 Then
                x = 10.81
            End If
            If Y = 8.5 And T = 43 Then
                x = 11.17
            End If
            If Y = 9 And T = 43 Then
                x = 11.54
            End If
            If Y = 9.5 And T = 43 Then
                x = 11.93
            End If
            If Y = 10 And T = 43 Then
                x = 12.32
            End If
            If Y = 10.5 And T = 43 Then
                x = 12.73
            End If
            If Y = 11 And T = 43 Then
                x = 13.15
            End If
            If Y = 11.5 And T = 43 Then
                x = 13.59
            End If
            If Y = 12 And T = 43 Then
                x = 14.04
            End If
            If Y = 12.5 And T = 43 Then
                x = 14.51
            End If
            If Y = 13 And T = 43 Then
                x = 14.99
            End If
            If Y = 13.5 And T = 43 Then
                x = 15.49
            End If
            If Y = 14 And T = 43 Then
                x = 16
            End If
            If Y = 14.5 And T = 43 Then
                x = 16.54
            End If
            If Y = 15 And T = 43 Then
                x = 17.08
            End If
            If Y = 15.5 And T = 43 Then
                x = 17.65
            End If
            If Y = 16 And T = 43 Then
                x = 18.22
            End If
            If Y = 16.5 And T = 43 Then
                x = 18.82
            End If
            If Y = 17 And T = 43 Then
                x = 19.43
            End If
            If Y = 17.5 And T = 43 Then
                x = 20.07
            End If
            If Y = 18 And T = 43 Then
                x = 20.71
            End If
            If Y = 18.5 And T = 43 Then
                x = 21.38
            End If
            If Y = 19 And T = 43 Then
                x = 22.06
            End If
            If Y = 19.5 And T = 43 Then
                x = 22.77
            End If
            If Y = 20 And T = 43 Then
                x = 23.48
            End If
            If Y = 20.5 And T = 43 Then
                x = 24.23
            End If
            If Y = 21 And T = 43 Then
                x = 24.98
            End If
            If Y = 21.5 And T = 43 Then
                x = 25.77
            End If
            If Y = 22 And T = 43 Then
                x = 26.57
            End If
            If Y = 22.5 And T = 43 Then
                x = 27.4
            End If
            If Y = 23 And T = 43 Then
                x = 28.24
            End If
            If Y = 23.5 And T = 43 Then
                x = 29.12
            End If
            If Y = 24 And T = 43 Then
                x = 30.01
            End If
            If Y = 24.5 And T = 43 Then
                x = 30.94
            End If
            ' Y = 25 with T = 43 gives 31.87, the value for d = 18, also found at Y = 22 with T =
            ' 40. A lookup of (25, 43) and one of (22, 40) therefore return the same number.
            If Y = 25 And T = 43 Then
                x = 31.87
            End If
            If Y = 25.5 And T = 43 Then
                x = 32.85
            End If
            If Y = 26 And T = 43 Then
                x = 33.83
            End If
            If Y = 26.5 And T = 43 Then
                x = 34.87
            End If
            If Y = 27 And T = 43 Then
                x = 35.91
            End If
            If Y = 27.5 And T = 43 Then
                x = 37.01
            End If
            If Y = 28 And T = 43 Then
                x = 38.11
            End If
            If Y = 28.5 And T = 43 Then
                x = 39.27
            End If
            If Y = 29 And T = 43 Then
                x = 40.44
            End If
            If Y = 29.5 And T = 43 Then
                x = 41.67
            End If
            If Y = 30 And T = 43 Then
                x = 42.91
            End If
            If Y = 30.5 And T = 43 Then
                x = 44.22
            End If
            If Y = 31 And T = 43 Then
                x = 45.53
            End If
            If Y = 31.5 And T = 43 Then
                x = 46.92
            End If
            If Y = 32 And T = 43 Then
                x = 48.32
            End If
            If Y = 32.5 And T = 43 Then
                x = 49.81
            End If
            If Y = 33 And T = 43 Then
                x = 51.31
            End If
            If Y = 33.5 And T = 43 Then
                x = 52.53
            End If
            If Y = 34 And T = 43 Then
                x = 53.76
            End If
            If Y = 34.5 And T = 43 Then
                x = 55.13
            End If
            If Y = 35 And T = 43 Then
                x = 56.51
            End If
            If Y = 35.5 And T = 43 Then
                x = 58.05
            End If
            If Y = 36 And T = 43 Then
                x = 59.6
            End If
            If Y = 36.5 And T = 43 Then
                x = 61.36
            End If
            If Y = 37 And T = 43 Then
                x = 63.12
            End If
            If Y = 37.5 And T = 43 Then
                x = 65.13
            End If
            If Y = 38 And T = 43 Then
                x = 67.15
            End If
            If Y = 38.5 And T = 43 Then
                x = 69.73
            End If
            If Y = 39 And T = 43 Then
                x = 72.31
            End If
            If Y = 39.5 And T = 43 Then
                x = 75.18
            End If
            If Y = 40 And T = 43 Then
                x = 78.05
            End If
            If Y = 40.5 And T = 43 Then
                x = 81.26
            End If
            If Y = 41 And T = 43 Then
                x = 84.48
            End If
            If Y = 41.5 And T = 43 Then
                x = 88.11
            End If
            ' Y = 42 with T = 43 gives 91.74, the d = 1 value. Y = 42.5 with T = 43 has no row and
            ' returns 0.
            If Y = 42 And T = 43 Then
                x = 91.74
            End If
            ' T = 44 has the two zero rows and then 83 non-zero rows from Y = 2 (6.86, d = 42) to
            ' Y = 43 (91.74). The Y = 2 value is 0.45 below the 7.31 of T = 43.
            If Y = 1 And T = 44 Then
                x = 0
            End If
            If Y = 1.5 And T = 44 Then
                x = 0
            End If
            If Y = 2 And T = 44 Then
                x = 6.86
            End If
            If Y = 2.5 And T = 44 Then
                x = 7.08
            End If
            If Y = 3 And T = 44 Then
                x = 7.31
            End If
            If Y = 3.5 And T = 44 Then
                x = 7.55
            End If
            If Y = 4 And T = 44 Then
                x = 7.8
            End If
            If Y = 4.5 And T = 44 Then
                x = 8.06
            End If
            If Y = 5 And T = 44 Then
                x = 8.32
            End If
            If Y = 5.5 And T = 44 Then
                x = 8.6
            End If
            If Y = 6 And T = 44 Then
                x = 8.88
            End If
            If Y = 6.5 And T = 44 Then
                x = 9.18
            End If
            If Y = 7 And T = 44 Then
                x = 9.48
            End If
            If Y = 7.5 And T = 44 Then
                x = 9.8
            End If
            If Y = 8 And T = 44 Then
                x = 10.13
            End If
            If Y = 8.5 And T = 44 Then
                x = 10.47
            End If
            If Y = 9 And T = 44 Then
                x = 10.81
            End If
            If Y = 9.5 And T = 44 Then
                x = 11.17
            End If
            ' Y = 10 with T = 44 gives 11.54, the value for d = 34, which T = 40 stores at Y = 6.
            ' Down the Y = 10 column the values fall by a single d step each block: 14.99 at T =
            ' 40, 14.04, 13.15, 12.32, then 11.54.
            If Y = 10 And T = 44 Then
                x = 11.54
            End If
            If Y = 10.5 And T = 44 Then
                x = 11.93
            End If
            If Y = 11 And T = 44 Then
                x = 12.32
            End If
            If Y = 11.5 And T = 44 Then
                x = 12.73
            End If
            If Y = 12 And T = 44 Then
                x = 13.15
            End If
            If Y = 12.5 And T = 44 Then
                x = 13.59
            End If
            If Y = 13 And T = 44 Then
                x = 14.04
            End If
            If Y = 13.5 And T = 44 Then
                x = 14.51
            End If
            If Y = 14 And T = 44 Then
                x = 14.99
            End If
            If Y = 14.5 And T = 44 Then
                x = 15.49
            End If
            If Y = 15 And T = 44 Then
                x = 16
            End If
            If Y = 15.5 And T = 44 Then
                x = 16.54
            End If
            If Y = 16 And T = 44 Then
                x = 17.08
            End If
            If Y = 16.5 And T = 44 Then
                x = 17.65
            End If
            If Y = 17 And T = 44 Then
                x = 18.22
            End If
            If Y = 17.5 And T = 44 Then
                x = 18.82
            End If
            If Y = 18 And T = 44 Then
                x = 19.43
            End If
            If Y = 18.5 And T = 44 Then
                x = 20.07
            End If
            If Y = 19 And T = 44 Then
                x = 20.71
            End If
            If Y = 19.5 And T = 44 Then
                x = 21.38
            End If
            If Y = 20 And T = 44 Then
                x = 22.06
            End If
            If Y = 20.5 And T = 44 Then
                x = 22.77
            End If
            If Y = 21 And T = 44 Then
                x = 23.48
            End If
            If Y = 21.5 And T = 44 Then
                x = 24.23
            End If
            If Y = 22 And T = 44 Then
                x = 24.98
            End If
            If Y = 22.5 And T = 44 Then
                x = 25.77
            End If
            If Y = 23 And T = 44 Then
                x = 26.57
            End If
            If Y = 23.5 And T = 44 Then
                x = 27.4
            End If
            If Y = 24 And T = 44 Then
                x = 28.24
            End If
            If Y = 24.5 And T = 44 Then
                x = 29.12
            End If
            If Y = 25 And T = 44 Then
                x = 30.01
            End If
            If Y = 25.5 And T = 44 Then
                x = 30.94
            End If
            If Y = 26 And T = 44 Then
                x = 31.87
            End If
            If Y = 26.5 And T = 44 Then
                x = 32.85
            End If
            If Y = 27 And T = 44 Then
                x = 33.83
            End If
            If Y = 27.5 And T = 44 Then
                x = 34.87
            End If
            If Y = 28 And T = 44 Then
                x = 35.91
            End If
            If Y = 28.5 And T = 44 Then
                x = 37.01
            End If
            If Y = 29 And T = 44 Then
                x = 38.11
            End If
            If Y = 29.5 And T = 44 Then
                x = 39.27
            End If
            If Y = 30 And T = 44 Then
                x = 40.44
            End If
            If Y = 30.5 And T = 44 Then
                x = 41.67
            End If
            If Y = 31 And T = 44 Then
                x = 42.91
            End If
            If Y = 31.5 And T = 44 Then
                x = 44.22
            End If
            If Y = 32 And T = 44 Then
                x = 45.53
            End If
            If Y = 32.5 And T = 44 Then
                x = 46.92
            End If
            If Y = 33 And T = 44 Then
                x = 48.32
            End If
            If Y = 33.5 And T = 44 Then
                x = 49.81
            End If
            If Y = 34 And T = 44 Then
                x = 51.31
            End If
            If Y = 34.5 And T = 44 Then
                x = 52.53
            End If
            If Y = 35 And T = 44 Then
                x = 53.76
            End If
            If Y = 35.5 And T = 44 Then
                x = 55.13
            End If
            If Y = 36 And T = 44 Then
                x = 56.51
            End If
            If Y = 36.5 And T = 44 Then
                x = 58.05
            End If
            If Y = 37 And T = 44 Then
                x = 59.6
            End If
            If Y = 37.5 And T = 44 Then
                x = 61.36
            End If
            If Y = 38 And T = 44 Then
                x = 63.12
            End If
            If Y = 38.5 And T = 44 Then
                x = 65.13
            End If
            If Y = 39 And T = 44 Then
                x = 67.15
            End If
            If Y = 39.5 And T = 44 Then
                x = 69.73
            End If
            If Y = 40 And T = 44 Then
                x = 72.31
            End If
            If Y = 40.5 And T = 44 Then
                x = 75.18
            End If
            If Y = 41 And T = 44 Then
                x = 78.05
            End If
            If Y = 41.5 And T = 44 Then
                x = 81.26
            End If
            If Y = 42 And T = 44 Then
                x = 84.48
            End If
            If Y = 42.5 And T = 44 Then
                x = 88.11
            End If
            ' Y = 43 with T = 44 gives 91.74. The half step below it holds 88.11. The midpoint of
            ' 84.48 and 91.74 is 88.11, so this top half-step value matches its neighbours'
            ' rounded average.
            If Y = 43 And T = 44 Then
                x = 91.74
            End If
            ' T = 45 has the two zero rows and then 85 non-zero rows from Y = 2 (6.44, d = 43) to
            ' Y = 44 (91.74). Its Y = 2.5 row, 6.65, is the value for d = 42.5.
            If Y = 1 And T = 45 Then
                x = 0
            End If
            If Y = 1.5 And T = 45 Then
                x = 0
            End If
            If Y = 2 And T = 45 Then
                x = 6.44
            End If
            If Y = 2.5 And T = 45 Then
                x = 6.65
            End If
            If Y = 3 And T = 45 Then
                x = 6.86
            End If
            If Y = 3.5 And T = 45 Then
                x = 7.08
            End If
            If Y = 4 And T = 45 Then
                x = 7.31
            End If
            If Y = 4.5 And T = 45 Then
                x = 7.55
            End If
            If Y = 5 And T = 45 Then
                x = 7.8
            End If
            If Y = 5.5 And T = 45 Then
                x = 8.06
            End If
            If Y = 6 And T = 45 Then
                x = 8.32
            End If
            If Y = 6.5 And T = 45 Then
                x = 8.6
            End If
            If Y = 7 And T = 45 Then
                x = 8.88
            End If
            If Y = 7.5 And T = 45 Then
                x = 9.18
            End If
            If Y = 8 And T = 45 Then
                x = 9.48
            End If
            If Y = 8.5 And T = 45 Then
                x = 9.8
            End If
            If Y = 9 And T = 45 Then
                x = 10.13
            End If
            If Y = 9.5 And T = 45 Then
                x = 10.47
            End If
            If Y = 10 And T = 45 Then
                x = 10.81
            End If
            If Y = 10.5 And T = 45 Then
                x = 11.17
            End If
            If Y = 11 And T = 45 Then
                x = 11.54
            End If
            If Y = 11.5 And T = 45 Then
                x = 11.93
            End If
            If Y = 12 And T = 45 Then
                x = 12.32
            End If
            If Y = 12.5 And T = 45 Then
                x = 12.73
            End If
            If Y = 13 And T = 45 Then
                x = 13.15
            End If
            If Y = 13.5 And T = 45 Then
                x = 13.59
            End If
            If Y = 14 And T = 45 Then
                x = 14.04
            End If
            If Y = 14.5 And T = 45 Then
                x = 14.51
            End If
            If Y = 15 And T = 45 Then
                x = 14.99
            End If
            If Y = 15.5 And T = 45 Then
                x = 15.49
            End If
            If Y = 16 And T = 45 Then
                x = 16
            End If
            If Y = 16.5 And T = 45 Then
                x = 16.54
            End If
            If Y = 17 And T = 45 Then
                x = 17.08
            End If
            If Y = 17.5 And T = 45 Then
                x = 17.65
            End If
            If Y = 18 And T = 45 Then
                x = 18.22
            End If
            If Y = 18.5 And T = 45 Then
                x = 18.82
            End If
            If Y = 19 And T = 45 Then
                x = 19.43
            End If
            If Y = 19.5 And T = 45 Then
                x = 20.07
            End If
            If Y = 20 And T = 45 Then
                x = 20.71
            End If
            If Y = 20.5 And T = 45 Then
                x = 21.38
            End If
            If Y = 21 And T = 45 Then
                x = 22.06
            End If
            If Y = 21.5 And T = 45 Then
                x = 22.77
            End If
            If Y = 22 And T = 45 Then
                x = 23.48
            End If
            If Y = 22.5 And T = 45 Then
                x = 24.23
            End If
            If Y = 23 And T = 45 Then
                x = 24.98
            End If
            If Y = 23.5 And T = 45 Then
                x = 25.77
            End If
            If Y = 24 And T = 45 Then
                x = 26.57
            End If
            If Y = 24.5 And T = 45 Then
                x = 27.4
            End If
            If Y = 25 And T = 45 Then
                x = 28.24
            End If
            If Y = 25.5 And T = 45 Then
                x = 29.12
            End If
            If Y = 26 And T = 45 Then
                x = 30.01
            End If
            If Y = 26.5 And T = 45 Then
                x = 30.94
            End If
            If Y = 27 And T = 45 Then
                x = 31.87
            End If
            If Y = 27.5 And T = 45 Then
                x = 32.85
            End If
            If Y = 28 And T = 45 Then
                x = 33.83
            End If
            If Y = 28.5 And T = 45 Then
                x = 34.87
            End If
            If Y = 29 And T = 45 Then
                x = 35.91
            End If
            If Y = 29.5 And T = 45 Then
                x = 37.01
            End If
            ' Y = 30 with T = 45 gives 38.11, the value for d = 15. The same number is returned
            ' for (25, 40), (36, 51) and (40, 55).
            If Y = 30 And T = 45 Then
                x = 38.11
            End If
            If Y = 30.5 And T = 45 Then
                x = 39.27
            End If
            If Y = 31 And T = 45 Then
                x = 40.44
            End If
            If Y = 31.5 And T = 45 Then
                x = 41.67
            End If
            If Y = 32 And T = 45 Then
                x = 42.91
            End If
            If Y = 32.5 And T = 45 Then
                x = 44.22
            End If
            If Y = 33 And T = 45 Then
                x = 45.53
            End If
            If Y = 33.5 And T = 45 Then
                x = 46.92
            End If
            If Y = 34 And T = 45 Then
                x = 48.32
            End If
            If Y = 34.5 And T = 45 Then
                x = 49.81
            End If
            If Y = 35 And T = 45 Then
                x = 51.31
            End If
            If Y = 35.5 And T = 45 Then
                x = 52.53
            End If
            If Y = 36 And T = 45 Then
                x = 53.76
            End If
            If Y = 36.5 And T = 45 Then
                x = 55.13
            End If
            If Y = 37 And T = 45 Then
                x = 56.51
            End If
            If Y = 37.5 And T = 45 Then
                x = 58.05
            End If
            If Y = 38 And T = 45 Then
                x = 59.6
            End If
            If Y = 38.5 And T = 45 Then
                x = 61.36
            End If
            If Y = 39 And T = 45 Then
                x = 63.12
            End If
            If Y = 39.5 And T = 45 Then
                x = 65.13
            End If
            If Y = 40 And T = 45 Then
                x = 67.15
            End If
            If Y = 40.5 And T = 45 Then
                x = 69.73
            End If
            If Y = 41 And T = 45 Then
                x = 72.31
            End If
            If Y = 41.5 And T = 45 Then
                x = 75.18
            End If
            If Y = 42 And T = 45 Then
                x = 78.05
            End If
            If Y = 42.5 And T = 45 Then
                x = 81.26
            End If
            If Y = 43 And T = 45 Then
                x = 84.48
            End If
            If Y = 43.5 And T = 45 Then
                x = 88.11
            End If
            ' Y = 44 with T = 45 gives 91.74. Every value at or above d = 1 in this block also
            ' appears somewhere in T = 44, one unit lower in Y.
            If Y = 44 And T = 45 Then
                x = 91.74
            End If
            ' T = 46 has the two zero rows and then 87 non-zero rows from Y = 2 (6.05, d = 44) to
            ' Y = 45 (91.74). The Y = 2 value is 0.39 below the 6.44 of T = 45.
            If Y = 1 And T = 46 Then
                x = 0
            End If
            If Y = 1.5 And T = 46 Then
                x = 0
            End If
            If Y = 2 And T = 46 Then
                x = 6.05
            End If
            If Y = 2.5 And T = 46 Then
                x = 6.24
            End If
            If Y = 3 And T = 46 Then
                x = 6.44
            End If
            If Y = 3.5 And T = 46 Then
                x = 6.65
            End If
            If Y = 4 And T = 46 Then
                x = 6.86
            End If
            If Y = 4.5 And T = 46 Then
                x = 7.08
            End If
            If Y = 5 And T = 46 Then
                x = 7.31
            End If
            If Y = 5.5 And T = 46 Then
                x = 7.55
            End If
            If Y = 6 And T = 46 Then
                x = 7.8
            End If
            If Y = 6.5 And T = 46 Then
                x = 8.06
            End If
            If Y = 7 And T = 46 Then
                x = 8.32
            End If
            If Y = 7.5 And T = 46 Then
                x = 8.6
            End If
            If Y = 8 And T = 46 Then
                x = 8.88
            End If
            If Y = 8.5 And T = 46 Then
                x = 9.18
            End If
            If Y = 9 And T = 46 Then
                x = 9.48
            End If
            If Y = 9.5 And T = 46 Then
                x = 9.8
            End If
            If Y = 10 And T = 46 Then
                x = 10.13
            End If
            If Y = 10.5 And T = 46 Then
                x = 10.47
            End If
            If Y = 11 And T = 46 Then
                x = 10.81
            End If
            If Y = 11.5 And T = 46 Then
                x = 11.17
            End If
            If Y = 12 And T = 46 Then
                x = 11.54
            End If
            If Y = 12.5 And T = 46 Then
                x = 11.93
            End If
            If Y = 13 And T = 46 Then
                x = 12.32
            End If
            If Y = 13.5 And T = 46 Then
                x = 12.73
            End If
            If Y = 14 And T = 46 Then
                x = 13.15
            End If
            If Y = 14.5 And T = 46 Then
                x = 13.59
            End If
            If Y = 15 And T = 46 Then
                x = 14.04
            End If
            If Y = 15.5 And T = 46 Then
                x = 14.51
            End If
            ' Y = 16 with T = 46 gives 14.99, the value for d = 30. The same value is returned for
            ' (10, 40) and (20, 50), which shows the T − Y rule again.
            If Y = 16 And T = 46 Then
                x = 14.99
            End If
            If Y = 16.5 And T = 46 Then
                x = 15.49
            End If
            If Y = 17 And T = 46 Then
                x = 16
            End If
            If Y = 17.5 And T = 46 Then
                x = 16.54
            End If
            If Y = 18 And T = 46 Then
                x = 17.08
            End If
            If Y = 18.5 And T = 46 Then
                x = 17.65
            End If
            If Y = 19 And T = 46 Then
                x = 18.22
            End If
            If Y = 19.5 And T = 46 Then
                x = 18.82
            End If
            If Y = 20 And T = 46 Then
                x = 19.43
            End If
            If Y = 20.5 And T = 46 Then
                x = 20.07
            End If
            If Y = 21 And T = 46 Then
                x = 20.71
            End If
            If Y = 21.5 And T = 46 Then
                x = 21.38
            End If
            If Y = 22 And T = 46 Then
                x = 22.06
            End If
            If Y = 22.5 And T = 46 Then
                x = 22.77
            End If
            If Y = 23 And T = 46 Then
                x = 23.48
            End If
            If Y = 23.5 And T = 46 Then
                x = 24.23
            End If
            If Y = 24 And T = 46 Then
                x = 24.98
            End If
            If Y = 24.5 And T = 46 Then
                x = 25.77
            End If
            If Y = 25 And T = 46 Then
                x = 26.57
            End If
            If Y = 25.5 And T = 46 Then
                x = 27.4
            End If
            If Y = 26 And T = 46 Then
                x = 28.24
            End If
            If Y = 26.5 And T = 46 Then
                x = 29.12
            End If
            If Y = 27 And T = 46 Then
                x = 30.01
            End If
            If Y = 27.5 And T = 46 Then
                x = 30.94
            End If
            If Y = 28 And T = 46 Then
                x = 31.87
            End If
            If Y = 28.5 And T = 46 Then
                x = 32.85
            End If
            If Y = 29 And T = 46 Then
                x = 33.83
            End If
            If Y = 29.5 And T = 46 Then
                x = 34.87
            End If
            If Y = 30 And T = 46 Then
                x = 35.91
            End If
            If Y = 30.5 And T = 46 Then
                x = 37.01
            End If
            If Y = 31 And T = 46 Then
                x = 38.11
            End If
            If Y = 31.5 And T = 46 Then
                x = 39.27
            End If
            If Y = 32 And T = 46 Then
                x = 40.44
            End If
            If Y = 32.5 And T = 46 Then
                x = 41.67
            End If
            If Y = 33 And T = 46 Then
                x = 42.91
            End If
            If Y = 33.5 And T = 46 Then
                x = 44.22
            End If
            If Y = 34 And T = 46 Then
                x = 45.53
            End If
            If Y = 34.5 And T = 46 Then
                x = 46.92
            End If
            If Y = 35 And T = 46 Then
                x = 48.32
            End If
            If Y = 35.5 And T = 46 Then
                x = 49.81
            End If
            If Y = 36 And T = 46 Then
                x = 51.31
            End If
            If Y = 36.5 And T = 46 Then
                x = 52.53
            End If
            If Y = 37 And T = 46 Then
                x = 53.76
            End If
            If Y = 37.5 And T = 46 Then
                x = 55.13
            End If
            If Y = 38 And T = 46 Then
                x = 56.51
            End If
            If Y = 38.5 And T = 46 Then
                x = 58.05
            End If
            If Y = 39 And T = 46 Then
                x = 59.6
            End If
            If Y = 39.5 And T = 46 Then
                x = 61.36
            End If
            If Y = 40 And T = 46 Then
                x = 63.12
            End If
            If Y = 40.5 And T = 46 Then
                x = 65.13
            End If
            If Y = 41 And T = 46 Then
                x = 67.15
            End If
            If Y = 41.5 And T = 46 Then
                x = 69.73
            End If
            If Y = 42 And T = 46 Then
                x = 72.31
            End If
            If Y = 42.5 And T = 46 Then
                x = 75.18
            End If
            If Y = 43 And T = 46 Then
                x = 78.05
            End If
            If Y = 43.5 And T = 46 Then
                x = 81.26
            End If
            If Y = 44 And T = 46 Then
                x = 84.48
            End If
            If Y = 44.5 And T = 46 Then
                x = 88.11
            End If
            ' Y = 45 with T = 46 gives 91.74. Y = 45.5 or more with T = 46 returns 0.
            If Y = 45 And T = 46 Then
                x = 91.74
            End If
            ' T = 47 has the two zero rows and then 89 non-zero rows from Y = 2 (5.7, d = 45) to Y
            ' = 46 (91.74). Its Y = 2.5 value, 5.87, is the value for d = 44.5.
            If Y = 1 And T = 47 Then
                x = 0
            End If
            If Y = 1.5 And T = 47 Then
                x = 0
            End If
            If Y = 2 And T = 47 Then
                x = 5.7
            End If
            If Y = 2.5 And T = 47 Then
                x = 5.87
            End If
            If Y = 3 And T = 47 Then
                x = 6.05
            End If
            If Y = 3.5 And T = 47 Then
                x = 6.24
            End If
            If Y = 4 And T = 47 Then
                x = 6.44
            End If
            If Y = 4.5 And T = 47 Then
                x = 6.65
            End If
            If Y = 5 And T = 47 Then
                x = 6.86
            End If
            If Y = 5.5 And T = 47 Then
                x = 7.08
            End If
            If Y = 6 And T = 47 Then
                x = 7.31
            End If
            If Y = 6.5 And T = 47 Then
                x = 7.55
            End If
            If Y = 7 And T = 47 Then
                x = 7.8
            End If
            If Y = 7.5 And T = 47 Then
                x = 8.06
            End If
            If Y = 8 And T = 47 Then
                x = 8.32
            End If
            If Y = 8.5 And T = 47 Then
                x = 8.6
            End If
            If Y = 9 And T = 47 Then
                x = 8.88
            End If
            If Y = 9.5 And T = 47 Then
                x = 9.18
            End If
            If Y = 10 And T = 47 Then
                x = 9.48
            End If
            If Y = 10.5 And T = 47 Then
                x = 9.8
            End If
            If Y = 11 And T = 47 Then
                x = 10.13
            End If
            If Y = 11.5 And T = 47 Then
                x = 10.47
            End If
            If Y = 12 And T = 47 Then
                x = 10.81
            End If
            If Y = 12.5 And T = 47 Then
                x = 11.17
            End If
            If Y = 13 And T = 47 Then
                x = 11.54
            End If
            If Y = 13.5 And T = 47 Then
                x = 11.93
            End If
            If Y = 14 And T = 47 Then
                x = 12.32
            End If
            If Y = 14.5 And T = 47 Then
                x = 12.73
            End If
            If Y = 15 And T = 47 Then
                x = 13.15
            End If
            If Y = 15.5 And T = 47 Then
                x = 13.59
            End If
            If Y = 16 And T = 47 Then
                x = 14.04
            End If
            If Y = 16.5 And T = 47 Then
                x = 14.51
            End If
            If Y = 17 And T = 47 Then
                x = 14.99
            End If
            If Y = 17.5 And T = 47 Then
                x = 15.49
            End If
            If Y = 18 And T = 47 Then
                x = 16
            End If
            If Y = 18.5 And T = 47 Then
                x = 16.54
            End If
            If Y = 19 And T = 47 Then
                x = 17.08
            End If
            If Y = 19.5 And T = 47 Then
                x = 17.65
            End If
            If Y = 20 And T = 47 Then
                x = 18.22
            End If
            If Y = 20.5 And T = 47 Then
                x = 18.82
            End If
            If Y = 21 And T = 47 Then
                x = 19.43
            End If
            If Y = 21.5 And T = 47 Then
                x = 20.07
            End If
            If Y = 22 And T = 47 Then
                x = 20.71
            End If
            If Y = 22.5 And T = 47 Then
                x = 21.38
            End If
            If Y = 23 And T = 47 Then
                x = 22.06
            End If
            If Y = 23.5 And T = 47 Then
                x = 22.77
            End If
            If Y = 24 And T = 47 Then
                x = 23.48
            End If
            If Y = 24.5 And T = 47 Then
                x = 24.23
            End If
            If Y = 25 And T = 47 Then
                x = 24.98
            End If
            If Y = 25.5 And T = 47 Then
                x = 25.77
            End If
            If Y = 26 And T = 47 Then
                x = 26.57
            End If
            If Y = 26.5 And T = 47 Then
                x = 27.4
            End If
            If Y = 27 And T = 47 Then
                x = 28.24
            End If
            If Y = 27.5 And T = 47 Then
                x = 29.12
            End If
            If Y = 28 And T = 47 Then
                x = 30.01
            End If
            If Y = 28.5 And T = 47 Then
                x = 30.94
            End If
            If Y = 29 And T = 47 Then
                x = 31.87
            End If
            If Y = 29.5 And T = 47 Then
                x = 32.85
            End If
            ' Y = 30 with T = 47 gives 33.83, the value for d = 17. T = 40 stores the same 33.83
            ' at Y = 23.
            If Y = 30 And T = 47 Then
                x = 33.83
            End If
            If Y = 30.5 And T = 47 Then
                x = 34.87
            End If
            If Y = 31 And T = 47 Then
                x = 35.91
            End If
            If Y = 31.5 And T = 47 Then
                x = 37.01
            End If
            If Y = 32 And T = 47 Then
                x = 38.11
            End If
            If Y = 32.5 And T = 47 Then
                x = 39.27
            End If
            If Y = 33 And T = 47 Then
                x = 40.44
            End If
            If Y = 33.5 And T = 47 Then
                x = 41.67
            End If
            If Y = 34 And T = 47 Then
                x = 42.91
            End If
            If Y = 34.5 And T = 47 Then
                x = 44.22
            End If
            If Y = 35 And T = 47 Then
                x = 45.53
            End If
            If Y = 35.5 And T = 47 Then
                x = 46.92
            End If
            If Y = 36 And T = 47 Then
                x = 48.32
            End If
            If Y = 36.5 And T = 47 Then
                x = 49.81
            End If
            If Y = 37 And T = 47 Then
                x = 51.31
            End If
            If Y = 37.5 And T = 47 Then
                x = 52.53
            End If
            If Y = 38 And T = 47 Then
                x = 53.76
            End If
            If Y = 38.5 And T = 47 Then
                x = 55.13
            End If
            If Y = 39 And T = 47 Then
                x = 56.51
            End If
            If Y = 39.5 And T = 47 Then
                x = 58.05
            End If
            If Y = 40 And T = 47 Then
                x = 59.6
            End If
            If Y = 40.5 And T = 47 Then
                x = 61.36
            End If
            If Y = 41 And T = 47 Then
                x = 63.12
            End If
            If Y = 41.5 And T = 47 Then
                x = 65.13
            End If
            If Y = 42 And T = 47 Then
                x = 67.15
            End If
            If Y = 42.5 And T = 47 Then
                x = 69.73
            End If
            If Y = 43 And T = 47 Then
                x = 72.31
            End If
            If Y = 43.5 And T = 47 Then
                x = 75.18
            End If
            If Y = 44 And T = 47 Then
                x = 78.05
            End If
            If Y = 44.5 And T = 47 Then
                x = 81.26
            End If
            If Y = 45 And T = 47 Then
                x = 84.48
            End If
            If Y = 45.5 And T = 47 Then
                x = 88.11
            End If
            ' Y = 46 with T = 47 gives 91.74. With T = 47, Y = 46.5 and Y = 47 have no rows and
            ' return 0.
            If Y = 46 And T = 47 Then
                x = 91.74
            End If
            ' T = 48 has the two zero rows and then 91 non-zero rows from Y = 2 (5.37, d = 46) to
            ' Y = 47 (91.74). The Y = 2 value is 0.33 below T = 47's 5.7.
            If Y = 1 And T = 48 Then
                x = 0
            End If
            If Y = 1.5 And T = 48 Then
                x = 0
            End If
            If Y = 2 And T = 48 Then
                x = 5.37
            End If
            If Y = 2.5 And T = 48 Then
                x = 5.53
            End If
            If Y = 3 And T = 48 Then
                x = 5.7
            End If
            If Y = 3.5 And T = 48 Then
                x = 5.87
            End If
            If Y = 4 And T = 48 Then
                x = 6.05
            End If
            If Y = 4.5 And T = 48 Then
                x = 6.24
            End If
            If Y = 5 And T = 48 Then
                x = 6.44
            End If
            If Y = 5.5 And T = 48 Then
                x = 6.65
            End If
            If Y = 6 And T = 48 Then
                x = 6.86
            End If
            If Y = 6.5 And T = 48 Then
                x = 7.08
            End If
            If Y = 7 And T = 48 Then
                x = 7.31
            End If
            If Y = 7.5 And T = 48 Then
                x = 7.55
            End If
            If Y = 8 And T = 48 Then
                x = 7.8
            End If
            If Y = 8.5 And T = 48 Then
                x = 8.06
            End If
            If Y = 9 And T = 48 Then
                x = 8.32
            End If
            If Y = 9.5 And T = 48 Then
                x = 8.6
            End If
            If Y = 10 And T = 48 Then
                x = 8.88
            End If
            If Y = 10.5 And T = 48 Then
                x = 9.18
            End If
            If Y = 11 And T = 48 Then
                x = 9.48
            End If
            If Y = 11.5 And T = 48 Then
                x = 9.8
            End If
            If Y = 12 And T = 48 Then
                x = 10.13
            End If
            If Y = 12.5 And T = 48 Then
                x = 10.47
            End If
            If Y = 13 And T = 48 Then
                x = 10.81
            End If
            If Y = 13.5 And T = 48 Then
                x = 11.17
            End If
            If Y = 14 And T = 48 Then
                x = 11.54
            End If
            If Y = 14.5 And T = 48 Then
                x = 11.93
            End If
            If Y = 15 And T = 48 Then
                x = 12.32
            End If
            If Y = 15.5 And T = 48 Then
                x = 12.73
            End If
            If Y = 16 And T = 48 Then
                x = 13.15
            End If
            If Y = 16.5 And T = 48 Then
                x = 13.59
            End If
            If Y = 17 And T = 48 Then
                x = 14.04
            End If
            If Y = 17.5 And T = 48 Then
                x = 14.51
            End If
            If Y = 18 And T = 48 Then
                x = 14.99
            End If
            If Y = 18.5 And T = 48 Then
                x = 15.49
            End If
            If Y = 19 And T = 48 Then
                x = 16
            End If
            If Y = 19.5 And T = 48 Then
                x = 16.54
            End If
            If Y = 20 And T = 48 Then
                x = 17.08
            End If
            If Y = 20.5 And T = 48 Then
                x = 17.65
            End If
            If Y = 21 And T = 48 Then
                x = 18.22
            End If
            If Y = 21.5 And T = 48 Then
                x = 18.82
            End If
            If Y = 22 And T = 48 Then
                x = 19.43
            End If
            If Y = 22.5 And T = 48 Then
                x = 20.07
            End If
            If Y = 23 And T = 48 Then
                x = 20.71
            End If
            If Y = 23.5 And T = 48 Then
                x = 21.38
            End If
            If Y = 24 And T = 48 Then
                x = 22.06
            End If
            If Y = 24.5 And T = 48 Then
                x = 22.77
            End If
            If Y = 25 And T = 48 Then
                x = 23.48
            End If
            If Y = 25.5 And T = 48 Then
                x = 24.23
            End If
            If Y = 26 And T = 48 Then
                x = 24.98
            End If
            If Y = 26.5 And T = 48 Then
                x = 25.77
            End If
            If Y = 27 And T = 48 Then
                x = 26.57
            End If
            If Y = 27.5 And T = 48 Then
                x = 27.4
            End If
            ' Y = 28 with T = 48 gives 28.24, the value for d = 20, the same as Y = 20 with T =
            ' 40. A caller moving Y and T up together by whole units keeps getting the same factor
            ' in this range.
            If Y = 28 And T = 48 Then
                x = 28.24
            End If
            If Y = 28.5 And T = 48 Then
                x = 29.12
            End If
            If Y = 29 And T = 48 Then
                x = 30.01
            End If
            If Y = 29.5 And T = 48 Then
                x = 30.94
            End If
            If Y = 30 And T = 48 Then
                x = 31.87
            End If
            If Y = 30.5 And T = 48 Then
                x = 32.85
            End If
            If Y = 31 And T = 48 Then
                x = 33.83
            End If
            If Y = 31.5 And T = 48 Then
                x = 34.87
            End If
            If Y = 32 And T = 48 Then
                x = 35.91
            End If
            If Y = 32.5 And T = 48 Then
                x = 37.01
            End If
            If Y = 33 And T = 48 Then
                x = 38.11
            End If
            If Y = 33.5 And T = 48 Then
                x = 39.27
            End If
            If Y = 34 And T = 48 Then
                x = 40.44
            End If
            If Y = 34.5 And T = 48 Then
                x = 41.67
            End If
            If Y = 35 And T = 48 Then
                x = 42.91
            End If
            If Y = 35.5 And T = 48 Then
                x = 44.22
            End If
            If Y = 36 And T = 48 Then
                x = 45.53
            End If
            If Y = 36.5 And T = 48 Then
                x = 46.92
            End If
            If Y = 37 And T = 48 Then
                x = 48.32
            End If
            If Y = 37.5 And T = 48 Then
                x = 49.81
            End If
            If Y = 38 And T = 48 Then
                x = 51.31
            End If
            If Y = 38.5 And T = 48 Then
                x = 52.53
            End If
            If Y = 39 And T = 48 Then
                x = 53.76
            End If
            If Y = 39.5 And T = 48 Then
                x = 55.13
            End If
            If Y = 40 And T = 48 Then
                x = 56.51
            End If
            If Y = 40.5 And T = 48 Then
                x = 58.05
            End If
            If Y = 41 And T = 48 Then
                x = 59.6
            End If
            If Y = 41.5 And T = 48 Then
                x = 61.36
            End If
            If Y = 42 And T = 48 Then
                x = 63.12
            End If
            If Y = 42.5 And T = 48 Then
                x = 65.13
            End If
            If Y = 43 And T = 48 Then
                x = 67.15
            End If
            If Y = 43.5 And T = 48 Then
                x = 69.73
            End If
            If Y = 44 And T = 48 Then
                x = 72.31
            End If
            If Y = 44.5 And T = 48 Then
                x = 75.18
            End If
            If Y = 45 And T = 48 Then
                x = 78.05
            End If
            If Y = 45.5 And T = 48 Then
                x = 81.26
            End If
            If Y = 46 And T = 48 Then
                x = 84.48
            End If
            If Y = 46.5 And T = 48 Then
                x = 88.11
            End If
            ' Y = 47 with T = 48 gives 91.74. The rows below hold 88.11 and 84.48, unchanged from
            ' T = 40.
            If Y = 47 And T = 48 Then
                x = 91.74
            End If
            ' T = 49 has the two zero rows and then 93 non-zero rows from Y = 2 (5.06, d = 47) to
            ' Y = 48 (91.74). Its Y = 2.5 row, 5.21, is the value for d = 46.5.
            If Y = 1 And T = 49 Then
                x = 0
            End If
            If Y = 1.5 And T = 49 Then
                x = 0
            End If
            If Y = 2 And T = 49 Then
                x = 5.06
            End If
            If Y = 2.5 And T = 49 Then
                x = 5.21
            End If
            If Y = 3 And T = 49 Then
                x = 5.37
            End If
            If Y = 3.5 And T = 49 Then
                x = 5.53
            End If
            If Y = 4 And T = 49 Then
                x = 5.7
            End If
            If Y = 4.5 And T = 49 Then
                x = 5.87
            End If
            If Y = 5 And T = 49 Then
                x = 6.05
            End If
            If Y = 5.5 And T = 49 Then
                x = 6.24
            End If
            If Y = 6 And T = 49 Then
                x = 6.44
            End If
            If Y = 6.5 And T = 49 Then
                x = 6.65
            End If
            If Y = 7 And T = 49 Then
                x = 6.86
            End If
            If Y = 7.5 And T = 49 Then
                x = 7.08
            End If
            If Y = 8 And T = 49 Then
                x = 7.31
            End If
            If Y = 8.5 And T = 49 Then
                x = 7.55
            End If
            If Y = 9 And T = 49 Then
                x = 7.8
            End If
            If Y = 9.5 And T = 49 Then
                x = 8.06
            End If
            If Y = 10 And T = 49 Then
                x = 8.32
            End If
            If Y = 10.5 And T = 49 Then
                x = 8.6
            End If
            If Y = 11 And T = 49 Then
                x = 8.88
            End If
            If Y = 11.5 And T = 49 Then
                x = 9.18
            End If
            If Y = 12 And T = 49 Then
                x = 9.48
            End If
            If Y = 12.5 And T = 49 Then
                x = 9.8
            End If
            If Y = 13 And T = 49 Then
                x = 10.13
            End If
            If Y = 13.5 And T = 49 Then
                x = 10.47
            End If
            If Y = 14 And T = 49 Then
                x = 10.81
            End If
            If Y = 14.5 And T = 49 Then
                x = 11.17
            End If
            If Y = 15 And T = 49 Then
                x = 11.54
            End If
            If Y = 15.5 And T = 49 Then
                x = 11.93
            End If
            If Y = 16 And T = 49 Then
                x = 12.32
            End If
            If Y = 16.5 And T = 49 Then
                x = 12.73
            End If
            If Y = 17 And T = 49 Then
                x = 13.15
            End If
            If Y = 17.5 And T = 49 Then
                x = 13.59
            End If
            If Y = 18 And T = 49 Then
                x = 14.04
            End If
            If Y = 18.5 And T = 49 Then
                x = 14.51
            End If
            If Y = 19 And T = 49 Then
                x = 14.99
            End If
            If Y = 19.5 And T = 49 Then
                x = 15.49
            End If
            If Y = 20 And T = 49 Then
                x = 16
            End If
            If Y = 20.5 And T = 49 Then
                x = 16.54
            End If
            If Y = 21 And T = 49 Then
                x = 17.08
            End If
            If Y = 21.5 And T = 49 Then
                x = 17.65
            End If
            If Y = 22 And T = 49 Then
                x = 18.22
            End If
            If Y = 22.5 And T = 49 Then
                x = 18.82
            End If
            If Y = 23 And T = 49 Then
                x = 19.43
            End If
            If Y = 23.5 And T = 49 Then
                x = 20.07
            End If
            If Y = 24 And T = 49 Then
                x = 20.71
            End If
            If Y = 24.5 And T = 49 Then
                x = 21.38
            End If
            If Y = 25 And T = 49 Then
                x = 22.06
            End If
            If Y = 25.5 And T = 49 Then
                x = 22.77
            End If
            If Y = 26 And T = 49 Then
                x = 23.48
            End If
            If Y = 26.5 And T = 49 Then
                x = 24.23
            End If
            If Y = 27 And T = 49 Then
                x = 24.98
            End If
            If Y = 27.5 And T = 49 Then
                x = 25.77
            End If
            If Y = 28 And T = 49 Then
                x = 26.57
            End If
            If Y = 28.5 And T = 49 Then
                x = 27.4
            End If
            If Y = 29 And T = 49 Then
                x = 28.24
            End If
            If Y = 29.5 And T = 49 Then
                x = 29.12
            End If
            If Y = 30 And T = 49 Then
                x = 30.01
            End If
            If Y = 30.5 And T = 49 Then
                x = 30.94
            End If
            If Y = 31 And T = 49 Then
                x = 31.87
            End If
            If Y = 31.5 And T = 49 Then
                x = 32.85
            End If
            If Y = 32 And T = 49 Then
                x = 33.83
            End If
            If Y = 32.5 And T = 49 Then
                x = 34.87
            End If
            If Y = 33 And T = 49 Then
                x = 35.91
            End If
            If Y = 33.5 And T = 49 Then
                x = 37.01
            End If
            If Y = 34 And T = 49 Then
                x = 38.11
            End If
            If Y = 34.5 And T = 49 Then
                x = 39.27
            End If
            If Y = 35 And T = 49 Then
                x = 40.44
            End If
            If Y = 35.5 And T = 49 Then
                x = 41.67
            End If
            If Y = 36 And T = 49 Then
                x = 42.91
            End If
            If Y = 36.5 And T = 49 Then
                x = 44.22
            End If
            If Y = 37 And T = 49 Then
                x = 45.53
            End If
            If Y = 37.5 And T = 49 Then
                x = 46.92
            End If
            If Y = 38 And T = 49 Then
                x = 48.32
            End If
            If Y = 38.5 And T = 49 Then
                x = 49.81
            End If
            ' Y = 39 with T = 49 gives 51.31, the value for d = 10, the same as (30, 40) and (31,
            ' 41). The d = 10 value is fixed across every block from T = 40 to 55.
            If Y = 39 And T = 49 Then
                x = 51.31
            End If
            If Y = 39.5 And T = 49 Then
                x = 52.53
            End If
            If Y = 40 And T = 49 Then
                x = 53.76
            End If
            If Y = 40.5 And T = 49 Then
                x = 55.13
            End If
            If Y = 41 And T = 49 Then
                x = 56.51
            End If
            If Y = 41.5 And T = 49 Then
                x = 58.05
            End If
            If Y = 42 And T = 49 Then
                x = 59.6
            End If
            If Y = 42.5 And T = 49 Then
                x = 61.36
            End If
            If Y = 43 And T = 49 Then
                x = 63.12
            End If
            If Y = 43.5 And T = 49 Then
                x = 65.13
            End If
            If Y = 44 And T = 49 Then
                x = 67.15
            End If
            If Y = 44.5 And T = 49 Then
                x = 69.73
            End If
            If Y = 45 And T = 49 Then
                x = 72.31
            End If
            If Y = 45.5 And T = 49 Then
                x = 75.18
            End If
            If Y = 46 And T = 49 Then
                x = 78.05
            End If
            If Y = 46.5 And T = 49 Then
                x = 81.26
            End If
            If Y = 47 And T = 49 Then
                x = 84.48
            End If
            If Y = 47.5 And T = 49 Then
                x = 88.11
            End If
            ' Y = 48 with T = 49 gives 91.74. Y = 48.5 with T = 49 returns 0.
            If Y = 48 And T = 49 Then
                x = 91.74
            End If
            ' T = 50 has the two zero rows and then 95 non-zero rows from Y = 2 (4.78, d = 48) to
            ' Y = 49 (91.74). The Y = 2 value is 0.28 below T = 49's 5.06.
            If Y = 1 And T = 50 Then
                x = 0
            End If
            If Y = 1.5 And T = 50 Then
                x = 0
            End If
            If Y = 2 And T = 50 Then
                x = 4.78
            End If
            If Y = 2.5 And T = 50 Then
                x = 4.92
            End If
            If Y = 3 And T = 50 Then
                x = 5.06
            End If
            If Y = 3.5 And T = 50 Then
                x = 5.21
            End If
            If Y = 4 And T = 50 Then
                x = 5.37
            End If
            If Y = 4.5 And T = 50 Then
                x = 5.53
            End If
            If Y = 5 And T = 50 Then
                x = 5.7
            End If
            If Y = 5.5 And T = 50 Then
                x = 5.87
            End If
            If Y = 6 And T = 50 Then
                x = 6.05
            End If
            If Y = 6.5 And T = 50 Then
                x = 6.24
            End If
            If Y = 7 And T = 50 Then
                x = 6.44
            End If
            If Y = 7.5 And T = 50 Then
                x = 6.65
            End If
            If Y = 8 And T = 50 Then
                x = 6.86
            End If
            If Y = 8.5 And T = 50 Then
                x = 7.08
            End If
            If Y = 9 And T = 50 Then
                x = 7.31
            End If
            If Y = 9.5 And T = 50 Then
                x = 7.55
            End If
            If Y = 10 And T = 50 Then
                x = 7.8
            End If
            If Y = 10.5 And T = 50 Then
                x = 8.06
            End If
            If Y = 11 And T = 50 Then
                x = 8.32
            End If
            If Y = 11.5 And T = 50 Then
                x = 8.6
            End If
            If Y = 12 And T = 50 Then
                x = 8.88
            End If
            If Y = 12.5 And T = 50 Then
                x = 9.18
            End If
            If Y = 13 And T = 50 Then
                x = 9.48
            End If
            If Y = 13.5 And T = 50 Then
                x = 9.8
            End If
            If Y = 14 And T = 50 Then
                x = 10.13
            End If
            If Y = 14.5 And T = 50 Then
                x = 10.47
            End If
            If Y = 15 And T = 50 Then
                x = 10.81
            End If
            If Y = 15.5 And T = 50 Then
                x = 11.17
            End If
            If Y = 16 And T = 50 Then
                x = 11.54
            End If
            If Y = 16.5 And T = 50 Then
                x = 11.93
            End If
            If Y = 17 And T = 50 Then
                x = 12.32
            End If
            If Y = 17.5 And T = 50 Then
                x = 12.73
            End If
            If Y = 18 And T = 50 Then
                x = 13.15
            End If
            If Y = 18.5 And T = 50 Then
                x = 13.59
            End If
            If Y = 19 And T = 50 Then
                x = 14.04
            End If
            If Y = 19.5 And T = 50 Then
                x = 14.51
            End If
            ' Y = 20 with T = 50 gives 14.99, the value for d = 30. Down the Y = 20 column, each
            ' block from T = 40 to here moves one d step, from 28.24 at T = 40 down to 14.99.
            If Y = 20 And T = 50 Then
                x = 14.99
            End If
            If Y = 20.5 And T = 50 Then
                x = 15.49
            End If
            If Y = 21 And T = 50 Then
                x = 16
            End If
            If Y = 21.5 And T = 50 Then
                x = 16.54
            End If
            If Y = 22 And T = 50 Then
                x = 17.08
            End If
            If Y = 22.5 And T = 50 Then
                x = 17.65
            End If
            If Y = 23 And T = 50 Then
                x = 18.22
            End If
            If Y = 23.5 And T = 50 Then
                x = 18.82
            End If
            If Y = 24 And T = 50 Then
                x = 19.43
            End If
            If Y = 24.5 And T = 50 Then
                x = 20.07
            End If
            If Y = 25 And T = 50 Then
                x = 20.71
            End If
            If Y = 25.5 And T = 50 Then
                x = 21.38
            End If
            If Y = 26 And T = 50 Then
                x = 22.06
            End If
            If Y = 26.5 And T = 50 Then
                x = 22.77
            End If
            If Y = 27 And T = 50 Then
                x = 23.48
            End If
            If Y = 27.5 And T = 50 Then
                x = 24.23
            End If
            If Y = 28 And T = 50 Then
                x = 24.98
            End If
            If Y = 28.5 And T = 50 Then
                x = 25.77
            End If
            If Y = 29 And T = 50 Then
                x = 26.57
            End If
            If Y = 29.5 And T = 50 Then
                x = 27.4
            End If
            If Y = 30 And T = 50 Then
                x = 28.24
            End If
            If Y = 30.5 And T = 50 Then
                x = 29.12
            End If
            If Y = 31 And T = 50 Then
                x = 30.01
            End If
            If Y = 31.5 And T = 50 Then
                x = 30.94
            End If
            If Y = 32 And T = 50 Then
                x = 31.87
            End If
            If Y = 32.5 And T = 50 Then
                x = 32.85
            End If
            If Y = 33 And T = 50 Then
                x = 33.83
            End If
            If Y = 33.5 And T = 50 Then
                x = 34.87
            End If
            If Y = 34 And T = 50 Then
                x = 35.91
            End If
            If Y = 34.5 And T = 50 Then
                x = 37.01
            End If
            If Y = 35 And T = 50 Then
                x = 38.11
            End If
            If Y = 35.5 And T = 50 Then
                x = 39.27
            End If
            If Y = 36 And T = 50 Then
                x = 40.44
            End If
            If Y = 36.5 And T = 50 Then
                x = 41.67
            End If
            If Y = 37 And T = 50 Then
                x = 42.91
            End If
            If Y = 37.5 And T = 50 Then
                x = 44.22
            End If
            If Y = 38 And T = 50 Then
                x = 45.53
            End If
            If Y = 38.5 And T = 50 Then
                x = 46.92
            End If
            If Y = 39 And T = 50 Then
                x = 48.32
            End If
            If Y = 39.5 And T = 50 Then
                x = 49.81
            End If
            If Y = 40 And T = 50 Then
                x = 51.31
            End If
            If Y = 40.5 And T = 50 Then
                x = 52.53
            End If
            If Y = 41 And T = 50 Then
                x = 53.76
            End If
            If Y = 41.5 And T = 50 Then
                x = 55.13
            End If
            If Y = 42 And T = 50 Then
                x = 56.51
            End If
            If Y = 42.5 And T = 50 Then
                x = 58.05
            End If
            If Y = 43 And T = 50 Then
                x = 59.6
            End If
            If Y = 43.5 And T = 50 Then
                x = 61.36
            End If
            If Y = 44 And T = 50 Then
                x = 63.12
            End If
            If Y = 44.5 And T = 50 Then
                x = 65.13
            End If
            If Y = 45 And T = 50 Then
                x = 67.15
            End If
            If Y = 45.5 And T = 50 Then
                x = 69.73
            End If
            If Y = 46 And T = 50 Then
                x = 72.31
            End If
            If Y = 46.5 And T = 50 Then
                x = 75.18
            End If
            If Y = 47 And T = 50 Then
                x = 78.05
            End If
            If Y = 47.5 And T = 50 Then
                x = 81.26
            End If
            If Y = 48 And T = 50 Then
                x = 84.48
            End If
            If Y = 48.5 And T = 50 Then
                x = 88.11
            End If
            ' Y = 49 with T = 50 gives 91.74. Every block's top row returns this same value, so Y
            ' = T − 1 alone does not identify the block from the result.
            If Y = 49 And T = 50 Then
                x = 91.74
            End If
            ' T = 51 has the two zero rows and then 97 non-zero rows from Y = 2 (4.53, d = 49) to
            ' Y = 50 (91.74). Its Y = 2.5 value, 4.65, is the value for d = 48.5.
            If Y = 1 And T = 51 Then
                x = 0
            End If
            If Y = 1.5 And T = 51 Then
                x = 0
            End If
            If Y = 2 And T = 51 Then
                x = 4.53
            End If
            If Y = 2.5 And T = 51 Then
                x = 4.65
            End If
            If Y = 3 And T = 51 Then
                x = 4.78
            End If
            If Y = 3.5 And T = 51 Then
                x = 4.92
            End If
            If Y = 4 And T = 51 Then
                x = 5.06
            End If
            If Y = 4.5 And T = 51 Then
                x = 5.21
            End If
            If Y = 5 And T = 51 Then
                x = 5.37
            End If
            If Y = 5.5 And T = 51 Then
                x = 5.53
            End If
            If Y = 6 And T = 51 Then
                x = 5.7
            End If
            If Y = 6.5 And T = 51 Then
                x = 5.87
            End If
            If Y = 7 And T = 51 Then
                x = 6.05
            End If
            If Y = 7.5 And T = 51 Then
                x = 6.24
            End If
            If Y = 8 And T = 51 Then
                x = 6.44
            End If
            If Y = 8.5 And T = 51 Then
                x = 6.65
            End If
            If Y = 9 And T = 51 Then
                x = 6.86
            End If
            If Y = 9.5 And T = 51 Then
                x = 7.08
            End If
            If Y = 10 And T = 51 Then
                x = 7.31
            End If
            If Y = 10.5 And T = 51 Then
                x = 7.55
            End If
            If Y = 11 And T = 51 Then
                x = 7.8
            End If
            If Y = 11.5 And T = 51 Then
                x = 8.06
            End If
            If Y = 12 And T = 51 Then
                x = 8.32
            End If
            If Y = 12.5 And T = 51 Then
                x = 8.6
            End If
            If Y = 13 And T = 51 Then
                x = 8.88
            End If
            If Y = 13.5 And T = 51 Then
                x = 9.18
            End If
            If Y = 14 And T = 51 Then
                x = 9.48
            End If
            If Y = 14.5 And T = 51 Then
                x = 9.8
            End If
            If Y = 15 And T = 51 Then
                x = 10.13
            End If
            If Y = 15.5 And T = 51 Then
                x = 10.47
            End If
            If Y = 16 And T = 51 Then
                x = 10.81
            End If
            If Y = 16.5 And T = 51 Then
                x = 11.17
            End If
            If Y = 17 And T = 51 Then
                x = 11.54
            End If
            If Y = 17.5 And T = 51 Then
                x = 11.93
            End If
            If Y = 18 And T = 51 Then
                x = 12.32
            End If
            If Y = 18.5 And T = 51 Then
                x = 12.73
            End If
            If Y = 19 And T = 51 Then
                x = 13.15
            End If
            If Y = 19.5 And T = 51 Then
                x = 13.59
            End If
            If Y = 20 And T = 51 Then
                x = 14.04
            End If
            If Y = 20.5 And T = 51 Then
                x = 14.51
            End If
            If Y = 21 And T = 51 Then
                x = 14.99
            End If
            If Y = 21.5 And T = 51 Then
                x = 15.49
            End If
            If Y = 22 And T = 51 Then
                x = 16
            End If
            If Y = 22.5 And T = 51 Then
                x = 16.54
            End If
            If Y = 23 And T = 51 Then
                x = 17.08
            End If
            If Y = 23.5 And T = 51 Then
                x = 17.65
            End If
            If Y = 24 And T = 51 Then
                x = 18.22
            End If
            If Y = 24.5 And T = 51 Then
                x = 18.82
            End If
            If Y = 25 And T = 51 Then
                x = 19.43
            End If
            If Y = 25.5 And T = 51 Then
                x = 20.07
            End If
            If Y = 26 And T = 51 Then
                x = 20.71
            End If
            If Y = 26.5 And T = 51 Then
                x = 21.38
            End If
            If Y = 27 And T = 51 Then
                x = 22.06
            End If
            If Y = 27.5 And T = 51 Then
                x = 22.77
            End If
            If Y = 28 And T = 51 Then
                x = 23.48
            End If
            If Y = 28.5 And T = 51 Then
                x = 24.23
            End If
            If Y = 29 And T = 51 Then
                x = 24.98
            End If
            If Y = 29.5 And T = 51 Then
                x = 25.77
            End If
            If Y = 30 And T = 51 Then
                x = 26.57
            End If
            If Y = 30.5 And T = 51 Then
                x = 27.4
            End If
            If Y = 31 And T = 51 Then
                x = 28.24
            End If
            If Y = 31.5 And T = 51 Then
                x = 29.12
            End If
            If Y = 32 And T = 51 Then
                x = 30.01
            End If
            If Y = 32.5 And T = 51 Then
                x = 30.94
            End If
            If Y = 33 And T = 51 Then
                x = 31.87
            End If
            If Y = 33.5 And T = 51 Then
                x = 32.85
            End If
            If Y = 34 And T = 51 Then
                x = 33.83
            End If
            If Y = 34.5 And T = 51 Then
                x = 34.87
            End If
            If Y = 35 And T = 51 Then
                x = 35.91
            End If
            If Y = 35.5 And T = 51 Then
                x = 37.01
            End If
            ' Y = 36 with T = 51 gives 38.11, the value for d = 15. The same literal is shared
            ' with T = 40, 45 and 55 at the Y that gives d = 15.
            If Y = 36 And T = 51 Then
                x = 38.11
            End If
            If Y = 36.5 And T = 51 Then
                x = 39.27
            End If
            If Y = 37 And T = 51 Then
                x = 40.44
            End If
            If Y = 37.5 And T = 51 Then
                x = 41.67
            End If
            If Y = 38 And T = 51 Then
                x = 42.91
            End If
            If Y = 38.5 And T = 51 Then
                x = 44.22
            End If
            If Y = 39 And T = 51 Then
                x = 45.53
            End If
            If Y = 39.5 And T = 51 Then
                x = 46.92
            End If
            If Y = 40 And T = 51 Then
                x = 48.32
            End If
            If Y = 40.5 And T = 51 Then
                x = 49.81
            End If
            If Y = 41 And T = 51 Then
                x = 51.31
            End If
            If Y = 41.5 And T = 51 Then
                x = 52.53
            End If
            If Y = 42 And T = 51 Then
                x = 53.76
            End If
            If Y = 42.5 And T = 51 Then
                x = 55.13
            End If
            If Y = 43 And T = 51 Then
                x = 56.51
            End If
            If Y = 43.5 And T = 51 Then
                x = 58.05
            End If
            If Y = 44 And T = 51 Then
                x = 59.6
            End If
            If Y = 44.5 And T = 51 Then
                x = 61.36
            End If
            If Y = 45 And T = 51 Then
                x = 63.12
            End If
            If Y = 45.5 And T = 51 Then
                x = 65.13
            End If
            If Y = 46 And T = 51 Then
                x = 67.15
            End If
            If Y = 46.5 And T = 51 Then
                x = 69.73
            End If
            If Y = 47 And T = 51 Then
                x = 72.31
            End If
            If Y = 47.5 And T = 51 Then
                x = 75.18
            End If
            If Y = 48 And T = 51 Then
                x = 78.05
            End If
            If Y = 48.5 And T = 51 Then
                x = 81.26
            End If
            If Y = 49 And T = 51 Then
                x = 84.48
            End If
            If Y = 49.5 And T = 51 Then
                x = 88.11
            End If
            ' Y = 50 with T = 51 gives 91.74. Y = 50.5 and 51 with T = 51 have no rows and return
            ' 0.
            If Y = 50 And T = 51 Then
                x = 91.74
            End If
            ' T = 52 has the two zero rows and then 99 non-zero rows from Y = 2 (4.3, d = 50) to Y
            ' = 51 (91.74). The Y = 2 value is 0.23 below the 4.53 of T = 51.
            If Y = 1 And T = 52 Then
                x = 0
            End If
            If Y = 1.5 And T = 52 Then
                x = 0
            End If
            If Y = 2 And T = 52 Then
                x = 4.3
            End If
            If Y = 2.5 And T = 52 Then
                x = 4.41
            End If
            If Y = 3 And T = 52 Then
                x = 4.53
            End If
            If Y = 3.5 And T = 52 Then
                x = 4.65
            End If
            If Y = 4 And T = 52 Then
                x = 4.78
            End If
            If Y = 4.5 And T = 52 Then
                x = 4.92
            End If
            If Y = 5 And T = 52 Then
                x = 5.06
            End If
            If Y = 5.5 And T = 52 Then
                x = 5.21
            End If
            If Y = 6 And T = 52 Then
                x = 5.37
            End If
            If Y = 6.5 And T = 52 Then
                x = 5.53
            End If
            If Y = 7 And T = 52 Then
                x = 5.7
            End If
            If Y = 7.5 And T = 52 Then
                x = 5.87
            End If
            If Y = 8 And T = 52 Then
                x = 6.05
            End If
            If Y = 8.5 And T = 52 Then
                x = 6.24
            End If
            If Y = 9 And T = 52 Then
                x = 6.44
            End If
            If Y = 9.5 And T = 52 Then
                x = 6.65
            End If
            If Y = 10 And T = 52 Then
                x = 6.86
            End If
            If Y = 10.5 And T = 52 Then
                x = 7.08
            End If
            If Y = 11 And T = 52 Then
                x = 7.31
            End If
            If Y = 11.5 And T = 52 Then
                x = 7.55
            End If
            If Y = 12 And T = 52 Then
                x = 7.8
            End If
            If Y = 12.5 And T = 52 Then
                x = 8.06
            End If
            If Y = 13 And T = 52 Then
                x = 8.32
            End If
            If Y = 13.5 And T = 52 Then
                x = 8.6
            End If
            If Y = 14 And T = 52 Then
                x = 8.88
            End If
            If Y = 14.5 And T = 52 Then
                x = 9.18
            End If
            If Y = 15 And T = 52 Then
                x = 9.48
            End If
            If Y = 15.5 And T = 52 Then
                x = 9.8
            End If
            If Y = 16 And T = 52 Then
                x = 10.13
            End If
            If Y = 16.5 And T = 52 Then
                x = 10.47
            End If
            If Y = 17 And T = 52 Then
                x = 10.81
            End If
            If Y = 17.5 And T = 52 Then
                x = 11.17
            End If
            If Y = 18 And T = 52 Then
                x = 11.54
            End If
            If Y = 18.5 And T = 52 Then
                x = 11.93
            End If
            If Y = 19 And T = 52 Then
                x = 12.32
            End If
            If Y = 19.5 And T = 52 Then
                x = 12.73
            End If
            If Y = 20 And T = 52 Then
                x = 13.15
            End If
            If Y = 20.5 And T = 52 Then
                x = 13.59
            End If
            If Y = 21 And T = 52 Then
                x = 14.04
            End If
            If Y = 21.5 And T = 52 Then
                x = 14.51
            End If
            If Y = 22 And T = 52 Then
                x = 14.99
            End If
            If Y = 22.5 And T = 52 Then
                x = 15.49
            End If
            If Y = 23 And T = 52 Then
                x = 16
            End If
            If Y = 23.5 And T = 52 Then
                x = 16.54
            End If
            If Y = 24 And T = 52 Then
                x = 17.08
            End If
            If Y = 24.5 And T = 52 Then
                x = 17.65
            End If
            If Y = 25 And T = 52 Then
                x = 18.22
            End If
            If Y = 25.5 And T = 52 Then
                x = 18.82
            End If
            ' Y = 26 with T = 52 gives 19.43, the value for d = 26, which T = 40 stores at Y = 14.
            ' The lookup for (26, 52) still runs all 2,897 tests and matches only this one.
            If Y = 26 And T = 52 Then
                x = 19.43
            End If
            If Y = 26.5 And T = 52 Then
                x = 20.07
            End If
            If Y = 27 And T = 52 Then
                x = 20.71
            End If
            If Y = 27.5 And T = 52 Then
                x = 21.38
            End If
            If Y = 28 And T = 52 Then
                x = 22.06
            End If
            If Y = 28.5 And T = 52 Then
                x = 22.77
            End If
            If Y = 29 And T = 52 Then
                x = 23.48
            End If
            If Y = 29.5 And T = 52 Then
                x = 24.23
            End If
            If Y = 30 And T = 52 Then
                x = 24.98
            End If
            If Y = 30.5 And T = 52 Then
                x = 25.77
            End If
            If Y = 31 And T = 52 Then
                x = 26.57
            End If
            If Y = 31.5 And T = 52 Then
                x = 27.4
            End If
            If Y = 32 And T = 52 Then
                x = 28.24
            End If
            If Y = 32.5 And T = 52 Then
                x = 29.12
            End If
            If Y = 33 And T = 52 Then
                x = 30.01
            End If
            If Y = 33.5 And T = 52 Then
                x = 30.94
            End If
            If Y = 34 And T = 52 Then
                x = 31.87
            End If
            If Y = 34.5 And T = 52 Then
                x = 32.85
            End If
            If Y = 35 And T = 52 Then
                x = 33.83
            End If
            If Y = 35.5 And T = 52 Then
                x = 34.87
            End If
            If Y = 36 And T = 52 Then
                x = 35.91
            End If
            If Y = 36.5 And T = 52 Then
                x = 37.01
            End If
            If Y = 37 And T = 52 Then
                x = 38.11
            End If
            If Y = 37.5 And T = 52 Then
                x = 39.27
            End If
            If Y = 38 And T = 52 Then
                x = 40.44
            End If
            If Y = 38.5 And T = 52 Then
                x = 41.67
            End If
            If Y = 39 And T = 52 Then
                x = 42.91
            End If
            If Y = 39.5 And T = 52 Then
                x = 44.22
            End If
            If Y = 40 And T = 52 Then
                x = 45.53
            End If
            If Y = 40.5 And T = 52 Then
                x = 46.92
            End If
            If Y = 41 And T = 52 Then
                x = 48.32
            End If
            If Y = 41.5 And T = 52 Then
                x = 49.81
            End If
            If Y = 42 And T = 52 Then
                x = 51.31
            End If
            If Y = 42.5 And T = 52 Then
                x = 52.53
            End If
            If Y = 43 And T = 52 Then
                x = 53.76
            End If
            If Y = 43.5 And T = 52 Then
                x = 55.13
            End If
            If Y = 44 And T = 52 Then
                x = 56.51
            End If
            If Y = 44.5 And T = 52 Then
                x = 58.05
            End If
            If Y = 45 And T = 52 Then
                x = 59.6
            End If
            If Y = 45.5 And T = 52 Then
                x = 61.36
            End If
            If Y = 46 And T = 52 Then
                x = 63.12
            End If
            If Y = 46.5 And T = 52 Then
                x = 65.13
            End If
            If Y = 47 And T = 52 Then
                x = 67.15
            End If
            If Y = 47.5 And T = 52 Then
                x = 69.73
            End If
            If Y = 48 And T = 52 Then
                x = 72.31
            End If
            If Y = 48.5 And T = 52 Then
                x = 75.18
            End If
            If Y = 49 And T = 52 Then
                x = 78.05
            End If
            If Y = 49.5 And T = 52 Then
                x = 81.26
            End If
            If Y = 50 And T = 52 Then
                x = 84.48
            End If
            If Y = 50.5 And T = 52 Then
                x = 88.11
            End If
            ' Y = 51 with T = 52 gives 91.74. The half step below it holds 88.11 and the step
            ' below that 84.48.
            If Y = 51 And T = 52 Then
                x = 91.74
            End If
            ' T = 53 has the two zero rows and then 101 non-zero rows from Y = 2 (4.09, d = 51) to
            ' Y = 52 (91.74). Its Y = 2.5 value, 4.19, is the value for d = 50.5.
            If Y = 1 And T = 53 Then
                x = 0
            End If
            If Y = 1.5 And T = 53 Then
                x = 0
            End If
            If Y = 2 And T = 53 Then
                x = 4.09
            End If
            If Y = 2.5 And T = 53 Then
                x = 4.19
            End If
            If Y = 3 And T = 53 Then
                x = 4.3
            End If
            If Y = 3.5 And T = 53 Then
                x = 4.41
            End If
            If Y = 4 And T = 53 Then
                x = 4.53
            End If
            If Y = 4.5 And T = 53 Then
                x = 4.65
            End If
            If Y = 5 And T = 53 Then
                x = 4.78
            End If
            If Y = 5.5 And T = 53 Then
                x = 4.92
            End If
            If Y = 6 And T = 53 Then
                x = 5.06
            End If
            If Y = 6.5 And T = 53 Then
                x = 5.21
            End If
            If Y = 7 And T = 53 Then
                x = 5.37
            End If
            If Y = 7.5 And T = 53 Then
                x = 5.53
            End If
            If Y = 8 And T = 53 Then
                x = 5.7
            End If
            If Y = 8.5 And T = 53 Then
                x = 5.87
            End If
            If Y = 9 And T = 53 Then
                x = 6.05
            End If
            If Y = 9.5 And T = 53 Then
                x = 6.24
            End If
            If Y = 10 And T = 53 Then
                x = 6.44
            End If
            If Y = 10.5 And T = 53 Then
                x = 6.65
            End If
            If Y = 11 And T = 53 Then
                x = 6.86
            End If
            If Y = 11.5 And T = 53 Then
                x = 7.08
            End If
            If Y = 12 And T = 53 Then
                x = 7.31
            End If
            If Y = 12.5 And T = 53 Then
                x = 7.55
            End If
            If Y = 13 And T = 53 Then
                x = 7.8
            End If
            If Y = 13.5 And T = 53 Then
                x = 8.06
            End If
            If Y = 14 And T = 53 Then
                x = 8.32
            End If
            If Y = 14.5 And T = 53 Then
                x = 8.6
            End If
            If Y = 15 And T = 53 Then
                x = 8.88
            End If
            If Y = 15.5 And T = 53 Then
                x = 9.18
            End If
            If Y = 16 And T = 53 Then
                x = 9.48
            End If
            If Y = 16.5 And T = 53 Then
                x = 9.8
            End If
            If Y = 17 And T = 53 Then
                x = 10.13
            End If
            If Y = 17.5 And T = 53 Then
                x = 10.47
            End If
            If Y = 18 And T = 53 Then
                x = 10.81
            End If
            If Y = 18.5 And T = 53 Then
                x = 11.17
            End If
            If Y = 19 And T = 53 Then
                x = 11.54
            End If
            If Y = 19.5 And T = 53 Then
                x = 11.93
            End If
            If Y = 20 And T = 53 Then
                x = 12.32
            End If
            If Y = 20.5 And T = 53 Then
                x = 12.73
            End If
            If Y = 21 And T = 53 Then
                x = 13.15
            End If
            If Y = 21.5 And T = 53 Then
                x = 13.59
            End If
            If Y = 22 And T = 53 Then
                x = 14.04
            End If
            If Y = 22.5 And T = 53 Then
                x = 14.51
            End If
            If Y = 23 And T = 53 Then
                x = 14.99
            End If
            If Y = 23.5 And T = 53 Then
                x = 15.49
            End If
            If Y = 24 And T = 53 Then
                x = 16
            End If
            If Y = 24.5 And T = 53 Then
                x = 16.54
            End If
            If Y = 25 And T = 53 Then
                x = 17.08
            End If
            If Y = 25.5 And T = 53 Then
                x = 17.65
            End If
            If Y = 26 And T = 53 Then
                x = 18.22
            End If
            If Y = 26.5 And T = 53 Then
                x = 18.82
            End If
            If Y = 27 And T = 53 Then
                x = 19.43
            End If
            If Y = 27.5 And T = 53 Then
                x = 20.07
            End If
            If Y = 28 And T = 53 Then
                x = 20.71
            End If
            If Y = 28.5 And T = 53 Then
                x = 21.38
            End If
            If Y = 29 And T = 53 Then
                x = 22.06
            End If
            If Y = 29.5 And T = 53 Then
                x = 22.77
            End If
            If Y = 30 And T = 53 Then
                x = 23.48
            End If
            If Y = 30.5 And T = 53 Then
                x = 24.23
            End If
            If Y = 31 And T = 53 Then
                x = 24.98
            End If
            If Y = 31.5 And T = 53 Then
                x = 25.77
            End If
            If Y = 32 And T = 53 Then
                x = 26.57
            End If
            If Y = 32.5 And T = 53 Then
                x = 27.4
            End If
            If Y = 33 And T = 53 Then
                x = 28.24
            End If
            If Y = 33.5 And T = 53 Then
                x = 29.12
            End If
            If Y = 34 And T = 53 Then
                x = 30.01
            End If
            If Y = 34.5 And T = 53 Then
                x = 30.94
            End If
            If Y = 35 And T = 53 Then
                x = 31.87
            End If
            If Y = 35.5 And T = 53 Then
                x = 32.85
            End If
            If Y = 36 And T = 53 Then
                x = 33.83
            End If
            If Y = 36.5 And T = 53 Then
                x = 34.87
            End If
            If Y = 37 And T = 53 Then
                x = 35.91
            End If
            ' Y = 37.5 with T = 53 gives 37.01, the value for d = 15.5, the same as Y = 24.5 with
            ' T = 40. Half-step distances follow the same fixed-by-d rule as whole ones.
            If Y = 37.5 And T = 53 Then
                x = 37.01
            End If
            If Y = 38 And T = 53 Then
                x = 38.11
            End If
            If Y = 38.5 And T = 53 Then
                x = 39.27
            End If
            If Y = 39 And T = 53 Then
                x = 40.44
            End If
            If Y = 39.5 And T = 53 Then
                x = 41.67
            End If
            If Y = 40 And T = 53 Then
                x = 42.91
            End If
            If Y = 40.5 And T = 53 Then
                x = 44.22
            End If
            If Y = 41 And T = 53 Then
                x = 45.53
            End If
            If Y = 41.5 And T = 53 Then
                x = 46.92
            End If
            If Y = 42 And T = 53 Then
                x = 48.32
            End If
            If Y = 42.5 And T = 53 Then
                x = 49.81
            End If
            If Y = 43 And T = 53 Then
                x = 51.31
            End If
            If Y = 43.5 And T = 53 Then
                x = 52.53
            End If
            If Y = 44 And T = 53 Then
                x = 53.76
            End If
            If Y = 44.5 And T = 53 Then
                x = 55.13
            End If
            If Y = 45 And T = 53 Then
                x = 56.51
            End If
            If Y = 45.5 And T = 53 Then
                x = 58.05
            End If
            If Y = 46 And T = 53 Then
                x = 59.6
            End If
            If Y = 46.5 And T = 53 Then
                x = 61.36
            End If
            If Y = 47 And T = 53 Then
                x = 63.12
            End If
            If Y = 47.5 And T = 53 Then
                x = 65.13
            End If
            If Y = 48 And T = 53 Then
                x = 67.15
            End If
            If Y = 48.5 And T = 53 Then
                x = 69.73
            End If
            If Y = 49 And T = 53 Then
                x = 72.31
            End If
            If Y = 49.5 And T = 53 Then
                x = 75.18
            End If
            If Y = 50 And T = 53 Then
                x = 78.05
            End If
            If Y = 50.5 And T = 53 Then
                x = 81.26
            End If
            If Y = 51 And T = 53 Then
                x = 84.48
            End If
            If Y = 51.5 And T = 53 Then
                x = 88.11
            End If
            ' Y = 52 with T = 53 gives 91.74. Y = 52.5 or Y = 53 with T = 53 returns 0.
            If Y = 52 And T = 53 Then
                x = 91.74
            End If
            ' T = 54 has the two zero rows and then 103 non-zero rows from Y = 2 (3.9, d = 52) to
            ' Y = 53 (91.74). The Y = 2 value is 0.19 below the 4.09 of T = 53.
            If Y = 1 And T = 54 Then
                x = 0
            End If
            If Y = 1.5 And T = 54 Then
                x = 0
            End If
            If Y = 2 And T = 54 Then
                x = 3.9
            End If
            ' Y = 2.5 with T = 54 gives 3.99, the value for d = 51.5. The same 3.99 appears at Y =
            ' 3.5 with T = 55, one unit higher in Y in the next block.
            If Y = 2.5 And T = 54 Then
                x = 3.99
            End If
            If Y = 3 And T = 54 Then
                x = 4.09
            End If
            If Y = 3.5 And T = 54 Then
                x = 4.19
            End If
            If Y = 4 And T = 54 Then
                x = 4.3
            End If
            If Y = 4.5 And T = 54 Then
                x = 4.41
            End If
            If Y = 5 And T = 54 Then
                x = 4.53
            End If
            If Y = 5.5 And T = 54 Then
                x = 4.65
            End If
            If Y = 6 And T = 54 Then
                x = 4.78
            End If
            If Y = 6.5 And T = 54 Then
                x = 4.92
            End If
            If Y = 7 And T = 54 Then
                x = 5.06
            End If
            If Y = 7.5 And T = 54 Then
                x = 5.21
            End If
            If Y = 8 And T = 54 Then
                x = 5.37
            End If
            If Y = 8.5 And T = 54 Then
                x = 5.53
            End If
            If Y = 9 And T = 54 Then
                x = 5.7
            End If
            If Y = 9.5 And T = 54 Then
                x = 5.87
            End If
            If Y = 10 And T = 54 Then
                x = 6.05
            End If
            If Y = 10.5 And T = 54 Then
                x = 6.24
            End If
            If Y = 11 And T = 54 Then
                x = 6.44
            End If
            If Y = 11.5 And T = 54 Then
                x = 6.65
            End If
            If Y = 12 And T = 54 Then
                x = 6.86
            End If
            If Y = 12.5 And T = 54 Then
                x = 7.08
            End If
            If Y = 13 And T = 54 Then
                x = 7.31
            End If
            If Y = 13.5 And T = 54 Then
                x = 7.55
            End If
            If Y = 14 And T = 54 Then
                x = 7.8
            End If
            If Y = 14.5 And T = 54 Then
                x = 8.06
            End If
            If Y = 15 And T = 54 Then
                x = 8.32
            End If
            If Y = 15.5 And T = 54 Then
                x = 8.6
            End If
            If Y = 16 And T = 54 Then
                x = 8.88
            End If
            If Y = 16.5 And T = 54 Then
                x = 9.18
            End If
            If Y = 17 And T = 54 Then
                x = 9.48
            End If
            If Y = 17.5 And T = 54 Then
                x = 9.8
            End If
            If Y = 18 And T = 54 Then
                x = 10.13
            End If
            If Y = 18.5 And T = 54 Then
                x = 10.47
            End If
            If Y = 19 And T = 54 Then
                x = 10.81
            End If
            If Y = 19.5 And T = 54 Then
                x = 11.17
            End If
            If Y = 20 And T = 54 Then
                x = 11.54
            End If
            If Y = 20.5 And T = 54 Then
                x = 11.93
            End If
            If Y = 21 And T = 54 Then
                x = 12.32
            End If
            If Y = 21.5 And T = 54 Then
                x = 12.73
            End If
            If Y = 22 And T = 54 Then
                x = 13.15
            End If
            If Y = 22.5 And T = 54 Then
                x = 13.59
            End If
            If Y = 23 And T = 54 Then
                x = 14.04
            End If
            If Y = 23.5 And T = 54 Then
                x = 14.51
            End If
            If Y = 24 And T = 54 Then
                x = 14.99
            End If
            If Y = 24.5 And T = 54 Then
                x = 15.49
            End If
            If Y = 25 And T = 54 Then
                x = 16
            End If
            If Y = 25.5 And T = 54 Then
                x = 16.54
            End If
            If Y = 26 And T = 54 Then
                x = 17.08
            End If
            If Y = 26.5 And T = 54 Then
                x = 17.65
            End If
            If Y = 27 And T = 54 Then
                x = 18.22
            End If
            If Y = 27.5 And T = 54 Then
                x = 18.82
            End If
            If Y = 28 And T = 54 Then
                x = 19.43
            End If
            If Y = 28.5 And T = 54 Then
                x = 20.07
            End If
            If Y = 29 And T = 54 Then
                x = 20.71
            End If
            If Y = 29.5 And T = 54 Then
                x = 21.38
            End If
            If Y = 30 And T = 54 Then
                x = 22.06
            End If
            If Y = 30.5 And T = 54 Then
                x = 22.77
            End If
            If Y = 31 And T = 54 Then
                x = 23.48
            End If
            If Y = 31.5 And T = 54 Then
                x = 24.23
            End If
            If Y = 32 And T = 54 Then
                x = 24.98
            End If
            If Y = 32.5 And T = 54 Then
                x = 25.77
            End If
            If Y = 33 And T = 54 Then
                x = 26.57
            End If
            If Y = 33.5 And T = 54 Then
                x = 27.4
            End If
            If Y = 34 And T = 54 Then
                x = 28.24
            End If
            If Y = 34.5 And T = 54 Then
                x = 29.12
            End If
            If Y = 35 And T = 54 Then
                x = 30.01
            End If
            If Y = 35.5 And T = 54 Then
                x = 30.94
            End If
            If Y = 36 And T = 54 Then
                x = 31.87
            End If
            If Y = 36.5 And T = 54 Then
                x = 32.85
            End If
            If Y = 37 And T = 54 Then
                x = 33.83
            End If
            If Y = 37.5 And T = 54 Then
                x = 34.87
            End If
            If Y = 38 And T = 54 Then
                x = 35.91
            End If
            If Y = 38.5 And T = 54 Then
                x = 37.01
            End If
            If Y = 39 And T = 54 Then
                x = 38.11
            End If
            If Y = 39.5 And T = 54 Then
                x = 39.27
            End If
            If Y = 40 And T = 54 Then
                x = 40.44
            End If
            If Y = 40.5 And T = 54 Then
                x = 41.67
            End If
            If Y = 41 And T = 54 Then
                x = 42.91
            End If
            If Y = 41.5 And T = 54 Then
                x = 44.22
            End If
            If Y = 42 And T = 54 Then
                x = 45.53
            End If
            If Y = 42.5 And T = 54 Then
                x = 46.92
            End If
            If Y = 43 And T = 54 Then
                x = 48.32
            End If
            If Y = 43.5 And T = 54 Then
                x = 49.81
            End If
            If Y = 44 And T = 54 Then
                x = 51.31
            End If
            If Y = 44.5 And T = 54 Then
                x = 52.53
            End If
            If Y = 45 And T = 54 Then
                x = 53.76
            End If
            If Y = 45.5 And T = 54 Then
                x = 55.13
            End If
            If Y = 46 And T = 54 Then
                x = 56.51
            End If
            If Y = 46.5 And T = 54 Then
                x = 58.05
            End If
            If Y = 47 And T = 54 Then
                x = 59.6
            End If
            If Y = 47.5 And T = 54 Then
                x = 61.36
            End If
            If Y = 48 And T = 54 Then
                x = 63.12
            End If
            If Y = 48.5 And T = 54 Then
                x = 65.13
            End If
            If Y = 49 And T = 54 Then
                x = 67.15
            End If
            If Y = 49.5 And T = 54 Then
                x = 69.73
            End If
            If Y = 50 And T = 54 Then
                x = 72.31
            End If
            If Y = 50.5 And T = 54 Then
                x = 75.18
            End If
            If Y = 51 And T = 54 Then
                x = 78.05
            End If
            If Y = 51.5 And T = 54 Then
                x = 81.26
            End If
            If Y = 52 And T = 54 Then
                x = 84.48
            End If
            If Y = 52.5 And T = 54 Then
                x = 88.11
            End If
            ' Y = 53 with T = 54 gives 91.74. The rows below hold 88.11 and 84.48, as in every
            ' block since T = 40.
            If Y = 53 And T = 54 Then
                x = 91.74
            End If
            ' T = 55 is the largest T in the table. Any T of 56 or more fails every test and
            ' returns 0. The block has the two zero rows and then 105 non-zero rows from Y = 2
            ' (3.73, d = 53) to Y = 54 (91.74).
            If Y = 1 And T = 55 Then
                x = 0
            End If
            If Y = 1.5 And T = 55 Then
                x = 0
            End If
            If Y = 2 And T = 55 Then
                x = 3.73
            End If
            ' Y = 2.5 with T = 55 gives 3.81. It is the midpoint of 3.73 at Y = 2 and 3.9 at Y =
            ' 3, since 3.815 is rounded down to the cent. It is also the smallest non-zero value
            ' for any half-step Y in the table.
            If Y = 2.5 And T = 55 Then
                x = 3.81
            End If
            If Y = 3 And T = 55 Then
                x = 3.9
            End If
            If Y = 3.5 And T = 55 Then
                x = 3.99
            End If
            If Y = 4 And T = 55 Then
                x = 4.09
            End If
            If Y = 4.5 And T = 55 Then
                x = 4.19
            End If
            If Y = 5 And T = 55 Then
                x = 4.3
            End If
            If Y = 5.5 And T = 55 Then
                x = 4.41
            End If
            If Y = 6 And T = 55 Then
                x = 4.53
            End If
            If Y = 6.5 And T = 55 Then
                x = 4.65
            End If
            If Y = 7 And T = 55 Then
                x = 4.78
            End If
            If Y = 7.5 And T = 55 Then
                x = 4.92
            End If
            If Y = 8 And T = 55 Then
                x = 5.06
            End If
            If Y = 8.5 And T = 55 Then
                x = 5.21
            End If
            If Y = 9 And T = 55 Then
                x = 5.37
            End If
            If Y = 9.5 And T = 55 Then
                x = 5.53
            End If
            If Y = 10 And T = 55 Then
                x = 5.7
            End If
            If Y = 10.5 And T = 55 Then
                x = 5.87
            End If
            If Y = 11 And T = 55 Then
                x = 6.05
            End If
            If Y = 11.5 And T = 55 Then
                x = 6.24
            End If
            If Y = 12 And T = 55 Then
                x = 6.44
            End If
            If Y = 12.5 And T = 55 Then
                x = 6.65
            End If
            If Y = 13 And T = 55 Then
                x = 6.86
            End If
            If Y = 13.5 And T = 55 Then
                x = 7.08
            End If
            If Y = 14 And T = 55 Then
                x = 7.31
            End If
            If Y = 14.5 And T = 55 Then
                x = 7.55
            End If
            If Y = 15 And T = 55 Then
                x = 7.8
            End If
            If Y = 15.5 And T = 55 Then
                x = 8.06
            End If
            If Y = 16 And T = 55 Then
                x = 8.32
            End If
            If Y = 16.5 And T = 55 Then
                x = 8.6
            End If
            If Y = 17 And T = 55 Then
                x = 8.88
            End If
            If Y = 17.5 And T = 55 Then
                x = 9.18
            End If
            If Y = 18 And T = 55 Then
                x = 9.48
            End If
            If Y = 18.5 And T = 55 Then
                x = 9.8
            End If
            If Y = 19 And T = 55 Then
                x = 10.13
            End If
            If Y = 19.5 And T = 55 Then
                x = 10.47
            End If
            If Y = 20 And T = 55 Then
                x = 10.81
            End If
            If Y = 20.5 And T = 55 Then
                x = 11.17
            End If
            If Y = 21 And T = 55 Then
                x = 11.54
            End If
            If Y = 21.5 And T = 55 Then
                x = 11.93
            End If
            If Y = 22 And T = 55 Then
                x = 12.32
            End If
            If Y = 22.5 And T = 55 Then
                x = 12.73
            End If
            If Y = 23 And T = 55 Then
                x = 13.15
            End If
            If Y = 23.5 And T = 55 Then
                x = 13.59
            End If
            If Y = 24 And T = 55 Then
                x = 14.04
            End If
            If Y = 24.5 And T = 55 Then
                x = 14.51
            End If
            If Y = 25 And T = 55 Then
                x = 14.99
            End If
            If Y = 25.5 And T = 55 Then
                x = 15.49
            End If
            If Y = 26 And T = 55 Then
                x = 16
            End If
            If Y = 26.5 And T = 55 Then
                x = 16.54
            End If
            If Y = 27 And T = 55 Then
                x = 17.08
            End If
            If Y = 27.5 And T = 55 Then
                x = 17.65
            End If
            If Y = 28 And T = 55 Then
                x = 18.22
            End If
            If Y = 28.5 And T = 55 Then
                x = 18.82
            End If
            If Y = 29 And T = 55 Then
                x = 19.43
            End If
            If Y = 29.5 And T = 55 Then
                x = 20.07
            End If
            If Y = 30 And T = 55 Then
                x = 20.71
            End If
            If Y = 30.5 And T = 55 Then
                x = 21.38
            End If
            If Y = 31 And T = 55 Then
                x = 22.06
            End If
            If Y = 31.5 And T = 55 Then
                x = 22.77
            End If
            If Y = 32 And T = 55 Then
                x = 23.48
            End If
            If Y = 32.5 And T = 55 Then
                x = 24.23
            End If
            If Y = 33 And T = 55 Then
                x = 24.98
            End If
            If Y = 33.5 And T = 55 Then
                x = 25.77
            End If
            If Y = 34 And T = 55 Then
                x = 26.57
            End If
            If Y = 34.5 And T = 55 Then
                x = 27.4
            End If
            If Y = 35 And T = 55 Then
                x = 28.24
            End If
            If Y = 35.5 And T = 55 Then
                x = 29.12
            End If
            If Y = 36 And T = 55 Then
                x = 30.01
            End If
            If Y = 36.5 And T = 55 Then
                x = 30.94
            End If
            If Y = 37 And T = 55 Then
                x = 31.87
            End If
            If Y = 37.5 And T = 55 Then
                x = 32.85
            End If
            If Y = 38 And T = 55 Then
                x = 33.83
            End If
            If Y = 38.5 And T = 55 Then
                x = 34.87
            End If
            If Y = 39 And T = 55 Then
                x = 35.91
            End If
            If Y = 39.5 And T = 55 Then
                x = 37.01
            End If
            ' Y = 40 with T = 55 gives 38.11, the value for d = 15. The same value is returned for
            ' (25, 40), (30, 45) and (36, 51).
            If Y = 40 And T = 55 Then
                x = 38.11
            End If
            If Y = 40.5 And T = 55 Then
                x = 39.27
            End If
            If Y = 41 And T = 55 Then
                x = 40.44
            End If
            If Y = 41.5 And T = 55 Then
                x = 41.67
            End If
            If Y = 42 And T = 55 Then
                x = 42.91
            End If
            If Y = 42.5 And T = 55 Then
                x = 44.22
            End If
            If Y = 43 And T = 55 Then
                x = 45.53
            End If
            If Y = 43.5 And T = 55 Then
                x = 46.92
            End If
            If Y = 44 And T = 55 Then
                x = 48.32
            End If
            If Y = 44.5 And T = 55 Then
                x = 49.81
            End If
            If Y = 45 And T = 55 Then
                x = 51.31
            End If
            If Y = 45.5 And T = 55 Then
                x = 52.53
            End If
            If Y = 46 And T = 55 Then
                x = 53.76
            End If
            If Y = 46.5 And T = 55 Then
                x = 55.13
            End If
            If Y = 47 And T = 55 Then
                x = 56.51
            End If
            If Y = 47.5 And T = 55 Then
                x = 58.05
            End If
            If Y = 48 And T = 55 Then
                x = 59.6
            End If
            If Y = 48.5 And T = 55 Then
                x = 61.36
            End If
            If Y = 49 And T = 55 Then
                x = 63.12
            End If
            If Y = 49.5 And T = 55 Then
                x = 65.13
            End If
            If Y = 50 And T = 55 Then
                x = 67.15
            End If
            If Y = 50.5 And T = 55 Then
                x = 69.73
            End If
            If Y = 51 And T = 55 Then
                x = 72.31
            End If
            If Y = 51.5 And T = 55 Then
                x = 75.18
            End If
            If Y = 52 And T = 55 Then
                x = 78.05
            End If
            If Y = 52.5 And T = 55 Then
                x = 81.26
            End If
            If Y = 53 And T = 55 Then
                x = 84.48
            End If
            If Y = 53.5 And T = 55 Then
                x = 88.11
            End If
            ' Y = 54 with T = 55 gives 91.74 and is the last of the 2,897 tests. Because no test
            ' exits early, control reaches the return below for every input, matched or not.
            If Y = 54 And T = 55 Then
                x = 91.74
            End If
            ' Assigning to the function's own name sets its return value, so the caller receives
            ' x. That is the matched literal, or 0 when nothing matched. Since 0 is also stored
            ' for 82 pairs, any caller that must tell "no row" from "stored zero" cannot do so
            ' from this result and must check the (Y, T) grid itself.
            svfactorforendowment = (x)
        End Function

    End Class
End Module
