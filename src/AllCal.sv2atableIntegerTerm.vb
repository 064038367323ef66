' Looks up a Double from a fixed two-key table, keyed by an integer row A and an integer column T,
' in one shared function of the partial class AllCal. The function sets its result to 0, then
' tests every (A, T) pair in turn and stores the matching constant. No branch exits early, so each
' call runs every test, and if a key were listed twice the lower block would win. Any pair not
' listed keeps the starting 0, which is also the value stored in many listed rows, so a 0 result
' does not show whether a key was found. No state is kept between calls, so calls are independent
' and can come in any order.
Partial Public Class AllCal
    ''' <summary>
    ''' Returns the table value for row A and column T. T is declared Integer, so only the blocks
    ''' keyed on T = 2, 3, 4, 5 and 6 can match. Blocks written as T = 2.5, 3.5, 4.5, 5.5 or 6.5
    ''' widen T to Double for the comparison, and no Integer equals those values. A caller's Double
    ''' converted by VB's standard Integer conversion rounds half to even, so 3.5 and 4.5 both
    ''' arrive as 4 and read the T = 4 column. Example: sv2atable(4, 30) passes only the A = 30 And
    ''' T = 4 test and returns 5.79.
    ''' </summary>
    Public Shared Function sv2atable(ByVal T As Integer, ByVal A As Integer) As Double
        ' The starting 0 is what comes back for any key with no block, such as A = 14, A = 100, a
        ' negative A, or T = 1 or 7. No exception is raised for out-of-range input. The explicit
        ' 0.0 rows below give the same result, so a removed zero row behaves exactly like a kept
        ' one. A nonzero value added there would change results.
        Dim sv2a As Double = 0
        ' These first seven blocks hold T = 3 for A from 93 to 99, all 0.0. The rest of the T = 3
        ' column (A 15 to 92) sits much lower in the function. The two stretches share no A value,
        ' so their relative order does not affect any result now. Because the last match wins, a
        ' duplicate key added lower down would override these rows. VB's And evaluates both
        ' comparisons on every test, which costs time but has no side effect here.
        If A = 93 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 94 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 95 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 96 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 97 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 98 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 99 And T = 3 Then
            sv2a = 0.0
        End If
        ' Start of the T = 4 column: A from 15 to 64 hold rising nonzero values, 2.58 up to 34.8.
        ' The step between neighbouring rows grows along the column. It is 0.10 from A 15 to 16
        ' (2.58 to 2.68) and 1.25 from A 63 to 64 (33.55 to 34.8).
        If A = 15 And T = 4 Then
            sv2a = 2.58
        End If
        If A = 16 And T = 4 Then
            sv2a = 2.68
        End If
        If A = 17 And T = 4 Then
            sv2a = 2.79
        End If
        If A = 18 And T = 4 Then
            sv2a = 2.92
        End If
        If A = 19 And T = 4 Then
            sv2a = 3.06
        End If
        If A = 20 And T = 4 Then
            sv2a = 3.22
        End If
        If A = 21 And T = 4 Then
            sv2a = 3.4
        End If
        If A = 22 And T = 4 Then
            sv2a = 3.59
        End If
        If A = 23 And T = 4 Then
            sv2a = 3.79
        End If
        If A = 24 And T = 4 Then
            sv2a = 4.02
        End If
        If A = 25 And T = 4 Then
            sv2a = 4.26
        End If
        If A = 26 And T = 4 Then
            sv2a = 4.52
        End If
        If A = 27 And T = 4 Then
            sv2a = 4.81
        End If
        If A = 28 And T = 4 Then
            sv2a = 5.11
        End If
        If A = 29 And T = 4 Then
            sv2a = 5.44
        End If
        If A = 30 And T = 4 Then
            sv2a = 5.79
        End If
        If A = 31 And T = 4 Then
            sv2a = 6.16
        End If
        If A = 32 And T = 4 Then
            sv2a = 6.56
        End If
        If A = 33 And T = 4 Then
            sv2a = 6.98
        End If
        If A = 34 And T = 4 Then
            sv2a = 7.43
        End If
        If A = 35 And T = 4 Then
            sv2a = 7.91
        End If
        If A = 36 And T = 4 Then
            sv2a = 8.41
        End If
        If A = 37 And T = 4 Then
            sv2a = 8.95
        End If
        If A = 38 And T = 4 Then
            sv2a = 9.52
        End If
        If A = 39 And T = 4 Then
            sv2a = 10.12
        End If
        If A = 40 And T = 4 Then
            sv2a = 10.76
        End If
        If A = 41 And T = 4 Then
            sv2a = 11.44
        End If
        If A = 42 And T = 4 Then
            sv2a = 12.14
        End If
        If A = 43 And T = 4 Then
            sv2a = 12.88
        End If
        If A = 44 And T = 4 Then
            sv2a = 13.65
        End If
        If A = 45 And T = 4 Then
            sv2a = 14.45
        End If
        If A = 46 And T = 4 Then
            sv2a = 15.28
        End If
        If A = 47 And T = 4 Then
            sv2a = 16.14
        End If
        If A = 48 And T = 4 Then
            sv2a = 17.04
        End If
        If A = 49 And T = 4 Then
            sv2a = 17.96
        End If
        ' Worked lookup: sv2atable(4, 50) matches here and returns 18.92. The next row, A = 51,
        ' gives 19.9, a step of 0.98. A consumer that needs a value between two ages must combine
        ' neighbouring calls itself, because the function only answers exact integer keys.
        If A = 50 And T = 4 Then
            sv2a = 18.92
        End If
        If A = 51 And T = 4 Then
            sv2a = 19.9
        End If
        If A = 52 And T = 4 Then
            sv2a = 20.91
        End If
        If A = 53 And T = 4 Then
            sv2a = 21.95
        End If
        If A = 54 And T = 4 Then
            sv2a = 23.02
        End If
        If A = 55 And T = 4 Then
            sv2a = 24.11
        End If
        If A = 56 And T = 4 Then
            sv2a = 25.22
        End If
        If A = 57 And T = 4 Then
            sv2a = 26.36
        End If
        If A = 58 And T = 4 Then
            sv2a = 27.52
        End If
        If A = 59 And T = 4 Then
            sv2a = 28.7
        End If
        If A = 60 And T = 4 Then
            sv2a = 29.89
        End If
        If A = 61 And T = 4 Then
            sv2a = 31.1
        End If
        If A = 62 And T = 4 Then
            sv2a = 32.32
        End If
        If A = 63 And T = 4 Then
            sv2a = 33.55
        End If
        If A = 64 And T = 4 Then
            sv2a = 34.8
        End If
        ' From A = 65 to 99 the T = 4 column stores 0.0, so the column's last nonzero row is A =
        ' 64. These zero rows return the same value a missing key would. A caller reading A = 65
        ' gets a drop from 34.8 straight to 0.
        If A = 65 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 66 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 67 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 68 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 69 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 70 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 71 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 72 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 73 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 74 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 75 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 76 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 77 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 78 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 79 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 80 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 81 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 82 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 83 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 84 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 85 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 86 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 87 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 88 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 89 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 90 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 91 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 92 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 93 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 94 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 95 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 96 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 97 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 98 And T = 4 Then
            sv2a = 0.0
        End If
        If A = 99 And T = 4 Then
            sv2a = 0.0
        End If
        ' Start of the T = 5 column: A from 15 to 65 hold rising nonzero values, 2.9 up to 40.55.
        ' At each shared A the value is above the T = 4 entry. For example, A = 15 gives 2.9
        ' against 2.58, and A = 40 gives 12.11 against 10.76.
        If A = 15 And T = 5 Then
            sv2a = 2.9
        End If
        If A = 16 And T = 5 Then
            sv2a = 3.01
        End If
        If A = 17 And T = 5 Then
            sv2a = 3.14
        End If
        If A = 18 And T = 5 Then
            sv2a = 3.29
        End If
        If A = 19 And T = 5 Then
            sv2a = 3.45
        End If
        If A = 20 And T = 5 Then
            sv2a = 3.62
        End If
        If A = 21 And T = 5 Then
            sv2a = 3.82
        End If
        If A = 22 And T = 5 Then
            sv2a = 4.03
        End If
        If A = 23 And T = 5 Then
            sv2a = 4.27
        End If
        If A = 24 And T = 5 Then
            sv2a = 4.52
        End If
        If A = 25 And T = 5 Then
            sv2a = 4.79
        End If
        If A = 26 And T = 5 Then
            sv2a = 5.09
        End If
        If A = 27 And T = 5 Then
            sv2a = 5.41
        End If
        If A = 28 And T = 5 Then
            sv2a = 5.75
        End If
        If A = 29 And T = 5 Then
            sv2a = 6.12
        End If
        If A = 30 And T = 5 Then
            sv2a = 6.51
        End If
        If A = 31 And T = 5 Then
            sv2a = 6.93
        End If
        If A = 32 And T = 5 Then
            sv2a = 7.38
        End If
        If A = 33 And T = 5 Then
            sv2a = 7.85
        End If
        If A = 34 And T = 5 Then
            sv2a = 8.36
        End If
        If A = 35 And T = 5 Then
            sv2a = 8.89
        End If
        If A = 36 And T = 5 Then
            sv2a = 9.46
        End If
        If A = 37 And T = 5 Then
            sv2a = 10.06
        End If
        If A = 38 And T = 5 Then
            sv2a = 10.71
        End If
        If A = 39 And T = 5 Then
            sv2a = 11.39
        End If
        If A = 40 And T = 5 Then
            sv2a = 12.11
        End If
        If A = 41 And T = 5 Then
            sv2a = 12.87
        End If
        If A = 42 And T = 5 Then
            sv2a = 13.66
        End If
        If A = 43 And T = 5 Then
            sv2a = 14.49
        End If
        If A = 44 And T = 5 Then
            sv2a = 15.35
        End If
        If A = 45 And T = 5 Then
            sv2a = 16.25
        End If
        If A = 46 And T = 5 Then
            sv2a = 17.19
        End If
        If A = 47 And T = 5 Then
            sv2a = 18.16
        End If
        If A = 48 And T = 5 Then
            sv2a = 19.17
        End If
        If A = 49 And T = 5 Then
            sv2a = 20.21
        End If
        ' Worked lookup: sv2atable(5, 50) stops matching after this block and returns 21.28. Every
        ' later test is still evaluated, but none of them has A = 50 together with T = 5, so
        ' nothing overwrites it.
        If A = 50 And T = 5 Then
            sv2a = 21.28
        End If
        If A = 51 And T = 5 Then
            sv2a = 22.39
        End If
        If A = 52 And T = 5 Then
            sv2a = 23.53
        End If
        If A = 53 And T = 5 Then
            sv2a = 24.7
        End If
        If A = 54 And T = 5 Then
            sv2a = 25.9
        End If
        If A = 55 And T = 5 Then
            sv2a = 27.12
        End If
        If A = 56 And T = 5 Then
            sv2a = 28.38
        End If
        If A = 57 And T = 5 Then
            sv2a = 29.66
        End If
        If A = 58 And T = 5 Then
            sv2a = 30.96
        End If
        If A = 59 And T = 5 Then
            sv2a = 32.28
        End If
        If A = 60 And T = 5 Then
            sv2a = 33.63
        End If
        If A = 61 And T = 5 Then
            sv2a = 34.99
        End If
        If A = 62 And T = 5 Then
            sv2a = 36.36
        End If
        If A = 63 And T = 5 Then
            sv2a = 37.75
        End If
        If A = 64 And T = 5 Then
            sv2a = 39.14
        End If
        ' A = 65 is the last nonzero row of the T = 5 column (40.55), one row beyond the last
        ' nonzero row of T = 4. The step into it from A = 64 (39.14) is 1.41.
        If A = 65 And T = 5 Then
            sv2a = 40.55
        End If
        ' From A = 66 to 99 the T = 5 column stores 0.0, matching the default, so the column ends
        ' with a fall from 40.55 to 0 between A = 65 and 66.
        If A = 66 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 67 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 68 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 69 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 70 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 71 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 72 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 73 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 74 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 75 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 76 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 77 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 78 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 79 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 80 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 81 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 82 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 83 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 84 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 85 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 86 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 87 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 88 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 89 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 90 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 91 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 92 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 93 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 94 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 95 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 96 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 97 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 98 And T = 5 Then
            sv2a = 0.0
        End If
        If A = 99 And T = 5 Then
            sv2a = 0.0
        End If
        ' Start of the T = 6 column, the longest of the whole-number columns. A from 15 to 98 hold
        ' rising nonzero values, 3.22 up to 93.1. The step between neighbours is not uniform. It
        ' is 0.13 from A 15 to 16, 1.57 from 65 to 66, and 0.98 from 89 to 90. The largest is
        ' 4.86, from 97 to 98.
        If A = 15 And T = 6 Then
            sv2a = 3.22
        End If
        If A = 16 And T = 6 Then
            sv2a = 3.35
        End If
        If A = 17 And T = 6 Then
            sv2a = 3.49
        End If
        If A = 18 And T = 6 Then
            sv2a = 3.65
        End If
        If A = 19 And T = 6 Then
            sv2a = 3.83
        End If
        If A = 20 And T = 6 Then
            sv2a = 4.03
        End If
        If A = 21 And T = 6 Then
            sv2a = 4.24
        End If
        If A = 22 And T = 6 Then
            sv2a = 4.48
        End If
        If A = 23 And T = 6 Then
            sv2a = 4.74
        End If
        If A = 24 And T = 6 Then
            sv2a = 5.02
        End If
        If A = 25 And T = 6 Then
            sv2a = 5.33
        End If
        If A = 26 And T = 6 Then
            sv2a = 5.66
        End If
        If A = 27 And T = 6 Then
            sv2a = 6.01
        End If
        If A = 28 And T = 6 Then
            sv2a = 6.39
        End If
        If A = 29 And T = 6 Then
            sv2a = 6.8
        End If
        If A = 30 And T = 6 Then
            sv2a = 7.23
        End If
        If A = 31 And T = 6 Then
            sv2a = 7.7
        End If
        If A = 32 And T = 6 Then
            sv2a = 8.2
        End If
        If A = 33 And T = 6 Then
            sv2a = 8.73
        End If
        If A = 34 And T = 6 Then
            sv2a = 9.29
        End If
        If A = 35 And T = 6 Then
            sv2a = 9.88
        End If
        If A = 36 And T = 6 Then
            sv2a = 10.51
        End If
        If A = 37 And T = 6 Then
            sv2a = 11.18
        End If
        If A = 38 And T = 6 Then
            sv2a = 11.9
        End If
        If A = 39 And T = 6 Then
            sv2a = 12.65
        End If
        If A = 40 And T = 6 Then
            sv2a = 13.45
        End If
        If A = 41 And T = 6 Then
            sv2a = 14.3
        End If
        If A = 42 And T = 6 Then
            sv2a = 15.18
        End If
        If A = 43 And T = 6 Then
            sv2a = 16.1
        End If
        If A = 44 And T = 6 Then
            sv2a = 17.06
        End If
        If A = 45 And T = 6 Then
            sv2a = 18.06
        End If
        If A = 46 And T = 6 Then
            sv2a = 19.1
        End If
        If A = 47 And T = 6 Then
            sv2a = 20.18
        End If
        If A = 48 And T = 6 Then
            sv2a = 21.3
        End If
        If A = 49 And T = 6 Then
            sv2a = 22.45
        End If
        ' Worked lookup: sv2atable(6, 50) returns 23.64. At A = 50 the whole-number columns read
        ' 14.19, 16.55, 18.92, 21.28 and 23.64 for T = 2 to 6, a rise of about 2.36 per step of T.
        If A = 50 And T = 6 Then
            sv2a = 23.64
        End If
        If A = 51 And T = 6 Then
            sv2a = 24.87
        End If
        If A = 52 And T = 6 Then
            sv2a = 26.14
        End If
        If A = 53 And T = 6 Then
            sv2a = 27.24
        End If
        If A = 54 And T = 6 Then
            sv2a = 28.77
        End If
        If A = 55 And T = 6 Then
            sv2a = 30.14
        End If
        If A = 56 And T = 6 Then
            sv2a = 31.53
        End If
        If A = 57 And T = 6 Then
            sv2a = 32.95
        End If
        If A = 58 And T = 6 Then
            sv2a = 34.4
        End If
        If A = 59 And T = 6 Then
            sv2a = 35.87
        End If
        If A = 60 And T = 6 Then
            sv2a = 37.36
        End If
        If A = 61 And T = 6 Then
            sv2a = 38.88
        End If
        If A = 62 And T = 6 Then
            sv2a = 40.4
        End If
        If A = 63 And T = 6 Then
            sv2a = 41.94
        End If
        If A = 64 And T = 6 Then
            sv2a = 43.49
        End If
        If A = 65 And T = 6 Then
            sv2a = 45.05
        End If
        If A = 66 And T = 6 Then
            sv2a = 46.62
        End If
        If A = 67 And T = 6 Then
            sv2a = 48.18
        End If
        If A = 68 And T = 6 Then
            sv2a = 49.74
        End If
        If A = 69 And T = 6 Then
            sv2a = 51.3
        End If
        If A = 70 And T = 6 Then
            sv2a = 52.85
        End If
        If A = 71 And T = 6 Then
            sv2a = 54.39
        End If
        If A = 72 And T = 6 Then
            sv2a = 55.92
        End If
        If A = 73 And T = 6 Then
            sv2a = 57.43
        End If
        If A = 74 And T = 6 Then
            sv2a = 58.92
        End If
        If A = 75 And T = 6 Then
            sv2a = 60.38
        End If
        If A = 76 And T = 6 Then
            sv2a = 61.82
        End If
        If A = 77 And T = 6 Then
            sv2a = 63.24
        End If
        If A = 78 And T = 6 Then
            sv2a = 64.62
        End If
        If A = 79 And T = 6 Then
            sv2a = 65.98
        End If
        If A = 80 And T = 6 Then
            sv2a = 67.3
        End If
        If A = 81 And T = 6 Then
            sv2a = 68.58
        End If
        If A = 82 And T = 6 Then
            sv2a = 69.83
        End If
        If A = 83 And T = 6 Then
            sv2a = 71.04
        End If
        If A = 84 And T = 6 Then
            sv2a = 72.21
        End If
        If A = 85 And T = 6 Then
            sv2a = 73.35
        End If
        If A = 86 And T = 6 Then
            sv2a = 74.44
        End If
        If A = 87 And T = 6 Then
            sv2a = 75.5
        End If
        If A = 88 And T = 6 Then
            sv2a = 76.52
        End If
        If A = 89 And T = 6 Then
            sv2a = 77.54
        End If
        If A = 90 And T = 6 Then
            sv2a = 78.52
        End If
        If A = 91 And T = 6 Then
            sv2a = 79.52
        End If
        If A = 92 And T = 6 Then
            sv2a = 80.51
        End If
        If A = 93 And T = 6 Then
            sv2a = 81.53
        End If
        If A = 94 And T = 6 Then
            sv2a = 82.83
        End If
        If A = 95 And T = 6 Then
            sv2a = 83.97
        End If
        ' Near the end of the T = 6 column the steps widen again. From A = 95 to 96 the value goes
        ' from 83.97 to 86.13, from 96 to 97 to 88.24, and from 97 to 98 to 93.1.
        If A = 96 And T = 6 Then
            sv2a = 86.13
        End If
        If A = 97 And T = 6 Then
            sv2a = 88.24
        End If
        If A = 98 And T = 6 Then
            sv2a = 93.1
        End If
        ' A = 99 with T = 6 stores 0.0. The column therefore ends with a fall from 93.1 at A = 98
        ' to 0 at A = 99. A caller cannot tell this row from a missing one.
        If A = 99 And T = 6 Then
            sv2a = 0.0
        End If

        ' Rows keyed on T = 2.5 for A from 15 to 99. Here T is widened to Double and compared with
        ' 2.5. An Integer argument of 2 or 3 does not pass these tests and is answered only by the
        ' T = 2 or T = 3 blocks.
        If A = 15 And T = 2.5 Then
            sv2a = 2.09
        End If
        If A = 16 And T = 2.5 Then
            sv2a = 2.17
        End If
        If A = 17 And T = 2.5 Then
            sv2a = 2.26
        End If
        If A = 18 And T = 2.5 Then
            sv2a = 2.37
        End If
        If A = 19 And T = 2.5 Then
            sv2a = 2.49
        End If
        If A = 20 And T = 2.5 Then
            sv2a = 2.62
        End If
        If A = 21 And T = 2.5 Then
            sv2a = 2.76
        End If
        If A = 22 And T = 2.5 Then
            sv2a = 2.91
        End If
        If A = 23 And T = 2.5 Then
            sv2a = 3.08
        End If
        If A = 24 And T = 2.5 Then
            sv2a = 3.26
        End If
        If A = 25 And T = 2.5 Then
            sv2a = 3.46
        End If
        If A = 26 And T = 2.5 Then
            sv2a = 3.67
        End If
        If A = 27 And T = 2.5 Then
            sv2a = 3.91
        End If
        If A = 28 And T = 2.5 Then
            sv2a = 4.15
        End If
        If A = 29 And T = 2.5 Then
            sv2a = 4.42
        End If
        If A = 30 And T = 2.5 Then
            sv2a = 4.7
        End If
        If A = 31 And T = 2.5 Then
            sv2a = 5.0
        End If
        If A = 32 And T = 2.5 Then
            sv2a = 5.33
        End If
        If A = 33 And T = 2.5 Then
            sv2a = 5.67
        End If
        If A = 34 And T = 2.5 Then
            sv2a = 6.03
        End If
        If A = 35 And T = 2.5 Then
            sv2a = 6.42
        End If
        If A = 36 And T = 2.5 Then
            sv2a = 6.83
        End If
        If A = 37 And T = 2.5 Then
            sv2a = 7.27
        End If
        If A = 38 And T = 2.5 Then
            sv2a = 7.73
        End If
        If A = 39 And T = 2.5 Then
            sv2a = 8.22
        End If
        If A = 40 And T = 2.5 Then
            sv2a = 8.74
        End If
        If A = 41 And T = 2.5 Then
            sv2a = 9.29
        End If
        If A = 42 And T = 2.5 Then
            sv2a = 9.86
        End If
        If A = 43 And T = 2.5 Then
            sv2a = 10.46
        End If
        If A = 44 And T = 2.5 Then
            sv2a = 11.09
        End If
        If A = 45 And T = 2.5 Then
            sv2a = 11.74
        End If
        If A = 46 And T = 2.5 Then
            sv2a = 12.41
        End If
        If A = 47 And T = 2.5 Then
            sv2a = 13.11
        End If
        If A = 48 And T = 2.5 Then
            sv2a = 13.84
        End If
        If A = 49 And T = 2.5 Then
            sv2a = 14.59
        End If
        If A = 50 And T = 2.5 Then
            sv2a = 15.37
        End If
        If A = 51 And T = 2.5 Then
            sv2a = 16.16
        End If
        If A = 52 And T = 2.5 Then
            sv2a = 16.99
        End If
        If A = 53 And T = 2.5 Then
            sv2a = 17.83
        End If
        If A = 54 And T = 2.5 Then
            sv2a = 18.7
        End If
        If A = 55 And T = 2.5 Then
            sv2a = 19.59
        End If
        If A = 56 And T = 2.5 Then
            sv2a = 20.49
        End If
        If A = 57 And T = 2.5 Then
            sv2a = 21.42
        End If
        If A = 58 And T = 2.5 Then
            sv2a = 22.36
        End If
        If A = 59 And T = 2.5 Then
            sv2a = 23.31
        End If
        If A = 60 And T = 2.5 Then
            sv2a = 24.82
        End If
        If A = 61 And T = 2.5 Then
            sv2a = 5.27
        End If
        If A = 62 And T = 2.5 Then
            sv2a = 26.26
        End If
        If A = 63 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 64 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 65 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 66 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 67 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 68 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 69 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 70 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 71 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 72 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 73 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 74 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 75 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 76 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 77 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 78 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 79 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 80 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 81 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 82 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 83 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 84 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 85 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 86 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 87 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 88 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 89 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 90 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 91 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 92 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 93 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 94 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 95 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 96 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 97 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 98 And T = 2.5 Then
            sv2a = 0.0
        End If
        If A = 99 And T = 2.5 Then
            sv2a = 0.0
        End If

        ' Rows keyed on T = 3.5 for A from 15 to 99, compared in Double in the same way as the T =
        ' 2.5 rows. An Integer argument of 3 or 4 is answered only by the T = 3 or T = 4 blocks.
        If A = 15 And T = 3.5 Then
            sv2a = 2.41
        End If
        If A = 16 And T = 3.5 Then
            sv2a = 2.51
        End If
        If A = 17 And T = 3.5 Then
            sv2a = 2.61
        End If
        If A = 18 And T = 3.5 Then
            sv2a = 2.74
        End If
        If A = 19 And T = 3.5 Then
            sv2a = 2.87
        End If
        If A = 20 And T = 3.5 Then
            sv2a = 3.02
        End If
        If A = 21 And T = 3.5 Then
            sv2a = 3.18
        End If
        If A = 22 And T = 3.5 Then
            sv2a = 3.36
        End If
        If A = 23 And T = 3.5 Then
            sv2a = 3.55
        End If
        If A = 24 And T = 3.5 Then
            sv2a = 3.77
        End If
        If A = 25 And T = 3.5 Then
            sv2a = 3.99
        End If
        If A = 26 And T = 3.5 Then
            sv2a = 4.24
        End If
        If A = 27 And T = 3.5 Then
            sv2a = 4.51
        End If
        If A = 28 And T = 3.5 Then
            sv2a = 4.79
        End If
        If A = 29 And T = 3.5 Then
            sv2a = 5.1
        End If
        If A = 30 And T = 3.5 Then
            sv2a = 5.42
        End If
        If A = 31 And T = 3.5 Then
            sv2a = 5.77
        End If
        If A = 32 And T = 3.5 Then
            sv2a = 6.15
        End If
        If A = 33 And T = 3.5 Then
            sv2a = 6.54
        End If
        If A = 34 And T = 3.5 Then
            sv2a = 6.96
        End If
        If A = 35 And T = 3.5 Then
            sv2a = 7.41
        End If
        If A = 36 And T = 3.5 Then
            sv2a = 7.88
        End If
        If A = 37 And T = 3.5 Then
            sv2a = 8.39
        End If
        If A = 38 And T = 3.5 Then
            sv2a = 8.92
        End If
        If A = 39 And T = 3.5 Then
            sv2a = 9.49
        End If
        If A = 40 And T = 3.5 Then
            sv2a = 10.09
        End If
        If A = 41 And T = 3.5 Then
            sv2a = 107.21
        End If
        If A = 42 And T = 3.5 Then
            sv2a = 1.38
        End If
        If A = 43 And T = 3.5 Then
            sv2a = 12.07
        End If
        If A = 44 And T = 3.5 Then
            sv2a = 12.79
        End If
        If A = 45 And T = 3.5 Then
            sv2a = 13.54
        End If
        If A = 46 And T = 3.5 Then
            sv2a = 14.32
        End If
        If A = 47 And T = 3.5 Then
            sv2a = 15.13
        End If
        If A = 48 And T = 3.5 Then
            sv2a = 15.97
        End If
        If A = 49 And T = 3.5 Then
            sv2a = 16.84
        End If
        If A = 50 And T = 3.5 Then
            sv2a = 17.73
        End If
        If A = 51 And T = 3.5 Then
            sv2a = 18.65
        End If
        If A = 52 And T = 3.5 Then
            sv2a = 19.62
        End If
        If A = 53 And T = 3.5 Then
            sv2a = 20.58
        End If
        If A = 54 And T = 3.5 Then
            sv2a = 21.58
        End If
        If A = 55 And T = 3.5 Then
            sv2a = 22.6
        End If
        If A = 56 And T = 3.5 Then
            sv2a = 23.64
        End If
        If A = 57 And T = 3.5 Then
            sv2a = 24.71
        End If
        If A = 58 And T = 3.5 Then
            sv2a = 25.8
        End If
        If A = 59 And T = 3.5 Then
            sv2a = 26.9
        End If
        If A = 60 And T = 3.5 Then
            sv2a = 28.02
        End If
        If A = 61 And T = 3.5 Then
            sv2a = 29.15
        End If
        If A = 62 And T = 3.5 Then
            sv2a = 30.3
        End If
        If A = 63 And T = 3.5 Then
            sv2a = 31.45
        End If
        If A = 64 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 65 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 66 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 67 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 68 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 69 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 70 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 71 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 72 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 73 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 74 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 75 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 76 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 77 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 78 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 79 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 80 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 81 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 82 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 83 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 84 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 85 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 86 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 87 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 88 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 89 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 90 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 91 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 92 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 93 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 94 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 95 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 96 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 97 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 98 And T = 3.5 Then
            sv2a = 0.0
        End If
        If A = 99 And T = 3.5 Then
            sv2a = 0.0
        End If

        ' First part of the rows keyed on T = 4.5, covering A from 15 to 71. The rows for A from
        ' 72 to 99 appear further down, after the T = 3 column. The two parts share no A value.
        If A = 15 And T = 4.5 Then
            sv2a = 2.74
        End If
        If A = 16 And T = 4.5 Then
            sv2a = 2.84
        End If
        If A = 17 And T = 4.5 Then
            sv2a = 2.96
        End If
        If A = 18 And T = 4.5 Then
            sv2a = 3.1
        End If
        If A = 19 And T = 4.5 Then
            sv2a = 3.25
        End If
        If A = 20 And T = 4.5 Then
            sv2a = 3.42
        End If
        If A = 21 And T = 4.5 Then
            sv2a = 3.61
        End If
        If A = 22 And T = 4.5 Then
            sv2a = 3.81
        End If
        If A = 23 And T = 4.5 Then
            sv2a = 4.03
        End If
        If A = 24 And T = 4.5 Then
            sv2a = 4.27
        End If
        If A = 25 And T = 4.5 Then
            sv2a = 4.52
        End If
        If A = 26 And T = 4.5 Then
            sv2a = 4.8
        End If
        If A = 27 And T = 4.5 Then
            sv2a = 5.11
        End If
        If A = 28 And T = 4.5 Then
            sv2a = 5.43
        End If
        If A = 29 And T = 4.5 Then
            sv2a = 5.78
        End If
        If A = 30 And T = 4.5 Then
            sv2a = 6.15
        End If
        If A = 31 And T = 4.5 Then
            sv2a = 6.54
        End If
        If A = 32 And T = 4.5 Then
            sv2a = 6.97
        End If
        If A = 33 And T = 4.5 Then
            sv2a = 7.41
        End If
        If A = 34 And T = 4.5 Then
            sv2a = 7.89
        End If
        If A = 35 And T = 4.5 Then
            sv2a = 8.4
        End If
        If A = 36 And T = 4.5 Then
            sv2a = 8.93
        End If
        If A = 37 And T = 4.5 Then
            sv2a = 9.5
        End If
        If A = 38 And T = 4.5 Then
            sv2a = 10.11
        End If
        If A = 39 And T = 4.5 Then
            sv2a = 10.75
        End If
        If A = 40 And T = 4.5 Then
            sv2a = 11.43
        End If
        If A = 41 And T = 4.5 Then
            sv2a = 12.15
        End If
        If A = 42 And T = 4.5 Then
            sv2a = 12.9
        End If
        If A = 43 And T = 4.5 Then
            sv2a = 13.68
        End If
        If A = 44 And T = 4.5 Then
            sv2a = 14.5
        End If
        If A = 45 And T = 4.5 Then
            sv2a = 15.35
        End If
        If A = 46 And T = 4.5 Then
            sv2a = 16.23
        End If
        If A = 47 And T = 4.5 Then
            sv2a = 17.15
        End If
        If A = 48 And T = 4.5 Then
            sv2a = 18.1
        End If
        If A = 49 And T = 4.5 Then
            sv2a = 19.08
        End If
        If A = 50 And T = 4.5 Then
            sv2a = 20.1
        End If
        If A = 51 And T = 4.5 Then
            sv2a = 21.14
        End If
        If A = 52 And T = 4.5 Then
            sv2a = 22.22
        End If
        If A = 53 And T = 4.5 Then
            sv2a = 23.32
        End If
        If A = 54 And T = 4.5 Then
            sv2a = 24.46
        End If
        If A = 55 And T = 4.5 Then
            sv2a = 25.61
        End If
        If A = 56 And T = 4.5 Then
            sv2a = 26.8
        End If
        If A = 57 And T = 4.5 Then
            sv2a = 28.01
        End If
        If A = 58 And T = 4.5 Then
            sv2a = 29.24
        End If
        If A = 59 And T = 4.5 Then
            sv2a = 30.49
        End If
        If A = 60 And T = 4.5 Then
            sv2a = 31.76
        End If
        If A = 61 And T = 4.5 Then
            sv2a = 33.04
        End If
        If A = 62 And T = 4.5 Then
            sv2a = 34.34
        End If
        If A = 63 And T = 4.5 Then
            sv2a = 35.65
        End If
        If A = 64 And T = 4.5 Then
            sv2a = 36.97
        End If
        If A = 65 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 66 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 67 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 68 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 69 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 70 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 71 And T = 4.5 Then
            sv2a = 0.0
        End If
        ' Start of the T = 2 column: A from 15 to 62 hold rising nonzero values, 1.93 up to 24.24.
        ' At A = 40 the whole-number columns read 8.07, 9.42, 10.76, 12.11 and 13.45 for T = 2 to
        ' 6, a rise of 1.34 or 1.35 per step of T.
        If A = 15 And T = 2 Then
            sv2a = 1.93
        End If
        If A = 16 And T = 2 Then
            sv2a = 2.01
        End If
        If A = 17 And T = 2 Then
            sv2a = 2.09
        End If
        If A = 18 And T = 2 Then
            sv2a = 2.19
        End If
        If A = 19 And T = 2 Then
            sv2a = 2.3
        End If
        If A = 20 And T = 2 Then
            sv2a = 2.42
        End If
        If A = 21 And T = 2 Then
            sv2a = 2.55
        End If
        If A = 22 And T = 2 Then
            sv2a = 2.69
        End If
        If A = 23 And T = 2 Then
            sv2a = 2.84
        End If
        If A = 24 And T = 2 Then
            sv2a = 3.01
        End If
        If A = 25 And T = 2 Then
            sv2a = 3.2
        End If
        If A = 26 And T = 2 Then
            sv2a = 3.39
        End If
        If A = 27 And T = 2 Then
            sv2a = 3.61
        End If
        If A = 28 And T = 2 Then
            sv2a = 3.83
        End If
        If A = 29 And T = 2 Then
            sv2a = 4.08
        End If
        If A = 30 And T = 2 Then
            sv2a = 4.34
        End If
        If A = 31 And T = 2 Then
            sv2a = 4.62
        End If
        If A = 32 And T = 2 Then
            sv2a = 4.92
        End If
        If A = 33 And T = 2 Then
            sv2a = 5.24
        End If
        If A = 34 And T = 2 Then
            sv2a = 5.57
        End If
        If A = 35 And T = 2 Then
            sv2a = 5.93
        End If
        If A = 36 And T = 2 Then
            sv2a = 6.31
        End If
        If A = 37 And T = 2 Then
            sv2a = 6.71
        End If
        If A = 38 And T = 2 Then
            sv2a = 7.14
        End If
        If A = 39 And T = 2 Then
            sv2a = 7.59
        End If
        If A = 40 And T = 2 Then
            sv2a = 8.07
        End If
        If A = 41 And T = 2 Then
            sv2a = 8.58
        End If
        If A = 42 And T = 2 Then
            sv2a = 9.11
        End If
        If A = 43 And T = 2 Then
            sv2a = 9.66
        End If
        If A = 44 And T = 2 Then
            sv2a = 10.24
        End If
        If A = 45 And T = 2 Then
            sv2a = 10.84
        End If
        If A = 46 And T = 2 Then
            sv2a = 11.46
        End If
        If A = 47 And T = 2 Then
            sv2a = 12.11
        End If
        If A = 48 And T = 2 Then
            sv2a = 12.78
        End If
        If A = 49 And T = 2 Then
            sv2a = 13.47
        End If
        ' Worked lookup: sv2atable(2, 50) returns 14.19. The T = 2 column grows from 1.93 to 24.24
        ' over its nonzero rows, the smallest span of the whole-number columns.
        If A = 50 And T = 2 Then
            sv2a = 14.19
        End If
        If A = 51 And T = 2 Then
            sv2a = 14.92
        End If
        If A = 52 And T = 2 Then
            sv2a = 15.68
        End If
        If A = 53 And T = 2 Then
            sv2a = 16.46
        End If
        If A = 54 And T = 2 Then
            sv2a = 17.26
        End If
        If A = 55 And T = 2 Then
            sv2a = 18.08
        End If
        If A = 56 And T = 2 Then
            sv2a = 18.92
        End If
        If A = 57 And T = 2 Then
            sv2a = 19.77
        End If
        If A = 58 And T = 2 Then
            sv2a = 20.64
        End If
        If A = 59 And T = 2 Then
            sv2a = 21.52
        End If
        If A = 60 And T = 2 Then
            sv2a = 22.42
        End If
        If A = 61 And T = 2 Then
            sv2a = 23.33
        End If
        If A = 62 And T = 2 Then
            sv2a = 24.24
        End If
        ' From A = 63 to 99 the T = 2 column stores 0.0, so its last nonzero row is A = 62. The
        ' last nonzero row moves up by one for each step of T from 2 to 5: 62, 63, 64 and 65. T =
        ' 6 carries on to 98.
        If A = 63 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 64 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 65 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 66 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 67 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 68 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 69 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 70 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 71 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 72 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 73 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 74 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 75 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 76 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 77 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 78 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 79 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 80 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 81 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 82 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 83 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 84 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 85 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 86 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 87 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 88 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 89 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 90 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 91 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 92 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 93 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 94 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 95 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 96 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 97 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 98 And T = 2 Then
            sv2a = 0.0
        End If
        If A = 99 And T = 2 Then
            sv2a = 0.0
        End If

        '3-
        If A = 15 And T = 3 Then
            ' Main stretch of the T = 3 column: A from 15 to 63 hold rising nonzero values, 2.25
            ' up to 29.36. Together with the zero rows below (64 to 92) and the zero rows at the
            ' top (93 to 99), this gives T = 3 one entry for every A from 15 to 99.
            sv2a = 2.25
        End If
        If A = 16 And T = 3 Then
            sv2a = 2.34
        End If
        If A = 17 And T = 3 Then
            sv2a = 2.44
        End If
        If A = 18 And T = 3 Then
            sv2a = 2.56
        End If
        If A = 19 And T = 3 Then
            sv2a = 2.68
        End If
        If A = 20 And T = 3 Then
            sv2a = 2.82
        End If
        If A = 21 And T = 3 Then
            sv2a = 2.97
        End If
        If A = 22 And T = 3 Then
            sv2a = 3.14
        End If
        If A = 23 And T = 3 Then
            sv2a = 3.32
        End If
        If A = 24 And T = 3 Then
            sv2a = 3.52
        End If
        If A = 25 And T = 3 Then
            sv2a = 3.73
        End If
        If A = 26 And T = 3 Then
            sv2a = 3.96
        End If
        If A = 27 And T = 3 Then
            sv2a = 4.21
        End If
        If A = 28 And T = 3 Then
            sv2a = 4.47
        End If
        If A = 29 And T = 3 Then
            sv2a = 4.76
        End If
        If A = 30 And T = 3 Then
            sv2a = 5.06
        End If
        If A = 31 And T = 3 Then
            sv2a = 5.39
        End If
        If A = 32 And T = 3 Then
            sv2a = 5.74
        End If
        If A = 33 And T = 3 Then
            sv2a = 6.11
        End If
        If A = 34 And T = 3 Then
            sv2a = 6.5
        End If
        If A = 35 And T = 3 Then
            sv2a = 6.92
        End If
        If A = 36 And T = 3 Then
            sv2a = 7.36
        End If
        If A = 37 And T = 3 Then
            sv2a = 7.83
        End If
        If A = 38 And T = 3 Then
            sv2a = 8.33
        End If
        If A = 39 And T = 3 Then
            sv2a = 8.86
        End If
        If A = 40 And T = 3 Then
            sv2a = 9.42
        End If
        If A = 41 And T = 3 Then
            sv2a = 10.01
        End If
        If A = 42 And T = 3 Then
            sv2a = 10.62
        End If
        If A = 43 And T = 3 Then
            sv2a = 11.27
        End If
        If A = 44 And T = 3 Then
            sv2a = 11.94
        End If
        If A = 45 And T = 3 Then
            sv2a = 12.64
        End If
        If A = 46 And T = 3 Then
            sv2a = 13.37
        End If
        If A = 47 And T = 3 Then
            sv2a = 14.12
        End If
        If A = 48 And T = 3 Then
            sv2a = 14.91
        End If
        If A = 49 And T = 3 Then
            sv2a = 15.72
        End If
        ' Worked lookup: sv2atable(3, 50) returns 16.55. The neighbouring rows are 15.72 at A = 49
        ' and 17.41 at A = 51. Both steps are well under 1, as in the other whole-number columns
        ' at this A.
        If A = 50 And T = 3 Then
            sv2a = 16.55
        End If
        If A = 51 And T = 3 Then
            sv2a = 17.41
        End If
        If A = 52 And T = 3 Then
            sv2a = 18.3
        End If
        If A = 53 And T = 3 Then
            sv2a = 19.21
        End If
        If A = 54 And T = 3 Then
            sv2a = 20.14
        End If
        If A = 55 And T = 3 Then
            sv2a = 21.1
        End If
        If A = 56 And T = 3 Then
            sv2a = 22.07
        End If
        If A = 57 And T = 3 Then
            sv2a = 23.07
        End If
        If A = 58 And T = 3 Then
            sv2a = 24.08
        End If
        If A = 59 And T = 3 Then
            sv2a = 25.11
        End If
        If A = 60 And T = 3 Then
            sv2a = 26.15
        End If
        If A = 61 And T = 3 Then
            sv2a = 27.21
        End If
        If A = 62 And T = 3 Then
            sv2a = 28.28
        End If
        If A = 63 And T = 3 Then
            sv2a = 29.36
        End If
        ' From A = 64 to 92 the T = 3 column stores 0.0, so its last nonzero row is A = 63
        ' (29.36). Rows 93 to 99 of this column are the zero blocks at the top of the function.
        If A = 64 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 65 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 66 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 67 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 68 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 69 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 70 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 71 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 72 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 73 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 74 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 75 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 76 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 77 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 78 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 79 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 80 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 81 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 82 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 83 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 84 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 85 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 86 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 87 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 88 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 89 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 90 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 91 And T = 3 Then
            sv2a = 0.0
        End If
        If A = 92 And T = 3 Then
            sv2a = 0.0
        End If

        ' Second part of the rows keyed on T = 4.5, covering A from 72 to 99, all 0.0. They sit
        ' after the T = 3 column, so they are tested after those blocks. They share no key with
        ' them or with the first T = 4.5 part.
        If A = 72 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 73 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 74 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 75 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 76 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 77 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 78 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 79 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 80 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 81 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 82 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 83 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 84 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 85 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 86 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 87 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 88 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 89 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 90 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 91 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 92 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 93 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 94 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 95 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 96 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 97 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 98 And T = 4.5 Then
            sv2a = 0.0
        End If
        If A = 99 And T = 4.5 Then
            sv2a = 0.0
        End If


        '-----5.5---------
        If A = 15 And T = 5.5 Then
            ' Rows keyed on T = 5.5 for A from 15 to 99, compared after widening T to Double like
            ' the other half-step keys. An Integer argument of 5 or 6 is answered only by the T =
            ' 5 or T = 6 blocks.
            sv2a = 3.06
        End If
        If A = 16 And T = 5.5 Then
            sv2a = 3.18
        End If
        If A = 17 And T = 5.5 Then
            sv2a = 3.31
        End If
        If A = 18 And T = 5.5 Then
            sv2a = 3.47
        End If
        If A = 19 And T = 5.5 Then
            sv2a = 3.64
        End If
        If A = 20 And T = 5.5 Then
            sv2a = 3.82
        End If
        If A = 21 And T = 5.5 Then
            sv2a = 4.03
        End If
        If A = 22 And T = 5.5 Then
            sv2a = 4.25
        End If
        If A = 23 And T = 5.5 Then
            sv2a = 4.5
        End If
        If A = 24 And T = 5.5 Then
            sv2a = 4.77
        End If
        If A = 25 And T = 5.5 Then
            sv2a = 5.06
        End If
        If A = 26 And T = 5.5 Then
            sv2a = 5.37
        End If
        If A = 27 And T = 5.5 Then
            sv2a = 5.71
        End If
        If A = 28 And T = 5.5 Then
            sv2a = 6.07
        End If
        If A = 29 And T = 5.5 Then
            sv2a = 6.46
        End If
        If A = 30 And T = 5.5 Then
            sv2a = 6.87
        End If
        If A = 31 And T = 5.5 Then
            sv2a = 7.31
        End If
        If A = 32 And T = 5.5 Then
            sv2a = 7.79
        End If
        If A = 33 And T = 5.5 Then
            sv2a = 8.29
        End If
        If A = 34 And T = 5.5 Then
            sv2a = 8.82
        End If
        If A = 35 And T = 5.5 Then
            sv2a = 9.38
        End If
        If A = 36 And T = 5.5 Then
            sv2a = 9.98
        End If
        If A = 37 And T = 5.5 Then
            sv2a = 10.62
        End If
        If A = 38 And T = 5.5 Then
            sv2a = 11.3
        End If
        If A = 39 And T = 5.5 Then
            sv2a = 12.02
        End If
        If A = 40 And T = 5.5 Then
            sv2a = 12.78
        End If
        If A = 41 And T = 5.5 Then
            sv2a = 13.58
        End If
        If A = 42 And T = 5.5 Then
            sv2a = 14.42
        End If
        If A = 43 And T = 5.5 Then
            sv2a = 15.29
        End If
        If A = 44 And T = 5.5 Then
            sv2a = 16.2
        End If
        If A = 45 And T = 5.5 Then
            sv2a = 17.15
        End If
        If A = 46 And T = 5.5 Then
            sv2a = 18.14
        End If
        If A = 47 And T = 5.5 Then
            sv2a = 19.17
        End If
        If A = 48 And T = 5.5 Then
            sv2a = 20.23
        End If
        If A = 49 And T = 5.5 Then
            sv2a = 21.33
        End If
        If A = 50 And T = 5.5 Then
            sv2a = 22.46
        End If
        If A = 51 And T = 5.5 Then
            sv2a = 23.63
        End If
        If A = 52 And T = 5.5 Then
            sv2a = 24.83
        End If
        If A = 53 And T = 5.5 Then
            sv2a = 26.07
        End If
        If A = 54 And T = 5.5 Then
            sv2a = 27.33
        End If
        If A = 55 And T = 5.5 Then
            sv2a = 28.63
        End If
        If A = 56 And T = 5.5 Then
            sv2a = 29.95
        End If
        If A = 57 And T = 5.5 Then
            sv2a = 32.3
        End If
        If A = 58 And T = 5.5 Then
            sv2a = 32.68
        End If
        If A = 59 And T = 5.5 Then
            sv2a = 34.07
        End If
        If A = 60 And T = 5.5 Then
            sv2a = 35.49
        End If
        If A = 61 And T = 5.5 Then
            sv2a = 36.93
        End If
        If A = 62 And T = 5.5 Then
            sv2a = 38.38
        End If
        If A = 63 And T = 5.5 Then
            sv2a = 39.84
        End If
        If A = 64 And T = 5.5 Then
            sv2a = 41.31
        End If
        If A = 65 And T = 5.5 Then
            sv2a = 42.8
        End If
        ' From A = 66 to 99 the T = 5.5 rows store 0.0, the same as the default for a missing key.
        If A = 66 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 67 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 68 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 69 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 70 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 71 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 72 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 73 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 74 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 75 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 76 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 77 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 78 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 79 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 80 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 81 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 82 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 83 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 84 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 85 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 86 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 87 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 88 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 89 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 90 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 91 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 92 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 93 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 94 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 95 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 96 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 97 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 98 And T = 5.5 Then
            sv2a = 0.0
        End If
        If A = 99 And T = 5.5 Then
            sv2a = 0.0
        End If


        '-----6.5---------
        If A = 15 And T = 6.5 Then
            ' Rows keyed on T = 6.5 for A from 15 to 98, with the same Double comparison. For most
            ' A they repeat the T = 6 values, starting at 3.22. There is no A = 99 row, so that
            ' key falls through to the starting 0.
            sv2a = 3.22
        End If
        If A = 16 And T = 6.5 Then
            sv2a = 3.35
        End If
        If A = 17 And T = 6.5 Then
            sv2a = 3.49
        End If
        If A = 18 And T = 6.5 Then
            sv2a = 3.65
        End If
        If A = 19 And T = 6.5 Then
            sv2a = 3.83
        End If
        If A = 20 And T = 6.5 Then
            sv2a = 4.03
        End If
        If A = 21 And T = 6.5 Then
            sv2a = 4.24
        End If
        If A = 22 And T = 6.5 Then
            sv2a = 4.48
        End If
        If A = 23 And T = 6.5 Then
            sv2a = 4.74
        End If
        If A = 24 And T = 6.5 Then
            sv2a = 5.02
        End If
        If A = 25 And T = 6.5 Then
            sv2a = 5.33
        End If
        If A = 26 And T = 6.5 Then
            sv2a = 5.66
        End If
        If A = 27 And T = 6.5 Then
            sv2a = 6.01
        End If
        If A = 28 And T = 6.5 Then
            sv2a = 6.39
        End If
        If A = 29 And T = 6.5 Then
            sv2a = 6.8
        End If
        If A = 30 And T = 6.5 Then
            sv2a = 7.29
        End If
        If A = 31 And T = 6.5 Then
            sv2a = 7.7
        End If
        If A = 32 And T = 6.5 Then
            sv2a = 8.2
        End If
        If A = 33 And T = 6.5 Then
            sv2a = 8.73
        End If
        If A = 34 And T = 6.5 Then
            sv2a = 9.29
        End If
        If A = 35 And T = 6.5 Then
            sv2a = 9.88
        End If
        If A = 36 And T = 6.5 Then
            sv2a = 10.51
        End If
        If A = 37 And T = 6.5 Then
            sv2a = 11.18
        End If
        If A = 38 And T = 6.5 Then
            sv2a = 11.9
        End If
        If A = 39 And T = 6.5 Then
            sv2a = 12.65
        End If
        If A = 40 And T = 6.5 Then
            sv2a = 13.45
        End If
        If A = 41 And T = 6.5 Then
            sv2a = 14.3
        End If
        If A = 42 And T = 6.5 Then
            sv2a = 15.18
        End If
        If A = 43 And T = 6.5 Then
            sv2a = 16.1
        End If
        If A = 44 And T = 6.5 Then
            sv2a = 17.06
        End If
        If A = 45 And T = 6.5 Then
            sv2a = 18.06
        End If
        If A = 46 And T = 6.5 Then
            sv2a = 19.1
        End If
        If A = 47 And T = 6.5 Then
            sv2a = 20.18
        End If
        If A = 48 And T = 6.5 Then
            sv2a = 21.3
        End If
        If A = 49 And T = 6.5 Then
            sv2a = 22.45
        End If
        If A = 50 And T = 6.5 Then
            sv2a = 23.64
        End If
        If A = 51 And T = 6.5 Then
            sv2a = 24.87
        End If
        If A = 52 And T = 6.5 Then
            sv2a = 26.14
        End If
        If A = 53 And T = 6.5 Then
            sv2a = 27.24
        End If
        If A = 54 And T = 6.5 Then
            sv2a = 28.77
        End If
        If A = 55 And T = 6.5 Then
            sv2a = 30.14
        End If
        If A = 56 And T = 6.5 Then
            sv2a = 31.53
        End If
        If A = 57 And T = 6.5 Then
            sv2a = 32.95
        End If
        If A = 58 And T = 6.5 Then
            sv2a = 34.4
        End If
        If A = 59 And T = 6.5 Then
            sv2a = 35.87
        End If
        If A = 60 And T = 6.5 Then
            sv2a = 37.36
        End If
        If A = 61 And T = 6.5 Then
            sv2a = 38.88
        End If
        If A = 62 And T = 6.5 Then
            sv2a = 40.4
        End If
        If A = 63 And T = 6.5 Then
            sv2a = 41.94
        End If
        If A = 64 And T = 6.5 Then
            sv2a = 43.49
        End If
        If A = 65 And T = 6.5 Then
            sv2a = 45.03
        End If
        If A = 66 And T = 6.5 Then
            sv2a = 46.62
        End If
        If A = 67 And T = 6.5 Then
            sv2a = 48.18
        End If
        If A = 68 And T = 6.5 Then
            sv2a = 49.74
        End If
        If A = 69 And T = 6.5 Then
            sv2a = 51.3
        End If
        If A = 70 And T = 6.5 Then
            sv2a = 52.85
        End If
        If A = 71 And T = 6.5 Then
            sv2a = 54.39
        End If
        If A = 72 And T = 6.5 Then
            sv2a = 55.92
        End If
        If A = 73 And T = 6.5 Then
            sv2a = 57.43
        End If
        If A = 74 And T = 6.5 Then
            sv2a = 58.92
        End If
        If A = 75 And T = 6.5 Then
            sv2a = 60.38
        End If
        If A = 76 And T = 6.5 Then
            sv2a = 61.82
        End If
        If A = 77 And T = 6.5 Then
            sv2a = 63.24
        End If
        If A = 78 And T = 6.5 Then
            sv2a = 64.62
        End If
        If A = 79 And T = 6.5 Then
            sv2a = 65.98
        End If
        If A = 80 And T = 6.5 Then
            sv2a = 67.3
        End If
        If A = 81 And T = 6.5 Then
            sv2a = 68.58
        End If
        If A = 82 And T = 6.5 Then
            sv2a = 69.83
        End If
        If A = 83 And T = 6.5 Then
            sv2a = 71.04
        End If
        If A = 84 And T = 6.5 Then
            sv2a = 72.21
        End If
        If A = 85 And T = 6.5 Then
            sv2a = 73.35
        End If
        If A = 86 And T = 6.5 Then
            sv2a = 74.44
        End If
        If A = 87 And T = 6.5 Then
            sv2a = 75.5
        End If
        If A = 88 And T = 6.5 Then
            sv2a = 76.52
        End If
        If A = 89 And T = 6.5 Then
            sv2a = 77.54
        End If
        If A = 90 And T = 6.5 Then
            sv2a = 78.52
        End If
        If A = 91 And T = 6.5 Then
            sv2a = 79.52
        End If
        If A = 92 And T = 6.5 Then
            sv2a = 80.51
        End If
        If A = 93 And T = 6.5 Then
            sv2a = 81.53
        End If
        If A = 94 And T = 6.5 Then
            sv2a = 82.83
        End If
        If A = 95 And T = 6.5 Then
            sv2a = 83.97
        End If
        If A = 96 And T = 6.5 Then
            sv2a = 86.13
        End If
        If A = 97 And T = 6.5 Then
            sv2a = 88.24
        End If
        If A = 98 And T = 6.5 Then
            sv2a = 93.1
        End If

        ' Returns the value of the last block whose test passed, or 0 if none did. Because there
        ' is one return at the end, the last match wins. No key is listed twice, so returning
        ' early from the first match would give the same result for every input.
        Return sv2a
    End Function
End Class
