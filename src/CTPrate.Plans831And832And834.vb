''' <summary>
''' Three shared lookup functions each map a three-character code string to a fixed Double value.
''' Each one tests A against a chain of literal codes with independent If statements, assigns the
''' matching value to B, and returns B. The functions do not call each other and need no call order.
''' Their code sets do not overlap, so a code that one function knows is not recognized by the other
''' two.
''' </summary>
Module CTPrate
    Friend NotInheritable Partial Class CTPRateTables
        ''' <summary>
        ''' Every If runs because there is no ElseIf or early return, but the 45 codes are distinct,
        ''' so at most one assignment happens; for example Plan831("MBK") sets B to 472.7 and
        ''' returns it.
        ''' </summary>
        Public Shared Function Plan831(ByVal A As String) As Double
            ' Values climb in code order, from 466.1 at MBG to 992.1 at MBy, and the step between
            ' neighbours widens toward the end: MBG to MBH adds 2.5, while MBx to MBy adds 92.25.
            If A = "MBG" Then B = 466.1
            If A = "MBH" Then B = 468.6
            If A = "MBI" Then B = 471.35
            If A = "MBJ" Then B = 471.75
            If A = "MBK" Then B = 472.7
            If A = "MBL" Then B = 474.05
            If A = "MBM" Then B = 475.55
            If A = "MBN" Then B = 477.2
            If A = "MBO" Then B = 478.8
            If A = "MBP" Then B = 480.25
            If A = "MBQ" Then B = 481.6
            If A = "MBR" Then B = 482.75
            If A = "MBS" Then B = 483.75
            If A = "MBT" Then B = 484.6
            If A = "MBU" Then B = 485.35
            If A = "MBV" Then B = 486
            If A = "MBW" Then B = 486.65
            If A = "MBX" Then B = 487.35
            If A = "MBY" Then B = 488.15
            If A = "MBZ" Then B = 489.05
            If A = "MBa" Then B = 490.15
            If A = "MBb" Then B = 491.55
            If A = "MBc" Then B = 493.2
            If A = "MBd" Then B = 495.15
            If A = "MBe" Then B = 497.55
            If A = "MBf" Then B = 500.45
            If A = "MBg" Then B = 503.85
            If A = "MBh" Then B = 507.9
            If A = "MBi" Then B = 512.7
            If A = "MBj" Then B = 518.35
            If A = "MBk" Then B = 525.1
            If A = "MBl" Then B = 533.15
            If A = "MBm" Then B = 542.65
            If A = "MBn" Then B = 553.95
            If A = "MBo" Then B = 567.35
            If A = "MBp" Then B = 583.3
            If A = "MBq" Then B = 602.25
            If A = "MBr" Then B = 624.8
            If A = "MBs" Then B = 651.7
            If A = "MBt" Then B = 683.95
            If A = "MBu" Then B = 722.7
            If A = "MBv" Then B = 769.8
            If A = "MBw" Then B = 827.6
            If A = "MBx" Then B = 899.85
            If A = "MBy" Then B = 992.1
            ' When A matches none of the codes, no assignment runs and the function returns
            ' whatever B holds at this point, so an unknown code raises no error here.
            Return B
        End Function
        ''' <summary>
        ''' This function checks thirteen codes with the same independent-If pattern, each giving a
        ''' distinct value from 44.15 up to 93.9; Plan832("RRI") yields 69.4.
        ''' </summary>
        Public Shared Function Plan832(ByVal A As String) As Double
            If A = "ZZA" Then B = 44.15
            If A = "YYB" Then B = 46.15
            If A = "XXC" Then B = 48.35
            If A = "WWD" Then B = 50.9
            If A = "VVE" Then B = 53.8
            If A = "UUF" Then B = 57.0
            If A = "TTG" Then B = 60.65
            If A = "SSH" Then B = 64.75
            If A = "RRI" Then B = 69.4
            If A = "QQJ" Then B = 74.65
            If A = "PPK" Then B = 80.6
            If A = "OOL" Then B = 86.1
            If A = "NNM" Then B = 93.9
            Return B
        End Function

        ''' <summary>
        ''' This function checks fifty-two codes in four blocks of thirteen, and every block uses
        ''' the same two-letter prefixes in the same order, ZU through NI, so only the third
        ''' character tells the blocks apart.
        ''' </summary>
        Public Shared Function Plan834(ByVal A As String) As Double
            ' Within a block the values rise from the ZU prefix to the NI prefix, here from 44.8
            ' up to 112.7.
            If A = "ZUU" Then B = 44.8
            If A = "YTV" Then B = 47.0
            If A = "XSW" Then B = 49.6
            If A = "WRX" Then B = 52.55
            If A = "VQY" Then B = 55.95
            If A = "UPZ" Then B = 59.9
            If A = "TOa" Then B = 63.65
            If A = "SNb" Then B = 69.15
            If A = "RMc" Then B = 75.65
            If A = "QLd" Then B = 83.2
            If A = "PKe" Then B = 92.35
            If A = "OJf" Then B = 99.5
            If A = "NIg" Then B = 112.7
            ' Each later block places the same prefix above the previous block, so ZU goes 44.8,
            ' 45.8, 46.8, 47.8 and NI goes 112.7, 116.65, 120.6, 124.6 across the four blocks.
            If A = "ZUo" Then B = 45.8
            If A = "YTp" Then B = 48.1
            If A = "XSq" Then B = 50.8
            If A = "WRr" Then B = 53.9
            If A = "VQs" Then B = 57.5
            If A = "UPt" Then B = 61.6
            If A = "TOu" Then B = 65.5
            If A = "SNv" Then B = 71.25
            If A = "RMw" Then B = 78.0
            If A = "QLx" Then B = 85.9
            If A = "PKy" Then B = 95.4
            If A = "OJz" Then B = 102.9
            ' From here on the keys contain accented letters, so a caller must pass those same
            ' characters for the lookup to match.
            If A = "NIž" Then B = 116.65
            If A = "ZUÇ" Then B = 46.8
            If A = "YTÈ" Then B = 49.2
            If A = "XSÉ" Then B = 52.05
            If A = "WRÊ" Then B = 55.3
            If A = "VQË" Then B = 59.0
            If A = "UPÌ" Then B = 63.35
            If A = "TOÍ" Then B = 67.4
            If A = "SNÎ" Then B = 73.4
            If A = "RMÏ" Then B = 80.4
            If A = "QLÒ" Then B = 88.55
            If A = "PKÓ" Then B = 98.5
            If A = "OJÔ" Then B = 106.3
            If A = "NIÕ" Then B = 120.6
            If A = "ZUâ" Then B = 47.8
            If A = "YTã" Then B = 50.3
            If A = "XSä" Then B = 53.25
            If A = "WRå" Then B = 56.65
            If A = "VQè" Then B = 60.55
            If A = "UPé" Then B = 65.05
            If A = "TOê" Then B = 69.3
            If A = "SNë" Then B = 75.5
            If A = "RMì" Then B = 82.75
            If A = "QLí" Then B = 91.25
            If A = "PKî" Then B = 101.55
            If A = "OJï" Then B = 109.7
            If A = "NIò" Then B = 124.6
            ' As in the other two functions, an unmatched code reaches this return with B left
            ' unchanged by the call.
            Return B
        End Function

    End Class
End Module
