' Looks up a fixed rate from a hard-coded table keyed on the Term, PPT and Age arguments.
' TR_Rate847 turns each argument into a fragment with NumCode and joins them into one key string.
' It then compares that key against literals grouped by their first two characters, one block per
' Term/PPT prefix. It returns the rate of the matching literal, or 0 when nothing matches, and
' reads no database or shared state.
Imports System.Data.SQLite
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Net.Mail
Imports System.Math

Partial Module perfectDBnew

    Partial Class PlanDB
        ''' <summary>
        ''' The result is a pure function of the three arguments, so callers can call it in any
        ''' order or repeatedly. Callers should treat a return of 0 as "no rate in the table" rather
        ''' than a real rate.
        ''' </summary>
        Public Shared Function TR_Rate847(ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer) As Double  'New 26.02.2021
            Dim code As String
            ' RP starts at 0 so that an unmatched key falls through every test and returns 0.
            Dim RP As Double = 0
            ' The key order is Term, then PPT, then Age, and every literal below assumes that
            ' order, so swapping arguments finds a different entry or none. Every literal is three
            ' characters, so a code of any other length matches nothing and yields 0.
            code = NumCode(Term) & NumCode(PPT) & NumCode(Age)

            ' The tests are independent Ifs rather than ElseIf, so all of them run on every call.
            ' Because no literal repeats, at most one assigns RP. Within a block, rates rise as
            ' the Age character moves along its sequence: "OKS" gives 1.85, while "OKa" gives
            ' 2.19.
            If code = "OKS" Then RP = 1.85
            If code = "OKT" Then RP = 1.88
            If code = "OKU" Then RP = 1.92
            If code = "OKV" Then RP = 1.95
            If code = "OKW" Then RP = 1.99
            If code = "OKX" Then RP = 2.02
            If code = "OKY" Then RP = 2.07
            If code = "OKZ" Then RP = 2.12
            ' Upper- and lower-case third characters appear as separate keys with different rates;
            ' "OKS" returns 1.85 but "OKs" returns 7.95, so the comparison depends on case.
            If code = "OKa" Then RP = 2.19
            If code = "OKb" Then RP = 2.26
            If code = "OKc" Then RP = 2.35
            If code = "OKd" Then RP = 2.46
            If code = "OKe" Then RP = 2.58
            If code = "OKf" Then RP = 2.72
            If code = "OKg" Then RP = 2.89
            If code = "OKh" Then RP = 3.09
            If code = "OKi" Then RP = 3.32
            If code = "OKj" Then RP = 3.58
            If code = "OKk" Then RP = 3.88
            If code = "OKl" Then RP = 4.23
            If code = "OKm" Then RP = 4.61
            If code = "OKn" Then RP = 5.05
            If code = "OKo" Then RP = 5.53
            If code = "OKp" Then RP = 6.06
            If code = "OKq" Then RP = 6.63
            If code = "OKr" Then RP = 7.27
            If code = "OKs" Then RP = 7.95
            If code = "OKt" Then RP = 8.68
            If code = "OKu" Then RP = 9.46
            If code = "OKv" Then RP = 10.3
            If code = "OKw" Then RP = 11.18
            If code = "OKx" Then RP = 12.12
            If code = "OKy" Then RP = 13.12
            If code = "OKz" Then RP = 14.18
            ' This block continues past "z" into non-ASCII characters, so it covers more Age codes
            ' (38) than any other block. The source file's encoding must preserve these characters
            ' for the keys to match.
            If code = "OKž" Then RP = 15.3
            If code = "OKŸ" Then RP = 16.49
            If code = "OKÀ" Then RP = 17.77
            If code = "OKÁ" Then RP = 19.14

            ' The second prefix block has 34 Age entries and ends at "z". A key such as "QMž" is
            ' therefore absent and returns 0.
            If code = "QMS" Then RP = 1.76
            If code = "QMT" Then RP = 1.8
            If code = "QMU" Then RP = 1.83
            If code = "QMV" Then RP = 1.87
            If code = "QMW" Then RP = 1.91
            If code = "QMX" Then RP = 1.95
            If code = "QMY" Then RP = 2.01
            If code = "QMZ" Then RP = 2.07
            If code = "QMa" Then RP = 2.14
            If code = "QMb" Then RP = 2.22
            If code = "QMc" Then RP = 2.33
            If code = "QMd" Then RP = 2.44
            If code = "QMe" Then RP = 2.58
            If code = "QMf" Then RP = 2.74
            If code = "QMg" Then RP = 2.93
            If code = "QMh" Then RP = 3.15
            If code = "QMi" Then RP = 3.4
            If code = "QMj" Then RP = 3.68
            If code = "QMk" Then RP = 4
            If code = "QMl" Then RP = 4.36
            If code = "QMm" Then RP = 4.77
            If code = "QMn" Then RP = 5.21
            If code = "QMo" Then RP = 5.7
            If code = "QMp" Then RP = 6.23
            If code = "QMq" Then RP = 6.81
            If code = "QMr" Then RP = 7.43
            If code = "QMs" Then RP = 8.11
            If code = "QMt" Then RP = 8.83
            If code = "QMu" Then RP = 9.6
            If code = "QMv" Then RP = 10.43
            If code = "QMw" Then RP = 11.31
            If code = "QMx" Then RP = 12.25
            If code = "QMy" Then RP = 13.25
            If code = "QMz" Then RP = 14.31

            ' The third prefix block has 31 entries and stops at "w". For example, "SOa" returns
            ' 2.14, while "SOx" returns 0.
            If code = "SOS" Then RP = 1.71
            If code = "SOT" Then RP = 1.75
            If code = "SOU" Then RP = 1.79
            If code = "SOV" Then RP = 1.83
            If code = "SOW" Then RP = 1.88
            If code = "SOX" Then RP = 1.93
            If code = "SOY" Then RP = 1.99
            If code = "SOZ" Then RP = 2.06
            If code = "SOa" Then RP = 2.14
            If code = "SOb" Then RP = 2.24
            If code = "SOc" Then RP = 2.35
            If code = "SOd" Then RP = 2.49
            If code = "SOe" Then RP = 2.65
            If code = "SOf" Then RP = 2.83
            If code = "SOg" Then RP = 3.04
            If code = "SOh" Then RP = 3.27
            If code = "SOi" Then RP = 3.55
            If code = "SOj" Then RP = 3.85
            If code = "SOk" Then RP = 4.19
            If code = "SOl" Then RP = 4.57
            If code = "SOm" Then RP = 4.98
            If code = "SOn" Then RP = 5.44
            If code = "SOo" Then RP = 5.93
            If code = "SOp" Then RP = 6.47
            If code = "SOq" Then RP = 7.05
            If code = "SOr" Then RP = 7.68
            If code = "SOs" Then RP = 8.36
            If code = "SOt" Then RP = 9.09
            If code = "SOu" Then RP = 9.87
            If code = "SOv" Then RP = 10.7
            If code = "SOw" Then RP = 11.6

            ' The last and shortest prefix block has 28 entries and ends at "t".
            If code = "UQS" Then RP = 1.71
            If code = "UQT" Then RP = 1.75
            If code = "UQU" Then RP = 1.8
            If code = "UQV" Then RP = 1.85
            If code = "UQW" Then RP = 1.9
            If code = "UQX" Then RP = 1.96
            If code = "UQY" Then RP = 2.03
            If code = "UQZ" Then RP = 2.12
            If code = "UQa" Then RP = 2.22
            If code = "UQb" Then RP = 2.33
            If code = "UQc" Then RP = 2.46
            If code = "UQd" Then RP = 2.62
            If code = "UQe" Then RP = 2.8
            If code = "UQf" Then RP = 3
            If code = "UQg" Then RP = 3.23
            If code = "UQh" Then RP = 3.5
            If code = "UQi" Then RP = 3.79
            If code = "UQj" Then RP = 4.12
            If code = "UQk" Then RP = 4.48
            If code = "UQl" Then RP = 4.88
            If code = "UQm" Then RP = 5.31
            If code = "UQn" Then RP = 5.78
            If code = "UQo" Then RP = 6.29
            If code = "UQp" Then RP = 6.85
            If code = "UQq" Then RP = 7.45
            If code = "UQr" Then RP = 8.1
            If code = "UQs" Then RP = 8.8
            If code = "UQt" Then RP = 9.56

            ' Only one key can have matched, so RP holds either that key's rate or the initial 0.
            Return RP

        End Function
    End Class

End Module
