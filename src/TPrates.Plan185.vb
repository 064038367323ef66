' Maps a three-character code to a fixed decimal rate for one rate table by testing the code
' against a list of literal keys and returning the value set for the match. The result is held in
' B, which is not declared inside the function, so the value returned depends on B as well as on
' the argument.
Partial Module TPrates
    Partial Class TPRateTables

        ''' <summary>
        ''' Every If statement runs on each call, one after another, because none of them returns
        ''' early. The matching test sets B, and the remaining tests fail without changing it.
        ''' Matching uses the = operator on whole strings, so a code with extra spaces or a
        ''' different length matches no entry.
        ''' </summary>
        Public Shared Function Plan185(ByVal A As String) As Double
            ' Example: Plan185("XGA") matches here and sets B to 112.55. It then passes through
            ' the remaining tests unchanged and returns 112.55.
            If A = "XGA" Then B = 112.55
            If A = "bWA" Then B = 40.6
            If A = "YTA" Then B = 49.45
            If A = "bGA" Then B = 95.45
            If A = "aVA" Then B = 43.25
            If A = "YGA" Then B = 108.0
            If A = "aGA" Then B = 99.45
            If A = "XSA" Then B = 53.1
            If A = "ZGA" Then B = 103.65
            If A = "ZUA" Then B = 46.2
            If A = "bVB" Then B = 43.15
            If A = "bGB" Then B = 99.25
            If A = "aUB" Then B = 46.1
            If A = "XGB" Then B = 117.05
            If A = "ZTB" Then B = 49.35
            If A = "ZGB" Then B = 107.75
            If A = "YSB" Then B = 53.0
            If A = "YGB" Then B = 112.3
            If A = "XRB" Then B = 57.1
            If A = "aGB" Then B = 103.4
            ' Entries are not ordered by key or by value, so a new code can go on any line. If a
            ' key were added twice, the later line's value would win, since the last matching
            ' assignment stands.
            If A = "aGC" Then B = 107.65
            If A = "bUC" Then B = 46.05
            If A = "YGC" Then B = 116.95
            If A = "XQC" Then B = 61.65
            If A = "aTC" Then B = 49.3
            If A = "YRC" Then B = 57.05
            If A = "XGC" Then B = 121.9
            If A = "ZSC" Then B = 52.95
            If A = "ZGC" Then B = 112.2
            If A = "bGC" Then B = 103.3
            If A = "XPD" Then B = 66.9
            If A = "bGD" Then B = 107.65
            If A = "aSD" Then B = 52.95
            If A = "aGD" Then B = 112.2
            If A = "bTD" Then B = 49.3
            If A = "ZGD" Then B = 116.9
            If A = "ZRD" Then B = 57.0
            If A = "YGD" Then B = 121.85
            If A = "YQD" Then B = 61.65
            If A = "XGD" Then B = 127.0
            If A = "bSE" Then B = 52.95
            If A = "aRE" Then B = 57.0
            If A = "XOE" Then B = 71.8
            If A = "aGE" Then B = 116.9
            If A = "YGE" Then B = 127.0
            If A = "XGE" Then B = 132.35
            If A = "bGE" Then B = 112.15
            If A = "YPE" Then B = 66.9
            If A = "ZGE" Then B = 121.85
            If A = "ZQE" Then B = 61.65
            If A = "aGF" Then B = 121.85
            If A = "YOF" Then B = 71.8
            If A = "bRF" Then B = 57.05
            If A = "YGF" Then B = 132.35
            If A = "XNF" Then B = 78.65
            If A = "XGF" Then B = 137.95
            If A = "aQF" Then B = 61.65
            If A = "ZPF" Then B = 66.9
            If A = "bGF" Then B = 116.9
            If A = "ZGF" Then B = 127.0
            If A = "bQG" Then B = 61.7
            If A = "aPG" Then B = 66.95
            If A = "XGG" Then B = 143.75
            If A = "aGG" Then B = 127.0
            If A = "XMG" Then B = 86.7
            If A = "YGG" Then B = 137.95
            If A = "YNG" Then B = 78.65
            If A = "ZGG" Then B = 132.35
            If A = "ZOG" Then B = 71.8
            If A = "bGG" Then B = 121.85
            If A = "aGH" Then B = 132.4
            If A = "bGH" Then B = 127.05
            If A = "bPH" Then B = 66.95
            If A = "XGH" Then B = 149.85
            If A = "XLH" Then B = 96.25
            If A = "YGH" Then B = 143.8
            If A = "aOH" Then B = 71.85
            If A = "ZNH" Then B = 78.7
            If A = "ZGH" Then B = 138.0
            If A = "YMH" Then B = 86.7
            If A = "bOI" Then B = 71.9
            If A = "ZMI" Then B = 86.75
            If A = "YLI" Then B = 96.3
            If A = "aGI" Then B = 138.05
            If A = "YGI" Then B = 149.9
            If A = "XKI" Then B = 107.8
            If A = "XGI" Then B = 156.2
            If A = "aNI" Then B = 78.75
            If A = "bGI" Then B = 132.45
            If A = "ZGI" Then B = 143.85
            If A = "bGJ" Then B = 138.05
            If A = "aGJ" Then B = 143.9
            If A = "XGJ" Then B = 162.75
            If A = "ZLJ" Then B = 96.35
            ' No rate is computed from another; each is read straight from its own line, so
            ' changing one entry affects only that code.
            If A = "XJJ" Then B = 117.05
            If A = "YGJ" Then B = 156.2
            If A = "bNJ" Then B = 78.8
            If A = "aMJ" Then B = 86.8
            If A = "YKJ" Then B = 107.85
            If A = "ZGJ" Then B = 149.95
            If A = "aGK" Then B = 150.0
            If A = "ZKK" Then B = 107.9
            If A = "ZGK" Then B = 156.3
            If A = "YJK" Then B = 117.1
            If A = "YGK" Then B = 162.8
            If A = "XIK" Then B = 133.75
            If A = "XGK" Then B = 169.65
            If A = "bMK" Then B = 86.85
            If A = "bGK" Then B = 143.95
            If A = "aLK" Then B = 96.4
            If A = "YIL" Then B = 133.8
            If A = "aGL" Then B = 156.35
            If A = "XHL" Then B = 155.3
            If A = "XGL" Then B = 176.75
            If A = "ZGL" Then B = 162.9
            If A = "ZJL" Then B = 117.2
            If A = "bGL" Then B = 150.05
            If A = "aKL" Then B = 107.95
            If A = "bLL" Then B = 96.45
            If A = "YGL" Then B = 169.7
            ' Values are Double literals, so a returned rate such as 169.75 carries the usual
            ' binary floating-point approximation rather than an exact decimal.
            If A = "ZGM" Then B = 169.75
            If A = "XGM" Then B = 184.2
            If A = "ZIM" Then B = 133.9
            If A = "bKM" Then B = 108.05
            If A = "aGM" Then B = 162.95
            If A = "bGM" Then B = 156.4
            If A = "YGM" Then B = 176.85
            If A = "YHM" Then B = 155.4
            If A = "aJM" Then B = 117.25
            ' When A matches none of the keys, including when it is Nothing, no assignment runs.
            ' The function then returns whatever B held before the call, such as the rate left by
            ' a previous lookup.
            Return B
        End Function

    End Class

End Module
