' Looks up a fixed rate for a given entry age and term from three hard-coded tables, one each for
' terms 16, 21 and 25, and returns it as a Double. The function is shared and keeps no state, so
' callers can invoke it directly on the class in any order. Each table row is a separate If test
' on the exact Age and Term pair. Every test runs, but no pair repeats, so at most one row
' assigns, and a pair outside the tables leaves the result at zero.
Partial Module perfectDBnew
    Partial Class PlanDB

        ''' <summary>
        ''' The result is an exact-match lookup, not an interpolation: the rate returned depends
        ''' only on Age and Term, and both must be whole numbers that appear in the tables. For
        ''' example, Age 30 with Term 21 matches one row and returns 3.11, while Age 30 with Term 20
        ''' matches nothing and returns 0. Callers that need to tell an unsupported combination from
        ''' a real rate must check for zero.
        ''' </summary>
        Public Shared Function TR_Rate836(ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer) As Double
            ' Zero stands for no match. It stays unchanged when Age is below 18 or above the last
            ' age of the chosen term, or when Term is anything other than 16, 21 or 25.
            Dim Premium As Double = 0

            ' Term: 16
            If Age = 18 And Term = 16 Then Premium = 2.02 'Term 16
            ' Term 16 rows run from age 18 to 59, so the oldest age plus the term is 75 (59 + 16).
            ' The term 21 and term 25 tables end at that same sum. Rates rise with every year of
            ' age, from 2.02 at 18 to 29.58 at 59, and the yearly step widens as age grows.
            If Age = 19 And Term = 16 Then Premium = 2.07 'Term 16
            If Age = 20 And Term = 16 Then Premium = 2.11 'Term 16
            If Age = 21 And Term = 16 Then Premium = 2.15 'Term 16
            If Age = 22 And Term = 16 Then Premium = 2.2 'Term 16
            If Age = 23 And Term = 16 Then Premium = 2.25 'Term 16
            If Age = 24 And Term = 16 Then Premium = 2.31 'Term 16
            If Age = 25 And Term = 16 Then Premium = 2.38 'Term 16
            If Age = 26 And Term = 16 Then Premium = 2.46 'Term 16
            If Age = 27 And Term = 16 Then Premium = 2.56 'Term 16
            If Age = 28 And Term = 16 Then Premium = 2.68 'Term 16
            If Age = 29 And Term = 16 Then Premium = 2.81 'Term 16
            If Age = 30 And Term = 16 Then Premium = 2.97 'Term 16
            If Age = 31 And Term = 16 Then Premium = 3.16 'Term 16
            If Age = 32 And Term = 16 Then Premium = 3.37 'Term 16
            If Age = 33 And Term = 16 Then Premium = 3.62 'Term 16
            If Age = 34 And Term = 16 Then Premium = 3.91 'Term 16
            If Age = 35 And Term = 16 Then Premium = 4.23 'Term 16
            If Age = 36 And Term = 16 Then Premium = 4.6 'Term 16
            If Age = 37 And Term = 16 Then Premium = 5.02 'Term 16
            If Age = 38 And Term = 16 Then Premium = 5.48 'Term 16
            If Age = 39 And Term = 16 Then Premium = 5.98 'Term 16
            If Age = 40 And Term = 16 Then Premium = 6.54 'Term 16
            If Age = 41 And Term = 16 Then Premium = 7.15 'Term 16
            If Age = 42 And Term = 16 Then Premium = 7.81 'Term 16
            If Age = 43 And Term = 16 Then Premium = 8.52 'Term 16
            If Age = 44 And Term = 16 Then Premium = 9.29 'Term 16
            If Age = 45 And Term = 16 Then Premium = 10.12 'Term 16
            If Age = 46 And Term = 16 Then Premium = 11.0 'Term 16
            If Age = 47 And Term = 16 Then Premium = 11.94 'Term 16
            If Age = 48 And Term = 16 Then Premium = 12.95 'Term 16
            If Age = 49 And Term = 16 Then Premium = 14.01 'Term 16
            If Age = 50 And Term = 16 Then Premium = 15.14 'Term 16
            If Age = 51 And Term = 16 Then Premium = 16.35 'Term 16
            If Age = 52 And Term = 16 Then Premium = 17.63 'Term 16
            If Age = 53 And Term = 16 Then Premium = 19.0 'Term 16
            If Age = 54 And Term = 16 Then Premium = 20.46 'Term 16
            If Age = 55 And Term = 16 Then Premium = 22.03 'Term 16
            If Age = 56 And Term = 16 Then Premium = 23.71 'Term 16
            If Age = 57 And Term = 16 Then Premium = 25.52 'Term 16
            If Age = 58 And Term = 16 Then Premium = 27.47 'Term 16
            If Age = 59 And Term = 16 Then Premium = 29.58 'Term 16

            ' Term: 21
            If Age = 18 And Term = 21 Then Premium = 1.85 'Term 21
            ' Term 21 covers ages 18 to 54 (54 + 21 = 75). A longer term does not always give a
            ' lower rate. This table is below term 16 up to age 26 (2.44 against 2.46) and above
            ' it from age 27 (2.57 against 2.56). At age 30 it gives 3.11 against 2.97, so a
            ' change to either table can move that crossover.
            If Age = 19 And Term = 21 Then Premium = 1.9 'Term 21
            If Age = 20 And Term = 21 Then Premium = 1.95 'Term 21
            If Age = 21 And Term = 21 Then Premium = 2.01 'Term 21
            If Age = 22 And Term = 21 Then Premium = 2.07 'Term 21
            If Age = 23 And Term = 21 Then Premium = 2.15 'Term 21
            If Age = 24 And Term = 21 Then Premium = 2.23 'Term 21
            If Age = 25 And Term = 21 Then Premium = 2.33 'Term 21
            If Age = 26 And Term = 21 Then Premium = 2.44 'Term 21
            If Age = 27 And Term = 21 Then Premium = 2.57 'Term 21
            If Age = 28 And Term = 21 Then Premium = 2.73 'Term 21
            If Age = 29 And Term = 21 Then Premium = 2.9 'Term 21
            If Age = 30 And Term = 21 Then Premium = 3.11 'Term 21
            If Age = 31 And Term = 21 Then Premium = 3.34 'Term 21
            If Age = 32 And Term = 21 Then Premium = 3.61 'Term 21
            If Age = 33 And Term = 21 Then Premium = 3.9 'Term 21
            If Age = 34 And Term = 21 Then Premium = 4.23 'Term 21
            If Age = 35 And Term = 21 Then Premium = 4.59 'Term 21
            If Age = 36 And Term = 21 Then Premium = 4.99 'Term 21
            If Age = 37 And Term = 21 Then Premium = 5.43 'Term 21
            If Age = 38 And Term = 21 Then Premium = 5.9 'Term 21
            If Age = 39 And Term = 21 Then Premium = 6.42 'Term 21
            If Age = 40 And Term = 21 Then Premium = 6.98 'Term 21
            If Age = 41 And Term = 21 Then Premium = 7.58 'Term 21
            If Age = 42 And Term = 21 Then Premium = 8.24 'Term 21
            If Age = 43 And Term = 21 Then Premium = 8.94 'Term 21
            If Age = 44 And Term = 21 Then Premium = 9.71 'Term 21
            If Age = 45 And Term = 21 Then Premium = 10.53 'Term 21
            If Age = 46 And Term = 21 Then Premium = 11.41 'Term 21
            If Age = 47 And Term = 21 Then Premium = 12.36 'Term 21
            If Age = 48 And Term = 21 Then Premium = 13.37 'Term 21
            If Age = 49 And Term = 21 Then Premium = 14.46 'Term 21
            If Age = 50 And Term = 21 Then Premium = 15.61 'Term 21
            If Age = 51 And Term = 21 Then Premium = 16.84 'Term 21
            If Age = 52 And Term = 21 Then Premium = 18.15 'Term 21
            If Age = 53 And Term = 21 Then Premium = 19.55 'Term 21
            If Age = 54 And Term = 21 Then Premium = 21.05 'Term 21

            ' Term: 25
            If Age = 18 And Term = 25 Then Premium = 2.03 'Term 25
            ' Term 25 covers ages 18 to 50 (50 + 25 = 75) and gives the highest of the three rates
            ' at every age it lists. The gap starts small, 2.03 against 2.02 for term 16 at age
            ' 18, and widens to 18.12 against 15.14 at age 50.
            If Age = 19 And Term = 25 Then Premium = 2.1 'Term 25
            If Age = 20 And Term = 25 Then Premium = 2.18 'Term 25
            If Age = 21 And Term = 25 Then Premium = 2.26 'Term 25
            If Age = 22 And Term = 25 Then Premium = 2.36 'Term 25
            If Age = 23 And Term = 25 Then Premium = 2.46 'Term 25
            If Age = 24 And Term = 25 Then Premium = 2.58 'Term 25
            If Age = 25 And Term = 25 Then Premium = 2.73 'Term 25
            If Age = 26 And Term = 25 Then Premium = 2.89 'Term 25
            If Age = 27 And Term = 25 Then Premium = 3.07 'Term 25
            If Age = 28 And Term = 25 Then Premium = 3.28 'Term 25
            If Age = 29 And Term = 25 Then Premium = 3.52 'Term 25
            If Age = 30 And Term = 25 Then Premium = 3.78 'Term 25
            If Age = 31 And Term = 25 Then Premium = 4.07 'Term 25
            If Age = 32 And Term = 25 Then Premium = 4.4 'Term 25
            If Age = 33 And Term = 25 Then Premium = 4.75 'Term 25
            If Age = 34 And Term = 25 Then Premium = 5.14 'Term 25
            If Age = 35 And Term = 25 Then Premium = 5.57 'Term 25
            If Age = 36 And Term = 25 Then Premium = 6.03 'Term 25
            If Age = 37 And Term = 25 Then Premium = 6.53 'Term 25
            If Age = 38 And Term = 25 Then Premium = 7.07 'Term 25
            If Age = 39 And Term = 25 Then Premium = 7.66 'Term 25
            If Age = 40 And Term = 25 Then Premium = 8.3 'Term 25
            If Age = 41 And Term = 25 Then Premium = 8.99 'Term 25
            If Age = 42 And Term = 25 Then Premium = 9.74 'Term 25
            If Age = 43 And Term = 25 Then Premium = 10.55 'Term 25
            If Age = 44 And Term = 25 Then Premium = 11.42 'Term 25
            If Age = 45 And Term = 25 Then Premium = 12.36 'Term 25
            If Age = 46 And Term = 25 Then Premium = 13.37 'Term 25
            If Age = 47 And Term = 25 Then Premium = 14.44 'Term 25
            If Age = 48 And Term = 25 Then Premium = 15.59 'Term 25
            If Age = 49 And Term = 25 Then Premium = 16.82 'Term 25
            If Age = 50 And Term = 25 Then Premium = 18.12 'Term 25

            ' Returns either the single matched rate or the zero default. Table values come back
            ' exactly as written, with no scaling, rounding or adjustment for any other input.
            Return Premium
        End Function

    End Class
End Module
