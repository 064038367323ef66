' Maps a pair of whole numbers Y and T to a Double through four hard-coded tables: two functions
' for 836 and two for 838. Each function starts from 0, tests every one of its If lines in turn,
' and returns whatever the single matching line assigned, so any pair not written out yields 0.
' The SVofPrms tables follow one straight-line rule in Y and T. The SVofBonuses tables all read
' from one shared sequence indexed by T minus Y, so rows for the same T agree between 836 and 838.
' The functions are Shared, keep no state and may be called in any order.
Partial Public Class AllCal

    ''' <summary>
    ''' Returns the table value for T of 16, 21 or 25 and Y from 1 to T; every other pair, including
    ''' Y of 0 or below, Y above T, or any other T, falls through to 0. From Y=7 up to Y=T-1 the
    ''' values rise along 50 + 30*(Y-7)/(T-8), rounded to one decimal. For example, T=21 and Y=10
    ''' give 50 + 30*3/13 = 56.92, stored as 56.9.
    ''' </summary>
    Public Shared Function SVofPrms836(Y As Integer, T As Integer) As Double
        ' The default 0 for unmatched pairs is also the real value at Y=1 and Y=2, so callers
        ' cannot tell a missing pair from those rows by the result alone.
        Dim SV As Double = 0
        ' And evaluates both comparisons on every line, but each line names a distinct (Y, T)
        ' pair, so at most one line assigns and the order of the lines does not change the result.
        If Y = 1 And T = 16 Then SV = 0
        If Y = 2 And T = 16 Then SV = 0
        ' In every table of both SVofPrms functions, whatever T is, Y=3 jumps to 30 and Y=4
        ' through Y=7 hold at 50.
        If Y = 3 And T = 16 Then SV = 30
        If Y = 4 And T = 16 Then SV = 50
        If Y = 5 And T = 16 Then SV = 50
        If Y = 6 And T = 16 Then SV = 50
        If Y = 7 And T = 16 Then SV = 50
        ' For T=16 the step is 30/8 = 3.75 per Y, so these values are exact: Y=8 gives 53.75 and
        ' Y=15 reaches 80.
        If Y = 8 And T = 16 Then SV = 53.75
        If Y = 9 And T = 16 Then SV = 57.5
        If Y = 10 And T = 16 Then SV = 61.25
        If Y = 11 And T = 16 Then SV = 65.0
        If Y = 12 And T = 16 Then SV = 68.75
        If Y = 13 And T = 16 Then SV = 72.5
        If Y = 14 And T = 16 Then SV = 76.25
        If Y = 15 And T = 16 Then SV = 80.0
        ' Y equal to T repeats the 80 reached at T-1 rather than continuing the line, which at
        ' Y=16 would give 83.75.
        If Y = 16 And T = 16 Then SV = 80.0

        If Y = 1 And T = 21 Then SV = 0
        If Y = 2 And T = 21 Then SV = 0
        If Y = 3 And T = 21 Then SV = 30
        If Y = 4 And T = 21 Then SV = 50
        If Y = 5 And T = 21 Then SV = 50
        If Y = 6 And T = 21 Then SV = 50
        If Y = 7 And T = 21 Then SV = 50
        ' Here the step is 30/13 ≈ 2.3077, rounded to one place. For example, Y=14 is 50 +
        ' 7*2.3077 = 66.15, kept as 66.2.
        If Y = 8 And T = 21 Then SV = 52.3
        If Y = 9 And T = 21 Then SV = 54.6
        If Y = 10 And T = 21 Then SV = 56.9
        If Y = 11 And T = 21 Then SV = 59.2
        If Y = 12 And T = 21 Then SV = 61.5
        If Y = 13 And T = 21 Then SV = 63.8
        If Y = 14 And T = 21 Then SV = 66.2
        If Y = 15 And T = 21 Then SV = 68.5
        If Y = 16 And T = 21 Then SV = 70.8
        If Y = 17 And T = 21 Then SV = 73.1
        If Y = 18 And T = 21 Then SV = 75.4
        If Y = 19 And T = 21 Then SV = 77.7
        If Y = 20 And T = 21 Then SV = 80.0
        If Y = 21 And T = 21 Then SV = 80.0

        If Y = 1 And T = 25 Then SV = 0
        If Y = 2 And T = 25 Then SV = 0
        If Y = 3 And T = 25 Then SV = 30
        If Y = 4 And T = 25 Then SV = 50
        If Y = 5 And T = 25 Then SV = 50
        If Y = 6 And T = 25 Then SV = 50
        If Y = 7 And T = 25 Then SV = 50
        ' For T=25 the step is 30/17 ≈ 1.7647. Y=8 gives 51.76, kept as 51.8, and Y=24 reaches
        ' exactly 80.
        If Y = 8 And T = 25 Then SV = 51.8
        If Y = 9 And T = 25 Then SV = 53.5
        If Y = 10 And T = 25 Then SV = 55.3
        If Y = 11 And T = 25 Then SV = 57.1
        If Y = 12 And T = 25 Then SV = 58.8
        If Y = 13 And T = 25 Then SV = 60.6
        If Y = 14 And T = 25 Then SV = 62.4
        If Y = 15 And T = 25 Then SV = 64.1
        If Y = 16 And T = 25 Then SV = 65.9
        If Y = 17 And T = 25 Then SV = 67.6
        If Y = 18 And T = 25 Then SV = 69.4
        If Y = 19 And T = 25 Then SV = 71.2
        If Y = 20 And T = 25 Then SV = 72.9
        If Y = 21 And T = 25 Then SV = 74.7
        If Y = 22 And T = 25 Then SV = 76.5
        If Y = 23 And T = 25 Then SV = 78.2
        If Y = 24 And T = 25 Then SV = 80.0
        If Y = 25 And T = 25 Then SV = 80.0

        ' Rounding is fixed in the literals and nothing is computed at run time, so changing the
        ' rule means editing every affected line.
        Return SV
    End Function

    ''' <summary>
    ''' Uses the same key space as SVofPrms836 (T of 16, 21 or 25, Y from 1 to T, 0 otherwise), but
    ''' for Y of 3 or more the value depends only on k = T - Y. Then k=0 gives 35, k=1 gives 30, k=2
    ''' gives 27.06 and k=3 gives 25.05, falling to 17.58 at both k=13 and k=14, and further back
    ''' down to 15.28 at k=22.
    ''' </summary>
    Public Shared Function SVofBonuses836(Y As Integer, T As Integer) As Double
        Dim SV As Double = 0
        ' Y=1 and Y=2 return 0 in every bonus table, whatever k is, just as in the SVofPrms
        ' tables.
        If Y = 1 And T = 16 Then SV = 0.0
        If Y = 2 And T = 16 Then SV = 0.0
        ' T=16 with Y=3 is k=13, so it takes 17.58, the same value found at T=21, Y=8 and at T=25,
        ' Y=12.
        If Y = 3 And T = 16 Then SV = 17.58
        If Y = 4 And T = 16 Then SV = 17.66
        If Y = 5 And T = 16 Then SV = 17.85
        If Y = 6 And T = 16 Then SV = 18.16
        If Y = 7 And T = 16 Then SV = 18.6
        If Y = 8 And T = 16 Then SV = 19.18
        If Y = 9 And T = 16 Then SV = 19.93
        If Y = 10 And T = 16 Then SV = 20.85
        If Y = 11 And T = 16 Then SV = 21.99
        If Y = 12 And T = 16 Then SV = 23.38
        If Y = 13 And T = 16 Then SV = 25.05
        If Y = 14 And T = 16 Then SV = 27.06
        If Y = 15 And T = 16 Then SV = 30.0
        If Y = 16 And T = 16 Then SV = 35.0

        If Y = 1 And T = 21 Then SV = 0.0
        If Y = 2 And T = 21 Then SV = 0.0
        ' T=21 starts at k=18 (15.93) and T=25 at k=22 (15.28), so a longer T only adds smaller
        ' values to the front of the same sequence.
        If Y = 3 And T = 21 Then SV = 15.93
        If Y = 4 And T = 21 Then SV = 16.22
        If Y = 5 And T = 21 Then SV = 16.58
        If Y = 6 And T = 21 Then SV = 17.03
        If Y = 7 And T = 21 Then SV = 17.58
        ' Y=7 and Y=8 both hold 17.58 (k=14 and k=13); this flat step belongs to the shared
        ' sequence and shows up in every table whose range reaches k=14.
        If Y = 8 And T = 21 Then SV = 17.58
        If Y = 9 And T = 21 Then SV = 17.66
        If Y = 10 And T = 21 Then SV = 17.85
        If Y = 11 And T = 21 Then SV = 18.16
        If Y = 12 And T = 21 Then SV = 18.6
        If Y = 13 And T = 21 Then SV = 19.18
        If Y = 14 And T = 21 Then SV = 19.93
        If Y = 15 And T = 21 Then SV = 20.85
        If Y = 16 And T = 21 Then SV = 21.99
        If Y = 17 And T = 21 Then SV = 23.38
        If Y = 18 And T = 21 Then SV = 25.05
        If Y = 19 And T = 21 Then SV = 27.06
        If Y = 20 And T = 21 Then SV = 30.0
        If Y = 21 And T = 21 Then SV = 35.0

        If Y = 1 And T = 25 Then SV = 0.0
        If Y = 2 And T = 25 Then SV = 0.0
        ' From Y=3 onward each bonus table never decreases as Y grows. Here it climbs from 15.28
        ' at Y=3 to 35 at Y=25, with the repeated 17.58 as its only flat step.
        If Y = 3 And T = 25 Then SV = 15.28
        If Y = 4 And T = 25 Then SV = 15.42
        If Y = 5 And T = 25 Then SV = 15.55
        If Y = 6 And T = 25 Then SV = 15.72
        If Y = 7 And T = 25 Then SV = 15.93
        If Y = 8 And T = 25 Then SV = 16.22
        If Y = 9 And T = 25 Then SV = 16.58
        If Y = 10 And T = 25 Then SV = 17.03
        If Y = 11 And T = 25 Then SV = 17.58
        If Y = 12 And T = 25 Then SV = 17.58
        If Y = 13 And T = 25 Then SV = 17.66
        If Y = 14 And T = 25 Then SV = 17.85
        If Y = 15 And T = 25 Then SV = 18.16
        If Y = 16 And T = 25 Then SV = 18.6
        If Y = 17 And T = 25 Then SV = 19.18
        If Y = 18 And T = 25 Then SV = 19.93
        If Y = 19 And T = 25 Then SV = 20.85
        If Y = 20 And T = 25 Then SV = 21.99
        If Y = 21 And T = 25 Then SV = 23.38
        If Y = 22 And T = 25 Then SV = 25.05
        If Y = 23 And T = 25 Then SV = 27.06
        If Y = 24 And T = 25 Then SV = 30.0
        If Y = 25 And T = 25 Then SV = 35.0

        ' Any (Y, T) pair not listed above, including T of 16 or 21 with Y past T, reaches this
        ' point still holding the initial 0.
        Return SV
    End Function

    ''' <summary>
    ''' Applies the same rule as SVofPrms836 to T from 12 through 20 inclusive, rounding the rising
    ''' part 50 + 30*(Y-7)/(T-8) to two decimals where the division is not exact. The T=16 rows are
    ''' identical to those in SVofPrms836, so a change to one should be checked against the other.
    ''' </summary>
    Public Shared Function SVofPrms838(Y As Integer, T As Integer) As Double
        Dim SV As Double = 0
        ' For T=12 the rising stretch is only Y=8 through Y=11: four steps of 30/4 = 7.5, reaching
        ' 80 at Y=11 and staying there at Y=12.
        If Y = 1 And T = 12 Then SV = 0
        If Y = 2 And T = 12 Then SV = 0
        If Y = 3 And T = 12 Then SV = 30
        If Y = 4 And T = 12 Then SV = 50
        If Y = 5 And T = 12 Then SV = 50
        If Y = 6 And T = 12 Then SV = 50
        If Y = 7 And T = 12 Then SV = 50
        If Y = 8 And T = 12 Then SV = 57.5
        If Y = 9 And T = 12 Then SV = 65.0
        If Y = 10 And T = 12 Then SV = 72.5
        If Y = 11 And T = 12 Then SV = 80.0
        If Y = 12 And T = 12 Then SV = 80.0

        If Y = 1 And T = 13 Then SV = 0
        If Y = 2 And T = 13 Then SV = 0
        If Y = 3 And T = 13 Then SV = 30
        If Y = 4 And T = 13 Then SV = 50
        If Y = 5 And T = 13 Then SV = 50
        If Y = 6 And T = 13 Then SV = 50
        If Y = 7 And T = 13 Then SV = 50
        ' For T=13 the step is 30/5 = 6 and for T=14 it is 30/6 = 5, so both tables hold whole
        ' numbers.
        If Y = 8 And T = 13 Then SV = 56.0
        If Y = 9 And T = 13 Then SV = 62.0
        If Y = 10 And T = 13 Then SV = 68.0
        If Y = 11 And T = 13 Then SV = 74.0
        If Y = 12 And T = 13 Then SV = 80.0
        If Y = 13 And T = 13 Then SV = 80.0

        If Y = 1 And T = 14 Then SV = 0
        If Y = 2 And T = 14 Then SV = 0
        If Y = 3 And T = 14 Then SV = 30
        If Y = 4 And T = 14 Then SV = 50
        If Y = 5 And T = 14 Then SV = 50
        If Y = 6 And T = 14 Then SV = 50
        If Y = 7 And T = 14 Then SV = 50
        If Y = 8 And T = 14 Then SV = 55.0
        If Y = 9 And T = 14 Then SV = 60.0
        If Y = 10 And T = 14 Then SV = 65.0
        If Y = 11 And T = 14 Then SV = 70.0
        If Y = 12 And T = 14 Then SV = 75.0
        If Y = 13 And T = 14 Then SV = 80.0
        If Y = 14 And T = 14 Then SV = 80.0

        If Y = 1 And T = 15 Then SV = 0
        If Y = 2 And T = 15 Then SV = 0
        If Y = 3 And T = 15 Then SV = 30
        If Y = 4 And T = 15 Then SV = 50
        If Y = 5 And T = 15 Then SV = 50
        If Y = 6 And T = 15 Then SV = 50
        If Y = 7 And T = 15 Then SV = 50
        ' For T=15 the step is 30/7 ≈ 4.2857. Y=8 gives 54.2857, kept as 54.29, and Y=13 gives
        ' 75.714, kept as 75.71.
        If Y = 8 And T = 15 Then SV = 54.29
        If Y = 9 And T = 15 Then SV = 58.57
        If Y = 10 And T = 15 Then SV = 62.86
        If Y = 11 And T = 15 Then SV = 67.14
        If Y = 12 And T = 15 Then SV = 71.43
        If Y = 13 And T = 15 Then SV = 75.71
        If Y = 14 And T = 15 Then SV = 80.0
        If Y = 15 And T = 15 Then SV = 80.0

        If Y = 1 And T = 16 Then SV = 0
        If Y = 2 And T = 16 Then SV = 0
        If Y = 3 And T = 16 Then SV = 30
        If Y = 4 And T = 16 Then SV = 50
        If Y = 5 And T = 16 Then SV = 50
        If Y = 6 And T = 16 Then SV = 50
        If Y = 7 And T = 16 Then SV = 50
        If Y = 8 And T = 16 Then SV = 53.75
        If Y = 9 And T = 16 Then SV = 57.5
        If Y = 10 And T = 16 Then SV = 61.25
        If Y = 11 And T = 16 Then SV = 65.0
        If Y = 12 And T = 16 Then SV = 68.75
        If Y = 13 And T = 16 Then SV = 72.5
        If Y = 14 And T = 16 Then SV = 76.25
        If Y = 15 And T = 16 Then SV = 80.0
        If Y = 16 And T = 16 Then SV = 80.0

        If Y = 1 And T = 17 Then SV = 0
        If Y = 2 And T = 17 Then SV = 0
        If Y = 3 And T = 17 Then SV = 30
        If Y = 4 And T = 17 Then SV = 50
        If Y = 5 And T = 17 Then SV = 50
        If Y = 6 And T = 17 Then SV = 50
        If Y = 7 And T = 17 Then SV = 50
        ' T=17 uses steps of 30/9 ≈ 3.333, so the values cycle through endings of .33, .67 and .0.
        If Y = 8 And T = 17 Then SV = 53.33
        If Y = 9 And T = 17 Then SV = 56.67
        If Y = 10 And T = 17 Then SV = 60.0
        If Y = 11 And T = 17 Then SV = 63.33
        If Y = 12 And T = 17 Then SV = 66.67
        If Y = 13 And T = 17 Then SV = 70.0
        If Y = 14 And T = 17 Then SV = 73.33
        If Y = 15 And T = 17 Then SV = 76.67
        If Y = 16 And T = 17 Then SV = 80.0
        If Y = 17 And T = 17 Then SV = 80.0

        If Y = 1 And T = 18 Then SV = 0
        If Y = 2 And T = 18 Then SV = 0
        If Y = 3 And T = 18 Then SV = 30
        If Y = 4 And T = 18 Then SV = 50
        If Y = 5 And T = 18 Then SV = 50
        If Y = 6 And T = 18 Then SV = 50
        If Y = 7 And T = 18 Then SV = 50
        If Y = 8 And T = 18 Then SV = 53.0
        If Y = 9 And T = 18 Then SV = 56.0
        If Y = 10 And T = 18 Then SV = 59.0
        If Y = 11 And T = 18 Then SV = 62.0
        If Y = 12 And T = 18 Then SV = 65.0
        If Y = 13 And T = 18 Then SV = 68.0
        If Y = 14 And T = 18 Then SV = 71.0
        If Y = 15 And T = 18 Then SV = 74.0
        If Y = 16 And T = 18 Then SV = 77.0
        If Y = 17 And T = 18 Then SV = 80.0
        If Y = 18 And T = 18 Then SV = 80.0

        If Y = 1 And T = 19 Then SV = 0
        If Y = 2 And T = 19 Then SV = 0
        If Y = 3 And T = 19 Then SV = 30
        If Y = 4 And T = 19 Then SV = 50
        If Y = 5 And T = 19 Then SV = 50
        If Y = 6 And T = 19 Then SV = 50
        If Y = 7 And T = 19 Then SV = 50
        ' T=19 uses 30/11 ≈ 2.727, so Y=17 is 50 + 10*2.727 = 77.27.
        If Y = 8 And T = 19 Then SV = 52.73
        If Y = 9 And T = 19 Then SV = 55.45
        If Y = 10 And T = 19 Then SV = 58.18
        If Y = 11 And T = 19 Then SV = 60.91
        If Y = 12 And T = 19 Then SV = 63.64
        If Y = 13 And T = 19 Then SV = 66.36
        If Y = 14 And T = 19 Then SV = 69.09
        If Y = 15 And T = 19 Then SV = 71.82
        If Y = 16 And T = 19 Then SV = 74.55
        If Y = 17 And T = 19 Then SV = 77.27
        If Y = 18 And T = 19 Then SV = 80.0
        If Y = 19 And T = 19 Then SV = 80.0

        If Y = 1 And T = 20 Then SV = 0
        If Y = 2 And T = 20 Then SV = 0
        If Y = 3 And T = 20 Then SV = 30
        If Y = 4 And T = 20 Then SV = 50
        If Y = 5 And T = 20 Then SV = 50
        If Y = 6 And T = 20 Then SV = 50
        If Y = 7 And T = 20 Then SV = 50
        ' T=20 uses 30/12 = 2.5, the smallest step in this function, and reaches 80 only at Y=19.
        If Y = 8 And T = 20 Then SV = 52.5
        If Y = 9 And T = 20 Then SV = 55.0
        If Y = 10 And T = 20 Then SV = 57.5
        If Y = 11 And T = 20 Then SV = 60.0
        If Y = 12 And T = 20 Then SV = 62.5
        If Y = 13 And T = 20 Then SV = 65.0
        If Y = 14 And T = 20 Then SV = 67.5
        If Y = 15 And T = 20 Then SV = 70.0
        If Y = 16 And T = 20 Then SV = 72.5
        If Y = 17 And T = 20 Then SV = 75.0
        If Y = 18 And T = 20 Then SV = 77.5
        If Y = 19 And T = 20 Then SV = 80.0
        If Y = 20 And T = 20 Then SV = 80.0

        ' T values below 12 or above 20, and Y outside 1 to T, reach here with the initial 0.
        Return SV
    End Function

    ''' <summary>
    ''' Covers T from 12 through 20 with the same shared sequence as SVofBonuses836, read at k = T -
    ''' Y for Y of 3 or more, so a shorter T starts nearer the top of the sequence. For example,
    ''' T=12 with Y=3 is k=9 and takes 18.6, while T=20 with Y=3 is k=17 and takes 16.22.
    ''' </summary>
    Public Shared Function SVofBonuses838(Y As Integer, T As Integer) As Double
        Dim SV As Double = 0
        ' As in the other tables, an out-of-range Y or T yields the initial 0, the same result as
        ' the real rows at Y=1 and Y=2.
        If Y = 1 And T = 12 Then SV = 0
        If Y = 2 And T = 12 Then SV = 0
        If Y = 3 And T = 12 Then SV = 18.6
        If Y = 4 And T = 12 Then SV = 19.18
        If Y = 5 And T = 12 Then SV = 19.93
        If Y = 6 And T = 12 Then SV = 20.85
        If Y = 7 And T = 12 Then SV = 21.99
        If Y = 8 And T = 12 Then SV = 23.38
        If Y = 9 And T = 12 Then SV = 25.05
        If Y = 10 And T = 12 Then SV = 27.06
        ' In every T block the last two rows are 30 at Y=T-1 and 35 at Y=T, matching k=1 and k=0
        ' of the shared sequence.
        If Y = 11 And T = 12 Then SV = 30
        If Y = 12 And T = 12 Then SV = 35

        If Y = 1 And T = 13 Then SV = 0
        If Y = 2 And T = 13 Then SV = 0
        If Y = 3 And T = 13 Then SV = 18.16
        If Y = 4 And T = 13 Then SV = 18.6
        If Y = 5 And T = 13 Then SV = 19.18
        If Y = 6 And T = 13 Then SV = 19.93
        If Y = 7 And T = 13 Then SV = 20.85
        If Y = 8 And T = 13 Then SV = 21.99
        If Y = 9 And T = 13 Then SV = 23.38
        If Y = 10 And T = 13 Then SV = 25.05
        If Y = 11 And T = 13 Then SV = 27.06
        If Y = 12 And T = 13 Then SV = 30
        If Y = 13 And T = 13 Then SV = 35

        If Y = 1 And T = 14 Then SV = 0
        If Y = 2 And T = 14 Then SV = 0
        If Y = 3 And T = 14 Then SV = 17.85
        If Y = 4 And T = 14 Then SV = 18.16
        If Y = 5 And T = 14 Then SV = 18.6
        If Y = 6 And T = 14 Then SV = 19.18
        If Y = 7 And T = 14 Then SV = 19.93
        If Y = 8 And T = 14 Then SV = 20.85
        If Y = 9 And T = 14 Then SV = 21.99
        If Y = 10 And T = 14 Then SV = 23.38
        If Y = 11 And T = 14 Then SV = 25.05
        If Y = 12 And T = 14 Then SV = 27.06
        If Y = 13 And T = 14 Then SV = 30
        If Y = 14 And T = 14 Then SV = 35

        If Y = 1 And T = 15 Then SV = 0
        If Y = 2 And T = 15 Then SV = 0
        If Y = 3 And T = 15 Then SV = 17.66
        If Y = 4 And T = 15 Then SV = 17.85
        If Y = 5 And T = 15 Then SV = 18.16
        If Y = 6 And T = 15 Then SV = 18.6
        If Y = 7 And T = 15 Then SV = 19.18
        If Y = 8 And T = 15 Then SV = 19.93
        If Y = 9 And T = 15 Then SV = 20.85
        If Y = 10 And T = 15 Then SV = 21.99
        If Y = 11 And T = 15 Then SV = 23.38
        If Y = 12 And T = 15 Then SV = 25.05
        If Y = 13 And T = 15 Then SV = 27.06
        If Y = 14 And T = 15 Then SV = 30
        If Y = 15 And T = 15 Then SV = 35

        If Y = 1 And T = 16 Then SV = 0
        If Y = 2 And T = 16 Then SV = 0
        If Y = 3 And T = 16 Then SV = 17.58
        If Y = 4 And T = 16 Then SV = 17.66
        If Y = 5 And T = 16 Then SV = 17.85
        If Y = 6 And T = 16 Then SV = 18.16
        If Y = 7 And T = 16 Then SV = 18.6
        If Y = 8 And T = 16 Then SV = 19.18
        If Y = 9 And T = 16 Then SV = 19.93
        If Y = 10 And T = 16 Then SV = 20.85
        If Y = 11 And T = 16 Then SV = 21.99
        If Y = 12 And T = 16 Then SV = 23.38
        If Y = 13 And T = 16 Then SV = 25.05
        If Y = 14 And T = 16 Then SV = 27.06
        If Y = 15 And T = 16 Then SV = 30
        If Y = 16 And T = 16 Then SV = 35

        If Y = 1 And T = 17 Then SV = 0
        If Y = 2 And T = 17 Then SV = 0
        If Y = 3 And T = 17 Then SV = 17.58
        If Y = 4 And T = 17 Then SV = 17.58
        If Y = 5 And T = 17 Then SV = 17.66
        If Y = 6 And T = 17 Then SV = 17.85
        If Y = 7 And T = 17 Then SV = 18.16
        If Y = 8 And T = 17 Then SV = 18.6
        If Y = 9 And T = 17 Then SV = 19.18
        If Y = 10 And T = 17 Then SV = 19.93
        If Y = 11 And T = 17 Then SV = 20.85
        If Y = 12 And T = 17 Then SV = 21.99
        If Y = 13 And T = 17 Then SV = 23.38
        If Y = 14 And T = 17 Then SV = 25.05
        If Y = 15 And T = 17 Then SV = 27.06
        If Y = 16 And T = 17 Then SV = 30
        If Y = 17 And T = 17 Then SV = 35

        If Y = 1 And T = 18 Then SV = 0
        If Y = 2 And T = 18 Then SV = 0
        ' T=18 with Y=3 is k=15, the first table here to reach 17.03; after it the sequence runs
        ' 17.58, 17.58 and 17.66 as k drops through 14, 13 and 12.
        If Y = 3 And T = 18 Then SV = 17.03
        If Y = 4 And T = 18 Then SV = 17.58
        If Y = 5 And T = 18 Then SV = 17.58
        If Y = 6 And T = 18 Then SV = 17.66
        If Y = 7 And T = 18 Then SV = 17.85
        If Y = 8 And T = 18 Then SV = 18.16
        If Y = 9 And T = 18 Then SV = 18.6
        If Y = 10 And T = 18 Then SV = 19.18
        If Y = 11 And T = 18 Then SV = 19.93
        If Y = 12 And T = 18 Then SV = 20.85
        If Y = 13 And T = 18 Then SV = 21.99
        If Y = 14 And T = 18 Then SV = 23.38
        If Y = 15 And T = 18 Then SV = 25.05
        If Y = 16 And T = 18 Then SV = 27.06
        If Y = 17 And T = 18 Then SV = 30
        If Y = 18 And T = 18 Then SV = 35

        If Y = 1 And T = 19 Then SV = 0
        If Y = 2 And T = 19 Then SV = 0
        ' T=19 and T=20 reach further back, to k=16 (16.58) and k=17 (16.22), the deepest entries
        ' SVofBonuses838 uses.
        If Y = 3 And T = 19 Then SV = 16.58
        If Y = 4 And T = 19 Then SV = 17.03
        If Y = 5 And T = 19 Then SV = 17.58
        If Y = 6 And T = 19 Then SV = 17.58
        If Y = 7 And T = 19 Then SV = 17.66
        If Y = 8 And T = 19 Then SV = 17.85
        If Y = 9 And T = 19 Then SV = 18.16
        If Y = 10 And T = 19 Then SV = 18.6
        If Y = 11 And T = 19 Then SV = 19.18
        If Y = 12 And T = 19 Then SV = 19.93
        If Y = 13 And T = 19 Then SV = 20.85
        If Y = 14 And T = 19 Then SV = 21.99
        If Y = 15 And T = 19 Then SV = 23.38
        If Y = 16 And T = 19 Then SV = 25.05
        If Y = 17 And T = 19 Then SV = 27.06
        If Y = 18 And T = 19 Then SV = 30
        If Y = 19 And T = 19 Then SV = 35

        If Y = 1 And T = 20 Then SV = 0
        If Y = 2 And T = 20 Then SV = 0
        If Y = 3 And T = 20 Then SV = 16.22
        If Y = 4 And T = 20 Then SV = 16.58
        If Y = 5 And T = 20 Then SV = 17.03
        If Y = 6 And T = 20 Then SV = 17.58
        If Y = 7 And T = 20 Then SV = 17.58
        If Y = 8 And T = 20 Then SV = 17.66
        If Y = 9 And T = 20 Then SV = 17.85
        If Y = 10 And T = 20 Then SV = 18.16
        If Y = 11 And T = 20 Then SV = 18.6
        If Y = 12 And T = 20 Then SV = 19.18
        If Y = 13 And T = 20 Then SV = 19.93
        If Y = 14 And T = 20 Then SV = 20.85
        If Y = 15 And T = 20 Then SV = 21.99
        If Y = 16 And T = 20 Then SV = 23.38
        If Y = 17 And T = 20 Then SV = 25.05
        If Y = 18 And T = 20 Then SV = 27.06
        If Y = 19 And T = 20 Then SV = 30
        If Y = 20 And T = 20 Then SV = 35

        ' The result is either one of the listed literals or the initial 0, so it is never
        ' negative and never above 35.
        Return SV
    End Function

End Class
