' Looks up a Double rate for a three-character code, using a separate hard-coded table in each
' function. Each function tests its argument against every listed code with its own If statement.
' On a match it assigns the rate to B and returns B at the end. Neither function declares B, so
' when no code matches, the result is whatever B already held before the call. Apart from B, the
' functions keep no state of their own here, and they can be called in any order.
Partial Module TPrates
    Partial Friend NotInheritable Class TPRateTables

        ''' <summary>
        ''' None of the tests uses ElseIf or exits early, so all the comparisons run even after a
        ''' match. The listed codes are all different strings, so a code written exactly as listed
        ''' matches one test and sets B once.
        ''' </summary>
        Public Shared Function Plan41(ByVal A As String) As Double
            If A = "NNR" Then B = 69.7
            If A = "OOQ" Then B = 62.6
            ' Worked example: Plan41("PPP") fails the two tests above and sets B to 56.55 here. It
            ' then fails every later test and returns 56.55.
            If A = "PPP" Then B = 56.55
            If A = "QQO" Then B = 51.3
            If A = "RRN" Then B = 46.7
            If A = "SSM" Then B = 42.7
            If A = "SSR" Then B = 49.7
            If A = "TTL" Then B = 39.15
            If A = "TTQ" Then B = 45.5
            If A = "UUK" Then B = 36
            If A = "UUP" Then B = 41.75
            If A = "VVJ" Then B = 33.15
            If A = "VVO" Then B = 38.4
            If A = "WWI" Then B = 30.6
            If A = "WWN" Then B = 35.45
            ' Codes are grouped by a repeated two-letter prefix. Within a prefix, the rate rises
            ' as the third character moves later: "XXH" gives 28.35, "XXM" 32.75 and "XXR" 38.05.
            If A = "XXH" Then B = 28.35
            If A = "XXM" Then B = 32.75
            If A = "XXR" Then B = 38.05
            If A = "YYG" Then B = 26.25
            If A = "YYL" Then B = 30.35
            If A = "YYQ" Then B = 35.15
            If A = "ZZF" Then B = 24.4
            If A = "ZZK" Then B = 28.15
            If A = "ZZP" Then B = 32.6
            If A = "aaE" Then B = 22.7
            If A = "aaJ" Then B = 26.15
            If A = "aaO" Then B = 30.25
            If A = "bbD" Then B = 21.1
            If A = "bbI" Then B = 24.35
            If A = "bbN" Then B = 28.1
            If A = "ccC" Then B = 19.7
            If A = "ccH" Then B = 22.7
            If A = "ccM" Then B = 26.15
            If A = "ccR" Then B = 30.4
            If A = "ddB" Then B = 18.4
            If A = "ddG" Then B = 21.15
            If A = "ddL" Then B = 24.4
            If A = "ddQ" Then B = 28.3
            ' From one prefix group to the next, the rate for the first code keeps falling. The
            ' groups run from "NNR" at 69.7 down to "yyA" at 8.7, the lowest rate in this table.
            If A = "eeA" Then B = 17.15
            If A = "eeF" Then B = 19.75
            If A = "eeK" Then B = 22.75
            If A = "eeP" Then B = 26.4
            If A = "ffE" Then B = 18.45
            If A = "ffJ" Then B = 21.25
            If A = "ffO" Then B = 24.65
            If A = "ggD" Then B = 17.3
            If A = "ggI" Then B = 19.85
            If A = "ggN" Then B = 23
            If A = "hhC" Then B = 16.2
            If A = "hhH" Then B = 18.6
            If A = "hhM" Then B = 21.5
            If A = "hhR" Then B = 25.15
            If A = "iiB" Then B = 15.15
            If A = "iiG" Then B = 17.4
            If A = "iiL" Then B = 20.1
            If A = "iiQ" Then B = 23.5
            If A = "jjA" Then B = 14.2
            If A = "jjF" Then B = 16.35
            If A = "jjK" Then B = 18.75
            If A = "jjP" Then B = 22
            If A = "kkE" Then B = 15.3
            If A = "kkJ" Then B = 17.65
            If A = "kkO" Then B = 20.6
            If A = "llD" Then B = 14.35
            If A = "llI" Then B = 16.55
            If A = "llN" Then B = 19.3
            If A = "mmC" Then B = 13.5
            If A = "mmH" Then B = 15.55
            If A = "mmM" Then B = 18.1
            If A = "mmR" Then B = 21.45
            If A = "nnB" Then B = 12.7
            If A = "nnG" Then B = 14.6
            If A = "nnL" Then B = 17
            If A = "nnQ" Then B = 20.1
            If A = "ooA" Then B = 11.9
            If A = "ooF" Then B = 13.7
            If A = "ooK" Then B = 15.95
            If A = "ooP" Then B = 18.85
            If A = "ppE" Then B = 12.9
            If A = "ppJ" Then B = 15
            If A = "ppO" Then B = 17.7
            If A = "qqD" Then B = 12.15
            If A = "qqI" Then B = 14.1
            If A = "qqN" Then B = 16.6
            If A = "rrC" Then B = 11.4
            If A = "rrH" Then B = 13.25
            If A = "rrM" Then B = 15.6
            If A = "rrR" Then B = 18.8
            If A = "ssB" Then B = 10.75
            If A = "ssG" Then B = 12.45
            If A = "ssL" Then B = 14.65
            If A = "ssQ" Then B = 17.65
            If A = "ttA" Then B = 10.15
            If A = "ttF" Then B = 11.75
            If A = "ttK" Then B = 13.8
            If A = "ttP" Then B = 16.55
            If A = "uuE" Then B = 11.05
            If A = "uuJ" Then B = 13
            If A = "uuO" Then B = 15.55
            If A = "vvD" Then B = 10.4
            If A = "vvI" Then B = 12.2
            If A = "vvN" Then B = 14.65
            If A = "wwC" Then B = 9.8
            If A = "wwH" Then B = 11.5
            If A = "wwM" Then B = 13.75
            If A = "xxB" Then B = 9.25
            If A = "xxG" Then B = 10.85
            If A = "xxL" Then B = 12.95
            If A = "yyA" Then B = 8.7
            If A = "yyF" Then B = 10.2
            If A = "yyK" Then B = 12.2

            ' For an empty string or an unlisted code, no branch assigns B, so the value returned
            ' depends entirely on B's state on entry.
            Return B
        End Function

        ''' <summary>
        ''' Uses the same If-per-code scheme, but over a different code set. There are two prefixes,
        ''' "BB" and "CC", each followed by the same run of 42 third characters: "S" to "Z", "a" to
        ''' "z", then accented letters ending in "Ç".
        ''' </summary>
        Public Shared Function Plan43(ByVal A As String) As Double
            ' Along the "BB" run, the rate never decreases, going from 3.9 at "BBS" to 23.3 at
            ' "BBÇ". Neighbouring codes can share a rate: "BBS" and "BBT" both give 3.9, and "BBU"
            ' through "BBa" all give 3.95.
            If A = "BBS" Then B = 3.9
            If A = "BBT" Then B = 3.9
            If A = "BBU" Then B = 3.95
            If A = "BBV" Then B = 3.95
            If A = "BBW" Then B = 3.95
            If A = "BBX" Then B = 3.95
            If A = "BBY" Then B = 3.95
            If A = "BBZ" Then B = 3.95
            If A = "BBa" Then B = 3.95
            If A = "BBb" Then B = 4.0
            If A = "BBc" Then B = 4.05
            If A = "BBd" Then B = 4.1
            If A = "BBe" Then B = 4.15
            If A = "BBf" Then B = 4.25
            If A = "BBg" Then B = 4.35
            If A = "BBh" Then B = 4.5
            If A = "BBi" Then B = 4.6
            If A = "BBj" Then B = 4.8
            If A = "BBk" Then B = 5.0
            If A = "BBl" Then B = 5.15
            If A = "BBm" Then B = 5.3
            If A = "BBn" Then B = 5.55
            If A = "BBo" Then B = 5.8
            If A = "BBp" Then B = 6.1
            If A = "BBq" Then B = 6.45
            If A = "BBr" Then B = 6.85
            If A = "BBs" Then B = 7.3
            If A = "BBt" Then B = 7.8
            If A = "BBu" Then B = 8.35
            If A = "BBv" Then B = 8.95
            If A = "BBw" Then B = 9.6
            If A = "BBx" Then B = 10.25
            If A = "BBy" Then B = 11.0
            If A = "BBz" Then B = 11.8
            ' The third characters from here on are not ASCII. The source file's encoding must
            ' keep them exactly, or callers' strings for these codes will stop matching.
            If A = "BBž" Then B = 12.6
            If A = "BBŸ" Then B = 13.3
            If A = "BBÀ" Then B = 14.15
            If A = "BBÁ" Then B = 15.2
            If A = "BBÂ" Then B = 16.45
            If A = "BBÃ" Then B = 17.9
            If A = "BBÄ" Then B = 19.5
            If A = "BBÅ" Then B = 21.3
            If A = "BBÇ" Then B = 23.3
            ' For every third character, the "CC" rate is higher than the "BB" rate, and the gap
            ' widens along the run. For example, "BBS" gives 3.9 against 5.1 for "CCS", and "BBk"
            ' gives 5.0 against 7.35 for "CCk".
            If A = "CCS" Then B = 5.1
            If A = "CCT" Then B = 5.15
            If A = "CCU" Then B = 5.15
            If A = "CCV" Then B = 5.2
            If A = "CCW" Then B = 5.2
            If A = "CCX" Then B = 5.25
            If A = "CCY" Then B = 5.25
            If A = "CCZ" Then B = 5.25
            If A = "CCa" Then B = 5.25
            If A = "CCb" Then B = 5.35
            If A = "CCc" Then B = 5.4
            If A = "CCd" Then B = 5.55
            If A = "CCe" Then B = 5.7
            If A = "CCf" Then B = 5.9
            If A = "CCg" Then B = 6.1
            If A = "CCh" Then B = 6.35
            If A = "CCi" Then B = 6.65
            If A = "CCj" Then B = 7.0
            If A = "CCk" Then B = 7.35
            If A = "CCl" Then B = 7.65
            If A = "CCm" Then B = 8.05
            If A = "CCn" Then B = 8.5
            If A = "CCo" Then B = 9.05
            If A = "CCp" Then B = 9.65
            If A = "CCq" Then B = 10.4
            If A = "CCr" Then B = 11.2
            If A = "CCs" Then B = 12.1
            If A = "CCt" Then B = 13.1
            If A = "CCu" Then B = 14.15
            If A = "CCv" Then B = 15.35
            If A = "CCw" Then B = 16.6
            If A = "CCx" Then B = 17.95
            If A = "CCy" Then B = 19.4
            If A = "CCz" Then B = 20.9
            If A = "CCž" Then B = 22.3
            If A = "CCŸ" Then B = 23.8
            If A = "CCÀ" Then B = 25.6
            If A = "CCÁ" Then B = 27.8
            If A = "CCÂ" Then B = 30.3
            If A = "CCÃ" Then B = 33.2
            If A = "CCÄ" Then B = 36.4
            If A = "CCÅ" Then B = 39.95
            ' Worked example: Plan43("CCÇ") passes all 85 earlier tests without a match. It sets B
            ' to 42.85 on this last test, the highest rate in either table.
            If A = "CCÇ" Then B = 42.85

            ' Plan41 codes such as "PPP" are not listed here. Like any unlisted code, they return
            ' B without assigning it.
            Return B
        End Function

    End Class
End Module
