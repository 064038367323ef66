' Looks up a fixed rate from three integers by turning Term, PPT and Age into a three-character
' key and matching it against a table of string constants. The table is split into four blocks,
' each sharing a two-character prefix built from Term and PPT, and each block lists the third,
' Age-derived character with its rate. There is no shared state and no required call order. The
' result depends only on the arguments and on what NumCode returns for each one.
Partial Module perfectDBnew
    Partial Friend NotInheritable Class PlanDB
        ''' <summary>
        ''' Returns the table rate for the given combination, or 0 when the combination has no
        ''' entry. Every If is tested in turn with no early exit, so if a key ever appeared twice,
        ''' the later line would decide the result.
        ''' </summary>
        Public Shared Function TR_Rate848(Age As Integer, Term As Integer, PPT As Integer) As Double
            Dim aa As String
            ' Default for unmatched keys: any Age, Term or PPT whose codes fall outside the table
            ' yields 0 rather than an error.
            Dim sgl As Double = 0
            ' Order matters: Term supplies the first character, PPT the second and Age the third,
            ' so swapping the arguments builds a different key. For instance, codes "Q", "M" and
            ' "x" give "QMx", which matches the 2.5 entry further down.
            aa = NumCode(Term) + NumCode(PPT) + NumCode(Age)
            If aa = "OKI" Then sgl = 0.2
            If aa = "OKJ" Then sgl = 0.2
            If aa = "OKK" Then sgl = 0.2
            If aa = "OKL" Then sgl = 0.25
            If aa = "OKM" Then sgl = 0.25
            If aa = "OKN" Then sgl = 0.25
            If aa = "OKO" Then sgl = 0.3
            If aa = "OKP" Then sgl = 0.3
            If aa = "OKQ" Then sgl = 0.3
            If aa = "OKR" Then sgl = 0.3
            If aa = "OKS" Then sgl = 0.35
            If aa = "OKT" Then sgl = 0.35
            If aa = "OKU" Then sgl = 0.35
            If aa = "OKV" Then sgl = 0.35
            If aa = "OKW" Then sgl = 0.35
            If aa = "OKX" Then sgl = 0.35
            If aa = "OKY" Then sgl = 0.4
            If aa = "OKZ" Then sgl = 0.4
            ' Lowercase third characters are separate keys from their uppercase counterparts (OKI
            ' is 0.2, OKi is 0.6). The comparison therefore has to tell case apart for the right
            ' rate to come back.
            If aa = "OKa" Then sgl = 0.4
            If aa = "OKb" Then sgl = 0.4
            If aa = "OKc" Then sgl = 0.45
            If aa = "OKd" Then sgl = 0.45
            If aa = "OKe" Then sgl = 0.5
            If aa = "OKf" Then sgl = 0.5
            If aa = "OKg" Then sgl = 0.55
            If aa = "OKh" Then sgl = 0.55
            If aa = "OKi" Then sgl = 0.6
            If aa = "OKj" Then sgl = 0.65
            If aa = "OKk" Then sgl = 0.75
            If aa = "OKl" Then sgl = 0.8
            If aa = "OKm" Then sgl = 0.85
            If aa = "OKn" Then sgl = 0.95
            If aa = "OKo" Then sgl = 1.05
            If aa = "OKp" Then sgl = 1.15
            If aa = "OKq" Then sgl = 1.25
            If aa = "OKr" Then sgl = 1.4
            If aa = "OKs" Then sgl = 1.5
            If aa = "OKt" Then sgl = 1.65
            If aa = "OKu" Then sgl = 1.8
            If aa = "OKv" Then sgl = 2
            If aa = "OKw" Then sgl = 2.15
            If aa = "OKx" Then sgl = 2.35
            If aa = "OKy" Then sgl = 2.55
            If aa = "OKz" Then sgl = 2.75
            ' Only the OK block continues past z, with four further characters rising to 3.75. In
            ' the other blocks these keys fall through to 0.
            If aa = "OKž" Then sgl = 3
            If aa = "OKŸ" Then sgl = 3.2
            If aa = "OKÀ" Then sgl = 3.45
            If aa = "OKÁ" Then sgl = 3.75

            ' Block with prefix QM, which stops at z. The same Age character can carry a different
            ' rate in each block, e.g. QMx is 2.5 where OKx is 2.35.
            If aa = "QMI" Then sgl = 0.2
            If aa = "QMJ" Then sgl = 0.2
            If aa = "QMK" Then sgl = 0.25
            If aa = "QML" Then sgl = 0.25
            If aa = "QMM" Then sgl = 0.25
            If aa = "QMN" Then sgl = 0.25
            If aa = "QMO" Then sgl = 0.3
            If aa = "QMP" Then sgl = 0.3
            If aa = "QMQ" Then sgl = 0.3
            If aa = "QMR" Then sgl = 0.35
            If aa = "QMS" Then sgl = 0.35
            If aa = "QMT" Then sgl = 0.35
            If aa = "QMU" Then sgl = 0.35
            If aa = "QMV" Then sgl = 0.35
            If aa = "QMW" Then sgl = 0.35
            If aa = "QMX" Then sgl = 0.4
            If aa = "QMY" Then sgl = 0.4
            If aa = "QMZ" Then sgl = 0.4
            If aa = "QMa" Then sgl = 0.4
            If aa = "QMb" Then sgl = 0.45
            If aa = "QMc" Then sgl = 0.45
            If aa = "QMd" Then sgl = 0.5
            If aa = "QMe" Then sgl = 0.5
            If aa = "QMf" Then sgl = 0.55
            If aa = "QMg" Then sgl = 0.55
            If aa = "QMh" Then sgl = 0.6
            If aa = "QMi" Then sgl = 0.65
            If aa = "QMj" Then sgl = 0.7
            If aa = "QMk" Then sgl = 0.8
            If aa = "QMl" Then sgl = 0.85
            If aa = "QMm" Then sgl = 0.95
            If aa = "QMn" Then sgl = 1.05
            If aa = "QMo" Then sgl = 1.1
            If aa = "QMp" Then sgl = 1.25
            If aa = "QMq" Then sgl = 1.35
            If aa = "QMr" Then sgl = 1.45
            If aa = "QMs" Then sgl = 1.6
            If aa = "QMt" Then sgl = 1.75
            If aa = "QMu" Then sgl = 1.9
            If aa = "QMv" Then sgl = 2.1
            If aa = "QMw" Then sgl = 2.3
            If aa = "QMx" Then sgl = 2.5
            If aa = "QMy" Then sgl = 2.7
            If aa = "QMz" Then sgl = 2.9

            ' Block with prefix SO, ending at w (2.4), so third characters x through z return 0
            ' for this prefix.
            If aa = "SOI" Then sgl = 0.25
            If aa = "SOJ" Then sgl = 0.25
            If aa = "SOK" Then sgl = 0.25
            If aa = "SOL" Then sgl = 0.25
            If aa = "SOM" Then sgl = 0.25
            If aa = "SON" Then sgl = 0.3
            If aa = "SOO" Then sgl = 0.3
            If aa = "SOP" Then sgl = 0.3
            If aa = "SOQ" Then sgl = 0.3
            If aa = "SOR" Then sgl = 0.35
            If aa = "SOS" Then sgl = 0.35
            If aa = "SOT" Then sgl = 0.35
            If aa = "SOU" Then sgl = 0.35
            If aa = "SOV" Then sgl = 0.35
            If aa = "SOW" Then sgl = 0.4
            If aa = "SOX" Then sgl = 0.4
            If aa = "SOY" Then sgl = 0.4
            If aa = "SOZ" Then sgl = 0.4
            If aa = "SOa" Then sgl = 0.45
            If aa = "SOb" Then sgl = 0.45
            If aa = "SOc" Then sgl = 0.5
            If aa = "SOd" Then sgl = 0.5
            If aa = "SOe" Then sgl = 0.55
            If aa = "SOf" Then sgl = 0.6
            If aa = "SOg" Then sgl = 0.6
            If aa = "SOh" Then sgl = 0.65
            If aa = "SOi" Then sgl = 0.7
            If aa = "SOj" Then sgl = 0.8
            If aa = "SOk" Then sgl = 0.85
            If aa = "SOl" Then sgl = 0.95
            If aa = "SOm" Then sgl = 1
            If aa = "SOn" Then sgl = 1.1
            If aa = "SOo" Then sgl = 1.2
            If aa = "SOp" Then sgl = 1.35
            If aa = "SOq" Then sgl = 1.45
            If aa = "SOr" Then sgl = 1.6
            If aa = "SOs" Then sgl = 1.75
            If aa = "SOt" Then sgl = 1.9
            If aa = "SOu" Then sgl = 2.05
            If aa = "SOv" Then sgl = 2.25
            If aa = "SOw" Then sgl = 2.4

            ' Block with prefix UQ, the shortest range, ending at t (2.05). Any later Age
            ' character gives 0 here.
            If aa = "UQI" Then sgl = 0.25
            If aa = "UQJ" Then sgl = 0.25
            If aa = "UQK" Then sgl = 0.25
            If aa = "UQL" Then sgl = 0.25
            If aa = "UQM" Then sgl = 0.3
            If aa = "UQN" Then sgl = 0.3
            If aa = "UQO" Then sgl = 0.3
            If aa = "UQP" Then sgl = 0.3
            If aa = "UQQ" Then sgl = 0.35
            If aa = "UQR" Then sgl = 0.35
            If aa = "UQS" Then sgl = 0.35
            If aa = "UQT" Then sgl = 0.35
            If aa = "UQU" Then sgl = 0.4
            If aa = "UQV" Then sgl = 0.4
            If aa = "UQW" Then sgl = 0.4
            If aa = "UQX" Then sgl = 0.4
            If aa = "UQY" Then sgl = 0.45
            If aa = "UQZ" Then sgl = 0.45
            If aa = "UQa" Then sgl = 0.45
            If aa = "UQb" Then sgl = 0.5
            If aa = "UQc" Then sgl = 0.5
            If aa = "UQd" Then sgl = 0.55
            If aa = "UQe" Then sgl = 0.6
            If aa = "UQf" Then sgl = 0.65
            If aa = "UQg" Then sgl = 0.7
            If aa = "UQh" Then sgl = 0.75
            If aa = "UQi" Then sgl = 0.8
            If aa = "UQj" Then sgl = 0.85
            If aa = "UQk" Then sgl = 0.95
            If aa = "UQl" Then sgl = 1.05
            If aa = "UQm" Then sgl = 1.15
            If aa = "UQn" Then sgl = 1.25
            If aa = "UQo" Then sgl = 1.35
            If aa = "UQp" Then sgl = 1.45
            If aa = "UQq" Then sgl = 1.6
            If aa = "UQr" Then sgl = 1.75
            If aa = "UQs" Then sgl = 1.9
            If aa = "UQt" Then sgl = 2.05

            ' Assigning to the function name sets the return value, and sgl still holds 0 if no
            ' line above matched.
            TR_Rate848 = sgl
        End Function
    End Class
End Module
