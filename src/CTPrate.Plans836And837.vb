' Looks up a fixed Double rate for a three-character key: Plan836 handles keys starting QK, VP or
' ZQ, and Plan837 handles keys starting PB. Each function runs its argument through a flat chain
' of independent If tests, stores the matched literal in B, and returns B after the final test.
' Within a prefix the values never fall as the third character moves from its first letter through
' Z, then a to z, then the accented characters after z. The two functions do not call each other
' and can be called in any order.
Imports System.Data.SQLite
Imports System.IO.Path

Partial Module CTPrate
    Partial Friend NotInheritable Class CTPRateTables
        ''' <summary>
        ''' Every If is evaluated even after a match, so each call makes the same fixed set of
        ''' string comparisons. No key appears twice, so at most one assignment fires; if a key were
        ''' repeated, the later line would win. Only a matching key writes B, and this method sets B
        ''' nowhere else.
        ''' </summary>
        Public Shared Function Plan836(ByVal A As String) As Double
            ' The QK block runs from QKI at 84.8 to QKÅ at 97.9, and neighbouring keys often share
            ' a value: QKI and QKJ both give 84.8.
            If A = "QKI" Then B = 84.8
            If A = "QKJ" Then B = 84.8
            If A = "QKK" Then B = 84.85
            If A = "QKL" Then B = 84.85
            If A = "QKM" Then B = 84.9
            If A = "QKN" Then B = 84.95
            If A = "QKO" Then B = 85.0
            If A = "QKP" Then B = 85.05
            If A = "QKQ" Then B = 85.1
            If A = "QKR" Then B = 85.15
            If A = "QKS" Then B = 85.15
            If A = "QKT" Then B = 85.2
            If A = "QKU" Then B = 85.2
            If A = "QKV" Then B = 85.25
            If A = "QKW" Then B = 85.25
            If A = "QKX" Then B = 85.25
            If A = "QKY" Then B = 85.3
            If A = "QKZ" Then B = 85.3
            If A = "QKa" Then B = 85.35
            If A = "QKb" Then B = 85.35
            If A = "QKc" Then B = 85.4
            If A = "QKd" Then B = 85.45
            If A = "QKe" Then B = 85.5
            If A = "QKf" Then B = 85.55
            If A = "QKg" Then B = 85.6
            If A = "QKh" Then B = 85.7
            ' QKi gives 85.8 while QKI gives 84.8, so keys that differ only in letter case are
            ' separate entries and the lookup depends on comparing A case-sensitively.
            If A = "QKi" Then B = 85.8
            If A = "QKj" Then B = 85.95
            If A = "QKk" Then B = 86.05
            If A = "QKl" Then B = 86.2
            If A = "QKm" Then B = 86.4
            If A = "QKn" Then B = 86.6
            If A = "QKo" Then B = 86.8
            If A = "QKp" Then B = 87.1
            If A = "QKq" Then B = 87.35
            If A = "QKr" Then B = 87.7
            If A = "QKs" Then B = 88.05
            If A = "QKt" Then B = 88.45
            If A = "QKu" Then B = 88.9
            If A = "QKv" Then B = 89.35
            If A = "QKw" Then B = 89.85
            If A = "QKx" Then B = 90.4
            If A = "QKy" Then B = 90.95
            If A = "QKz" Then B = 91.55
            ' After z the third character continues with ž and Ÿ, then À through Å. The step
            ' between values keeps widening, from 0.65 (QKz 91.55 to QKž 92.2) to 1.0 (QKÄ 96.9 to
            ' QKÅ 97.9).
            If A = "QKž" Then B = 92.2
            If A = "QKŸ" Then B = 92.85
            If A = "QKÀ" Then B = 93.55
            If A = "QKÁ" Then B = 94.3
            If A = "QKÂ" Then B = 95.1
            If A = "QKÃ" Then B = 95.95
            If A = "QKÄ" Then B = 96.9
            If A = "QKÅ" Then B = 97.9
            If A = "VPI" Then B = 54.1
            If A = "VPJ" Then B = 54.15
            If A = "VPK" Then B = 54.15
            If A = "VPL" Then B = 54.2
            If A = "VPM" Then B = 54.25
            If A = "VPN" Then B = 54.3
            If A = "VPO" Then B = 54.3
            If A = "VPP" Then B = 54.35
            If A = "VPQ" Then B = 54.4
            If A = "VPR" Then B = 54.45
            If A = "VPS" Then B = 54.45
            If A = "VPT" Then B = 54.5
            If A = "VPU" Then B = 54.5
            If A = "VPV" Then B = 54.55
            If A = "VPW" Then B = 54.55
            If A = "VPX" Then B = 54.6
            If A = "VPY" Then B = 54.6
            If A = "VPZ" Then B = 54.65
            If A = "VPa" Then B = 54.7
            If A = "VPb" Then B = 54.75
            If A = "VPc" Then B = 54.8
            If A = "VPd" Then B = 54.85
            If A = "VPe" Then B = 54.95
            If A = "VPf" Then B = 55.05
            If A = "VPg" Then B = 55.15
            If A = "VPh" Then B = 55.3
            If A = "VPi" Then B = 55.45
            If A = "VPj" Then B = 55.6
            If A = "VPk" Then B = 55.8
            If A = "VPl" Then B = 56.0
            If A = "VPm" Then B = 56.25
            If A = "VPn" Then B = 56.5
            If A = "VPo" Then B = 56.8
            If A = "VPp" Then B = 57.15
            If A = "VPq" Then B = 57.5
            If A = "VPr" Then B = 57.9
            If A = "VPs" Then B = 58.35
            If A = "VPt" Then B = 58.85
            If A = "VPu" Then B = 59.35
            If A = "VPv" Then B = 59.95
            If A = "VPw" Then B = 60.5
            If A = "VPx" Then B = 61.15
            If A = "VPy" Then B = 61.85
            If A = "VPz" Then B = 62.55
            If A = "VPž" Then B = 63.3
            If A = "VPŸ" Then B = 64.15
            If A = "VPÀ" Then B = 65.0
            ' The ZQ block stops at ZQy (54.8), so ZQz and all accented ZQ keys have no entry. As
            ' a mid-range example, ZQm gives 48.2.
            If A = "ZQI" Then B = 45.5
            If A = "ZQJ" Then B = 45.5
            If A = "ZQK" Then B = 45.55
            If A = "ZQL" Then B = 45.6
            If A = "ZQM" Then B = 45.65
            If A = "ZQN" Then B = 45.7
            If A = "ZQO" Then B = 45.75
            If A = "ZQP" Then B = 45.8
            If A = "ZQQ" Then B = 45.8
            If A = "ZQR" Then B = 45.85
            If A = "ZQS" Then B = 45.9
            If A = "ZQT" Then B = 45.95
            If A = "ZQU" Then B = 45.95
            If A = "ZQV" Then B = 46.0
            If A = "ZQW" Then B = 46.0
            If A = "ZQX" Then B = 46.05
            If A = "ZQY" Then B = 46.1
            If A = "ZQZ" Then B = 46.15
            If A = "ZQa" Then B = 46.2
            If A = "ZQb" Then B = 46.3
            If A = "ZQc" Then B = 46.35
            If A = "ZQd" Then B = 46.45
            If A = "ZQe" Then B = 46.6
            If A = "ZQf" Then B = 46.7
            If A = "ZQg" Then B = 46.85
            If A = "ZQh" Then B = 47.0
            If A = "ZQi" Then B = 47.2
            If A = "ZQj" Then B = 47.4
            If A = "ZQk" Then B = 47.65
            If A = "ZQl" Then B = 47.95
            If A = "ZQm" Then B = 48.2
            If A = "ZQn" Then B = 48.55
            If A = "ZQo" Then B = 48.9
            If A = "ZQp" Then B = 49.3
            If A = "ZQq" Then B = 49.75
            If A = "ZQr" Then B = 50.25
            If A = "ZQs" Then B = 50.75
            If A = "ZQt" Then B = 51.3
            If A = "ZQu" Then B = 51.9
            If A = "ZQv" Then B = 52.55
            If A = "ZQw" Then B = 53.25
            If A = "ZQx" Then B = 54.0
            If A = "ZQy" Then B = 54.8
            ' B is returned as set by the one matching If. A key with surrounding spaces or a
            ' different case, such as "zqm", matches no line here.
            Return B
        End Function
        '-----837-----
        Public Shared Function Plan837(ByVal A As String) As Double
            If A = "PBG" Then B = 392.4
            If A = "PBH" Then B = 394.7
            If A = "PBI" Then B = 397.2
            If A = "PBJ" Then B = 397.65
            If A = "PBK" Then B = 398.55
            If A = "PBL" Then B = 399.75
            If A = "PBM" Then B = 401.1
            If A = "PBN" Then B = 402.55
            If A = "PBO" Then B = 403.95
            If A = "PBP" Then B = 405.3
            If A = "PBQ" Then B = 406.5
            If A = "PBR" Then B = 407.6
            If A = "PBS" Then B = 408.55
            If A = "PBT" Then B = 409.45
            If A = "PBU" Then B = 410.25
            If A = "PBV" Then B = 411.05
            If A = "PBW" Then B = 411.85
            If A = "PBX" Then B = 412.75
            If A = "PBY" Then B = 413.8
            ' The uppercase run ends at PBZ (415.0) and the lowercase run continues at PBa
            ' (416.45); no accented PB keys exist.
            If A = "PBZ" Then B = 415.0
            If A = "PBa" Then B = 416.45
            If A = "PBb" Then B = 418.2
            If A = "PBc" Then B = 420.3
            If A = "PBd" Then B = 422.8
            If A = "PBe" Then B = 425.8
            If A = "PBf" Then B = 429.45
            If A = "PBg" Then B = 433.7
            If A = "PBh" Then B = 438.85
            If A = "PBi" Then B = 444.95
            If A = "PBj" Then B = 452.2
            If A = "PBk" Then B = 460.8
            If A = "PBl" Then B = 471.0
            If A = "PBm" Then B = 483.15
            If A = "PBn" Then B = 497.6
            If A = "PBo" Then B = 514.8
            If A = "PBp" Then B = 535.4
            If A = "PBq" Then B = 560.15
            If A = "PBr" Then B = 590.2
            If A = "PBs" Then B = 627.05
            If A = "PBt" Then B = 672.85
            ' As in Plan836, an unmatched key, for example any QK, VP or ZQ key passed here,
            ' leaves B unassigned by this method.
            Return B
        End Function

    End Class
End Module
