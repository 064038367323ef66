' Looks up a Double rate for a three-character code in hard-coded tables, one table per shared
' function. Each function runs a flat chain of independent If tests, assigns the matching value to
' B and returns B. Every test runs on every call, since nothing exits early. B is not declared
' inside either function, so both functions write the same variable from the enclosing scope. A
' code missing from a table therefore returns whatever B last held, which may come from the other
' function or from an earlier call.
Imports System.Data.OleDb
Imports System.Security.AccessControl
Imports System.Management
Imports System.Data.SQLite

Partial Module CTPrate

    Partial Class CTPRateTables

        ''' <summary>
        ''' Codes use a two-letter prefix (SO, UQ, OK or QM) and a third character that runs from S
        ''' through Z and then into lowercase. Where the lowercase run stops differs per prefix.
        ''' Within each prefix the rate never falls as the third character advances. For example,
        ''' "QMa" matches only its own test, so B becomes 91.8 and 91.8 is returned.
        ''' </summary>
        Public Shared Function Plan847(ByVal A As String) As Double
            ' Keys such as "SOW" and "SOw" differ only in case. The table relies on '=' comparing
            ' case-sensitively, as it does under binary string comparison.
            If A = "SOW" Then B = 78.75
            If A = "SOX" Then B = 78.8
            If A = "SOY" Then B = 78.85
            If A = "SOZ" Then B = 78.9
            If A = "SOa" Then B = 79.0
            If A = "SOb" Then B = 79.1
            If A = "SOc" Then B = 79.2
            If A = "SOd" Then B = 79.35
            If A = "SOe" Then B = 79.5
            If A = "SOf" Then B = 79.65
            If A = "SOg" Then B = 79.85
            If A = "SOh" Then B = 80.1
            If A = "SOi" Then B = 80.35
            If A = "SOj" Then B = 80.6
            If A = "SOk" Then B = 80.95
            If A = "SOl" Then B = 81.3
            If A = "SOm" Then B = 81.7
            If A = "SOn" Then B = 82.1
            If A = "SOo" Then B = 82.6
            If A = "SOp" Then B = 83.1
            If A = "SOq" Then B = 83.65
            If A = "SOr" Then B = 84.3
            If A = "SOs" Then B = 84.95
            If A = "SOt" Then B = 85.65
            If A = "SOu" Then B = 86.45
            If A = "SOv" Then B = 87.3
            If A = "SOw" Then B = 88.15

            ' The UQ block spans 69.65 at "UQS" to 77.5 at "UQt". Every test runs and no key
            ' repeats in this function, so the order of the blocks does not change any result.
            ' Adding a duplicate key would make the later line win silently.
            If A = "UQS" Then B = 69.65
            If A = "UQT" Then B = 69.7
            If A = "UQU" Then B = 69.75
            If A = "UQV" Then B = 69.8
            If A = "UQW" Then B = 69.85
            If A = "UQX" Then B = 69.9
            If A = "UQY" Then B = 70.0
            If A = "UQZ" Then B = 70.05
            If A = "UQa" Then B = 70.15
            If A = "UQb" Then B = 70.3
            If A = "UQc" Then B = 70.4
            If A = "UQd" Then B = 70.55
            If A = "UQe" Then B = 70.75
            If A = "UQf" Then B = 70.95
            If A = "UQg" Then B = 71.15
            If A = "UQh" Then B = 71.4
            If A = "UQi" Then B = 71.7
            If A = "UQj" Then B = 72.05
            If A = "UQk" Then B = 72.4
            If A = "UQl" Then B = 72.75
            If A = "UQm" Then B = 73.2
            If A = "UQn" Then B = 73.65
            If A = "UQo" Then B = 74.15
            If A = "UQp" Then B = 74.75
            If A = "UQq" Then B = 75.35
            If A = "UQr" Then B = 76.0
            If A = "UQs" Then B = 76.7
            If A = "UQt" Then B = 77.5

            If A = "OKS" Then B = 109.05
            If A = "OKT" Then B = 109.1
            If A = "OKU" Then B = 109.15
            If A = "OKV" Then B = 109.2
            ' "OKV" and "OKW" both give 109.2, as "QMT" and "QMU" both give 91.5. Equal neighbours
            ' are allowed, but no entry is lower than the one before it.
            If A = "OKW" Then B = 109.2
            If A = "OKX" Then B = 109.25
            If A = "OKY" Then B = 109.3
            If A = "OKZ" Then B = 109.35
            If A = "OKa" Then B = 109.4
            If A = "OKb" Then B = 109.5
            If A = "OKc" Then B = 109.55
            If A = "OKd" Then B = 109.65
            If A = "OKe" Then B = 109.75
            If A = "OKf" Then B = 109.9
            If A = "OKg" Then B = 110.05
            If A = "OKh" Then B = 110.25
            If A = "OKi" Then B = 110.45
            If A = "OKj" Then B = 110.65
            If A = "OKk" Then B = 110.95
            If A = "OKl" Then B = 111.25
            If A = "OKm" Then B = 111.6
            If A = "OKn" Then B = 111.95
            If A = "OKo" Then B = 112.35
            If A = "OKp" Then B = 112.85
            If A = "OKq" Then B = 113.35
            If A = "OKr" Then B = 113.9
            If A = "OKs" Then B = 114.5
            If A = "OKt" Then B = 115.2
            If A = "OKu" Then B = 115.9
            If A = "OKv" Then B = 116.7
            If A = "OKw" Then B = 117.5
            If A = "OKx" Then B = 118.4
            If A = "OKy" Then B = 119.3
            If A = "OKz" Then B = 120.3
            ' The OK series continues past lowercase z with four more characters, up to 124.85 at
            ' the last one. A caller must pass exactly these characters for the entries to match.
            If A = "OKž" Then B = 121.35
            If A = "OKŸ" Then B = 122.45
            If A = "OKÀ" Then B = 123.6
            If A = "OKÁ" Then B = 124.85

            If A = "QMS" Then B = 91.45
            If A = "QMT" Then B = 91.5
            If A = "QMU" Then B = 91.5
            If A = "QMV" Then B = 91.55
            If A = "QMW" Then B = 91.6
            If A = "QMX" Then B = 91.65
            If A = "QMY" Then B = 91.7
            If A = "QMZ" Then B = 91.75
            If A = "QMa" Then B = 91.8
            If A = "QMb" Then B = 91.9
            If A = "QMc" Then B = 92.0
            If A = "QMd" Then B = 92.1
            If A = "QMe" Then B = 92.25
            If A = "QMf" Then B = 92.4
            If A = "QMg" Then B = 92.55
            If A = "QMh" Then B = 92.75
            If A = "QMi" Then B = 93.0
            If A = "QMj" Then B = 93.25
            If A = "QMk" Then B = 93.55
            If A = "QMl" Then B = 93.85
            If A = "QMm" Then B = 94.25
            If A = "QMn" Then B = 94.65
            If A = "QMo" Then B = 95.1
            If A = "QMp" Then B = 95.6
            If A = "QMq" Then B = 96.1
            If A = "QMr" Then B = 96.7
            If A = "QMs" Then B = 97.35
            If A = "QMt" Then B = 98.0
            If A = "QMu" Then B = 98.75
            If A = "QMv" Then B = 99.55
            If A = "QMw" Then B = 100.4
            If A = "QMx" Then B = 101.35
            If A = "QMy" Then B = 102.3
            If A = "QMz" Then B = 103.3


            ' These four entries sit after the other blocks but extend the SO series below "SOW":
            ' 78.55, 78.6, 78.65 and 78.7, followed by 78.75 at "SOW".
            If A = "SOS" Then B = 78.55
            If A = "SOT" Then B = 78.6
            If A = "SOU" Then B = 78.65
            If A = "SOV" Then B = 78.7
            ' When no test matched, B is returned as it stood before the call, not reset to zero.
            ' This also applies to Nothing and to codes from the other function.
            Return B

        End Function

        ''' <summary>
        ''' This single table is keyed by the MB prefix, with the third character running from G
        ''' through Z and then a through v. Values rise at every step, from 520.1 at "MBG" to 968.8
        ''' at "MBv". The gap between neighbours widens from 0.55 ("MBI" to "MBJ") to 76.8 ("MBu" to
        ''' "MBv").
        ''' </summary>
        Public Shared Function Plan846(ByVal A As String) As Double
            If A = "MBG" Then B = 520.1
            If A = "MBH" Then B = 523.25
            If A = "MBI" Then B = 526.8
            If A = "MBJ" Then B = 527.35
            If A = "MBK" Then B = 528.6
            If A = "MBL" Then B = 530.35
            If A = "MBM" Then B = 532.35
            If A = "MBN" Then B = 534.45
            If A = "MBO" Then B = 536.5
            If A = "MBP" Then B = 538.4
            If A = "MBQ" Then B = 540.1
            If A = "MBR" Then B = 541.6
            If A = "MBS" Then B = 542.9
            If A = "MBT" Then B = 544.0
            If A = "MBU" Then B = 544.95
            If A = "MBV" Then B = 545.8
            If A = "MBW" Then B = 546.7
            If A = "MBX" Then B = 547.6
            If A = "MBY" Then B = 548.65
            If A = "MBZ" Then B = 549.9
            If A = "MBa" Then B = 551.4
            If A = "MBb" Then B = 553.25
            If A = "MBc" Then B = 555.45
            If A = "MBd" Then B = 558.15
            If A = "MBe" Then B = 561.35
            If A = "MBf" Then B = 565.25
            If A = "MBg" Then B = 569.85
            If A = "MBh" Then B = 575.3
            If A = "MBi" Then B = 581.85
            If A = "MBj" Then B = 589.6
            If A = "MBk" Then B = 598.85
            If A = "MBl" Then B = 609.9
            If A = "MBm" Then B = 623.15
            If A = "MBn" Then B = 638.95
            If A = "MBo" Then B = 657.9
            If A = "MBp" Then B = 680.7
            If A = "MBq" Then B = 708.1
            If A = "MBr" Then B = 741.25
            If A = "MBs" Then B = 781.55
            If A = "MBt" Then B = 830.9
            If A = "MBu" Then B = 892.0
            If A = "MBv" Then B = 968.8
            ' B is the same variable Plan847 writes. Passing a non-MB code here can therefore
            ' return a rate left behind by a previous Plan847 call.
            Return B

        End Function

    End Class

End Module
