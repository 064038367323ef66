''' <summary>
''' Plan8 maps a three-character code to a fixed Double rate. It compares the code against each
''' listed key in turn, stores the matching rate in B, and returns B.
''' </summary>
Module TPrates

    Partial Class TPRateTables

        ''' <summary>
        ''' Each If stands alone rather than being chained with ElseIf, so every key is compared
        ''' even after a match. Because the keys are distinct, at most one assignment fires. For
        ''' example, input "ABQ" sets B to 307.15 and returns it.
        ''' </summary>
        Public Shared Function Plan8(ByVal A As String) As Double
            ' The first four keys, ABM through ABP, all give 301.75. From ABQ onward, each key in
            ' this sequence gives a larger value than the key before it.
            If A = "ABM" Then B = 301.75
            If A = "ABN" Then B = 301.75
            If A = "ABO" Then B = 301.75
            If A = "ABP" Then B = 301.75
            If A = "ABQ" Then B = 307.15
            If A = "ABR" Then B = 312.95
            If A = "ABS" Then B = 318.75
            If A = "ABT" Then B = 324.95
            If A = "ABU" Then B = 331.15
            If A = "ABV" Then B = 337.85
            If A = "ABW" Then B = 344.55
            If A = "ABX" Then B = 351.7
            If A = "ABY" Then B = 359
            If A = "ABZ" Then B = 366.5
            If A = "ABa" Then B = 374.4
            If A = "ABb" Then B = 382.35
            If A = "ABc" Then B = 390.85
            If A = "ABd" Then B = 399.45
            If A = "ABe" Then B = 408.35
            If A = "ABf" Then B = 417.5
            If A = "ABg" Then B = 426.9
            If A = "ABh" Then B = 436.45
            If A = "ABi" Then B = 446.35
            If A = "ABj" Then B = 456.65
            If A = "ABk" Then B = 467
            If A = "ABl" Then B = 477.7
            If A = "ABm" Then B = 488.55
            If A = "ABn" Then B = 499.7
            If A = "ABo" Then B = 511.05
            If A = "ABp" Then B = 522.7
            If A = "ABq" Then B = 534.6
            If A = "ABr" Then B = 546.65
            If A = "ABs" Then B = 558.9
            If A = "ABt" Then B = 571.35
            If A = "ABu" Then B = 584
            If A = "ABv" Then B = 596.8
            If A = "ABw" Then B = 609.75
            If A = "ABx" Then B = 622.9
            If A = "ABy" Then B = 636.3
            If A = "ABz" Then B = 649.7
            If A = "ABž" Then B = 663.35
            If A = "ABŸ" Then B = 677.05
            If A = "ABÀ" Then B = 690.9
            If A = "ABÁ" Then B = 704.85
            If A = "ABÂ" Then B = 718.8
            If A = "ABÃ" Then B = 732.9
            If A = "ABÄ" Then B = 746.85
            If A = "ABÅ" Then B = 761.1
            If A = "ABÇ" Then B = 775.25
            ' Input that matches no key makes no assignment, so the value returned is whatever B
            ' held beforehand.
            Return B
        End Function

    End Class

End Module
