' Maps a pair of integers Y and T to a fixed Double by looking it up in a hard-coded ElseIf chain.
' The chain covers T from 15 to 35 and, for each T, every Y from 1 to T. Within each T block the
' values have the same shape: 0 for Y of 1 and 2, 30 for Y of 3, and 50 for Y of 4 through 7. From
' there the value climbs in a straight line, 50 + 30·(Y − 7)/(T − 8) rounded to two decimals,
' reaching 80 at Y = T − 1 and holding 80 at Y = T. Any pair outside that grid matches no branch
' and returns 0. The function is Shared and reads no state, so its result depends only on its two
' arguments and calls may come in any order.
Imports System.Data.SQLite
Imports System.Security.Cryptography

Partial Module perfectDBnew
    Partial Class PlanDB
        ''' <summary>
        ''' Y and T must both match a row exactly: there is no interpolation between rows and no
        ''' clamping to the nearest block. So T = 14, T = 36, a Y of zero or below, and any Y above
        ''' T all fall through to the 0 default. Each branch names a distinct (Y, T) pair, so the
        ''' order of the branches only changes how many tests run before a match, never the result.
        ''' </summary>
        Public Shared Function GSVofPrms815(ByVal Y As Integer, ByVal T As Integer) As Double
            ' A Double local starts at 0 in Visual Basic, and that is what is returned when no
            ' branch matches. An off-grid call such as Y = 0 or T = 40 therefore gives the same
            ' result as the genuine 0 rows at Y = 1 and Y = 2, and a caller cannot tell the two
            ' apart from the value alone.
            Dim GV As Double
            ' The Visual Basic And operator does not short-circuit, so each branch that is tested
            ' evaluates both integer comparisons. With plain integers this costs only time, and no
            ' side effects depend on it.
            If Y = 1 And T = 15 Then
                ' Y = 1 and Y = 2 give 0 in every block from T = 15 to T = 35; the first nonzero
                ' value in any block appears at Y = 3.
                GV = 0
            ElseIf Y = 2 And T = 15 Then
                GV = 0
            ElseIf Y = 3 And T = 15 Then
                ' Y = 3 is the only row valued 30 in each block. It is a jump from 0 and does not
                ' lie on the linear part that starts later.
                GV = 30
            ElseIf Y = 4 And T = 15 Then
                ' Y = 4 through 7 hold a flat 50 whatever T is. Y = 7 is the anchor point the
                ' linear rise is measured from, which is why the formula uses Y − 7.
                GV = 50
            ElseIf Y = 5 And T = 15 Then
                GV = 50
            ElseIf Y = 6 And T = 15 Then
                GV = 50
            ElseIf Y = 7 And T = 15 Then
                GV = 50
            ElseIf Y = 8 And T = 15 Then
                ' From Y = 8 on, the value is 50 + 30·(Y − 7)/(T − 8), rounded to two decimals.
                ' For T = 15 the step is 30/7 ≈ 4.2857, so Y = 8 gives 54.2857 → 54.29, and Y = 13
                ' gives 50 + 6·4.2857 = 75.714 → 75.71. Each row is rounded on its own, so the
                ' gaps between neighbours wander by 0.01, for example 4.29 and then 4.28.
                GV = 54.29
            ElseIf Y = 9 And T = 15 Then
                GV = 58.57
            ElseIf Y = 10 And T = 15 Then
                ' For a fixed Y above 7 the value falls as T grows, because the same 30-point rise
                ' is spread over T − 8 steps instead of fewer. Y = 10 gives 62.86 here at T = 15
                ' but only 53.33 in the T = 35 block.
                GV = 62.86
            ElseIf Y = 11 And T = 15 Then
                GV = 67.14
            ElseIf Y = 12 And T = 15 Then
                GV = 71.43
            ElseIf Y = 13 And T = 15 Then
                GV = 75.71
            ElseIf Y = 14 And T = 15 Then
                ' Y = T − 1 is where the line reaches its top: here 50 + 7·30/7 = 80 exactly, so
                ' this row needs no rounding.
                GV = 80
            ElseIf Y = 15 And T = 15 Then
                ' Y = T repeats 80 rather than rising further. The top two rows of every block are
                ' equal, so no row in the table exceeds 80.
                GV = 80

                '16
            ElseIf Y = 1 And T = 16 Then
                ' The T = 16 block restarts the same seven-row prefix (0, 0, 30, 50, 50, 50, 50).
                ' Only the rows from Y = 8 upward differ from one block to the next.
                GV = 0
            ElseIf Y = 2 And T = 16 Then
                GV = 0
            ElseIf Y = 3 And T = 16 Then
                GV = 30
            ElseIf Y = 4 And T = 16 Then
                GV = 50
            ElseIf Y = 5 And T = 16 Then
                GV = 50
            ElseIf Y = 6 And T = 16 Then
                GV = 50
            ElseIf Y = 7 And T = 16 Then
                GV = 50
            ElseIf Y = 8 And T = 16 Then
                ' T = 16: the step is 30/8 = 3.75 exactly, so every value in this block is exact
                ' to two decimals: 53.75, 57.5, and so on up to 76.25, with Y = 15 landing on 80.
                GV = 53.75
            ElseIf Y = 9 And T = 16 Then
                GV = 57.5
            ElseIf Y = 10 And T = 16 Then
                GV = 61.25
            ElseIf Y = 11 And T = 16 Then
                GV = 65
            ElseIf Y = 12 And T = 16 Then
                GV = 68.75
            ElseIf Y = 13 And T = 16 Then
                GV = 72.5
            ElseIf Y = 14 And T = 16 Then
                GV = 76.25
            ElseIf Y = 15 And T = 16 Then
                GV = 80
            ElseIf Y = 16 And T = 16 Then
                ' Every block has exactly T rows, one for each Y from 1 to T, so the T = 16 block
                ' ends with its 16th row. A pair such as Y = 17 with T = 16 is not in the table
                ' and returns 0.
                GV = 80

                '17
            ElseIf Y = 1 And T = 17 Then
                GV = 0
            ElseIf Y = 2 And T = 17 Then
                GV = 0
            ElseIf Y = 3 And T = 17 Then
                GV = 30
            ElseIf Y = 4 And T = 17 Then
                GV = 50
            ElseIf Y = 5 And T = 17 Then
                GV = 50
            ElseIf Y = 6 And T = 17 Then
                GV = 50
            ElseIf Y = 7 And T = 17 Then
                GV = 50
            ElseIf Y = 8 And T = 17 Then
                ' T = 17: the step is 30/9 = 3.333…, so values end in .33, .67 or .00 in turn. For
                ' example, Y = 12 gives 50 + 5·3.333 = 66.667 → 66.67, and Y = 13 gives exactly
                ' 70.
                GV = 53.33
            ElseIf Y = 9 And T = 17 Then
                GV = 56.67
            ElseIf Y = 10 And T = 17 Then
                GV = 60
            ElseIf Y = 11 And T = 17 Then
                GV = 63.33
            ElseIf Y = 12 And T = 17 Then
                GV = 66.67
            ElseIf Y = 13 And T = 17 Then
                GV = 70
            ElseIf Y = 14 And T = 17 Then
                GV = 73.33
            ElseIf Y = 15 And T = 17 Then
                GV = 76.67
            ElseIf Y = 16 And T = 17 Then
                GV = 80
            ElseIf Y = 17 And T = 17 Then
                GV = 80

                ' 18
            ElseIf Y = 1 And T = 18 Then
                GV = 0
            ElseIf Y = 2 And T = 18 Then
                GV = 0
            ElseIf Y = 3 And T = 18 Then
                GV = 30
            ElseIf Y = 4 And T = 18 Then
                GV = 50
            ElseIf Y = 5 And T = 18 Then
                GV = 50
            ElseIf Y = 6 And T = 18 Then
                GV = 50
            ElseIf Y = 7 And T = 18 Then
                GV = 50
            ElseIf Y = 8 And T = 18 Then
                ' T = 18: the step is 30/10 = 3, which gives whole numbers 53, 56 and so on up to
                ' 77 for Y = 8 to 16.
                GV = 53
            ElseIf Y = 9 And T = 18 Then
                GV = 56
            ElseIf Y = 10 And T = 18 Then
                GV = 59
            ElseIf Y = 11 And T = 18 Then
                GV = 62
            ElseIf Y = 12 And T = 18 Then
                GV = 65
            ElseIf Y = 13 And T = 18 Then
                GV = 68
            ElseIf Y = 14 And T = 18 Then
                GV = 71
            ElseIf Y = 15 And T = 18 Then
                GV = 74
            ElseIf Y = 16 And T = 18 Then
                GV = 77
            ElseIf Y = 17 And T = 18 Then
                ' Y = 17 is T − 1 in this block: Y = 16 stands at 50 + 9·3 = 77, and one more step
                ' of 3 gives 80.
                GV = 80
            ElseIf Y = 18 And T = 18 Then
                GV = 80

                ' 19
            ElseIf Y = 1 And T = 19 Then
                GV = 0
            ElseIf Y = 2 And T = 19 Then
                GV = 0
            ElseIf Y = 3 And T = 19 Then
                GV = 30
            ElseIf Y = 4 And T = 19 Then
                GV = 50
            ElseIf Y = 5 And T = 19 Then
                GV = 50
            ElseIf Y = 6 And T = 19 Then
                GV = 50
            ElseIf Y = 7 And T = 19 Then
                GV = 50
            ElseIf Y = 8 And T = 19 Then
                ' T = 19: the step is 30/11 ≈ 2.7273. Y = 9 gives 50 + 2·2.7273 = 55.4545 → 55.45,
                ' and Y = 17 gives 50 + 10·2.7273 = 77.27.
                GV = 52.73
            ElseIf Y = 9 And T = 19 Then
                GV = 55.45
            ElseIf Y = 10 And T = 19 Then
                GV = 58.18
            ElseIf Y = 11 And T = 19 Then
                GV = 60.91
            ElseIf Y = 12 And T = 19 Then
                GV = 63.64
            ElseIf Y = 13 And T = 19 Then
                GV = 66.36
            ElseIf Y = 14 And T = 19 Then
                GV = 69.09
            ElseIf Y = 15 And T = 19 Then
                GV = 71.82
            ElseIf Y = 16 And T = 19 Then
                GV = 74.55
            ElseIf Y = 17 And T = 19 Then
                GV = 77.27
            ElseIf Y = 18 And T = 19 Then
                GV = 80
            ElseIf Y = 19 And T = 19 Then
                GV = 80

                ' 20
            ElseIf Y = 1 And T = 20 Then
                GV = 0
            ElseIf Y = 2 And T = 20 Then
                GV = 0
            ElseIf Y = 3 And T = 20 Then
                GV = 30
            ElseIf Y = 4 And T = 20 Then
                GV = 50
            ElseIf Y = 5 And T = 20 Then
                GV = 50
            ElseIf Y = 6 And T = 20 Then
                GV = 50
            ElseIf Y = 7 And T = 20 Then
                GV = 50
            ElseIf Y = 8 And T = 20 Then
                ' T = 20: the step is 30/12 = 2.5, so Y = 8 through 18 run 52.5, 55 and so on up
                ' to 77.5 without any rounding.
                GV = 52.5
            ElseIf Y = 9 And T = 20 Then
                GV = 55
            ElseIf Y = 10 And T = 20 Then
                GV = 57.5
            ElseIf Y = 11 And T = 20 Then
                GV = 60
            ElseIf Y = 12 And T = 20 Then
                GV = 62.5
            ElseIf Y = 13 And T = 20 Then
                GV = 65
            ElseIf Y = 14 And T = 20 Then
                GV = 67.5
            ElseIf Y = 15 And T = 20 Then
                GV = 70
            ElseIf Y = 16 And T = 20 Then
                GV = 72.5
            ElseIf Y = 17 And T = 20 Then
                GV = 75
            ElseIf Y = 18 And T = 20 Then
                GV = 77.5
            ElseIf Y = 19 And T = 20 Then
                GV = 80
            ElseIf Y = 20 And T = 20 Then
                GV = 80

            ElseIf Y = 1 And T = 21 Then
                GV = 0
            ElseIf Y = 2 And T = 21 Then
                GV = 0
            ElseIf Y = 3 And T = 21 Then
                GV = 30
            ElseIf Y = 4 And T = 21 Then
                GV = 50
            ElseIf Y = 5 And T = 21 Then
                GV = 50
            ElseIf Y = 6 And T = 21 Then
                GV = 50
            ElseIf Y = 7 And T = 21 Then
                GV = 50
            ElseIf Y = 8 And T = 21 Then
                ' T = 21: the step is 30/13 ≈ 2.3077. Y = 8 gives 52.3077 → 52.31, and Y = 19
                ' gives 50 + 12·2.3077 = 77.69.
                GV = 52.31
            ElseIf Y = 9 And T = 21 Then
                GV = 54.62
            ElseIf Y = 10 And T = 21 Then
                GV = 56.92
            ElseIf Y = 11 And T = 21 Then
                GV = 59.23
            ElseIf Y = 12 And T = 21 Then
                GV = 61.54
            ElseIf Y = 13 And T = 21 Then
                GV = 63.85
            ElseIf Y = 14 And T = 21 Then
                GV = 66.15
            ElseIf Y = 15 And T = 21 Then
                GV = 68.46
            ElseIf Y = 16 And T = 21 Then
                GV = 70.77
            ElseIf Y = 17 And T = 21 Then
                GV = 73.08
            ElseIf Y = 18 And T = 21 Then
                GV = 75.38
            ElseIf Y = 19 And T = 21 Then
                GV = 77.69
            ElseIf Y = 20 And T = 21 Then
                GV = 80
            ElseIf Y = 21 And T = 21 Then
                ' The blocks for T = 15 to 20 hold 15 + 16 + 17 + 18 + 19 + 20 = 105 branches, and
                ' this block adds 21 more. A call with Y = 21 and T = 21 is therefore the 126th
                ' test in the chain.
                GV = 80

                ' 22
            ElseIf Y = 1 And T = 22 Then
                GV = 0
            ElseIf Y = 2 And T = 22 Then
                GV = 0
            ElseIf Y = 3 And T = 22 Then
                GV = 30
            ElseIf Y = 4 And T = 22 Then
                GV = 50
            ElseIf Y = 5 And T = 22 Then
                GV = 50
            ElseIf Y = 6 And T = 22 Then
                GV = 50
            ElseIf Y = 7 And T = 22 Then
                GV = 50
            ElseIf Y = 8 And T = 22 Then
                ' T = 22: the step is 30/14 ≈ 2.1429. Y = 14 gives 50 + 7·2.1429 = 65 exactly, the
                ' midpoint of the rise, and Y = 20 gives 77.857 → 77.86.
                GV = 52.14
            ElseIf Y = 9 And T = 22 Then
                GV = 54.29
            ElseIf Y = 10 And T = 22 Then
                GV = 56.43
            ElseIf Y = 11 And T = 22 Then
                GV = 58.57
            ElseIf Y = 12 And T = 22 Then
                GV = 60.71
            ElseIf Y = 13 And T = 22 Then
                GV = 62.86
            ElseIf Y = 14 And T = 22 Then
                GV = 65
            ElseIf Y = 15 And T = 22 Then
                GV = 67.14
            ElseIf Y = 16 And T = 22 Then
                GV = 69.29
            ElseIf Y = 17 And T = 22 Then
                GV = 71.43
            ElseIf Y = 18 And T = 22 Then
                GV = 73.57
            ElseIf Y = 19 And T = 22 Then
                GV = 75.71
            ElseIf Y = 20 And T = 22 Then
                GV = 77.86
            ElseIf Y = 21 And T = 22 Then
                GV = 80
            ElseIf Y = 22 And T = 22 Then
                GV = 80

                ' 23
            ElseIf Y = 1 And T = 23 Then
                GV = 0
            ElseIf Y = 2 And T = 23 Then
                GV = 0
            ElseIf Y = 3 And T = 23 Then
                GV = 30
            ElseIf Y = 4 And T = 23 Then
                GV = 50
            ElseIf Y = 5 And T = 23 Then
                GV = 50
            ElseIf Y = 6 And T = 23 Then
                GV = 50
            ElseIf Y = 7 And T = 23 Then
                GV = 50
            ElseIf Y = 8 And T = 23 Then
                ' T = 23: the step is 30/15 = 2, which gives even whole numbers from 52 to 78 for
                ' Y = 8 to 21.
                GV = 52
            ElseIf Y = 9 And T = 23 Then
                GV = 54
            ElseIf Y = 10 And T = 23 Then
                GV = 56
            ElseIf Y = 11 And T = 23 Then
                GV = 58
            ElseIf Y = 12 And T = 23 Then
                GV = 60
            ElseIf Y = 13 And T = 23 Then
                GV = 62
            ElseIf Y = 14 And T = 23 Then
                GV = 64
            ElseIf Y = 15 And T = 23 Then
                GV = 66
            ElseIf Y = 16 And T = 23 Then
                GV = 68
            ElseIf Y = 17 And T = 23 Then
                GV = 70
            ElseIf Y = 18 And T = 23 Then
                GV = 72
            ElseIf Y = 19 And T = 23 Then
                GV = 74
            ElseIf Y = 20 And T = 23 Then
                GV = 76
            ElseIf Y = 21 And T = 23 Then
                GV = 78
            ElseIf Y = 22 And T = 23 Then
                GV = 80
            ElseIf Y = 23 And T = 23 Then
                GV = 80

                ' 24
            ElseIf Y = 1 And T = 24 Then
                GV = 0
            ElseIf Y = 2 And T = 24 Then
                GV = 0
            ElseIf Y = 3 And T = 24 Then
                GV = 30
            ElseIf Y = 4 And T = 24 Then
                GV = 50
            ElseIf Y = 5 And T = 24 Then
                GV = 50
            ElseIf Y = 6 And T = 24 Then
                GV = 50
            ElseIf Y = 7 And T = 24 Then
                GV = 50
            ElseIf Y = 8 And T = 24 Then
                ' T = 24: the step is 30/16 = 1.875, so every odd offset from Y = 7 has an exact 5
                ' in the third decimal (51.875, 55.625, … 78.125). The table rounds each of these
                ' halves up, giving 51.88, 55.63, 59.38, 63.13, 66.88, 70.63, 74.38 and 78.13.
                GV = 51.88
            ElseIf Y = 9 And T = 24 Then
                GV = 53.75
            ElseIf Y = 10 And T = 24 Then
                ' Math.Round uses MidpointRounding.ToEven by default, which would turn 55.625,
                ' 63.125, 70.625 and 78.125 into 55.62, 63.12, 70.62 and 78.12. Those values
                ' differ from the stored 55.63, 63.13, 70.63 and 78.13, so only
                ' MidpointRounding.AwayFromZero reproduces this block from the formula.
                GV = 55.63
            ElseIf Y = 11 And T = 24 Then
                GV = 57.5
            ElseIf Y = 12 And T = 24 Then
                GV = 59.38
            ElseIf Y = 13 And T = 24 Then
                GV = 61.25
            ElseIf Y = 14 And T = 24 Then
                GV = 63.13
            ElseIf Y = 15 And T = 24 Then
                GV = 65
            ElseIf Y = 16 And T = 24 Then
                GV = 66.88
            ElseIf Y = 17 And T = 24 Then
                GV = 68.75
            ElseIf Y = 18 And T = 24 Then
                GV = 70.63
            ElseIf Y = 19 And T = 24 Then
                GV = 72.5
            ElseIf Y = 20 And T = 24 Then
                GV = 74.38
            ElseIf Y = 21 And T = 24 Then
                GV = 76.25
            ElseIf Y = 22 And T = 24 Then
                GV = 78.13
            ElseIf Y = 23 And T = 24 Then
                GV = 80
            ElseIf Y = 24 And T = 24 Then
                GV = 80

                ' 25
            ElseIf Y = 1 And T = 25 Then
                GV = 0
            ElseIf Y = 2 And T = 25 Then
                GV = 0
            ElseIf Y = 3 And T = 25 Then
                GV = 30
            ElseIf Y = 4 And T = 25 Then
                GV = 50
            ElseIf Y = 5 And T = 25 Then
                GV = 50
            ElseIf Y = 6 And T = 25 Then
                GV = 50
            ElseIf Y = 7 And T = 25 Then
                GV = 50
            ElseIf Y = 8 And T = 25 Then
                ' T = 25: the step is 30/17 ≈ 1.7647. Y = 8 gives 51.7647 → 51.76, and Y = 23
                ' gives 50 + 16·1.7647 = 78.235 → 78.24.
                GV = 51.76
            ElseIf Y = 9 And T = 25 Then
                GV = 53.53
            ElseIf Y = 10 And T = 25 Then
                GV = 55.29
            ElseIf Y = 11 And T = 25 Then
                GV = 57.06
            ElseIf Y = 12 And T = 25 Then
                GV = 58.82
            ElseIf Y = 13 And T = 25 Then
                GV = 60.59
            ElseIf Y = 14 And T = 25 Then
                GV = 62.35
            ElseIf Y = 15 And T = 25 Then
                GV = 64.12
            ElseIf Y = 16 And T = 25 Then
                GV = 65.88
            ElseIf Y = 17 And T = 25 Then
                GV = 67.65
            ElseIf Y = 18 And T = 25 Then
                GV = 69.41
            ElseIf Y = 19 And T = 25 Then
                GV = 71.18
            ElseIf Y = 20 And T = 25 Then
                GV = 72.94
            ElseIf Y = 21 And T = 25 Then
                GV = 74.71
            ElseIf Y = 22 And T = 25 Then
                GV = 76.47
            ElseIf Y = 23 And T = 25 Then
                GV = 78.24
            ElseIf Y = 24 And T = 25 Then
                ' Y = 24 is T − 1: 50 + 17·30/17 is exactly 80, even though every row between Y =
                ' 8 and 23 carries rounding.
                GV = 80
            ElseIf Y = 25 And T = 25 Then
                GV = 80

                ' 26
            ElseIf Y = 1 And T = 26 Then
                GV = 0
            ElseIf Y = 2 And T = 26 Then
                GV = 0
            ElseIf Y = 3 And T = 26 Then
                GV = 30
            ElseIf Y = 4 And T = 26 Then
                GV = 50
            ElseIf Y = 5 And T = 26 Then
                GV = 50
            ElseIf Y = 6 And T = 26 Then
                GV = 50
            ElseIf Y = 7 And T = 26 Then
                GV = 50
            ElseIf Y = 8 And T = 26 Then
                ' T = 26: the step is 30/18 ≈ 1.6667, and three steps add exactly 5. So every
                ' third row from Y = 10 is a whole number: 55, 60, 65, 70 and 75, with 80 at Y =
                ' 25.
                GV = 51.67
            ElseIf Y = 9 And T = 26 Then
                GV = 53.33
            ElseIf Y = 10 And T = 26 Then
                GV = 55
            ElseIf Y = 11 And T = 26 Then
                GV = 56.67
            ElseIf Y = 12 And T = 26 Then
                GV = 58.33
            ElseIf Y = 13 And T = 26 Then
                GV = 60
            ElseIf Y = 14 And T = 26 Then
                GV = 61.67
            ElseIf Y = 15 And T = 26 Then
                GV = 63.33
            ElseIf Y = 16 And T = 26 Then
                GV = 65
            ElseIf Y = 17 And T = 26 Then
                GV = 66.67
            ElseIf Y = 18 And T = 26 Then
                GV = 68.33
            ElseIf Y = 19 And T = 26 Then
                GV = 70
            ElseIf Y = 20 And T = 26 Then
                GV = 71.67
            ElseIf Y = 21 And T = 26 Then
                GV = 73.33
            ElseIf Y = 22 And T = 26 Then
                GV = 75
            ElseIf Y = 23 And T = 26 Then
                GV = 76.67
            ElseIf Y = 24 And T = 26 Then
                GV = 78.33
            ElseIf Y = 25 And T = 26 Then
                GV = 80
            ElseIf Y = 26 And T = 26 Then
                GV = 80

                ' 27
            ElseIf Y = 1 And T = 27 Then
                GV = 0
            ElseIf Y = 2 And T = 27 Then
                GV = 0
            ElseIf Y = 3 And T = 27 Then
                GV = 30
            ElseIf Y = 4 And T = 27 Then
                GV = 50
            ElseIf Y = 5 And T = 27 Then
                GV = 50
            ElseIf Y = 6 And T = 27 Then
                GV = 50
            ElseIf Y = 7 And T = 27 Then
                GV = 50
            ElseIf Y = 8 And T = 27 Then
                ' T = 27: the step is 30/19 ≈ 1.5789. Y = 8 gives 51.58, and Y = 25 gives 50 +
                ' 18·1.5789 = 78.42.
                GV = 51.58
            ElseIf Y = 9 And T = 27 Then
                GV = 53.16
            ElseIf Y = 10 And T = 27 Then
                GV = 54.74
            ElseIf Y = 11 And T = 27 Then
                GV = 56.32
            ElseIf Y = 12 And T = 27 Then
                GV = 57.89
            ElseIf Y = 13 And T = 27 Then
                GV = 59.47
            ElseIf Y = 14 And T = 27 Then
                GV = 61.05
            ElseIf Y = 15 And T = 27 Then
                GV = 62.63
            ElseIf Y = 16 And T = 27 Then
                GV = 64.21
            ElseIf Y = 17 And T = 27 Then
                GV = 65.79
            ElseIf Y = 18 And T = 27 Then
                GV = 67.37
            ElseIf Y = 19 And T = 27 Then
                GV = 68.95
            ElseIf Y = 20 And T = 27 Then
                GV = 70.53
            ElseIf Y = 21 And T = 27 Then
                GV = 72.11
            ElseIf Y = 22 And T = 27 Then
                GV = 73.68
            ElseIf Y = 23 And T = 27 Then
                GV = 75.26
            ElseIf Y = 24 And T = 27 Then
                GV = 76.84
            ElseIf Y = 25 And T = 27 Then
                GV = 78.42
            ElseIf Y = 26 And T = 27 Then
                GV = 80
            ElseIf Y = 27 And T = 27 Then
                GV = 80

                'Y=28

            ElseIf Y = 1 And T = 28 Then
                GV = 0
            ElseIf Y = 2 And T = 28 Then
                GV = 0
            ElseIf Y = 3 And T = 28 Then
                GV = 30
            ElseIf Y = 4 And T = 28 Then
                GV = 50
            ElseIf Y = 5 And T = 28 Then
                GV = 50
            ElseIf Y = 6 And T = 28 Then
                GV = 50
            ElseIf Y = 7 And T = 28 Then
                GV = 50
            ElseIf Y = 8 And T = 28 Then
                ' T = 28: the step is 30/20 = 1.5, so Y = 8 to 26 run from 51.5 to 78.5 in exact
                ' half-unit steps.
                GV = 51.5
            ElseIf Y = 9 And T = 28 Then
                GV = 53
            ElseIf Y = 10 And T = 28 Then
                GV = 54.5
            ElseIf Y = 11 And T = 28 Then
                GV = 56
            ElseIf Y = 12 And T = 28 Then
                GV = 57.5
            ElseIf Y = 13 And T = 28 Then
                GV = 59
            ElseIf Y = 14 And T = 28 Then
                GV = 60.5
            ElseIf Y = 15 And T = 28 Then
                GV = 62
            ElseIf Y = 16 And T = 28 Then
                GV = 63.5
            ElseIf Y = 17 And T = 28 Then
                GV = 65
            ElseIf Y = 18 And T = 28 Then
                GV = 66.5
            ElseIf Y = 19 And T = 28 Then
                GV = 68
            ElseIf Y = 20 And T = 28 Then
                GV = 69.5
            ElseIf Y = 21 And T = 28 Then
                GV = 71
            ElseIf Y = 22 And T = 28 Then
                GV = 72.5
            ElseIf Y = 23 And T = 28 Then
                GV = 74
            ElseIf Y = 24 And T = 28 Then
                GV = 75.5
            ElseIf Y = 25 And T = 28 Then
                GV = 77
            ElseIf Y = 26 And T = 28 Then
                GV = 78.5
            ElseIf Y = 27 And T = 28 Then
                GV = 80
            ElseIf Y = 28 And T = 28 Then
                GV = 80

                ' Y=29

            ElseIf Y = 1 And T = 29 Then
                GV = 0
            ElseIf Y = 2 And T = 29 Then
                GV = 0
            ElseIf Y = 3 And T = 29 Then
                GV = 30
            ElseIf Y = 4 And T = 29 Then
                GV = 50
            ElseIf Y = 5 And T = 29 Then
                GV = 50
            ElseIf Y = 6 And T = 29 Then
                GV = 50
            ElseIf Y = 7 And T = 29 Then
                GV = 50
            ElseIf Y = 8 And T = 29 Then
                ' T = 29: the step is 30/21 ≈ 1.4286, and seven steps add exactly 10. So Y = 14
                ' and Y = 21 land on 60 and 70, while Y = 8 gives 51.43.
                GV = 51.43
            ElseIf Y = 9 And T = 29 Then
                GV = 52.86
            ElseIf Y = 10 And T = 29 Then
                GV = 54.29
            ElseIf Y = 11 And T = 29 Then
                GV = 55.71
            ElseIf Y = 12 And T = 29 Then
                GV = 57.14
            ElseIf Y = 13 And T = 29 Then
                GV = 58.57
            ElseIf Y = 14 And T = 29 Then
                GV = 60
            ElseIf Y = 15 And T = 29 Then
                GV = 61.43
            ElseIf Y = 16 And T = 29 Then
                GV = 62.86
            ElseIf Y = 17 And T = 29 Then
                GV = 64.29
            ElseIf Y = 18 And T = 29 Then
                GV = 65.71
            ElseIf Y = 19 And T = 29 Then
                GV = 67.14
            ElseIf Y = 20 And T = 29 Then
                GV = 68.57
            ElseIf Y = 21 And T = 29 Then
                GV = 70
            ElseIf Y = 22 And T = 29 Then
                GV = 71.43
            ElseIf Y = 23 And T = 29 Then
                GV = 72.86
            ElseIf Y = 24 And T = 29 Then
                GV = 74.29
            ElseIf Y = 25 And T = 29 Then
                GV = 75.71
            ElseIf Y = 26 And T = 29 Then
                GV = 77.14
            ElseIf Y = 27 And T = 29 Then
                GV = 78.57
            ElseIf Y = 28 And T = 29 Then
                GV = 80
            ElseIf Y = 29 And T = 29 Then
                GV = 80

                ' Y=30

            ElseIf Y = 1 And T = 30 Then
                GV = 0
            ElseIf Y = 2 And T = 30 Then
                GV = 0
            ElseIf Y = 3 And T = 30 Then
                GV = 30
            ElseIf Y = 4 And T = 30 Then
                GV = 50
            ElseIf Y = 5 And T = 30 Then
                GV = 50
            ElseIf Y = 6 And T = 30 Then
                GV = 50
            ElseIf Y = 7 And T = 30 Then
                GV = 50
            ElseIf Y = 8 And T = 30 Then
                ' T = 30: the step is 30/22 ≈ 1.3636, and eleven steps add exactly 15. So Y = 18
                ' gives 65, and Y = 28 gives 50 + 21·1.3636 = 78.64.
                GV = 51.36
            ElseIf Y = 9 And T = 30 Then
                GV = 52.73
            ElseIf Y = 10 And T = 30 Then
                GV = 54.09
            ElseIf Y = 11 And T = 30 Then
                GV = 55.45
            ElseIf Y = 12 And T = 30 Then
                GV = 56.82
            ElseIf Y = 13 And T = 30 Then
                GV = 58.18
            ElseIf Y = 14 And T = 30 Then
                GV = 59.55
            ElseIf Y = 15 And T = 30 Then
                GV = 60.91
            ElseIf Y = 16 And T = 30 Then
                GV = 62.27
            ElseIf Y = 17 And T = 30 Then
                GV = 63.64
            ElseIf Y = 18 And T = 30 Then
                GV = 65
            ElseIf Y = 19 And T = 30 Then
                GV = 66.36
            ElseIf Y = 20 And T = 30 Then
                GV = 67.73
            ElseIf Y = 21 And T = 30 Then
                GV = 69.09
            ElseIf Y = 22 And T = 30 Then
                GV = 70.45
            ElseIf Y = 23 And T = 30 Then
                GV = 71.82
            ElseIf Y = 24 And T = 30 Then
                GV = 73.18
            ElseIf Y = 25 And T = 30 Then
                GV = 74.55
            ElseIf Y = 26 And T = 30 Then
                GV = 75.91
            ElseIf Y = 27 And T = 30 Then
                GV = 77.27
            ElseIf Y = 28 And T = 30 Then
                GV = 78.64
            ElseIf Y = 29 And T = 30 Then
                GV = 80
            ElseIf Y = 30 And T = 30 Then
                GV = 80

                ' Y=31

            ElseIf Y = 1 And T = 31 Then
                GV = 0
            ElseIf Y = 2 And T = 31 Then
                GV = 0
            ElseIf Y = 3 And T = 31 Then
                GV = 30
            ElseIf Y = 4 And T = 31 Then
                GV = 50
            ElseIf Y = 5 And T = 31 Then
                GV = 50
            ElseIf Y = 6 And T = 31 Then
                GV = 50
            ElseIf Y = 7 And T = 31 Then
                GV = 50
            ElseIf Y = 8 And T = 31 Then
                ' T = 31: the step is 30/23 ≈ 1.3043. Y = 8 gives 51.3043, written as 51.3 because
                ' the trailing zero of 51.30 is dropped. Y = 29 gives 78.696 → 78.7.
                GV = 51.3
            ElseIf Y = 9 And T = 31 Then
                GV = 52.61
            ElseIf Y = 10 And T = 31 Then
                GV = 53.91
            ElseIf Y = 11 And T = 31 Then
                GV = 55.22
            ElseIf Y = 12 And T = 31 Then
                GV = 56.52
            ElseIf Y = 13 And T = 31 Then
                GV = 57.83
            ElseIf Y = 14 And T = 31 Then
                GV = 59.13
            ElseIf Y = 15 And T = 31 Then
                GV = 60.43
            ElseIf Y = 16 And T = 31 Then
                GV = 61.74
            ElseIf Y = 17 And T = 31 Then
                GV = 63.04
            ElseIf Y = 18 And T = 31 Then
                GV = 64.35
            ElseIf Y = 19 And T = 31 Then
                GV = 65.65
            ElseIf Y = 20 And T = 31 Then
                GV = 66.96
            ElseIf Y = 21 And T = 31 Then
                GV = 68.26
            ElseIf Y = 22 And T = 31 Then
                GV = 69.57
            ElseIf Y = 23 And T = 31 Then
                GV = 70.87
            ElseIf Y = 24 And T = 31 Then
                GV = 72.17
            ElseIf Y = 25 And T = 31 Then
                GV = 73.48
            ElseIf Y = 26 And T = 31 Then
                GV = 74.78
            ElseIf Y = 27 And T = 31 Then
                GV = 76.09
            ElseIf Y = 28 And T = 31 Then
                GV = 77.39
            ElseIf Y = 29 And T = 31 Then
                GV = 78.7
            ElseIf Y = 30 And T = 31 Then
                GV = 80
            ElseIf Y = 31 And T = 31 Then
                GV = 80

                ' Y=32

            ElseIf Y = 1 And T = 32 Then
                GV = 0
            ElseIf Y = 2 And T = 32 Then
                GV = 0
            ElseIf Y = 3 And T = 32 Then
                GV = 30
            ElseIf Y = 4 And T = 32 Then
                GV = 50
            ElseIf Y = 5 And T = 32 Then
                GV = 50
            ElseIf Y = 6 And T = 32 Then
                GV = 50
            ElseIf Y = 7 And T = 32 Then
                GV = 50
            ElseIf Y = 8 And T = 32 Then
                ' T = 32: the step is 30/24 = 1.25, so the rise from Y = 8 to Y = 30 is exact:
                ' 51.25, 52.5 and so on up to 78.75.
                GV = 51.25
            ElseIf Y = 9 And T = 32 Then
                GV = 52.5
            ElseIf Y = 10 And T = 32 Then
                GV = 53.75
            ElseIf Y = 11 And T = 32 Then
                GV = 55
            ElseIf Y = 12 And T = 32 Then
                GV = 56.25
            ElseIf Y = 13 And T = 32 Then
                GV = 57.5
            ElseIf Y = 14 And T = 32 Then
                GV = 58.75
            ElseIf Y = 15 And T = 32 Then
                GV = 60
            ElseIf Y = 16 And T = 32 Then
                GV = 61.25
            ElseIf Y = 17 And T = 32 Then
                GV = 62.5
            ElseIf Y = 18 And T = 32 Then
                GV = 63.75
            ElseIf Y = 19 And T = 32 Then
                GV = 65
            ElseIf Y = 20 And T = 32 Then
                GV = 66.25
            ElseIf Y = 21 And T = 32 Then
                GV = 67.5
            ElseIf Y = 22 And T = 32 Then
                GV = 68.75
            ElseIf Y = 23 And T = 32 Then
                GV = 70
            ElseIf Y = 24 And T = 32 Then
                GV = 71.25
            ElseIf Y = 25 And T = 32 Then
                GV = 72.5
            ElseIf Y = 26 And T = 32 Then
                GV = 73.75
            ElseIf Y = 27 And T = 32 Then
                GV = 75
            ElseIf Y = 28 And T = 32 Then
                GV = 76.25
            ElseIf Y = 29 And T = 32 Then
                GV = 77.5
            ElseIf Y = 30 And T = 32 Then
                GV = 78.75
            ElseIf Y = 31 And T = 32 Then
                GV = 80
            ElseIf Y = 32 And T = 32 Then
                GV = 80

                ' Y=33

            ElseIf Y = 1 And T = 33 Then
                GV = 0
            ElseIf Y = 2 And T = 33 Then
                GV = 0
            ElseIf Y = 3 And T = 33 Then
                GV = 30
            ElseIf Y = 4 And T = 33 Then
                GV = 50
            ElseIf Y = 5 And T = 33 Then
                GV = 50
            ElseIf Y = 6 And T = 33 Then
                GV = 50
            ElseIf Y = 7 And T = 33 Then
                GV = 50
            ElseIf Y = 8 And T = 33 Then
                ' T = 33: the step is 30/25 = 1.2, so Y = 8 to 31 run from 51.2 to 78.8. Every
                ' fifth row (Y = 12, 17, 22, 27) is a whole number: 56, 62, 68 and 74.
                GV = 51.2
            ElseIf Y = 9 And T = 33 Then
                GV = 52.4
            ElseIf Y = 10 And T = 33 Then
                GV = 53.6
            ElseIf Y = 11 And T = 33 Then
                GV = 54.8
            ElseIf Y = 12 And T = 33 Then
                GV = 56
            ElseIf Y = 13 And T = 33 Then
                GV = 57.2
            ElseIf Y = 14 And T = 33 Then
                GV = 58.4
            ElseIf Y = 15 And T = 33 Then
                GV = 59.6
            ElseIf Y = 16 And T = 33 Then
                GV = 60.8
            ElseIf Y = 17 And T = 33 Then
                GV = 62
            ElseIf Y = 18 And T = 33 Then
                GV = 63.2
            ElseIf Y = 19 And T = 33 Then
                GV = 64.4
            ElseIf Y = 20 And T = 33 Then
                GV = 65.6
            ElseIf Y = 21 And T = 33 Then
                GV = 66.8
            ElseIf Y = 22 And T = 33 Then
                GV = 68
            ElseIf Y = 23 And T = 33 Then
                GV = 69.2
            ElseIf Y = 24 And T = 33 Then
                GV = 70.4
            ElseIf Y = 25 And T = 33 Then
                GV = 71.6
            ElseIf Y = 26 And T = 33 Then
                GV = 72.8
            ElseIf Y = 27 And T = 33 Then
                GV = 74
            ElseIf Y = 28 And T = 33 Then
                GV = 75.2
            ElseIf Y = 29 And T = 33 Then
                GV = 76.4
            ElseIf Y = 30 And T = 33 Then
                GV = 77.6
            ElseIf Y = 31 And T = 33 Then
                GV = 78.8
            ElseIf Y = 32 And T = 33 Then
                GV = 80
            ElseIf Y = 33 And T = 33 Then
                GV = 80

                ' Y=34

            ElseIf Y = 1 And T = 34 Then
                GV = 0
            ElseIf Y = 2 And T = 34 Then
                GV = 0
            ElseIf Y = 3 And T = 34 Then
                GV = 30
            ElseIf Y = 4 And T = 34 Then
                GV = 50
            ElseIf Y = 5 And T = 34 Then
                GV = 50
            ElseIf Y = 6 And T = 34 Then
                GV = 50
            ElseIf Y = 7 And T = 34 Then
                GV = 50
            ElseIf Y = 8 And T = 34 Then
                ' T = 34: the step is 30/26 ≈ 1.1538, and thirteen steps add exactly 15. So Y = 20
                ' gives 65, and Y = 32 gives 50 + 25·1.1538 = 78.85.
                GV = 51.15
            ElseIf Y = 9 And T = 34 Then
                GV = 52.31
            ElseIf Y = 10 And T = 34 Then
                GV = 53.46
            ElseIf Y = 11 And T = 34 Then
                GV = 54.62
            ElseIf Y = 12 And T = 34 Then
                GV = 55.77
            ElseIf Y = 13 And T = 34 Then
                GV = 56.92
            ElseIf Y = 14 And T = 34 Then
                GV = 58.08
            ElseIf Y = 15 And T = 34 Then
                GV = 59.23
            ElseIf Y = 16 And T = 34 Then
                GV = 60.38
            ElseIf Y = 17 And T = 34 Then
                GV = 61.54
            ElseIf Y = 18 And T = 34 Then
                GV = 62.69
            ElseIf Y = 19 And T = 34 Then
                GV = 63.85
            ElseIf Y = 20 And T = 34 Then
                GV = 65
            ElseIf Y = 21 And T = 34 Then
                GV = 66.15
            ElseIf Y = 22 And T = 34 Then
                GV = 67.31
            ElseIf Y = 23 And T = 34 Then
                GV = 68.46
            ElseIf Y = 24 And T = 34 Then
                GV = 69.62
            ElseIf Y = 25 And T = 34 Then
                GV = 70.77
            ElseIf Y = 26 And T = 34 Then
                GV = 71.92
            ElseIf Y = 27 And T = 34 Then
                GV = 73.08
            ElseIf Y = 28 And T = 34 Then
                GV = 74.23
            ElseIf Y = 29 And T = 34 Then
                GV = 75.38
            ElseIf Y = 30 And T = 34 Then
                GV = 76.54
            ElseIf Y = 31 And T = 34 Then
                GV = 77.69
            ElseIf Y = 32 And T = 34 Then
                GV = 78.85
            ElseIf Y = 33 And T = 34 Then
                GV = 80
            ElseIf Y = 34 And T = 34 Then
                GV = 80

                ' Y=35

            ElseIf Y = 1 And T = 35 Then
                GV = 0
            ElseIf Y = 2 And T = 35 Then
                GV = 0
            ElseIf Y = 3 And T = 35 Then
                GV = 30
            ElseIf Y = 4 And T = 35 Then
                GV = 50
            ElseIf Y = 5 And T = 35 Then
                GV = 50
            ElseIf Y = 6 And T = 35 Then
                GV = 50
            ElseIf Y = 7 And T = 35 Then
                GV = 50
            ElseIf Y = 8 And T = 35 Then
                ' T = 35: the step is 30/27 ≈ 1.1111, the smallest step in the table. Nine steps
                ' add exactly 10, so Y = 16 and Y = 25 give 60 and 70.
                GV = 51.11
            ElseIf Y = 9 And T = 35 Then
                GV = 52.22
            ElseIf Y = 10 And T = 35 Then
                GV = 53.33
            ElseIf Y = 11 And T = 35 Then
                GV = 54.44
            ElseIf Y = 12 And T = 35 Then
                GV = 55.56
            ElseIf Y = 13 And T = 35 Then
                GV = 56.67
            ElseIf Y = 14 And T = 35 Then
                GV = 57.78
            ElseIf Y = 15 And T = 35 Then
                GV = 58.89
            ElseIf Y = 16 And T = 35 Then
                GV = 60
            ElseIf Y = 17 And T = 35 Then
                GV = 61.11
            ElseIf Y = 18 And T = 35 Then
                GV = 62.22
            ElseIf Y = 19 And T = 35 Then
                GV = 63.33
            ElseIf Y = 20 And T = 35 Then
                GV = 64.44
            ElseIf Y = 21 And T = 35 Then
                GV = 65.56
            ElseIf Y = 22 And T = 35 Then
                GV = 66.67
            ElseIf Y = 23 And T = 35 Then
                GV = 67.78
            ElseIf Y = 24 And T = 35 Then
                GV = 68.89
            ElseIf Y = 25 And T = 35 Then
                GV = 70
            ElseIf Y = 26 And T = 35 Then
                GV = 71.11
            ElseIf Y = 27 And T = 35 Then
                GV = 72.22
            ElseIf Y = 28 And T = 35 Then
                GV = 73.33
            ElseIf Y = 29 And T = 35 Then
                GV = 74.44
            ElseIf Y = 30 And T = 35 Then
                GV = 75.56
            ElseIf Y = 31 And T = 35 Then
                GV = 76.67
            ElseIf Y = 32 And T = 35 Then
                GV = 77.78
            ElseIf Y = 33 And T = 35 Then
                GV = 78.89
            ElseIf Y = 34 And T = 35 Then
                ' T = 35 is the last block. Any T above 35 matches nothing and falls through to 0,
                ' even for Y = 3 or Y = T, whose values are otherwise the same in every block.
                GV = 80
            ElseIf Y = 35 And T = 35 Then
                ' (35, 35) is the last branch: 15 + 16 + … + 35 = 525 branches in all. This pair,
                ' and every off-grid pair, is tested against the whole chain before the If ends.
                GV = 80

            End If

            ' GV holds either the matched table value or its initial 0; nothing is rounded or
            ' scaled on the way out. Callers receive the two-decimal literal as a Double, and a
            ' value such as 54.29 has no exact binary form, so exact equality tests on the result
            ' can miss.
            Return GV
        End Function


    End Class
End Module
