' Returns a fixed Double for a pair of numbers by exact-match lookup in three hard-coded tables,
' one per shared function, and returns 0 for any pair a table does not list. Each function sets
' its return value to 0 and then runs a flat series of independent If statements, each testing one
' Y and one T. The listed pairs within a function are all distinct, so at most one assignment
' fires and the order of the statements does not change the result. The functions keep no state
' and do not call each other, so they can be called in any order. Within every table the rows are
' grouped by T, each group runs Y upward to at most T, and the values never decrease as Y grows.
Partial Public Class AllCal
    ''' <summary>
    ''' Y must be a whole number from 1 to T, and T must be 14, 16, 18 or 20. Anything else returns
    ''' 0, including Y = 0, a negative Y or a Y above T. Y is declared Integer, so this table has
    ''' only whole steps, unlike the other two. Example: Y = 3, T = 14 matches only the row that
    ''' yields 17.85.
    ''' </summary>
    Public Shared Function GSVofSpecial847(Y As Integer, T As Integer) As Double '螺棒吊桿型號與支數
        ' Every unlisted pair returns this default. No listed row in this table returns 0, so a 0
        ' result always means no row matched. A caller that must reject bad input can test for 0
        ' or check Y and T before calling.
        GSVofSpecial847 = 0
        ' There is no ElseIf, so every one of these statements is tested on each call, and VB's
        ' And evaluates both comparisons. Because each Y and T pair appears only once, a later
        ' line never overwrites an earlier match.
        If Y = 1 And T = 14 Then GSVofSpecial847 = 4.25
        If Y = 2 And T = 14 Then GSVofSpecial847 = 8.85
        If Y = 3 And T = 14 Then GSVofSpecial847 = 17.85
        If Y = 4 And T = 14 Then GSVofSpecial847 = 18.16
        If Y = 5 And T = 14 Then GSVofSpecial847 = 18.6
        If Y = 6 And T = 14 Then GSVofSpecial847 = 19.18
        If Y = 7 And T = 14 Then GSVofSpecial847 = 19.93
        If Y = 8 And T = 14 Then GSVofSpecial847 = 20.85
        If Y = 9 And T = 14 Then GSVofSpecial847 = 21.99
        If Y = 10 And T = 14 Then GSVofSpecial847 = 23.38
        If Y = 11 And T = 14 Then GSVofSpecial847 = 25.05
        If Y = 12 And T = 14 Then GSVofSpecial847 = 27.06
        If Y = 13 And T = 14 Then GSVofSpecial847 = 30
        If Y = 14 And T = 14 Then GSVofSpecial847 = 35

        ' From Y = 5 onward, the T = 16 group repeats the T = 14 values shifted up by two rows: T
        ' = 16, Y = 5 gives 17.85, the same as T = 14, Y = 3. Counted down from Y = T, all four
        ' groups end in 27.06, 30 and 35.
        If Y = 1 And T = 16 Then GSVofSpecial847 = 4.1
        If Y = 2 And T = 16 Then GSVofSpecial847 = 8.58
        If Y = 3 And T = 16 Then GSVofSpecial847 = 17.58
        If Y = 4 And T = 16 Then GSVofSpecial847 = 17.66
        If Y = 5 And T = 16 Then GSVofSpecial847 = 17.85
        If Y = 6 And T = 16 Then GSVofSpecial847 = 18.16
        If Y = 7 And T = 16 Then GSVofSpecial847 = 18.6
        If Y = 8 And T = 16 Then GSVofSpecial847 = 19.18
        If Y = 9 And T = 16 Then GSVofSpecial847 = 19.93
        If Y = 10 And T = 16 Then GSVofSpecial847 = 20.85
        If Y = 11 And T = 16 Then GSVofSpecial847 = 21.99
        If Y = 12 And T = 16 Then GSVofSpecial847 = 23.38
        If Y = 13 And T = 16 Then GSVofSpecial847 = 25.05
        If Y = 14 And T = 16 Then GSVofSpecial847 = 27.06
        If Y = 15 And T = 16 Then GSVofSpecial847 = 30
        If Y = 16 And T = 16 Then GSVofSpecial847 = 35

        ' In the T = 18 group the value stays at 17.58 for both Y = 4 and Y = 5, so the sequence
        ' is non-decreasing rather than strictly rising. From Y = 7 it again matches T = 14
        ' shifted by four rows, so Y = 7 gives 17.85 and Y = 18 gives 35.
        If Y = 1 And T = 18 Then GSVofSpecial847 = 3.85
        If Y = 2 And T = 18 Then GSVofSpecial847 = 8.03
        If Y = 3 And T = 18 Then GSVofSpecial847 = 17.03
        If Y = 4 And T = 18 Then GSVofSpecial847 = 17.58
        If Y = 5 And T = 18 Then GSVofSpecial847 = 17.58
        If Y = 6 And T = 18 Then GSVofSpecial847 = 17.66
        If Y = 7 And T = 18 Then GSVofSpecial847 = 17.85
        If Y = 8 And T = 18 Then GSVofSpecial847 = 18.16
        If Y = 9 And T = 18 Then GSVofSpecial847 = 18.6
        If Y = 10 And T = 18 Then GSVofSpecial847 = 19.18
        If Y = 11 And T = 18 Then GSVofSpecial847 = 19.93
        If Y = 12 And T = 18 Then GSVofSpecial847 = 20.85
        If Y = 13 And T = 18 Then GSVofSpecial847 = 21.99
        If Y = 14 And T = 18 Then GSVofSpecial847 = 23.38
        If Y = 15 And T = 18 Then GSVofSpecial847 = 25.05
        If Y = 16 And T = 18 Then GSVofSpecial847 = 27.06
        If Y = 17 And T = 18 Then GSVofSpecial847 = 30
        If Y = 18 And T = 18 Then GSVofSpecial847 = 35

        ' The T = 20 group has the same flat step, 17.58 at both Y = 6 and Y = 7; its rows for Y =
        ' 6 to 8 equal the T = 18 rows for Y = 4 to 6. From Y = 9 it matches T = 14 shifted by six
        ' rows, so Y = 19 gives 30 and Y = 20 gives 35.
        If Y = 1 And T = 20 Then GSVofSpecial847 = 3.45
        If Y = 2 And T = 20 Then GSVofSpecial847 = 7.22
        If Y = 3 And T = 20 Then GSVofSpecial847 = 16.22
        If Y = 4 And T = 20 Then GSVofSpecial847 = 16.58
        If Y = 5 And T = 20 Then GSVofSpecial847 = 17.03
        If Y = 6 And T = 20 Then GSVofSpecial847 = 17.58
        If Y = 7 And T = 20 Then GSVofSpecial847 = 17.58
        If Y = 8 And T = 20 Then GSVofSpecial847 = 17.66
        If Y = 9 And T = 20 Then GSVofSpecial847 = 17.85
        If Y = 10 And T = 20 Then GSVofSpecial847 = 18.16
        If Y = 11 And T = 20 Then GSVofSpecial847 = 18.6
        If Y = 12 And T = 20 Then GSVofSpecial847 = 19.18
        If Y = 13 And T = 20 Then GSVofSpecial847 = 19.93
        If Y = 14 And T = 20 Then GSVofSpecial847 = 20.85
        If Y = 15 And T = 20 Then GSVofSpecial847 = 21.99
        If Y = 16 And T = 20 Then GSVofSpecial847 = 23.38
        If Y = 17 And T = 20 Then GSVofSpecial847 = 25.05
        If Y = 18 And T = 20 Then GSVofSpecial847 = 27.06
        If Y = 19 And T = 20 Then GSVofSpecial847 = 30
        If Y = 20 And T = 20 Then GSVofSpecial847 = 35


    End Function
    ''' <summary>
    ''' Here Y is a Double, compared with = against literal values on a 0.5 grid from 1.0 up to T -
    ''' 1, and T must be 14, 16, 18 or 20. Whole numbers and halves are exact in binary floating
    ''' point, so a Y built by adding or halving such values matches reliably. A Y produced by other
    ''' arithmetic, such as a division by 3, may miss every row and return 0. Y = T is not listed in
    ''' this table, so Y = 14, T = 14 returns 0.
    ''' </summary>
    Public Shared Function GSVofSSV847(Y As Double, T As Integer) As Double '櫻桃,橄欖,梨,葡萄,圓仔,枸杞,桂圓,楊桃
        ' The result is also 0 for Y = 0.5, for any Y between grid points such as 2.25, and for
        ' any T outside the four groups. No listed row returns 0, so 0 always means no match.
        GSVofSSV847 = 0
        ' Each group ends at 91.74 on its last row: Y = 13.0 for T = 14, 15.0 for T = 16, 17.0 for
        ' T = 18 and 19.0 for T = 20. Inside a group the values rise strictly with Y, giving 25,
        ' 29, 33 and 37 rows for the four groups.
        If Y = 1.0 And T = 14 Then GSVofSSV847 = 18.8
        If Y = 1.5 And T = 14 Then GSVofSSV847 = 26.7
        If Y = 2.0 And T = 14 Then GSVofSSV847 = 39.34
        ' Many half-step rows are the mean of their whole-step neighbours; for example, Y = 2.5, T
        ' = 14 gives (39.34 + 42.42) / 2 = 40.88. This does not hold everywhere: Y = 1.5 gives
        ' 26.7, not (18.8 + 39.34) / 2 = 29.07. A new row must therefore be copied from the source
        ' table rather than worked out from its neighbours.
        If Y = 2.5 And T = 14 Then GSVofSSV847 = 40.88
        If Y = 3.0 And T = 14 Then GSVofSSV847 = 42.42
        If Y = 3.5 And T = 14 Then GSVofSSV847 = 44.08
        If Y = 4.0 And T = 14 Then GSVofSSV847 = 45.74
        If Y = 4.5 And T = 14 Then GSVofSSV847 = 47.15
        If Y = 5.0 And T = 14 Then GSVofSSV847 = 48.56
        If Y = 5.5 And T = 14 Then GSVofSSV847 = 50.14
        If Y = 6.0 And T = 14 Then GSVofSSV847 = 51.72
        If Y = 6.5 And T = 14 Then GSVofSSV847 = 53.49
        If Y = 7.0 And T = 14 Then GSVofSSV847 = 55.27
        If Y = 7.5 And T = 14 Then GSVofSSV847 = 57.28
        If Y = 8.0 And T = 14 Then GSVofSSV847 = 62.29
        If Y = 8.5 And T = 14 Then GSVofSSV847 = 66.56
        If Y = 9.0 And T = 14 Then GSVofSSV847 = 70.83
        If Y = 9.5 And T = 14 Then GSVofSSV847 = 76.11
        If Y = 10.0 And T = 14 Then GSVofSSV847 = 81.39
        If Y = 10.5 And T = 14 Then GSVofSSV847 = 83.16
        If Y = 11.0 And T = 14 Then GSVofSSV847 = 84.93
        If Y = 11.5 And T = 14 Then GSVofSSV847 = 86.82
        If Y = 12.0 And T = 14 Then GSVofSSV847 = 88.7
        If Y = 12.5 And T = 14 Then GSVofSSV847 = 90.22
        If Y = 13.0 And T = 14 Then GSVofSSV847 = 91.74

        ' The gap between neighbouring rows widens at one point in each group. For T = 16 it is
        ' from Y = 9.5 to 10.0 (58.48 to 63.53). The widening sits 2.0 higher in Y for each step
        ' of 2 in T: T = 14 at 7.5 to 8.0, T = 18 at 11.5 to 12.0, T = 20 at 13.5 to 14.0.
        If Y = 1.0 And T = 16 Then GSVofSSV847 = 17.2
        If Y = 1.5 And T = 16 Then GSVofSSV847 = 24.5
        If Y = 2.0 And T = 16 Then GSVofSSV847 = 34.62
        If Y = 2.5 And T = 16 Then GSVofSSV847 = 35.96
        If Y = 3.0 And T = 16 Then GSVofSSV847 = 37.31
        If Y = 3.5 And T = 16 Then GSVofSSV847 = 38.76
        If Y = 4.0 And T = 16 Then GSVofSSV847 = 40.22
        If Y = 4.5 And T = 16 Then GSVofSSV847 = 41.78
        If Y = 5.0 And T = 16 Then GSVofSSV847 = 43.35
        If Y = 5.5 And T = 16 Then GSVofSSV847 = 45.04
        If Y = 6.0 And T = 16 Then GSVofSSV847 = 46.74
        If Y = 6.5 And T = 16 Then GSVofSSV847 = 48.17
        If Y = 7.0 And T = 16 Then GSVofSSV847 = 49.61
        If Y = 7.5 And T = 16 Then GSVofSSV847 = 51.21
        If Y = 8.0 And T = 16 Then GSVofSSV847 = 52.82
        If Y = 8.5 And T = 16 Then GSVofSSV847 = 54.63
        If Y = 9.0 And T = 16 Then GSVofSSV847 = 56.44
        If Y = 9.5 And T = 16 Then GSVofSSV847 = 58.48
        If Y = 10.0 And T = 16 Then GSVofSSV847 = 63.53
        If Y = 10.5 And T = 16 Then GSVofSSV847 = 67.85
        If Y = 11.0 And T = 16 Then GSVofSSV847 = 72.17
        If Y = 11.5 And T = 16 Then GSVofSSV847 = 76.66
        If Y = 12.0 And T = 16 Then GSVofSSV847 = 81.14
        If Y = 12.5 And T = 16 Then GSVofSSV847 = 82.94
        If Y = 13.0 And T = 16 Then GSVofSSV847 = 84.74
        If Y = 13.5 And T = 16 Then GSVofSSV847 = 86.77
        If Y = 14.0 And T = 16 Then GSVofSSV847 = 88.79
        If Y = 14.5 And T = 16 Then GSVofSSV847 = 90.27
        If Y = 15.0 And T = 16 Then GSVofSSV847 = 91.74

        ' Across groups, the lowest rows fall as T rises: Y = 1.0 gives 18.8, 17.2, 15.7 and 14.4
        ' for T = 14, 16, 18 and 20. For a fixed small Y, a larger T therefore gives a smaller
        ' result.
        If Y = 1.0 And T = 18 Then GSVofSSV847 = 15.7
        If Y = 1.5 And T = 18 Then GSVofSSV847 = 22.4
        If Y = 2.0 And T = 18 Then GSVofSSV847 = 29.92
        If Y = 2.5 And T = 18 Then GSVofSSV847 = 31.07
        If Y = 3.0 And T = 18 Then GSVofSSV847 = 32.23
        If Y = 3.5 And T = 18 Then GSVofSSV847 = 33.47
        If Y = 4.0 And T = 18 Then GSVofSSV847 = 34.72
        If Y = 4.5 And T = 18 Then GSVofSSV847 = 36.06
        If Y = 5.0 And T = 18 Then GSVofSSV847 = 37.41
        If Y = 5.5 And T = 18 Then GSVofSSV847 = 38.86
        If Y = 6.0 And T = 18 Then GSVofSSV847 = 40.31
        If Y = 6.5 And T = 18 Then GSVofSSV847 = 41.88
        If Y = 7.0 And T = 18 Then GSVofSSV847 = 43.45
        If Y = 7.5 And T = 18 Then GSVofSSV847 = 45.14
        If Y = 8.0 And T = 18 Then GSVofSSV847 = 46.83
        If Y = 8.5 And T = 18 Then GSVofSSV847 = 48.26
        If Y = 9.0 And T = 18 Then GSVofSSV847 = 49.69
        If Y = 9.5 And T = 18 Then GSVofSSV847 = 51.29
        If Y = 10.0 And T = 18 Then GSVofSSV847 = 52.9
        If Y = 10.5 And T = 18 Then GSVofSSV847 = 54.7
        If Y = 11.0 And T = 18 Then GSVofSSV847 = 56.51
        If Y = 11.5 And T = 18 Then GSVofSSV847 = 58.55
        If Y = 12.0 And T = 18 Then GSVofSSV847 = 63.59
        If Y = 12.5 And T = 18 Then GSVofSSV847 = 67.91
        If Y = 13.0 And T = 18 Then GSVofSSV847 = 72.22
        If Y = 13.5 And T = 18 Then GSVofSSV847 = 76.72
        If Y = 14.0 And T = 18 Then GSVofSSV847 = 81.21
        If Y = 14.5 And T = 18 Then GSVofSSV847 = 82.91
        If Y = 15.0 And T = 18 Then GSVofSSV847 = 84.61
        If Y = 15.5 And T = 18 Then GSVofSSV847 = 86.46
        If Y = 16.0 And T = 18 Then GSVofSSV847 = 88.3
        If Y = 16.5 And T = 18 Then GSVofSSV847 = 90.02
        If Y = 17.0 And T = 18 Then GSVofSSV847 = 91.74

        ' T = 20 is the longest group, running from Y = 1.0 to 19.0 in 37 half steps. Its last
        ' rows, 88.31 at 18.0, 90.03 at 18.5 and 91.74 at 19.0, follow closely the endings of the
        ' shorter groups.
        If Y = 1.0 And T = 20 Then GSVofSSV847 = 14.4
        If Y = 1.5 And T = 20 Then GSVofSSV847 = 20.5
        If Y = 2.0 And T = 20 Then GSVofSSV847 = 25.93
        If Y = 2.5 And T = 20 Then GSVofSSV847 = 26.92
        If Y = 3.0 And T = 20 Then GSVofSSV847 = 27.91
        If Y = 3.5 And T = 20 Then GSVofSSV847 = 28.98
        If Y = 4.0 And T = 20 Then GSVofSSV847 = 30.06
        If Y = 4.5 And T = 20 Then GSVofSSV847 = 31.21
        If Y = 5.0 And T = 20 Then GSVofSSV847 = 32.37
        If Y = 5.5 And T = 20 Then GSVofSSV847 = 33.61
        If Y = 6.0 And T = 20 Then GSVofSSV847 = 34.86
        If Y = 6.5 And T = 20 Then GSVofSSV847 = 36.2
        If Y = 7.0 And T = 20 Then GSVofSSV847 = 37.54
        If Y = 7.5 And T = 20 Then GSVofSSV847 = 38.99
        If Y = 8.0 And T = 20 Then GSVofSSV847 = 40.44
        If Y = 8.5 And T = 20 Then GSVofSSV847 = 42
        If Y = 9.0 And T = 20 Then GSVofSSV847 = 43.57
        If Y = 9.5 And T = 20 Then GSVofSSV847 = 45.25
        If Y = 10.0 And T = 20 Then GSVofSSV847 = 46.94
        If Y = 10.5 And T = 20 Then GSVofSSV847 = 48.37
        If Y = 11.0 And T = 20 Then GSVofSSV847 = 49.8
        If Y = 11.5 And T = 20 Then GSVofSSV847 = 51.4
        If Y = 12.0 And T = 20 Then GSVofSSV847 = 53.0
        If Y = 12.5 And T = 20 Then GSVofSSV847 = 54.8
        If Y = 13.0 And T = 20 Then GSVofSSV847 = 56.6
        If Y = 13.5 And T = 20 Then GSVofSSV847 = 58.63
        If Y = 14.0 And T = 20 Then GSVofSSV847 = 63.67
        If Y = 14.5 And T = 20 Then GSVofSSV847 = 67.98
        If Y = 15.0 And T = 20 Then GSVofSSV847 = 72.28
        If Y = 15.5 And T = 20 Then GSVofSSV847 = 76.78
        If Y = 16.0 And T = 20 Then GSVofSSV847 = 81.27
        If Y = 16.5 And T = 20 Then GSVofSSV847 = 82.95
        If Y = 17.0 And T = 20 Then GSVofSSV847 = 84.63
        If Y = 17.5 And T = 20 Then GSVofSSV847 = 86.47
        If Y = 18.0 And T = 20 Then GSVofSSV847 = 88.31
        If Y = 18.5 And T = 20 Then GSVofSSV847 = 90.03
        If Y = 19.0 And T = 20 Then GSVofSSV847 = 91.74

    End Function

    ''' <summary>
    ''' Y is a Double on a 0.5 grid and T must be 15, 20, 25 or 30. Each group ends at Y = T with
    ''' 90. Counted down from there, every group shares 86.29 at T - 0.5 and 82.57 at T - 1.
    ''' Example: Y = 19.5, T = 20 returns 86.29, and Y = 24, T = 25 returns 82.57. The equality
    ''' tests on Y behave as in GSVofSSV847: a Y made of whole numbers and halves matches exactly.
    ''' </summary>
    Public Shared Function GSVofSpecial845(Y As Double, T As Integer) As Double '枕狀吊桿型號與支數
        ' The result stays 0 when T is not one of the four listed counts, when Y falls outside 1
        ' to T, or when Y is off the 0.5 grid.
        GSVofSpecial845 = 0
        ' Y = 1 is listed with 0, the same as the default, and no group has a Y = 1.5 row. So Y =
        ' 1.5 is on the grid and within 1 to T yet still returns 0, and Y = 2 is the lowest input
        ' that gives a non-zero value in every group.
        If Y = 1 And T = 15 Then GSVofSpecial845 = 0
        ' Inside each group the values rise strictly with Y, from Y = 2 up to 90 at Y = T. A
        ' caller comparing results for the same T can therefore rely on a larger Y giving a larger
        ' value.
        If Y = 2 And T = 15 Then GSVofSpecial845 = 37.27
        If Y = 2.5 And T = 15 Then GSVofSpecial845 = 38.72
        If Y = 3 And T = 15 Then GSVofSpecial845 = 40.18
        If Y = 3.5 And T = 15 Then GSVofSpecial845 = 41.75
        If Y = 4 And T = 15 Then GSVofSpecial845 = 43.32
        If Y = 4.5 And T = 15 Then GSVofSpecial845 = 45.02
        If Y = 5 And T = 15 Then GSVofSpecial845 = 46.71
        If Y = 5.5 And T = 15 Then GSVofSpecial845 = 48.15
        If Y = 6 And T = 15 Then GSVofSpecial845 = 49.58
        If Y = 6.5 And T = 15 Then GSVofSpecial845 = 51.19
        If Y = 7 And T = 15 Then GSVofSpecial845 = 52.79
        If Y = 7.5 And T = 15 Then GSVofSpecial845 = 54.61
        If Y = 8 And T = 15 Then GSVofSpecial845 = 56.42
        If Y = 8.5 And T = 15 Then GSVofSpecial845 = 58.47
        If Y = 9 And T = 15 Then GSVofSpecial845 = 60.51
        If Y = 9.5 And T = 15 Then GSVofSpecial845 = 62.83
        If Y = 10 And T = 15 Then GSVofSpecial845 = 65.15
        If Y = 10.5 And T = 15 Then GSVofSpecial845 = 68.05
        If Y = 11 And T = 15 Then GSVofSpecial845 = 70.95
        If Y = 11.5 And T = 15 Then GSVofSpecial845 = 73.26
        If Y = 12 And T = 15 Then GSVofSpecial845 = 75.57
        If Y = 12.5 And T = 15 Then GSVofSpecial845 = 77.21
        If Y = 13 And T = 15 Then GSVofSpecial845 = 78.86
        If Y = 13.5 And T = 15 Then GSVofSpecial845 = 80.72
        If Y = 14 And T = 15 Then GSVofSpecial845 = 82.57
        If Y = 14.5 And T = 15 Then GSVofSpecial845 = 86.29
        If Y = 15 And T = 15 Then GSVofSpecial845 = 90

        ' For T = 20, the rows Y = 2 to 3 (25.93, 26.92, 27.91) equal the GSVofSSV847 values for
        ' the same Y and T. Later rows differ: Y = 3.5 gives 29.99 here and 28.98 there, and Y =
        ' 20 gives 90 here while GSVofSSV847 has no Y = 20 row. The two functions cannot replace
        ' each other.
        If Y = 1 And T = 20 Then GSVofSpecial845 = 0
        If Y = 2 And T = 20 Then GSVofSpecial845 = 25.93
        If Y = 2.5 And T = 20 Then GSVofSpecial845 = 26.92
        If Y = 3 And T = 20 Then GSVofSpecial845 = 27.91
        If Y = 3.5 And T = 20 Then GSVofSpecial845 = 29.99
        If Y = 4 And T = 20 Then GSVofSpecial845 = 30.06
        If Y = 4.5 And T = 20 Then GSVofSpecial845 = 31.22
        If Y = 5 And T = 20 Then GSVofSpecial845 = 32.37
        If Y = 5.5 And T = 20 Then GSVofSpecial845 = 33.62
        If Y = 6 And T = 20 Then GSVofSpecial845 = 34.86
        If Y = 6.5 And T = 20 Then GSVofSpecial845 = 36.2
        If Y = 7 And T = 20 Then GSVofSpecial845 = 37.54
        If Y = 7.5 And T = 20 Then GSVofSpecial845 = 38.99
        If Y = 8 And T = 20 Then GSVofSpecial845 = 40.44
        If Y = 8.5 And T = 20 Then GSVofSpecial845 = 42.01
        If Y = 9 And T = 20 Then GSVofSpecial845 = 43.57
        If Y = 9.5 And T = 20 Then GSVofSpecial845 = 45.26
        If Y = 10 And T = 20 Then GSVofSpecial845 = 46.94
        If Y = 10.5 And T = 20 Then GSVofSpecial845 = 48.37
        If Y = 11 And T = 20 Then GSVofSpecial845 = 49.8
        If Y = 11.5 And T = 20 Then GSVofSpecial845 = 51.4
        If Y = 12 And T = 20 Then GSVofSpecial845 = 53.0
        If Y = 12.5 And T = 20 Then GSVofSpecial845 = 54.8
        If Y = 13 And T = 20 Then GSVofSpecial845 = 56.6
        If Y = 13.5 And T = 20 Then GSVofSpecial845 = 58.64
        If Y = 14 And T = 20 Then GSVofSpecial845 = 60.67
        If Y = 14.5 And T = 20 Then GSVofSpecial845 = 62.98
        If Y = 15 And T = 20 Then GSVofSpecial845 = 65.28
        If Y = 15.5 And T = 20 Then GSVofSpecial845 = 68.16
        If Y = 16 And T = 20 Then GSVofSpecial845 = 71.04
        If Y = 16.5 And T = 20 Then GSVofSpecial845 = 72.84
        If Y = 17 And T = 20 Then GSVofSpecial845 = 74.63
        If Y = 17.5 And T = 20 Then GSVofSpecial845 = 75.96
        If Y = 18 And T = 20 Then GSVofSpecial845 = 77.29
        If Y = 18.5 And T = 20 Then GSVofSpecial845 = 79.93
        If Y = 19 And T = 20 Then GSVofSpecial845 = 82.57
        If Y = 19.5 And T = 20 Then GSVofSpecial845 = 86.29
        If Y = 20 And T = 20 Then GSVofSpecial845 = 90

        ' At Y = 2 the values fall as T grows: 37.27, 25.93, 18.45 and 13.63 for T = 15, 20, 25
        ' and 30. Near the top all groups converge on the same three values, so the spread between
        ' groups is largest at small Y.
        If Y = 1 And T = 25 Then GSVofSpecial845 = 0
        If Y = 2 And T = 25 Then GSVofSpecial845 = 18.45
        If Y = 2.5 And T = 25 Then GSVofSpecial845 = 19.14
        If Y = 3 And T = 25 Then GSVofSpecial845 = 19.83
        If Y = 3.5 And T = 25 Then GSVofSpecial845 = 20.57
        If Y = 4 And T = 25 Then GSVofSpecial845 = 21.31
        If Y = 4.5 And T = 25 Then GSVofSpecial845 = 22.11
        If Y = 5 And T = 25 Then GSVofSpecial845 = 22.91
        If Y = 5.5 And T = 25 Then GSVofSpecial845 = 23.77
        If Y = 6 And T = 25 Then GSVofSpecial845 = 24.63
        If Y = 6.5 And T = 25 Then GSVofSpecial845 = 25.56
        If Y = 7 And T = 25 Then GSVofSpecial845 = 26.48
        If Y = 7.5 And T = 25 Then GSVofSpecial845 = 27.48
        If Y = 8 And T = 25 Then GSVofSpecial845 = 28.47
        If Y = 8.5 And T = 25 Then GSVofSpecial845 = 29.54
        If Y = 9 And T = 25 Then GSVofSpecial845 = 30.61
        If Y = 9.5 And T = 25 Then GSVofSpecial845 = 31.77
        If Y = 10 And T = 25 Then GSVofSpecial845 = 32.92
        If Y = 10.5 And T = 25 Then GSVofSpecial845 = 34.17
        If Y = 11 And T = 25 Then GSVofSpecial845 = 35.42
        If Y = 11.5 And T = 25 Then GSVofSpecial845 = 36.76
        If Y = 12 And T = 25 Then GSVofSpecial845 = 38.1
        If Y = 12.5 And T = 25 Then GSVofSpecial845 = 39.54
        If Y = 13 And T = 25 Then GSVofSpecial845 = 40.98
        If Y = 13.5 And T = 25 Then GSVofSpecial845 = 42.54
        If Y = 14 And T = 25 Then GSVofSpecial845 = 44.09
        If Y = 14.5 And T = 25 Then GSVofSpecial845 = 45.76
        If Y = 15 And T = 25 Then GSVofSpecial845 = 47.43
        If Y = 15.5 And T = 25 Then GSVofSpecial845 = 48.84
        If Y = 16 And T = 25 Then GSVofSpecial845 = 50.25
        If Y = 16.5 And T = 25 Then GSVofSpecial845 = 51.83
        If Y = 17 And T = 25 Then GSVofSpecial845 = 53.4
        If Y = 17.5 And T = 25 Then GSVofSpecial845 = 55.18
        If Y = 18 And T = 25 Then GSVofSpecial845 = 56.95
        If Y = 18.5 And T = 25 Then GSVofSpecial845 = 58.95
        If Y = 19 And T = 25 Then GSVofSpecial845 = 60.95
        If Y = 19.5 And T = 25 Then GSVofSpecial845 = 63.22
        If Y = 20 And T = 25 Then GSVofSpecial845 = 65.49
        If Y = 20.5 And T = 25 Then GSVofSpecial845 = 68.22
        If Y = 21 And T = 25 Then GSVofSpecial845 = 70.95
        If Y = 21.5 And T = 25 Then GSVofSpecial845 = 72.13
        If Y = 22 And T = 25 Then GSVofSpecial845 = 73.3
        If Y = 22.5 And T = 25 Then GSVofSpecial845 = 74.56
        If Y = 23 And T = 25 Then GSVofSpecial845 = 75.81
        If Y = 23.5 And T = 25 Then GSVofSpecial845 = 79.19
        If Y = 24 And T = 25 Then GSVofSpecial845 = 82.57
        If Y = 24.5 And T = 25 Then GSVofSpecial845 = 86.29
        If Y = 25 And T = 25 Then GSVofSpecial845 = 90

        ' T = 30 is the largest group: 57 half-step rows from Y = 2 to Y = 30, plus the Y = 1 row.
        ' The gap between rows widens near the top, e.g. Y = 28 gives 74.96 and Y = 28.5 gives
        ' 78.76, before the shared 82.57, 86.29 and 90 ending.
        If Y = 1 And T = 30 Then GSVofSpecial845 = 0
        If Y = 2 And T = 30 Then GSVofSpecial845 = 13.63
        If Y = 2.5 And T = 30 Then GSVofSpecial845 = 14.12
        If Y = 3 And T = 30 Then GSVofSpecial845 = 14.62
        If Y = 3.5 And T = 30 Then GSVofSpecial845 = 15.15
        If Y = 4 And T = 30 Then GSVofSpecial845 = 15.68
        If Y = 4.5 And T = 30 Then GSVofSpecial845 = 16.25
        If Y = 5 And T = 30 Then GSVofSpecial845 = 16.82
        If Y = 5.5 And T = 30 Then GSVofSpecial845 = 17.43
        If Y = 6 And T = 30 Then GSVofSpecial845 = 18.04
        If Y = 6.5 And T = 30 Then GSVofSpecial845 = 18.7
        If Y = 7 And T = 30 Then GSVofSpecial845 = 19.35
        If Y = 7.5 And T = 30 Then GSVofSpecial845 = 20.06
        If Y = 8 And T = 30 Then GSVofSpecial845 = 20.76
        If Y = 8.5 And T = 30 Then GSVofSpecial845 = 21.52
        If Y = 9 And T = 30 Then GSVofSpecial845 = 22.27
        If Y = 9.5 And T = 30 Then GSVofSpecial845 = 23.08
        If Y = 10 And T = 30 Then GSVofSpecial845 = 23.89
        If Y = 10.5 And T = 30 Then GSVofSpecial845 = 24.77
        If Y = 11 And T = 30 Then GSVofSpecial845 = 25.64
        If Y = 11.5 And T = 30 Then GSVofSpecial845 = 26.58
        If Y = 12 And T = 30 Then GSVofSpecial845 = 27.51
        If Y = 12.5 And T = 30 Then GSVofSpecial845 = 28.52
        If Y = 13 And T = 30 Then GSVofSpecial845 = 29.52
        If Y = 13.5 And T = 30 Then GSVofSpecial845 = 30.6
        If Y = 14 And T = 30 Then GSVofSpecial845 = 31.67
        If Y = 14.5 And T = 30 Then GSVofSpecial845 = 32.83
        If Y = 15 And T = 30 Then GSVofSpecial845 = 33.98
        If Y = 15.5 And T = 30 Then GSVofSpecial845 = 35.21
        If Y = 16 And T = 30 Then GSVofSpecial845 = 36.44
        If Y = 16.5 And T = 30 Then GSVofSpecial845 = 37.77
        If Y = 17 And T = 30 Then GSVofSpecial845 = 39.09
        If Y = 17.5 And T = 30 Then GSVofSpecial845 = 40.51
        If Y = 18 And T = 30 Then GSVofSpecial845 = 41.92
        If Y = 18.5 And T = 30 Then GSVofSpecial845 = 43.45
        If Y = 19 And T = 30 Then GSVofSpecial845 = 44.97
        If Y = 19.5 And T = 30 Then GSVofSpecial845 = 46.61
        If Y = 20 And T = 30 Then GSVofSpecial845 = 48.24
        If Y = 20.5 And T = 30 Then GSVofSpecial845 = 49.61
        If Y = 21 And T = 30 Then GSVofSpecial845 = 50.98
        If Y = 21.5 And T = 30 Then GSVofSpecial845 = 52.52
        If Y = 22 And T = 30 Then GSVofSpecial845 = 54.05
        If Y = 22.5 And T = 30 Then GSVofSpecial845 = 55.78
        If Y = 23 And T = 30 Then GSVofSpecial845 = 57.5
        If Y = 23.5 And T = 30 Then GSVofSpecial845 = 59.46
        If Y = 24 And T = 30 Then GSVofSpecial845 = 61.41
        If Y = 24.5 And T = 30 Then GSVofSpecial845 = 63.63
        If Y = 25 And T = 30 Then GSVofSpecial845 = 65.84
        If Y = 25.5 And T = 30 Then GSVofSpecial845 = 68.04
        If Y = 26 And T = 30 Then GSVofSpecial845 = 70.24
        If Y = 26.5 And T = 30 Then GSVofSpecial845 = 71.38
        If Y = 27 And T = 30 Then GSVofSpecial845 = 72.52
        If Y = 27.5 And T = 30 Then GSVofSpecial845 = 73.74
        If Y = 28 And T = 30 Then GSVofSpecial845 = 74.96
        If Y = 28.5 And T = 30 Then GSVofSpecial845 = 78.76
        If Y = 29 And T = 30 Then GSVofSpecial845 = 82.57
        If Y = 29.5 And T = 30 Then GSVofSpecial845 = 86.29
        If Y = 30 And T = 30 Then GSVofSpecial845 = 90
    End Function


End Class
