' Maps an integer step Y from 1 to 25 to a fixed Double taken from a hard-coded table, as a shared
' function of the AllCal partial class.
Imports System.Data.SQLite
Partial Public Class AllCal


    ''' <summary>
    ''' Each If is tested on its own and at most one can match, so for Y below 1 or above 25 nothing
    ''' is assigned and the function returns Double's default of 0, the same result as Y = 1 or 2.
    ''' </summary>
    Public Shared Function GSVofPRmsPlan821(Y As Integer) As Double

        If Y = 1 Then
            GSVofPRmsPlan821 = 0
        End If
        If Y = 2 Then
            GSVofPRmsPlan821 = 0
        End If
        ' Y = 3 gives 30, then Y from 4 through 7 hold flat at 50.
        If Y = 3 Then
            GSVofPRmsPlan821 = 30.0
        End If
        If Y = 4 Then
            GSVofPRmsPlan821 = 50.0
        End If
        If Y = 5 Then
            GSVofPRmsPlan821 = 50.0
        End If
        If Y = 6 Then
            GSVofPRmsPlan821 = 50.0
        End If
        If Y = 7 Then
            GSVofPRmsPlan821 = 50.0
        End If
        ' From Y = 8 to 23 the value rises linearly from 50 toward 80 in steps of 30/17, about
        ' 1.7647, rounded to two places; for example, Y = 10 gives 50 + 3 × 1.7647 = 55.29.
        If Y = 8 Then
            GSVofPRmsPlan821 = 51.76
        End If
        If Y = 9 Then
            GSVofPRmsPlan821 = 53.53
        End If
        If Y = 10 Then
            GSVofPRmsPlan821 = 55.29
        End If
        If Y = 11 Then
            GSVofPRmsPlan821 = 57.06
        End If
        If Y = 12 Then
            GSVofPRmsPlan821 = 58.82
        End If
        If Y = 13 Then
            GSVofPRmsPlan821 = 60.59
        End If
        If Y = 14 Then
            GSVofPRmsPlan821 = 62.35
        End If
        If Y = 15 Then
            GSVofPRmsPlan821 = 64.12
        End If
        If Y = 16 Then
            GSVofPRmsPlan821 = 65.88
        End If
        If Y = 17 Then
            GSVofPRmsPlan821 = 67.65
        End If
        If Y = 18 Then
            GSVofPRmsPlan821 = 69.41
        End If
        If Y = 19 Then
            GSVofPRmsPlan821 = 71.18
        End If
        If Y = 20 Then
            GSVofPRmsPlan821 = 72.94
        End If
        If Y = 21 Then
            GSVofPRmsPlan821 = 74.71
        End If
        If Y = 22 Then
            GSVofPRmsPlan821 = 76.47
        End If
        If Y = 23 Then
            GSVofPRmsPlan821 = 78.24
        End If
        ' Y = 24 reaches exactly 80 (50 plus 17 steps), and Y = 25 stays at that cap.
        If Y = 24 Then
            GSVofPRmsPlan821 = 80.0
        End If
        If Y = 25 Then
            GSVofPRmsPlan821 = 80.0
        End If

    End Function




End Class
