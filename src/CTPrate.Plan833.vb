' Maps a short text key to a fixed Double rate by comparing it against a hard-coded table and
' returning the value of the matching entry. Each key is three characters: a two-letter prefix
' from the sequence NK, OL, PM, QN, RO, SP, TQ, UR, VS, WT, XU, YV, ZW, followed by one group
' letter. The function is a shared member of a partial nested class, so other files can add
' further members to the same class. It has no local state of its own, and it writes its result
' into B before returning it.
Imports Perfect_Agent_Plus.modCode
Imports Perfect_Agent_Plus.modProcedure
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Module CTPrate

    Partial Friend NotInheritable Class CTPRateTables

        ''' <summary>
        ''' Every If statement runs on each call because there is no ElseIf or early return, so the
        ''' cost is the same whatever the key. When several lines match, the last one to assign B
        ''' wins. For example, A = "TQk" matches only the line that sets 63.65, so the call returns
        ''' 63.65. B is not declared inside this method, so a key that matches nothing, including an
        ''' empty string or Nothing, returns whatever B already held.
        ''' </summary>
        Public Overloads Shared Function Plan833(ByVal A As String) As Double
            ' The group with suffix d is split in two. Its VS to ZW entries come first here, and
            ' its NK to UR entries come at the end of the function, giving 13 prefixes in all.
            If A = "VSd" Then B = 54.8
            If A = "WTd" Then B = 51.7
            If A = "XUd" Then B = 49.0
            If A = "YVd" Then B = 46.55
            If A = "ZWd" Then B = 44.35

            ' Within each group, values fall steadily as the prefix moves from NK to ZW. In group
            ' e they go from 101.2 down to 44.55, so an earlier prefix always gives a higher rate
            ' in the same group.
            If A = "NKe" Then B = 101.2
            If A = "OLe" Then B = 91.4
            If A = "PMe" Then B = 83.3
            If A = "QNe" Then B = 76.5
            If A = "ROe" Then B = 70.7
            If A = "SPe" Then B = 66.7
            If A = "TQe" Then B = 62.25
            If A = "URe" Then B = 58.35
            If A = "VSe" Then B = 54.95
            If A = "WTe" Then B = 51.9
            If A = "XUe" Then B = 49.15
            If A = "YVe" Then B = 46.75
            If A = "ZWe" Then B = 44.55

            ' Between neighbouring lowercase groups, the same prefix rises slightly. For example,
            ' NKe is 101.2 and NKf is 101.3, while ZWe is 44.55 and ZWf is 44.8.
            If A = "NKf" Then B = 101.3
            If A = "OLf" Then B = 91.5
            If A = "PMf" Then B = 83.4
            If A = "QNf" Then B = 76.6
            If A = "ROf" Then B = 70.85
            If A = "SPf" Then B = 66.85
            If A = "TQf" Then B = 62.4
            If A = "URf" Then B = 58.55
            If A = "VSf" Then B = 55.1
            If A = "WTf" Then B = 52.1
            If A = "XUf" Then B = 49.4
            If A = "YVf" Then B = 46.95
            If A = "ZWf" Then B = 44.8

            If A = "NKg" Then B = 101.4
            If A = "OLg" Then B = 91.6
            If A = "PMg" Then B = 83.55
            If A = "QNg" Then B = 76.75
            If A = "ROg" Then B = 71.0
            If A = "SPg" Then B = 67.05
            If A = "TQg" Then B = 62.6
            If A = "URg" Then B = 58.75
            If A = "VSg" Then B = 55.35
            If A = "WTg" Then B = 52.3
            If A = "XUg" Then B = 49.65
            If A = "YVg" Then B = 47.25
            If A = "ZWg" Then B = 45.1

            If A = "NKh" Then B = 101.5
            If A = "OLh" Then B = 91.75
            If A = "PMh" Then B = 83.7
            If A = "QNh" Then B = 76.95
            If A = "ROh" Then B = 71.15
            If A = "SPh" Then B = 67.25
            If A = "TQh" Then B = 62.8
            If A = "URh" Then B = 58.95
            If A = "VSh" Then B = 55.6
            If A = "WTh" Then B = 52.6
            If A = "XUh" Then B = 49.9
            If A = "YVh" Then B = 47.5
            If A = "ZWh" Then B = 45.4

            ' The step from one group to the next grows further along the table. NKh to NKi adds
            ' 0.2, while ZWh to ZWi adds 0.35.
            If A = "NKi" Then B = 101.7
            If A = "OLi" Then B = 91.95
            If A = "PMi" Then B = 83.9
            If A = "QNi" Then B = 77.1
            If A = "ROi" Then B = 71.35
            If A = "SPi" Then B = 67.45
            If A = "TQi" Then B = 63.05
            If A = "URi" Then B = 59.25
            If A = "VSi" Then B = 55.85
            If A = "WTi" Then B = 52.85
            If A = "XUi" Then B = 50.2
            If A = "YVi" Then B = 47.85
            If A = "ZWi" Then B = 45.75

            If A = "NKj" Then B = 101.85
            If A = "OLj" Then B = 92.15
            If A = "PMj" Then B = 84.1
            If A = "QNj" Then B = 77.35
            If A = "ROj" Then B = 71.6
            If A = "SPj" Then B = 67.7
            If A = "TQj" Then B = 63.35
            If A = "URj" Then B = 59.55
            If A = "VSj" Then B = 56.2
            If A = "WTj" Then B = 53.2
            If A = "XUj" Then B = 50.6
            If A = "YVj" Then B = 48.25
            If A = "ZWj" Then B = 46.15

            ' This block and the ones around it still hold all 13 prefixes. Lookups for any prefix
            ' from NK to ZW with these suffixes therefore find a value.
            If A = "NKk" Then B = 102.05
            If A = "OLk" Then B = 92.35
            If A = "PMk" Then B = 84.35
            If A = "QNk" Then B = 77.6
            If A = "ROk" Then B = 71.9
            If A = "SPk" Then B = 68.0
            If A = "TQk" Then B = 63.65
            If A = "URk" Then B = 59.85
            If A = "VSk" Then B = 56.55
            If A = "WTk" Then B = 53.6
            If A = "XUk" Then B = 51.0
            If A = "YVk" Then B = 48.65
            If A = "ZWk" Then B = 46.55

            If A = "NKl" Then B = 102.3
            If A = "OLl" Then B = 92.6
            If A = "PMl" Then B = 84.6
            If A = "QNl" Then B = 77.9
            If A = "ROl" Then B = 72.2
            If A = "SPl" Then B = 68.35
            If A = "TQl" Then B = 64.05
            If A = "URl" Then B = 60.25
            If A = "VSl" Then B = 56.95
            If A = "WTl" Then B = 54.0
            If A = "XUl" Then B = 51.45
            If A = "YVl" Then B = 49.1
            If A = "ZWl" Then B = 47.05

            If A = "NKm" Then B = 102.6
            If A = "OLm" Then B = 92.9
            If A = "PMm" Then B = 84.9
            If A = "QNm" Then B = 78.25
            If A = "ROm" Then B = 72.55
            If A = "SPm" Then B = 68.75
            If A = "TQm" Then B = 64.45
            If A = "URm" Then B = 60.7
            If A = "VSm" Then B = 57.4
            If A = "WTm" Then B = 54.5
            If A = "XUm" Then B = 51.95
            If A = "YVm" Then B = 49.65
            If A = "ZWm" Then B = 47.6

            If A = "NKn" Then B = 102.9
            If A = "OLn" Then B = 93.25
            If A = "PMn" Then B = 85.3
            If A = "QNn" Then B = 78.6
            If A = "ROn" Then B = 72.95
            If A = "SPn" Then B = 69.2
            If A = "TQn" Then B = 64.9
            If A = "URn" Then B = 61.15
            If A = "VSn" Then B = 57.9
            If A = "WTn" Then B = 55.05
            If A = "XUn" Then B = 52.5
            If A = "YVn" Then B = 50.2
            If A = "ZWn" Then B = 48.2

            If A = "NKo" Then B = 103.25
            If A = "OLo" Then B = 93.6
            If A = "PMo" Then B = 85.7
            If A = "QNo" Then B = 79.05
            If A = "ROo" Then B = 73.45
            If A = "SPo" Then B = 69.7
            If A = "TQo" Then B = 65.4
            If A = "URo" Then B = 61.7
            If A = "VSo" Then B = 58.45
            If A = "WTo" Then B = 55.6
            If A = "XUo" Then B = 53.1
            If A = "YVo" Then B = 50.85
            If A = "ZWo" Then B = 48.85

            ' From suffix p onward, the groups lose prefixes from the end. This block stops at YV,
            ' so "ZWp" matches no line and falls through to the previous value of B.
            If A = "NKp" Then B = 103.65
            If A = "OLp" Then B = 94.05
            If A = "PMp" Then B = 86.15
            If A = "QNp" Then B = 79.55
            If A = "ROp" Then B = 73.95
            If A = "SPp" Then B = 70.25
            If A = "TQp" Then B = 66.0
            If A = "URp" Then B = 62.3
            If A = "VSp" Then B = 59.1
            If A = "WTp" Then B = 56.25
            If A = "XUp" Then B = 53.75
            If A = "YVp" Then B = 51.55

            ' Group q ends at XU, so YVq and ZWq have no entry.
            If A = "NKq" Then B = 104.15
            If A = "OLq" Then B = 94.55
            If A = "PMq" Then B = 86.65
            If A = "QNq" Then B = 80.1
            If A = "ROq" Then B = 74.5
            If A = "SPq" Then B = 70.85
            If A = "TQq" Then B = 66.6
            If A = "URq" Then B = 62.95
            If A = "VSq" Then B = 59.75
            If A = "WTq" Then B = 56.95
            If A = "XUq" Then B = 54.5

            ' Group r ends at WT, two prefixes fewer than group q.
            If A = "NKr" Then B = 104.65
            If A = "OLr" Then B = 95.1
            If A = "PMr" Then B = 87.25
            If A = "QNr" Then B = 80.7
            If A = "ROr" Then B = 75.15
            If A = "SPr" Then B = 71.5
            If A = "TQr" Then B = 67.3
            If A = "URr" Then B = 63.7
            If A = "VSr" Then B = 60.5
            If A = "WTr" Then B = 57.75

            ' Group s ends at VS. The lowercase s here and the uppercase S further down are
            ' different keys with different values: NKs is 105.25 and NKS is 100.7.
            If A = "NKs" Then B = 105.25
            If A = "OLs" Then B = 95.7
            If A = "PMs" Then B = 87.9
            If A = "QNs" Then B = 81.35
            If A = "ROs" Then B = 75.85
            If A = "SPs" Then B = 72.25
            If A = "TQs" Then B = 68.1
            If A = "URs" Then B = 64.5
            If A = "VSs" Then B = 61.35

            ' Group t ends at UR.
            If A = "NKt" Then B = 105.85
            If A = "OLt" Then B = 96.4
            If A = "PMt" Then B = 88.6
            If A = "QNt" Then B = 82.05
            If A = "ROt" Then B = 76.6
            If A = "SPt" Then B = 73.05
            If A = "TQt" Then B = 68.9
            If A = "URt" Then B = 65.35

            ' Group u ends at TQ.
            If A = "NKu" Then B = 106.6
            If A = "OLu" Then B = 97.1
            If A = "PMu" Then B = 89.35
            If A = "QNu" Then B = 82.85
            If A = "ROu" Then B = 77.4
            If A = "SPu" Then B = 73.9
            If A = "TQu" Then B = 69.8

            ' Group v ends at SP.
            If A = "NKv" Then B = 107.35
            If A = "OLv" Then B = 97.9
            If A = "PMv" Then B = 90.15
            If A = "QNv" Then B = 83.7
            If A = "ROv" Then B = 78.3
            If A = "SPv" Then B = 74.85

            ' Group w ends at RO.
            If A = "NKw" Then B = 108.15
            If A = "OLw" Then B = 98.75
            If A = "PMw" Then B = 91.05
            If A = "QNw" Then B = 84.65
            If A = "ROw" Then B = 79.25

            ' Group x ends at QN.
            If A = "NKx" Then B = 109.05
            If A = "OLx" Then B = 99.65
            If A = "PMx" Then B = 92.0
            If A = "QNx" Then B = 85.6

            ' Group y, the last lowercase group before the uppercase ones, keeps only NK, OL and
            ' PM. NKy, at 109.95, is the highest value in the table.
            If A = "NKy" Then B = 109.95
            If A = "OLy" Then B = 100.6
            If A = "PMy" Then B = 92.95

            ' The uppercase groups S to Z hold all 13 prefixes and lower values than the late
            ' lowercase groups. They keep separate results only because the string comparison
            ' treats case as significant, which is Visual Basic's default Option Compare Binary.
            ' Under text comparison, a lowercase key such as "NKs" would also match "NKS" here,
            ' and this later line would overwrite the earlier value.
            If A = "NKS" Then B = 100.7
            If A = "OLS" Then B = 90.85
            If A = "PMS" Then B = 82.75
            If A = "QNS" Then B = 75.85
            If A = "ROS" Then B = 70.0
            If A = "SPS" Then B = 65.95
            If A = "TQS" Then B = 61.45
            If A = "URS" Then B = 57.5
            If A = "VSS" Then B = 54.0
            If A = "WTS" Then B = 50.85
            If A = "XUS" Then B = 48.05
            If A = "YVS" Then B = 45.55
            If A = "ZWS" Then B = 43.25

            If A = "NKT" Then B = 100.75
            If A = "OLT" Then B = 90.9
            If A = "PMT" Then B = 82.75
            If A = "QNT" Then B = 75.9
            If A = "ROT" Then B = 70.05
            If A = "SPT" Then B = 66.0
            If A = "TQT" Then B = 61.5
            If A = "URT" Then B = 57.55
            If A = "VST" Then B = 54.05
            If A = "WTT" Then B = 50.9
            If A = "XUT" Then B = 48.1
            If A = "YVT" Then B = 45.6
            If A = "ZWT" Then B = 43.3

            ' Adjacent uppercase groups can repeat a value exactly. NKU equals NKT at 100.75, and
            ' PMT equals PMS at 82.75, so equal results do not mean equal keys.
            If A = "NKU" Then B = 100.75
            If A = "OLU" Then B = 90.95
            If A = "PMU" Then B = 82.8
            If A = "QNU" Then B = 75.95
            If A = "ROU" Then B = 70.1
            If A = "SPU" Then B = 66.05
            If A = "TQU" Then B = 61.55
            If A = "URU" Then B = 57.6
            If A = "VSU" Then B = 54.1
            If A = "WTU" Then B = 50.95
            If A = "XUU" Then B = 48.15
            If A = "YVU" Then B = 45.65
            If A = "ZWU" Then B = 43.4

            If A = "NKV" Then B = 100.8
            If A = "OLV" Then B = 91.0
            If A = "PMV" Then B = 82.85
            If A = "QNV" Then B = 76.0
            If A = "ROV" Then B = 70.15
            If A = "SPV" Then B = 66.1
            If A = "TQV" Then B = 61.6
            If A = "URV" Then B = 57.65
            If A = "VSV" Then B = 54.15
            If A = "WTV" Then B = 51.0
            If A = "XUV" Then B = 48.2
            If A = "YVV" Then B = 45.7
            If A = "ZWV" Then B = 43.45

            If A = "NKW" Then B = 100.85
            If A = "OLW" Then B = 91.0
            If A = "PMW" Then B = 82.85
            If A = "QNW" Then B = 76.0
            If A = "ROW" Then B = 70.15
            If A = "SPW" Then B = 66.15
            If A = "TQW" Then B = 61.65
            If A = "URW" Then B = 57.65
            If A = "VSW" Then B = 54.15
            If A = "WTW" Then B = 51.05
            If A = "XUW" Then B = 48.3
            If A = "YVW" Then B = 45.75
            If A = "ZWW" Then B = 43.5

            ' Groups W and X give several prefixes the same value, such as OLW and OLX both 91.0
            ' and 91.05 across W to Y. Steps between uppercase groups are often 0.05 or zero.
            If A = "NKX" Then B = 100.85
            If A = "OLX" Then B = 91.05
            If A = "PMX" Then B = 82.9
            If A = "QNX" Then B = 76.05
            If A = "ROX" Then B = 70.2
            If A = "SPX" Then B = 66.15
            If A = "TQX" Then B = 61.65
            If A = "URX" Then B = 57.7
            If A = "VSX" Then B = 54.25
            If A = "WTX" Then B = 51.1
            If A = "XUX" Then B = 48.35
            If A = "YVX" Then B = 45.85
            If A = "ZWX" Then B = 43.6

            If A = "NKY" Then B = 100.9
            If A = "OLY" Then B = 91.05
            If A = "PMY" Then B = 82.95
            If A = "QNY" Then B = 76.1
            If A = "ROY" Then B = 70.25
            If A = "SPY" Then B = 66.2
            If A = "TQY" Then B = 61.7
            If A = "URY" Then B = 57.75
            If A = "VSY" Then B = 54.3
            If A = "WTY" Then B = 51.2
            If A = "XUY" Then B = 48.4
            If A = "YVY" Then B = 45.9
            If A = "ZWY" Then B = 43.65

            If A = "NKZ" Then B = 100.9
            If A = "OLZ" Then B = 91.1
            If A = "PMZ" Then B = 82.95
            If A = "QNZ" Then B = 76.15
            If A = "ROZ" Then B = 70.3
            If A = "SPZ" Then B = 66.25
            If A = "TQZ" Then B = 61.75
            If A = "URZ" Then B = 57.85
            If A = "VSZ" Then B = 54.35
            If A = "WTZ" Then B = 51.25
            If A = "XUZ" Then B = 48.5
            If A = "YVZ" Then B = 46.0
            If A = "ZWZ" Then B = 43.75

            ' After uppercase Z, the lowercase groups a, b and c continue the upward trend. NKa is
            ' 100.95, just above NKZ at 100.9, and they lead into group d, which is completed
            ' below.
            If A = "NKa" Then B = 100.95
            If A = "OLa" Then B = 91.15
            If A = "PMa" Then B = 83.0
            If A = "QNa" Then B = 76.15
            If A = "ROa" Then B = 70.35
            If A = "SPa" Then B = 66.3
            If A = "TQa" Then B = 61.85
            If A = "URa" Then B = 57.9
            If A = "VSa" Then B = 54.45
            If A = "WTa" Then B = 51.35
            If A = "XUa" Then B = 48.6
            If A = "YVa" Then B = 46.1
            If A = "ZWa" Then B = 43.9

            If A = "NKb" Then B = 101.0
            If A = "OLb" Then B = 91.2
            If A = "PMb" Then B = 83.05
            If A = "QNb" Then B = 76.25
            If A = "ROb" Then B = 70.4
            If A = "SPb" Then B = 66.4
            If A = "TQb" Then B = 61.9
            If A = "URb" Then B = 58.0
            If A = "VSb" Then B = 54.55
            If A = "WTb" Then B = 51.45
            If A = "XUb" Then B = 48.7
            If A = "YVb" Then B = 46.25
            If A = "ZWb" Then B = 44.0

            If A = "NKc" Then B = 101.05
            If A = "OLc" Then B = 91.25
            If A = "PMc" Then B = 83.15
            If A = "QNc" Then B = 76.3
            If A = "ROc" Then B = 70.5
            If A = "SPc" Then B = 66.5
            If A = "TQc" Then B = 62.0
            If A = "URc" Then B = 58.1
            If A = "VSc" Then B = 54.65
            If A = "WTc" Then B = 51.55
            If A = "XUc" Then B = 48.85
            If A = "YVc" Then B = 46.4
            If A = "ZWc" Then B = 44.15

            ' These eight entries, NK to UR, complete group d together with the VS to ZW lines at
            ' the top of the function. NKd at 101.1 sits between NKc at 101.05 and NKe at 101.2.
            If A = "NKd" Then B = 101.1
            If A = "OLd" Then B = 91.3
            If A = "PMd" Then B = 83.2
            If A = "QNd" Then B = 76.4
            If A = "ROd" Then B = 70.6
            If A = "SPd" Then B = 66.6
            If A = "TQd" Then B = 62.15
            If A = "URd" Then B = 58.2

            ' The result is whatever the last matching line assigned. If nothing matched, it is
            ' the value B carried in from before the call, so callers see no error or sentinel for
            ' an unknown key.
            Return B
        End Function

    End Class

End Module
