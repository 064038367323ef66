' Two shared lookup functions map an integer pair (A, T) to a Double factor taken from a fixed
' table written as straight-line If statements. Each function starts from 1.5, runs every test in
' turn with no early exit, and returns whatever the last matching statement assigned, so any pair
' missing from its table yields 1.5, including zero or negative inputs. AE822 and AE823 share no
' state and never call each other; they differ only in which pairs they list and the factors they
' give. In both tables the rows are in ascending order of factor, not grouped by A or T.
Partial Public Class AgeExtra

    ''' <summary>
    ''' Returns the AE822 factor for (A, T). The declaration has no As clause, so the return type is
    ''' Object: callers receive a boxed Double, and the code builds only with Option Strict Off.
    ''' Every listed pair has A + T of at most 65, and each A from 41 to 64 reaches that edge. A
    ''' pair beyond it falls back, so (44, 22) gets 1.5 even though (44, 21) gets 1.8.
    ''' </summary>
    Public Shared Function AE822(ByVal A As Integer, ByVal T As Integer)

        ' Fallback result for any pair that no statement below matches, for example (30, 5) or
        ' (-1, 0); out-of-range input raises no exception.
        Dim AF As Double = 1.5
        ' Each test is its own single-line If rather than part of an ElseIf chain, so every one
        ' runs on each call and the last match wins. Row order therefore matters only if a pair is
        ' listed twice, in which case the lower line overrides the higher one. And evaluates both
        ' comparisons, which costs nothing here because they have no side effects.
        If A = 44 And T = 15 Then AF = 1.5
        If A = 49 And T = 4 Then AF = 1.5
        If A = 47 And T = 9 Then AF = 1.51
        If A = 42 And T = 21 Then AF = 1.52
        If A = 43 And T = 18 Then AF = 1.52
        If A = 46 And T = 11 Then AF = 1.53
        ' The smallest T listed grows as A falls: A = 41 appears only with T = 24 (1.53), A = 42
        ' only with T from 21 to 23, and A = 43 with T from 18 to 22. So (42, 20) returns 1.5.
        If A = 41 And T = 24 Then AF = 1.53
        If A = 48 And T = 7 Then AF = 1.54
        If A = 44 And T = 16 Then AF = 1.55
        If A = 45 And T = 14 Then AF = 1.55
        If A = 49 And T = 5 Then AF = 1.56
        If A = 43 And T = 19 Then AF = 1.56
        If A = 42 And T = 22 Then AF = 1.57
        If A = 46 And T = 12 Then AF = 1.58
        If A = 44 And T = 17 Then AF = 1.6
        If A = 48 And T = 8 Then AF = 1.6
        If A = 43 And T = 20 Then AF = 1.61
        If A = 42 And T = 23 Then AF = 1.61
        If A = 47 And T = 10 Then AF = 1.62
        ' Because rows follow factor order, one A's entries are scattered through the block. For A
        ' = 50, T from 1 to 3 give 1.63, T = 4 gives 1.66 and T = 5 gives 1.72, and the entries
        ' run on down to 2.52 for T = 15.
        If A = 50 And T = 2 Then AF = 1.63
        If A = 50 And T = 3 Then AF = 1.63
        If A = 49 And T = 6 Then AF = 1.63
        If A = 50 And T = 1 Then AF = 1.63
        If A = 46 And T = 13 Then AF = 1.64
        If A = 45 And T = 15 Then AF = 1.65
        If A = 44 And T = 18 Then AF = 1.65
        If A = 48 And T = 9 Then AF = 1.66
        If A = 50 And T = 4 Then AF = 1.66
        If A = 43 And T = 21 Then AF = 1.66
        If A = 47 And T = 11 Then AF = 1.68
        If A = 49 And T = 7 Then AF = 1.69
        If A = 46 And T = 14 Then AF = 1.7
        If A = 45 And T = 16 Then AF = 1.7
        If A = 43 And T = 22 Then AF = 1.71
        If A = 44 And T = 19 Then AF = 1.71
        If A = 50 And T = 5 Then AF = 1.72
        If A = 47 And T = 12 Then AF = 1.74
        If A = 45 And T = 17 Then AF = 1.75
        If A = 44 And T = 20 Then AF = 1.75
        If A = 49 And T = 8 Then AF = 1.76
        If A = 48 And T = 10 Then AF = 1.77
        If A = 50 And T = 6 Then AF = 1.79
        If A = 47 And T = 13 Then AF = 1.79
        If A = 46 And T = 15 Then AF = 1.8
        If A = 44 And T = 21 Then AF = 1.8
        ' For A = 51 the factor climbs with T: 1.81 for T from 1 to 3, then 1.83 at 4, 1.89 at 5
        ' and 1.96 at 6, ending at 2.58 for T = 14, the largest T listed for that A.
        If A = 51 And T = 3 Then AF = 1.81
        If A = 51 And T = 1 Then AF = 1.81
        If A = 51 And T = 2 Then AF = 1.81
        If A = 45 And T = 18 Then AF = 1.81
        If A = 49 And T = 9 Then AF = 1.82
        If A = 51 And T = 4 Then AF = 1.83
        If A = 48 And T = 11 Then AF = 1.83
        If A = 47 And T = 14 Then AF = 1.85
        If A = 46 And T = 16 Then AF = 1.85
        If A = 50 And T = 7 Then AF = 1.85
        If A = 45 And T = 19 Then AF = 1.86
        If A = 51 And T = 5 Then AF = 1.89
        If A = 48 And T = 12 Then AF = 1.9
        If A = 46 And T = 17 Then AF = 1.91
        If A = 45 And T = 20 Then AF = 1.91
        If A = 50 And T = 8 Then AF = 1.92
        If A = 49 And T = 10 Then AF = 1.94
        If A = 51 And T = 6 Then AF = 1.96
        If A = 46 And T = 18 Then AF = 1.96
        If A = 47 And T = 15 Then AF = 1.96
        If A = 48 And T = 13 Then AF = 1.96
        If A = 50 And T = 9 Then AF = 1.99
        ' All four pairs (52, 1) to (52, 4) share the factor 2, and T = 5 raises it to 2.06.
        If A = 52 And T = 2 Then AF = 2
        If A = 49 And T = 11 Then AF = 2
        If A = 52 And T = 4 Then AF = 2
        If A = 52 And T = 1 Then AF = 2
        If A = 52 And T = 3 Then AF = 2
        If A = 46 And T = 19 Then AF = 2.02
        If A = 48 And T = 14 Then AF = 2.02
        If A = 47 And T = 16 Then AF = 2.02
        If A = 51 And T = 7 Then AF = 2.03
        If A = 52 And T = 5 Then AF = 2.06
        If A = 49 And T = 12 Then AF = 2.07
        If A = 47 And T = 17 Then AF = 2.08
        If A = 51 And T = 8 Then AF = 2.1
        If A = 50 And T = 10 Then AF = 2.11
        If A = 48 And T = 15 Then AF = 2.13
        If A = 49 And T = 13 Then AF = 2.13
        If A = 52 And T = 6 Then AF = 2.13
        If A = 47 And T = 18 Then AF = 2.14
        If A = 51 And T = 9 Then AF = 2.17
        If A = 50 And T = 11 Then AF = 2.18
        If A = 53 And T = 1 Then AF = 2.19
        If A = 53 And T = 3 Then AF = 2.19
        If A = 53 And T = 2 Then AF = 2.19
        If A = 53 And T = 4 Then AF = 2.19
        If A = 48 And T = 16 Then AF = 2.2
        If A = 49 And T = 14 Then AF = 2.2
        If A = 52 And T = 7 Then AF = 2.21
        If A = 50 And T = 12 Then AF = 2.25
        If A = 53 And T = 5 Then AF = 2.25
        If A = 48 And T = 17 Then AF = 2.26
        If A = 52 And T = 8 Then AF = 2.28
        If A = 51 And T = 10 Then AF = 2.3
        If A = 49 And T = 15 Then AF = 2.32
        If A = 53 And T = 6 Then AF = 2.32
        If A = 50 And T = 13 Then AF = 2.32
        If A = 52 And T = 9 Then AF = 2.35
        If A = 51 And T = 11 Then AF = 2.37
        If A = 50 And T = 14 Then AF = 2.38
        If A = 49 And T = 16 Then AF = 2.38
        If A = 53 And T = 7 Then AF = 2.39
        ' At T = 1 the factor grows faster with each step of A: 1.63 at A = 50, 1.81 at 51, 2 at
        ' 52, 2.19 at 53 and 2.4 here at 54.
        If A = 54 And T = 4 Then AF = 2.4
        If A = 54 And T = 3 Then AF = 2.4
        If A = 54 And T = 2 Then AF = 2.4
        If A = 54 And T = 1 Then AF = 2.4
        If A = 54 And T = 5 Then AF = 2.43
        If A = 51 And T = 12 Then AF = 2.44
        If A = 53 And T = 8 Then AF = 2.47
        If A = 52 And T = 10 Then AF = 2.49
        If A = 54 And T = 6 Then AF = 2.51
        If A = 51 And T = 13 Then AF = 2.51
        If A = 50 And T = 15 Then AF = 2.52
        If A = 53 And T = 9 Then AF = 2.54
        If A = 52 And T = 11 Then AF = 2.56
        If A = 54 And T = 7 Then AF = 2.58
        If A = 51 And T = 14 Then AF = 2.58
        If A = 55 And T = 1 Then AF = 2.6
        If A = 55 And T = 2 Then AF = 2.6
        If A = 55 And T = 3 Then AF = 2.6
        If A = 55 And T = 4 Then AF = 2.6
        If A = 55 And T = 5 Then AF = 2.63
        If A = 52 And T = 12 Then AF = 2.64
        If A = 54 And T = 8 Then AF = 2.67
        If A = 53 And T = 10 Then AF = 2.7
        If A = 52 And T = 13 Then AF = 2.71
        If A = 55 And T = 6 Then AF = 2.71
        If A = 54 And T = 9 Then AF = 2.75
        If A = 53 And T = 11 Then AF = 2.77
        If A = 55 And T = 7 Then AF = 2.79
        If A = 56 And T = 1 Then AF = 2.82
        If A = 56 And T = 4 Then AF = 2.82
        If A = 56 And T = 3 Then AF = 2.82
        If A = 56 And T = 2 Then AF = 2.82
        If A = 56 And T = 5 Then AF = 2.84
        If A = 53 And T = 12 Then AF = 2.85
        If A = 55 And T = 8 Then AF = 2.87
        If A = 54 And T = 10 Then AF = 2.91
        If A = 56 And T = 6 Then AF = 2.92
        If A = 55 And T = 9 Then AF = 2.96
        If A = 54 And T = 11 Then AF = 3
        If A = 56 And T = 7 Then AF = 3.01
        ' For A = 57 the factor is 3.05 for T from 1 to 4, then 3.06, 3.15 and 3.24 for T from 5
        ' to 7, and 3.34 at T = 8, the last T listed.
        If A = 57 And T = 1 Then AF = 3.05
        If A = 57 And T = 2 Then AF = 3.05
        If A = 57 And T = 3 Then AF = 3.05
        If A = 57 And T = 4 Then AF = 3.05
        If A = 57 And T = 5 Then AF = 3.06
        If A = 56 And T = 8 Then AF = 3.1
        If A = 55 And T = 10 Then AF = 3.14
        If A = 57 And T = 6 Then AF = 3.15
        If A = 56 And T = 9 Then AF = 3.19
        If A = 57 And T = 7 Then AF = 3.24
        If A = 58 And T = 1 Then AF = 3.28
        If A = 58 And T = 2 Then AF = 3.28
        If A = 58 And T = 3 Then AF = 3.28
        If A = 58 And T = 4 Then AF = 3.28
        If A = 58 And T = 5 Then AF = 3.3
        If A = 57 And T = 8 Then AF = 3.34
        If A = 58 And T = 6 Then AF = 3.39
        If A = 58 And T = 7 Then AF = 3.49
        If A = 59 And T = 1 Then AF = 3.53
        If A = 59 And T = 2 Then AF = 3.53
        If A = 59 And T = 3 Then AF = 3.53
        If A = 59 And T = 4 Then AF = 3.53
        If A = 59 And T = 5 Then AF = 3.55
        If A = 59 And T = 6 Then AF = 3.66
        ' From A = 60 up, the largest T listed drops by one per step of A (5 at 60, 4 at 61, 3 at
        ' 62, 2 at 63, 1 at 64), which is the A + T edge of 65 again.
        If A = 60 And T = 1 Then AF = 3.81
        If A = 60 And T = 2 Then AF = 3.81
        If A = 60 And T = 3 Then AF = 3.81
        If A = 60 And T = 4 Then AF = 3.81
        If A = 60 And T = 5 Then AF = 3.83
        If A = 61 And T = 2 Then AF = 4.1
        If A = 61 And T = 3 Then AF = 4.1
        If A = 61 And T = 1 Then AF = 4.1
        If A = 61 And T = 4 Then AF = 4.1
        If A = 62 And T = 1 Then AF = 4.43
        If A = 62 And T = 2 Then AF = 4.43
        If A = 62 And T = 3 Then AF = 4.43
        If A = 63 And T = 2 Then AF = 4.78
        If A = 63 And T = 1 Then AF = 4.78
        ' (64, 1) is the only pair listed for A = 64 and gives the table's largest factor, 5.18;
        ' (64, 2) and (65, 1) fall back to 1.5.
        If A = 64 And T = 1 Then AF = 5.18
        ' Assigning to the function name sets the return value, and the Double is boxed into the
        ' Object result.
        AE822 = AF
    End Function

    ''' <summary>
    ''' Same layout, fallback and Object return type as AE822, but with a different table. Its rows
    ''' cover A from 46 to 69, and every listed pair has A + T of at most 70, with each of those A
    ''' reaching that edge. The lowest A listed with T = 1 is 54 rather than 50, so (50, 1) returns
    ''' 1.63 from AE822 but 1.5 here.
    ''' </summary>
    Public Shared Function AE823(ByVal A As Integer, ByVal T As Integer)

        ' Fallback for unmatched pairs, as in AE822. For example, (46, 23) is not listed and
        ' returns 1.5, although (46, 24) gives 1.51.
        Dim AF As Double = 1.5
        ' These are again separate If statements, all evaluated on every call with the last match
        ' winning. The table opens with four pairs whose factor is 1.5.
        If A = 48 And T = 18 Then AF = 1.5
        If A = 52 And T = 9 Then AF = 1.5
        If A = 50 And T = 13 Then AF = 1.5
        If A = 49 And T = 15 Then AF = 1.5
        If A = 46 And T = 24 Then AF = 1.51
        If A = 47 And T = 21 Then AF = 1.51
        ' For A = 54, T from 1 to 4 all give 1.52, then the factor is 1.55 at T = 5, 1.6 at 6 and
        ' 1.65 at 7.
        If A = 54 And T = 3 Then AF = 1.52
        If A = 54 And T = 1 Then AF = 1.52
        If A = 54 And T = 4 Then AF = 1.52
        If A = 54 And T = 2 Then AF = 1.52
        If A = 51 And T = 11 Then AF = 1.53
        If A = 53 And T = 7 Then AF = 1.53
        If A = 49 And T = 16 Then AF = 1.54
        If A = 50 And T = 14 Then AF = 1.55
        If A = 47 And T = 22 Then AF = 1.55
        If A = 54 And T = 5 Then AF = 1.55
        If A = 48 And T = 19 Then AF = 1.55
        If A = 53 And T = 8 Then AF = 1.57
        If A = 51 And T = 12 Then AF = 1.58
        If A = 49 And T = 17 Then AF = 1.58
        If A = 48 And T = 20 Then AF = 1.59
        If A = 47 And T = 23 Then AF = 1.6
        If A = 54 And T = 6 Then AF = 1.6
        If A = 52 And T = 10 Then AF = 1.61
        If A = 50 And T = 15 Then AF = 1.62
        If A = 49 And T = 18 Then AF = 1.63
        If A = 51 And T = 13 Then AF = 1.63
        If A = 53 And T = 9 Then AF = 1.63
        If A = 48 And T = 21 Then AF = 1.64
        If A = 54 And T = 7 Then AF = 1.65
        ' A = 55 repeats that shape at a higher level: 1.66 for T from 1 to 4, then 1.68, 1.73 and
        ' 1.78 for T from 5 to 7.
        If A = 55 And T = 1 Then AF = 1.66
        If A = 52 And T = 11 Then AF = 1.66
        If A = 55 And T = 2 Then AF = 1.66
        If A = 55 And T = 4 Then AF = 1.66
        If A = 55 And T = 3 Then AF = 1.66
        If A = 50 And T = 16 Then AF = 1.67
        If A = 51 And T = 14 Then AF = 1.68
        If A = 55 And T = 5 Then AF = 1.68
        If A = 49 And T = 19 Then AF = 1.68
        If A = 48 And T = 22 Then AF = 1.68
        If A = 54 And T = 8 Then AF = 1.7
        If A = 52 And T = 12 Then AF = 1.71
        If A = 50 And T = 17 Then AF = 1.72
        If A = 49 And T = 20 Then AF = 1.73
        If A = 55 And T = 6 Then AF = 1.73
        If A = 53 And T = 10 Then AF = 1.74
        If A = 51 And T = 15 Then AF = 1.76
        If A = 52 And T = 13 Then AF = 1.76
        If A = 54 And T = 9 Then AF = 1.76
        If A = 50 And T = 18 Then AF = 1.77
        If A = 55 And T = 7 Then AF = 1.78
        If A = 49 And T = 21 Then AF = 1.78
        If A = 56 And T = 1 Then AF = 1.79
        If A = 56 And T = 4 Then AF = 1.79
        If A = 56 And T = 2 Then AF = 1.79
        If A = 56 And T = 3 Then AF = 1.79
        If A = 53 And T = 11 Then AF = 1.8
        If A = 56 And T = 5 Then AF = 1.81
        If A = 51 And T = 16 Then AF = 1.81
        If A = 52 And T = 14 Then AF = 1.82
        If A = 50 And T = 19 Then AF = 1.82
        If A = 55 And T = 8 Then AF = 1.84
        If A = 53 And T = 12 Then AF = 1.85
        If A = 51 And T = 17 Then AF = 1.86
        If A = 56 And T = 6 Then AF = 1.86
        If A = 50 And T = 20 Then AF = 1.87
        If A = 54 And T = 10 Then AF = 1.89
        If A = 55 And T = 9 Then AF = 1.9
        If A = 52 And T = 15 Then AF = 1.9
        If A = 53 And T = 13 Then AF = 1.91
        If A = 51 And T = 18 Then AF = 1.91
        If A = 56 And T = 7 Then AF = 1.92
        If A = 54 And T = 11 Then AF = 1.94
        ' At T = 1 the factor grows with each step of A: 1.52 at 54, 1.66 at 55, 1.79 at 56 and
        ' 1.94 here at 57. It then reaches 2.09 at 58.
        If A = 57 And T = 1 Then AF = 1.94
        If A = 57 And T = 2 Then AF = 1.94
        If A = 57 And T = 3 Then AF = 1.94
        If A = 57 And T = 4 Then AF = 1.94
        If A = 57 And T = 5 Then AF = 1.95
        If A = 52 And T = 16 Then AF = 1.96
        If A = 53 And T = 14 Then AF = 1.96
        If A = 51 And T = 19 Then AF = 1.97
        If A = 56 And T = 8 Then AF = 1.98
        If A = 54 And T = 12 Then AF = 2
        If A = 52 And T = 17 Then AF = 2.01
        If A = 57 And T = 6 Then AF = 2.01
        If A = 56 And T = 9 Then AF = 2.04
        If A = 55 And T = 10 Then AF = 2.04
        If A = 54 And T = 13 Then AF = 2.06
        If A = 53 And T = 15 Then AF = 2.06
        If A = 57 And T = 7 Then AF = 2.07
        If A = 52 And T = 18 Then AF = 2.07
        ' The smallest T listed shrinks as A rises toward 54: A = 46 starts at T = 24, 47 at 21,
        ' 48 at 18, 50 at 13, 52 at 9 and 53 at 7. Below those starting points, pairs such as (52,
        ' 8) return 1.5.
        If A = 58 And T = 4 Then AF = 2.09
        If A = 58 And T = 3 Then AF = 2.09
        If A = 58 And T = 2 Then AF = 2.09
        If A = 58 And T = 1 Then AF = 2.09
        If A = 55 And T = 11 Then AF = 2.1
        If A = 58 And T = 5 Then AF = 2.1
        If A = 54 And T = 14 Then AF = 2.12
        If A = 53 And T = 16 Then AF = 2.12
        If A = 57 And T = 8 Then AF = 2.14
        If A = 55 And T = 12 Then AF = 2.16
        If A = 58 And T = 6 Then AF = 2.16
        If A = 53 And T = 17 Then AF = 2.17
        If A = 56 And T = 10 Then AF = 2.2
        If A = 57 And T = 9 Then AF = 2.21
        If A = 55 And T = 13 Then AF = 2.22
        If A = 54 And T = 15 Then AF = 2.22
        If A = 58 And T = 7 Then AF = 2.23
        If A = 59 And T = 4 Then AF = 2.25
        If A = 59 And T = 1 Then AF = 2.25
        If A = 59 And T = 3 Then AF = 2.25
        If A = 59 And T = 2 Then AF = 2.25
        If A = 56 And T = 11 Then AF = 2.26
        If A = 59 And T = 5 Then AF = 2.26
        If A = 54 And T = 16 Then AF = 2.28
        If A = 55 And T = 14 Then AF = 2.29
        If A = 58 And T = 8 Then AF = 2.3
        If A = 59 And T = 6 Then AF = 2.33
        If A = 56 And T = 12 Then AF = 2.33
        If A = 57 And T = 10 Then AF = 2.37
        If A = 58 And T = 9 Then AF = 2.38
        If A = 56 And T = 13 Then AF = 2.4
        If A = 55 And T = 15 Then AF = 2.4
        If A = 59 And T = 7 Then AF = 2.41
        ' For A = 60 the factor is 2.42 for T from 1 to 4, then 2.44, 2.52, 2.6, 2.69 and 2.78 for
        ' T from 5 to 9, and 2.99 at T = 10, the largest T listed for that A.
        If A = 60 And T = 3 Then AF = 2.42
        If A = 60 And T = 4 Then AF = 2.42
        If A = 60 And T = 2 Then AF = 2.42
        If A = 60 And T = 1 Then AF = 2.42
        If A = 60 And T = 5 Then AF = 2.44
        If A = 57 And T = 11 Then AF = 2.44
        If A = 56 And T = 14 Then AF = 2.47
        If A = 59 And T = 8 Then AF = 2.49
        If A = 60 And T = 6 Then AF = 2.52
        If A = 57 And T = 12 Then AF = 2.52
        If A = 58 And T = 10 Then AF = 2.56
        If A = 59 And T = 9 Then AF = 2.57
        If A = 57 And T = 13 Then AF = 2.59
        If A = 60 And T = 7 Then AF = 2.6
        If A = 61 And T = 3 Then AF = 2.61
        If A = 61 And T = 1 Then AF = 2.61
        If A = 61 And T = 2 Then AF = 2.61
        If A = 61 And T = 4 Then AF = 2.61
        If A = 61 And T = 5 Then AF = 2.64
        If A = 58 And T = 11 Then AF = 2.64
        If A = 60 And T = 8 Then AF = 2.69
        If A = 58 And T = 12 Then AF = 2.72
        If A = 61 And T = 6 Then AF = 2.72
        If A = 59 And T = 10 Then AF = 2.77
        If A = 60 And T = 9 Then AF = 2.78
        If A = 61 And T = 7 Then AF = 2.81
        If A = 62 And T = 2 Then AF = 2.82
        If A = 62 And T = 3 Then AF = 2.82
        If A = 62 And T = 1 Then AF = 2.82
        If A = 62 And T = 4 Then AF = 2.82
        If A = 59 And T = 11 Then AF = 2.85
        If A = 62 And T = 5 Then AF = 2.86
        If A = 61 And T = 8 Then AF = 2.91
        If A = 62 And T = 6 Then AF = 2.95
        If A = 60 And T = 10 Then AF = 2.99
        If A = 61 And T = 9 Then AF = 3.01
        ' A = 63 lists T from 1 to 7: 3.04 for T from 1 to 4, then 3.09, 3.2 and 3.31.
        If A = 63 And T = 1 Then AF = 3.04
        If A = 63 And T = 2 Then AF = 3.04
        If A = 63 And T = 3 Then AF = 3.04
        If A = 63 And T = 4 Then AF = 3.04
        If A = 62 And T = 7 Then AF = 3.05
        If A = 63 And T = 5 Then AF = 3.09
        If A = 62 And T = 8 Then AF = 3.15
        If A = 63 And T = 6 Then AF = 3.2
        If A = 64 And T = 3 Then AF = 3.3
        If A = 64 And T = 4 Then AF = 3.3
        If A = 64 And T = 2 Then AF = 3.3
        If A = 64 And T = 1 Then AF = 3.3
        If A = 63 And T = 7 Then AF = 3.31
        If A = 64 And T = 5 Then AF = 3.36
        If A = 64 And T = 6 Then AF = 3.47
        ' From A = 65 up, the largest T listed drops by one per step of A (5 at 65, 4 at 66, 3 at
        ' 67, 2 at 68, 1 at 69), which is the A + T edge of 70.
        If A = 65 And T = 1 Then AF = 3.57
        If A = 65 And T = 2 Then AF = 3.57
        If A = 65 And T = 3 Then AF = 3.57
        If A = 65 And T = 4 Then AF = 3.57
        If A = 65 And T = 5 Then AF = 3.65
        If A = 66 And T = 1 Then AF = 3.88
        If A = 66 And T = 4 Then AF = 3.88
        If A = 66 And T = 2 Then AF = 3.88
        If A = 66 And T = 3 Then AF = 3.88
        If A = 67 And T = 1 Then AF = 4.21
        If A = 67 And T = 2 Then AF = 4.21
        If A = 67 And T = 3 Then AF = 4.21
        If A = 68 And T = 1 Then AF = 4.58
        If A = 68 And T = 2 Then AF = 4.58
        ' (69, 1) is the only pair listed for A = 69 and gives this table's largest factor, 4.99,
        ' against AE822's largest of 5.18 at (64, 1).
        If A = 69 And T = 1 Then AF = 4.99
        ' As in AE822, the assignment to the function name returns the factor boxed as Object.
        AE823 = AF
    End Function
End Class
