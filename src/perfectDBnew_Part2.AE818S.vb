' Maps an integer pair (A, T) to a Double by exact lookup in a fixed grid written out as one long
' If/ElseIf chain inside AE818S, a Shared function of the partial AgeExtraTables class. The grid
' covers A from 20 to 60 and T from 5 to 35. It is grouped by T and ordered by A inside each
' group, giving 31 groups of 41 rows and 1271 rows in all. A row holds a nonzero value only when A
' + T lies between 55 and 65 inclusive, so each T has exactly eleven nonzero rows. Every other
' pair, inside the grid or outside it, yields 0. Nothing is stored between calls, so calls may
' come in any order.
Imports System.Data.SQLite
Imports AxAcroPDFLib
Imports System.Security.Cryptography
Imports System.Net.Http

Partial Module perfectDBnew_Part2

    Partial Friend NotInheritable Class AgeExtraTables
        ''' <summary>
        ''' Returns the value listed for the exact pair (A, T) with no interpolation, rounding or
        ''' clamping: AE818S(45, 20) gives 7.8, AE818S(45, 21) gives 0 and AE818S(45, 19) gives 7.
        ''' Because the function is Shared, it is called on the class name without an instance, and
        ''' the result depends only on the two arguments. A result of 0 does not tell a listed zero
        ''' cell apart from a pair outside the grid. A caller that needs that difference has to
        ''' check A against 20..60 and T against 5..35 itself.
        ''' </summary>
        Public Overloads Shared Function AE818S(ByVal A As Integer, ByVal T As Integer) As Double
            ' The chain is tested from the top until one condition holds. Each (A, T) pair appears
            ' exactly once, so the order changes only how many tests run, not the answer. The row
            ' for a pair is test number (T - 5) * 41 + (A - 20) + 1, so A = 20, T = 5 matches on
            ' test 1 and A = 60, T = 35 matches on test 1271. VB's And evaluates both comparisons
            ' on every test. There is no Else branch: when nothing matches, AE818S is never
            ' assigned and the function returns the Double default of 0.
            If A = 20 And T = 5 Then
                ' The T = 5 group holds rows A = 20 to 60. Here A + T runs from 25 to 65, so only
                ' the top eleven rows, A = 50 to 60, hold a nonzero value. The 30 rows from A = 20
                ' to 49 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 5 Then
                AE818S = 0
            ElseIf A = 22 And T = 5 Then
                AE818S = 0
            ElseIf A = 23 And T = 5 Then
                AE818S = 0
            ElseIf A = 24 And T = 5 Then
                AE818S = 0
            ElseIf A = 25 And T = 5 Then
                AE818S = 0
            ElseIf A = 26 And T = 5 Then
                AE818S = 0
            ElseIf A = 27 And T = 5 Then
                AE818S = 0
            ElseIf A = 28 And T = 5 Then
                AE818S = 0
            ElseIf A = 29 And T = 5 Then
                AE818S = 0
            ElseIf A = 30 And T = 5 Then
                AE818S = 0
            ElseIf A = 31 And T = 5 Then
                AE818S = 0
            ElseIf A = 32 And T = 5 Then
                AE818S = 0
            ElseIf A = 33 And T = 5 Then
                AE818S = 0
            ElseIf A = 34 And T = 5 Then
                AE818S = 0
            ElseIf A = 35 And T = 5 Then
                AE818S = 0
            ElseIf A = 36 And T = 5 Then
                AE818S = 0
            ElseIf A = 37 And T = 5 Then
                AE818S = 0
            ElseIf A = 38 And T = 5 Then
                AE818S = 0
            ElseIf A = 39 And T = 5 Then
                AE818S = 0
            ElseIf A = 40 And T = 5 Then
                AE818S = 0
            ElseIf A = 41 And T = 5 Then
                AE818S = 0
            ElseIf A = 42 And T = 5 Then
                AE818S = 0
            ElseIf A = 43 And T = 5 Then
                AE818S = 0
            ElseIf A = 44 And T = 5 Then
                AE818S = 0
            ElseIf A = 45 And T = 5 Then
                AE818S = 0
            ElseIf A = 46 And T = 5 Then
                AE818S = 0
            ElseIf A = 47 And T = 5 Then
                AE818S = 0
            ElseIf A = 48 And T = 5 Then
                AE818S = 0
            ElseIf A = 49 And T = 5 Then
                AE818S = 0
            ElseIf A = 50 And T = 5 Then
                ' This is the first nonzero row for T = 5, at A + T = 50 + 5 = 55, the lower edge
                ' of the band. A call with A = 49 matches the row just above and gets 0.
                AE818S = 0.2
            ElseIf A = 51 And T = 5 Then
                ' In the T = 5 band, values come in equal pairs: A = 50 and 51 share 0.2, 52 and
                ' 53 share 0.25, and so on. The value rises by 0.05 every two ages and reaches
                ' 0.45 at A = 60. No other group repeats a value on consecutive rows of its band.
                AE818S = 0.2
            ElseIf A = 52 And T = 5 Then
                AE818S = 0.25
            ElseIf A = 53 And T = 5 Then
                AE818S = 0.25
            ElseIf A = 54 And T = 5 Then
                AE818S = 0.3
            ElseIf A = 55 And T = 5 Then
                AE818S = 0.3
            ElseIf A = 56 And T = 5 Then
                AE818S = 0.35
            ElseIf A = 57 And T = 5 Then
                AE818S = 0.35
            ElseIf A = 58 And T = 5 Then
                AE818S = 0.4
            ElseIf A = 59 And T = 5 Then
                AE818S = 0.4
            ElseIf A = 60 And T = 5 Then
                ' This is the last row of the T = 5 group, at A + T = 65, the upper edge. T = 5 is
                ' the only group whose band reaches the grid's highest age, so it has no zero rows
                ' after its band.
                AE818S = 0.45

            ElseIf A = 20 And T = 6 Then
                ' The T = 6 group starts at test 42 and ends at test 82. Its band runs from A = 49
                ' to 59 (A + T from 55 to 65), one age lower than for T = 5, and each further step
                ' up in T slides the band down one more age. The first 29 rows, A = 20 to 48, hold
                ' 0.
                AE818S = 0
            ElseIf A = 21 And T = 6 Then
                AE818S = 0
            ElseIf A = 22 And T = 6 Then
                AE818S = 0
            ElseIf A = 23 And T = 6 Then
                AE818S = 0
            ElseIf A = 24 And T = 6 Then
                AE818S = 0
            ElseIf A = 25 And T = 6 Then
                AE818S = 0
            ElseIf A = 26 And T = 6 Then
                AE818S = 0
            ElseIf A = 27 And T = 6 Then
                AE818S = 0
            ElseIf A = 28 And T = 6 Then
                AE818S = 0
            ElseIf A = 29 And T = 6 Then
                AE818S = 0
            ElseIf A = 30 And T = 6 Then
                AE818S = 0
            ElseIf A = 31 And T = 6 Then
                AE818S = 0
            ElseIf A = 32 And T = 6 Then
                AE818S = 0
            ElseIf A = 33 And T = 6 Then
                AE818S = 0
            ElseIf A = 34 And T = 6 Then
                AE818S = 0
            ElseIf A = 35 And T = 6 Then
                AE818S = 0
            ElseIf A = 36 And T = 6 Then
                AE818S = 0
            ElseIf A = 37 And T = 6 Then
                AE818S = 0
            ElseIf A = 38 And T = 6 Then
                AE818S = 0
            ElseIf A = 39 And T = 6 Then
                AE818S = 0
            ElseIf A = 40 And T = 6 Then
                AE818S = 0
            ElseIf A = 41 And T = 6 Then
                AE818S = 0
            ElseIf A = 42 And T = 6 Then
                AE818S = 0
            ElseIf A = 43 And T = 6 Then
                AE818S = 0
            ElseIf A = 44 And T = 6 Then
                AE818S = 0
            ElseIf A = 45 And T = 6 Then
                AE818S = 0
            ElseIf A = 46 And T = 6 Then
                AE818S = 0
            ElseIf A = 47 And T = 6 Then
                AE818S = 0
            ElseIf A = 48 And T = 6 Then
                AE818S = 0
            ElseIf A = 49 And T = 6 Then
                ' This is the first nonzero row for T = 6, at A + T = 55. At the same A = 49, T =
                ' 5 gives 0, and at A = 50 T = 6 gives 0.5 against 0.2 for T = 5. Where both bands
                ' cover an age, the longer T gives the larger value.
                AE818S = 0.45
            ElseIf A = 50 And T = 6 Then
                AE818S = 0.5
            ElseIf A = 51 And T = 6 Then
                AE818S = 0.55
            ElseIf A = 52 And T = 6 Then
                AE818S = 0.6
            ElseIf A = 53 And T = 6 Then
                AE818S = 0.65
            ElseIf A = 54 And T = 6 Then
                AE818S = 0.7
            ElseIf A = 55 And T = 6 Then
                AE818S = 0.8
            ElseIf A = 56 And T = 6 Then
                AE818S = 0.85
            ElseIf A = 57 And T = 6 Then
                AE818S = 0.9
            ElseIf A = 58 And T = 6 Then
                AE818S = 1
            ElseIf A = 59 And T = 6 Then
                ' This is the last nonzero row for T = 6, at A + T = 65. Across the band the value
                ' rises from 0.45 to 1.05 in steps of 0.05, except for steps of 0.1 into A = 55
                ' and A = 58.
                AE818S = 1.05
            ElseIf A = 60 And T = 6 Then
                ' A = 60 with T = 6 gives A + T = 66, just past the band, so this row holds 0
                ' while A = 60 with T = 5 holds 0.45. At the top age, moving from T = 5 to T = 6
                ' drops the result to 0.
                AE818S = 0

            ElseIf A = 20 And T = 7 Then
                ' The T = 7 group covers tests 83 to 123, with its band at A = 48 to 58. The 28
                ' rows from A = 20 to 47 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 7 Then
                AE818S = 0
            ElseIf A = 22 And T = 7 Then
                AE818S = 0
            ElseIf A = 23 And T = 7 Then
                AE818S = 0
            ElseIf A = 24 And T = 7 Then
                AE818S = 0
            ElseIf A = 25 And T = 7 Then
                AE818S = 0
            ElseIf A = 26 And T = 7 Then
                AE818S = 0
            ElseIf A = 27 And T = 7 Then
                AE818S = 0
            ElseIf A = 28 And T = 7 Then
                AE818S = 0
            ElseIf A = 29 And T = 7 Then
                AE818S = 0
            ElseIf A = 30 And T = 7 Then
                AE818S = 0
            ElseIf A = 31 And T = 7 Then
                AE818S = 0
            ElseIf A = 32 And T = 7 Then
                AE818S = 0
            ElseIf A = 33 And T = 7 Then
                AE818S = 0
            ElseIf A = 34 And T = 7 Then
                AE818S = 0
            ElseIf A = 35 And T = 7 Then
                AE818S = 0
            ElseIf A = 36 And T = 7 Then
                AE818S = 0
            ElseIf A = 37 And T = 7 Then
                AE818S = 0
            ElseIf A = 38 And T = 7 Then
                AE818S = 0
            ElseIf A = 39 And T = 7 Then
                AE818S = 0
            ElseIf A = 40 And T = 7 Then
                AE818S = 0
            ElseIf A = 41 And T = 7 Then
                AE818S = 0
            ElseIf A = 42 And T = 7 Then
                AE818S = 0
            ElseIf A = 43 And T = 7 Then
                AE818S = 0
            ElseIf A = 44 And T = 7 Then
                AE818S = 0
            ElseIf A = 45 And T = 7 Then
                AE818S = 0
            ElseIf A = 46 And T = 7 Then
                AE818S = 0
            ElseIf A = 47 And T = 7 Then
                AE818S = 0
            ElseIf A = 48 And T = 7 Then
                ' This opens the T = 7 band at A + T = 55. Worked lookup: AE818S(48, 7) fails the
                ' 82 tests of the T = 5 and T = 6 groups and 28 more in this group, then matches
                ' on test 111.
                AE818S = 0.75
            ElseIf A = 49 And T = 7 Then
                AE818S = 0.8
            ElseIf A = 50 And T = 7 Then
                AE818S = 0.9
            ElseIf A = 51 And T = 7 Then
                AE818S = 0.95
            ElseIf A = 52 And T = 7 Then
                AE818S = 1.05
            ElseIf A = 53 And T = 7 Then
                AE818S = 1.15
            ElseIf A = 54 And T = 7 Then
                AE818S = 1.25
            ElseIf A = 55 And T = 7 Then
                AE818S = 1.35
            ElseIf A = 56 And T = 7 Then
                AE818S = 1.45
            ElseIf A = 57 And T = 7 Then
                AE818S = 1.55
            ElseIf A = 58 And T = 7 Then
                ' This is the top of the T = 7 band at A = 58 (sum 65). Going up the band the
                ' value climbs from 0.75 to 1.7, with steps of 0.05 or 0.1 for most ages and 0.15
                ' into this last row.
                AE818S = 1.7
            ElseIf A = 59 And T = 7 Then
                ' A = 59 and A = 60 give sums of 66 and 67, outside the band, so both rows return
                ' 0. T = 7 ends with two zero rows.
                AE818S = 0
            ElseIf A = 60 And T = 7 Then
                AE818S = 0

            ElseIf A = 20 And T = 8 Then
                ' The T = 8 group covers tests 124 to 164, with its band at A = 47 to 57. The 27
                ' rows from A = 20 to 46 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 8 Then
                AE818S = 0
            ElseIf A = 22 And T = 8 Then
                AE818S = 0
            ElseIf A = 23 And T = 8 Then
                AE818S = 0
            ElseIf A = 24 And T = 8 Then
                AE818S = 0
            ElseIf A = 25 And T = 8 Then
                AE818S = 0
            ElseIf A = 26 And T = 8 Then
                AE818S = 0
            ElseIf A = 27 And T = 8 Then
                AE818S = 0
            ElseIf A = 28 And T = 8 Then
                AE818S = 0
            ElseIf A = 29 And T = 8 Then
                AE818S = 0
            ElseIf A = 30 And T = 8 Then
                AE818S = 0
            ElseIf A = 31 And T = 8 Then
                AE818S = 0
            ElseIf A = 32 And T = 8 Then
                AE818S = 0
            ElseIf A = 33 And T = 8 Then
                AE818S = 0
            ElseIf A = 34 And T = 8 Then
                AE818S = 0
            ElseIf A = 35 And T = 8 Then
                AE818S = 0
            ElseIf A = 36 And T = 8 Then
                AE818S = 0
            ElseIf A = 37 And T = 8 Then
                AE818S = 0
            ElseIf A = 38 And T = 8 Then
                AE818S = 0
            ElseIf A = 39 And T = 8 Then
                AE818S = 0
            ElseIf A = 40 And T = 8 Then
                AE818S = 0
            ElseIf A = 41 And T = 8 Then
                AE818S = 0
            ElseIf A = 42 And T = 8 Then
                AE818S = 0
            ElseIf A = 43 And T = 8 Then
                AE818S = 0
            ElseIf A = 44 And T = 8 Then
                AE818S = 0
            ElseIf A = 45 And T = 8 Then
                AE818S = 0
            ElseIf A = 46 And T = 8 Then
                AE818S = 0
            ElseIf A = 47 And T = 8 Then
                ' The T = 8 band opens at exactly 1, at sum 55. The opening value rises with T:
                ' 0.2 for T = 5, 0.45 for T = 6, 0.75 for T = 7 and 1 here.
                AE818S = 1
            ElseIf A = 48 And T = 8 Then
                AE818S = 1.1
            ElseIf A = 49 And T = 8 Then
                AE818S = 1.2
            ElseIf A = 50 And T = 8 Then
                AE818S = 1.3
            ElseIf A = 51 And T = 8 Then
                AE818S = 1.45
            ElseIf A = 52 And T = 8 Then
                AE818S = 1.6
            ElseIf A = 53 And T = 8 Then
                AE818S = 1.7
            ElseIf A = 54 And T = 8 Then
                AE818S = 1.85
            ElseIf A = 55 And T = 8 Then
                AE818S = 2
            ElseIf A = 56 And T = 8 Then
                AE818S = 2.15
            ElseIf A = 57 And T = 8 Then
                ' This is the top of the T = 8 band at A = 57 (sum 65). The value climbs from 1 to
                ' 2.35 over ten steps, an average rise of 0.135 per age, with steps between 0.1
                ' and 0.2.
                AE818S = 2.35
            ElseIf A = 58 And T = 8 Then
                ' Rows A = 58, 59 and 60 lie past the band (sums 66 to 68) and return 0, three
                ' zero rows after the band.
                AE818S = 0
            ElseIf A = 59 And T = 8 Then
                AE818S = 0
            ElseIf A = 60 And T = 8 Then
                AE818S = 0

            ElseIf A = 20 And T = 9 Then
                ' The T = 9 group covers tests 165 to 205, with its band at A = 46 to 56. The run
                ' of zeros before the band shrinks to 26 rows, A = 20 to 45; in general it is 35 -
                ' T rows long.
                AE818S = 0
            ElseIf A = 21 And T = 9 Then
                AE818S = 0
            ElseIf A = 22 And T = 9 Then
                AE818S = 0
            ElseIf A = 23 And T = 9 Then
                AE818S = 0
            ElseIf A = 24 And T = 9 Then
                AE818S = 0
            ElseIf A = 25 And T = 9 Then
                AE818S = 0
            ElseIf A = 26 And T = 9 Then
                AE818S = 0
            ElseIf A = 27 And T = 9 Then
                AE818S = 0
            ElseIf A = 28 And T = 9 Then
                AE818S = 0
            ElseIf A = 29 And T = 9 Then
                AE818S = 0
            ElseIf A = 30 And T = 9 Then
                AE818S = 0
            ElseIf A = 31 And T = 9 Then
                AE818S = 0
            ElseIf A = 32 And T = 9 Then
                AE818S = 0
            ElseIf A = 33 And T = 9 Then
                AE818S = 0
            ElseIf A = 34 And T = 9 Then
                AE818S = 0
            ElseIf A = 35 And T = 9 Then
                AE818S = 0
            ElseIf A = 36 And T = 9 Then
                AE818S = 0
            ElseIf A = 37 And T = 9 Then
                AE818S = 0
            ElseIf A = 38 And T = 9 Then
                AE818S = 0
            ElseIf A = 39 And T = 9 Then
                AE818S = 0
            ElseIf A = 40 And T = 9 Then
                AE818S = 0
            ElseIf A = 41 And T = 9 Then
                AE818S = 0
            ElseIf A = 42 And T = 9 Then
                AE818S = 0
            ElseIf A = 43 And T = 9 Then
                AE818S = 0
            ElseIf A = 44 And T = 9 Then
                AE818S = 0
            ElseIf A = 45 And T = 9 Then
                AE818S = 0
            ElseIf A = 46 And T = 9 Then
                ' This opens the T = 9 band at sum 55. AE818S(45, 9) gives 0 and AE818S(46, 9)
                ' gives 1.25, so the result jumps as A crosses the lower edge rather than growing
                ' from 0.
                AE818S = 1.25
            ElseIf A = 47 And T = 9 Then
                AE818S = 1.4
            ElseIf A = 48 And T = 9 Then
                AE818S = 1.5
            ElseIf A = 49 And T = 9 Then
                AE818S = 1.65
            ElseIf A = 50 And T = 9 Then
                AE818S = 1.85
            ElseIf A = 51 And T = 9 Then
                AE818S = 2
            ElseIf A = 52 And T = 9 Then
                AE818S = 2.15
            ElseIf A = 53 And T = 9 Then
                AE818S = 2.35
            ElseIf A = 54 And T = 9 Then
                AE818S = 2.55
            ElseIf A = 55 And T = 9 Then
                AE818S = 2.75
            ElseIf A = 56 And T = 9 Then
                ' This is the top of the T = 9 band at sum 65. Across the band the values run
                ' 1.25, 1.4, 1.5, 1.65, 1.85, 2, 2.15, 2.35, 2.55, 2.75 and 2.95, and each step is
                ' larger than 0.
                AE818S = 2.95
            ElseIf A = 57 And T = 9 Then
                ' From A = 57 on, four zero rows close the T = 9 group. The count of zero rows
                ' after a band is always T - 5.
                AE818S = 0
            ElseIf A = 58 And T = 9 Then
                AE818S = 0
            ElseIf A = 59 And T = 9 Then
                AE818S = 0
            ElseIf A = 60 And T = 9 Then
                AE818S = 0

            ElseIf A = 20 And T = 10 Then
                ' The T = 10 group covers tests 206 to 246, with its band at A = 45 to 55. The 25
                ' rows from A = 20 to 44 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 10 Then
                AE818S = 0
            ElseIf A = 22 And T = 10 Then
                AE818S = 0
            ElseIf A = 23 And T = 10 Then
                AE818S = 0
            ElseIf A = 24 And T = 10 Then
                AE818S = 0
            ElseIf A = 25 And T = 10 Then
                AE818S = 0
            ElseIf A = 26 And T = 10 Then
                AE818S = 0
            ElseIf A = 27 And T = 10 Then
                AE818S = 0
            ElseIf A = 28 And T = 10 Then
                AE818S = 0
            ElseIf A = 29 And T = 10 Then
                AE818S = 0
            ElseIf A = 30 And T = 10 Then
                AE818S = 0
            ElseIf A = 31 And T = 10 Then
                AE818S = 0
            ElseIf A = 32 And T = 10 Then
                AE818S = 0
            ElseIf A = 33 And T = 10 Then
                AE818S = 0
            ElseIf A = 34 And T = 10 Then
                AE818S = 0
            ElseIf A = 35 And T = 10 Then
                AE818S = 0
            ElseIf A = 36 And T = 10 Then
                AE818S = 0
            ElseIf A = 37 And T = 10 Then
                AE818S = 0
            ElseIf A = 38 And T = 10 Then
                AE818S = 0
            ElseIf A = 39 And T = 10 Then
                AE818S = 0
            ElseIf A = 40 And T = 10 Then
                AE818S = 0
            ElseIf A = 41 And T = 10 Then
                AE818S = 0
            ElseIf A = 42 And T = 10 Then
                AE818S = 0
            ElseIf A = 43 And T = 10 Then
                AE818S = 0
            ElseIf A = 44 And T = 10 Then
                AE818S = 0
            ElseIf A = 45 And T = 10 Then
                ' The T = 10 band opens at 1.5, at sum 55. From T = 6 to T = 7 the opening value
                ' grows by 0.3, and from T = 7 through T = 12 it grows by exactly 0.25 per unit of
                ' T: 0.75, 1, 1.25, 1.5, 1.75, 2.
                AE818S = 1.5
            ElseIf A = 46 And T = 10 Then
                AE818S = 1.65
            ElseIf A = 47 And T = 10 Then
                AE818S = 1.85
            ElseIf A = 48 And T = 10 Then
                AE818S = 2
            ElseIf A = 49 And T = 10 Then
                AE818S = 2.2
            ElseIf A = 50 And T = 10 Then
                AE818S = 2.4
            ElseIf A = 51 And T = 10 Then
                AE818S = 2.6
            ElseIf A = 52 And T = 10 Then
                AE818S = 2.85
            ElseIf A = 53 And T = 10 Then
                AE818S = 3.1
            ElseIf A = 54 And T = 10 Then
                AE818S = 3.35
            ElseIf A = 55 And T = 10 Then
                ' This is the top of the T = 10 band at A = 55 (sum 65). The value has more than
                ' doubled across the band, from 1.5 to 3.6, and the steps widen from 0.15 to 0.25
                ' near the top.
                AE818S = 3.6
            ElseIf A = 56 And T = 10 Then
                ' Ages 56 to 60 (sums 66 to 70) return 0, five zero rows after the band.
                AE818S = 0
            ElseIf A = 57 And T = 10 Then
                AE818S = 0
            ElseIf A = 58 And T = 10 Then
                AE818S = 0
            ElseIf A = 59 And T = 10 Then
                AE818S = 0
            ElseIf A = 60 And T = 10 Then
                AE818S = 0

            ElseIf A = 20 And T = 11 Then
                ' The T = 11 group covers tests 247 to 287, with its band at A = 44 to 54. The 24
                ' rows from A = 20 to 43 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 11 Then
                AE818S = 0
            ElseIf A = 22 And T = 11 Then
                AE818S = 0
            ElseIf A = 23 And T = 11 Then
                AE818S = 0
            ElseIf A = 24 And T = 11 Then
                AE818S = 0
            ElseIf A = 25 And T = 11 Then
                AE818S = 0
            ElseIf A = 26 And T = 11 Then
                AE818S = 0
            ElseIf A = 27 And T = 11 Then
                AE818S = 0
            ElseIf A = 28 And T = 11 Then
                AE818S = 0
            ElseIf A = 29 And T = 11 Then
                AE818S = 0
            ElseIf A = 30 And T = 11 Then
                AE818S = 0
            ElseIf A = 31 And T = 11 Then
                AE818S = 0
            ElseIf A = 32 And T = 11 Then
                AE818S = 0
            ElseIf A = 33 And T = 11 Then
                AE818S = 0
            ElseIf A = 34 And T = 11 Then
                AE818S = 0
            ElseIf A = 35 And T = 11 Then
                AE818S = 0
            ElseIf A = 36 And T = 11 Then
                AE818S = 0
            ElseIf A = 37 And T = 11 Then
                AE818S = 0
            ElseIf A = 38 And T = 11 Then
                AE818S = 0
            ElseIf A = 39 And T = 11 Then
                AE818S = 0
            ElseIf A = 40 And T = 11 Then
                AE818S = 0
            ElseIf A = 41 And T = 11 Then
                AE818S = 0
            ElseIf A = 42 And T = 11 Then
                AE818S = 0
            ElseIf A = 43 And T = 11 Then
                AE818S = 0
            ElseIf A = 44 And T = 11 Then
                ' The T = 11 band opens at 1.75, at sum 55. Worked position: AE818S(44, 11) is row
                ' 24 of this group, so it matches on test 247 + 24 = 271.
                AE818S = 1.75
            ElseIf A = 45 And T = 11 Then
                AE818S = 1.95
            ElseIf A = 46 And T = 11 Then
                AE818S = 2.1
            ElseIf A = 47 And T = 11 Then
                AE818S = 2.35
            ElseIf A = 48 And T = 11 Then
                AE818S = 2.55
            ElseIf A = 49 And T = 11 Then
                AE818S = 2.8
            ElseIf A = 50 And T = 11 Then
                AE818S = 3.05
            ElseIf A = 51 And T = 11 Then
                AE818S = 3.3
            ElseIf A = 52 And T = 11 Then
                AE818S = 3.6
            ElseIf A = 53 And T = 11 Then
                AE818S = 3.9
            ElseIf A = 54 And T = 11 Then
                ' This is the top of the T = 11 band at A = 54. The last steps are 0.3 per age,
                ' from 3.6 at A = 52 through 3.9 at A = 53 to this row.
                AE818S = 4.2
            ElseIf A = 55 And T = 11 Then
                ' Six zero rows, A = 55 to 60, close the T = 11 group.
                AE818S = 0
            ElseIf A = 56 And T = 11 Then
                AE818S = 0
            ElseIf A = 57 And T = 11 Then
                AE818S = 0
            ElseIf A = 58 And T = 11 Then
                AE818S = 0
            ElseIf A = 59 And T = 11 Then
                AE818S = 0
            ElseIf A = 60 And T = 11 Then
                AE818S = 0

            ElseIf A = 20 And T = 12 Then
                ' The T = 12 group covers tests 288 to 328, with its band at A = 43 to 53. The 23
                ' rows from A = 20 to 42 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 12 Then
                AE818S = 0
            ElseIf A = 22 And T = 12 Then
                AE818S = 0
            ElseIf A = 23 And T = 12 Then
                AE818S = 0
            ElseIf A = 24 And T = 12 Then
                AE818S = 0
            ElseIf A = 25 And T = 12 Then
                AE818S = 0
            ElseIf A = 26 And T = 12 Then
                AE818S = 0
            ElseIf A = 27 And T = 12 Then
                AE818S = 0
            ElseIf A = 28 And T = 12 Then
                AE818S = 0
            ElseIf A = 29 And T = 12 Then
                AE818S = 0
            ElseIf A = 30 And T = 12 Then
                AE818S = 0
            ElseIf A = 31 And T = 12 Then
                AE818S = 0
            ElseIf A = 32 And T = 12 Then
                AE818S = 0
            ElseIf A = 33 And T = 12 Then
                AE818S = 0
            ElseIf A = 34 And T = 12 Then
                AE818S = 0
            ElseIf A = 35 And T = 12 Then
                AE818S = 0
            ElseIf A = 36 And T = 12 Then
                AE818S = 0
            ElseIf A = 37 And T = 12 Then
                AE818S = 0
            ElseIf A = 38 And T = 12 Then
                AE818S = 0
            ElseIf A = 39 And T = 12 Then
                AE818S = 0
            ElseIf A = 40 And T = 12 Then
                AE818S = 0
            ElseIf A = 41 And T = 12 Then
                AE818S = 0
            ElseIf A = 42 And T = 12 Then
                AE818S = 0
            ElseIf A = 43 And T = 12 Then
                ' The T = 12 band opens on a whole 2 at sum 55. This is the last group in which
                ' the opening value rises by 0.25 over the previous T; T = 13 opens only 0.2
                ' higher.
                AE818S = 2
            ElseIf A = 44 And T = 12 Then
                AE818S = 2.2
            ElseIf A = 45 And T = 12 Then
                AE818S = 2.4
            ElseIf A = 46 And T = 12 Then
                AE818S = 2.65
            ElseIf A = 47 And T = 12 Then
                AE818S = 2.9
            ElseIf A = 48 And T = 12 Then
                AE818S = 3.15
            ElseIf A = 49 And T = 12 Then
                AE818S = 3.45
            ElseIf A = 50 And T = 12 Then
                AE818S = 3.75
            ElseIf A = 51 And T = 12 Then
                AE818S = 4.05
            ElseIf A = 52 And T = 12 Then
                AE818S = 4.4
            ElseIf A = 53 And T = 12 Then
                ' This is the top of the T = 12 band at sum 65. Steps near the top are 0.35 per
                ' age, from 4.05 at A = 51 to 4.4 at A = 52 and then to this row.
                AE818S = 4.75
            ElseIf A = 54 And T = 12 Then
                ' Seven zero rows from A = 54 close the T = 12 group.
                AE818S = 0
            ElseIf A = 55 And T = 12 Then
                AE818S = 0
            ElseIf A = 56 And T = 12 Then
                AE818S = 0
            ElseIf A = 57 And T = 12 Then
                AE818S = 0
            ElseIf A = 58 And T = 12 Then
                AE818S = 0
            ElseIf A = 59 And T = 12 Then
                AE818S = 0
            ElseIf A = 60 And T = 12 Then
                AE818S = 0

            ElseIf A = 20 And T = 13 Then
                ' The T = 13 group covers tests 329 to 369, with its band at A = 42 to 52. The 22
                ' rows from A = 20 to 41 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 13 Then
                AE818S = 0
            ElseIf A = 22 And T = 13 Then
                AE818S = 0
            ElseIf A = 23 And T = 13 Then
                AE818S = 0
            ElseIf A = 24 And T = 13 Then
                AE818S = 0
            ElseIf A = 25 And T = 13 Then
                AE818S = 0
            ElseIf A = 26 And T = 13 Then
                AE818S = 0
            ElseIf A = 27 And T = 13 Then
                AE818S = 0
            ElseIf A = 28 And T = 13 Then
                AE818S = 0
            ElseIf A = 29 And T = 13 Then
                AE818S = 0
            ElseIf A = 30 And T = 13 Then
                AE818S = 0
            ElseIf A = 31 And T = 13 Then
                AE818S = 0
            ElseIf A = 32 And T = 13 Then
                AE818S = 0
            ElseIf A = 33 And T = 13 Then
                AE818S = 0
            ElseIf A = 34 And T = 13 Then
                AE818S = 0
            ElseIf A = 35 And T = 13 Then
                AE818S = 0
            ElseIf A = 36 And T = 13 Then
                AE818S = 0
            ElseIf A = 37 And T = 13 Then
                AE818S = 0
            ElseIf A = 38 And T = 13 Then
                AE818S = 0
            ElseIf A = 39 And T = 13 Then
                AE818S = 0
            ElseIf A = 40 And T = 13 Then
                AE818S = 0
            ElseIf A = 41 And T = 13 Then
                AE818S = 0
            ElseIf A = 42 And T = 13 Then
                ' The T = 13 band opens at sum 55. From T = 13 through T = 16 the opening value
                ' rises by 0.2 per unit of T: 2.2, 2.4, 2.6, 2.8.
                AE818S = 2.2
            ElseIf A = 43 And T = 13 Then
                AE818S = 2.4
            ElseIf A = 44 And T = 13 Then
                AE818S = 2.65
            ElseIf A = 45 And T = 13 Then
                AE818S = 2.9
            ElseIf A = 46 And T = 13 Then
                AE818S = 3.2
            ElseIf A = 47 And T = 13 Then
                AE818S = 3.5
            ElseIf A = 48 And T = 13 Then
                AE818S = 3.8
            ElseIf A = 49 And T = 13 Then
                AE818S = 4.15
            ElseIf A = 50 And T = 13 Then
                AE818S = 4.5
            ElseIf A = 51 And T = 13 Then
                AE818S = 4.9
            ElseIf A = 52 And T = 13 Then
                ' This is the top of the T = 13 band at A = 52. Rows on the same diagonal do not
                ' share a value: AE818S(52, 13) and AE818S(55, 10) both sit at A + T = 65 but give
                ' 5.3 and 3.6.
                AE818S = 5.3
            ElseIf A = 53 And T = 13 Then
                ' Eight zero rows, A = 53 to 60, close the T = 13 group.
                AE818S = 0
            ElseIf A = 54 And T = 13 Then
                AE818S = 0
            ElseIf A = 55 And T = 13 Then
                AE818S = 0
            ElseIf A = 56 And T = 13 Then
                AE818S = 0
            ElseIf A = 57 And T = 13 Then
                AE818S = 0
            ElseIf A = 58 And T = 13 Then
                AE818S = 0
            ElseIf A = 59 And T = 13 Then
                AE818S = 0
            ElseIf A = 60 And T = 13 Then
                AE818S = 0

            ElseIf A = 20 And T = 14 Then
                ' The T = 14 group covers tests 370 to 410, with its band at A = 41 to 51. The 21
                ' rows from A = 20 to 40 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 14 Then
                AE818S = 0
            ElseIf A = 22 And T = 14 Then
                AE818S = 0
            ElseIf A = 23 And T = 14 Then
                AE818S = 0
            ElseIf A = 24 And T = 14 Then
                AE818S = 0
            ElseIf A = 25 And T = 14 Then
                AE818S = 0
            ElseIf A = 26 And T = 14 Then
                AE818S = 0
            ElseIf A = 27 And T = 14 Then
                AE818S = 0
            ElseIf A = 28 And T = 14 Then
                AE818S = 0
            ElseIf A = 29 And T = 14 Then
                AE818S = 0
            ElseIf A = 30 And T = 14 Then
                AE818S = 0
            ElseIf A = 31 And T = 14 Then
                AE818S = 0
            ElseIf A = 32 And T = 14 Then
                AE818S = 0
            ElseIf A = 33 And T = 14 Then
                AE818S = 0
            ElseIf A = 34 And T = 14 Then
                AE818S = 0
            ElseIf A = 35 And T = 14 Then
                AE818S = 0
            ElseIf A = 36 And T = 14 Then
                AE818S = 0
            ElseIf A = 37 And T = 14 Then
                AE818S = 0
            ElseIf A = 38 And T = 14 Then
                AE818S = 0
            ElseIf A = 39 And T = 14 Then
                AE818S = 0
            ElseIf A = 40 And T = 14 Then
                AE818S = 0
            ElseIf A = 41 And T = 14 Then
                ' The T = 14 band opens at sum 55. At the same A = 41, T = 13 gives 0 and T = 15
                ' gives 2.85, so at a fixed A the value switches on once T is large enough that A
                ' + T reaches 55.
                AE818S = 2.4
            ElseIf A = 42 And T = 14 Then
                AE818S = 2.65
            ElseIf A = 43 And T = 14 Then
                AE818S = 2.9
            ElseIf A = 44 And T = 14 Then
                AE818S = 3.15
            ElseIf A = 45 And T = 14 Then
                AE818S = 3.45
            ElseIf A = 46 And T = 14 Then
                AE818S = 3.8
            ElseIf A = 47 And T = 14 Then
                AE818S = 4.15
            ElseIf A = 48 And T = 14 Then
                AE818S = 4.55
            ElseIf A = 49 And T = 14 Then
                AE818S = 4.95
            ElseIf A = 50 And T = 14 Then
                AE818S = 5.35
            ElseIf A = 51 And T = 14 Then
                ' This is the top of the T = 14 band at sum 65. Ten steps of 0.25 to 0.45 lift the
                ' value from 2.4 to 5.8.
                AE818S = 5.8
            ElseIf A = 52 And T = 14 Then
                ' Nine zero rows, A = 52 to 60, close the T = 14 group.
                AE818S = 0
            ElseIf A = 53 And T = 14 Then
                AE818S = 0
            ElseIf A = 54 And T = 14 Then
                AE818S = 0
            ElseIf A = 55 And T = 14 Then
                AE818S = 0
            ElseIf A = 56 And T = 14 Then
                AE818S = 0
            ElseIf A = 57 And T = 14 Then
                AE818S = 0
            ElseIf A = 58 And T = 14 Then
                AE818S = 0
            ElseIf A = 59 And T = 14 Then
                AE818S = 0
            ElseIf A = 60 And T = 14 Then
                AE818S = 0

            ElseIf A = 20 And T = 15 Then
                ' The T = 15 group covers tests 411 to 451, with its band at A = 40 to 50. The 20
                ' rows from A = 20 to 39 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 15 Then
                AE818S = 0
            ElseIf A = 22 And T = 15 Then
                AE818S = 0
            ElseIf A = 23 And T = 15 Then
                AE818S = 0
            ElseIf A = 24 And T = 15 Then
                AE818S = 0
            ElseIf A = 25 And T = 15 Then
                AE818S = 0
            ElseIf A = 26 And T = 15 Then
                AE818S = 0
            ElseIf A = 27 And T = 15 Then
                AE818S = 0
            ElseIf A = 28 And T = 15 Then
                AE818S = 0
            ElseIf A = 29 And T = 15 Then
                AE818S = 0
            ElseIf A = 30 And T = 15 Then
                AE818S = 0
            ElseIf A = 31 And T = 15 Then
                AE818S = 0
            ElseIf A = 32 And T = 15 Then
                AE818S = 0
            ElseIf A = 33 And T = 15 Then
                AE818S = 0
            ElseIf A = 34 And T = 15 Then
                AE818S = 0
            ElseIf A = 35 And T = 15 Then
                AE818S = 0
            ElseIf A = 36 And T = 15 Then
                AE818S = 0
            ElseIf A = 37 And T = 15 Then
                AE818S = 0
            ElseIf A = 38 And T = 15 Then
                AE818S = 0
            ElseIf A = 39 And T = 15 Then
                AE818S = 0
            ElseIf A = 40 And T = 15 Then
                ' The T = 15 band opens at A = 40. Worked lookup: AE818S(40, 15) fails the 410
                ' tests of the earlier groups and 20 in this group, then matches on test 431.
                AE818S = 2.6
            ElseIf A = 41 And T = 15 Then
                AE818S = 2.85
            ElseIf A = 42 And T = 15 Then
                AE818S = 3.1
            ElseIf A = 43 And T = 15 Then
                AE818S = 3.4
            ElseIf A = 44 And T = 15 Then
                AE818S = 3.75
            ElseIf A = 45 And T = 15 Then
                AE818S = 4.1
            ElseIf A = 46 And T = 15 Then
                AE818S = 4.45
            ElseIf A = 47 And T = 15 Then
                AE818S = 4.85
            ElseIf A = 48 And T = 15 Then
                AE818S = 5.3
            ElseIf A = 49 And T = 15 Then
                AE818S = 5.75
            ElseIf A = 50 And T = 15 Then
                ' This is the top of the T = 15 band at A = 50. The step into this row, from 5.75
                ' at A = 49, is 0.5, wider than any step in the groups before it.
                AE818S = 6.25
            ElseIf A = 51 And T = 15 Then
                ' Ten zero rows, A = 51 to 60, close the T = 15 group.
                AE818S = 0
            ElseIf A = 52 And T = 15 Then
                AE818S = 0
            ElseIf A = 53 And T = 15 Then
                AE818S = 0
            ElseIf A = 54 And T = 15 Then
                AE818S = 0
            ElseIf A = 55 And T = 15 Then
                AE818S = 0
            ElseIf A = 56 And T = 15 Then
                AE818S = 0
            ElseIf A = 57 And T = 15 Then
                AE818S = 0
            ElseIf A = 58 And T = 15 Then
                AE818S = 0
            ElseIf A = 59 And T = 15 Then
                AE818S = 0
            ElseIf A = 60 And T = 15 Then
                AE818S = 0

            ElseIf A = 20 And T = 16 Then
                ' The T = 16 group covers tests 452 to 492, with its band at A = 39 to 49. The 19
                ' rows from A = 20 to 38 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 16 Then
                AE818S = 0
            ElseIf A = 22 And T = 16 Then
                AE818S = 0
            ElseIf A = 23 And T = 16 Then
                AE818S = 0
            ElseIf A = 24 And T = 16 Then
                AE818S = 0
            ElseIf A = 25 And T = 16 Then
                AE818S = 0
            ElseIf A = 26 And T = 16 Then
                AE818S = 0
            ElseIf A = 27 And T = 16 Then
                AE818S = 0
            ElseIf A = 28 And T = 16 Then
                AE818S = 0
            ElseIf A = 29 And T = 16 Then
                AE818S = 0
            ElseIf A = 30 And T = 16 Then
                AE818S = 0
            ElseIf A = 31 And T = 16 Then
                AE818S = 0
            ElseIf A = 32 And T = 16 Then
                AE818S = 0
            ElseIf A = 33 And T = 16 Then
                AE818S = 0
            ElseIf A = 34 And T = 16 Then
                AE818S = 0
            ElseIf A = 35 And T = 16 Then
                AE818S = 0
            ElseIf A = 36 And T = 16 Then
                AE818S = 0
            ElseIf A = 37 And T = 16 Then
                AE818S = 0
            ElseIf A = 38 And T = 16 Then
                AE818S = 0
            ElseIf A = 39 And T = 16 Then
                ' The T = 16 band opens at 2.8, at sum 55, 0.2 above the T = 15 opening. Inside
                ' the band every step is at least 0.25.
                AE818S = 2.8
            ElseIf A = 40 And T = 16 Then
                AE818S = 3.05
            ElseIf A = 41 And T = 16 Then
                AE818S = 3.35
            ElseIf A = 42 And T = 16 Then
                AE818S = 3.65
            ElseIf A = 43 And T = 16 Then
                AE818S = 3.95
            ElseIf A = 44 And T = 16 Then
                AE818S = 4.35
            ElseIf A = 45 And T = 16 Then
                AE818S = 4.75
            ElseIf A = 46 And T = 16 Then
                AE818S = 5.2
            ElseIf A = 47 And T = 16 Then
                AE818S = 5.65
            ElseIf A = 48 And T = 16 Then
                AE818S = 6.1
            ElseIf A = 49 And T = 16 Then
                ' This is the top of the T = 16 band at A = 49. The last step, from 6.1 at A = 48,
                ' is 0.55.
                AE818S = 6.65
            ElseIf A = 50 And T = 16 Then
                ' A = 50 to 60, eleven rows, return 0 here. A = 50 returns a nonzero value for
                ' every T from 5 to 15 and returns 0 from T = 16 onward, because A + T then passes
                ' 65.
                AE818S = 0
            ElseIf A = 51 And T = 16 Then
                AE818S = 0
            ElseIf A = 52 And T = 16 Then
                AE818S = 0
            ElseIf A = 53 And T = 16 Then
                AE818S = 0
            ElseIf A = 54 And T = 16 Then
                AE818S = 0
            ElseIf A = 55 And T = 16 Then
                AE818S = 0
            ElseIf A = 56 And T = 16 Then
                AE818S = 0
            ElseIf A = 57 And T = 16 Then
                AE818S = 0
            ElseIf A = 58 And T = 16 Then
                AE818S = 0
            ElseIf A = 59 And T = 16 Then
                AE818S = 0
            ElseIf A = 60 And T = 16 Then
                AE818S = 0

            ElseIf A = 20 And T = 17 Then
                ' The T = 17 group covers tests 493 to 533, with its band at A = 38 to 48. The 18
                ' rows from A = 20 to 37 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 17 Then
                AE818S = 0
            ElseIf A = 22 And T = 17 Then
                AE818S = 0
            ElseIf A = 23 And T = 17 Then
                AE818S = 0
            ElseIf A = 24 And T = 17 Then
                AE818S = 0
            ElseIf A = 25 And T = 17 Then
                AE818S = 0
            ElseIf A = 26 And T = 17 Then
                AE818S = 0
            ElseIf A = 27 And T = 17 Then
                AE818S = 0
            ElseIf A = 28 And T = 17 Then
                AE818S = 0
            ElseIf A = 29 And T = 17 Then
                AE818S = 0
            ElseIf A = 30 And T = 17 Then
                AE818S = 0
            ElseIf A = 31 And T = 17 Then
                AE818S = 0
            ElseIf A = 32 And T = 17 Then
                AE818S = 0
            ElseIf A = 33 And T = 17 Then
                AE818S = 0
            ElseIf A = 34 And T = 17 Then
                AE818S = 0
            ElseIf A = 35 And T = 17 Then
                AE818S = 0
            ElseIf A = 36 And T = 17 Then
                AE818S = 0
            ElseIf A = 37 And T = 17 Then
                AE818S = 0
            ElseIf A = 38 And T = 17 Then
                ' The T = 17 band opens at 2.95, only 0.15 above the T = 16 opening. From T = 16
                ' through T = 20 the opening value rises by 0.15 per unit of T: 2.8, 2.95, 3.1,
                ' 3.25, 3.4.
                AE818S = 2.95
            ElseIf A = 39 And T = 17 Then
                AE818S = 3.25
            ElseIf A = 40 And T = 17 Then
                AE818S = 3.5
            ElseIf A = 41 And T = 17 Then
                AE818S = 3.85
            ElseIf A = 42 And T = 17 Then
                AE818S = 4.2
            ElseIf A = 43 And T = 17 Then
                AE818S = 4.6
            ElseIf A = 44 And T = 17 Then
                AE818S = 5
            ElseIf A = 45 And T = 17 Then
                AE818S = 5.45
            ElseIf A = 46 And T = 17 Then
                AE818S = 5.95
            ElseIf A = 47 And T = 17 Then
                AE818S = 6.45
            ElseIf A = 48 And T = 17 Then
                ' This is the top of the T = 17 band at sum 65, with the value reaching a whole 7.
                ' The top values keep rising with T: 6.25 for T = 15, 6.65 for T = 16 and 7 here.
                AE818S = 7
            ElseIf A = 49 And T = 17 Then
                ' Twelve zero rows, A = 49 to 60, close the T = 17 group, so AE818S(49, 17)
                ' returns 0 directly after the 7 above.
                AE818S = 0
            ElseIf A = 50 And T = 17 Then
                AE818S = 0
            ElseIf A = 51 And T = 17 Then
                AE818S = 0
            ElseIf A = 52 And T = 17 Then
                AE818S = 0
            ElseIf A = 53 And T = 17 Then
                AE818S = 0
            ElseIf A = 54 And T = 17 Then
                AE818S = 0
            ElseIf A = 55 And T = 17 Then
                AE818S = 0
            ElseIf A = 56 And T = 17 Then
                AE818S = 0
            ElseIf A = 57 And T = 17 Then
                AE818S = 0
            ElseIf A = 58 And T = 17 Then
                AE818S = 0
            ElseIf A = 59 And T = 17 Then
                AE818S = 0
            ElseIf A = 60 And T = 17 Then
                AE818S = 0

            ElseIf A = 20 And T = 18 Then
                ' The T = 18 group covers tests 534 to 574, with its band at A = 37 to 47. The 17
                ' rows from A = 20 to 36 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 18 Then
                AE818S = 0
            ElseIf A = 22 And T = 18 Then
                AE818S = 0
            ElseIf A = 23 And T = 18 Then
                AE818S = 0
            ElseIf A = 24 And T = 18 Then
                AE818S = 0
            ElseIf A = 25 And T = 18 Then
                AE818S = 0
            ElseIf A = 26 And T = 18 Then
                AE818S = 0
            ElseIf A = 27 And T = 18 Then
                AE818S = 0
            ElseIf A = 28 And T = 18 Then
                AE818S = 0
            ElseIf A = 29 And T = 18 Then
                AE818S = 0
            ElseIf A = 30 And T = 18 Then
                AE818S = 0
            ElseIf A = 31 And T = 18 Then
                AE818S = 0
            ElseIf A = 32 And T = 18 Then
                AE818S = 0
            ElseIf A = 33 And T = 18 Then
                AE818S = 0
            ElseIf A = 34 And T = 18 Then
                AE818S = 0
            ElseIf A = 35 And T = 18 Then
                AE818S = 0
            ElseIf A = 36 And T = 18 Then
                AE818S = 0
            ElseIf A = 37 And T = 18 Then
                ' The T = 18 band opens at sum 55. Worked lookup: AE818S(37, 18) is row 17 of this
                ' group and matches on test 534 + 17 = 551.
                AE818S = 3.1
            ElseIf A = 38 And T = 18 Then
                AE818S = 3.4
            ElseIf A = 39 And T = 18 Then
                AE818S = 3.7
            ElseIf A = 40 And T = 18 Then
                AE818S = 4.05
            ElseIf A = 41 And T = 18 Then
                AE818S = 4.4
            ElseIf A = 42 And T = 18 Then
                AE818S = 4.8
            ElseIf A = 43 And T = 18 Then
                AE818S = 5.2
            ElseIf A = 44 And T = 18 Then
                AE818S = 5.7
            ElseIf A = 45 And T = 18 Then
                AE818S = 6.2
            ElseIf A = 46 And T = 18 Then
                AE818S = 6.75
            ElseIf A = 47 And T = 18 Then
                ' This is the top of the T = 18 band at A = 47, reached through steps that widen
                ' from 0.3 near the bottom to 0.55 near the top.
                AE818S = 7.3
            ElseIf A = 48 And T = 18 Then
                ' Thirteen zero rows, A = 48 to 60, close the T = 18 group.
                AE818S = 0
            ElseIf A = 49 And T = 18 Then
                AE818S = 0
            ElseIf A = 50 And T = 18 Then
                AE818S = 0
            ElseIf A = 51 And T = 18 Then
                AE818S = 0
            ElseIf A = 52 And T = 18 Then
                AE818S = 0
            ElseIf A = 53 And T = 18 Then
                AE818S = 0
            ElseIf A = 54 And T = 18 Then
                AE818S = 0
            ElseIf A = 55 And T = 18 Then
                AE818S = 0
            ElseIf A = 56 And T = 18 Then
                AE818S = 0
            ElseIf A = 57 And T = 18 Then
                AE818S = 0
            ElseIf A = 58 And T = 18 Then
                AE818S = 0
            ElseIf A = 59 And T = 18 Then
                AE818S = 0
            ElseIf A = 60 And T = 18 Then
                AE818S = 0

            ElseIf A = 20 And T = 19 Then
                ' The T = 19 group covers tests 575 to 615, with its band at A = 36 to 46. The 16
                ' rows from A = 20 to 35 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 19 Then
                AE818S = 0
            ElseIf A = 22 And T = 19 Then
                AE818S = 0
            ElseIf A = 23 And T = 19 Then
                AE818S = 0
            ElseIf A = 24 And T = 19 Then
                AE818S = 0
            ElseIf A = 25 And T = 19 Then
                AE818S = 0
            ElseIf A = 26 And T = 19 Then
                AE818S = 0
            ElseIf A = 27 And T = 19 Then
                AE818S = 0
            ElseIf A = 28 And T = 19 Then
                AE818S = 0
            ElseIf A = 29 And T = 19 Then
                AE818S = 0
            ElseIf A = 30 And T = 19 Then
                AE818S = 0
            ElseIf A = 31 And T = 19 Then
                AE818S = 0
            ElseIf A = 32 And T = 19 Then
                AE818S = 0
            ElseIf A = 33 And T = 19 Then
                AE818S = 0
            ElseIf A = 34 And T = 19 Then
                AE818S = 0
            ElseIf A = 35 And T = 19 Then
                AE818S = 0
            ElseIf A = 36 And T = 19 Then
                ' The T = 19 band opens at 3.25, at sum 55. Every row from here to A = 46 adds
                ' between 0.3 and 0.6 to the one before.
                AE818S = 3.25
            ElseIf A = 37 And T = 19 Then
                AE818S = 3.55
            ElseIf A = 38 And T = 19 Then
                AE818S = 3.85
            ElseIf A = 39 And T = 19 Then
                AE818S = 4.2
            ElseIf A = 40 And T = 19 Then
                AE818S = 4.6
            ElseIf A = 41 And T = 19 Then
                AE818S = 5
            ElseIf A = 42 And T = 19 Then
                AE818S = 5.45
            ElseIf A = 43 And T = 19 Then
                AE818S = 5.9
            ElseIf A = 44 And T = 19 Then
                AE818S = 6.45
            ElseIf A = 45 And T = 19 Then
                AE818S = 7
            ElseIf A = 46 And T = 19 Then
                ' This is the top of the T = 19 band at A = 46. The top values now rise by 0.3 per
                ' unit of T: 7 for T = 17, 7.3 for T = 18, 7.6 here.
                AE818S = 7.6
            ElseIf A = 47 And T = 19 Then
                ' Fourteen zero rows, A = 47 to 60, close the T = 19 group.
                AE818S = 0
            ElseIf A = 48 And T = 19 Then
                AE818S = 0
            ElseIf A = 49 And T = 19 Then
                AE818S = 0
            ElseIf A = 50 And T = 19 Then
                AE818S = 0
            ElseIf A = 51 And T = 19 Then
                AE818S = 0
            ElseIf A = 52 And T = 19 Then
                AE818S = 0
            ElseIf A = 53 And T = 19 Then
                AE818S = 0
            ElseIf A = 54 And T = 19 Then
                AE818S = 0
            ElseIf A = 55 And T = 19 Then
                AE818S = 0
            ElseIf A = 56 And T = 19 Then
                AE818S = 0
            ElseIf A = 57 And T = 19 Then
                AE818S = 0
            ElseIf A = 58 And T = 19 Then
                AE818S = 0
            ElseIf A = 59 And T = 19 Then
                AE818S = 0
            ElseIf A = 60 And T = 19 Then
                AE818S = 0

            ElseIf A = 20 And T = 20 Then
                ' The T = 20 group covers tests 616 to 656, with its band at A = 35 to 45. The 15
                ' rows from A = 20 to 34 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 20 Then
                AE818S = 0
            ElseIf A = 22 And T = 20 Then
                AE818S = 0
            ElseIf A = 23 And T = 20 Then
                AE818S = 0
            ElseIf A = 24 And T = 20 Then
                AE818S = 0
            ElseIf A = 25 And T = 20 Then
                AE818S = 0
            ElseIf A = 26 And T = 20 Then
                AE818S = 0
            ElseIf A = 27 And T = 20 Then
                AE818S = 0
            ElseIf A = 28 And T = 20 Then
                AE818S = 0
            ElseIf A = 29 And T = 20 Then
                AE818S = 0
            ElseIf A = 30 And T = 20 Then
                AE818S = 0
            ElseIf A = 31 And T = 20 Then
                AE818S = 0
            ElseIf A = 32 And T = 20 Then
                AE818S = 0
            ElseIf A = 33 And T = 20 Then
                AE818S = 0
            ElseIf A = 34 And T = 20 Then
                AE818S = 0
            ElseIf A = 35 And T = 20 Then
                ' The T = 20 band opens at 3.4, at sum 55. This is the worked case from the chain
                ' note: AE818S(35, 20) is row 15 of this group and matches on test 631.
                AE818S = 3.4
            ElseIf A = 36 And T = 20 Then
                AE818S = 3.65
            ElseIf A = 37 And T = 20 Then
                AE818S = 4
            ElseIf A = 38 And T = 20 Then
                AE818S = 4.35
            ElseIf A = 39 And T = 20 Then
                AE818S = 4.75
            ElseIf A = 40 And T = 20 Then
                AE818S = 5.15
            ElseIf A = 41 And T = 20 Then
                AE818S = 5.6
            ElseIf A = 42 And T = 20 Then
                AE818S = 6.1
            ElseIf A = 43 And T = 20 Then
                AE818S = 6.65
            ElseIf A = 44 And T = 20 Then
                AE818S = 7.2
            ElseIf A = 45 And T = 20 Then
                ' This is the top of the T = 20 band at sum 65. The 0.6 step into this row, from
                ' 7.2 at A = 44, is the widest step in the T = 20 group.
                AE818S = 7.8
            ElseIf A = 46 And T = 20 Then
                ' Fifteen zero rows, A = 46 to 60, close the T = 20 group.
                AE818S = 0
            ElseIf A = 47 And T = 20 Then
                AE818S = 0
            ElseIf A = 48 And T = 20 Then
                AE818S = 0
            ElseIf A = 49 And T = 20 Then
                AE818S = 0
            ElseIf A = 50 And T = 20 Then
                AE818S = 0
            ElseIf A = 51 And T = 20 Then
                AE818S = 0
            ElseIf A = 52 And T = 20 Then
                AE818S = 0
            ElseIf A = 53 And T = 20 Then
                AE818S = 0
            ElseIf A = 54 And T = 20 Then
                AE818S = 0
            ElseIf A = 55 And T = 20 Then
                AE818S = 0
            ElseIf A = 56 And T = 20 Then
                AE818S = 0
            ElseIf A = 57 And T = 20 Then
                AE818S = 0
            ElseIf A = 58 And T = 20 Then
                AE818S = 0
            ElseIf A = 59 And T = 20 Then
                AE818S = 0
            ElseIf A = 60 And T = 20 Then
                AE818S = 0

            ElseIf A = 20 And T = 21 Then
                ' The T = 21 group covers tests 657 to 697, with its band at A = 34 to 44. The 14
                ' rows from A = 20 to 33 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 21 Then
                AE818S = 0
            ElseIf A = 22 And T = 21 Then
                AE818S = 0
            ElseIf A = 23 And T = 21 Then
                AE818S = 0
            ElseIf A = 24 And T = 21 Then
                AE818S = 0
            ElseIf A = 25 And T = 21 Then
                AE818S = 0
            ElseIf A = 26 And T = 21 Then
                AE818S = 0
            ElseIf A = 27 And T = 21 Then
                AE818S = 0
            ElseIf A = 28 And T = 21 Then
                AE818S = 0
            ElseIf A = 29 And T = 21 Then
                AE818S = 0
            ElseIf A = 30 And T = 21 Then
                AE818S = 0
            ElseIf A = 31 And T = 21 Then
                AE818S = 0
            ElseIf A = 32 And T = 21 Then
                AE818S = 0
            ElseIf A = 33 And T = 21 Then
                AE818S = 0
            ElseIf A = 34 And T = 21 Then
                ' The T = 21 band opens at 3.5, at sum 55. From T = 21 through T = 33 the opening
                ' value rises by 0.1 per unit of T, from 3.5 up to 4.7.
                AE818S = 3.5
            ElseIf A = 35 And T = 21 Then
                AE818S = 3.8
            ElseIf A = 36 And T = 21 Then
                AE818S = 4.1
            ElseIf A = 37 And T = 21 Then
                AE818S = 4.5
            ElseIf A = 38 And T = 21 Then
                AE818S = 4.9
            ElseIf A = 39 And T = 21 Then
                AE818S = 5.3
            ElseIf A = 40 And T = 21 Then
                AE818S = 5.8
            ElseIf A = 41 And T = 21 Then
                AE818S = 6.3
            ElseIf A = 42 And T = 21 Then
                AE818S = 6.8
            ElseIf A = 43 And T = 21 Then
                AE818S = 7.4
            ElseIf A = 44 And T = 21 Then
                ' This is the top of the T = 21 band at A = 44. The band spans 3.5 to 8, a rise of
                ' 4.5 over eleven rows.
                AE818S = 8
            ElseIf A = 45 And T = 21 Then
                ' Sixteen zero rows, A = 45 to 60, close the T = 21 group.
                AE818S = 0
            ElseIf A = 46 And T = 21 Then
                AE818S = 0
            ElseIf A = 47 And T = 21 Then
                AE818S = 0
            ElseIf A = 48 And T = 21 Then
                AE818S = 0
            ElseIf A = 49 And T = 21 Then
                AE818S = 0
            ElseIf A = 50 And T = 21 Then
                AE818S = 0
            ElseIf A = 51 And T = 21 Then
                AE818S = 0
            ElseIf A = 52 And T = 21 Then
                AE818S = 0
            ElseIf A = 53 And T = 21 Then
                AE818S = 0
            ElseIf A = 54 And T = 21 Then
                AE818S = 0
            ElseIf A = 55 And T = 21 Then
                AE818S = 0
            ElseIf A = 56 And T = 21 Then
                AE818S = 0
            ElseIf A = 57 And T = 21 Then
                AE818S = 0
            ElseIf A = 58 And T = 21 Then
                AE818S = 0
            ElseIf A = 59 And T = 21 Then
                AE818S = 0
            ElseIf A = 60 And T = 21 Then
                AE818S = 0

            ElseIf A = 20 And T = 22 Then
                ' The T = 22 group covers tests 698 to 738, with its band at A = 33 to 43. The 13
                ' rows from A = 20 to 32 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 22 Then
                AE818S = 0
            ElseIf A = 22 And T = 22 Then
                AE818S = 0
            ElseIf A = 23 And T = 22 Then
                AE818S = 0
            ElseIf A = 24 And T = 22 Then
                AE818S = 0
            ElseIf A = 25 And T = 22 Then
                AE818S = 0
            ElseIf A = 26 And T = 22 Then
                AE818S = 0
            ElseIf A = 27 And T = 22 Then
                AE818S = 0
            ElseIf A = 28 And T = 22 Then
                AE818S = 0
            ElseIf A = 29 And T = 22 Then
                AE818S = 0
            ElseIf A = 30 And T = 22 Then
                AE818S = 0
            ElseIf A = 31 And T = 22 Then
                AE818S = 0
            ElseIf A = 32 And T = 22 Then
                AE818S = 0
            ElseIf A = 33 And T = 22 Then
                ' The T = 22 band opens at sum 55. Worked lookup: AE818S(33, 22) fails 697 earlier
                ' tests plus 13 in this group and matches on test 711.
                AE818S = 3.6
            ElseIf A = 34 And T = 22 Then
                AE818S = 3.9
            ElseIf A = 35 And T = 22 Then
                AE818S = 4.25
            ElseIf A = 36 And T = 22 Then
                AE818S = 4.6
            ElseIf A = 37 And T = 22 Then
                AE818S = 5
            ElseIf A = 38 And T = 22 Then
                AE818S = 5.45
            ElseIf A = 39 And T = 22 Then
                AE818S = 5.9
            ElseIf A = 40 And T = 22 Then
                AE818S = 6.4
            ElseIf A = 41 And T = 22 Then
                AE818S = 6.95
            ElseIf A = 42 And T = 22 Then
                AE818S = 7.55
            ElseIf A = 43 And T = 22 Then
                ' This is the top of the T = 22 band at A = 43. The value is 0.2 above the T = 21
                ' top, a smaller gain than the 0.3 per T seen around T = 17 to 19.
                AE818S = 8.2
            ElseIf A = 44 And T = 22 Then
                ' Seventeen zero rows, A = 44 to 60, close the T = 22 group.
                AE818S = 0
            ElseIf A = 45 And T = 22 Then
                AE818S = 0
            ElseIf A = 46 And T = 22 Then
                AE818S = 0
            ElseIf A = 47 And T = 22 Then
                AE818S = 0
            ElseIf A = 48 And T = 22 Then
                AE818S = 0
            ElseIf A = 49 And T = 22 Then
                AE818S = 0
            ElseIf A = 50 And T = 22 Then
                AE818S = 0
            ElseIf A = 51 And T = 22 Then
                AE818S = 0
            ElseIf A = 52 And T = 22 Then
                AE818S = 0
            ElseIf A = 53 And T = 22 Then
                AE818S = 0
            ElseIf A = 54 And T = 22 Then
                AE818S = 0
            ElseIf A = 55 And T = 22 Then
                AE818S = 0
            ElseIf A = 56 And T = 22 Then
                AE818S = 0
            ElseIf A = 57 And T = 22 Then
                AE818S = 0
            ElseIf A = 58 And T = 22 Then
                AE818S = 0
            ElseIf A = 59 And T = 22 Then
                AE818S = 0
            ElseIf A = 60 And T = 22 Then
                AE818S = 0

            ElseIf A = 20 And T = 23 Then
                ' The T = 23 group covers tests 739 to 779, with its band at A = 32 to 42. The 12
                ' rows from A = 20 to 31 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 23 Then
                AE818S = 0
            ElseIf A = 22 And T = 23 Then
                AE818S = 0
            ElseIf A = 23 And T = 23 Then
                AE818S = 0
            ElseIf A = 24 And T = 23 Then
                AE818S = 0
            ElseIf A = 25 And T = 23 Then
                AE818S = 0
            ElseIf A = 26 And T = 23 Then
                AE818S = 0
            ElseIf A = 27 And T = 23 Then
                AE818S = 0
            ElseIf A = 28 And T = 23 Then
                AE818S = 0
            ElseIf A = 29 And T = 23 Then
                AE818S = 0
            ElseIf A = 30 And T = 23 Then
                AE818S = 0
            ElseIf A = 31 And T = 23 Then
                AE818S = 0
            ElseIf A = 32 And T = 23 Then
                ' The T = 23 band opens at sum 55. At A = 32, T = 22 gives 0 and T = 24 gives 4.1,
                ' so this is the first group in which A = 32 turns nonzero as T rises.
                AE818S = 3.7
            ElseIf A = 33 And T = 23 Then
                AE818S = 4
            ElseIf A = 34 And T = 23 Then
                AE818S = 4.35
            ElseIf A = 35 And T = 23 Then
                AE818S = 4.7
            ElseIf A = 36 And T = 23 Then
                AE818S = 5.1
            ElseIf A = 37 And T = 23 Then
                AE818S = 5.55
            ElseIf A = 38 And T = 23 Then
                AE818S = 6.05
            ElseIf A = 39 And T = 23 Then
                AE818S = 6.55
            ElseIf A = 40 And T = 23 Then
                AE818S = 7.1
            ElseIf A = 41 And T = 23 Then
                AE818S = 7.7
            ElseIf A = 42 And T = 23 Then
                ' This is the top of the T = 23 band at A = 42 (sum 65). Growth at the top has
                ' slowed: 8.35 here against 8.2 for T = 22.
                AE818S = 8.35
            ElseIf A = 43 And T = 23 Then
                ' Eighteen zero rows, A = 43 to 60, close the T = 23 group.
                AE818S = 0
            ElseIf A = 44 And T = 23 Then
                AE818S = 0
            ElseIf A = 45 And T = 23 Then
                AE818S = 0
            ElseIf A = 46 And T = 23 Then
                AE818S = 0
            ElseIf A = 47 And T = 23 Then
                AE818S = 0
            ElseIf A = 48 And T = 23 Then
                AE818S = 0
            ElseIf A = 49 And T = 23 Then
                AE818S = 0
            ElseIf A = 50 And T = 23 Then
                AE818S = 0
            ElseIf A = 51 And T = 23 Then
                AE818S = 0
            ElseIf A = 52 And T = 23 Then
                AE818S = 0
            ElseIf A = 53 And T = 23 Then
                AE818S = 0
            ElseIf A = 54 And T = 23 Then
                AE818S = 0
            ElseIf A = 55 And T = 23 Then
                AE818S = 0
            ElseIf A = 56 And T = 23 Then
                AE818S = 0
            ElseIf A = 57 And T = 23 Then
                AE818S = 0
            ElseIf A = 58 And T = 23 Then
                AE818S = 0
            ElseIf A = 59 And T = 23 Then
                AE818S = 0
            ElseIf A = 60 And T = 23 Then
                AE818S = 0

            ElseIf A = 20 And T = 24 Then
                ' The T = 24 group covers tests 780 to 820, with its band at A = 31 to 41. The 11
                ' rows from A = 20 to 30 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 24 Then
                AE818S = 0
            ElseIf A = 22 And T = 24 Then
                AE818S = 0
            ElseIf A = 23 And T = 24 Then
                AE818S = 0
            ElseIf A = 24 And T = 24 Then
                AE818S = 0
            ElseIf A = 25 And T = 24 Then
                AE818S = 0
            ElseIf A = 26 And T = 24 Then
                AE818S = 0
            ElseIf A = 27 And T = 24 Then
                AE818S = 0
            ElseIf A = 28 And T = 24 Then
                AE818S = 0
            ElseIf A = 29 And T = 24 Then
                AE818S = 0
            ElseIf A = 30 And T = 24 Then
                AE818S = 0
            ElseIf A = 31 And T = 24 Then
                ' The T = 24 band opens at 3.8, at sum 55. Worked lookup: AE818S(31, 24) is row 11
                ' of this group and matches on test 791.
                AE818S = 3.8
            ElseIf A = 32 And T = 24 Then
                AE818S = 4.1
            ElseIf A = 33 And T = 24 Then
                AE818S = 4.45
            ElseIf A = 34 And T = 24 Then
                AE818S = 4.8
            ElseIf A = 35 And T = 24 Then
                AE818S = 5.2
            ElseIf A = 36 And T = 24 Then
                AE818S = 5.65
            ElseIf A = 37 And T = 24 Then
                AE818S = 6.15
            ElseIf A = 38 And T = 24 Then
                AE818S = 6.65
            ElseIf A = 39 And T = 24 Then
                AE818S = 7.2
            ElseIf A = 40 And T = 24 Then
                AE818S = 7.8
            ElseIf A = 41 And T = 24 Then
                ' This is the top of the T = 24 band at A = 41. The steps climb from 0.3 near the
                ' bottom to 0.65 into this row, from 7.8 at A = 40.
                AE818S = 8.45
            ElseIf A = 42 And T = 24 Then
                ' Nineteen zero rows, A = 42 to 60, close the T = 24 group.
                AE818S = 0
            ElseIf A = 43 And T = 24 Then
                AE818S = 0
            ElseIf A = 44 And T = 24 Then
                AE818S = 0
            ElseIf A = 45 And T = 24 Then
                AE818S = 0
            ElseIf A = 46 And T = 24 Then
                AE818S = 0
            ElseIf A = 47 And T = 24 Then
                AE818S = 0
            ElseIf A = 48 And T = 24 Then
                AE818S = 0
            ElseIf A = 49 And T = 24 Then
                AE818S = 0
            ElseIf A = 50 And T = 24 Then
                AE818S = 0
            ElseIf A = 51 And T = 24 Then
                AE818S = 0
            ElseIf A = 52 And T = 24 Then
                AE818S = 0
            ElseIf A = 53 And T = 24 Then
                AE818S = 0
            ElseIf A = 54 And T = 24 Then
                AE818S = 0
            ElseIf A = 55 And T = 24 Then
                AE818S = 0
            ElseIf A = 56 And T = 24 Then
                AE818S = 0
            ElseIf A = 57 And T = 24 Then
                AE818S = 0
            ElseIf A = 58 And T = 24 Then
                AE818S = 0
            ElseIf A = 59 And T = 24 Then
                AE818S = 0
            ElseIf A = 60 And T = 24 Then
                AE818S = 0

            ElseIf A = 20 And T = 25 Then
                ' The T = 25 group covers tests 821 to 861, with its band at A = 30 to 40. The 10
                ' rows from A = 20 to 29 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 25 Then
                AE818S = 0
            ElseIf A = 22 And T = 25 Then
                AE818S = 0
            ElseIf A = 23 And T = 25 Then
                AE818S = 0
            ElseIf A = 24 And T = 25 Then
                AE818S = 0
            ElseIf A = 25 And T = 25 Then
                AE818S = 0
            ElseIf A = 26 And T = 25 Then
                AE818S = 0
            ElseIf A = 27 And T = 25 Then
                AE818S = 0
            ElseIf A = 28 And T = 25 Then
                AE818S = 0
            ElseIf A = 29 And T = 25 Then
                AE818S = 0
            ElseIf A = 30 And T = 25 Then
                ' The T = 25 band opens at 3.9, at sum 55.
                AE818S = 3.9
            ElseIf A = 31 And T = 25 Then
                AE818S = 4.2
            ElseIf A = 32 And T = 25 Then
                AE818S = 4.5
            ElseIf A = 33 And T = 25 Then
                AE818S = 4.9
            ElseIf A = 34 And T = 25 Then
                AE818S = 5.3
            ElseIf A = 35 And T = 25 Then
                AE818S = 5.75
            ElseIf A = 36 And T = 25 Then
                AE818S = 6.2
            ElseIf A = 37 And T = 25 Then
                AE818S = 6.75
            ElseIf A = 38 And T = 25 Then
                AE818S = 7.3
            ElseIf A = 39 And T = 25 Then
                AE818S = 7.9
            ElseIf A = 40 And T = 25 Then
                ' This is the top of the T = 25 band at A = 40. The value is only 0.1 above the T
                ' = 24 top of 8.45.
                AE818S = 8.55
            ElseIf A = 41 And T = 25 Then
                ' Twenty zero rows, A = 41 to 60, close the T = 25 group.
                AE818S = 0
            ElseIf A = 42 And T = 25 Then
                AE818S = 0
            ElseIf A = 43 And T = 25 Then
                AE818S = 0
            ElseIf A = 44 And T = 25 Then
                AE818S = 0
            ElseIf A = 45 And T = 25 Then
                AE818S = 0
            ElseIf A = 46 And T = 25 Then
                AE818S = 0
            ElseIf A = 47 And T = 25 Then
                AE818S = 0
            ElseIf A = 48 And T = 25 Then
                AE818S = 0
            ElseIf A = 49 And T = 25 Then
                AE818S = 0
            ElseIf A = 50 And T = 25 Then
                AE818S = 0
            ElseIf A = 51 And T = 25 Then
                AE818S = 0
            ElseIf A = 52 And T = 25 Then
                AE818S = 0
            ElseIf A = 53 And T = 25 Then
                AE818S = 0
            ElseIf A = 54 And T = 25 Then
                AE818S = 0
            ElseIf A = 55 And T = 25 Then
                AE818S = 0
            ElseIf A = 56 And T = 25 Then
                AE818S = 0
            ElseIf A = 57 And T = 25 Then
                AE818S = 0
            ElseIf A = 58 And T = 25 Then
                AE818S = 0
            ElseIf A = 59 And T = 25 Then
                AE818S = 0
            ElseIf A = 60 And T = 25 Then
                AE818S = 0

            ElseIf A = 20 And T = 26 Then
                ' The T = 26 group covers tests 862 to 902, with its band at A = 29 to 39. The 9
                ' rows from A = 20 to 28 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 26 Then
                AE818S = 0
            ElseIf A = 22 And T = 26 Then
                AE818S = 0
            ElseIf A = 23 And T = 26 Then
                AE818S = 0
            ElseIf A = 24 And T = 26 Then
                AE818S = 0
            ElseIf A = 25 And T = 26 Then
                AE818S = 0
            ElseIf A = 26 And T = 26 Then
                AE818S = 0
            ElseIf A = 27 And T = 26 Then
                AE818S = 0
            ElseIf A = 28 And T = 26 Then
                AE818S = 0
            ElseIf A = 29 And T = 26 Then
                ' The T = 26 band opens on a whole 4 at sum 55. Worked lookup: AE818S(29, 26) is
                ' row 9 of this group and matches on test 871.
                AE818S = 4
            ElseIf A = 30 And T = 26 Then
                AE818S = 4.3
            ElseIf A = 31 And T = 26 Then
                AE818S = 4.6
            ElseIf A = 32 And T = 26 Then
                AE818S = 4.95
            ElseIf A = 33 And T = 26 Then
                AE818S = 5.35
            ElseIf A = 34 And T = 26 Then
                AE818S = 5.8
            ElseIf A = 35 And T = 26 Then
                AE818S = 6.3
            ElseIf A = 36 And T = 26 Then
                AE818S = 6.8
            ElseIf A = 37 And T = 26 Then
                AE818S = 7.35
            ElseIf A = 38 And T = 26 Then
                AE818S = 7.95
            ElseIf A = 39 And T = 26 Then
                ' This is the top of the T = 26 band at A = 39 (sum 65), 0.05 above the T = 25
                ' top.
                AE818S = 8.6
            ElseIf A = 40 And T = 26 Then
                ' A = 40 to 60, 21 rows, return 0 and close the T = 26 group.
                AE818S = 0
            ElseIf A = 41 And T = 26 Then
                AE818S = 0
            ElseIf A = 42 And T = 26 Then
                AE818S = 0
            ElseIf A = 43 And T = 26 Then
                AE818S = 0
            ElseIf A = 44 And T = 26 Then
                AE818S = 0
            ElseIf A = 45 And T = 26 Then
                AE818S = 0
            ElseIf A = 46 And T = 26 Then
                AE818S = 0
            ElseIf A = 47 And T = 26 Then
                AE818S = 0
            ElseIf A = 48 And T = 26 Then
                AE818S = 0
            ElseIf A = 49 And T = 26 Then
                AE818S = 0
            ElseIf A = 50 And T = 26 Then
                AE818S = 0
            ElseIf A = 51 And T = 26 Then
                AE818S = 0
            ElseIf A = 52 And T = 26 Then
                AE818S = 0
            ElseIf A = 53 And T = 26 Then
                AE818S = 0
            ElseIf A = 54 And T = 26 Then
                AE818S = 0
            ElseIf A = 55 And T = 26 Then
                AE818S = 0
            ElseIf A = 56 And T = 26 Then
                AE818S = 0
            ElseIf A = 57 And T = 26 Then
                AE818S = 0
            ElseIf A = 58 And T = 26 Then
                AE818S = 0
            ElseIf A = 59 And T = 26 Then
                AE818S = 0
            ElseIf A = 60 And T = 26 Then
                AE818S = 0

            ElseIf A = 20 And T = 27 Then
                ' The T = 27 group covers tests 903 to 943, with its band at A = 28 to 38. The 8
                ' rows from A = 20 to 27 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 27 Then
                AE818S = 0
            ElseIf A = 22 And T = 27 Then
                AE818S = 0
            ElseIf A = 23 And T = 27 Then
                AE818S = 0
            ElseIf A = 24 And T = 27 Then
                AE818S = 0
            ElseIf A = 25 And T = 27 Then
                AE818S = 0
            ElseIf A = 26 And T = 27 Then
                AE818S = 0
            ElseIf A = 27 And T = 27 Then
                AE818S = 0
            ElseIf A = 28 And T = 27 Then
                ' The T = 27 band opens at 4.1, at sum 55. Each row up to A = 38 adds between 0.3
                ' and 0.65.
                AE818S = 4.1
            ElseIf A = 29 And T = 27 Then
                AE818S = 4.4
            ElseIf A = 30 And T = 27 Then
                AE818S = 4.7
            ElseIf A = 31 And T = 27 Then
                AE818S = 5.05
            ElseIf A = 32 And T = 27 Then
                AE818S = 5.4
            ElseIf A = 33 And T = 27 Then
                AE818S = 5.85
            ElseIf A = 34 And T = 27 Then
                AE818S = 6.35
            ElseIf A = 35 And T = 27 Then
                AE818S = 6.85
            ElseIf A = 36 And T = 27 Then
                AE818S = 7.4
            ElseIf A = 37 And T = 27 Then
                AE818S = 8
            ElseIf A = 38 And T = 27 Then
                ' This is the top of the T = 27 band at A = 38, another 0.05 above the previous
                ' group's top.
                AE818S = 8.65
            ElseIf A = 39 And T = 27 Then
                ' Twenty-two zero rows, A = 39 to 60, close the T = 27 group.
                AE818S = 0
            ElseIf A = 40 And T = 27 Then
                AE818S = 0
            ElseIf A = 41 And T = 27 Then
                AE818S = 0
            ElseIf A = 42 And T = 27 Then
                AE818S = 0
            ElseIf A = 43 And T = 27 Then
                AE818S = 0
            ElseIf A = 44 And T = 27 Then
                AE818S = 0
            ElseIf A = 45 And T = 27 Then
                AE818S = 0
            ElseIf A = 46 And T = 27 Then
                AE818S = 0
            ElseIf A = 47 And T = 27 Then
                AE818S = 0
            ElseIf A = 48 And T = 27 Then
                AE818S = 0
            ElseIf A = 49 And T = 27 Then
                AE818S = 0
            ElseIf A = 50 And T = 27 Then
                AE818S = 0
            ElseIf A = 51 And T = 27 Then
                AE818S = 0
            ElseIf A = 52 And T = 27 Then
                AE818S = 0
            ElseIf A = 53 And T = 27 Then
                AE818S = 0
            ElseIf A = 54 And T = 27 Then
                AE818S = 0
            ElseIf A = 55 And T = 27 Then
                AE818S = 0
            ElseIf A = 56 And T = 27 Then
                AE818S = 0
            ElseIf A = 57 And T = 27 Then
                AE818S = 0
            ElseIf A = 58 And T = 27 Then
                AE818S = 0
            ElseIf A = 59 And T = 27 Then
                AE818S = 0
            ElseIf A = 60 And T = 27 Then
                AE818S = 0

            ElseIf A = 20 And T = 28 Then
                ' The T = 28 group covers tests 944 to 984, with its band at A = 27 to 37. The 7
                ' rows from A = 20 to 26 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 28 Then
                AE818S = 0
            ElseIf A = 22 And T = 28 Then
                AE818S = 0
            ElseIf A = 23 And T = 28 Then
                AE818S = 0
            ElseIf A = 24 And T = 28 Then
                AE818S = 0
            ElseIf A = 25 And T = 28 Then
                AE818S = 0
            ElseIf A = 26 And T = 28 Then
                AE818S = 0
            ElseIf A = 27 And T = 28 Then
                ' The T = 28 band opens at 4.2, at sum 55. Worked lookup: AE818S(27, 28) is row 7
                ' of this group and matches on test 951.
                AE818S = 4.2
            ElseIf A = 28 And T = 28 Then
                AE818S = 4.5
            ElseIf A = 29 And T = 28 Then
                AE818S = 4.75
            ElseIf A = 30 And T = 28 Then
                AE818S = 5.1
            ElseIf A = 31 And T = 28 Then
                AE818S = 5.5
            ElseIf A = 32 And T = 28 Then
                AE818S = 5.9
            ElseIf A = 33 And T = 28 Then
                AE818S = 6.35
            ElseIf A = 34 And T = 28 Then
                AE818S = 6.9
            ElseIf A = 35 And T = 28 Then
                AE818S = 7.45
            ElseIf A = 36 And T = 28 Then
                AE818S = 8.05
            ElseIf A = 37 And T = 28 Then
                ' This is the top of the T = 28 band at A = 37. The top reaches 8.7 here and stays
                ' at 8.7 for T = 29, 30 and 31. No cell in the grid holds a larger value.
                AE818S = 8.7
            ElseIf A = 38 And T = 28 Then
                ' Twenty-three zero rows, A = 38 to 60, close the T = 28 group.
                AE818S = 0
            ElseIf A = 39 And T = 28 Then
                AE818S = 0
            ElseIf A = 40 And T = 28 Then
                AE818S = 0
            ElseIf A = 41 And T = 28 Then
                AE818S = 0
            ElseIf A = 42 And T = 28 Then
                AE818S = 0
            ElseIf A = 43 And T = 28 Then
                AE818S = 0
            ElseIf A = 44 And T = 28 Then
                AE818S = 0
            ElseIf A = 45 And T = 28 Then
                AE818S = 0
            ElseIf A = 46 And T = 28 Then
                AE818S = 0
            ElseIf A = 47 And T = 28 Then
                AE818S = 0
            ElseIf A = 48 And T = 28 Then
                AE818S = 0
            ElseIf A = 49 And T = 28 Then
                AE818S = 0
            ElseIf A = 50 And T = 28 Then
                AE818S = 0
            ElseIf A = 51 And T = 28 Then
                AE818S = 0
            ElseIf A = 52 And T = 28 Then
                AE818S = 0
            ElseIf A = 53 And T = 28 Then
                AE818S = 0
            ElseIf A = 54 And T = 28 Then
                AE818S = 0
            ElseIf A = 55 And T = 28 Then
                AE818S = 0
            ElseIf A = 56 And T = 28 Then
                AE818S = 0
            ElseIf A = 57 And T = 28 Then
                AE818S = 0
            ElseIf A = 58 And T = 28 Then
                AE818S = 0
            ElseIf A = 59 And T = 28 Then
                AE818S = 0
            ElseIf A = 60 And T = 28 Then
                AE818S = 0

            ElseIf A = 20 And T = 29 Then
                ' The T = 29 group covers tests 985 to 1025, with its band at A = 26 to 36. The 6
                ' rows from A = 20 to 25 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 29 Then
                AE818S = 0
            ElseIf A = 22 And T = 29 Then
                AE818S = 0
            ElseIf A = 23 And T = 29 Then
                AE818S = 0
            ElseIf A = 24 And T = 29 Then
                AE818S = 0
            ElseIf A = 25 And T = 29 Then
                AE818S = 0
            ElseIf A = 26 And T = 29 Then
                ' The T = 29 band opens at 4.3, at sum 55.
                AE818S = 4.3
            ElseIf A = 27 And T = 29 Then
                AE818S = 4.55
            ElseIf A = 28 And T = 29 Then
                AE818S = 4.85
            ElseIf A = 29 And T = 29 Then
                AE818S = 5.2
            ElseIf A = 30 And T = 29 Then
                AE818S = 5.55
            ElseIf A = 31 And T = 29 Then
                AE818S = 5.95
            ElseIf A = 32 And T = 29 Then
                AE818S = 6.4
            ElseIf A = 33 And T = 29 Then
                AE818S = 6.9
            ElseIf A = 34 And T = 29 Then
                AE818S = 7.45
            ElseIf A = 35 And T = 29 Then
                AE818S = 8.05
            ElseIf A = 36 And T = 29 Then
                ' This is the top of the T = 29 band at A = 36, with the same 8.7 as the T = 28
                ' top.
                AE818S = 8.7
            ElseIf A = 37 And T = 29 Then
                ' Twenty-four zero rows, A = 37 to 60, close the T = 29 group.
                AE818S = 0
            ElseIf A = 38 And T = 29 Then
                AE818S = 0
            ElseIf A = 39 And T = 29 Then
                AE818S = 0
            ElseIf A = 40 And T = 29 Then
                AE818S = 0
            ElseIf A = 41 And T = 29 Then
                AE818S = 0
            ElseIf A = 42 And T = 29 Then
                AE818S = 0
            ElseIf A = 43 And T = 29 Then
                AE818S = 0
            ElseIf A = 44 And T = 29 Then
                AE818S = 0
            ElseIf A = 45 And T = 29 Then
                AE818S = 0
            ElseIf A = 46 And T = 29 Then
                AE818S = 0
            ElseIf A = 47 And T = 29 Then
                AE818S = 0
            ElseIf A = 48 And T = 29 Then
                AE818S = 0
            ElseIf A = 49 And T = 29 Then
                AE818S = 0
            ElseIf A = 50 And T = 29 Then
                AE818S = 0
            ElseIf A = 51 And T = 29 Then
                AE818S = 0
            ElseIf A = 52 And T = 29 Then
                AE818S = 0
            ElseIf A = 53 And T = 29 Then
                AE818S = 0
            ElseIf A = 54 And T = 29 Then
                AE818S = 0
            ElseIf A = 55 And T = 29 Then
                AE818S = 0
            ElseIf A = 56 And T = 29 Then
                AE818S = 0
            ElseIf A = 57 And T = 29 Then
                AE818S = 0
            ElseIf A = 58 And T = 29 Then
                AE818S = 0
            ElseIf A = 59 And T = 29 Then
                AE818S = 0
            ElseIf A = 60 And T = 29 Then
                AE818S = 0

            ElseIf A = 20 And T = 30 Then
                ' The T = 30 group covers tests 1026 to 1066, with its band at A = 25 to 35. The 5
                ' rows from A = 20 to 24 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 30 Then
                AE818S = 0
            ElseIf A = 22 And T = 30 Then
                AE818S = 0
            ElseIf A = 23 And T = 30 Then
                AE818S = 0
            ElseIf A = 24 And T = 30 Then
                AE818S = 0
            ElseIf A = 25 And T = 30 Then
                ' The T = 30 band opens at 4.4, at sum 55. Worked lookup: AE818S(25, 30) is row 5
                ' of this group and matches on test 1031.
                AE818S = 4.4
            ElseIf A = 26 And T = 30 Then
                AE818S = 4.65
            ElseIf A = 27 And T = 30 Then
                AE818S = 4.95
            ElseIf A = 28 And T = 30 Then
                AE818S = 5.25
            ElseIf A = 29 And T = 30 Then
                AE818S = 5.6
            ElseIf A = 30 And T = 30 Then
                AE818S = 6
            ElseIf A = 31 And T = 30 Then
                AE818S = 6.45
            ElseIf A = 32 And T = 30 Then
                AE818S = 6.95
            ElseIf A = 33 And T = 30 Then
                AE818S = 7.45
            ElseIf A = 34 And T = 30 Then
                AE818S = 8.05
            ElseIf A = 35 And T = 30 Then
                ' This is the top of the T = 30 band at A = 35. The value is 8.7 again, as for T =
                ' 28 and T = 29.
                AE818S = 8.7
            ElseIf A = 36 And T = 30 Then
                ' Twenty-five zero rows, A = 36 to 60, close the T = 30 group.
                AE818S = 0
            ElseIf A = 37 And T = 30 Then
                AE818S = 0
            ElseIf A = 38 And T = 30 Then
                AE818S = 0
            ElseIf A = 39 And T = 30 Then
                AE818S = 0
            ElseIf A = 40 And T = 30 Then
                AE818S = 0
            ElseIf A = 41 And T = 30 Then
                AE818S = 0
            ElseIf A = 42 And T = 30 Then
                AE818S = 0
            ElseIf A = 43 And T = 30 Then
                AE818S = 0
            ElseIf A = 44 And T = 30 Then
                AE818S = 0
            ElseIf A = 45 And T = 30 Then
                AE818S = 0
            ElseIf A = 46 And T = 30 Then
                AE818S = 0
            ElseIf A = 47 And T = 30 Then
                AE818S = 0
            ElseIf A = 48 And T = 30 Then
                AE818S = 0
            ElseIf A = 49 And T = 30 Then
                AE818S = 0
            ElseIf A = 50 And T = 30 Then
                AE818S = 0
            ElseIf A = 51 And T = 30 Then
                AE818S = 0
            ElseIf A = 52 And T = 30 Then
                AE818S = 0
            ElseIf A = 53 And T = 30 Then
                AE818S = 0
            ElseIf A = 54 And T = 30 Then
                AE818S = 0
            ElseIf A = 55 And T = 30 Then
                AE818S = 0
            ElseIf A = 56 And T = 30 Then
                AE818S = 0
            ElseIf A = 57 And T = 30 Then
                AE818S = 0
            ElseIf A = 58 And T = 30 Then
                AE818S = 0
            ElseIf A = 59 And T = 30 Then
                AE818S = 0
            ElseIf A = 60 And T = 30 Then
                AE818S = 0

            ElseIf A = 20 And T = 31 Then
                ' The T = 31 group covers tests 1067 to 1107, with its band at A = 24 to 34. The 4
                ' rows from A = 20 to 23 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 31 Then
                AE818S = 0
            ElseIf A = 22 And T = 31 Then
                AE818S = 0
            ElseIf A = 23 And T = 31 Then
                AE818S = 0
            ElseIf A = 24 And T = 31 Then
                ' The T = 31 band opens at 4.5, at sum 55.
                AE818S = 4.5
            ElseIf A = 25 And T = 31 Then
                AE818S = 4.75
            ElseIf A = 26 And T = 31 Then
                AE818S = 5
            ElseIf A = 27 And T = 31 Then
                AE818S = 5.3
            ElseIf A = 28 And T = 31 Then
                AE818S = 5.65
            ElseIf A = 29 And T = 31 Then
                AE818S = 6.05
            ElseIf A = 30 And T = 31 Then
                AE818S = 6.5
            ElseIf A = 31 And T = 31 Then
                AE818S = 6.95
            ElseIf A = 32 And T = 31 Then
                AE818S = 7.5
            ElseIf A = 33 And T = 31 Then
                AE818S = 8.05
            ElseIf A = 34 And T = 31 Then
                ' This is the top of the T = 31 band at A = 34, the fourth and last group whose
                ' band ends on 8.7.
                AE818S = 8.7
            ElseIf A = 35 And T = 31 Then
                ' Twenty-six zero rows, A = 35 to 60, close the T = 31 group.
                AE818S = 0
            ElseIf A = 36 And T = 31 Then
                AE818S = 0
            ElseIf A = 37 And T = 31 Then
                AE818S = 0
            ElseIf A = 38 And T = 31 Then
                AE818S = 0
            ElseIf A = 39 And T = 31 Then
                AE818S = 0
            ElseIf A = 40 And T = 31 Then
                AE818S = 0
            ElseIf A = 41 And T = 31 Then
                AE818S = 0
            ElseIf A = 42 And T = 31 Then
                AE818S = 0
            ElseIf A = 43 And T = 31 Then
                AE818S = 0
            ElseIf A = 44 And T = 31 Then
                AE818S = 0
            ElseIf A = 45 And T = 31 Then
                AE818S = 0
            ElseIf A = 46 And T = 31 Then
                AE818S = 0
            ElseIf A = 47 And T = 31 Then
                AE818S = 0
            ElseIf A = 48 And T = 31 Then
                AE818S = 0
            ElseIf A = 49 And T = 31 Then
                AE818S = 0
            ElseIf A = 50 And T = 31 Then
                AE818S = 0
            ElseIf A = 51 And T = 31 Then
                AE818S = 0
            ElseIf A = 52 And T = 31 Then
                AE818S = 0
            ElseIf A = 53 And T = 31 Then
                AE818S = 0
            ElseIf A = 54 And T = 31 Then
                AE818S = 0
            ElseIf A = 55 And T = 31 Then
                AE818S = 0
            ElseIf A = 56 And T = 31 Then
                AE818S = 0
            ElseIf A = 57 And T = 31 Then
                AE818S = 0
            ElseIf A = 58 And T = 31 Then
                AE818S = 0
            ElseIf A = 59 And T = 31 Then
                AE818S = 0
            ElseIf A = 60 And T = 31 Then
                AE818S = 0

            ElseIf A = 20 And T = 32 Then
                ' The T = 32 group covers tests 1108 to 1148, with its band at A = 23 to 33. The 3
                ' rows from A = 20 to 22 hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 32 Then
                AE818S = 0
            ElseIf A = 22 And T = 32 Then
                AE818S = 0
            ElseIf A = 23 And T = 32 Then
                ' The T = 32 band opens at 4.6, at sum 55. Worked lookup: AE818S(23, 32) is row 3
                ' of this group and matches on test 1111.
                AE818S = 4.6
            ElseIf A = 24 And T = 32 Then
                AE818S = 4.85
            ElseIf A = 25 And T = 32 Then
                AE818S = 5.1
            ElseIf A = 26 And T = 32 Then
                AE818S = 5.4
            ElseIf A = 27 And T = 32 Then
                AE818S = 5.75
            ElseIf A = 28 And T = 32 Then
                AE818S = 6.1
            ElseIf A = 29 And T = 32 Then
                AE818S = 6.5
            ElseIf A = 30 And T = 32 Then
                AE818S = 6.95
            ElseIf A = 31 And T = 32 Then
                AE818S = 7.5
            ElseIf A = 32 And T = 32 Then
                AE818S = 8.05
            ElseIf A = 33 And T = 32 Then
                ' This is the top of the T = 32 band at A = 33. From here on the group tops ease
                ' down: 8.65 for T = 32, 8.6 for T = 33 and 34, and 8.55 for T = 35.
                AE818S = 8.65
            ElseIf A = 34 And T = 32 Then
                ' Twenty-seven zero rows, A = 34 to 60, close the T = 32 group.
                AE818S = 0
            ElseIf A = 35 And T = 32 Then
                AE818S = 0
            ElseIf A = 36 And T = 32 Then
                AE818S = 0
            ElseIf A = 37 And T = 32 Then
                AE818S = 0
            ElseIf A = 38 And T = 32 Then
                AE818S = 0
            ElseIf A = 39 And T = 32 Then
                AE818S = 0
            ElseIf A = 40 And T = 32 Then
                AE818S = 0
            ElseIf A = 41 And T = 32 Then
                AE818S = 0
            ElseIf A = 42 And T = 32 Then
                AE818S = 0
            ElseIf A = 43 And T = 32 Then
                AE818S = 0
            ElseIf A = 44 And T = 32 Then
                AE818S = 0
            ElseIf A = 45 And T = 32 Then
                AE818S = 0
            ElseIf A = 46 And T = 32 Then
                AE818S = 0
            ElseIf A = 47 And T = 32 Then
                AE818S = 0
            ElseIf A = 48 And T = 32 Then
                AE818S = 0
            ElseIf A = 49 And T = 32 Then
                AE818S = 0
            ElseIf A = 50 And T = 32 Then
                AE818S = 0
            ElseIf A = 51 And T = 32 Then
                AE818S = 0
            ElseIf A = 52 And T = 32 Then
                AE818S = 0
            ElseIf A = 53 And T = 32 Then
                AE818S = 0
            ElseIf A = 54 And T = 32 Then
                AE818S = 0
            ElseIf A = 55 And T = 32 Then
                AE818S = 0
            ElseIf A = 56 And T = 32 Then
                AE818S = 0
            ElseIf A = 57 And T = 32 Then
                AE818S = 0
            ElseIf A = 58 And T = 32 Then
                AE818S = 0
            ElseIf A = 59 And T = 32 Then
                AE818S = 0
            ElseIf A = 60 And T = 32 Then
                AE818S = 0

            ElseIf A = 20 And T = 33 Then
                ' The T = 33 group covers tests 1149 to 1189, with its band at A = 22 to 32. Only
                ' the first 2 rows, A = 20 and 21, hold 0.
                AE818S = 0
            ElseIf A = 21 And T = 33 Then
                AE818S = 0
            ElseIf A = 22 And T = 33 Then
                ' The T = 33 band opens at 4.7, at sum 55, the last opening value in the run of
                ' 0.1 rises per unit of T that began at T = 21.
                AE818S = 4.7
            ElseIf A = 23 And T = 33 Then
                AE818S = 4.9
            ElseIf A = 24 And T = 33 Then
                AE818S = 5.2
            ElseIf A = 25 And T = 33 Then
                AE818S = 5.45
            ElseIf A = 26 And T = 33 Then
                AE818S = 5.8
            ElseIf A = 27 And T = 33 Then
                AE818S = 6.15
            ElseIf A = 28 And T = 33 Then
                AE818S = 6.55
            ElseIf A = 29 And T = 33 Then
                AE818S = 7
            ElseIf A = 30 And T = 33 Then
                AE818S = 7.5
            ElseIf A = 31 And T = 33 Then
                AE818S = 8
            ElseIf A = 32 And T = 33 Then
                ' This is the top of the T = 33 band at A = 32 (sum 65).
                AE818S = 8.6
            ElseIf A = 33 And T = 33 Then
                ' Twenty-eight zero rows, A = 33 to 60, close the T = 33 group.
                AE818S = 0
            ElseIf A = 34 And T = 33 Then
                AE818S = 0
            ElseIf A = 35 And T = 33 Then
                AE818S = 0
            ElseIf A = 36 And T = 33 Then
                AE818S = 0
            ElseIf A = 37 And T = 33 Then
                AE818S = 0
            ElseIf A = 38 And T = 33 Then
                AE818S = 0
            ElseIf A = 39 And T = 33 Then
                AE818S = 0
            ElseIf A = 40 And T = 33 Then
                AE818S = 0
            ElseIf A = 41 And T = 33 Then
                AE818S = 0
            ElseIf A = 42 And T = 33 Then
                AE818S = 0
            ElseIf A = 43 And T = 33 Then
                AE818S = 0
            ElseIf A = 44 And T = 33 Then
                AE818S = 0
            ElseIf A = 45 And T = 33 Then
                AE818S = 0
            ElseIf A = 46 And T = 33 Then
                AE818S = 0
            ElseIf A = 47 And T = 33 Then
                AE818S = 0
            ElseIf A = 48 And T = 33 Then
                AE818S = 0
            ElseIf A = 49 And T = 33 Then
                AE818S = 0
            ElseIf A = 50 And T = 33 Then
                AE818S = 0
            ElseIf A = 51 And T = 33 Then
                AE818S = 0
            ElseIf A = 52 And T = 33 Then
                AE818S = 0
            ElseIf A = 53 And T = 33 Then
                AE818S = 0
            ElseIf A = 54 And T = 33 Then
                AE818S = 0
            ElseIf A = 55 And T = 33 Then
                AE818S = 0
            ElseIf A = 56 And T = 33 Then
                AE818S = 0
            ElseIf A = 57 And T = 33 Then
                AE818S = 0
            ElseIf A = 58 And T = 33 Then
                AE818S = 0
            ElseIf A = 59 And T = 33 Then
                AE818S = 0
            ElseIf A = 60 And T = 33 Then
                AE818S = 0

            ElseIf A = 20 And T = 34 Then
                ' The T = 34 group covers tests 1190 to 1230, with its band at A = 21 to 31. Only
                ' A = 20 holds 0 before the band.
                AE818S = 0
            ElseIf A = 21 And T = 34 Then
                ' The T = 34 band opens at 4.75, at sum 55. The rise over the T = 33 opening is
                ' 0.05, half the step of the groups before it.
                AE818S = 4.75
            ElseIf A = 22 And T = 34 Then
                AE818S = 5
            ElseIf A = 23 And T = 34 Then
                AE818S = 5.25
            ElseIf A = 24 And T = 34 Then
                AE818S = 5.55
            ElseIf A = 25 And T = 34 Then
                AE818S = 5.85
            ElseIf A = 26 And T = 34 Then
                AE818S = 6.2
            ElseIf A = 27 And T = 34 Then
                AE818S = 6.6
            ElseIf A = 28 And T = 34 Then
                AE818S = 7
            ElseIf A = 29 And T = 34 Then
                AE818S = 7.5
            ElseIf A = 30 And T = 34 Then
                AE818S = 8
            ElseIf A = 31 And T = 34 Then
                ' This is the top of the T = 34 band at A = 31, with the same 8.6 as the T = 33
                ' top.
                AE818S = 8.6
            ElseIf A = 32 And T = 34 Then
                ' Twenty-nine zero rows, A = 32 to 60, close the T = 34 group.
                AE818S = 0
            ElseIf A = 33 And T = 34 Then
                AE818S = 0
            ElseIf A = 34 And T = 34 Then
                AE818S = 0
            ElseIf A = 35 And T = 34 Then
                AE818S = 0
            ElseIf A = 36 And T = 34 Then
                AE818S = 0
            ElseIf A = 37 And T = 34 Then
                AE818S = 0
            ElseIf A = 38 And T = 34 Then
                AE818S = 0
            ElseIf A = 39 And T = 34 Then
                AE818S = 0
            ElseIf A = 40 And T = 34 Then
                AE818S = 0
            ElseIf A = 41 And T = 34 Then
                AE818S = 0
            ElseIf A = 42 And T = 34 Then
                AE818S = 0
            ElseIf A = 43 And T = 34 Then
                AE818S = 0
            ElseIf A = 44 And T = 34 Then
                AE818S = 0
            ElseIf A = 45 And T = 34 Then
                AE818S = 0
            ElseIf A = 46 And T = 34 Then
                AE818S = 0
            ElseIf A = 47 And T = 34 Then
                AE818S = 0
            ElseIf A = 48 And T = 34 Then
                AE818S = 0
            ElseIf A = 49 And T = 34 Then
                AE818S = 0
            ElseIf A = 50 And T = 34 Then
                AE818S = 0
            ElseIf A = 51 And T = 34 Then
                AE818S = 0
            ElseIf A = 52 And T = 34 Then
                AE818S = 0
            ElseIf A = 53 And T = 34 Then
                AE818S = 0
            ElseIf A = 54 And T = 34 Then
                AE818S = 0
            ElseIf A = 55 And T = 34 Then
                AE818S = 0
            ElseIf A = 56 And T = 34 Then
                AE818S = 0
            ElseIf A = 57 And T = 34 Then
                AE818S = 0
            ElseIf A = 58 And T = 34 Then
                AE818S = 0
            ElseIf A = 59 And T = 34 Then
                AE818S = 0
            ElseIf A = 60 And T = 34 Then
                AE818S = 0

            ElseIf A = 20 And T = 35 Then
                ' This begins the last group, T = 35, covering tests 1231 to 1271. Its band, A =
                ' 20 to 30, starts on the grid's lowest age, so unlike every other group it has no
                ' zero rows before the band. A T of 36 or more matches no row and returns 0.
                AE818S = 4.85
            ElseIf A = 21 And T = 35 Then
                AE818S = 5.05
            ElseIf A = 22 And T = 35 Then
                AE818S = 5.3
            ElseIf A = 23 And T = 35 Then
                AE818S = 5.6
            ElseIf A = 24 And T = 35 Then
                AE818S = 5.9
            ElseIf A = 25 And T = 35 Then
                AE818S = 6.25
            ElseIf A = 26 And T = 35 Then
                AE818S = 6.6
            ElseIf A = 27 And T = 35 Then
                AE818S = 7.05
            ElseIf A = 28 And T = 35 Then
                AE818S = 7.5
            ElseIf A = 29 And T = 35 Then
                AE818S = 8
            ElseIf A = 30 And T = 35 Then
                ' This is the top of the T = 35 band at A = 30 (sum 65). The band spans 4.85 to
                ' 8.55, the smallest rise across any band from T = 22 upward.
                AE818S = 8.55
            ElseIf A = 31 And T = 35 Then
                ' Thirty zero rows, A = 31 to 60, close the T = 35 group and the grid.
                AE818S = 0
            ElseIf A = 32 And T = 35 Then
                AE818S = 0
            ElseIf A = 33 And T = 35 Then
                AE818S = 0
            ElseIf A = 34 And T = 35 Then
                AE818S = 0
            ElseIf A = 35 And T = 35 Then
                AE818S = 0
            ElseIf A = 36 And T = 35 Then
                AE818S = 0
            ElseIf A = 37 And T = 35 Then
                AE818S = 0
            ElseIf A = 38 And T = 35 Then
                AE818S = 0
            ElseIf A = 39 And T = 35 Then
                AE818S = 0
            ElseIf A = 40 And T = 35 Then
                AE818S = 0
            ElseIf A = 41 And T = 35 Then
                AE818S = 0
            ElseIf A = 42 And T = 35 Then
                AE818S = 0
            ElseIf A = 43 And T = 35 Then
                AE818S = 0
            ElseIf A = 44 And T = 35 Then
                AE818S = 0
            ElseIf A = 45 And T = 35 Then
                AE818S = 0
            ElseIf A = 46 And T = 35 Then
                AE818S = 0
            ElseIf A = 47 And T = 35 Then
                AE818S = 0
            ElseIf A = 48 And T = 35 Then
                AE818S = 0
            ElseIf A = 49 And T = 35 Then
                AE818S = 0
            ElseIf A = 50 And T = 35 Then
                AE818S = 0
            ElseIf A = 51 And T = 35 Then
                AE818S = 0
            ElseIf A = 52 And T = 35 Then
                AE818S = 0
            ElseIf A = 53 And T = 35 Then
                AE818S = 0
            ElseIf A = 54 And T = 35 Then
                AE818S = 0
            ElseIf A = 55 And T = 35 Then
                AE818S = 0
            ElseIf A = 56 And T = 35 Then
                AE818S = 0
            ElseIf A = 57 And T = 35 Then
                AE818S = 0
            ElseIf A = 58 And T = 35 Then
                AE818S = 0
            ElseIf A = 59 And T = 35 Then
                AE818S = 0
            ElseIf A = 60 And T = 35 Then
                ' This is the final row of the chain, test 1271. A call that fails here as well,
                ' such as AE818S(61, 35) or AE818S(20, 36), leaves the If without assigning AE818S
                ' and returns 0.
                AE818S = 0
            End If
        End Function
    End Class

End Module
