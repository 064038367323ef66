' Maps an integer pair (Y, D) to a fixed Double by testing every tabulated pair in turn and
' assigning the function's return variable when one matches. The table covers D from 21 to 35 and
' Y from 1 to 35, and every D block has the same shape: 0 for Y of 1 and 2, then 30 at Y 3, then
' 50 from Y 4 to 7, then a straight climb to 80 at Y = D - 1, then 80 again at Y = D, and 0 after
' that. No state is shared and no other method is called, so calls can come in any order. Any pair
' the table does not list, such as D below 21 or above 35, or Y below 1 or above 35, leaves the
' return variable at the Double default of 0.
Partial Module perfectDBnew
    Partial Friend NotInheritable Class PlanDB

        ' ########################################
        Public Shared Function GetSVofPremiums818(Y As Integer, D As Integer) As Double
            ' Calculates the Required Premiums for Perfect 818 (UW) Policy

            If Y = 1 And D = 21 Then GetSVofPremiums818 = 0
            ' Y 1 and Y 2 give 0 in every block, the same value an unlisted pair returns.
            If Y = 2 And D = 21 Then GetSVofPremiums818 = 0
            ' Y 3 is the first nonzero row in every block, and its value of 30 does not depend on
            ' D.
            If Y = 3 And D = 21 Then GetSVofPremiums818 = 30
            ' Every block holds 50 flat for Y 4 through 7. Y 7 is the base that the ramp below
            ' climbs from.
            If Y = 4 And D = 21 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 21 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 21 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 21 Then GetSVofPremiums818 = 50
            ' From Y 8 to Y = D - 1, the value is 50 + (Y - 7) * 30 / (D - 8), rounded to two
            ' decimals. For D = 21, the step is 30 / 13 ≈ 2.3077, so Y 8 gives 52.3077, stored as
            ' 52.31. Each literal is rounded on its own, so gaps between rows are 2.31 or 2.30
            ' (52.31, 54.62, 56.92) and no rounding error builds up along the ramp.
            If Y = 8 And D = 21 Then GetSVofPremiums818 = 52.31
            If Y = 9 And D = 21 Then GetSVofPremiums818 = 54.62
            If Y = 10 And D = 21 Then GetSVofPremiums818 = 56.92
            If Y = 11 And D = 21 Then GetSVofPremiums818 = 59.23
            If Y = 12 And D = 21 Then GetSVofPremiums818 = 61.54
            If Y = 13 And D = 21 Then GetSVofPremiums818 = 63.85
            ' Worked check: Y 14 gives 50 + 7 * 30 / 13 = 66.1538, stored as 66.15.
            If Y = 14 And D = 21 Then GetSVofPremiums818 = 66.15
            If Y = 15 And D = 21 Then GetSVofPremiums818 = 68.46
            If Y = 16 And D = 21 Then GetSVofPremiums818 = 70.77
            If Y = 17 And D = 21 Then GetSVofPremiums818 = 73.08
            If Y = 18 And D = 21 Then GetSVofPremiums818 = 75.38
            If Y = 19 And D = 21 Then GetSVofPremiums818 = 77.69
            ' The ramp reaches exactly 80 at Y = D - 1: for D = 21, Y 20 gives 50 + 13 * 30 / 13 =
            ' 80.
            If Y = 20 And D = 21 Then GetSVofPremiums818 = 80
            ' Y = D repeats 80, so each block's nonzero run ends with two rows of 80.
            If Y = 21 And D = 21 Then GetSVofPremiums818 = 80
            ' Past Y = D, each block lists explicit zeros up to Y 35. Deleting them would not
            ' change any output, because unmatched pairs already return 0, but a nonzero value
            ' placed here would affect only this single pair.
            If Y = 22 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 23 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 24 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 25 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 26 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 27 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 28 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 29 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 30 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 31 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 21 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 21 Then GetSVofPremiums818 = 0
            ' Y 35 is the last row of every block, so Y of 36 or more matches nothing and returns
            ' 0.
            If Y = 35 And D = 21 Then GetSVofPremiums818 = 0

            ' D = 22 block. The step is 30 / 14 ≈ 2.1429, so Y 8 gives 52.1429, stored as 52.14.
            If Y = 1 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 22 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 22 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 22 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 22 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 22 Then GetSVofPremiums818 = 50
            ' Gaps between rows alternate between 2.14 and 2.15 because each value is rounded
            ' separately.
            If Y = 8 And D = 22 Then GetSVofPremiums818 = 52.14
            If Y = 9 And D = 22 Then GetSVofPremiums818 = 54.29
            If Y = 10 And D = 22 Then GetSVofPremiums818 = 56.43
            If Y = 11 And D = 22 Then GetSVofPremiums818 = 58.57
            If Y = 12 And D = 22 Then GetSVofPremiums818 = 60.71
            If Y = 13 And D = 22 Then GetSVofPremiums818 = 62.86
            If Y = 14 And D = 22 Then GetSVofPremiums818 = 65
            ' Worked check: Y 15 gives 50 + 8 * 2.142857 = 67.142857, stored as 67.14.
            If Y = 15 And D = 22 Then GetSVofPremiums818 = 67.14
            If Y = 16 And D = 22 Then GetSVofPremiums818 = 69.29
            If Y = 17 And D = 22 Then GetSVofPremiums818 = 71.43
            If Y = 18 And D = 22 Then GetSVofPremiums818 = 73.57
            If Y = 19 And D = 22 Then GetSVofPremiums818 = 75.71
            If Y = 20 And D = 22 Then GetSVofPremiums818 = 77.86
            ' Y 21 = D - 1 gives 50 + 14 * 30 / 14 = 80.
            If Y = 21 And D = 22 Then GetSVofPremiums818 = 80
            If Y = 22 And D = 22 Then GetSVofPremiums818 = 80
            ' Zeros start one row later than in the D = 21 block, because the nonzero run always
            ' ends at Y = D.
            If Y = 23 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 24 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 25 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 26 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 27 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 28 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 29 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 30 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 31 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 22 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 22 Then GetSVofPremiums818 = 0

            ' D = 23 block. The step is 30 / 15 = 2 exactly, so every ramp value is a whole number
            ' from 52 to 78 and no rounding is involved.
            If Y = 1 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 23 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 23 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 23 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 23 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 23 Then GetSVofPremiums818 = 50
            ' Y 8 gives 50 + 1 * 2 = 52.
            If Y = 8 And D = 23 Then GetSVofPremiums818 = 52
            If Y = 9 And D = 23 Then GetSVofPremiums818 = 54
            If Y = 10 And D = 23 Then GetSVofPremiums818 = 56
            If Y = 11 And D = 23 Then GetSVofPremiums818 = 58
            If Y = 12 And D = 23 Then GetSVofPremiums818 = 60
            If Y = 13 And D = 23 Then GetSVofPremiums818 = 62
            If Y = 14 And D = 23 Then GetSVofPremiums818 = 64
            If Y = 15 And D = 23 Then GetSVofPremiums818 = 66
            If Y = 16 And D = 23 Then GetSVofPremiums818 = 68
            If Y = 17 And D = 23 Then GetSVofPremiums818 = 70
            If Y = 18 And D = 23 Then GetSVofPremiums818 = 72
            If Y = 19 And D = 23 Then GetSVofPremiums818 = 74
            If Y = 20 And D = 23 Then GetSVofPremiums818 = 76
            ' Y 21 gives 50 + 14 * 2 = 78. It is the last ramp row below 80 before Y 22 = D - 1
            ' reaches the cap.
            If Y = 21 And D = 23 Then GetSVofPremiums818 = 78
            If Y = 22 And D = 23 Then GetSVofPremiums818 = 80
            If Y = 23 And D = 23 Then GetSVofPremiums818 = 80
            ' Zeros run from Y 24 to Y 35 for this block.
            If Y = 24 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 25 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 26 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 27 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 28 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 29 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 30 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 31 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 23 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 23 Then GetSVofPremiums818 = 0

            ' D = 24 block. The step is 30 / 16 = 1.875, so exact values have three decimals, and
            ' the stored figures round the midpoint up. Y 10 gives 55.625, stored as 55.63, and Y
            ' 12 gives 59.375, stored as 59.38. Math.Round with its default midpoint mode rounds
            ' to even and would give 55.62 instead, which matters if these rows are ever
            ' regenerated by code.
            If Y = 1 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 24 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 24 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 24 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 24 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 24 Then GetSVofPremiums818 = 50
            ' Y 8 gives 51.875, stored as 51.88, the same upward rounding as the rows below.
            If Y = 8 And D = 24 Then GetSVofPremiums818 = 51.88
            If Y = 9 And D = 24 Then GetSVofPremiums818 = 53.75
            If Y = 10 And D = 24 Then GetSVofPremiums818 = 55.63
            If Y = 11 And D = 24 Then GetSVofPremiums818 = 57.5
            If Y = 12 And D = 24 Then GetSVofPremiums818 = 59.38
            If Y = 13 And D = 24 Then GetSVofPremiums818 = 61.25
            If Y = 14 And D = 24 Then GetSVofPremiums818 = 63.13
            ' Y 15 gives 50 + 8 * 1.875 = 65 exactly.
            If Y = 15 And D = 24 Then GetSVofPremiums818 = 65
            If Y = 16 And D = 24 Then GetSVofPremiums818 = 66.88
            If Y = 17 And D = 24 Then GetSVofPremiums818 = 68.75
            If Y = 18 And D = 24 Then GetSVofPremiums818 = 70.63
            If Y = 19 And D = 24 Then GetSVofPremiums818 = 72.5
            If Y = 20 And D = 24 Then GetSVofPremiums818 = 74.38
            If Y = 21 And D = 24 Then GetSVofPremiums818 = 76.25
            ' Y 22 gives 50 + 15 * 1.875 = 78.125, stored as 78.13.
            If Y = 22 And D = 24 Then GetSVofPremiums818 = 78.13
            ' Y 23 = D - 1 gives 50 + 16 * 1.875 = 80.
            If Y = 23 And D = 24 Then GetSVofPremiums818 = 80
            If Y = 24 And D = 24 Then GetSVofPremiums818 = 80
            If Y = 25 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 26 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 27 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 28 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 29 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 30 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 31 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 24 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 24 Then GetSVofPremiums818 = 0

            ' D = 25 block. The step is 30 / 17 ≈ 1.7647, so Y 8 gives 51.7647, stored as 51.76.
            If Y = 1 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 25 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 25 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 25 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 25 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 25 Then GetSVofPremiums818 = 50
            If Y = 8 And D = 25 Then GetSVofPremiums818 = 51.76
            If Y = 9 And D = 25 Then GetSVofPremiums818 = 53.53
            If Y = 10 And D = 25 Then GetSVofPremiums818 = 55.29
            If Y = 11 And D = 25 Then GetSVofPremiums818 = 57.06
            If Y = 12 And D = 25 Then GetSVofPremiums818 = 58.82
            If Y = 13 And D = 25 Then GetSVofPremiums818 = 60.59
            If Y = 14 And D = 25 Then GetSVofPremiums818 = 62.35
            ' Worked check: Y 15 gives 50 + 8 * 1.7647 = 64.1176, stored as 64.12.
            If Y = 15 And D = 25 Then GetSVofPremiums818 = 64.12
            If Y = 16 And D = 25 Then GetSVofPremiums818 = 65.88
            If Y = 17 And D = 25 Then GetSVofPremiums818 = 67.65
            If Y = 18 And D = 25 Then GetSVofPremiums818 = 69.41
            If Y = 19 And D = 25 Then GetSVofPremiums818 = 71.18
            If Y = 20 And D = 25 Then GetSVofPremiums818 = 72.94
            If Y = 21 And D = 25 Then GetSVofPremiums818 = 74.71
            If Y = 22 And D = 25 Then GetSVofPremiums818 = 76.47
            ' Y 23 gives 50 + 16 * 1.7647 = 78.2353, stored as 78.24, the last value below the
            ' cap.
            If Y = 23 And D = 25 Then GetSVofPremiums818 = 78.24
            ' Y 24 = D - 1 gives 50 + 17 * 30 / 17 = 80.
            If Y = 24 And D = 25 Then GetSVofPremiums818 = 80
            If Y = 25 And D = 25 Then GetSVofPremiums818 = 80
            If Y = 26 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 27 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 28 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 29 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 30 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 31 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 25 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 25 Then GetSVofPremiums818 = 0

            ' D = 26 block. The step is 30 / 18 ≈ 1.6667, so every third ramp row is whole: Y 10
            ' gives 55, Y 13 gives 60, Y 16 gives 65, and so on up to Y 25 giving 80.
            If Y = 1 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 26 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 26 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 26 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 26 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 26 Then GetSVofPremiums818 = 50
            ' Y 8 gives 51.6667, stored as 51.67. Y 9 gives 53.3333, stored as 53.33.
            If Y = 8 And D = 26 Then GetSVofPremiums818 = 51.67
            If Y = 9 And D = 26 Then GetSVofPremiums818 = 53.33
            If Y = 10 And D = 26 Then GetSVofPremiums818 = 55
            If Y = 11 And D = 26 Then GetSVofPremiums818 = 56.67
            If Y = 12 And D = 26 Then GetSVofPremiums818 = 58.33
            If Y = 13 And D = 26 Then GetSVofPremiums818 = 60
            If Y = 14 And D = 26 Then GetSVofPremiums818 = 61.67
            If Y = 15 And D = 26 Then GetSVofPremiums818 = 63.33
            If Y = 16 And D = 26 Then GetSVofPremiums818 = 65
            If Y = 17 And D = 26 Then GetSVofPremiums818 = 66.67
            If Y = 18 And D = 26 Then GetSVofPremiums818 = 68.33
            If Y = 19 And D = 26 Then GetSVofPremiums818 = 70
            If Y = 20 And D = 26 Then GetSVofPremiums818 = 71.67
            If Y = 21 And D = 26 Then GetSVofPremiums818 = 73.33
            If Y = 22 And D = 26 Then GetSVofPremiums818 = 75
            If Y = 23 And D = 26 Then GetSVofPremiums818 = 76.67
            If Y = 24 And D = 26 Then GetSVofPremiums818 = 78.33
            ' Y 25 = D - 1 gives 50 + 18 * 1.6667 = 80.
            If Y = 25 And D = 26 Then GetSVofPremiums818 = 80
            If Y = 26 And D = 26 Then GetSVofPremiums818 = 80
            If Y = 27 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 28 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 29 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 30 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 31 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 26 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 26 Then GetSVofPremiums818 = 0

            ' D = 27 block. The step is 30 / 19 ≈ 1.5789, so Y 8 gives 51.5789, stored as 51.58.
            If Y = 1 And D = 27 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 27 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 27 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 27 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 27 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 27 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 27 Then GetSVofPremiums818 = 50
            If Y = 8 And D = 27 Then GetSVofPremiums818 = 51.58
            If Y = 9 And D = 27 Then GetSVofPremiums818 = 53.16
            If Y = 10 And D = 27 Then GetSVofPremiums818 = 54.74
            If Y = 11 And D = 27 Then GetSVofPremiums818 = 56.32
            ' Worked check: Y 12 gives 50 + 5 * 1.5789 = 57.8947, stored as 57.89.
            If Y = 12 And D = 27 Then GetSVofPremiums818 = 57.89
            If Y = 13 And D = 27 Then GetSVofPremiums818 = 59.47
            If Y = 14 And D = 27 Then GetSVofPremiums818 = 61.05
            If Y = 15 And D = 27 Then GetSVofPremiums818 = 62.63
            If Y = 16 And D = 27 Then GetSVofPremiums818 = 64.21
            If Y = 17 And D = 27 Then GetSVofPremiums818 = 65.79
            If Y = 18 And D = 27 Then GetSVofPremiums818 = 67.37
            If Y = 19 And D = 27 Then GetSVofPremiums818 = 68.95
            If Y = 20 And D = 27 Then GetSVofPremiums818 = 70.53
            If Y = 21 And D = 27 Then GetSVofPremiums818 = 72.11
            If Y = 22 And D = 27 Then GetSVofPremiums818 = 73.68
            If Y = 23 And D = 27 Then GetSVofPremiums818 = 75.26
            If Y = 24 And D = 27 Then GetSVofPremiums818 = 76.84
            If Y = 25 And D = 27 Then GetSVofPremiums818 = 78.42
            ' Y 26 = D - 1 gives 50 + 19 * 30 / 19 = 80.
            If Y = 26 And D = 27 Then GetSVofPremiums818 = 80
            If Y = 27 And D = 27 Then GetSVofPremiums818 = 80
            If Y = 28 And D = 27 Then GetSVofPremiums818 = 0
            If Y = 29 And D = 27 Then GetSVofPremiums818 = 0
            If Y = 30 And D = 27 Then GetSVofPremiums818 = 0
            If Y = 31 And D = 27 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 27 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 27 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 27 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 27 Then GetSVofPremiums818 = 0

            ' D = 28 block. The step is 30 / 20 = 1.5, so every ramp value ends in .0 or .5 and
            ' needs no rounding.
            If Y = 1 And D = 28 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 28 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 28 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 28 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 28 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 28 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 28 Then GetSVofPremiums818 = 50
            If Y = 8 And D = 28 Then GetSVofPremiums818 = 51.5
            If Y = 9 And D = 28 Then GetSVofPremiums818 = 53
            If Y = 10 And D = 28 Then GetSVofPremiums818 = 54.5
            If Y = 11 And D = 28 Then GetSVofPremiums818 = 56
            If Y = 12 And D = 28 Then GetSVofPremiums818 = 57.5
            If Y = 13 And D = 28 Then GetSVofPremiums818 = 59
            If Y = 14 And D = 28 Then GetSVofPremiums818 = 60.5
            If Y = 15 And D = 28 Then GetSVofPremiums818 = 62
            If Y = 16 And D = 28 Then GetSVofPremiums818 = 63.5
            ' Y 17 gives 50 + 10 * 1.5 = 65.
            If Y = 17 And D = 28 Then GetSVofPremiums818 = 65
            If Y = 18 And D = 28 Then GetSVofPremiums818 = 66.5
            If Y = 19 And D = 28 Then GetSVofPremiums818 = 68
            If Y = 20 And D = 28 Then GetSVofPremiums818 = 69.5
            If Y = 21 And D = 28 Then GetSVofPremiums818 = 71
            If Y = 22 And D = 28 Then GetSVofPremiums818 = 72.5
            If Y = 23 And D = 28 Then GetSVofPremiums818 = 74
            If Y = 24 And D = 28 Then GetSVofPremiums818 = 75.5
            If Y = 25 And D = 28 Then GetSVofPremiums818 = 77
            If Y = 26 And D = 28 Then GetSVofPremiums818 = 78.5
            ' Y 27 = D - 1 gives 50 + 20 * 1.5 = 80.
            If Y = 27 And D = 28 Then GetSVofPremiums818 = 80
            If Y = 28 And D = 28 Then GetSVofPremiums818 = 80
            If Y = 29 And D = 28 Then GetSVofPremiums818 = 0
            If Y = 30 And D = 28 Then GetSVofPremiums818 = 0
            If Y = 31 And D = 28 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 28 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 28 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 28 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 28 Then GetSVofPremiums818 = 0

            ' D = 29 block. The step is 30 / 21 ≈ 1.4286, so every seventh ramp row is whole: Y 14
            ' gives 60, Y 21 gives 70 and Y 28 gives 80.
            If Y = 1 And D = 29 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 29 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 29 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 29 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 29 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 29 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 29 Then GetSVofPremiums818 = 50
            ' Y 8 gives 51.4286, stored as 51.43.
            If Y = 8 And D = 29 Then GetSVofPremiums818 = 51.43
            If Y = 9 And D = 29 Then GetSVofPremiums818 = 52.86
            If Y = 10 And D = 29 Then GetSVofPremiums818 = 54.29
            If Y = 11 And D = 29 Then GetSVofPremiums818 = 55.71
            If Y = 12 And D = 29 Then GetSVofPremiums818 = 57.14
            If Y = 13 And D = 29 Then GetSVofPremiums818 = 58.57
            If Y = 14 And D = 29 Then GetSVofPremiums818 = 60
            If Y = 15 And D = 29 Then GetSVofPremiums818 = 61.43
            If Y = 16 And D = 29 Then GetSVofPremiums818 = 62.86
            If Y = 17 And D = 29 Then GetSVofPremiums818 = 64.29
            If Y = 18 And D = 29 Then GetSVofPremiums818 = 65.71
            If Y = 19 And D = 29 Then GetSVofPremiums818 = 67.14
            If Y = 20 And D = 29 Then GetSVofPremiums818 = 68.57
            If Y = 21 And D = 29 Then GetSVofPremiums818 = 70
            If Y = 22 And D = 29 Then GetSVofPremiums818 = 71.43
            If Y = 23 And D = 29 Then GetSVofPremiums818 = 72.86
            If Y = 24 And D = 29 Then GetSVofPremiums818 = 74.29
            If Y = 25 And D = 29 Then GetSVofPremiums818 = 75.71
            If Y = 26 And D = 29 Then GetSVofPremiums818 = 77.14
            If Y = 27 And D = 29 Then GetSVofPremiums818 = 78.57
            ' Y 28 = D - 1 gives 50 + 21 * 30 / 21 = 80.
            If Y = 28 And D = 29 Then GetSVofPremiums818 = 80
            If Y = 29 And D = 29 Then GetSVofPremiums818 = 80
            If Y = 30 And D = 29 Then GetSVofPremiums818 = 0
            If Y = 31 And D = 29 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 29 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 29 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 29 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 29 Then GetSVofPremiums818 = 0

            ' D = 30 block. The step is 30 / 22 ≈ 1.3636, so Y 8 gives 51.3636, stored as 51.36.
            If Y = 1 And D = 30 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 30 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 30 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 30 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 30 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 30 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 30 Then GetSVofPremiums818 = 50
            If Y = 8 And D = 30 Then GetSVofPremiums818 = 51.36
            If Y = 9 And D = 30 Then GetSVofPremiums818 = 52.73
            If Y = 10 And D = 30 Then GetSVofPremiums818 = 54.09
            If Y = 11 And D = 30 Then GetSVofPremiums818 = 55.45
            If Y = 12 And D = 30 Then GetSVofPremiums818 = 56.82
            If Y = 13 And D = 30 Then GetSVofPremiums818 = 58.18
            If Y = 14 And D = 30 Then GetSVofPremiums818 = 59.55
            If Y = 15 And D = 30 Then GetSVofPremiums818 = 60.91
            If Y = 16 And D = 30 Then GetSVofPremiums818 = 62.27
            If Y = 17 And D = 30 Then GetSVofPremiums818 = 63.64
            ' Y 18 gives 50 + 11 * 30 / 22 = 65 exactly, halfway up the ramp.
            If Y = 18 And D = 30 Then GetSVofPremiums818 = 65
            If Y = 19 And D = 30 Then GetSVofPremiums818 = 66.36
            If Y = 20 And D = 30 Then GetSVofPremiums818 = 67.73
            If Y = 21 And D = 30 Then GetSVofPremiums818 = 69.09
            If Y = 22 And D = 30 Then GetSVofPremiums818 = 70.45
            If Y = 23 And D = 30 Then GetSVofPremiums818 = 71.82
            If Y = 24 And D = 30 Then GetSVofPremiums818 = 73.18
            If Y = 25 And D = 30 Then GetSVofPremiums818 = 74.55
            If Y = 26 And D = 30 Then GetSVofPremiums818 = 75.91
            If Y = 27 And D = 30 Then GetSVofPremiums818 = 77.27
            If Y = 28 And D = 30 Then GetSVofPremiums818 = 78.64
            ' Y 29 = D - 1 gives 50 + 22 * 30 / 22 = 80.
            If Y = 29 And D = 30 Then GetSVofPremiums818 = 80
            If Y = 30 And D = 30 Then GetSVofPremiums818 = 80
            If Y = 31 And D = 30 Then GetSVofPremiums818 = 0
            If Y = 32 And D = 30 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 30 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 30 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 30 Then GetSVofPremiums818 = 0

            ' D = 31 block. The step is 30 / 23 ≈ 1.3043. Literals drop trailing zeros, so Y 8's
            ' 51.30 is written as 51.3, and the value is the same Double.
            If Y = 1 And D = 31 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 31 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 31 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 31 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 31 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 31 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 31 Then GetSVofPremiums818 = 50
            If Y = 8 And D = 31 Then GetSVofPremiums818 = 51.3
            If Y = 9 And D = 31 Then GetSVofPremiums818 = 52.61
            If Y = 10 And D = 31 Then GetSVofPremiums818 = 53.91
            If Y = 11 And D = 31 Then GetSVofPremiums818 = 55.22
            If Y = 12 And D = 31 Then GetSVofPremiums818 = 56.52
            If Y = 13 And D = 31 Then GetSVofPremiums818 = 57.83
            If Y = 14 And D = 31 Then GetSVofPremiums818 = 59.13
            If Y = 15 And D = 31 Then GetSVofPremiums818 = 60.43
            If Y = 16 And D = 31 Then GetSVofPremiums818 = 61.74
            If Y = 17 And D = 31 Then GetSVofPremiums818 = 63.04
            If Y = 18 And D = 31 Then GetSVofPremiums818 = 64.35
            If Y = 19 And D = 31 Then GetSVofPremiums818 = 65.65
            If Y = 20 And D = 31 Then GetSVofPremiums818 = 66.96
            If Y = 21 And D = 31 Then GetSVofPremiums818 = 68.26
            If Y = 22 And D = 31 Then GetSVofPremiums818 = 69.57
            If Y = 23 And D = 31 Then GetSVofPremiums818 = 70.87
            If Y = 24 And D = 31 Then GetSVofPremiums818 = 72.17
            If Y = 25 And D = 31 Then GetSVofPremiums818 = 73.48
            If Y = 26 And D = 31 Then GetSVofPremiums818 = 74.78
            If Y = 27 And D = 31 Then GetSVofPremiums818 = 76.09
            If Y = 28 And D = 31 Then GetSVofPremiums818 = 77.39
            ' Y 29 gives 50 + 22 * 1.3043 = 78.6957, stored as 78.7.
            If Y = 29 And D = 31 Then GetSVofPremiums818 = 78.7
            ' Y 30 = D - 1 gives 50 + 23 * 30 / 23 = 80.
            If Y = 30 And D = 31 Then GetSVofPremiums818 = 80
            If Y = 31 And D = 31 Then GetSVofPremiums818 = 80
            If Y = 32 And D = 31 Then GetSVofPremiums818 = 0
            If Y = 33 And D = 31 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 31 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 31 Then GetSVofPremiums818 = 0

            ' D = 32 block. The step is 30 / 24 = 1.25, so all ramp values are exact to two
            ' decimals. Y 15 gives 60 and Y 23 gives 70.
            If Y = 1 And D = 32 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 32 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 32 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 32 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 32 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 32 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 32 Then GetSVofPremiums818 = 50
            If Y = 8 And D = 32 Then GetSVofPremiums818 = 51.25
            If Y = 9 And D = 32 Then GetSVofPremiums818 = 52.5
            If Y = 10 And D = 32 Then GetSVofPremiums818 = 53.75
            If Y = 11 And D = 32 Then GetSVofPremiums818 = 55
            If Y = 12 And D = 32 Then GetSVofPremiums818 = 56.25
            If Y = 13 And D = 32 Then GetSVofPremiums818 = 57.5
            If Y = 14 And D = 32 Then GetSVofPremiums818 = 58.75
            If Y = 15 And D = 32 Then GetSVofPremiums818 = 60
            If Y = 16 And D = 32 Then GetSVofPremiums818 = 61.25
            If Y = 17 And D = 32 Then GetSVofPremiums818 = 62.5
            If Y = 18 And D = 32 Then GetSVofPremiums818 = 63.75
            If Y = 19 And D = 32 Then GetSVofPremiums818 = 65
            If Y = 20 And D = 32 Then GetSVofPremiums818 = 66.25
            If Y = 21 And D = 32 Then GetSVofPremiums818 = 67.5
            If Y = 22 And D = 32 Then GetSVofPremiums818 = 68.75
            If Y = 23 And D = 32 Then GetSVofPremiums818 = 70
            If Y = 24 And D = 32 Then GetSVofPremiums818 = 71.25
            If Y = 25 And D = 32 Then GetSVofPremiums818 = 72.5
            If Y = 26 And D = 32 Then GetSVofPremiums818 = 73.75
            If Y = 27 And D = 32 Then GetSVofPremiums818 = 75
            If Y = 28 And D = 32 Then GetSVofPremiums818 = 76.25
            If Y = 29 And D = 32 Then GetSVofPremiums818 = 77.5
            If Y = 30 And D = 32 Then GetSVofPremiums818 = 78.75
            ' Y 31 = D - 1 gives 50 + 24 * 1.25 = 80.
            If Y = 31 And D = 32 Then GetSVofPremiums818 = 80
            If Y = 32 And D = 32 Then GetSVofPremiums818 = 80
            ' Only Y 33 to Y 35 remain as zero rows here, because the nonzero run ends at Y 32.
            If Y = 33 And D = 32 Then GetSVofPremiums818 = 0
            If Y = 34 And D = 32 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 32 Then GetSVofPremiums818 = 0

            ' D = 33 block. The step is 30 / 25 = 1.2, so every ramp value has at most one
            ' decimal: Y 8 gives 51.2 and Y 12 gives 56.
            If Y = 1 And D = 33 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 33 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 33 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 33 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 33 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 33 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 33 Then GetSVofPremiums818 = 50
            If Y = 8 And D = 33 Then GetSVofPremiums818 = 51.2
            If Y = 9 And D = 33 Then GetSVofPremiums818 = 52.4
            If Y = 10 And D = 33 Then GetSVofPremiums818 = 53.6
            If Y = 11 And D = 33 Then GetSVofPremiums818 = 54.8
            If Y = 12 And D = 33 Then GetSVofPremiums818 = 56
            If Y = 13 And D = 33 Then GetSVofPremiums818 = 57.2
            If Y = 14 And D = 33 Then GetSVofPremiums818 = 58.4
            If Y = 15 And D = 33 Then GetSVofPremiums818 = 59.6
            If Y = 16 And D = 33 Then GetSVofPremiums818 = 60.8
            If Y = 17 And D = 33 Then GetSVofPremiums818 = 62
            If Y = 18 And D = 33 Then GetSVofPremiums818 = 63.2
            If Y = 19 And D = 33 Then GetSVofPremiums818 = 64.4
            If Y = 20 And D = 33 Then GetSVofPremiums818 = 65.6
            If Y = 21 And D = 33 Then GetSVofPremiums818 = 66.8
            If Y = 22 And D = 33 Then GetSVofPremiums818 = 68
            If Y = 23 And D = 33 Then GetSVofPremiums818 = 69.2
            If Y = 24 And D = 33 Then GetSVofPremiums818 = 70.4
            If Y = 25 And D = 33 Then GetSVofPremiums818 = 71.6
            If Y = 26 And D = 33 Then GetSVofPremiums818 = 72.8
            If Y = 27 And D = 33 Then GetSVofPremiums818 = 74
            If Y = 28 And D = 33 Then GetSVofPremiums818 = 75.2
            If Y = 29 And D = 33 Then GetSVofPremiums818 = 76.4
            If Y = 30 And D = 33 Then GetSVofPremiums818 = 77.6
            If Y = 31 And D = 33 Then GetSVofPremiums818 = 78.8
            ' Y 32 = D - 1 gives 50 + 25 * 1.2 = 80.
            If Y = 32 And D = 33 Then GetSVofPremiums818 = 80
            If Y = 33 And D = 33 Then GetSVofPremiums818 = 80
            ' Two zero rows remain, for Y 34 and Y 35.
            If Y = 34 And D = 33 Then GetSVofPremiums818 = 0
            If Y = 35 And D = 33 Then GetSVofPremiums818 = 0

            ' D = 34 block. The step is 30 / 26 ≈ 1.1538, so Y 8 gives 51.1538, stored as 51.15.
            If Y = 1 And D = 34 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 34 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 34 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 34 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 34 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 34 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 34 Then GetSVofPremiums818 = 50
            If Y = 8 And D = 34 Then GetSVofPremiums818 = 51.15
            If Y = 9 And D = 34 Then GetSVofPremiums818 = 52.31
            If Y = 10 And D = 34 Then GetSVofPremiums818 = 53.46
            If Y = 11 And D = 34 Then GetSVofPremiums818 = 54.62
            If Y = 12 And D = 34 Then GetSVofPremiums818 = 55.77
            If Y = 13 And D = 34 Then GetSVofPremiums818 = 56.92
            If Y = 14 And D = 34 Then GetSVofPremiums818 = 58.08
            If Y = 15 And D = 34 Then GetSVofPremiums818 = 59.23
            If Y = 16 And D = 34 Then GetSVofPremiums818 = 60.38
            If Y = 17 And D = 34 Then GetSVofPremiums818 = 61.54
            If Y = 18 And D = 34 Then GetSVofPremiums818 = 62.69
            If Y = 19 And D = 34 Then GetSVofPremiums818 = 63.85
            ' Y 20 gives 50 + 13 * 30 / 26 = 65 exactly, halfway up the ramp.
            If Y = 20 And D = 34 Then GetSVofPremiums818 = 65
            If Y = 21 And D = 34 Then GetSVofPremiums818 = 66.15
            If Y = 22 And D = 34 Then GetSVofPremiums818 = 67.31
            If Y = 23 And D = 34 Then GetSVofPremiums818 = 68.46
            If Y = 24 And D = 34 Then GetSVofPremiums818 = 69.62
            If Y = 25 And D = 34 Then GetSVofPremiums818 = 70.77
            If Y = 26 And D = 34 Then GetSVofPremiums818 = 71.92
            If Y = 27 And D = 34 Then GetSVofPremiums818 = 73.08
            If Y = 28 And D = 34 Then GetSVofPremiums818 = 74.23
            If Y = 29 And D = 34 Then GetSVofPremiums818 = 75.38
            If Y = 30 And D = 34 Then GetSVofPremiums818 = 76.54
            If Y = 31 And D = 34 Then GetSVofPremiums818 = 77.69
            If Y = 32 And D = 34 Then GetSVofPremiums818 = 78.85
            ' Y 33 = D - 1 gives 50 + 26 * 30 / 26 = 80.
            If Y = 33 And D = 34 Then GetSVofPremiums818 = 80
            If Y = 34 And D = 34 Then GetSVofPremiums818 = 80
            ' This is the only zero row after the ramp in this block. It gives the same 0 that an
            ' unlisted pair would.
            If Y = 35 And D = 34 Then GetSVofPremiums818 = 0

            ' D = 35 block. The step is 30 / 27 ≈ 1.1111, the flattest ramp in the table. Across
            ' blocks, a larger D gives a smaller value at the same Y: Y 8 falls from 52.31 at D 21
            ' to 51.11 here.
            If Y = 1 And D = 35 Then GetSVofPremiums818 = 0
            If Y = 2 And D = 35 Then GetSVofPremiums818 = 0
            If Y = 3 And D = 35 Then GetSVofPremiums818 = 30
            If Y = 4 And D = 35 Then GetSVofPremiums818 = 50
            If Y = 5 And D = 35 Then GetSVofPremiums818 = 50
            If Y = 6 And D = 35 Then GetSVofPremiums818 = 50
            If Y = 7 And D = 35 Then GetSVofPremiums818 = 50
            If Y = 8 And D = 35 Then GetSVofPremiums818 = 51.11
            If Y = 9 And D = 35 Then GetSVofPremiums818 = 52.22
            If Y = 10 And D = 35 Then GetSVofPremiums818 = 53.33
            If Y = 11 And D = 35 Then GetSVofPremiums818 = 54.44
            If Y = 12 And D = 35 Then GetSVofPremiums818 = 55.56
            If Y = 13 And D = 35 Then GetSVofPremiums818 = 56.67
            If Y = 14 And D = 35 Then GetSVofPremiums818 = 57.78
            If Y = 15 And D = 35 Then GetSVofPremiums818 = 58.89
            ' Every ninth ramp row is whole: Y 16 gives 60, Y 25 gives 70 and Y 34 gives 80.
            If Y = 16 And D = 35 Then GetSVofPremiums818 = 60
            If Y = 17 And D = 35 Then GetSVofPremiums818 = 61.11
            If Y = 18 And D = 35 Then GetSVofPremiums818 = 62.22
            If Y = 19 And D = 35 Then GetSVofPremiums818 = 63.33
            If Y = 20 And D = 35 Then GetSVofPremiums818 = 64.44
            If Y = 21 And D = 35 Then GetSVofPremiums818 = 65.56
            If Y = 22 And D = 35 Then GetSVofPremiums818 = 66.67
            If Y = 23 And D = 35 Then GetSVofPremiums818 = 67.78
            If Y = 24 And D = 35 Then GetSVofPremiums818 = 68.89
            If Y = 25 And D = 35 Then GetSVofPremiums818 = 70
            If Y = 26 And D = 35 Then GetSVofPremiums818 = 71.11
            If Y = 27 And D = 35 Then GetSVofPremiums818 = 72.22
            If Y = 28 And D = 35 Then GetSVofPremiums818 = 73.33
            If Y = 29 And D = 35 Then GetSVofPremiums818 = 74.44
            If Y = 30 And D = 35 Then GetSVofPremiums818 = 75.56
            If Y = 31 And D = 35 Then GetSVofPremiums818 = 76.67
            If Y = 32 And D = 35 Then GetSVofPremiums818 = 77.78
            If Y = 33 And D = 35 Then GetSVofPremiums818 = 78.89
            ' Y 34 = D - 1 gives 50 + 27 * 30 / 27 = 80.
            If Y = 34 And D = 35 Then GetSVofPremiums818 = 80
            ' Y = D = 35 is the table's last row, so this block has no trailing zeros. It is the
            ' only block whose Y 35 row is nonzero. Any D above 35 matches no line and returns 0
            ' for every Y.
            If Y = 35 And D = 35 Then GetSVofPremiums818 = 80

        End Function

    End Class

End Module
