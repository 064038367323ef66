' Looks up a fixed rate for a three-character code in Plan159, which stores the matching value in
' B and returns it.
Partial Module TPrates
    Partial Friend NotInheritable Class TPRateTables

        ''' <summary>
        ''' Each If is tested in turn, with no early exit. Because all the codes differ, at most one
        ''' assignment to B happens per call.
        ''' </summary>
        Public Shared Function Plan159(ByVal A As String) As Double
            ' Codes come in pairs that share a first letter. The code with B in the middle carries
            ' the larger value, for example QBK gives 1003.6 and QIK gives 165.7.
            If A = "QBK" Then B = 1003.6
            If A = "QIK" Then B = 165.7
            If A = "RBJ" Then B = 975.45
            If A = "RJJ" Then B = 147.2
            If A = "SBI" Then B = 947.5
            If A = "SKI" Then B = 137.15
            If A = "TBH" Then B = 920.2
            If A = "TLH" Then B = 124.3
            If A = "UBG" Then B = 893.2
            If A = "UMG" Then B = 113.5
            If A = "VBF" Then B = 866.55
            If A = "VNF" Then B = 104.35
            If A = "WBE" Then B = 840.25
            If A = "WOE" Then B = 96.45
            If A = "XBD" Then B = 814.4
            If A = "XPD" Then B = 91.05
            If A = "YBC" Then B = 789.05
            If A = "YQC" Then B = 84.8
            If A = "ZBB" Then B = 764.15
            If A = "ZRB" Then B = 79.25
            If A = "aBA" Then B = 739.8
            If A = "aSA" Then B = 74.3
            ' For a code that is not listed, the result is whatever B held before the call.
            Return B
        End Function

    End Class
End Module
