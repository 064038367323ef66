' Maps a three-character code to a fixed Double by checking it against a hard-coded table inside
' Plan815, the only method here. The first two characters pick a row. Rows are a doubled letter
' running PP through ZZ and then aa through jj. The third character picks a column, running S
' through Z and then lowercase a onward. Values climb along each row and drop from row to row, so
' PPy holds the largest entry (97.7) and jjS the smallest (29.65).
Imports System.IO.Ports
Imports System.Windows
Imports System.Threading.Thread
Imports System.Data.SQLite
Imports System.Drawing.Printing
Partial Module CTPrate
    Partial Class CTPRateTables
        ''' <summary>
        ''' Takes the code in A and compares it with every key in turn, setting B when a key
        ''' matches, then returns B. Each test is a separate If with no ElseIf and no early Return,
        ''' so all of the roughly 600 comparisons run on every call, even after a match. The keys
        ''' are all distinct, so under binary comparison at most one assignment fires. If no key
        ''' matches, nothing here writes B, and the result is whatever B held on entry. B is not
        ''' declared in this method.
        ''' </summary>
        Public Shared Function Plan815(ByVal A As String) As Double

            ' Row PP is the highest row and has 33 entries, PPS through PPy. Example:
            ' Plan815("PPS") returns 78.55. The key match uses VB's = on strings, which follows
            ' the project's Option Compare setting. Keys such as "PPS" and "PPs" differ only in
            ' letter case, so they are separate entries only under binary (case-sensitive)
            ' comparison. Under text comparison, "PPS" would also match the later "PPs" line and
            ' come back as 91.5.
            If A = "PPS" Then B = 78.55
            ' The gap between neighbouring columns starts small here: 78.8 minus 78.55 gives 0.25.
            ' The gap widens further along the row.
            If A = "PPT" Then B = 78.8
            If A = "PPU" Then B = 79.05
            If A = "PPV" Then B = 79.3
            If A = "PPW" Then B = 79.6
            If A = "PPX" Then B = 79.9
            If A = "PPY" Then B = 80.2
            If A = "PPZ" Then B = 80.55
            ' After uppercase Z the column letters continue with lowercase a. In ordinal character
            ' order Z (90) comes before a (97), so sorting keys ordinally keeps the columns in
            ' table order.
            If A = "PPa" Then B = 80.9
            If A = "PPb" Then B = 81.25
            If A = "PPc" Then B = 81.65
            If A = "PPd" Then B = 82.05
            If A = "PPe" Then B = 82.45
            If A = "PPf" Then B = 82.9
            If A = "PPg" Then B = 83.4
            If A = "PPh" Then B = 83.9
            If A = "PPi" Then B = 84.45
            If A = "PPj" Then B = 85
            If A = "PPk" Then B = 85.55
            If A = "PPl" Then B = 86.2
            If A = "PPm" Then B = 86.8
            If A = "PPn" Then B = 87.5
            If A = "PPo" Then B = 88.2
            If A = "PPp" Then B = 88.95
            If A = "PPq" Then B = 89.75
            If A = "PPr" Then B = 90.6
            If A = "PPs" Then B = 91.5
            If A = "PPt" Then B = 92.45
            If A = "PPu" Then B = 93.4
            If A = "PPv" Then B = 94.45
            If A = "PPw" Then B = 95.5
            If A = "PPx" Then B = 96.6
            ' This is the last PP entry, and the widest step in the row: 97.7 minus 96.6 gives
            ' 1.1. Compare that with 0.25 at the start of the row.
            If A = "PPy" Then B = 97.7

            ' Row QQ also runs S through y (33 entries). Every column sits below the same column
            ' in PP. For example, QQS is 73.1 against PPS at 78.55, and QQy is 91.55 against PPy
            ' at 97.7.
            If A = "QQS" Then B = 73.1
            If A = "QQT" Then B = 73.35
            If A = "QQU" Then B = 73.6
            If A = "QQV" Then B = 73.85
            If A = "QQW" Then B = 74.1
            If A = "QQX" Then B = 74.4
            If A = "QQY" Then B = 74.7
            If A = "QQZ" Then B = 75
            If A = "QQa" Then B = 75.3
            ' Worked lookup: Plan815("QQb") passes every PP test without a match. It then matches
            ' here, sets B to 75.65, fails all later tests, and returns 75.65.
            If A = "QQb" Then B = 75.65
            If A = "QQc" Then B = 76.05
            If A = "QQd" Then B = 76.4
            If A = "QQe" Then B = 76.85
            If A = "QQf" Then B = 77.25
            If A = "QQg" Then B = 77.7
            If A = "QQh" Then B = 78.2
            If A = "QQi" Then B = 78.7
            If A = "QQj" Then B = 79.25
            If A = "QQk" Then B = 79.8
            If A = "QQl" Then B = 80.35
            If A = "QQm" Then B = 81
            If A = "QQn" Then B = 81.65
            If A = "QQo" Then B = 82.35
            If A = "QQp" Then B = 83.05
            If A = "QQq" Then B = 83.85
            If A = "QQr" Then B = 84.65
            If A = "QQs" Then B = 85.5
            If A = "QQt" Then B = 86.45
            If A = "QQu" Then B = 87.4
            If A = "QQv" Then B = 88.35
            If A = "QQw" Then B = 89.4
            If A = "QQx" Then B = 90.45
            If A = "QQy" Then B = 91.55


            ' Row RR has 33 entries, RRS through RRy, rising from 68.3 to 86.15. The first step is
            ' 0.2 (68.3 to 68.5), narrower than the 0.25 that opens PP and QQ.
            If A = "RRS" Then B = 68.3
            If A = "RRT" Then B = 68.5
            If A = "RRU" Then B = 68.75
            If A = "RRV" Then B = 69
            If A = "RRW" Then B = 69.25
            If A = "RRX" Then B = 69.55
            If A = "RRY" Then B = 69.8
            If A = "RRZ" Then B = 70.1
            If A = "RRa" Then B = 70.4
            If A = "RRb" Then B = 70.75
            If A = "RRc" Then B = 71.1
            If A = "RRd" Then B = 71.5
            If A = "RRe" Then B = 71.85
            If A = "RRf" Then B = 72.3
            If A = "RRg" Then B = 72.7
            If A = "RRh" Then B = 73.2
            If A = "RRi" Then B = 73.65
            If A = "RRj" Then B = 74.15
            If A = "RRk" Then B = 74.7
            If A = "RRl" Then B = 75.3
            If A = "RRm" Then B = 75.85
            If A = "RRn" Then B = 76.5
            If A = "RRo" Then B = 77.2
            If A = "RRp" Then B = 77.9
            If A = "RRq" Then B = 78.65
            If A = "RRr" Then B = 79.45
            If A = "RRs" Then B = 80.3
            If A = "RRt" Then B = 81.15
            If A = "RRu" Then B = 82.1
            If A = "RRv" Then B = 83.05
            If A = "RRw" Then B = 84.05
            If A = "RRx" Then B = 85.1
            If A = "RRy" Then B = 86.15

            ' Row SS has 33 entries, from 64.05 at SSS to 81.4 at SSy. The key SSS repeats one
            ' letter three times, but it matches only itself, not SSs, under binary comparison.
            If A = "SSS" Then B = 64.05
            If A = "SST" Then B = 64.25
            If A = "SSU" Then B = 64.5
            If A = "SSV" Then B = 64.7
            If A = "SSW" Then B = 64.95
            If A = "SSX" Then B = 65.2
            If A = "SSY" Then B = 65.5
            If A = "SSZ" Then B = 65.8
            If A = "SSa" Then B = 66.1
            If A = "SSb" Then B = 66.4
            If A = "SSc" Then B = 66.75
            If A = "SSd" Then B = 67.1
            If A = "SSe" Then B = 67.5
            If A = "SSf" Then B = 67.85
            If A = "SSg" Then B = 68.3
            If A = "SSh" Then B = 68.75
            If A = "SSi" Then B = 69.2
            If A = "SSj" Then B = 69.7
            If A = "SSk" Then B = 70.2
            If A = "SSl" Then B = 70.75
            If A = "SSm" Then B = 71.35
            If A = "SSn" Then B = 71.95
            If A = "SSo" Then B = 72.6
            If A = "SSp" Then B = 73.3
            If A = "SSq" Then B = 74.05
            If A = "SSr" Then B = 74.85
            If A = "SSs" Then B = 75.65
            If A = "SSt" Then B = 76.5
            If A = "SSu" Then B = 77.4
            If A = "SSv" Then B = 78.35
            If A = "SSw" Then B = 79.35
            If A = "SSx" Then B = 80.35
            If A = "SSy" Then B = 81.4

            ' Row TT has 33 entries, 60.25 up to 77.2. The key "TTT" sits in this row as its
            ' second column.
            If A = "TTS" Then B = 60.25
            If A = "TTT" Then B = 60.45
            If A = "TTU" Then B = 60.65
            If A = "TTV" Then B = 60.9
            If A = "TTW" Then B = 61.15
            If A = "TTX" Then B = 61.4
            If A = "TTY" Then B = 61.65
            If A = "TTZ" Then B = 61.9
            If A = "TTa" Then B = 62.2
            If A = "TTb" Then B = 62.5
            If A = "TTc" Then B = 62.85
            If A = "TTd" Then B = 63.2
            If A = "TTe" Then B = 63.55
            If A = "TTf" Then B = 63.95
            If A = "TTg" Then B = 64.35
            If A = "TTh" Then B = 64.75
            If A = "TTi" Then B = 65.2
            If A = "TTj" Then B = 65.7
            If A = "TTk" Then B = 66.2
            If A = "TTl" Then B = 66.75
            If A = "TTm" Then B = 67.3
            If A = "TTn" Then B = 67.9
            If A = "TTo" Then B = 68.55
            If A = "TTp" Then B = 69.25
            If A = "TTq" Then B = 69.95
            If A = "TTr" Then B = 70.75
            If A = "TTs" Then B = 71.55
            If A = "TTt" Then B = 72.4
            If A = "TTu" Then B = 73.25
            If A = "TTv" Then B = 74.2
            If A = "TTw" Then B = 75.15
            If A = "TTx" Then B = 76.15
            If A = "TTy" Then B = 77.2

            ' Row UU has 33 entries, 56.8 up to 73.45. "UUU" is its third column.
            If A = "UUS" Then B = 56.8
            If A = "UUT" Then B = 57
            If A = "UUU" Then B = 57.25
            If A = "UUV" Then B = 57.45
            If A = "UUW" Then B = 57.7
            If A = "UUX" Then B = 57.95
            If A = "UUY" Then B = 58.2
            If A = "UUZ" Then B = 58.45
            If A = "UUa" Then B = 58.75
            If A = "UUb" Then B = 59.05
            If A = "UUc" Then B = 59.35
            If A = "UUd" Then B = 59.7
            If A = "UUe" Then B = 60.05
            If A = "UUf" Then B = 60.4
            If A = "UUg" Then B = 60.8
            If A = "UUh" Then B = 61.2
            If A = "UUi" Then B = 61.65
            If A = "UUj" Then B = 62.1
            If A = "UUk" Then B = 62.6
            If A = "UUl" Then B = 63.15
            If A = "UUm" Then B = 63.7
            If A = "UUn" Then B = 64.3
            If A = "UUo" Then B = 64.9
            If A = "UUp" Then B = 65.6
            If A = "UUq" Then B = 66.3
            If A = "UUr" Then B = 67.05
            If A = "UUs" Then B = 67.85
            If A = "UUt" Then B = 68.7
            If A = "UUu" Then B = 69.55
            If A = "UUv" Then B = 70.45
            If A = "UUw" Then B = 71.4
            If A = "UUx" Then B = 72.4
            If A = "UUy" Then B = 73.45

            ' Row VV has 33 entries, 53.75 up to 70.05. Each first column keeps falling: 78.55,
            ' 73.1, 68.3, 64.05, 60.25, 56.8 and now 53.75.
            If A = "VVS" Then B = 53.75
            If A = "VVT" Then B = 53.95
            If A = "VVU" Then B = 54.15
            If A = "VVV" Then B = 54.35
            If A = "VVW" Then B = 54.6
            If A = "VVX" Then B = 54.8
            If A = "VVY" Then B = 55.05
            If A = "VVZ" Then B = 55.3
            If A = "VVa" Then B = 55.6
            If A = "VVb" Then B = 55.9
            If A = "VVc" Then B = 56.2
            If A = "VVd" Then B = 56.5
            If A = "VVe" Then B = 56.85
            If A = "VVf" Then B = 57.2
            If A = "VVg" Then B = 57.6
            If A = "VVh" Then B = 58
            If A = "VVi" Then B = 58.4
            If A = "VVj" Then B = 58.9
            If A = "VVk" Then B = 59.35
            If A = "VVl" Then B = 59.9
            If A = "VVm" Then B = 60.45
            If A = "VVn" Then B = 61.05
            If A = "VVo" Then B = 61.65
            If A = "VVp" Then B = 62.3
            If A = "VVq" Then B = 63
            If A = "VVr" Then B = 63.75
            If A = "VVs" Then B = 64.55
            If A = "VVt" Then B = 65.35
            If A = "VVu" Then B = 66.25
            If A = "VVv" Then B = 67.15
            If A = "VVw" Then B = 68.05
            If A = "VVx" Then B = 69.05
            If A = "VVy" Then B = 70.05

            ' Row WW has 33 entries, 50.95 up to 67.05. Its early columns step by 0.2 (50.95,
            ' 51.15, 51.35 and so on).
            If A = "WWS" Then B = 50.95
            If A = "WWT" Then B = 51.15
            If A = "WWU" Then B = 51.35
            If A = "WWV" Then B = 51.55
            If A = "WWW" Then B = 51.75
            If A = "WWX" Then B = 52
            If A = "WWY" Then B = 52.25
            If A = "WWZ" Then B = 52.5
            If A = "WWa" Then B = 52.75
            If A = "WWb" Then B = 53
            If A = "WWc" Then B = 53.3
            If A = "WWd" Then B = 53.65
            If A = "WWe" Then B = 53.95
            If A = "WWf" Then B = 54.3
            If A = "WWg" Then B = 54.7
            If A = "WWh" Then B = 55.1
            If A = "WWi" Then B = 55.5
            If A = "WWj" Then B = 55.95
            If A = "WWk" Then B = 56.45
            If A = "WWl" Then B = 56.95
            If A = "WWm" Then B = 57.5
            If A = "WWn" Then B = 58.1
            If A = "WWo" Then B = 58.7
            If A = "WWp" Then B = 59.35
            If A = "WWq" Then B = 60.05
            If A = "WWr" Then B = 60.8
            If A = "WWs" Then B = 61.55
            If A = "WWt" Then B = 62.4
            If A = "WWu" Then B = 63.25
            If A = "WWv" Then B = 64.15
            If A = "WWw" Then B = 65.05
            If A = "WWx" Then B = 66.05
            If A = "WWy" Then B = 67.05

            ' Row XX has 33 entries, from 48.4 at XXS to 64.3 at XXy.
            If A = "XXS" Then B = 48.4
            If A = "XXT" Then B = 48.6
            If A = "XXU" Then B = 48.8
            If A = "XXV" Then B = 49
            If A = "XXW" Then B = 49.2
            If A = "XXX" Then B = 49.4
            If A = "XXY" Then B = 49.65
            If A = "XXZ" Then B = 49.9
            If A = "XXa" Then B = 50.15
            If A = "XXb" Then B = 50.4
            If A = "XXc" Then B = 50.7
            If A = "XXd" Then B = 51
            If A = "XXe" Then B = 51.35
            If A = "XXf" Then B = 51.7
            If A = "XXg" Then B = 52.05
            If A = "XXh" Then B = 52.45
            If A = "XXi" Then B = 52.85
            If A = "XXj" Then B = 53.3
            If A = "XXk" Then B = 53.8
            If A = "XXl" Then B = 54.3
            If A = "XXm" Then B = 54.85
            If A = "XXn" Then B = 55.4
            If A = "XXo" Then B = 56.05
            If A = "XXp" Then B = 56.7
            If A = "XXq" Then B = 57.35
            If A = "XXr" Then B = 58.1
            If A = "XXs" Then B = 58.85
            If A = "XXt" Then B = 59.65
            If A = "XXu" Then B = 60.5
            If A = "XXv" Then B = 61.4
            If A = "XXw" Then B = 62.35
            If A = "XXx" Then B = 63.3
            If A = "XXy" Then B = 64.3

            ' Row YY has 33 entries, from 46.05 at YYS to 61.85 at YYy.
            If A = "YYS" Then B = 46.05
            If A = "YYT" Then B = 46.25
            If A = "YYU" Then B = 46.45
            If A = "YYV" Then B = 46.65
            If A = "YYW" Then B = 46.85
            If A = "YYX" Then B = 47.05
            If A = "YYY" Then B = 47.3
            If A = "YYZ" Then B = 47.55
            If A = "YYa" Then B = 47.8
            If A = "YYb" Then B = 48.05
            If A = "YYc" Then B = 48.3
            If A = "YYd" Then B = 48.6
            If A = "YYe" Then B = 48.95
            If A = "YYf" Then B = 49.3
            If A = "YYg" Then B = 49.65
            If A = "YYh" Then B = 50.05
            If A = "YYi" Then B = 50.45
            If A = "YYj" Then B = 50.9
            If A = "YYk" Then B = 51.35
            If A = "YYl" Then B = 51.9
            If A = "YYm" Then B = 52.4
            If A = "YYn" Then B = 53
            If A = "YYo" Then B = 53.6
            If A = "YYp" Then B = 54.25
            If A = "YYq" Then B = 54.95
            If A = "YYr" Then B = 55.65
            If A = "YYs" Then B = 56.4
            If A = "YYt" Then B = 57.2
            If A = "YYu" Then B = 58.05
            If A = "YYv" Then B = 58.95
            If A = "YYw" Then B = 59.9
            If A = "YYx" Then B = 60.85
            If A = "YYy" Then B = 61.85

            ' Row ZZ is the last row whose prefix is uppercase and the last full-length row, with
            ' 33 entries from 43.95 to 59.65. From here on each row is one column shorter than the
            ' one before it.
            If A = "ZZS" Then B = 43.95
            If A = "ZZT" Then B = 44.1
            If A = "ZZU" Then B = 44.3
            If A = "ZZV" Then B = 44.5
            If A = "ZZW" Then B = 44.7
            If A = "ZZX" Then B = 44.9
            If A = "ZZY" Then B = 45.15
            If A = "ZZZ" Then B = 45.35
            If A = "ZZa" Then B = 45.6
            If A = "ZZb" Then B = 45.85
            If A = "ZZc" Then B = 46.15
            If A = "ZZd" Then B = 46.45
            If A = "ZZe" Then B = 46.75
            If A = "ZZf" Then B = 47.1
            If A = "ZZg" Then B = 47.45
            If A = "ZZh" Then B = 47.85
            If A = "ZZi" Then B = 48.25
            If A = "ZZj" Then B = 48.7
            If A = "ZZk" Then B = 49.15
            If A = "ZZl" Then B = 49.65
            If A = "ZZm" Then B = 50.2
            If A = "ZZn" Then B = 50.75
            If A = "ZZo" Then B = 51.4
            If A = "ZZp" Then B = 52
            If A = "ZZq" Then B = 52.7
            If A = "ZZr" Then B = 53.4
            If A = "ZZs" Then B = 54.2
            If A = "ZZt" Then B = 55
            If A = "ZZu" Then B = 55.85
            If A = "ZZv" Then B = 56.7
            If A = "ZZw" Then B = 57.65
            If A = "ZZx" Then B = 58.6
            If A = "ZZy" Then B = 59.65

            ' Row aa starts the lowercase prefixes and ends at column x, giving 32 entries (41.95
            ' to 56.6). A code such as "aay" matches nothing, so the result is whatever B held on
            ' entry.
            If A = "aaS" Then B = 41.95
            If A = "aaT" Then B = 42.15
            If A = "aaU" Then B = 42.35
            If A = "aaV" Then B = 42.5
            If A = "aaW" Then B = 42.7
            If A = "aaX" Then B = 42.9
            If A = "aaY" Then B = 43.15
            If A = "aaZ" Then B = 43.35
            If A = "aaa" Then B = 43.6
            If A = "aab" Then B = 43.85
            If A = "aac" Then B = 44.15
            If A = "aad" Then B = 44.4
            If A = "aae" Then B = 44.75
            If A = "aaf" Then B = 45.05
            If A = "aag" Then B = 45.45
            If A = "aah" Then B = 45.8
            If A = "aai" Then B = 46.25
            If A = "aaj" Then B = 46.65
            If A = "aak" Then B = 47.15
            If A = "aal" Then B = 47.65
            If A = "aam" Then B = 48.15
            If A = "aan" Then B = 48.75
            If A = "aao" Then B = 49.35
            If A = "aap" Then B = 50
            If A = "aaq" Then B = 50.65
            If A = "aar" Then B = 51.4
            If A = "aas" Then B = 52.15
            If A = "aat" Then B = 52.95
            If A = "aau" Then B = 53.8
            If A = "aav" Then B = 54.7
            If A = "aaw" Then B = 55.65
            ' This is the last aa column, at 56.6; there is no aay key.
            If A = "aax" Then B = 56.6

            ' Row bb stops at column w and has 31 entries, rising from 40.15 at bbS to 53.8 at
            ' bbw. Any bbx or bby code finds no match.
            If A = "bbS" Then B = 40.15
            If A = "bbT" Then B = 40.35
            If A = "bbU" Then B = 40.5
            If A = "bbV" Then B = 40.7
            If A = "bbW" Then B = 40.9
            If A = "bbX" Then B = 41.1
            If A = "bbY" Then B = 41.3
            If A = "bbZ" Then B = 41.5
            If A = "bba" Then B = 41.75
            If A = "bbb" Then B = 42
            If A = "bbc" Then B = 42.3
            If A = "bbd" Then B = 42.55
            If A = "bbe" Then B = 42.9
            If A = "bbf" Then B = 43.2
            If A = "bbg" Then B = 43.6
            If A = "bbh" Then B = 43.95
            If A = "bbi" Then B = 44.35
            If A = "bbj" Then B = 44.8
            If A = "bbk" Then B = 45.3
            If A = "bbl" Then B = 45.8
            If A = "bbm" Then B = 46.3
            If A = "bbn" Then B = 46.9
            If A = "bbo" Then B = 47.5
            If A = "bbp" Then B = 48.15
            If A = "bbq" Then B = 48.8
            If A = "bbr" Then B = 49.55
            If A = "bbs" Then B = 50.3
            If A = "bbt" Then B = 51.1
            If A = "bbu" Then B = 51.95
            If A = "bbv" Then B = 52.85
            ' This is the last bb column, at 53.8.
            If A = "bbw" Then B = 53.8

            ' Row cc stops at column v and has 30 entries, rising from 38.5 at ccS to 51.15 at
            ' ccv.
            If A = "ccS" Then B = 38.5
            If A = "ccT" Then B = 38.65
            If A = "ccU" Then B = 38.85
            If A = "ccV" Then B = 39
            If A = "ccW" Then B = 39.2
            If A = "ccX" Then B = 39.4
            If A = "ccY" Then B = 39.6
            If A = "ccZ" Then B = 39.8
            If A = "cca" Then B = 40.05
            If A = "ccb" Then B = 40.3
            If A = "ccc" Then B = 40.6
            If A = "ccd" Then B = 40.85
            If A = "cce" Then B = 41.2
            If A = "ccf" Then B = 41.5
            If A = "ccg" Then B = 41.85
            If A = "cch" Then B = 42.25
            If A = "cci" Then B = 42.65
            If A = "ccj" Then B = 43.1
            If A = "cck" Then B = 43.55
            If A = "ccl" Then B = 44.1
            If A = "ccm" Then B = 44.6
            If A = "ccn" Then B = 45.2
            If A = "cco" Then B = 45.8
            If A = "ccp" Then B = 46.4
            If A = "ccq" Then B = 47.1
            If A = "ccr" Then B = 47.85
            If A = "ccs" Then B = 48.6
            If A = "cct" Then B = 49.4
            If A = "ccu" Then B = 50.25
            If A = "ccv" Then B = 51.15
            ' ddS sits with the cc lines but opens row dd, at 36.95. Placement and blank lines
            ' have no effect, because each If is evaluated on its own.
            If A = "ddS" Then B = 36.95

            ' The rest of row dd follows, through ddu. That gives 29 entries in all, 36.95 up to
            ' 48.75.
            If A = "ddT" Then B = 37.1
            If A = "ddU" Then B = 37.25
            If A = "ddV" Then B = 37.45
            If A = "ddW" Then B = 37.65
            If A = "ddX" Then B = 37.85
            If A = "ddY" Then B = 38.05
            If A = "ddZ" Then B = 38.25
            If A = "dda" Then B = 38.5
            If A = "ddb" Then B = 38.75
            If A = "ddc" Then B = 39
            If A = "ddd" Then B = 39.3
            If A = "dde" Then B = 39.6
            If A = "ddf" Then B = 39.95
            If A = "ddg" Then B = 40.3
            If A = "ddh" Then B = 40.7
            If A = "ddi" Then B = 41.1
            If A = "ddj" Then B = 41.55
            If A = "ddk" Then B = 42
            If A = "ddl" Then B = 42.5
            If A = "ddm" Then B = 43.05
            If A = "ddn" Then B = 43.6
            If A = "ddo" Then B = 44.2
            If A = "ddp" Then B = 44.85
            If A = "ddq" Then B = 45.55
            If A = "ddr" Then B = 46.25
            If A = "dds" Then B = 47.05
            If A = "ddt" Then B = 47.85
            ' This is the last dd column. ddv and later codes in this row find no key.
            If A = "ddu" Then B = 48.75
            ' eeS is likewise placed with the dd lines but opens row ee, at 35.5.
            If A = "eeS" Then B = 35.5

            ' The rest of row ee follows, through eet. That gives 28 entries, 35.5 up to 46.45.
            If A = "eeT" Then B = 35.65
            If A = "eeU" Then B = 35.85
            If A = "eeV" Then B = 36
            If A = "eeW" Then B = 36.2
            If A = "eeX" Then B = 36.35
            If A = "eeY" Then B = 36.6
            If A = "eeZ" Then B = 36.8
            If A = "eea" Then B = 37.05
            If A = "eeb" Then B = 37.3
            If A = "eec" Then B = 37.55
            If A = "eed" Then B = 37.85
            If A = "eee" Then B = 38.15
            If A = "eef" Then B = 38.5
            If A = "eeg" Then B = 38.85
            If A = "eeh" Then B = 39.25
            If A = "eei" Then B = 39.65
            If A = "eej" Then B = 40.1
            If A = "eek" Then B = 40.55
            If A = "eel" Then B = 41.05
            If A = "eem" Then B = 41.6
            If A = "een" Then B = 42.15
            If A = "eeo" Then B = 42.75
            If A = "eep" Then B = 43.4
            If A = "eeq" Then B = 44.1
            If A = "eer" Then B = 44.85
            If A = "ees" Then B = 45.6
            If A = "eet" Then B = 46.45

            ' Row ff stops at column s and has 27 entries, from 34.15 at ffS to 44.3 at ffs.
            If A = "ffS" Then B = 34.15
            If A = "ffT" Then B = 34.3
            If A = "ffU" Then B = 34.5
            If A = "ffV" Then B = 34.65
            If A = "ffW" Then B = 34.85
            If A = "ffX" Then B = 35
            If A = "ffY" Then B = 35.25
            If A = "ffZ" Then B = 35.45
            If A = "ffa" Then B = 35.65
            If A = "ffb" Then B = 35.9
            If A = "ffc" Then B = 36.2
            If A = "ffd" Then B = 36.5
            If A = "ffe" Then B = 36.8
            If A = "fff" Then B = 37.15
            If A = "ffg" Then B = 37.5
            If A = "ffh" Then B = 37.9
            If A = "ffi" Then B = 38.3
            If A = "ffj" Then B = 38.75
            If A = "ffk" Then B = 39.2
            If A = "ffl" Then B = 39.7
            If A = "ffm" Then B = 40.25
            If A = "ffn" Then B = 40.85
            If A = "ffo" Then B = 41.45
            If A = "ffp" Then B = 42.1
            If A = "ffq" Then B = 42.8
            If A = "ffr" Then B = 43.55
            If A = "ffs" Then B = 44.3


            ' Row gg stops at column r and has 26 entries, from 32.9 at ggS to 42.35 at ggr.
            If A = "ggS" Then B = 32.9
            If A = "ggT" Then B = 33.05
            If A = "ggU" Then B = 33.25
            If A = "ggV" Then B = 33.4
            If A = "ggW" Then B = 33.6
            If A = "ggX" Then B = 33.75
            If A = "ggY" Then B = 33.95
            If A = "ggZ" Then B = 34.2
            If A = "gga" Then B = 34.4
            If A = "ggb" Then B = 34.65
            If A = "ggc" Then B = 34.95
            If A = "ggd" Then B = 35.25
            If A = "gge" Then B = 35.55
            If A = "ggf" Then B = 35.9
            If A = "ggg" Then B = 36.25
            If A = "ggh" Then B = 36.65
            If A = "ggi" Then B = 37.05
            If A = "ggj" Then B = 37.5
            If A = "ggk" Then B = 37.95
            If A = "ggl" Then B = 38.5
            If A = "ggm" Then B = 39
            If A = "ggn" Then B = 39.6
            If A = "ggo" Then B = 40.2
            If A = "ggp" Then B = 40.9
            If A = "ggq" Then B = 41.6
            If A = "ggr" Then B = 42.35

            ' Row hh stops at column q and has 25 entries, from 31.75 at hhS to 40.5 at hhq.
            If A = "hhS" Then B = 31.75
            If A = "hhT" Then B = 31.9
            If A = "hhU" Then B = 32.05
            If A = "hhV" Then B = 32.25
            If A = "hhW" Then B = 32.4
            If A = "hhX" Then B = 32.6
            If A = "hhY" Then B = 32.8
            If A = "hhZ" Then B = 33
            If A = "hha" Then B = 33.25
            If A = "hhb" Then B = 33.5
            If A = "hhc" Then B = 33.8
            If A = "hhd" Then B = 34.05
            If A = "hhe" Then B = 34.4
            If A = "hhf" Then B = 34.7
            If A = "hhg" Then B = 35.1
            If A = "hhh" Then B = 35.5
            If A = "hhi" Then B = 35.9
            If A = "hhj" Then B = 36.35
            If A = "hhk" Then B = 36.85
            If A = "hhl" Then B = 37.35
            If A = "hhm" Then B = 37.9
            If A = "hhn" Then B = 38.45
            If A = "hho" Then B = 39.1
            If A = "hhp" Then B = 39.75
            If A = "hhq" Then B = 40.5

            ' Row ii stops at column p and has 24 entries, from 30.65 at iiS to 38.75 at iip.
            If A = "iiS" Then B = 30.65
            If A = "iiT" Then B = 30.8
            If A = "iiU" Then B = 30.95
            If A = "iiV" Then B = 31.15
            If A = "iiW" Then B = 31.3
            If A = "iiX" Then B = 31.5
            If A = "iiY" Then B = 31.7
            If A = "iiZ" Then B = 31.95
            If A = "iia" Then B = 32.15
            If A = "iib" Then B = 32.4
            If A = "iic" Then B = 32.7
            If A = "iid" Then B = 33
            If A = "iie" Then B = 33.3
            If A = "iif" Then B = 33.65
            If A = "iig" Then B = 34
            If A = "iih" Then B = 34.4
            If A = "iii" Then B = 34.85
            If A = "iij" Then B = 35.3
            If A = "iik" Then B = 35.75
            If A = "iil" Then B = 36.3
            If A = "iim" Then B = 36.85
            If A = "iin" Then B = 37.45
            If A = "iio" Then B = 38.05
            If A = "iip" Then B = 38.75

            ' Row jj is the lowest and shortest row, with 23 entries ending at column o. It rises
            ' from 29.65 at jjS, the smallest value in the table.
            If A = "jjS" Then B = 29.65
            If A = "jjT" Then B = 29.8
            If A = "jjU" Then B = 29.95
            If A = "jjV" Then B = 30.1
            If A = "jjW" Then B = 30.3
            If A = "jjX" Then B = 30.5
            If A = "jjY" Then B = 30.7
            If A = "jjZ" Then B = 30.9
            If A = "jja" Then B = 31.15
            If A = "jjb" Then B = 31.4
            If A = "jjc" Then B = 31.7
            If A = "jjd" Then B = 32
            If A = "jje" Then B = 32.3
            If A = "jjf" Then B = 32.65
            If A = "jjg" Then B = 33
            If A = "jjh" Then B = 33.4
            If A = "jji" Then B = 33.85
            If A = "jjj" Then B = 34.3
            If A = "jjk" Then B = 34.8
            If A = "jjl" Then B = 35.3
            If A = "jjm" Then B = 35.85
            If A = "jjn" Then B = 36.45
            ' This is the last key tested. A code like "jjp", or any prefix past jj such as "kkS",
            ' reaches the Return without having matched.
            If A = "jjo" Then B = 37.1
            ' B is returned as a Double no matter which row matched. If nothing matched, the value
            ' is B as it stood before the call, since no line above assigns it in that case.
            Return B

        End Function


    End Class






End Module
