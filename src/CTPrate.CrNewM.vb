' Maps a three-character code string to a fixed Double through a long chain of independent
' exact-match If tests in the shared function CrNewM. Every test runs on every call, with no early
' exit, so a call costs the same whatever the key, and a key listed twice would take the value
' from its last block. The result is carried in B, which is assigned only on a match and then
' returned, so an unmatched key returns whatever B held on entry. Entries are grouped by their
' first two characters, and within each group the values fall as the list goes down.
Partial Module CTPrate

    Partial Class CTPRateTables

        ''' <summary>
        ''' CrNewM is Shared, so callers use the class name and need no instance. A must match a key
        ''' character for character: "ggp " with a trailing space, "gg" or "ggpp" matches nothing.
        ''' Visual Basic's = operator treats a Nothing string as equal to "", so a Nothing or empty
        ''' A raises no exception and simply matches no key. Under the default Option Compare
        ''' Binary, "ggp" and "GGp" are separate keys. Under Option Compare Text they would compare
        ''' equal, and A = "ggp" would end at 4.31 from the later "GGp" block instead of 9.86.
        ''' </summary>
        Public Shared Function CrNewM(ByVal A As String) As Double

            ' The gg group starts here and runs from "ggp" down to "ggS" at 1.62. Its two highest
            ' keys, "ggr" at 11.25 and "ggq" at 10.55, are placed at the end of the function.
            ' Because every If is evaluated, that placement does not change any result. Each step
            ' down shrinks the value by a similar proportion: 9.22 / 9.86 is about 0.935 and 1.62
            ' / 1.75 about 0.926. As a result, the absolute steps narrow from 0.64 at the top of
            ' the group to 0.13 at the bottom.
            If A = "ggp" Then
                B = 9.86
            End If
            If A = "ggo" Then
                B = 9.22
            End If
            If A = "ggn" Then
                B = 8.6
            End If
            If A = "ggm" Then
                B = 8.0
            End If
            If A = "ggl" Then
                B = 7.45
            End If
            If A = "ggk" Then
                B = 6.92
            End If
            If A = "ggj" Then
                B = 6.41
            End If
            ' A worked lookup: A = "ggi" fails every test above, sets B to 5.94 here, then fails
            ' all the remaining tests. The function therefore returns 5.94. Any later block with
            ' the same key would overwrite that value before the Return.
            If A = "ggi" Then
                B = 5.94
            End If
            If A = "ggh" Then
                B = 5.49
            End If
            If A = "ggg" Then
                B = 5.07
            End If
            If A = "ggf" Then
                B = 4.68
            End If
            If A = "gge" Then
                B = 4.31
            End If
            If A = "ggd" Then
                B = 3.97
            End If
            If A = "ggc" Then
                B = 3.66
            End If
            If A = "ggb" Then
                B = 3.36
            End If
            If A = "gga" Then
                B = 3.09
            End If
            ' When the lowercase third characters run out at "gga" (3.09), the group continues
            ' with uppercase ones from "ggZ" down to "ggS". The values keep falling across that
            ' switch: 3.09 for "gga", then 2.85 for "ggZ". Every two-letter group uses the same
            ' listed order of third characters, z to a and then Z to S.
            If A = "ggZ" Then
                B = 2.85
            End If
            If A = "ggY" Then
                B = 2.62
            End If
            If A = "ggX" Then
                B = 2.42
            End If
            If A = "ggW" Then
                B = 2.23
            End If
            If A = "ggV" Then
                B = 2.05
            End If
            If A = "ggU" Then
                B = 1.89
            End If
            If A = "ggT" Then
                B = 1.75
            End If
            If A = "ggS" Then
                B = 1.62
            End If
            ' The ff group goes one third character further than gg's highest key "ggr", starting
            ' at "ffs" with 11.8 and ending at "ffS" with 1.56. A key ending in the same character
            ' returns slightly less here than in gg. For example, "ffp" returns 9.67 against 9.86
            ' for "ggp", and "ffS" returns 1.56 against 1.62 for "ggS".
            If A = "ffs" Then
                B = 11.8
            End If
            If A = "ffr" Then
                B = 11.06
            End If
            If A = "ffq" Then
                B = 10.35
            End If
            If A = "ffp" Then
                B = 9.67
            End If
            If A = "ffo" Then
                B = 9.03
            End If
            If A = "ffn" Then
                B = 8.41
            End If
            If A = "ffm" Then
                B = 7.83
            End If
            If A = "ffl" Then
                B = 7.28
            End If
            If A = "ffk" Then
                B = 6.75
            End If
            If A = "ffj" Then
                B = 6.25
            End If
            If A = "ffi" Then
                B = 5.78
            End If
            If A = "ffh" Then
                B = 5.34
            End If
            If A = "ffg" Then
                B = 4.92
            End If
            ' Keys whose three characters are the same, such as "fff" with 4.54, are ordinary
            ' entries in their group. They sit between "ffg" (4.92) and "ffe" (4.18) like any
            ' other key.
            If A = "fff" Then
                B = 4.54
            End If
            If A = "ffe" Then
                B = 4.18
            End If
            If A = "ffd" Then
                B = 3.84
            End If
            If A = "ffc" Then
                B = 3.53
            End If
            If A = "ffb" Then
                B = 3.25
            End If
            If A = "ffa" Then
                B = 2.98
            End If
            If A = "ffZ" Then
                B = 2.75
            End If
            If A = "ffY" Then
                B = 2.53
            End If
            If A = "ffX" Then
                B = 2.33
            End If
            If A = "ffW" Then
                B = 2.14
            End If
            If A = "ffV" Then
                B = 1.97
            End If
            If A = "ffU" Then
                B = 1.82
            End If
            If A = "ffT" Then
                B = 1.68
            End If
            If A = "ffS" Then
                B = 1.56
            End If
            ' The ee group starts one character higher again, at "eet" with 12.38, and ends at
            ' "eeS" with 1.5. For example, A = "eek" returns 6.58. The "p" key here gives 9.48,
            ' continuing the fall from 9.86 in gg and 9.67 in ff.
            If A = "eet" Then
                B = 12.38
            End If
            If A = "ees" Then
                B = 11.6
            End If
            If A = "eer" Then
                B = 10.85
            End If
            If A = "eeq" Then
                B = 10.15
            End If
            If A = "eep" Then
                B = 9.48
            End If
            If A = "eeo" Then
                B = 8.84
            End If
            If A = "een" Then
                B = 8.24
            End If
            If A = "eem" Then
                B = 7.66
            End If
            If A = "eel" Then
                B = 7.1
            End If
            If A = "eek" Then
                B = 6.58
            End If
            If A = "eej" Then
                B = 6.08
            End If
            If A = "eei" Then
                B = 5.62
            End If
            If A = "eeh" Then
                B = 5.18
            End If
            If A = "eeg" Then
                B = 4.77
            End If
            If A = "eef" Then
                B = 4.39
            End If
            If A = "eee" Then
                B = 4.04
            End If
            If A = "eed" Then
                B = 3.71
            End If
            If A = "eec" Then
                B = 3.41
            End If
            If A = "eeb" Then
                B = 3.13
            End If
            If A = "eea" Then
                B = 2.88
            End If
            If A = "eeZ" Then
                B = 2.64
            End If
            If A = "eeY" Then
                B = 2.43
            End If
            If A = "eeX" Then
                B = 2.24
            End If
            If A = "eeW" Then
                B = 2.06
            End If
            If A = "eeV" Then
                B = 1.9
            End If
            If A = "eeU" Then
                B = 1.75
            End If
            If A = "eeT" Then
                B = 1.62
            End If
            If A = "eeS" Then
                B = 1.5
            End If
            ' The dd group runs from "ddu" at 12.99 to "ddS" at 1.45, and "ddp" gives 9.28.
            ' Different keys can share a value: "ddl" returns 6.92, exactly as "ggk" does. A
            ' caller therefore cannot work out from the Double alone which key was passed.
            If A = "ddu" Then
                B = 12.99
            End If
            If A = "ddt" Then
                B = 12.17
            End If
            If A = "dds" Then
                B = 11.39
            End If
            If A = "ddr" Then
                B = 10.65
            End If
            If A = "ddq" Then
                B = 9.95
            End If
            If A = "ddp" Then
                B = 9.28
            End If
            If A = "ddo" Then
                B = 8.65
            End If
            If A = "ddn" Then
                B = 8.05
            End If
            If A = "ddm" Then
                B = 7.47
            End If
            If A = "ddl" Then
                B = 6.92
            End If
            If A = "ddk" Then
                B = 6.4
            End If
            If A = "ddj" Then
                B = 5.91
            End If
            If A = "ddi" Then
                B = 5.45
            End If
            If A = "ddh" Then
                B = 5.02
            End If
            If A = "ddg" Then
                B = 4.62
            End If
            If A = "ddf" Then
                B = 4.25
            End If
            If A = "dde" Then
                B = 3.9
            End If
            If A = "ddd" Then
                B = 3.58
            End If
            If A = "ddc" Then
                B = 3.29
            End If
            If A = "ddb" Then
                B = 3.02
            End If
            If A = "dda" Then
                B = 2.77
            End If
            If A = "ddZ" Then
                B = 2.54
            End If
            If A = "ddY" Then
                B = 2.34
            End If
            If A = "ddX" Then
                B = 2.15
            End If
            If A = "ddW" Then
                B = 1.98
            End If
            If A = "ddV" Then
                B = 1.82
            End If
            If A = "ddU" Then
                B = 1.68
            End If
            If A = "ddT" Then
                B = 1.56
            End If
            If A = "ddS" Then
                B = 1.45
            End If
            ' The cc group runs from "ccv" at 13.62 down to "ccS" at 1.4, and "ccp" gives 9.08.
            ' The top values of the groups so far rise by growing amounts: 11.25, 11.8, 12.38,
            ' 12.99, 13.62. The successive differences are 0.55, 0.58, 0.61 and 0.63.
            If A = "ccv" Then
                B = 13.62
            End If
            If A = "ccu" Then
                B = 12.76
            End If
            If A = "cct" Then
                B = 11.94
            End If
            If A = "ccs" Then
                B = 11.17
            End If
            If A = "ccr" Then
                B = 10.43
            End If
            If A = "ccq" Then
                B = 9.73
            End If
            If A = "ccp" Then
                B = 9.08
            End If
            If A = "cco" Then
                B = 8.46
            End If
            If A = "ccn" Then
                B = 7.85
            End If
            If A = "ccm" Then
                B = 7.29
            End If
            If A = "ccl" Then
                B = 6.74
            End If
            If A = "cck" Then
                B = 6.22
            End If
            If A = "ccj" Then
                B = 5.74
            End If
            If A = "cci" Then
                B = 5.29
            End If
            If A = "cch" Then
                B = 4.86
            End If
            If A = "ccg" Then
                B = 4.47
            End If
            If A = "ccf" Then
                B = 4.1
            End If
            If A = "cce" Then
                B = 3.76
            End If
            If A = "ccd" Then
                B = 3.45
            End If
            If A = "ccc" Then
                B = 3.17
            End If
            If A = "ccb" Then
                B = 2.9
            End If
            If A = "cca" Then
                B = 2.66
            End If
            If A = "ccZ" Then
                B = 2.44
            End If
            If A = "ccY" Then
                B = 2.25
            End If
            If A = "ccX" Then
                B = 2.07
            End If
            If A = "ccW" Then
                B = 1.9
            End If
            If A = "ccV" Then
                B = 1.75
            End If
            If A = "ccU" Then
                B = 1.62
            End If
            If A = "ccT" Then
                B = 1.5
            End If
            If A = "ccS" Then
                B = 1.4
            End If
            ' The bb group runs from "bbw" at 14.28 to "bbS" at 1.35. Its "p" entry, "bbp",
            ' returns 8.88, another 0.2 below "ccp". For example, A = "bbh" returns 4.71.
            If A = "bbw" Then
                B = 14.28
            End If
            If A = "bbv" Then
                B = 13.38
            End If
            If A = "bbu" Then
                B = 12.53
            End If
            If A = "bbt" Then
                B = 11.72
            End If
            If A = "bbs" Then
                B = 10.94
            End If
            If A = "bbr" Then
                B = 10.21
            End If
            If A = "bbq" Then
                B = 9.53
            End If
            If A = "bbp" Then
                B = 8.88
            End If
            If A = "bbo" Then
                B = 8.26
            End If
            If A = "bbn" Then
                B = 7.66
            End If
            If A = "bbm" Then
                B = 7.09
            End If
            If A = "bbl" Then
                B = 6.55
            End If
            If A = "bbk" Then
                B = 6.04
            End If
            If A = "bbj" Then
                B = 5.57
            End If
            If A = "bbi" Then
                B = 5.12
            End If
            If A = "bbh" Then
                B = 4.71
            End If
            If A = "bbg" Then
                B = 4.32
            End If
            If A = "bbf" Then
                B = 3.96
            End If
            If A = "bbe" Then
                B = 3.63
            End If
            If A = "bbd" Then
                B = 3.33
            End If
            If A = "bbc" Then
                B = 3.05
            End If
            If A = "bbb" Then
                B = 2.79
            End If
            If A = "bba" Then
                B = 2.56
            End If
            If A = "bbZ" Then
                B = 2.35
            End If
            If A = "bbY" Then
                B = 2.16
            End If
            If A = "bbX" Then
                B = 1.98
            End If
            If A = "bbW" Then
                B = 1.83
            End If
            If A = "bbV" Then
                B = 1.69
            End If
            If A = "bbU" Then
                B = 1.56
            End If
            If A = "bbT" Then
                B = 1.45
            End If
            If A = "bbS" Then
                B = 1.35
            End If
            ' The aa group runs from "aax" at 14.96 to "aaS" at 1.3, and "aap" returns 8.67. After
            ' the "aaa" entry (2.46), the group continues with uppercase third characters, so
            ' "aaZ" follows at 2.26.
            If A = "aax" Then
                B = 14.96
            End If
            If A = "aaw" Then
                B = 14.04
            End If
            If A = "aav" Then
                B = 13.14
            End If
            If A = "aau" Then
                B = 12.29
            End If
            If A = "aat" Then
                B = 11.48
            End If
            If A = "aas" Then
                B = 10.71
            End If
            If A = "aar" Then
                B = 9.99
            End If
            If A = "aaq" Then
                B = 9.32
            End If
            If A = "aap" Then
                B = 8.67
            End If
            If A = "aao" Then
                B = 8.05
            End If
            If A = "aan" Then
                B = 7.46
            End If
            If A = "aam" Then
                B = 6.9
            End If
            If A = "aal" Then
                B = 6.36
            End If
            If A = "aak" Then
                B = 5.86
            End If
            If A = "aaj" Then
                B = 5.39
            End If
            If A = "aai" Then
                B = 4.95
            End If
            If A = "aah" Then
                B = 4.55
            End If
            If A = "aag" Then
                B = 4.17
            End If
            If A = "aaf" Then
                B = 3.82
            End If
            If A = "aae" Then
                B = 3.5
            End If
            If A = "aad" Then
                B = 3.2
            End If
            If A = "aac" Then
                B = 2.93
            End If
            If A = "aab" Then
                B = 2.68
            End If
            If A = "aaa" Then
                B = 2.46
            End If
            If A = "aaZ" Then
                B = 2.26
            End If
            If A = "aaY" Then
                B = 2.07
            End If
            If A = "aaX" Then
                B = 1.91
            End If
            If A = "aaW" Then
                B = 1.76
            End If
            If A = "aaV" Then
                B = 1.63
            End If
            If A = "aaU" Then
                B = 1.5
            End If
            If A = "aaT" Then
                B = 1.4
            End If
            If A = "aaS" Then
                B = 1.3
            End If
            ' The ZZ group runs from "ZZy" at 15.66 down to "ZZS" at 1.25, and "ZZp" returns 8.45.
            ' Its lowest value continues the 0.05-sized steps of the lowest entries so far: 1.45,
            ' 1.4, 1.35, 1.3, 1.25.
            If A = "ZZy" Then
                B = 15.66
            End If
            If A = "ZZx" Then
                B = 14.71
            End If
            If A = "ZZw" Then
                B = 13.78
            End If
            If A = "ZZv" Then
                B = 12.89
            End If
            If A = "ZZu" Then
                B = 12.04
            End If
            If A = "ZZt" Then
                B = 11.23
            End If
            If A = "ZZs" Then
                B = 10.48
            End If
            If A = "ZZr" Then
                B = 9.77
            End If
            If A = "ZZq" Then
                B = 9.1
            End If
            If A = "ZZp" Then
                B = 8.45
            End If
            If A = "ZZo" Then
                B = 7.84
            End If
            If A = "ZZn" Then
                B = 7.25
            End If
            If A = "ZZm" Then
                B = 6.7
            End If
            If A = "ZZl" Then
                B = 6.18
            End If
            If A = "ZZk" Then
                B = 5.68
            End If
            If A = "ZZj" Then
                B = 5.22
            End If
            If A = "ZZi" Then
                B = 4.79
            End If
            If A = "ZZh" Then
                B = 4.39
            End If
            If A = "ZZg" Then
                B = 4.02
            End If
            If A = "ZZf" Then
                B = 3.68
            End If
            If A = "ZZe" Then
                B = 3.36
            End If
            If A = "ZZd" Then
                B = 3.08
            End If
            If A = "ZZc" Then
                B = 2.81
            End If
            If A = "ZZb" Then
                B = 2.58
            End If
            If A = "ZZa" Then
                B = 2.36
            End If
            If A = "ZZZ" Then
                B = 2.16
            End If
            If A = "ZZY" Then
                B = 1.99
            End If
            If A = "ZZX" Then
                B = 1.83
            End If
            If A = "ZZW" Then
                B = 1.69
            End If
            If A = "ZZV" Then
                B = 1.57
            End If
            If A = "ZZU" Then
                B = 1.45
            End If
            If A = "ZZT" Then
                B = 1.34
            End If
            If A = "ZZS" Then
                B = 1.25
            End If
            ' The YY group starts at "YYz" with 16.37 but breaks off after "YYa" at 2.26. Its last
            ' eight keys, "YYZ" (2.08) down to "YYS" (1.21), appear further on, after the GG and
            ' first FF blocks. Splitting a group is harmless because the tests do not depend on
            ' their order. "YYp" returns 8.23.
            If A = "YYz" Then
                B = 16.37
            End If
            If A = "YYy" Then
                B = 15.39
            End If
            If A = "YYx" Then
                B = 14.44
            End If
            If A = "YYw" Then
                B = 13.52
            End If
            If A = "YYv" Then
                B = 12.63
            End If
            If A = "YYu" Then
                B = 11.79
            End If
            If A = "YYt" Then
                B = 11.0
            End If
            If A = "YYs" Then
                B = 10.25
            End If
            If A = "YYr" Then
                B = 9.54
            End If
            If A = "YYq" Then
                B = 8.87
            End If
            If A = "YYp" Then
                B = 8.23
            End If
            If A = "YYo" Then
                B = 7.62
            End If
            If A = "YYn" Then
                B = 7.05
            End If
            If A = "YYm" Then
                B = 6.5
            End If
            If A = "YYl" Then
                B = 5.98
            End If
            If A = "YYk" Then
                B = 5.5
            End If
            If A = "YYj" Then
                B = 5.04
            End If
            If A = "YYi" Then
                B = 4.62
            End If
            If A = "YYh" Then
                B = 4.23
            End If
            If A = "YYg" Then
                B = 3.87
            End If
            If A = "YYf" Then
                B = 3.54
            End If
            If A = "YYe" Then
                B = 3.23
            End If
            If A = "YYd" Then
                B = 2.95
            End If
            If A = "YYc" Then
                B = 2.7
            End If
            If A = "YYb" Then
                B = 2.47
            End If
            If A = "YYa" Then
                B = 2.26
            End If
            ' These thirteen HH keys, "HHe" (1.63) to "HHS" (1.01), are the low end of the HH
            ' group. Its higher keys, "HHÌ" (25.24) to "HHf" (1.76), come much later. The values
            ' here match the GG entries with the same third character: "HHe" and "GGe" both give
            ' 1.63, and "HHS" and "GGS" both give 1.01.
            If A = "HHe" Then
                B = 1.63
            End If
            If A = "HHd" Then
                B = 1.53
            End If
            If A = "HHc" Then
                B = 1.44
            End If
            If A = "HHb" Then
                B = 1.37
            End If
            If A = "HHa" Then
                B = 1.31
            End If
            If A = "HHZ" Then
                B = 1.26
            End If
            If A = "HHY" Then
                B = 1.22
            End If
            If A = "HHX" Then
                B = 1.18
            End If
            If A = "HHW" Then
                B = 1.15
            End If
            If A = "HHV" Then
                B = 1.11
            End If
            If A = "HHU" Then
                B = 1.07
            End If
            If A = "HHT" Then
                B = 1.04
            End If
            If A = "HHS" Then
                B = 1.01
            End If
            ' The GG group starts with 14 keys whose third character is outside ASCII, then
            ' continues through z to a and Z to S, for 48 keys in all. It runs from "GGÌ" at 24.79
            ' down to "GGS" at 1.01. The source must be kept in an encoding that preserves those
            ' characters. Binary comparison matches UTF-16 code units, so a caller must pass the
            ' same precomposed characters: a base letter followed by a combining mark is a
            ' different string and matches nothing.
            If A = "GGÌ" Then
                B = 24.79
            End If
            If A = "GGË" Then
                B = 23.47
            End If
            If A = "GGÊ" Then
                B = 22.33
            End If
            If A = "GGÉ" Then
                B = 21.18
            End If
            If A = "GGÈ" Then
                B = 20.06
            End If
            If A = "GGÇ" Then
                B = 18.93
            End If
            If A = "GGÅ" Then
                B = 17.81
            End If
            If A = "GGÄ" Then
                B = 16.73
            End If
            If A = "GGÃ" Then
                B = 15.67
            End If
            If A = "GGÂ" Then
                B = 14.66
            End If
            If A = "GGÁ" Then
                B = 13.67
            End If
            If A = "GGÀ" Then
                B = 12.72
            End If
            ' In every group, the non-ASCII third characters are listed before "z". Their values
            ' are therefore higher than those of the plain letters: "GGŸ" returns 11.81 and "GGž"
            ' 10.93, both above 10.12 for "GGz".
            If A = "GGŸ" Then
                B = 11.81
            End If
            If A = "GGž" Then
                B = 10.93
            End If
            If A = "GGz" Then
                B = 10.12
            End If
            If A = "GGy" Then
                B = 9.36
            End If
            If A = "GGx" Then
                B = 8.62
            End If
            If A = "GGw" Then
                B = 7.9
            End If
            If A = "GGv" Then
                B = 7.2
            End If
            If A = "GGu" Then
                B = 6.59
            End If
            If A = "GGt" Then
                B = 6.02
            End If
            If A = "GGs" Then
                B = 5.49
            End If
            If A = "GGr" Then
                B = 5.04
            End If
            If A = "GGq" Then
                B = 4.66
            End If
            ' The "p" entries keep falling from group to group in listing order: 9.86, 9.67, 9.48
            ' and so on down to 4.31 here for "GGp". Each two-letter group gives a lower value
            ' than the one listed before it for the same third character.
            If A = "GGp" Then
                B = 4.31
            End If
            If A = "GGo" Then
                B = 3.98
            End If
            If A = "GGn" Then
                B = 3.66
            End If
            If A = "GGm" Then
                B = 3.35
            End If
            If A = "GGl" Then
                B = 3.05
            End If
            If A = "GGk" Then
                B = 2.75
            End If
            If A = "GGj" Then
                B = 2.49
            End If
            If A = "GGi" Then
                B = 2.26
            End If
            If A = "GGh" Then
                B = 2.05
            End If
            If A = "GGg" Then
                B = 1.88
            End If
            If A = "GGf" Then
                B = 1.75
            End If
            If A = "GGe" Then
                B = 1.63
            End If
            If A = "GGd" Then
                B = 1.53
            End If
            If A = "GGc" Then
                B = 1.44
            End If
            If A = "GGb" Then
                B = 1.37
            End If
            If A = "GGa" Then
                B = 1.31
            End If
            ' From "GGZ" down, the eight values 1.26, 1.22, 1.18, 1.15, 1.11, 1.07, 1.04 and 1.01
            ' repeat unchanged in the FF, HH, II, JJ and KK groups. For example, "GGZ", "FFZ",
            ' "HHZ", "IIZ", "JJZ" and "KKZ" all return 1.26. LL and MM share the same tail from
            ' their "Y" key (1.22) down.
            If A = "GGZ" Then
                B = 1.26
            End If
            If A = "GGY" Then
                B = 1.22
            End If
            If A = "GGX" Then
                B = 1.18
            End If
            If A = "GGW" Then
                B = 1.15
            End If
            If A = "GGV" Then
                B = 1.11
            End If
            If A = "GGU" Then
                B = 1.07
            End If
            If A = "GGT" Then
                B = 1.04
            End If
            If A = "GGS" Then
                B = 1.01
            End If
            ' Only the top seven FF keys, "FFÌ" (24.33) to "FFÅ" (17.49), appear here. The group
            ' resumes with "FFÄ" at 16.42 after the first TT block. At the same third character,
            ' FF gives slightly less than GG: 24.33 against 24.79 for "GGÌ".
            If A = "FFÌ" Then
                B = 24.33
            End If
            If A = "FFË" Then
                B = 23.19
            End If
            If A = "FFÊ" Then
                B = 22.03
            End If
            If A = "FFÉ" Then
                B = 20.86
            End If
            If A = "FFÈ" Then
                B = 19.72
            End If
            If A = "FFÇ" Then
                B = 18.58
            End If
            If A = "FFÅ" Then
                B = 17.49
            End If
            ' These are the remaining eight YY keys, continuing below "YYa" (2.26): "YYZ" returns
            ' 2.08 and "YYS" 1.21. A = "YYZ" is set here even though the other YY keys are
            ' hundreds of tests earlier.
            If A = "YYZ" Then
                B = 2.08
            End If
            If A = "YYY" Then
                B = 1.91
            End If
            If A = "YYX" Then
                B = 1.77
            End If
            If A = "YYW" Then
                B = 1.63
            End If
            If A = "YYV" Then
                B = 1.51
            End If
            If A = "YYU" Then
                B = 1.4
            End If
            If A = "YYT" Then
                B = 1.3
            End If
            If A = "YYS" Then
                B = 1.21
            End If
            ' The XX group tops out one third character beyond YY, at "XXž" with 17.1, and ends at
            ' "XXS" with 1.16. "XXp" returns exactly 8.0. For example, A = "XXk" returns 5.31.
            If A = "XXž" Then
                B = 17.1
            End If
            If A = "XXz" Then
                B = 16.09
            End If
            If A = "XXy" Then
                B = 15.12
            End If
            If A = "XXx" Then
                B = 14.17
            End If
            If A = "XXw" Then
                B = 13.26
            End If
            If A = "XXv" Then
                B = 12.35
            End If
            If A = "XXu" Then
                B = 11.54
            End If
            If A = "XXt" Then
                B = 10.76
            End If
            If A = "XXs" Then
                B = 10.01
            End If
            If A = "XXr" Then
                B = 9.3
            End If
            If A = "XXq" Then
                B = 8.64
            End If
            If A = "XXp" Then
                B = 8.0
            End If
            If A = "XXo" Then
                B = 7.41
            End If
            If A = "XXn" Then
                B = 6.84
            End If
            If A = "XXm" Then
                B = 6.3
            End If
            If A = "XXl" Then
                B = 5.79
            End If
            If A = "XXk" Then
                B = 5.31
            End If
            If A = "XXj" Then
                B = 4.87
            End If
            If A = "XXi" Then
                B = 4.46
            End If
            If A = "XXh" Then
                B = 4.08
            End If
            If A = "XXg" Then
                B = 3.73
            End If
            If A = "XXf" Then
                B = 3.4
            End If
            If A = "XXe" Then
                B = 3.11
            End If
            If A = "XXd" Then
                B = 2.84
            End If
            If A = "XXc" Then
                B = 2.59
            End If
            If A = "XXb" Then
                B = 2.37
            End If
            If A = "XXa" Then
                B = 2.17
            End If
            If A = "XXZ" Then
                B = 2.0
            End If
            If A = "XXY" Then
                B = 1.84
            End If
            ' "XXX" returns 1.7 and sits between "XXY" (1.84) and "XXW" (1.57). Repeated-letter
            ' keys carry no special meaning in the comparisons.
            If A = "XXX" Then
                B = 1.7
            End If
            If A = "XXW" Then
                B = 1.57
            End If
            If A = "XXV" Then
                B = 1.45
            End If
            If A = "XXU" Then
                B = 1.34
            End If
            If A = "XXT" Then
                B = 1.25
            End If
            If A = "XXS" Then
                B = 1.16
            End If
            ' The WW group runs from "WWŸ" at 17.85 down to "WWS" at 1.12, and "WWp" returns 7.78.
            ' Its top value is 0.75 above XX's 17.1, keeping up the widening gaps between group
            ' tops.
            If A = "WWŸ" Then
                B = 17.85
            End If
            If A = "WWž" Then
                B = 16.81
            End If
            If A = "WWz" Then
                B = 15.8
            End If
            If A = "WWy" Then
                B = 14.83
            End If
            If A = "WWx" Then
                B = 13.89
            End If
            If A = "WWw" Then
                B = 12.98
            End If
            If A = "WWv" Then
                B = 12.11
            End If
            If A = "WWu" Then
                B = 11.29
            End If
            If A = "WWt" Then
                B = 10.51
            End If
            If A = "WWs" Then
                B = 9.76
            End If
            If A = "WWr" Then
                B = 9.06
            End If
            If A = "WWq" Then
                B = 8.4
            End If
            If A = "WWp" Then
                B = 7.78
            End If
            If A = "WWo" Then
                B = 7.19
            End If
            If A = "WWn" Then
                B = 6.63
            End If
            If A = "WWm" Then
                B = 6.1
            End If
            If A = "WWl" Then
                B = 5.6
            End If
            If A = "WWk" Then
                B = 5.13
            End If
            If A = "WWj" Then
                B = 4.7
            End If
            If A = "WWi" Then
                B = 4.3
            End If
            If A = "WWh" Then
                B = 3.92
            End If
            If A = "WWg" Then
                B = 3.58
            End If
            If A = "WWf" Then
                B = 3.27
            End If
            If A = "WWe" Then
                B = 2.98
            End If
            If A = "WWd" Then
                B = 2.72
            End If
            If A = "WWc" Then
                B = 2.49
            End If
            If A = "WWb" Then
                B = 2.28
            End If
            If A = "WWa" Then
                B = 2.09
            End If
            If A = "WWZ" Then
                B = 1.92
            End If
            If A = "WWY" Then
                B = 1.77
            End If
            If A = "WWX" Then
                B = 1.63
            End If
            If A = "WWW" Then
                B = 1.51
            End If
            If A = "WWV" Then
                B = 1.4
            End If
            If A = "WWU" Then
                B = 1.29
            End If
            If A = "WWT" Then
                B = 1.2
            End If
            If A = "WWS" Then
                B = 1.12
            End If
            ' The VV group runs from "VVÀ" at 18.62 to "VVS" at 1.08, and "VVp" returns 7.55. For
            ' example, A = "VVf" gives 3.14, against 3.27 for "WWf" in the group above.
            If A = "VVÀ" Then
                B = 18.62
            End If
            If A = "VVŸ" Then
                B = 17.55
            End If
            If A = "VVž" Then
                B = 16.5
            End If
            If A = "VVz" Then
                B = 15.5
            End If
            If A = "VVy" Then
                B = 14.54
            End If
            If A = "VVx" Then
                B = 13.6
            End If
            If A = "VVw" Then
                B = 12.71
            End If
            If A = "VVv" Then
                B = 11.85
            End If
            If A = "VVu" Then
                B = 11.03
            End If
            If A = "VVt" Then
                B = 10.25
            End If
            If A = "VVs" Then
                B = 9.51
            End If
            If A = "VVr" Then
                B = 8.81
            End If
            If A = "VVq" Then
                B = 8.17
            End If
            If A = "VVp" Then
                B = 7.55
            End If
            If A = "VVo" Then
                B = 6.97
            End If
            If A = "VVn" Then
                B = 6.42
            End If
            If A = "VVm" Then
                B = 5.9
            End If
            If A = "VVl" Then
                B = 5.41
            End If
            If A = "VVk" Then
                B = 4.95
            End If
            If A = "VVj" Then
                B = 4.53
            End If
            If A = "VVi" Then
                B = 4.14
            End If
            If A = "VVh" Then
                B = 3.77
            End If
            If A = "VVg" Then
                B = 3.44
            End If
            If A = "VVf" Then
                B = 3.14
            End If
            If A = "VVe" Then
                B = 2.86
            End If
            If A = "VVd" Then
                B = 2.61
            End If
            If A = "VVc" Then
                B = 2.39
            End If
            If A = "VVb" Then
                B = 2.19
            End If
            If A = "VVa" Then
                B = 2.01
            End If
            If A = "VVZ" Then
                B = 1.85
            End If
            If A = "VVY" Then
                B = 1.7
            End If
            If A = "VVX" Then
                B = 1.57
            End If
            If A = "VVW" Then
                B = 1.45
            End If
            If A = "VVV" Then
                B = 1.34
            End If
            If A = "VVU" Then
                B = 1.24
            End If
            If A = "VVT" Then
                B = 1.16
            End If
            If A = "VVS" Then
                B = 1.08
            End If
            ' The UU group runs from "UUÁ" at 19.41 to "UUS" at 1.05, and "UUp" returns 7.32. The
            ' lowest values of successive groups keep approaching 1.01: 1.16 for XX, 1.12 for WW,
            ' 1.08 for VV and 1.05 here.
            If A = "UUÁ" Then
                B = 19.41
            End If
            If A = "UUÀ" Then
                B = 18.31
            End If
            If A = "UUŸ" Then
                B = 17.24
            End If
            If A = "UUž" Then
                B = 16.2
            End If
            If A = "UUz" Then
                B = 15.2
            End If
            If A = "UUy" Then
                B = 14.24
            End If
            If A = "UUx" Then
                B = 13.33
            End If
            If A = "UUw" Then
                B = 12.44
            End If
            If A = "UUv" Then
                B = 11.58
            End If
            If A = "UUu" Then
                B = 10.76
            End If
            If A = "UUt" Then
                B = 9.98
            End If
            If A = "UUs" Then
                B = 9.25
            End If
            If A = "UUr" Then
                B = 8.57
            End If
            If A = "UUq" Then
                B = 7.93
            End If
            If A = "UUp" Then
                B = 7.32
            End If
            If A = "UUo" Then
                B = 6.75
            End If
            If A = "UUn" Then
                B = 6.21
            End If
            If A = "UUm" Then
                B = 5.7
            End If
            If A = "UUl" Then
                B = 5.22
            End If
            If A = "UUk" Then
                B = 4.77
            End If
            If A = "UUj" Then
                B = 4.36
            End If
            If A = "UUi" Then
                B = 3.98
            End If
            If A = "UUh" Then
                B = 3.63
            End If
            If A = "UUg" Then
                B = 3.31
            End If
            If A = "UUf" Then
                B = 3.01
            End If
            If A = "UUe" Then
                B = 2.74
            End If
            If A = "UUd" Then
                B = 2.51
            End If
            If A = "UUc" Then
                B = 2.29
            End If
            If A = "UUb" Then
                B = 2.1
            End If
            If A = "UUa" Then
                B = 1.93
            End If
            If A = "UUZ" Then
                B = 1.78
            End If
            If A = "UUY" Then
                B = 1.64
            End If
            If A = "UUX" Then
                B = 1.51
            End If
            If A = "UUW" Then
                B = 1.4
            End If
            If A = "UUV" Then
                B = 1.29
            End If
            If A = "UUU" Then
                B = 1.2
            End If
            If A = "UUT" Then
                B = 1.12
            End If
            If A = "UUS" Then
                B = 1.05
            End If
            ' Only the six highest TT keys, "TTÂ" (20.22) to "TTz" (14.88), are listed here. The
            ' group continues with "TTy" at 13.95 after the lower part of FF. A = "TTz" is set
            ' here and left alone by every later test.
            If A = "TTÂ" Then
                B = 20.22
            End If
            If A = "TTÁ" Then
                B = 19.08
            End If
            If A = "TTÀ" Then
                B = 17.98
            End If
            If A = "TTŸ" Then
                B = 16.92
            End If
            If A = "TTž" Then
                B = 15.88
            End If
            If A = "TTz" Then
                B = 14.88
            End If
            ' The FF group resumes below "FFÅ" (17.49), starting at "FFÄ" with 16.42 and ending at
            ' "FFS" with 1.01. "FFp" returns 4.24, just below "GGp" at 4.31.
            If A = "FFÄ" Then
                B = 16.42
            End If
            If A = "FFÃ" Then
                B = 15.37
            End If
            If A = "FFÂ" Then
                B = 14.34
            End If
            If A = "FFÁ" Then
                B = 13.35
            End If
            If A = "FFÀ" Then
                B = 12.42
            End If
            If A = "FFŸ" Then
                B = 11.53
            End If
            If A = "FFž" Then
                B = 10.68
            End If
            If A = "FFz" Then
                B = 9.87
            End If
            If A = "FFy" Then
                B = 9.13
            End If
            If A = "FFx" Then
                B = 8.4
            End If
            If A = "FFw" Then
                B = 7.68
            End If
            If A = "FFv" Then
                B = 7.01
            End If
            If A = "FFu" Then
                B = 6.39
            End If
            If A = "FFt" Then
                B = 5.83
            End If
            If A = "FFs" Then
                B = 5.34
            End If
            If A = "FFr" Then
                B = 4.93
            End If
            If A = "FFq" Then
                B = 4.59
            End If
            If A = "FFp" Then
                B = 4.24
            End If
            If A = "FFo" Then
                B = 3.92
            End If
            If A = "FFn" Then
                B = 3.61
            End If
            If A = "FFm" Then
                B = 3.3
            End If
            If A = "FFl" Then
                B = 2.98
            End If
            If A = "FFk" Then
                B = 2.7
            End If
            If A = "FFj" Then
                B = 2.44
            End If
            If A = "FFi" Then
                B = 2.22
            End If
            If A = "FFh" Then
                B = 2.03
            End If
            If A = "FFg" Then
                B = 1.88
            End If
            If A = "FFf" Then
                B = 1.75
            End If
            If A = "FFe" Then
                B = 1.63
            End If
            If A = "FFd" Then
                B = 1.53
            End If
            If A = "FFc" Then
                B = 1.44
            End If
            If A = "FFb" Then
                B = 1.37
            End If
            If A = "FFa" Then
                B = 1.31
            End If
            If A = "FFZ" Then
                B = 1.26
            End If
            If A = "FFY" Then
                B = 1.22
            End If
            If A = "FFX" Then
                B = 1.18
            End If
            If A = "FFW" Then
                B = 1.15
            End If
            If A = "FFV" Then
                B = 1.11
            End If
            If A = "FFU" Then
                B = 1.07
            End If
            If A = "FFT" Then
                B = 1.04
            End If
            If A = "FFS" Then
                B = 1.01
            End If
            ' This continues the TT group from "TTy" at 13.95 down to "TTS" at 1.02, and "TTp"
            ' returns 7.09. Taken together, the two TT blocks cover the third characters from "Â"
            ' down to "S".
            If A = "TTy" Then
                B = 13.95
            End If
            If A = "TTx" Then
                B = 13.04
            End If
            If A = "TTw" Then
                B = 12.16
            End If
            If A = "TTv" Then
                B = 11.3
            End If
            If A = "TTu" Then
                B = 10.48
            End If
            If A = "TTt" Then
                B = 9.72
            End If
            If A = "TTs" Then
                B = 8.99
            End If
            If A = "TTr" Then
                B = 8.32
            End If
            If A = "TTq" Then
                B = 7.69
            End If
            If A = "TTp" Then
                B = 7.09
            End If
            If A = "TTo" Then
                B = 6.53
            End If
            If A = "TTn" Then
                B = 6.0
            End If
            If A = "TTm" Then
                B = 5.5
            End If
            If A = "TTl" Then
                B = 5.03
            End If
            If A = "TTk" Then
                B = 4.6
            End If
            If A = "TTj" Then
                B = 4.19
            End If
            If A = "TTi" Then
                B = 3.82
            End If
            If A = "TTh" Then
                B = 3.49
            End If
            If A = "TTg" Then
                B = 3.17
            End If
            If A = "TTf" Then
                B = 2.89
            End If
            If A = "TTe" Then
                B = 2.63
            End If
            If A = "TTd" Then
                B = 2.41
            End If
            If A = "TTc" Then
                B = 2.21
            End If
            If A = "TTb" Then
                B = 2.02
            End If
            If A = "TTa" Then
                B = 1.86
            End If
            If A = "TTZ" Then
                B = 1.71
            End If
            If A = "TTY" Then
                B = 1.57
            End If
            If A = "TTX" Then
                B = 1.45
            End If
            If A = "TTW" Then
                B = 1.34
            End If
            If A = "TTV" Then
                B = 1.24
            End If
            If A = "TTU" Then
                B = 1.16
            End If
            If A = "TTT" Then
                B = 1.08
            End If
            If A = "TTS" Then
                B = 1.02
            End If
            ' The SS group runs from "SSÃ" at 21.05 down to "SSS" at 1.01, and "SSp" returns 6.85.
            ' SS is the first group in listing order whose lowest entry reaches 1.01. Every later
            ' doubled-letter group shown here ends at that value.
            If A = "SSÃ" Then
                B = 21.05
            End If
            If A = "SSÂ" Then
                B = 19.88
            End If
            If A = "SSÁ" Then
                B = 18.74
            End If
            If A = "SSÀ" Then
                B = 17.65
            End If
            If A = "SSŸ" Then
                B = 16.59
            End If
            If A = "SSž" Then
                B = 15.55
            End If
            If A = "SSz" Then
                B = 14.59
            End If
            If A = "SSy" Then
                B = 13.66
            End If
            If A = "SSx" Then
                B = 12.75
            End If
            If A = "SSw" Then
                B = 11.87
            End If
            If A = "SSv" Then
                B = 11.01
            End If
            If A = "SSu" Then
                B = 10.2
            End If
            If A = "SSt" Then
                B = 9.45
            End If
            If A = "SSs" Then
                B = 8.73
            End If
            If A = "SSr" Then
                B = 8.07
            End If
            If A = "SSq" Then
                B = 7.44
            End If
            If A = "SSp" Then
                B = 6.85
            End If
            If A = "SSo" Then
                B = 6.31
            End If
            If A = "SSn" Then
                B = 5.79
            End If
            If A = "SSm" Then
                B = 5.31
            End If
            If A = "SSl" Then
                B = 4.85
            End If
            If A = "SSk" Then
                B = 4.42
            End If
            If A = "SSj" Then
                B = 4.03
            End If
            If A = "SSi" Then
                B = 3.68
            End If
            If A = "SSh" Then
                B = 3.35
            End If
            If A = "SSg" Then
                B = 3.04
            End If
            If A = "SSf" Then
                B = 2.77
            End If
            If A = "SSe" Then
                B = 2.53
            End If
            If A = "SSd" Then
                B = 2.32
            End If
            If A = "SSc" Then
                B = 2.12
            End If
            If A = "SSb" Then
                B = 1.94
            End If
            If A = "SSa" Then
                B = 1.78
            End If
            If A = "SSZ" Then
                B = 1.64
            End If
            If A = "SSY" Then
                B = 1.51
            End If
            If A = "SSX" Then
                B = 1.4
            End If
            If A = "SSW" Then
                B = 1.29
            End If
            If A = "SSV" Then
                B = 1.2
            End If
            If A = "SSU" Then
                B = 1.12
            End If
            If A = "SST" Then
                B = 1.06
            End If
            If A = "SSS" Then
                B = 1.01
            End If
            ' The RR group runs from "RRÄ" at 21.9 to "RRS" at 1.01, and "RRp" returns 6.63. For
            ' example, A = "RRk" returns 4.26, against 4.42 for "SSk".
            If A = "RRÄ" Then
                B = 21.9
            End If
            If A = "RRÃ" Then
                B = 20.7
            End If
            If A = "RRÂ" Then
                B = 19.53
            End If
            If A = "RRÁ" Then
                B = 18.4
            End If
            If A = "RRÀ" Then
                B = 17.31
            End If
            If A = "RRŸ" Then
                B = 16.25
            End If
            If A = "RRž" Then
                B = 15.25
            End If
            If A = "RRz" Then
                B = 14.29
            End If
            If A = "RRy" Then
                B = 13.36
            End If
            If A = "RRx" Then
                B = 12.45
            End If
            If A = "RRw" Then
                B = 11.57
            End If
            If A = "RRv" Then
                B = 10.72
            End If
            If A = "RRu" Then
                B = 9.92
            End If
            If A = "RRt" Then
                B = 9.18
            End If
            If A = "RRs" Then
                B = 8.47
            End If
            If A = "RRr" Then
                B = 7.81
            End If
            If A = "RRq" Then
                B = 7.2
            End If
            If A = "RRp" Then
                B = 6.63
            End If
            If A = "RRo" Then
                B = 6.09
            End If
            If A = "RRn" Then
                B = 5.59
            End If
            If A = "RRm" Then
                B = 5.11
            End If
            If A = "RRl" Then
                B = 4.67
            End If
            If A = "RRk" Then
                B = 4.26
            End If
            If A = "RRj" Then
                B = 3.88
            End If
            If A = "RRi" Then
                B = 3.53
            End If
            If A = "RRh" Then
                B = 3.21
            End If
            If A = "RRg" Then
                B = 2.92
            End If
            If A = "RRf" Then
                B = 2.67
            End If
            If A = "RRe" Then
                B = 2.44
            End If
            If A = "RRd" Then
                B = 2.23
            End If
            If A = "RRc" Then
                B = 2.04
            End If
            If A = "RRb" Then
                B = 1.87
            End If
            If A = "RRa" Then
                B = 1.71
            End If
            If A = "RRZ" Then
                B = 1.57
            End If
            If A = "RRY" Then
                B = 1.45
            End If
            If A = "RRX" Then
                B = 1.34
            End If
            If A = "RRW" Then
                B = 1.25
            End If
            If A = "RRV" Then
                B = 1.16
            End If
            If A = "RRU" Then
                B = 1.09
            End If
            If A = "RRT" Then
                B = 1.04
            End If
            If A = "RRS" Then
                B = 1.01
            End If
            ' The QQ group runs from "QQÅ" at 22.76 down to "QQS" at 1.01, and "QQp" returns 6.4.
            ' The step between group tops keeps widening: 21.05, 21.9, 22.76.
            If A = "QQÅ" Then
                B = 22.76
            End If
            If A = "QQÄ" Then
                B = 21.54
            End If
            If A = "QQÃ" Then
                B = 20.33
            End If
            If A = "QQÂ" Then
                B = 19.18
            End If
            If A = "QQÁ" Then
                B = 18.05
            End If
            If A = "QQÀ" Then
                B = 16.96
            End If
            If A = "QQŸ" Then
                B = 15.94
            End If
            If A = "QQž" Then
                B = 14.94
            End If
            If A = "QQz" Then
                B = 13.98
            End If
            If A = "QQy" Then
                B = 13.05
            End If
            If A = "QQx" Then
                B = 12.15
            End If
            If A = "QQw" Then
                B = 11.27
            End If
            If A = "QQv" Then
                B = 10.43
            End If
            If A = "QQu" Then
                B = 9.65
            End If
            If A = "QQt" Then
                B = 8.9
            End If
            If A = "QQs" Then
                B = 8.21
            End If
            If A = "QQr" Then
                B = 7.56
            End If
            If A = "QQq" Then
                B = 6.96
            End If
            If A = "QQp" Then
                B = 6.4
            End If
            If A = "QQo" Then
                B = 5.88
            End If
            If A = "QQn" Then
                B = 5.39
            End If
            If A = "QQm" Then
                B = 4.93
            End If
            If A = "QQl" Then
                B = 4.49
            End If
            If A = "QQk" Then
                B = 4.1
            End If
            If A = "QQj" Then
                B = 3.73
            End If
            If A = "QQi" Then
                B = 3.39
            End If
            If A = "QQh" Then
                B = 3.08
            End If
            If A = "QQg" Then
                B = 2.81
            End If
            If A = "QQf" Then
                B = 2.57
            End If
            If A = "QQe" Then
                B = 2.34
            End If
            If A = "QQd" Then
                B = 2.14
            End If
            If A = "QQc" Then
                B = 1.96
            End If
            If A = "QQb" Then
                B = 1.79
            End If
            If A = "QQa" Then
                B = 1.64
            End If
            If A = "QQZ" Then
                B = 1.51
            End If
            If A = "QQY" Then
                B = 1.4
            End If
            If A = "QQX" Then
                B = 1.29
            End If
            If A = "QQW" Then
                B = 1.21
            End If
            If A = "QQV" Then
                B = 1.13
            End If
            If A = "QQU" Then
                B = 1.07
            End If
            If A = "QQT" Then
                B = 1.04
            End If
            If A = "QQS" Then
                B = 1.01
            End If
            ' The PP group runs from "PPÇ" at 23.63 down to "PPS" at 1.01, and "PPp" returns 6.18.
            ' For example, A = "PPw" returns 10.98.
            If A = "PPÇ" Then
                B = 23.63
            End If
            If A = "PPÅ" Then
                B = 22.38
            End If
            If A = "PPÄ" Then
                B = 21.16
            End If
            If A = "PPÃ" Then
                B = 19.97
            End If
            If A = "PPÂ" Then
                B = 18.82
            End If
            If A = "PPÁ" Then
                B = 17.69
            End If
            If A = "PPÀ" Then
                B = 16.65
            End If
            If A = "PPŸ" Then
                B = 15.63
            End If
            If A = "PPž" Then
                B = 14.62
            End If
            If A = "PPz" Then
                B = 13.66
            End If
            If A = "PPy" Then
                B = 12.74
            End If
            If A = "PPx" Then
                B = 11.84
            End If
            If A = "PPw" Then
                B = 10.98
            End If
            If A = "PPv" Then
                B = 10.14
            End If
            If A = "PPu" Then
                B = 9.36
            End If
            If A = "PPt" Then
                B = 8.63
            End If
            If A = "PPs" Then
                B = 7.95
            End If
            If A = "PPr" Then
                B = 7.31
            End If
            If A = "PPq" Then
                B = 6.73
            End If
            If A = "PPp" Then
                B = 6.18
            End If
            If A = "PPo" Then
                B = 5.68
            End If
            If A = "PPn" Then
                B = 5.19
            End If
            If A = "PPm" Then
                B = 4.74
            End If
            If A = "PPl" Then
                B = 4.33
            End If
            If A = "PPk" Then
                B = 3.94
            End If
            If A = "PPj" Then
                B = 3.58
            End If
            If A = "PPi" Then
                B = 3.26
            End If
            If A = "PPh" Then
                B = 2.97
            End If
            If A = "PPg" Then
                B = 2.71
            End If
            If A = "PPf" Then
                B = 2.47
            End If
            If A = "PPe" Then
                B = 2.26
            End If
            If A = "PPd" Then
                B = 2.06
            End If
            If A = "PPc" Then
                B = 1.88
            End If
            If A = "PPb" Then
                B = 1.72
            End If
            If A = "PPa" Then
                B = 1.58
            End If
            If A = "PPZ" Then
                B = 1.45
            End If
            If A = "PPY" Then
                B = 1.35
            End If
            If A = "PPX" Then
                B = 1.25
            End If
            If A = "PPW" Then
                B = 1.18
            End If
            If A = "PPV" Then
                B = 1.11
            End If
            If A = "PPU" Then
                B = 1.07
            End If
            If A = "PPT" Then
                B = 1.04
            End If
            If A = "PPS" Then
                B = 1.01
            End If
            ' The OO group runs from "OOÈ" at 24.1 to "OOS" at 1.01, and "OOp" returns 5.87. For
            ' example, A = "OOm" returns 4.5, against 4.74 for "PPm".
            If A = "OOÈ" Then
                B = 24.1
            End If
            If A = "OOÇ" Then
                B = 22.85
            End If
            If A = "OOÅ" Then
                B = 21.63
            End If
            If A = "OOÄ" Then
                B = 20.44
            End If
            If A = "OOÃ" Then
                B = 19.27
            End If
            If A = "OOÂ" Then
                B = 18.14
            End If
            If A = "OOÁ" Then
                B = 17.08
            End If
            If A = "OOÀ" Then
                B = 16.05
            End If
            If A = "OOŸ" Then
                B = 15.05
            End If
            If A = "OOž" Then
                B = 14.06
            End If
            If A = "OOz" Then
                B = 13.12
            End If
            If A = "OOy" Then
                B = 12.22
            End If
            If A = "OOx" Then
                B = 11.35
            End If
            If A = "OOw" Then
                B = 10.51
            End If
            If A = "OOv" Then
                B = 9.69
            End If
            If A = "OOu" Then
                B = 8.93
            End If
            If A = "OOt" Then
                B = 8.23
            End If
            If A = "OOs" Then
                B = 7.57
            End If
            If A = "OOr" Then
                B = 6.96
            End If
            If A = "OOq" Then
                B = 6.4
            End If
            If A = "OOp" Then
                B = 5.87
            End If
            If A = "OOo" Then
                B = 5.39
            End If
            If A = "OOn" Then
                B = 4.93
            End If
            If A = "OOm" Then
                B = 4.5
            End If
            If A = "OOl" Then
                B = 4.1
            End If
            If A = "OOk" Then
                B = 3.72
            End If
            If A = "OOj" Then
                B = 3.39
            End If
            If A = "OOi" Then
                B = 3.09
            End If
            If A = "OOh" Then
                B = 2.82
            End If
            If A = "OOg" Then
                B = 2.57
            End If
            If A = "OOf" Then
                B = 2.34
            End If
            If A = "OOe" Then
                B = 2.14
            End If
            If A = "OOd" Then
                B = 1.95
            End If
            If A = "OOc" Then
                B = 1.78
            End If
            If A = "OOb" Then
                B = 1.63
            End If
            If A = "OOa" Then
                B = 1.49
            End If
            If A = "OOZ" Then
                B = 1.38
            End If
            If A = "OOY" Then
                B = 1.28
            End If
            If A = "OOX" Then
                B = 1.2
            End If
            If A = "OOW" Then
                B = 1.15
            End If
            If A = "OOV" Then
                B = 1.11
            End If
            If A = "OOU" Then
                B = 1.07
            End If
            If A = "OOT" Then
                B = 1.04
            End If
            If A = "OOS" Then
                B = 1.01
            End If
            ' The NN group runs from "NNÉ" at 24.97 to "NNS" at 1.01, and "NNp" returns 5.66.
            ' Below "NNX" (1.17), the values join the shared 1.15, 1.11, 1.07, 1.04, 1.01 tail
            ' also seen in GG and FF.
            If A = "NNÉ" Then
                B = 24.97
            End If
            If A = "NNÈ" Then
                B = 23.7
            End If
            If A = "NNÇ" Then
                B = 22.45
            End If
            If A = "NNÅ" Then
                B = 21.24
            End If
            If A = "NNÄ" Then
                B = 20.06
            End If
            If A = "NNÃ" Then
                B = 18.88
            End If
            If A = "NNÂ" Then
                B = 17.8
            End If
            If A = "NNÁ" Then
                B = 16.74
            End If
            If A = "NNÀ" Then
                B = 15.71
            End If
            If A = "NNŸ" Then
                B = 14.71
            End If
            If A = "NNž" Then
                B = 13.72
            End If
            If A = "NNz" Then
                B = 12.79
            End If
            If A = "NNy" Then
                B = 11.9
            End If
            If A = "NNx" Then
                B = 11.04
            End If
            If A = "NNw" Then
                B = 10.21
            End If
            If A = "NNv" Then
                B = 9.4
            End If
            If A = "NNu" Then
                B = 8.65
            End If
            If A = "NNt" Then
                B = 7.96
            End If
            If A = "NNs" Then
                B = 7.32
            End If
            If A = "NNr" Then
                B = 6.72
            End If
            If A = "NNq" Then
                B = 6.18
            End If
            If A = "NNp" Then
                B = 5.66
            End If
            If A = "NNo" Then
                B = 5.19
            End If
            If A = "NNn" Then
                B = 4.75
            End If
            If A = "NNm" Then
                B = 4.33
            End If
            If A = "NNl" Then
                B = 3.94
            End If
            If A = "NNk" Then
                B = 3.58
            End If
            If A = "NNj" Then
                B = 3.26
            End If
            If A = "NNi" Then
                B = 2.98
            End If
            If A = "NNh" Then
                B = 2.72
            End If
            If A = "NNg" Then
                B = 2.47
            End If
            If A = "NNf" Then
                B = 2.26
            End If
            If A = "NNe" Then
                B = 2.05
            End If
            If A = "NNd" Then
                B = 1.87
            End If
            If A = "NNc" Then
                B = 1.71
            End If
            If A = "NNb" Then
                B = 1.56
            End If
            If A = "NNa" Then
                B = 1.44
            End If
            If A = "NNZ" Then
                B = 1.34
            End If
            If A = "NNY" Then
                B = 1.25
            End If
            If A = "NNX" Then
                B = 1.17
            End If
            If A = "NNW" Then
                B = 1.15
            End If
            If A = "NNV" Then
                B = 1.11
            End If
            If A = "NNU" Then
                B = 1.07
            End If
            If A = "NNT" Then
                B = 1.04
            End If
            If A = "NNS" Then
                B = 1.01
            End If
            ' The MM group runs from "MMÊ" at 25.88 to "MMS" at 1.01, and "MMp" returns 5.46. For
            ' example, A = "MMo" returns exactly 5.0.
            If A = "MMÊ" Then
                B = 25.88
            End If
            If A = "MMÉ" Then
                B = 24.56
            End If
            If A = "MMÈ" Then
                B = 23.29
            End If
            If A = "MMÇ" Then
                B = 22.05
            End If
            If A = "MMÅ" Then
                B = 20.85
            End If
            If A = "MMÄ" Then
                B = 19.66
            End If
            If A = "MMÃ" Then
                B = 18.55
            End If
            If A = "MMÂ" Then
                B = 17.46
            End If
            If A = "MMÁ" Then
                B = 16.4
            End If
            If A = "MMÀ" Then
                B = 15.37
            End If
            If A = "MMŸ" Then
                B = 14.36
            End If
            If A = "MMž" Then
                B = 13.39
            End If
            If A = "MMz" Then
                B = 12.46
            End If
            If A = "MMy" Then
                B = 11.59
            End If
            If A = "MMx" Then
                B = 10.73
            End If
            If A = "MMw" Then
                B = 9.9
            End If
            If A = "MMv" Then
                B = 9.11
            End If
            If A = "MMu" Then
                B = 8.38
            End If
            If A = "MMt" Then
                B = 7.7
            End If
            If A = "MMs" Then
                B = 7.07
            End If
            If A = "MMr" Then
                B = 6.49
            End If
            If A = "MMq" Then
                B = 5.96
            End If
            If A = "MMp" Then
                B = 5.46
            End If
            If A = "MMo" Then
                B = 5.0
            End If
            If A = "MMn" Then
                B = 4.57
            End If
            If A = "MMm" Then
                B = 4.16
            End If
            If A = "MMl" Then
                B = 3.79
            End If
            If A = "MMk" Then
                B = 3.45
            End If
            If A = "MMj" Then
                B = 3.15
            End If
            If A = "MMi" Then
                B = 2.88
            End If
            If A = "MMh" Then
                B = 2.62
            End If
            If A = "MMg" Then
                B = 2.38
            End If
            If A = "MMf" Then
                B = 2.17
            End If
            If A = "MMe" Then
                B = 1.97
            End If
            If A = "MMd" Then
                B = 1.8
            End If
            If A = "MMc" Then
                B = 1.64
            End If
            If A = "MMb" Then
                B = 1.51
            End If
            If A = "MMa" Then
                B = 1.39
            End If
            If A = "MMZ" Then
                B = 1.3
            End If
            If A = "MMY" Then
                B = 1.22
            End If
            If A = "MMX" Then
                B = 1.18
            End If
            If A = "MMW" Then
                B = 1.15
            End If
            If A = "MMV" Then
                B = 1.11
            End If
            If A = "MMU" Then
                B = 1.07
            End If
            If A = "MMT" Then
                B = 1.04
            End If
            If A = "MMS" Then
                B = 1.01
            End If
            ' The LL group runs from "LLË" at 26.81 down to "LLS" at 1.01, and "LLp" returns 5.26.
            ' "LLZ" returns 1.27, one hundredth above the 1.26 that the GG, FF and HH groups give
            ' for their "Z" key.
            If A = "LLË" Then
                B = 26.81
            End If
            If A = "LLÊ" Then
                B = 25.46
            End If
            If A = "LLÉ" Then
                B = 24.14
            End If
            If A = "LLÈ" Then
                B = 22.88
            End If
            If A = "LLÇ" Then
                B = 21.65
            End If
            If A = "LLÅ" Then
                B = 20.44
            End If
            If A = "LLÄ" Then
                B = 19.32
            End If
            If A = "LLÃ" Then
                B = 18.2
            End If
            If A = "LLÂ" Then
                B = 17.12
            End If
            If A = "LLÁ" Then
                B = 16.05
            End If
            If A = "LLÀ" Then
                B = 15.01
            End If
            If A = "LLŸ" Then
                B = 14.02
            End If
            If A = "LLž" Then
                B = 13.06
            End If
            If A = "LLz" Then
                B = 12.14
            End If
            If A = "LLy" Then
                B = 11.27
            End If
            If A = "LLx" Then
                B = 10.42
            End If
            If A = "LLw" Then
                B = 9.61
            End If
            If A = "LLv" Then
                B = 8.83
            End If
            If A = "LLu" Then
                B = 8.11
            End If
            If A = "LLt" Then
                B = 7.44
            End If
            If A = "LLs" Then
                B = 6.83
            End If
            If A = "LLr" Then
                B = 6.26
            End If
            If A = "LLq" Then
                B = 5.74
            End If
            If A = "LLp" Then
                B = 5.26
            End If
            If A = "LLo" Then
                B = 4.82
            End If
            If A = "LLn" Then
                B = 4.4
            End If
            If A = "LLm" Then
                B = 4.01
            End If
            If A = "LLl" Then
                B = 3.66
            End If
            If A = "LLk" Then
                B = 3.34
            End If
            If A = "LLj" Then
                B = 3.05
            End If
            If A = "LLi" Then
                B = 2.78
            End If
            If A = "LLh" Then
                B = 2.53
            End If
            If A = "LLg" Then
                B = 2.29
            End If
            If A = "LLf" Then
                B = 2.08
            End If
            If A = "LLe" Then
                B = 1.89
            End If
            If A = "LLd" Then
                B = 1.73
            End If
            If A = "LLc" Then
                B = 1.58
            End If
            If A = "LLb" Then
                B = 1.46
            End If
            If A = "LLa" Then
                B = 1.36
            End If
            If A = "LLZ" Then
                B = 1.27
            End If
            If A = "LLY" Then
                B = 1.22
            End If
            If A = "LLX" Then
                B = 1.18
            End If
            If A = "LLW" Then
                B = 1.15
            End If
            If A = "LLV" Then
                B = 1.11
            End If
            If A = "LLU" Then
                B = 1.07
            End If
            If A = "LLT" Then
                B = 1.04
            End If
            If A = "LLS" Then
                B = 1.01
            End If
            ' The KK group starts at "KKÌ" with 27.76, the highest top value of any doubled-letter
            ' group shown, and ends at "KKS" with 1.01. "KKp" returns 5.08. After KK, the group
            ' tops fall again through JJ, II, HH, GG and FF.
            If A = "KKÌ" Then
                B = 27.76
            End If
            If A = "KKË" Then
                B = 26.39
            End If
            If A = "KKÊ" Then
                B = 25.05
            End If
            If A = "KKÉ" Then
                B = 23.73
            End If
            If A = "KKÈ" Then
                B = 22.48
            End If
            If A = "KKÇ" Then
                B = 21.24
            End If
            If A = "KKÅ" Then
                B = 20.11
            End If
            If A = "KKÄ" Then
                B = 18.98
            End If
            If A = "KKÃ" Then
                B = 17.86
            End If
            If A = "KKÂ" Then
                B = 16.77
            End If
            If A = "KKÁ" Then
                B = 15.69
            End If
            If A = "KKÀ" Then
                B = 14.67
            End If
            If A = "KKŸ" Then
                B = 13.69
            End If
            If A = "KKž" Then
                B = 12.73
            End If
            If A = "KKz" Then
                B = 11.82
            End If
            If A = "KKy" Then
                B = 10.96
            End If
            If A = "KKx" Then
                B = 10.12
            End If
            If A = "KKw" Then
                B = 9.32
            End If
            If A = "KKv" Then
                B = 8.56
            End If
            If A = "KKu" Then
                B = 7.85
            End If
            If A = "KKt" Then
                B = 7.2
            End If
            If A = "KKs" Then
                B = 6.59
            End If
            If A = "KKr" Then
                B = 6.04
            End If
            If A = "KKq" Then
                B = 5.55
            End If
            If A = "KKp" Then
                B = 5.08
            End If
            If A = "KKo" Then
                B = 4.65
            End If
            If A = "KKn" Then
                B = 4.25
            End If
            If A = "KKm" Then
                B = 3.88
            End If
            If A = "KKl" Then
                B = 3.55
            End If
            If A = "KKk" Then
                B = 3.24
            End If
            If A = "KKj" Then
                B = 2.95
            End If
            If A = "KKi" Then
                B = 2.68
            End If
            If A = "KKh" Then
                B = 2.44
            End If
            If A = "KKg" Then
                B = 2.21
            End If
            If A = "KKf" Then
                B = 2.01
            End If
            If A = "KKe" Then
                B = 1.82
            End If
            If A = "KKd" Then
                B = 1.67
            End If
            If A = "KKc" Then
                B = 1.54
            End If
            If A = "KKb" Then
                B = 1.43
            End If
            If A = "KKa" Then
                B = 1.33
            End If
            If A = "KKZ" Then
                B = 1.26
            End If
            If A = "KKY" Then
                B = 1.22
            End If
            If A = "KKX" Then
                B = 1.18
            End If
            If A = "KKW" Then
                B = 1.15
            End If
            If A = "KKV" Then
                B = 1.11
            End If
            If A = "KKU" Then
                B = 1.07
            End If
            If A = "KKT" Then
                B = 1.04
            End If
            If A = "KKS" Then
                B = 1.01
            End If
            ' The JJ group uses the same highest third character as KK but starts lower, at "JJÌ"
            ' with 26.19, and ends at "JJS" with 1.01. "JJp" returns 4.7. For example, A = "JJÌ"
            ' gives 26.19 while A = "KKÌ" gives 27.76.
            If A = "JJÌ" Then
                B = 26.19
            End If
            If A = "JJË" Then
                B = 24.88
            End If
            If A = "JJÊ" Then
                B = 23.6
            End If
            If A = "JJÉ" Then
                B = 22.36
            End If
            If A = "JJÈ" Then
                B = 21.15
            End If
            If A = "JJÇ" Then
                B = 20.05
            End If
            If A = "JJÅ" Then
                B = 18.96
            End If
            If A = "JJÄ" Then
                B = 17.87
            End If
            If A = "JJÃ" Then
                B = 16.79
            End If
            If A = "JJÂ" Then
                B = 15.74
            End If
            If A = "JJÁ" Then
                B = 14.72
            End If
            If A = "JJÀ" Then
                B = 13.75
            End If
            If A = "JJŸ" Then
                B = 12.83
            End If
            If A = "JJž" Then
                B = 11.91
            End If
            If A = "JJz" Then
                B = 11.04
            End If
            If A = "JJy" Then
                B = 10.23
            End If
            If A = "JJx" Then
                B = 9.44
            End If
            If A = "JJw" Then
                B = 8.69
            End If
            If A = "JJv" Then
                B = 7.96
            End If
            If A = "JJu" Then
                B = 7.3
            End If
            If A = "JJt" Then
                B = 6.68
            End If
            If A = "JJs" Then
                B = 6.11
            End If
            If A = "JJr" Then
                B = 5.61
            End If
            If A = "JJq" Then
                B = 5.14
            End If
            If A = "JJp" Then
                B = 4.7
            End If
            If A = "JJo" Then
                B = 4.31
            End If
            If A = "JJn" Then
                B = 3.96
            End If
            If A = "JJm" Then
                B = 3.63
            End If
            If A = "JJl" Then
                B = 3.31
            End If
            If A = "JJk" Then
                B = 3.02
            End If
            If A = "JJj" Then
                B = 2.74
            End If
            If A = "JJi" Then
                B = 2.49
            End If
            If A = "JJh" Then
                B = 2.25
            End If
            If A = "JJg" Then
                B = 2.05
            End If
            If A = "JJf" Then
                B = 1.86
            End If
            If A = "JJe" Then
                B = 1.7
            End If
            If A = "JJd" Then
                B = 1.56
            End If
            If A = "JJc" Then
                B = 1.45
            End If
            If A = "JJb" Then
                B = 1.37
            End If
            If A = "JJa" Then
                B = 1.31
            End If
            If A = "JJZ" Then
                B = 1.26
            End If
            If A = "JJY" Then
                B = 1.22
            End If
            If A = "JJX" Then
                B = 1.18
            End If
            If A = "JJW" Then
                B = 1.15
            End If
            If A = "JJV" Then
                B = 1.11
            End If
            If A = "JJU" Then
                B = 1.07
            End If
            If A = "JJT" Then
                B = 1.04
            End If
            If A = "JJS" Then
                B = 1.01
            End If
            ' The II group runs from "IIÌ" at 25.71 down to "IIS" at 1.01, and "IIp" returns 4.54.
            ' The "Ì" keys fall by about 0.47 per group from here: 26.19 in JJ, 25.71 in II, 25.24
            ' in HH, 24.79 in GG, 24.33 in FF.
            If A = "IIÌ" Then
                B = 25.71
            End If
            If A = "IIË" Then
                B = 24.41
            End If
            If A = "IIÊ" Then
                B = 23.15
            End If
            If A = "IIÉ" Then
                B = 21.89
            End If
            If A = "IIÈ" Then
                B = 20.78
            End If
            If A = "IIÇ" Then
                B = 19.67
            End If
            If A = "IIÅ" Then
                B = 18.58
            End If
            If A = "IIÄ" Then
                B = 17.49
            End If
            If A = "IIÃ" Then
                B = 16.39
            End If
            If A = "IIÂ" Then
                B = 15.36
            End If
            If A = "IIÁ" Then
                B = 14.36
            End If
            If A = "IIÀ" Then
                B = 13.4
            End If
            If A = "IIŸ" Then
                B = 12.47
            End If
            If A = "IIž" Then
                B = 11.57
            End If
            If A = "IIz" Then
                B = 10.71
            End If
            If A = "IIy" Then
                B = 9.92
            End If
            If A = "IIx" Then
                B = 9.15
            End If
            If A = "IIw" Then
                B = 8.41
            End If
            If A = "IIv" Then
                B = 7.7
            End If
            If A = "IIu" Then
                B = 7.04
            End If
            If A = "IIt" Then
                B = 6.44
            End If
            If A = "IIs" Then
                B = 5.9
            End If
            If A = "IIr" Then
                B = 5.4
            End If
            If A = "IIq" Then
                B = 4.95
            End If
            If A = "IIp" Then
                B = 4.54
            End If
            If A = "IIo" Then
                B = 4.18
            End If
            If A = "IIn" Then
                B = 3.85
            End If
            If A = "IIm" Then
                B = 3.52
            End If
            If A = "IIl" Then
                B = 3.21
            End If
            If A = "IIk" Then
                B = 2.92
            End If
            If A = "IIj" Then
                B = 2.65
            End If
            If A = "IIi" Then
                B = 2.4
            End If
            If A = "IIh" Then
                B = 2.17
            End If
            If A = "IIg" Then
                B = 1.97
            End If
            If A = "IIf" Then
                B = 1.8
            End If
            If A = "IIe" Then
                B = 1.65
            End If
            If A = "IId" Then
                B = 1.53
            End If
            If A = "IIc" Then
                B = 1.44
            End If
            If A = "IIb" Then
                B = 1.37
            End If
            If A = "IIa" Then
                B = 1.31
            End If
            If A = "IIZ" Then
                B = 1.26
            End If
            If A = "IIY" Then
                B = 1.22
            End If
            If A = "IIX" Then
                B = 1.18
            End If
            If A = "IIW" Then
                B = 1.15
            End If
            If A = "IIV" Then
                B = 1.11
            End If
            If A = "IIU" Then
                B = 1.07
            End If
            If A = "IIT" Then
                B = 1.04
            End If
            If A = "IIS" Then
                B = 1.01
            End If
            ' These are the upper HH keys, from "HHÌ" at 25.24 down to "HHf" at 1.76. The group's
            ' lower keys, "HHe" at 1.63 to "HHS", are checked far earlier. Since every If runs,
            ' the order of the two blocks makes no difference to any result. "HHp" returns 4.4.
            If A = "HHÌ" Then
                B = 25.24
            End If
            If A = "HHË" Then
                B = 23.95
            End If
            If A = "HHÊ" Then
                B = 22.67
            End If
            If A = "HHÉ" Then
                B = 21.53
            End If
            If A = "HHÈ" Then
                B = 20.41
            End If
            If A = "HHÇ" Then
                B = 19.3
            End If
            If A = "HHÅ" Then
                B = 18.2
            End If
            If A = "HHÄ" Then
                B = 17.09
            End If
            If A = "HHÃ" Then
                B = 16.02
            End If
            If A = "HHÂ" Then
                B = 15.0
            End If
            If A = "HHÁ" Then
                B = 14.01
            End If
            If A = "HHÀ" Then
                B = 13.05
            End If
            If A = "HHŸ" Then
                B = 12.13
            End If
            If A = "HHž" Then
                B = 11.24
            End If
            If A = "HHz" Then
                B = 10.4
            End If
            If A = "HHy" Then
                B = 9.63
            End If
            If A = "HHx" Then
                B = 8.88
            End If
            If A = "HHw" Then
                B = 8.15
            End If
            If A = "HHv" Then
                B = 7.44
            End If
            If A = "HHu" Then
                B = 6.8
            End If
            If A = "HHt" Then
                B = 6.22
            End If
            If A = "HHs" Then
                B = 5.69
            End If
            If A = "HHr" Then
                B = 5.2
            End If
            If A = "HHq" Then
                B = 4.79
            End If
            If A = "HHp" Then
                B = 4.4
            End If
            If A = "HHo" Then
                B = 4.07
            End If
            If A = "HHn" Then
                B = 3.74
            End If
            If A = "HHm" Then
                B = 3.43
            End If
            If A = "HHl" Then
                B = 3.12
            End If
            If A = "HHk" Then
                B = 2.83
            End If
            If A = "HHj" Then
                B = 2.56
            End If
            If A = "HHi" Then
                B = 2.32
            End If
            If A = "HHh" Then
                B = 2.1
            End If
            If A = "HHg" Then
                B = 1.91
            End If
            If A = "HHf" Then
                B = 1.76
            End If
            ' The VJ group is the first shown whose two leading characters differ. It runs from
            ' "VJÀ" at 29.65 down to "VJS" at 1.86, so its lowest value is well above the 1.01
            ' that ends the doubled-letter groups. For example, A = "VJp" returns 12.61.
            If A = "VJÀ" Then
                B = 29.65
            End If
            If A = "VJŸ" Then
                B = 28.07
            End If
            If A = "VJž" Then
                B = 26.51
            End If
            If A = "VJz" Then
                B = 25.01
            End If
            If A = "VJy" Then
                B = 23.56
            End If
            If A = "VJx" Then
                B = 22.12
            End If
            If A = "VJw" Then
                B = 20.75
            End If
            If A = "VJv" Then
                B = 19.41
            End If
            If A = "VJu" Then
                B = 18.14
            End If
            If A = "VJt" Then
                B = 16.92
            End If
            If A = "VJs" Then
                B = 15.74
            End If
            If A = "VJr" Then
                B = 14.64
            End If
            If A = "VJq" Then
                B = 13.6
            End If
            If A = "VJp" Then
                B = 12.61
            End If
            If A = "VJo" Then
                B = 11.67
            End If
            If A = "VJn" Then
                B = 10.77
            End If
            If A = "VJm" Then
                B = 9.92
            End If
            If A = "VJl" Then
                B = 9.12
            End If
            If A = "VJk" Then
                B = 8.36
            End If
            If A = "VJj" Then
                B = 7.66
            End If
            If A = "VJi" Then
                B = 7.01
            End If
            If A = "VJh" Then
                B = 6.41
            End If
            If A = "VJg" Then
                B = 5.85
            End If
            If A = "VJf" Then
                B = 5.35
            End If
            If A = "VJe" Then
                B = 4.88
            End If
            If A = "VJd" Then
                B = 4.46
            End If
            If A = "VJc" Then
                B = 4.08
            End If
            If A = "VJb" Then
                B = 3.74
            End If
            If A = "VJa" Then
                B = 3.44
            End If
            If A = "VJZ" Then
                B = 3.16
            End If
            If A = "VJY" Then
                B = 2.92
            End If
            If A = "VJX" Then
                B = 2.7
            End If
            If A = "VJW" Then
                B = 2.49
            End If
            If A = "VJV" Then
                B = 2.3
            End If
            If A = "VJU" Then
                B = 2.13
            End If
            If A = "VJT" Then
                B = 1.99
            End If
            If A = "VJS" Then
                B = 1.86
            End If
            ' The VI group uses the same third characters as VJ, but every entry returns more.
            ' "VIÀ" gives 32.43 against 29.65 for "VJÀ", and "VIS" gives 2.05 against 1.86 for
            ' "VJS". For example, A = "VIp" returns 13.85.
            If A = "VIÀ" Then
                B = 32.43
            End If
            If A = "VIŸ" Then
                B = 30.71
            End If
            If A = "VIž" Then
                B = 29.02
            End If
            If A = "VIz" Then
                B = 27.38
            End If
            If A = "VIy" Then
                B = 25.8
            End If
            If A = "VIx" Then
                B = 24.23
            End If
            If A = "VIw" Then
                B = 22.75
            End If
            If A = "VIv" Then
                B = 21.28
            End If
            If A = "VIu" Then
                B = 19.89
            End If
            If A = "VIt" Then
                B = 18.55
            End If
            If A = "VIs" Then
                B = 17.27
            End If
            If A = "VIr" Then
                B = 16.07
            End If
            If A = "VIq" Then
                B = 14.93
            End If
            If A = "VIp" Then
                B = 13.85
            End If
            If A = "VIo" Then
                B = 12.82
            End If
            If A = "VIn" Then
                B = 11.83
            End If
            If A = "VIm" Then
                B = 10.9
            End If
            If A = "VIl" Then
                B = 10.01
            End If
            If A = "VIk" Then
                B = 9.19
            End If
            If A = "VIj" Then
                B = 8.42
            End If
            If A = "VIi" Then
                B = 7.71
            End If
            If A = "VIh" Then
                B = 7.04
            End If
            If A = "VIg" Then
                B = 6.43
            End If
            If A = "VIf" Then
                B = 5.88
            End If
            If A = "VIe" Then
                B = 5.37
            End If
            If A = "VId" Then
                B = 4.9
            End If
            If A = "VIc" Then
                B = 4.48
            End If
            If A = "VIb" Then
                B = 4.11
            End If
            If A = "VIa" Then
                B = 3.78
            End If
            If A = "VIZ" Then
                B = 3.48
            End If
            If A = "VIY" Then
                B = 3.21
            End If
            If A = "VIX" Then
                B = 2.96
            End If
            If A = "VIW" Then
                B = 2.74
            End If
            If A = "VIV" Then
                B = 2.53
            End If
            If A = "VIU" Then
                B = 2.35
            End If
            If A = "VIT" Then
                B = 2.19
            End If
            If A = "VIS" Then
                B = 2.05
            End If
            ' The QJ group runs from "QJÅ" at 31.57 down to "QJS" at 1.4. The step between its top
            ' two entries is 1.98 (31.57 to 29.59), while the next step is 1.56 (29.59 to 28.03).
            ' "QJp" returns 9.17.
            If A = "QJÅ" Then
                B = 31.57
            End If
            If A = "QJÄ" Then
                B = 29.59
            End If
            If A = "QJÃ" Then
                B = 28.03
            End If
            If A = "QJÂ" Then
                B = 26.51
            End If
            If A = "QJÁ" Then
                B = 25.03
            End If
            If A = "QJÀ" Then
                B = 23.59
            End If
            If A = "QJŸ" Then
                B = 22.23
            End If
            If A = "QJž" Then
                B = 20.89
            End If
            If A = "QJz" Then
                B = 19.6
            End If
            If A = "QJy" Then
                B = 18.35
            End If
            If A = "QJx" Then
                B = 17.12
            End If
            If A = "QJw" Then
                B = 15.92
            End If
            If A = "QJv" Then
                B = 14.77
            End If
            If A = "QJu" Then
                B = 13.69
            End If
            If A = "QJt" Then
                B = 12.66
            End If
            If A = "QJs" Then
                B = 11.69
            End If
            If A = "QJr" Then
                B = 10.79
            End If
            If A = "QJq" Then
                B = 9.96
            End If
            If A = "QJp" Then
                B = 9.17
            End If
            If A = "QJo" Then
                B = 8.44
            End If
            If A = "QJn" Then
                B = 7.74
            End If
            If A = "QJm" Then
                B = 7.09
            End If
            If A = "QJl" Then
                B = 6.47
            End If
            If A = "QJk" Then
                B = 5.9
            End If
            If A = "QJj" Then
                B = 5.38
            End If
            If A = "QJi" Then
                B = 4.89
            End If
            If A = "QJh" Then
                B = 4.46
            End If
            If A = "QJg" Then
                B = 4.06
            End If
            If A = "QJf" Then
                B = 3.72
            End If
            If A = "QJe" Then
                B = 3.4
            End If
            If A = "QJd" Then
                B = 3.1
            End If
            If A = "QJc" Then
                B = 2.84
            End If
            If A = "QJb" Then
                B = 2.6
            End If
            If A = "QJa" Then
                B = 2.38
            End If
            If A = "QJZ" Then
                B = 2.2
            End If
            If A = "QJY" Then
                B = 2.03
            End If
            If A = "QJX" Then
                B = 1.88
            End If
            If A = "QJW" Then
                B = 1.76
            End If
            If A = "QJV" Then
                B = 1.64
            End If
            If A = "QJU" Then
                B = 1.55
            End If
            If A = "QJT" Then
                B = 1.46
            End If
            If A = "QJS" Then
                B = 1.4
            End If
            ' The QI group runs from "QIÅ" at 34.02 down to "QIS" at 1.53. Each of its entries is
            ' above the QJ entry with the same third character: for example, "QIp" gives 10.07
            ' against 9.17 for "QJp".
            If A = "QIÅ" Then
                B = 34.02
            End If
            If A = "QIÄ" Then
                B = 32.31
            End If
            If A = "QIÃ" Then
                B = 30.61
            End If
            If A = "QIÂ" Then
                B = 28.97
            End If
            If A = "QIÁ" Then
                B = 27.37
            End If
            If A = "QIÀ" Then
                B = 25.8
            End If
            If A = "QIŸ" Then
                B = 24.32
            End If
            If A = "QIž" Then
                B = 22.87
            End If
            If A = "QIz" Then
                B = 21.46
            End If
            If A = "QIy" Then
                B = 20.1
            End If
            If A = "QIx" Then
                B = 18.75
            End If
            If A = "QIw" Then
                B = 17.45
            End If
            If A = "QIv" Then
                B = 16.19
            End If
            If A = "QIu" Then
                B = 15.01
            End If
            If A = "QIt" Then
                B = 13.89
            End If
            If A = "QIs" Then
                B = 12.83
            End If
            If A = "QIr" Then
                B = 11.84
            End If
            If A = "QIq" Then
                B = 10.93
            End If
            If A = "QIp" Then
                B = 10.07
            End If
            If A = "QIo" Then
                B = 9.26
            End If
            If A = "QIn" Then
                B = 8.5
            End If
            If A = "QIm" Then
                B = 7.78
            End If
            If A = "QIl" Then
                B = 7.11
            End If
            If A = "QIk" Then
                B = 6.48
            End If
            If A = "QIj" Then
                B = 5.91
            End If
            If A = "QIi" Then
                B = 5.38
            End If
            If A = "QIh" Then
                B = 4.9
            End If
            If A = "QIg" Then
                B = 4.47
            End If
            If A = "QIf" Then
                B = 4.09
            End If
            If A = "QIe" Then
                B = 3.73
            End If
            If A = "QId" Then
                B = 3.41
            End If
            If A = "QIc" Then
                B = 3.13
            End If
            If A = "QIb" Then
                B = 2.86
            End If
            If A = "QIa" Then
                B = 2.62
            End If
            If A = "QIZ" Then
                B = 2.41
            End If
            If A = "QIY" Then
                B = 2.23
            End If
            If A = "QIX" Then
                B = 2.07
            End If
            If A = "QIW" Then
                B = 1.93
            End If
            If A = "QIV" Then
                B = 1.81
            End If
            If A = "QIU" Then
                B = 1.7
            End If
            If A = "QIT" Then
                B = 1.61
            End If
            If A = "QIS" Then
                B = 1.53
            End If
            ' The MJ group runs from "MJÉ" at 28.71 down to "MJS" at 1.09. For example, A = "MJp"
            ' returns 6.53, and A = "MJm" returns exactly 5.0.
            If A = "MJÉ" Then
                B = 28.71
            End If
            If A = "MJÈ" Then
                B = 27.26
            End If
            If A = "MJÇ" Then
                B = 25.86
            End If
            If A = "MJÅ" Then
                B = 24.48
            End If
            If A = "MJÄ" Then
                B = 23.11
            End If
            If A = "MJÃ" Then
                B = 21.84
            End If
            If A = "MJÂ" Then
                B = 20.59
            End If
            If A = "MJÁ" Then
                B = 19.36
            End If
            If A = "MJÀ" Then
                B = 18.17
            End If
            If A = "MJŸ" Then
                B = 17.0
            End If
            If A = "MJž" Then
                B = 15.87
            End If
            If A = "MJz" Then
                B = 14.79
            End If
            If A = "MJy" Then
                B = 13.77
            End If
            If A = "MJx" Then
                B = 12.76
            End If
            If A = "MJw" Then
                B = 11.79
            End If
            If A = "MJv" Then
                B = 10.86
            End If
            If A = "MJu" Then
                B = 10.86
            End If
            If A = "MJt" Then
                B = 9.19
            End If
            If A = "MJs" Then
                B = 8.44
            End If
            If A = "MJr" Then
                B = 7.76
            End If
            If A = "MJq" Then
                B = 7.13
            End If
            If A = "MJp" Then
                B = 6.53
            End If
            If A = "MJo" Then
                B = 5.99
            End If
            If A = "MJn" Then
                B = 5.48
            End If
            If A = "MJm" Then
                B = 5.0
            End If
            If A = "MJl" Then
                B = 4.55
            End If
            If A = "MJk" Then
                B = 4.15
            End If
            If A = "MJj" Then
                B = 3.79
            End If
            If A = "MJi" Then
                B = 3.46
            End If
            If A = "MJh" Then
                B = 3.15
            End If
            If A = "MJg" Then
                B = 2.87
            End If
            If A = "MJf" Then
                B = 2.61
            End If
            If A = "MJe" Then
                B = 2.37
            End If
            If A = "MJd" Then
                B = 2.16
            End If
            If A = "MJc" Then
                B = 1.98
            End If
            If A = "MJb" Then
                B = 1.82
            End If
            If A = "MJa" Then
                B = 1.68
            End If
            If A = "MJZ" Then
                B = 1.57
            End If
            If A = "MJY" Then
                B = 1.47
            End If
            If A = "MJX" Then
                B = 1.39
            End If
            If A = "MJW" Then
                B = 1.31
            End If
            If A = "MJV" Then
                B = 1.24
            End If
            If A = "MJU" Then
                B = 1.18
            End If
            If A = "MJT" Then
                B = 1.13
            End If
            If A = "MJS" Then
                B = 1.09
            End If
            ' The MI group starts lower in the third-character order than MJ, at "MIÃ" rather than
            ' "É". Where the two overlap, MI returns more: "MIÃ" gives 23.85 against 21.84 for
            ' "MJÃ", and "MIp" 7.17 against 6.53. It ends at "MIS" with 1.2.
            If A = "MIÃ" Then
                B = 23.85
            End If
            If A = "MIÂ" Then
                B = 22.5
            End If
            If A = "MIÁ" Then
                B = 21.17
            End If
            If A = "MIÀ" Then
                B = 19.87
            End If
            If A = "MIŸ" Then
                B = 18.6
            End If
            If A = "MIž" Then
                B = 17.37
            End If
            If A = "MIz" Then
                B = 16.19
            End If
            If A = "MIy" Then
                B = 15.08
            End If
            If A = "MIx" Then
                B = 13.98
            End If
            If A = "MIw" Then
                B = 12.92
            End If
            If A = "MIv" Then
                B = 11.9
            End If
            If A = "MIu" Then
                B = 10.96
            End If
            If A = "MIt" Then
                B = 10.09
            End If
            If A = "MIs" Then
                B = 9.27
            End If
            If A = "MIr" Then
                B = 8.52
            End If
            If A = "MIq" Then
                B = 7.83
            End If
            If A = "MIp" Then
                B = 7.17
            End If
            If A = "MIo" Then
                B = 6.58
            End If
            If A = "MIn" Then
                B = 6.02
            End If
            If A = "MIm" Then
                B = 5.49
            End If
            If A = "MIl" Then
                B = 5.0
            End If
            If A = "MIk" Then
                B = 4.56
            End If
            If A = "MIj" Then
                B = 4.16
            End If
            If A = "MIi" Then
                B = 3.8
            End If
            If A = "MIh" Then
                B = 3.46
            End If
            If A = "MIg" Then
                B = 3.15
            End If
            If A = "MIf" Then
                B = 2.87
            End If
            If A = "MIe" Then
                B = 2.6
            End If
            If A = "MId" Then
                B = 2.38
            End If
            If A = "MIc" Then
                B = 2.17
            End If
            If A = "MIb" Then
                B = 2.0
            End If
            If A = "MIa" Then
                B = 1.85
            End If
            If A = "MIZ" Then
                B = 1.72
            End If
            If A = "MIY" Then
                B = 1.62
            End If
            If A = "MIX" Then
                B = 1.52
            End If
            If A = "MIW" Then
                B = 1.44
            End If
            If A = "MIV" Then
                B = 1.37
            End If
            If A = "MIU" Then
                B = 1.3
            End If
            If A = "MIT" Then
                B = 1.25
            End If
            If A = "MIS" Then
                B = 1.2
            End If
            ' The ZQ group runs from "ZQy" at 19.38 down to "ZQS" at 1.62. For example, A = "ZQt"
            ' returns 14.08, and A = "ZQa" returns 3.04.
            If A = "ZQy" Then
                B = 19.38
            End If
            If A = "ZQx" Then
                B = 18.25
            End If
            If A = "ZQw" Then
                B = 17.15
            End If
            If A = "ZQv" Then
                B = 16.07
            End If
            If A = "ZQu" Then
                B = 15.05
            End If
            If A = "ZQt" Then
                B = 14.08
            End If
            If A = "ZQs" Then
                B = 13.17
            End If
            If A = "ZQr" Then
                B = 12.3
            End If
            If A = "ZQq" Then
                B = 11.48
            End If
            If A = "ZQp" Then
                B = 10.68
            End If
            If A = "ZQo" Then
                B = 9.93
            End If
            If A = "ZQn" Then
                B = 9.2
            End If
            If A = "ZQm" Then
                B = 8.52
            End If
            If A = "ZQl" Then
                B = 7.86
            End If
            If A = "ZQk" Then
                B = 7.25
            End If
            If A = "ZQj" Then
                B = 6.67
            End If
            If A = "ZQi" Then
                B = 6.12
            End If
            If A = "ZQh" Then
                B = 5.62
            End If
            If A = "ZQg" Then
                B = 5.15
            End If
            If A = "ZQf" Then
                B = 4.72
            End If
            If A = "ZQe" Then
                B = 4.32
            End If
            If A = "ZQd" Then
                B = 3.96
            End If
            If A = "ZQc" Then
                B = 3.62
            End If
            If A = "ZQb" Then
                B = 3.32
            End If
            If A = "ZQa" Then
                B = 3.04
            End If
            ' Below "ZQZ" (2.79), ZQ's uppercase entries fall in steps that narrow from 0.22 to
            ' 0.12, ending with 1.74 for "ZQT" and 1.62 for "ZQS".
            If A = "ZQZ" Then
                B = 2.79
            End If
            If A = "ZQY" Then
                B = 2.57
            End If
            If A = "ZQX" Then
                B = 2.37
            End If
            If A = "ZQW" Then
                B = 2.19
            End If
            If A = "ZQV" Then
                B = 2.02
            End If
            If A = "ZQU" Then
                B = 1.87
            End If
            If A = "ZQT" Then
                B = 1.74
            End If
            If A = "ZQS" Then
                B = 1.62
            End If
            ' The VP group runs from "VPÀ" at 22.14 down to "VPS" at 1.34. For example, A = "VPy"
            ' returns 17.42 and A = "VPp" returns 9.18.
            If A = "VPÀ" Then
                B = 22.14
            End If
            If A = "VPŸ" Then
                B = 20.91
            End If
            If A = "VPž" Then
                B = 19.7
            End If
            If A = "VPz" Then
                B = 18.53
            End If
            If A = "VPy" Then
                B = 17.42
            End If
            If A = "VPx" Then
                B = 16.32
            End If
            If A = "VPw" Then
                B = 15.28
            End If
            If A = "VPv" Then
                B = 14.27
            End If
            If A = "VPu" Then
                B = 13.31
            End If
            If A = "VPt" Then
                B = 12.39
            End If
            If A = "VPs" Then
                B = 11.51
            End If
            If A = "VPr" Then
                B = 10.68
            End If
            If A = "VPq" Then
                B = 9.91
            End If
            If A = "VPp" Then
                B = 9.18
            End If
            If A = "VPo" Then
                B = 8.48
            End If
            If A = "VPn" Then
                B = 7.82
            End If
            If A = "VPm" Then
                B = 7.19
            End If
            If A = "VPl" Then
                B = 6.6
            End If
            If A = "VPk" Then
                B = 6.05
            End If
            If A = "VPj" Then
                B = 5.54
            End If
            If A = "VPi" Then
                B = 5.07
            End If
            If A = "VPh" Then
                B = 4.63
            End If
            If A = "VPg" Then
                B = 4.22
            End If
            If A = "VPf" Then
                B = 3.86
            End If
            If A = "VPe" Then
                B = 3.52
            End If
            If A = "VPd" Then
                B = 3.21
            End If
            If A = "VPc" Then
                B = 2.94
            End If
            If A = "VPb" Then
                B = 2.69
            End If
            If A = "VPa" Then
                B = 2.47
            End If
            If A = "VPZ" Then
                B = 2.28
            End If
            If A = "VPY" Then
                B = 2.1
            End If
            If A = "VPX" Then
                B = 1.94
            End If
            If A = "VPW" Then
                B = 1.79
            End If
            If A = "VPV" Then
                B = 1.65
            End If
            If A = "VPU" Then
                B = 1.53
            End If
            If A = "VPT" Then
                B = 1.43
            End If
            If A = "VPS" Then
                B = 1.34
            End If
            ' The QK group runs from "QKÅ" at 30.09 down to "QKS" at 1.33. Together with QI and
            ' QJ, it gives three values for each third character, always in the order QI, then QJ,
            ' then QK. For example, the "Å" keys give 34.02, 31.57 and 30.09, and the "S" keys
            ' give 1.53, 1.4 and 1.33.
            If A = "QKÅ" Then
                B = 30.09
            End If
            If A = "QKÄ" Then
                B = 28.54
            End If
            If A = "QKÃ" Then
                B = 27.02
            End If
            If A = "QKÂ" Then
                B = 25.55
            End If
            If A = "QKÁ" Then
                B = 24.11
            End If
            If A = "QKÀ" Then
                B = 22.7
            End If
            If A = "QKŸ" Then
                B = 21.39
            End If
            If A = "QKž" Then
                B = 20.09
            End If
            If A = "QKz" Then
                B = 18.84
            End If
            If A = "QKy" Then
                B = 17.63
            End If
            If A = "QKx" Then
                B = 16.43
            End If
            If A = "QKw" Then
                B = 15.28
            End If
            If A = "QKv" Then
                B = 14.17
            End If
            If A = "QKu" Then
                B = 13.13
            End If
            If A = "QKt" Then
                B = 12.14
            End If
            If A = "QKs" Then
                B = 11.21
            End If
            If A = "QKr" Then
                B = 10.34
            End If
            If A = "QKq" Then
                B = 9.54
            End If
            If A = "QKp" Then
                B = 8.78
            End If
            If A = "QKo" Then
                B = 8.08
            End If
            If A = "QKn" Then
                B = 7.41
            End If
            If A = "QKm" Then
                B = 6.78
            End If
            If A = "QKl" Then
                B = 6.19
            End If
            If A = "QKk" Then
                B = 5.65
            End If
            If A = "QKj" Then
                B = 5.14
            End If
            If A = "QKi" Then
                B = 4.68
            End If
            If A = "QKh" Then
                B = 4.26
            End If
            If A = "QKg" Then
                B = 3.89
            End If
            If A = "QKf" Then
                B = 3.56
            End If
            If A = "QKe" Then
                B = 3.25
            End If
            If A = "QKd" Then
                B = 2.97
            End If
            If A = "QKc" Then
                B = 2.72
            End If
            If A = "QKb" Then
                B = 2.49
            End If
            If A = "QKa" Then
                B = 2.28
            End If
            If A = "QKZ" Then
                B = 2.1
            End If
            If A = "QKY" Then
                B = 1.94
            End If
            If A = "QKX" Then
                B = 1.8
            End If
            If A = "QKW" Then
                B = 1.68
            End If
            If A = "QKV" Then
                B = 1.57
            End If
            If A = "QKU" Then
                B = 1.48
            End If
            If A = "QKT" Then
                B = 1.4
            End If
            If A = "QKS" Then
                B = 1.33
            End If
            ' The ZU group is shorter than ZQ, running from "ZUt" at 12.42 down to "ZUS" at 1.41.
            ' At the same third character it returns less than ZQ: "ZUt" gives 12.42 against 14.08
            ' for "ZQt".
            If A = "ZUt" Then
                B = 12.42
            End If
            If A = "ZUs" Then
                B = 11.61
            End If
            If A = "ZUr" Then
                B = 10.83
            End If
            If A = "ZUq" Then
                B = 10.1
            End If
            If A = "ZUp" Then
                B = 9.39
            End If
            If A = "ZUo" Then
                B = 8.72
            End If
            If A = "ZUn" Then
                B = 8.08
            End If
            If A = "ZUm" Then
                B = 7.47
            End If
            If A = "ZUl" Then
                B = 6.89
            End If
            If A = "ZUk" Then
                B = 6.34
            End If
            If A = "ZUj" Then
                B = 5.83
            End If
            If A = "ZUi" Then
                B = 5.36
            End If
            If A = "ZUh" Then
                B = 4.91
            End If
            If A = "ZUg" Then
                B = 4.5
            End If
            If A = "ZUf" Then
                B = 4.12
            End If
            If A = "ZUe" Then
                B = 3.77
            End If
            If A = "ZUd" Then
                B = 3.45
            End If
            If A = "ZUc" Then
                B = 3.16
            End If
            If A = "ZUb" Then
                B = 2.89
            End If
            If A = "ZUa" Then
                B = 2.65
            End If
            If A = "ZUZ" Then
                B = 2.43
            End If
            If A = "ZUY" Then
                B = 2.24
            End If
            If A = "ZUX" Then
                B = 2.06
            End If
            If A = "ZUW" Then
                B = 1.91
            End If
            If A = "ZUV" Then
                B = 1.76
            End If
            If A = "ZUU" Then
                B = 1.63
            End If
            If A = "ZUT" Then
                B = 1.51
            End If
            If A = "ZUS" Then
                B = 1.41
            End If
            ' The UP group runs from "UPy" at 16.67 down to "UPS" at 1.26, just below the VP
            ' group's 17.42 for "VPy". For example, A = "UPd" returns exactly 3.0.
            If A = "UPy" Then
                B = 16.67
            End If
            If A = "UPx" Then
                B = 15.63
            End If
            If A = "UPw" Then
                B = 14.61
            End If
            If A = "UPv" Then
                B = 13.62
            End If
            If A = "UPu" Then
                B = 12.67
            End If
            If A = "UPt" Then
                B = 11.78
            End If
            If A = "UPs" Then
                B = 10.93
            End If
            If A = "UPr" Then
                B = 10.13
            End If
            If A = "UPq" Then
                B = 9.39
            End If
            If A = "UPp" Then
                B = 8.68
            End If
            If A = "UPo" Then
                B = 8.01
            End If
            If A = "UPn" Then
                B = 7.37
            End If
            If A = "UPm" Then
                B = 6.77
            End If
            If A = "UPl" Then
                B = 6.21
            End If
            If A = "UPk" Then
                B = 5.68
            End If
            If A = "UPj" Then
                B = 5.2
            End If
            If A = "UPi" Then
                B = 4.75
            End If
            If A = "UPh" Then
                B = 4.33
            End If
            If A = "UPg" Then
                B = 3.95
            End If
            If A = "UPf" Then
                B = 3.6
            End If
            If A = "UPe" Then
                B = 3.28
            End If
            If A = "UPd" Then
                B = 3.0
            End If
            If A = "UPc" Then
                B = 2.74
            End If
            If A = "UPb" Then
                B = 2.52
            End If
            If A = "UPa" Then
                B = 2.31
            End If
            If A = "UPZ" Then
                B = 2.13
            End If
            If A = "UPY" Then
                B = 1.96
            End If
            If A = "UPX" Then
                B = 1.81
            End If
            If A = "UPW" Then
                B = 1.67
            End If
            If A = "UPV" Then
                B = 1.55
            End If
            If A = "UPU" Then
                B = 1.44
            End If
            If A = "UPT" Then
                B = 1.34
            End If
            If A = "UPS" Then
                B = 1.26
            End If
            ' The jj group is the lowest-topped lowercase group, running from "jjo" at 9.74 to
            ' "jjS" at 1.81. The "S" keys across the lowercase groups go 1.81 here, 1.75 for ii,
            ' 1.68 for hh, 1.62 for gg and 1.56 for ff.
            If A = "jjo" Then
                B = 9.74
            End If
            If A = "jjn" Then
                B = 9.12
            End If
            If A = "jjm" Then
                B = 8.51
            End If
            If A = "jjl" Then
                B = 7.94
            End If
            If A = "jjk" Then
                B = 7.39
            End If
            If A = "jjj" Then
                B = 6.87
            End If
            If A = "jji" Then
                B = 6.39
            End If
            If A = "jjh" Then
                B = 5.93
            End If
            If A = "jjg" Then
                B = 5.5
            End If
            If A = "jjf" Then
                B = 5.1
            End If
            If A = "jje" Then
                B = 4.71
            End If
            If A = "jjd" Then
                B = 4.36
            End If
            If A = "jjc" Then
                B = 4.03
            End If
            If A = "jjb" Then
                B = 3.72
            End If
            If A = "jja" Then
                B = 3.43
            End If
            If A = "jjZ" Then
                B = 3.17
            End If
            If A = "jjY" Then
                B = 2.92
            End If
            If A = "jjX" Then
                B = 2.7
            End If
            If A = "jjW" Then
                B = 2.49
            End If
            If A = "jjV" Then
                B = 2.29
            End If
            If A = "jjU" Then
                B = 2.12
            End If
            If A = "jjT" Then
                B = 1.96
            End If
            If A = "jjS" Then
                B = 1.81
            End If
            ' The ii group runs from "iip" at 10.23 down to "iiS" at 1.75. Its top key is one
            ' character above jj's "jjo". For example, A = "iii" returns 6.24.
            If A = "iip" Then
                B = 10.23
            End If
            If A = "iio" Then
                B = 9.57
            End If
            If A = "iin" Then
                B = 8.95
            End If
            If A = "iim" Then
                B = 8.35
            End If
            If A = "iil" Then
                B = 7.78
            End If
            If A = "iik" Then
                B = 7.23
            End If
            If A = "iij" Then
                B = 6.72
            End If
            If A = "iii" Then
                B = 6.24
            End If
            If A = "iih" Then
                B = 5.79
            End If
            If A = "iig" Then
                B = 5.36
            End If
            If A = "iif" Then
                B = 4.96
            End If
            If A = "iie" Then
                B = 4.58
            End If
            If A = "iid" Then
                B = 4.23
            End If
            If A = "iic" Then
                B = 3.9
            End If
            If A = "iib" Then
                B = 3.6
            End If
            If A = "iia" Then
                B = 3.32
            End If
            If A = "iiZ" Then
                B = 3.06
            End If
            If A = "iiY" Then
                B = 2.82
            End If
            If A = "iiX" Then
                B = 2.6
            End If
            If A = "iiW" Then
                B = 2.4
            End If
            If A = "iiV" Then
                B = 2.21
            End If
            If A = "iiU" Then
                B = 2.04
            End If
            If A = "iiT" Then
                B = 1.88
            End If
            If A = "iiS" Then
                B = 1.75
            End If
            ' The hh group runs from "hhq" at 10.73 down to "hhS" at 1.68. For example, A = "hhp"
            ' returns 10.05, between 10.23 for "iip" and 9.86 for "ggp".
            If A = "hhq" Then
                B = 10.73
            End If
            If A = "hhp" Then
                B = 10.05
            End If
            If A = "hho" Then
                B = 9.4
            End If
            If A = "hhn" Then
                B = 8.78
            End If
            If A = "hhm" Then
                B = 8.18
            End If
            If A = "hhl" Then
                B = 7.61
            End If
            If A = "hhk" Then
                B = 7.08
            End If
            If A = "hhj" Then
                B = 6.57
            End If
            If A = "hhi" Then
                B = 6.09
            End If
            If A = "hhh" Then
                B = 5.64
            End If
            If A = "hhg" Then
                B = 5.22
            End If
            If A = "hhf" Then
                B = 4.82
            End If
            If A = "hhe" Then
                B = 4.45
            End If
            If A = "hhd" Then
                B = 4.1
            End If
            If A = "hhc" Then
                B = 3.78
            End If
            If A = "hhb" Then
                B = 3.48
            End If
            If A = "hha" Then
                B = 3.21
            End If
            If A = "hhZ" Then
                B = 2.95
            End If
            If A = "hhY" Then
                B = 2.72
            End If
            If A = "hhX" Then
                B = 2.51
            End If
            If A = "hhW" Then
                B = 2.31
            End If
            If A = "hhV" Then
                B = 2.13
            End If
            If A = "hhU" Then
                B = 1.96
            End If
            If A = "hhT" Then
                B = 1.82
            End If
            If A = "hhS" Then
                B = 1.68
            End If
            ' These two gg keys complete the gg group above "ggp", giving 11.25 for "ggr" and
            ' 10.55 for "ggq". The group's top values therefore run 9.74, 10.23, 10.73, 11.25
            ' across jj, ii, hh and gg. Being last in the chain, these are the final tests every
            ' call passes through before the Return.
            If A = "ggr" Then
                B = 11.25
            End If
            If A = "ggq" Then
                B = 10.55
            End If
            ' B is returned unchanged after all the tests. A matching key yields its listed value.
            ' With no match, nothing here assigned B, so the result is whatever B held when the
            ' function was entered.
            Return B

        End Function

    End Class

End Module
