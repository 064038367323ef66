' Looks up a fixed Double rate for a three-character code. The only member shown is the shared
' function Plan184. It compares its argument with a list of literal codes, writes the value of a
' matching code into B, and then returns B. B is not declared here, so its value stays outside any
' one call.
Partial Module TPrates
    Partial Class TPRateTables
        ''' <summary>
        ''' Every If is its own statement, with no ElseIf or early exit. So all tests run on every
        ''' call, and the last matching line sets the result. The codes listed look distinct, so at
        ''' most one line ever matches. For example, Plan184("XGC") fails every test except the one
        ''' that sets B to 119.4, and it returns 119.4.
        ''' </summary>
        Public Shared Function Plan184(A As String) As Double
            ' When A matches none of the codes below, nothing here assigns B. The function then
            ' returns whatever B already holds, such as a value left over from an earlier call.
            If (A = "XSA") Then B = 52.5
            If (A = "XGA") Then B = 111.25
            If (A = "aVA") Then B = 43.3
            If (A = "aGA") Then B = 99.6
            If (A = "ZUA") Then B = 46.05
            If (A = "YTA") Then B = 49.1
            If (A = "ZGA") Then B = 103.35
            If (A = "bGA") Then B = 95.95
            If (A = "bWA") Then B = 40.8
            ' Codes share their last character in groups. Across the A to M groups, the values in
            ' each group roughly grow with each later letter. In the "XG" series, for example, the
            ' value goes from 111.25 for A to 170.2 for M.
            If (A = "YGA") Then B = 107.25
            If (A = "ZTB") Then B = 49
            If (A = "ZGB") Then B = 107
            If (A = "YSB") Then B = 52.4
            If (A = "YGB") Then B = 111.05
            If (A = "XRB") Then B = 56.2
            If (A = "XGB") Then B = 115.2
            If (A = "bGB") Then B = 99.35
            If (A = "aUB") Then B = 45.95
            If (A = "aGB") Then B = 103.1
            If (A = "bVB") Then B = 43.2
            If (A = "XGC") Then B = 119.4
            If (A = "ZSC") Then B = 52.35
            If (A = "bGC") Then B = 103.05
            If (A = "bUC") Then B = 45.9
            If (A = "aTC") Then B = 48.95
            If (A = "aGC") Then B = 106.95
            If (A = "YRC") Then B = 56.15
            If (A = "YGC") Then B = 115.1
            If (A = "ZGC") Then B = 110.95
            If (A = "XQC") Then B = 60.4
            If (A = "ZRD") Then B = 56.15
            If (A = "ZGD") Then B = 115.1
            If (A = "XGD") Then B = 123.8
            If (A = "YQD") Then B = 60.4
            If (A = "XPD") Then B = 65.25
            If (A = "YGD") Then B = 119.4
            If (A = "aGD") Then B = 110.95
            If (A = "bGD") Then B = 106.9
            If (A = "bTD") Then B = 48.95
            If (A = "aSD") Then B = 52.35
            ' The middle character also matters. A "G" in the middle gives the larger values in a
            ' group, such as 128.35 here against 52.35 for "bSE". A reordering or a changed
            ' literal affects only the code written on its own line.
            If (A = "XGE") Then B = 128.35
            If (A = "bSE") Then B = 52.35
            If (A = "ZQE") Then B = 60.4
            If (A = "bGE") Then B = 110.9
            If (A = "XOE") Then B = 69.65
            If (A = "YGE") Then B = 123.8
            If (A = "ZGE") Then B = 119.35
            If (A = "aRE") Then B = 56.15
            If (A = "aGE") Then B = 115.05
            If (A = "YPE") Then B = 65.25
            If (A = "ZGF") Then B = 123.8
            If (A = "aGF") Then B = 119.4
            If (A = "YOF") Then B = 69.65
            If (A = "YGF") Then B = 128.4
            If (A = "ZPF") Then B = 65.25
            If (A = "bGF") Then B = 115.1
            If (A = "XNF") Then B = 75.9
            If (A = "XGF") Then B = 133.1
            If (A = "bRF") Then B = 56.15
            If (A = "aQF") Then B = 60.4
            If (A = "aGG") Then B = 123.85
            If (A = "bQG") Then B = 60.45
            If (A = "aPG") Then B = 65.3
            If (A = "XGG") Then B = 137.95
            If (A = "ZOG") Then B = 69.7
            If (A = "ZGG") Then B = 128.4
            If (A = "YNG") Then B = 75.9
            If (A = "YGG") Then B = 133.1
            If (A = "XMG") Then B = 83.2
            If (A = "bGG") Then B = 119.4
            If (A = "aOH") Then B = 69.75
            If (A = "bGH") Then B = 123.9
            If (A = "aGH") Then B = 128.45
            If (A = "bPH") Then B = 65.3
            If (A = "XLH") Then B = 91.85
            If (A = "XGH") Then B = 143.0
            If (A = "ZGH") Then B = 133.15
            If (A = "YMH") Then B = 83.25
            If (A = "YGH") Then B = 138.0
            If (A = "ZNH") Then B = 75.95
            If (A = "bGI") Then B = 128.5
            If (A = "aNI") Then B = 76.0
            If (A = "aGI") Then B = 133.2
            If (A = "XGI") Then B = 148.15
            If (A = "ZMI") Then B = 83.3
            If (A = "YGI") Then B = 143.05
            If (A = "ZGI") Then B = 138.05
            If (A = "bOI") Then B = 69.75
            If (A = "XKI") Then B = 102.25
            If (A = "YLI") Then B = 91.9
            ' The first character and the middle letter vary together. For example, "XJJ" and
            ' "YKJ" sit close to each other at 110.35 and 102.3, and both are well below "XGJ" at
            ' 153.45.
            If (A = "XJJ") Then B = 110.35
            If (A = "bNJ") Then B = 76.05
            If (A = "bGJ") Then B = 133.25
            If (A = "YKJ") Then B = 102.3
            If (A = "ZLJ") Then B = 91.95
            If (A = "XGJ") Then B = 153.45
            If (A = "aMJ") Then B = 83.3
            If (A = "ZGJ") Then B = 143.05
            If (A = "YGJ") Then B = 148.2
            If (A = "aGJ") Then B = 138.1
            If (A = "bGK") Then B = 138.15
            If (A = "aLK") Then B = 92.0
            If (A = "aGK") Then B = 143.15
            If (A = "ZGK") Then B = 148.25
            If (A = "ZKK") Then B = 102.35
            If (A = "YJK") Then B = 110.45
            If (A = "XGK") Then B = 158.9
            If (A = "YGK") Then B = 153.5
            If (A = "XIK") Then B = 125.3
            If (A = "bMK") Then B = 83.4
            If (A = "YGL") Then B = 158.95
            If (A = "XGL") Then B = 164.5
            If (A = "YIL") Then B = 125.4
            If (A = "aGL") Then B = 148.35
            If (A = "bLL") Then B = 92.05
            If (A = "ZJL") Then B = 110.5
            If (A = "aKL") Then B = 102.45
            If (A = "bGL") Then B = 143.2
            If (A = "XHL") Then B = 144.5
            If (A = "ZGL") Then B = 153.6
            If (A = "YGM") Then B = 164.55
            If (A = "XGM") Then B = 170.2
            If (A = "ZGM") Then B = 159.05
            If (A = "YHM") Then B = 144.6
            If (A = "aJM") Then B = 110.55
            If (A = "bKM") Then B = 102.5
            If (A = "aGM") Then B = 153.65
            If (A = "bGM") Then B = 148.4
            If (A = "ZIM") Then B = 125.45
            ' The function result comes only from B, so any new code needs its own If line above
            ' this point before it can be returned.
            Plan184 = B
        End Function
    End Class
End Module
