' Plan166 returns 976 for the code "KKA" and 995 for "FFA".
Partial Module TPrates
    Partial Friend Class TPRateTables

        Public Shared Function Plan166(ByVal A As String) As Double
            If A = "KKA" Then B = 976
            If A = "FFA" Then B = 995
            ' For any other code, B keeps whatever value it already held.
            Return B
        End Function
    End Class

End Module
