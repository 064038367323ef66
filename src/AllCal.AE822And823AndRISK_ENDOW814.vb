' Provides two fixed numeric lookup tables and a per-year schedule builder. AE822 and AE823 each
' map an integer pair (A, T) to a Double through a flat run of exact-match tests, and fall back to
' 1.5 when no test matches. The two tables give different values for the same pair. RISK_ENDOW814
' steps through policy years 1 to Term. For each year it derives an age, a year label, accrued and
' final addition bonuses, gross additions and a death benefit, then appends one row to the
' caller's DataGridView. None of the methods keep shared state; RISK_ENDOW814 works only on locals
' and on rates it gets from m.Bonus2013 and m.Fab2007.
Partial Public Class AllCal


    ''' <summary>
    ''' Looks up a Double for the pair (A, T) from a fixed table written as one exact-match If per
    ''' pair. Every If runs in sequence with no early exit, so the value returned is that of the
    ''' last matching test. Any pair outside the table, including zero or negative inputs, returns
    ''' the 1.5 default. The listed pairs use A from 41 to 64 and T from 1 to 24, but not every
    ''' combination in that range is listed, so for example (41, 1) falls through to 1.5.
    ''' </summary>
    Public Shared Function AE822(ByVal A As Integer, ByVal T As Integer) As Double

        ' Default result, returned unchanged for any pair that none of the tests below matches;
        ' the listed pairs (44, 15) and (49, 4) assign this same value.
        Dim AEAVG As Double = 1.5

        '0 - 16
        If A = 44 And T = 15 Then
            AEAVG = 1.5
        End If
        ' With Integer operands, And compares both sides every time and requires exact equality on
        ' both. So (49, 4) matches only this test, while (49, 5) is handled further down and
        ' yields 1.56.
        If A = 49 And T = 4 Then
            AEAVG = 1.5
        End If

        '17 - 32
        If A = 47 And T = 9 Then
            AEAVG = 1.51
        End If
        ' A = 42 is listed only for T = 21, 22 and 23, giving 1.52, 1.57 and 1.61; any other T
        ' with A = 42 returns 1.5.
        If A = 42 And T = 21 Then
            AEAVG = 1.52
        End If
        If A = 43 And T = 18 Then
            AEAVG = 1.52
        End If

        '33 - 48
        If A = 46 And T = 11 Then
            AEAVG = 1.53
        End If
        If A = 41 And T = 24 Then
            AEAVG = 1.53
        End If
        If A = 48 And T = 7 Then
            AEAVG = 1.54
        End If

        '49 - 64

        If A = 44 And T = 16 Then
            ' Within one A the values rise with T. For A = 44 the table gives 1.5 at T = 15, 1.55
            ' at 16, 1.6 at 17, 1.65 at 18, 1.71 at 19, 1.75 at 20 and 1.8 at 21.
            AEAVG = 1.55
        End If
        If A = 45 And T = 14 Then
            AEAVG = 1.55
        End If
        If A = 49 And T = 5 Then
            AEAVG = 1.56
        End If
        If A = 43 And T = 19 Then
            AEAVG = 1.56
        End If
        If A = 42 And T = 22 Then
            AEAVG = 1.57
        End If
        If A = 46 And T = 12 Then
            AEAVG = 1.58
        End If


        '65 - 80
        If A = 44 And T = 17 Then
            AEAVG = 1.6
        End If
        If A = 48 And T = 8 Then
            AEAVG = 1.6
        End If
        If A = 43 And T = 20 Then
            AEAVG = 1.61
        End If
        If A = 42 And T = 23 Then
            AEAVG = 1.61
        End If
        If A = 47 And T = 10 Then
            AEAVG = 1.62
        End If
        ' For A = 50, T = 1, 2 and 3 share 1.63, while T = 4 gives 1.66 and T = 5 gives 1.72. Each
        ' A from 52 to 61 holds a single value across T = 1 to 4, for example 2.0 for A = 52 and
        ' 4.1 for A = 61.
        If A = 50 And T = 2 Then
            AEAVG = 1.63
        End If
        If A = 50 And T = 3 Then
            AEAVG = 1.63
        End If
        If A = 49 And T = 6 Then
            AEAVG = 1.63
        End If
        If A = 50 And T = 1 Then
            AEAVG = 1.63
        End If


        '81 - 96
        If A = 46 And T = 13 Then
            AEAVG = 1.64
        End If
        If A = 45 And T = 15 Then
            AEAVG = 1.65
        End If
        If A = 44 And T = 18 Then
            AEAVG = 1.65
        End If
        If A = 48 And T = 9 Then
            AEAVG = 1.66
        End If
        ' Worked trace: AE822(50, 4) passes every earlier test without a match, sets 1.66 here,
        ' matches nothing after this, and returns 1.66.
        If A = 50 And T = 4 Then
            AEAVG = 1.66
        End If
        If A = 43 And T = 21 Then
            AEAVG = 1.66
        End If


        '97 - 112
        If A = 47 And T = 11 Then
            AEAVG = 1.68
        End If
        If A = 49 And T = 7 Then
            AEAVG = 1.69
        End If
        If A = 46 And T = 14 Then
            AEAVG = 1.7
        End If
        If A = 45 And T = 16 Then
            AEAVG = 1.7
        End If
        If A = 43 And T = 22 Then
            AEAVG = 1.71
        End If
        If A = 44 And T = 19 Then
            AEAVG = 1.71
        End If
        If A = 50 And T = 5 Then
            AEAVG = 1.72
        End If


        '113 - 128
        If A = 47 And T = 12 Then
            AEAVG = 1.74
        End If
        If A = 45 And T = 17 Then
            AEAVG = 1.75
        End If
        If A = 44 And T = 20 Then
            AEAVG = 1.75
        End If
        If A = 49 And T = 8 Then
            AEAVG = 1.76
        End If
        If A = 48 And T = 10 Then
            AEAVG = 1.77
        End If
        If A = 50 And T = 6 Then
            AEAVG = 1.79
        End If
        If A = 47 And T = 13 Then
            AEAVG = 1.79
        End If
        If A = 46 And T = 15 Then
            AEAVG = 1.8
        End If
        If A = 44 And T = 21 Then
            AEAVG = 1.8
        End If
        ' For A = 51 the value is 1.81 at T = 1, 2 and 3, then 1.83 at T = 4 and 1.89 at T = 5.
        ' The tests for one A are scattered across several groups, so search the whole method, not
        ' one group, to find every entry for a given A.
        If A = 51 And T = 3 Then
            AEAVG = 1.81
        End If
        If A = 51 And T = 1 Then
            AEAVG = 1.81
        End If
        If A = 51 And T = 2 Then
            AEAVG = 1.81
        End If
        If A = 45 And T = 18 Then
            AEAVG = 1.81
        End If


        '129 - 144

        If A = 49 And T = 9 Then
            AEAVG = 1.82
        End If
        If A = 51 And T = 4 Then
            AEAVG = 1.83
        End If
        If A = 48 And T = 11 Then
            AEAVG = 1.83
        End If
        If A = 47 And T = 14 Then
            AEAVG = 1.85
        End If
        If A = 46 And T = 16 Then
            AEAVG = 1.85
        End If
        If A = 50 And T = 7 Then
            AEAVG = 1.85
        End If
        If A = 45 And T = 19 Then
            AEAVG = 1.86
        End If

        '145 - 160
        If A = 51 And T = 5 Then
            AEAVG = 1.89
        End If
        If A = 48 And T = 12 Then
            AEAVG = 1.9
        End If
        If A = 46 And T = 17 Then
            AEAVG = 1.91
        End If
        If A = 45 And T = 20 Then
            AEAVG = 1.91
        End If
        If A = 50 And T = 8 Then
            AEAVG = 1.92
        End If
        If A = 49 And T = 10 Then
            AEAVG = 1.94
        End If
        If A = 51 And T = 6 Then
            AEAVG = 1.96
        End If
        If A = 46 And T = 18 Then
            AEAVG = 1.96
        End If
        If A = 47 And T = 15 Then
            AEAVG = 1.96
        End If
        If A = 48 And T = 13 Then
            AEAVG = 1.96
        End If
        If A = 50 And T = 9 Then
            AEAVG = 1.99
        End If

        '161 - 176
        If A = 52 And T = 2 Then
            AEAVG = 2.0
        End If
        If A = 49 And T = 11 Then
            AEAVG = 2.0
        End If
        If A = 52 And T = 4 Then
            AEAVG = 2.0
        End If
        If A = 52 And T = 1 Then
            AEAVG = 2.0
        End If
        If A = 52 And T = 3 Then
            AEAVG = 2.0
        End If
        If A = 46 And T = 19 Then
            AEAVG = 2.02
        End If
        If A = 48 And T = 14 Then
            AEAVG = 2.02
        End If
        If A = 47 And T = 16 Then
            AEAVG = 2.02
        End If
        If A = 51 And T = 7 Then
            AEAVG = 2.03
        End If
        If A = 52 And T = 5 Then
            AEAVG = 2.06
        End If

        '177 - 192
        If A = 49 And T = 12 Then
            AEAVG = 2.07
        End If
        If A = 47 And T = 17 Then
            AEAVG = 2.08
        End If
        If A = 51 And T = 8 Then
            AEAVG = 2.1
        End If
        If A = 50 And T = 10 Then
            AEAVG = 2.11
        End If
        If A = 48 And T = 15 Then
            AEAVG = 2.13
        End If
        If A = 49 And T = 13 Then
            AEAVG = 2.13
        End If
        If A = 52 And T = 6 Then
            AEAVG = 2.13
        End If
        If A = 47 And T = 18 Then
            AEAVG = 2.14
        End If


        '193 - 208
        If A = 51 And T = 9 Then
            AEAVG = 2.17
        End If
        If A = 50 And T = 11 Then
            AEAVG = 2.18
        End If
        If A = 53 And T = 1 Then
            AEAVG = 2.19
        End If
        If A = 53 And T = 3 Then
            AEAVG = 2.19
        End If
        If A = 53 And T = 2 Then
            AEAVG = 2.19
        End If
        If A = 53 And T = 4 Then
            AEAVG = 2.19
        End If
        If A = 48 And T = 16 Then
            AEAVG = 2.2
        End If
        If A = 49 And T = 14 Then
            AEAVG = 2.2
        End If
        If A = 52 And T = 7 Then
            AEAVG = 2.21
        End If
        If A = 50 And T = 12 Then
            AEAVG = 2.25
        End If
        If A = 53 And T = 5 Then
            AEAVG = 2.25
        End If
        If A = 48 And T = 17 Then
            AEAVG = 2.26
        End If

        '209 - 224
        If A = 52 And T = 8 Then
            AEAVG = 2.28
        End If
        If A = 51 And T = 10 Then
            AEAVG = 2.3
        End If
        If A = 49 And T = 15 Then
            AEAVG = 2.32
        End If
        If A = 53 And T = 6 Then
            AEAVG = 2.32
        End If
        If A = 50 And T = 13 Then
            AEAVG = 2.32
        End If
        If A = 52 And T = 9 Then
            AEAVG = 2.35
        End If
        If A = 51 And T = 11 Then
            AEAVG = 2.37
        End If
        If A = 50 And T = 14 Then
            AEAVG = 2.38
        End If
        If A = 49 And T = 16 Then
            AEAVG = 2.38
        End If
        If A = 53 And T = 7 Then
            AEAVG = 2.39
        End If
        If A = 54 And T = 4 Then
            AEAVG = 2.4
        End If
        If A = 54 And T = 3 Then
            AEAVG = 2.4
        End If
        If A = 54 And T = 2 Then
            AEAVG = 2.4
        End If
        If A = 54 And T = 1 Then
            AEAVG = 2.4
        End If
        If A = 54 And T = 5 Then
            AEAVG = 2.43
        End If
        If A = 51 And T = 12 Then
            AEAVG = 2.44
        End If


        '225 - 240

        If A = 53 And T = 8 Then
            AEAVG = 2.47
        End If
        If A = 52 And T = 10 Then
            AEAVG = 2.49
        End If
        If A = 54 And T = 6 Then
            AEAVG = 2.51
        End If
        If A = 51 And T = 13 Then
            AEAVG = 2.51
        End If
        If A = 50 And T = 15 Then
            AEAVG = 2.52
        End If
        If A = 53 And T = 9 Then
            AEAVG = 2.54
        End If
        If A = 52 And T = 11 Then
            AEAVG = 2.56
        End If
        If A = 54 And T = 7 Then
            AEAVG = 2.58
        End If
        If A = 51 And T = 14 Then
            AEAVG = 2.58
        End If
        If A = 55 And T = 1 Then
            AEAVG = 2.6
        End If
        If A = 55 And T = 2 Then
            AEAVG = 2.6
        End If
        If A = 55 And T = 3 Then
            AEAVG = 2.6
        End If
        If A = 55 And T = 4 Then
            AEAVG = 2.6
        End If
        If A = 55 And T = 5 Then
            AEAVG = 2.63
        End If
        If A = 52 And T = 12 Then
            AEAVG = 2.64
        End If


        '241 - 256
        If A = 54 And T = 8 Then
            AEAVG = 2.67
        End If
        If A = 53 And T = 10 Then
            AEAVG = 2.7
        End If
        If A = 52 And T = 13 Then
            AEAVG = 2.71
        End If
        If A = 55 And T = 6 Then
            AEAVG = 2.71
        End If
        If A = 54 And T = 9 Then
            AEAVG = 2.75
        End If
        If A = 53 And T = 11 Then
            AEAVG = 2.77
        End If
        If A = 55 And T = 7 Then
            AEAVG = 2.79
        End If
        If A = 56 And T = 1 Then
            AEAVG = 2.82
        End If
        If A = 56 And T = 4 Then
            AEAVG = 2.82
        End If
        If A = 56 And T = 3 Then
            AEAVG = 2.82
        End If
        If A = 56 And T = 2 Then
            AEAVG = 2.82
        End If
        If A = 56 And T = 5 Then
            AEAVG = 2.84
        End If
        If A = 53 And T = 12 Then
            AEAVG = 2.85
        End If


        '257 - 270
        If A = 55 And T = 8 Then
            AEAVG = 2.87
        End If
        If A = 54 And T = 10 Then
            AEAVG = 2.91
        End If
        If A = 56 And T = 6 Then
            AEAVG = 2.92
        End If
        If A = 55 And T = 9 Then
            AEAVG = 2.96
        End If
        ' A = 54 with T = 11 gives 3.0, the first value reached in this run of groups that is not
        ' below 3.
        If A = 54 And T = 11 Then
            AEAVG = 3.0
        End If
        If A = 56 And T = 7 Then
            AEAVG = 3.01
        End If
        If A = 57 And T = 1 Then
            AEAVG = 3.05
        End If
        If A = 57 And T = 2 Then
            AEAVG = 3.05
        End If
        If A = 57 And T = 3 Then
            AEAVG = 3.05
        End If
        If A = 57 And T = 4 Then
            AEAVG = 3.05
        End If
        If A = 57 And T = 5 Then
            AEAVG = 3.06
        End If
        If A = 56 And T = 8 Then
            AEAVG = 3.1
        End If
        If A = 55 And T = 10 Then
            AEAVG = 3.14
        End If


        '271 - 280
        If A = 57 And T = 6 Then
            AEAVG = 3.15
        End If
        If A = 56 And T = 9 Then
            AEAVG = 3.19
        End If
        If A = 57 And T = 7 Then
            AEAVG = 3.24
        End If
        If A = 58 And T = 1 Then
            AEAVG = 3.28
        End If
        If A = 58 And T = 2 Then
            AEAVG = 3.28
        End If
        If A = 58 And T = 3 Then
            AEAVG = 3.28
        End If
        If A = 58 And T = 4 Then
            AEAVG = 3.28
        End If
        If A = 58 And T = 5 Then
            AEAVG = 3.3
        End If
        If A = 57 And T = 8 Then
            AEAVG = 3.34
        End If
        If A = 58 And T = 6 Then
            AEAVG = 3.39
        End If


        '281- 290
        If A = 58 And T = 7 Then
            AEAVG = 3.49
        End If
        If A = 59 And T = 1 Then
            AEAVG = 3.53
        End If
        If A = 59 And T = 2 Then
            AEAVG = 3.53
        End If
        If A = 59 And T = 3 Then
            AEAVG = 3.53
        End If
        If A = 59 And T = 4 Then
            AEAVG = 3.53
        End If
        If A = 59 And T = 5 Then
            AEAVG = 3.55
        End If
        If A = 59 And T = 6 Then
            AEAVG = 3.66
        End If


        '291 - 300
        If A = 60 And T = 1 Then
            ' A = 60 is listed only for T = 1 to 5 (3.81 for T = 1 to 4, then 3.83). A larger T
            ' with A = 60 returns the 1.5 default, well below these values.
            AEAVG = 3.81
        End If
        If A = 60 And T = 2 Then
            AEAVG = 3.81
        End If
        If A = 60 And T = 3 Then
            AEAVG = 3.81
        End If
        If A = 60 And T = 4 Then
            AEAVG = 3.81
        End If
        If A = 60 And T = 5 Then
            AEAVG = 3.83
        End If

        '301 - 303
        If A = 61 And T = 2 Then
            AEAVG = 4.1
        End If
        If A = 61 And T = 3 Then
            AEAVG = 4.1
        End If
        If A = 61 And T = 1 Then
            AEAVG = 4.1
        End If
        If A = 61 And T = 4 Then
            AEAVG = 4.1
        End If
        '304 - 305
        If A = 62 And T = 1 Then
            AEAVG = 4.43
        End If
        If A = 62 And T = 2 Then
            AEAVG = 4.43
        End If
        If A = 62 And T = 3 Then
            AEAVG = 4.43
        End If
        '306
        If A = 63 And T = 2 Then
            AEAVG = 4.78
        End If
        '307
        If A = 63 And T = 1 Then
            AEAVG = 4.78
        End If
        '308
        If A = 64 And T = 1 Then
            ' Largest value in this table. (64, 1) is the only listed pair with A = 64, so (64, 2)
            ' returns 1.5 rather than a higher figure.
            AEAVG = 5.18
        End If


        ' There is no validation or exception path: the result is either a matched table entry or
        ' 1.5.
        Return AEAVG

    End Function


    ''' <summary>
    ''' Same lookup scheme as AE822 with its own table: the listed pairs use A from 46 to 69 and T
    ''' from 1 to 24, unmatched pairs return 1.5, and the last matching test wins. The two tables
    ''' disagree for shared pairs, so the functions are not interchangeable. (54, 4) gives 1.52 here
    ''' but 2.4 from AE822, and (50, 13) gives 1.5 here but 2.32 there.
    ''' </summary>
    Public Shared Function AE823(ByVal A As Integer, ByVal T As Integer) As Double


        ' Fallback for any pair not listed below, including zero or negative A or T.
        Dim AEAVG As Double = 1.5

        '1 - 16
        If A = 48 And T = 18 Then
            AEAVG = 1.5
        End If
        If A = 52 And T = 9 Then
            AEAVG = 1.5
        End If
        If A = 50 And T = 13 Then
            AEAVG = 1.5
        End If
        If A = 49 And T = 15 Then
            AEAVG = 1.5
        End If


        '17 - 33
        If A = 46 And T = 24 Then
            AEAVG = 1.51
        End If
        If A = 47 And T = 21 Then
            AEAVG = 1.51
        End If

        '34 - 50
        If A = 54 And T = 3 Then
            ' A = 54 holds 1.52 for T = 1 to 4, then 1.55 at T = 5, 1.6 at 6, 1.65 at 7 and 1.7 at
            ' 8; the entries after T = 4 sit in later groups.
            AEAVG = 1.52
        End If
        If A = 54 And T = 1 Then
            AEAVG = 1.52
        End If
        If A = 54 And T = 4 Then
            AEAVG = 1.52
        End If
        If A = 54 And T = 2 Then
            AEAVG = 1.52
        End If

        If A = 51 And T = 11 Then
            AEAVG = 1.53
        End If
        If A = 53 And T = 7 Then
            AEAVG = 1.53
        End If

        ' 51 - 67

        If A = 49 And T = 16 Then
            AEAVG = 1.54
        End If
        If A = 50 And T = 14 Then
            AEAVG = 1.55
        End If
        If A = 47 And T = 22 Then
            AEAVG = 1.55
        End If
        If A = 54 And T = 5 Then
            AEAVG = 1.55
        End If
        If A = 48 And T = 19 Then
            AEAVG = 1.55
        End If
        If A = 53 And T = 8 Then
            AEAVG = 1.57
        End If
        If A = 51 And T = 12 Then
            AEAVG = 1.58
        End If
        If A = 49 And T = 17 Then
            AEAVG = 1.58
        End If

        '68 - 83
        If A = 48 And T = 20 Then
            AEAVG = 1.59
        End If
        If A = 47 And T = 23 Then
            AEAVG = 1.6
        End If
        If A = 54 And T = 6 Then
            AEAVG = 1.6
        End If
        If A = 52 And T = 10 Then
            AEAVG = 1.61
        End If
        If A = 50 And T = 15 Then
            AEAVG = 1.62
        End If
        If A = 49 And T = 18 Then
            AEAVG = 1.63
        End If
        If A = 51 And T = 13 Then
            AEAVG = 1.63
        End If
        If A = 53 And T = 9 Then
            AEAVG = 1.63
        End If
        If A = 48 And T = 21 Then
            AEAVG = 1.64
        End If
        If A = 54 And T = 7 Then
            AEAVG = 1.65
        End If


        '84 - 99
        If A = 55 And T = 1 Then
            ' Each A from 54 up to 66 shares one value across T = 1 to 4, for example 1.66 for A =
            ' 55 and 1.79 for A = 56.
            AEAVG = 1.66
        End If
        If A = 52 And T = 11 Then
            AEAVG = 1.66
        End If
        If A = 55 And T = 2 Then
            AEAVG = 1.66
        End If
        If A = 55 And T = 4 Then
            AEAVG = 1.66
        End If
        If A = 55 And T = 3 Then
            AEAVG = 1.66
        End If
        If A = 50 And T = 16 Then
            AEAVG = 1.67
        End If
        If A = 51 And T = 14 Then
            AEAVG = 1.68
        End If
        If A = 55 And T = 5 Then
            AEAVG = 1.68
        End If
        If A = 49 And T = 19 Then
            AEAVG = 1.68
        End If
        If A = 48 And T = 22 Then
            AEAVG = 1.68
        End If
        If A = 54 And T = 8 Then
            AEAVG = 1.7
        End If


        '100 - 115
        If A = 52 And T = 12 Then
            AEAVG = 1.71
        End If
        If A = 50 And T = 17 Then
            AEAVG = 1.72
        End If
        If A = 49 And T = 20 Then
            AEAVG = 1.73
        End If
        If A = 55 And T = 6 Then
            AEAVG = 1.73
        End If
        If A = 53 And T = 10 Then
            AEAVG = 1.74
        End If
        If A = 51 And T = 15 Then
            AEAVG = 1.76
        End If
        If A = 52 And T = 13 Then
            AEAVG = 1.76
        End If
        If A = 54 And T = 9 Then
            AEAVG = 1.76
        End If
        If A = 50 And T = 18 Then
            AEAVG = 1.77
        End If
        If A = 55 And T = 7 Then
            AEAVG = 1.78
        End If
        If A = 49 And T = 21 Then
            AEAVG = 1.78
        End If


        '116 - 131

        If A = 56 And T = 1 Then
            AEAVG = 1.79
        End If
        If A = 56 And T = 4 Then
            AEAVG = 1.79
        End If
        If A = 56 And T = 2 Then
            AEAVG = 1.79
        End If
        If A = 56 And T = 3 Then
            AEAVG = 1.79
        End If

        If A = 53 And T = 11 Then
            AEAVG = 1.8
        End If
        If A = 56 And T = 5 Then
            AEAVG = 1.81
        End If
        If A = 51 And T = 16 Then
            AEAVG = 1.81
        End If
        If A = 52 And T = 14 Then
            AEAVG = 1.82
        End If
        If A = 50 And T = 19 Then
            AEAVG = 1.82
        End If
        If A = 55 And T = 8 Then
            AEAVG = 1.84
        End If


        '132 - 147

        If A = 53 And T = 12 Then
            AEAVG = 1.85
        End If
        If A = 51 And T = 17 Then
            AEAVG = 1.86
        End If
        If A = 56 And T = 6 Then
            AEAVG = 1.86
        End If
        If A = 50 And T = 20 Then
            AEAVG = 1.87
        End If
        If A = 54 And T = 10 Then
            AEAVG = 1.89
        End If
        If A = 55 And T = 9 Then
            AEAVG = 1.9
        End If
        If A = 52 And T = 15 Then
            AEAVG = 1.9
        End If
        If A = 53 And T = 13 Then
            AEAVG = 1.91
        End If
        If A = 51 And T = 18 Then
            AEAVG = 1.91
        End If
        If A = 56 And T = 7 Then
            AEAVG = 1.92
        End If
        If A = 54 And T = 11 Then
            AEAVG = 1.94
        End If


        '148 - 163

        If A = 57 And T = 1 Then
            AEAVG = 1.94
        End If
        If A = 57 And T = 2 Then
            AEAVG = 1.94
        End If
        If A = 57 And T = 3 Then
            AEAVG = 1.94
        End If
        If A = 57 And T = 4 Then
            AEAVG = 1.94
        End If
        If A = 57 And T = 5 Then
            AEAVG = 1.95
        End If

        If A = 52 And T = 16 Then
            AEAVG = 1.96
        End If
        If A = 53 And T = 14 Then
            AEAVG = 1.96
        End If
        If A = 51 And T = 19 Then
            AEAVG = 1.97
        End If
        If A = 56 And T = 8 Then
            AEAVG = 1.98
        End If
        If A = 54 And T = 12 Then
            AEAVG = 2.0
        End If


        '164 - 179

        If A = 52 And T = 17 Then
            AEAVG = 2.01
        End If
        If A = 57 And T = 6 Then
            AEAVG = 2.01
        End If
        If A = 56 And T = 9 Then
            AEAVG = 2.04
        End If
        If A = 55 And T = 10 Then
            AEAVG = 2.04
        End If
        If A = 54 And T = 13 Then
            AEAVG = 2.06
        End If
        If A = 53 And T = 15 Then
            AEAVG = 2.06
        End If
        If A = 57 And T = 7 Then
            AEAVG = 2.07
        End If
        If A = 52 And T = 18 Then
            AEAVG = 2.07
        End If

        '180 - 195

        If A = 58 And T = 4 Then
            AEAVG = 2.09
        End If
        If A = 58 And T = 3 Then
            AEAVG = 2.09
        End If
        If A = 58 And T = 2 Then
            AEAVG = 2.09
        End If
        If A = 58 And T = 1 Then
            AEAVG = 2.09
        End If

        If A = 55 And T = 11 Then
            AEAVG = 2.1
        End If
        If A = 58 And T = 5 Then
            AEAVG = 2.1
        End If
        If A = 54 And T = 14 Then
            AEAVG = 2.12
        End If
        If A = 53 And T = 16 Then
            AEAVG = 2.12
        End If
        If A = 57 And T = 8 Then
            AEAVG = 2.14
        End If
        If A = 55 And T = 12 Then
            AEAVG = 2.16
        End If
        If A = 58 And T = 6 Then
            AEAVG = 2.16
        End If


        '196 - 211
        If A = 53 And T = 17 Then
            AEAVG = 2.17
        End If
        If A = 56 And T = 10 Then
            AEAVG = 2.2
        End If
        If A = 57 And T = 9 Then
            AEAVG = 2.21
        End If
        If A = 55 And T = 13 Then
            AEAVG = 2.22
        End If
        If A = 54 And T = 15 Then
            AEAVG = 2.22
        End If

        If A = 58 And T = 7 Then
            AEAVG = 2.23
        End If
        If A = 59 And T = 4 Then
            AEAVG = 2.25
        End If
        If A = 59 And T = 1 Then
            AEAVG = 2.25

        End If
        If A = 59 And T = 3 Then
            AEAVG = 2.25
        End If
        If A = 59 And T = 2 Then
            AEAVG = 2.25
        End If

        If A = 56 And T = 11 Then
            AEAVG = 2.26
        End If
        If A = 59 And T = 5 Then
            AEAVG = 2.26
        End If


        '212 - 227
        If A = 54 And T = 16 Then
            AEAVG = 2.28
        End If
        If A = 55 And T = 14 Then
            AEAVG = 2.29
        End If
        If A = 58 And T = 8 Then
            AEAVG = 2.3
        End If
        If A = 59 And T = 6 Then
            AEAVG = 2.33
        End If
        If A = 56 And T = 12 Then
            AEAVG = 2.33
        End If
        If A = 57 And T = 10 Then
            AEAVG = 2.37
        End If

        If A = 58 And T = 9 Then
            AEAVG = 2.38
        End If
        If A = 56 And T = 13 Then
            AEAVG = 2.4
        End If
        If A = 55 And T = 15 Then
            AEAVG = 2.4
        End If
        If A = 59 And T = 7 Then
            AEAVG = 2.41
        End If
        ' For A = 60 the T tests run in the order 3, 4, 2, 1. The order has no effect because
        ' these four pairs appear nowhere else in the method, so all four return 2.42.
        If A = 60 And T = 3 Then
            AEAVG = 2.42
        End If
        If A = 60 And T = 4 Then
            AEAVG = 2.42
        End If
        If A = 60 And T = 2 Then
            AEAVG = 2.42
        End If
        If A = 60 And T = 1 Then
            AEAVG = 2.42
        End If
        If A = 60 And T = 5 Then
            AEAVG = 2.44
        End If
        If A = 57 And T = 11 Then
            AEAVG = 2.44
        End If


        '228 - 243
        If A = 56 And T = 14 Then
            AEAVG = 2.47
        End If
        If A = 59 And T = 8 Then
            AEAVG = 2.49
        End If
        If A = 60 And T = 6 Then
            AEAVG = 2.52
        End If
        If A = 57 And T = 12 Then
            AEAVG = 2.52
        End If
        If A = 58 And T = 10 Then
            AEAVG = 2.56
        End If
        If A = 59 And T = 9 Then
            AEAVG = 2.57
        End If
        If A = 57 And T = 13 Then
            AEAVG = 2.59
        End If
        If A = 60 And T = 7 Then
            AEAVG = 2.6
        End If
        If A = 61 And T = 3 Then
            AEAVG = 2.61
        End If
        If A = 61 And T = 1 Then
            AEAVG = 2.61
        End If
        If A = 61 And T = 2 Then
            AEAVG = 2.61
        End If
        If A = 61 And T = 4 Then
            AEAVG = 2.61
        End If
        If A = 61 And T = 5 Then
            AEAVG = 2.64
        End If
        If A = 58 And T = 11 Then
            AEAVG = 2.64
        End If


        '244 - 259

        If A = 60 And T = 8 Then
            AEAVG = 2.69
        End If
        If A = 58 And T = 12 Then
            AEAVG = 2.72
        End If
        If A = 61 And T = 6 Then
            AEAVG = 2.72
        End If
        If A = 59 And T = 10 Then
            AEAVG = 2.77
        End If
        If A = 60 And T = 9 Then
            AEAVG = 2.78
        End If
        If A = 61 And T = 7 Then
            AEAVG = 2.81
        End If
        If A = 62 And T = 2 Then
            AEAVG = 2.82
        End If
        If A = 62 And T = 3 Then
            AEAVG = 2.82
        End If
        If A = 62 And T = 1 Then
            AEAVG = 2.82
        End If
        If A = 62 And T = 4 Then
            AEAVG = 2.82
        End If
        If A = 59 And T = 11 Then
            AEAVG = 2.85
        End If
        If A = 62 And T = 5 Then
            AEAVG = 2.86
        End If
        If A = 61 And T = 8 Then
            AEAVG = 2.91
        End If

        '260 - 270
        If A = 62 And T = 6 Then
            AEAVG = 2.95
        End If
        If A = 60 And T = 10 Then
            AEAVG = 2.99
        End If
        If A = 61 And T = 9 Then
            AEAVG = 3.01
        End If
        ' A = 63 holds 3.04 for T = 1 to 4, then 3.09, 3.2 and 3.31 for T = 5, 6 and 7.
        If A = 63 And T = 1 Then
            AEAVG = 3.04
        End If
        If A = 63 And T = 2 Then
            AEAVG = 3.04
        End If
        If A = 63 And T = 3 Then
            AEAVG = 3.04
        End If
        If A = 63 And T = 4 Then
            AEAVG = 3.04
        End If
        If A = 62 And T = 7 Then
            AEAVG = 3.05
        End If
        If A = 63 And T = 5 Then
            AEAVG = 3.09
        End If
        If A = 62 And T = 8 Then
            AEAVG = 3.15
        End If
        If A = 63 And T = 6 Then
            AEAVG = 3.2
        End If

        '271 - 280
        If A = 64 And T = 3 Then
            AEAVG = 3.3
        End If
        If A = 64 And T = 4 Then
            AEAVG = 3.3
        End If
        If A = 64 And T = 2 Then
            AEAVG = 3.3
        End If
        If A = 64 And T = 1 Then
            AEAVG = 3.3
        End If
        If A = 63 And T = 7 Then
            AEAVG = 3.31
        End If
        If A = 64 And T = 5 Then
            AEAVG = 3.36
        End If
        If A = 64 And T = 6 Then
            AEAVG = 3.47
        End If
        If A = 65 And T = 1 Then
            AEAVG = 3.57
        End If
        If A = 65 And T = 2 Then
            AEAVG = 3.57
        End If
        If A = 65 And T = 3 Then
            AEAVG = 3.57
        End If
        If A = 65 And T = 4 Then
            AEAVG = 3.57
        End If
        If A = 65 And T = 5 Then
            AEAVG = 3.65
        End If


        '281 - 283
        If A = 66 And T = 1 Then
            AEAVG = 3.88
        End If
        If A = 66 And T = 4 Then
            AEAVG = 3.88
        End If
        If A = 66 And T = 2 Then
            AEAVG = 3.88
        End If
        If A = 66 And T = 3 Then
            AEAVG = 3.88
        End If

        '284 - 286
        If A = 67 And T = 1 Then
            AEAVG = 4.21
        End If
        If A = 67 And T = 2 Then
            AEAVG = 4.21
        End If
        If A = 67 And T = 3 Then
            AEAVG = 4.21
        End If

        '287 -288
        If A = 68 And T = 1 Then
            AEAVG = 4.58
        End If
        If A = 68 And T = 2 Then
            AEAVG = 4.58
        End If
        ' (69, 1) is the only listed pair with A = 69 and yields the table's largest value, 4.99.
        ' The pairs (68, 3) and (69, 2) are not listed and fall back to 1.5.
        If A = 69 And T = 1 Then
            AEAVG = 4.99
        End If

        ' Returns the last matched value or 1.5; as in AE822, no input raises an error.
        Return AEAVG

    End Function

    ''' <summary>
    ''' Fills DGV with one row per policy year, from year 1 to Term. Each row shows a year label,
    ''' age, sum assured, rider amount, accrued bonus, final addition bonus, gross additions and
    ''' total death benefit. Every year is computed from SA, the bonus rate and the year count. Rows
    ''' are appended to whatever the grid already holds, so a caller that wants a fresh schedule has
    ''' to clear the grid before calling.
    ''' </summary>
    Public Shared Sub RISK_ENDOW814(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByRef DGV As DataGridView)

        ' Policy-year counter. It is incremented at the top of each pass, so it is 1 in the first
        ' row and equals Term in the last.
        Dim SUMMATION As Integer = 0
        Dim ATCAN_YN As String = Nothing
        Dim ScheduleStartDate As Integer
        Dim basic_sa As Double
        Dim LOADING_CREDIT As Double
        Dim AGE_INCOME_CREDIT As Double
        Dim ADJUSTED_SA As Double = 0
        Dim ADJUSTED_BASIC_SA As Double
        Dim FAB As Double
        Dim FAB_BONUS As Double
        Dim FAB_PREMIUM As Double
        Dim Weighted_Bonus As Double
        Dim Reversionary_Bonus2013 As Double
        Dim Gross_Additions As Double
        Dim RB_BONUS_RATE As Double
        Dim DAB_Rider As Double
        Dim TOTAL_PREMIUM As Double
        Dim Net_Survival_Benefits As Double
        Dim Guaranteed_Maturity_Benefits As Double
        Dim Total_Maturity_Benefits As Double
        Dim Total_Death_Benefit As Double
        Dim AEAVG As Double
        Dim STARTUP_EXPENSE As Double
        Dim INFLATION_FACTOR As Double
        Dim ANB_DAB As String
        Dim ANB As String
        Dim Y As Integer
        Dim Surender_Value_Factor814 As Double
        Dim SA_FACTOR As Double
        Dim TAX_AMOUNT As Double
        ScheduleStartDate = 0
        LOADING_CREDIT = 0
        Weighted_Bonus = 0
        ADJUSTED_BASIC_SA = 0
        AGE_INCOME_CREDIT = 0
        Reversionary_Bonus2013 = 0
        Surender_Value_Factor814 = 0
        STARTUP_EXPENSE = 0
        TOTAL_PREMIUM = 0
        Total_Death_Benefit = 0
        AEAVG = 0
        basic_sa = 0
        RB_BONUS_RATE = 0
        Net_Survival_Benefits = 0
        FAB = 0
        FAB_PREMIUM = 0
        Gross_Additions = 0
        FAB_BONUS = 0
        DAB_Rider = 0
        Total_Maturity_Benefits = 0
        Guaranteed_Maturity_Benefits = 0
        ANB = Nothing
        ANB_DAB = Nothing
        SA_FACTOR = 0
        TAX_AMOUNT = 0

        ' Runs exactly Term times, so Term 20 gives 20 rows and a Term of zero or less adds no
        ' rows.
        Do While (SUMMATION < Term)

            ATCAN_YN = "Y"
            SUMMATION = SUMMATION + 1
            ' Age for the row: the entry Age in year 1, growing by one each year. Age 30 with Term
            ' 20 gives 30 in the first row and 49 in the last. It is held as a string and
            ' converted back with CType for the age checks and the grid.
            ANB = CStr((Age + SUMMATION) - 1)
            ' Year label: the four characters of DOC from index 6, read as an integer, plus the
            ' years already elapsed. If they parse to V, rows show V, V + 1 and so on. A DOC
            ' shorter than ten characters makes Substring throw ArgumentOutOfRangeException, and
            ' non-numeric characters make CInt throw InvalidCastException; either happens on the
            ' first pass, before any row is added.
            ScheduleStartDate = CInt(DOC.Substring(6, 4)) + SUMMATION - 1

            '---------NEVER CHANGE THIS BLOCK BELOW-----------------------------------------------'
            basic_sa = SA
            ' SA_FACTOR is fixed at 1 each year, so gross additions carry the full sum assured.
            SA_FACTOR = 1

            ' Bonus rate per 1000 of sum assured for this term and plan, taken from m.Bonus2013 on
            ' every pass.
            Reversionary_Bonus2013 = m.Bonus2013(Term, Plan)


            ' String.Equals is an exact, case-sensitive comparison, so only the value "Yes" swaps
            ' in the caller's Bonus. "yes" or "Y" keep the looked-up rate, and a BonusChange of
            ' Nothing throws NullReferenceException.
            If BonusChange.Equals("Yes") Then
                Reversionary_Bonus2013 = Bonus
            End If


            ' Bonus accrued up to this year: rate times sum assured times years elapsed, divided
            ' by 1000. Rate 40, SA 100000, year 3 gives 40 × 100000 × 3 / 1000 = 12000. Math.Round
            ' with no mode rounds halves to the nearest even number, so 12000.5 becomes 12000.
            Weighted_Bonus = System.Math.Round((Reversionary_Bonus2013 * basic_sa * SUMMATION) / 1000)

            ' Final addition bonus applies only from the 15th year. FAB stays at its initial 0 for
            ' years 1 to 14, so FAB_BONUS is 0 in those rows. From year 15 on, m.Fab2007 is called
            ' with the sum assured truncated to an integer and the year count, so a Term below 15
            ' never produces a FAB value.
            If SUMMATION >= 15 Then
                FAB = m.Fab2007(CInt(Fix(basic_sa)), SUMMATION)
            Else

                FAB_PREMIUM = 0
            End If

            If ATCAN_YN.Equals("N") Then
                FAB = 0

            End If

            FAB_PREMIUM = FAB
            ' FAB is applied per 1000 of sum assured: SA 100000 with FAB 25 gives 2500, rounded
            ' the same way as the weighted bonus.
            FAB_BONUS = System.Math.Round((basic_sa * FAB) / 1000)
            AGE_INCOME_CREDIT = 0
            Net_Survival_Benefits = 0
            ANB_DAB = Mode



            '---------NEVER CHANGE THIS BLOCK ABOVE-----------------------------------------------'


            Y = 0

            INFLATION_FACTOR = DAB_Rider / 1000 / Y

            ' The rider is included only while the row's age is 70 or less. Age 65 with Term 10
            ' gives ages 65 to 74, so the rows for ages 71 to 74 show 0 in the rider column and
            ' add no rider to the death benefit.
            If CType(ANB, Integer) <= 70 Then
                DAB_Rider = DAB
            Else
                DAB_Rider = 0

            End If

            ' Sum assured times SA_FACTOR, plus the accrued and final addition bonuses, plus
            ' RB_BONUS_RATE, which stays at its initial 0 in this method. SA 100000 with a
            ' weighted bonus of 12000 and no FAB gives 112000.
            Gross_Additions = (basic_sa * SA_FACTOR) + RB_BONUS_RATE + Weighted_Bonus + FAB_BONUS

            ' The death benefit adds the rider to gross additions: a rider of 100000 on the 112000
            ' above gives 212000.
            Total_Death_Benefit = DAB_Rider + Gross_Additions

            ' Below age 18 the rider is left out of the total, although the rider column still
            ' shows DAB_Rider. A row for age 17 with the figures above shows 100000 as the rider
            ' but 112000 as the total.
            If CType(ANB, Integer) < 18 Then
                Total_Death_Benefit = Gross_Additions
            End If

            If DABYesNo.Equals("No") Then
                TAX_AMOUNT = 0

            End If

            ' Appends ten values in a fixed order: year label, age, rounded sum assured, the
            ' literal text "1", rider, weighted bonus, FAB bonus, net survival benefit (reset to 0
            ' on each pass), gross additions and total death benefit. The grid's columns must
            ' already exist in this order for each value to land in the intended column.
            DGV.Rows.Add(ScheduleStartDate, CType(ANB, Integer), System.Math.Round(basic_sa), "1", System.Math.Round(DAB_Rider), System.Math.Round(Weighted_Bonus), System.Math.Round(FAB_BONUS), System.Math.Round(Net_Survival_Benefits), System.Math.Round(Gross_Additions), System.Math.Round(Total_Death_Benefit))
        Loop

    End Sub


End Class
