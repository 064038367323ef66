' Looks up a fixed Double rate for a three-character code by testing the code against each key in
' turn, storing any match in B and returning B.
Partial Module TPrates
    Partial Class TPRateTables
        ''' <summary>
        ''' Every If runs with no early exit, so if more than one test matched, the last one would
        ''' set B; the rates never fall down the list, from 52.85 at "ZZN" to 67.2 at "ZZt".
        ''' </summary>
        Public Shared Function Plan93(ByVal A As String) As Double
            If (A = "ZZN") Then B = 52.85
            If (A = "ZZO") Then B = 52.85
            If (A = "ZZP") Then B = 52.85
            If (A = "ZZQ") Then B = 52.9
            If (A = "ZZR") Then B = 52.95
            If (A = "ZZS") Then B = 53.05
            If (A = "ZZT") Then B = 53.1
            If (A = "ZZU") Then B = 53.2
            If (A = "ZZV") Then B = 53.3
            If (A = "ZZW") Then B = 53.45
            If (A = "ZZX") Then B = 53.6
            If (A = "ZZY") Then B = 53.75
            If (A = "ZZZ") Then B = 53.95
            ' Keys after "ZZZ" go on with lowercase letters, so "ZZN" (52.85) and "ZZn" (60.7) are
            ' separate keys that differ only by letter case.
            If (A = "ZZa") Then B = 54.2
            If (A = "ZZb") Then B = 54.45
            If (A = "ZZc") Then B = 54.75
            If (A = "ZZd") Then B = 55.05
            If (A = "ZZe") Then B = 55.4
            If (A = "ZZf") Then B = 55.8
            If (A = "ZZg") Then B = 56.2
            If (A = "ZZh") Then B = 56.7
            If (A = "ZZi") Then B = 57.2
            If (A = "ZZj") Then B = 57.8
            If (A = "ZZk") Then B = 58.45
            If (A = "ZZl") Then B = 59.1
            If (A = "ZZm") Then B = 59.85
            If (A = "ZZn") Then B = 60.7
            If (A = "ZZo") Then B = 61.55
            If (A = "ZZp") Then B = 62.55
            If (A = "ZZq") Then B = 63.55
            If (A = "ZZr") Then B = 64.7
            If (A = "ZZs") Then B = 65.9
            If (A = "ZZt") Then B = 67.2
            ' If A matches no key, nothing here assigns B, so the value returned is whatever B
            ' already held.
            Return B
        End Function
    End Class
End Module
