Partial Module CTPrate

    Partial Friend NotInheritable Class CTPRateTables

        ''' <summary>
        ''' Returns the rate for code A. Case matters under the default binary Option Compare, so
        ''' "OKI" (109.7) and "OKi" (111.4) are separate entries. Under Option Compare Text those
        ''' two would both match, and the later lowercase line would win because every test runs.
        ''' Any unlisted code leaves B unassigned by this method, so the result is whatever B held
        ''' on entry.
        ''' </summary>
        Public Shared Function Plan848(ByVal A As String) As Double

            ' The OK block has 48 entries, the most of any block, and starts at 109.7. The step
            ' between neighbours widens from 0.05 near OKI to 1.15 between OKÀ (123.75) and OKÁ
            ' (124.9). Some neighbours share a value; for example, OKJ and OKK both give 109.75.
            If A = "OKI" Then B = 109.7
            If A = "OKJ" Then B = 109.75
            If A = "OKK" Then B = 109.75
            If A = "OKL" Then B = 109.8
            If A = "OKM" Then B = 109.85
            If A = "OKN" Then B = 109.95
            If A = "OKO" Then B = 110.0
            If A = "OKP" Then B = 110.05
            If A = "OKQ" Then B = 110.1
            If A = "OKR" Then B = 110.15
            If A = "OKS" Then B = 110.2
            If A = "OKT" Then B = 110.25
            If A = "OKU" Then B = 110.25
            If A = "OKV" Then B = 110.3
            If A = "OKW" Then B = 110.35
            If A = "OKX" Then B = 110.35
            If A = "OKY" Then B = 110.4
            If A = "OKZ" Then B = 110.45
            If A = "OKa" Then B = 110.5
            If A = "OKb" Then B = 110.55
            If A = "OKc" Then B = 110.6
            If A = "OKd" Then B = 110.7
            If A = "OKe" Then B = 110.8
            If A = "OKf" Then B = 110.9
            If A = "OKg" Then B = 111.05
            If A = "OKh" Then B = 111.2
            If A = "OKi" Then B = 111.4
            If A = "OKj" Then B = 111.6
            If A = "OKk" Then B = 111.85
            If A = "OKl" Then B = 112.1
            If A = "OKm" Then B = 112.45
            If A = "OKn" Then B = 112.8
            If A = "OKo" Then B = 113.15
            If A = "OKp" Then B = 113.6
            If A = "OKq" Then B = 114.1
            If A = "OKr" Then B = 114.6
            If A = "OKs" Then B = 115.2
            If A = "OKt" Then B = 115.8
            If A = "OKu" Then B = 116.5
            If A = "OKv" Then B = 117.2
            If A = "OKw" Then B = 118
            If A = "OKx" Then B = 118.8
            If A = "OKy" Then B = 119.7
            If A = "OKz" Then B = 120.6
            ' Only the OK block continues past lowercase z, with these four accented characters.
            ' These lines match only when the caller passes exactly these characters.
            If A = "OKž" Then B = 121.6
            If A = "OKŸ" Then B = 122.65
            If A = "OKÀ" Then B = 123.75
            If A = "OKÁ" Then B = 124.9

            ' The QM block has 44 entries, from QMI (92.05) to QMz (103.65). Its values all sit
            ' below the OK block's lowest, and its codes never equal an OK code, so the order of
            ' the blocks does not change any result. For example, QMa is the 19th entry (18
            ' uppercase, then a) and gives 92.85.
            If A = "QMI" Then B = 92.05
            If A = "QMJ" Then B = 92.05
            If A = "QMK" Then B = 92.1
            If A = "QML" Then B = 92.15
            If A = "QMM" Then B = 92.2
            If A = "QMN" Then B = 92.25
            If A = "QMO" Then B = 92.3
            If A = "QMP" Then B = 92.4
            If A = "QMQ" Then B = 92.45
            If A = "QMR" Then B = 92.5
            If A = "QMS" Then B = 92.5
            If A = "QMT" Then B = 92.55
            If A = "QMU" Then B = 92.6
            If A = "QMV" Then B = 92.65
            If A = "QMW" Then B = 92.65
            If A = "QMX" Then B = 92.7
            If A = "QMY" Then B = 92.75
            If A = "QMZ" Then B = 92.8
            If A = "QMa" Then B = 92.85
            If A = "QMb" Then B = 92.9
            If A = "QMc" Then B = 93.0
            If A = "QMd" Then B = 93.1
            If A = "QMe" Then B = 93.2
            If A = "QMf" Then B = 93.35
            If A = "QMg" Then B = 93.5
            If A = "QMh" Then B = 93.7
            If A = "QMi" Then B = 93.9
            If A = "QMj" Then B = 94.15
            If A = "QMk" Then B = 94.4
            If A = "QMl" Then B = 94.7
            If A = "QMm" Then B = 95.05
            If A = "QMn" Then B = 95.45
            If A = "QMo" Then B = 95.85
            If A = "QMp" Then B = 96.3
            If A = "QMq" Then B = 96.8
            If A = "QMr" Then B = 97.35
            If A = "QMs" Then B = 97.95
            If A = "QMt" Then B = 98.6
            If A = "QMu" Then B = 99.3
            If A = "QMv" Then B = 100.05
            If A = "QMw" Then B = 100.9
            If A = "QMx" Then B = 101.75
            If A = "QMy" Then B = 102.65
            If A = "QMz" Then B = 103.65

            ' The SO block has 41 entries, from SOI (79.15) to SOw (88.65). SOx through SOz have
            ' no line and behave like any other unlisted code. SOI and SOJ repeat 79.15, and the
            ' steps grow from 0.05 to 0.85 by the end.
            If A = "SOI" Then B = 79.15
            If A = "SOJ" Then B = 79.15
            If A = "SOK" Then B = 79.2
            If A = "SOL" Then B = 79.25
            If A = "SOM" Then B = 79.3
            If A = "SON" Then B = 79.35
            If A = "SOO" Then B = 79.4
            If A = "SOP" Then B = 79.45
            If A = "SOQ" Then B = 79.5
            If A = "SOR" Then B = 79.55
            If A = "SOS" Then B = 79.6
            If A = "SOT" Then B = 79.65
            If A = "SOU" Then B = 79.7
            If A = "SOV" Then B = 79.7
            If A = "SOW" Then B = 79.75
            If A = "SOX" Then B = 79.8
            If A = "SOY" Then B = 79.85
            If A = "SOZ" Then B = 79.9
            If A = "SOa" Then B = 80.0
            If A = "SOb" Then B = 80.1
            If A = "SOc" Then B = 80.2
            If A = "SOd" Then B = 80.3
            If A = "SOe" Then B = 80.45
            If A = "SOf" Then B = 80.6
            If A = "SOg" Then B = 80.75
            If A = "SOh" Then B = 81.0
            If A = "SOi" Then B = 81.2
            If A = "SOj" Then B = 81.5
            If A = "SOk" Then B = 81.8
            If A = "SOl" Then B = 82.1
            If A = "SOm" Then B = 82.5
            If A = "SOn" Then B = 82.9
            If A = "SOo" Then B = 83.35
            If A = "SOp" Then B = 83.8
            If A = "SOq" Then B = 84.35
            If A = "SOr" Then B = 84.95
            If A = "SOs" Then B = 85.55
            If A = "SOt" Then B = 86.25
            If A = "SOu" Then B = 87.0
            If A = "SOv" Then B = 87.8
            If A = "SOw" Then B = 88.65

            ' The UQ block has 38 entries and holds the lowest values in the table, from UQI
            ' (70.2) to UQt (78.1). UQu onward is unlisted. For example, UQd, the 22nd entry,
            ' gives 71.5.
            If A = "UQI" Then B = 70.2
            If A = "UQJ" Then B = 70.25
            If A = "UQK" Then B = 70.25
            If A = "UQL" Then B = 70.3
            If A = "UQM" Then B = 70.35
            If A = "UQN" Then B = 70.45
            If A = "UQO" Then B = 70.5
            If A = "UQP" Then B = 70.55
            If A = "UQQ" Then B = 70.6
            If A = "UQR" Then B = 70.65
            If A = "UQS" Then B = 70.7
            If A = "UQT" Then B = 70.75
            If A = "UQU" Then B = 70.8
            If A = "UQV" Then B = 70.85
            If A = "UQW" Then B = 70.9
            If A = "UQX" Then B = 70.95
            If A = "UQY" Then B = 71.0
            If A = "UQZ" Then B = 71.1
            If A = "UQa" Then B = 71.15
            If A = "UQb" Then B = 71.25
            If A = "UQc" Then B = 71.4
            If A = "UQd" Then B = 71.5
            If A = "UQe" Then B = 71.7
            If A = "UQf" Then B = 71.85
            If A = "UQg" Then B = 72.1
            If A = "UQh" Then B = 72.3
            If A = "UQi" Then B = 72.6
            If A = "UQj" Then B = 72.9
            If A = "UQk" Then B = 73.2
            If A = "UQl" Then B = 73.6
            If A = "UQm" Then B = 74.0
            If A = "UQn" Then B = 74.45
            If A = "UQo" Then B = 74.9
            If A = "UQp" Then B = 75.45
            If A = "UQq" Then B = 76.0
            If A = "UQr" Then B = 76.65
            If A = "UQs" Then B = 77.35
            If A = "UQt" Then B = 78.1

            ' This point is reached after all 171 tests. If more than one line matched, the last
            ' would set the result, but under binary comparison each code matches at most one
            ' line.
            Return B
        End Function

    End Class

End Module
