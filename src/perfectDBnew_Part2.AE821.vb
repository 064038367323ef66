' Maps each integer from 13 through 45 to a fixed Double through a chain of separate If tests that
' set the implicit return value; the values never fall as the input rises, going from 0.35 to 2.7.
Imports System.Data.SQLite

Module perfectDBnew_Part2
    Partial Friend NotInheritable Class AgeExtraTables
        ''' <summary>
        ''' Each If runs even after a match, but no key repeats, so A = 30 returns 0.85; anything
        ''' outside 13 to 45 matches nothing and returns the Double default 0.
        ''' </summary>
        Public Shared Function AE821(ByVal A As Integer) As Double
            If A = 13 Then AE821 = 0.35
            If A = 14 Then AE821 = 0.4
            If A = 15 Then AE821 = 0.4
            If A = 16 Then AE821 = 0.4
            If A = 17 Then AE821 = 0.45
            If A = 18 Then AE821 = 0.45
            If A = 19 Then AE821 = 0.45
            If A = 20 Then AE821 = 0.5
            If A = 21 Then AE821 = 0.5
            If A = 22 Then AE821 = 0.5
            If A = 23 Then AE821 = 0.55
            If A = 24 Then AE821 = 0.55
            If A = 25 Then AE821 = 0.6
            If A = 26 Then AE821 = 0.65
            If A = 27 Then AE821 = 0.65
            If A = 28 Then AE821 = 0.7
            If A = 29 Then AE821 = 0.75
            If A = 30 Then AE821 = 0.85
            If A = 31 Then AE821 = 0.9
            If A = 32 Then AE821 = 0.95
            If A = 33 Then AE821 = 1.05
            If A = 34 Then AE821 = 1.1
            If A = 35 Then AE821 = 1.2
            If A = 36 Then AE821 = 1.3
            If A = 37 Then AE821 = 1.45
            If A = 38 Then AE821 = 1.55
            If A = 39 Then AE821 = 1.7
            If A = 40 Then AE821 = 1.8
            If A = 41 Then AE821 = 1.95
            If A = 42 Then AE821 = 2.15
            If A = 43 Then AE821 = 2.3
            If A = 44 Then AE821 = 2.5
            ' 46 or more also falls through to 0, not 2.7.
            If A = 45 Then AE821 = 2.7
        End Function
    End Class
End Module
