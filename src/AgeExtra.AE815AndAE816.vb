' Maps a pair of whole numbers, A and T, to a Double by exact lookup in two hard-coded tables, one
' per shared function. No state is kept between calls, and the two functions can be called in any
' order. Each function starts its result at 1.5 and then runs a flat series of independent If
' tests. Whenever A and T both equal a listed pair, that test overwrites the result. Within each
' function no pair is listed twice, so at most one test fires and the order of the blocks does not
' change any result. Any pair outside a table, including zero or negative input, falls through to
' 1.5.
Partial Public Class AgeExtra

    ''' <summary>
    ''' Lists A from 36 to 50 and T from 15 to 35, but not every combination. The row at A = 40
    ''' covers all of T 15 to 35, and the span narrows as A grows, down to T 15 to 25 at A = 50.
    ''' Rows A = 36 to 39 hold only a few T values near the ends of that range. For a fixed T the
    ''' value rises with A: at T = 20 it climbs from 1.55 at A = 40 through 2 at A = 45 to 2.7 at A
    ''' = 50.
    ''' </summary>
    Public Shared Function AE815(ByVal A As Integer, ByVal T As Integer)

        ' Start value and fallback. An unlisted pair, such as A = 39, T = 25 or A = 51, T = 20,
        ' returns 1.5 unchanged, and so does any A or T of zero or below.
        Dim TV As Double = 1.5

        ' The tests use VB's And, which evaluates both comparisons, and none uses ElseIf, so every
        ' test runs on every call. If a new entry repeats a pair already listed, whichever block
        ' comes later wins, because the last matching assignment stands. This first run of blocks
        ' assigns 1.5, the same as the start value, so these pairs give the same result an
        ' unlisted pair would.
        If A = 40 And T = 25 Then
            TV = 1.5
        End If

        If A = 40 And T = 21 Then
            TV = 1.5
        End If

        ' A = 39 appears here and again further down at T 15 to 19 and 30 to 35. T 20 to 29 are
        ' never listed for it, so those pairs stay at the 1.5 start value.
        If A = 39 And T = 31 Then
            TV = 1.5
        End If

        ' A = 36 has only this one entry and A = 37 has two (T 15 and 16). Every other T for these
        ' A returns 1.5.
        If A = 36 And T = 15 Then
            TV = 1.5
        End If

        If A = 40 And T = 24 Then
            TV = 1.5
        End If

        If A = 40 And T = 22 Then
            TV = 1.5
        End If

        If A = 38 And T = 17 Then
            TV = 1.5
        End If

        If A = 40 And T = 27 Then
            TV = 1.5
        End If

        If A = 39 And T = 19 Then
            TV = 1.5
        End If

        If A = 38 And T = 35 Then
            TV = 1.5
        End If

        If A = 38 And T = 34 Then
            TV = 1.5
        End If

        If A = 39 And T = 18 Then
            TV = 1.5
        End If

        If A = 40 And T = 23 Then
            TV = 1.5
        End If

        If A = 37 And T = 16 Then
            TV = 1.5
        End If

        If A = 39 And T = 30 Then
            TV = 1.5
        End If

        If A = 40 And T = 26 Then
            TV = 1.5
        End If

        ' From here the values rise in steps of 0.05. Blocks are grouped by shared value, not by A
        ' or T, so to find what a pair gives, search for the pair itself rather than for its row.
        If A = 39 And T = 17 Then
            TV = 1.55
        End If

        If A = 39 And T = 32 Then
            TV = 1.55
        End If

        If A = 40 And T = 29 Then
            TV = 1.55
        End If

        ' Across the whole table, the A = 40 row is shaped like a valley. It is 1.75 at T = 15,
        ' falls to 1.5 for T 21 to 27, then climbs back to 1.75 at T = 35. The other full rows
        ' follow the same pattern: lowest in the middle of T and higher at both ends.
        If A = 40 And T = 19 Then
            TV = 1.55
        End If

        If A = 40 And T = 20 Then
            TV = 1.55
        End If

        If A = 40 And T = 28 Then
            TV = 1.55
        End If

        If A = 39 And T = 33 Then
            TV = 1.55
        End If

        If A = 38 And T = 16 Then
            TV = 1.55
        End If

        If A = 37 And T = 15 Then
            TV = 1.55
        End If

        ' A = 41 first appears at this value. Its row runs T 15 to 34, with its minimum of 1.6 at
        ' T 20 to 27 and its maximum of 1.85 at both T = 15 and T = 34.
        If A = 41 And T = 23 Then
            TV = 1.6
        End If

        If A = 38 And T = 15 Then
            TV = 1.6
        End If

        If A = 39 And T = 16 Then
            TV = 1.6
        End If

        If A = 41 And T = 26 Then
            TV = 1.6
        End If

        If A = 40 And T = 18 Then
            TV = 1.6
        End If

        If A = 41 And T = 20 Then
            TV = 1.6
        End If

        If A = 41 And T = 27 Then
            TV = 1.6
        End If

        If A = 40 And T = 30 Then
            TV = 1.6
        End If

        If A = 39 And T = 35 Then
            TV = 1.6
        End If

        If A = 41 And T = 22 Then
            TV = 1.6
        End If

        If A = 41 And T = 24 Then
            TV = 1.6
        End If

        If A = 41 And T = 25 Then
            TV = 1.6
        End If

        If A = 41 And T = 21 Then
            TV = 1.6
        End If

        If A = 40 And T = 31 Then
            TV = 1.6
        End If

        If A = 39 And T = 34 Then
            TV = 1.6
        End If

        If A = 40 And T = 33 Then
            TV = 1.65
        End If

        If A = 40 And T = 17 Then
            TV = 1.65
        End If

        If A = 40 And T = 32 Then
            TV = 1.65
        End If

        If A = 41 And T = 28 Then
            TV = 1.65
        End If

        If A = 41 And T = 29 Then
            TV = 1.65
        End If

        If A = 41 And T = 19 Then
            TV = 1.65
        End If

        ' The A = 42 row runs T 15 to 33. It is 1.7 at T 20 to 26 and rises to 1.9 at T = 15, 32
        ' and 33.
        If A = 42 And T = 24 Then
            TV = 1.7
        End If

        If A = 41 And T = 18 Then
            TV = 1.7
        End If

        If A = 41 And T = 31 Then
            TV = 1.7
        End If

        If A = 39 And T = 15 Then
            TV = 1.7
        End If

        If A = 40 And T = 34 Then
            TV = 1.7
        End If

        If A = 41 And T = 17 Then
            TV = 1.7
        End If

        If A = 42 And T = 22 Then
            TV = 1.7
        End If

        If A = 42 And T = 26 Then
            TV = 1.7
        End If

        If A = 42 And T = 23 Then
            TV = 1.7
        End If

        If A = 42 And T = 25 Then
            TV = 1.7
        End If

        If A = 40 And T = 16 Then
            TV = 1.7
        End If

        If A = 42 And T = 21 Then
            TV = 1.7
        End If

        If A = 41 And T = 30 Then
            TV = 1.7
        End If

        If A = 42 And T = 20 Then
            TV = 1.7
        End If

        If A = 42 And T = 19 Then
            TV = 1.75
        End If

        If A = 42 And T = 28 Then
            TV = 1.75
        End If

        If A = 41 And T = 32 Then
            TV = 1.75
        End If

        If A = 40 And T = 35 Then
            TV = 1.75
        End If

        If A = 42 And T = 27 Then
            TV = 1.75
        End If

        If A = 42 And T = 18 Then
            TV = 1.75
        End If

        If A = 40 And T = 15 Then
            TV = 1.75
        End If

        If A = 41 And T = 16 Then
            TV = 1.75
        End If

        If A = 41 And T = 33 Then
            TV = 1.8
        End If

        ' The A = 43 row runs T 15 to 32. It is lowest, at 1.8, for T 20 to 25 and reaches 2 at T
        ' = 15, 31 and 32.
        If A = 43 And T = 24 Then
            TV = 1.8
        End If

        If A = 42 And T = 29 Then
            TV = 1.8
        End If

        If A = 42 And T = 30 Then
            TV = 1.8
        End If

        If A = 43 And T = 21 Then
            TV = 1.8
        End If

        If A = 43 And T = 25 Then
            TV = 1.8
        End If

        If A = 43 And T = 22 Then
            TV = 1.8
        End If

        If A = 43 And T = 23 Then
            TV = 1.8
        End If

        If A = 43 And T = 20 Then
            TV = 1.8
        End If

        If A = 42 And T = 17 Then
            TV = 1.8
        End If

        If A = 43 And T = 19 Then
            TV = 1.85
        End If

        If A = 43 And T = 28 Then
            TV = 1.85
        End If

        If A = 43 And T = 18 Then
            TV = 1.85
        End If

        If A = 42 And T = 16 Then
            TV = 1.85
        End If

        If A = 41 And T = 15 Then
            TV = 1.85
        End If

        If A = 42 And T = 31 Then
            TV = 1.85
        End If

        If A = 43 And T = 27 Then
            TV = 1.85
        End If

        If A = 43 And T = 26 Then
            TV = 1.85
        End If

        If A = 41 And T = 34 Then
            TV = 1.85
        End If

        If A = 42 And T = 33 Then
            TV = 1.9
        End If

        ' The A = 44 row runs T 15 to 31. It is 1.9 for T 20 to 24; T = 31 gives 2.15, higher than
        ' the 2.1 at T = 15.
        If A = 44 And T = 23 Then
            TV = 1.9
        End If

        If A = 44 And T = 21 Then
            TV = 1.9
        End If

        If A = 42 And T = 32 Then
            TV = 1.9
        End If

        If A = 43 And T = 29 Then
            TV = 1.9
        End If

        If A = 44 And T = 24 Then
            TV = 1.9
        End If

        If A = 44 And T = 20 Then
            TV = 1.9
        End If

        If A = 42 And T = 15 Then
            TV = 1.9
        End If

        If A = 43 And T = 17 Then
            TV = 1.9
        End If

        If A = 44 And T = 22 Then
            TV = 1.9
        End If

        If A = 43 And T = 16 Then
            TV = 1.95
        End If

        If A = 44 And T = 26 Then
            TV = 1.95
        End If

        If A = 44 And T = 25 Then
            TV = 1.95
        End If

        If A = 44 And T = 18 Then
            TV = 1.95
        End If

        If A = 43 And T = 30 Then
            TV = 1.95
        End If

        If A = 44 And T = 19 Then
            TV = 1.95
        End If

        If A = 43 And T = 15 Then
            TV = 2
        End If

        If A = 43 And T = 32 Then
            TV = 2
        End If

        ' The A = 45 row runs T 15 to 30. Its flat minimum shrinks to T 20 to 22 at 2, and its top
        ' is 2.25 at T = 30.
        If A = 45 And T = 22 Then
            TV = 2
        End If

        If A = 45 And T = 21 Then
            TV = 2
        End If

        If A = 44 And T = 27 Then
            TV = 2
        End If

        If A = 44 And T = 17 Then
            TV = 2
        End If

        If A = 44 And T = 28 Then
            TV = 2
        End If

        If A = 45 And T = 20 Then
            TV = 2
        End If

        If A = 43 And T = 31 Then
            TV = 2
        End If

        If A = 45 And T = 19 Then
            TV = 2.05
        End If

        If A = 44 And T = 16 Then
            TV = 2.05
        End If

        If A = 44 And T = 29 Then
            TV = 2.05
        End If

        If A = 45 And T = 23 Then
            TV = 2.05
        End If

        If A = 45 And T = 25 Then
            TV = 2.05
        End If

        If A = 45 And T = 24 Then
            TV = 2.05
        End If

        If A = 45 And T = 18 Then
            TV = 2.05
        End If

        If A = 45 And T = 17 Then
            TV = 2.1
        End If

        If A = 44 And T = 30 Then
            TV = 2.1
        End If

        If A = 45 And T = 26 Then
            TV = 2.1
        End If

        If A = 45 And T = 27 Then
            TV = 2.1
        End If

        If A = 44 And T = 15 Then
            TV = 2.1
        End If

        ' The A = 46 row runs T 15 to 29. It is 2.15 for T 19 to 23 and rises to 2.35 at T = 29.
        If A = 46 And T = 21 Then
            TV = 2.15
        End If

        If A = 45 And T = 28 Then
            TV = 2.15
        End If

        If A = 45 And T = 16 Then
            TV = 2.15
        End If

        If A = 46 And T = 23 Then
            TV = 2.15
        End If

        If A = 46 And T = 22 Then
            TV = 2.15
        End If

        If A = 44 And T = 31 Then
            TV = 2.15
        End If

        If A = 46 And T = 20 Then
            TV = 2.15
        End If

        If A = 46 And T = 19 Then
            TV = 2.15
        End If

        If A = 46 And T = 17 Then
            TV = 2.2
        End If

        If A = 46 And T = 18 Then
            TV = 2.2
        End If

        If A = 46 And T = 24 Then
            TV = 2.2
        End If

        If A = 46 And T = 25 Then
            TV = 2.2
        End If

        If A = 45 And T = 15 Then
            TV = 2.2
        End If

        If A = 45 And T = 29 Then
            TV = 2.2
        End If

        If A = 46 And T = 26 Then
            TV = 2.25
        End If

        If A = 46 And T = 27 Then
            TV = 2.25
        End If

        ' The A = 47 row runs T 15 to 28. Its minimum of 2.25 covers only T 20 and 21, and T = 28
        ' gives 2.5.
        If A = 47 And T = 21 Then
            TV = 2.25
        End If

        If A = 45 And T = 30 Then
            TV = 2.25
        End If

        If A = 47 And T = 20 Then
            TV = 2.25
        End If

        If A = 46 And T = 16 Then
            TV = 2.25
        End If

        If A = 47 And T = 19 Then
            TV = 2.3
        End If

        If A = 47 And T = 24 Then
            TV = 2.3
        End If

        If A = 47 And T = 23 Then
            TV = 2.3
        End If

        If A = 47 And T = 18 Then
            TV = 2.3
        End If

        If A = 47 And T = 22 Then
            TV = 2.3
        End If

        If A = 46 And T = 15 Then
            TV = 2.3
        End If

        If A = 46 And T = 28 Then
            TV = 2.3
        End If

        If A = 47 And T = 17 Then
            TV = 2.35
        End If

        If A = 47 And T = 25 Then
            TV = 2.35
        End If

        If A = 46 And T = 29 Then
            TV = 2.35
        End If

        If A = 47 And T = 16 Then
            TV = 2.35
        End If

        ' The A = 48 row runs T 15 to 27, lowest at 2.4 for T 19 to 21. For T = 28 and above it
        ' falls back to 1.5.
        If A = 48 And T = 21 Then
            TV = 2.4
        End If

        If A = 48 And T = 19 Then
            TV = 2.4
        End If

        If A = 48 And T = 20 Then
            TV = 2.4
        End If

        If A = 47 And T = 26 Then
            TV = 2.4
        End If

        If A = 48 And T = 17 Then
            TV = 2.45
        End If

        If A = 48 And T = 18 Then
            TV = 2.45
        End If

        If A = 48 And T = 22 Then
            TV = 2.45
        End If

        If A = 48 And T = 23 Then
            TV = 2.45
        End If

        If A = 47 And T = 15 Then
            TV = 2.45
        End If

        If A = 47 And T = 27 Then
            TV = 2.45
        End If

        If A = 48 And T = 25 Then
            TV = 2.5
        End If

        If A = 48 And T = 24 Then
            TV = 2.5
        End If

        If A = 48 And T = 16 Then
            TV = 2.5
        End If

        If A = 47 And T = 28 Then
            TV = 2.5
        End If

        ' The A = 49 row runs T 15 to 26, lowest at 2.55 for T 18 to 21 and highest at 2.75 for T
        ' = 26.
        If A = 49 And T = 21 Then
            TV = 2.55
        End If

        If A = 48 And T = 15 Then
            TV = 2.55
        End If

        If A = 48 And T = 26 Then
            TV = 2.55
        End If

        If A = 49 And T = 19 Then
            TV = 2.55
        End If

        If A = 49 And T = 20 Then
            TV = 2.55
        End If

        If A = 49 And T = 18 Then
            TV = 2.55
        End If

        If A = 49 And T = 23 Then
            TV = 2.6
        End If

        If A = 49 And T = 17 Then
            TV = 2.6
        End If

        If A = 48 And T = 27 Then
            TV = 2.6
        End If

        If A = 49 And T = 22 Then
            TV = 2.6
        End If

        If A = 49 And T = 24 Then
            TV = 2.65
        End If

        If A = 49 And T = 16 Then
            TV = 2.65
        End If

        If A = 49 And T = 25 Then
            TV = 2.7
        End If

        ' The A = 50 row runs T 15 to 25. It is 2.7 for T 18 to 20, and A = 50, T = 26 already
        ' drops to the 1.5 fallback.
        If A = 50 And T = 20 Then
            TV = 2.7
        End If

        If A = 49 And T = 15 Then
            TV = 2.7
        End If

        If A = 50 And T = 19 Then
            TV = 2.7
        End If

        If A = 50 And T = 18 Then
            TV = 2.7
        End If

        If A = 50 And T = 17 Then
            TV = 2.75
        End If

        If A = 50 And T = 22 Then
            TV = 2.75
        End If

        If A = 50 And T = 21 Then
            TV = 2.75
        End If

        If A = 50 And T = 16 Then
            TV = 2.75
        End If

        If A = 49 And T = 26 Then
            TV = 2.75
        End If

        If A = 50 And T = 23 Then
            TV = 2.8
        End If

        If A = 50 And T = 15 Then
            TV = 2.8
        End If

        If A = 50 And T = 24 Then
            TV = 2.85
        End If

        ' Largest value in this table. Any larger A, such as A = 51, returns 1.5 for every T.
        If A = 50 And T = 25 Then
            TV = 2.9
        End If


        ' The result is a Double, and steps such as 0.05 are not exact in binary floating point,
        ' so comparing it for equality with a decimal literal can be fragile.
        Return TV

    End Function

    ''' <summary>
    ''' Lists every A from 15 to 66 paired with T of 9, 12 or 15. Any other T, even inside that A
    ''' range (say T = 10), gets 1.5. For each A from 15 to 60, the T = 9 value is at least the T =
    ''' 12 value, which is at least the T = 15 value; for example, A = 60 gives 8.35, 8.05 and 7.85.
    ''' Along each T the listed values never fall as A rises, except where the zero entries below
    ''' cut in.
    ''' </summary>
    Public Shared Function AE816(ByVal A As Integer, ByVal T As Integer)

        ' Same fallback as AE815. It also equals the table entry for A = 31 at all three T values,
        ' so a result of 1.5 alone does not show whether the pair was listed.
        Dim TV As Double = 1.5

        ' The zero entries sit at the top of the table: T = 15 gives 0 for A 61 to 66. This breaks
        ' the upward run of T = 15 values, which reaches 7.85 at A = 60 and then jumps to 0 at A =
        ' 61.
        If A = 66 And T = 15 Then
            TV = 0
        End If

        If A = 65 And T = 15 Then
            TV = 0
        End If

        If A = 64 And T = 15 Then
            TV = 0
        End If

        If A = 63 And T = 15 Then
            TV = 0
        End If

        If A = 62 And T = 15 Then
            TV = 0
        End If

        If A = 61 And T = 15 Then
            TV = 0
        End If

        ' The T = 12 zeros start three A later than the T = 15 ones. A = 63, T = 12 gives 8.6, set
        ' further down, but A = 64, T = 12 gives 0 here.
        If A = 64 And T = 12 Then
            TV = 0
        End If

        If A = 65 And T = 12 Then
            TV = 0
        End If

        If A = 66 And T = 12 Then
            TV = 0
        End If

        ' Nonzero entries begin at A = 15, the lowest A listed. Any A below 15 falls back to 1.5,
        ' which is higher than every value listed for A 15 through 30.
        If A = 15 And T = 12 Then
            TV = 0.85
        End If

        If A = 15 And T = 15 Then
            TV = 0.85
        End If

        If A = 16 And T = 15 Then
            TV = 0.85
        End If

        If A = 17 And T = 12 Then
            TV = 0.9
        End If

        If A = 17 And T = 15 Then
            TV = 0.9
        End If

        If A = 16 And T = 12 Then
            TV = 0.9
        End If

        If A = 18 And T = 15 Then
            TV = 0.9
        End If

        If A = 16 And T = 9 Then
            TV = 0.9
        End If

        If A = 15 And T = 9 Then
            TV = 0.9
        End If

        If A = 19 And T = 12 Then
            TV = 0.95
        End If

        If A = 19 And T = 15 Then
            TV = 0.95
        End If

        If A = 20 And T = 15 Then
            TV = 0.95
        End If

        If A = 18 And T = 12 Then
            TV = 0.95
        End If

        If A = 17 And T = 9 Then
            TV = 0.95
        End If

        ' Because blocks are grouped by value, the three T entries for one A can be far apart. A =
        ' 22, for instance, is set to 1 here for T = 12 and 15, while its T = 9 entry, 1.05, sits
        ' a few blocks below.
        If A = 21 And T = 12 Then
            TV = 1
        End If

        If A = 22 And T = 12 Then
            TV = 1
        End If

        If A = 19 And T = 9 Then
            TV = 1
        End If

        If A = 18 And T = 9 Then
            TV = 1
        End If

        If A = 21 And T = 15 Then
            TV = 1
        End If

        If A = 22 And T = 15 Then
            TV = 1
        End If

        If A = 20 And T = 12 Then
            TV = 1
        End If

        If A = 23 And T = 15 Then
            TV = 1.05
        End If

        If A = 24 And T = 15 Then
            TV = 1.05
        End If

        If A = 23 And T = 12 Then
            TV = 1.05
        End If

        If A = 24 And T = 12 Then
            TV = 1.05
        End If

        If A = 20 And T = 9 Then
            TV = 1.05
        End If

        If A = 21 And T = 9 Then
            TV = 1.05
        End If

        If A = 22 And T = 9 Then
            TV = 1.05
        End If

        If A = 25 And T = 15 Then
            TV = 1.1
        End If

        If A = 25 And T = 9 Then
            TV = 1.1
        End If

        If A = 24 And T = 9 Then
            TV = 1.1
        End If

        If A = 26 And T = 15 Then
            TV = 1.1
        End If

        If A = 23 And T = 9 Then
            TV = 1.1
        End If

        If A = 25 And T = 12 Then
            TV = 1.1
        End If

        If A = 26 And T = 12 Then
            TV = 1.15
        End If

        If A = 26 And T = 9 Then
            TV = 1.2
        End If

        If A = 27 And T = 12 Then
            TV = 1.2
        End If

        If A = 27 And T = 15 Then
            TV = 1.2
        End If

        If A = 28 And T = 15 Then
            TV = 1.25
        End If

        If A = 27 And T = 9 Then
            TV = 1.25
        End If

        If A = 28 And T = 12 Then
            TV = 1.25
        End If

        If A = 29 And T = 12 Then
            TV = 1.3
        End If

        If A = 29 And T = 15 Then
            TV = 1.3
        End If

        If A = 28 And T = 9 Then
            TV = 1.3
        End If

        If A = 29 And T = 9 Then
            TV = 1.35
        End If

        ' From about A = 30 the step per A grows. Along T = 15 it goes 1.4, 1.5, 1.6, 1.7, 1.85, 2
        ' for A 30 to 35, where the lower rows moved in steps of 0.05 or less.
        If A = 30 And T = 12 Then
            TV = 1.4
        End If

        If A = 30 And T = 15 Then
            TV = 1.4
        End If

        If A = 30 And T = 9 Then
            TV = 1.45
        End If

        ' A = 31 returns 1.5 for all three T values, the same number as the fallback.
        If A = 31 And T = 9 Then
            TV = 1.5
        End If

        If A = 31 And T = 12 Then
            TV = 1.5
        End If

        If A = 31 And T = 15 Then
            TV = 1.5
        End If

        If A = 32 And T = 12 Then
            TV = 1.6
        End If

        If A = 32 And T = 15 Then
            TV = 1.6
        End If

        If A = 32 And T = 9 Then
            TV = 1.65
        End If

        If A = 33 And T = 12 Then
            TV = 1.7
        End If

        If A = 33 And T = 15 Then
            TV = 1.7
        End If

        If A = 33 And T = 9 Then
            TV = 1.75
        End If

        If A = 34 And T = 15 Then
            TV = 1.85
        End If

        If A = 34 And T = 9 Then
            TV = 1.85
        End If

        If A = 34 And T = 12 Then
            TV = 1.85
        End If

        If A = 35 And T = 12 Then
            TV = 2
        End If

        If A = 35 And T = 15 Then
            TV = 2
        End If

        If A = 35 And T = 9 Then
            TV = 2.1
        End If

        If A = 36 And T = 12 Then
            TV = 2.15
        End If

        If A = 36 And T = 15 Then
            TV = 2.15
        End If

        If A = 36 And T = 9 Then
            TV = 2.2
        End If

        If A = 37 And T = 15 Then
            TV = 2.35
        End If

        If A = 37 And T = 9 Then
            TV = 2.35
        End If

        If A = 37 And T = 12 Then
            TV = 2.35
        End If

        If A = 38 And T = 15 Then
            TV = 2.55
        End If

        If A = 38 And T = 12 Then
            TV = 2.55
        End If

        If A = 38 And T = 9 Then
            TV = 2.6
        End If

        If A = 39 And T = 15 Then
            TV = 2.75
        End If

        If A = 39 And T = 12 Then
            TV = 2.75
        End If

        If A = 39 And T = 9 Then
            TV = 2.8
        End If

        ' From A = 40 every listed nonzero value exceeds 3, and the gap between neighbouring A
        ' values keeps widening compared with the rows below.
        If A = 40 And T = 15 Then
            TV = 3
        End If

        If A = 40 And T = 12 Then
            TV = 3.05
        End If

        If A = 40 And T = 9 Then
            TV = 3.1
        End If

        If A = 41 And T = 12 Then
            TV = 3.25
        End If

        If A = 41 And T = 15 Then
            TV = 3.25
        End If

        If A = 41 And T = 9 Then
            TV = 3.3
        End If

        If A = 42 And T = 12 Then
            TV = 3.5
        End If

        If A = 42 And T = 9 Then
            TV = 3.5
        End If

        If A = 42 And T = 15 Then
            TV = 3.5
        End If

        If A = 43 And T = 15 Then
            TV = 3.75
        End If

        If A = 43 And T = 12 Then
            TV = 3.8
        End If

        If A = 43 And T = 9 Then
            TV = 3.8
        End If

        If A = 44 And T = 9 Then
            TV = 4
        End If

        If A = 44 And T = 15 Then
            TV = 4
        End If

        If A = 44 And T = 12 Then
            TV = 4
        End If

        If A = 45 And T = 15 Then
            TV = 4.3
        End If

        If A = 45 And T = 12 Then
            TV = 4.4
        End If

        If A = 45 And T = 9 Then
            TV = 4.4
        End If

        If A = 46 And T = 12 Then
            TV = 4.55
        End If

        If A = 46 And T = 15 Then
            TV = 4.55
        End If

        If A = 46 And T = 9 Then
            TV = 4.6
        End If

        If A = 47 And T = 15 Then
            TV = 4.8
        End If

        If A = 47 And T = 12 Then
            TV = 4.8
        End If

        If A = 47 And T = 9 Then
            TV = 4.9
        End If

        If A = 48 And T = 12 Then
            TV = 5.1
        End If

        If A = 48 And T = 15 Then
            TV = 5.1
        End If

        If A = 48 And T = 9 Then
            TV = 5.1
        End If

        If A = 49 And T = 12 Then
            TV = 5.35
        End If

        If A = 49 And T = 15 Then
            TV = 5.35
        End If

        If A = 49 And T = 9 Then
            TV = 5.4
        End If

        If A = 50 And T = 15 Then
            TV = 5.65
        End If

        If A = 50 And T = 9 Then
            TV = 5.7
        End If

        If A = 50 And T = 12 Then
            TV = 5.7
        End If

        If A = 51 And T = 12 Then
            TV = 5.9
        End If

        If A = 51 And T = 15 Then
            TV = 5.9
        End If

        If A = 51 And T = 9 Then
            TV = 6
        End If

        If A = 52 And T = 15 Then
            TV = 6.15
        End If

        If A = 52 And T = 12 Then
            TV = 6.15
        End If

        If A = 52 And T = 9 Then
            TV = 6.2
        End If

        If A = 53 And T = 12 Then
            TV = 6.4
        End If

        If A = 53 And T = 15 Then
            TV = 6.4
        End If

        If A = 53 And T = 9 Then
            TV = 6.45
        End If

        If A = 54 And T = 12 Then
            TV = 6.65
        End If

        If A = 54 And T = 15 Then
            TV = 6.65
        End If

        If A = 54 And T = 9 Then
            TV = 6.7
        End If

        If A = 55 And T = 15 Then
            TV = 6.85
        End If

        If A = 55 And T = 12 Then
            TV = 6.9
        End If

        If A = 55 And T = 9 Then
            TV = 7
        End If

        ' Near the top, the three T values for one A spread further apart. At A = 56 they are 7.1,
        ' 7.15 and 7.25 for T = 15, 12 and 9, against 7, 6.9 and 6.85 at A = 55.
        If A = 56 And T = 15 Then
            TV = 7.1
        End If

        If A = 56 And T = 12 Then
            TV = 7.15
        End If

        If A = 56 And T = 9 Then
            TV = 7.25
        End If

        If A = 57 And T = 15 Then
            TV = 7.3
        End If

        If A = 57 And T = 12 Then
            TV = 7.4
        End If

        If A = 58 And T = 15 Then
            TV = 7.5
        End If

        If A = 57 And T = 9 Then
            TV = 7.55
        End If

        If A = 59 And T = 15 Then
            TV = 7.65
        End If

        If A = 58 And T = 12 Then
            TV = 7.65
        End If

        If A = 58 And T = 9 Then
            TV = 7.8
        End If

        If A = 60 And T = 15 Then
            TV = 7.85
        End If

        If A = 59 And T = 12 Then
            TV = 7.85
        End If

        If A = 60 And T = 12 Then
            TV = 8.05
        End If

        If A = 59 And T = 9 Then
            TV = 8.1
        End If

        ' A = 61 to 63 with T = 12 get nonzero values here, while their T = 15 entries above are
        ' 0. So for these A, moving from T = 12 to T = 15 drops the result from above 8 straight
        ' to 0.
        If A = 61 And T = 12 Then
            TV = 8.25
        End If

        If A = 60 And T = 9 Then
            TV = 8.35
        End If

        If A = 62 And T = 12 Then
            TV = 8.45
        End If

        If A = 63 And T = 12 Then
            TV = 8.6
        End If

        If A = 61 And T = 9 Then
            TV = 8.6
        End If

        If A = 62 And T = 9 Then
            TV = 8.8
        End If

        If A = 63 And T = 9 Then
            TV = 9
        End If

        ' For A = 64 to 66, T = 9 is the only listed T with a nonzero value. Its run ends at the
        ' table's largest result, 9.5, at A = 66.
        If A = 64 And T = 9 Then
            TV = 9.2
        End If

        If A = 65 And T = 9 Then
            TV = 9.35
        End If

        If A = 66 And T = 9 Then
            TV = 9.5
        End If


        ' Any A of 67 or more, like any A below 15, returns 1.5 for every T. At T = 9, for
        ' example, the result drops from 9.5 at A = 66 to 1.5 at A = 67.
        Return TV

    End Function

End Class
