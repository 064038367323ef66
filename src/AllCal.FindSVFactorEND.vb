' Maps a pair of Double arguments, Y and T, to a fixed two-decimal number by exact lookup in a
' table written out as If statements inside FindSVFactorEND. The table holds one block per
' whole-number T from 5 to 55. Within a block, Y climbs in half steps up to T − 1 and the returned
' value climbs with it. Control walks the rows top to bottom and returns on the first row whose Y
' and T both equal the arguments, with no interpolation, rounding, caching or shared state. A pair
' that matches no row runs off the end of the function, where Visual Basic returns the Double
' default of 0, the same value many blocks list outright for Y = 1.0 and 1.5.
Partial Public Class AllCal


    ''' <summary>
    ''' Shared, so callers use AllCal.FindSVFactorEND(Y, T) without an instance; both arguments are
    ''' ByVal and never changed. The match is equality only: Y = 3.2 with T = 10.0 is not snapped to
    ''' 3.0 or 3.5 and yields 0, as does T = 10.4. Every grid point is a whole or half number, which
    ''' a binary Double holds exactly, so arguments written as 2.5, 10 or 7 / 2 match. A value built
    ''' up with rounding error, such as 0.1 summed 25 times instead of 2.5, can miss its row and
    ''' give 0. NaN equals nothing and also gives 0.
    ''' </summary>
    Public Shared Function FindSVFactorEND(ByVal Y As Double, ByVal T As Double) As Double


        ' First block, T = 5.0, has seven rows from Y = 1.0 (56.71) to Y = 4.0 (73.39). Each row
        ' tests both Y and T, because VB's And always evaluates both sides; the comparisons have
        ' no side effects, so the outcome is what AndAlso would give. Trace: FindSVFactorEND(2.0,
        ' 5.0) fails the 1.0 and 1.5 rows on Y, matches the 2.0 row and returns 61.8 without
        ' evaluating any later block. Calls with a larger T pass through every earlier row first,
        ' so a T = 55.0 lookup tests all the blocks above its own before reaching it.
        If Y = 1.0 And T = 5.0 Then Return 56.71
        ' Half-step rows sit at or close to the mean of their whole-number neighbours: (56.71 +
        ' 61.8) / 2 = 59.255, tabled here as 59.25. The same relation is traced at several points
        ' below and is worth keeping in mind if a row is edited by hand, since nothing in the
        ' function derives one row from another.
        If Y = 1.5 And T = 5.0 Then Return 59.25
        If Y = 2.0 And T = 5.0 Then Return 61.8
        If Y = 2.5 And T = 5.0 Then Return 64.57
        If Y = 3.0 And T = 5.0 Then Return 67.34
        If Y = 3.5 And T = 5.0 Then Return 70.36
        ' Y = 4.0 is the top of the T = 5.0 block, matching the Y = T − 1 ceiling that every block
        ' keeps. FindSVFactorEND(4.5, 5.0) or (5.0, 5.0) finds no row anywhere and returns 0.
        If Y = 4.0 And T = 5.0 Then Return 73.39


        ' T = 6.0 starts at Y = 2.0 (58.13) and stops at 5.0 (75.23). There is no Y = 1.0 or 1.5
        ' row for this T, so (1.0, 6.0) returns 0 by falling off the end rather than by a listed
        ' entry; the caller sees the same 0 either way. With Y held fixed, values fall as T rises:
        ' Y = 2.0 gives 61.8 at T = 5.0 and 58.13 here.
        If Y = 2.0 And T = 6.0 Then Return 58.13
        If Y = 2.5 And T = 6.0 Then Return 60.73
        If Y = 3.0 And T = 6.0 Then Return 63.34
        ' Example: (3.5, 6.0) returns 66.18, while its neighbours give (63.34 + 69.03) / 2 =
        ' 66.185.
        If Y = 3.5 And T = 6.0 Then Return 66.18
        If Y = 4.0 And T = 6.0 Then Return 69.03
        If Y = 4.5 And T = 6.0 Then Return 72.13
        ' The top row of each block rises from T = 5.0 to 14.0 (73.39, 75.23, 77.06, 78.9 and so
        ' on up to 89.91), then holds at 91.74 from T = 15.0 on.
        If Y = 5.0 And T = 6.0 Then Return 75.23


        ' T = 7.0 covers Y = 2.0 through 6.0, nine rows from 54.66 to 77.06. Trace:
        ' FindSVFactorEND(6.0, 7.0) fails all T = 5.0 and 6.0 rows on T, fails the lower Y rows
        ' here and returns 77.06 at the block's last row. (6.5, 7.0) is past the Y = T − 1 ceiling
        ' and returns 0.
        If Y = 2.0 And T = 7.0 Then Return 54.66
        If Y = 2.5 And T = 7.0 Then Return 57.1
        If Y = 3.0 And T = 7.0 Then Return 59.55
        If Y = 3.5 And T = 7.0 Then Return 62.22
        If Y = 4.0 And T = 7.0 Then Return 64.89
        If Y = 4.5 And T = 7.0 Then Return 67.8
        If Y = 5.0 And T = 7.0 Then Return 70.71
        ' (5.5, 7.0) returns 73.88; the mean of 70.71 and 77.06 is 73.885.
        If Y = 5.5 And T = 7.0 Then Return 73.88
        If Y = 6.0 And T = 7.0 Then Return 77.06


        ' T = 8.0 has eleven rows, Y = 2.0 (51.96) to 7.0 (78.9). The step between whole-Y rows
        ' widens toward the top: 51.96 to 55.97 is 4.01, while 72.4 to 78.9 is 6.5. A
        ' straight-line estimate across the block would therefore not reproduce the tabled values,
        ' and only the listed half-step points are ever returned.
        If Y = 2.0 And T = 8.0 Then Return 51.96
        If Y = 2.5 And T = 8.0 Then Return 53.96
        If Y = 3.0 And T = 8.0 Then Return 55.97
        If Y = 3.5 And T = 8.0 Then Return 58.47
        If Y = 4.0 And T = 8.0 Then Return 60.98
        If Y = 4.5 And T = 8.0 Then Return 63.71
        If Y = 5.0 And T = 8.0 Then Return 66.44
        If Y = 5.5 And T = 8.0 Then Return 69.42
        If Y = 6.0 And T = 8.0 Then Return 72.4
        ' Here the half step is exactly midway: (72.4 + 78.9) / 2 = 75.65, the value returned for
        ' (6.5, 8.0).
        If Y = 6.5 And T = 8.0 Then Return 75.65
        If Y = 7.0 And T = 8.0 Then Return 78.9


        ' T = 9.0 has thirteen rows from Y = 2.0 (49.56) to 8.0 (80.73). Trace:
        ' FindSVFactorEND(4.5, 9.0) fails every row of the T = 5.0 to 8.0 blocks on T, then fails
        ' Y until the 4.5 row. That row returns 59.84, equal to (57.28 + 62.4) / 2.
        If Y = 2.0 And T = 9.0 Then Return 49.56
        If Y = 2.5 And T = 9.0 Then Return 51.37
        If Y = 3.0 And T = 9.0 Then Return 53.18
        If Y = 3.5 And T = 9.0 Then Return 55.23
        If Y = 4.0 And T = 9.0 Then Return 57.28
        If Y = 4.5 And T = 9.0 Then Return 59.84
        If Y = 5.0 And T = 9.0 Then Return 62.4
        If Y = 5.5 And T = 9.0 Then Return 65.19
        If Y = 6.0 And T = 9.0 Then Return 67.98
        If Y = 6.5 And T = 9.0 Then Return 71.03
        If Y = 7.0 And T = 9.0 Then Return 74.08
        If Y = 7.5 And T = 9.0 Then Return 77.4
        ' Y = 8.0 closes T = 9.0 at 80.73; the top of T = 8.0 is 78.9 and the top of T = 10.0 is
        ' 82.57.
        If Y = 8.0 And T = 9.0 Then Return 80.73


        ' T = 10.0 begins at Y = 1.0 with a real value, 44.52. Only the T = 5.0, 10.0, 15.0, 20.0
        ' and 25.0 blocks have a nonzero Y = 1.0 row. The block runs to Y = 9.0 (82.57), seventeen
        ' rows, so for a caller (1.0, 10.0) returns 44.52 while (1.0, 11.0) returns 0.
        If Y = 1.0 And T = 10.0 Then Return 44.52
        ' (44.52 + 47.43) / 2 = 45.975, tabled as 45.97 for (1.5, 10.0).
        If Y = 1.5 And T = 10.0 Then Return 45.97
        If Y = 2.0 And T = 10.0 Then Return 47.43
        If Y = 2.5 And T = 10.0 Then Return 49.06
        If Y = 3.0 And T = 10.0 Then Return 50.7
        If Y = 3.5 And T = 10.0 Then Return 52.55
        If Y = 4.0 And T = 10.0 Then Return 54.4
        If Y = 4.5 And T = 10.0 Then Return 56.49
        ' Example: (5.0, 10.0) returns 58.59, lying between 56.49 at Y = 4.5 and 61.2 at Y = 5.5.
        If Y = 5.0 And T = 10.0 Then Return 58.59
        If Y = 5.5 And T = 10.0 Then Return 61.2
        If Y = 6.0 And T = 10.0 Then Return 63.82
        If Y = 6.5 And T = 10.0 Then Return 66.67
        If Y = 7.0 And T = 10.0 Then Return 69.53
        If Y = 7.5 And T = 10.0 Then Return 72.64
        If Y = 8.0 And T = 10.0 Then Return 75.76
        If Y = 8.5 And T = 10.0 Then Return 79.16
        If Y = 9.0 And T = 10.0 Then Return 82.57


        ' T = 11.0 goes back to a Y = 2.0 start (45.52) and ends at Y = 10.0 (84.4), seventeen
        ' rows. Any Y below 2.0 falls through to 0 for this T.
        If Y = 2.0 And T = 11.0 Then Return 45.52
        ' The Integer literal 47 is widened to Double on return, so callers receive 47.0. It fits
        ' the half-step pattern: (45.52 + 48.49) / 2 = 47.005.
        If Y = 2.5 And T = 11.0 Then Return 47
        If Y = 3.0 And T = 11.0 Then Return 48.49
        If Y = 3.5 And T = 11.0 Then Return 50.16
        If Y = 4.0 And T = 11.0 Then Return 51.84
        If Y = 4.5 And T = 11.0 Then Return 53.73
        If Y = 5.0 And T = 11.0 Then Return 55.62
        If Y = 5.5 And T = 11.0 Then Return 57.76
        If Y = 6.0 And T = 11.0 Then Return 59.9
        If Y = 6.5 And T = 11.0 Then Return 62.57
        If Y = 7.0 And T = 11.0 Then Return 65.24
        If Y = 7.5 And T = 11.0 Then Return 68.16
        If Y = 8.0 And T = 11.0 Then Return 71.08
        If Y = 8.5 And T = 11.0 Then Return 74.26
        If Y = 9.0 And T = 11.0 Then Return 77.45
        If Y = 9.5 And T = 11.0 Then Return 80.92
        If Y = 10.0 And T = 11.0 Then Return 84.4


        ' T = 12.0 is the first block that lists Y = 1.0 and 1.5 as explicit zeros; blocks 13, 14,
        ' 16 to 19, 21 to 24 and 26 to 55 do the same. These rows return exactly what an unlisted
        ' pair returns by falling through, so as written they change no result. Giving one a
        ' nonzero value would take effect at once, because the first matching row wins.
        If Y = 1.0 And T = 12.0 Then Return 0
        If Y = 1.5 And T = 12.0 Then Return 0
        ' Real values for T = 12.0 start here at 43.83 and climb to 86.24 at Y = 11.0.
        If Y = 2.0 And T = 12.0 Then Return 43.83
        If Y = 2.5 And T = 12.0 Then Return 45.18
        If Y = 3.0 And T = 12.0 Then Return 46.53
        If Y = 3.5 And T = 12.0 Then Return 48.05
        If Y = 4.0 And T = 12.0 Then Return 49.57
        If Y = 4.5 And T = 12.0 Then Return 51.27
        If Y = 5.0 And T = 12.0 Then Return 52.98
        If Y = 5.5 And T = 12.0 Then Return 54.91
        If Y = 6.0 And T = 12.0 Then Return 56.84
        If Y = 6.5 And T = 12.0 Then Return 59.02
        If Y = 7.0 And T = 12.0 Then Return 61.21
        ' (7.5, 12.0) returns 63.94, exactly (61.21 + 66.67) / 2.
        If Y = 7.5 And T = 12.0 Then Return 63.94
        If Y = 8.0 And T = 12.0 Then Return 66.67
        If Y = 8.5 And T = 12.0 Then Return 69.65
        If Y = 9.0 And T = 12.0 Then Return 72.63
        If Y = 9.5 And T = 12.0 Then Return 75.88
        If Y = 10.0 And T = 12.0 Then Return 79.13
        If Y = 10.5 And T = 12.0 Then Return 82.68
        If Y = 11.0 And T = 12.0 Then Return 86.24


        ' T = 13.0 has zeros at Y = 1.0 and 1.5, then 21 rows from Y = 2.0 (41.52) to 12.0
        ' (88.07). Trace: FindSVFactorEND(8.5, 13.0) passes the earlier blocks on T, reaches the
        ' 8.5 row here and returns 65.3. That is close to (62.52 + 68.09) / 2 = 65.305.
        If Y = 1.0 And T = 13.0 Then Return 0
        If Y = 1.5 And T = 13.0 Then Return 0
        If Y = 2.0 And T = 13.0 Then Return 41.52
        If Y = 2.5 And T = 13.0 Then Return 43.15
        If Y = 3.0 And T = 13.0 Then Return 44.78
        If Y = 3.5 And T = 13.0 Then Return 46.16
        If Y = 4.0 And T = 13.0 Then Return 47.54
        If Y = 4.5 And T = 13.0 Then Return 49.09
        If Y = 5.0 And T = 13.0 Then Return 50.64
        If Y = 5.5 And T = 13.0 Then Return 52.38
        If Y = 6.0 And T = 13.0 Then Return 54.12
        If Y = 6.5 And T = 13.0 Then Return 56.09
        If Y = 7.0 And T = 13.0 Then Return 58.06
        If Y = 7.5 And T = 13.0 Then Return 60.29
        If Y = 8.0 And T = 13.0 Then Return 62.52
        If Y = 8.5 And T = 13.0 Then Return 65.3
        If Y = 9.0 And T = 13.0 Then Return 68.09
        If Y = 9.5 And T = 13.0 Then Return 71.13
        If Y = 10.0 And T = 13.0 Then Return 74.18
        If Y = 10.5 And T = 13.0 Then Return 77.5
        If Y = 11.0 And T = 13.0 Then Return 80.82
        If Y = 11.5 And T = 13.0 Then Return 84.44
        ' 88.07 at Y = 12.0 is the highest T = 13.0 value; (12.5, 13.0) has no row and returns 0.
        If Y = 12.0 And T = 13.0 Then Return 88.07


        ' T = 14.0 has zeros at Y = 1.0 and 1.5, then 23 rows from 39.34 at Y = 2.0 to 89.91 at Y
        ' = 13.0. It is the last block whose top row is below 91.74. For Y = 2.0 the value keeps
        ' dropping block by block: 43.83, 41.52 and now 39.34 for T = 12.0, 13.0 and 14.0.
        If Y = 1.0 And T = 14.0 Then Return 0
        If Y = 1.5 And T = 14.0 Then Return 0
        If Y = 2.0 And T = 14.0 Then Return 39.34
        If Y = 2.5 And T = 14.0 Then Return 40.88
        If Y = 3.0 And T = 14.0 Then Return 42.42
        If Y = 3.5 And T = 14.0 Then Return 44.08
        If Y = 4.0 And T = 14.0 Then Return 45.74
        ' (4.5, 14.0) returns 47.15, exactly the mean of 45.74 and 48.56.
        If Y = 4.5 And T = 14.0 Then Return 47.15
        If Y = 5.0 And T = 14.0 Then Return 48.56
        If Y = 5.5 And T = 14.0 Then Return 50.14
        If Y = 6.0 And T = 14.0 Then Return 51.72
        If Y = 6.5 And T = 14.0 Then Return 53.49
        If Y = 7.0 And T = 14.0 Then Return 55.27
        If Y = 7.5 And T = 14.0 Then Return 57.28
        If Y = 8.0 And T = 14.0 Then Return 59.29
        If Y = 8.5 And T = 14.0 Then Return 61.56
        If Y = 9.0 And T = 14.0 Then Return 63.83
        If Y = 9.5 And T = 14.0 Then Return 66.67
        If Y = 10.0 And T = 14.0 Then Return 69.52
        If Y = 10.5 And T = 14.0 Then Return 72.62
        If Y = 11.0 And T = 14.0 Then Return 75.73
        If Y = 11.5 And T = 14.0 Then Return 79.11
        If Y = 12.0 And T = 14.0 Then Return 82.5
        If Y = 12.5 And T = 14.0 Then Return 86.2
        If Y = 13.0 And T = 14.0 Then Return 89.91


        ' T = 15.0 has a nonzero Y = 1.0 row again (34.57) and 27 rows up to Y = 14.0. From this
        ' block on, every block's last row, Y = T − 1, returns 91.74. So (14.0, 15.0), (30.0,
        ' 31.0) and (54.0, 55.0) all give that same number, even though the lower rows differ
        ' widely between blocks.
        If Y = 1.0 And T = 15.0 Then Return 34.57
        If Y = 1.5 And T = 15.0 Then Return 35.92
        If Y = 2.0 And T = 15.0 Then Return 37.27
        If Y = 2.5 And T = 15.0 Then Return 38.72
        If Y = 3.0 And T = 15.0 Then Return 40.18
        If Y = 3.5 And T = 15.0 Then Return 41.75
        If Y = 4.0 And T = 15.0 Then Return 43.32
        ' (43.32 + 46.71) / 2 = 45.015, tabled as 45.01 for (4.5, 15.0).
        If Y = 4.5 And T = 15.0 Then Return 45.01
        If Y = 5.0 And T = 15.0 Then Return 46.71
        If Y = 5.5 And T = 15.0 Then Return 48.14
        If Y = 6.0 And T = 15.0 Then Return 49.58
        If Y = 6.5 And T = 15.0 Then Return 51.18
        If Y = 7.0 And T = 15.0 Then Return 52.79
        If Y = 7.5 And T = 15.0 Then Return 54.6
        If Y = 8.0 And T = 15.0 Then Return 56.42
        If Y = 8.5 And T = 15.0 Then Return 58.46
        If Y = 9.0 And T = 15.0 Then Return 60.51
        If Y = 9.5 And T = 15.0 Then Return 62.83
        If Y = 10.0 And T = 15.0 Then Return 65.15
        If Y = 10.5 And T = 15.0 Then Return 68.05
        If Y = 11.0 And T = 15.0 Then Return 70.95
        If Y = 11.5 And T = 15.0 Then Return 74.11
        If Y = 12.0 And T = 15.0 Then Return 77.28
        If Y = 12.5 And T = 15.0 Then Return 80.73
        If Y = 13.0 And T = 15.0 Then Return 84.19
        ' The last three rows, 84.19, 87.96 and 91.74, recur in the T = 16.0 block at the same T −
        ' Y (Y = 14.0, 14.5 and 15.0 there).
        If Y = 13.5 And T = 15.0 Then Return 87.96
        If Y = 14.0 And T = 15.0 Then Return 91.74


        ' T = 16.0 has zeros at Y = 1.0 and 1.5, then 27 rows from 34.62 at Y = 2.0 to 91.74 at Y
        ' = 15.0. For the same Y the value is lower here than at T = 15.0: Y = 2.0 falls from
        ' 37.27 to 34.62, and Y = 10.0 from 65.15 to 60.53.
        If Y = 1.0 And T = 16.0 Then Return 0
        If Y = 1.5 And T = 16.0 Then Return 0
        If Y = 2.0 And T = 16.0 Then Return 34.62
        If Y = 2.5 And T = 16.0 Then Return 35.96
        If Y = 3.0 And T = 16.0 Then Return 37.31
        If Y = 3.5 And T = 16.0 Then Return 38.76
        If Y = 4.0 And T = 16.0 Then Return 40.22
        If Y = 4.5 And T = 16.0 Then Return 41.78
        If Y = 5.0 And T = 16.0 Then Return 43.35
        If Y = 5.5 And T = 16.0 Then Return 45.04
        If Y = 6.0 And T = 16.0 Then Return 46.74
        ' (6.5, 16.0) returns 48.17; (46.74 + 49.61) / 2 = 48.175.
        If Y = 6.5 And T = 16.0 Then Return 48.17
        If Y = 7.0 And T = 16.0 Then Return 49.61
        If Y = 7.5 And T = 16.0 Then Return 51.21
        If Y = 8.0 And T = 16.0 Then Return 52.82
        If Y = 8.5 And T = 16.0 Then Return 54.63
        If Y = 9.0 And T = 16.0 Then Return 56.44
        If Y = 9.5 And T = 16.0 Then Return 58.48
        If Y = 10.0 And T = 16.0 Then Return 60.53
        If Y = 10.5 And T = 16.0 Then Return 62.85
        If Y = 11.0 And T = 16.0 Then Return 65.17
        If Y = 11.5 And T = 16.0 Then Return 68.06
        If Y = 12.0 And T = 16.0 Then Return 70.96
        If Y = 12.5 And T = 16.0 Then Return 74.12
        If Y = 13.0 And T = 16.0 Then Return 77.29
        If Y = 13.5 And T = 16.0 Then Return 80.74
        If Y = 14.0 And T = 16.0 Then Return 84.19
        If Y = 14.5 And T = 16.0 Then Return 87.96
        If Y = 15.0 And T = 16.0 Then Return 91.74


        ' T = 17.0 has zeros for Y = 1.0 and 1.5 and 29 rows from 32.17 (Y = 2.0) to 91.74 (Y =
        ' 16.0). Trace: FindSVFactorEND(10.0, 17.0) fails every row of the T = 5.0 to 16.0 blocks
        ' on T, fails Y until the 10.0 row and returns 56.47.
        If Y = 1.0 And T = 17.0 Then Return 0
        If Y = 1.5 And T = 17.0 Then Return 0
        If Y = 2.0 And T = 17.0 Then Return 32.17
        If Y = 2.5 And T = 17.0 Then Return 33.41
        If Y = 3.0 And T = 17.0 Then Return 34.66
        If Y = 3.5 And T = 17.0 Then Return 36.01
        If Y = 4.0 And T = 17.0 Then Return 37.36
        If Y = 4.5 And T = 17.0 Then Return 38.81
        If Y = 5.0 And T = 17.0 Then Return 40.26
        If Y = 5.5 And T = 17.0 Then Return 41.83
        If Y = 6.0 And T = 17.0 Then Return 43.4
        If Y = 6.5 And T = 17.0 Then Return 45.09
        If Y = 7.0 And T = 17.0 Then Return 46.78
        If Y = 7.5 And T = 17.0 Then Return 48.21
        If Y = 8.0 And T = 17.0 Then Return 49.64
        If Y = 8.5 And T = 17.0 Then Return 51.25
        If Y = 9.0 And T = 17.0 Then Return 52.86
        If Y = 9.5 And T = 17.0 Then Return 54.66
        If Y = 10.0 And T = 17.0 Then Return 56.47
        If Y = 10.5 And T = 17.0 Then Return 58.51
        If Y = 11.0 And T = 17.0 Then Return 60.56
        If Y = 11.5 And T = 17.0 Then Return 62.87
        If Y = 12.0 And T = 17.0 Then Return 65.19
        If Y = 12.5 And T = 17.0 Then Return 68.08
        If Y = 13.0 And T = 17.0 Then Return 70.98
        If Y = 13.5 And T = 17.0 Then Return 74.14
        If Y = 14.0 And T = 17.0 Then Return 77.3
        If Y = 14.5 And T = 17.0 Then Return 80.75
        If Y = 15.0 And T = 17.0 Then Return 84.2
        ' The row just under the top, Y = T − 1.5, gives 87.97 here against 87.96 for T = 15.0 and
        ' 16.0. These near-top rows drift slightly from block to block rather than staying fixed
        ' like the 91.74 row.
        If Y = 15.5 And T = 17.0 Then Return 87.97
        If Y = 16.0 And T = 17.0 Then Return 91.74


        ' T = 18.0 has zeros at Y = 1.0 and 1.5, then 31 rows from 29.92 to 91.74 at Y = 17.0. A
        ' caller passing T = 18 as an Integer gets the same result, because the argument widens to
        ' exactly 18.0 before any comparison.
        If Y = 1.0 And T = 18.0 Then Return 0
        If Y = 1.5 And T = 18.0 Then Return 0
        If Y = 2.0 And T = 18.0 Then Return 29.92
        If Y = 2.5 And T = 18.0 Then Return 31.07
        If Y = 3.0 And T = 18.0 Then Return 32.23
        If Y = 3.5 And T = 18.0 Then Return 33.47
        If Y = 4.0 And T = 18.0 Then Return 34.72
        If Y = 4.5 And T = 18.0 Then Return 36.06
        If Y = 5.0 And T = 18.0 Then Return 37.41
        If Y = 5.5 And T = 18.0 Then Return 38.86
        If Y = 6.0 And T = 18.0 Then Return 40.31
        If Y = 6.5 And T = 18.0 Then Return 41.88
        If Y = 7.0 And T = 18.0 Then Return 43.45
        If Y = 7.5 And T = 18.0 Then Return 45.14
        If Y = 8.0 And T = 18.0 Then Return 46.83
        If Y = 8.5 And T = 18.0 Then Return 48.26
        If Y = 9.0 And T = 18.0 Then Return 49.69
        If Y = 9.5 And T = 18.0 Then Return 51.29
        If Y = 10.0 And T = 18.0 Then Return 52.9
        If Y = 10.5 And T = 18.0 Then Return 54.7
        If Y = 11.0 And T = 18.0 Then Return 56.51
        If Y = 11.5 And T = 18.0 Then Return 58.55
        If Y = 12.0 And T = 18.0 Then Return 60.59
        If Y = 12.5 And T = 18.0 Then Return 62.9
        If Y = 13.0 And T = 18.0 Then Return 65.22
        ' (13.5, 18.0) returns 68.11, exactly (65.22 + 71) / 2. The next row's literal 71 is an
        ' Integer widened to 71.0 on return.
        If Y = 13.5 And T = 18.0 Then Return 68.11
        If Y = 14.0 And T = 18.0 Then Return 71
        If Y = 14.5 And T = 18.0 Then Return 74.15
        If Y = 15.0 And T = 18.0 Then Return 77.31
        If Y = 15.5 And T = 18.0 Then Return 80.75
        If Y = 16.0 And T = 18.0 Then Return 84.2
        If Y = 16.5 And T = 18.0 Then Return 87.97
        If Y = 17.0 And T = 18.0 Then Return 91.74


        ' T = 19.0 has zeros at Y = 1.0 and 1.5 and 33 rows from 27.84 (Y = 2.0) to 91.74 (Y =
        ' 18.0). Trace: (18.5, 19.0) passes every row without a match, since this block's Y
        ' ceiling is 18.0, and returns 0 from the end of the function.
        If Y = 1.0 And T = 19.0 Then Return 0
        If Y = 1.5 And T = 19.0 Then Return 0
        If Y = 2.0 And T = 19.0 Then Return 27.84
        If Y = 2.5 And T = 19.0 Then Return 28.91
        If Y = 3.0 And T = 19.0 Then Return 29.98
        If Y = 3.5 And T = 19.0 Then Return 31.13
        If Y = 4.0 And T = 19.0 Then Return 32.29
        If Y = 4.5 And T = 19.0 Then Return 33.53
        If Y = 5.0 And T = 19.0 Then Return 34.78
        If Y = 5.5 And T = 19.0 Then Return 36.12
        If Y = 6.0 And T = 19.0 Then Return 37.47
        If Y = 6.5 And T = 19.0 Then Return 38.92
        If Y = 7.0 And T = 19.0 Then Return 40.37
        If Y = 7.5 And T = 19.0 Then Return 41.93
        If Y = 8.0 And T = 19.0 Then Return 43.5
        If Y = 8.5 And T = 19.0 Then Return 45.19
        If Y = 9.0 And T = 19.0 Then Return 46.88
        If Y = 9.5 And T = 19.0 Then Return 48.31
        If Y = 10.0 And T = 19.0 Then Return 49.74
        If Y = 10.5 And T = 19.0 Then Return 51.34
        If Y = 11.0 And T = 19.0 Then Return 52.94
        If Y = 11.5 And T = 19.0 Then Return 54.74
        If Y = 12.0 And T = 19.0 Then Return 56.55
        If Y = 12.5 And T = 19.0 Then Return 58.59
        If Y = 13.0 And T = 19.0 Then Return 60.63
        If Y = 13.5 And T = 19.0 Then Return 62.93
        If Y = 14.0 And T = 19.0 Then Return 65.24
        If Y = 14.5 And T = 19.0 Then Return 68.13
        If Y = 15.0 And T = 19.0 Then Return 71.02
        If Y = 15.5 And T = 19.0 Then Return 74.17
        If Y = 16.0 And T = 19.0 Then Return 77.32
        If Y = 16.5 And T = 19.0 Then Return 80.76
        If Y = 17.0 And T = 19.0 Then Return 84.21
        If Y = 17.5 And T = 19.0 Then Return 87.97
        If Y = 18.0 And T = 19.0 Then Return 91.74


        ' T = 20.0 has a real Y = 1.0 row, 24.09, and 37 rows in all up to Y = 19.0. Some values
        ' here are whole numbers spelled 42 and 53.0. Both forms convert to the same Double, so
        ' the spelling of a literal does not affect what callers receive.
        If Y = 1.0 And T = 20.0 Then Return 24.09
        If Y = 1.5 And T = 20.0 Then Return 25.01
        If Y = 2.0 And T = 20.0 Then Return 25.93
        If Y = 2.5 And T = 20.0 Then Return 26.92
        If Y = 3.0 And T = 20.0 Then Return 27.91
        If Y = 3.5 And T = 20.0 Then Return 28.98
        If Y = 4.0 And T = 20.0 Then Return 30.06
        If Y = 4.5 And T = 20.0 Then Return 31.21
        If Y = 5.0 And T = 20.0 Then Return 32.37
        If Y = 5.5 And T = 20.0 Then Return 33.61
        If Y = 6.0 And T = 20.0 Then Return 34.86
        If Y = 6.5 And T = 20.0 Then Return 36.2
        If Y = 7.0 And T = 20.0 Then Return 37.54
        If Y = 7.5 And T = 20.0 Then Return 38.99
        If Y = 8.0 And T = 20.0 Then Return 40.44
        ' (8.5, 20.0) returns 42; the mean of 40.44 and 43.57 is 42.005.
        If Y = 8.5 And T = 20.0 Then Return 42
        If Y = 9.0 And T = 20.0 Then Return 43.57
        If Y = 9.5 And T = 20.0 Then Return 45.25
        If Y = 10.0 And T = 20.0 Then Return 46.94
        If Y = 10.5 And T = 20.0 Then Return 48.37
        If Y = 11.0 And T = 20.0 Then Return 49.8
        If Y = 11.5 And T = 20.0 Then Return 51.4
        If Y = 12.0 And T = 20.0 Then Return 53.0
        If Y = 12.5 And T = 20.0 Then Return 54.8
        If Y = 13.0 And T = 20.0 Then Return 56.6
        If Y = 13.5 And T = 20.0 Then Return 58.63
        If Y = 14.0 And T = 20.0 Then Return 60.67
        If Y = 14.5 And T = 20.0 Then Return 62.97
        If Y = 15.0 And T = 20.0 Then Return 65.28
        If Y = 15.5 And T = 20.0 Then Return 68.16
        If Y = 16.0 And T = 20.0 Then Return 71.04
        If Y = 16.5 And T = 20.0 Then Return 74.18
        If Y = 17.0 And T = 20.0 Then Return 77.33
        If Y = 17.5 And T = 20.0 Then Return 80.77
        If Y = 18.0 And T = 20.0 Then Return 84.21
        If Y = 18.5 And T = 20.0 Then Return 87.97
        If Y = 19.0 And T = 20.0 Then Return 91.74


        ' T = 21.0 has zeros at Y = 1.0 and 1.5 and 37 rows from 24.17 at Y = 2.0 to 91.74 at Y =
        ' 20.0. Its Y = 2.0 value is above the T = 20.0 value for Y = 1.0 (24.09) but below the T
        ' = 20.0 value for the same Y (25.93). The fall with rising T therefore holds only when Y
        ' is held fixed.
        If Y = 1.0 And T = 21.0 Then Return 0
        If Y = 1.5 And T = 21.0 Then Return 0
        If Y = 2.0 And T = 21.0 Then Return 24.17
        If Y = 2.5 And T = 21.0 Then Return 25.09
        If Y = 3.0 And T = 21.0 Then Return 26.01
        ' (3.5, 21.0) returns 27 and (4.0, 21.0) returns 28, both Integer literals widened to
        ' Double. The 27 matches (26.01 + 28) / 2 = 27.005 written without decimals.
        If Y = 3.5 And T = 21.0 Then Return 27
        If Y = 4.0 And T = 21.0 Then Return 28
        If Y = 4.5 And T = 21.0 Then Return 29.07
        If Y = 5.0 And T = 21.0 Then Return 30.14
        If Y = 5.5 And T = 21.0 Then Return 31.29
        If Y = 6.0 And T = 21.0 Then Return 32.45
        If Y = 6.5 And T = 21.0 Then Return 33.69
        If Y = 7.0 And T = 21.0 Then Return 34.94
        If Y = 7.5 And T = 21.0 Then Return 36.28
        If Y = 8.0 And T = 21.0 Then Return 37.62
        If Y = 8.5 And T = 21.0 Then Return 39.07
        If Y = 9.0 And T = 21.0 Then Return 40.52
        If Y = 9.5 And T = 21.0 Then Return 42.08
        If Y = 10.0 And T = 21.0 Then Return 43.64
        If Y = 10.5 And T = 21.0 Then Return 45.33
        If Y = 11.0 And T = 21.0 Then Return 47.02
        If Y = 11.5 And T = 21.0 Then Return 48.44
        If Y = 12.0 And T = 21.0 Then Return 49.87
        If Y = 12.5 And T = 21.0 Then Return 51.47
        If Y = 13.0 And T = 21.0 Then Return 53.07
        If Y = 13.5 And T = 21.0 Then Return 54.86
        If Y = 14.0 And T = 21.0 Then Return 56.66
        If Y = 14.5 And T = 21.0 Then Return 58.69
        If Y = 15.0 And T = 21.0 Then Return 60.72
        If Y = 15.5 And T = 21.0 Then Return 63.01
        If Y = 16.0 And T = 21.0 Then Return 65.31
        If Y = 16.5 And T = 21.0 Then Return 68.18
        If Y = 17.0 And T = 21.0 Then Return 71.06
        If Y = 17.5 And T = 21.0 Then Return 74.2
        If Y = 18.0 And T = 21.0 Then Return 77.34
        If Y = 18.5 And T = 21.0 Then Return 80.78
        If Y = 19.0 And T = 21.0 Then Return 84.22
        If Y = 19.5 And T = 21.0 Then Return 87.98
        If Y = 20.0 And T = 21.0 Then Return 91.74


        ' T = 22.0 has zeros at Y = 1.0 and 1.5, then 39 rows from 22.55 to 91.74 at Y = 21.0.
        ' Trace: FindSVFactorEND(11.0, 22.0) returns 43.74, reached only after every row of the
        ' blocks for T = 5.0 through 21.0 has been tested and rejected on T.
        If Y = 1.0 And T = 22.0 Then Return 0
        If Y = 1.5 And T = 22.0 Then Return 0
        If Y = 2.0 And T = 22.0 Then Return 22.55
        If Y = 2.5 And T = 22.0 Then Return 23.4
        If Y = 3.0 And T = 22.0 Then Return 24.26
        If Y = 3.5 And T = 22.0 Then Return 25.18
        If Y = 4.0 And T = 22.0 Then Return 26.11
        If Y = 4.5 And T = 22.0 Then Return 27.1
        If Y = 5.0 And T = 22.0 Then Return 28.1
        If Y = 5.5 And T = 22.0 Then Return 29.17
        If Y = 6.0 And T = 22.0 Then Return 30.24
        If Y = 6.5 And T = 22.0 Then Return 31.39
        If Y = 7.0 And T = 22.0 Then Return 32.55
        If Y = 7.5 And T = 22.0 Then Return 33.79
        If Y = 8.0 And T = 22.0 Then Return 35.03
        If Y = 8.5 And T = 22.0 Then Return 36.37
        If Y = 9.0 And T = 22.0 Then Return 37.72
        If Y = 9.5 And T = 22.0 Then Return 39.16
        If Y = 10.0 And T = 22.0 Then Return 40.61
        If Y = 10.5 And T = 22.0 Then Return 42.17
        If Y = 11.0 And T = 22.0 Then Return 43.74
        If Y = 11.5 And T = 22.0 Then Return 45.42
        If Y = 12.0 And T = 22.0 Then Return 47.1
        If Y = 12.5 And T = 22.0 Then Return 48.52
        If Y = 13.0 And T = 22.0 Then Return 49.95
        If Y = 13.5 And T = 22.0 Then Return 51.54
        If Y = 14.0 And T = 22.0 Then Return 53.14
        If Y = 14.5 And T = 22.0 Then Return 54.93
        If Y = 15.0 And T = 22.0 Then Return 56.72
        If Y = 15.5 And T = 22.0 Then Return 58.74
        If Y = 16.0 And T = 22.0 Then Return 60.77
        If Y = 16.5 And T = 22.0 Then Return 63.06
        If Y = 17.0 And T = 22.0 Then Return 65.35
        If Y = 17.5 And T = 22.0 Then Return 68.22
        If Y = 18.0 And T = 22.0 Then Return 71.09
        If Y = 18.5 And T = 22.0 Then Return 74.22
        If Y = 19.0 And T = 22.0 Then Return 77.36
        If Y = 19.5 And T = 22.0 Then Return 80.79
        If Y = 20.0 And T = 22.0 Then Return 84.22
        If Y = 20.5 And T = 22.0 Then Return 87.98
        If Y = 21.0 And T = 22.0 Then Return 91.74


        ' T = 23.0 has zeros at Y = 1.0 and 1.5 and 41 rows from 21.06 to 91.74 at Y = 22.0.
        ' Example: (12.0, 23.0) returns 43.84, just above the 43.74 that T = 22.0 gives one Y
        ' lower.
        If Y = 1.0 And T = 23.0 Then Return 0
        If Y = 1.5 And T = 23.0 Then Return 0
        If Y = 2.0 And T = 23.0 Then Return 21.06
        If Y = 2.5 And T = 23.0 Then Return 21.86
        If Y = 3.0 And T = 23.0 Then Return 22.66
        If Y = 3.5 And T = 23.0 Then Return 23.51
        If Y = 4.0 And T = 23.0 Then Return 24.37
        If Y = 4.5 And T = 23.0 Then Return 25.29
        If Y = 5.0 And T = 23.0 Then Return 26.22
        If Y = 5.5 And T = 23.0 Then Return 27.21
        If Y = 6.0 And T = 23.0 Then Return 28.21
        If Y = 6.5 And T = 23.0 Then Return 29.28
        If Y = 7.0 And T = 23.0 Then Return 30.35
        If Y = 7.5 And T = 23.0 Then Return 31.5
        If Y = 8.0 And T = 23.0 Then Return 32.65
        If Y = 8.5 And T = 23.0 Then Return 33.89
        If Y = 9.0 And T = 23.0 Then Return 35.14
        If Y = 9.5 And T = 23.0 Then Return 36.48
        If Y = 10.0 And T = 23.0 Then Return 37.83
        If Y = 10.5 And T = 23.0 Then Return 39.27
        If Y = 11.0 And T = 23.0 Then Return 40.72
        If Y = 11.5 And T = 23.0 Then Return 42.28
        If Y = 12.0 And T = 23.0 Then Return 43.84
        If Y = 12.5 And T = 23.0 Then Return 45.52
        If Y = 13.0 And T = 23.0 Then Return 47.2
        If Y = 13.5 And T = 23.0 Then Return 48.62
        If Y = 14.0 And T = 23.0 Then Return 50.04
        If Y = 14.5 And T = 23.0 Then Return 51.63
        If Y = 15.0 And T = 23.0 Then Return 53.22
        ' (15.5, 23.0) returns 55.0, close to (53.22 + 56.79) / 2 = 55.005.
        If Y = 15.5 And T = 23.0 Then Return 55.0
        If Y = 16.0 And T = 23.0 Then Return 56.79
        If Y = 16.5 And T = 23.0 Then Return 58.8
        If Y = 17.0 And T = 23.0 Then Return 60.82
        If Y = 17.5 And T = 23.0 Then Return 63.1
        If Y = 18.0 And T = 23.0 Then Return 65.39
        If Y = 18.5 And T = 23.0 Then Return 68.25
        If Y = 19.0 And T = 23.0 Then Return 71.12
        If Y = 19.5 And T = 23.0 Then Return 74.25
        If Y = 20.0 And T = 23.0 Then Return 77.38
        If Y = 20.5 And T = 23.0 Then Return 80.8
        If Y = 21.0 And T = 23.0 Then Return 84.23
        If Y = 21.5 And T = 23.0 Then Return 87.98
        If Y = 22.0 And T = 23.0 Then Return 91.74


        ' T = 24.0 has zeros at Y = 1.0 and 1.5 and 43 rows from 19.7 at Y = 2.0 to 91.74 at Y =
        ' 23.0. The same Y = 12.0 across neighbouring blocks gives 43.84 at T = 23.0, 40.84 here
        ' and 38.1 at T = 25.0.
        If Y = 1.0 And T = 24.0 Then Return 0
        If Y = 1.5 And T = 24.0 Then Return 0
        If Y = 2.0 And T = 24.0 Then Return 19.7
        If Y = 2.5 And T = 24.0 Then Return 20.44
        If Y = 3.0 And T = 24.0 Then Return 21.18
        If Y = 3.5 And T = 24.0 Then Return 21.98
        If Y = 4.0 And T = 24.0 Then Return 22.78
        If Y = 4.5 And T = 24.0 Then Return 23.63
        If Y = 5.0 And T = 24.0 Then Return 24.49
        If Y = 5.5 And T = 24.0 Then Return 25.41
        If Y = 6.0 And T = 24.0 Then Return 26.34
        If Y = 6.5 And T = 24.0 Then Return 27.33
        If Y = 7.0 And T = 24.0 Then Return 28.33
        If Y = 7.5 And T = 24.0 Then Return 29.4
        If Y = 8.0 And T = 24.0 Then Return 30.47
        If Y = 8.5 And T = 24.0 Then Return 31.62
        If Y = 9.0 And T = 24.0 Then Return 32.78
        If Y = 9.5 And T = 24.0 Then Return 34.02
        If Y = 10.0 And T = 24.0 Then Return 35.27
        If Y = 10.5 And T = 24.0 Then Return 36.61
        If Y = 11.0 And T = 24.0 Then Return 37.95
        If Y = 11.5 And T = 24.0 Then Return 39.39
        If Y = 12.0 And T = 24.0 Then Return 40.84
        If Y = 12.5 And T = 24.0 Then Return 42.4
        If Y = 13.0 And T = 24.0 Then Return 43.96
        If Y = 13.5 And T = 24.0 Then Return 45.63
        If Y = 14.0 And T = 24.0 Then Return 47.31
        If Y = 14.5 And T = 24.0 Then Return 48.72
        If Y = 15.0 And T = 24.0 Then Return 50.14
        If Y = 15.5 And T = 24.0 Then Return 51.72
        If Y = 16.0 And T = 24.0 Then Return 53.31
        If Y = 16.5 And T = 24.0 Then Return 55.09
        If Y = 17.0 And T = 24.0 Then Return 56.87
        If Y = 17.5 And T = 24.0 Then Return 58.88
        If Y = 18.0 And T = 24.0 Then Return 60.89
        If Y = 18.5 And T = 24.0 Then Return 63.16
        If Y = 19.0 And T = 24.0 Then Return 65.44
        If Y = 19.5 And T = 24.0 Then Return 68.29
        If Y = 20.0 And T = 24.0 Then Return 71.15
        If Y = 20.5 And T = 24.0 Then Return 74.27
        If Y = 21.0 And T = 24.0 Then Return 77.39
        If Y = 21.5 And T = 24.0 Then Return 80.81
        If Y = 22.0 And T = 24.0 Then Return 84.23
        If Y = 22.5 And T = 24.0 Then Return 87.98
        If Y = 23.0 And T = 24.0 Then Return 91.74


        ' T = 25.0 is the last block with a nonzero Y = 1.0 row (17.17), and it has 47 rows up to
        ' Y = 24.0. From T = 26.0 onward, every block pins Y = 1.0 and 1.5 to 0.
        If Y = 1.0 And T = 25.0 Then Return 17.17
        ' (1.5, 25.0) returns 17.81, the exact mean of 17.17 and 18.45.
        If Y = 1.5 And T = 25.0 Then Return 17.81
        If Y = 2.0 And T = 25.0 Then Return 18.45
        If Y = 2.5 And T = 25.0 Then Return 19.14
        If Y = 3.0 And T = 25.0 Then Return 19.83
        If Y = 3.5 And T = 25.0 Then Return 20.57
        If Y = 4.0 And T = 25.0 Then Return 21.31
        If Y = 4.5 And T = 25.0 Then Return 22.11
        If Y = 5.0 And T = 25.0 Then Return 22.91
        If Y = 5.5 And T = 25.0 Then Return 23.77
        If Y = 6.0 And T = 25.0 Then Return 24.63
        If Y = 6.5 And T = 25.0 Then Return 25.53
        If Y = 7.0 And T = 25.0 Then Return 26.48
        If Y = 7.5 And T = 25.0 Then Return 27.47
        If Y = 8.0 And T = 25.0 Then Return 28.47
        If Y = 8.5 And T = 25.0 Then Return 29.54
        If Y = 9.0 And T = 25.0 Then Return 30.61
        If Y = 9.5 And T = 25.0 Then Return 31.76
        If Y = 10.0 And T = 25.0 Then Return 32.92
        If Y = 10.5 And T = 25.0 Then Return 34.17
        If Y = 11.0 And T = 25.0 Then Return 35.42
        If Y = 11.5 And T = 25.0 Then Return 36.76
        If Y = 12.0 And T = 25.0 Then Return 38.1
        If Y = 12.5 And T = 25.0 Then Return 39.54
        If Y = 13.0 And T = 25.0 Then Return 40.98
        If Y = 13.5 And T = 25.0 Then Return 42.53
        If Y = 14.0 And T = 25.0 Then Return 44.09
        If Y = 14.5 And T = 25.0 Then Return 45.76
        If Y = 15.0 And T = 25.0 Then Return 47.43
        If Y = 15.5 And T = 25.0 Then Return 48.84
        If Y = 16.0 And T = 25.0 Then Return 50.25
        If Y = 16.5 And T = 25.0 Then Return 51.82
        If Y = 17.0 And T = 25.0 Then Return 53.4
        If Y = 17.5 And T = 25.0 Then Return 55.17
        If Y = 18.0 And T = 25.0 Then Return 56.95
        If Y = 18.5 And T = 25.0 Then Return 58.95
        If Y = 19.0 And T = 25.0 Then Return 60.95
        If Y = 19.5 And T = 25.0 Then Return 63.22
        If Y = 20.0 And T = 25.0 Then Return 65.49
        If Y = 20.5 And T = 25.0 Then Return 68.34
        If Y = 21.0 And T = 25.0 Then Return 71.19
        If Y = 21.5 And T = 25.0 Then Return 74.3
        If Y = 22.0 And T = 25.0 Then Return 77.41
        If Y = 22.5 And T = 25.0 Then Return 80.82
        If Y = 23.0 And T = 25.0 Then Return 84.24
        If Y = 23.5 And T = 25.0 Then Return 87.99
        If Y = 24.0 And T = 25.0 Then Return 91.74


        ' T = 26.0 has zeros at Y = 1.0 and 1.5 and 47 rows from 17.31 to 91.74 at Y = 25.0.
        ' Trace: (20.0, 26.0) returns 61.03 after every earlier block is rejected on T.
        If Y = 1.0 And T = 26.0 Then Return 0
        If Y = 1.5 And T = 26.0 Then Return 0
        If Y = 2.0 And T = 26.0 Then Return 17.31
        If Y = 2.5 And T = 26.0 Then Return 17.95
        If Y = 3.0 And T = 26.0 Then Return 18.59
        If Y = 3.5 And T = 26.0 Then Return 19.28
        If Y = 4.0 And T = 26.0 Then Return 19.97
        If Y = 4.5 And T = 26.0 Then Return 20.71
        If Y = 5.0 And T = 26.0 Then Return 21.46
        If Y = 5.5 And T = 26.0 Then Return 22.26
        If Y = 6.0 And T = 26.0 Then Return 23.06
        If Y = 6.5 And T = 26.0 Then Return 23.92
        If Y = 7.0 And T = 26.0 Then Return 24.78
        If Y = 7.5 And T = 26.0 Then Return 25.71
        If Y = 8.0 And T = 26.0 Then Return 26.64
        If Y = 8.5 And T = 26.0 Then Return 27.63
        If Y = 9.0 And T = 26.0 Then Return 28.63
        If Y = 9.5 And T = 26.0 Then Return 29.7
        If Y = 10.0 And T = 26.0 Then Return 30.78
        If Y = 10.5 And T = 26.0 Then Return 31.93
        If Y = 11.0 And T = 26.0 Then Return 33.09
        If Y = 11.5 And T = 26.0 Then Return 34.33
        If Y = 12.0 And T = 26.0 Then Return 35.58
        If Y = 12.5 And T = 26.0 Then Return 36.92
        If Y = 13.0 And T = 26.0 Then Return 38.26
        If Y = 13.5 And T = 26.0 Then Return 39.7
        If Y = 14.0 And T = 26.0 Then Return 41.14
        If Y = 14.5 And T = 26.0 Then Return 42.68
        If Y = 15.0 And T = 26.0 Then Return 44.23
        If Y = 15.5 And T = 26.0 Then Return 45.9
        If Y = 16.0 And T = 26.0 Then Return 47.57
        If Y = 16.5 And T = 26.0 Then Return 48.97
        If Y = 17.0 And T = 26.0 Then Return 50.37
        If Y = 17.5 And T = 26.0 Then Return 51.94
        If Y = 18.0 And T = 26.0 Then Return 53.51
        If Y = 18.5 And T = 26.0 Then Return 55.27
        If Y = 19.0 And T = 26.0 Then Return 57.04
        If Y = 19.5 And T = 26.0 Then Return 59.03
        If Y = 20.0 And T = 26.0 Then Return 61.03
        If Y = 20.5 And T = 26.0 Then Return 63.29
        If Y = 21.0 And T = 26.0 Then Return 65.55
        If Y = 21.5 And T = 26.0 Then Return 68.38
        If Y = 22.0 And T = 26.0 Then Return 71.22
        If Y = 22.5 And T = 26.0 Then Return 74.33
        If Y = 23.0 And T = 26.0 Then Return 77.44
        If Y = 23.5 And T = 26.0 Then Return 80.84
        If Y = 24.0 And T = 26.0 Then Return 84.25
        If Y = 24.5 And T = 26.0 Then Return 87.99
        If Y = 25.0 And T = 26.0 Then Return 91.74


        ' T = 27.0 has zeros at Y = 1.0 and 1.5, then 49 rows from 16.26 to 91.74 at Y = 26.0.
        ' Trace: FindSVFactorEND(13.0, 27.0) returns 35.77.
        If Y = 1.0 And T = 27.0 Then Return 0
        If Y = 1.5 And T = 27.0 Then Return 0
        If Y = 2.0 And T = 27.0 Then Return 16.26
        If Y = 2.5 And T = 27.0 Then Return 16.86
        If Y = 3.0 And T = 27.0 Then Return 17.46
        If Y = 3.5 And T = 27.0 Then Return 18.1
        If Y = 4.0 And T = 27.0 Then Return 18.75
        If Y = 4.5 And T = 27.0 Then Return 19.44
        If Y = 5.0 And T = 27.0 Then Return 20.14
        If Y = 5.5 And T = 27.0 Then Return 20.88
        If Y = 6.0 And T = 27.0 Then Return 21.63
        If Y = 6.5 And T = 27.0 Then Return 22.43
        If Y = 7.0 And T = 27.0 Then Return 23.23
        If Y = 7.5 And T = 27.0 Then Return 24.09
        If Y = 8.0 And T = 27.0 Then Return 24.96
        If Y = 8.5 And T = 27.0 Then Return 25.89
        If Y = 9.0 And T = 27.0 Then Return 26.82
        If Y = 9.5 And T = 27.0 Then Return 27.81
        If Y = 10.0 And T = 27.0 Then Return 28.81
        If Y = 10.5 And T = 27.0 Then Return 29.89
        If Y = 11.0 And T = 27.0 Then Return 30.97
        If Y = 11.5 And T = 27.0 Then Return 32.12
        If Y = 12.0 And T = 27.0 Then Return 33.28
        If Y = 12.5 And T = 27.0 Then Return 34.52
        If Y = 13.0 And T = 27.0 Then Return 35.77
        If Y = 13.5 And T = 27.0 Then Return 37.1
        If Y = 14.0 And T = 27.0 Then Return 38.44
        If Y = 14.5 And T = 27.0 Then Return 39.87
        If Y = 15.0 And T = 27.0 Then Return 41.31
        If Y = 15.5 And T = 27.0 Then Return 42.85
        If Y = 16.0 And T = 27.0 Then Return 44.39
        If Y = 16.5 And T = 27.0 Then Return 46.05
        If Y = 17.0 And T = 27.0 Then Return 47.71
        If Y = 17.5 And T = 27.0 Then Return 49.1
        If Y = 18.0 And T = 27.0 Then Return 50.5
        If Y = 18.5 And T = 27.0 Then Return 52.06
        If Y = 19.0 And T = 27.0 Then Return 53.63
        If Y = 19.5 And T = 27.0 Then Return 55.38
        If Y = 20.0 And T = 27.0 Then Return 57.14
        If Y = 20.5 And T = 27.0 Then Return 59.12
        If Y = 21.0 And T = 27.0 Then Return 61.11
        If Y = 21.5 And T = 27.0 Then Return 63.36
        If Y = 22.0 And T = 27.0 Then Return 65.61
        If Y = 22.5 And T = 27.0 Then Return 68.44
        If Y = 23.0 And T = 27.0 Then Return 71.27
        If Y = 23.5 And T = 27.0 Then Return 74.36
        If Y = 24.0 And T = 27.0 Then Return 77.46
        If Y = 24.5 And T = 27.0 Then Return 80.86
        If Y = 25.0 And T = 27.0 Then Return 84.26
        ' (25.5, 27.0) returns the Integer literal 88, which is exactly (84.26 + 91.74) / 2.
        If Y = 25.5 And T = 27.0 Then Return 88
        If Y = 26.0 And T = 27.0 Then Return 91.74


        ' T = 28.0 has zeros at Y = 1.0 and 1.5 and 51 rows from 15.3 at Y = 2.0 to 91.74 at Y =
        ' 27.0. Its second-from-top row also returns 88, here close to (84.27 + 91.74) / 2 =
        ' 88.005.
        If Y = 1.0 And T = 28.0 Then Return 0
        If Y = 1.5 And T = 28.0 Then Return 0
        If Y = 2.0 And T = 28.0 Then Return 15.3
        If Y = 2.5 And T = 28.0 Then Return 15.86
        If Y = 3.0 And T = 28.0 Then Return 16.42
        If Y = 3.5 And T = 28.0 Then Return 17.02
        If Y = 4.0 And T = 28.0 Then Return 17.63
        If Y = 4.5 And T = 28.0 Then Return 18.28
        If Y = 5.0 And T = 28.0 Then Return 18.93
        If Y = 5.5 And T = 28.0 Then Return 19.62
        If Y = 6.0 And T = 28.0 Then Return 20.32
        If Y = 6.5 And T = 28.0 Then Return 21.07
        If Y = 7.0 And T = 28.0 Then Return 21.82
        If Y = 7.5 And T = 28.0 Then Return 22.62
        If Y = 8.0 And T = 28.0 Then Return 23.43
        If Y = 8.5 And T = 28.0 Then Return 24.29
        If Y = 9.0 And T = 28.0 Then Return 25.16
        If Y = 9.5 And T = 28.0 Then Return 26.09
        If Y = 10.0 And T = 28.0 Then Return 27.02
        If Y = 10.5 And T = 28.0 Then Return 28.02
        If Y = 11.0 And T = 28.0 Then Return 29.02
        If Y = 11.5 And T = 28.0 Then Return 30.1
        If Y = 12.0 And T = 28.0 Then Return 31.18
        If Y = 12.5 And T = 28.0 Then Return 32.33
        If Y = 13.0 And T = 28.0 Then Return 33.49
        If Y = 13.5 And T = 28.0 Then Return 34.73
        If Y = 14.0 And T = 28.0 Then Return 35.97
        If Y = 14.5 And T = 28.0 Then Return 37.3
        If Y = 15.0 And T = 28.0 Then Return 38.63
        If Y = 15.5 And T = 28.0 Then Return 40.06
        If Y = 16.0 And T = 28.0 Then Return 41.5
        If Y = 16.5 And T = 28.0 Then Return 43.03
        If Y = 17.0 And T = 28.0 Then Return 44.57
        If Y = 17.5 And T = 28.0 Then Return 46.22
        If Y = 18.0 And T = 28.0 Then Return 47.87
        If Y = 18.5 And T = 28.0 Then Return 49.26
        If Y = 19.0 And T = 28.0 Then Return 50.65
        If Y = 19.5 And T = 28.0 Then Return 52.2
        If Y = 20.0 And T = 28.0 Then Return 53.76
        If Y = 20.5 And T = 28.0 Then Return 55.5
        If Y = 21.0 And T = 28.0 Then Return 57.25
        If Y = 21.5 And T = 28.0 Then Return 59.22
        If Y = 22.0 And T = 28.0 Then Return 61.2
        If Y = 22.5 And T = 28.0 Then Return 63.44
        If Y = 23.0 And T = 28.0 Then Return 65.68
        If Y = 23.5 And T = 28.0 Then Return 68.49
        If Y = 24.0 And T = 28.0 Then Return 71.31
        If Y = 24.5 And T = 28.0 Then Return 74.4
        If Y = 25.0 And T = 28.0 Then Return 77.49
        If Y = 25.5 And T = 28.0 Then Return 80.88
        If Y = 26.0 And T = 28.0 Then Return 84.27
        If Y = 26.5 And T = 28.0 Then Return 88
        If Y = 27.0 And T = 28.0 Then Return 91.74


        ' T = 29.0 has zeros and 53 rows from 14.43 (Y = 2.0) to 91.74 (Y = 28.0). The row below
        ' the top reads 88.01 here, equal to (84.28 + 91.74) / 2, so the Y = T − 1.5 value creeps
        ' up from 87.96 at T = 15.0.
        If Y = 1.0 And T = 29.0 Then Return 0
        If Y = 1.5 And T = 29.0 Then Return 0
        If Y = 2.0 And T = 29.0 Then Return 14.43
        If Y = 2.5 And T = 29.0 Then Return 14.95
        If Y = 3.0 And T = 29.0 Then Return 15.48
        If Y = 3.5 And T = 29.0 Then Return 16.04
        If Y = 4.0 And T = 29.0 Then Return 16.61
        If Y = 4.5 And T = 29.0 Then Return 17.21
        If Y = 5.0 And T = 29.0 Then Return 17.82
        If Y = 5.5 And T = 29.0 Then Return 18.47
        If Y = 6.0 And T = 29.0 Then Return 19.13
        If Y = 6.5 And T = 29.0 Then Return 19.83
        If Y = 7.0 And T = 29.0 Then Return 20.53
        If Y = 7.5 And T = 29.0 Then Return 21.28
        If Y = 8.0 And T = 29.0 Then Return 22.03
        If Y = 8.5 And T = 29.0 Then Return 22.84
        If Y = 9.0 And T = 29.0 Then Return 23.65
        If Y = 9.5 And T = 29.0 Then Return 24.51
        If Y = 10.0 And T = 29.0 Then Return 25.38
        If Y = 10.5 And T = 29.0 Then Return 26.31
        If Y = 11.0 And T = 29.0 Then Return 27.25
        If Y = 11.5 And T = 29.0 Then Return 28.25
        If Y = 12.0 And T = 29.0 Then Return 29.26
        If Y = 12.5 And T = 29.0 Then Return 30.33
        If Y = 13.0 And T = 29.0 Then Return 31.41
        If Y = 13.5 And T = 29.0 Then Return 32.56
        If Y = 14.0 And T = 29.0 Then Return 33.72
        If Y = 14.5 And T = 29.0 Then Return 34.96
        If Y = 15.0 And T = 29.0 Then Return 36.2
        If Y = 15.5 And T = 29.0 Then Return 37.52
        If Y = 16.0 And T = 29.0 Then Return 38.85
        If Y = 16.5 And T = 29.0 Then Return 40.27
        If Y = 17.0 And T = 29.0 Then Return 41.7
        If Y = 17.5 And T = 29.0 Then Return 43.23
        If Y = 18.0 And T = 29.0 Then Return 44.76
        If Y = 18.5 And T = 29.0 Then Return 46.4
        If Y = 19.0 And T = 29.0 Then Return 48.05
        If Y = 19.5 And T = 29.0 Then Return 49.43
        If Y = 20.0 And T = 29.0 Then Return 50.81
        If Y = 20.5 And T = 29.0 Then Return 52.35
        If Y = 21.0 And T = 29.0 Then Return 53.9
        If Y = 21.5 And T = 29.0 Then Return 55.63
        If Y = 22.0 And T = 29.0 Then Return 57.37
        If Y = 22.5 And T = 29.0 Then Return 59.33
        If Y = 23.0 And T = 29.0 Then Return 61.3
        If Y = 23.5 And T = 29.0 Then Return 63.53
        If Y = 24.0 And T = 29.0 Then Return 65.76
        If Y = 24.5 And T = 29.0 Then Return 68.56
        If Y = 25.0 And T = 29.0 Then Return 71.36
        If Y = 25.5 And T = 29.0 Then Return 74.44
        If Y = 26.0 And T = 29.0 Then Return 77.52
        If Y = 26.5 And T = 29.0 Then Return 80.9
        If Y = 27.0 And T = 29.0 Then Return 84.28
        If Y = 27.5 And T = 29.0 Then Return 88.01
        If Y = 28.0 And T = 29.0 Then Return 91.74


        ' T = 30.0 has zeros at Y = 1.0 and 1.5 and 55 rows from 13.63 to 91.74 at Y = 29.0.
        ' Trace: (15.0, 30.0) returns 33.98 and (15.5, 30.0) returns 35.21.
        If Y = 1.0 And T = 30.0 Then Return 0
        If Y = 1.5 And T = 30.0 Then Return 0
        If Y = 2.0 And T = 30.0 Then Return 13.63
        If Y = 2.5 And T = 30.0 Then Return 14.12
        If Y = 3.0 And T = 30.0 Then Return 14.62
        If Y = 3.5 And T = 30.0 Then Return 15.15
        If Y = 4.0 And T = 30.0 Then Return 15.68
        If Y = 4.5 And T = 30.0 Then Return 16.25
        If Y = 5.0 And T = 30.0 Then Return 16.82
        If Y = 5.5 And T = 30.0 Then Return 17.43
        If Y = 6.0 And T = 30.0 Then Return 18.04
        If Y = 6.5 And T = 30.0 Then Return 18.69
        If Y = 7.0 And T = 30.0 Then Return 19.35
        If Y = 7.5 And T = 30.0 Then Return 20.05
        If Y = 8.0 And T = 30.0 Then Return 20.76
        If Y = 8.5 And T = 30.0 Then Return 21.51
        If Y = 9.0 And T = 30.0 Then Return 22.27
        If Y = 9.5 And T = 30.0 Then Return 23.08
        If Y = 10.0 And T = 30.0 Then Return 23.89
        If Y = 10.5 And T = 30.0 Then Return 24.76
        If Y = 11.0 And T = 30.0 Then Return 25.64
        If Y = 11.5 And T = 30.0 Then Return 26.57
        If Y = 12.0 And T = 30.0 Then Return 27.51
        If Y = 12.5 And T = 30.0 Then Return 28.51
        If Y = 13.0 And T = 30.0 Then Return 29.52
        If Y = 13.5 And T = 30.0 Then Return 30.59
        If Y = 14.0 And T = 30.0 Then Return 31.67
        If Y = 14.5 And T = 30.0 Then Return 32.82
        If Y = 15.0 And T = 30.0 Then Return 33.98
        If Y = 15.5 And T = 30.0 Then Return 35.21
        If Y = 16.0 And T = 30.0 Then Return 36.44
        If Y = 16.5 And T = 30.0 Then Return 37.76
        If Y = 17.0 And T = 30.0 Then Return 39.09
        If Y = 17.5 And T = 30.0 Then Return 40.5
        If Y = 18.0 And T = 30.0 Then Return 41.92
        If Y = 18.5 And T = 30.0 Then Return 43.44
        If Y = 19.0 And T = 30.0 Then Return 44.97
        If Y = 19.5 And T = 30.0 Then Return 46.6
        If Y = 20.0 And T = 30.0 Then Return 48.24
        If Y = 20.5 And T = 30.0 Then Return 49.61
        If Y = 21.0 And T = 30.0 Then Return 50.98
        If Y = 21.5 And T = 30.0 Then Return 52.51
        If Y = 22.0 And T = 30.0 Then Return 54.05
        If Y = 22.5 And T = 30.0 Then Return 55.77
        If Y = 23.0 And T = 30.0 Then Return 57.5
        If Y = 23.5 And T = 30.0 Then Return 59.45
        If Y = 24.0 And T = 30.0 Then Return 61.41
        If Y = 24.5 And T = 30.0 Then Return 63.62
        If Y = 25.0 And T = 30.0 Then Return 65.84
        If Y = 25.5 And T = 30.0 Then Return 68.63
        If Y = 26.0 And T = 30.0 Then Return 71.42
        If Y = 26.5 And T = 30.0 Then Return 74.48
        If Y = 27.0 And T = 30.0 Then Return 77.55
        If Y = 27.5 And T = 30.0 Then Return 80.92
        If Y = 28.0 And T = 30.0 Then Return 84.29
        If Y = 28.5 And T = 30.0 Then Return 88.01
        If Y = 29.0 And T = 30.0 Then Return 91.74


        ' T = 31.0 has zeros and 57 rows from 12.91 to 91.74 at Y = 30.0. Example: (2.5, 31.0)
        ' returns 13.37, close to (12.91 + 13.84) / 2 = 13.375.
        If Y = 1.0 And T = 31.0 Then Return 0
        If Y = 1.5 And T = 31.0 Then Return 0
        If Y = 2.0 And T = 31.0 Then Return 12.91
        If Y = 2.5 And T = 31.0 Then Return 13.37
        If Y = 3.0 And T = 31.0 Then Return 13.84
        If Y = 3.5 And T = 31.0 Then Return 14.34
        If Y = 4.0 And T = 31.0 Then Return 14.84
        If Y = 4.5 And T = 31.0 Then Return 15.37
        If Y = 5.0 And T = 31.0 Then Return 15.91
        If Y = 5.5 And T = 31.0 Then Return 16.48
        If Y = 6.0 And T = 31.0 Then Return 17.05
        If Y = 6.5 And T = 31.0 Then Return 17.66
        If Y = 7.0 And T = 31.0 Then Return 18.28
        If Y = 7.5 And T = 31.0 Then Return 18.94
        If Y = 8.0 And T = 31.0 Then Return 19.6
        If Y = 8.5 And T = 31.0 Then Return 20.31
        If Y = 9.0 And T = 31.0 Then Return 21.02
        If Y = 9.5 And T = 31.0 Then Return 21.78
        If Y = 10.0 And T = 31.0 Then Return 22.54
        If Y = 10.5 And T = 31.0 Then Return 23.35
        If Y = 11.0 And T = 31.0 Then Return 24.17
        If Y = 11.5 And T = 31.0 Then Return 25.05
        If Y = 12.0 And T = 31.0 Then Return 25.93
        If Y = 12.5 And T = 31.0 Then Return 26.86
        If Y = 13.0 And T = 31.0 Then Return 27.8
        If Y = 13.5 And T = 31.0 Then Return 28.8
        If Y = 14.0 And T = 31.0 Then Return 29.81
        If Y = 14.5 And T = 31.0 Then Return 30.88
        If Y = 15.0 And T = 31.0 Then Return 31.96
        If Y = 15.5 And T = 31.0 Then Return 33.1
        If Y = 16.0 And T = 31.0 Then Return 34.25
        If Y = 16.5 And T = 31.0 Then Return 35.48
        If Y = 17.0 And T = 31.0 Then Return 36.71
        If Y = 17.5 And T = 31.0 Then Return 38.03
        If Y = 18.0 And T = 31.0 Then Return 39.35
        If Y = 18.5 And T = 31.0 Then Return 40.76
        If Y = 19.0 And T = 31.0 Then Return 42.17
        If Y = 19.5 And T = 31.0 Then Return 43.68
        If Y = 20.0 And T = 31.0 Then Return 45.2
        If Y = 20.5 And T = 31.0 Then Return 46.82
        If Y = 21.0 And T = 31.0 Then Return 48.45
        If Y = 21.5 And T = 31.0 Then Return 49.81
        If Y = 22.0 And T = 31.0 Then Return 51.17
        If Y = 22.5 And T = 31.0 Then Return 52.69
        If Y = 23.0 And T = 31.0 Then Return 54.22
        If Y = 23.5 And T = 31.0 Then Return 55.93
        If Y = 24.0 And T = 31.0 Then Return 57.65
        If Y = 24.5 And T = 31.0 Then Return 59.58
        If Y = 25.0 And T = 31.0 Then Return 61.52
        If Y = 25.5 And T = 31.0 Then Return 63.72
        If Y = 26.0 And T = 31.0 Then Return 65.93
        If Y = 26.5 And T = 31.0 Then Return 68.7
        If Y = 27.0 And T = 31.0 Then Return 71.48
        If Y = 27.5 And T = 31.0 Then Return 74.53
        If Y = 28.0 And T = 31.0 Then Return 77.58
        If Y = 28.5 And T = 31.0 Then Return 80.94
        If Y = 29.0 And T = 31.0 Then Return 84.31
        If Y = 29.5 And T = 31.0 Then Return 88.02
        If Y = 30.0 And T = 31.0 Then Return 91.74


        ' T = 32.0 has zeros and 59 rows from 12.26 to 91.74 at Y = 31.0. At Y = 2.0 the values
        ' keep shrinking with T: 13.63, 12.91 and 12.26 for T = 30.0, 31.0 and 32.0.
        If Y = 1.0 And T = 32.0 Then Return 0
        If Y = 1.5 And T = 32.0 Then Return 0
        If Y = 2.0 And T = 32.0 Then Return 12.26
        If Y = 2.5 And T = 32.0 Then Return 12.69
        If Y = 3.0 And T = 32.0 Then Return 13.13
        If Y = 3.5 And T = 32.0 Then Return 13.6
        If Y = 4.0 And T = 32.0 Then Return 14.07
        If Y = 4.5 And T = 32.0 Then Return 14.57
        If Y = 5.0 And T = 32.0 Then Return 15.08
        If Y = 5.5 And T = 32.0 Then Return 15.62
        If Y = 6.0 And T = 32.0 Then Return 16.16
        If Y = 6.5 And T = 32.0 Then Return 16.73
        If Y = 7.0 And T = 32.0 Then Return 17.31
        If Y = 7.5 And T = 32.0 Then Return 17.93
        If Y = 8.0 And T = 32.0 Then Return 18.55
        If Y = 8.5 And T = 32.0 Then Return 19.21
        If Y = 9.0 And T = 32.0 Then Return 19.88
        If Y = 9.5 And T = 32.0 Then Return 20.59
        If Y = 10.0 And T = 32.0 Then Return 21.31
        If Y = 10.5 And T = 32.0 Then Return 22.07
        If Y = 11.0 And T = 32.0 Then Return 22.84
        If Y = 11.5 And T = 32.0 Then Return 23.66
        If Y = 12.0 And T = 32.0 Then Return 24.49
        If Y = 12.5 And T = 32.0 Then Return 25.36
        If Y = 13.0 And T = 32.0 Then Return 26.24
        If Y = 13.5 And T = 32.0 Then Return 27.18
        If Y = 14.0 And T = 32.0 Then Return 28.12
        If Y = 14.5 And T = 32.0 Then Return 29.12
        If Y = 15.0 And T = 32.0 Then Return 30.13
        If Y = 15.5 And T = 32.0 Then Return 31.2
        If Y = 16.0 And T = 32.0 Then Return 32.27
        If Y = 16.5 And T = 32.0 Then Return 33.41
        If Y = 17.0 And T = 32.0 Then Return 34.56
        If Y = 17.5 And T = 32.0 Then Return 35.78
        If Y = 18.0 And T = 32.0 Then Return 37.01
        If Y = 18.5 And T = 32.0 Then Return 38.32
        If Y = 19.0 And T = 32.0 Then Return 39.63
        If Y = 19.5 And T = 32.0 Then Return 41.03
        If Y = 20.0 And T = 32.0 Then Return 42.44
        If Y = 20.5 And T = 32.0 Then Return 43.94
        If Y = 21.0 And T = 32.0 Then Return 45.45
        If Y = 21.5 And T = 32.0 Then Return 47.06
        If Y = 22.0 And T = 32.0 Then Return 48.68
        If Y = 22.5 And T = 32.0 Then Return 50.03
        If Y = 23.0 And T = 32.0 Then Return 51.38
        If Y = 23.5 And T = 32.0 Then Return 52.89
        If Y = 24.0 And T = 32.0 Then Return 54.4
        If Y = 24.5 And T = 32.0 Then Return 56.1
        If Y = 25.0 And T = 32.0 Then Return 57.8
        If Y = 25.5 And T = 32.0 Then Return 59.72
        If Y = 26.0 And T = 32.0 Then Return 61.65
        If Y = 26.5 And T = 32.0 Then Return 63.84
        If Y = 27.0 And T = 32.0 Then Return 66.03
        If Y = 27.5 And T = 32.0 Then Return 68.79
        If Y = 28.0 And T = 32.0 Then Return 71.55
        If Y = 28.5 And T = 32.0 Then Return 74.58
        If Y = 29.0 And T = 32.0 Then Return 77.62
        If Y = 29.5 And T = 32.0 Then Return 80.97
        If Y = 30.0 And T = 32.0 Then Return 84.32
        If Y = 30.5 And T = 32.0 Then Return 88.03
        If Y = 31.0 And T = 32.0 Then Return 91.74


        ' T = 33.0 has zeros and 61 rows from 11.66 at Y = 2.0 to 91.74 at Y = 32.0. The 24.0
        ' literal for Y = 12.5 sits between 23.18 and 24.83, whose mean is 24.005.
        If Y = 1.0 And T = 33.0 Then Return 0
        If Y = 1.5 And T = 33.0 Then Return 0
        If Y = 2.0 And T = 33.0 Then Return 11.66
        If Y = 2.5 And T = 33.0 Then Return 12.07
        If Y = 3.0 And T = 33.0 Then Return 12.49
        If Y = 3.5 And T = 33.0 Then Return 12.93
        If Y = 4.0 And T = 33.0 Then Return 13.37
        If Y = 4.5 And T = 33.0 Then Return 13.84
        If Y = 5.0 And T = 33.0 Then Return 14.32
        If Y = 5.5 And T = 33.0 Then Return 14.83
        If Y = 6.0 And T = 33.0 Then Return 15.34
        If Y = 6.5 And T = 33.0 Then Return 15.88
        If Y = 7.0 And T = 33.0 Then Return 16.43
        If Y = 7.5 And T = 33.0 Then Return 17.01
        If Y = 8.0 And T = 33.0 Then Return 17.6
        If Y = 8.5 And T = 33.0 Then Return 18.22
        If Y = 9.0 And T = 33.0 Then Return 18.85
        If Y = 9.5 And T = 33.0 Then Return 19.52
        If Y = 10.0 And T = 33.0 Then Return 20.2
        If Y = 10.5 And T = 33.0 Then Return 20.92
        If Y = 11.0 And T = 33.0 Then Return 21.64
        If Y = 11.5 And T = 33.0 Then Return 22.41
        If Y = 12.0 And T = 33.0 Then Return 23.18
        If Y = 12.5 And T = 33.0 Then Return 24.0
        If Y = 13.0 And T = 33.0 Then Return 24.83
        If Y = 13.5 And T = 33.0 Then Return 25.71
        If Y = 14.0 And T = 33.0 Then Return 26.59
        If Y = 14.5 And T = 33.0 Then Return 27.53
        If Y = 15.0 And T = 33.0 Then Return 28.47
        If Y = 15.5 And T = 33.0 Then Return 29.47
        If Y = 16.0 And T = 33.0 Then Return 30.47
        If Y = 16.5 And T = 33.0 Then Return 31.54
        If Y = 17.0 And T = 33.0 Then Return 32.61
        If Y = 17.5 And T = 33.0 Then Return 33.75
        If Y = 18.0 And T = 33.0 Then Return 34.89
        If Y = 18.5 And T = 33.0 Then Return 36.11
        If Y = 19.0 And T = 33.0 Then Return 37.33
        If Y = 19.5 And T = 33.0 Then Return 38.63
        If Y = 20.0 And T = 33.0 Then Return 39.94
        If Y = 20.5 And T = 33.0 Then Return 41.33
        If Y = 21.0 And T = 33.0 Then Return 42.73
        If Y = 21.5 And T = 33.0 Then Return 44.22
        If Y = 22.0 And T = 33.0 Then Return 45.72
        If Y = 22.5 And T = 33.0 Then Return 47.32
        If Y = 23.0 And T = 33.0 Then Return 48.92
        If Y = 23.5 And T = 33.0 Then Return 50.26
        If Y = 24.0 And T = 33.0 Then Return 51.6
        If Y = 24.5 And T = 33.0 Then Return 53.1
        If Y = 25.0 And T = 33.0 Then Return 54.6
        If Y = 25.5 And T = 33.0 Then Return 56.28
        If Y = 26.0 And T = 33.0 Then Return 57.97
        If Y = 26.5 And T = 33.0 Then Return 59.88
        If Y = 27.0 And T = 33.0 Then Return 61.79
        If Y = 27.5 And T = 33.0 Then Return 63.96
        If Y = 28.0 And T = 33.0 Then Return 66.13
        If Y = 28.5 And T = 33.0 Then Return 68.87
        If Y = 29.0 And T = 33.0 Then Return 71.62
        If Y = 29.5 And T = 33.0 Then Return 74.64
        If Y = 30.0 And T = 33.0 Then Return 77.66
        If Y = 30.5 And T = 33.0 Then Return 80.99
        If Y = 31.0 And T = 33.0 Then Return 84.33
        If Y = 31.5 And T = 33.0 Then Return 88.03
        If Y = 32.0 And T = 33.0 Then Return 91.74


        ' T = 34.0 has zeros and 63 rows from 11.13 to 91.74 at Y = 33.0. Trace:
        ' FindSVFactorEND(12.0, 34.0) returns 22.0; the decimal-point spelling yields the same
        ' Double as an Integer literal would.
        If Y = 1.0 And T = 34.0 Then Return 0
        If Y = 1.5 And T = 34.0 Then Return 0
        If Y = 2.0 And T = 34.0 Then Return 11.13
        If Y = 2.5 And T = 34.0 Then Return 11.52
        If Y = 3.0 And T = 34.0 Then Return 11.91
        If Y = 3.5 And T = 34.0 Then Return 12.33
        If Y = 4.0 And T = 34.0 Then Return 12.75
        If Y = 4.5 And T = 34.0 Then Return 13.2
        If Y = 5.0 And T = 34.0 Then Return 13.65
        If Y = 5.5 And T = 34.0 Then Return 14.13
        If Y = 6.0 And T = 34.0 Then Return 14.61
        If Y = 6.5 And T = 34.0 Then Return 15.12
        If Y = 7.0 And T = 34.0 Then Return 15.64
        If Y = 7.5 And T = 34.0 Then Return 16.19
        If Y = 8.0 And T = 34.0 Then Return 16.74
        If Y = 8.5 And T = 34.0 Then Return 17.33
        If Y = 9.0 And T = 34.0 Then Return 17.92
        If Y = 9.5 And T = 34.0 Then Return 18.55
        If Y = 10.0 And T = 34.0 Then Return 19.19
        If Y = 10.5 And T = 34.0 Then Return 19.87
        If Y = 11.0 And T = 34.0 Then Return 20.55
        If Y = 11.5 And T = 34.0 Then Return 21.27
        If Y = 12.0 And T = 34.0 Then Return 22.0
        If Y = 12.5 And T = 34.0 Then Return 22.77
        If Y = 13.0 And T = 34.0 Then Return 23.55
        If Y = 13.5 And T = 34.0 Then Return 24.38
        If Y = 14.0 And T = 34.0 Then Return 25.21
        If Y = 14.5 And T = 34.0 Then Return 26.09
        If Y = 15.0 And T = 34.0 Then Return 26.97
        If Y = 15.5 And T = 34.0 Then Return 27.9
        If Y = 16.0 And T = 34.0 Then Return 28.84
        If Y = 16.5 And T = 34.0 Then Return 29.84
        If Y = 17.0 And T = 34.0 Then Return 30.84
        If Y = 17.5 And T = 34.0 Then Return 31.91
        If Y = 18.0 And T = 34.0 Then Return 32.98
        If Y = 18.5 And T = 34.0 Then Return 34.11
        If Y = 19.0 And T = 34.0 Then Return 35.25
        If Y = 19.5 And T = 34.0 Then Return 36.45
        If Y = 20.0 And T = 34.0 Then Return 37.68
        If Y = 20.5 And T = 34.0 Then Return 38.97
        If Y = 21.0 And T = 34.0 Then Return 40.27
        If Y = 21.5 And T = 34.0 Then Return 41.65
        If Y = 22.0 And T = 34.0 Then Return 43.04
        If Y = 22.5 And T = 34.0 Then Return 44.52
        If Y = 23.0 And T = 34.0 Then Return 46.01
        If Y = 23.5 And T = 34.0 Then Return 47.6
        If Y = 24.0 And T = 34.0 Then Return 49.19
        If Y = 24.5 And T = 34.0 Then Return 50.51
        If Y = 25.0 And T = 34.0 Then Return 51.84
        If Y = 25.5 And T = 34.0 Then Return 53.32
        If Y = 26.0 And T = 34.0 Then Return 54.81
        If Y = 26.5 And T = 34.0 Then Return 56.48
        If Y = 27.0 And T = 34.0 Then Return 58.15
        If Y = 27.5 And T = 34.0 Then Return 60.04
        If Y = 28.0 And T = 34.0 Then Return 61.94
        If Y = 28.5 And T = 34.0 Then Return 64.09
        If Y = 29.0 And T = 34.0 Then Return 66.25
        If Y = 29.5 And T = 34.0 Then Return 68.97
        If Y = 30.0 And T = 34.0 Then Return 71.69
        If Y = 30.5 And T = 34.0 Then Return 74.69
        If Y = 31.0 And T = 34.0 Then Return 77.7
        If Y = 31.5 And T = 34.0 Then Return 81.02
        If Y = 32.0 And T = 34.0 Then Return 84.35
        If Y = 32.5 And T = 34.0 Then Return 88.04
        If Y = 33.0 And T = 34.0 Then Return 91.74


        ' T = 35.0 has zeros and 65 rows from 10.64 at Y = 2.0 to 91.74 at Y = 34.0. Example:
        ' (22.5, 35.0) returns 42.0, close to (40.63 + 43.38) / 2 = 42.005.
        If Y = 1.0 And T = 35.0 Then Return 0
        If Y = 1.5 And T = 35.0 Then Return 0
        If Y = 2.0 And T = 35.0 Then Return 10.64
        If Y = 2.5 And T = 35.0 Then Return 11.01
        If Y = 3.0 And T = 35.0 Then Return 11.39
        If Y = 3.5 And T = 35.0 Then Return 11.78
        If Y = 4.0 And T = 35.0 Then Return 12.18
        If Y = 4.5 And T = 35.0 Then Return 12.6
        If Y = 5.0 And T = 35.0 Then Return 13.03
        If Y = 5.5 And T = 35.0 Then Return 13.49
        If Y = 6.0 And T = 35.0 Then Return 13.95
        If Y = 6.5 And T = 35.0 Then Return 14.43
        If Y = 7.0 And T = 35.0 Then Return 14.92
        If Y = 7.5 And T = 35.0 Then Return 15.44
        If Y = 8.0 And T = 35.0 Then Return 15.97
        If Y = 8.5 And T = 35.0 Then Return 16.53
        If Y = 9.0 And T = 35.0 Then Return 17.09
        If Y = 9.5 And T = 35.0 Then Return 17.68
        If Y = 10.0 And T = 35.0 Then Return 18.28
        If Y = 10.5 And T = 35.0 Then Return 18.92
        If Y = 11.0 And T = 35.0 Then Return 19.57
        If Y = 11.5 And T = 35.0 Then Return 20.25
        If Y = 12.0 And T = 35.0 Then Return 20.94
        If Y = 12.5 And T = 35.0 Then Return 21.67
        If Y = 13.0 And T = 35.0 Then Return 22.4
        If Y = 13.5 And T = 35.0 Then Return 23.18
        If Y = 14.0 And T = 35.0 Then Return 23.96
        If Y = 14.5 And T = 35.0 Then Return 24.79
        If Y = 15.0 And T = 35.0 Then Return 25.62
        If Y = 15.5 And T = 35.0 Then Return 26.5
        If Y = 16.0 And T = 35.0 Then Return 27.38
        If Y = 16.5 And T = 35.0 Then Return 28.32
        If Y = 17.0 And T = 35.0 Then Return 29.26
        If Y = 17.5 And T = 35.0 Then Return 30.25
        If Y = 18.0 And T = 35.0 Then Return 31.25
        If Y = 18.5 And T = 35.0 Then Return 32.31
        If Y = 19.0 And T = 35.0 Then Return 33.38
        If Y = 19.5 And T = 35.0 Then Return 34.51
        If Y = 20.0 And T = 35.0 Then Return 35.64
        If Y = 20.5 And T = 35.0 Then Return 36.85
        If Y = 21.0 And T = 35.0 Then Return 38.06
        If Y = 21.5 And T = 35.0 Then Return 39.34
        If Y = 22.0 And T = 35.0 Then Return 40.63
        If Y = 22.5 And T = 35.0 Then Return 42.0
        If Y = 23.0 And T = 35.0 Then Return 43.38
        If Y = 23.5 And T = 35.0 Then Return 44.85
        If Y = 24.0 And T = 35.0 Then Return 46.33
        If Y = 24.5 And T = 35.0 Then Return 47.9
        If Y = 25.0 And T = 35.0 Then Return 49.48
        If Y = 25.5 And T = 35.0 Then Return 50.79
        If Y = 26.0 And T = 35.0 Then Return 52.11
        If Y = 26.5 And T = 35.0 Then Return 53.58
        If Y = 27.0 And T = 35.0 Then Return 55.05
        If Y = 27.5 And T = 35.0 Then Return 56.7
        If Y = 28.0 And T = 35.0 Then Return 58.35
        If Y = 28.5 And T = 35.0 Then Return 60.22
        If Y = 29.0 And T = 35.0 Then Return 62.1
        If Y = 29.5 And T = 35.0 Then Return 64.23
        If Y = 30.0 And T = 35.0 Then Return 66.37
        If Y = 30.5 And T = 35.0 Then Return 69.07
        If Y = 31.0 And T = 35.0 Then Return 71.78
        If Y = 31.5 And T = 35.0 Then Return 74.76
        If Y = 32.0 And T = 35.0 Then Return 77.75
        If Y = 32.5 And T = 35.0 Then Return 81.06
        If Y = 33.0 And T = 35.0 Then Return 84.37
        If Y = 33.5 And T = 35.0 Then Return 88.05
        If Y = 34.0 And T = 35.0 Then Return 91.74


        ' T = 36.0 has zeros and 67 rows from 10.21 to 91.74 at Y = 35.0. Trace: (18.0, 36.0)
        ' returns 29.7, while (36.0, 36.0) has no row and returns 0.
        If Y = 1.0 And T = 36.0 Then Return 0
        If Y = 1.5 And T = 36.0 Then Return 0
        If Y = 2.0 And T = 36.0 Then Return 10.21
        If Y = 2.5 And T = 36.0 Then Return 10.56
        If Y = 3.0 And T = 36.0 Then Return 10.92
        If Y = 3.5 And T = 36.0 Then Return 11.29
        If Y = 4.0 And T = 36.0 Then Return 11.67
        If Y = 4.5 And T = 36.0 Then Return 12.07
        If Y = 5.0 And T = 36.0 Then Return 12.48
        If Y = 5.5 And T = 36.0 Then Return 12.91
        If Y = 6.0 And T = 36.0 Then Return 13.35
        If Y = 6.5 And T = 36.0 Then Return 13.81
        If Y = 7.0 And T = 36.0 Then Return 14.28
        If Y = 7.5 And T = 36.0 Then Return 14.77
        If Y = 8.0 And T = 36.0 Then Return 15.27
        If Y = 8.5 And T = 36.0 Then Return 15.8
        If Y = 9.0 And T = 36.0 Then Return 16.33
        If Y = 9.5 And T = 36.0 Then Return 16.9
        If Y = 10.0 And T = 36.0 Then Return 17.47
        If Y = 10.5 And T = 36.0 Then Return 18.08
        If Y = 11.0 And T = 36.0 Then Return 18.69
        If Y = 11.5 And T = 36.0 Then Return 19.33
        If Y = 12.0 And T = 36.0 Then Return 19.98
        If Y = 12.5 And T = 36.0 Then Return 20.67
        If Y = 13.0 And T = 36.0 Then Return 21.37
        If Y = 13.5 And T = 36.0 Then Return 22.1
        If Y = 14.0 And T = 36.0 Then Return 22.84
        If Y = 14.5 And T = 36.0 Then Return 23.62
        If Y = 15.0 And T = 36.0 Then Return 24.4
        If Y = 15.5 And T = 36.0 Then Return 25.23
        If Y = 16.0 And T = 36.0 Then Return 26.06
        If Y = 16.5 And T = 36.0 Then Return 26.94
        If Y = 17.0 And T = 36.0 Then Return 27.83
        If Y = 17.5 And T = 36.0 Then Return 28.76
        If Y = 18.0 And T = 36.0 Then Return 29.7
        If Y = 18.5 And T = 36.0 Then Return 30.69
        If Y = 19.0 And T = 36.0 Then Return 31.69
        If Y = 19.5 And T = 36.0 Then Return 32.75
        If Y = 20.0 And T = 36.0 Then Return 33.81
        If Y = 20.5 And T = 36.0 Then Return 34.93
        If Y = 21.0 And T = 36.0 Then Return 36.06
        If Y = 21.5 And T = 36.0 Then Return 37.26
        If Y = 22.0 And T = 36.0 Then Return 38.46
        If Y = 22.5 And T = 36.0 Then Return 39.74
        If Y = 23.0 And T = 36.0 Then Return 41.02
        If Y = 23.5 And T = 36.0 Then Return 42.38
        If Y = 24.0 And T = 36.0 Then Return 43.75
        If Y = 24.5 And T = 36.0 Then Return 45.21
        If Y = 25.0 And T = 36.0 Then Return 46.67
        If Y = 25.5 And T = 36.0 Then Return 48.23
        If Y = 26.0 And T = 36.0 Then Return 49.8
        If Y = 26.5 And T = 36.0 Then Return 51.09
        If Y = 27.0 And T = 36.0 Then Return 52.39
        If Y = 27.5 And T = 36.0 Then Return 53.84
        If Y = 28.0 And T = 36.0 Then Return 55.3
        If Y = 28.5 And T = 36.0 Then Return 56.93
        If Y = 29.0 And T = 36.0 Then Return 58.57
        If Y = 29.5 And T = 36.0 Then Return 60.42
        If Y = 30.0 And T = 36.0 Then Return 62.27
        If Y = 30.5 And T = 36.0 Then Return 64.38
        If Y = 31.0 And T = 36.0 Then Return 66.5
        If Y = 31.5 And T = 36.0 Then Return 69.18
        If Y = 32.0 And T = 36.0 Then Return 71.87
        If Y = 32.5 And T = 36.0 Then Return 74.83
        If Y = 33.0 And T = 36.0 Then Return 77.8
        If Y = 33.5 And T = 36.0 Then Return 81.09
        If Y = 34.0 And T = 36.0 Then Return 84.39
        If Y = 34.5 And T = 36.0 Then Return 88.06
        If Y = 35.0 And T = 36.0 Then Return 91.74


        ' T = 37.0 has zeros and 69 rows from 9.82 to 91.74 at Y = 36.0. Its Y = 2.0 value is the
        ' first below 10 in the run 10.64, 10.21, 9.82 for T = 35.0 to 37.0.
        If Y = 1.0 And T = 37.0 Then Return 0
        If Y = 1.5 And T = 37.0 Then Return 0
        If Y = 2.0 And T = 37.0 Then Return 9.82
        If Y = 2.5 And T = 37.0 Then Return 10.15
        If Y = 3.0 And T = 37.0 Then Return 10.49
        If Y = 3.5 And T = 37.0 Then Return 10.85
        If Y = 4.0 And T = 37.0 Then Return 11.22
        If Y = 4.5 And T = 37.0 Then Return 11.6
        If Y = 5.0 And T = 37.0 Then Return 11.99
        If Y = 5.5 And T = 37.0 Then Return 12.4
        If Y = 6.0 And T = 37.0 Then Return 12.82
        If Y = 6.5 And T = 37.0 Then Return 13.26
        If Y = 7.0 And T = 37.0 Then Return 13.7
        If Y = 7.5 And T = 37.0 Then Return 14.17
        If Y = 8.0 And T = 37.0 Then Return 14.65
        If Y = 8.5 And T = 37.0 Then Return 15.15
        If Y = 9.0 And T = 37.0 Then Return 15.66
        If Y = 9.5 And T = 37.0 Then Return 16.2
        If Y = 10.0 And T = 37.0 Then Return 16.74
        If Y = 10.5 And T = 37.0 Then Return 17.31
        If Y = 11.0 And T = 37.0 Then Return 17.89
        If Y = 11.5 And T = 37.0 Then Return 18.51
        If Y = 12.0 And T = 37.0 Then Return 19.13
        If Y = 12.5 And T = 37.0 Then Return 19.78
        If Y = 13.0 And T = 37.0 Then Return 20.44
        If Y = 13.5 And T = 37.0 Then Return 21.13
        If Y = 14.0 And T = 37.0 Then Return 21.83
        If Y = 14.5 And T = 37.0 Then Return 22.57
        If Y = 15.0 And T = 37.0 Then Return 23.31
        If Y = 15.5 And T = 37.0 Then Return 24.09
        If Y = 16.0 And T = 37.0 Then Return 24.88
        If Y = 16.5 And T = 37.0 Then Return 25.71
        If Y = 17.0 And T = 37.0 Then Return 26.55
        If Y = 17.5 And T = 37.0 Then Return 27.43
        If Y = 18.0 And T = 37.0 Then Return 28.31
        If Y = 18.5 And T = 37.0 Then Return 29.24
        If Y = 19.0 And T = 37.0 Then Return 30.18
        If Y = 19.5 And T = 37.0 Then Return 31.17
        If Y = 20.0 And T = 37.0 Then Return 32.17
        If Y = 20.5 And T = 37.0 Then Return 33.22
        If Y = 21.0 And T = 37.0 Then Return 34.28
        If Y = 21.5 And T = 37.0 Then Return 35.4
        If Y = 22.0 And T = 37.0 Then Return 36.52
        If Y = 22.5 And T = 37.0 Then Return 37.71
        If Y = 23.0 And T = 37.0 Then Return 38.9
        If Y = 23.5 And T = 37.0 Then Return 40.17
        If Y = 24.0 And T = 37.0 Then Return 41.44
        If Y = 24.5 And T = 37.0 Then Return 42.79
        If Y = 25.0 And T = 37.0 Then Return 44.15
        If Y = 25.5 And T = 37.0 Then Return 45.59
        If Y = 26.0 And T = 37.0 Then Return 47.04
        If Y = 26.5 And T = 37.0 Then Return 48.58
        If Y = 27.0 And T = 37.0 Then Return 50.13
        If Y = 27.5 And T = 37.0 Then Return 51.41
        If Y = 28.0 And T = 37.0 Then Return 52.7
        If Y = 28.5 And T = 37.0 Then Return 54.13
        If Y = 29.0 And T = 37.0 Then Return 55.57
        If Y = 29.5 And T = 37.0 Then Return 57.18
        If Y = 30.0 And T = 37.0 Then Return 58.8
        If Y = 30.5 And T = 37.0 Then Return 60.63
        If Y = 31.0 And T = 37.0 Then Return 62.46
        If Y = 31.5 And T = 37.0 Then Return 64.55
        If Y = 32.0 And T = 37.0 Then Return 66.65
        If Y = 32.5 And T = 37.0 Then Return 69.31
        If Y = 33.0 And T = 37.0 Then Return 71.97
        If Y = 33.5 And T = 37.0 Then Return 74.91
        If Y = 34.0 And T = 37.0 Then Return 77.86
        If Y = 34.5 And T = 37.0 Then Return 81.13
        If Y = 35.0 And T = 37.0 Then Return 84.41
        If Y = 35.5 And T = 37.0 Then Return 88.07
        If Y = 36.0 And T = 37.0 Then Return 91.74


        ' T = 38.0 has zeros and 71 rows from 9.47 to 91.74 at Y = 37.0. Example: (19.0, 38.0)
        ' returns 28.83.
        If Y = 1.0 And T = 38.0 Then Return 0
        If Y = 1.5 And T = 38.0 Then Return 0
        If Y = 2.0 And T = 38.0 Then Return 9.47
        If Y = 2.5 And T = 38.0 Then Return 9.79
        If Y = 3.0 And T = 38.0 Then Return 10.12
        If Y = 3.5 And T = 38.0 Then Return 10.46
        If Y = 4.0 And T = 38.0 Then Return 10.81
        If Y = 4.5 And T = 38.0 Then Return 11.18
        If Y = 5.0 And T = 38.0 Then Return 11.55
        If Y = 5.5 And T = 38.0 Then Return 11.94
        If Y = 6.0 And T = 38.0 Then Return 12.34
        If Y = 6.5 And T = 38.0 Then Return 12.76
        If Y = 7.0 And T = 38.0 Then Return 13.19
        If Y = 7.5 And T = 38.0 Then Return 13.64
        If Y = 8.0 And T = 38.0 Then Return 14.09
        If Y = 8.5 And T = 38.0 Then Return 14.57
        If Y = 9.0 And T = 38.0 Then Return 15.05
        If Y = 9.5 And T = 38.0 Then Return 15.57
        If Y = 10.0 And T = 38.0 Then Return 16.09
        If Y = 10.5 And T = 38.0 Then Return 16.64
        If Y = 11.0 And T = 38.0 Then Return 17.19
        If Y = 11.5 And T = 38.0 Then Return 17.77
        If Y = 12.0 And T = 38.0 Then Return 18.36
        If Y = 12.5 And T = 38.0 Then Return 18.98
        If Y = 13.0 And T = 38.0 Then Return 19.61
        If Y = 13.5 And T = 38.0 Then Return 20.27
        If Y = 14.0 And T = 38.0 Then Return 20.94
        If Y = 14.5 And T = 38.0 Then Return 21.64
        If Y = 15.0 And T = 38.0 Then Return 22.34
        If Y = 15.5 And T = 38.0 Then Return 23.08
        If Y = 16.0 And T = 38.0 Then Return 23.83
        If Y = 16.5 And T = 38.0 Then Return 24.61
        If Y = 17.0 And T = 38.0 Then Return 25.4
        If Y = 17.5 And T = 38.0 Then Return 26.23
        If Y = 18.0 And T = 38.0 Then Return 27.07
        If Y = 18.5 And T = 38.0 Then Return 27.95
        If Y = 19.0 And T = 38.0 Then Return 28.83
        If Y = 19.5 And T = 38.0 Then Return 29.76
        If Y = 20.0 And T = 38.0 Then Return 30.7
        If Y = 20.5 And T = 38.0 Then Return 31.69
        If Y = 21.0 And T = 38.0 Then Return 32.69
        If Y = 21.5 And T = 38.0 Then Return 33.74
        If Y = 22.0 And T = 38.0 Then Return 34.79
        If Y = 22.5 And T = 38.0 Then Return 35.9
        If Y = 23.0 And T = 38.0 Then Return 37.01
        If Y = 23.5 And T = 38.0 Then Return 38.19
        If Y = 24.0 And T = 38.0 Then Return 39.38
        If Y = 24.5 And T = 38.0 Then Return 40.64
        If Y = 25.0 And T = 38.0 Then Return 41.9
        If Y = 25.5 And T = 38.0 Then Return 43.24
        If Y = 26.0 And T = 38.0 Then Return 44.58
        If Y = 26.5 And T = 38.0 Then Return 46.01
        If Y = 27.0 And T = 38.0 Then Return 47.44
        If Y = 27.5 And T = 38.0 Then Return 48.97
        If Y = 28.0 And T = 38.0 Then Return 50.5
        If Y = 28.5 And T = 38.0 Then Return 51.76
        If Y = 29.0 And T = 38.0 Then Return 53.03
        If Y = 29.5 And T = 38.0 Then Return 54.44
        If Y = 30.0 And T = 38.0 Then Return 55.86
        If Y = 30.5 And T = 38.0 Then Return 57.45
        If Y = 31.0 And T = 38.0 Then Return 59.05
        If Y = 31.5 And T = 38.0 Then Return 60.86
        If Y = 32.0 And T = 38.0 Then Return 62.67
        If Y = 32.5 And T = 38.0 Then Return 64.73
        If Y = 33.0 And T = 38.0 Then Return 66.8
        If Y = 33.5 And T = 38.0 Then Return 69.43
        If Y = 34.0 And T = 38.0 Then Return 72.07
        If Y = 34.5 And T = 38.0 Then Return 74.99
        If Y = 35.0 And T = 38.0 Then Return 77.92
        If Y = 35.5 And T = 38.0 Then Return 81.17
        If Y = 36.0 And T = 38.0 Then Return 84.42
        If Y = 36.5 And T = 38.0 Then Return 88.08
        If Y = 37.0 And T = 38.0 Then Return 91.74


        ' T = 39.0 has zeros and 73 rows from 9.16 to 91.74 at Y = 38.0. Its Y = T − 2 row gives
        ' 84.46, a hundredth and a half below the 84.48 that every block from T = 40.0 returns at
        ' the same T − Y.
        If Y = 1.0 And T = 39.0 Then Return 0
        If Y = 1.5 And T = 39.0 Then Return 0
        If Y = 2.0 And T = 39.0 Then Return 9.16
        If Y = 2.5 And T = 39.0 Then Return 9.47
        If Y = 3.0 And T = 39.0 Then Return 9.78
        If Y = 3.5 And T = 39.0 Then Return 10.11
        If Y = 4.0 And T = 39.0 Then Return 10.45
        If Y = 4.5 And T = 39.0 Then Return 10.8
        If Y = 5.0 And T = 39.0 Then Return 11.16
        If Y = 5.5 And T = 39.0 Then Return 11.54
        If Y = 6.0 And T = 39.0 Then Return 11.92
        If Y = 6.5 And T = 39.0 Then Return 12.32
        If Y = 7.0 And T = 39.0 Then Return 12.73
        If Y = 7.5 And T = 39.0 Then Return 13.16
        If Y = 8.0 And T = 39.0 Then Return 13.59
        If Y = 8.5 And T = 39.0 Then Return 14.05
        If Y = 9.0 And T = 39.0 Then Return 14.52
        If Y = 9.5 And T = 39.0 Then Return 15.01
        If Y = 10.0 And T = 39.0 Then Return 15.5
        If Y = 10.5 And T = 39.0 Then Return 16.03
        If Y = 11.0 And T = 39.0 Then Return 16.56
        If Y = 11.5 And T = 39.0 Then Return 17.12
        If Y = 12.0 And T = 39.0 Then Return 17.68
        If Y = 12.5 And T = 39.0 Then Return 18.27
        If Y = 13.0 And T = 39.0 Then Return 18.87
        If Y = 13.5 And T = 39.0 Then Return 19.5
        If Y = 14.0 And T = 39.0 Then Return 20.14
        If Y = 14.5 And T = 39.0 Then Return 20.8
        If Y = 15.0 And T = 39.0 Then Return 21.47
        ' Here the half step sits a hundredth above the mean of its neighbours: (21.47 + 22.87) /
        ' 2 = 22.17, while the row returns 22.18. The next half step returns 23.63 against a mean
        ' of 23.625.
        If Y = 15.5 And T = 39.0 Then Return 22.18
        If Y = 16.0 And T = 39.0 Then Return 22.87
        If Y = 16.5 And T = 39.0 Then Return 23.63
        If Y = 17.0 And T = 39.0 Then Return 24.38
        If Y = 17.5 And T = 39.0 Then Return 25.17
        If Y = 18.0 And T = 39.0 Then Return 25.96
        If Y = 18.5 And T = 39.0 Then Return 26.79
        If Y = 19.0 And T = 39.0 Then Return 27.63
        If Y = 19.5 And T = 39.0 Then Return 28.51
        If Y = 20.0 And T = 39.0 Then Return 29.4
        If Y = 20.5 And T = 39.0 Then Return 30.33
        If Y = 21.0 And T = 39.0 Then Return 31.27
        If Y = 21.5 And T = 39.0 Then Return 32.25
        If Y = 22.0 And T = 39.0 Then Return 33.24
        If Y = 22.5 And T = 39.0 Then Return 34.28
        If Y = 23.0 And T = 39.0 Then Return 35.33
        If Y = 23.5 And T = 39.0 Then Return 36.43
        If Y = 24.0 And T = 39.0 Then Return 37.54
        If Y = 24.5 And T = 39.0 Then Return 38.71
        If Y = 25.0 And T = 39.0 Then Return 39.89
        If Y = 25.5 And T = 39.0 Then Return 41.13
        If Y = 26.0 And T = 39.0 Then Return 42.38
        If Y = 26.5 And T = 39.0 Then Return 43.71
        If Y = 27.0 And T = 39.0 Then Return 45.04
        If Y = 27.5 And T = 39.0 Then Return 46.45
        If Y = 28.0 And T = 39.0 Then Return 47.87
        If Y = 28.5 And T = 39.0 Then Return 49.38
        If Y = 29.0 And T = 39.0 Then Return 50.89
        If Y = 29.5 And T = 39.0 Then Return 52.13
        If Y = 30.0 And T = 39.0 Then Return 53.38
        If Y = 30.5 And T = 39.0 Then Return 54.77
        If Y = 31.0 And T = 39.0 Then Return 56.17
        If Y = 31.5 And T = 39.0 Then Return 57.74
        If Y = 32.0 And T = 39.0 Then Return 59.32
        If Y = 32.5 And T = 39.0 Then Return 61.1
        If Y = 33.0 And T = 39.0 Then Return 62.89
        If Y = 33.5 And T = 39.0 Then Return 64.93
        If Y = 34.0 And T = 39.0 Then Return 66.97
        If Y = 34.5 And T = 39.0 Then Return 69.58
        If Y = 35.0 And T = 39.0 Then Return 72.19
        If Y = 35.5 And T = 39.0 Then Return 75.08
        If Y = 36.0 And T = 39.0 Then Return 77.98
        If Y = 36.5 And T = 39.0 Then Return 81.22
        If Y = 37.0 And T = 39.0 Then Return 84.46
        If Y = 37.5 And T = 39.0 Then Return 88.1
        If Y = 38.0 And T = 39.0 Then Return 91.74


        ' T = 40.0 has zeros and 75 rows from 8.88 at Y = 2.0 to 91.74 at Y = 39.0. From this
        ' block through T = 55.0, the value depends only on T − Y: (30.0, 40.0) and (31.0, 41.0)
        ' both return 51.31, and (2.0, 40.0) equals (3.0, 41.0) at 8.88. Each later block repeats
        ' the previous one shifted up by one in Y and adds two new smaller values at Y = 2.0 and
        ' 2.5.
        If Y = 1.0 And T = 40.0 Then Return 0
        If Y = 1.5 And T = 40.0 Then Return 0
        If Y = 2.0 And T = 40.0 Then Return 8.88
        If Y = 2.5 And T = 40.0 Then Return 9.18
        If Y = 3.0 And T = 40.0 Then Return 9.48
        If Y = 3.5 And T = 40.0 Then Return 9.8
        If Y = 4.0 And T = 40.0 Then Return 10.13
        If Y = 4.5 And T = 40.0 Then Return 10.47
        If Y = 5.0 And T = 40.0 Then Return 10.81
        If Y = 5.5 And T = 40.0 Then Return 11.17
        If Y = 6.0 And T = 40.0 Then Return 11.54
        If Y = 6.5 And T = 40.0 Then Return 11.93
        If Y = 7.0 And T = 40.0 Then Return 12.32
        If Y = 7.5 And T = 40.0 Then Return 12.73
        If Y = 8.0 And T = 40.0 Then Return 13.15
        If Y = 8.5 And T = 40.0 Then Return 13.59
        If Y = 9.0 And T = 40.0 Then Return 14.04
        If Y = 9.5 And T = 40.0 Then Return 14.51
        If Y = 10.0 And T = 40.0 Then Return 14.99
        If Y = 10.5 And T = 40.0 Then Return 15.49
        If Y = 11.0 And T = 40.0 Then Return 16.0
        If Y = 11.5 And T = 40.0 Then Return 16.54
        If Y = 12.0 And T = 40.0 Then Return 17.08
        If Y = 12.5 And T = 40.0 Then Return 17.65
        If Y = 13.0 And T = 40.0 Then Return 18.22
        If Y = 13.5 And T = 40.0 Then Return 18.82
        If Y = 14.0 And T = 40.0 Then Return 19.43
        If Y = 14.5 And T = 40.0 Then Return 20.07
        If Y = 15.0 And T = 40.0 Then Return 20.71
        If Y = 15.5 And T = 40.0 Then Return 21.38
        If Y = 16.0 And T = 40.0 Then Return 22.06
        If Y = 16.5 And T = 40.0 Then Return 22.77
        If Y = 17.0 And T = 40.0 Then Return 23.48
        If Y = 17.5 And T = 40.0 Then Return 24.23
        If Y = 18.0 And T = 40.0 Then Return 24.98
        If Y = 18.5 And T = 40.0 Then Return 25.77
        If Y = 19.0 And T = 40.0 Then Return 26.57
        If Y = 19.5 And T = 40.0 Then Return 27.4
        If Y = 20.0 And T = 40.0 Then Return 28.24
        If Y = 20.5 And T = 40.0 Then Return 29.12
        If Y = 21.0 And T = 40.0 Then Return 30.01
        If Y = 21.5 And T = 40.0 Then Return 30.94
        If Y = 22.0 And T = 40.0 Then Return 31.87
        If Y = 22.5 And T = 40.0 Then Return 32.85
        If Y = 23.0 And T = 40.0 Then Return 33.83
        If Y = 23.5 And T = 40.0 Then Return 34.87
        If Y = 24.0 And T = 40.0 Then Return 35.91
        If Y = 24.5 And T = 40.0 Then Return 37.01
        If Y = 25.0 And T = 40.0 Then Return 38.11
        If Y = 25.5 And T = 40.0 Then Return 39.27
        If Y = 26.0 And T = 40.0 Then Return 40.44
        If Y = 26.5 And T = 40.0 Then Return 41.67
        If Y = 27.0 And T = 40.0 Then Return 42.91
        If Y = 27.5 And T = 40.0 Then Return 44.22
        If Y = 28.0 And T = 40.0 Then Return 45.53
        If Y = 28.5 And T = 40.0 Then Return 46.92
        If Y = 29.0 And T = 40.0 Then Return 48.32
        If Y = 29.5 And T = 40.0 Then Return 49.81
        If Y = 30.0 And T = 40.0 Then Return 51.31
        If Y = 30.5 And T = 40.0 Then Return 52.53
        If Y = 31.0 And T = 40.0 Then Return 53.76
        If Y = 31.5 And T = 40.0 Then Return 55.13
        If Y = 32.0 And T = 40.0 Then Return 56.51
        If Y = 32.5 And T = 40.0 Then Return 58.05
        If Y = 33.0 And T = 40.0 Then Return 59.6
        If Y = 33.5 And T = 40.0 Then Return 61.36
        If Y = 34.0 And T = 40.0 Then Return 63.12
        If Y = 34.5 And T = 40.0 Then Return 65.13
        If Y = 35.0 And T = 40.0 Then Return 67.15
        If Y = 35.5 And T = 40.0 Then Return 69.73
        If Y = 36.0 And T = 40.0 Then Return 72.31
        If Y = 36.5 And T = 40.0 Then Return 75.18
        If Y = 37.0 And T = 40.0 Then Return 78.05
        If Y = 37.5 And T = 40.0 Then Return 81.26
        If Y = 38.0 And T = 40.0 Then Return 84.48
        ' (38.5, 40.0) returns 88.11, the T − Y = 1.5 value that every block from here to T = 55.0
        ' repeats one Y higher per block.
        If Y = 38.5 And T = 40.0 Then Return 88.11
        If Y = 39.0 And T = 40.0 Then Return 91.74


        ' T = 41.0 has 77 rows from 8.32 at Y = 2.0 to 91.74 at Y = 40.0. Every nonzero row equals
        ' the T = 40.0 row one lower in Y; for instance (11.0, 41.0) and (10.0, 40.0) both give
        ' 14.99. Editing one of these blocks breaks that match unless the same T − Y row is
        ' changed in the others.
        If Y = 1.0 And T = 41.0 Then Return 0
        If Y = 1.5 And T = 41.0 Then Return 0
        If Y = 2.0 And T = 41.0 Then Return 8.32
        If Y = 2.5 And T = 41.0 Then Return 8.6
        If Y = 3.0 And T = 41.0 Then Return 8.88
        If Y = 3.5 And T = 41.0 Then Return 9.18
        If Y = 4.0 And T = 41.0 Then Return 9.48
        If Y = 4.5 And T = 41.0 Then Return 9.8
        If Y = 5.0 And T = 41.0 Then Return 10.13
        If Y = 5.5 And T = 41.0 Then Return 10.47
        If Y = 6.0 And T = 41.0 Then Return 10.81
        If Y = 6.5 And T = 41.0 Then Return 11.17
        If Y = 7.0 And T = 41.0 Then Return 11.54
        If Y = 7.5 And T = 41.0 Then Return 11.93
        If Y = 8.0 And T = 41.0 Then Return 12.32
        If Y = 8.5 And T = 41.0 Then Return 12.73
        If Y = 9.0 And T = 41.0 Then Return 13.15
        If Y = 9.5 And T = 41.0 Then Return 13.59
        If Y = 10.0 And T = 41.0 Then Return 14.04
        If Y = 10.5 And T = 41.0 Then Return 14.51
        If Y = 11.0 And T = 41.0 Then Return 14.99
        If Y = 11.5 And T = 41.0 Then Return 15.49
        If Y = 12.0 And T = 41.0 Then Return 16.0
        If Y = 12.5 And T = 41.0 Then Return 16.54
        If Y = 13.0 And T = 41.0 Then Return 17.08
        If Y = 13.5 And T = 41.0 Then Return 17.65
        If Y = 14.0 And T = 41.0 Then Return 18.22
        If Y = 14.5 And T = 41.0 Then Return 18.82
        If Y = 15.0 And T = 41.0 Then Return 19.43
        If Y = 15.5 And T = 41.0 Then Return 20.07
        If Y = 16.0 And T = 41.0 Then Return 20.71
        If Y = 16.5 And T = 41.0 Then Return 21.38
        If Y = 17.0 And T = 41.0 Then Return 22.06
        If Y = 17.5 And T = 41.0 Then Return 22.77
        If Y = 18.0 And T = 41.0 Then Return 23.48
        If Y = 18.5 And T = 41.0 Then Return 24.23
        If Y = 19.0 And T = 41.0 Then Return 24.98
        If Y = 19.5 And T = 41.0 Then Return 25.77
        If Y = 20.0 And T = 41.0 Then Return 26.57
        If Y = 20.5 And T = 41.0 Then Return 27.4
        If Y = 21.0 And T = 41.0 Then Return 28.24
        If Y = 21.5 And T = 41.0 Then Return 29.12
        If Y = 22.0 And T = 41.0 Then Return 30.01
        If Y = 22.5 And T = 41.0 Then Return 30.94
        If Y = 23.0 And T = 41.0 Then Return 31.87
        If Y = 23.5 And T = 41.0 Then Return 32.85
        If Y = 24.0 And T = 41.0 Then Return 33.83
        If Y = 24.5 And T = 41.0 Then Return 34.87
        If Y = 25.0 And T = 41.0 Then Return 35.91
        If Y = 25.5 And T = 41.0 Then Return 37.01
        If Y = 26.0 And T = 41.0 Then Return 38.11
        If Y = 26.5 And T = 41.0 Then Return 39.27
        If Y = 27.0 And T = 41.0 Then Return 40.44
        If Y = 27.5 And T = 41.0 Then Return 41.67
        If Y = 28.0 And T = 41.0 Then Return 42.91
        If Y = 28.5 And T = 41.0 Then Return 44.22
        If Y = 29.0 And T = 41.0 Then Return 45.53
        If Y = 29.5 And T = 41.0 Then Return 46.92
        If Y = 30.0 And T = 41.0 Then Return 48.32
        If Y = 30.5 And T = 41.0 Then Return 49.81
        If Y = 31.0 And T = 41.0 Then Return 51.31
        If Y = 31.5 And T = 41.0 Then Return 52.53
        If Y = 32.0 And T = 41.0 Then Return 53.76
        If Y = 32.5 And T = 41.0 Then Return 55.13
        If Y = 33.0 And T = 41.0 Then Return 56.51
        If Y = 33.5 And T = 41.0 Then Return 58.05
        If Y = 34.0 And T = 41.0 Then Return 59.6
        If Y = 34.5 And T = 41.0 Then Return 61.36
        If Y = 35.0 And T = 41.0 Then Return 63.12
        If Y = 35.5 And T = 41.0 Then Return 65.13
        If Y = 36.0 And T = 41.0 Then Return 67.15
        If Y = 36.5 And T = 41.0 Then Return 69.73
        If Y = 37.0 And T = 41.0 Then Return 72.31
        If Y = 37.5 And T = 41.0 Then Return 75.18
        If Y = 38.0 And T = 41.0 Then Return 78.05
        If Y = 38.5 And T = 41.0 Then Return 81.26
        If Y = 39.0 And T = 41.0 Then Return 84.48
        If Y = 39.5 And T = 41.0 Then Return 88.11
        If Y = 40.0 And T = 41.0 Then Return 91.74


        ' T = 42.0 has zeros at Y = 1.0 and 1.5 and 79 rows from 7.8 to 91.74 at Y = 41.0. Trace:
        ' (12.0, 42.0) returns 14.99, the same as (11.0, 41.0) and (10.0, 40.0), all with T − Y =
        ' 30.
        If Y = 1.0 And T = 42.0 Then Return 0
        If Y = 1.5 And T = 42.0 Then Return 0
        If Y = 2.0 And T = 42.0 Then Return 7.8
        If Y = 2.5 And T = 42.0 Then Return 8.06
        If Y = 3.0 And T = 42.0 Then Return 8.32
        If Y = 3.5 And T = 42.0 Then Return 8.6
        If Y = 4.0 And T = 42.0 Then Return 8.88
        If Y = 4.5 And T = 42.0 Then Return 9.18
        If Y = 5.0 And T = 42.0 Then Return 9.48
        If Y = 5.5 And T = 42.0 Then Return 9.8
        If Y = 6.0 And T = 42.0 Then Return 10.13
        If Y = 6.5 And T = 42.0 Then Return 10.47
        If Y = 7.0 And T = 42.0 Then Return 10.81
        If Y = 7.5 And T = 42.0 Then Return 11.17
        If Y = 8.0 And T = 42.0 Then Return 11.54
        If Y = 8.5 And T = 42.0 Then Return 11.93
        If Y = 9.0 And T = 42.0 Then Return 12.32
        If Y = 9.5 And T = 42.0 Then Return 12.73
        If Y = 10.0 And T = 42.0 Then Return 13.15
        If Y = 10.5 And T = 42.0 Then Return 13.59
        If Y = 11.0 And T = 42.0 Then Return 14.04
        If Y = 11.5 And T = 42.0 Then Return 14.51
        If Y = 12.0 And T = 42.0 Then Return 14.99
        If Y = 12.5 And T = 42.0 Then Return 15.49
        If Y = 13.0 And T = 42.0 Then Return 16.0
        If Y = 13.5 And T = 42.0 Then Return 16.54
        If Y = 14.0 And T = 42.0 Then Return 17.08
        If Y = 14.5 And T = 42.0 Then Return 17.65
        If Y = 15.0 And T = 42.0 Then Return 18.22
        If Y = 15.5 And T = 42.0 Then Return 18.82
        If Y = 16.0 And T = 42.0 Then Return 19.43
        If Y = 16.5 And T = 42.0 Then Return 20.07
        If Y = 17.0 And T = 42.0 Then Return 20.71
        If Y = 17.5 And T = 42.0 Then Return 21.38
        If Y = 18.0 And T = 42.0 Then Return 22.06
        If Y = 18.5 And T = 42.0 Then Return 22.77
        If Y = 19.0 And T = 42.0 Then Return 23.48
        If Y = 19.5 And T = 42.0 Then Return 24.23
        If Y = 20.0 And T = 42.0 Then Return 24.98
        If Y = 20.5 And T = 42.0 Then Return 25.77
        If Y = 21.0 And T = 42.0 Then Return 26.57
        If Y = 21.5 And T = 42.0 Then Return 27.4
        If Y = 22.0 And T = 42.0 Then Return 28.24
        If Y = 22.5 And T = 42.0 Then Return 29.12
        If Y = 23.0 And T = 42.0 Then Return 30.01
        If Y = 23.5 And T = 42.0 Then Return 30.94
        If Y = 24.0 And T = 42.0 Then Return 31.87
        If Y = 24.5 And T = 42.0 Then Return 32.85
        If Y = 25.0 And T = 42.0 Then Return 33.83
        If Y = 25.5 And T = 42.0 Then Return 34.87
        If Y = 26.0 And T = 42.0 Then Return 35.91
        If Y = 26.5 And T = 42.0 Then Return 37.01
        If Y = 27.0 And T = 42.0 Then Return 38.11
        If Y = 27.5 And T = 42.0 Then Return 39.27
        If Y = 28.0 And T = 42.0 Then Return 40.44
        If Y = 28.5 And T = 42.0 Then Return 41.67
        If Y = 29.0 And T = 42.0 Then Return 42.91
        If Y = 29.5 And T = 42.0 Then Return 44.22
        If Y = 30.0 And T = 42.0 Then Return 45.53
        If Y = 30.5 And T = 42.0 Then Return 46.92
        If Y = 31.0 And T = 42.0 Then Return 48.32
        If Y = 31.5 And T = 42.0 Then Return 49.81
        If Y = 32.0 And T = 42.0 Then Return 51.31
        If Y = 32.5 And T = 42.0 Then Return 52.53
        If Y = 33.0 And T = 42.0 Then Return 53.76
        If Y = 33.5 And T = 42.0 Then Return 55.13
        If Y = 34.0 And T = 42.0 Then Return 56.51
        If Y = 34.5 And T = 42.0 Then Return 58.05
        If Y = 35.0 And T = 42.0 Then Return 59.6
        If Y = 35.5 And T = 42.0 Then Return 61.36
        If Y = 36.0 And T = 42.0 Then Return 63.12
        If Y = 36.5 And T = 42.0 Then Return 65.13
        If Y = 37.0 And T = 42.0 Then Return 67.15
        If Y = 37.5 And T = 42.0 Then Return 69.73
        If Y = 38.0 And T = 42.0 Then Return 72.31
        If Y = 38.5 And T = 42.0 Then Return 75.18
        If Y = 39.0 And T = 42.0 Then Return 78.05
        If Y = 39.5 And T = 42.0 Then Return 81.26
        If Y = 40.0 And T = 42.0 Then Return 84.48
        If Y = 40.5 And T = 42.0 Then Return 88.11
        If Y = 41.0 And T = 42.0 Then Return 91.74


        ' T = 43.0 has zeros and 81 rows from 7.31 (Y = 2.0) to 91.74 (Y = 42.0). Example: (20.0,
        ' 43.0) returns 23.48, equal to (19.0, 42.0); both have T − Y = 23.
        If Y = 1.0 And T = 43.0 Then Return 0
        If Y = 1.5 And T = 43.0 Then Return 0
        If Y = 2.0 And T = 43.0 Then Return 7.31
        If Y = 2.5 And T = 43.0 Then Return 7.55
        If Y = 3.0 And T = 43.0 Then Return 7.8
        If Y = 3.5 And T = 43.0 Then Return 8.06
        If Y = 4.0 And T = 43.0 Then Return 8.32
        If Y = 4.5 And T = 43.0 Then Return 8.6
        If Y = 5.0 And T = 43.0 Then Return 8.88
        If Y = 5.5 And T = 43.0 Then Return 9.18
        If Y = 6.0 And T = 43.0 Then Return 9.48
        If Y = 6.5 And T = 43.0 Then Return 9.8
        If Y = 7.0 And T = 43.0 Then Return 10.13
        If Y = 7.5 And T = 43.0 Then Return 10.47
        If Y = 8.0 And T = 43.0 Then Return 10.81
        If Y = 8.5 And T = 43.0 Then Return 11.17
        If Y = 9.0 And T = 43.0 Then Return 11.54
        If Y = 9.5 And T = 43.0 Then Return 11.93
        If Y = 10.0 And T = 43.0 Then Return 12.32
        If Y = 10.5 And T = 43.0 Then Return 12.73
        If Y = 11.0 And T = 43.0 Then Return 13.15
        If Y = 11.5 And T = 43.0 Then Return 13.59
        If Y = 12.0 And T = 43.0 Then Return 14.04
        If Y = 12.5 And T = 43.0 Then Return 14.51
        If Y = 13.0 And T = 43.0 Then Return 14.99
        If Y = 13.5 And T = 43.0 Then Return 15.49
        If Y = 14.0 And T = 43.0 Then Return 16.0
        If Y = 14.5 And T = 43.0 Then Return 16.54
        If Y = 15.0 And T = 43.0 Then Return 17.08
        If Y = 15.5 And T = 43.0 Then Return 17.65
        If Y = 16.0 And T = 43.0 Then Return 18.22
        If Y = 16.5 And T = 43.0 Then Return 18.82
        If Y = 17.0 And T = 43.0 Then Return 19.43
        If Y = 17.5 And T = 43.0 Then Return 20.07
        If Y = 18.0 And T = 43.0 Then Return 20.71
        If Y = 18.5 And T = 43.0 Then Return 21.38
        If Y = 19.0 And T = 43.0 Then Return 22.06
        If Y = 19.5 And T = 43.0 Then Return 22.77
        If Y = 20.0 And T = 43.0 Then Return 23.48
        If Y = 20.5 And T = 43.0 Then Return 24.23
        If Y = 21.0 And T = 43.0 Then Return 24.98
        If Y = 21.5 And T = 43.0 Then Return 25.77
        If Y = 22.0 And T = 43.0 Then Return 26.57
        If Y = 22.5 And T = 43.0 Then Return 27.4
        If Y = 23.0 And T = 43.0 Then Return 28.24
        If Y = 23.5 And T = 43.0 Then Return 29.12
        If Y = 24.0 And T = 43.0 Then Return 30.01
        If Y = 24.5 And T = 43.0 Then Return 30.94
        If Y = 25.0 And T = 43.0 Then Return 31.87
        If Y = 25.5 And T = 43.0 Then Return 32.85
        If Y = 26.0 And T = 43.0 Then Return 33.83
        If Y = 26.5 And T = 43.0 Then Return 34.87
        If Y = 27.0 And T = 43.0 Then Return 35.91
        If Y = 27.5 And T = 43.0 Then Return 37.01
        If Y = 28.0 And T = 43.0 Then Return 38.11
        If Y = 28.5 And T = 43.0 Then Return 39.27
        If Y = 29.0 And T = 43.0 Then Return 40.44
        If Y = 29.5 And T = 43.0 Then Return 41.67
        If Y = 30.0 And T = 43.0 Then Return 42.91
        If Y = 30.5 And T = 43.0 Then Return 44.22
        If Y = 31.0 And T = 43.0 Then Return 45.53
        If Y = 31.5 And T = 43.0 Then Return 46.92
        If Y = 32.0 And T = 43.0 Then Return 48.32
        If Y = 32.5 And T = 43.0 Then Return 49.81
        If Y = 33.0 And T = 43.0 Then Return 51.31
        If Y = 33.5 And T = 43.0 Then Return 52.53
        If Y = 34.0 And T = 43.0 Then Return 53.76
        If Y = 34.5 And T = 43.0 Then Return 55.13
        If Y = 35.0 And T = 43.0 Then Return 56.51
        If Y = 35.5 And T = 43.0 Then Return 58.05
        If Y = 36.0 And T = 43.0 Then Return 59.6
        If Y = 36.5 And T = 43.0 Then Return 61.36
        If Y = 37.0 And T = 43.0 Then Return 63.12
        If Y = 37.5 And T = 43.0 Then Return 65.13
        If Y = 38.0 And T = 43.0 Then Return 67.15
        If Y = 38.5 And T = 43.0 Then Return 69.73
        If Y = 39.0 And T = 43.0 Then Return 72.31
        If Y = 39.5 And T = 43.0 Then Return 75.18
        If Y = 40.0 And T = 43.0 Then Return 78.05
        If Y = 40.5 And T = 43.0 Then Return 81.26
        If Y = 41.0 And T = 43.0 Then Return 84.48
        If Y = 41.5 And T = 43.0 Then Return 88.11
        If Y = 42.0 And T = 43.0 Then Return 91.74


        ' T = 44.0 has zeros and 83 rows from 6.86 to 91.74 at Y = 43.0. Example: (30.0, 44.0)
        ' returns 40.44, as (29.0, 43.0) does.
        If Y = 1.0 And T = 44.0 Then Return 0
        If Y = 1.5 And T = 44.0 Then Return 0
        If Y = 2.0 And T = 44.0 Then Return 6.86
        If Y = 2.5 And T = 44.0 Then Return 7.08
        If Y = 3.0 And T = 44.0 Then Return 7.31
        If Y = 3.5 And T = 44.0 Then Return 7.55
        If Y = 4.0 And T = 44.0 Then Return 7.8
        If Y = 4.5 And T = 44.0 Then Return 8.06
        If Y = 5.0 And T = 44.0 Then Return 8.32
        If Y = 5.5 And T = 44.0 Then Return 8.6
        If Y = 6.0 And T = 44.0 Then Return 8.88
        If Y = 6.5 And T = 44.0 Then Return 9.18
        If Y = 7.0 And T = 44.0 Then Return 9.48
        If Y = 7.5 And T = 44.0 Then Return 9.8
        If Y = 8.0 And T = 44.0 Then Return 10.13
        If Y = 8.5 And T = 44.0 Then Return 10.47
        If Y = 9.0 And T = 44.0 Then Return 10.81
        If Y = 9.5 And T = 44.0 Then Return 11.17
        If Y = 10.0 And T = 44.0 Then Return 11.54
        If Y = 10.5 And T = 44.0 Then Return 11.93
        If Y = 11.0 And T = 44.0 Then Return 12.32
        If Y = 11.5 And T = 44.0 Then Return 12.73
        If Y = 12.0 And T = 44.0 Then Return 13.15
        If Y = 12.5 And T = 44.0 Then Return 13.59
        If Y = 13.0 And T = 44.0 Then Return 14.04
        If Y = 13.5 And T = 44.0 Then Return 14.51
        If Y = 14.0 And T = 44.0 Then Return 14.99
        If Y = 14.5 And T = 44.0 Then Return 15.49
        If Y = 15.0 And T = 44.0 Then Return 16.0
        If Y = 15.5 And T = 44.0 Then Return 16.54
        If Y = 16.0 And T = 44.0 Then Return 17.08
        If Y = 16.5 And T = 44.0 Then Return 17.65
        If Y = 17.0 And T = 44.0 Then Return 18.22
        If Y = 17.5 And T = 44.0 Then Return 18.82
        If Y = 18.0 And T = 44.0 Then Return 19.43
        If Y = 18.5 And T = 44.0 Then Return 20.07
        If Y = 19.0 And T = 44.0 Then Return 20.71
        If Y = 19.5 And T = 44.0 Then Return 21.38
        If Y = 20.0 And T = 44.0 Then Return 22.06
        If Y = 20.5 And T = 44.0 Then Return 22.77
        If Y = 21.0 And T = 44.0 Then Return 23.48
        If Y = 21.5 And T = 44.0 Then Return 24.23
        If Y = 22.0 And T = 44.0 Then Return 24.98
        If Y = 22.5 And T = 44.0 Then Return 25.77
        If Y = 23.0 And T = 44.0 Then Return 26.57
        If Y = 23.5 And T = 44.0 Then Return 27.4
        If Y = 24.0 And T = 44.0 Then Return 28.24
        If Y = 24.5 And T = 44.0 Then Return 29.12
        If Y = 25.0 And T = 44.0 Then Return 30.01
        If Y = 25.5 And T = 44.0 Then Return 30.94
        If Y = 26.0 And T = 44.0 Then Return 31.87
        If Y = 26.5 And T = 44.0 Then Return 32.85
        If Y = 27.0 And T = 44.0 Then Return 33.83
        If Y = 27.5 And T = 44.0 Then Return 34.87
        If Y = 28.0 And T = 44.0 Then Return 35.91
        If Y = 28.5 And T = 44.0 Then Return 37.01
        If Y = 29.0 And T = 44.0 Then Return 38.11
        If Y = 29.5 And T = 44.0 Then Return 39.27
        If Y = 30.0 And T = 44.0 Then Return 40.44
        If Y = 30.5 And T = 44.0 Then Return 41.67
        If Y = 31.0 And T = 44.0 Then Return 42.91
        If Y = 31.5 And T = 44.0 Then Return 44.22
        If Y = 32.0 And T = 44.0 Then Return 45.53
        If Y = 32.5 And T = 44.0 Then Return 46.92
        If Y = 33.0 And T = 44.0 Then Return 48.32
        If Y = 33.5 And T = 44.0 Then Return 49.81
        If Y = 34.0 And T = 44.0 Then Return 51.31
        If Y = 34.5 And T = 44.0 Then Return 52.53
        If Y = 35.0 And T = 44.0 Then Return 53.76
        If Y = 35.5 And T = 44.0 Then Return 55.13
        If Y = 36.0 And T = 44.0 Then Return 56.51
        If Y = 36.5 And T = 44.0 Then Return 58.05
        If Y = 37.0 And T = 44.0 Then Return 59.6
        If Y = 37.5 And T = 44.0 Then Return 61.36
        If Y = 38.0 And T = 44.0 Then Return 63.12
        If Y = 38.5 And T = 44.0 Then Return 65.13
        If Y = 39.0 And T = 44.0 Then Return 67.15
        If Y = 39.5 And T = 44.0 Then Return 69.73
        If Y = 40.0 And T = 44.0 Then Return 72.31
        If Y = 40.5 And T = 44.0 Then Return 75.18
        If Y = 41.0 And T = 44.0 Then Return 78.05
        If Y = 41.5 And T = 44.0 Then Return 81.26
        If Y = 42.0 And T = 44.0 Then Return 84.48
        If Y = 42.5 And T = 44.0 Then Return 88.11
        If Y = 43.0 And T = 44.0 Then Return 91.74


        ' T = 45.0 has zeros and 85 rows from 6.44 to 91.74 at Y = 44.0. Example: (35.0, 45.0)
        ' returns 51.31, the same as (30.0, 40.0), since both have T − Y = 10.
        If Y = 1.0 And T = 45.0 Then Return 0
        If Y = 1.5 And T = 45.0 Then Return 0
        If Y = 2.0 And T = 45.0 Then Return 6.44
        If Y = 2.5 And T = 45.0 Then Return 6.65
        If Y = 3.0 And T = 45.0 Then Return 6.86
        If Y = 3.5 And T = 45.0 Then Return 7.08
        If Y = 4.0 And T = 45.0 Then Return 7.31
        If Y = 4.5 And T = 45.0 Then Return 7.55
        If Y = 5.0 And T = 45.0 Then Return 7.8
        If Y = 5.5 And T = 45.0 Then Return 8.06
        If Y = 6.0 And T = 45.0 Then Return 8.32
        If Y = 6.5 And T = 45.0 Then Return 8.6
        If Y = 7.0 And T = 45.0 Then Return 8.88
        If Y = 7.5 And T = 45.0 Then Return 9.18
        If Y = 8.0 And T = 45.0 Then Return 9.48
        If Y = 8.5 And T = 45.0 Then Return 9.8
        If Y = 9.0 And T = 45.0 Then Return 10.13
        If Y = 9.5 And T = 45.0 Then Return 10.47
        If Y = 10.0 And T = 45.0 Then Return 10.81
        If Y = 10.5 And T = 45.0 Then Return 11.17
        If Y = 11.0 And T = 45.0 Then Return 11.54
        If Y = 11.5 And T = 45.0 Then Return 11.93
        If Y = 12.0 And T = 45.0 Then Return 12.32
        If Y = 12.5 And T = 45.0 Then Return 12.73
        If Y = 13.0 And T = 45.0 Then Return 13.15
        If Y = 13.5 And T = 45.0 Then Return 13.59
        If Y = 14.0 And T = 45.0 Then Return 14.04
        If Y = 14.5 And T = 45.0 Then Return 14.51
        If Y = 15.0 And T = 45.0 Then Return 14.99
        If Y = 15.5 And T = 45.0 Then Return 15.49
        If Y = 16.0 And T = 45.0 Then Return 16.0
        If Y = 16.5 And T = 45.0 Then Return 16.54
        If Y = 17.0 And T = 45.0 Then Return 17.08
        If Y = 17.5 And T = 45.0 Then Return 17.65
        If Y = 18.0 And T = 45.0 Then Return 18.22
        If Y = 18.5 And T = 45.0 Then Return 18.82
        If Y = 19.0 And T = 45.0 Then Return 19.43
        If Y = 19.5 And T = 45.0 Then Return 20.07
        If Y = 20.0 And T = 45.0 Then Return 20.71
        If Y = 20.5 And T = 45.0 Then Return 21.38
        If Y = 21.0 And T = 45.0 Then Return 22.06
        If Y = 21.5 And T = 45.0 Then Return 22.77
        If Y = 22.0 And T = 45.0 Then Return 23.48
        If Y = 22.5 And T = 45.0 Then Return 24.23
        If Y = 23.0 And T = 45.0 Then Return 24.98
        If Y = 23.5 And T = 45.0 Then Return 25.77
        If Y = 24.0 And T = 45.0 Then Return 26.57
        If Y = 24.5 And T = 45.0 Then Return 27.4
        If Y = 25.0 And T = 45.0 Then Return 28.24
        If Y = 25.5 And T = 45.0 Then Return 29.12
        If Y = 26.0 And T = 45.0 Then Return 30.01
        If Y = 26.5 And T = 45.0 Then Return 30.94
        If Y = 27.0 And T = 45.0 Then Return 31.87
        If Y = 27.5 And T = 45.0 Then Return 32.85
        If Y = 28.0 And T = 45.0 Then Return 33.83
        If Y = 28.5 And T = 45.0 Then Return 34.87
        If Y = 29.0 And T = 45.0 Then Return 35.91
        If Y = 29.5 And T = 45.0 Then Return 37.01
        If Y = 30.0 And T = 45.0 Then Return 38.11
        If Y = 30.5 And T = 45.0 Then Return 39.27
        If Y = 31.0 And T = 45.0 Then Return 40.44
        If Y = 31.5 And T = 45.0 Then Return 41.67
        If Y = 32.0 And T = 45.0 Then Return 42.91
        If Y = 32.5 And T = 45.0 Then Return 44.22
        If Y = 33.0 And T = 45.0 Then Return 45.53
        If Y = 33.5 And T = 45.0 Then Return 46.92
        If Y = 34.0 And T = 45.0 Then Return 48.32
        If Y = 34.5 And T = 45.0 Then Return 49.81
        If Y = 35.0 And T = 45.0 Then Return 51.31
        If Y = 35.5 And T = 45.0 Then Return 52.53
        If Y = 36.0 And T = 45.0 Then Return 53.76
        If Y = 36.5 And T = 45.0 Then Return 55.13
        If Y = 37.0 And T = 45.0 Then Return 56.51
        If Y = 37.5 And T = 45.0 Then Return 58.05
        If Y = 38.0 And T = 45.0 Then Return 59.6
        If Y = 38.5 And T = 45.0 Then Return 61.36
        If Y = 39.0 And T = 45.0 Then Return 63.12
        If Y = 39.5 And T = 45.0 Then Return 65.13
        If Y = 40.0 And T = 45.0 Then Return 67.15
        If Y = 40.5 And T = 45.0 Then Return 69.73
        If Y = 41.0 And T = 45.0 Then Return 72.31
        If Y = 41.5 And T = 45.0 Then Return 75.18
        If Y = 42.0 And T = 45.0 Then Return 78.05
        If Y = 42.5 And T = 45.0 Then Return 81.26
        If Y = 43.0 And T = 45.0 Then Return 84.48
        If Y = 43.5 And T = 45.0 Then Return 88.11
        If Y = 44.0 And T = 45.0 Then Return 91.74


        ' T = 46.0 has zeros and 87 rows from 6.05 to 91.74 at Y = 45.0. Example: (40.0, 46.0)
        ' returns 63.12, the T − Y = 6 value found again at (34.0, 40.0) and (49.0, 55.0).
        If Y = 1.0 And T = 46.0 Then Return 0
        If Y = 1.5 And T = 46.0 Then Return 0
        If Y = 2.0 And T = 46.0 Then Return 6.05
        If Y = 2.5 And T = 46.0 Then Return 6.24
        If Y = 3.0 And T = 46.0 Then Return 6.44
        If Y = 3.5 And T = 46.0 Then Return 6.65
        If Y = 4.0 And T = 46.0 Then Return 6.86
        If Y = 4.5 And T = 46.0 Then Return 7.08
        If Y = 5.0 And T = 46.0 Then Return 7.31
        If Y = 5.5 And T = 46.0 Then Return 7.55
        If Y = 6.0 And T = 46.0 Then Return 7.8
        If Y = 6.5 And T = 46.0 Then Return 8.06
        If Y = 7.0 And T = 46.0 Then Return 8.32
        If Y = 7.5 And T = 46.0 Then Return 8.6
        If Y = 8.0 And T = 46.0 Then Return 8.88
        If Y = 8.5 And T = 46.0 Then Return 9.18
        If Y = 9.0 And T = 46.0 Then Return 9.48
        If Y = 9.5 And T = 46.0 Then Return 9.8
        If Y = 10.0 And T = 46.0 Then Return 10.13
        If Y = 10.5 And T = 46.0 Then Return 10.47
        If Y = 11.0 And T = 46.0 Then Return 10.81
        If Y = 11.5 And T = 46.0 Then Return 11.17
        If Y = 12.0 And T = 46.0 Then Return 11.54
        If Y = 12.5 And T = 46.0 Then Return 11.93
        If Y = 13.0 And T = 46.0 Then Return 12.32
        If Y = 13.5 And T = 46.0 Then Return 12.73
        If Y = 14.0 And T = 46.0 Then Return 13.15
        If Y = 14.5 And T = 46.0 Then Return 13.59
        If Y = 15.0 And T = 46.0 Then Return 14.04
        If Y = 15.5 And T = 46.0 Then Return 14.51
        If Y = 16.0 And T = 46.0 Then Return 14.99
        If Y = 16.5 And T = 46.0 Then Return 15.49
        If Y = 17.0 And T = 46.0 Then Return 16.0
        If Y = 17.5 And T = 46.0 Then Return 16.54
        If Y = 18.0 And T = 46.0 Then Return 17.08
        If Y = 18.5 And T = 46.0 Then Return 17.65
        If Y = 19.0 And T = 46.0 Then Return 18.22
        If Y = 19.5 And T = 46.0 Then Return 18.82
        If Y = 20.0 And T = 46.0 Then Return 19.43
        If Y = 20.5 And T = 46.0 Then Return 20.07
        If Y = 21.0 And T = 46.0 Then Return 20.71
        If Y = 21.5 And T = 46.0 Then Return 21.38
        If Y = 22.0 And T = 46.0 Then Return 22.06
        If Y = 22.5 And T = 46.0 Then Return 22.77
        If Y = 23.0 And T = 46.0 Then Return 23.48
        If Y = 23.5 And T = 46.0 Then Return 24.23
        If Y = 24.0 And T = 46.0 Then Return 24.98
        If Y = 24.5 And T = 46.0 Then Return 25.77
        If Y = 25.0 And T = 46.0 Then Return 26.57
        If Y = 25.5 And T = 46.0 Then Return 27.4
        If Y = 26.0 And T = 46.0 Then Return 28.24
        If Y = 26.5 And T = 46.0 Then Return 29.12
        If Y = 27.0 And T = 46.0 Then Return 30.01
        If Y = 27.5 And T = 46.0 Then Return 30.94
        If Y = 28.0 And T = 46.0 Then Return 31.87
        If Y = 28.5 And T = 46.0 Then Return 32.85
        If Y = 29.0 And T = 46.0 Then Return 33.83
        If Y = 29.5 And T = 46.0 Then Return 34.87
        If Y = 30.0 And T = 46.0 Then Return 35.91
        If Y = 30.5 And T = 46.0 Then Return 37.01
        If Y = 31.0 And T = 46.0 Then Return 38.11
        If Y = 31.5 And T = 46.0 Then Return 39.27
        If Y = 32.0 And T = 46.0 Then Return 40.44
        If Y = 32.5 And T = 46.0 Then Return 41.67
        If Y = 33.0 And T = 46.0 Then Return 42.91
        If Y = 33.5 And T = 46.0 Then Return 44.22
        If Y = 34.0 And T = 46.0 Then Return 45.53
        If Y = 34.5 And T = 46.0 Then Return 46.92
        If Y = 35.0 And T = 46.0 Then Return 48.32
        If Y = 35.5 And T = 46.0 Then Return 49.81
        If Y = 36.0 And T = 46.0 Then Return 51.31
        If Y = 36.5 And T = 46.0 Then Return 52.53
        If Y = 37.0 And T = 46.0 Then Return 53.76
        If Y = 37.5 And T = 46.0 Then Return 55.13
        If Y = 38.0 And T = 46.0 Then Return 56.51
        If Y = 38.5 And T = 46.0 Then Return 58.05
        If Y = 39.0 And T = 46.0 Then Return 59.6
        If Y = 39.5 And T = 46.0 Then Return 61.36
        If Y = 40.0 And T = 46.0 Then Return 63.12
        If Y = 40.5 And T = 46.0 Then Return 65.13
        If Y = 41.0 And T = 46.0 Then Return 67.15
        If Y = 41.5 And T = 46.0 Then Return 69.73
        If Y = 42.0 And T = 46.0 Then Return 72.31
        If Y = 42.5 And T = 46.0 Then Return 75.18
        If Y = 43.0 And T = 46.0 Then Return 78.05
        If Y = 43.5 And T = 46.0 Then Return 81.26
        If Y = 44.0 And T = 46.0 Then Return 84.48
        If Y = 44.5 And T = 46.0 Then Return 88.11
        If Y = 45.0 And T = 46.0 Then Return 91.74


        ' T = 47.0 has zeros and 89 rows from 5.7 to 91.74 at Y = 46.0. Example: (45.0, 47.0)
        ' returns 84.48, the T − Y = 2 value shared from T = 40.0 onward. The T = 39.0 block gives
        ' 84.46 at that distance, which is where the shared pattern begins.
        If Y = 1.0 And T = 47.0 Then Return 0
        If Y = 1.5 And T = 47.0 Then Return 0
        If Y = 2.0 And T = 47.0 Then Return 5.7
        If Y = 2.5 And T = 47.0 Then Return 5.87
        If Y = 3.0 And T = 47.0 Then Return 6.05
        If Y = 3.5 And T = 47.0 Then Return 6.24
        If Y = 4.0 And T = 47.0 Then Return 6.44
        If Y = 4.5 And T = 47.0 Then Return 6.65
        If Y = 5.0 And T = 47.0 Then Return 6.86
        If Y = 5.5 And T = 47.0 Then Return 7.08
        If Y = 6.0 And T = 47.0 Then Return 7.31
        If Y = 6.5 And T = 47.0 Then Return 7.55
        If Y = 7.0 And T = 47.0 Then Return 7.8
        If Y = 7.5 And T = 47.0 Then Return 8.06
        If Y = 8.0 And T = 47.0 Then Return 8.32
        If Y = 8.5 And T = 47.0 Then Return 8.6
        If Y = 9.0 And T = 47.0 Then Return 8.88
        If Y = 9.5 And T = 47.0 Then Return 9.18
        If Y = 10.0 And T = 47.0 Then Return 9.48
        If Y = 10.5 And T = 47.0 Then Return 9.8
        If Y = 11.0 And T = 47.0 Then Return 10.13
        If Y = 11.5 And T = 47.0 Then Return 10.47
        If Y = 12.0 And T = 47.0 Then Return 10.81
        If Y = 12.5 And T = 47.0 Then Return 11.17
        If Y = 13.0 And T = 47.0 Then Return 11.54
        If Y = 13.5 And T = 47.0 Then Return 11.93
        If Y = 14.0 And T = 47.0 Then Return 12.32
        If Y = 14.5 And T = 47.0 Then Return 12.73
        If Y = 15.0 And T = 47.0 Then Return 13.15
        If Y = 15.5 And T = 47.0 Then Return 13.59
        If Y = 16.0 And T = 47.0 Then Return 14.04
        If Y = 16.5 And T = 47.0 Then Return 14.51
        If Y = 17.0 And T = 47.0 Then Return 14.99
        If Y = 17.5 And T = 47.0 Then Return 15.49
        If Y = 18.0 And T = 47.0 Then Return 16.0
        If Y = 18.5 And T = 47.0 Then Return 16.54
        If Y = 19.0 And T = 47.0 Then Return 17.08
        If Y = 19.5 And T = 47.0 Then Return 17.65
        If Y = 20.0 And T = 47.0 Then Return 18.22
        If Y = 20.5 And T = 47.0 Then Return 18.82
        If Y = 21.0 And T = 47.0 Then Return 19.43
        If Y = 21.5 And T = 47.0 Then Return 20.07
        If Y = 22.0 And T = 47.0 Then Return 20.71
        If Y = 22.5 And T = 47.0 Then Return 21.38
        If Y = 23.0 And T = 47.0 Then Return 22.06
        If Y = 23.5 And T = 47.0 Then Return 22.77
        If Y = 24.0 And T = 47.0 Then Return 23.48
        If Y = 24.5 And T = 47.0 Then Return 24.23
        If Y = 25.0 And T = 47.0 Then Return 24.98
        If Y = 25.5 And T = 47.0 Then Return 25.77
        If Y = 26.0 And T = 47.0 Then Return 26.57
        If Y = 26.5 And T = 47.0 Then Return 27.4
        If Y = 27.0 And T = 47.0 Then Return 28.24
        If Y = 27.5 And T = 47.0 Then Return 29.12
        If Y = 28.0 And T = 47.0 Then Return 30.01
        If Y = 28.5 And T = 47.0 Then Return 30.94
        If Y = 29.0 And T = 47.0 Then Return 31.87
        If Y = 29.5 And T = 47.0 Then Return 32.85
        If Y = 30.0 And T = 47.0 Then Return 33.83
        If Y = 30.5 And T = 47.0 Then Return 34.87
        If Y = 31.0 And T = 47.0 Then Return 35.91
        If Y = 31.5 And T = 47.0 Then Return 37.01
        If Y = 32.0 And T = 47.0 Then Return 38.11
        If Y = 32.5 And T = 47.0 Then Return 39.27
        If Y = 33.0 And T = 47.0 Then Return 40.44
        If Y = 33.5 And T = 47.0 Then Return 41.67
        If Y = 34.0 And T = 47.0 Then Return 42.91
        If Y = 34.5 And T = 47.0 Then Return 44.22
        If Y = 35.0 And T = 47.0 Then Return 45.53
        If Y = 35.5 And T = 47.0 Then Return 46.92
        If Y = 36.0 And T = 47.0 Then Return 48.32
        If Y = 36.5 And T = 47.0 Then Return 49.81
        If Y = 37.0 And T = 47.0 Then Return 51.31
        If Y = 37.5 And T = 47.0 Then Return 52.53
        If Y = 38.0 And T = 47.0 Then Return 53.76
        If Y = 38.5 And T = 47.0 Then Return 55.13
        If Y = 39.0 And T = 47.0 Then Return 56.51
        If Y = 39.5 And T = 47.0 Then Return 58.05
        If Y = 40.0 And T = 47.0 Then Return 59.6
        If Y = 40.5 And T = 47.0 Then Return 61.36
        If Y = 41.0 And T = 47.0 Then Return 63.12
        If Y = 41.5 And T = 47.0 Then Return 65.13
        If Y = 42.0 And T = 47.0 Then Return 67.15
        If Y = 42.5 And T = 47.0 Then Return 69.73
        If Y = 43.0 And T = 47.0 Then Return 72.31
        If Y = 43.5 And T = 47.0 Then Return 75.18
        If Y = 44.0 And T = 47.0 Then Return 78.05
        If Y = 44.5 And T = 47.0 Then Return 81.26
        If Y = 45.0 And T = 47.0 Then Return 84.48
        If Y = 45.5 And T = 47.0 Then Return 88.11
        If Y = 46.0 And T = 47.0 Then Return 91.74


        ' T = 48.0 has zeros and 91 rows from 5.37 to 91.74 at Y = 47.0. Example: (24.0, 48.0)
        ' returns 22.06, matching (16.0, 40.0) at T − Y = 24.
        If Y = 1.0 And T = 48.0 Then Return 0
        If Y = 1.5 And T = 48.0 Then Return 0
        If Y = 2.0 And T = 48.0 Then Return 5.37
        If Y = 2.5 And T = 48.0 Then Return 5.53
        If Y = 3.0 And T = 48.0 Then Return 5.7
        If Y = 3.5 And T = 48.0 Then Return 5.87
        If Y = 4.0 And T = 48.0 Then Return 6.05
        If Y = 4.5 And T = 48.0 Then Return 6.24
        If Y = 5.0 And T = 48.0 Then Return 6.44
        If Y = 5.5 And T = 48.0 Then Return 6.65
        If Y = 6.0 And T = 48.0 Then Return 6.86
        If Y = 6.5 And T = 48.0 Then Return 7.08
        If Y = 7.0 And T = 48.0 Then Return 7.31
        If Y = 7.5 And T = 48.0 Then Return 7.55
        If Y = 8.0 And T = 48.0 Then Return 7.8
        If Y = 8.5 And T = 48.0 Then Return 8.06
        If Y = 9.0 And T = 48.0 Then Return 8.32
        If Y = 9.5 And T = 48.0 Then Return 8.6
        If Y = 10.0 And T = 48.0 Then Return 8.88
        If Y = 10.5 And T = 48.0 Then Return 9.18
        If Y = 11.0 And T = 48.0 Then Return 9.48
        If Y = 11.5 And T = 48.0 Then Return 9.8
        If Y = 12.0 And T = 48.0 Then Return 10.13
        If Y = 12.5 And T = 48.0 Then Return 10.47
        If Y = 13.0 And T = 48.0 Then Return 10.81
        If Y = 13.5 And T = 48.0 Then Return 11.17
        If Y = 14.0 And T = 48.0 Then Return 11.54
        If Y = 14.5 And T = 48.0 Then Return 11.93
        If Y = 15.0 And T = 48.0 Then Return 12.32
        If Y = 15.5 And T = 48.0 Then Return 12.73
        If Y = 16.0 And T = 48.0 Then Return 13.15
        If Y = 16.5 And T = 48.0 Then Return 13.59
        If Y = 17.0 And T = 48.0 Then Return 14.04
        If Y = 17.5 And T = 48.0 Then Return 14.51
        If Y = 18.0 And T = 48.0 Then Return 14.99
        If Y = 18.5 And T = 48.0 Then Return 15.49
        If Y = 19.0 And T = 48.0 Then Return 16.0
        If Y = 19.5 And T = 48.0 Then Return 16.54
        If Y = 20.0 And T = 48.0 Then Return 17.08
        If Y = 20.5 And T = 48.0 Then Return 17.65
        If Y = 21.0 And T = 48.0 Then Return 18.22
        If Y = 21.5 And T = 48.0 Then Return 18.82
        If Y = 22.0 And T = 48.0 Then Return 19.43
        If Y = 22.5 And T = 48.0 Then Return 20.07
        If Y = 23.0 And T = 48.0 Then Return 20.71
        If Y = 23.5 And T = 48.0 Then Return 21.38
        If Y = 24.0 And T = 48.0 Then Return 22.06
        If Y = 24.5 And T = 48.0 Then Return 22.77
        If Y = 25.0 And T = 48.0 Then Return 23.48
        If Y = 25.5 And T = 48.0 Then Return 24.23
        If Y = 26.0 And T = 48.0 Then Return 24.98
        If Y = 26.5 And T = 48.0 Then Return 25.77
        If Y = 27.0 And T = 48.0 Then Return 26.57
        If Y = 27.5 And T = 48.0 Then Return 27.4
        If Y = 28.0 And T = 48.0 Then Return 28.24
        If Y = 28.5 And T = 48.0 Then Return 29.12
        If Y = 29.0 And T = 48.0 Then Return 30.01
        If Y = 29.5 And T = 48.0 Then Return 30.94
        If Y = 30.0 And T = 48.0 Then Return 31.87
        If Y = 30.5 And T = 48.0 Then Return 32.85
        If Y = 31.0 And T = 48.0 Then Return 33.83
        If Y = 31.5 And T = 48.0 Then Return 34.87
        If Y = 32.0 And T = 48.0 Then Return 35.91
        If Y = 32.5 And T = 48.0 Then Return 37.01
        If Y = 33.0 And T = 48.0 Then Return 38.11
        If Y = 33.5 And T = 48.0 Then Return 39.27
        If Y = 34.0 And T = 48.0 Then Return 40.44
        If Y = 34.5 And T = 48.0 Then Return 41.67
        If Y = 35.0 And T = 48.0 Then Return 42.91
        If Y = 35.5 And T = 48.0 Then Return 44.22
        If Y = 36.0 And T = 48.0 Then Return 45.53
        If Y = 36.5 And T = 48.0 Then Return 46.92
        If Y = 37.0 And T = 48.0 Then Return 48.32
        If Y = 37.5 And T = 48.0 Then Return 49.81
        If Y = 38.0 And T = 48.0 Then Return 51.31
        If Y = 38.5 And T = 48.0 Then Return 52.53
        If Y = 39.0 And T = 48.0 Then Return 53.76
        If Y = 39.5 And T = 48.0 Then Return 55.13
        If Y = 40.0 And T = 48.0 Then Return 56.51
        If Y = 40.5 And T = 48.0 Then Return 58.05
        If Y = 41.0 And T = 48.0 Then Return 59.6
        If Y = 41.5 And T = 48.0 Then Return 61.36
        If Y = 42.0 And T = 48.0 Then Return 63.12
        If Y = 42.5 And T = 48.0 Then Return 65.13
        If Y = 43.0 And T = 48.0 Then Return 67.15
        If Y = 43.5 And T = 48.0 Then Return 69.73
        If Y = 44.0 And T = 48.0 Then Return 72.31
        If Y = 44.5 And T = 48.0 Then Return 75.18
        If Y = 45.0 And T = 48.0 Then Return 78.05
        If Y = 45.5 And T = 48.0 Then Return 81.26
        If Y = 46.0 And T = 48.0 Then Return 84.48
        If Y = 46.5 And T = 48.0 Then Return 88.11
        If Y = 47.0 And T = 48.0 Then Return 91.74


        ' T = 49.0 has zeros and 93 rows from 5.06 to 91.74 at Y = 48.0. Example: (9.0, 49.0)
        ' returns 7.8, the same number T = 42.0 gives at its Y = 2.0 row.
        If Y = 1.0 And T = 49.0 Then Return 0
        If Y = 1.5 And T = 49.0 Then Return 0
        If Y = 2.0 And T = 49.0 Then Return 5.06
        If Y = 2.5 And T = 49.0 Then Return 5.21
        If Y = 3.0 And T = 49.0 Then Return 5.37
        If Y = 3.5 And T = 49.0 Then Return 5.53
        If Y = 4.0 And T = 49.0 Then Return 5.7
        If Y = 4.5 And T = 49.0 Then Return 5.87
        If Y = 5.0 And T = 49.0 Then Return 6.05
        If Y = 5.5 And T = 49.0 Then Return 6.24
        If Y = 6.0 And T = 49.0 Then Return 6.44
        If Y = 6.5 And T = 49.0 Then Return 6.65
        If Y = 7.0 And T = 49.0 Then Return 6.86
        If Y = 7.5 And T = 49.0 Then Return 7.08
        If Y = 8.0 And T = 49.0 Then Return 7.31
        If Y = 8.5 And T = 49.0 Then Return 7.55
        If Y = 9.0 And T = 49.0 Then Return 7.8
        If Y = 9.5 And T = 49.0 Then Return 8.06
        If Y = 10.0 And T = 49.0 Then Return 8.32
        If Y = 10.5 And T = 49.0 Then Return 8.6
        If Y = 11.0 And T = 49.0 Then Return 8.88
        If Y = 11.5 And T = 49.0 Then Return 9.18
        If Y = 12.0 And T = 49.0 Then Return 9.48
        If Y = 12.5 And T = 49.0 Then Return 9.8
        If Y = 13.0 And T = 49.0 Then Return 10.13
        If Y = 13.5 And T = 49.0 Then Return 10.47
        If Y = 14.0 And T = 49.0 Then Return 10.81
        If Y = 14.5 And T = 49.0 Then Return 11.17
        If Y = 15.0 And T = 49.0 Then Return 11.54
        If Y = 15.5 And T = 49.0 Then Return 11.93
        If Y = 16.0 And T = 49.0 Then Return 12.32
        If Y = 16.5 And T = 49.0 Then Return 12.73
        If Y = 17.0 And T = 49.0 Then Return 13.15
        If Y = 17.5 And T = 49.0 Then Return 13.59
        If Y = 18.0 And T = 49.0 Then Return 14.04
        If Y = 18.5 And T = 49.0 Then Return 14.51
        If Y = 19.0 And T = 49.0 Then Return 14.99
        If Y = 19.5 And T = 49.0 Then Return 15.49
        If Y = 20.0 And T = 49.0 Then Return 16.0
        If Y = 20.5 And T = 49.0 Then Return 16.54
        If Y = 21.0 And T = 49.0 Then Return 17.08
        If Y = 21.5 And T = 49.0 Then Return 17.65
        If Y = 22.0 And T = 49.0 Then Return 18.22
        If Y = 22.5 And T = 49.0 Then Return 18.82
        If Y = 23.0 And T = 49.0 Then Return 19.43
        If Y = 23.5 And T = 49.0 Then Return 20.07
        If Y = 24.0 And T = 49.0 Then Return 20.71
        If Y = 24.5 And T = 49.0 Then Return 21.38
        If Y = 25.0 And T = 49.0 Then Return 22.06
        If Y = 25.5 And T = 49.0 Then Return 22.77
        If Y = 26.0 And T = 49.0 Then Return 23.48
        If Y = 26.5 And T = 49.0 Then Return 24.23
        If Y = 27.0 And T = 49.0 Then Return 24.98
        If Y = 27.5 And T = 49.0 Then Return 25.77
        If Y = 28.0 And T = 49.0 Then Return 26.57
        If Y = 28.5 And T = 49.0 Then Return 27.4
        If Y = 29.0 And T = 49.0 Then Return 28.24
        If Y = 29.5 And T = 49.0 Then Return 29.12
        If Y = 30.0 And T = 49.0 Then Return 30.01
        If Y = 30.5 And T = 49.0 Then Return 30.94
        If Y = 31.0 And T = 49.0 Then Return 31.87
        If Y = 31.5 And T = 49.0 Then Return 32.85
        If Y = 32.0 And T = 49.0 Then Return 33.83
        If Y = 32.5 And T = 49.0 Then Return 34.87
        If Y = 33.0 And T = 49.0 Then Return 35.91
        If Y = 33.5 And T = 49.0 Then Return 37.01
        If Y = 34.0 And T = 49.0 Then Return 38.11
        If Y = 34.5 And T = 49.0 Then Return 39.27
        If Y = 35.0 And T = 49.0 Then Return 40.44
        If Y = 35.5 And T = 49.0 Then Return 41.67
        If Y = 36.0 And T = 49.0 Then Return 42.91
        If Y = 36.5 And T = 49.0 Then Return 44.22
        If Y = 37.0 And T = 49.0 Then Return 45.53
        If Y = 37.5 And T = 49.0 Then Return 46.92
        If Y = 38.0 And T = 49.0 Then Return 48.32
        If Y = 38.5 And T = 49.0 Then Return 49.81
        If Y = 39.0 And T = 49.0 Then Return 51.31
        If Y = 39.5 And T = 49.0 Then Return 52.53
        If Y = 40.0 And T = 49.0 Then Return 53.76
        If Y = 40.5 And T = 49.0 Then Return 55.13
        If Y = 41.0 And T = 49.0 Then Return 56.51
        If Y = 41.5 And T = 49.0 Then Return 58.05
        If Y = 42.0 And T = 49.0 Then Return 59.6
        If Y = 42.5 And T = 49.0 Then Return 61.36
        If Y = 43.0 And T = 49.0 Then Return 63.12
        If Y = 43.5 And T = 49.0 Then Return 65.13
        If Y = 44.0 And T = 49.0 Then Return 67.15
        If Y = 44.5 And T = 49.0 Then Return 69.73
        If Y = 45.0 And T = 49.0 Then Return 72.31
        If Y = 45.5 And T = 49.0 Then Return 75.18
        If Y = 46.0 And T = 49.0 Then Return 78.05
        If Y = 46.5 And T = 49.0 Then Return 81.26
        If Y = 47.0 And T = 49.0 Then Return 84.48
        If Y = 47.5 And T = 49.0 Then Return 88.11
        If Y = 48.0 And T = 49.0 Then Return 91.74


        ' T = 50.0 has zeros and 95 rows from 4.78 to 91.74 at Y = 49.0. Example: (30.0, 50.0)
        ' returns 28.24, as does (35.0, 55.0).
        If Y = 1.0 And T = 50.0 Then Return 0
        If Y = 1.5 And T = 50.0 Then Return 0
        If Y = 2.0 And T = 50.0 Then Return 4.78
        If Y = 2.5 And T = 50.0 Then Return 4.92
        If Y = 3.0 And T = 50.0 Then Return 5.06
        If Y = 3.5 And T = 50.0 Then Return 5.21
        If Y = 4.0 And T = 50.0 Then Return 5.37
        If Y = 4.5 And T = 50.0 Then Return 5.53
        If Y = 5.0 And T = 50.0 Then Return 5.7
        If Y = 5.5 And T = 50.0 Then Return 5.87
        If Y = 6.0 And T = 50.0 Then Return 6.05
        If Y = 6.5 And T = 50.0 Then Return 6.24
        If Y = 7.0 And T = 50.0 Then Return 6.44
        If Y = 7.5 And T = 50.0 Then Return 6.65
        If Y = 8.0 And T = 50.0 Then Return 6.86
        If Y = 8.5 And T = 50.0 Then Return 7.08
        If Y = 9.0 And T = 50.0 Then Return 7.31
        If Y = 9.5 And T = 50.0 Then Return 7.55
        If Y = 10.0 And T = 50.0 Then Return 7.8
        If Y = 10.5 And T = 50.0 Then Return 8.06
        If Y = 11.0 And T = 50.0 Then Return 8.32
        If Y = 11.5 And T = 50.0 Then Return 8.6
        If Y = 12.0 And T = 50.0 Then Return 8.88
        If Y = 12.5 And T = 50.0 Then Return 9.18
        If Y = 13.0 And T = 50.0 Then Return 9.48
        If Y = 13.5 And T = 50.0 Then Return 9.8
        If Y = 14.0 And T = 50.0 Then Return 10.13
        If Y = 14.5 And T = 50.0 Then Return 10.47
        If Y = 15.0 And T = 50.0 Then Return 10.81
        If Y = 15.5 And T = 50.0 Then Return 11.17
        If Y = 16.0 And T = 50.0 Then Return 11.54
        If Y = 16.5 And T = 50.0 Then Return 11.93
        If Y = 17.0 And T = 50.0 Then Return 12.32
        If Y = 17.5 And T = 50.0 Then Return 12.73
        If Y = 18.0 And T = 50.0 Then Return 13.15
        If Y = 18.5 And T = 50.0 Then Return 13.59
        If Y = 19.0 And T = 50.0 Then Return 14.04
        If Y = 19.5 And T = 50.0 Then Return 14.51
        If Y = 20.0 And T = 50.0 Then Return 14.99
        If Y = 20.5 And T = 50.0 Then Return 15.49
        If Y = 21.0 And T = 50.0 Then Return 16.0
        If Y = 21.5 And T = 50.0 Then Return 16.54
        If Y = 22.0 And T = 50.0 Then Return 17.08
        If Y = 22.5 And T = 50.0 Then Return 17.65
        If Y = 23.0 And T = 50.0 Then Return 18.22
        If Y = 23.5 And T = 50.0 Then Return 18.82
        If Y = 24.0 And T = 50.0 Then Return 19.43
        If Y = 24.5 And T = 50.0 Then Return 20.07
        If Y = 25.0 And T = 50.0 Then Return 20.71
        If Y = 25.5 And T = 50.0 Then Return 21.38
        If Y = 26.0 And T = 50.0 Then Return 22.06
        If Y = 26.5 And T = 50.0 Then Return 22.77
        If Y = 27.0 And T = 50.0 Then Return 23.48
        If Y = 27.5 And T = 50.0 Then Return 24.23
        If Y = 28.0 And T = 50.0 Then Return 24.98
        If Y = 28.5 And T = 50.0 Then Return 25.77
        If Y = 29.0 And T = 50.0 Then Return 26.57
        If Y = 29.5 And T = 50.0 Then Return 27.4
        If Y = 30.0 And T = 50.0 Then Return 28.24
        If Y = 30.5 And T = 50.0 Then Return 29.12
        If Y = 31.0 And T = 50.0 Then Return 30.01
        If Y = 31.5 And T = 50.0 Then Return 30.94
        If Y = 32.0 And T = 50.0 Then Return 31.87
        If Y = 32.5 And T = 50.0 Then Return 32.85
        If Y = 33.0 And T = 50.0 Then Return 33.83
        If Y = 33.5 And T = 50.0 Then Return 34.87
        If Y = 34.0 And T = 50.0 Then Return 35.91
        If Y = 34.5 And T = 50.0 Then Return 37.01
        If Y = 35.0 And T = 50.0 Then Return 38.11
        If Y = 35.5 And T = 50.0 Then Return 39.27
        If Y = 36.0 And T = 50.0 Then Return 40.44
        If Y = 36.5 And T = 50.0 Then Return 41.67
        If Y = 37.0 And T = 50.0 Then Return 42.91
        If Y = 37.5 And T = 50.0 Then Return 44.22
        If Y = 38.0 And T = 50.0 Then Return 45.53
        If Y = 38.5 And T = 50.0 Then Return 46.92
        If Y = 39.0 And T = 50.0 Then Return 48.32
        If Y = 39.5 And T = 50.0 Then Return 49.81
        If Y = 40.0 And T = 50.0 Then Return 51.31
        If Y = 40.5 And T = 50.0 Then Return 52.53
        If Y = 41.0 And T = 50.0 Then Return 53.76
        If Y = 41.5 And T = 50.0 Then Return 55.13
        If Y = 42.0 And T = 50.0 Then Return 56.51
        If Y = 42.5 And T = 50.0 Then Return 58.05
        If Y = 43.0 And T = 50.0 Then Return 59.6
        If Y = 43.5 And T = 50.0 Then Return 61.36
        If Y = 44.0 And T = 50.0 Then Return 63.12
        If Y = 44.5 And T = 50.0 Then Return 65.13
        If Y = 45.0 And T = 50.0 Then Return 67.15
        If Y = 45.5 And T = 50.0 Then Return 69.73
        If Y = 46.0 And T = 50.0 Then Return 72.31
        If Y = 46.5 And T = 50.0 Then Return 75.18
        If Y = 47.0 And T = 50.0 Then Return 78.05
        If Y = 47.5 And T = 50.0 Then Return 81.26
        If Y = 48.0 And T = 50.0 Then Return 84.48
        If Y = 48.5 And T = 50.0 Then Return 88.11
        If Y = 49.0 And T = 50.0 Then Return 91.74


        ' T = 51.0 has zeros and 97 rows from 4.53 to 91.74 at Y = 50.0. Example: (25.0, 51.0)
        ' returns 19.43, matching (14.0, 40.0) at T − Y = 26.
        If Y = 1.0 And T = 51.0 Then Return 0
        If Y = 1.5 And T = 51.0 Then Return 0
        If Y = 2.0 And T = 51.0 Then Return 4.53
        If Y = 2.5 And T = 51.0 Then Return 4.65
        If Y = 3.0 And T = 51.0 Then Return 4.78
        If Y = 3.5 And T = 51.0 Then Return 4.92
        If Y = 4.0 And T = 51.0 Then Return 5.06
        If Y = 4.5 And T = 51.0 Then Return 5.21
        If Y = 5.0 And T = 51.0 Then Return 5.37
        If Y = 5.5 And T = 51.0 Then Return 5.53
        If Y = 6.0 And T = 51.0 Then Return 5.7
        If Y = 6.5 And T = 51.0 Then Return 5.87
        If Y = 7.0 And T = 51.0 Then Return 6.05
        If Y = 7.5 And T = 51.0 Then Return 6.24
        If Y = 8.0 And T = 51.0 Then Return 6.44
        If Y = 8.5 And T = 51.0 Then Return 6.65
        If Y = 9.0 And T = 51.0 Then Return 6.86
        If Y = 9.5 And T = 51.0 Then Return 7.08
        If Y = 10.0 And T = 51.0 Then Return 7.31
        If Y = 10.5 And T = 51.0 Then Return 7.55
        If Y = 11.0 And T = 51.0 Then Return 7.8
        If Y = 11.5 And T = 51.0 Then Return 8.06
        If Y = 12.0 And T = 51.0 Then Return 8.32
        If Y = 12.5 And T = 51.0 Then Return 8.6
        If Y = 13.0 And T = 51.0 Then Return 8.88
        If Y = 13.5 And T = 51.0 Then Return 9.18
        If Y = 14.0 And T = 51.0 Then Return 9.48
        If Y = 14.5 And T = 51.0 Then Return 9.8
        If Y = 15.0 And T = 51.0 Then Return 10.13
        If Y = 15.5 And T = 51.0 Then Return 10.47
        If Y = 16.0 And T = 51.0 Then Return 10.81
        If Y = 16.5 And T = 51.0 Then Return 11.17
        If Y = 17.0 And T = 51.0 Then Return 11.54
        If Y = 17.5 And T = 51.0 Then Return 11.93
        If Y = 18.0 And T = 51.0 Then Return 12.32
        If Y = 18.5 And T = 51.0 Then Return 12.73
        If Y = 19.0 And T = 51.0 Then Return 13.15
        If Y = 19.5 And T = 51.0 Then Return 13.59
        If Y = 20.0 And T = 51.0 Then Return 14.04
        If Y = 20.5 And T = 51.0 Then Return 14.51
        If Y = 21.0 And T = 51.0 Then Return 14.99
        If Y = 21.5 And T = 51.0 Then Return 15.49
        If Y = 22.0 And T = 51.0 Then Return 16.0
        If Y = 22.5 And T = 51.0 Then Return 16.54
        If Y = 23.0 And T = 51.0 Then Return 17.08
        If Y = 23.5 And T = 51.0 Then Return 17.65
        If Y = 24.0 And T = 51.0 Then Return 18.22
        If Y = 24.5 And T = 51.0 Then Return 18.82
        If Y = 25.0 And T = 51.0 Then Return 19.43
        If Y = 25.5 And T = 51.0 Then Return 20.07
        If Y = 26.0 And T = 51.0 Then Return 20.71
        If Y = 26.5 And T = 51.0 Then Return 21.38
        If Y = 27.0 And T = 51.0 Then Return 22.06
        If Y = 27.5 And T = 51.0 Then Return 22.77
        If Y = 28.0 And T = 51.0 Then Return 23.48
        If Y = 28.5 And T = 51.0 Then Return 24.23
        If Y = 29.0 And T = 51.0 Then Return 24.98
        If Y = 29.5 And T = 51.0 Then Return 25.77
        If Y = 30.0 And T = 51.0 Then Return 26.57
        If Y = 30.5 And T = 51.0 Then Return 27.4
        If Y = 31.0 And T = 51.0 Then Return 28.24
        If Y = 31.5 And T = 51.0 Then Return 29.12
        If Y = 32.0 And T = 51.0 Then Return 30.01
        If Y = 32.5 And T = 51.0 Then Return 30.94
        If Y = 33.0 And T = 51.0 Then Return 31.87
        If Y = 33.5 And T = 51.0 Then Return 32.85
        If Y = 34.0 And T = 51.0 Then Return 33.83
        If Y = 34.5 And T = 51.0 Then Return 34.87
        If Y = 35.0 And T = 51.0 Then Return 35.91
        If Y = 35.5 And T = 51.0 Then Return 37.01
        If Y = 36.0 And T = 51.0 Then Return 38.11
        If Y = 36.5 And T = 51.0 Then Return 39.27
        If Y = 37.0 And T = 51.0 Then Return 40.44
        If Y = 37.5 And T = 51.0 Then Return 41.67
        If Y = 38.0 And T = 51.0 Then Return 42.91
        If Y = 38.5 And T = 51.0 Then Return 44.22
        If Y = 39.0 And T = 51.0 Then Return 45.53
        If Y = 39.5 And T = 51.0 Then Return 46.92
        If Y = 40.0 And T = 51.0 Then Return 48.32
        If Y = 40.5 And T = 51.0 Then Return 49.81
        If Y = 41.0 And T = 51.0 Then Return 51.31
        If Y = 41.5 And T = 51.0 Then Return 52.53
        If Y = 42.0 And T = 51.0 Then Return 53.76
        If Y = 42.5 And T = 51.0 Then Return 55.13
        If Y = 43.0 And T = 51.0 Then Return 56.51
        If Y = 43.5 And T = 51.0 Then Return 58.05
        If Y = 44.0 And T = 51.0 Then Return 59.6
        If Y = 44.5 And T = 51.0 Then Return 61.36
        If Y = 45.0 And T = 51.0 Then Return 63.12
        If Y = 45.5 And T = 51.0 Then Return 65.13
        If Y = 46.0 And T = 51.0 Then Return 67.15
        If Y = 46.5 And T = 51.0 Then Return 69.73
        If Y = 47.0 And T = 51.0 Then Return 72.31
        If Y = 47.5 And T = 51.0 Then Return 75.18
        If Y = 48.0 And T = 51.0 Then Return 78.05
        If Y = 48.5 And T = 51.0 Then Return 81.26
        If Y = 49.0 And T = 51.0 Then Return 84.48
        If Y = 49.5 And T = 51.0 Then Return 88.11
        If Y = 50.0 And T = 51.0 Then Return 91.74


        ' T = 52.0 has zeros and 99 rows from 4.3 to 91.74 at Y = 51.0. Example: (2.5, 52.0)
        ' returns 4.41, which reappears one Y higher as (3.5, 53.0).
        If Y = 1.0 And T = 52.0 Then Return 0
        If Y = 1.5 And T = 52.0 Then Return 0
        If Y = 2.0 And T = 52.0 Then Return 4.3
        If Y = 2.5 And T = 52.0 Then Return 4.41
        If Y = 3.0 And T = 52.0 Then Return 4.53
        If Y = 3.5 And T = 52.0 Then Return 4.65
        If Y = 4.0 And T = 52.0 Then Return 4.78
        If Y = 4.5 And T = 52.0 Then Return 4.92
        If Y = 5.0 And T = 52.0 Then Return 5.06
        If Y = 5.5 And T = 52.0 Then Return 5.21
        If Y = 6.0 And T = 52.0 Then Return 5.37
        If Y = 6.5 And T = 52.0 Then Return 5.53
        If Y = 7.0 And T = 52.0 Then Return 5.7
        If Y = 7.5 And T = 52.0 Then Return 5.87
        If Y = 8.0 And T = 52.0 Then Return 6.05
        If Y = 8.5 And T = 52.0 Then Return 6.24
        If Y = 9.0 And T = 52.0 Then Return 6.44
        If Y = 9.5 And T = 52.0 Then Return 6.65
        If Y = 10.0 And T = 52.0 Then Return 6.86
        If Y = 10.5 And T = 52.0 Then Return 7.08
        If Y = 11.0 And T = 52.0 Then Return 7.31
        If Y = 11.5 And T = 52.0 Then Return 7.55
        If Y = 12.0 And T = 52.0 Then Return 7.8
        If Y = 12.5 And T = 52.0 Then Return 8.06
        If Y = 13.0 And T = 52.0 Then Return 8.32
        If Y = 13.5 And T = 52.0 Then Return 8.6
        If Y = 14.0 And T = 52.0 Then Return 8.88
        If Y = 14.5 And T = 52.0 Then Return 9.18
        If Y = 15.0 And T = 52.0 Then Return 9.48
        If Y = 15.5 And T = 52.0 Then Return 9.8
        If Y = 16.0 And T = 52.0 Then Return 10.13
        If Y = 16.5 And T = 52.0 Then Return 10.47
        If Y = 17.0 And T = 52.0 Then Return 10.81
        If Y = 17.5 And T = 52.0 Then Return 11.17
        If Y = 18.0 And T = 52.0 Then Return 11.54
        If Y = 18.5 And T = 52.0 Then Return 11.93
        If Y = 19.0 And T = 52.0 Then Return 12.32
        If Y = 19.5 And T = 52.0 Then Return 12.73
        If Y = 20.0 And T = 52.0 Then Return 13.15
        If Y = 20.5 And T = 52.0 Then Return 13.59
        If Y = 21.0 And T = 52.0 Then Return 14.04
        If Y = 21.5 And T = 52.0 Then Return 14.51
        If Y = 22.0 And T = 52.0 Then Return 14.99
        If Y = 22.5 And T = 52.0 Then Return 15.49
        If Y = 23.0 And T = 52.0 Then Return 16.0
        If Y = 23.5 And T = 52.0 Then Return 16.54
        If Y = 24.0 And T = 52.0 Then Return 17.08
        If Y = 24.5 And T = 52.0 Then Return 17.65
        If Y = 25.0 And T = 52.0 Then Return 18.22
        If Y = 25.5 And T = 52.0 Then Return 18.82
        If Y = 26.0 And T = 52.0 Then Return 19.43
        If Y = 26.5 And T = 52.0 Then Return 20.07
        If Y = 27.0 And T = 52.0 Then Return 20.71
        If Y = 27.5 And T = 52.0 Then Return 21.38
        If Y = 28.0 And T = 52.0 Then Return 22.06
        If Y = 28.5 And T = 52.0 Then Return 22.77
        If Y = 29.0 And T = 52.0 Then Return 23.48
        If Y = 29.5 And T = 52.0 Then Return 24.23
        If Y = 30.0 And T = 52.0 Then Return 24.98
        If Y = 30.5 And T = 52.0 Then Return 25.77
        If Y = 31.0 And T = 52.0 Then Return 26.57
        If Y = 31.5 And T = 52.0 Then Return 27.4
        If Y = 32.0 And T = 52.0 Then Return 28.24
        If Y = 32.5 And T = 52.0 Then Return 29.12
        If Y = 33.0 And T = 52.0 Then Return 30.01
        If Y = 33.5 And T = 52.0 Then Return 30.94
        If Y = 34.0 And T = 52.0 Then Return 31.87
        If Y = 34.5 And T = 52.0 Then Return 32.85
        If Y = 35.0 And T = 52.0 Then Return 33.83
        If Y = 35.5 And T = 52.0 Then Return 34.87
        If Y = 36.0 And T = 52.0 Then Return 35.91
        If Y = 36.5 And T = 52.0 Then Return 37.01
        If Y = 37.0 And T = 52.0 Then Return 38.11
        If Y = 37.5 And T = 52.0 Then Return 39.27
        If Y = 38.0 And T = 52.0 Then Return 40.44
        If Y = 38.5 And T = 52.0 Then Return 41.67
        If Y = 39.0 And T = 52.0 Then Return 42.91
        If Y = 39.5 And T = 52.0 Then Return 44.22
        If Y = 40.0 And T = 52.0 Then Return 45.53
        If Y = 40.5 And T = 52.0 Then Return 46.92
        If Y = 41.0 And T = 52.0 Then Return 48.32
        If Y = 41.5 And T = 52.0 Then Return 49.81
        If Y = 42.0 And T = 52.0 Then Return 51.31
        If Y = 42.5 And T = 52.0 Then Return 52.53
        If Y = 43.0 And T = 52.0 Then Return 53.76
        If Y = 43.5 And T = 52.0 Then Return 55.13
        If Y = 44.0 And T = 52.0 Then Return 56.51
        If Y = 44.5 And T = 52.0 Then Return 58.05
        If Y = 45.0 And T = 52.0 Then Return 59.6
        If Y = 45.5 And T = 52.0 Then Return 61.36
        If Y = 46.0 And T = 52.0 Then Return 63.12
        If Y = 46.5 And T = 52.0 Then Return 65.13
        If Y = 47.0 And T = 52.0 Then Return 67.15
        If Y = 47.5 And T = 52.0 Then Return 69.73
        If Y = 48.0 And T = 52.0 Then Return 72.31
        If Y = 48.5 And T = 52.0 Then Return 75.18
        If Y = 49.0 And T = 52.0 Then Return 78.05
        If Y = 49.5 And T = 52.0 Then Return 81.26
        If Y = 50.0 And T = 52.0 Then Return 84.48
        If Y = 50.5 And T = 52.0 Then Return 88.11
        If Y = 51.0 And T = 52.0 Then Return 91.74


        ' T = 53.0 has zeros and 101 rows from 4.09 to 91.74 at Y = 52.0. Example: (40.0, 53.0)
        ' returns 42.91, the T − Y = 13 value also given by (27.0, 40.0).
        If Y = 1.0 And T = 53.0 Then Return 0
        If Y = 1.5 And T = 53.0 Then Return 0
        If Y = 2.0 And T = 53.0 Then Return 4.09
        If Y = 2.5 And T = 53.0 Then Return 4.19
        If Y = 3.0 And T = 53.0 Then Return 4.3
        If Y = 3.5 And T = 53.0 Then Return 4.41
        If Y = 4.0 And T = 53.0 Then Return 4.53
        If Y = 4.5 And T = 53.0 Then Return 4.65
        If Y = 5.0 And T = 53.0 Then Return 4.78
        If Y = 5.5 And T = 53.0 Then Return 4.92
        If Y = 6.0 And T = 53.0 Then Return 5.06
        If Y = 6.5 And T = 53.0 Then Return 5.21
        If Y = 7.0 And T = 53.0 Then Return 5.37
        If Y = 7.5 And T = 53.0 Then Return 5.53
        If Y = 8.0 And T = 53.0 Then Return 5.7
        If Y = 8.5 And T = 53.0 Then Return 5.87
        If Y = 9.0 And T = 53.0 Then Return 6.05
        If Y = 9.5 And T = 53.0 Then Return 6.24
        If Y = 10.0 And T = 53.0 Then Return 6.44
        If Y = 10.5 And T = 53.0 Then Return 6.65
        If Y = 11.0 And T = 53.0 Then Return 6.86
        If Y = 11.5 And T = 53.0 Then Return 7.08
        If Y = 12.0 And T = 53.0 Then Return 7.31
        If Y = 12.5 And T = 53.0 Then Return 7.55
        If Y = 13.0 And T = 53.0 Then Return 7.8
        If Y = 13.5 And T = 53.0 Then Return 8.06
        If Y = 14.0 And T = 53.0 Then Return 8.32
        If Y = 14.5 And T = 53.0 Then Return 8.6
        If Y = 15.0 And T = 53.0 Then Return 8.88
        If Y = 15.5 And T = 53.0 Then Return 9.18
        If Y = 16.0 And T = 53.0 Then Return 9.48
        If Y = 16.5 And T = 53.0 Then Return 9.8
        If Y = 17.0 And T = 53.0 Then Return 10.13
        If Y = 17.5 And T = 53.0 Then Return 10.47
        If Y = 18.0 And T = 53.0 Then Return 10.81
        If Y = 18.5 And T = 53.0 Then Return 11.17
        If Y = 19.0 And T = 53.0 Then Return 11.54
        If Y = 19.5 And T = 53.0 Then Return 11.93
        If Y = 20.0 And T = 53.0 Then Return 12.32
        If Y = 20.5 And T = 53.0 Then Return 12.73
        If Y = 21.0 And T = 53.0 Then Return 13.15
        If Y = 21.5 And T = 53.0 Then Return 13.59
        If Y = 22.0 And T = 53.0 Then Return 14.04
        If Y = 22.5 And T = 53.0 Then Return 14.51
        If Y = 23.0 And T = 53.0 Then Return 14.99
        If Y = 23.5 And T = 53.0 Then Return 15.49
        If Y = 24.0 And T = 53.0 Then Return 16.0
        If Y = 24.5 And T = 53.0 Then Return 16.54
        If Y = 25.0 And T = 53.0 Then Return 17.08
        If Y = 25.5 And T = 53.0 Then Return 17.65
        If Y = 26.0 And T = 53.0 Then Return 18.22
        If Y = 26.5 And T = 53.0 Then Return 18.82
        If Y = 27.0 And T = 53.0 Then Return 19.43
        If Y = 27.5 And T = 53.0 Then Return 20.07
        If Y = 28.0 And T = 53.0 Then Return 20.71
        If Y = 28.5 And T = 53.0 Then Return 21.38
        If Y = 29.0 And T = 53.0 Then Return 22.06
        If Y = 29.5 And T = 53.0 Then Return 22.77
        If Y = 30.0 And T = 53.0 Then Return 23.48
        If Y = 30.5 And T = 53.0 Then Return 24.23
        If Y = 31.0 And T = 53.0 Then Return 24.98
        If Y = 31.5 And T = 53.0 Then Return 25.77
        If Y = 32.0 And T = 53.0 Then Return 26.57
        If Y = 32.5 And T = 53.0 Then Return 27.4
        If Y = 33.0 And T = 53.0 Then Return 28.24
        If Y = 33.5 And T = 53.0 Then Return 29.12
        If Y = 34.0 And T = 53.0 Then Return 30.01
        If Y = 34.5 And T = 53.0 Then Return 30.94
        If Y = 35.0 And T = 53.0 Then Return 31.87
        If Y = 35.5 And T = 53.0 Then Return 32.85
        If Y = 36.0 And T = 53.0 Then Return 33.83
        If Y = 36.5 And T = 53.0 Then Return 34.87
        If Y = 37.0 And T = 53.0 Then Return 35.91
        If Y = 37.5 And T = 53.0 Then Return 37.01
        If Y = 38.0 And T = 53.0 Then Return 38.11
        If Y = 38.5 And T = 53.0 Then Return 39.27
        If Y = 39.0 And T = 53.0 Then Return 40.44
        If Y = 39.5 And T = 53.0 Then Return 41.67
        If Y = 40.0 And T = 53.0 Then Return 42.91
        If Y = 40.5 And T = 53.0 Then Return 44.22
        If Y = 41.0 And T = 53.0 Then Return 45.53
        If Y = 41.5 And T = 53.0 Then Return 46.92
        If Y = 42.0 And T = 53.0 Then Return 48.32
        If Y = 42.5 And T = 53.0 Then Return 49.81
        If Y = 43.0 And T = 53.0 Then Return 51.31
        If Y = 43.5 And T = 53.0 Then Return 52.53
        If Y = 44.0 And T = 53.0 Then Return 53.76
        If Y = 44.5 And T = 53.0 Then Return 55.13
        If Y = 45.0 And T = 53.0 Then Return 56.51
        If Y = 45.5 And T = 53.0 Then Return 58.05
        If Y = 46.0 And T = 53.0 Then Return 59.6
        If Y = 46.5 And T = 53.0 Then Return 61.36
        If Y = 47.0 And T = 53.0 Then Return 63.12
        If Y = 47.5 And T = 53.0 Then Return 65.13
        If Y = 48.0 And T = 53.0 Then Return 67.15
        If Y = 48.5 And T = 53.0 Then Return 69.73
        If Y = 49.0 And T = 53.0 Then Return 72.31
        If Y = 49.5 And T = 53.0 Then Return 75.18
        If Y = 50.0 And T = 53.0 Then Return 78.05
        If Y = 50.5 And T = 53.0 Then Return 81.26
        If Y = 51.0 And T = 53.0 Then Return 84.48
        If Y = 51.5 And T = 53.0 Then Return 88.11
        If Y = 52.0 And T = 53.0 Then Return 91.74


        ' T = 54.0 has zeros and 103 rows from 3.9 to 91.74 at Y = 53.0. Example: (50.0, 54.0)
        ' returns 72.31, the T − Y = 4 value shared by every block from T = 40.0.
        If Y = 1.0 And T = 54.0 Then Return 0
        If Y = 1.5 And T = 54.0 Then Return 0
        If Y = 2.0 And T = 54.0 Then Return 3.9
        If Y = 2.5 And T = 54.0 Then Return 3.99
        If Y = 3.0 And T = 54.0 Then Return 4.09
        If Y = 3.5 And T = 54.0 Then Return 4.19
        If Y = 4.0 And T = 54.0 Then Return 4.3
        If Y = 4.5 And T = 54.0 Then Return 4.41
        If Y = 5.0 And T = 54.0 Then Return 4.53
        If Y = 5.5 And T = 54.0 Then Return 4.65
        If Y = 6.0 And T = 54.0 Then Return 4.78
        If Y = 6.5 And T = 54.0 Then Return 4.92
        If Y = 7.0 And T = 54.0 Then Return 5.06
        If Y = 7.5 And T = 54.0 Then Return 5.21
        If Y = 8.0 And T = 54.0 Then Return 5.37
        If Y = 8.5 And T = 54.0 Then Return 5.53
        If Y = 9.0 And T = 54.0 Then Return 5.7
        If Y = 9.5 And T = 54.0 Then Return 5.87
        If Y = 10.0 And T = 54.0 Then Return 6.05
        If Y = 10.5 And T = 54.0 Then Return 6.24
        If Y = 11.0 And T = 54.0 Then Return 6.44
        If Y = 11.5 And T = 54.0 Then Return 6.65
        If Y = 12.0 And T = 54.0 Then Return 6.86
        If Y = 12.5 And T = 54.0 Then Return 7.08
        If Y = 13.0 And T = 54.0 Then Return 7.31
        If Y = 13.5 And T = 54.0 Then Return 7.55
        If Y = 14.0 And T = 54.0 Then Return 7.8
        If Y = 14.5 And T = 54.0 Then Return 8.06
        If Y = 15.0 And T = 54.0 Then Return 8.32
        If Y = 15.5 And T = 54.0 Then Return 8.6
        If Y = 16.0 And T = 54.0 Then Return 8.88
        If Y = 16.5 And T = 54.0 Then Return 9.18
        If Y = 17.0 And T = 54.0 Then Return 9.48
        If Y = 17.5 And T = 54.0 Then Return 9.8
        If Y = 18.0 And T = 54.0 Then Return 10.13
        If Y = 18.5 And T = 54.0 Then Return 10.47
        If Y = 19.0 And T = 54.0 Then Return 10.81
        If Y = 19.5 And T = 54.0 Then Return 11.17
        If Y = 20.0 And T = 54.0 Then Return 11.54
        If Y = 20.5 And T = 54.0 Then Return 11.93
        If Y = 21.0 And T = 54.0 Then Return 12.32
        If Y = 21.5 And T = 54.0 Then Return 12.73
        If Y = 22.0 And T = 54.0 Then Return 13.15
        If Y = 22.5 And T = 54.0 Then Return 13.59
        If Y = 23.0 And T = 54.0 Then Return 14.04
        If Y = 23.5 And T = 54.0 Then Return 14.51
        If Y = 24.0 And T = 54.0 Then Return 14.99
        If Y = 24.5 And T = 54.0 Then Return 15.49
        If Y = 25.0 And T = 54.0 Then Return 16.0
        If Y = 25.5 And T = 54.0 Then Return 16.54
        If Y = 26.0 And T = 54.0 Then Return 17.08
        If Y = 26.5 And T = 54.0 Then Return 17.65
        If Y = 27.0 And T = 54.0 Then Return 18.22
        If Y = 27.5 And T = 54.0 Then Return 18.82
        If Y = 28.0 And T = 54.0 Then Return 19.43
        If Y = 28.5 And T = 54.0 Then Return 20.07
        If Y = 29.0 And T = 54.0 Then Return 20.71
        If Y = 29.5 And T = 54.0 Then Return 21.38
        If Y = 30.0 And T = 54.0 Then Return 22.06
        If Y = 30.5 And T = 54.0 Then Return 22.77
        If Y = 31.0 And T = 54.0 Then Return 23.48
        If Y = 31.5 And T = 54.0 Then Return 24.23
        If Y = 32.0 And T = 54.0 Then Return 24.98
        If Y = 32.5 And T = 54.0 Then Return 25.77
        If Y = 33.0 And T = 54.0 Then Return 26.57
        If Y = 33.5 And T = 54.0 Then Return 27.4
        If Y = 34.0 And T = 54.0 Then Return 28.24
        If Y = 34.5 And T = 54.0 Then Return 29.12
        If Y = 35.0 And T = 54.0 Then Return 30.01
        If Y = 35.5 And T = 54.0 Then Return 30.94
        If Y = 36.0 And T = 54.0 Then Return 31.87
        If Y = 36.5 And T = 54.0 Then Return 32.85
        If Y = 37.0 And T = 54.0 Then Return 33.83
        If Y = 37.5 And T = 54.0 Then Return 34.87
        If Y = 38.0 And T = 54.0 Then Return 35.91
        If Y = 38.5 And T = 54.0 Then Return 37.01
        If Y = 39.0 And T = 54.0 Then Return 38.11
        If Y = 39.5 And T = 54.0 Then Return 39.27
        If Y = 40.0 And T = 54.0 Then Return 40.44
        If Y = 40.5 And T = 54.0 Then Return 41.67
        If Y = 41.0 And T = 54.0 Then Return 42.91
        If Y = 41.5 And T = 54.0 Then Return 44.22
        If Y = 42.0 And T = 54.0 Then Return 45.53
        If Y = 42.5 And T = 54.0 Then Return 46.92
        If Y = 43.0 And T = 54.0 Then Return 48.32
        If Y = 43.5 And T = 54.0 Then Return 49.81
        If Y = 44.0 And T = 54.0 Then Return 51.31
        If Y = 44.5 And T = 54.0 Then Return 52.53
        If Y = 45.0 And T = 54.0 Then Return 53.76
        If Y = 45.5 And T = 54.0 Then Return 55.13
        If Y = 46.0 And T = 54.0 Then Return 56.51
        If Y = 46.5 And T = 54.0 Then Return 58.05
        If Y = 47.0 And T = 54.0 Then Return 59.6
        If Y = 47.5 And T = 54.0 Then Return 61.36
        If Y = 48.0 And T = 54.0 Then Return 63.12
        If Y = 48.5 And T = 54.0 Then Return 65.13
        If Y = 49.0 And T = 54.0 Then Return 67.15
        If Y = 49.5 And T = 54.0 Then Return 69.73
        If Y = 50.0 And T = 54.0 Then Return 72.31
        If Y = 50.5 And T = 54.0 Then Return 75.18
        If Y = 51.0 And T = 54.0 Then Return 78.05
        If Y = 51.5 And T = 54.0 Then Return 81.26
        If Y = 52.0 And T = 54.0 Then Return 84.48
        If Y = 52.5 And T = 54.0 Then Return 88.11
        If Y = 53.0 And T = 54.0 Then Return 91.74


        ' T = 55.0 is the last block: zeros at Y = 1.0 and 1.5, then 105 rows from 3.73, the
        ' smallest nonzero value returned anywhere, up to 91.74 at Y = 54.0. T above 55.0, below
        ' 5.0 or between whole numbers matches no block.
        If Y = 1.0 And T = 55.0 Then Return 0
        If Y = 1.5 And T = 55.0 Then Return 0
        If Y = 2.0 And T = 55.0 Then Return 3.73
        If Y = 2.5 And T = 55.0 Then Return 3.81
        If Y = 3.0 And T = 55.0 Then Return 3.9
        If Y = 3.5 And T = 55.0 Then Return 3.99
        If Y = 4.0 And T = 55.0 Then Return 4.09
        If Y = 4.5 And T = 55.0 Then Return 4.19
        If Y = 5.0 And T = 55.0 Then Return 4.3
        If Y = 5.5 And T = 55.0 Then Return 4.41
        If Y = 6.0 And T = 55.0 Then Return 4.53
        If Y = 6.5 And T = 55.0 Then Return 4.65
        If Y = 7.0 And T = 55.0 Then Return 4.78
        If Y = 7.5 And T = 55.0 Then Return 4.92
        If Y = 8.0 And T = 55.0 Then Return 5.06
        If Y = 8.5 And T = 55.0 Then Return 5.21
        If Y = 9.0 And T = 55.0 Then Return 5.37
        If Y = 9.5 And T = 55.0 Then Return 5.53
        If Y = 10.0 And T = 55.0 Then Return 5.7
        If Y = 10.5 And T = 55.0 Then Return 5.87
        If Y = 11.0 And T = 55.0 Then Return 6.05
        If Y = 11.5 And T = 55.0 Then Return 6.24
        If Y = 12.0 And T = 55.0 Then Return 6.44
        If Y = 12.5 And T = 55.0 Then Return 6.65
        If Y = 13.0 And T = 55.0 Then Return 6.86
        If Y = 13.5 And T = 55.0 Then Return 7.08
        If Y = 14.0 And T = 55.0 Then Return 7.31
        If Y = 14.5 And T = 55.0 Then Return 7.55
        If Y = 15.0 And T = 55.0 Then Return 7.8
        If Y = 15.5 And T = 55.0 Then Return 8.06
        If Y = 16.0 And T = 55.0 Then Return 8.32
        If Y = 16.5 And T = 55.0 Then Return 8.6
        If Y = 17.0 And T = 55.0 Then Return 8.88
        If Y = 17.5 And T = 55.0 Then Return 9.18
        If Y = 18.0 And T = 55.0 Then Return 9.48
        If Y = 18.5 And T = 55.0 Then Return 9.8
        If Y = 19.0 And T = 55.0 Then Return 10.13
        If Y = 19.5 And T = 55.0 Then Return 10.47
        If Y = 20.0 And T = 55.0 Then Return 10.81
        If Y = 20.5 And T = 55.0 Then Return 11.17
        If Y = 21.0 And T = 55.0 Then Return 11.54
        If Y = 21.5 And T = 55.0 Then Return 11.93
        If Y = 22.0 And T = 55.0 Then Return 12.32
        If Y = 22.5 And T = 55.0 Then Return 12.73
        If Y = 23.0 And T = 55.0 Then Return 13.15
        If Y = 23.5 And T = 55.0 Then Return 13.59
        If Y = 24.0 And T = 55.0 Then Return 14.04
        If Y = 24.5 And T = 55.0 Then Return 14.51
        If Y = 25.0 And T = 55.0 Then Return 14.99
        If Y = 25.5 And T = 55.0 Then Return 15.49
        If Y = 26.0 And T = 55.0 Then Return 16.0
        If Y = 26.5 And T = 55.0 Then Return 16.54
        If Y = 27.0 And T = 55.0 Then Return 17.08
        If Y = 27.5 And T = 55.0 Then Return 17.65
        If Y = 28.0 And T = 55.0 Then Return 18.22
        If Y = 28.5 And T = 55.0 Then Return 18.82
        If Y = 29.0 And T = 55.0 Then Return 19.43
        If Y = 29.5 And T = 55.0 Then Return 20.07
        If Y = 30.0 And T = 55.0 Then Return 20.71
        If Y = 30.5 And T = 55.0 Then Return 21.38
        If Y = 31.0 And T = 55.0 Then Return 22.06
        If Y = 31.5 And T = 55.0 Then Return 22.77
        If Y = 32.0 And T = 55.0 Then Return 23.48
        If Y = 32.5 And T = 55.0 Then Return 24.23
        If Y = 33.0 And T = 55.0 Then Return 24.98
        If Y = 33.5 And T = 55.0 Then Return 25.77
        If Y = 34.0 And T = 55.0 Then Return 26.57
        If Y = 34.5 And T = 55.0 Then Return 27.4
        If Y = 35.0 And T = 55.0 Then Return 28.24
        If Y = 35.5 And T = 55.0 Then Return 29.12
        If Y = 36.0 And T = 55.0 Then Return 30.01
        If Y = 36.5 And T = 55.0 Then Return 30.94
        If Y = 37.0 And T = 55.0 Then Return 31.87
        If Y = 37.5 And T = 55.0 Then Return 32.85
        If Y = 38.0 And T = 55.0 Then Return 33.83
        If Y = 38.5 And T = 55.0 Then Return 34.87
        If Y = 39.0 And T = 55.0 Then Return 35.91
        If Y = 39.5 And T = 55.0 Then Return 37.01
        If Y = 40.0 And T = 55.0 Then Return 38.11
        If Y = 40.5 And T = 55.0 Then Return 39.27
        If Y = 41.0 And T = 55.0 Then Return 40.44
        If Y = 41.5 And T = 55.0 Then Return 41.67
        If Y = 42.0 And T = 55.0 Then Return 42.91
        If Y = 42.5 And T = 55.0 Then Return 44.22
        If Y = 43.0 And T = 55.0 Then Return 45.53
        If Y = 43.5 And T = 55.0 Then Return 46.92
        If Y = 44.0 And T = 55.0 Then Return 48.32
        If Y = 44.5 And T = 55.0 Then Return 49.81
        If Y = 45.0 And T = 55.0 Then Return 51.31
        If Y = 45.5 And T = 55.0 Then Return 52.53
        If Y = 46.0 And T = 55.0 Then Return 53.76
        If Y = 46.5 And T = 55.0 Then Return 55.13
        If Y = 47.0 And T = 55.0 Then Return 56.51
        If Y = 47.5 And T = 55.0 Then Return 58.05
        If Y = 48.0 And T = 55.0 Then Return 59.6
        If Y = 48.5 And T = 55.0 Then Return 61.36
        If Y = 49.0 And T = 55.0 Then Return 63.12
        If Y = 49.5 And T = 55.0 Then Return 65.13
        If Y = 50.0 And T = 55.0 Then Return 67.15
        If Y = 50.5 And T = 55.0 Then Return 69.73
        If Y = 51.0 And T = 55.0 Then Return 72.31
        If Y = 51.5 And T = 55.0 Then Return 75.18
        If Y = 52.0 And T = 55.0 Then Return 78.05
        If Y = 52.5 And T = 55.0 Then Return 81.26
        If Y = 53.0 And T = 55.0 Then Return 84.48
        If Y = 53.5 And T = 55.0 Then Return 88.11
        ' This is the final row. Any pair not matched by now reaches End Function with no Return
        ' executed, and Visual Basic hands back the default Double, 0. Rows for a new T must
        ' therefore go before End Function. The order of rows matters only if a pair is listed
        ' twice, in which case the earlier row would win.
        If Y = 54.0 And T = 55.0 Then Return 91.74
    End Function
End Class
