' Maps a pair of whole numbers, A and T, to a Double read from a fixed grid, through the single
' shared function AE820 on the nested class AgeExtraTables. The grid covers A from 13 to 69 and T
' from 1 to 15. It is written as one If per cell, in blocks ordered by T and then by A. No state
' is kept between calls and no call order is needed: each call starts R at 0.0, runs every test,
' and returns what the one matching cell set. Any pair outside the grid falls through and yields
' 0.0, the same value many in-grid cells hold.
Partial Module perfectDBnew_Part2
    Partial Class AgeExtraTables

#Region "Arcs and Circles"
        ''' <summary>
        ''' Takes A and T by value and returns the grid value with no side effects, so callers may
        ''' use it in any order and as often as they like. The result comes from exact matching, not
        ''' interpolation. A=40,T=5 gives 0.5 and A=41,T=5 also gives 0.5, and nothing is computed
        ''' between rows. Both parameters are Integer, so only whole-number rows and columns exist.
        ''' Any fractional value a caller holds is converted before the lookup, and that conversion
        ''' decides which cell is read.
        ''' </summary>
        Public Shared Function AE820(ByVal A As Integer, ByVal T As Integer) As Double
            ' R is never given an explicit start value. A local Double in Visual Basic begins at
            ' 0.0, and that is what callers receive when no If below matches, for example A=12,
            ' A=70, T=0 or T=16. Many in-grid cells also store 0.0, such as A=13,T=1. A zero
            ' result alone therefore cannot tell a caller whether the pair was outside the grid or
            ' simply holds zero.
            Dim R As Double
            ' Block for T=1, rows A=13 through 69 in ascending order. Every If in the function is
            ' tested on every call, with no early exit, so all 855 tests (57 rows times 15
            ' columns) run whichever cell matches. Each (A,T) pair appears in exactly one If, so
            ' at most one assignment fires and the order of the blocks does not change the result.
            ' The And used here always evaluates both sides, which costs nothing extra because
            ' both are plain integer comparisons.
            If A = 13 And T = 1 Then
                R = 0.0
            End If
            If A = 14 And T = 1 Then
                R = 0.0
            End If
            If A = 15 And T = 1 Then
                R = 0.0
            End If
            If A = 16 And T = 1 Then
                R = 0.0
            End If
            If A = 17 And T = 1 Then
                R = 0.0
            End If
            If A = 18 And T = 1 Then
                R = 0.0
            End If
            If A = 19 And T = 1 Then
                R = 0.0
            End If
            If A = 20 And T = 1 Then
                R = 0.0
            End If
            If A = 21 And T = 1 Then
                R = 0.0
            End If
            If A = 22 And T = 1 Then
                R = 0.0
            End If
            If A = 23 And T = 1 Then
                R = 0.0
            End If
            ' For T=1 the fourteen rows A=13 through A=26 all store 0.0. Each later block starts
            ' its nonzero run one row earlier: T=2 at A=26, T=3 at A=25, and so on down to T=15 at
            ' A=13. The first nonzero row of any block is therefore 28 minus T.
            If A = 24 And T = 1 Then
                R = 0.0
            End If
            If A = 25 And T = 1 Then
                R = 0.0
            End If
            If A = 26 And T = 1 Then
                R = 0.0
            End If
            ' First nonzero cell for T=1: A=27 gives 0.2. Together with A=26,T=2, this is the
            ' smallest nonzero value anywhere in the grid. From here the T=1 values never decrease
            ' as A rises. The value 0.2 holds for six rows (27 to 32), then 0.25 for seven rows
            ' (33 to 39), then 0.3 for three rows (40 to 42).
            If A = 27 And T = 1 Then
                R = 0.2
            End If
            If A = 28 And T = 1 Then
                R = 0.2
            End If
            If A = 29 And T = 1 Then
                R = 0.2
            End If
            If A = 30 And T = 1 Then
                R = 0.2
            End If
            If A = 31 And T = 1 Then
                R = 0.2
            End If
            If A = 32 And T = 1 Then
                R = 0.2
            End If
            If A = 33 And T = 1 Then
                R = 0.25
            End If
            If A = 34 And T = 1 Then
                R = 0.25
            End If
            If A = 35 And T = 1 Then
                R = 0.25
            End If
            If A = 36 And T = 1 Then
                R = 0.25
            End If
            If A = 37 And T = 1 Then
                R = 0.25
            End If
            If A = 38 And T = 1 Then
                R = 0.25
            End If
            If A = 39 And T = 1 Then
                R = 0.25
            End If
            If A = 40 And T = 1 Then
                R = 0.3
            End If
            If A = 41 And T = 1 Then
                R = 0.3
            End If
            If A = 42 And T = 1 Then
                R = 0.3
            End If
            ' From A=43 the T=1 values move in steps of 0.05, each held for two rows: 43 and 44
            ' give 0.35, 45 and 46 give 0.4, 47 and 48 give 0.45, 49 and 50 give 0.5, and then 51
            ' gives 0.55. Every stored value in the grid is a multiple of 0.05. As Double literals
            ' most of them, 0.35 among them, are held as the nearest binary fraction rather than
            ' exactly.
            If A = 43 And T = 1 Then
                R = 0.35
            End If
            If A = 44 And T = 1 Then
                R = 0.35
            End If
            If A = 45 And T = 1 Then
                R = 0.4
            End If
            If A = 46 And T = 1 Then
                R = 0.4
            End If
            If A = 47 And T = 1 Then
                R = 0.45
            End If
            If A = 48 And T = 1 Then
                R = 0.45
            End If
            If A = 49 And T = 1 Then
                R = 0.5
            End If
            If A = 50 And T = 1 Then
                R = 0.5
            End If
            If A = 51 And T = 1 Then
                R = 0.55
            End If
            If A = 52 And T = 1 Then
                R = 0.6
            End If
            If A = 53 And T = 1 Then
                R = 0.6
            End If
            If A = 54 And T = 1 Then
                R = 0.65
            End If
            If A = 55 And T = 1 Then
                R = 0.7
            End If
            If A = 56 And T = 1 Then
                R = 0.75
            End If
            If A = 57 And T = 1 Then
                R = 0.75
            End If
            ' From A=58 onward the T=1 column rises by exactly 0.05 per row with no repeats: 58
            ' gives 0.8, 62 gives 1.0 and 66 gives 1.2. Worked check: A=64 is six rows past 58, so
            ' 0.8 + 6 × 0.05 = 1.1, which matches the literal a few tests below.
            If A = 58 And T = 1 Then
                R = 0.8
            End If
            If A = 59 And T = 1 Then
                R = 0.85
            End If
            If A = 60 And T = 1 Then
                R = 0.9
            End If
            If A = 61 And T = 1 Then
                R = 0.95
            End If
            If A = 62 And T = 1 Then
                R = 1.0
            End If
            If A = 63 And T = 1 Then
                R = 1.05
            End If
            If A = 64 And T = 1 Then
                R = 1.1
            End If
            ' T=1 is the only block whose nonzero run continues past A=64. Rows 65 to 69 carry
            ' 1.15, 1.2, 1.25, 1.3 and 1.35, while every other block returns to 0.0 once A+T
            ' exceeds 65. For T=2 the cutoff is A=63, so A=64,T=2 gives 0.0 even though A=64,T=1
            ' gives 1.1.
            If A = 65 And T = 1 Then
                R = 1.15
            End If
            If A = 66 And T = 1 Then
                R = 1.2
            End If
            If A = 67 And T = 1 Then
                R = 1.25
            End If
            If A = 68 And T = 1 Then
                R = 1.3
            End If
            ' A=69 is the highest row listed. It gives 1.35 for T=1 and 0.0 for every other T. An
            ' A of 70 or above matches no If at all and returns the starting 0.0, which a caller
            ' cannot tell apart from the listed zeros.
            If A = 69 And T = 1 Then
                R = 1.35
            End If
            ' Block for T=2, again covering A=13 through 69 in ascending order. The leading zero
            ' run here is thirteen rows, 13 through 25. That is one row shorter than for T=1,
            ' consistent with the start-row rule 28 − 2 = 26.
            If A = 13 And T = 2 Then
                R = 0.0
            End If
            If A = 14 And T = 2 Then
                R = 0.0
            End If
            If A = 15 And T = 2 Then
                R = 0.0
            End If
            If A = 16 And T = 2 Then
                R = 0.0
            End If
            If A = 17 And T = 2 Then
                R = 0.0
            End If
            If A = 18 And T = 2 Then
                R = 0.0
            End If
            If A = 19 And T = 2 Then
                R = 0.0
            End If
            If A = 20 And T = 2 Then
                R = 0.0
            End If
            If A = 21 And T = 2 Then
                R = 0.0
            End If
            If A = 22 And T = 2 Then
                R = 0.0
            End If
            If A = 23 And T = 2 Then
                R = 0.0
            End If
            If A = 24 And T = 2 Then
                R = 0.0
            End If
            If A = 25 And T = 2 Then
                R = 0.0
            End If
            ' A=26 is the only T=2 cell holding 0.2. From A=27 the value is 0.25 and stays there
            ' for ten rows, through A=36. This is the longest flat run in the block, so any two
            ' rows from 27 to 36 with T=2 give the same result.
            If A = 26 And T = 2 Then
                R = 0.2
            End If
            If A = 27 And T = 2 Then
                R = 0.25
            End If
            If A = 28 And T = 2 Then
                R = 0.25
            End If
            If A = 29 And T = 2 Then
                R = 0.25
            End If
            If A = 30 And T = 2 Then
                R = 0.25
            End If
            If A = 31 And T = 2 Then
                R = 0.25
            End If
            If A = 32 And T = 2 Then
                R = 0.25
            End If
            If A = 33 And T = 2 Then
                R = 0.25
            End If
            If A = 34 And T = 2 Then
                R = 0.25
            End If
            If A = 35 And T = 2 Then
                R = 0.25
            End If
            If A = 36 And T = 2 Then
                R = 0.25
            End If
            ' The T=2 values then climb in 0.05 steps, mostly held for two rows, up to 0.55 at
            ' A=48 and 49 and 0.6 at A=50. After that the value changes almost every row: 51 gives
            ' 0.65, 52 gives 0.7, and 53 and 54 give 0.75. Near the top the step widens once, from
            ' 1.1 at A=61 to 1.2 at A=62, a jump of 0.1 rather than 0.05.
            If A = 37 And T = 2 Then
                R = 0.3
            End If
            If A = 38 And T = 2 Then
                R = 0.3
            End If
            If A = 39 And T = 2 Then
                R = 0.3
            End If
            If A = 40 And T = 2 Then
                R = 0.3
            End If
            If A = 41 And T = 2 Then
                R = 0.35
            End If
            If A = 42 And T = 2 Then
                R = 0.35
            End If
            If A = 43 And T = 2 Then
                R = 0.4
            End If
            If A = 44 And T = 2 Then
                R = 0.4
            End If
            If A = 45 And T = 2 Then
                R = 0.45
            End If
            If A = 46 And T = 2 Then
                R = 0.45
            End If
            If A = 47 And T = 2 Then
                R = 0.5
            End If
            If A = 48 And T = 2 Then
                R = 0.55
            End If
            If A = 49 And T = 2 Then
                R = 0.55
            End If
            If A = 50 And T = 2 Then
                R = 0.6
            End If
            If A = 51 And T = 2 Then
                R = 0.65
            End If
            If A = 52 And T = 2 Then
                R = 0.7
            End If
            If A = 53 And T = 2 Then
                R = 0.75
            End If
            If A = 54 And T = 2 Then
                R = 0.75
            End If
            If A = 55 And T = 2 Then
                R = 0.8
            End If
            If A = 56 And T = 2 Then
                R = 0.85
            End If
            If A = 57 And T = 2 Then
                R = 0.9
            End If
            If A = 58 And T = 2 Then
                R = 0.95
            End If
            If A = 59 And T = 2 Then
                R = 1.0
            End If
            If A = 60 And T = 2 Then
                R = 1.05
            End If
            If A = 61 And T = 2 Then
                R = 1.1
            End If
            If A = 62 And T = 2 Then
                R = 1.2
            End If
            ' A=63 is the last nonzero T=2 row, at 1.25, where A+T = 65. In every block from T=2
            ' to T=15 the nonzero cells lie exactly where A+T runs from 28 to 65. The first
            ' nonzero row is 28 − T, the last is 65 − T, and each such block has 38 nonzero rows.
            If A = 63 And T = 2 Then
                R = 1.25
            End If
            ' Rows 64 to 69 for T=2 are written out as explicit 0.0 assignments. They return the
            ' same 0.0 that an unmatched pair would. From here each block's trailing zero run
            ' grows by one row as T rises: six rows here, nineteen for T=15.
            If A = 64 And T = 2 Then
                R = 0.0
            End If
            If A = 65 And T = 2 Then
                R = 0.0
            End If
            If A = 66 And T = 2 Then
                R = 0.0
            End If
            If A = 67 And T = 2 Then
                R = 0.0
            End If
            If A = 68 And T = 2 Then
                R = 0.0
            End If
            If A = 69 And T = 2 Then
                R = 0.0
            End If
            ' Block for T=3, with twelve leading zero rows (13 to 24). The first nonzero cell is
            ' at A=25, matching 28 − 3.
            If A = 13 And T = 3 Then
                R = 0.0
            End If
            If A = 14 And T = 3 Then
                R = 0.0
            End If
            If A = 15 And T = 3 Then
                R = 0.0
            End If
            If A = 16 And T = 3 Then
                R = 0.0
            End If
            If A = 17 And T = 3 Then
                R = 0.0
            End If
            If A = 18 And T = 3 Then
                R = 0.0
            End If
            If A = 19 And T = 3 Then
                R = 0.0
            End If
            If A = 20 And T = 3 Then
                R = 0.0
            End If
            If A = 21 And T = 3 Then
                R = 0.0
            End If
            If A = 22 And T = 3 Then
                R = 0.0
            End If
            If A = 23 And T = 3 Then
                R = 0.0
            End If
            If A = 24 And T = 3 Then
                R = 0.0
            End If
            ' T=3 starts at 0.25 rather than 0.2, and rows 25 through 33 all give 0.25 (nine rows)
            ' before A=34 moves to 0.3. Comparing columns at one row shows the values growing with
            ' T. A=30 gives 0.2 for T=1, 0.25 for T=2 and 0.25 for T=3. A=40 gives 0.3, 0.3 and
            ' 0.35.
            If A = 25 And T = 3 Then
                R = 0.25
            End If
            If A = 26 And T = 3 Then
                R = 0.25
            End If
            If A = 27 And T = 3 Then
                R = 0.25
            End If
            If A = 28 And T = 3 Then
                R = 0.25
            End If
            If A = 29 And T = 3 Then
                R = 0.25
            End If
            If A = 30 And T = 3 Then
                R = 0.25
            End If
            If A = 31 And T = 3 Then
                R = 0.25
            End If
            If A = 32 And T = 3 Then
                R = 0.25
            End If
            If A = 33 And T = 3 Then
                R = 0.25
            End If
            If A = 34 And T = 3 Then
                R = 0.3
            End If
            If A = 35 And T = 3 Then
                R = 0.3
            End If
            If A = 36 And T = 3 Then
                R = 0.3
            End If
            If A = 37 And T = 3 Then
                R = 0.3
            End If
            If A = 38 And T = 3 Then
                R = 0.35
            End If
            If A = 39 And T = 3 Then
                R = 0.35
            End If
            If A = 40 And T = 3 Then
                R = 0.35
            End If
            If A = 41 And T = 3 Then
                R = 0.4
            End If
            If A = 42 And T = 3 Then
                R = 0.4
            End If
            If A = 43 And T = 3 Then
                R = 0.45
            End If
            If A = 44 And T = 3 Then
                R = 0.45
            End If
            ' From A=45 the T=3 values step up almost every row: 45 gives 0.5, 46 gives 0.55, 47
            ' gives 0.6, 48 and 49 both give 0.65, and 50 gives 0.7. The run from 50 to 58 then
            ' rises by 0.05 per row, so A=58 gives 0.7 + 8 × 0.05 = 1.1.
            If A = 45 And T = 3 Then
                R = 0.5
            End If
            If A = 46 And T = 3 Then
                R = 0.55
            End If
            If A = 47 And T = 3 Then
                R = 0.6
            End If
            If A = 48 And T = 3 Then
                R = 0.65
            End If
            If A = 49 And T = 3 Then
                R = 0.65
            End If
            If A = 50 And T = 3 Then
                R = 0.7
            End If
            If A = 51 And T = 3 Then
                R = 0.75
            End If
            If A = 52 And T = 3 Then
                R = 0.8
            End If
            If A = 53 And T = 3 Then
                R = 0.85
            End If
            If A = 54 And T = 3 Then
                R = 0.9
            End If
            If A = 55 And T = 3 Then
                R = 0.95
            End If
            If A = 56 And T = 3 Then
                R = 1.0
            End If
            If A = 57 And T = 3 Then
                R = 1.05
            End If
            If A = 58 And T = 3 Then
                R = 1.1
            End If
            ' The last four nonzero T=3 rows take larger jumps: from 1.1 at 58 to 1.2 at 59, then
            ' 1.25 at 60, 1.3 at 61 and 1.4 at 62. A=62 is the last nonzero row because 62 + 3 =
            ' 65. From A=63 onward, seven rows return 0.0.
            If A = 59 And T = 3 Then
                R = 1.2
            End If
            If A = 60 And T = 3 Then
                R = 1.25
            End If
            If A = 61 And T = 3 Then
                R = 1.3
            End If
            If A = 62 And T = 3 Then
                R = 1.4
            End If
            If A = 63 And T = 3 Then
                R = 0.0
            End If
            If A = 64 And T = 3 Then
                R = 0.0
            End If
            If A = 65 And T = 3 Then
                R = 0.0
            End If
            If A = 66 And T = 3 Then
                R = 0.0
            End If
            If A = 67 And T = 3 Then
                R = 0.0
            End If
            If A = 68 And T = 3 Then
                R = 0.0
            End If
            If A = 69 And T = 3 Then
                R = 0.0
            End If
            ' Block for T=4, with eleven leading zero rows (13 to 23). The nonzero run starts at
            ' A=24 (28 − 4) and ends at A=61 (65 − 4).
            If A = 13 And T = 4 Then
                R = 0.0
            End If
            If A = 14 And T = 4 Then
                R = 0.0
            End If
            If A = 15 And T = 4 Then
                R = 0.0
            End If
            If A = 16 And T = 4 Then
                R = 0.0
            End If
            If A = 17 And T = 4 Then
                R = 0.0
            End If
            If A = 18 And T = 4 Then
                R = 0.0
            End If
            If A = 19 And T = 4 Then
                R = 0.0
            End If
            If A = 20 And T = 4 Then
                R = 0.0
            End If
            If A = 21 And T = 4 Then
                R = 0.0
            End If
            If A = 22 And T = 4 Then
                R = 0.0
            End If
            If A = 23 And T = 4 Then
                R = 0.0
            End If
            ' T=4 opens at 0.25 for six rows (24 to 29) and then holds 0.3 for six rows (30 to
            ' 35). After that, 0.35 holds for rows 36 to 38 and 0.4 for rows 39 and 40.
            If A = 24 And T = 4 Then
                R = 0.25
            End If
            If A = 25 And T = 4 Then
                R = 0.25
            End If
            If A = 26 And T = 4 Then
                R = 0.25
            End If
            If A = 27 And T = 4 Then
                R = 0.25
            End If
            If A = 28 And T = 4 Then
                R = 0.25
            End If
            If A = 29 And T = 4 Then
                R = 0.25
            End If
            If A = 30 And T = 4 Then
                R = 0.3
            End If
            If A = 31 And T = 4 Then
                R = 0.3
            End If
            If A = 32 And T = 4 Then
                R = 0.3
            End If
            If A = 33 And T = 4 Then
                R = 0.3
            End If
            If A = 34 And T = 4 Then
                R = 0.3
            End If
            If A = 35 And T = 4 Then
                R = 0.3
            End If
            If A = 36 And T = 4 Then
                R = 0.35
            End If
            If A = 37 And T = 4 Then
                R = 0.35
            End If
            If A = 38 And T = 4 Then
                R = 0.35
            End If
            If A = 39 And T = 4 Then
                R = 0.4
            End If
            If A = 40 And T = 4 Then
                R = 0.4
            End If
            ' From A=41 the T=4 column rises faster than T=3 at the same row. A=45 gives 0.6 here
            ' against 0.5 for T=3, and A=55 gives 1.15 here against 0.95. Between A=44 (0.55) and
            ' A=54 (1.05) the step is a steady 0.05 per row, so 0.55 + 10 × 0.05 = 1.05.
            If A = 41 And T = 4 Then
                R = 0.45
            End If
            If A = 42 And T = 4 Then
                R = 0.5
            End If
            If A = 43 And T = 4 Then
                R = 0.5
            End If
            If A = 44 And T = 4 Then
                R = 0.55
            End If
            If A = 45 And T = 4 Then
                R = 0.6
            End If
            If A = 46 And T = 4 Then
                R = 0.65
            End If
            If A = 47 And T = 4 Then
                R = 0.7
            End If
            If A = 48 And T = 4 Then
                R = 0.75
            End If
            If A = 49 And T = 4 Then
                R = 0.8
            End If
            If A = 50 And T = 4 Then
                R = 0.85
            End If
            If A = 51 And T = 4 Then
                R = 0.9
            End If
            If A = 52 And T = 4 Then
                R = 0.95
            End If
            If A = 53 And T = 4 Then
                R = 1.0
            End If
            If A = 54 And T = 4 Then
                R = 1.05
            End If
            ' Past A=54 the T=4 steps mix 0.1 and 0.05: 1.15, 1.2, 1.25, 1.35, 1.4 and 1.5 for
            ' rows 55 to 60. The run ends at 1.55 for A=61, the last nonzero T=4 row.
            If A = 55 And T = 4 Then
                R = 1.15
            End If
            If A = 56 And T = 4 Then
                R = 1.2
            End If
            If A = 57 And T = 4 Then
                R = 1.25
            End If
            If A = 58 And T = 4 Then
                R = 1.35
            End If
            If A = 59 And T = 4 Then
                R = 1.4
            End If
            If A = 60 And T = 4 Then
                R = 1.5
            End If
            If A = 61 And T = 4 Then
                R = 1.55
            End If
            ' Rows 62 to 69 for T=4 are all 0.0, eight rows in all, since A+T is 66 or more here.
            ' Any change that moves the nonzero window must keep this boundary consistent with the
            ' other blocks, or the A+T rule stops holding.
            If A = 62 And T = 4 Then
                R = 0.0
            End If
            If A = 63 And T = 4 Then
                R = 0.0
            End If
            If A = 64 And T = 4 Then
                R = 0.0
            End If
            If A = 65 And T = 4 Then
                R = 0.0
            End If
            If A = 66 And T = 4 Then
                R = 0.0
            End If
            If A = 67 And T = 4 Then
                R = 0.0
            End If
            If A = 68 And T = 4 Then
                R = 0.0
            End If
            If A = 69 And T = 4 Then
                R = 0.0
            End If
            ' Block for T=5, with ten leading zero rows (13 to 22). The nonzero run spans A=23 to
            ' A=60.
            If A = 13 And T = 5 Then
                R = 0.0
            End If
            If A = 14 And T = 5 Then
                R = 0.0
            End If
            If A = 15 And T = 5 Then
                R = 0.0
            End If
            If A = 16 And T = 5 Then
                R = 0.0
            End If
            If A = 17 And T = 5 Then
                R = 0.0
            End If
            If A = 18 And T = 5 Then
                R = 0.0
            End If
            If A = 19 And T = 5 Then
                R = 0.0
            End If
            If A = 20 And T = 5 Then
                R = 0.0
            End If
            If A = 21 And T = 5 Then
                R = 0.0
            End If
            If A = 22 And T = 5 Then
                R = 0.0
            End If
            ' T=5 holds 0.25 for only two rows (23 and 24) and then 0.3 for eight rows, 25 through
            ' 32. A=24 gives 0.25 for both T=5 and T=4. A=25 splits them: 0.3 for T=5 against 0.25
            ' for T=4.
            If A = 23 And T = 5 Then
                R = 0.25
            End If
            If A = 24 And T = 5 Then
                R = 0.25
            End If
            If A = 25 And T = 5 Then
                R = 0.3
            End If
            If A = 26 And T = 5 Then
                R = 0.3
            End If
            If A = 27 And T = 5 Then
                R = 0.3
            End If
            If A = 28 And T = 5 Then
                R = 0.3
            End If
            If A = 29 And T = 5 Then
                R = 0.3
            End If
            If A = 30 And T = 5 Then
                R = 0.3
            End If
            If A = 31 And T = 5 Then
                R = 0.3
            End If
            If A = 32 And T = 5 Then
                R = 0.3
            End If
            If A = 33 And T = 5 Then
                R = 0.35
            End If
            If A = 34 And T = 5 Then
                R = 0.35
            End If
            If A = 35 And T = 5 Then
                R = 0.35
            End If
            If A = 36 And T = 5 Then
                R = 0.4
            End If
            If A = 37 And T = 5 Then
                R = 0.4
            End If
            If A = 38 And T = 5 Then
                R = 0.4
            End If
            If A = 39 And T = 5 Then
                R = 0.45
            End If
            If A = 40 And T = 5 Then
                R = 0.5
            End If
            If A = 41 And T = 5 Then
                R = 0.5
            End If
            If A = 42 And T = 5 Then
                R = 0.55
            End If
            If A = 43 And T = 5 Then
                R = 0.6
            End If
            If A = 44 And T = 5 Then
                R = 0.65
            End If
            If A = 45 And T = 5 Then
                R = 0.7
            End If
            If A = 46 And T = 5 Then
                R = 0.75
            End If
            If A = 47 And T = 5 Then
                R = 0.8
            End If
            If A = 48 And T = 5 Then
                R = 0.85
            End If
            If A = 49 And T = 5 Then
                R = 0.9
            End If
            ' A=50,T=5 gives 1.0, a jump of 0.1 from 0.9 at A=49. From here to A=60 the T=5 steps
            ' mix 0.05 and 0.1: 1.05, 1.1, 1.2, 1.25, 1.3, 1.4, 1.5, 1.55 and 1.65. The run ends
            ' at 1.75 for A=60, the last nonzero row since 60 + 5 = 65.
            If A = 50 And T = 5 Then
                R = 1.0
            End If
            If A = 51 And T = 5 Then
                R = 1.05
            End If
            If A = 52 And T = 5 Then
                R = 1.1
            End If
            If A = 53 And T = 5 Then
                R = 1.2
            End If
            If A = 54 And T = 5 Then
                R = 1.25
            End If
            If A = 55 And T = 5 Then
                R = 1.3
            End If
            If A = 56 And T = 5 Then
                R = 1.4
            End If
            If A = 57 And T = 5 Then
                R = 1.5
            End If
            If A = 58 And T = 5 Then
                R = 1.55
            End If
            If A = 59 And T = 5 Then
                R = 1.65
            End If
            If A = 60 And T = 5 Then
                R = 1.75
            End If
            ' Nine trailing zero rows for T=5, 61 through 69, all outside the A+T range of 28 to
            ' 65.
            If A = 61 And T = 5 Then
                R = 0.0
            End If
            If A = 62 And T = 5 Then
                R = 0.0
            End If
            If A = 63 And T = 5 Then
                R = 0.0
            End If
            If A = 64 And T = 5 Then
                R = 0.0
            End If
            If A = 65 And T = 5 Then
                R = 0.0
            End If
            If A = 66 And T = 5 Then
                R = 0.0
            End If
            If A = 67 And T = 5 Then
                R = 0.0
            End If
            If A = 68 And T = 5 Then
                R = 0.0
            End If
            If A = 69 And T = 5 Then
                R = 0.0
            End If
            ' Block for T=6, with nine leading zero rows (13 to 21). The first nonzero value, 0.3,
            ' appears at A=22 and the last, 1.9, at A=59.
            If A = 13 And T = 6 Then
                R = 0.0
            End If
            If A = 14 And T = 6 Then
                R = 0.0
            End If
            If A = 15 And T = 6 Then
                R = 0.0
            End If
            If A = 16 And T = 6 Then
                R = 0.0
            End If
            If A = 17 And T = 6 Then
                R = 0.0
            End If
            If A = 18 And T = 6 Then
                R = 0.0
            End If
            If A = 19 And T = 6 Then
                R = 0.0
            End If
            If A = 20 And T = 6 Then
                R = 0.0
            End If
            If A = 21 And T = 6 Then
                R = 0.0
            End If
            ' T=6 holds 0.3 for eight rows, 22 through 29, then 0.35 for rows 30 to 33 and 0.4 for
            ' rows 34 to 36. Worked lookup: A=31,T=6 fails every test in the earlier blocks
            ' because T differs, matches only the 0.35 test in this block, and returns 0.35.
            If A = 22 And T = 6 Then
                R = 0.3
            End If
            If A = 23 And T = 6 Then
                R = 0.3
            End If
            If A = 24 And T = 6 Then
                R = 0.3
            End If
            If A = 25 And T = 6 Then
                R = 0.3
            End If
            If A = 26 And T = 6 Then
                R = 0.3
            End If
            If A = 27 And T = 6 Then
                R = 0.3
            End If
            If A = 28 And T = 6 Then
                R = 0.3
            End If
            If A = 29 And T = 6 Then
                R = 0.3
            End If
            If A = 30 And T = 6 Then
                R = 0.35
            End If
            If A = 31 And T = 6 Then
                R = 0.35
            End If
            If A = 32 And T = 6 Then
                R = 0.35
            End If
            If A = 33 And T = 6 Then
                R = 0.35
            End If
            If A = 34 And T = 6 Then
                R = 0.4
            End If
            If A = 35 And T = 6 Then
                R = 0.4
            End If
            If A = 36 And T = 6 Then
                R = 0.4
            End If
            If A = 37 And T = 6 Then
                R = 0.45
            End If
            If A = 38 And T = 6 Then
                R = 0.45
            End If
            If A = 39 And T = 6 Then
                R = 0.5
            End If
            If A = 40 And T = 6 Then
                R = 0.55
            End If
            If A = 41 And T = 6 Then
                R = 0.6
            End If
            If A = 42 And T = 6 Then
                R = 0.65
            End If
            If A = 43 And T = 6 Then
                R = 0.7
            End If
            If A = 44 And T = 6 Then
                R = 0.75
            End If
            If A = 45 And T = 6 Then
                R = 0.8
            End If
            If A = 46 And T = 6 Then
                R = 0.85
            End If
            If A = 47 And T = 6 Then
                R = 0.9
            End If
            ' A=48,T=6 is the first T=6 row at or above 1.0, a 0.1 step from 0.9 at A=47. Near the
            ' end the steps reach 0.1 per row: 1.25 at 52, 1.35 at 53, 1.45 at 54 and 1.5 at 55.
            ' Rows 56 through 59 then give 1.6, 1.7, 1.8 and 1.9.
            If A = 48 And T = 6 Then
                R = 1.0
            End If
            If A = 49 And T = 6 Then
                R = 1.05
            End If
            If A = 50 And T = 6 Then
                R = 1.1
            End If
            If A = 51 And T = 6 Then
                R = 1.2
            End If
            If A = 52 And T = 6 Then
                R = 1.25
            End If
            If A = 53 And T = 6 Then
                R = 1.35
            End If
            If A = 54 And T = 6 Then
                R = 1.45
            End If
            If A = 55 And T = 6 Then
                R = 1.5
            End If
            If A = 56 And T = 6 Then
                R = 1.6
            End If
            If A = 57 And T = 6 Then
                R = 1.7
            End If
            If A = 58 And T = 6 Then
                R = 1.8
            End If
            If A = 59 And T = 6 Then
                R = 1.9
            End If
            ' Ten trailing zero rows for T=6, 60 through 69, since 60 + 6 = 66 is past the limit
            ' of 65.
            If A = 60 And T = 6 Then
                R = 0.0
            End If
            If A = 61 And T = 6 Then
                R = 0.0
            End If
            If A = 62 And T = 6 Then
                R = 0.0
            End If
            If A = 63 And T = 6 Then
                R = 0.0
            End If
            If A = 64 And T = 6 Then
                R = 0.0
            End If
            If A = 65 And T = 6 Then
                R = 0.0
            End If
            If A = 66 And T = 6 Then
                R = 0.0
            End If
            If A = 67 And T = 6 Then
                R = 0.0
            End If
            If A = 68 And T = 6 Then
                R = 0.0
            End If
            If A = 69 And T = 6 Then
                R = 0.0
            End If
            ' Block for T=7, with eight leading zero rows (13 to 20). The nonzero run spans A=21
            ' to A=58.
            If A = 13 And T = 7 Then
                R = 0.0
            End If
            If A = 14 And T = 7 Then
                R = 0.0
            End If
            If A = 15 And T = 7 Then
                R = 0.0
            End If
            If A = 16 And T = 7 Then
                R = 0.0
            End If
            If A = 17 And T = 7 Then
                R = 0.0
            End If
            If A = 18 And T = 7 Then
                R = 0.0
            End If
            If A = 19 And T = 7 Then
                R = 0.0
            End If
            If A = 20 And T = 7 Then
                R = 0.0
            End If
            ' T=7 opens with 0.3 for five rows (21 to 25), then 0.35 for six rows (26 to 31).
            ' Compared with T=6, A=22 gives 0.3 in both blocks. A=26 gives 0.35 here but 0.3 for
            ' T=6.
            If A = 21 And T = 7 Then
                R = 0.3
            End If
            If A = 22 And T = 7 Then
                R = 0.3
            End If
            If A = 23 And T = 7 Then
                R = 0.3
            End If
            If A = 24 And T = 7 Then
                R = 0.3
            End If
            If A = 25 And T = 7 Then
                R = 0.3
            End If
            If A = 26 And T = 7 Then
                R = 0.35
            End If
            If A = 27 And T = 7 Then
                R = 0.35
            End If
            If A = 28 And T = 7 Then
                R = 0.35
            End If
            If A = 29 And T = 7 Then
                R = 0.35
            End If
            If A = 30 And T = 7 Then
                R = 0.35
            End If
            If A = 31 And T = 7 Then
                R = 0.35
            End If
            If A = 32 And T = 7 Then
                R = 0.4
            End If
            If A = 33 And T = 7 Then
                R = 0.4
            End If
            If A = 34 And T = 7 Then
                R = 0.4
            End If
            If A = 35 And T = 7 Then
                R = 0.45
            End If
            If A = 36 And T = 7 Then
                R = 0.45
            End If
            If A = 37 And T = 7 Then
                R = 0.5
            End If
            If A = 38 And T = 7 Then
                R = 0.55
            End If
            If A = 39 And T = 7 Then
                R = 0.6
            End If
            If A = 40 And T = 7 Then
                R = 0.6
            End If
            If A = 41 And T = 7 Then
                R = 0.65
            End If
            If A = 42 And T = 7 Then
                R = 0.7
            End If
            ' At A=43 the T=7 column jumps by 0.1, from 0.7 to 0.8, the first 0.1 step in this
            ' block; every earlier change is 0.05. Later values are 1.05 at 47, 1.15 at 48, 1.3 at
            ' 50 and 1.4 at 51. The gaps keep widening toward A=58.
            If A = 43 And T = 7 Then
                R = 0.8
            End If
            If A = 44 And T = 7 Then
                R = 0.85
            End If
            If A = 45 And T = 7 Then
                R = 0.9
            End If
            If A = 46 And T = 7 Then
                R = 0.95
            End If
            If A = 47 And T = 7 Then
                R = 1.05
            End If
            If A = 48 And T = 7 Then
                R = 1.15
            End If
            If A = 49 And T = 7 Then
                R = 1.2
            End If
            If A = 50 And T = 7 Then
                R = 1.3
            End If
            If A = 51 And T = 7 Then
                R = 1.4
            End If
            If A = 52 And T = 7 Then
                R = 1.45
            End If
            If A = 53 And T = 7 Then
                R = 1.55
            End If
            If A = 54 And T = 7 Then
                R = 1.65
            End If
            If A = 55 And T = 7 Then
                R = 1.75
            End If
            If A = 56 And T = 7 Then
                R = 1.85
            End If
            If A = 57 And T = 7 Then
                R = 1.95
            End If
            ' A=58,T=7 gives 2.1, the first value above 2.0 met in block order, and the last
            ' nonzero T=7 row since 58 + 7 = 65. From A=59 the block returns 0.0 for eleven rows.
            If A = 58 And T = 7 Then
                R = 2.1
            End If
            If A = 59 And T = 7 Then
                R = 0.0
            End If
            If A = 60 And T = 7 Then
                R = 0.0
            End If
            If A = 61 And T = 7 Then
                R = 0.0
            End If
            If A = 62 And T = 7 Then
                R = 0.0
            End If
            If A = 63 And T = 7 Then
                R = 0.0
            End If
            If A = 64 And T = 7 Then
                R = 0.0
            End If
            If A = 65 And T = 7 Then
                R = 0.0
            End If
            If A = 66 And T = 7 Then
                R = 0.0
            End If
            If A = 67 And T = 7 Then
                R = 0.0
            End If
            If A = 68 And T = 7 Then
                R = 0.0
            End If
            If A = 69 And T = 7 Then
                R = 0.0
            End If
            ' Block for T=8, with seven leading zero rows (13 to 19). The nonzero run spans A=20
            ' through A=57.
            If A = 13 And T = 8 Then
                R = 0.0
            End If
            If A = 14 And T = 8 Then
                R = 0.0
            End If
            If A = 15 And T = 8 Then
                R = 0.0
            End If
            If A = 16 And T = 8 Then
                R = 0.0
            End If
            If A = 17 And T = 8 Then
                R = 0.0
            End If
            If A = 18 And T = 8 Then
                R = 0.0
            End If
            If A = 19 And T = 8 Then
                R = 0.0
            End If
            ' T=8 starts at 0.35 and keeps it for nine rows, 20 through 28. It then holds 0.4 for
            ' rows 29 to 31 and 0.45 for rows 32 to 34. Worked lookup: A=28,T=8 gives 0.35, but
            ' one row on, A=29 gives 0.4.
            If A = 20 And T = 8 Then
                R = 0.35
            End If
            If A = 21 And T = 8 Then
                R = 0.35
            End If
            If A = 22 And T = 8 Then
                R = 0.35
            End If
            If A = 23 And T = 8 Then
                R = 0.35
            End If
            If A = 24 And T = 8 Then
                R = 0.35
            End If
            If A = 25 And T = 8 Then
                R = 0.35
            End If
            If A = 26 And T = 8 Then
                R = 0.35
            End If
            If A = 27 And T = 8 Then
                R = 0.35
            End If
            If A = 28 And T = 8 Then
                R = 0.35
            End If
            If A = 29 And T = 8 Then
                R = 0.4
            End If
            If A = 30 And T = 8 Then
                R = 0.4
            End If
            If A = 31 And T = 8 Then
                R = 0.4
            End If
            If A = 32 And T = 8 Then
                R = 0.45
            End If
            If A = 33 And T = 8 Then
                R = 0.45
            End If
            If A = 34 And T = 8 Then
                R = 0.45
            End If
            If A = 35 And T = 8 Then
                R = 0.5
            End If
            If A = 36 And T = 8 Then
                R = 0.55
            End If
            If A = 37 And T = 8 Then
                R = 0.55
            End If
            If A = 38 And T = 8 Then
                R = 0.6
            End If
            If A = 39 And T = 8 Then
                R = 0.65
            End If
            If A = 40 And T = 8 Then
                R = 0.7
            End If
            If A = 41 And T = 8 Then
                R = 0.75
            End If
            If A = 42 And T = 8 Then
                R = 0.8
            End If
            ' From A=43 the T=8 values are 0.9, 0.95, 1.05, 1.1 and 1.2, mixing steps of 0.05 and
            ' 0.1. From A=47 (1.2) to A=55 (2.0) the step is a steady 0.1 per row, so 1.2 + 8 ×
            ' 0.1 = 2.0.
            If A = 43 And T = 8 Then
                R = 0.9
            End If
            If A = 44 And T = 8 Then
                R = 0.95
            End If
            If A = 45 And T = 8 Then
                R = 1.05
            End If
            If A = 46 And T = 8 Then
                R = 1.1
            End If
            If A = 47 And T = 8 Then
                R = 1.2
            End If
            If A = 48 And T = 8 Then
                R = 1.3
            End If
            If A = 49 And T = 8 Then
                R = 1.4
            End If
            If A = 50 And T = 8 Then
                R = 1.5
            End If
            If A = 51 And T = 8 Then
                R = 1.6
            End If
            If A = 52 And T = 8 Then
                R = 1.7
            End If
            If A = 53 And T = 8 Then
                R = 1.8
            End If
            If A = 54 And T = 8 Then
                R = 1.9
            End If
            If A = 55 And T = 8 Then
                R = 2.0
            End If
            ' The last two nonzero T=8 rows are 2.15 at A=56 and 2.25 at A=57. From A=58 onward,
            ' twelve rows return 0.0.
            If A = 56 And T = 8 Then
                R = 2.15
            End If
            If A = 57 And T = 8 Then
                R = 2.25
            End If
            If A = 58 And T = 8 Then
                R = 0.0
            End If
            If A = 59 And T = 8 Then
                R = 0.0
            End If
            If A = 60 And T = 8 Then
                R = 0.0
            End If
            If A = 61 And T = 8 Then
                R = 0.0
            End If
            If A = 62 And T = 8 Then
                R = 0.0
            End If
            If A = 63 And T = 8 Then
                R = 0.0
            End If
            If A = 64 And T = 8 Then
                R = 0.0
            End If
            If A = 65 And T = 8 Then
                R = 0.0
            End If
            If A = 66 And T = 8 Then
                R = 0.0
            End If
            If A = 67 And T = 8 Then
                R = 0.0
            End If
            If A = 68 And T = 8 Then
                R = 0.0
            End If
            If A = 69 And T = 8 Then
                R = 0.0
            End If
            ' Block for T=9, with six leading zero rows (13 to 18). The nonzero run spans A=19 to
            ' A=56.
            If A = 13 And T = 9 Then
                R = 0.0
            End If
            If A = 14 And T = 9 Then
                R = 0.0
            End If
            If A = 15 And T = 9 Then
                R = 0.0
            End If
            If A = 16 And T = 9 Then
                R = 0.0
            End If
            If A = 17 And T = 9 Then
                R = 0.0
            End If
            If A = 18 And T = 9 Then
                R = 0.0
            End If
            ' T=9 opens at 0.35 for six rows (19 to 24) and 0.4 for five rows (25 to 29). It then
            ' moves up in 0.05 steps, each held for two rows, until 0.55 at A=35. Worked lookup:
            ' A=27,T=9 returns 0.4, while A=27,T=8 returns 0.35.
            If A = 19 And T = 9 Then
                R = 0.35
            End If
            If A = 20 And T = 9 Then
                R = 0.35
            End If
            If A = 21 And T = 9 Then
                R = 0.35
            End If
            If A = 22 And T = 9 Then
                R = 0.35
            End If
            If A = 23 And T = 9 Then
                R = 0.35
            End If
            If A = 24 And T = 9 Then
                R = 0.35
            End If
            If A = 25 And T = 9 Then
                R = 0.4
            End If
            If A = 26 And T = 9 Then
                R = 0.4
            End If
            If A = 27 And T = 9 Then
                R = 0.4
            End If
            If A = 28 And T = 9 Then
                R = 0.4
            End If
            If A = 29 And T = 9 Then
                R = 0.4
            End If
            If A = 30 And T = 9 Then
                R = 0.45
            End If
            If A = 31 And T = 9 Then
                R = 0.45
            End If
            If A = 32 And T = 9 Then
                R = 0.5
            End If
            If A = 33 And T = 9 Then
                R = 0.5
            End If
            If A = 34 And T = 9 Then
                R = 0.55
            End If
            If A = 35 And T = 9 Then
                R = 0.55
            End If
            If A = 36 And T = 9 Then
                R = 0.6
            End If
            If A = 37 And T = 9 Then
                R = 0.65
            End If
            If A = 38 And T = 9 Then
                R = 0.7
            End If
            If A = 39 And T = 9 Then
                R = 0.75
            End If
            If A = 40 And T = 9 Then
                R = 0.8
            End If
            If A = 41 And T = 9 Then
                R = 0.85
            End If
            ' A=42,T=9 gives 0.95, a 0.1 jump from 0.85. From A=43 (1.0) to A=51 (1.8) the step is
            ' 0.1 per row: 1.0 + 8 × 0.1 = 1.8. After that the steps are 0.15 or 0.1, giving 1.95,
            ' 2.05, 2.2, 2.35 and finally 2.5 at A=56.
            If A = 42 And T = 9 Then
                R = 0.95
            End If
            If A = 43 And T = 9 Then
                R = 1.0
            End If
            If A = 44 And T = 9 Then
                R = 1.1
            End If
            If A = 45 And T = 9 Then
                R = 1.2
            End If
            If A = 46 And T = 9 Then
                R = 1.3
            End If
            If A = 47 And T = 9 Then
                R = 1.4
            End If
            If A = 48 And T = 9 Then
                R = 1.5
            End If
            If A = 49 And T = 9 Then
                R = 1.6
            End If
            If A = 50 And T = 9 Then
                R = 1.7
            End If
            If A = 51 And T = 9 Then
                R = 1.8
            End If
            If A = 52 And T = 9 Then
                R = 1.95
            End If
            If A = 53 And T = 9 Then
                R = 2.05
            End If
            If A = 54 And T = 9 Then
                R = 2.2
            End If
            If A = 55 And T = 9 Then
                R = 2.35
            End If
            If A = 56 And T = 9 Then
                R = 2.5
            End If
            ' Thirteen trailing zero rows for T=9, 57 through 69, because 57 + 9 = 66 lies past
            ' the A+T limit of 65.
            If A = 57 And T = 9 Then
                R = 0.0
            End If
            If A = 58 And T = 9 Then
                R = 0.0
            End If
            If A = 59 And T = 9 Then
                R = 0.0
            End If
            If A = 60 And T = 9 Then
                R = 0.0
            End If
            If A = 61 And T = 9 Then
                R = 0.0
            End If
            If A = 62 And T = 9 Then
                R = 0.0
            End If
            If A = 63 And T = 9 Then
                R = 0.0
            End If
            If A = 64 And T = 9 Then
                R = 0.0
            End If
            If A = 65 And T = 9 Then
                R = 0.0
            End If
            If A = 66 And T = 9 Then
                R = 0.0
            End If
            If A = 67 And T = 9 Then
                R = 0.0
            End If
            If A = 68 And T = 9 Then
                R = 0.0
            End If
            If A = 69 And T = 9 Then
                R = 0.0
            End If
            ' Block for T=10, with five leading zero rows (13 to 17). The nonzero run spans A=18
            ' to A=55.
            If A = 13 And T = 10 Then
                R = 0.0
            End If
            If A = 14 And T = 10 Then
                R = 0.0
            End If
            If A = 15 And T = 10 Then
                R = 0.0
            End If
            If A = 16 And T = 10 Then
                R = 0.0
            End If
            If A = 17 And T = 10 Then
                R = 0.0
            End If
            ' A=18,T=10 is the only 0.35 cell in this block. Rows 19 to 25 then hold 0.4 for seven
            ' rows, and 0.45 follows for rows 26 to 29.
            If A = 18 And T = 10 Then
                R = 0.35
            End If
            If A = 19 And T = 10 Then
                R = 0.4
            End If
            If A = 20 And T = 10 Then
                R = 0.4
            End If
            If A = 21 And T = 10 Then
                R = 0.4
            End If
            If A = 22 And T = 10 Then
                R = 0.4
            End If
            If A = 23 And T = 10 Then
                R = 0.4
            End If
            If A = 24 And T = 10 Then
                R = 0.4
            End If
            If A = 25 And T = 10 Then
                R = 0.4
            End If
            If A = 26 And T = 10 Then
                R = 0.45
            End If
            If A = 27 And T = 10 Then
                R = 0.45
            End If
            If A = 28 And T = 10 Then
                R = 0.45
            End If
            If A = 29 And T = 10 Then
                R = 0.45
            End If
            If A = 30 And T = 10 Then
                R = 0.5
            End If
            If A = 31 And T = 10 Then
                R = 0.5
            End If
            If A = 32 And T = 10 Then
                R = 0.55
            End If
            If A = 33 And T = 10 Then
                R = 0.55
            End If
            If A = 34 And T = 10 Then
                R = 0.6
            End If
            If A = 35 And T = 10 Then
                R = 0.65
            End If
            If A = 36 And T = 10 Then
                R = 0.7
            End If
            If A = 37 And T = 10 Then
                R = 0.75
            End If
            If A = 38 And T = 10 Then
                R = 0.8
            End If
            If A = 39 And T = 10 Then
                R = 0.85
            End If
            If A = 40 And T = 10 Then
                R = 0.9
            End If
            ' A=41,T=10 gives 1.0, and the next rows step by 0.1 or 0.05: 1.1, 1.15, 1.25, 1.35,
            ' 1.45 and 1.5. A=48 then jumps 0.2, from 1.5 to 1.7. That is the largest single-row
            ' step in the T=10 block.
            If A = 41 And T = 10 Then
                R = 1.0
            End If
            If A = 42 And T = 10 Then
                R = 1.1
            End If
            If A = 43 And T = 10 Then
                R = 1.15
            End If
            If A = 44 And T = 10 Then
                R = 1.25
            End If
            If A = 45 And T = 10 Then
                R = 1.35
            End If
            If A = 46 And T = 10 Then
                R = 1.45
            End If
            If A = 47 And T = 10 Then
                R = 1.5
            End If
            If A = 48 And T = 10 Then
                R = 1.7
            End If
            If A = 49 And T = 10 Then
                R = 1.85
            End If
            ' From A=50 (1.95) to A=55 (2.7) the T=10 column rises by exactly 0.15 per row: 1.95 +
            ' 5 × 0.15 = 2.7. A=55 is the last nonzero row, since 55 + 10 = 65.
            If A = 50 And T = 10 Then
                R = 1.95
            End If
            If A = 51 And T = 10 Then
                R = 2.1
            End If
            If A = 52 And T = 10 Then
                R = 2.25
            End If
            If A = 53 And T = 10 Then
                R = 2.4
            End If
            If A = 54 And T = 10 Then
                R = 2.55
            End If
            If A = 55 And T = 10 Then
                R = 2.7
            End If
            ' Fourteen trailing zero rows for T=10, 56 through 69.
            If A = 56 And T = 10 Then
                R = 0.0
            End If
            If A = 57 And T = 10 Then
                R = 0.0
            End If
            If A = 58 And T = 10 Then
                R = 0.0
            End If
            If A = 59 And T = 10 Then
                R = 0.0
            End If
            If A = 60 And T = 10 Then
                R = 0.0
            End If
            If A = 61 And T = 10 Then
                R = 0.0
            End If
            If A = 62 And T = 10 Then
                R = 0.0
            End If
            If A = 63 And T = 10 Then
                R = 0.0
            End If
            If A = 64 And T = 10 Then
                R = 0.0
            End If
            If A = 65 And T = 10 Then
                R = 0.0
            End If
            If A = 66 And T = 10 Then
                R = 0.0
            End If
            If A = 67 And T = 10 Then
                R = 0.0
            End If
            If A = 68 And T = 10 Then
                R = 0.0
            End If
            If A = 69 And T = 10 Then
                R = 0.0
            End If
            ' Block for T=11, with four leading zero rows (13 to 16). The nonzero run spans A=17
            ' to A=54.
            If A = 13 And T = 11 Then
                R = 0.0
            End If
            If A = 14 And T = 11 Then
                R = 0.0
            End If
            If A = 15 And T = 11 Then
                R = 0.0
            End If
            If A = 16 And T = 11 Then
                R = 0.0
            End If
            ' T=11 opens at 0.4 for five rows (17 to 21), then 0.45 for five rows (22 to 26) and
            ' 0.5 for three (27 to 29).
            If A = 17 And T = 11 Then
                R = 0.4
            End If
            If A = 18 And T = 11 Then
                R = 0.4
            End If
            If A = 19 And T = 11 Then
                R = 0.4
            End If
            If A = 20 And T = 11 Then
                R = 0.4
            End If
            If A = 21 And T = 11 Then
                R = 0.4
            End If
            If A = 22 And T = 11 Then
                R = 0.45
            End If
            If A = 23 And T = 11 Then
                R = 0.45
            End If
            If A = 24 And T = 11 Then
                R = 0.45
            End If
            If A = 25 And T = 11 Then
                R = 0.45
            End If
            If A = 26 And T = 11 Then
                R = 0.45
            End If
            If A = 27 And T = 11 Then
                R = 0.5
            End If
            If A = 28 And T = 11 Then
                R = 0.5
            End If
            If A = 29 And T = 11 Then
                R = 0.5
            End If
            If A = 30 And T = 11 Then
                R = 0.55
            End If
            If A = 31 And T = 11 Then
                R = 0.55
            End If
            If A = 32 And T = 11 Then
                R = 0.6
            End If
            If A = 33 And T = 11 Then
                R = 0.65
            End If
            If A = 34 And T = 11 Then
                R = 0.65
            End If
            If A = 35 And T = 11 Then
                R = 0.7
            End If
            If A = 36 And T = 11 Then
                R = 0.75
            End If
            ' A=37,T=11 jumps 0.1, from 0.75 to 0.85. Later values include 1.05 at 40, 1.2 at 42,
            ' 1.45 at 44, 1.8 at 47 and 2.2 at 50. The steps widen from 0.05 toward 0.2 as A
            ' rises.
            If A = 37 And T = 11 Then
                R = 0.85
            End If
            If A = 38 And T = 11 Then
                R = 0.9
            End If
            If A = 39 And T = 11 Then
                R = 0.95
            End If
            If A = 40 And T = 11 Then
                R = 1.05
            End If
            If A = 41 And T = 11 Then
                R = 1.15
            End If
            If A = 42 And T = 11 Then
                R = 1.2
            End If
            If A = 43 And T = 11 Then
                R = 1.3
            End If
            If A = 44 And T = 11 Then
                R = 1.45
            End If
            If A = 45 And T = 11 Then
                R = 1.55
            End If
            If A = 46 And T = 11 Then
                R = 1.65
            End If
            If A = 47 And T = 11 Then
                R = 1.8
            End If
            If A = 48 And T = 11 Then
                R = 1.95
            End If
            If A = 49 And T = 11 Then
                R = 2.1
            End If
            If A = 50 And T = 11 Then
                R = 2.2
            End If
            If A = 51 And T = 11 Then
                R = 2.4
            End If
            If A = 52 And T = 11 Then
                R = 2.55
            End If
            If A = 53 And T = 11 Then
                R = 2.7
            End If
            ' A=54,T=11 gives 2.9, the last nonzero T=11 row, a 0.2 climb from 2.7 at A=53. The
            ' fifteen rows 55 to 69 all return 0.0.
            If A = 54 And T = 11 Then
                R = 2.9
            End If
            If A = 55 And T = 11 Then
                R = 0.0
            End If
            If A = 56 And T = 11 Then
                R = 0.0
            End If
            If A = 57 And T = 11 Then
                R = 0.0
            End If
            If A = 58 And T = 11 Then
                R = 0.0
            End If
            If A = 59 And T = 11 Then
                R = 0.0
            End If
            If A = 60 And T = 11 Then
                R = 0.0
            End If
            If A = 61 And T = 11 Then
                R = 0.0
            End If
            If A = 62 And T = 11 Then
                R = 0.0
            End If
            If A = 63 And T = 11 Then
                R = 0.0
            End If
            If A = 64 And T = 11 Then
                R = 0.0
            End If
            If A = 65 And T = 11 Then
                R = 0.0
            End If
            If A = 66 And T = 11 Then
                R = 0.0
            End If
            If A = 67 And T = 11 Then
                R = 0.0
            End If
            If A = 68 And T = 11 Then
                R = 0.0
            End If
            If A = 69 And T = 11 Then
                R = 0.0
            End If
            ' Block for T=12, with three leading zero rows (13 to 15). The nonzero run spans A=16
            ' to A=53.
            If A = 13 And T = 12 Then
                R = 0.0
            End If
            If A = 14 And T = 12 Then
                R = 0.0
            End If
            If A = 15 And T = 12 Then
                R = 0.0
            End If
            ' T=12 holds 0.4 for only two rows (16 and 17), then 0.45 for six rows (18 to 23) and
            ' 0.5 for three (24 to 26). Worked lookup: A=17,T=12 returns 0.4, the same as
            ' A=17,T=11.
            If A = 16 And T = 12 Then
                R = 0.4
            End If
            If A = 17 And T = 12 Then
                R = 0.4
            End If
            If A = 18 And T = 12 Then
                R = 0.45
            End If
            If A = 19 And T = 12 Then
                R = 0.45
            End If
            If A = 20 And T = 12 Then
                R = 0.45
            End If
            If A = 21 And T = 12 Then
                R = 0.45
            End If
            If A = 22 And T = 12 Then
                R = 0.45
            End If
            If A = 23 And T = 12 Then
                R = 0.45
            End If
            If A = 24 And T = 12 Then
                R = 0.5
            End If
            If A = 25 And T = 12 Then
                R = 0.5
            End If
            If A = 26 And T = 12 Then
                R = 0.5
            End If
            If A = 27 And T = 12 Then
                R = 0.55
            End If
            If A = 28 And T = 12 Then
                R = 0.55
            End If
            If A = 29 And T = 12 Then
                R = 0.55
            End If
            If A = 30 And T = 12 Then
                R = 0.6
            End If
            If A = 31 And T = 12 Then
                R = 0.65
            End If
            If A = 32 And T = 12 Then
                R = 0.65
            End If
            If A = 33 And T = 12 Then
                R = 0.7
            End If
            If A = 34 And T = 12 Then
                R = 0.75
            End If
            If A = 35 And T = 12 Then
                R = 0.8
            End If
            If A = 36 And T = 12 Then
                R = 0.85
            End If
            ' From A=37 (0.95) the T=12 column climbs first by 0.05 or 0.1 and later by 0.15 or
            ' 0.2. It reaches 1.0 at 38, 1.5 at 43, 2.05 at 47 and 2.55 at 50, and ends at 3.1 for
            ' A=53, the last nonzero row.
            If A = 37 And T = 12 Then
                R = 0.95
            End If
            If A = 38 And T = 12 Then
                R = 1.0
            End If
            If A = 39 And T = 12 Then
                R = 1.1
            End If
            If A = 40 And T = 12 Then
                R = 1.2
            End If
            If A = 41 And T = 12 Then
                R = 1.3
            End If
            If A = 42 And T = 12 Then
                R = 1.4
            End If
            If A = 43 And T = 12 Then
                R = 1.5
            End If
            If A = 44 And T = 12 Then
                R = 1.6
            End If
            If A = 45 And T = 12 Then
                R = 1.75
            End If
            If A = 46 And T = 12 Then
                R = 1.9
            End If
            If A = 47 And T = 12 Then
                R = 2.05
            End If
            If A = 48 And T = 12 Then
                R = 2.2
            End If
            If A = 49 And T = 12 Then
                R = 2.35
            End If
            If A = 50 And T = 12 Then
                R = 2.55
            End If
            If A = 51 And T = 12 Then
                R = 2.7
            End If
            If A = 52 And T = 12 Then
                R = 2.9
            End If
            If A = 53 And T = 12 Then
                R = 3.1
            End If
            ' Sixteen trailing zero rows for T=12, 54 through 69.
            If A = 54 And T = 12 Then
                R = 0.0
            End If
            If A = 55 And T = 12 Then
                R = 0.0
            End If
            If A = 56 And T = 12 Then
                R = 0.0
            End If
            If A = 57 And T = 12 Then
                R = 0.0
            End If
            If A = 58 And T = 12 Then
                R = 0.0
            End If
            If A = 59 And T = 12 Then
                R = 0.0
            End If
            If A = 60 And T = 12 Then
                R = 0.0
            End If
            If A = 61 And T = 12 Then
                R = 0.0
            End If
            If A = 62 And T = 12 Then
                R = 0.0
            End If
            If A = 63 And T = 12 Then
                R = 0.0
            End If
            If A = 64 And T = 12 Then
                R = 0.0
            End If
            If A = 65 And T = 12 Then
                R = 0.0
            End If
            If A = 66 And T = 12 Then
                R = 0.0
            End If
            If A = 67 And T = 12 Then
                R = 0.0
            End If
            If A = 68 And T = 12 Then
                R = 0.0
            End If
            If A = 69 And T = 12 Then
                R = 0.0
            End If
            ' Block for T=13, with two leading zero rows (13 and 14). The nonzero run spans A=15
            ' to A=52.
            If A = 13 And T = 13 Then
                R = 0.0
            End If
            If A = 14 And T = 13 Then
                R = 0.0
            End If
            ' T=13 opens at 0.45 for five rows (15 to 19) and 0.5 for four (20 to 23). After that,
            ' 0.55 holds for rows 24 to 26.
            If A = 15 And T = 13 Then
                R = 0.45
            End If
            If A = 16 And T = 13 Then
                R = 0.45
            End If
            If A = 17 And T = 13 Then
                R = 0.45
            End If
            If A = 18 And T = 13 Then
                R = 0.45
            End If
            If A = 19 And T = 13 Then
                R = 0.45
            End If
            If A = 20 And T = 13 Then
                R = 0.5
            End If
            If A = 21 And T = 13 Then
                R = 0.5
            End If
            If A = 22 And T = 13 Then
                R = 0.5
            End If
            If A = 23 And T = 13 Then
                R = 0.5
            End If
            If A = 24 And T = 13 Then
                R = 0.55
            End If
            If A = 25 And T = 13 Then
                R = 0.55
            End If
            If A = 26 And T = 13 Then
                R = 0.55
            End If
            If A = 27 And T = 13 Then
                R = 0.6
            End If
            If A = 28 And T = 13 Then
                R = 0.6
            End If
            If A = 29 And T = 13 Then
                R = 0.65
            End If
            If A = 30 And T = 13 Then
                R = 0.65
            End If
            If A = 31 And T = 13 Then
                R = 0.7
            End If
            If A = 32 And T = 13 Then
                R = 0.75
            End If
            If A = 33 And T = 13 Then
                R = 0.8
            End If
            If A = 34 And T = 13 Then
                R = 0.85
            End If
            If A = 35 And T = 13 Then
                R = 0.9
            End If
            ' A=36,T=13 reaches 1.0, a 0.1 step from 0.9. From A=42 (1.55) the steps are 0.15:
            ' 1.7, 1.85, 2.0, 2.15 and 2.3. They then become 0.2: 2.5, 2.7, 2.9, 3.1 and 3.3 at
            ' A=52, so 2.3 + 5 × 0.2 = 3.3.
            If A = 36 And T = 13 Then
                R = 1.0
            End If
            If A = 37 And T = 13 Then
                R = 1.05
            End If
            If A = 38 And T = 13 Then
                R = 1.15
            End If
            If A = 39 And T = 13 Then
                R = 1.25
            End If
            If A = 40 And T = 13 Then
                R = 1.35
            End If
            If A = 41 And T = 13 Then
                R = 1.45
            End If
            If A = 42 And T = 13 Then
                R = 1.55
            End If
            If A = 43 And T = 13 Then
                R = 1.7
            End If
            If A = 44 And T = 13 Then
                R = 1.85
            End If
            If A = 45 And T = 13 Then
                R = 2.0
            End If
            If A = 46 And T = 13 Then
                R = 2.15
            End If
            If A = 47 And T = 13 Then
                R = 2.3
            End If
            If A = 48 And T = 13 Then
                R = 2.5
            End If
            If A = 49 And T = 13 Then
                R = 2.7
            End If
            If A = 50 And T = 13 Then
                R = 2.9
            End If
            If A = 51 And T = 13 Then
                R = 3.1
            End If
            If A = 52 And T = 13 Then
                R = 3.3
            End If
            ' Seventeen trailing zero rows for T=13, 53 through 69.
            If A = 53 And T = 13 Then
                R = 0.0
            End If
            If A = 54 And T = 13 Then
                R = 0.0
            End If
            If A = 55 And T = 13 Then
                R = 0.0
            End If
            If A = 56 And T = 13 Then
                R = 0.0
            End If
            If A = 57 And T = 13 Then
                R = 0.0
            End If
            If A = 58 And T = 13 Then
                R = 0.0
            End If
            If A = 59 And T = 13 Then
                R = 0.0
            End If
            If A = 60 And T = 13 Then
                R = 0.0
            End If
            If A = 61 And T = 13 Then
                R = 0.0
            End If
            If A = 62 And T = 13 Then
                R = 0.0
            End If
            If A = 63 And T = 13 Then
                R = 0.0
            End If
            If A = 64 And T = 13 Then
                R = 0.0
            End If
            If A = 65 And T = 13 Then
                R = 0.0
            End If
            If A = 66 And T = 13 Then
                R = 0.0
            End If
            If A = 67 And T = 13 Then
                R = 0.0
            End If
            If A = 68 And T = 13 Then
                R = 0.0
            End If
            If A = 69 And T = 13 Then
                R = 0.0
            End If
            ' Block for T=14. Only A=13 is a leading zero row, and the nonzero run spans A=14 to
            ' A=51.
            If A = 13 And T = 14 Then
                R = 0.0
            End If
            ' T=14 starts at 0.45 for two rows (14 and 15). It then holds 0.5 for four rows (16 to
            ' 19) and 0.55 for four (20 to 23).
            If A = 14 And T = 14 Then
                R = 0.45
            End If
            If A = 15 And T = 14 Then
                R = 0.45
            End If
            If A = 16 And T = 14 Then
                R = 0.5
            End If
            If A = 17 And T = 14 Then
                R = 0.5
            End If
            If A = 18 And T = 14 Then
                R = 0.5
            End If
            If A = 19 And T = 14 Then
                R = 0.5
            End If
            If A = 20 And T = 14 Then
                R = 0.55
            End If
            If A = 21 And T = 14 Then
                R = 0.55
            End If
            If A = 22 And T = 14 Then
                R = 0.55
            End If
            If A = 23 And T = 14 Then
                R = 0.55
            End If
            If A = 24 And T = 14 Then
                R = 0.6
            End If
            If A = 25 And T = 14 Then
                R = 0.6
            End If
            If A = 26 And T = 14 Then
                R = 0.6
            End If
            If A = 27 And T = 14 Then
                R = 0.65
            End If
            If A = 28 And T = 14 Then
                R = 0.65
            End If
            If A = 29 And T = 14 Then
                R = 0.7
            End If
            If A = 30 And T = 14 Then
                R = 0.75
            End If
            If A = 31 And T = 14 Then
                R = 0.8
            End If
            If A = 32 And T = 14 Then
                R = 0.85
            End If
            If A = 33 And T = 14 Then
                R = 0.9
            End If
            If A = 34 And T = 14 Then
                R = 0.95
            End If
            If A = 35 And T = 14 Then
                R = 1.05
            End If
            If A = 36 And T = 14 Then
                R = 1.1
            End If
            If A = 37 And T = 14 Then
                R = 1.2
            End If
            If A = 38 And T = 14 Then
                R = 1.3
            End If
            If A = 39 And T = 14 Then
                R = 1.4
            End If
            If A = 40 And T = 14 Then
                R = 1.5
            End If
            ' From A=41 (1.65) to A=45 (2.25) the T=14 step is 0.15 per row. From A=45 to A=49
            ' (3.05) it is 0.2, giving 2.25 + 4 × 0.2 = 3.05. The run ends with 3.3 at 50 and 3.5
            ' at 51, the last nonzero row.
            If A = 41 And T = 14 Then
                R = 1.65
            End If
            If A = 42 And T = 14 Then
                R = 1.8
            End If
            If A = 43 And T = 14 Then
                R = 1.95
            End If
            If A = 44 And T = 14 Then
                R = 2.1
            End If
            If A = 45 And T = 14 Then
                R = 2.25
            End If
            If A = 46 And T = 14 Then
                R = 2.45
            End If
            If A = 47 And T = 14 Then
                R = 2.65
            End If
            If A = 48 And T = 14 Then
                R = 2.85
            End If
            If A = 49 And T = 14 Then
                R = 3.05
            End If
            If A = 50 And T = 14 Then
                R = 3.3
            End If
            If A = 51 And T = 14 Then
                R = 3.5
            End If
            ' Eighteen trailing zero rows for T=14, 52 through 69.
            If A = 52 And T = 14 Then
                R = 0.0
            End If
            If A = 53 And T = 14 Then
                R = 0.0
            End If
            If A = 54 And T = 14 Then
                R = 0.0
            End If
            If A = 55 And T = 14 Then
                R = 0.0
            End If
            If A = 56 And T = 14 Then
                R = 0.0
            End If
            If A = 57 And T = 14 Then
                R = 0.0
            End If
            If A = 58 And T = 14 Then
                R = 0.0
            End If
            If A = 59 And T = 14 Then
                R = 0.0
            End If
            If A = 60 And T = 14 Then
                R = 0.0
            End If
            If A = 61 And T = 14 Then
                R = 0.0
            End If
            If A = 62 And T = 14 Then
                R = 0.0
            End If
            If A = 63 And T = 14 Then
                R = 0.0
            End If
            If A = 64 And T = 14 Then
                R = 0.0
            End If
            If A = 65 And T = 14 Then
                R = 0.0
            End If
            If A = 66 And T = 14 Then
                R = 0.0
            End If
            If A = 67 And T = 14 Then
                R = 0.0
            End If
            If A = 68 And T = 14 Then
                R = 0.0
            End If
            If A = 69 And T = 14 Then
                R = 0.0
            End If
            ' Block for T=15, the highest T listed; any T of 16 or more matches nothing and
            ' returns 0.0. Here A=13 is already nonzero at 0.45, so this block has no leading zero
            ' rows. The nonzero run is A=13 to A=50, still 28 − 15 to 65 − 15.
            If A = 13 And T = 15 Then
                R = 0.45
            End If
            If A = 14 And T = 15 Then
                R = 0.5
            End If
            If A = 15 And T = 15 Then
                R = 0.5
            End If
            If A = 16 And T = 15 Then
                R = 0.5
            End If
            If A = 17 And T = 15 Then
                R = 0.55
            End If
            If A = 18 And T = 15 Then
                R = 0.55
            End If
            If A = 19 And T = 15 Then
                R = 0.55
            End If
            If A = 20 And T = 15 Then
                R = 0.55
            End If
            If A = 21 And T = 15 Then
                R = 0.6
            End If
            If A = 22 And T = 15 Then
                R = 0.6
            End If
            If A = 23 And T = 15 Then
                R = 0.6
            End If
            If A = 24 And T = 15 Then
                R = 0.65
            End If
            If A = 25 And T = 15 Then
                R = 0.65
            End If
            If A = 26 And T = 15 Then
                R = 0.7
            End If
            If A = 27 And T = 15 Then
                R = 0.7
            End If
            If A = 28 And T = 15 Then
                R = 0.75
            End If
            If A = 29 And T = 15 Then
                R = 0.8
            End If
            If A = 30 And T = 15 Then
                R = 0.85
            End If
            If A = 31 And T = 15 Then
                R = 0.9
            End If
            If A = 32 And T = 15 Then
                R = 0.95
            End If
            ' A=33,T=15 gives 1.0, two rows before T=14 first passes 1.0 (1.05 at A=35). Later
            ' values are 1.7 at 40, 2.0 at 42, 2.55 at 45 and 3.0 at 47. From there the step is
            ' 0.25 per row up to 3.75 at A=50.
            If A = 33 And T = 15 Then
                R = 1.0
            End If
            If A = 34 And T = 15 Then
                R = 1.1
            End If
            If A = 35 And T = 15 Then
                R = 1.15
            End If
            If A = 36 And T = 15 Then
                R = 1.25
            End If
            If A = 37 And T = 15 Then
                R = 1.35
            End If
            If A = 38 And T = 15 Then
                R = 1.45
            End If
            If A = 39 And T = 15 Then
                R = 1.6
            End If
            If A = 40 And T = 15 Then
                R = 1.7
            End If
            If A = 41 And T = 15 Then
                R = 1.85
            End If
            If A = 42 And T = 15 Then
                R = 2.0
            End If
            If A = 43 And T = 15 Then
                R = 2.2
            End If
            If A = 44 And T = 15 Then
                R = 2.35
            End If
            If A = 45 And T = 15 Then
                R = 2.55
            End If
            If A = 46 And T = 15 Then
                R = 2.75
            End If
            If A = 47 And T = 15 Then
                R = 3.0
            End If
            If A = 48 And T = 15 Then
                R = 3.25
            End If
            If A = 49 And T = 15 Then
                R = 3.5
            End If
            ' A=50,T=15 gives 3.75, the largest value anywhere in the grid. Reading the A=50 row
            ' across all blocks gives 0.5, 0.6, 0.7, 0.85, 1.0, 1.1, 1.3, 1.5, 1.7, 1.95, 2.2,
            ' 2.55, 2.9, 3.3 and 3.75 for T=1 to 15. Within that row the value grows with every
            ' increase in T.
            If A = 50 And T = 15 Then
                R = 3.75
            End If
            ' Rows 51 to 69 for T=15 are 0.0, nineteen rows, the longest trailing zero run in the
            ' grid, because 51 + 15 = 66 is past the limit.
            If A = 51 And T = 15 Then
                R = 0.0
            End If
            If A = 52 And T = 15 Then
                R = 0.0
            End If
            If A = 53 And T = 15 Then
                R = 0.0
            End If
            If A = 54 And T = 15 Then
                R = 0.0
            End If
            If A = 55 And T = 15 Then
                R = 0.0
            End If
            If A = 56 And T = 15 Then
                R = 0.0
            End If
            If A = 57 And T = 15 Then
                R = 0.0
            End If
            If A = 58 And T = 15 Then
                R = 0.0
            End If
            If A = 59 And T = 15 Then
                R = 0.0
            End If
            If A = 60 And T = 15 Then
                R = 0.0
            End If
            If A = 61 And T = 15 Then
                R = 0.0
            End If
            If A = 62 And T = 15 Then
                R = 0.0
            End If
            If A = 63 And T = 15 Then
                R = 0.0
            End If
            If A = 64 And T = 15 Then
                R = 0.0
            End If
            If A = 65 And T = 15 Then
                R = 0.0
            End If
            If A = 66 And T = 15 Then
                R = 0.0
            End If
            If A = 67 And T = 15 Then
                R = 0.0
            End If
            If A = 68 And T = 15 Then
                R = 0.0
            End If
            If A = 69 And T = 15 Then
                R = 0.0
            End If
            ' Returns the single value set by the matching If, or the starting 0.0 if none
            ' matched. Nothing rounds or scales R, so callers get the literal exactly as written
            ' above. For example, A=55,T=9 returns the Double nearest 2.35.
            Return R
        End Function
#End Region

    End Class
End Module
