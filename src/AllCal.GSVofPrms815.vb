Partial Public Class AllCal


#Region "Planting Pattern 8:14-15 to 8;35-15 Codes"


    ''' <summary>
    ''' Looks up the guaranteed surrender value for policy year Y of a policy with term T, as a
    ''' percentage of premiums paid. Every term from 15 to 35 follows one shape: 0 in years 1 and 2,
    ''' 30 in year 3, 50 in years 4 to 7, then a straight rise from 50 that reaches 80 in year T -
    ''' 1, with the final year T also at 80. Between those points the value is 50 + (Y - 7) * 30 /
    ''' (T - 8), rounded to two decimals; for T = 20 and Y = 12 that is 50 + 5 * 2.5 = 62.5.
    ''' </summary>
    Public Shared Function GSVofPrms815(ByVal Y As Integer, ByVal T As Integer) As Double
        ' A Double starts at 0, so any pair that matches no line below returns 0. That covers a
        ' year of 0 or less, a year past the term and any term outside 15 to 35, and the caller
        ' cannot tell those apart from the real zero of years 1 and 2.
        Dim TotalCR As Double
        ' Every If runs on every call, since none exits early and And evaluates both sides. No (Y,
        ' T) pair appears twice, so the order of the lines has no effect; a repeated pair would
        ' let the later line win.
        If Y = 1 And T = 15 Then TotalCR = 0
        ' Year 2 stores the same 0 that TotalCR starts with, so these zero lines do not change any
        ' result; deleting them would still return 0 for years 1 and 2.
        If Y = 2 And T = 15 Then TotalCR = 0
        ' Year 3 is the first year with a value, and it is 30 for every term.
        If Y = 3 And T = 15 Then TotalCR = 30
        ' Years 4 to 7 stay at 50 in every term; the rise only starts in year 8.
        If Y = 4 And T = 15 Then TotalCR = 50
        If Y = 5 And T = 15 Then TotalCR = 50
        If Y = 6 And T = 15 Then TotalCR = 50
        ' Year 7 is both the last flat year and the start of the rise. The formula gives 50 + (7 -
        ' 7) * step = 50 here, so steps are counted from this year and year 8 is the first one
        ' above 50.
        If Y = 7 And T = 15 Then TotalCR = 50
        ' For term 15 the step is 30 / 7, about 4.2857 per year, so year 8 is 54.29 and year 14
        ' lands on exactly 80.
        If Y = 8 And T = 15 Then TotalCR = 54.29
        ' Year 9 of term 15 is two steps up: 50 + 2 * 30 / 7 = 58.5714, which rounds to 58.57.
        If Y = 9 And T = 15 Then TotalCR = 58.57
        ' In an odd term the rise has no middle year, so no year holds exactly 65. For term 15 the
        ' two years around it, 10 and 11, store 62.86 and 67.14, and these add to 130.
        If Y = 10 And T = 15 Then TotalCR = 62.86
        If Y = 11 And T = 15 Then TotalCR = 67.14
        If Y = 12 And T = 15 Then TotalCR = 71.43
        If Y = 13 And T = 15 Then TotalCR = 75.71
        ' Year T - 1 is the end of the rise, and year T repeats its 80, so the last two years of
        ' every term are equal.
        If Y = 14 And T = 15 Then TotalCR = 80
        If Y = 15 And T = 15 Then TotalCR = 80


        ' Term 16 steps by 30 / 8 = 3.75, so every value here is exact at two decimals.
        If Y = 1 And T = 16 Then TotalCR = 0
        If Y = 2 And T = 16 Then TotalCR = 0
        If Y = 3 And T = 16 Then TotalCR = 30
        If Y = 4 And T = 16 Then TotalCR = 50
        If Y = 5 And T = 16 Then TotalCR = 50
        If Y = 6 And T = 16 Then TotalCR = 50
        If Y = 7 And T = 16 Then TotalCR = 50
        If Y = 8 And T = 16 Then TotalCR = 53.75
        If Y = 9 And T = 16 Then TotalCR = 57.5
        If Y = 10 And T = 16 Then TotalCR = 61.25
        ' In an even term the middle of the rise falls on a whole year, (T + 6) / 2, and its value
        ' is exactly 65. For term 16 that is year 11, 50 + 4 * 3.75. Terms 18 to 34 follow the
        ' same rule, for example year 14 of term 22 and year 20 of term 34.
        If Y = 11 And T = 16 Then TotalCR = 65
        If Y = 12 And T = 16 Then TotalCR = 68.75
        If Y = 13 And T = 16 Then TotalCR = 72.5
        If Y = 14 And T = 16 Then TotalCR = 76.25
        If Y = 15 And T = 16 Then TotalCR = 80
        If Y = 16 And T = 16 Then TotalCR = 80

        ' Term 17 steps by 30 / 9, so the values move in thirds: 53.33, 56.67, 60.
        If Y = 1 And T = 17 Then TotalCR = 0
        If Y = 2 And T = 17 Then TotalCR = 0
        If Y = 3 And T = 17 Then TotalCR = 30
        If Y = 4 And T = 17 Then TotalCR = 50
        If Y = 5 And T = 17 Then TotalCR = 50
        If Y = 6 And T = 17 Then TotalCR = 50
        If Y = 7 And T = 17 Then TotalCR = 50
        ' Year 8 of term 17 is 50 + 30 / 9 = 53.333, stored as 53.33. Every third year of the rise
        ' is a whole number: 60 in year 10, 70 in year 13 and 80 in year 16.
        If Y = 8 And T = 17 Then TotalCR = 53.33
        If Y = 9 And T = 17 Then TotalCR = 56.67
        If Y = 10 And T = 17 Then TotalCR = 60
        If Y = 11 And T = 17 Then TotalCR = 63.33
        If Y = 12 And T = 17 Then TotalCR = 66.67
        If Y = 13 And T = 17 Then TotalCR = 70
        If Y = 14 And T = 17 Then TotalCR = 73.33
        If Y = 15 And T = 17 Then TotalCR = 76.67
        If Y = 16 And T = 17 Then TotalCR = 80
        If Y = 17 And T = 17 Then TotalCR = 80

        ' Term 18 steps by exactly 3, so every value here is a whole number.
        If Y = 1 And T = 18 Then TotalCR = 0
        If Y = 2 And T = 18 Then TotalCR = 0
        If Y = 3 And T = 18 Then TotalCR = 30
        If Y = 4 And T = 18 Then TotalCR = 50
        If Y = 5 And T = 18 Then TotalCR = 50
        If Y = 6 And T = 18 Then TotalCR = 50
        If Y = 7 And T = 18 Then TotalCR = 50
        If Y = 8 And T = 18 Then TotalCR = 53
        If Y = 9 And T = 18 Then TotalCR = 56
        If Y = 10 And T = 18 Then TotalCR = 59
        If Y = 11 And T = 18 Then TotalCR = 62
        If Y = 12 And T = 18 Then TotalCR = 65
        If Y = 13 And T = 18 Then TotalCR = 68
        If Y = 14 And T = 18 Then TotalCR = 71
        If Y = 15 And T = 18 Then TotalCR = 74
        If Y = 16 And T = 18 Then TotalCR = 77
        If Y = 17 And T = 18 Then TotalCR = 80
        If Y = 18 And T = 18 Then TotalCR = 80

        If Y = 1 And T = 19 Then TotalCR = 0
        If Y = 2 And T = 19 Then TotalCR = 0
        If Y = 3 And T = 19 Then TotalCR = 30
        If Y = 4 And T = 19 Then TotalCR = 50
        If Y = 5 And T = 19 Then TotalCR = 50
        If Y = 6 And T = 19 Then TotalCR = 50
        If Y = 7 And T = 19 Then TotalCR = 50
        ' Year 8 of term 19 is one step up: 50 + 30 / 11 = 52.727, stored as 52.73.
        If Y = 8 And T = 19 Then TotalCR = 52.73
        ' Each value is rounded from the exact formula on its own, not built by adding a rounded
        ' step. For term 19 the step is 30 / 11, and year 9 is 50 + 2 * 2.7273 = 55.4545, stored
        ' as 55.45, whereas 52.73 + 2.73 would give 55.46.
        If Y = 9 And T = 19 Then TotalCR = 55.45
        If Y = 10 And T = 19 Then TotalCR = 58.18
        If Y = 11 And T = 19 Then TotalCR = 60.91
        ' Year 12 of term 19 is 50 + 5 * 30 / 11 = 63.636, stored as 63.64. Year 13 is 66.36, so
        ' the two years on either side of 65 add to 130, as in every odd term.
        If Y = 12 And T = 19 Then TotalCR = 63.64
        If Y = 13 And T = 19 Then TotalCR = 66.36
        If Y = 14 And T = 19 Then TotalCR = 69.09
        If Y = 15 And T = 19 Then TotalCR = 71.82
        If Y = 16 And T = 19 Then TotalCR = 74.55
        If Y = 17 And T = 19 Then TotalCR = 77.27
        If Y = 18 And T = 19 Then TotalCR = 80
        If Y = 19 And T = 19 Then TotalCR = 80

        ' Term 20 steps by 2.5, so every value is exact at one decimal.
        If Y = 1 And T = 20 Then TotalCR = 0
        If Y = 2 And T = 20 Then TotalCR = 0
        If Y = 3 And T = 20 Then TotalCR = 30
        If Y = 4 And T = 20 Then TotalCR = 50
        If Y = 5 And T = 20 Then TotalCR = 50
        If Y = 6 And T = 20 Then TotalCR = 50
        If Y = 7 And T = 20 Then TotalCR = 50
        If Y = 8 And T = 20 Then TotalCR = 52.5
        If Y = 9 And T = 20 Then TotalCR = 55
        If Y = 10 And T = 20 Then TotalCR = 57.5
        If Y = 11 And T = 20 Then TotalCR = 60
        If Y = 12 And T = 20 Then TotalCR = 62.5
        If Y = 13 And T = 20 Then TotalCR = 65
        If Y = 14 And T = 20 Then TotalCR = 67.5
        If Y = 15 And T = 20 Then TotalCR = 70
        If Y = 16 And T = 20 Then TotalCR = 72.5
        If Y = 17 And T = 20 Then TotalCR = 75
        If Y = 18 And T = 20 Then TotalCR = 77.5
        If Y = 19 And T = 20 Then TotalCR = 80
        If Y = 20 And T = 20 Then TotalCR = 80

        ' Term 21 steps by 30 / 13, about 2.3077. Because 13 shares no factor with 30, no year
        ' from 8 to 19 has a whole value. Year 8 is 52.3077, stored as 52.31.
        If Y = 1 And T = 21 Then TotalCR = 0
        If Y = 2 And T = 21 Then TotalCR = 0
        If Y = 3 And T = 21 Then TotalCR = 30
        If Y = 4 And T = 21 Then TotalCR = 50
        If Y = 5 And T = 21 Then TotalCR = 50
        If Y = 6 And T = 21 Then TotalCR = 50
        If Y = 7 And T = 21 Then TotalCR = 50
        If Y = 8 And T = 21 Then TotalCR = 52.31
        If Y = 9 And T = 21 Then TotalCR = 54.62
        If Y = 10 And T = 21 Then TotalCR = 56.92
        If Y = 11 And T = 21 Then TotalCR = 59.23
        If Y = 12 And T = 21 Then TotalCR = 61.54
        If Y = 13 And T = 21 Then TotalCR = 63.85
        If Y = 14 And T = 21 Then TotalCR = 66.15
        If Y = 15 And T = 21 Then TotalCR = 68.46
        If Y = 16 And T = 21 Then TotalCR = 70.77
        If Y = 17 And T = 21 Then TotalCR = 73.08
        If Y = 18 And T = 21 Then TotalCR = 75.38
        ' In term 21, years the same distance from each end of the rise add to 130. Year 8 is
        ' 52.31 and year 19 is 77.69, because 2.3077 above 50 mirrors 2.3077 below 80. These pairs
        ' give a quick check when a value is edited.
        If Y = 19 And T = 21 Then TotalCR = 77.69
        If Y = 20 And T = 21 Then TotalCR = 80
        If Y = 21 And T = 21 Then TotalCR = 80

        ' Term 22 steps by 30 / 14, about 2.1429, which is half of term 15's step. Every second
        ' year here therefore repeats a term 15 value: year 9 is 54.29 like term 15's year 8, and
        ' year 11 is 58.57 like its year 9.
        If Y = 1 And T = 22 Then TotalCR = 0
        If Y = 2 And T = 22 Then TotalCR = 0
        If Y = 3 And T = 22 Then TotalCR = 30
        If Y = 4 And T = 22 Then TotalCR = 50
        If Y = 5 And T = 22 Then TotalCR = 50
        If Y = 6 And T = 22 Then TotalCR = 50
        If Y = 7 And T = 22 Then TotalCR = 50
        If Y = 8 And T = 22 Then TotalCR = 52.14
        If Y = 9 And T = 22 Then TotalCR = 54.29
        If Y = 10 And T = 22 Then TotalCR = 56.43
        If Y = 11 And T = 22 Then TotalCR = 58.57
        If Y = 12 And T = 22 Then TotalCR = 60.71
        If Y = 13 And T = 22 Then TotalCR = 62.86
        If Y = 14 And T = 22 Then TotalCR = 65
        If Y = 15 And T = 22 Then TotalCR = 67.14
        If Y = 16 And T = 22 Then TotalCR = 69.29
        If Y = 17 And T = 22 Then TotalCR = 71.43
        If Y = 18 And T = 22 Then TotalCR = 73.57
        If Y = 19 And T = 22 Then TotalCR = 75.71
        If Y = 20 And T = 22 Then TotalCR = 77.86
        ' Year T - 1 is always 50 + (T - 8) * 30 / (T - 8) = 80 with no rounding. For term 22 that
        ' is year 21, fourteen steps of 2.1429.
        If Y = 21 And T = 22 Then TotalCR = 80
        If Y = 22 And T = 22 Then TotalCR = 80

        If Y = 1 And T = 23 Then TotalCR = 0
        If Y = 2 And T = 23 Then TotalCR = 0
        If Y = 3 And T = 23 Then TotalCR = 30
        If Y = 4 And T = 23 Then TotalCR = 50
        If Y = 5 And T = 23 Then TotalCR = 50
        If Y = 6 And T = 23 Then TotalCR = 50
        If Y = 7 And T = 23 Then TotalCR = 50
        ' Term 23 steps by exactly 2, so the values are whole numbers from 52 to 78.
        If Y = 8 And T = 23 Then TotalCR = 52
        If Y = 9 And T = 23 Then TotalCR = 54
        If Y = 10 And T = 23 Then TotalCR = 56
        If Y = 11 And T = 23 Then TotalCR = 58
        If Y = 12 And T = 23 Then TotalCR = 60
        If Y = 13 And T = 23 Then TotalCR = 62
        If Y = 14 And T = 23 Then TotalCR = 64
        If Y = 15 And T = 23 Then TotalCR = 66
        If Y = 16 And T = 23 Then TotalCR = 68
        If Y = 17 And T = 23 Then TotalCR = 70
        If Y = 18 And T = 23 Then TotalCR = 72
        If Y = 19 And T = 23 Then TotalCR = 74
        If Y = 20 And T = 23 Then TotalCR = 76
        ' Year 21 of term 23 is 50 + 14 * 2 = 78, the last value before the 80 of years 22 and 23.
        If Y = 21 And T = 23 Then TotalCR = 78
        If Y = 22 And T = 23 Then TotalCR = 80
        If Y = 23 And T = 23 Then TotalCR = 80

        If Y = 1 And T = 24 Then TotalCR = 0
        If Y = 2 And T = 24 Then TotalCR = 0
        If Y = 3 And T = 24 Then TotalCR = 30
        If Y = 4 And T = 24 Then TotalCR = 50
        If Y = 5 And T = 24 Then TotalCR = 50
        If Y = 6 And T = 24 Then TotalCR = 50
        If Y = 7 And T = 24 Then TotalCR = 50
        ' Term 24 steps by 30 / 16 = 1.875, which leaves a third decimal of 5 in every other year.
        ' These are rounded up: 51.875 is stored as 51.88 and 55.625 as 55.63. Math.Round's
        ' default midpoint rule rounds to even and would give 55.62 for year 10, so a formula
        ' meant to reproduce this table has to round midpoints away from zero.
        If Y = 8 And T = 24 Then TotalCR = 51.88
        If Y = 9 And T = 24 Then TotalCR = 53.75
        If Y = 10 And T = 24 Then TotalCR = 55.63
        If Y = 11 And T = 24 Then TotalCR = 57.5
        ' In term 24 the half-cent midpoints fall on odd offsets from year 7. Offset 5 gives
        ' 59.375, stored as 59.38, while an even offset such as 6 gives an exact 61.25 in year 13.
        If Y = 12 And T = 24 Then TotalCR = 59.38
        If Y = 13 And T = 24 Then TotalCR = 61.25
        If Y = 14 And T = 24 Then TotalCR = 63.13
        If Y = 15 And T = 24 Then TotalCR = 65
        If Y = 16 And T = 24 Then TotalCR = 66.88
        If Y = 17 And T = 24 Then TotalCR = 68.75
        If Y = 18 And T = 24 Then TotalCR = 70.63
        If Y = 19 And T = 24 Then TotalCR = 72.5
        If Y = 20 And T = 24 Then TotalCR = 74.38
        If Y = 21 And T = 24 Then TotalCR = 76.25
        If Y = 22 And T = 24 Then TotalCR = 78.13
        If Y = 23 And T = 24 Then TotalCR = 80
        If Y = 24 And T = 24 Then TotalCR = 80

        ' Term 25 steps by 30 / 17, about 1.7647. Since 17 shares no factor with 30, no value from
        ' year 8 to year 23 is whole. Year 8 is 51.7647, stored as 51.76, and year 9 is 53.5294,
        ' stored as 53.53.
        If Y = 1 And T = 25 Then TotalCR = 0
        If Y = 2 And T = 25 Then TotalCR = 0
        If Y = 3 And T = 25 Then TotalCR = 30
        If Y = 4 And T = 25 Then TotalCR = 50
        If Y = 5 And T = 25 Then TotalCR = 50
        If Y = 6 And T = 25 Then TotalCR = 50
        If Y = 7 And T = 25 Then TotalCR = 50
        If Y = 8 And T = 25 Then TotalCR = 51.76
        If Y = 9 And T = 25 Then TotalCR = 53.53
        If Y = 10 And T = 25 Then TotalCR = 55.29
        If Y = 11 And T = 25 Then TotalCR = 57.06
        If Y = 12 And T = 25 Then TotalCR = 58.82
        If Y = 13 And T = 25 Then TotalCR = 60.59
        If Y = 14 And T = 25 Then TotalCR = 62.35
        ' Years 15 and 16 of term 25 lie on either side of 65: 64.12 + 65.88 = 130.
        If Y = 15 And T = 25 Then TotalCR = 64.12
        If Y = 16 And T = 25 Then TotalCR = 65.88
        If Y = 17 And T = 25 Then TotalCR = 67.65
        If Y = 18 And T = 25 Then TotalCR = 69.41
        If Y = 19 And T = 25 Then TotalCR = 71.18
        If Y = 20 And T = 25 Then TotalCR = 72.94
        If Y = 21 And T = 25 Then TotalCR = 74.71
        If Y = 22 And T = 25 Then TotalCR = 76.47
        If Y = 23 And T = 25 Then TotalCR = 78.24
        If Y = 24 And T = 25 Then TotalCR = 80
        If Y = 25 And T = 25 Then TotalCR = 80

        ' Term 26 steps by 30 / 18, about 1.6667, which is half of term 17's step. Year 7 + 2k
        ' here equals term 17's year 7 + k; for example, year 9 is 53.33 like term 17's year 8.
        ' Every third year is whole: 55, 60, 65, 70 and 75 in years 10, 13, 16, 19 and 22.
        If Y = 1 And T = 26 Then TotalCR = 0
        If Y = 2 And T = 26 Then TotalCR = 0
        If Y = 3 And T = 26 Then TotalCR = 30
        If Y = 4 And T = 26 Then TotalCR = 50
        If Y = 5 And T = 26 Then TotalCR = 50
        If Y = 6 And T = 26 Then TotalCR = 50
        If Y = 7 And T = 26 Then TotalCR = 50
        If Y = 8 And T = 26 Then TotalCR = 51.67
        If Y = 9 And T = 26 Then TotalCR = 53.33
        If Y = 10 And T = 26 Then TotalCR = 55
        If Y = 11 And T = 26 Then TotalCR = 56.67
        If Y = 12 And T = 26 Then TotalCR = 58.33
        If Y = 13 And T = 26 Then TotalCR = 60
        If Y = 14 And T = 26 Then TotalCR = 61.67
        If Y = 15 And T = 26 Then TotalCR = 63.33
        If Y = 16 And T = 26 Then TotalCR = 65
        If Y = 17 And T = 26 Then TotalCR = 66.67
        If Y = 18 And T = 26 Then TotalCR = 68.33
        If Y = 19 And T = 26 Then TotalCR = 70
        If Y = 20 And T = 26 Then TotalCR = 71.67
        If Y = 21 And T = 26 Then TotalCR = 73.33
        If Y = 22 And T = 26 Then TotalCR = 75
        If Y = 23 And T = 26 Then TotalCR = 76.67
        If Y = 24 And T = 26 Then TotalCR = 78.33
        If Y = 25 And T = 26 Then TotalCR = 80
        If Y = 26 And T = 26 Then TotalCR = 80


        ' Term 27 steps by 30 / 19, about 1.5789, and 19 shares no factor with 30, so the rise has
        ' no whole values. Year 8 is 51.5789, stored as 51.58. Year 12 is 50 + 5 * 1.5789 =
        ' 57.8947, stored as 57.89.
        If Y = 1 And T = 27 Then TotalCR = 0
        If Y = 2 And T = 27 Then TotalCR = 0
        If Y = 3 And T = 27 Then TotalCR = 30
        If Y = 4 And T = 27 Then TotalCR = 50
        If Y = 5 And T = 27 Then TotalCR = 50
        If Y = 6 And T = 27 Then TotalCR = 50
        If Y = 7 And T = 27 Then TotalCR = 50
        If Y = 8 And T = 27 Then TotalCR = 51.58
        If Y = 9 And T = 27 Then TotalCR = 53.16
        If Y = 10 And T = 27 Then TotalCR = 54.74
        If Y = 11 And T = 27 Then TotalCR = 56.32
        If Y = 12 And T = 27 Then TotalCR = 57.89
        If Y = 13 And T = 27 Then TotalCR = 59.47
        If Y = 14 And T = 27 Then TotalCR = 61.05
        If Y = 15 And T = 27 Then TotalCR = 62.63
        ' Years 16 and 17 of term 27 lie on either side of 65 and add to 130: 64.21 + 65.79.
        If Y = 16 And T = 27 Then TotalCR = 64.21
        If Y = 17 And T = 27 Then TotalCR = 65.79
        If Y = 18 And T = 27 Then TotalCR = 67.37
        If Y = 19 And T = 27 Then TotalCR = 68.95
        If Y = 20 And T = 27 Then TotalCR = 70.53
        If Y = 21 And T = 27 Then TotalCR = 72.11
        If Y = 22 And T = 27 Then TotalCR = 73.68
        If Y = 23 And T = 27 Then TotalCR = 75.26
        If Y = 24 And T = 27 Then TotalCR = 76.84
        If Y = 25 And T = 27 Then TotalCR = 78.42
        If Y = 26 And T = 27 Then TotalCR = 80
        If Y = 27 And T = 27 Then TotalCR = 80


        If Y = 1 And T = 28 Then TotalCR = 0
        If Y = 2 And T = 28 Then TotalCR = 0
        If Y = 3 And T = 28 Then TotalCR = 30
        If Y = 4 And T = 28 Then TotalCR = 50
        If Y = 5 And T = 28 Then TotalCR = 50
        If Y = 6 And T = 28 Then TotalCR = 50
        If Y = 7 And T = 28 Then TotalCR = 50
        ' Term 28 steps by 30 / 20 = 1.5.
        If Y = 8 And T = 28 Then TotalCR = 51.5
        If Y = 9 And T = 28 Then TotalCR = 53
        If Y = 10 And T = 28 Then TotalCR = 54.5
        If Y = 11 And T = 28 Then TotalCR = 56
        If Y = 12 And T = 28 Then TotalCR = 57.5
        If Y = 13 And T = 28 Then TotalCR = 59
        If Y = 14 And T = 28 Then TotalCR = 60.5
        If Y = 15 And T = 28 Then TotalCR = 62
        If Y = 16 And T = 28 Then TotalCR = 63.5
        ' Year 17 of term 28 is ten steps of 1.5 above 50, which is exactly 65, the middle of this
        ' even term.
        If Y = 17 And T = 28 Then TotalCR = 65
        If Y = 18 And T = 28 Then TotalCR = 66.5
        If Y = 19 And T = 28 Then TotalCR = 68
        If Y = 20 And T = 28 Then TotalCR = 69.5
        If Y = 21 And T = 28 Then TotalCR = 71
        If Y = 22 And T = 28 Then TotalCR = 72.5
        If Y = 23 And T = 28 Then TotalCR = 74
        If Y = 24 And T = 28 Then TotalCR = 75.5
        If Y = 25 And T = 28 Then TotalCR = 77
        If Y = 26 And T = 28 Then TotalCR = 78.5
        If Y = 27 And T = 28 Then TotalCR = 80
        If Y = 28 And T = 28 Then TotalCR = 80

        ' Term 29 steps by 30 / 21, about 1.4286, one third of term 15's step. Every third year
        ' from year 7 matches term 15: year 10 is 54.29 like term 15's year 8. Year 14 is 50 + 7 *
        ' 1.4286 = 60 exactly, and year 21 is 70.
        If Y = 1 And T = 29 Then TotalCR = 0
        If Y = 2 And T = 29 Then TotalCR = 0
        If Y = 3 And T = 29 Then TotalCR = 30
        If Y = 4 And T = 29 Then TotalCR = 50
        If Y = 5 And T = 29 Then TotalCR = 50
        If Y = 6 And T = 29 Then TotalCR = 50
        If Y = 7 And T = 29 Then TotalCR = 50
        If Y = 8 And T = 29 Then TotalCR = 51.43
        If Y = 9 And T = 29 Then TotalCR = 52.86
        If Y = 10 And T = 29 Then TotalCR = 54.29
        If Y = 11 And T = 29 Then TotalCR = 55.71
        If Y = 12 And T = 29 Then TotalCR = 57.14
        If Y = 13 And T = 29 Then TotalCR = 58.57
        If Y = 14 And T = 29 Then TotalCR = 60
        If Y = 15 And T = 29 Then TotalCR = 61.43
        If Y = 16 And T = 29 Then TotalCR = 62.86
        If Y = 17 And T = 29 Then TotalCR = 64.29
        If Y = 18 And T = 29 Then TotalCR = 65.71
        If Y = 19 And T = 29 Then TotalCR = 67.14
        If Y = 20 And T = 29 Then TotalCR = 68.57
        If Y = 21 And T = 29 Then TotalCR = 70
        If Y = 22 And T = 29 Then TotalCR = 71.43
        If Y = 23 And T = 29 Then TotalCR = 72.86
        If Y = 24 And T = 29 Then TotalCR = 74.29
        If Y = 25 And T = 29 Then TotalCR = 75.71
        If Y = 26 And T = 29 Then TotalCR = 77.14
        If Y = 27 And T = 29 Then TotalCR = 78.57
        If Y = 28 And T = 29 Then TotalCR = 80
        If Y = 29 And T = 29 Then TotalCR = 80


        ' Term 30 steps by 30 / 22, about 1.3636, half of term 19's step. Year 9 is 52.73 and year
        ' 11 is 55.45, the same as term 19's years 8 and 9. Year 18 is eleven steps up, 50 + 15 =
        ' 65.
        If Y = 1 And T = 30 Then TotalCR = 0
        If Y = 2 And T = 30 Then TotalCR = 0
        If Y = 3 And T = 30 Then TotalCR = 30
        If Y = 4 And T = 30 Then TotalCR = 50
        If Y = 5 And T = 30 Then TotalCR = 50
        If Y = 6 And T = 30 Then TotalCR = 50
        If Y = 7 And T = 30 Then TotalCR = 50
        If Y = 8 And T = 30 Then TotalCR = 51.36
        If Y = 9 And T = 30 Then TotalCR = 52.73
        If Y = 10 And T = 30 Then TotalCR = 54.09
        If Y = 11 And T = 30 Then TotalCR = 55.45
        If Y = 12 And T = 30 Then TotalCR = 56.82
        If Y = 13 And T = 30 Then TotalCR = 58.18
        If Y = 14 And T = 30 Then TotalCR = 59.55
        If Y = 15 And T = 30 Then TotalCR = 60.91
        If Y = 16 And T = 30 Then TotalCR = 62.27
        If Y = 17 And T = 30 Then TotalCR = 63.64
        If Y = 18 And T = 30 Then TotalCR = 65
        If Y = 19 And T = 30 Then TotalCR = 66.36
        If Y = 20 And T = 30 Then TotalCR = 67.73
        If Y = 21 And T = 30 Then TotalCR = 69.09
        If Y = 22 And T = 30 Then TotalCR = 70.45
        If Y = 23 And T = 30 Then TotalCR = 71.82
        If Y = 24 And T = 30 Then TotalCR = 73.18
        If Y = 25 And T = 30 Then TotalCR = 74.55
        If Y = 26 And T = 30 Then TotalCR = 75.91
        If Y = 27 And T = 30 Then TotalCR = 77.27
        If Y = 28 And T = 30 Then TotalCR = 78.64
        If Y = 29 And T = 30 Then TotalCR = 80
        If Y = 30 And T = 30 Then TotalCR = 80

        ' Term 31 steps by 30 / 23, about 1.3043. Year 8 is 51.3043, written as 51.3, which is the
        ' same Double as 51.30. Year 29 is 78.6957, which likewise appears as 78.7.
        If Y = 1 And T = 31 Then TotalCR = 0
        If Y = 2 And T = 31 Then TotalCR = 0
        If Y = 3 And T = 31 Then TotalCR = 30
        If Y = 4 And T = 31 Then TotalCR = 50
        If Y = 5 And T = 31 Then TotalCR = 50
        If Y = 6 And T = 31 Then TotalCR = 50
        If Y = 7 And T = 31 Then TotalCR = 50
        If Y = 8 And T = 31 Then TotalCR = 51.3
        If Y = 9 And T = 31 Then TotalCR = 52.61
        If Y = 10 And T = 31 Then TotalCR = 53.91
        If Y = 11 And T = 31 Then TotalCR = 55.22
        If Y = 12 And T = 31 Then TotalCR = 56.52
        If Y = 13 And T = 31 Then TotalCR = 57.83
        If Y = 14 And T = 31 Then TotalCR = 59.13
        If Y = 15 And T = 31 Then TotalCR = 60.43
        If Y = 16 And T = 31 Then TotalCR = 61.74
        ' Year 17 of term 31 is 50 + 10 * 1.3043 = 63.0435, stored as 63.04. Years 18 and 19, at
        ' 64.35 and 65.65, lie on either side of 65 and add to 130.
        If Y = 17 And T = 31 Then TotalCR = 63.04
        If Y = 18 And T = 31 Then TotalCR = 64.35
        If Y = 19 And T = 31 Then TotalCR = 65.65
        If Y = 20 And T = 31 Then TotalCR = 66.96
        If Y = 21 And T = 31 Then TotalCR = 68.26
        If Y = 22 And T = 31 Then TotalCR = 69.57
        If Y = 23 And T = 31 Then TotalCR = 70.87
        If Y = 24 And T = 31 Then TotalCR = 72.17
        If Y = 25 And T = 31 Then TotalCR = 73.48
        If Y = 26 And T = 31 Then TotalCR = 74.78
        If Y = 27 And T = 31 Then TotalCR = 76.09
        If Y = 28 And T = 31 Then TotalCR = 77.39
        If Y = 29 And T = 31 Then TotalCR = 78.7
        If Y = 30 And T = 31 Then TotalCR = 80
        If Y = 31 And T = 31 Then TotalCR = 80

        ' Term 32 steps by 1.25, one third of term 16's 3.75, so year 10 is 53.75 like term 16's
        ' year 8. Every fourth year is whole: 55, 60, 65, 70 and 75 in years 11, 15, 19, 23 and
        ' 27.
        If Y = 1 And T = 32 Then TotalCR = 0
        If Y = 2 And T = 32 Then TotalCR = 0
        If Y = 3 And T = 32 Then TotalCR = 30
        If Y = 4 And T = 32 Then TotalCR = 50
        If Y = 5 And T = 32 Then TotalCR = 50
        If Y = 6 And T = 32 Then TotalCR = 50
        If Y = 7 And T = 32 Then TotalCR = 50
        If Y = 8 And T = 32 Then TotalCR = 51.25
        If Y = 9 And T = 32 Then TotalCR = 52.5
        If Y = 10 And T = 32 Then TotalCR = 53.75
        If Y = 11 And T = 32 Then TotalCR = 55
        If Y = 12 And T = 32 Then TotalCR = 56.25
        If Y = 13 And T = 32 Then TotalCR = 57.5
        If Y = 14 And T = 32 Then TotalCR = 58.75
        If Y = 15 And T = 32 Then TotalCR = 60
        If Y = 16 And T = 32 Then TotalCR = 61.25
        If Y = 17 And T = 32 Then TotalCR = 62.5
        If Y = 18 And T = 32 Then TotalCR = 63.75
        If Y = 19 And T = 32 Then TotalCR = 65
        If Y = 20 And T = 32 Then TotalCR = 66.25
        If Y = 21 And T = 32 Then TotalCR = 67.5
        If Y = 22 And T = 32 Then TotalCR = 68.75
        If Y = 23 And T = 32 Then TotalCR = 70
        If Y = 24 And T = 32 Then TotalCR = 71.25
        If Y = 25 And T = 32 Then TotalCR = 72.5
        If Y = 26 And T = 32 Then TotalCR = 73.75
        If Y = 27 And T = 32 Then TotalCR = 75
        If Y = 28 And T = 32 Then TotalCR = 76.25
        If Y = 29 And T = 32 Then TotalCR = 77.5
        If Y = 30 And T = 32 Then TotalCR = 78.75
        If Y = 31 And T = 32 Then TotalCR = 80
        If Y = 32 And T = 32 Then TotalCR = 80


        If Y = 1 And T = 33 Then TotalCR = 0
        If Y = 2 And T = 33 Then TotalCR = 0
        If Y = 3 And T = 33 Then TotalCR = 30
        If Y = 4 And T = 33 Then TotalCR = 50
        If Y = 5 And T = 33 Then TotalCR = 50
        If Y = 6 And T = 33 Then TotalCR = 50
        If Y = 7 And T = 33 Then TotalCR = 50
        ' Term 33 steps by 30 / 25 = 1.2, so one decimal is enough for every value here.
        If Y = 8 And T = 33 Then TotalCR = 51.2
        If Y = 9 And T = 33 Then TotalCR = 52.4
        If Y = 10 And T = 33 Then TotalCR = 53.6
        If Y = 11 And T = 33 Then TotalCR = 54.8
        ' Every fifth year of term 33 is whole, because five steps of 1.2 make 6. That gives 56,
        ' 62, 68 and 74 in years 12, 17, 22 and 27.
        If Y = 12 And T = 33 Then TotalCR = 56
        If Y = 13 And T = 33 Then TotalCR = 57.2
        If Y = 14 And T = 33 Then TotalCR = 58.4
        If Y = 15 And T = 33 Then TotalCR = 59.6
        If Y = 16 And T = 33 Then TotalCR = 60.8
        If Y = 17 And T = 33 Then TotalCR = 62
        If Y = 18 And T = 33 Then TotalCR = 63.2
        If Y = 19 And T = 33 Then TotalCR = 64.4
        If Y = 20 And T = 33 Then TotalCR = 65.6
        If Y = 21 And T = 33 Then TotalCR = 66.8
        If Y = 22 And T = 33 Then TotalCR = 68
        If Y = 23 And T = 33 Then TotalCR = 69.2
        If Y = 24 And T = 33 Then TotalCR = 70.4
        If Y = 25 And T = 33 Then TotalCR = 71.6
        If Y = 26 And T = 33 Then TotalCR = 72.8
        If Y = 27 And T = 33 Then TotalCR = 74
        If Y = 28 And T = 33 Then TotalCR = 75.2
        If Y = 29 And T = 33 Then TotalCR = 76.4
        If Y = 30 And T = 33 Then TotalCR = 77.6
        If Y = 31 And T = 33 Then TotalCR = 78.8
        If Y = 32 And T = 33 Then TotalCR = 80
        If Y = 33 And T = 33 Then TotalCR = 80


        ' Term 34 steps by 30 / 26, about 1.1538, half of term 21's step. Year 9 is 52.31 like
        ' term 21's year 8. Year 20 is thirteen steps up, 50 + 15 = 65.
        If Y = 1 And T = 34 Then TotalCR = 0
        If Y = 2 And T = 34 Then TotalCR = 0
        If Y = 3 And T = 34 Then TotalCR = 30
        If Y = 4 And T = 34 Then TotalCR = 50
        If Y = 5 And T = 34 Then TotalCR = 50
        If Y = 6 And T = 34 Then TotalCR = 50
        If Y = 7 And T = 34 Then TotalCR = 50
        If Y = 8 And T = 34 Then TotalCR = 51.15
        If Y = 9 And T = 34 Then TotalCR = 52.31
        If Y = 10 And T = 34 Then TotalCR = 53.46
        If Y = 11 And T = 34 Then TotalCR = 54.62
        If Y = 12 And T = 34 Then TotalCR = 55.77
        If Y = 13 And T = 34 Then TotalCR = 56.92
        If Y = 14 And T = 34 Then TotalCR = 58.08
        If Y = 15 And T = 34 Then TotalCR = 59.23
        If Y = 16 And T = 34 Then TotalCR = 60.38
        If Y = 17 And T = 34 Then TotalCR = 61.54
        If Y = 18 And T = 34 Then TotalCR = 62.69
        If Y = 19 And T = 34 Then TotalCR = 63.85
        If Y = 20 And T = 34 Then TotalCR = 65
        If Y = 21 And T = 34 Then TotalCR = 66.15
        If Y = 22 And T = 34 Then TotalCR = 67.31
        If Y = 23 And T = 34 Then TotalCR = 68.46
        If Y = 24 And T = 34 Then TotalCR = 69.62
        If Y = 25 And T = 34 Then TotalCR = 70.77
        If Y = 26 And T = 34 Then TotalCR = 71.92
        If Y = 27 And T = 34 Then TotalCR = 73.08
        If Y = 28 And T = 34 Then TotalCR = 74.23
        If Y = 29 And T = 34 Then TotalCR = 75.38
        If Y = 30 And T = 34 Then TotalCR = 76.54
        If Y = 31 And T = 34 Then TotalCR = 77.69
        ' Year 32 of term 34 is 50 + 25 * 1.1538 = 78.846, stored as 78.85, the last value below
        ' 80.
        If Y = 32 And T = 34 Then TotalCR = 78.85
        If Y = 33 And T = 34 Then TotalCR = 80
        If Y = 34 And T = 34 Then TotalCR = 80


        ' A further term would need its own T lines in this same shape. Years 1 to 7 would copy
        ' the values above, years 8 to T - 2 would come from the formula with divisor T - 8, and
        ' years T - 1 and T would both be 80.
        If Y = 1 And T = 35 Then TotalCR = 0
        If Y = 2 And T = 35 Then TotalCR = 0
        If Y = 3 And T = 35 Then TotalCR = 30
        If Y = 4 And T = 35 Then TotalCR = 50
        If Y = 5 And T = 35 Then TotalCR = 50
        If Y = 6 And T = 35 Then TotalCR = 50
        If Y = 7 And T = 35 Then TotalCR = 50
        ' Term 35 is the longest covered; it steps by 30 / 27, about 1.1111, and reaches 80 only
        ' in year 34.
        If Y = 8 And T = 35 Then TotalCR = 51.11
        If Y = 9 And T = 35 Then TotalCR = 52.22
        If Y = 10 And T = 35 Then TotalCR = 53.33
        If Y = 11 And T = 35 Then TotalCR = 54.44
        ' Year 12 of term 35 is 50 + 5 * 1.1111 = 55.5556, stored as 55.56. Nine steps make
        ' exactly 10, so the only whole values in the rise are 60 in year 16 and 70 in year 25.
        If Y = 12 And T = 35 Then TotalCR = 55.56
        If Y = 13 And T = 35 Then TotalCR = 56.67
        If Y = 14 And T = 35 Then TotalCR = 57.78
        If Y = 15 And T = 35 Then TotalCR = 58.89
        If Y = 16 And T = 35 Then TotalCR = 60
        If Y = 17 And T = 35 Then TotalCR = 61.11
        If Y = 18 And T = 35 Then TotalCR = 62.22
        If Y = 19 And T = 35 Then TotalCR = 63.33
        If Y = 20 And T = 35 Then TotalCR = 64.44
        If Y = 21 And T = 35 Then TotalCR = 65.56
        If Y = 22 And T = 35 Then TotalCR = 66.67
        If Y = 23 And T = 35 Then TotalCR = 67.78
        If Y = 24 And T = 35 Then TotalCR = 68.89
        If Y = 25 And T = 35 Then TotalCR = 70
        If Y = 26 And T = 35 Then TotalCR = 71.11
        If Y = 27 And T = 35 Then TotalCR = 72.22
        If Y = 28 And T = 35 Then TotalCR = 73.33
        If Y = 29 And T = 35 Then TotalCR = 74.44
        If Y = 30 And T = 35 Then TotalCR = 75.56
        If Y = 31 And T = 35 Then TotalCR = 76.67
        If Y = 32 And T = 35 Then TotalCR = 77.78
        If Y = 33 And T = 35 Then TotalCR = 78.89
        If Y = 34 And T = 35 Then TotalCR = 80
        If Y = 35 And T = 35 Then TotalCR = 80

        ' The value is a percentage, such as 62.5 rather than 0.625, so it has to be divided by
        ' 100 before it is applied to premiums paid.
        Return TotalCR
    End Function

#End Region

End Class
