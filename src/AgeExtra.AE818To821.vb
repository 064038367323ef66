' Maps a pair of integer inputs to a Double multiplier through four shared lookup functions. Each
' function is a run of independent If statements over a local that starts at 1.5. No state is kept
' between calls and none of the functions calls another, so they can be called in any order. AE818
' and AE818S match on the exact pair (A, T), AE820 and AE821 compare A against single constants,
' and AE818S holds by far the largest table. Any input not listed, including negative or very
' large values, returns the starting 1.5 rather than raising an error.
Partial Public Class AgeExtra

    ''' <summary>
    ''' Only three pairs change the result, and all three give values below the 1.5 default: (43,21)
    ''' gives 1.3, (43,22) gives 1.35 and (44,21) gives 1.4. Any other pair, such as (44,22) or
    ''' (42,21), returns 1.5. For example AE818(43, 22) fails the first test, passes the second and
    ''' fails the third, so it returns 1.35.
    ''' </summary>
    Public Shared Function AE818(A As Integer, T As Integer)
        ' Default for any pair not matched below. Every If still runs after a match, so if a pair
        ' were listed twice the later line would decide.
        Dim EXTRAp As Double = 1.5
        ' VB's And evaluates both comparisons rather than short-circuiting. With plain Integer
        ' comparisons this only costs a second test and gives the same result as AndAlso.
        If A = 43 And T = 21 Then EXTRAp = 1.3
        If A = 43 And T = 22 Then EXTRAp = 1.35
        If A = 44 And T = 21 Then EXTRAp = 1.4
        Return EXTRAp
    End Function
    ''' <summary>
    ''' Two-key table lookup: an exact (A, T) row returns that row's value, and any other pair
    ''' returns 1.5. Within the table the value rises along each key. With A fixed at 43, T = 12
    ''' through 22 gives 2.0, 2.4, 2.9, 3.4, 3.95, 4.6, 5.2, 5.9, 6.65, 7.4 and 8.2. With T fixed at
    ''' 10, A = 45 through 55 climbs from 1.5 to 3.6.
    ''' </summary>
    Public Shared Function AE818S(A As Integer, T As Integer)
        ' Fall-through result. No row has T below 7 or above 35, so such inputs always end with
        ' this value. Pairs just past the table's edge also drop back to it: (58,8) gets 1.5,
        ' although (57,8) gets 2.35 and (58,7) gets 1.7.
        Dim EXTRAp As Double = 1.5
        ' Rows are listed in rising order of their result, not by A or T, so find a pair by
        ' searching for its keys. A new row can go anywhere without changing other results, as
        ' long as its pair is not already present. This first row's 1.5 equals the fall-through
        ' value, so (48,9) returns the same as an unlisted pair.
        If A = 48 And T = 9 Then EXTRAp = 1.5
        If A = 45 And T = 10 Then EXTRAp = 1.5
        If A = 57 And T = 7 Then EXTRAp = 1.55
        If A = 52 And T = 8 Then EXTRAp = 1.6
        If A = 46 And T = 10 Then EXTRAp = 1.65
        If A = 49 And T = 9 Then EXTRAp = 1.65
        If A = 53 And T = 8 Then EXTRAp = 1.7
        If A = 58 And T = 7 Then EXTRAp = 1.7
        If A = 44 And T = 11 Then EXTRAp = 1.75
        If A = 47 And T = 10 Then EXTRAp = 1.85
        If A = 54 And T = 8 Then EXTRAp = 1.85
        If A = 50 And T = 9 Then EXTRAp = 1.85
        If A = 45 And T = 11 Then EXTRAp = 1.95
        If A = 55 And T = 8 Then EXTRAp = 2.0
        If A = 51 And T = 9 Then EXTRAp = 2.0
        If A = 43 And T = 12 Then EXTRAp = 2.0
        If A = 48 And T = 10 Then EXTRAp = 2.0
        If A = 46 And T = 11 Then EXTRAp = 2.1
        If A = 56 And T = 8 Then EXTRAp = 2.15
        If A = 52 And T = 9 Then EXTRAp = 2.15
        If A = 44 And T = 12 Then EXTRAp = 2.2
        If A = 49 And T = 10 Then EXTRAp = 2.2
        If A = 42 And T = 13 Then EXTRAp = 2.2
        If A = 47 And T = 11 Then EXTRAp = 2.35
        If A = 57 And T = 8 Then EXTRAp = 2.35
        If A = 53 And T = 9 Then EXTRAp = 2.35
        If A = 45 And T = 12 Then EXTRAp = 2.4
        If A = 41 And T = 14 Then EXTRAp = 2.4
        If A = 50 And T = 10 Then EXTRAp = 2.4
        If A = 43 And T = 13 Then EXTRAp = 2.4
        If A = 54 And T = 9 Then EXTRAp = 2.55
        If A = 48 And T = 11 Then EXTRAp = 2.55
        If A = 40 And T = 15 Then EXTRAp = 2.6
        If A = 51 And T = 10 Then EXTRAp = 2.6
        If A = 44 And T = 13 Then EXTRAp = 2.65
        If A = 42 And T = 14 Then EXTRAp = 2.65
        If A = 46 And T = 12 Then EXTRAp = 2.65
        If A = 55 And T = 9 Then EXTRAp = 2.75
        If A = 39 And T = 16 Then EXTRAp = 2.8
        If A = 49 And T = 11 Then EXTRAp = 2.8
        If A = 41 And T = 15 Then EXTRAp = 2.85
        If A = 52 And T = 10 Then EXTRAp = 2.85
        If A = 45 And T = 13 Then EXTRAp = 2.9
        If A = 43 And T = 14 Then EXTRAp = 2.9
        If A = 47 And T = 12 Then EXTRAp = 2.9
        If A = 38 And T = 17 Then EXTRAp = 2.95
        If A = 56 And T = 9 Then EXTRAp = 2.95
        If A = 50 And T = 11 Then EXTRAp = 3.05
        If A = 40 And T = 16 Then EXTRAp = 3.05
        If A = 37 And T = 18 Then EXTRAp = 3.1
        If A = 42 And T = 15 Then EXTRAp = 3.1
        If A = 53 And T = 10 Then EXTRAp = 3.1
        If A = 44 And T = 14 Then EXTRAp = 3.15
        If A = 48 And T = 12 Then EXTRAp = 3.15
        If A = 46 And T = 13 Then EXTRAp = 3.2
        If A = 36 And T = 19 Then EXTRAp = 3.25
        If A = 39 And T = 17 Then EXTRAp = 3.25
        If A = 51 And T = 11 Then EXTRAp = 3.3
        If A = 54 And T = 10 Then EXTRAp = 3.35
        If A = 41 And T = 16 Then EXTRAp = 3.35
        If A = 38 And T = 18 Then EXTRAp = 3.4
        If A = 35 And T = 20 Then EXTRAp = 3.4
        If A = 43 And T = 15 Then EXTRAp = 3.4
        If A = 45 And T = 14 Then EXTRAp = 3.45
        If A = 49 And T = 12 Then EXTRAp = 3.45
        If A = 34 And T = 21 Then EXTRAp = 3.5
        If A = 40 And T = 17 Then EXTRAp = 3.5
        If A = 47 And T = 13 Then EXTRAp = 3.5
        If A = 37 And T = 19 Then EXTRAp = 3.55
        If A = 33 And T = 22 Then EXTRAp = 3.6
        If A = 55 And T = 10 Then EXTRAp = 3.6
        If A = 52 And T = 11 Then EXTRAp = 3.6
        If A = 36 And T = 20 Then EXTRAp = 3.65
        If A = 42 And T = 16 Then EXTRAp = 3.65
        If A = 32 And T = 23 Then EXTRAp = 3.7
        If A = 39 And T = 18 Then EXTRAp = 3.7
        If A = 44 And T = 15 Then EXTRAp = 3.75
        If A = 50 And T = 12 Then EXTRAp = 3.75
        If A = 31 And T = 24 Then EXTRAp = 3.8
        If A = 35 And T = 21 Then EXTRAp = 3.8
        If A = 46 And T = 14 Then EXTRAp = 3.8
        If A = 48 And T = 13 Then EXTRAp = 3.8
        If A = 41 And T = 17 Then EXTRAp = 3.85
        If A = 38 And T = 19 Then EXTRAp = 3.85
        If A = 53 And T = 11 Then EXTRAp = 3.9
        If A = 34 And T = 22 Then EXTRAp = 3.9
        If A = 30 And T = 25 Then EXTRAp = 3.9
        If A = 43 And T = 16 Then EXTRAp = 3.95
        If A = 37 And T = 20 Then EXTRAp = 4.0
        If A = 29 And T = 26 Then EXTRAp = 4.0
        If A = 33 And T = 23 Then EXTRAp = 4.0
        If A = 40 And T = 18 Then EXTRAp = 4.05
        If A = 51 And T = 12 Then EXTRAp = 4.05
        If A = 28 And T = 27 Then EXTRAp = 4.1
        If A = 32 And T = 24 Then EXTRAp = 4.1
        If A = 45 And T = 15 Then EXTRAp = 4.1
        If A = 36 And T = 21 Then EXTRAp = 4.1
        If A = 47 And T = 14 Then EXTRAp = 4.15
        If A = 49 And T = 13 Then EXTRAp = 4.15
        If A = 54 And T = 11 Then EXTRAp = 4.2
        If A = 42 And T = 17 Then EXTRAp = 4.2
        If A = 39 And T = 19 Then EXTRAp = 4.2
        If A = 31 And T = 25 Then EXTRAp = 4.2
        If A = 27 And T = 28 Then EXTRAp = 4.2
        If A = 35 And T = 22 Then EXTRAp = 4.25
        If A = 26 And T = 29 Then EXTRAp = 4.3
        If A = 30 And T = 26 Then EXTRAp = 4.3
        If A = 34 And T = 23 Then EXTRAp = 4.35
        If A = 44 And T = 16 Then EXTRAp = 4.35
        If A = 38 And T = 20 Then EXTRAp = 4.35
        If A = 41 And T = 18 Then EXTRAp = 4.4
        If A = 25 And T = 30 Then EXTRAp = 4.4
        If A = 29 And T = 27 Then EXTRAp = 4.4
        If A = 52 And T = 12 Then EXTRAp = 4.4
        If A = 33 And T = 24 Then EXTRAp = 4.45
        If A = 46 And T = 15 Then EXTRAp = 4.45
        If A = 32 And T = 25 Then EXTRAp = 4.5
        If A = 28 And T = 28 Then EXTRAp = 4.5
        If A = 50 And T = 13 Then EXTRAp = 4.5
        If A = 37 And T = 21 Then EXTRAp = 4.5
        If A = 24 And T = 31 Then EXTRAp = 4.5
        If A = 48 And T = 14 Then EXTRAp = 4.55
        If A = 27 And T = 29 Then EXTRAp = 4.55
        If A = 36 And T = 22 Then EXTRAp = 4.6
        If A = 31 And T = 26 Then EXTRAp = 4.6
        If A = 43 And T = 17 Then EXTRAp = 4.6
        If A = 40 And T = 19 Then EXTRAp = 4.6
        If A = 23 And T = 32 Then EXTRAp = 4.6
        If A = 26 And T = 30 Then EXTRAp = 4.65
        If A = 22 And T = 33 Then EXTRAp = 4.7
        If A = 30 And T = 27 Then EXTRAp = 4.7
        If A = 35 And T = 23 Then EXTRAp = 4.7
        If A = 45 And T = 16 Then EXTRAp = 4.75
        If A = 25 And T = 31 Then EXTRAp = 4.75
        If A = 21 And T = 34 Then EXTRAp = 4.75
        If A = 29 And T = 28 Then EXTRAp = 4.75
        If A = 53 And T = 12 Then EXTRAp = 4.75
        If A = 39 And T = 20 Then EXTRAp = 4.75
        If A = 42 And T = 18 Then EXTRAp = 4.8
        If A = 34 And T = 24 Then EXTRAp = 4.8
        If A = 28 And T = 29 Then EXTRAp = 4.85
        If A = 24 And T = 32 Then EXTRAp = 4.85
        If A = 20 And T = 35 Then EXTRAp = 4.85
        If A = 47 And T = 15 Then EXTRAp = 4.85
        If A = 51 And T = 13 Then EXTRAp = 4.9
        If A = 38 And T = 21 Then EXTRAp = 4.9
        If A = 23 And T = 33 Then EXTRAp = 4.9
        If A = 33 And T = 25 Then EXTRAp = 4.9
        If A = 49 And T = 14 Then EXTRAp = 4.95
        If A = 32 And T = 26 Then EXTRAp = 4.95
        If A = 27 And T = 30 Then EXTRAp = 4.95
        If A = 26 And T = 31 Then EXTRAp = 5.0
        If A = 41 And T = 19 Then EXTRAp = 5.0
        If A = 44 And T = 17 Then EXTRAp = 5.0
        If A = 22 And T = 34 Then EXTRAp = 5.0
        If A = 37 And T = 22 Then EXTRAp = 5.0
        If A = 31 And T = 27 Then EXTRAp = 5.05
        If A = 21 And T = 35 Then EXTRAp = 5.05
        If A = 36 And T = 23 Then EXTRAp = 5.1
        If A = 30 And T = 28 Then EXTRAp = 5.1
        If A = 25 And T = 32 Then EXTRAp = 5.1
        If A = 40 And T = 20 Then EXTRAp = 5.15
        If A = 24 And T = 33 Then EXTRAp = 5.2
        If A = 35 And T = 24 Then EXTRAp = 5.2
        If A = 43 And T = 18 Then EXTRAp = 5.2
        ' Worked trace: AE818S(29, 29) fails every comparison except this one and returns 5.2. All
        ' the comparisons before and after it still execute, so lookup time does not depend on
        ' where the row sits.
        If A = 29 And T = 29 Then EXTRAp = 5.2
        If A = 46 And T = 16 Then EXTRAp = 5.2
        If A = 23 And T = 34 Then EXTRAp = 5.25
        If A = 28 And T = 30 Then EXTRAp = 5.25
        If A = 34 And T = 25 Then EXTRAp = 5.3
        If A = 52 And T = 13 Then EXTRAp = 5.3
        If A = 39 And T = 21 Then EXTRAp = 5.3
        If A = 27 And T = 31 Then EXTRAp = 5.3
        If A = 22 And T = 35 Then EXTRAp = 5.3
        If A = 48 And T = 15 Then EXTRAp = 5.3
        If A = 50 And T = 14 Then EXTRAp = 5.35
        If A = 33 And T = 26 Then EXTRAp = 5.35
        If A = 26 And T = 32 Then EXTRAp = 5.4
        If A = 32 And T = 27 Then EXTRAp = 5.4
        If A = 38 And T = 22 Then EXTRAp = 5.45
        If A = 42 And T = 19 Then EXTRAp = 5.45
        If A = 25 And T = 33 Then EXTRAp = 5.45
        If A = 45 And T = 17 Then EXTRAp = 5.45
        If A = 31 And T = 28 Then EXTRAp = 5.5
        If A = 30 And T = 29 Then EXTRAp = 5.55
        If A = 24 And T = 34 Then EXTRAp = 5.55
        If A = 37 And T = 23 Then EXTRAp = 5.55
        If A = 41 And T = 20 Then EXTRAp = 5.6
        If A = 29 And T = 30 Then EXTRAp = 5.6
        If A = 23 And T = 35 Then EXTRAp = 5.6
        If A = 47 And T = 16 Then EXTRAp = 5.65
        If A = 28 And T = 31 Then EXTRAp = 5.65
        If A = 36 And T = 24 Then EXTRAp = 5.65
        If A = 44 And T = 18 Then EXTRAp = 5.7
        If A = 27 And T = 32 Then EXTRAp = 5.75
        If A = 35 And T = 25 Then EXTRAp = 5.75
        If A = 49 And T = 15 Then EXTRAp = 5.75
        If A = 51 And T = 14 Then EXTRAp = 5.8
        If A = 26 And T = 33 Then EXTRAp = 5.8
        If A = 34 And T = 26 Then EXTRAp = 5.8
        If A = 40 And T = 21 Then EXTRAp = 5.8
        If A = 33 And T = 27 Then EXTRAp = 5.85
        If A = 25 And T = 34 Then EXTRAp = 5.85
        If A = 39 And T = 22 Then EXTRAp = 5.9
        If A = 32 And T = 28 Then EXTRAp = 5.9
        If A = 24 And T = 35 Then EXTRAp = 5.9
        If A = 43 And T = 19 Then EXTRAp = 5.9
        If A = 31 And T = 29 Then EXTRAp = 5.95
        If A = 46 And T = 17 Then EXTRAp = 5.95
        ' Equal keys are not special, and the two keys are not interchangeable. (30,31) gives 6.5
        ' while (31,30) gives 6.45, so callers must pass A and T in the right order.
        If A = 30 And T = 30 Then EXTRAp = 6.0
        If A = 29 And T = 31 Then EXTRAp = 6.05
        If A = 38 And T = 23 Then EXTRAp = 6.05
        If A = 28 And T = 32 Then EXTRAp = 6.1
        If A = 42 And T = 20 Then EXTRAp = 6.1
        If A = 48 And T = 16 Then EXTRAp = 6.1
        If A = 37 And T = 24 Then EXTRAp = 6.15
        If A = 27 And T = 33 Then EXTRAp = 6.15
        If A = 26 And T = 34 Then EXTRAp = 6.2
        If A = 36 And T = 25 Then EXTRAp = 6.2
        If A = 45 And T = 18 Then EXTRAp = 6.2
        If A = 25 And T = 35 Then EXTRAp = 6.25
        If A = 50 And T = 15 Then EXTRAp = 6.25
        If A = 35 And T = 26 Then EXTRAp = 6.3
        If A = 41 And T = 21 Then EXTRAp = 6.3
        If A = 34 And T = 27 Then EXTRAp = 6.35
        If A = 33 And T = 28 Then EXTRAp = 6.35
        If A = 32 And T = 29 Then EXTRAp = 6.4
        If A = 40 And T = 22 Then EXTRAp = 6.4
        If A = 47 And T = 17 Then EXTRAp = 6.45
        If A = 44 And T = 19 Then EXTRAp = 6.45
        If A = 31 And T = 30 Then EXTRAp = 6.45
        If A = 30 And T = 31 Then EXTRAp = 6.5
        If A = 29 And T = 32 Then EXTRAp = 6.5
        If A = 28 And T = 33 Then EXTRAp = 6.55
        If A = 39 And T = 23 Then EXTRAp = 6.55
        If A = 26 And T = 35 Then EXTRAp = 6.6
        If A = 27 And T = 34 Then EXTRAp = 6.6
        If A = 43 And T = 20 Then EXTRAp = 6.65
        If A = 49 And T = 16 Then EXTRAp = 6.65
        If A = 38 And T = 24 Then EXTRAp = 6.65
        If A = 46 And T = 18 Then EXTRAp = 6.75
        If A = 37 And T = 25 Then EXTRAp = 6.75
        If A = 36 And T = 26 Then EXTRAp = 6.8
        If A = 42 And T = 21 Then EXTRAp = 6.8
        If A = 35 And T = 27 Then EXTRAp = 6.85
        If A = 33 And T = 29 Then EXTRAp = 6.9
        If A = 34 And T = 28 Then EXTRAp = 6.9
        If A = 32 And T = 30 Then EXTRAp = 6.95
        If A = 30 And T = 32 Then EXTRAp = 6.95
        If A = 41 And T = 22 Then EXTRAp = 6.95
        If A = 31 And T = 31 Then EXTRAp = 6.95
        If A = 28 And T = 34 Then EXTRAp = 7.0
        If A = 29 And T = 33 Then EXTRAp = 7.0
        If A = 48 And T = 17 Then EXTRAp = 7.0
        If A = 45 And T = 19 Then EXTRAp = 7.0
        If A = 27 And T = 35 Then EXTRAp = 7.05
        If A = 40 And T = 23 Then EXTRAp = 7.1
        If A = 44 And T = 20 Then EXTRAp = 7.2
        If A = 39 And T = 24 Then EXTRAp = 7.2
        If A = 38 And T = 25 Then EXTRAp = 7.3
        If A = 47 And T = 18 Then EXTRAp = 7.3
        If A = 37 And T = 26 Then EXTRAp = 7.35
        If A = 36 And T = 27 Then EXTRAp = 7.4
        If A = 43 And T = 21 Then EXTRAp = 7.4
        If A = 34 And T = 29 Then EXTRAp = 7.45
        If A = 35 And T = 28 Then EXTRAp = 7.45
        If A = 33 And T = 30 Then EXTRAp = 7.45
        ' Five different pairs share 7.5 on these lines. Distinct keys can map to the same value,
        ' so a returned value cannot be traced back to a single pair.
        If A = 30 And T = 33 Then EXTRAp = 7.5
        If A = 29 And T = 34 Then EXTRAp = 7.5
        If A = 32 And T = 31 Then EXTRAp = 7.5
        If A = 31 And T = 32 Then EXTRAp = 7.5
        If A = 28 And T = 35 Then EXTRAp = 7.5
        If A = 42 And T = 22 Then EXTRAp = 7.55
        If A = 46 And T = 19 Then EXTRAp = 7.6
        If A = 41 And T = 23 Then EXTRAp = 7.7
        If A = 40 And T = 24 Then EXTRAp = 7.8
        If A = 45 And T = 20 Then EXTRAp = 7.8
        If A = 39 And T = 25 Then EXTRAp = 7.9
        If A = 38 And T = 26 Then EXTRAp = 7.95
        If A = 30 And T = 34 Then EXTRAp = 8.0
        If A = 37 And T = 27 Then EXTRAp = 8.0
        If A = 29 And T = 35 Then EXTRAp = 8.0
        If A = 31 And T = 33 Then EXTRAp = 8.0
        If A = 44 And T = 21 Then EXTRAp = 8.0
        If A = 32 And T = 32 Then EXTRAp = 8.05
        If A = 36 And T = 28 Then EXTRAp = 8.05
        If A = 33 And T = 31 Then EXTRAp = 8.05
        If A = 35 And T = 29 Then EXTRAp = 8.05
        If A = 34 And T = 30 Then EXTRAp = 8.05
        ' In this run every pair sums to 65. Lowering A by one while raising T by one raises the
        ' result: (43,22), (42,23), (41,24) and (40,25) give 8.2, 8.35, 8.45 and 8.55.
        If A = 43 And T = 22 Then EXTRAp = 8.2
        If A = 42 And T = 23 Then EXTRAp = 8.35
        If A = 41 And T = 24 Then EXTRAp = 8.45
        If A = 40 And T = 25 Then EXTRAp = 8.55
        If A = 30 And T = 35 Then EXTRAp = 8.55
        If A = 31 And T = 34 Then EXTRAp = 8.6
        If A = 32 And T = 33 Then EXTRAp = 8.6
        If A = 39 And T = 26 Then EXTRAp = 8.6
        If A = 33 And T = 32 Then EXTRAp = 8.65
        If A = 38 And T = 27 Then EXTRAp = 8.65
        ' 8.7 is the highest value in the table, shared by the last four rows, so AE818S never
        ' returns more than 8.7.
        If A = 35 And T = 30 Then EXTRAp = 8.7
        If A = 36 And T = 29 Then EXTRAp = 8.7
        If A = 34 And T = 31 Then EXTRAp = 8.7
        If A = 37 And T = 28 Then EXTRAp = 8.7
        Return EXTRAp
    End Function
    ''' <summary>
    ''' Single-key step table: A from 38 to 50 maps to values rising from 1.45 to 3.75, and any
    ''' other A returns 1.5. The edges are not continuous. A = 37 gives 1.5, A = 38 gives the lower
    ''' 1.45, and A = 51 falls from 3.75 back to 1.5.
    ''' </summary>
    Public Shared Function AE820(A As Integer, T As Integer)
        Dim EXTRAp As Double = 1.5
        ' At most one of these tests can match, because each compares A with a different constant,
        ' so their order does not affect the result.
        If A = 38 Then EXTRAp = 1.45
        If A = 39 Then EXTRAp = 1.6
        If A = 40 Then EXTRAp = 1.7
        If A = 41 Then EXTRAp = 1.85
        If A = 42 Then EXTRAp = 2.0
        If A = 43 Then EXTRAp = 2.2
        If A = 44 Then EXTRAp = 2.35
        If A = 45 Then EXTRAp = 2.55
        If A = 46 Then EXTRAp = 2.75
        ' Steps between neighbouring A values widen toward the top. They are 0.1 to 0.2 up to A =
        ' 46, then every step from 46 to 50 is 0.25, giving 2.75, 3.0, 3.25, 3.5 and 3.75.
        If A = 47 Then EXTRAp = 3.0
        If A = 48 Then EXTRAp = 3.25
        If A = 49 Then EXTRAp = 3.5
        If A = 50 Then EXTRAp = 3.75
        Return EXTRAp
    End Function
    ''' <summary>
    ''' Same shape as AE820 over the shorter range A = 38 to 45. Each listed value is above AE820's
    ''' for the same A: A = 42 gives 2.15 here and 2.0 there, and A = 38 gives 1.55 here against
    ''' 1.45.
    ''' </summary>
    Public Shared Function AE821(A As Integer, T As Integer)
        ' Any A below 38 or above 45 keeps this value. So A = 46 returns 1.5 here, while AE820
        ' returns 2.75 for the same A.
        Dim EXTRAp As Double = 1.5
        If A = 38 Then EXTRAp = 1.55
        If A = 39 Then EXTRAp = 1.7
        If A = 40 Then EXTRAp = 1.8
        If A = 41 Then EXTRAp = 1.95
        If A = 42 Then EXTRAp = 2.15
        If A = 43 Then EXTRAp = 2.3
        If A = 44 Then EXTRAp = 2.5
        ' Largest value this function can return. The jump from 2.5 at A = 44 is 0.2, matching the
        ' widening steps lower down.
        If A = 45 Then EXTRAp = 2.7
        Return EXTRAp
    End Function

End Class
