' Maps a three-character code to a fixed Double rate through one shared lookup function on the
' nested CTPRateTables class. The codes fall into three prefix groups, QK, UM and YP, and each
' group holds its own ascending run of values. Callers need no instance and no setup before
' calling.
Partial Module CTPrate

    Partial Class CTPRateTables

        ''' <summary>
        ''' Tests A against every key in turn with plain equality. There is no Else and no early
        ''' exit, so every comparison runs on each call. Because no key repeats, at most one
        ''' assignment to B happens per call, and the order of the tests does not change the result.
        ''' For example, A = "UMb" matches only the test that sets B to 75.05.
        ''' </summary>
        Public Shared Function Plan841(ByVal A As String) As Double

            ' QK group: the third characters run O through Z, then a through y. The rate rises at
            ' each step, from 87.45 for QKO to 99.95 for QKy, and the increments grow from 0.05
            ' near the start to 1.0 at the end.
            If A = "QKO" Then B = 87.45
            If A = "QKP" Then B = 87.5
            If A = "QKQ" Then B = 87.55
            If A = "QKR" Then B = 87.6
            If A = "QKS" Then B = 87.65
            If A = "QKT" Then B = 87.75
            If A = "QKU" Then B = 87.8
            If A = "QKV" Then B = 87.85
            If A = "QKW" Then B = 87.9
            If A = "QKX" Then B = 88
            If A = "QKY" Then B = 88.05
            If A = "QKZ" Then B = 88.15
            If A = "QKa" Then B = 88.25
            If A = "QKb" Then B = 88.4
            If A = "QKc" Then B = 88.55
            If A = "QKd" Then B = 88.7
            If A = "QKe" Then B = 88.9
            If A = "QKf" Then B = 89.1
            If A = "QKg" Then B = 89.35
            If A = "QKh" Then B = 89.6
            If A = "QKi" Then B = 89.85
            If A = "QKj" Then B = 90.2
            If A = "QKk" Then B = 90.55
            If A = "QKl" Then B = 90.9
            If A = "QKm" Then B = 91.3
            If A = "QKn" Then B = 91.75
            If A = "QKo" Then B = 92.25
            If A = "QKp" Then B = 92.75
            If A = "QKq" Then B = 93.35
            If A = "QKr" Then B = 94
            If A = "QKs" Then B = 94.65
            If A = "QKt" Then B = 95.4
            If A = "QKu" Then B = 96.2
            If A = "QKv" Then B = 97.05
            If A = "QKw" Then B = 97.95
            If A = "QKx" Then B = 98.95
            If A = "QKy" Then B = 99.95
            ' UM group: same third-character sequence, from O through t, climbing from 73.7 to
            ' 83.35. The steps widen toward the end: UMO to UMP adds 0.1, while UMs to UMt adds
            ' 0.85.
            If A = "UMO" Then B = 73.7
            If A = "UMP" Then B = 73.8
            If A = "UMQ" Then B = 73.85
            If A = "UMR" Then B = 73.95
            If A = "UMS" Then B = 74
            If A = "UMT" Then B = 74.1
            If A = "UMU" Then B = 74.15
            If A = "UMV" Then B = 74.25
            If A = "UMW" Then B = 74.35
            If A = "UMX" Then B = 74.5
            If A = "UMY" Then B = 74.6
            If A = "UMZ" Then B = 74.75
            If A = "UMa" Then B = 74.9
            If A = "UMb" Then B = 75.05
            If A = "UMc" Then B = 75.25
            If A = "UMd" Then B = 75.45
            If A = "UMe" Then B = 75.7
            If A = "UMf" Then B = 75.95
            If A = "UMg" Then B = 76.25
            If A = "UMh" Then B = 76.55
            If A = "UMi" Then B = 76.9
            If A = "UMj" Then B = 77.3
            If A = "UMk" Then B = 77.7
            If A = "UMl" Then B = 78.15
            If A = "UMm" Then B = 78.6
            If A = "UMn" Then B = 79.15
            If A = "UMo" Then B = 79.7
            If A = "UMp" Then B = 80.35
            If A = "UMq" Then B = 81
            If A = "UMr" Then B = 81.75
            If A = "UMs" Then B = 82.5
            If A = "UMt" Then B = 83.35
            ' YP group: third characters O through p, from 59.45 to 66.7. Its highest value is
            ' below the lowest UM value, and UM's highest is below QK's lowest, so the groups form
            ' separate bands YP < UM < QK.
            If A = "YPO" Then B = 59.45
            If A = "YPP" Then B = 59.55
            If A = "YPQ" Then B = 59.65
            If A = "YPR" Then B = 59.7
            If A = "YPS" Then B = 59.8
            If A = "YPT" Then B = 59.9
            If A = "YPU" Then B = 60.05
            If A = "YPV" Then B = 60.15
            If A = "YPW" Then B = 60.25
            If A = "YPX" Then B = 60.4
            If A = "YPY" Then B = 60.55
            If A = "YPZ" Then B = 60.7
            If A = "YPa" Then B = 60.85
            If A = "YPb" Then B = 61.05
            If A = "YPc" Then B = 61.3
            If A = "YPd" Then B = 61.5
            If A = "YPe" Then B = 61.75
            If A = "YPf" Then B = 62.05
            If A = "YPg" Then B = 62.35
            If A = "YPh" Then B = 62.7
            If A = "YPi" Then B = 63.1
            If A = "YPj" Then B = 63.5
            If A = "YPk" Then B = 63.9
            If A = "YPl" Then B = 64.4
            If A = "YPm" Then B = 64.9
            If A = "YPn" Then B = 65.45
            If A = "YPo" Then B = 66.05
            If A = "YPp" Then B = 66.7

            ' Returns B as set by the matching test above. The function itself never assigns B
            ' when A matches none of the listed keys.
            Return B
        End Function

    End Class

End Module
