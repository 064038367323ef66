' Maps a three-character code to a Double rate through three lookup tables, one table for each
' function, with each code prefix fixed to one table. Each function compares the code against its
' listed keys in order, assigns the matching rate to B, and returns B. No function calls another,
' and the only thing they share is the variable B. A code that does not belong to a table gets no
' value from that table.
Partial Module TPrates
    Partial Friend NotInheritable Class TPRateTables

        ''' <summary>
        ''' Covers 42 codes, "PMO" through "PMÁ". Listed in this order, the rates never decrease:
        ''' they start at 108.3, step by 0.05 at first and by 3.5 at the end. For example, "PMR"
        ''' returns 108.35.
        ''' </summary>
        Public Shared Function Plan106(ByVal A As String) As Double
            ' Every If runs, because there is no early exit. If more than one comparison matches,
            ' the last one wins. The three codes "PMO", "PMP" and "PMQ" all give 108.3.
            If A = "PMO" Then B = 108.3
            If A = "PMP" Then B = 108.3
            If A = "PMQ" Then B = 108.3
            If A = "PMR" Then B = 108.35
            If A = "PMS" Then B = 108.4
            If A = "PMT" Then B = 108.45
            If A = "PMU" Then B = 108.55
            If A = "PMV" Then B = 108.65
            If A = "PMW" Then B = 108.8
            If A = "PMX" Then B = 108.95
            If A = "PMY" Then B = 109.15
            If A = "PMZ" Then B = 109.35
            If A = "PMa" Then B = 109.6
            If A = "PMb" Then B = 109.9
            If A = "PMc" Then B = 110.25
            If A = "PMd" Then B = 110.65
            If A = "PMe" Then B = 111.05
            If A = "PMf" Then B = 111.55
            If A = "PMg" Then B = 112.1
            If A = "PMh" Then B = 112.7
            If A = "PMi" Then B = 113.35
            If A = "PMj" Then B = 114.05
            If A = "PMk" Then B = 114.9
            If A = "PMl" Then B = 115.75
            If A = "PMm" Then B = 116.7
            If A = "PMn" Then B = 117.75
            If A = "PMo" Then B = 118.9
            If A = "PMp" Then B = 120.2
            If A = "PMq" Then B = 121.55
            If A = "PMr" Then B = 123
            If A = "PMs" Then B = 124.65
            If A = "PMt" Then B = 126.35
            If A = "PMu" Then B = 128.25
            If A = "PMv" Then B = 130.25
            If A = "PMw" Then B = 132.45
            If A = "PMx" Then B = 134.8
            If A = "PMy" Then B = 137.3
            If A = "PMz" Then B = 140
            If A = "PMž" Then B = 142.9
            If A = "PMŸ" Then B = 146
            If A = "PMÀ" Then B = 149.25
            If A = "PMÁ" Then B = 152.75
            ' If no key matched, B is returned as it stood, without a value from this table.
            Return B
        End Function

        ''' <summary>
        ''' Covers 37 codes, "UPO" through "UPy", rising from 90.1 to 131.9. "UPO" and "UPP" share
        ''' the lowest rate. For example, "UPk" returns 101.
        ''' </summary>
        Public Shared Function Plan107(ByVal A As String) As Double
            ' The tests are plain string equality, so a code that differs in any character,
            ' including letter case under the module's compare setting, matches nothing here.
            If A = "UPO" Then B = 90.1
            If A = "UPP" Then B = 90.1
            If A = "UPQ" Then B = 90.2
            If A = "UPR" Then B = 90.35
            If A = "UPS" Then B = 90.45
            If A = "UPT" Then B = 90.6
            If A = "UPU" Then B = 90.8
            If A = "UPV" Then B = 91.05
            If A = "UPW" Then B = 91.3
            If A = "UPX" Then B = 91.6
            If A = "UPY" Then B = 91.95
            If A = "UPZ" Then B = 92.35
            If A = "UPa" Then B = 92.8
            If A = "UPb" Then B = 93.3
            If A = "UPc" Then B = 93.85
            If A = "UPd" Then B = 94.45
            If A = "UPe" Then B = 95.15
            If A = "UPf" Then B = 95.95
            If A = "UPg" Then B = 96.75
            If A = "UPh" Then B = 97.7
            If A = "UPi" Then B = 98.7
            If A = "UPj" Then B = 99.8
            If A = "UPk" Then B = 101
            If A = "UPl" Then B = 102.35
            If A = "UPm" Then B = 103.75
            If A = "UPn" Then B = 105.3
            If A = "UPo" Then B = 107
            If A = "UPp" Then B = 108.8
            If A = "UPq" Then B = 110.75
            If A = "UPr" Then B = 112.8
            If A = "UPs" Then B = 115.05
            If A = "UPt" Then B = 117.45
            If A = "UPu" Then B = 120
            If A = "UPv" Then B = 122.7
            If A = "UPw" Then B = 125.6
            If A = "UPx" Then B = 128.65
            If A = "UPy" Then B = 131.9
            ' If no key matched, B is returned as it stood, without a value from this table.
            Return B
        End Function

        ''' <summary>
        ''' Covers 32 codes, "ZSO" through "ZSt", rising from 77.1 to 113.85. "ZSO" and "ZSP" share
        ''' the lowest rate. For example, "ZSd" returns 84 and "ZSo" returns 100.9.
        ''' </summary>
        Public Shared Function Plan108(ByVal A As String) As Double
            If A = "ZSO" Then B = 77.1
            If A = "ZSP" Then B = 77.1
            If A = "ZSQ" Then B = 77.3
            If A = "ZSR" Then B = 77.5
            If A = "ZSS" Then B = 77.8
            If A = "ZST" Then B = 78.05
            If A = "ZSU" Then B = 78.4
            If A = "ZSV" Then B = 78.8
            If A = "ZSW" Then B = 79.2
            If A = "ZSX" Then B = 79.7
            If A = "ZSY" Then B = 80.25
            If A = "ZSZ" Then B = 80.85
            If A = "ZSa" Then B = 81.55
            If A = "ZSb" Then B = 82.25
            If A = "ZSc" Then B = 83.1
            If A = "ZSd" Then B = 84
            If A = "ZSe" Then B = 85
            If A = "ZSf" Then B = 86.1
            If A = "ZSg" Then B = 87.3
            If A = "ZSh" Then B = 88.55
            If A = "ZSi" Then B = 89.95
            If A = "ZSj" Then B = 91.5
            If A = "ZSk" Then B = 93.1
            If A = "ZSl" Then B = 94.85
            If A = "ZSm" Then B = 96.75
            If A = "ZSn" Then B = 98.75
            If A = "ZSo" Then B = 100.9
            If A = "ZSp" Then B = 103.2
            If A = "ZSq" Then B = 105.65
            If A = "ZSr" Then B = 108.25
            If A = "ZSs" Then B = 110.95
            If A = "ZSt" Then B = 113.85
            ' If no key matched, B is returned as it stood, without a value from this table.
            Return B
        End Function
    End Class
End Module
