''' <summary>
''' Turns a table rate for PN, T, P and A into amounts for sum S, returned as a six-slot array.
''' </summary>
Public Class ABC_Call
    Shared Function CTP(ByVal PN As Integer, ByVal T As Integer, ByVal P As Integer, ByVal A As Integer, ByVal S As Integer, ByVal N5 As Double) As Double()
        Dim RateCTP As Double = CTPrate.CTPRateTables.TPratesNew(PN, T, P, A)
        Dim p0 As Double = 0
        Dim p1 As Double = 0
        Dim p2 As Double = 0
        Dim p15 As Double = 0
        Dim p35 As Double = 0
        Dim pocatek As Double = 0
        ' Percent changes off the rate: 2 turns rate 10 into 9.8, and negative values raise it.
        Dim PayA As Double() = {2, 1, 0, -5, 0}

        If PN = 853 Then
            PayA = {0, -2, -3, -3.5, -3.5}
        End If

        If P <> 1 Then
            p0 = Math.Round(((RateCTP - (RateCTP * PayA(0) / 100)) - N5) * S / 1000)
            p1 = Math.Round(((RateCTP - (RateCTP * PayA(1) / 100)) - N5) * S / 1000)
            p2 = Math.Round(((RateCTP - (RateCTP * PayA(2) / 100)) - N5) * S / 1000)
            p15 = Math.Round(((RateCTP - (RateCTP * PayA(3) / 100)) - N5) * S / 1000)
            p35 = Math.Round(((RateCTP - (RateCTP * PayA(4) / 100)) - N5) * S / 1000)
        Else
            ' Integer division drops remainders, so an S of 1500 counts as 1, and the other five
            ' slots stay zero.
            pocatek = (RateCTP - N5) * (S \ 1000)
        End If
        Return {p0, p1, p2, p15, p35, pocatek}
    End Function
End Class
