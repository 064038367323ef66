' Maps a three-character code to a fixed Double by testing it against a long run of literal keys
' inside one shared function of the partial TPRateTables class. The keys fall into sixteen blocks,
' each named by a doubled leading letter from PP through ee. A third character runs from S through
' Z and then from a onward. Within a block the value climbs as that third character advances, and
' each block starts lower than the block before it. Nothing is stored between calls, so callers
' may call it in any order, and a code that matches no key yields zero.
Partial Module TPrates
    Partial Class TPRateTables
        ''' <summary>
        ''' Shared, so callers reach it through the class without an instance. A is compared whole
        ''' against each literal with the = operator, so a code with leading or trailing spaces, a
        ''' shorter or longer string, or a code outside the listed blocks matches nothing. Under
        ''' Visual Basic's default Option Compare Binary the match is case-sensitive. That matters
        ''' here, because keys such as PPS and PPs differ only in the case of their last letter and
        ''' carry different values (72.8 against 98.35).
        ''' </summary>
        Public Shared Function Plan133(ByVal A As String) As Double

            ' B starts at the Double default of 0.0 and keeps it when no line matches, so zero is
            ' the not-found result. None of the listed values is zero, but callers still get no
            ' separate signal for a miss. A Nothing argument compares equal to an empty string
            ' under Visual Basic's = operator, so it also falls through to zero rather than
            ' throwing.
            Dim B As Double
            ' Every If runs on each call, because none uses ElseIf and nothing returns early, so a
            ' lookup always costs the full set of string comparisons whatever the code. Each match
            ' simply overwrites B, so if two lines ever shared a key the later one would win. The
            ' PP block runs S through Z and a through y, 33 rows, from 72.8 up to 120.3.
            If A = "PPS" Then B = 72.8
            If A = "PPT" Then B = 72.9
            If A = "PPU" Then B = 73.0
            If A = "PPV" Then B = 73.1
            If A = "PPW" Then B = 73.25
            If A = "PPX" Then B = 73.45
            If A = "PPY" Then B = 73.7
            If A = "PPZ" Then B = 74.05
            ' Uppercase third characters S to Z come before lowercase a onward in every block,
            ' which is also their order by character code, so each block reads in ascending
            ' ordinal order. For example PPZ gives 74.05 and the next code, PPa, gives 74.4.
            If A = "PPa" Then B = 74.4
            If A = "PPb" Then B = 74.8
            If A = "PPc" Then B = 75.3
            If A = "PPd" Then B = 75.85
            If A = "PPe" Then B = 76.5
            If A = "PPf" Then B = 77.25
            If A = "PPg" Then B = 78.05
            If A = "PPh" Then B = 79.0
            ' Steps between neighbouring rows widen along the block: PPS to PPT adds 0.1, PPi to
            ' PPj adds 1.15, and PPx to PPy adds 4.45. Values near the end of a block therefore
            ' move far more per step of the third character than those at the start.
            If A = "PPi" Then B = 80.0
            If A = "PPj" Then B = 81.15
            If A = "PPk" Then B = 82.45
            If A = "PPl" Then B = 83.85
            If A = "PPm" Then B = 85.35
            If A = "PPn" Then B = 87.05
            If A = "PPo" Then B = 88.95
            If A = "PPp" Then B = 91.0
            If A = "PPq" Then B = 93.25
            If A = "PPr" Then B = 95.7
            If A = "PPs" Then B = 98.35
            If A = "PPt" Then B = 101.3
            If A = "PPu" Then B = 104.5
            If A = "PPv" Then B = 107.95
            If A = "PPw" Then B = 111.75
            If A = "PPx" Then B = 115.85
            If A = "PPy" Then B = 120.3

            ' The QQ block covers the same third-character range as PP but starts lower, at 67.9
            ' against 72.8, and it ends at 117.4 where PP ends at 120.3.
            If A = "QQS" Then B = 67.9
            If A = "QQT" Then B = 68.05
            If A = "QQU" Then B = 68.15
            If A = "QQV" Then B = 68.3
            If A = "QQW" Then B = 68.5
            If A = "QQX" Then B = 68.7
            If A = "QQY" Then B = 69.0
            If A = "QQZ" Then B = 69.3
            If A = "QQa" Then B = 69.7
            If A = "QQb" Then B = 70.15
            If A = "QQc" Then B = 70.65
            If A = "QQd" Then B = 71.25
            If A = "QQe" Then B = 71.95
            If A = "QQf" Then B = 72.7
            If A = "QQg" Then B = 73.6
            If A = "QQh" Then B = 74.55
            If A = "QQi" Then B = 75.65
            If A = "QQj" Then B = 76.85
            If A = "QQk" Then B = 78.15
            If A = "QQl" Then B = 79.6
            If A = "QQm" Then B = 81.2
            If A = "QQn" Then B = 83.0
            If A = "QQo" Then B = 84.95
            If A = "QQp" Then B = 87.05
            If A = "QQq" Then B = 89.4
            If A = "QQr" Then B = 91.95
            If A = "QQs" Then B = 94.7
            If A = "QQt" Then B = 97.75
            If A = "QQu" Then B = 101.05
            If A = "QQv" Then B = 104.65
            If A = "QQw" Then B = 108.55
            If A = "QQx" Then B = 112.6
            If A = "QQy" Then B = 117.4

            ' RR also runs through y, climbing from 63.7 to 115.05 over 33 rows.
            If A = "RRS" Then B = 63.7
            If A = "RRT" Then B = 63.8
            If A = "RRU" Then B = 63.95
            If A = "RRV" Then B = 64.1
            If A = "RRW" Then B = 64.3
            If A = "RRX" Then B = 64.55
            If A = "RRY" Then B = 64.85
            If A = "RRZ" Then B = 65.2
            If A = "RRa" Then B = 65.6
            If A = "RRb" Then B = 66.1
            ' Worked trace for A = "RRc": every earlier comparison fails, this line sets B to
            ' 66.65, every later comparison fails, and 66.65 is returned.
            If A = "RRc" Then B = 66.65
            If A = "RRd" Then B = 67.3
            If A = "RRe" Then B = 68.0
            If A = "RRf" Then B = 68.8
            If A = "RRg" Then B = 69.7
            If A = "RRh" Then B = 70.75
            If A = "RRi" Then B = 71.85
            If A = "RRj" Then B = 73.1
            If A = "RRk" Then B = 74.5
            If A = "RRl" Then B = 76.0
            If A = "RRm" Then B = 77.7
            If A = "RRn" Then B = 79.5
            If A = "RRo" Then B = 81.55
            If A = "RRp" Then B = 83.75
            If A = "RRq" Then B = 86.15
            If A = "RRr" Then B = 88.8
            If A = "RRs" Then B = 91.7
            If A = "RRt" Then B = 94.8
            If A = "RRu" Then B = 98.2
            If A = "RRv" Then B = 101.95
            If A = "RRw" Then B = 105.95
            If A = "RRx" Then B = 110.3
            If A = "RRy" Then B = 115.05

            ' SS spans 59.95 to 113.25 and is the fourth and last full block before the ranges
            ' begin to shorten after UU.
            If A = "SSS" Then B = 59.95
            If A = "SST" Then B = 60.05
            If A = "SSU" Then B = 60.2
            If A = "SSV" Then B = 60.4
            If A = "SSW" Then B = 60.6
            If A = "SSX" Then B = 60.85
            If A = "SSY" Then B = 61.2
            If A = "SSZ" Then B = 61.55
            If A = "SSa" Then B = 62.0
            If A = "SSb" Then B = 62.5
            If A = "SSc" Then B = 63.1
            If A = "SSd" Then B = 63.8
            If A = "SSe" Then B = 64.55
            If A = "SSf" Then B = 65.4
            If A = "SSg" Then B = 66.35
            If A = "SSh" Then B = 67.4
            If A = "SSi" Then B = 68.6
            If A = "SSj" Then B = 69.9
            If A = "SSk" Then B = 71.3
            If A = "SSl" Then B = 72.9
            If A = "SSm" Then B = 74.65
            If A = "SSn" Then B = 76.55
            If A = "SSo" Then B = 78.65
            If A = "SSp" Then B = 80.95
            If A = "SSq" Then B = 83.45
            If A = "SSr" Then B = 86.2
            If A = "SSs" Then B = 89.15
            If A = "SSt" Then B = 92.4
            If A = "SSu" Then B = 95.9
            If A = "SSv" Then B = 99.75
            If A = "SSw" Then B = 103.9
            If A = "SSx" Then B = 108.35
            If A = "SSy" Then B = 113.25

            ' The gap between block starting values shrinks block by block. PPS to QQS drops 4.9,
            ' QQS to RRS drops 4.2, RRS to SSS drops 3.75 and SSS to TTS drops 3.35. The last
            ' step, ddS 37.65 to eeS 36.55, drops only 1.1.
            If A = "TTS" Then B = 56.6
            If A = "TTT" Then B = 56.7
            If A = "TTU" Then B = 56.9
            If A = "TTV" Then B = 57.1
            If A = "TTW" Then B = 57.3
            If A = "TTX" Then B = 57.6
            If A = "TTY" Then B = 57.95
            If A = "TTZ" Then B = 58.35
            If A = "TTa" Then B = 58.85
            If A = "TTb" Then B = 59.35
            If A = "TTc" Then B = 60.0
            If A = "TTd" Then B = 60.7
            If A = "TTe" Then B = 61.5
            If A = "TTf" Then B = 62.4
            If A = "TTg" Then B = 63.4
            If A = "TTh" Then B = 64.5
            If A = "TTi" Then B = 65.75
            If A = "TTj" Then B = 67.1
            If A = "TTk" Then B = 68.6
            If A = "TTl" Then B = 70.25
            If A = "TTm" Then B = 72.05
            If A = "TTn" Then B = 74.05
            If A = "TTo" Then B = 76.2
            If A = "TTp" Then B = 78.6
            If A = "TTq" Then B = 81.15
            If A = "TTr" Then B = 84.0
            If A = "TTs" Then B = 87.05
            If A = "TTt" Then B = 90.4
            If A = "TTu" Then B = 94.05
            If A = "TTv" Then B = 97.95
            If A = "TTw" Then B = 102.25
            If A = "TTx" Then B = 106.85
            If A = "TTy" Then B = 111.85

            ' UU is the last block that still reaches y, ending at 110.75 from a start of 53.6.
            If A = "UUS" Then B = 53.6
            If A = "UUT" Then B = 53.75
            If A = "UUU" Then B = 53.9
            If A = "UUV" Then B = 54.15
            If A = "UUW" Then B = 54.4
            If A = "UUX" Then B = 54.7
            If A = "UUY" Then B = 55.1
            If A = "UUZ" Then B = 55.5
            If A = "UUa" Then B = 56.0
            If A = "UUb" Then B = 56.6
            If A = "UUc" Then B = 57.25
            If A = "UUd" Then B = 58.0
            If A = "UUe" Then B = 58.85
            If A = "UUf" Then B = 59.75
            If A = "UUg" Then B = 60.8
            If A = "UUh" Then B = 61.95
            If A = "UUi" Then B = 63.25
            If A = "UUj" Then B = 64.65
            If A = "UUk" Then B = 66.2
            If A = "UUl" Then B = 67.95
            If A = "UUm" Then B = 69.8
            If A = "UUn" Then B = 71.9
            If A = "UUo" Then B = 74.15
            If A = "UUp" Then B = 76.6
            If A = "UUq" Then B = 79.25
            If A = "UUr" Then B = 82.2
            If A = "UUs" Then B = 85.35
            If A = "UUt" Then B = 88.8
            If A = "UUu" Then B = 92.55
            If A = "UUv" Then B = 96.55
            If A = "UUw" Then B = 100.95
            If A = "UUx" Then B = 105.65
            If A = "UUy" Then B = 110.75

            ' From VV on, each block ends one third character earlier than the one before. VV
            ' stops at x with 32 rows, WW at w, XX at v, and so on down to ee at o. A code such as
            ' VVy therefore returns zero even though PPy through UUy exist.
            If A = "VVS" Then B = 51.05
            If A = "VVT" Then B = 51.25
            If A = "VVU" Then B = 51.45
            If A = "VVV" Then B = 51.65
            If A = "VVW" Then B = 51.95
            If A = "VVX" Then B = 52.3
            If A = "VVY" Then B = 52.7
            If A = "VVZ" Then B = 53.15
            If A = "VVa" Then B = 53.7
            If A = "VVb" Then B = 54.3
            If A = "VVc" Then B = 55.0
            If A = "VVd" Then B = 55.75
            If A = "VVe" Then B = 56.65
            If A = "VVf" Then B = 57.6
            If A = "VVg" Then B = 58.7
            If A = "VVh" Then B = 59.9
            If A = "VVi" Then B = 61.25
            If A = "VVj" Then B = 62.75
            If A = "VVk" Then B = 64.35
            If A = "VVl" Then B = 66.1
            If A = "VVm" Then B = 68.05
            If A = "VVn" Then B = 70.2
            If A = "VVo" Then B = 72.55
            If A = "VVp" Then B = 75.05
            If A = "VVq" Then B = 77.85
            If A = "VVr" Then B = 80.85
            If A = "VVs" Then B = 84.1
            If A = "VVt" Then B = 87.65
            If A = "VVu" Then B = 91.5
            If A = "VVv" Then B = 95.6
            If A = "VVw" Then B = 100.1
            If A = "VVx" Then B = 104.95

            If A = "WWS" Then B = 48.8
            If A = "WWT" Then B = 48.95
            If A = "WWU" Then B = 49.2
            If A = "WWV" Then B = 49.45
            If A = "WWW" Then B = 49.75
            If A = "WWX" Then B = 50.1
            If A = "WWY" Then B = 50.55
            If A = "WWZ" Then B = 51.05
            If A = "WWa" Then B = 51.6
            If A = "WWb" Then B = 52.25
            If A = "WWc" Then B = 52.95
            If A = "WWd" Then B = 53.8
            If A = "WWe" Then B = 54.7
            If A = "WWf" Then B = 55.75
            If A = "WWg" Then B = 56.85
            If A = "WWh" Then B = 58.1
            If A = "WWi" Then B = 59.5
            If A = "WWj" Then B = 61.05
            If A = "WWk" Then B = 62.75
            If A = "WWl" Then B = 64.55
            If A = "WWm" Then B = 66.6
            If A = "WWn" Then B = 68.8
            If A = "WWo" Then B = 71.2
            If A = "WWp" Then B = 73.8
            If A = "WWq" Then B = 76.65
            If A = "WWr" Then B = 79.75
            If A = "WWs" Then B = 83.1
            If A = "WWt" Then B = 86.75
            If A = "WWu" Then B = 90.65
            If A = "WWv" Then B = 94.9
            If A = "WWw" Then B = 99.5

            ' XX runs 30 rows from 46.7 to 94.4. The key XXX is an ordinary row in this block,
            ' since its third character X falls in the S to Z range.
            If A = "XXS" Then B = 46.7
            If A = "XXT" Then B = 46.95
            If A = "XXU" Then B = 47.15
            If A = "XXV" Then B = 47.45
            If A = "XXW" Then B = 47.8
            If A = "XXX" Then B = 48.15
            If A = "XXY" Then B = 48.6
            If A = "XXZ" Then B = 49.15
            If A = "XXa" Then B = 49.75
            If A = "XXb" Then B = 50.4
            If A = "XXc" Then B = 51.15
            If A = "XXd" Then B = 52.05
            If A = "XXe" Then B = 53.0
            If A = "XXf" Then B = 54.05
            If A = "XXg" Then B = 55.25
            If A = "XXh" Then B = 56.55
            If A = "XXi" Then B = 58.0
            If A = "XXj" Then B = 59.6
            If A = "XXk" Then B = 61.35
            If A = "XXl" Then B = 63.25
            If A = "XXm" Then B = 65.35
            If A = "XXn" Then B = 67.6
            If A = "XXo" Then B = 70.1
            If A = "XXp" Then B = 72.8
            If A = "XXq" Then B = 75.7
            If A = "XXr" Then B = 78.9
            If A = "XXs" Then B = 82.35
            If A = "XXt" Then B = 86.05
            If A = "XXu" Then B = 90.1
            If A = "XXv" Then B = 94.4

            ' YY has 29 rows, ending at u with 89.65.
            If A = "YYS" Then B = 44.85
            If A = "YYT" Then B = 45.05
            If A = "YYU" Then B = 45.3
            If A = "YYV" Then B = 45.65
            If A = "YYW" Then B = 46.0
            If A = "YYX" Then B = 46.4
            If A = "YYY" Then B = 46.9
            If A = "YYZ" Then B = 47.45
            If A = "YYa" Then B = 48.05
            If A = "YYb" Then B = 48.75
            If A = "YYc" Then B = 49.55
            If A = "YYd" Then B = 50.45
            If A = "YYe" Then B = 51.45
            If A = "YYf" Then B = 52.6
            If A = "YYg" Then B = 53.8
            If A = "YYh" Then B = 55.2
            If A = "YYi" Then B = 56.7
            If A = "YYj" Then B = 58.35
            If A = "YYk" Then B = 60.15
            If A = "YYl" Then B = 62.1
            If A = "YYm" Then B = 64.25
            If A = "YYn" Then B = 66.6
            If A = "YYo" Then B = 69.15
            If A = "YYp" Then B = 71.95
            If A = "YYq" Then B = 74.95
            If A = "YYr" Then B = 78.2
            If A = "YYs" Then B = 81.75
            If A = "YYt" Then B = 85.55
            If A = "YYu" Then B = 89.65

            ' ZZ has 28 rows, from 43.15 to 85.2 at ZZt. As with XXX, ZZZ is simply the Z row of
            ' its own block.
            If A = "ZZS" Then B = 43.15
            If A = "ZZT" Then B = 43.35
            If A = "ZZU" Then B = 43.65
            If A = "ZZV" Then B = 44.0
            If A = "ZZW" Then B = 44.35
            If A = "ZZX" Then B = 44.8
            If A = "ZZY" Then B = 45.3
            If A = "ZZZ" Then B = 45.9
            If A = "ZZa" Then B = 46.55
            If A = "ZZb" Then B = 47.3
            If A = "ZZc" Then B = 48.15
            If A = "ZZd" Then B = 49.1
            If A = "ZZe" Then B = 50.1
            If A = "ZZf" Then B = 51.3
            If A = "ZZg" Then B = 52.55
            If A = "ZZh" Then B = 54.0
            If A = "ZZi" Then B = 55.55
            If A = "ZZj" Then B = 57.25
            If A = "ZZk" Then B = 59.1
            If A = "ZZl" Then B = 61.15
            If A = "ZZm" Then B = 63.4
            If A = "ZZn" Then B = 65.8
            If A = "ZZo" Then B = 68.45
            If A = "ZZp" Then B = 71.3
            If A = "ZZq" Then B = 74.4
            If A = "ZZr" Then B = 77.7
            If A = "ZZs" Then B = 81.35
            If A = "ZZt" Then B = 85.2

            ' The lowercase-prefixed blocks aa through ee follow the uppercase ones. Under a
            ' binary comparison aaS and AAS are different strings, and no AA key is listed, so AAS
            ' returns zero.
            If A = "aaS" Then B = 41.55
            If A = "aaT" Then B = 41.8
            If A = "aaU" Then B = 42.15
            If A = "aaV" Then B = 42.5
            If A = "aaW" Then B = 42.9
            If A = "aaX" Then B = 43.35
            If A = "aaY" Then B = 43.9
            If A = "aaZ" Then B = 44.5
            If A = "aaa" Then B = 45.2
            If A = "aab" Then B = 46.0
            If A = "aac" Then B = 46.85
            If A = "aad" Then B = 47.85
            If A = "aae" Then B = 48.95
            If A = "aaf" Then B = 50.15
            If A = "aag" Then B = 51.5
            If A = "aah" Then B = 52.95
            If A = "aai" Then B = 54.55
            If A = "aaj" Then B = 56.35
            If A = "aak" Then B = 58.25
            If A = "aal" Then B = 60.35
            If A = "aam" Then B = 62.65
            If A = "aan" Then B = 65.15
            If A = "aao" Then B = 67.85
            If A = "aap" Then B = 70.8
            If A = "aaq" Then B = 73.95
            If A = "aar" Then B = 77.35
            If A = "aas" Then B = 81.05

            ' bb has 26 rows, from 40.15 up to 77.15 at bbr.
            If A = "bbS" Then B = 40.15
            If A = "bbT" Then B = 40.4
            If A = "bbU" Then B = 40.75
            If A = "bbV" Then B = 41.1
            If A = "bbW" Then B = 41.55
            If A = "bbX" Then B = 42.05
            If A = "bbY" Then B = 42.6
            If A = "bbZ" Then B = 43.25
            If A = "bba" Then B = 44.0
            If A = "bbb" Then B = 44.8
            If A = "bbc" Then B = 45.75
            If A = "bbd" Then B = 46.75
            If A = "bbe" Then B = 47.9
            If A = "bbf" Then B = 49.15
            If A = "bbg" Then B = 50.55
            If A = "bbh" Then B = 52.05
            If A = "bbi" Then B = 53.75
            If A = "bbj" Then B = 55.55
            If A = "bbk" Then B = 57.55
            If A = "bbl" Then B = 59.7
            If A = "bbm" Then B = 62.1
            If A = "bbn" Then B = 64.65
            If A = "bbo" Then B = 67.4
            If A = "bbp" Then B = 70.4
            If A = "bbq" Then B = 73.65
            If A = "bbr" Then B = 77.15

            ' cc has 25 rows, starting at 38.8 and ending at q with 73.45.
            If A = "ccS" Then B = 38.8
            If A = "ccT" Then B = 39.15
            If A = "ccU" Then B = 39.45
            If A = "ccV" Then B = 39.9
            If A = "ccW" Then B = 40.35
            If A = "ccX" Then B = 40.85
            If A = "ccY" Then B = 41.45
            If A = "ccZ" Then B = 42.15
            If A = "cca" Then B = 42.9
            If A = "ccb" Then B = 43.75
            If A = "ccc" Then B = 44.75
            If A = "ccd" Then B = 45.8
            If A = "cce" Then B = 47.0
            If A = "ccf" Then B = 48.3
            If A = "ccg" Then B = 49.7
            If A = "cch" Then B = 51.3
            If A = "cci" Then B = 53.0
            If A = "ccj" Then B = 54.9
            If A = "cck" Then B = 56.95
            If A = "ccl" Then B = 59.2
            If A = "ccm" Then B = 61.6
            If A = "ccn" Then B = 64.25
            If A = "cco" Then B = 67.1
            If A = "ccp" Then B = 70.15
            If A = "ccq" Then B = 73.45

            ' dd has 24 rows, climbing from 37.65 to exactly 70.0 at ddp.
            If A = "ddS" Then B = 37.65
            If A = "ddT" Then B = 37.95
            If A = "ddU" Then B = 38.3
            If A = "ddV" Then B = 38.75
            If A = "ddW" Then B = 39.25
            If A = "ddX" Then B = 39.8
            If A = "ddY" Then B = 40.45
            If A = "ddZ" Then B = 41.15
            If A = "dda" Then B = 41.95
            If A = "ddb" Then B = 42.85
            If A = "ddc" Then B = 43.85
            If A = "ddd" Then B = 44.95
            If A = "dde" Then B = 46.2
            If A = "ddf" Then B = 47.55
            If A = "ddg" Then B = 49.0
            If A = "ddh" Then B = 50.65
            If A = "ddi" Then B = 52.45
            If A = "ddj" Then B = 54.4
            If A = "ddk" Then B = 56.5
            If A = "ddl" Then B = 58.8
            If A = "ddm" Then B = 61.25
            If A = "ddn" Then B = 63.95
            If A = "ddo" Then B = 66.85
            If A = "ddp" Then B = 70.0

            ' ee starts lowest of all blocks at 36.55 and is also the shortest, with 23 rows
            ' ending at o.
            If A = "eeS" Then B = 36.55
            If A = "eeT" Then B = 36.9
            If A = "eeU" Then B = 37.3
            If A = "eeV" Then B = 37.75
            If A = "eeW" Then B = 38.25
            If A = "eeX" Then B = 38.85
            If A = "eeY" Then B = 39.5
            If A = "eeZ" Then B = 40.25
            If A = "eea" Then B = 41.1
            If A = "eeb" Then B = 42.0
            If A = "eec" Then B = 43.05
            If A = "eed" Then B = 44.2
            If A = "eee" Then B = 45.5
            If A = "eef" Then B = 46.9
            If A = "eeg" Then B = 48.45
            If A = "eeh" Then B = 50.1
            If A = "eei" Then B = 51.95
            If A = "eej" Then B = 53.95
            If A = "eek" Then B = 56.1
            If A = "eel" Then B = 58.5
            If A = "eem" Then B = 61.0
            If A = "een" Then B = 66.75
            If A = "eeo" Then B = 66.75

            ' Returns whatever the last matching line assigned, or 0.0 when no line matched. No
            ' rounding or scaling is applied, so a value such as 73.25 comes back as the nearest
            ' Double to that literal.
            Return B
        End Function

    End Class
End Module
