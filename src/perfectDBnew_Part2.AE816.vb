' Looks up a Double factor for a pair of integer keys in a hard-coded table, held as a shared
' function on a partial class nested in a partial module. AE816 tests each (A, T) pair in turn and
' returns on the first match. Rows exist only for T equal to 9, 12 or 15, each keyed by A from 15
' to 66. Every pair outside that grid ends in a plain 0, so a caller cannot tell a missing entry
' from a cell that is explicitly 0.0. No state is kept, and the result depends only on the two
' arguments.
Imports System.Data.SQLite
Imports System.Net.NetworkInformation
Imports System.Management

Partial Module perfectDBnew_Part2

#Region " Part 4 Class"
    Partial Friend Class AgeExtraTables
        ''' <summary>
        ''' Each (A, T) pair appears on exactly one line, so the order of the lines does not change
        ''' any result; it only sets how many comparisons run before a match. For example, AE816(40,
        ''' 12) passes all 52 lines of the T = 9 block and returns 3.05 from the T = 12 block. Both
        ''' operands of each And are plain integer comparisons, so evaluating both sides has no side
        ''' effects.
        ''' </summary>
        Public Shared Function AE816(ByVal A As Integer, ByVal T As Integer) As Double
            ' The T = 9 rows cover every A from 15 to 66 with a nonzero value, non-decreasing from
            ' 0.9 up to 9.5. For example, A = 30 gives 1.45.
            If A = 15 And T = 9 Then Return 0.9
            If A = 16 And T = 9 Then Return 0.9
            If A = 17 And T = 9 Then Return 0.95
            If A = 18 And T = 9 Then Return 1.0
            If A = 19 And T = 9 Then Return 1.0
            If A = 20 And T = 9 Then Return 1.05
            If A = 21 And T = 9 Then Return 1.05
            If A = 22 And T = 9 Then Return 1.05
            If A = 23 And T = 9 Then Return 1.1
            If A = 24 And T = 9 Then Return 1.1
            If A = 25 And T = 9 Then Return 1.1
            If A = 26 And T = 9 Then Return 1.2
            If A = 27 And T = 9 Then Return 1.25
            If A = 28 And T = 9 Then Return 1.3
            If A = 29 And T = 9 Then Return 1.35
            If A = 30 And T = 9 Then Return 1.45
            If A = 31 And T = 9 Then Return 1.5
            If A = 32 And T = 9 Then Return 1.65
            If A = 33 And T = 9 Then Return 1.75
            If A = 34 And T = 9 Then Return 1.85
            If A = 35 And T = 9 Then Return 2.1
            If A = 36 And T = 9 Then Return 2.2
            If A = 37 And T = 9 Then Return 2.35
            If A = 38 And T = 9 Then Return 2.6
            If A = 39 And T = 9 Then Return 2.8
            ' From about A = 40 onward, neighbouring T = 9 rows step by 0.2 to 0.4. Below 30 they
            ' step by 0 to 0.1, so each A has its own entry rather than a range.
            If A = 40 And T = 9 Then Return 3.1
            If A = 41 And T = 9 Then Return 3.3
            If A = 42 And T = 9 Then Return 3.5
            If A = 43 And T = 9 Then Return 3.8
            If A = 44 And T = 9 Then Return 4.0
            If A = 45 And T = 9 Then Return 4.4
            If A = 46 And T = 9 Then Return 4.6
            If A = 47 And T = 9 Then Return 4.9
            If A = 48 And T = 9 Then Return 5.1
            If A = 49 And T = 9 Then Return 5.4
            If A = 50 And T = 9 Then Return 5.7
            If A = 51 And T = 9 Then Return 6.0
            If A = 52 And T = 9 Then Return 6.2
            If A = 53 And T = 9 Then Return 6.45
            If A = 54 And T = 9 Then Return 6.7
            If A = 55 And T = 9 Then Return 7.0
            If A = 56 And T = 9 Then Return 7.25
            If A = 57 And T = 9 Then Return 7.55
            If A = 58 And T = 9 Then Return 7.8
            If A = 59 And T = 9 Then Return 8.1
            If A = 60 And T = 9 Then Return 8.35
            If A = 61 And T = 9 Then Return 8.6
            If A = 62 And T = 9 Then Return 8.8
            If A = 63 And T = 9 Then Return 9.0
            If A = 64 And T = 9 Then Return 9.2
            If A = 65 And T = 9 Then Return 9.35
            If A = 66 And T = 9 Then Return 9.5
            ' The T = 12 rows are non-decreasing from 0.85 to 8.6 at A = 63. For every A from 15
            ' to 63, each value is equal to or below the T = 9 value for the same A. For example,
            ' A = 40 gives 3.05 against 3.1, and A = 44 gives 4.0 for both. Edits that break this
            ' ordering change how the three blocks compare.
            If A = 15 And T = 12 Then Return 0.85
            If A = 16 And T = 12 Then Return 0.9
            If A = 17 And T = 12 Then Return 0.9
            If A = 18 And T = 12 Then Return 0.95
            If A = 19 And T = 12 Then Return 0.95
            If A = 20 And T = 12 Then Return 1.0
            If A = 21 And T = 12 Then Return 1.0
            If A = 22 And T = 12 Then Return 1.0
            If A = 23 And T = 12 Then Return 1.05
            If A = 24 And T = 12 Then Return 1.05
            If A = 25 And T = 12 Then Return 1.1
            If A = 26 And T = 12 Then Return 1.15
            If A = 27 And T = 12 Then Return 1.2
            If A = 28 And T = 12 Then Return 1.25
            If A = 29 And T = 12 Then Return 1.3
            If A = 30 And T = 12 Then Return 1.4
            If A = 31 And T = 12 Then Return 1.5
            If A = 32 And T = 12 Then Return 1.6
            If A = 33 And T = 12 Then Return 1.7
            If A = 34 And T = 12 Then Return 1.85
            If A = 35 And T = 12 Then Return 2.0
            If A = 36 And T = 12 Then Return 2.15
            If A = 37 And T = 12 Then Return 2.35
            If A = 38 And T = 12 Then Return 2.55
            If A = 39 And T = 12 Then Return 2.75
            If A = 40 And T = 12 Then Return 3.05
            If A = 41 And T = 12 Then Return 3.25
            If A = 42 And T = 12 Then Return 3.5
            If A = 43 And T = 12 Then Return 3.8
            If A = 44 And T = 12 Then Return 4.0
            If A = 45 And T = 12 Then Return 4.4
            If A = 46 And T = 12 Then Return 4.55
            If A = 47 And T = 12 Then Return 4.8
            If A = 48 And T = 12 Then Return 5.1
            If A = 49 And T = 12 Then Return 5.35
            If A = 50 And T = 12 Then Return 5.7
            If A = 51 And T = 12 Then Return 5.9
            If A = 52 And T = 12 Then Return 6.15
            If A = 53 And T = 12 Then Return 6.4
            If A = 54 And T = 12 Then Return 6.65
            If A = 55 And T = 12 Then Return 6.9
            If A = 56 And T = 12 Then Return 7.15
            If A = 57 And T = 12 Then Return 7.4
            If A = 58 And T = 12 Then Return 7.65
            If A = 59 And T = 12 Then Return 7.85
            If A = 60 And T = 12 Then Return 8.05
            If A = 61 And T = 12 Then Return 8.25
            If A = 62 And T = 12 Then Return 8.45
            If A = 63 And T = 12 Then Return 8.6
            ' For T = 12, A from 64 to 66 returns 0.0, marked null. This is the same value as the
            ' fall-through at the end, so these cells look the same to a caller as an absent key.
            If A = 64 And T = 12 Then Return 0.0  'null
            If A = 65 And T = 12 Then Return 0.0  'null
            If A = 66 And T = 12 Then Return 0.0  'null

            ' The T = 15 rows are non-decreasing from 0.85 to 7.85 at A = 60. At each A from 15 to
            ' 60, each value is equal to or below the T = 12 value. For example, A = 45 gives 4.3
            ' against 4.4, and A = 59 gives 7.65 against 7.85.
            If A = 15 And T = 15 Then Return 0.85
            If A = 16 And T = 15 Then Return 0.85
            If A = 17 And T = 15 Then Return 0.9
            If A = 18 And T = 15 Then Return 0.9
            If A = 19 And T = 15 Then Return 0.95
            If A = 20 And T = 15 Then Return 0.95
            If A = 21 And T = 15 Then Return 1.0
            If A = 22 And T = 15 Then Return 1.0
            If A = 23 And T = 15 Then Return 1.05
            If A = 24 And T = 15 Then Return 1.05
            If A = 25 And T = 15 Then Return 1.1
            If A = 26 And T = 15 Then Return 1.1
            If A = 27 And T = 15 Then Return 1.2
            If A = 28 And T = 15 Then Return 1.25
            If A = 29 And T = 15 Then Return 1.3
            If A = 30 And T = 15 Then Return 1.4
            If A = 31 And T = 15 Then Return 1.5
            If A = 32 And T = 15 Then Return 1.6
            If A = 33 And T = 15 Then Return 1.7
            If A = 34 And T = 15 Then Return 1.85
            If A = 35 And T = 15 Then Return 2.0
            If A = 36 And T = 15 Then Return 2.15
            If A = 37 And T = 15 Then Return 2.35
            If A = 38 And T = 15 Then Return 2.55
            If A = 39 And T = 15 Then Return 2.75
            If A = 40 And T = 15 Then Return 3.0
            If A = 41 And T = 15 Then Return 3.25
            If A = 42 And T = 15 Then Return 3.5
            If A = 43 And T = 15 Then Return 3.75
            If A = 44 And T = 15 Then Return 4.0
            If A = 45 And T = 15 Then Return 4.3
            If A = 46 And T = 15 Then Return 4.55
            If A = 47 And T = 15 Then Return 4.8
            If A = 48 And T = 15 Then Return 5.1
            If A = 49 And T = 15 Then Return 5.35
            If A = 50 And T = 15 Then Return 5.65
            If A = 51 And T = 15 Then Return 5.9
            If A = 52 And T = 15 Then Return 6.15
            If A = 53 And T = 15 Then Return 6.4
            If A = 54 And T = 15 Then Return 6.65
            If A = 55 And T = 15 Then Return 6.85
            If A = 56 And T = 15 Then Return 7.1
            If A = 57 And T = 15 Then Return 7.3
            If A = 58 And T = 15 Then Return 7.5
            If A = 59 And T = 15 Then Return 7.65
            If A = 60 And T = 15 Then Return 7.85
            ' For T = 15 the nonzero rows stop at A = 60, three rows earlier than for T = 12. A
            ' from 61 to 66 returns 0.0 here, matching the fall-through below.
            If A = 61 And T = 15 Then Return 0.0  'null
            If A = 62 And T = 15 Then Return 0.0  'null
            If A = 63 And T = 15 Then Return 0.0  'null
            If A = 64 And T = 15 Then Return 0.0  'null
            If A = 65 And T = 15 Then Return 0.0  'null
            If A = 66 And T = 15 Then Return 0.0  'null

            ' This line is reached by any T other than 9, 12 or 15, and by any A below 15 or above
            ' 66. For example, AE816(14, 9), AE816(67, 9) and AE816(40, 10) all return 0. The
            ' caller gets no error, so an out-of-grid input reads as a zero factor.
            Return 0
        End Function
    End Class
#End Region
End Module
