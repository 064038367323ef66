' Holds a fixed two-key lookup table that maps an integer pair Y and T to a Double constant. Its
' one shared method checks every known pair with separate If statements and returns the constant
' that matches. Nothing is stored between calls, so callers may invoke it in any order. Pairs
' outside the table yield 0.
Partial Public Class AllCal
    ''' <summary>
    ''' The table covers T from 10 to 20 and, for each T, Y from 3 up to T. Each pair appears only
    ''' once, so at most one If fires and the order of the blocks does not change the result. For
    ''' example, Y = 12 with T = 17 sets x to 71.43.
    ''' </summary>
    Public Shared Function SVof827(ByVal Y As Integer, ByVal T As Integer) As Double 'หาค่าความแตกต่าง SV ของ ICP(40-827-20/09)
        ' Stays 0 when no pair matches, e.g. Y = 2, Y greater than T such as Y = 11 with T = 10,
        ' or T = 21. Callers cannot tell this from a real result only by checking for a table
        ' value of 0, since no entry in the table is 0.
        Dim x As Double = 0
        ' Every block has the same shape. Y = 3 gives 30 and Y = 4 to 7 give 50 for every T. From
        ' Y = 8 onward the values climb toward a ceiling set by T. For T = 20 that is 65 at Y = 8,
        ' then 80 from Y = 9 on.
        If Y = 3 And T = 20 Then x = 30
        If Y = 4 And T = 20 Then x = 50
        If Y = 5 And T = 20 Then x = 50
        If Y = 6 And T = 20 Then x = 50
        If Y = 7 And T = 20 Then x = 50
        If Y = 8 And T = 20 Then x = 65
        If Y = 9 And T = 20 Then x = 80
        If Y = 10 And T = 20 Then x = 80
        If Y = 11 And T = 20 Then x = 80
        If Y = 12 And T = 20 Then x = 80
        If Y = 13 And T = 20 Then x = 80
        If Y = 14 And T = 20 Then x = 80
        If Y = 15 And T = 20 Then x = 80
        If Y = 16 And T = 20 Then x = 80
        If Y = 17 And T = 20 Then x = 80
        If Y = 18 And T = 20 Then x = 80
        If Y = 19 And T = 20 Then x = 80
        If Y = 20 And T = 20 Then x = 80

        ' T = 19 reaches 80 one step later than T = 20: 60 at Y = 8, 70 at Y = 9, then 80 from Y =
        ' 10.
        If Y = 3 And T = 19 Then x = 30
        If Y = 4 And T = 19 Then x = 50
        If Y = 5 And T = 19 Then x = 50
        If Y = 6 And T = 19 Then x = 50
        If Y = 7 And T = 19 Then x = 50
        If Y = 8 And T = 19 Then x = 60
        If Y = 9 And T = 19 Then x = 70
        If Y = 10 And T = 19 Then x = 80
        If Y = 11 And T = 19 Then x = 80
        If Y = 12 And T = 19 Then x = 80
        If Y = 13 And T = 19 Then x = 80
        If Y = 14 And T = 19 Then x = 80
        If Y = 15 And T = 19 Then x = 80
        If Y = 16 And T = 19 Then x = 80
        If Y = 17 And T = 19 Then x = 80
        If Y = 18 And T = 19 Then x = 80
        If Y = 19 And T = 19 Then x = 80

        ' From T = 18 downward, the top value of each block, at Y = T, drops by 2.5 for each step
        ' in T: 77.5 here, 75 at T = 17, and down to 57.5 at T = 10. Values beyond Y = 10 are
        ' two-decimal literals such as 75.71, so results carry that rounding.
        If Y = 3 And T = 18 Then x = 30
        If Y = 4 And T = 18 Then x = 50
        If Y = 5 And T = 18 Then x = 50
        If Y = 6 And T = 18 Then x = 50
        If Y = 7 And T = 18 Then x = 50
        If Y = 8 And T = 18 Then x = 57.5
        If Y = 9 And T = 18 Then x = 65
        If Y = 10 And T = 18 Then x = 72.5
        If Y = 11 And T = 18 Then x = 74
        If Y = 12 And T = 18 Then x = 75
        If Y = 13 And T = 18 Then x = 75.71
        If Y = 14 And T = 18 Then x = 76.25
        If Y = 15 And T = 18 Then x = 76.67
        If Y = 16 And T = 18 Then x = 77
        If Y = 17 And T = 18 Then x = 77.27
        If Y = 18 And T = 18 Then x = 77.5

        If Y = 3 And T = 17 Then x = 30
        If Y = 4 And T = 17 Then x = 50
        If Y = 5 And T = 17 Then x = 50
        If Y = 6 And T = 17 Then x = 50
        If Y = 7 And T = 17 Then x = 50
        If Y = 8 And T = 17 Then x = 56
        If Y = 9 And T = 17 Then x = 62
        If Y = 10 And T = 17 Then x = 68
        If Y = 11 And T = 17 Then x = 70
        If Y = 12 And T = 17 Then x = 71.43
        If Y = 13 And T = 17 Then x = 72.5
        If Y = 14 And T = 17 Then x = 73.33
        If Y = 15 And T = 17 Then x = 74
        If Y = 16 And T = 17 Then x = 74.55
        If Y = 17 And T = 17 Then x = 75

        If Y = 3 And T = 16 Then x = 30
        If Y = 4 And T = 16 Then x = 50
        If Y = 5 And T = 16 Then x = 50
        If Y = 6 And T = 16 Then x = 50
        If Y = 7 And T = 16 Then x = 50
        If Y = 8 And T = 16 Then x = 55
        If Y = 9 And T = 16 Then x = 60
        If Y = 10 And T = 16 Then x = 65
        If Y = 11 And T = 16 Then x = 67.14
        If Y = 12 And T = 16 Then x = 68.75
        If Y = 13 And T = 16 Then x = 70
        If Y = 14 And T = 16 Then x = 71
        If Y = 15 And T = 16 Then x = 71.82
        If Y = 16 And T = 16 Then x = 72.5

        If Y = 3 And T = 15 Then x = 30
        If Y = 4 And T = 15 Then x = 50
        If Y = 5 And T = 15 Then x = 50
        If Y = 6 And T = 15 Then x = 50
        If Y = 7 And T = 15 Then x = 50
        ' For a fixed Y the value also rises with T. Y = 8 goes from 52.5 at T = 10 through 54.29
        ' here to 65 at T = 20.
        If Y = 8 And T = 15 Then x = 54.29
        If Y = 9 And T = 15 Then x = 58.57
        If Y = 10 And T = 15 Then x = 62.86
        If Y = 11 And T = 15 Then x = 65
        If Y = 12 And T = 15 Then x = 66.67
        If Y = 13 And T = 15 Then x = 68
        If Y = 14 And T = 15 Then x = 69.09
        If Y = 15 And T = 15 Then x = 70

        If Y = 3 And T = 14 Then x = 30
        If Y = 4 And T = 14 Then x = 50
        If Y = 5 And T = 14 Then x = 50
        If Y = 6 And T = 14 Then x = 50
        If Y = 7 And T = 14 Then x = 50
        If Y = 8 And T = 14 Then x = 53.75
        If Y = 9 And T = 14 Then x = 57.5
        If Y = 10 And T = 14 Then x = 61.25
        If Y = 11 And T = 14 Then x = 63.33
        If Y = 12 And T = 14 Then x = 65
        If Y = 13 And T = 14 Then x = 66.36
        If Y = 14 And T = 14 Then x = 67.5

        If Y = 3 And T = 13 Then x = 30
        If Y = 4 And T = 13 Then x = 50
        If Y = 5 And T = 13 Then x = 50
        If Y = 6 And T = 13 Then x = 50
        If Y = 7 And T = 13 Then x = 50
        If Y = 8 And T = 13 Then x = 53.33
        If Y = 9 And T = 13 Then x = 56.67
        If Y = 10 And T = 13 Then x = 60
        If Y = 11 And T = 13 Then x = 62
        If Y = 12 And T = 13 Then x = 63.64
        If Y = 13 And T = 13 Then x = 65


        If Y = 3 And T = 12 Then x = 30
        If Y = 4 And T = 12 Then x = 50
        If Y = 5 And T = 12 Then x = 50
        If Y = 6 And T = 12 Then x = 50
        If Y = 7 And T = 12 Then x = 50
        If Y = 8 And T = 12 Then x = 53
        If Y = 9 And T = 12 Then x = 56
        If Y = 10 And T = 12 Then x = 59
        If Y = 11 And T = 12 Then x = 60.91
        If Y = 12 And T = 12 Then x = 62.5

        If Y = 3 And T = 11 Then x = 30
        If Y = 4 And T = 11 Then x = 50
        If Y = 5 And T = 11 Then x = 50
        If Y = 6 And T = 11 Then x = 50
        If Y = 7 And T = 11 Then x = 50
        If Y = 8 And T = 11 Then x = 52.73
        If Y = 9 And T = 11 Then x = 55.45
        If Y = 10 And T = 11 Then x = 58.18
        If Y = 11 And T = 11 Then x = 60

        ' This is the smallest T in the table, and its rise from Y = 8 is a steady 2.5 per step:
        ' 52.5, 55, 57.5.
        If Y = 3 And T = 10 Then x = 30
        If Y = 4 And T = 10 Then x = 50
        If Y = 5 And T = 10 Then x = 50
        If Y = 6 And T = 10 Then x = 50
        If Y = 7 And T = 10 Then x = 50
        If Y = 8 And T = 10 Then x = 52.5
        If Y = 9 And T = 10 Then x = 55
        If Y = 10 And T = 10 Then x = 57.5
        ' Returns the single matched constant, or the 0 default when no pair matched.
        Return x


    End Function

End Class
