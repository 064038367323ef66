' Returns a fixed Double factor for a pair of whole numbers, A from 18 to 50 and T from 15 to 35,
' through the one Shared function of a NotInheritable class nested in a partial module. The
' function holds a 33-by-21 grid of 693 cells, written as independent If tests grouped into one
' block per T value. Each (A, T) pair occurs exactly once, so at most one assignment fires per
' call. Pairs outside the grid fall through to the Double default of 0, and grid cells where A
' plus T is 76 or more also hold an explicit 0. No field or other state is touched, so calls need
' no particular order and give the same result every time.
Partial Module perfectDBnew_Part2
    Partial Friend NotInheritable Class AgeExtraTables

        ''' <summary>
        ''' The result depends only on A and T. It is set by assigning to the function name instead
        ''' of using Return, so execution always runs on to End Function. If no test matches, the
        ''' name is never assigned and VB returns the Double default 0.0. A caller therefore gets 0
        ''' for pairs outside the grid, such as A=17 or T=36, and also for the cut-off cells stored
        ''' as 0 further down. The result alone cannot tell these two cases apart.
        ''' </summary>
        Public Shared Function AE815(ByVal A As Integer, ByVal T As Integer) As Double

            ' Each cell is a separate If with no ElseIf and no Exit Function, so all 693 tests run
            ' on every call, even after a match. VB's And evaluates both comparisons rather than
            ' short-circuiting, which does no harm here because they are plain Integer compares
            ' with no side effects. Because each pair appears only once, the order of the tests
            ' does not change the result. A second test for the same pair placed later in the file
            ' would silently overwrite the earlier value, since the last assignment wins.
            If (A = 18 And T = 15) Then
                ' T=15 block: the value starts at 0.8 for A=18 and never falls as A rises. The
                ' steps between neighbouring A values are 0, 0.05, 0.1 or 0.15. For example, A=30
                ' gives 1.2 and A=40 gives 1.75.
                AE815 = 0.8
            End If
            If (A = 19 And T = 15) Then
                ' Values such as 0.85 are decimal literals stored as the nearest binary Double,
                ' not exactly. A caller that compares the result with = should use the same
                ' literal, or round first, rather than a value computed by arithmetic.
                AE815 = 0.85
            End If
            If (A = 20 And T = 15) Then
                AE815 = 0.85
            End If
            If (A = 21 And T = 15) Then
                AE815 = 0.9
            End If
            If (A = 22 And T = 15) Then
                AE815 = 0.9
            End If
            If (A = 23 And T = 15) Then
                AE815 = 0.95
            End If
            If (A = 24 And T = 15) Then
                AE815 = 0.95
            End If
            If (A = 25 And T = 15) Then
                ' In the T=15 block the factor first reaches exactly 1.0 at A=25. Smaller A values
                ' give less than 1 and larger ones more. The A where 1.0 sits moves with T: A=26
                ' for T=16, A=27 for T=17, A=28 for T=18, and so on.
                AE815 = 1.0
            End If
            If (A = 26 And T = 15) Then
                AE815 = 1.05
            End If
            If (A = 27 And T = 15) Then
                AE815 = 1.05
            End If
            If (A = 28 And T = 15) Then
                AE815 = 1.1
            End If
            If (A = 29 And T = 15) Then
                AE815 = 1.15
            End If
            If (A = 30 And T = 15) Then
                AE815 = 1.2
            End If
            If (A = 31 And T = 15) Then
                AE815 = 1.25
            End If
            If (A = 32 And T = 15) Then
                AE815 = 1.3
            End If
            If (A = 33 And T = 15) Then
                AE815 = 1.35
            End If
            If (A = 34 And T = 15) Then
                AE815 = 1.4
            End If
            If (A = 35 And T = 15) Then
                AE815 = 1.45
            End If
            If (A = 36 And T = 15) Then
                AE815 = 1.5
            End If
            If (A = 37 And T = 15) Then
                AE815 = 1.55
            End If
            If (A = 38 And T = 15) Then
                AE815 = 1.6
            End If
            If (A = 39 And T = 15) Then
                AE815 = 1.7
            End If
            If (A = 40 And T = 15) Then
                AE815 = 1.75
            End If
            If (A = 41 And T = 15) Then
                AE815 = 1.85
            End If
            If (A = 42 And T = 15) Then
                AE815 = 1.9
            End If
            If (A = 43 And T = 15) Then
                AE815 = 2.0
            End If
            If (A = 44 And T = 15) Then
                AE815 = 2.1
            End If
            If (A = 45 And T = 15) Then
                AE815 = 2.2
            End If
            If (A = 46 And T = 15) Then
                AE815 = 2.3
            End If
            If (A = 47 And T = 15) Then
                AE815 = 2.45
            End If
            If (A = 48 And T = 15) Then
                AE815 = 2.55
            End If
            If (A = 49 And T = 15) Then
                AE815 = 2.7
            End If
            If (A = 50 And T = 15) Then
                ' A=50 closes the T=15 block at 2.8, exactly 3.5 times the 0.8 at A=18. The gaps
                ' widen toward this end: from A=44 to A=50 the steps are 0.1, 0.1, 0.15, 0.1, 0.15
                ' and 0.1, against 0 or 0.05 for the lowest ages of the block.
                AE815 = 2.8
            End If
            '/*******************************************/
            If (A = 18 And T = 16) Then
                ' T=16 block: for most A values the cell is 0.05 below the T=15 cell with the same
                ' A. A=18 drops from 0.8 to 0.75 and A=40 from 1.75 to 1.7. Some cells match their
                ' T=15 counterpart, such as A=22, which gives 0.9 in both.
                AE815 = 0.75
            End If
            If (A = 19 And T = 16) Then
                AE815 = 0.8
            End If
            If (A = 20 And T = 16) Then
                AE815 = 0.8
            End If
            If (A = 21 And T = 16) Then
                AE815 = 0.85
            End If
            If (A = 22 And T = 16) Then
                AE815 = 0.9
            End If
            If (A = 23 And T = 16) Then
                AE815 = 0.9
            End If
            If (A = 24 And T = 16) Then
                AE815 = 0.95
            End If
            If (A = 25 And T = 16) Then
                AE815 = 0.95
            End If
            If (A = 26 And T = 16) Then
                ' 1.0 falls at A=26 in this block, one A later than in the T=15 block. A=25 now
                ' gives 0.95.
                AE815 = 1.0
            End If
            If (A = 27 And T = 16) Then
                AE815 = 1.05
            End If
            If (A = 28 And T = 16) Then
                AE815 = 1.05
            End If
            If (A = 29 And T = 16) Then
                AE815 = 1.1
            End If
            If (A = 30 And T = 16) Then
                AE815 = 1.15
            End If
            If (A = 31 And T = 16) Then
                AE815 = 1.2
            End If
            If (A = 32 And T = 16) Then
                AE815 = 1.25
            End If
            If (A = 33 And T = 16) Then
                AE815 = 1.3
            End If
            If (A = 34 And T = 16) Then
                AE815 = 1.35
            End If
            If (A = 35 And T = 16) Then
                AE815 = 1.4
            End If
            If (A = 36 And T = 16) Then
                AE815 = 1.45
            End If
            If (A = 37 And T = 16) Then
                AE815 = 1.5
            End If
            If (A = 38 And T = 16) Then
                AE815 = 1.55
            End If
            If (A = 39 And T = 16) Then
                AE815 = 1.6
            End If
            If (A = 40 And T = 16) Then
                AE815 = 1.7
            End If
            If (A = 41 And T = 16) Then
                AE815 = 1.75
            End If
            If (A = 42 And T = 16) Then
                AE815 = 1.85
            End If
            If (A = 43 And T = 16) Then
                AE815 = 1.95
            End If
            If (A = 44 And T = 16) Then
                AE815 = 2.05
            End If
            If (A = 45 And T = 16) Then
                AE815 = 2.15
            End If
            If (A = 46 And T = 16) Then
                AE815 = 2.25
            End If
            If (A = 47 And T = 16) Then
                AE815 = 2.35
            End If
            If (A = 48 And T = 16) Then
                AE815 = 2.5
            End If
            If (A = 49 And T = 16) Then
                AE815 = 2.65
            End If
            If (A = 50 And T = 16) Then
                ' The T=16 block ends at 2.75 for A=50, 0.05 below the T=15 end value of 2.8.
                AE815 = 2.75
            End If
            '/*******************************************/
            If (A = 18 And T = 17) Then
                ' T=17 block: A=18 and A=19 both give 0.75, the first block whose two lowest A
                ' cells are equal. The block still never falls as A grows, ending at 2.75 for
                ' A=50, the same as the T=16 end value.
                AE815 = 0.75
            End If
            If (A = 19 And T = 17) Then
                AE815 = 0.75
            End If
            If (A = 20 And T = 17) Then
                AE815 = 0.8
            End If
            If (A = 21 And T = 17) Then
                AE815 = 0.8
            End If
            If (A = 22 And T = 17) Then
                AE815 = 0.85
            End If
            If (A = 23 And T = 17) Then
                AE815 = 0.9
            End If
            If (A = 24 And T = 17) Then
                AE815 = 0.9
            End If
            If (A = 25 And T = 17) Then
                AE815 = 0.95
            End If
            If (A = 26 And T = 17) Then
                AE815 = 0.95
            End If
            If (A = 27 And T = 17) Then
                ' 1.0 sits at A=27 for T=17, continuing the one-step shift per block seen at T=15
                ' (A=25) and T=16 (A=26).
                AE815 = 1.0
            End If
            If (A = 28 And T = 17) Then
                AE815 = 1.05
            End If
            If (A = 29 And T = 17) Then
                AE815 = 1.05
            End If
            If (A = 30 And T = 17) Then
                AE815 = 1.1
            End If
            If (A = 31 And T = 17) Then
                AE815 = 1.15
            End If
            If (A = 32 And T = 17) Then
                AE815 = 1.2
            End If
            If (A = 33 And T = 17) Then
                AE815 = 1.25
            End If
            If (A = 34 And T = 17) Then
                AE815 = 1.3
            End If
            If (A = 35 And T = 17) Then
                AE815 = 1.35
            End If
            If (A = 36 And T = 17) Then
                AE815 = 1.4
            End If
            If (A = 37 And T = 17) Then
                AE815 = 1.45
            End If
            If (A = 38 And T = 17) Then
                AE815 = 1.5
            End If
            If (A = 39 And T = 17) Then
                AE815 = 1.55
            End If
            If (A = 40 And T = 17) Then
                ' A=40 gives 1.65 for T=17. Followed through the blocks, the A=40 cell falls by
                ' 0.05 per step of T from 1.75 at T=15 to 1.55 at T=19. It holds 1.5 from T=21 to
                ' T=27, then climbs back to 1.75 at T=35. So a single A does not move in one
                ' direction as T grows.
                AE815 = 1.65
            End If
            If (A = 41 And T = 17) Then
                AE815 = 1.7
            End If
            If (A = 42 And T = 17) Then
                AE815 = 1.8
            End If
            If (A = 43 And T = 17) Then
                AE815 = 1.9
            End If
            If (A = 44 And T = 17) Then
                AE815 = 2.0
            End If
            If (A = 45 And T = 17) Then
                AE815 = 2.1
            End If
            If (A = 46 And T = 17) Then
                AE815 = 2.2
            End If
            If (A = 47 And T = 17) Then
                AE815 = 2.35
            End If
            If (A = 48 And T = 17) Then
                AE815 = 2.45
            End If
            If (A = 49 And T = 17) Then
                AE815 = 2.6
            End If
            If (A = 50 And T = 17) Then
                AE815 = 2.75
            End If
            '/*******************************************/
            If (A = 18 And T = 18) Then
                ' T=18 block starts at 0.7. The A=18 cell then stays at 0.7 for T=19, 20 and 21,
                ' before dropping to 0.65 at T=22 and to 0.6 at T=27.
                AE815 = 0.7
            End If
            If (A = 19 And T = 18) Then
                AE815 = 0.75
            End If
            If (A = 20 And T = 18) Then
                AE815 = 0.75
            End If
            If (A = 21 And T = 18) Then
                AE815 = 0.8
            End If
            If (A = 22 And T = 18) Then
                AE815 = 0.8
            End If
            If (A = 23 And T = 18) Then
                AE815 = 0.85
            End If
            If (A = 24 And T = 18) Then
                AE815 = 0.9
            End If
            If (A = 25 And T = 18) Then
                AE815 = 0.9
            End If
            If (A = 26 And T = 18) Then
                AE815 = 0.95
            End If
            If (A = 27 And T = 18) Then
                AE815 = 0.95
            End If
            If (A = 28 And T = 18) Then
                ' A=28 gives exactly 1.0 for T=18. A=27 gives 0.95, so values below 1 now cover
                ' ten A values, 18 through 27.
                AE815 = 1.0
            End If
            If (A = 29 And T = 18) Then
                AE815 = 1.05
            End If
            If (A = 30 And T = 18) Then
                AE815 = 1.05
            End If
            If (A = 31 And T = 18) Then
                AE815 = 1.1
            End If
            If (A = 32 And T = 18) Then
                AE815 = 1.15
            End If
            If (A = 33 And T = 18) Then
                AE815 = 1.2
            End If
            If (A = 34 And T = 18) Then
                AE815 = 1.25
            End If
            If (A = 35 And T = 18) Then
                AE815 = 1.3
            End If
            If (A = 36 And T = 18) Then
                AE815 = 1.35
            End If
            If (A = 37 And T = 18) Then
                AE815 = 1.4
            End If
            If (A = 38 And T = 18) Then
                AE815 = 1.45
            End If
            If (A = 39 And T = 18) Then
                AE815 = 1.5
            End If
            If (A = 40 And T = 18) Then
                AE815 = 1.6
            End If
            If (A = 41 And T = 18) Then
                AE815 = 1.7
            End If
            If (A = 42 And T = 18) Then
                AE815 = 1.75
            End If
            If (A = 43 And T = 18) Then
                AE815 = 1.85
            End If
            If (A = 44 And T = 18) Then
                AE815 = 1.95
            End If
            If (A = 45 And T = 18) Then
                AE815 = 2.05
            End If
            If (A = 46 And T = 18) Then
                AE815 = 2.2
            End If
            If (A = 47 And T = 18) Then
                AE815 = 2.3
            End If
            If (A = 48 And T = 18) Then
                AE815 = 2.45
            End If
            If (A = 49 And T = 18) Then
                AE815 = 2.55
            End If
            If (A = 50 And T = 18) Then
                ' A=50 gives 2.7 here and keeps that value for T=19 and T=20. That is the lowest
                ' nonzero value in the A=50 column, which then rises to 2.9 at T=25.
                AE815 = 2.7
            End If
            '/*******************************************/
            If (A = 18 And T = 19) Then
                ' T=19 block: steps between neighbouring A values are only 0 or 0.05 up to A=38
                ' (1.4). The first 0.1 jump comes at A=39, which gives 1.5.
                AE815 = 0.7
            End If
            If (A = 19 And T = 19) Then
                AE815 = 0.75
            End If
            If (A = 20 And T = 19) Then
                AE815 = 0.75
            End If
            If (A = 21 And T = 19) Then
                AE815 = 0.8
            End If
            If (A = 22 And T = 19) Then
                AE815 = 0.8
            End If
            If (A = 23 And T = 19) Then
                AE815 = 0.85
            End If
            If (A = 24 And T = 19) Then
                AE815 = 0.85
            End If
            If (A = 25 And T = 19) Then
                AE815 = 0.9
            End If
            If (A = 26 And T = 19) Then
                AE815 = 0.9
            End If
            If (A = 27 And T = 19) Then
                AE815 = 0.95
            End If
            If (A = 28 And T = 19) Then
                AE815 = 0.95
            End If
            If (A = 29 And T = 19) Then
                ' 1.0 at A=29 for T=19; A=30 then gives 1.05.
                AE815 = 1.0
            End If
            If (A = 30 And T = 19) Then
                AE815 = 1.05
            End If
            If (A = 31 And T = 19) Then
                AE815 = 1.05
            End If
            If (A = 32 And T = 19) Then
                AE815 = 1.1
            End If
            If (A = 33 And T = 19) Then
                AE815 = 1.15
            End If
            If (A = 34 And T = 19) Then
                AE815 = 1.2
            End If
            If (A = 35 And T = 19) Then
                AE815 = 1.25
            End If
            If (A = 36 And T = 19) Then
                AE815 = 1.3
            End If
            If (A = 37 And T = 19) Then
                AE815 = 1.35
            End If
            If (A = 38 And T = 19) Then
                AE815 = 1.4
            End If
            If (A = 39 And T = 19) Then
                AE815 = 1.5
            End If
            If (A = 40 And T = 19) Then
                AE815 = 1.55
            End If
            If (A = 41 And T = 19) Then
                AE815 = 1.65
            End If
            If (A = 42 And T = 19) Then
                AE815 = 1.75
            End If
            If (A = 43 And T = 19) Then
                AE815 = 1.85
            End If
            If (A = 44 And T = 19) Then
                AE815 = 1.95
            End If
            If (A = 45 And T = 19) Then
                AE815 = 2.05
            End If
            If (A = 46 And T = 19) Then
                AE815 = 2.15
            End If
            If (A = 47 And T = 19) Then
                AE815 = 2.3
            End If
            If (A = 48 And T = 19) Then
                AE815 = 2.4
            End If
            If (A = 49 And T = 19) Then
                AE815 = 2.55
            End If
            If (A = 50 And T = 19) Then
                AE815 = 2.7
            End If
            '/*******************************************/
            If (A = 18 And T = 20) Then
                ' T=20 block starts with 0.7 for both A=18 and A=19. It then climbs in equal
                ' pairs: 0.75 for A=20 and 21, 0.8 for A=22 and 23, 0.85 for A=24 and 25, and 0.9
                ' for A=26 and 27.
                AE815 = 0.7
            End If
            If (A = 19 And T = 20) Then
                AE815 = 0.7
            End If
            If (A = 20 And T = 20) Then
                AE815 = 0.75
            End If
            If (A = 21 And T = 20) Then
                AE815 = 0.75
            End If
            If (A = 22 And T = 20) Then
                AE815 = 0.8
            End If
            If (A = 23 And T = 20) Then
                AE815 = 0.8
            End If
            If (A = 24 And T = 20) Then
                AE815 = 0.85
            End If
            If (A = 25 And T = 20) Then
                AE815 = 0.85
            End If
            If (A = 26 And T = 20) Then
                AE815 = 0.9
            End If
            If (A = 27 And T = 20) Then
                AE815 = 0.9
            End If
            If (A = 28 And T = 20) Then
                AE815 = 0.95
            End If
            If (A = 29 And T = 20) Then
                ' A=29 gives 1.0 for T=20, as it did for T=19.
                AE815 = 1.0
            End If
            If (A = 30 And T = 20) Then
                ' A=30 also gives 1.0, making T=20 the first block where two neighbouring A values
                ' share exactly 1.0. T=21 repeats this at A=30 and 31, and T=23 at A=31 and 32.
                AE815 = 1.0
            End If
            If (A = 31 And T = 20) Then
                AE815 = 1.05
            End If
            If (A = 32 And T = 20) Then
                AE815 = 1.1
            End If
            If (A = 33 And T = 20) Then
                AE815 = 1.15
            End If
            If (A = 34 And T = 20) Then
                ' A=33 and A=34 both map to 1.15 in this block. From A=35 (1.2) the steps grow
                ' again, reaching 2.7 at A=50.
                AE815 = 1.15
            End If
            If (A = 35 And T = 20) Then
                AE815 = 1.2
            End If
            If (A = 36 And T = 20) Then
                AE815 = 1.25
            End If
            If (A = 37 And T = 20) Then
                AE815 = 1.35
            End If
            If (A = 38 And T = 20) Then
                AE815 = 1.4
            End If
            If (A = 39 And T = 20) Then
                AE815 = 1.45
            End If
            If (A = 40 And T = 20) Then
                AE815 = 1.55
            End If
            If (A = 41 And T = 20) Then
                AE815 = 1.6
            End If
            If (A = 42 And T = 20) Then
                AE815 = 1.7
            End If
            If (A = 43 And T = 20) Then
                AE815 = 1.8
            End If
            If (A = 44 And T = 20) Then
                AE815 = 1.9
            End If
            If (A = 45 And T = 20) Then
                AE815 = 2.0
            End If
            If (A = 46 And T = 20) Then
                AE815 = 2.15
            End If
            If (A = 47 And T = 20) Then
                AE815 = 2.25
            End If
            If (A = 48 And T = 20) Then
                AE815 = 2.4
            End If
            If (A = 49 And T = 20) Then
                AE815 = 2.55
            End If
            If (A = 50 And T = 20) Then
                AE815 = 2.7
            End If
            '/*******************************************/
            If (A = 18 And T = 21) Then
                ' T=21 block: A=18, 19 and 20 all give 0.7, three equal cells at the low end. The
                ' first change comes at A=21 with 0.75.
                AE815 = 0.7
            End If
            If (A = 19 And T = 21) Then
                AE815 = 0.7
            End If
            If (A = 20 And T = 21) Then
                AE815 = 0.7
            End If
            If (A = 21 And T = 21) Then
                AE815 = 0.75
            End If
            If (A = 22 And T = 21) Then
                AE815 = 0.75
            End If
            If (A = 23 And T = 21) Then
                AE815 = 0.8
            End If
            If (A = 24 And T = 21) Then
                AE815 = 0.8
            End If
            If (A = 25 And T = 21) Then
                AE815 = 0.85
            End If
            If (A = 26 And T = 21) Then
                AE815 = 0.85
            End If
            If (A = 27 And T = 21) Then
                AE815 = 0.9
            End If
            If (A = 28 And T = 21) Then
                AE815 = 0.9
            End If
            If (A = 29 And T = 21) Then
                AE815 = 0.95
            End If
            If (A = 30 And T = 21) Then
                AE815 = 1.0
            End If
            If (A = 31 And T = 21) Then
                AE815 = 1.0
            End If
            If (A = 32 And T = 21) Then
                AE815 = 1.05
            End If
            If (A = 33 And T = 21) Then
                AE815 = 1.1
            End If
            If (A = 34 And T = 21) Then
                AE815 = 1.15
            End If
            If (A = 35 And T = 21) Then
                AE815 = 1.2
            End If
            If (A = 36 And T = 21) Then
                AE815 = 1.25
            End If
            If (A = 37 And T = 21) Then
                AE815 = 1.3
            End If
            If (A = 38 And T = 21) Then
                AE815 = 1.35
            End If
            If (A = 39 And T = 21) Then
                AE815 = 1.45
            End If
            If (A = 40 And T = 21) Then
                AE815 = 1.5
            End If
            If (A = 41 And T = 21) Then
                AE815 = 1.6
            End If
            If (A = 42 And T = 21) Then
                AE815 = 1.7
            End If
            If (A = 43 And T = 21) Then
                AE815 = 1.8
            End If
            If (A = 44 And T = 21) Then
                AE815 = 1.9
            End If
            If (A = 45 And T = 21) Then
                AE815 = 2.0
            End If
            If (A = 46 And T = 21) Then
                AE815 = 2.15
            End If
            If (A = 47 And T = 21) Then
                AE815 = 2.25
            End If
            If (A = 48 And T = 21) Then
                AE815 = 2.4
            End If
            If (A = 49 And T = 21) Then
                AE815 = 2.55
            End If
            If (A = 50 And T = 21) Then
                ' A=50 gives 2.75 for T=21, up from 2.7 at T=20. From T=21 to T=25 the A=50 cell
                ' never falls and the A=18 cell never rises, so the gap between the two ends of a
                ' block widens from 2.05 (2.75 minus 0.7) to 2.25 (2.9 minus 0.65).
                AE815 = 2.75
            End If
            '/*******************************************/
            If (A = 18 And T = 22) Then
                ' T=22 block opens at 0.65 for A=18, the first block below 0.7. A=21, 22 and 23
                ' all give 0.75.
                AE815 = 0.65
            End If
            If (A = 19 And T = 22) Then
                AE815 = 0.7
            End If
            If (A = 20 And T = 22) Then
                AE815 = 0.7
            End If
            If (A = 21 And T = 22) Then
                AE815 = 0.75
            End If
            If (A = 22 And T = 22) Then
                AE815 = 0.75
            End If
            If (A = 23 And T = 22) Then
                AE815 = 0.75
            End If
            If (A = 24 And T = 22) Then
                AE815 = 0.8
            End If
            If (A = 25 And T = 22) Then
                AE815 = 0.8
            End If
            If (A = 26 And T = 22) Then
                AE815 = 0.85
            End If
            If (A = 27 And T = 22) Then
                AE815 = 0.85
            End If
            If (A = 28 And T = 22) Then
                AE815 = 0.9
            End If
            If (A = 29 And T = 22) Then
                AE815 = 0.95
            End If
            If (A = 30 And T = 22) Then
                AE815 = 0.95
            End If
            If (A = 31 And T = 22) Then
                AE815 = 1.0
            End If
            If (A = 32 And T = 22) Then
                AE815 = 1.05
            End If
            If (A = 33 And T = 22) Then
                AE815 = 1.1
            End If
            If (A = 34 And T = 22) Then
                AE815 = 1.15
            End If
            If (A = 35 And T = 22) Then
                AE815 = 1.2
            End If
            If (A = 36 And T = 22) Then
                AE815 = 1.25
            End If
            If (A = 37 And T = 22) Then
                AE815 = 1.3
            End If
            If (A = 38 And T = 22) Then
                AE815 = 1.35
            End If
            If (A = 39 And T = 22) Then
                AE815 = 1.45
            End If
            If (A = 40 And T = 22) Then
                ' A=40 gives 1.5 for T=22. This is the middle of the run of 1.5 that A=40 keeps
                ' from T=21 through T=27.
                AE815 = 1.5
            End If
            If (A = 41 And T = 22) Then
                AE815 = 1.6
            End If
            If (A = 42 And T = 22) Then
                AE815 = 1.7
            End If
            If (A = 43 And T = 22) Then
                AE815 = 1.8
            End If
            If (A = 44 And T = 22) Then
                AE815 = 1.9
            End If
            If (A = 45 And T = 22) Then
                AE815 = 2.0
            End If
            If (A = 46 And T = 22) Then
                AE815 = 2.15
            End If
            If (A = 47 And T = 22) Then
                AE815 = 2.3
            End If
            If (A = 48 And T = 22) Then
                AE815 = 2.45
            End If
            If (A = 49 And T = 22) Then
                AE815 = 2.6
            End If
            If (A = 50 And T = 22) Then
                AE815 = 2.75
            End If
            '/*******************************************/
            If (A = 18 And T = 23) Then
                ' T=23 block: A=18 and A=19 both give 0.65. 1.0 appears twice, at A=31 and A=32,
                ' with 0.95 at A=30 and 1.05 at A=33.
                AE815 = 0.65
            End If
            If (A = 19 And T = 23) Then
                AE815 = 0.65
            End If
            If (A = 20 And T = 23) Then
                AE815 = 0.7
            End If
            If (A = 21 And T = 23) Then
                AE815 = 0.7
            End If
            If (A = 22 And T = 23) Then
                AE815 = 0.75
            End If
            If (A = 23 And T = 23) Then
                AE815 = 0.75
            End If
            If (A = 24 And T = 23) Then
                AE815 = 0.8
            End If
            If (A = 25 And T = 23) Then
                AE815 = 0.8
            End If
            If (A = 26 And T = 23) Then
                AE815 = 0.85
            End If
            If (A = 27 And T = 23) Then
                AE815 = 0.85
            End If
            If (A = 28 And T = 23) Then
                AE815 = 0.9
            End If
            If (A = 29 And T = 23) Then
                AE815 = 0.9
            End If
            If (A = 30 And T = 23) Then
                AE815 = 0.95
            End If
            If (A = 31 And T = 23) Then
                AE815 = 1.0
            End If
            If (A = 32 And T = 23) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 23) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 23) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 23) Then
                AE815 = 1.15
            End If
            If (A = 36 And T = 23) Then
                AE815 = 1.2
            End If
            If (A = 37 And T = 23) Then
                AE815 = 1.3
            End If
            If (A = 38 And T = 23) Then
                AE815 = 1.35
            End If
            If (A = 39 And T = 23) Then
                AE815 = 1.4
            End If
            If (A = 40 And T = 23) Then
                AE815 = 1.5
            End If
            If (A = 41 And T = 23) Then
                AE815 = 1.6
            End If
            If (A = 42 And T = 23) Then
                AE815 = 1.7
            End If
            If (A = 43 And T = 23) Then
                AE815 = 1.8
            End If
            If (A = 44 And T = 23) Then
                AE815 = 1.9
            End If
            If (A = 45 And T = 23) Then
                AE815 = 2.05
            End If
            If (A = 46 And T = 23) Then
                AE815 = 2.15
            End If
            If (A = 47 And T = 23) Then
                AE815 = 2.3
            End If
            If (A = 48 And T = 23) Then
                AE815 = 2.45
            End If
            If (A = 49 And T = 23) Then
                AE815 = 2.6
            End If
            If (A = 50 And T = 23) Then
                ' A=50 gives 2.8 for T=23, equal to the T=15 value for A=50, even though A=18 here
                ' gives 0.65 against 0.8 at T=15.
                AE815 = 2.8
            End If
            '/***************************************/
            If (A = 18 And T = 24) Then
                ' T=24 block: 1.0 now sits at A=32. It stays at A=32 in every block through T=34,
                ' so the A where 1.0 appears stops moving with T from here on.
                AE815 = 0.65
            End If
            If (A = 19 And T = 24) Then
                AE815 = 0.65
            End If
            If (A = 20 And T = 24) Then
                AE815 = 0.7
            End If
            If (A = 21 And T = 24) Then
                AE815 = 0.7
            End If
            If (A = 22 And T = 24) Then
                AE815 = 0.7
            End If
            If (A = 23 And T = 24) Then
                AE815 = 0.75
            End If
            If (A = 24 And T = 24) Then
                AE815 = 0.75
            End If
            If (A = 25 And T = 24) Then
                AE815 = 0.8
            End If
            If (A = 26 And T = 24) Then
                AE815 = 0.8
            End If
            If (A = 27 And T = 24) Then
                AE815 = 0.85
            End If
            If (A = 28 And T = 24) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 24) Then
                AE815 = 0.9
            End If
            If (A = 30 And T = 24) Then
                AE815 = 0.95
            End If
            If (A = 31 And T = 24) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 24) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 24) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 24) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 24) Then
                AE815 = 1.15
            End If
            If (A = 36 And T = 24) Then
                AE815 = 1.2
            End If
            If (A = 37 And T = 24) Then
                AE815 = 1.25
            End If
            If (A = 38 And T = 24) Then
                AE815 = 1.35
            End If
            If (A = 39 And T = 24) Then
                AE815 = 1.4
            End If
            If (A = 40 And T = 24) Then
                AE815 = 1.5
            End If
            If (A = 41 And T = 24) Then
                AE815 = 1.6
            End If
            If (A = 42 And T = 24) Then
                AE815 = 1.7
            End If
            If (A = 43 And T = 24) Then
                AE815 = 1.8
            End If
            If (A = 44 And T = 24) Then
                AE815 = 1.9
            End If
            If (A = 45 And T = 24) Then
                AE815 = 2.05
            End If
            If (A = 46 And T = 24) Then
                AE815 = 2.2
            End If
            If (A = 47 And T = 24) Then
                AE815 = 2.3
            End If
            If (A = 48 And T = 24) Then
                AE815 = 2.5
            End If
            If (A = 49 And T = 24) Then
                AE815 = 2.65
            End If
            If (A = 50 And T = 24) Then
                AE815 = 2.85
            End If
            '/*******************************************/
            If (A = 18 And T = 25) Then
                ' T=25 block: A=18, 19 and 20 all give 0.65. This is also the last block whose
                ' A=50 cell is nonzero.
                AE815 = 0.65
            End If
            If (A = 19 And T = 25) Then
                AE815 = 0.65
            End If
            If (A = 20 And T = 25) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 25) Then
                AE815 = 0.7
            End If
            If (A = 22 And T = 25) Then
                AE815 = 0.7
            End If
            If (A = 23 And T = 25) Then
                AE815 = 0.75
            End If
            If (A = 24 And T = 25) Then
                AE815 = 0.75
            End If
            If (A = 25 And T = 25) Then
                AE815 = 0.8
            End If
            If (A = 26 And T = 25) Then
                AE815 = 0.8
            End If
            If (A = 27 And T = 25) Then
                AE815 = 0.85
            End If
            If (A = 28 And T = 25) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 25) Then
                AE815 = 0.9
            End If
            If (A = 30 And T = 25) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 25) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 25) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 25) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 25) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 25) Then
                AE815 = 1.15
            End If
            If (A = 36 And T = 25) Then
                AE815 = 1.2
            End If
            If (A = 37 And T = 25) Then
                AE815 = 1.25
            End If
            If (A = 38 And T = 25) Then
                AE815 = 1.35
            End If
            If (A = 39 And T = 25) Then
                AE815 = 1.4
            End If
            If (A = 40 And T = 25) Then
                AE815 = 1.5
            End If
            If (A = 41 And T = 25) Then
                AE815 = 1.6
            End If
            If (A = 42 And T = 25) Then
                AE815 = 1.7
            End If
            If (A = 43 And T = 25) Then
                AE815 = 1.8
            End If
            If (A = 44 And T = 25) Then
                AE815 = 1.95
            End If
            If (A = 45 And T = 25) Then
                AE815 = 2.05
            End If
            If (A = 46 And T = 25) Then
                AE815 = 2.2
            End If
            If (A = 47 And T = 25) Then
                AE815 = 2.35
            End If
            If (A = 48 And T = 25) Then
                AE815 = 2.5
            End If
            If (A = 49 And T = 25) Then
                AE815 = 2.7
            End If
            If (A = 50 And T = 25) Then
                ' A=50 with T=25 gives 2.9, the largest value anywhere in the grid. Here A plus T
                ' equals 75, the highest sum that still yields a nonzero cell.
                AE815 = 2.9
            End If
            '/**********************************************/
            If (A = 18 And T = 26) Then
                ' T=26 block: same opening as T=25, with 0.65 for A=18 to 20. Here A=21, 22 and 23
                ' all give 0.7. 32 of its 33 cells are nonzero.
                AE815 = 0.65
            End If
            If (A = 19 And T = 26) Then
                AE815 = 0.65
            End If
            If (A = 20 And T = 26) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 26) Then
                AE815 = 0.7
            End If
            If (A = 22 And T = 26) Then
                AE815 = 0.7
            End If
            If (A = 23 And T = 26) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 26) Then
                AE815 = 0.75
            End If
            If (A = 25 And T = 26) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 26) Then
                AE815 = 0.8
            End If
            If (A = 27 And T = 26) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 26) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 26) Then
                AE815 = 0.9
            End If
            If (A = 30 And T = 26) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 26) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 26) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 26) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 26) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 26) Then
                AE815 = 1.15
            End If
            If (A = 36 And T = 26) Then
                AE815 = 1.2
            End If
            If (A = 37 And T = 26) Then
                AE815 = 1.25
            End If
            If (A = 38 And T = 26) Then
                AE815 = 1.35
            End If
            If (A = 39 And T = 26) Then
                AE815 = 1.4
            End If
            If (A = 40 And T = 26) Then
                AE815 = 1.5
            End If
            If (A = 41 And T = 26) Then
                AE815 = 1.6
            End If
            If (A = 42 And T = 26) Then
                AE815 = 1.7
            End If
            If (A = 43 And T = 26) Then
                AE815 = 1.85
            End If
            If (A = 44 And T = 26) Then
                AE815 = 1.95
            End If
            If (A = 45 And T = 26) Then
                AE815 = 2.1
            End If
            If (A = 46 And T = 26) Then
                AE815 = 2.25
            End If
            If (A = 47 And T = 26) Then
                AE815 = 2.4
            End If
            If (A = 48 And T = 26) Then
                AE815 = 2.55
            End If
            If (A = 49 And T = 26) Then
                ' A=49 gives 2.75, the last nonzero cell of the T=26 block; 49 plus 26 makes 75.
                AE815 = 2.75
            End If
            If (A = 50 And T = 26) Then
                ' First explicit zero in the grid: A=50 with T=26. Every zero cell below has A
                ' plus T of 76 or more, and every nonzero cell in the whole grid has a sum of 75
                ' or less. Here 50 plus 26 makes 76, giving 0. This literal 0 is the same Double
                ' the function returns when no test matches, so it behaves like a pair outside the
                ' grid.
                AE815 = 0
            End If
            '/**************************************************/
            If (A = 18 And T = 27) Then
                ' T=27 block opens at 0.6, the smallest nonzero value in the grid. It is shared by
                ' A=18 in every block from T=27 to T=35.
                AE815 = 0.6
            End If
            If (A = 19 And T = 27) Then
                AE815 = 0.65
            End If
            If (A = 20 And T = 27) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 27) Then
                AE815 = 0.7
            End If
            If (A = 22 And T = 27) Then
                AE815 = 0.7
            End If
            If (A = 23 And T = 27) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 27) Then
                AE815 = 0.75
            End If
            If (A = 25 And T = 27) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 27) Then
                AE815 = 0.8
            End If
            If (A = 27 And T = 27) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 27) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 27) Then
                AE815 = 0.85
            End If
            If (A = 30 And T = 27) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 27) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 27) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 27) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 27) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 27) Then
                AE815 = 1.15
            End If
            If (A = 36 And T = 27) Then
                AE815 = 1.2
            End If
            If (A = 37 And T = 27) Then
                AE815 = 1.25
            End If
            If (A = 38 And T = 27) Then
                AE815 = 1.35
            End If
            If (A = 39 And T = 27) Then
                AE815 = 1.45
            End If
            If (A = 40 And T = 27) Then
                AE815 = 1.5
            End If
            If (A = 41 And T = 27) Then
                AE815 = 1.6
            End If
            If (A = 42 And T = 27) Then
                AE815 = 1.75
            End If
            If (A = 43 And T = 27) Then
                AE815 = 1.85
            End If
            If (A = 44 And T = 27) Then
                AE815 = 2.0
            End If
            If (A = 45 And T = 27) Then
                AE815 = 2.1
            End If
            If (A = 46 And T = 27) Then
                AE815 = 2.25
            End If
            If (A = 47 And T = 27) Then
                AE815 = 2.45
            End If
            If (A = 48 And T = 27) Then
                ' A=48 gives 2.6, the highest value this block reaches. 48 plus 27 makes 75, still
                ' inside the nonzero range.
                AE815 = 2.6
            End If
            If (A = 49 And T = 27) Then
                ' A=49 and A=50 give 0 here, with sums of 76 and 77. The cut-off moves down one A
                ' for each step up in T.
                AE815 = 0
            End If
            If (A = 50 And T = 27) Then
                AE815 = 0
            End If
            '/*********************************************/
            If (A = 18 And T = 28) Then
                ' T=28 block: A=19, 20 and 21 all give 0.65. From A=36 (1.2) to A=37 (1.3) the
                ' step is 0.1, and later steps are mostly 0.1 or 0.15 up to 2.5 at A=47.
                AE815 = 0.6
            End If
            If (A = 19 And T = 28) Then
                AE815 = 0.65
            End If
            If (A = 20 And T = 28) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 28) Then
                AE815 = 0.65
            End If
            If (A = 22 And T = 28) Then
                AE815 = 0.7
            End If
            If (A = 23 And T = 28) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 28) Then
                AE815 = 0.75
            End If
            If (A = 25 And T = 28) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 28) Then
                AE815 = 0.75
            End If
            If (A = 27 And T = 28) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 28) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 28) Then
                AE815 = 0.85
            End If
            If (A = 30 And T = 28) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 28) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 28) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 28) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 28) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 28) Then
                AE815 = 1.15
            End If
            If (A = 36 And T = 28) Then
                AE815 = 1.2
            End If
            If (A = 37 And T = 28) Then
                AE815 = 1.3
            End If
            If (A = 38 And T = 28) Then
                AE815 = 1.35
            End If
            If (A = 39 And T = 28) Then
                AE815 = 1.45
            End If
            If (A = 40 And T = 28) Then
                AE815 = 1.55
            End If
            If (A = 41 And T = 28) Then
                AE815 = 1.65
            End If
            If (A = 42 And T = 28) Then
                AE815 = 1.75
            End If
            If (A = 43 And T = 28) Then
                AE815 = 1.85
            End If
            If (A = 44 And T = 28) Then
                AE815 = 2.0
            End If
            If (A = 45 And T = 28) Then
                AE815 = 2.15
            End If
            If (A = 46 And T = 28) Then
                AE815 = 2.3
            End If
            If (A = 47 And T = 28) Then
                AE815 = 2.5
            End If
            If (A = 48 And T = 28) Then
                ' The cut-off starts at A=48, since 48 plus 28 makes 76. Three cells, A=48 to 50,
                ' return 0 for T=28.
                AE815 = 0
            End If
            If (A = 49 And T = 28) Then
                AE815 = 0
            End If
            If (A = 50 And T = 28) Then
                AE815 = 0
            End If
            '/**********************************************/
            If (A = 18 And T = 29) Then
                ' T=29 block: same opening as T=28, with 0.6 for A=18 and then 0.65 for A=19 to
                ' 21. The last nonzero value is 2.35 at A=46.
                AE815 = 0.6
            End If
            If (A = 19 And T = 29) Then
                AE815 = 0.65
            End If
            If (A = 20 And T = 29) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 29) Then
                AE815 = 0.65
            End If
            If (A = 22 And T = 29) Then
                AE815 = 0.7
            End If
            If (A = 23 And T = 29) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 29) Then
                AE815 = 0.7
            End If
            If (A = 25 And T = 29) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 29) Then
                AE815 = 0.75
            End If
            If (A = 27 And T = 29) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 29) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 29) Then
                AE815 = 0.85
            End If
            If (A = 30 And T = 29) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 29) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 29) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 29) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 29) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 29) Then
                AE815 = 1.15
            End If
            If (A = 36 And T = 29) Then
                AE815 = 1.2
            End If
            If (A = 37 And T = 29) Then
                AE815 = 1.3
            End If
            If (A = 38 And T = 29) Then
                AE815 = 1.35
            End If
            If (A = 39 And T = 29) Then
                AE815 = 1.45
            End If
            If (A = 40 And T = 29) Then
                AE815 = 1.55
            End If
            If (A = 41 And T = 29) Then
                AE815 = 1.65
            End If
            If (A = 42 And T = 29) Then
                AE815 = 1.8
            End If
            If (A = 43 And T = 29) Then
                AE815 = 1.9
            End If
            If (A = 44 And T = 29) Then
                AE815 = 2.05
            End If
            If (A = 45 And T = 29) Then
                AE815 = 2.2
            End If
            If (A = 46 And T = 29) Then
                AE815 = 2.35
            End If
            If (A = 47 And T = 29) Then
                ' The zero run now begins at A=47 (47 plus 29 makes 76) and covers four cells.
                AE815 = 0
            End If
            If (A = 48 And T = 29) Then
                AE815 = 0
            End If
            If (A = 49 And T = 29) Then
                AE815 = 0
            End If
            If (A = 50 And T = 29) Then
                AE815 = 0
            End If
            '/*********************************/
            If (A = 18 And T = 30) Then
                ' T=30 block: A=18 and A=19 both give 0.6. The step from A=35 (1.15) to A=36
                ' (1.25) is 0.1. The block tops out at 2.25 for A=45.
                AE815 = 0.6
            End If
            If (A = 19 And T = 30) Then
                AE815 = 0.6
            End If
            If (A = 20 And T = 30) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 30) Then
                AE815 = 0.65
            End If
            If (A = 22 And T = 30) Then
                AE815 = 0.7
            End If
            If (A = 23 And T = 30) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 30) Then
                AE815 = 0.7
            End If
            If (A = 25 And T = 30) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 30) Then
                AE815 = 0.75
            End If
            If (A = 27 And T = 30) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 30) Then
                AE815 = 0.8
            End If
            If (A = 29 And T = 30) Then
                AE815 = 0.85
            End If
            If (A = 30 And T = 30) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 30) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 30) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 30) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 30) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 30) Then
                AE815 = 1.15
            End If
            If (A = 36 And T = 30) Then
                AE815 = 1.25
            End If
            If (A = 37 And T = 30) Then
                AE815 = 1.3
            End If
            If (A = 38 And T = 30) Then
                AE815 = 1.4
            End If
            If (A = 39 And T = 30) Then
                AE815 = 1.5
            End If
            If (A = 40 And T = 30) Then
                AE815 = 1.6
            End If
            If (A = 41 And T = 30) Then
                AE815 = 1.7
            End If
            If (A = 42 And T = 30) Then
                AE815 = 1.8
            End If
            If (A = 43 And T = 30) Then
                AE815 = 1.95
            End If
            If (A = 44 And T = 30) Then
                AE815 = 2.1
            End If
            If (A = 45 And T = 30) Then
                AE815 = 2.25
            End If
            If (A = 46 And T = 30) Then
                ' Five zero cells, A=46 to 50; the lowest sum among them is 46 plus 30, which
                ' makes 76.
                AE815 = 0
            End If
            If (A = 47 And T = 30) Then
                AE815 = 0
            End If
            If (A = 48 And T = 30) Then
                AE815 = 0
            End If
            If (A = 49 And T = 30) Then
                AE815 = 0
            End If
            If (A = 50 And T = 30) Then
                AE815 = 0
            End If
            '/***************************************/
            If (A = 18 And T = 31) Then
                ' T=31 block: 0.6 for A=18 and 19, then 0.65 for A=20 to 22. 1.0 at A=32, and the
                ' highest nonzero value is 2.15 at A=44.
                AE815 = 0.6
            End If
            If (A = 19 And T = 31) Then
                AE815 = 0.6
            End If
            If (A = 20 And T = 31) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 31) Then
                AE815 = 0.65
            End If
            If (A = 22 And T = 31) Then
                AE815 = 0.65
            End If
            If (A = 23 And T = 31) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 31) Then
                AE815 = 0.7
            End If
            If (A = 25 And T = 31) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 31) Then
                AE815 = 0.75
            End If
            If (A = 27 And T = 31) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 31) Then
                AE815 = 0.8
            End If
            If (A = 29 And T = 31) Then
                AE815 = 0.85
            End If
            If (A = 30 And T = 31) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 31) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 31) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 31) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 31) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 31) Then
                AE815 = 1.15
            End If
            If (A = 36 And T = 31) Then
                AE815 = 1.25
            End If
            If (A = 37 And T = 31) Then
                AE815 = 1.3
            End If
            If (A = 38 And T = 31) Then
                AE815 = 1.4
            End If
            If (A = 39 And T = 31) Then
                AE815 = 1.5
            End If
            If (A = 40 And T = 31) Then
                AE815 = 1.6
            End If
            If (A = 41 And T = 31) Then
                AE815 = 1.7
            End If
            If (A = 42 And T = 31) Then
                AE815 = 1.85
            End If
            If (A = 43 And T = 31) Then
                AE815 = 2.0
            End If
            If (A = 44 And T = 31) Then
                AE815 = 2.15
            End If
            If (A = 45 And T = 31) Then
                ' 0.0 is written here where earlier blocks write 0. Both literals produce the same
                ' Double zero, so the spelling has no effect on the result. Six cells, A=45 to 50,
                ' are zero for T=31.
                AE815 = 0.0
            End If
            If (A = 46 And T = 31) Then
                AE815 = 0.0
            End If
            If (A = 47 And T = 31) Then
                AE815 = 0.0
            End If
            If (A = 48 And T = 31) Then
                AE815 = 0.0
            End If
            If (A = 49 And T = 31) Then
                AE815 = 0.0
            End If
            If (A = 50 And T = 31) Then
                AE815 = 0.0
            End If
            '/******************************************/
            If (A = 18 And T = 32) Then
                ' T=32 block: the low end matches T=31 up to A=34 (1.1). It then runs higher, for
                ' example 1.2 at A=35 against 1.15 for T=31, and ends at 2.0 for A=43.
                AE815 = 0.6
            End If
            If (A = 19 And T = 32) Then
                AE815 = 0.6
            End If
            If (A = 20 And T = 32) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 32) Then
                AE815 = 0.65
            End If
            If (A = 22 And T = 32) Then
                AE815 = 0.65
            End If
            If (A = 23 And T = 32) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 32) Then
                AE815 = 0.7
            End If
            If (A = 25 And T = 32) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 32) Then
                AE815 = 0.75
            End If
            If (A = 27 And T = 32) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 32) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 32) Then
                AE815 = 0.85
            End If
            If (A = 30 And T = 32) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 32) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 32) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 32) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 32) Then
                AE815 = 1.1
            End If
            If (A = 35 And T = 32) Then
                AE815 = 1.2
            End If
            If (A = 36 And T = 32) Then
                AE815 = 1.25
            End If
            If (A = 37 And T = 32) Then
                AE815 = 1.35
            End If
            If (A = 38 And T = 32) Then
                AE815 = 1.45
            End If
            If (A = 39 And T = 32) Then
                AE815 = 1.55
            End If
            If (A = 40 And T = 32) Then
                AE815 = 1.65
            End If
            If (A = 41 And T = 32) Then
                AE815 = 1.75
            End If
            If (A = 42 And T = 32) Then
                AE815 = 1.9
            End If
            If (A = 43 And T = 32) Then
                AE815 = 2.0
            End If
            If (A = 44 And T = 32) Then
                ' Seven zero cells from A=44, whose sum with T=32 makes 76.
                AE815 = 0.0
            End If
            If (A = 45 And T = 32) Then
                AE815 = 0.0
            End If
            If (A = 46 And T = 32) Then
                AE815 = 0.0
            End If
            If (A = 47 And T = 32) Then
                AE815 = 0.0
            End If
            If (A = 48 And T = 32) Then
                AE815 = 0.0
            End If
            If (A = 49 And T = 32) Then
                AE815 = 0.0
            End If
            If (A = 50 And T = 32) Then
                AE815 = 0.0
            End If
            '/*********************************/
            If (A = 18 And T = 33) Then
                ' T=33 block: the opening matches T=32 through A=33 (1.05). It then jumps 0.1 to
                ' 1.15 at A=34, and the last nonzero value is 1.9 at A=42.
                AE815 = 0.6
            End If
            If (A = 19 And T = 33) Then
                AE815 = 0.6
            End If
            If (A = 20 And T = 33) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 33) Then
                AE815 = 0.65
            End If
            If (A = 22 And T = 33) Then
                AE815 = 0.65
            End If
            If (A = 23 And T = 33) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 33) Then
                AE815 = 0.7
            End If
            If (A = 25 And T = 33) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 33) Then
                AE815 = 0.75
            End If
            If (A = 27 And T = 33) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 33) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 33) Then
                AE815 = 0.85
            End If
            If (A = 30 And T = 33) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 33) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 33) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 33) Then
                AE815 = 1.05
            End If
            If (A = 34 And T = 33) Then
                AE815 = 1.15
            End If
            If (A = 35 And T = 33) Then
                AE815 = 1.2
            End If
            If (A = 36 And T = 33) Then
                AE815 = 1.3
            End If
            If (A = 37 And T = 33) Then
                AE815 = 1.35
            End If
            If (A = 38 And T = 33) Then
                AE815 = 1.45
            End If
            If (A = 39 And T = 33) Then
                AE815 = 1.55
            End If
            If (A = 40 And T = 33) Then
                AE815 = 1.65
            End If
            If (A = 41 And T = 33) Then
                AE815 = 1.8
            End If
            If (A = 42 And T = 33) Then
                AE815 = 1.9
            End If
            If (A = 43 And T = 33) Then
                ' Eight zero cells from A=43; 43 plus 33 makes 76.
                AE815 = 0
            End If
            If (A = 44 And T = 33) Then
                AE815 = 0
            End If
            If (A = 45 And T = 33) Then
                AE815 = 0
            End If
            If (A = 46 And T = 33) Then
                AE815 = 0
            End If
            If (A = 47 And T = 33) Then
                AE815 = 0
            End If
            If (A = 48 And T = 33) Then
                AE815 = 0
            End If
            If (A = 49 And T = 33) Then
                AE815 = 0
            End If
            If (A = 50 And T = 33) Then
                AE815 = 0
            End If
            '/*****************************************/
            If (A = 18 And T = 34) Then
                ' T=34 block: 1.0 at A=32, then a 0.1 jump to 1.1 at A=33. The A=32 position for
                ' 1.0, held since T=24, ends with this block. The highest value is 1.85 at A=41.
                AE815 = 0.6
            End If
            If (A = 19 And T = 34) Then
                AE815 = 0.6
            End If
            If (A = 20 And T = 34) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 34) Then
                AE815 = 0.65
            End If
            If (A = 22 And T = 34) Then
                AE815 = 0.65
            End If
            If (A = 23 And T = 34) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 34) Then
                AE815 = 0.7
            End If
            If (A = 25 And T = 34) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 34) Then
                AE815 = 0.75
            End If
            If (A = 27 And T = 34) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 34) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 34) Then
                AE815 = 0.85
            End If
            If (A = 30 And T = 34) Then
                AE815 = 0.9
            End If
            If (A = 31 And T = 34) Then
                AE815 = 0.95
            End If
            If (A = 32 And T = 34) Then
                AE815 = 1.0
            End If
            If (A = 33 And T = 34) Then
                AE815 = 1.1
            End If
            If (A = 34 And T = 34) Then
                AE815 = 1.15
            End If
            If (A = 35 And T = 34) Then
                AE815 = 1.2
            End If
            If (A = 36 And T = 34) Then
                AE815 = 1.3
            End If
            If (A = 37 And T = 34) Then
                AE815 = 1.4
            End If
            If (A = 38 And T = 34) Then
                AE815 = 1.5
            End If
            If (A = 39 And T = 34) Then
                AE815 = 1.6
            End If
            If (A = 40 And T = 34) Then
                AE815 = 1.7
            End If
            If (A = 41 And T = 34) Then
                AE815 = 1.85
            End If
            If (A = 42 And T = 34) Then
                ' Nine zero cells from A=42, since 42 plus 34 makes 76.
                AE815 = 0.0
            End If
            If (A = 43 And T = 34) Then
                AE815 = 0.0
            End If
            If (A = 44 And T = 34) Then
                AE815 = 0.0
            End If
            If (A = 45 And T = 34) Then
                AE815 = 0.0
            End If
            If (A = 46 And T = 34) Then
                AE815 = 0.0
            End If
            If (A = 47 And T = 34) Then
                AE815 = 0.0
            End If
            If (A = 48 And T = 34) Then
                AE815 = 0.0
            End If
            If (A = 49 And T = 34) Then
                AE815 = 0.0
            End If
            If (A = 50 And T = 34) Then
                AE815 = 0.0
            End If
            '/*************************************/
            If (A = 18 And T = 35) Then
                ' T=35 block: the opening values from 0.6 to 0.85 match T=34 up to A=28. After
                ' that it runs 0.05 higher: A=29 gives 0.9 and A=30 gives 0.95.
                AE815 = 0.6
            End If
            If (A = 19 And T = 35) Then
                AE815 = 0.6
            End If
            If (A = 20 And T = 35) Then
                AE815 = 0.65
            End If
            If (A = 21 And T = 35) Then
                AE815 = 0.65
            End If
            If (A = 22 And T = 35) Then
                AE815 = 0.65
            End If
            If (A = 23 And T = 35) Then
                AE815 = 0.7
            End If
            If (A = 24 And T = 35) Then
                AE815 = 0.7
            End If
            If (A = 25 And T = 35) Then
                AE815 = 0.75
            End If
            If (A = 26 And T = 35) Then
                AE815 = 0.75
            End If
            If (A = 27 And T = 35) Then
                AE815 = 0.8
            End If
            If (A = 28 And T = 35) Then
                AE815 = 0.85
            End If
            If (A = 29 And T = 35) Then
                AE815 = 0.9
            End If
            If (A = 30 And T = 35) Then
                AE815 = 0.95
            End If
            If (A = 31 And T = 35) Then
                ' For T=35, 1.0 falls at A=31 rather than A=32, and A=32 gives 1.05.
                AE815 = 1.0
            End If
            If (A = 32 And T = 35) Then
                AE815 = 1.05
            End If
            If (A = 33 And T = 35) Then
                AE815 = 1.1
            End If
            If (A = 34 And T = 35) Then
                AE815 = 1.15
            End If
            If (A = 35 And T = 35) Then
                AE815 = 1.25
            End If
            If (A = 36 And T = 35) Then
                AE815 = 1.3
            End If
            If (A = 37 And T = 35) Then
                AE815 = 1.4
            End If
            If (A = 38 And T = 35) Then
                AE815 = 1.5
            End If
            If (A = 39 And T = 35) Then
                AE815 = 1.6
            End If
            If (A = 40 And T = 35) Then
                ' A=40 gives 1.75, the last nonzero cell of the whole grid. Only A=18 to 40, 23 of
                ' the 33 cells, give a value for T=35. Across all blocks, 638 of the 693 cells are
                ' nonzero.
                AE815 = 1.75
            End If
            If (A = 41 And T = 35) Then
                ' Ten zero cells from A=41 close the grid. Counting 1 for T=26 up to 10 for T=35
                ' gives 55 explicit zeros in all.
                AE815 = 0.0
            End If
            If (A = 42 And T = 35) Then
                AE815 = 0.0
            End If
            If (A = 43 And T = 35) Then
                AE815 = 0.0
            End If
            If (A = 44 And T = 35) Then
                AE815 = 0.0
            End If
            If (A = 45 And T = 35) Then
                AE815 = 0.0
            End If
            If (A = 46 And T = 35) Then
                AE815 = 0.0
            End If
            If (A = 47 And T = 35) Then
                AE815 = 0.0
            End If
            If (A = 48 And T = 35) Then
                AE815 = 0.0
            End If
            If (A = 49 And T = 35) Then
                AE815 = 0.0
            End If
            If (A = 50 And T = 35) Then
                ' Last test in the function. Whatever value was assigned above, or the 0.0 default
                ' if none was, is what End Function returns to the caller.
                AE815 = 0.0
            End If

        End Function
    End Class


End Module
