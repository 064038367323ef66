' Maps a pair of inputs Y and T to a fixed number by exact lookup in three hard-coded tables, one
' for each T of 24, 20 and 16. The method tests each listed pair in turn and returns the value of
' the first match, with no interpolation, rounding or arithmetic. Within each table the values
' rise with Y, and each table ends at 91.74 when Y equals T minus 1.
Partial Public Class AllCal
    ''' <summary>
    ''' Both arguments are compared with = against Double literals, so only exact values match: Y =
    ''' 2.5 finds a row but 2.4999 does not. Any pair that is not listed, including any T other than
    ''' 24, 20 or 16, runs past the last test and returns the Double default of 0. That is the same
    ''' value the Y = 1 rows return, so a caller cannot tell those cases apart.
    ''' </summary>
    Public Shared Function SVFactor841(ByVal Y As Double, ByVal T As Double) As Double
        ' Rows for T = 24 run from Y = 1 to 23, in half steps from Y = 2, and there is no row for
        ' Y = 1.5. At the same Y, a smaller T gives a larger value: Y = 2 gives 22.5 here, 28.93
        ' at T = 20 and 36.62 at T = 16.
        If Y = 1 And T = 24 Then
            Return 0
        End If
        ' From Y = 2 to 11.5 each half step adds between about 1.4 and 2.1, with the step slowly
        ' growing (22.5, 23.94, 25.38, 26.88 ...).
        If Y = 2 And T = 24 Then
            Return 22.5
        End If
        If Y = 2.5 And T = 24 Then
            Return 23.94
        End If
        If Y = 3 And T = 24 Then
            Return 25.38
        End If
        If Y = 3.5 And T = 24 Then
            Return 26.88
        End If
        If Y = 4 And T = 24 Then
            Return 28.38
        End If
        If Y = 4.5 And T = 24 Then
            Return 29.93
        End If
        If Y = 5 And T = 24 Then
            Return 31.49
        End If
        If Y = 5.5 And T = 24 Then
            Return 33.11
        End If
        If Y = 6 And T = 24 Then
            Return 34.74
        End If
        If Y = 6.5 And T = 24 Then
            Return 36.43
        End If
        If Y = 7 And T = 24 Then
            Return 38.13
        End If
        If Y = 7.5 And T = 24 Then
            Return 39.9
        End If
        If Y = 8 And T = 24 Then
            Return 41.67
        End If
        If Y = 8.5 And T = 24 Then
            Return 43.52
        End If
        If Y = 9 And T = 24 Then
            Return 45.38
        End If
        If Y = 9.5 And T = 24 Then
            Return 47.32
        End If
        If Y = 10 And T = 24 Then
            Return 49.27
        End If
        If Y = 10.5 And T = 24 Then
            Return 51.31
        End If
        If Y = 11 And T = 24 Then
            Return 53.35
        End If
        If Y = 11.5 And T = 24 Then
            Return 55.49
        End If
        ' The step jumps here from 55.49 to 62 and then adds 3 per half step up to 68. After that
        ' it flattens, so 14 to 17 rises only from 74.25 to 76.62.
        If Y = 12 And T = 24 Then
            Return 62
        End If
        If Y = 12.5 And T = 24 Then
            Return 65
        End If
        If Y = 13 And T = 24 Then
            Return 68
        End If
        If Y = 13.5 And T = 24 Then
            Return 71.13
        End If
        If Y = 14 And T = 24 Then
            Return 74.25
        End If
        If Y = 14.5 And T = 24 Then
            Return 74.63
        End If
        If Y = 15 And T = 24 Then
            Return 75
        End If
        If Y = 15.5 And T = 24 Then
            Return 75.38
        End If
        If Y = 16 And T = 24 Then
            Return 76.22
        End If
        If Y = 16.5 And T = 24 Then
            Return 76.42
        End If
        If Y = 17 And T = 24 Then
            Return 76.62
        End If
        If Y = 17.5 And T = 24 Then
            Return 77.24
        End If
        ' From Y = 17.5 up to 22.5 each half step adds exactly 1.22: 77.24, 78.46, 79.68, 80.9 and
        ' so on up to 89.44.
        If Y = 18 And T = 24 Then
            Return 78.46
        End If
        If Y = 18.5 And T = 24 Then
            Return 79.68
        End If
        If Y = 19 And T = 24 Then
            Return 80.9
        End If
        If Y = 19.5 And T = 24 Then
            Return 82.12
        End If
        If Y = 20 And T = 24 Then
            Return 83.34
        End If
        If Y = 20.5 And T = 24 Then
            Return 84.56
        End If
        If Y = 21 And T = 24 Then
            Return 85.78
        End If
        If Y = 21.5 And T = 24 Then
            Return 87
        End If
        If Y = 22 And T = 24 Then
            Return 88.22
        End If
        If Y = 22.5 And T = 24 Then
            Return 89.44
        End If
        ' The last step for T = 24 adds 2.3, from 89.44 to 91.74, at Y = 23, which is T minus 1.
        If Y = 23 And T = 24 Then
            Return 91.74
        End If


        ' Rows for T = 20 have the same shape as the T = 24 table but end sooner, at Y = 19.
        If Y = 1 And T = 20 Then
            Return 0
        End If
        If Y = 2 And T = 20 Then
            Return 28.93
        End If
        If Y = 2.5 And T = 20 Then
            Return 30.67
        End If
        If Y = 3 And T = 20 Then
            Return 32.41
        End If
        If Y = 3.5 And T = 20 Then
            Return 34.23
        End If
        If Y = 4 And T = 20 Then
            Return 36.06
        End If
        If Y = 4.5 And T = 20 Then
            Return 37.96
        End If
        If Y = 5 And T = 20 Then
            Return 39.87
        End If
        If Y = 5.5 And T = 20 Then
            Return 41.86
        End If
        If Y = 6 And T = 20 Then
            Return 43.86
        End If
        If Y = 6.5 And T = 20 Then
            Return 45.95
        End If
        If Y = 7 And T = 20 Then
            Return 48.04
        End If
        If Y = 7.5 And T = 20 Then
            Return 50.24
        End If
        If Y = 8 And T = 20 Then
            Return 52.44
        End If
        If Y = 8.5 And T = 20 Then
            Return 54.75
        End If
        If Y = 9 And T = 20 Then
            ' The step jumps here from 54.75 to 60.11 and then adds between about 3.25 and 3.45
            ' per half step up to 73.5 at Y = 11.
            Return 60.11
        End If
        If Y = 9.5 And T = 20 Then
            Return 63.56
        End If
        If Y = 10 And T = 20 Then
            Return 67
        End If
        If Y = 10.5 And T = 20 Then
            Return 70.25
        End If
        If Y = 11 And T = 20 Then
            Return 73.5
        End If
        If Y = 11.5 And T = 20 Then
            Return 74.3
        End If
        If Y = 12 And T = 20 Then
            Return 75.09
        End If
        If Y = 12.5 And T = 20 Then
            Return 75.63
        End If
        If Y = 13 And T = 20 Then
            Return 76.17
        End If
        If Y = 13.5 And T = 20 Then
            Return 76.39
        End If
        If Y = 14 And T = 20 Then
            Return 76.6
        End If
        ' From Y = 14 up to 18.5 each half step adds exactly 1.4: 76.6, 78, 79.4 and so on up to
        ' 89.2.
        If Y = 14.5 And T = 20 Then
            Return 78
        End If
        If Y = 15 And T = 20 Then
            Return 79.4
        End If
        If Y = 15.5 And T = 20 Then
            Return 80.8
        End If
        If Y = 16 And T = 20 Then
            Return 82.2
        End If
        If Y = 16.5 And T = 20 Then
            Return 83.6
        End If
        If Y = 17 And T = 20 Then
            Return 85
        End If
        If Y = 17.5 And T = 20 Then
            Return 86.4
        End If
        If Y = 18 And T = 20 Then
            Return 87.8
        End If
        If Y = 18.5 And T = 20 Then
            Return 89.2
        End If
        ' The last step for T = 20 adds 2.54 to reach 91.74 at Y = 19, which is T minus 1.
        If Y = 19 And T = 20 Then
            Return 91.74
        End If


        ' Rows for T = 16 are the shortest table, running from Y = 1 to 15.
        If Y = 1 And T = 16 Then
            Return 0
        End If
        If Y = 2 And T = 16 Then
            Return 36.62
        End If
        If Y = 2.5 And T = 16 Then
            Return 38.46
        End If
        If Y = 3 And T = 16 Then
            Return 40.31
        End If
        If Y = 3.5 And T = 16 Then
            Return 42.26
        End If
        If Y = 4 And T = 16 Then
            Return 44.22
        End If
        If Y = 4.5 And T = 16 Then
            Return 46.28
        End If
        If Y = 5 And T = 16 Then
            Return 48.35
        End If
        If Y = 5.5 And T = 16 Then
            Return 50.54
        End If
        If Y = 6 And T = 16 Then
            Return 52.74
        End If
        If Y = 6.5 And T = 16 Then
            Return 54.67
        End If
        ' A steeper stretch starts here, rising from 54.67 at Y = 6.5 to 72.24 at Y = 9, after
        ' which the steps shrink below 1.1.
        If Y = 7 And T = 16 Then
            Return 58.14
        End If
        If Y = 7.5 And T = 16 Then
            Return 61.6
        End If
        If Y = 8 And T = 16 Then
            Return 65.05
        End If
        If Y = 8.5 And T = 16 Then
            Return 68.65
        End If
        If Y = 9 And T = 16 Then
            Return 72.24
        End If
        If Y = 9.5 And T = 16 Then
            Return 72.9
        End If
        If Y = 10 And T = 16 Then
            Return 73.56
        End If
        If Y = 10.5 And T = 16 Then
            Return 74.53
        End If
        If Y = 11 And T = 16 Then
            Return 75.5
        End If
        If Y = 11.5 And T = 16 Then
            Return 76.53
        End If
        ' From Y = 11.5 up to 14.5 each half step adds exactly 2: 76.53, 78.53 and so on up to
        ' 88.53.
        If Y = 12 And T = 16 Then
            Return 78.53
        End If
        If Y = 12.5 And T = 16 Then
            Return 80.53
        End If
        If Y = 13 And T = 16 Then
            Return 82.53
        End If
        If Y = 13.5 And T = 16 Then
            Return 84.53
        End If
        If Y = 14 And T = 16 Then
            Return 86.53
        End If
        If Y = 14.5 And T = 16 Then
            Return 88.53
        End If
        ' The final row gives 91.74 at Y = 15, which is T minus 1. Any larger Y with T = 16 has no
        ' row and falls through to the default of 0.
        If Y = 15 And T = 16 Then
            Return 91.74
        End If
    End Function
End Class
