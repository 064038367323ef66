' Maps an integer pair (Y, T) to a fixed Double, using a hard-coded table that covers T from 12 to
' 35 and, for each T, Y from 1 to T. Every row has the same shape: 0 for Y of 1 and 2, 30 for Y of
' 3, and 50 for Y of 4 through 7. After that the value climbs in a straight line from 50 to 80 in
' equal steps of 30/(T-8), rounded to two decimals, and Y of T-1 and Y of T both hold 80. The one
' shared function keeps no state and calls nothing else, and any pair outside the table gives 0.
' Each pair appears only once, so the order of the If blocks does not change the result, but if a
' pair were duplicated the later block would win.
Partial Module perfectDBnew

    Partial Class PlanDB

        ''' <summary>
        ''' Gets the table value for the pair by testing every If block in turn with no early exit,
        ''' so the answer is whatever the one matching block assigned. Both arguments are compared
        ''' only for exact equality, and there is no range check: Y of 0, negative values, Y above
        ''' T, or T outside 12 to 35 match nothing. And evaluates both comparisons each time, and
        ''' neither has side effects. To add a row for a new T, use 50 + (Y-7)*30/(T-8), rounded to
        ''' two decimals, for Y from 8 to T-1, keeping the fixed prefix and the two final 80s.
        ''' </summary>
        Public Shared Function SVofPrms814(ByVal Y As Integer, ByVal T As Integer) As Double
            ' This Double is never given an initial value, so it starts at 0, and that 0 is
            ' returned when no block matches. The table also gives 0 for Y of 1 or 2, so from the
            ' result alone a caller cannot tell a listed zero from a pair the table does not hold.
            Dim prms As Double
            ' Row for T of 12, the smallest T in the table, and also the first of the two zero
            ' entries that open every row. Here T-8 = 4, so after Y of 7 each step adds 30/4 =
            ' 7.5. That step is exact, so no entry in this row needed rounding.
            If (Y = 1 And T = 12) Then
                prms = 0
            End If
            If (Y = 2 And T = 12) Then
                prms = 0
            End If
            ' Y of 3 gives 30 in every row, whatever T is. It is the only value between the two
            ' leading zeros and the 50 plateau.
            If (Y = 3 And T = 12) Then
                prms = 30
            End If
            ' Every row holds 50 from Y of 4 through Y of 7, so the part that depends on T starts
            ' only at Y of 8. The step count is therefore T-8, spread over Y of 8 up to T-1.
            If (Y = 4 And T = 12) Then
                prms = 50
            End If
            If (Y = 5 And T = 12) Then
                prms = 50
            End If
            If (Y = 6 And T = 12) Then
                prms = 50
            End If
            If (Y = 7 And T = 12) Then
                prms = 50
            End If
            ' First step of the climb: 50 + (8-7)*7.5 = 57.5. Likewise Y of 9 gives 50 + 2*7.5 =
            ' 65 and Y of 10 gives 72.5.
            If (Y = 8 And T = 12) Then
                prms = 57.5
            End If
            If (Y = 9 And T = 12) Then
                prms = 65
            End If
            If (Y = 10 And T = 12) Then
                prms = 72.5
            End If
            ' Y of T-1 is where the climb ends: 50 + (11-7)*7.5 = 80, which is the top value of
            ' every row.
            If (Y = 11 And T = 12) Then
                prms = 80
            End If
            ' Y of T repeats the 80 already reached at T-1, so the last two entries of each row
            ' are equal.
            If (Y = 12 And T = 12) Then
                prms = 80
            End If
            ' Row for T of 13: T-8 = 5, so each Y from 8 to 12 adds 30/5 = 6 to the 50 plateau,
            ' and every entry is a whole number.
            If (Y = 1 And T = 13) Then
                prms = 0
            End If
            If (Y = 2 And T = 13) Then
                prms = 0
            End If
            If (Y = 3 And T = 13) Then
                prms = 30
            End If
            If (Y = 4 And T = 13) Then
                prms = 50
            End If
            If (Y = 5 And T = 13) Then
                prms = 50
            End If
            If (Y = 6 And T = 13) Then
                prms = 50
            End If
            If (Y = 7 And T = 13) Then
                prms = 50
            End If
            ' Trace: 50 + 1*6 = 56. Y of 10 gives 50 + 3*6 = 68, and Y of 12 (T-1) gives 50 + 5*6
            ' = 80, which matches the entries below.
            If (Y = 8 And T = 13) Then
                prms = 56
            End If
            If (Y = 9 And T = 13) Then
                prms = 62
            End If
            If (Y = 10 And T = 13) Then
                prms = 68
            End If
            If (Y = 11 And T = 13) Then
                prms = 74
            End If
            If (Y = 12 And T = 13) Then
                prms = 80
            End If
            If (Y = 13 And T = 13) Then
                prms = 80
            End If
            ' Row for T of 14: the step is 30/(14-8) = 5. That is exact, so every entry from Y of
            ' 8 on is a whole number ending in 0 or 5.
            If (Y = 1 And T = 14) Then
                prms = 0
            End If
            If (Y = 2 And T = 14) Then
                prms = 0
            End If
            If (Y = 3 And T = 14) Then
                prms = 30
            End If
            If (Y = 4 And T = 14) Then
                prms = 50
            End If
            If (Y = 5 And T = 14) Then
                prms = 50
            End If
            If (Y = 6 And T = 14) Then
                prms = 50
            End If
            If (Y = 7 And T = 14) Then
                prms = 50
            End If
            ' Trace: 50 + 1*5 = 55. Y of 12 gives 50 + 5*5 = 75, and Y of 13 (T-1) gives 50 + 6*5
            ' = 80.
            If (Y = 8 And T = 14) Then
                prms = 55
            End If
            If (Y = 9 And T = 14) Then
                prms = 60
            End If
            If (Y = 10 And T = 14) Then
                prms = 65
            End If
            If (Y = 11 And T = 14) Then
                prms = 70
            End If
            If (Y = 12 And T = 14) Then
                prms = 75
            End If
            If (Y = 13 And T = 14) Then
                prms = 80
            End If
            If (Y = 14 And T = 14) Then
                prms = 80
            End If
            ' Row for T of 15: the step is 30/7, about 4.2857. This is the first row whose step
            ' cannot be written in two decimals, so most of its interior entries are rounded.
            If (Y = 1 And T = 15) Then
                prms = 0
            End If
            If (Y = 2 And T = 15) Then
                prms = 0
            End If
            If (Y = 3 And T = 15) Then
                prms = 30
            End If
            If (Y = 4 And T = 15) Then
                prms = 50
            End If
            If (Y = 5 And T = 15) Then
                prms = 50
            End If
            If (Y = 6 And T = 15) Then
                prms = 50
            End If
            If (Y = 7 And T = 15) Then
                prms = 50
            End If
            ' Trace: 50 + 30/7 = 54.2857..., stored as 54.29. Each entry is rounded on its own, so
            ' the gaps between neighbours vary slightly: 54.29 to 58.57 is 4.28, but 58.57 to
            ' 62.86 is 4.29. Rebuild an entry from the formula rather than by adding a fixed gap
            ' to its neighbour.
            If (Y = 8 And T = 15) Then
                prms = 54.29
            End If
            If (Y = 9 And T = 15) Then
                prms = 58.57
            End If
            If (Y = 10 And T = 15) Then
                prms = 62.86
            End If
            If (Y = 11 And T = 15) Then
                prms = 67.14
            End If
            If (Y = 12 And T = 15) Then
                prms = 71.43
            End If
            If (Y = 13 And T = 15) Then
                prms = 75.71
            End If
            If (Y = 14 And T = 15) Then
                prms = 80
            End If
            If (Y = 15 And T = 15) Then
                prms = 80
            End If
            ' Row for T of 16: the step is 30/8 = 3.75. That is exact, so entries carry up to two
            ' decimals with no rounding.
            If (Y = 1 And T = 16) Then
                prms = 0
            End If
            If (Y = 2 And T = 16) Then
                prms = 0
            End If
            If (Y = 3 And T = 16) Then
                prms = 30
            End If
            If (Y = 4 And T = 16) Then
                prms = 50
            End If
            If (Y = 5 And T = 16) Then
                prms = 50
            End If
            If (Y = 6 And T = 16) Then
                prms = 50
            End If
            If (Y = 7 And T = 16) Then
                prms = 50
            End If
            ' Trace: 50 + 3.75 = 53.75. Y of 12 gives 50 + 5*3.75 = 68.75, and Y of 15 (T-1) gives
            ' 50 + 8*3.75 = 80.
            If (Y = 8 And T = 16) Then
                prms = 53.75
            End If
            If (Y = 9 And T = 16) Then
                prms = 57.5
            End If
            If (Y = 10 And T = 16) Then
                prms = 61.25
            End If
            If (Y = 11 And T = 16) Then
                prms = 65
            End If
            If (Y = 12 And T = 16) Then
                prms = 68.75
            End If
            If (Y = 13 And T = 16) Then
                prms = 72.5
            End If
            If (Y = 14 And T = 16) Then
                prms = 76.25
            End If
            If (Y = 15 And T = 16) Then
                prms = 80
            End If
            If (Y = 16 And T = 16) Then
                prms = 80
            End If
            ' Row for T of 17: the step is 30/9 = 10/3, so the entries cycle through .33, .67 and
            ' a whole number every three values of Y.
            If (Y = 1 And T = 17) Then
                prms = 0
            End If
            If (Y = 2 And T = 17) Then
                prms = 0
            End If
            If (Y = 3 And T = 17) Then
                prms = 30
            End If
            If (Y = 4 And T = 17) Then
                prms = 50
            End If
            If (Y = 5 And T = 17) Then
                prms = 50
            End If
            If (Y = 6 And T = 17) Then
                prms = 50
            End If
            If (Y = 7 And T = 17) Then
                prms = 50
            End If
            ' Trace: 50 + 10/3 = 53.333..., stored as 53.33. Y of 12 gives 50 + 5*10/3 =
            ' 66.666..., stored as 66.67, and Y of 10 gives exactly 60.
            If (Y = 8 And T = 17) Then
                prms = 53.33
            End If
            If (Y = 9 And T = 17) Then
                prms = 56.67
            End If
            If (Y = 10 And T = 17) Then
                prms = 60
            End If
            If (Y = 11 And T = 17) Then
                prms = 63.33
            End If
            If (Y = 12 And T = 17) Then
                prms = 66.67
            End If
            If (Y = 13 And T = 17) Then
                prms = 70
            End If
            If (Y = 14 And T = 17) Then
                prms = 73.33
            End If
            If (Y = 15 And T = 17) Then
                prms = 76.67
            End If
            If (Y = 16 And T = 17) Then
                prms = 80
            End If
            If (Y = 17 And T = 17) Then
                prms = 80
            End If
            ' Row for T of 18: the step is 30/10 = 3, so every entry is a whole number and the
            ' climb runs 53, 56 and so on up to 77 before the two 80s.
            If (Y = 1 And T = 18) Then
                prms = 0
            End If
            If (Y = 2 And T = 18) Then
                prms = 0
            End If
            If (Y = 3 And T = 18) Then
                prms = 30
            End If
            If (Y = 4 And T = 18) Then
                prms = 50
            End If
            If (Y = 5 And T = 18) Then
                prms = 50
            End If
            If (Y = 6 And T = 18) Then
                prms = 50
            End If
            If (Y = 7 And T = 18) Then
                prms = 50
            End If
            ' Trace: 50 + 3 = 53. Y of 13 gives 50 + 6*3 = 68, and Y of 17 (T-1) gives 50 + 10*3 =
            ' 80.
            If (Y = 8 And T = 18) Then
                prms = 53
            End If
            If (Y = 9 And T = 18) Then
                prms = 56
            End If
            If (Y = 10 And T = 18) Then
                prms = 59
            End If
            If (Y = 11 And T = 18) Then
                prms = 62
            End If
            If (Y = 12 And T = 18) Then
                prms = 65
            End If
            If (Y = 13 And T = 18) Then
                prms = 68
            End If
            If (Y = 14 And T = 18) Then
                prms = 71
            End If
            If (Y = 15 And T = 18) Then
                prms = 74
            End If
            If (Y = 16 And T = 18) Then
                prms = 77
            End If
            If (Y = 17 And T = 18) Then
                prms = 80
            End If
            If (Y = 18 And T = 18) Then
                prms = 80
            End If
            ' Row for T of 19: the step is 30/11, about 2.7273, whose decimals repeat, so each
            ' interior entry from Y of 8 to Y of 17 is rounded.
            If (Y = 1 And T = 19) Then
                prms = 0
            End If
            If (Y = 2 And T = 19) Then
                prms = 0
            End If
            If (Y = 3 And T = 19) Then
                prms = 30
            End If
            If (Y = 4 And T = 19) Then
                prms = 50
            End If
            If (Y = 5 And T = 19) Then
                prms = 50
            End If
            If (Y = 6 And T = 19) Then
                prms = 50
            End If
            If (Y = 7 And T = 19) Then
                prms = 50
            End If
            ' Trace: 50 + 2.7273 = 52.727..., stored as 52.73. Y of 12 gives 50 + 5*2.7273 =
            ' 63.636..., stored as 63.64, and Y of 18 (T-1) reaches 80 exactly.
            If (Y = 8 And T = 19) Then
                prms = 52.73
            End If
            If (Y = 9 And T = 19) Then
                prms = 55.45
            End If
            If (Y = 10 And T = 19) Then
                prms = 58.18
            End If
            If (Y = 11 And T = 19) Then
                prms = 60.91
            End If
            If (Y = 12 And T = 19) Then
                prms = 63.64
            End If
            If (Y = 13 And T = 19) Then
                prms = 66.36
            End If
            If (Y = 14 And T = 19) Then
                prms = 69.09
            End If
            If (Y = 15 And T = 19) Then
                prms = 71.82
            End If
            If (Y = 16 And T = 19) Then
                prms = 74.55
            End If
            If (Y = 17 And T = 19) Then
                prms = 77.27
            End If
            If (Y = 18 And T = 19) Then
                prms = 80
            End If
            If (Y = 19 And T = 19) Then
                prms = 80
            End If
            ' Row for T of 20: the step is 30/12 = 2.5. That is exact, so entries end in .0 or .5.
            If (Y = 1 And T = 20) Then
                prms = 0
            End If
            If (Y = 2 And T = 20) Then
                prms = 0
            End If
            If (Y = 3 And T = 20) Then
                prms = 30
            End If
            If (Y = 4 And T = 20) Then
                prms = 50
            End If
            If (Y = 5 And T = 20) Then
                prms = 50
            End If
            If (Y = 6 And T = 20) Then
                prms = 50
            End If
            If (Y = 7 And T = 20) Then
                prms = 50
            End If
            ' Trace: 50 + 2.5 = 52.5. Y of 15 gives 50 + 8*2.5 = 70, and Y of 19 (T-1) gives 50 +
            ' 12*2.5 = 80.
            If (Y = 8 And T = 20) Then
                prms = 52.5
            End If
            If (Y = 9 And T = 20) Then
                prms = 55
            End If
            If (Y = 10 And T = 20) Then
                prms = 57.5
            End If
            If (Y = 11 And T = 20) Then
                prms = 60
            End If
            If (Y = 12 And T = 20) Then
                prms = 62.5
            End If
            If (Y = 13 And T = 20) Then
                prms = 65
            End If
            If (Y = 14 And T = 20) Then
                prms = 67.5
            End If
            If (Y = 15 And T = 20) Then
                prms = 70
            End If
            If (Y = 16 And T = 20) Then
                prms = 72.5
            End If
            If (Y = 17 And T = 20) Then
                prms = 75
            End If
            If (Y = 18 And T = 20) Then
                prms = 77.5
            End If
            If (Y = 19 And T = 20) Then
                prms = 80
            End If
            If (Y = 20 And T = 20) Then
                prms = 80
            End If
            ' Row for T of 21: the step is 30/13, about 2.3077. No interior entry from Y of 8 to Y
            ' of 19 lands on a whole number, so all of them are rounded.
            If (Y = 1 And T = 21) Then
                prms = 0
            End If
            If (Y = 2 And T = 21) Then
                prms = 0
            End If
            If (Y = 3 And T = 21) Then
                prms = 30
            End If
            If (Y = 4 And T = 21) Then
                prms = 50
            End If
            If (Y = 5 And T = 21) Then
                prms = 50
            End If
            If (Y = 6 And T = 21) Then
                prms = 50
            End If
            If (Y = 7 And T = 21) Then
                prms = 50
            End If
            ' Trace: 50 + 2.3077 = 52.3077, stored as 52.31. Y of 14 gives 50 + 7*2.3077 = 66.154,
            ' stored as 66.15.
            If (Y = 8 And T = 21) Then
                prms = 52.31
            End If
            If (Y = 9 And T = 21) Then
                prms = 54.62
            End If
            If (Y = 10 And T = 21) Then
                prms = 56.92
            End If
            If (Y = 11 And T = 21) Then
                prms = 59.23
            End If
            If (Y = 12 And T = 21) Then
                prms = 61.54
            End If
            If (Y = 13 And T = 21) Then
                prms = 63.85
            End If
            If (Y = 14 And T = 21) Then
                prms = 66.15
            End If
            If (Y = 15 And T = 21) Then
                prms = 68.46
            End If
            If (Y = 16 And T = 21) Then
                prms = 70.77
            End If
            If (Y = 17 And T = 21) Then
                prms = 73.08
            End If
            If (Y = 18 And T = 21) Then
                prms = 75.38
            End If
            If (Y = 19 And T = 21) Then
                prms = 77.69
            End If
            If (Y = 20 And T = 21) Then
                prms = 80
            End If
            If (Y = 21 And T = 21) Then
                prms = 80
            End If
            ' Row for T of 22: the step is 30/14 = 15/7, about 2.1429. Entries land on whole
            ' numbers only where Y-7 is a multiple of 7, that is at Y of 14 and Y of 21.
            If (Y = 1 And T = 22) Then
                prms = 0
            End If
            If (Y = 2 And T = 22) Then
                prms = 0
            End If
            If (Y = 3 And T = 22) Then
                prms = 30
            End If
            If (Y = 4 And T = 22) Then
                prms = 50
            End If
            If (Y = 5 And T = 22) Then
                prms = 50
            End If
            If (Y = 6 And T = 22) Then
                prms = 50
            End If
            If (Y = 7 And T = 22) Then
                prms = 50
            End If
            ' Trace: 50 + 2.1429 = 52.1429, stored as 52.14. Y of 14 gives 50 + 7*15/7 = 65
            ' exactly, as the entry below shows.
            If (Y = 8 And T = 22) Then
                prms = 52.14
            End If
            If (Y = 9 And T = 22) Then
                prms = 54.29
            End If
            If (Y = 10 And T = 22) Then
                prms = 56.43
            End If
            If (Y = 11 And T = 22) Then
                prms = 58.57
            End If
            If (Y = 12 And T = 22) Then
                prms = 60.71
            End If
            If (Y = 13 And T = 22) Then
                prms = 62.86
            End If
            If (Y = 14 And T = 22) Then
                prms = 65
            End If
            If (Y = 15 And T = 22) Then
                prms = 67.14
            End If
            If (Y = 16 And T = 22) Then
                prms = 69.29
            End If
            If (Y = 17 And T = 22) Then
                prms = 71.43
            End If
            If (Y = 18 And T = 22) Then
                prms = 73.57
            End If
            If (Y = 19 And T = 22) Then
                prms = 75.71
            End If
            If (Y = 20 And T = 22) Then
                prms = 77.86
            End If
            If (Y = 21 And T = 22) Then
                prms = 80
            End If
            If (Y = 22 And T = 22) Then
                prms = 80
            End If
            ' Row for T of 23: the step is 30/15 = 2, so the climb runs through the even numbers
            ' 52 to 78 before the two 80s.
            If (Y = 1 And T = 23) Then
                prms = 0
            End If
            If (Y = 2 And T = 23) Then
                prms = 0
            End If
            If (Y = 3 And T = 23) Then
                prms = 30
            End If
            If (Y = 4 And T = 23) Then
                prms = 50
            End If
            If (Y = 5 And T = 23) Then
                prms = 50
            End If
            If (Y = 6 And T = 23) Then
                prms = 50
            End If
            If (Y = 7 And T = 23) Then
                prms = 50
            End If
            ' Trace: 50 + 2 = 52. Y of 17 gives 50 + 10*2 = 70, and Y of 22 (T-1) gives 50 + 15*2
            ' = 80.
            If (Y = 8 And T = 23) Then
                prms = 52
            End If
            If (Y = 9 And T = 23) Then
                prms = 54
            End If
            If (Y = 10 And T = 23) Then
                prms = 56
            End If
            If (Y = 11 And T = 23) Then
                prms = 58
            End If
            If (Y = 12 And T = 23) Then
                prms = 60
            End If
            If (Y = 13 And T = 23) Then
                prms = 62
            End If
            If (Y = 14 And T = 23) Then
                prms = 64
            End If
            If (Y = 15 And T = 23) Then
                prms = 66
            End If
            If (Y = 16 And T = 23) Then
                prms = 68
            End If
            If (Y = 17 And T = 23) Then
                prms = 70
            End If
            If (Y = 18 And T = 23) Then
                prms = 72
            End If
            If (Y = 19 And T = 23) Then
                prms = 74
            End If
            If (Y = 20 And T = 23) Then
                prms = 76
            End If
            If (Y = 21 And T = 23) Then
                prms = 78
            End If
            If (Y = 22 And T = 23) Then
                prms = 80
            End If
            If (Y = 23 And T = 23) Then
                prms = 80
            End If
            ' Row for T of 24: the step is 30/16 = 1.875, which has three decimals. Entries at odd
            ' steps therefore end in a third-decimal 5 and are rounded to two places.
            If (Y = 1 And T = 24) Then
                prms = 0
            End If
            If (Y = 2 And T = 24) Then
                prms = 0
            End If
            If (Y = 3 And T = 24) Then
                prms = 30
            End If
            If (Y = 4 And T = 24) Then
                prms = 50
            End If
            If (Y = 5 And T = 24) Then
                prms = 50
            End If
            If (Y = 6 And T = 24) Then
                prms = 50
            End If
            If (Y = 7 And T = 24) Then
                prms = 50
            End If
            ' Trace: 50 + 1.875 = 51.875, stored as 51.88, which shows halves rounded up. Likewise
            ' Y of 10 gives 55.625, stored as 55.63, Y of 14 gives 63.125, stored as 63.13, and Y
            ' of 22 gives 78.125, stored as 78.13.
            If (Y = 8 And T = 24) Then
                prms = 51.88
            End If
            If (Y = 9 And T = 24) Then
                prms = 53.75
            End If
            If (Y = 10 And T = 24) Then
                prms = 55.63
            End If
            If (Y = 11 And T = 24) Then
                prms = 57.5
            End If
            If (Y = 12 And T = 24) Then
                prms = 59.38
            End If
            If (Y = 13 And T = 24) Then
                prms = 61.25
            End If
            If (Y = 14 And T = 24) Then
                prms = 63.13
            End If
            If (Y = 15 And T = 24) Then
                prms = 65
            End If
            If (Y = 16 And T = 24) Then
                prms = 66.88
            End If
            If (Y = 17 And T = 24) Then
                prms = 68.75
            End If
            If (Y = 18 And T = 24) Then
                prms = 70.63
            End If
            If (Y = 19 And T = 24) Then
                prms = 72.5
            End If
            If (Y = 20 And T = 24) Then
                prms = 74.38
            End If
            If (Y = 21 And T = 24) Then
                prms = 76.25
            End If
            If (Y = 22 And T = 24) Then
                prms = 78.13
            End If
            If (Y = 23 And T = 24) Then
                prms = 80
            End If
            If (Y = 24 And T = 24) Then
                prms = 80
            End If
            ' Row for T of 25: the step is 30/17, about 1.7647, so every interior entry from Y of
            ' 8 to Y of 23 is rounded.
            If (Y = 1 And T = 25) Then
                prms = 0
            End If
            If (Y = 2 And T = 25) Then
                prms = 0
            End If
            If (Y = 3 And T = 25) Then
                prms = 30
            End If
            If (Y = 4 And T = 25) Then
                prms = 50
            End If
            If (Y = 5 And T = 25) Then
                prms = 50
            End If
            If (Y = 6 And T = 25) Then
                prms = 50
            End If
            If (Y = 7 And T = 25) Then
                prms = 50
            End If
            ' Trace: 50 + 1.7647 = 51.7647, stored as 51.76. Y of 16 gives 50 + 9*1.7647 = 65.882,
            ' stored as 65.88.
            If (Y = 8 And T = 25) Then
                prms = 51.76
            End If
            If (Y = 9 And T = 25) Then
                prms = 53.53
            End If
            If (Y = 10 And T = 25) Then
                prms = 55.29
            End If
            If (Y = 11 And T = 25) Then
                prms = 57.06
            End If
            If (Y = 12 And T = 25) Then
                prms = 58.82
            End If
            If (Y = 13 And T = 25) Then
                prms = 60.59
            End If
            If (Y = 14 And T = 25) Then
                prms = 62.35
            End If
            If (Y = 15 And T = 25) Then
                prms = 64.12
            End If
            If (Y = 16 And T = 25) Then
                prms = 65.88
            End If
            If (Y = 17 And T = 25) Then
                prms = 67.65
            End If
            If (Y = 18 And T = 25) Then
                prms = 69.41
            End If
            If (Y = 19 And T = 25) Then
                prms = 71.18
            End If
            If (Y = 20 And T = 25) Then
                prms = 72.94
            End If
            If (Y = 21 And T = 25) Then
                prms = 74.71
            End If
            If (Y = 22 And T = 25) Then
                prms = 76.47
            End If
            If (Y = 23 And T = 25) Then
                prms = 78.24
            End If
            If (Y = 24 And T = 25) Then
                prms = 80
            End If
            If (Y = 25 And T = 25) Then
                prms = 80
            End If
            ' Row for T of 26: the step is 30/18 = 5/3, so the entries repeat the .67, .33 and
            ' whole-number pattern every three values of Y.
            If (Y = 1 And T = 26) Then
                prms = 0
            End If
            If (Y = 2 And T = 26) Then
                prms = 0
            End If
            If (Y = 3 And T = 26) Then
                prms = 30
            End If
            If (Y = 4 And T = 26) Then
                prms = 50
            End If
            If (Y = 5 And T = 26) Then
                prms = 50
            End If
            If (Y = 6 And T = 26) Then
                prms = 50
            End If
            If (Y = 7 And T = 26) Then
                prms = 50
            End If
            ' Trace: 50 + 5/3 = 51.666..., stored as 51.67. Y of 13 gives 50 + 6*5/3 = 60 exactly,
            ' and Y of 25 (T-1) gives 50 + 18*5/3 = 80.
            If (Y = 8 And T = 26) Then
                prms = 51.67
            End If
            If (Y = 9 And T = 26) Then
                prms = 53.33
            End If
            If (Y = 10 And T = 26) Then
                prms = 55
            End If
            If (Y = 11 And T = 26) Then
                prms = 56.67
            End If
            If (Y = 12 And T = 26) Then
                prms = 58.33
            End If
            If (Y = 13 And T = 26) Then
                prms = 60
            End If
            If (Y = 14 And T = 26) Then
                prms = 61.67
            End If
            If (Y = 15 And T = 26) Then
                prms = 63.33
            End If
            If (Y = 16 And T = 26) Then
                prms = 65
            End If
            If (Y = 17 And T = 26) Then
                prms = 66.67
            End If
            If (Y = 18 And T = 26) Then
                prms = 68.33
            End If
            If (Y = 19 And T = 26) Then
                prms = 70
            End If
            If (Y = 20 And T = 26) Then
                prms = 71.67
            End If
            If (Y = 21 And T = 26) Then
                prms = 73.33
            End If
            If (Y = 22 And T = 26) Then
                prms = 75
            End If
            If (Y = 23 And T = 26) Then
                prms = 76.67
            End If
            If (Y = 24 And T = 26) Then
                prms = 78.33
            End If
            If (Y = 25 And T = 26) Then
                prms = 80
            End If
            If (Y = 26 And T = 26) Then
                prms = 80
            End If
            ' Row for T of 27: the step is 30/19, about 1.5789, so every interior entry from Y of
            ' 8 to Y of 25 is rounded.
            If (Y = 1 And T = 27) Then
                prms = 0
            End If
            If (Y = 2 And T = 27) Then
                prms = 0
            End If
            If (Y = 3 And T = 27) Then
                prms = 30
            End If
            If (Y = 4 And T = 27) Then
                prms = 50
            End If
            If (Y = 5 And T = 27) Then
                prms = 50
            End If
            If (Y = 6 And T = 27) Then
                prms = 50
            End If
            If (Y = 7 And T = 27) Then
                prms = 50
            End If
            ' Trace: 50 + 1.5789 = 51.5789, stored as 51.58. Y of 17 gives 50 + 10*1.5789 =
            ' 65.789, stored as 65.79.
            If (Y = 8 And T = 27) Then
                prms = 51.58
            End If
            If (Y = 9 And T = 27) Then
                prms = 53.16
            End If
            If (Y = 10 And T = 27) Then
                prms = 54.74
            End If
            If (Y = 11 And T = 27) Then
                prms = 56.32
            End If
            If (Y = 12 And T = 27) Then
                prms = 57.89
            End If
            If (Y = 13 And T = 27) Then
                prms = 59.47
            End If
            If (Y = 14 And T = 27) Then
                prms = 61.05
            End If
            If (Y = 15 And T = 27) Then
                prms = 62.63
            End If
            If (Y = 16 And T = 27) Then
                prms = 64.21
            End If
            If (Y = 17 And T = 27) Then
                prms = 65.79
            End If
            If (Y = 18 And T = 27) Then
                prms = 67.37
            End If
            If (Y = 19 And T = 27) Then
                prms = 68.95
            End If
            If (Y = 20 And T = 27) Then
                prms = 70.53
            End If
            If (Y = 21 And T = 27) Then
                prms = 72.11
            End If
            If (Y = 22 And T = 27) Then
                prms = 73.68
            End If
            If (Y = 23 And T = 27) Then
                prms = 75.26
            End If
            If (Y = 24 And T = 27) Then
                prms = 76.84
            End If
            If (Y = 25 And T = 27) Then
                prms = 78.42
            End If
            If (Y = 26 And T = 27) Then
                prms = 80
            End If
            If (Y = 27 And T = 27) Then
                prms = 80
            End If
            ' Row for T of 28: the step is 30/20 = 1.5. That is exact, so entries end in .0 or .5.
            If (Y = 1 And T = 28) Then
                prms = 0
            End If
            If (Y = 2 And T = 28) Then
                prms = 0
            End If
            If (Y = 3 And T = 28) Then
                prms = 30
            End If
            If (Y = 4 And T = 28) Then
                prms = 50
            End If
            If (Y = 5 And T = 28) Then
                prms = 50
            End If
            If (Y = 6 And T = 28) Then
                prms = 50
            End If
            If (Y = 7 And T = 28) Then
                prms = 50
            End If
            ' Trace: 50 + 1.5 = 51.5. Y of 19 gives 50 + 12*1.5 = 68, and Y of 27 (T-1) gives 50 +
            ' 20*1.5 = 80.
            If (Y = 8 And T = 28) Then
                prms = 51.5
            End If
            If (Y = 9 And T = 28) Then
                prms = 53
            End If
            If (Y = 10 And T = 28) Then
                prms = 54.5
            End If
            If (Y = 11 And T = 28) Then
                prms = 56
            End If
            If (Y = 12 And T = 28) Then
                prms = 57.5
            End If
            If (Y = 13 And T = 28) Then
                prms = 59
            End If
            If (Y = 14 And T = 28) Then
                prms = 60.5
            End If
            If (Y = 15 And T = 28) Then
                prms = 62
            End If
            If (Y = 16 And T = 28) Then
                prms = 63.5
            End If
            If (Y = 17 And T = 28) Then
                prms = 65
            End If
            If (Y = 18 And T = 28) Then
                prms = 66.5
            End If
            If (Y = 19 And T = 28) Then
                prms = 68
            End If
            If (Y = 20 And T = 28) Then
                prms = 69.5
            End If
            If (Y = 21 And T = 28) Then
                prms = 71
            End If
            If (Y = 22 And T = 28) Then
                prms = 72.5
            End If
            If (Y = 23 And T = 28) Then
                prms = 74
            End If
            If (Y = 24 And T = 28) Then
                prms = 75.5
            End If
            If (Y = 25 And T = 28) Then
                prms = 77
            End If
            If (Y = 26 And T = 28) Then
                prms = 78.5
            End If
            If (Y = 27 And T = 28) Then
                prms = 80
            End If
            If (Y = 28 And T = 28) Then
                prms = 80
            End If
            ' Row for T of 29: the step is 30/21 = 10/7, about 1.4286. Entries are whole numbers
            ' only at Y of 14, 21 and 28, where Y-7 is a multiple of 7.
            If (Y = 1 And T = 29) Then
                prms = 0
            End If
            If (Y = 2 And T = 29) Then
                prms = 0
            End If
            If (Y = 3 And T = 29) Then
                prms = 30
            End If
            If (Y = 4 And T = 29) Then
                prms = 50
            End If
            If (Y = 5 And T = 29) Then
                prms = 50
            End If
            If (Y = 6 And T = 29) Then
                prms = 50
            End If
            If (Y = 7 And T = 29) Then
                prms = 50
            End If
            ' Trace: 50 + 1.4286 = 51.4286, stored as 51.43. Y of 14 gives 50 + 7*10/7 = 60, and Y
            ' of 21 gives 70.
            If (Y = 8 And T = 29) Then
                prms = 51.43
            End If
            If (Y = 9 And T = 29) Then
                prms = 52.86
            End If
            If (Y = 10 And T = 29) Then
                prms = 54.29
            End If
            If (Y = 11 And T = 29) Then
                prms = 55.71
            End If
            If (Y = 12 And T = 29) Then
                prms = 57.14
            End If
            If (Y = 13 And T = 29) Then
                prms = 58.57
            End If
            If (Y = 14 And T = 29) Then
                prms = 60
            End If
            If (Y = 15 And T = 29) Then
                prms = 61.43
            End If
            If (Y = 16 And T = 29) Then
                prms = 62.86
            End If
            If (Y = 17 And T = 29) Then
                prms = 64.29
            End If
            If (Y = 18 And T = 29) Then
                prms = 65.71
            End If
            If (Y = 19 And T = 29) Then
                prms = 67.14
            End If
            If (Y = 20 And T = 29) Then
                prms = 68.57
            End If
            If (Y = 21 And T = 29) Then
                prms = 70
            End If
            If (Y = 22 And T = 29) Then
                prms = 71.43
            End If
            If (Y = 23 And T = 29) Then
                prms = 72.86
            End If
            If (Y = 24 And T = 29) Then
                prms = 74.29
            End If
            If (Y = 25 And T = 29) Then
                prms = 75.71
            End If
            If (Y = 26 And T = 29) Then
                prms = 77.14
            End If
            If (Y = 27 And T = 29) Then
                prms = 78.57
            End If
            If (Y = 28 And T = 29) Then
                prms = 80
            End If
            If (Y = 29 And T = 29) Then
                prms = 80
            End If
            ' Row for T of 30: the step is 30/22 = 15/11, about 1.3636, so most interior entries
            ' are rounded.
            If (Y = 1 And T = 30) Then
                prms = 0
            End If
            If (Y = 2 And T = 30) Then
                prms = 0
            End If
            If (Y = 3 And T = 30) Then
                prms = 30
            End If
            If (Y = 4 And T = 30) Then
                prms = 50
            End If
            If (Y = 5 And T = 30) Then
                prms = 50
            End If
            If (Y = 6 And T = 30) Then
                prms = 50
            End If
            If (Y = 7 And T = 30) Then
                prms = 50
            End If
            ' Trace: 50 + 1.3636 = 51.3636, stored as 51.36. Y of 18 gives 50 + 11*15/11 = 65
            ' exactly, and Y of 29 (T-1) gives 80.
            If (Y = 8 And T = 30) Then
                prms = 51.36
            End If
            If (Y = 9 And T = 30) Then
                prms = 52.73
            End If
            If (Y = 10 And T = 30) Then
                prms = 54.09
            End If
            If (Y = 11 And T = 30) Then
                prms = 55.45
            End If
            If (Y = 12 And T = 30) Then
                prms = 56.82
            End If
            If (Y = 13 And T = 30) Then
                prms = 58.18
            End If
            If (Y = 14 And T = 30) Then
                prms = 59.55
            End If
            If (Y = 15 And T = 30) Then
                prms = 60.91
            End If
            If (Y = 16 And T = 30) Then
                prms = 62.27
            End If
            If (Y = 17 And T = 30) Then
                prms = 63.64
            End If
            If (Y = 18 And T = 30) Then
                prms = 65
            End If
            If (Y = 19 And T = 30) Then
                prms = 66.36
            End If
            If (Y = 20 And T = 30) Then
                prms = 67.73
            End If
            If (Y = 21 And T = 30) Then
                prms = 69.09
            End If
            If (Y = 22 And T = 30) Then
                prms = 70.45
            End If
            If (Y = 23 And T = 30) Then
                prms = 71.82
            End If
            If (Y = 24 And T = 30) Then
                prms = 73.18
            End If
            If (Y = 25 And T = 30) Then
                prms = 74.55
            End If
            If (Y = 26 And T = 30) Then
                prms = 75.91
            End If
            If (Y = 27 And T = 30) Then
                prms = 77.27
            End If
            If (Y = 28 And T = 30) Then
                prms = 78.64
            End If
            If (Y = 29 And T = 30) Then
                prms = 80
            End If
            If (Y = 30 And T = 30) Then
                prms = 80
            End If
            ' Row for T of 31: the step is 30/23, about 1.3043, so every interior entry from Y of
            ' 8 to Y of 29 is rounded.
            If (Y = 1 And T = 31) Then
                prms = 0
            End If
            If (Y = 2 And T = 31) Then
                prms = 0
            End If
            If (Y = 3 And T = 31) Then
                prms = 30
            End If
            If (Y = 4 And T = 31) Then
                prms = 50
            End If
            If (Y = 5 And T = 31) Then
                prms = 50
            End If
            If (Y = 6 And T = 31) Then
                prms = 50
            End If
            If (Y = 7 And T = 31) Then
                prms = 50
            End If
            ' Trace: 50 + 1.3043 = 51.3043, which rounds to 51.30 and is written as 51.3. Y of 20
            ' gives 50 + 13*1.3043 = 66.957, stored as 66.96.
            If (Y = 8 And T = 31) Then
                prms = 51.3
            End If
            If (Y = 9 And T = 31) Then
                prms = 52.61
            End If
            If (Y = 10 And T = 31) Then
                prms = 53.91
            End If
            If (Y = 11 And T = 31) Then
                prms = 55.22
            End If
            If (Y = 12 And T = 31) Then
                prms = 56.52
            End If
            If (Y = 13 And T = 31) Then
                prms = 57.83
            End If
            If (Y = 14 And T = 31) Then
                prms = 59.13
            End If
            If (Y = 15 And T = 31) Then
                prms = 60.43
            End If
            If (Y = 16 And T = 31) Then
                prms = 61.74
            End If
            If (Y = 17 And T = 31) Then
                prms = 63.04
            End If
            If (Y = 18 And T = 31) Then
                prms = 64.35
            End If
            If (Y = 19 And T = 31) Then
                prms = 65.65
            End If
            If (Y = 20 And T = 31) Then
                prms = 66.96
            End If
            If (Y = 21 And T = 31) Then
                prms = 68.26
            End If
            If (Y = 22 And T = 31) Then
                prms = 69.57
            End If
            If (Y = 23 And T = 31) Then
                prms = 70.87
            End If
            If (Y = 24 And T = 31) Then
                prms = 72.17
            End If
            If (Y = 25 And T = 31) Then
                prms = 73.48
            End If
            If (Y = 26 And T = 31) Then
                prms = 74.78
            End If
            If (Y = 27 And T = 31) Then
                prms = 76.09
            End If
            If (Y = 28 And T = 31) Then
                prms = 77.39
            End If
            If (Y = 29 And T = 31) Then
                prms = 78.7
            End If
            If (Y = 30 And T = 31) Then
                prms = 80
            End If
            If (Y = 31 And T = 31) Then
                prms = 80
            End If
            ' Row for T of 32: the step is 30/24 = 1.25. That is exact, so entries end in .0, .25,
            ' .5 or .75.
            If (Y = 1 And T = 32) Then
                prms = 0
            End If
            If (Y = 2 And T = 32) Then
                prms = 0
            End If
            If (Y = 3 And T = 32) Then
                prms = 30
            End If
            If (Y = 4 And T = 32) Then
                prms = 50
            End If
            If (Y = 5 And T = 32) Then
                prms = 50
            End If
            If (Y = 6 And T = 32) Then
                prms = 50
            End If
            If (Y = 7 And T = 32) Then
                prms = 50
            End If
            ' Trace: 50 + 1.25 = 51.25. Y of 19 gives 50 + 12*1.25 = 65, and Y of 31 (T-1) gives
            ' 50 + 24*1.25 = 80.
            If (Y = 8 And T = 32) Then
                prms = 51.25
            End If
            If (Y = 9 And T = 32) Then
                prms = 52.5
            End If
            If (Y = 10 And T = 32) Then
                prms = 53.75
            End If
            If (Y = 11 And T = 32) Then
                prms = 55
            End If
            If (Y = 12 And T = 32) Then
                prms = 56.25
            End If
            If (Y = 13 And T = 32) Then
                prms = 57.5
            End If
            If (Y = 14 And T = 32) Then
                prms = 58.75
            End If
            If (Y = 15 And T = 32) Then
                prms = 60
            End If
            If (Y = 16 And T = 32) Then
                prms = 61.25
            End If
            If (Y = 17 And T = 32) Then
                prms = 62.5
            End If
            If (Y = 18 And T = 32) Then
                prms = 63.75
            End If
            If (Y = 19 And T = 32) Then
                prms = 65
            End If
            If (Y = 20 And T = 32) Then
                prms = 66.25
            End If
            If (Y = 21 And T = 32) Then
                prms = 67.5
            End If
            If (Y = 22 And T = 32) Then
                prms = 68.75
            End If
            If (Y = 23 And T = 32) Then
                prms = 70
            End If
            If (Y = 24 And T = 32) Then
                prms = 71.25
            End If
            If (Y = 25 And T = 32) Then
                prms = 72.5
            End If
            If (Y = 26 And T = 32) Then
                prms = 73.75
            End If
            If (Y = 27 And T = 32) Then
                prms = 75
            End If
            If (Y = 28 And T = 32) Then
                prms = 76.25
            End If
            If (Y = 29 And T = 32) Then
                prms = 77.5
            End If
            If (Y = 30 And T = 32) Then
                prms = 78.75
            End If
            If (Y = 31 And T = 32) Then
                prms = 80
            End If
            If (Y = 32 And T = 32) Then
                prms = 80
            End If
            ' Row for T of 33: the step is 30/25 = 1.2, which is exact in one decimal, so no entry
            ' in this row is rounded.
            If (Y = 1 And T = 33) Then
                prms = 0
            End If
            If (Y = 2 And T = 33) Then
                prms = 0
            End If
            If (Y = 3 And T = 33) Then
                prms = 30
            End If
            If (Y = 4 And T = 33) Then
                prms = 50
            End If
            If (Y = 5 And T = 33) Then
                prms = 50
            End If
            If (Y = 6 And T = 33) Then
                prms = 50
            End If
            If (Y = 7 And T = 33) Then
                prms = 50
            End If
            ' Trace: 50 + 1.2 = 51.2. Y of 22 gives 50 + 15*1.2 = 68, and Y of 32 (T-1) gives 50 +
            ' 25*1.2 = 80.
            If (Y = 8 And T = 33) Then
                prms = 51.2
            End If
            If (Y = 9 And T = 33) Then
                prms = 52.4
            End If
            If (Y = 10 And T = 33) Then
                prms = 53.6
            End If
            If (Y = 11 And T = 33) Then
                prms = 54.8
            End If
            If (Y = 12 And T = 33) Then
                prms = 56
            End If
            If (Y = 13 And T = 33) Then
                prms = 57.2
            End If
            If (Y = 14 And T = 33) Then
                prms = 58.4
            End If
            If (Y = 15 And T = 33) Then
                prms = 59.6
            End If
            If (Y = 16 And T = 33) Then
                prms = 60.8
            End If
            If (Y = 17 And T = 33) Then
                prms = 62
            End If
            If (Y = 18 And T = 33) Then
                prms = 63.2
            End If
            If (Y = 19 And T = 33) Then
                prms = 64.4
            End If
            If (Y = 20 And T = 33) Then
                prms = 65.6
            End If
            If (Y = 21 And T = 33) Then
                prms = 66.8
            End If
            If (Y = 22 And T = 33) Then
                prms = 68
            End If
            If (Y = 23 And T = 33) Then
                prms = 69.2
            End If
            If (Y = 24 And T = 33) Then
                prms = 70.4
            End If
            If (Y = 25 And T = 33) Then
                prms = 71.6
            End If
            If (Y = 26 And T = 33) Then
                prms = 72.8
            End If
            If (Y = 27 And T = 33) Then
                prms = 74
            End If
            If (Y = 28 And T = 33) Then
                prms = 75.2
            End If
            If (Y = 29 And T = 33) Then
                prms = 76.4
            End If
            If (Y = 30 And T = 33) Then
                prms = 77.6
            End If
            If (Y = 31 And T = 33) Then
                prms = 78.8
            End If
            If (Y = 32 And T = 33) Then
                prms = 80
            End If
            If (Y = 33 And T = 33) Then
                prms = 80
            End If
            ' Row for T of 34: the step is 30/26 = 15/13, about 1.1538. The only exact interior
            ' entry is at Y of 20, where Y-7 = 13.
            If (Y = 1 And T = 34) Then
                prms = 0
            End If
            If (Y = 2 And T = 34) Then
                prms = 0
            End If
            If (Y = 3 And T = 34) Then
                prms = 30
            End If
            If (Y = 4 And T = 34) Then
                prms = 50
            End If
            If (Y = 5 And T = 34) Then
                prms = 50
            End If
            If (Y = 6 And T = 34) Then
                prms = 50
            End If
            If (Y = 7 And T = 34) Then
                prms = 50
            End If
            ' Trace: 50 + 1.1538 = 51.1538, stored as 51.15. Y of 20 gives 50 + 13*15/13 = 65
            ' exactly.
            If (Y = 8 And T = 34) Then
                prms = 51.15
            End If
            If (Y = 9 And T = 34) Then
                prms = 52.31
            End If
            If (Y = 10 And T = 34) Then
                prms = 53.46
            End If
            If (Y = 11 And T = 34) Then
                prms = 54.62
            End If
            If (Y = 12 And T = 34) Then
                prms = 55.77
            End If
            If (Y = 13 And T = 34) Then
                prms = 56.92
            End If
            If (Y = 14 And T = 34) Then
                prms = 58.08
            End If
            If (Y = 15 And T = 34) Then
                prms = 59.23
            End If
            If (Y = 16 And T = 34) Then
                prms = 60.38
            End If
            If (Y = 17 And T = 34) Then
                prms = 61.54
            End If
            If (Y = 18 And T = 34) Then
                prms = 62.69
            End If
            If (Y = 19 And T = 34) Then
                prms = 63.85
            End If
            If (Y = 20 And T = 34) Then
                prms = 65
            End If
            If (Y = 21 And T = 34) Then
                prms = 66.15
            End If
            If (Y = 22 And T = 34) Then
                prms = 67.31
            End If
            If (Y = 23 And T = 34) Then
                prms = 68.46
            End If
            If (Y = 24 And T = 34) Then
                prms = 69.62
            End If
            If (Y = 25 And T = 34) Then
                prms = 70.77
            End If
            If (Y = 26 And T = 34) Then
                prms = 71.92
            End If
            If (Y = 27 And T = 34) Then
                prms = 73.08
            End If
            If (Y = 28 And T = 34) Then
                prms = 74.23
            End If
            If (Y = 29 And T = 34) Then
                prms = 75.38
            End If
            If (Y = 30 And T = 34) Then
                prms = 76.54
            End If
            If (Y = 31 And T = 34) Then
                prms = 77.69
            End If
            If (Y = 32 And T = 34) Then
                prms = 78.85
            End If
            If (Y = 33 And T = 34) Then
                prms = 80
            End If
            If (Y = 34 And T = 34) Then
                prms = 80
            End If
            ' Row for T of 35, the largest T in the table. The step is 30/27 = 10/9, about 1.1111,
            ' the smallest step of any row, so each entry rises by about one unit per Y.
            If (Y = 1 And T = 35) Then
                prms = 0
            End If
            If (Y = 2 And T = 35) Then
                prms = 0
            End If
            If (Y = 3 And T = 35) Then
                prms = 30
            End If
            If (Y = 4 And T = 35) Then
                prms = 50
            End If
            If (Y = 5 And T = 35) Then
                prms = 50
            End If
            If (Y = 6 And T = 35) Then
                prms = 50
            End If
            If (Y = 7 And T = 35) Then
                prms = 50
            End If
            ' Trace: 50 + 10/9 = 51.111..., stored as 51.11. Y of 16 gives 50 + 9*10/9 = 60 and Y
            ' of 25 gives 70.
            If (Y = 8 And T = 35) Then
                prms = 51.11
            End If
            If (Y = 9 And T = 35) Then
                prms = 52.22
            End If
            If (Y = 10 And T = 35) Then
                prms = 53.33
            End If
            If (Y = 11 And T = 35) Then
                prms = 54.44
            End If
            If (Y = 12 And T = 35) Then
                prms = 55.56
            End If
            If (Y = 13 And T = 35) Then
                prms = 56.67
            End If
            If (Y = 14 And T = 35) Then
                prms = 57.78
            End If
            If (Y = 15 And T = 35) Then
                prms = 58.89
            End If
            If (Y = 16 And T = 35) Then
                prms = 60
            End If
            If (Y = 17 And T = 35) Then
                prms = 61.11
            End If
            If (Y = 18 And T = 35) Then
                prms = 62.22
            End If
            If (Y = 19 And T = 35) Then
                prms = 63.33
            End If
            If (Y = 20 And T = 35) Then
                prms = 64.44
            End If
            If (Y = 21 And T = 35) Then
                prms = 65.56
            End If
            If (Y = 22 And T = 35) Then
                prms = 66.67
            End If
            If (Y = 23 And T = 35) Then
                prms = 67.78
            End If
            If (Y = 24 And T = 35) Then
                prms = 68.89
            End If
            If (Y = 25 And T = 35) Then
                prms = 70
            End If
            If (Y = 26 And T = 35) Then
                prms = 71.11
            End If
            If (Y = 27 And T = 35) Then
                prms = 72.22
            End If
            If (Y = 28 And T = 35) Then
                prms = 73.33
            End If
            If (Y = 29 And T = 35) Then
                prms = 74.44
            End If
            If (Y = 30 And T = 35) Then
                prms = 75.56
            End If
            If (Y = 31 And T = 35) Then
                prms = 76.67
            End If
            If (Y = 32 And T = 35) Then
                prms = 77.78
            End If
            If (Y = 33 And T = 35) Then
                prms = 78.89
            End If
            ' Y of 34 is T-1: 50 + 27*10/9 = 80, which ends the climb for the last row.
            If (Y = 34 And T = 35) Then
                prms = 80
            End If
            If (Y = 35 And T = 35) Then
                prms = 80
            End If
            ' Reached on every call once all the blocks have run. A T above 35 or below 12, or a Y
            ' outside 1 to T, falls through with the starting 0.
            Return prms
        End Function

    End Class

End Module
