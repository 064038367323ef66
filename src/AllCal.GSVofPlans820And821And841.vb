' Fixed lookup tables return a per-year value for plans 820, 821 and 841, each keyed on a policy
' year and, for plan 841, also on a term. Each function is independent and shares no state. Every
' function answers 0 for a key outside its table rather than failing. Callers therefore cannot
' tell a missing entry from a genuine zero in years 1 and 2.
Imports System.Data.SQLite

Partial Public Class AllCal

    ''' <summary>
    ''' Covers years 1 to 25. The value climbs from 15.28 in year 3 to 35 in year 25, and years 11
    ''' and 12 both give 17.58.
    ''' </summary>
    Public Shared Function GSVofBonusesPlan821(ByVal Y As Integer) As Double
        If Y = 1 Then Return 0
        If Y = 2 Then Return 0
        If Y = 3 Then Return 15.28
        If Y = 4 Then Return 15.42
        If Y = 5 Then Return 15.55
        If Y = 6 Then Return 15.72
        If Y = 7 Then Return 15.93
        If Y = 8 Then Return 16.22
        If Y = 9 Then Return 16.58
        If Y = 10 Then Return 17.03
        If Y = 11 Then Return 17.58
        If Y = 12 Then Return 17.58
        If Y = 13 Then Return 17.66
        If Y = 14 Then Return 17.85
        If Y = 15 Then Return 18.16
        If Y = 16 Then Return 18.6
        If Y = 17 Then Return 19.18
        If Y = 18 Then Return 19.93
        If Y = 19 Then Return 20.85
        If Y = 20 Then Return 21.99
        If Y = 21 Then Return 23.38
        If Y = 22 Then Return 25.05
        If Y = 23 Then Return 27.06
        If Y = 24 Then Return 30
        If Y = 25 Then Return 35
        ' Reached for year 0, negative years and years above 25.
        Return 0
    End Function
    ''' <summary>
    ''' D is the year within a term T. Only T of 16, 20 or 24 has entries, and any other term gives
    ''' 0 for every D.
    ''' </summary>
    Public Shared Function GSVofPrmsPlan841(ByVal D As Integer, ByVal T As Integer) As Double?
        ' Every If below is tested, with no early exit, and only the one matching pair assigns.
        ' Any D above T, or D below 1, leaves this 0.
        Dim veriable As Double = 0
        ' For term 24, years 8 to 22 rise by 1.875 and are rounded to two places. For example, D=8
        ' gives 50 + 1.875 = 51.875, stored as 51.88, and the series reaches 80 at D=23.
        If D = 1 And T = 24 Then veriable = 0
        If D = 2 And T = 24 Then veriable = 0
        If D = 3 And T = 24 Then veriable = 30
        If D = 4 And T = 24 Then veriable = 50
        If D = 5 And T = 24 Then veriable = 50
        If D = 6 And T = 24 Then veriable = 50
        If D = 7 And T = 24 Then veriable = 50
        If D = 8 And T = 24 Then veriable = 51.88
        If D = 9 And T = 24 Then veriable = 53.75
        If D = 10 And T = 24 Then veriable = 55.63
        If D = 11 And T = 24 Then veriable = 57.5
        If D = 12 And T = 24 Then veriable = 59.38
        If D = 13 And T = 24 Then veriable = 61.25
        If D = 14 And T = 24 Then veriable = 63.13
        If D = 15 And T = 24 Then veriable = 65
        If D = 16 And T = 24 Then veriable = 66.88
        If D = 17 And T = 24 Then veriable = 68.75
        If D = 18 And T = 24 Then veriable = 70.63
        If D = 19 And T = 24 Then veriable = 72.5
        If D = 20 And T = 24 Then veriable = 74.38
        If D = 21 And T = 24 Then veriable = 76.25
        If D = 22 And T = 24 Then veriable = 78.13
        If D = 23 And T = 24 Then veriable = 80
        If D = 24 And T = 24 Then veriable = 80
        ' For term 20 the step is 2.5 per year: D=8 gives 52.5 and D=19 reaches 80.
        If D = 1 And T = 20 Then veriable = 0
        If D = 2 And T = 20 Then veriable = 0
        If D = 3 And T = 20 Then veriable = 30
        If D = 4 And T = 20 Then veriable = 50
        If D = 5 And T = 20 Then veriable = 50
        If D = 6 And T = 20 Then veriable = 50
        If D = 7 And T = 20 Then veriable = 50
        If D = 8 And T = 20 Then veriable = 52.5
        If D = 9 And T = 20 Then veriable = 55
        If D = 10 And T = 20 Then veriable = 57.5
        If D = 11 And T = 20 Then veriable = 60
        If D = 12 And T = 20 Then veriable = 62.5
        If D = 13 And T = 20 Then veriable = 65
        If D = 14 And T = 20 Then veriable = 67.5
        If D = 15 And T = 20 Then veriable = 70
        If D = 16 And T = 20 Then veriable = 72.5
        If D = 17 And T = 20 Then veriable = 75
        If D = 18 And T = 20 Then veriable = 77.5
        If D = 19 And T = 20 Then veriable = 80
        If D = 20 And T = 20 Then veriable = 80
        ' For term 16 the step is 3.75 per year: D=8 gives 53.75 and D=15 reaches 80.
        If D = 1 And T = 16 Then veriable = 0
        If D = 2 And T = 16 Then veriable = 0
        If D = 3 And T = 16 Then veriable = 30
        If D = 4 And T = 16 Then veriable = 50
        If D = 5 And T = 16 Then veriable = 50
        If D = 6 And T = 16 Then veriable = 50
        If D = 7 And T = 16 Then veriable = 50
        If D = 8 And T = 16 Then veriable = 53.75
        If D = 9 And T = 16 Then veriable = 57.5
        If D = 10 And T = 16 Then veriable = 61.25
        If D = 11 And T = 16 Then veriable = 65
        If D = 12 And T = 16 Then veriable = 68.75
        If D = 13 And T = 16 Then veriable = 72.5
        If D = 14 And T = 16 Then veriable = 76.25
        If D = 15 And T = 16 Then veriable = 80
        If D = 16 And T = 16 Then veriable = 80
        ' Declared Double? but always holds a number here, so a caller never receives Nothing from
        ' this function.
        Return veriable
    End Function
    ''' <summary>
    ''' Returns, for years 1 to 20, the same values as GSVofPrmsPlan841 with T = 20.
    ''' </summary>
    Public Shared Function GSVofPrmsPlan820(ByVal Y As Integer) As Double
        If Y = 1 Then Return 0
        If Y = 2 Then Return 0
        If Y = 3 Then Return 30
        If Y = 4 Then Return 50
        If Y = 5 Then Return 50
        If Y = 6 Then Return 50
        If Y = 7 Then Return 50
        If Y = 8 Then Return 52.5
        If Y = 9 Then Return 55
        If Y = 10 Then Return 57.5
        If Y = 11 Then Return 60
        If Y = 12 Then Return 62.5
        If Y = 13 Then Return 65
        If Y = 14 Then Return 67.5
        If Y = 15 Then Return 70
        If Y = 16 Then Return 72.5
        If Y = 17 Then Return 75
        If Y = 18 Then Return 77.5
        If Y = 19 Then Return 80
        If Y = 20 Then Return 80
        ' Years outside 1 to 20 fall through to 0.
        Return 0
    End Function
    ''' <summary>
    ''' From year 3 on, year Y here equals year Y + 5 of GSVofBonusesPlan821. For example, year 3
    ''' gives 16.22, matching plan 821 year 8, and year 20 gives 35, matching plan 821 year 25.
    ''' </summary>
    Public Shared Function GSVofBonusesPlan820(ByVal Y As Integer) As Double
        If Y = 1 Then Return 0
        If Y = 2 Then Return 0
        If Y = 3 Then Return 16.22
        If Y = 4 Then Return 16.58
        If Y = 5 Then Return 17.03
        If Y = 6 Then Return 17.58
        If Y = 7 Then Return 17.58
        If Y = 8 Then Return 17.66
        If Y = 9 Then Return 17.85
        If Y = 10 Then Return 18.16
        If Y = 11 Then Return 18.6
        If Y = 12 Then Return 19.18
        If Y = 13 Then Return 19.93
        If Y = 14 Then Return 20.85
        If Y = 15 Then Return 21.99
        If Y = 16 Then Return 23.38
        If Y = 17 Then Return 25.05
        If Y = 18 Then Return 27.06
        If Y = 19 Then Return 30
        If Y = 20 Then Return 35
        ' Any year outside 1 to 20 gives 0, the same as years 1 and 2.
        Return 0
    End Function

End Class
