' Computes four rounded amounts from Age, PT and MT, one for each mode letter Y, H, Q and M. PT
' becomes a letter position for the AllCal.JeevanSeltavexFinalTable810w lookup, a per-mode addend
' is chosen by the MT band, and each sum is scaled by whole thousands of MT and divided by 1, 2, 4
' or 12.
Imports System.Data.SQLite
Partial Public Class ABC_189_New
    Public Shared Function R189(Age As Integer, PT As Integer, MT As Integer) As Double()
        Dim Prem As String = "Z"
        ' PT values 0 and 1 both map to "A"; any PT outside 0 to 10 leaves "Z", so the lookup
        ' receives position 26.
        If PT = 0 Or PT = 1 Then
            Prem = "A"
        End If
        If PT = 2 Then
            Prem = "B"
        End If
        If PT = 3 Then
            Prem = "C"
        End If
        If PT = 4 Then
            Prem = "D"
        End If
        If PT = 5 Then
            Prem = "E"
        End If
        If PT = 6 Then
            Prem = "F"
        End If
        If PT = 7 Then
            Prem = "G"
        End If
        If PT = 8 Then
            Prem = "H"
        End If
        If PT = 9 Then
            Prem = "I"
        End If
        If PT = 10 Then
            Prem = "J"
        End If
        Dim AC1 As Double = 0
        Dim AC2 As Double = 0
        Dim AC3 As Double = 0
        Dim AC4 As Double = 0
        Dim BC1 As Double = 0
        Dim BC2 As Double = 0
        Dim BC3 As Double = 0
        Dim BC4 As Double = 0
        Dim RE1 As Double = 0
        Dim RE2 As Double = 0
        Dim RE3 As Double = 0
        Dim RE4 As Double = 0
        Dim Y1 As Double = 0
        Dim H1 As Double = 0
        Dim Q1 As Double = 0
        Dim M1 As Double = 0


        ' Asc(Prem) - 64 gives the letter's alphabet position, e.g. PT = 3 gives "C", 67 - 64 = 3.
        AC1 = AllCal.JeevanSeltavexFinalTable810w(Age, Asc(Prem) - 64, "Y")
        AC2 = AllCal.JeevanSeltavexFinalTable810w(Age, Asc(Prem) - 64, "H")
        AC3 = AllCal.JeevanSeltavexFinalTable810w(Age, Asc(Prem) - 64, "Q")
        AC4 = AllCal.JeevanSeltavexFinalTable810w(Age, Asc(Prem) - 64, "M")
        ' An MT below 250000 matches no band, leaving every BC at 0 so only the table values
        ' count.
        If MT >= 250000 And MT <= 499999 Then
            BC1 = 3.75
            BC2 = 3.45
            BC3 = 3.35
            BC4 = 2.9
        End If
        If MT >= 500000 And MT <= 749999 Then
            BC1 = 4
            BC2 = 3.7
            BC3 = 3.6
            BC4 = 3.5
        End If
        If MT >= 750000 And MT <= 999999 Then
            BC1 = 4.3
            BC2 = 4
            BC3 = 3.9
            BC4 = 3.8
        End If
        If MT >= 1000000 Then
            BC1 = 4.35
            BC2 = 4.05
            BC3 = 3.95
            BC4 = 3.9
        End If
        RE1 = AC1 + BC1
        RE2 = AC2 + BC2
        RE3 = AC3 + BC3
        RE4 = AC4 + BC4
        ' MT \ 1000 is integer division, so MT = 750500 gives 750, and with RE1 = 10 that gives
        ' 7500.
        Y1 = Math.Round((MT \ 1000) * RE1)
        H1 = Math.Round(((MT \ 1000) * RE2) / 2)
        Q1 = Math.Round(((MT \ 1000) * RE3) / 4)
        M1 = Math.Round(((MT \ 1000) * RE4) / 12)

        Dim Premium() As Double
        ' Four elements, indices 0 to 3, returned in the order Y, H, Q, M.
        ReDim Premium(3)
        Premium(0) = Y1
        Premium(1) = H1
        Premium(2) = Q1
        Premium(3) = M1
        Return Premium
    End Function
End Class
