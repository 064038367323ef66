Partial Public Class AllCal
    ''' <summary>
    ''' Returns the surrender value for policy year Y under term D, as a percentage of premiums
    ''' paid, from a fixed table covering D = 21 to 35 and Y = 1 to 35. Every term follows the same
    ''' shape: 0 in years 1 and 2, 30 in year 3, 50 in years 4 to 7, a straight rise from 50 to 80
    ''' between year 7 and year D - 1, 80 again in year D, and 0 for any year after D. Any Y or D
    ''' outside those ranges, including zero or negative values, matches no block and returns 0.
    ''' </summary>
    Public Shared Function GetSVofPremiums818(ByVal Y As Integer, ByVal D As Integer) As Double
        ' SV starts at 0, the Double default, and unmatched inputs return this value.
        Dim SV As Double
        ' Each block tests a distinct (Y, D) pair, so at most one assignment runs per call and the
        ' order of the blocks does not change the result. Rows that assign 0 only restate the
        ' value SV already holds.
        If Y = 1 And D = 21 Then
            ' The test uses And, which on Booleans evaluates both comparisons every time; neither
            ' comparison has side effects, so the result is the same as AndAlso. None of the
            ' blocks exits early. Every call tests all 525 conditions (15 terms times 35 years),
            ' even after a match, so a lookup costs the same number of comparisons whatever Y and
            ' D are.
            SV = 0
        End If
        If Y = 2 And D = 21 Then
            ' Year 2 returns 0, as year 1 does. So a caller that gets 0 cannot tell an early
            ' policy year from an unknown term or a year past maturity by the result alone.
            SV = 0
        End If
        ' Year 3 is the first nonzero year and is 30 for every term. The value jumps straight from
        ' 0.
        If Y = 3 And D = 21 Then
            SV = 30
        End If
        ' Years 4 to 7 hold at 50 for every term. Year 7 is therefore the base from which the
        ' later rise is measured.
        If Y = 4 And D = 21 Then
            SV = 50
        End If
        If Y = 5 And D = 21 Then
            SV = 50
        End If
        If Y = 6 And D = 21 Then
            SV = 50
        End If
        If Y = 7 And D = 21 Then
            ' Year 7 is the zero point of the linear segment. For Y from 8 to D - 1 the entry is
            ' 50 + 30 * (Y - 7) / (D - 8), so Y = D - 1 gives 50 + 30 = 80 exactly.
            SV = 50
        End If
        ' From year 8 the value climbs by 30 / (D - 8) per year, which makes it reach 80 in year D
        ' - 1. Each entry is 50 plus (Y - 7) steps, rounded to two decimal places. For D = 21 the
        ' step is 30 / 13 = 2.3077, giving 52.31 in year 8 and 77.69 in year 19.
        If Y = 8 And D = 21 Then
            SV = 52.31
        End If
        If Y = 9 And D = 21 Then
            ' Each entry is rounded from the exact fraction, not built by adding a rounded step,
            ' so rounding errors do not pile up. Year 10 is 50 + 3 * 30 / 13 = 56.923, stored as
            ' 56.92. Adding two rounded steps of 2.31 to 52.31 would give 56.93 instead.
            SV = 54.62
        End If
        If Y = 10 And D = 21 Then
            SV = 56.92
        End If
        If Y = 11 And D = 21 Then
            SV = 59.23
        End If
        If Y = 12 And D = 21 Then
            ' Year 12: 50 + 5 * 30 / 13 = 61.538, rounded up to 61.54 because the digit after the
            ' cents is 8.
            SV = 61.54
        End If
        If Y = 13 And D = 21 Then
            SV = 63.85
        End If
        If Y = 14 And D = 21 Then
            ' Year 14: 50 + 7 * 30 / 13 = 66.154, stored as 66.15. Because of rounding,
            ' consecutive stored values differ by either 2.30 or 2.31: 61.54 to 63.85 is 2.31,
            ' while 63.85 to 66.15 is 2.30.
            SV = 66.15
        End If
        If Y = 15 And D = 21 Then
            SV = 68.46
        End If
        If Y = 16 And D = 21 Then
            SV = 70.77
        End If
        If Y = 17 And D = 21 Then
            ' Year 17: 50 + 10 * 30 / 13 = 73.077, stored as 73.08.
            SV = 73.08
        End If
        If Y = 18 And D = 21 Then
            SV = 75.38
        End If
        If Y = 19 And D = 21 Then
            ' This is the last entry on the rising segment for term 21: 50 + 12 * 30 / 13 =
            ' 77.692, stored as 77.69. The gap to the 80 in year 20 is 2.31.
            SV = 77.69
        End If
        ' Year D - 1 already reaches 80, so the last two years of every term carry the same value.
        If Y = 20 And D = 21 Then
            SV = 80
        End If
        ' Year equal to the term is the last year with a nonzero value.
        If Y = 21 And D = 21 Then
            SV = 80
        End If
        ' Years after the term return 0, not 80, so a year past maturity gets no surrender value
        ' from this table.
        If Y = 22 And D = 21 Then
            SV = 0
        End If
        If Y = 23 And D = 21 Then
            SV = 0
        End If
        If Y = 24 And D = 21 Then
            SV = 0
        End If
        If Y = 25 And D = 21 Then
            SV = 0
        End If
        If Y = 26 And D = 21 Then
            SV = 0
        End If
        If Y = 27 And D = 21 Then
            SV = 0
        End If
        If Y = 28 And D = 21 Then
            SV = 0
        End If
        If Y = 29 And D = 21 Then
            ' Term 21 has 14 trailing zero rows, for years 22 to 35. In general a block has 35 - D
            ' such rows, so the count falls to 1 for D = 34 and 0 for D = 35.
            SV = 0
        End If
        If Y = 30 And D = 21 Then
            SV = 0
        End If
        If Y = 31 And D = 21 Then
            SV = 0
        End If
        If Y = 32 And D = 21 Then
            SV = 0
        End If
        If Y = 33 And D = 21 Then
            SV = 0
        End If
        If Y = 34 And D = 21 Then
            SV = 0
        End If
        If Y = 35 And D = 21 Then
            SV = 0
        End If


        ' Term 22: the step is 30 / 14 = 2.1429. Year 8 is 52.14 and year 14 lands exactly on 65.
        If Y = 1 And D = 22 Then
            ' Each term block repeats the same first seven rows: 0, 0, 30, 50, 50, 50, 50. So D
            ' only changes the result from year 8 onward and in the years after D. For any Y from
            ' 1 to 7, two valid terms give the same value.
            SV = 0
        End If
        If Y = 2 And D = 22 Then
            SV = 0
        End If
        If Y = 3 And D = 22 Then
            SV = 30
        End If
        If Y = 4 And D = 22 Then
            SV = 50
        End If
        If Y = 5 And D = 22 Then
            SV = 50
        End If
        If Y = 6 And D = 22 Then
            SV = 50
        End If
        If Y = 7 And D = 22 Then
            SV = 50
        End If
        If Y = 8 And D = 22 Then
            ' Year 8: 50 + 30 / 14 = 52.143, stored as 52.14.
            SV = 52.14
        End If
        If Y = 9 And D = 22 Then
            ' Year 9: 50 + 2 * 30 / 14 = 54.286, rounded up to 54.29.
            SV = 54.29
        End If
        If Y = 10 And D = 22 Then
            SV = 56.43
        End If
        If Y = 11 And D = 22 Then
            SV = 58.57
        End If
        If Y = 12 And D = 22 Then
            SV = 60.71
        End If
        If Y = 13 And D = 22 Then
            SV = 62.86
        End If
        If Y = 14 And D = 22 Then
            SV = 65
        End If
        If Y = 15 And D = 22 Then
            ' The rise has 14 steps, and year 14 sits exactly halfway at 65. Later years therefore
            ' mirror the earlier increments: 67.14 is 65 + 2.14 and 69.29 is 65 + 4.29, matching
            ' years 8 and 9 above 50.
            SV = 67.14
        End If
        If Y = 16 And D = 22 Then
            SV = 69.29
        End If
        If Y = 17 And D = 22 Then
            SV = 71.43
        End If
        If Y = 18 And D = 22 Then
            SV = 73.57
        End If
        If Y = 19 And D = 22 Then
            SV = 75.71
        End If
        If Y = 20 And D = 22 Then
            ' Year 20: 50 + 13 * 30 / 14 = 77.857, stored as 77.86. That leaves 2.14 to reach 80
            ' in year 21.
            SV = 77.86
        End If
        If Y = 21 And D = 22 Then
            SV = 80
        End If
        If Y = 22 And D = 22 Then
            ' Year 22 equals D and is the last row holding 80. The very next row, year 23, drops
            ' straight to 0.
            SV = 80
        End If
        If Y = 23 And D = 22 Then
            SV = 0
        End If
        If Y = 24 And D = 22 Then
            SV = 0
        End If
        If Y = 25 And D = 22 Then
            SV = 0
        End If
        If Y = 26 And D = 22 Then
            SV = 0
        End If
        If Y = 27 And D = 22 Then
            SV = 0
        End If
        If Y = 28 And D = 22 Then
            SV = 0
        End If
        ' Term 22 has 13 trailing zero rows, for years 23 to 35.
        If Y = 29 And D = 22 Then
            SV = 0
        End If
        If Y = 30 And D = 22 Then
            SV = 0
        End If
        If Y = 31 And D = 22 Then
            SV = 0
        End If
        If Y = 32 And D = 22 Then
            SV = 0
        End If
        If Y = 33 And D = 22 Then
            SV = 0
        End If
        If Y = 34 And D = 22 Then
            SV = 0
        End If
        If Y = 35 And D = 22 Then
            SV = 0
        End If


        ' Term 23: the step is 30 / 15 = 2. This is the only term in the table where every value
        ' is a whole number.
        If Y = 1 And D = 23 Then
            SV = 0
        End If
        If Y = 2 And D = 23 Then
            SV = 0
        End If
        If Y = 3 And D = 23 Then
            SV = 30
        End If
        If Y = 4 And D = 23 Then
            SV = 50
        End If
        If Y = 5 And D = 23 Then
            SV = 50
        End If
        If Y = 6 And D = 23 Then
            SV = 50
        End If
        If Y = 7 And D = 23 Then
            SV = 50
        End If
        If Y = 8 And D = 23 Then
            ' Year 8 is 50 + 30 / 15 = 52. Each later year adds exactly 2, so year Y maps to 50 +
            ' 2 * (Y - 7); for example, year 15 gives 66.
            SV = 52
        End If
        If Y = 9 And D = 23 Then
            SV = 54
        End If
        If Y = 10 And D = 23 Then
            SV = 56
        End If
        If Y = 11 And D = 23 Then
            SV = 58
        End If
        If Y = 12 And D = 23 Then
            SV = 60
        End If
        If Y = 13 And D = 23 Then
            SV = 62
        End If
        If Y = 14 And D = 23 Then
            SV = 64
        End If
        If Y = 15 And D = 23 Then
            SV = 66
        End If
        If Y = 16 And D = 23 Then
            SV = 68
        End If
        If Y = 17 And D = 23 Then
            SV = 70
        End If
        If Y = 18 And D = 23 Then
            SV = 72
        End If
        If Y = 19 And D = 23 Then
            SV = 74
        End If
        If Y = 20 And D = 23 Then
            SV = 76
        End If
        If Y = 21 And D = 23 Then
            ' Year 21: 50 + 2 * 14 = 78. The 15-step rise has an odd count, so no year lands
            ' exactly on 65; years 14 and 15 hold 64 and 66.
            SV = 78
        End If
        If Y = 22 And D = 23 Then
            SV = 80
        End If
        If Y = 23 And D = 23 Then
            ' Year 23 is the last 80 for this term. It is followed by 12 trailing zero rows, for
            ' years 24 to 35.
            SV = 80
        End If
        If Y = 24 And D = 23 Then
            SV = 0
        End If
        If Y = 25 And D = 23 Then
            SV = 0
        End If
        If Y = 26 And D = 23 Then
            SV = 0
        End If
        If Y = 27 And D = 23 Then
            SV = 0
        End If
        If Y = 28 And D = 23 Then
            SV = 0
        End If
        If Y = 29 And D = 23 Then
            SV = 0
        End If
        If Y = 30 And D = 23 Then
            SV = 0
        End If
        If Y = 31 And D = 23 Then
            SV = 0
        End If
        If Y = 32 And D = 23 Then
            SV = 0
        End If
        If Y = 33 And D = 23 Then
            SV = 0
        End If
        If Y = 34 And D = 23 Then
            SV = 0
        End If
        If Y = 35 And D = 23 Then
            SV = 0
        End If


        ' Term 24: the step is 30 / 16 = 1.875, so several values fall exactly on a half-cent and
        ' are rounded half away from zero. For example, 51.875 is stored as 51.88, 55.625 as 55.63
        ' and 63.125 as 63.13. Math.Round with its default midpoint rule gives 55.62 and 63.12 for
        ' these, so regenerated values only match the table with MidpointRounding.AwayFromZero.
        If Y = 1 And D = 24 Then
            SV = 0
        End If
        If Y = 2 And D = 24 Then
            SV = 0
        End If
        If Y = 3 And D = 24 Then
            SV = 30
        End If
        If Y = 4 And D = 24 Then
            SV = 50
        End If
        If Y = 5 And D = 24 Then
            SV = 50
        End If
        If Y = 6 And D = 24 Then
            SV = 50
        End If
        If Y = 7 And D = 24 Then
            SV = 50
        End If
        If Y = 8 And D = 24 Then
            SV = 51.88
        End If
        If Y = 9 And D = 24 Then
            SV = 53.75
        End If
        If Y = 10 And D = 24 Then
            SV = 55.63
        End If
        If Y = 11 And D = 24 Then
            ' Year 11: 50 + 4 * 1.875 = 57.5 exactly. An even number of steps from year 7 gives a
            ' value with at most two decimals, so no rounding is needed. An odd number of steps
            ' always ends in a third decimal of 5 and needs midpoint rounding.
            SV = 57.5
        End If
        If Y = 12 And D = 24 Then
            SV = 59.38
        End If
        If Y = 13 And D = 24 Then
            SV = 61.25
        End If
        If Y = 14 And D = 24 Then
            SV = 63.13
        End If
        If Y = 15 And D = 24 Then
            SV = 65
        End If
        If Y = 16 And D = 24 Then
            ' Year 16 is nine steps from year 7: 50 + 16.875 = 66.875. It is stored as 66.88 under
            ' the same away-from-zero midpoint rule as years 8, 10 and 14.
            SV = 66.88
        End If
        If Y = 17 And D = 24 Then
            SV = 68.75
        End If
        If Y = 18 And D = 24 Then
            SV = 70.63
        End If
        If Y = 19 And D = 24 Then
            SV = 72.5
        End If
        If Y = 20 And D = 24 Then
            SV = 74.38
        End If
        If Y = 21 And D = 24 Then
            SV = 76.25
        End If
        If Y = 22 And D = 24 Then
            ' Year 22: 50 + 15 * 1.875 = 78.125, a midpoint stored as 78.13. Year 23 then reaches
            ' 80.
            SV = 78.13
        End If
        If Y = 23 And D = 24 Then
            SV = 80
        End If
        If Y = 24 And D = 24 Then
            SV = 80
        End If
        If Y = 25 And D = 24 Then
            ' Term 24 has 11 trailing zero rows, for years 25 to 35.
            SV = 0
        End If
        If Y = 26 And D = 24 Then
            SV = 0
        End If
        If Y = 27 And D = 24 Then
            SV = 0
        End If
        If Y = 28 And D = 24 Then
            SV = 0
        End If
        If Y = 29 And D = 24 Then
            SV = 0
        End If
        If Y = 30 And D = 24 Then
            SV = 0
        End If
        If Y = 31 And D = 24 Then
            SV = 0
        End If
        If Y = 32 And D = 24 Then
            SV = 0
        End If
        If Y = 33 And D = 24 Then
            SV = 0
        End If
        If Y = 34 And D = 24 Then
            SV = 0
        End If
        If Y = 35 And D = 24 Then
            SV = 0
        End If


        ' Term 25: the step is 30 / 17 = 1.7647. Year 8 is 51.76 and year 23 is 78.24.
        If Y = 1 And D = 25 Then
            SV = 0
        End If
        If Y = 2 And D = 25 Then
            SV = 0
        End If
        If Y = 3 And D = 25 Then
            SV = 30
        End If
        If Y = 4 And D = 25 Then
            SV = 50
        End If
        If Y = 5 And D = 25 Then
            SV = 50
        End If
        If Y = 6 And D = 25 Then
            SV = 50
        End If
        If Y = 7 And D = 25 Then
            SV = 50
        End If
        If Y = 8 And D = 25 Then
            SV = 51.76
        End If
        If Y = 9 And D = 25 Then
            SV = 53.53
        End If
        If Y = 10 And D = 25 Then
            SV = 55.29
        End If
        If Y = 11 And D = 25 Then
            ' Year 11: 50 + 4 * 30 / 17 = 57.0588, stored as 57.06.
            SV = 57.06
        End If
        If Y = 12 And D = 25 Then
            SV = 58.82
        End If
        If Y = 13 And D = 25 Then
            SV = 60.59
        End If
        If Y = 14 And D = 25 Then
            SV = 62.35
        End If
        If Y = 15 And D = 25 Then
            ' Year 15: 50 + 8 * 30 / 17 = 64.118, stored as 64.12.
            SV = 64.12
        End If
        If Y = 16 And D = 25 Then
            SV = 65.88
        End If
        If Y = 17 And D = 25 Then
            ' Year 17: 50 + 10 * 30 / 17 = 67.647, rounded up to 67.65.
            SV = 67.65
        End If
        If Y = 18 And D = 25 Then
            SV = 69.41
        End If
        If Y = 19 And D = 25 Then
            SV = 71.18
        End If
        If Y = 20 And D = 25 Then
            SV = 72.94
        End If
        If Y = 21 And D = 25 Then
            SV = 74.71
        End If
        If Y = 22 And D = 25 Then
            SV = 76.47
        End If
        If Y = 23 And D = 25 Then
            SV = 78.24
        End If
        If Y = 24 And D = 25 Then
            ' Year 24 is D - 1: 50 + 17 * 30 / 17 = 80 exactly. No rounding is involved at either
            ' end of the rise.
            SV = 80
        End If
        If Y = 25 And D = 25 Then
            SV = 80
        End If
        If Y = 26 And D = 25 Then
            ' Term 25 has 10 trailing zero rows, for years 26 to 35.
            SV = 0
        End If
        If Y = 27 And D = 25 Then
            SV = 0
        End If
        If Y = 28 And D = 25 Then
            SV = 0
        End If
        If Y = 29 And D = 25 Then
            SV = 0
        End If
        If Y = 30 And D = 25 Then
            SV = 0
        End If
        If Y = 31 And D = 25 Then
            SV = 0
        End If
        If Y = 32 And D = 25 Then
            SV = 0
        End If
        If Y = 33 And D = 25 Then
            SV = 0
        End If
        If Y = 34 And D = 25 Then
            SV = 0
        End If
        If Y = 35 And D = 25 Then
            SV = 0
        End If


        ' Term 26: the step is 30 / 18 = 1.6667. Values cycle through .67, .33 and whole numbers,
        ' for example 51.67, 53.33 and 55.
        If Y = 1 And D = 26 Then
            SV = 0
        End If
        If Y = 2 And D = 26 Then
            SV = 0
        End If
        If Y = 3 And D = 26 Then
            SV = 30
        End If
        If Y = 4 And D = 26 Then
            SV = 50
        End If
        If Y = 5 And D = 26 Then
            SV = 50
        End If
        If Y = 6 And D = 26 Then
            SV = 50
        End If
        If Y = 7 And D = 26 Then
            SV = 50
        End If
        If Y = 8 And D = 26 Then
            SV = 51.67
        End If
        If Y = 9 And D = 26 Then
            SV = 53.33
        End If
        If Y = 10 And D = 26 Then
            ' Year 10: 50 + 3 * 5 / 3 = 55 exactly. Every third year from here is a whole number:
            ' 60 in year 13, 65 in year 16, 70 in year 19, 75 in year 22 and 80 in year 25.
            SV = 55
        End If
        If Y = 11 And D = 26 Then
            ' The .67 entries are thirds rounded up and the .33 entries are thirds rounded down.
            ' For example, 56.667 is stored as 56.67 and 58.333 as 58.33.
            SV = 56.67
        End If
        If Y = 12 And D = 26 Then
            SV = 58.33
        End If
        If Y = 13 And D = 26 Then
            SV = 60
        End If
        If Y = 14 And D = 26 Then
            SV = 61.67
        End If
        If Y = 15 And D = 26 Then
            SV = 63.33
        End If
        If Y = 16 And D = 26 Then
            SV = 65
        End If
        If Y = 17 And D = 26 Then
            SV = 66.67
        End If
        If Y = 18 And D = 26 Then
            SV = 68.33
        End If
        If Y = 19 And D = 26 Then
            SV = 70
        End If
        If Y = 20 And D = 26 Then
            SV = 71.67
        End If
        If Y = 21 And D = 26 Then
            SV = 73.33
        End If
        If Y = 22 And D = 26 Then
            SV = 75
        End If
        If Y = 23 And D = 26 Then
            SV = 76.67
        End If
        If Y = 24 And D = 26 Then
            SV = 78.33
        End If
        If Y = 25 And D = 26 Then
            SV = 80
        End If
        If Y = 26 And D = 26 Then
            SV = 80
        End If
        If Y = 27 And D = 26 Then
            ' Term 26 has 9 trailing zero rows, for years 27 to 35.
            SV = 0
        End If
        If Y = 28 And D = 26 Then
            SV = 0
        End If
        If Y = 29 And D = 26 Then
            SV = 0
        End If
        If Y = 30 And D = 26 Then
            SV = 0
        End If
        If Y = 31 And D = 26 Then
            SV = 0
        End If
        If Y = 32 And D = 26 Then
            SV = 0
        End If
        If Y = 33 And D = 26 Then
            SV = 0
        End If
        If Y = 34 And D = 26 Then
            SV = 0
        End If
        If Y = 35 And D = 26 Then
            SV = 0
        End If


        ' Term 27: the step is 30 / 19 = 1.5789. Year 8 is 51.58 and year 25 is 78.42.
        If Y = 1 And D = 27 Then
            SV = 0
        End If
        If Y = 2 And D = 27 Then
            SV = 0
        End If
        If Y = 3 And D = 27 Then
            SV = 30
        End If
        If Y = 4 And D = 27 Then
            SV = 50
        End If
        If Y = 5 And D = 27 Then
            SV = 50
        End If
        If Y = 6 And D = 27 Then
            SV = 50
        End If
        If Y = 7 And D = 27 Then
            SV = 50
        End If
        If Y = 8 And D = 27 Then
            SV = 51.58
        End If
        If Y = 9 And D = 27 Then
            ' Year 9: 50 + 2 * 30 / 19 = 53.158, stored as 53.16.
            SV = 53.16
        End If
        If Y = 10 And D = 27 Then
            SV = 54.74
        End If
        If Y = 11 And D = 27 Then
            SV = 56.32
        End If
        If Y = 12 And D = 27 Then
            ' Year 12: 50 + 5 * 30 / 19 = 57.895, stored as 57.89. The stored gap is 1.57 from
            ' 56.32 to 57.89 and 1.58 from 57.89 to 59.47.
            SV = 57.89
        End If
        If Y = 13 And D = 27 Then
            SV = 59.47
        End If
        If Y = 14 And D = 27 Then
            SV = 61.05
        End If
        If Y = 15 And D = 27 Then
            SV = 62.63
        End If
        If Y = 16 And D = 27 Then
            SV = 64.21
        End If
        If Y = 17 And D = 27 Then
            ' The 19-step rise has an odd count, so the value passes 65 between years 16 and 17
            ' without landing on it. Terms with an even step count, such as 22, 30 and 34, do land
            ' on 65. Year 17 is 50 + 10 * 30 / 19 = 65.789, stored as 65.79.
            SV = 65.79
        End If
        If Y = 18 And D = 27 Then
            SV = 67.37
        End If
        If Y = 19 And D = 27 Then
            SV = 68.95
        End If
        If Y = 20 And D = 27 Then
            SV = 70.53
        End If
        If Y = 21 And D = 27 Then
            SV = 72.11
        End If
        If Y = 22 And D = 27 Then
            SV = 73.68
        End If
        If Y = 23 And D = 27 Then
            SV = 75.26
        End If
        If Y = 24 And D = 27 Then
            SV = 76.84
        End If
        If Y = 25 And D = 27 Then
            SV = 78.42
        End If
        If Y = 26 And D = 27 Then
            ' Year 26: 50 + 19 * 30 / 19 = 80 exactly.
            SV = 80
        End If
        If Y = 27 And D = 27 Then
            SV = 80
        End If
        If Y = 28 And D = 27 Then
            ' Term 27 has 8 trailing zero rows, for years 28 to 35.
            SV = 0
        End If
        If Y = 29 And D = 27 Then
            SV = 0
        End If
        If Y = 30 And D = 27 Then
            SV = 0
        End If
        If Y = 31 And D = 27 Then
            SV = 0
        End If
        If Y = 32 And D = 27 Then
            SV = 0
        End If
        If Y = 33 And D = 27 Then
            SV = 0
        End If
        If Y = 34 And D = 27 Then
            SV = 0
        End If
        If Y = 35 And D = 27 Then
            SV = 0
        End If


        ' Term 28: the step is exactly 1.5, so no rounding occurs. The values run 51.5, 53, 54.5
        ' and so on, up to 78.5 in year 26.
        If Y = 1 And D = 28 Then
            SV = 0
        End If
        If Y = 2 And D = 28 Then
            SV = 0
        End If
        If Y = 3 And D = 28 Then
            SV = 30
        End If
        If Y = 4 And D = 28 Then
            SV = 50
        End If
        If Y = 5 And D = 28 Then
            SV = 50
        End If
        If Y = 6 And D = 28 Then
            SV = 50
        End If
        If Y = 7 And D = 28 Then
            SV = 50
        End If
        If Y = 8 And D = 28 Then
            SV = 51.5
        End If
        If Y = 9 And D = 28 Then
            ' Every odd year from 9 on is a whole number: 53, 56, 59, up to 77 in year 25. An even
            ' count of 1.5 steps always sums to an integer.
            SV = 53
        End If
        If Y = 10 And D = 28 Then
            SV = 54.5
        End If
        If Y = 11 And D = 28 Then
            SV = 56
        End If
        If Y = 12 And D = 28 Then
            SV = 57.5
        End If
        If Y = 13 And D = 28 Then
            SV = 59
        End If
        If Y = 14 And D = 28 Then
            SV = 60.5
        End If
        If Y = 15 And D = 28 Then
            SV = 62
        End If
        If Y = 16 And D = 28 Then
            SV = 63.5
        End If
        If Y = 17 And D = 28 Then
            ' Year 17 is the midpoint of the 20-step rise: 50 + 10 * 1.5 = 65.
            SV = 65
        End If
        If Y = 18 And D = 28 Then
            SV = 66.5
        End If
        If Y = 19 And D = 28 Then
            SV = 68
        End If
        If Y = 20 And D = 28 Then
            SV = 69.5
        End If
        If Y = 21 And D = 28 Then
            SV = 71
        End If
        If Y = 22 And D = 28 Then
            SV = 72.5
        End If
        If Y = 23 And D = 28 Then
            SV = 74
        End If
        If Y = 24 And D = 28 Then
            SV = 75.5
        End If
        If Y = 25 And D = 28 Then
            SV = 77
        End If
        If Y = 26 And D = 28 Then
            SV = 78.5
        End If
        If Y = 27 And D = 28 Then
            ' Year 27: 50 + 20 * 1.5 = 80.
            SV = 80
        End If
        If Y = 28 And D = 28 Then
            SV = 80
        End If
        If Y = 29 And D = 28 Then
            ' Term 28 has 7 trailing zero rows, for years 29 to 35.
            SV = 0
        End If
        If Y = 30 And D = 28 Then
            SV = 0
        End If
        If Y = 31 And D = 28 Then
            SV = 0
        End If
        If Y = 32 And D = 28 Then
            SV = 0
        End If
        If Y = 33 And D = 28 Then
            SV = 0
        End If
        If Y = 34 And D = 28 Then
            SV = 0
        End If
        If Y = 35 And D = 28 Then
            SV = 0
        End If


        ' Term 29: the step is 30 / 21 = 1.4286. Year 8 is 51.43, and years 14 and 21 land on 60
        ' and 70.
        If Y = 1 And D = 29 Then
            SV = 0
        End If
        If Y = 2 And D = 29 Then
            SV = 0
        End If
        If Y = 3 And D = 29 Then
            SV = 30
        End If
        If Y = 4 And D = 29 Then
            SV = 50
        End If
        If Y = 5 And D = 29 Then
            SV = 50
        End If
        If Y = 6 And D = 29 Then
            SV = 50
        End If
        If Y = 7 And D = 29 Then
            SV = 50
        End If
        If Y = 8 And D = 29 Then
            SV = 51.43
        End If
        If Y = 9 And D = 29 Then
            ' Year 9: 50 + 2 * 30 / 21 = 52.857, stored as 52.86.
            SV = 52.86
        End If
        If Y = 10 And D = 29 Then
            SV = 54.29
        End If
        If Y = 11 And D = 29 Then
            ' Year 11: 50 + 4 * 30 / 21 = 55.714, stored as 55.71. Seven steps add exactly 10, so
            ' values seven years apart differ by exactly 10. For example, 52.86 in year 9 pairs
            ' with 62.86 in year 16, and 55.71 here pairs with 65.71 in year 18.
            SV = 55.71
        End If
        If Y = 12 And D = 29 Then
            SV = 57.14
        End If
        If Y = 13 And D = 29 Then
            SV = 58.57
        End If
        If Y = 14 And D = 29 Then
            SV = 60
        End If
        If Y = 15 And D = 29 Then
            SV = 61.43
        End If
        If Y = 16 And D = 29 Then
            SV = 62.86
        End If
        If Y = 17 And D = 29 Then
            SV = 64.29
        End If
        If Y = 18 And D = 29 Then
            SV = 65.71
        End If
        If Y = 19 And D = 29 Then
            SV = 67.14
        End If
        If Y = 20 And D = 29 Then
            SV = 68.57
        End If
        If Y = 21 And D = 29 Then
            SV = 70
        End If
        If Y = 22 And D = 29 Then
            SV = 71.43
        End If
        If Y = 23 And D = 29 Then
            SV = 72.86
        End If
        If Y = 24 And D = 29 Then
            SV = 74.29
        End If
        If Y = 25 And D = 29 Then
            SV = 75.71
        End If
        If Y = 26 And D = 29 Then
            SV = 77.14
        End If
        If Y = 27 And D = 29 Then
            SV = 78.57
        End If
        If Y = 28 And D = 29 Then
            ' Year 28: 50 + 21 * 30 / 21 = 80, the third whole-number landing after 60 and 70.
            SV = 80
        End If
        If Y = 29 And D = 29 Then
            SV = 80
        End If
        If Y = 30 And D = 29 Then
            ' Term 29 has 6 trailing zero rows, for years 30 to 35.
            SV = 0
        End If
        If Y = 31 And D = 29 Then
            SV = 0
        End If
        If Y = 32 And D = 29 Then
            SV = 0
        End If
        If Y = 33 And D = 29 Then
            SV = 0
        End If
        If Y = 34 And D = 29 Then
            SV = 0
        End If
        If Y = 35 And D = 29 Then
            SV = 0
        End If


        ' Term 30: the step is 30 / 22 = 1.3636. Year 8 is 51.36 and year 18 lands on 65.
        If Y = 1 And D = 30 Then
            SV = 0
        End If
        If Y = 2 And D = 30 Then
            SV = 0
        End If
        If Y = 3 And D = 30 Then
            SV = 30
        End If
        If Y = 4 And D = 30 Then
            SV = 50
        End If
        If Y = 5 And D = 30 Then
            SV = 50
        End If
        If Y = 6 And D = 30 Then
            SV = 50
        End If
        If Y = 7 And D = 30 Then
            SV = 50
        End If
        If Y = 8 And D = 30 Then
            SV = 51.36
        End If
        If Y = 9 And D = 30 Then
            ' Year 9: 50 + 2 * 30 / 22 = 52.727, stored as 52.73.
            SV = 52.73
        End If
        If Y = 10 And D = 30 Then
            SV = 54.09
        End If
        If Y = 11 And D = 30 Then
            ' Year 11: 50 + 4 * 30 / 22 = 55.4545, rounded down to 55.45 because the digit after
            ' the cents is 4.
            SV = 55.45
        End If
        If Y = 12 And D = 30 Then
            SV = 56.82
        End If
        If Y = 13 And D = 30 Then
            SV = 58.18
        End If
        If Y = 14 And D = 30 Then
            ' Year 14: 50 + 7 * 30 / 22 = 59.5454. More digits follow the 5, so this is above the
            ' midpoint and rounds to 59.55 under any midpoint rule.
            SV = 59.55
        End If
        If Y = 15 And D = 30 Then
            SV = 60.91
        End If
        If Y = 16 And D = 30 Then
            SV = 62.27
        End If
        If Y = 17 And D = 30 Then
            SV = 63.64
        End If
        If Y = 18 And D = 30 Then
            SV = 65
        End If
        If Y = 19 And D = 30 Then
            SV = 66.36
        End If
        If Y = 20 And D = 30 Then
            SV = 67.73
        End If
        If Y = 21 And D = 30 Then
            SV = 69.09
        End If
        If Y = 22 And D = 30 Then
            SV = 70.45
        End If
        If Y = 23 And D = 30 Then
            SV = 71.82
        End If
        If Y = 24 And D = 30 Then
            SV = 73.18
        End If
        If Y = 25 And D = 30 Then
            ' Year 25: 50 + 18 * 30 / 22 = 74.5454. Like year 14, it lies just above the midpoint
            ' and is stored as 74.55.
            SV = 74.55
        End If
        If Y = 26 And D = 30 Then
            SV = 75.91
        End If
        If Y = 27 And D = 30 Then
            SV = 77.27
        End If
        If Y = 28 And D = 30 Then
            SV = 78.64
        End If
        If Y = 29 And D = 30 Then
            ' Year 29: 50 + 22 * 30 / 22 = 80.
            SV = 80
        End If
        If Y = 30 And D = 30 Then
            SV = 80
        End If
        If Y = 31 And D = 30 Then
            ' Term 30 has 5 trailing zero rows, for years 31 to 35.
            SV = 0
        End If
        If Y = 32 And D = 30 Then
            SV = 0
        End If
        If Y = 33 And D = 30 Then
            SV = 0
        End If
        If Y = 34 And D = 30 Then
            SV = 0
        End If
        If Y = 35 And D = 30 Then
            SV = 0
        End If


        ' Term 31: the step is 30 / 23 = 1.3043. Year 8 is stored as 51.3 and year 29 as 78.7,
        ' with trailing zeros dropped.
        If Y = 1 And D = 31 Then
            SV = 0
        End If
        If Y = 2 And D = 31 Then
            SV = 0
        End If
        If Y = 3 And D = 31 Then
            SV = 30
        End If
        If Y = 4 And D = 31 Then
            SV = 50
        End If
        If Y = 5 And D = 31 Then
            SV = 50
        End If
        If Y = 6 And D = 31 Then
            SV = 50
        End If
        If Y = 7 And D = 31 Then
            SV = 50
        End If
        If Y = 8 And D = 31 Then
            SV = 51.3
        End If
        If Y = 9 And D = 31 Then
            ' Year 9: 50 + 2 * 30 / 23 = 52.6087, stored as 52.61.
            SV = 52.61
        End If
        If Y = 10 And D = 31 Then
            SV = 53.91
        End If
        If Y = 11 And D = 31 Then
            SV = 55.22
        End If
        If Y = 12 And D = 31 Then
            SV = 56.52
        End If
        If Y = 13 And D = 31 Then
            SV = 57.83
        End If
        If Y = 14 And D = 31 Then
            SV = 59.13
        End If
        If Y = 15 And D = 31 Then
            SV = 60.43
        End If
        If Y = 16 And D = 31 Then
            SV = 61.74
        End If
        If Y = 17 And D = 31 Then
            ' Year 17: 50 + 10 * 30 / 23 = 63.043, stored as 63.04.
            SV = 63.04
        End If
        If Y = 18 And D = 31 Then
            SV = 64.35
        End If
        If Y = 19 And D = 31 Then
            SV = 65.65
        End If
        If Y = 20 And D = 31 Then
            SV = 66.96
        End If
        If Y = 21 And D = 31 Then
            SV = 68.26
        End If
        If Y = 22 And D = 31 Then
            SV = 69.57
        End If
        If Y = 23 And D = 31 Then
            SV = 70.87
        End If
        If Y = 24 And D = 31 Then
            SV = 72.17
        End If
        If Y = 25 And D = 31 Then
            SV = 73.48
        End If
        If Y = 26 And D = 31 Then
            SV = 74.78
        End If
        If Y = 27 And D = 31 Then
            SV = 76.09
        End If
        If Y = 28 And D = 31 Then
            SV = 77.39
        End If
        If Y = 29 And D = 31 Then
            SV = 78.7
        End If
        If Y = 30 And D = 31 Then
            ' Year 30: 50 + 23 * 30 / 23 = 80.
            SV = 80
        End If
        If Y = 31 And D = 31 Then
            SV = 80
        End If
        If Y = 32 And D = 31 Then
            ' Term 31 has 4 trailing zero rows, for years 32 to 35.
            SV = 0
        End If
        If Y = 33 And D = 31 Then
            SV = 0
        End If
        If Y = 34 And D = 31 Then
            SV = 0
        End If
        If Y = 35 And D = 31 Then
            SV = 0
        End If


        ' Term 32: the step is exactly 1.25. Year 8 is 51.25, and every fourth year is a whole
        ' number: 55 in year 11, 60 in year 15, 65 in year 19.
        If Y = 1 And D = 32 Then
            SV = 0
        End If
        If Y = 2 And D = 32 Then
            SV = 0
        End If
        If Y = 3 And D = 32 Then
            SV = 30
        End If
        If Y = 4 And D = 32 Then
            SV = 50
        End If
        If Y = 5 And D = 32 Then
            SV = 50
        End If
        If Y = 6 And D = 32 Then
            SV = 50
        End If
        If Y = 7 And D = 32 Then
            SV = 50
        End If
        If Y = 8 And D = 32 Then
            SV = 51.25
        End If
        If Y = 9 And D = 32 Then
            ' Values in this term are multiples of 0.25, such as 52.5 and 53.75. A Double holds
            ' these exactly, so the equality comparisons a caller might make against these results
            ' behave exactly for this term.
            SV = 52.5
        End If
        If Y = 10 And D = 32 Then
            SV = 53.75
        End If
        If Y = 11 And D = 32 Then
            SV = 55
        End If
        If Y = 12 And D = 32 Then
            SV = 56.25
        End If
        If Y = 13 And D = 32 Then
            SV = 57.5
        End If
        If Y = 14 And D = 32 Then
            SV = 58.75
        End If
        If Y = 15 And D = 32 Then
            SV = 60
        End If
        If Y = 16 And D = 32 Then
            SV = 61.25
        End If
        If Y = 17 And D = 32 Then
            SV = 62.5
        End If
        If Y = 18 And D = 32 Then
            SV = 63.75
        End If
        If Y = 19 And D = 32 Then
            SV = 65
        End If
        If Y = 20 And D = 32 Then
            SV = 66.25
        End If
        If Y = 21 And D = 32 Then
            SV = 67.5
        End If
        If Y = 22 And D = 32 Then
            SV = 68.75
        End If
        If Y = 23 And D = 32 Then
            SV = 70
        End If
        If Y = 24 And D = 32 Then
            SV = 71.25
        End If
        If Y = 25 And D = 32 Then
            SV = 72.5
        End If
        If Y = 26 And D = 32 Then
            SV = 73.75
        End If
        If Y = 27 And D = 32 Then
            SV = 75
        End If
        If Y = 28 And D = 32 Then
            SV = 76.25
        End If
        If Y = 29 And D = 32 Then
            SV = 77.5
        End If
        If Y = 30 And D = 32 Then
            ' Year 30: 50 + 23 * 1.25 = 78.75, the last value below 80.
            SV = 78.75
        End If
        If Y = 31 And D = 32 Then
            ' Year 31: 50 + 24 * 1.25 = 80.
            SV = 80
        End If
        If Y = 32 And D = 32 Then
            SV = 80
        End If
        If Y = 33 And D = 32 Then
            ' Term 32 has 3 trailing zero rows, for years 33 to 35.
            SV = 0
        End If
        If Y = 34 And D = 32 Then
            SV = 0
        End If
        If Y = 35 And D = 32 Then
            SV = 0
        End If


        ' Term 33: the step is exactly 1.2. Year 8 is 51.2 and year 31 is 78.8.
        If Y = 1 And D = 33 Then
            SV = 0
        End If
        If Y = 2 And D = 33 Then
            SV = 0
        End If
        If Y = 3 And D = 33 Then
            SV = 30
        End If
        If Y = 4 And D = 33 Then
            SV = 50
        End If
        If Y = 5 And D = 33 Then
            SV = 50
        End If
        If Y = 6 And D = 33 Then
            SV = 50
        End If
        If Y = 7 And D = 33 Then
            SV = 50
        End If
        If Y = 8 And D = 33 Then
            SV = 51.2
        End If
        If Y = 9 And D = 33 Then
            ' Values here are multiples of 0.2. Apart from the whole numbers, a Double cannot hold
            ' them exactly, which differs from the quarter-point values of term 32.
            SV = 52.4
        End If
        If Y = 10 And D = 33 Then
            SV = 53.6
        End If
        If Y = 11 And D = 33 Then
            SV = 54.8
        End If
        If Y = 12 And D = 33 Then
            ' Year 12: 50 + 5 * 1.2 = 56. A whole number recurs every fifth year: 62 in year 17,
            ' 68 in year 22, 74 in year 27 and 80 in year 32.
            SV = 56
        End If
        If Y = 13 And D = 33 Then
            SV = 57.2
        End If
        If Y = 14 And D = 33 Then
            SV = 58.4
        End If
        If Y = 15 And D = 33 Then
            SV = 59.6
        End If
        If Y = 16 And D = 33 Then
            SV = 60.8
        End If
        If Y = 17 And D = 33 Then
            SV = 62
        End If
        If Y = 18 And D = 33 Then
            SV = 63.2
        End If
        If Y = 19 And D = 33 Then
            SV = 64.4
        End If
        If Y = 20 And D = 33 Then
            SV = 65.6
        End If
        If Y = 21 And D = 33 Then
            SV = 66.8
        End If
        If Y = 22 And D = 33 Then
            SV = 68
        End If
        If Y = 23 And D = 33 Then
            SV = 69.2
        End If
        If Y = 24 And D = 33 Then
            SV = 70.4
        End If
        If Y = 25 And D = 33 Then
            SV = 71.6
        End If
        If Y = 26 And D = 33 Then
            SV = 72.8
        End If
        If Y = 27 And D = 33 Then
            SV = 74
        End If
        If Y = 28 And D = 33 Then
            SV = 75.2
        End If
        If Y = 29 And D = 33 Then
            SV = 76.4
        End If
        If Y = 30 And D = 33 Then
            SV = 77.6
        End If
        If Y = 31 And D = 33 Then
            SV = 78.8
        End If
        If Y = 32 And D = 33 Then
            ' Year 32: 50 + 25 * 1.2 = 80.
            SV = 80
        End If
        If Y = 33 And D = 33 Then
            SV = 80
        End If
        If Y = 34 And D = 33 Then
            ' Term 33 has 2 trailing zero rows, for years 34 and 35.
            SV = 0
        End If
        If Y = 35 And D = 33 Then
            SV = 0
        End If


        ' Term 34: the step is 30 / 26 = 1.1538. Year 8 is 51.15 and year 20 lands on 65.
        If Y = 1 And D = 34 Then
            SV = 0
        End If
        If Y = 2 And D = 34 Then
            SV = 0
        End If
        If Y = 3 And D = 34 Then
            SV = 30
        End If
        If Y = 4 And D = 34 Then
            SV = 50
        End If
        If Y = 5 And D = 34 Then
            SV = 50
        End If
        If Y = 6 And D = 34 Then
            SV = 50
        End If
        If Y = 7 And D = 34 Then
            SV = 50
        End If
        If Y = 8 And D = 34 Then
            SV = 51.15
        End If
        If Y = 9 And D = 34 Then
            ' The step 30 / 26 is half of term 21's step, 30 / 13. So this term's odd years from 9
            ' on repeat term 21's values from year 8 on. The 52.31 here in year 9 equals term 21's
            ' year 8, and 54.62 in year 11 equals its year 9.
            SV = 52.31
        End If
        If Y = 10 And D = 34 Then
            SV = 53.46
        End If
        If Y = 11 And D = 34 Then
            SV = 54.62
        End If
        If Y = 12 And D = 34 Then
            ' Year 12: 50 + 5 * 30 / 26 = 55.769, stored as 55.77.
            SV = 55.77
        End If
        If Y = 13 And D = 34 Then
            SV = 56.92
        End If
        If Y = 14 And D = 34 Then
            SV = 58.08
        End If
        If Y = 15 And D = 34 Then
            SV = 59.23
        End If
        If Y = 16 And D = 34 Then
            ' Year 16: 50 + 9 * 30 / 26 = 60.385, stored as 60.38.
            SV = 60.38
        End If
        If Y = 17 And D = 34 Then
            SV = 61.54
        End If
        If Y = 18 And D = 34 Then
            SV = 62.69
        End If
        If Y = 19 And D = 34 Then
            SV = 63.85
        End If
        If Y = 20 And D = 34 Then
            SV = 65
        End If
        If Y = 21 And D = 34 Then
            SV = 66.15
        End If
        If Y = 22 And D = 34 Then
            SV = 67.31
        End If
        If Y = 23 And D = 34 Then
            SV = 68.46
        End If
        If Y = 24 And D = 34 Then
            SV = 69.62
        End If
        If Y = 25 And D = 34 Then
            SV = 70.77
        End If
        If Y = 26 And D = 34 Then
            SV = 71.92
        End If
        If Y = 27 And D = 34 Then
            SV = 73.08
        End If
        If Y = 28 And D = 34 Then
            SV = 74.23
        End If
        If Y = 29 And D = 34 Then
            SV = 75.38
        End If
        If Y = 30 And D = 34 Then
            SV = 76.54
        End If
        If Y = 31 And D = 34 Then
            SV = 77.69
        End If
        If Y = 32 And D = 34 Then
            ' Year 32: 50 + 25 * 30 / 26 = 78.846, stored as 78.85.
            SV = 78.85
        End If
        If Y = 33 And D = 34 Then
            ' Year 33: 50 + 26 * 30 / 26 = 80.
            SV = 80
        End If
        If Y = 34 And D = 34 Then
            SV = 80
        End If
        ' For term 34, year 35 is the only year in range that lies past the term.
        If Y = 35 And D = 34 Then
            SV = 0
        End If


        ' Term 35: the step is 30 / 27 = 1.1111. Year 8 is 51.11, year 16 lands on 60 and year 33
        ' is 78.89.
        If Y = 1 And D = 35 Then
            SV = 0
        End If
        If Y = 2 And D = 35 Then
            SV = 0
        End If
        If Y = 3 And D = 35 Then
            SV = 30
        End If
        If Y = 4 And D = 35 Then
            SV = 50
        End If
        If Y = 5 And D = 35 Then
            SV = 50
        End If
        If Y = 6 And D = 35 Then
            SV = 50
        End If
        If Y = 7 And D = 35 Then
            SV = 50
        End If
        If Y = 8 And D = 35 Then
            SV = 51.11
        End If
        If Y = 9 And D = 35 Then
            ' Year 9: 50 + 2 * 10 / 9 = 52.222, stored as 52.22.
            SV = 52.22
        End If
        If Y = 10 And D = 35 Then
            SV = 53.33
        End If
        If Y = 11 And D = 35 Then
            SV = 54.44
        End If
        If Y = 12 And D = 35 Then
            ' Year 12: 50 + 5 * 10 / 9 = 55.556, stored as 55.56. Steps of one ninth make the
            ' cents cycle through .11, .22, and so on up to .89, returning to a whole number every
            ' nine years.
            SV = 55.56
        End If
        If Y = 13 And D = 35 Then
            SV = 56.67
        End If
        If Y = 14 And D = 35 Then
            SV = 57.78
        End If
        If Y = 15 And D = 35 Then
            SV = 58.89
        End If
        If Y = 16 And D = 35 Then
            SV = 60
        End If
        If Y = 17 And D = 35 Then
            SV = 61.11
        End If
        If Y = 18 And D = 35 Then
            SV = 62.22
        End If
        If Y = 19 And D = 35 Then
            SV = 63.33
        End If
        If Y = 20 And D = 35 Then
            SV = 64.44
        End If
        If Y = 21 And D = 35 Then
            SV = 65.56
        End If
        If Y = 22 And D = 35 Then
            SV = 66.67
        End If
        If Y = 23 And D = 35 Then
            SV = 67.78
        End If
        If Y = 24 And D = 35 Then
            SV = 68.89
        End If
        If Y = 25 And D = 35 Then
            ' Year 25: 50 + 18 * 10 / 9 = 70, the second whole-number landing after 60 in year 16.
            SV = 70
        End If
        If Y = 26 And D = 35 Then
            SV = 71.11
        End If
        If Y = 27 And D = 35 Then
            SV = 72.22
        End If
        If Y = 28 And D = 35 Then
            SV = 73.33
        End If
        If Y = 29 And D = 35 Then
            SV = 74.44
        End If
        If Y = 30 And D = 35 Then
            SV = 75.56
        End If
        If Y = 31 And D = 35 Then
            SV = 76.67
        End If
        If Y = 32 And D = 35 Then
            SV = 77.78
        End If
        If Y = 33 And D = 35 Then
            SV = 78.89
        End If
        If Y = 34 And D = 35 Then
            ' Year 34 is D - 1: 50 + 27 * 10 / 9 = 80. With D = 35 this is the highest year in
            ' range that reaches 80 through the rise rather than as the term year.
            SV = 80
        End If
        ' For term 35 no year from 1 to 35 lies past the term, so this block has no trailing 0
        ' rows. A Y of 36 or more still returns 0 through the default.
        If Y = 35 And D = 35 Then
            SV = 80
        End If

        ' The result is on a 0 to 80 percentage scale, not a fraction: 52.31 stands for 52.31
        ' percent. Because the literals are stored as Double, a value such as 52.31 is the nearest
        ' binary value rather than an exact decimal.
        Return SV
    End Function
End Class
