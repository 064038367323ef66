' Maps a short text code to a fixed Double rate by exact string comparison against a table
' hard-coded in Plan861_4, a Shared function of the partial class CTPRateTables inside the partial
' module CTPrate. A caller passes one code and gets back one number, with no instance needed.
' Apart from the variable B that it writes, the function keeps no state. Every code is a capital
' letter from K to Z, then F, then a third character taken from one ordered run of letters and
' accented characters. Groups later in the alphabet stop earlier in that run, so fewer third
' characters are valid for Z than for K.
Partial Module CTPrate
    Partial Class CTPRateTables

        ''' <summary>
        ''' The result comes from a chain of independent If statements rather than Select Case or
        ''' ElseIf, so every comparison runs on every call, even after a match. Each code appears
        ''' once, so exactly one line can set B. If a duplicate code were added lower down, the
        ''' later line would silently win. Nothing resets B before the checks, so a code that
        ''' matches no line returns whatever B held when the comparisons began.
        ''' </summary>
        Public Shared Function Plan861_4(ByVal A As String) As Double
            ' The = comparison follows the project's Option Compare setting. Under the default
            ' binary compare it is exact and case-sensitive, so "kFo", or "KFo" with a trailing
            ' space, matches no line. A Nothing argument compares equal to an empty string in
            ' Visual Basic and so also matches nothing. Example: "KFo" sets B to 160.4, the lowest
            ' value in the K group.
            If A = "KFo" Then B = 160.4
            If A = "KFp" Then B = 160.6
            If A = "KFq" Then B = 160.85
            If A = "KFr" Then B = 161.1
            If A = "KFs" Then B = 161.45
            If A = "KFt" Then B = 161.8
            If A = "KFu" Then B = 162.25
            If A = "KFv" Then B = 162.7
            If A = "KFw" Then B = 163.25
            If A = "KFx" Then B = 163.9
            If A = "KFy" Then B = 164.55
            If A = "KFz" Then B = 165.3
            If A = "KFž" Then B = 166.05
            If A = "KFŸ" Then B = 166.9
            If A = "KFÀ" Then B = 167.8
            If A = "KFÁ" Then B = 168.75
            If A = "KFÂ" Then B = 169.75
            If A = "KFÃ" Then B = 170.8
            If A = "KFÄ" Then B = 171.95
            If A = "KFÅ" Then B = 173.2
            ' The third-character run goes from Å straight to Ç, so a code such as "KFÆ" matches
            ' no line in any group.
            If A = "KFÇ" Then B = 174.65
            If A = "KFÈ" Then B = 176.2
            If A = "KFÉ" Then B = 178
            If A = "KFÊ" Then B = 180.1
            If A = "KFË" Then B = 182.55
            ' Within the K group, values rise slowly at first and steeply near the end. "KFo" to
            ' "KFp" adds only 0.2, while "KFË" to "KFÌ" adds 2.9, from 182.55 to 185.45.
            If A = "KFÌ" Then B = 185.45
            ' The L group uses the same 26 third characters as K, from o to Ì, but each value is
            ' lower. "LFo" gives 153.35 against 160.4 for "KFo", and "LFÌ" gives 179.1 against
            ' 185.45 for "KFÌ".
            If A = "LFo" Then B = 153.35
            If A = "LFp" Then B = 153.55
            If A = "LFq" Then B = 153.8
            If A = "LFr" Then B = 154.1
            If A = "LFs" Then B = 154.4
            If A = "LFt" Then B = 154.8
            If A = "LFu" Then B = 155.2
            If A = "LFv" Then B = 155.7
            If A = "LFw" Then B = 156.25
            If A = "LFx" Then B = 156.85
            If A = "LFy" Then B = 157.5
            If A = "LFz" Then B = 158.25
            If A = "LFž" Then B = 159
            If A = "LFŸ" Then B = 159.85
            If A = "LFÀ" Then B = 160.75
            If A = "LFÁ" Then B = 161.7
            If A = "LFÂ" Then B = 162.7
            If A = "LFÃ" Then B = 163.8
            If A = "LFÄ" Then B = 164.95
            If A = "LFÅ" Then B = 166.25
            If A = "LFÇ" Then B = 167.7
            If A = "LFÈ" Then B = 169.35
            If A = "LFÉ" Then B = 171.25
            If A = "LFÊ" Then B = 173.4
            If A = "LFË" Then B = 176
            If A = "LFÌ" Then B = 179.1
            ' The M group also runs from o to Ì and continues the fall between groups at the first
            ' entry: "MFo" is 146.7, below "LFo" at 153.35.
            If A = "MFo" Then B = 146.7
            If A = "MFp" Then B = 146.95
            If A = "MFq" Then B = 147.15
            If A = "MFr" Then B = 147.45
            If A = "MFs" Then B = 147.75
            If A = "MFt" Then B = 148.1
            If A = "MFu" Then B = 148.55
            If A = "MFv" Then B = 149
            If A = "MFw" Then B = 149.55
            If A = "MFx" Then B = 150.15
            If A = "MFy" Then B = 150.8
            If A = "MFz" Then B = 151.5
            If A = "MFž" Then B = 152.3
            If A = "MFŸ" Then B = 153.15
            If A = "MFÀ" Then B = 154
            If A = "MFÁ" Then B = 154.95
            If A = "MFÂ" Then B = 155.95
            If A = "MFÃ" Then B = 157.05
            If A = "MFÄ" Then B = 158.25
            If A = "MFÅ" Then B = 159.55
            If A = "MFÇ" Then B = 161.05
            If A = "MFÈ" Then B = 162.75
            If A = "MFÉ" Then B = 164.7
            If A = "MFÊ" Then B = 167
            If A = "MFË" Then B = 169.7
            If A = "MFÌ" Then B = 172.95
            ' Values repeat across groups, so a rate does not identify its code. "NFŸ" here yields
            ' 146.7, the same as "MFo" above.
            If A = "NFo" Then B = 140.55
            If A = "NFp" Then B = 140.75
            If A = "NFq" Then B = 141
            If A = "NFr" Then B = 141.25
            If A = "NFs" Then B = 141.55
            If A = "NFt" Then B = 141.9
            If A = "NFu" Then B = 142.25
            If A = "NFv" Then B = 142.7
            If A = "NFw" Then B = 143.2
            If A = "NFx" Then B = 143.75
            If A = "NFy" Then B = 144.4
            If A = "NFz" Then B = 145.1
            If A = "NFž" Then B = 145.9
            If A = "NFŸ" Then B = 146.7
            If A = "NFÀ" Then B = 147.6
            If A = "NFÁ" Then B = 148.5
            If A = "NFÂ" Then B = 149.55
            If A = "NFÃ" Then B = 150.6
            If A = "NFÄ" Then B = 151.8
            If A = "NFÅ" Then B = 153.15
            If A = "NFÇ" Then B = 154.65
            If A = "NFÈ" Then B = 156.35
            If A = "NFÉ" Then B = 158.4
            If A = "NFÊ" Then B = 160.75
            If A = "NFË" Then B = 163.6
            If A = "NFÌ" Then B = 167
            ' The O group spans 134.95 for "OFo" to 161.25 for "OFÌ". Its last step, from 157.65
            ' to 161.25, is 3.6, larger than any step near the start of the group.
            If A = "OFo" Then B = 134.95
            If A = "OFp" Then B = 135.15
            If A = "OFq" Then B = 135.4
            If A = "OFr" Then B = 135.7
            If A = "OFs" Then B = 136.05
            If A = "OFt" Then B = 136.4
            If A = "OFu" Then B = 136.85
            If A = "OFv" Then B = 137.3
            If A = "OFw" Then B = 137.8
            If A = "OFx" Then B = 138.35
            If A = "OFy" Then B = 138.95
            If A = "OFz" Then B = 139.6
            If A = "OFž" Then B = 140.3
            If A = "OFŸ" Then B = 141
            If A = "OFÀ" Then B = 141.7
            If A = "OFÁ" Then B = 142.45
            If A = "OFÂ" Then B = 143.35
            If A = "OFÃ" Then B = 144.45
            If A = "OFÄ" Then B = 145.65
            If A = "OFÅ" Then B = 146.95
            If A = "OFÇ" Then B = 148.5
            If A = "OFÈ" Then B = 150.25
            If A = "OFÉ" Then B = 152.3
            If A = "OFÊ" Then B = 154.7
            If A = "OFË" Then B = 157.65
            If A = "OFÌ" Then B = 161.25
            ' The P group is the last one that reaches the third character Ì. "PFÌ" returns
            ' 155.65, while a code like "QFÌ" matches nothing.
            If A = "PFo" Then B = 129.65
            If A = "PFp" Then B = 129.9
            If A = "PFq" Then B = 130.2
            If A = "PFr" Then B = 130.55
            If A = "PFs" Then B = 130.9
            If A = "PFt" Then B = 131.3
            If A = "PFu" Then B = 131.8
            If A = "PFv" Then B = 132.3
            If A = "PFw" Then B = 132.85
            If A = "PFx" Then B = 133.45
            If A = "PFy" Then B = 134.1
            If A = "PFz" Then B = 134.8
            If A = "PFž" Then B = 135.5
            If A = "PFŸ" Then B = 136.25
            If A = "PFÀ" Then B = 137.05
            If A = "PFÁ" Then B = 137.85
            If A = "PFÂ" Then B = 138.7
            If A = "PFÃ" Then B = 139.6
            If A = "PFÄ" Then B = 140.55
            If A = "PFÅ" Then B = 141.55
            If A = "PFÇ" Then B = 142.65
            If A = "PFÈ" Then B = 144.3
            If A = "PFÉ" Then B = 146.4
            If A = "PFÊ" Then B = 148.85
            If A = "PFË" Then B = 151.9
            If A = "PFÌ" Then B = 155.65
            ' From Q onward, each group ends one character earlier in the run: Q at Ë, R at Ê, S
            ' at É, T at È, U at Ç, V at Å, W at Ä, X at Ã, Y at Â and Z at Á. That gives 25 codes
            ' for Q, falling to 16 codes for Z.
            If A = "QFo" Then B = 124.95
            If A = "QFp" Then B = 125.25
            If A = "QFq" Then B = 125.55
            If A = "QFr" Then B = 125.95
            If A = "QFs" Then B = 126.35
            If A = "QFt" Then B = 126.8
            If A = "QFu" Then B = 127.3
            If A = "QFv" Then B = 127.85
            If A = "QFw" Then B = 128.45
            If A = "QFx" Then B = 129.1
            If A = "QFy" Then B = 129.8
            If A = "QFz" Then B = 130.5
            If A = "QFž" Then B = 131.3
            If A = "QFŸ" Then B = 132.1
            If A = "QFÀ" Then B = 132.95
            If A = "QFÁ" Then B = 133.85
            If A = "QFÂ" Then B = 134.75
            If A = "QFÃ" Then B = 135.7
            If A = "QFÄ" Then B = 136.75
            If A = "QFÅ" Then B = 137.85
            If A = "QFÇ" Then B = 139
            If A = "QFÈ" Then B = 140.3
            If A = "QFÉ" Then B = 141.7
            If A = "QFÊ" Then B = 143.45
            ' "QFË" at 146.6 closes the Q group with a jump of 3.15 from "QFÊ" at 143.45.
            If A = "QFË" Then B = 146.6
            ' The R group starts at 120.55 and stops at "RFÊ", 140.3. "RFË" and "RFÌ" are not
            ' listed and leave B unchanged.
            If A = "RFo" Then B = 120.55
            If A = "RFp" Then B = 120.85
            If A = "RFq" Then B = 121.25
            If A = "RFr" Then B = 121.6
            If A = "RFs" Then B = 122.05
            If A = "RFt" Then B = 122.55
            If A = "RFu" Then B = 123.1
            If A = "RFv" Then B = 123.7
            If A = "RFw" Then B = 124.35
            If A = "RFx" Then B = 125.05
            If A = "RFy" Then B = 125.75
            If A = "RFz" Then B = 126.55
            If A = "RFž" Then B = 127.4
            If A = "RFŸ" Then B = 128.25
            If A = "RFÀ" Then B = 129.15
            If A = "RFÁ" Then B = 130.1
            If A = "RFÂ" Then B = 131.1
            If A = "RFÃ" Then B = 132.15
            If A = "RFÄ" Then B = 133.25
            If A = "RFÅ" Then B = 134.45
            If A = "RFÇ" Then B = 135.7
            If A = "RFÈ" Then B = 137.1
            If A = "RFÉ" Then B = 138.6
            If A = "RFÊ" Then B = 140.3
            ' The S group runs from 116.45 for "SFo" to 135.9 for "SFÉ". A rise of 19.45 across
            ' its 23 codes.
            If A = "SFo" Then B = 116.45
            If A = "SFp" Then B = 116.8
            If A = "SFq" Then B = 117.15
            If A = "SFr" Then B = 117.6
            If A = "SFs" Then B = 118.1
            If A = "SFt" Then B = 118.6
            If A = "SFu" Then B = 119.2
            If A = "SFv" Then B = 119.85
            If A = "SFw" Then B = 120.5
            If A = "SFx" Then B = 121.25
            If A = "SFy" Then B = 122.05
            If A = "SFz" Then B = 122.9
            If A = "SFž" Then B = 123.8
            If A = "SFŸ" Then B = 124.7
            If A = "SFÀ" Then B = 125.7
            If A = "SFÁ" Then B = 126.7
            If A = "SFÂ" Then B = 127.8
            If A = "SFÃ" Then B = 128.9
            If A = "SFÄ" Then B = 130.1
            If A = "SFÅ" Then B = 131.4
            If A = "SFÇ" Then B = 132.75
            If A = "SFÈ" Then B = 134.25
            If A = "SFÉ" Then B = 135.9
            ' The T group's last code is "TFÈ", 131.7. Asking for "TFÉ" returns the earlier B
            ' rather than a T rate.
            If A = "TFo" Then B = 112.6
            If A = "TFp" Then B = 112.95
            If A = "TFq" Then B = 113.4
            If A = "TFr" Then B = 113.85
            If A = "TFs" Then B = 114.35
            If A = "TFt" Then B = 114.95
            If A = "TFu" Then B = 115.55
            If A = "TFv" Then B = 116.25
            If A = "TFw" Then B = 117
            If A = "TFx" Then B = 117.8
            If A = "TFy" Then B = 118.65
            If A = "TFz" Then B = 119.55
            If A = "TFž" Then B = 120.45
            If A = "TFŸ" Then B = 121.45
            If A = "TFÀ" Then B = 122.5
            If A = "TFÁ" Then B = 123.6
            If A = "TFÂ" Then B = 124.75
            If A = "TFÃ" Then B = 125.95
            If A = "TFÄ" Then B = 127.25
            If A = "TFÅ" Then B = 128.6
            If A = "TFÇ" Then B = 130.1
            If A = "TFÈ" Then B = 131.7
            ' "UFo" is written as 109 but is still assigned to B as a Double. The group ends at
            ' "UFÇ", 127.75.
            If A = "UFo" Then B = 109
            If A = "UFp" Then B = 109.4
            If A = "UFq" Then B = 109.85
            If A = "UFr" Then B = 110.35
            If A = "UFs" Then B = 110.9
            If A = "UFt" Then B = 111.55
            If A = "UFu" Then B = 112.2
            If A = "UFv" Then B = 112.95
            If A = "UFw" Then B = 113.7
            If A = "UFx" Then B = 114.55
            If A = "UFy" Then B = 115.45
            If A = "UFz" Then B = 116.4
            If A = "UFž" Then B = 117.4
            If A = "UFŸ" Then B = 118.5
            If A = "UFÀ" Then B = 119.6
            If A = "UFÁ" Then B = 120.75
            If A = "UFÂ" Then B = 122
            If A = "UFÃ" Then B = 123.3
            If A = "UFÄ" Then B = 124.65
            If A = "UFÅ" Then B = 126.15
            If A = "UFÇ" Then B = 127.75
            ' The V group, from 105.65 to 123.95, is the first to stop at Å. "VFÇ" matches no line
            ' even though Ç is valid for U and earlier groups.
            If A = "VFo" Then B = 105.65
            If A = "VFp" Then B = 106.05
            If A = "VFq" Then B = 106.55
            If A = "VFr" Then B = 107.1
            If A = "VFs" Then B = 107.7
            If A = "VFt" Then B = 108.35
            If A = "VFu" Then B = 109.1
            If A = "VFv" Then B = 109.85
            If A = "VFw" Then B = 110.7
            If A = "VFx" Then B = 111.6
            If A = "VFy" Then B = 112.55
            If A = "VFz" Then B = 113.55
            If A = "VFž" Then B = 114.65
            If A = "VFŸ" Then B = 115.75
            If A = "VFÀ" Then B = 116.95
            If A = "VFÁ" Then B = 118.2
            If A = "VFÂ" Then B = 119.5
            If A = "VFÃ" Then B = 120.9
            If A = "VFÄ" Then B = 122.35
            If A = "VFÅ" Then B = 123.95
            ' The W group ends at "WFÄ", 120.3. Its first step, from 102.5 to 103, is 0.5, larger
            ' than the first step of any group from K to R.
            If A = "WFo" Then B = 102.5
            If A = "WFp" Then B = 103
            If A = "WFq" Then B = 103.5
            If A = "WFr" Then B = 104.1
            If A = "WFs" Then B = 104.75
            If A = "WFt" Then B = 105.45
            If A = "WFu" Then B = 106.2
            If A = "WFv" Then B = 107
            If A = "WFw" Then B = 107.9
            If A = "WFx" Then B = 108.85
            If A = "WFy" Then B = 109.85
            If A = "WFz" Then B = 110.95
            If A = "WFž" Then B = 112.1
            If A = "WFŸ" Then B = 113.25
            If A = "WFÀ" Then B = 114.55
            If A = "WFÁ" Then B = 115.85
            If A = "WFÂ" Then B = 117.25
            If A = "WFÃ" Then B = 118.75
            If A = "WFÄ" Then B = 120.3
            ' "XFo" at 99.6 is the first starting value below 100, and "XFp" at 100.1 crosses back
            ' above it. The group ends at "XFÃ", 116.8.
            If A = "XFo" Then B = 99.6
            If A = "XFp" Then B = 100.1
            If A = "XFq" Then B = 100.65
            If A = "XFr" Then B = 101.3
            If A = "XFs" Then B = 101.95
            If A = "XFt" Then B = 102.7
            If A = "XFu" Then B = 103.5
            If A = "XFv" Then B = 104.4
            If A = "XFw" Then B = 105.3
            If A = "XFx" Then B = 106.35
            If A = "XFy" Then B = 107.4
            If A = "XFz" Then B = 108.55
            If A = "XFž" Then B = 109.75
            If A = "XFŸ" Then B = 111
            If A = "XFÀ" Then B = 112.35
            If A = "XFÁ" Then B = 113.75
            If A = "XFÂ" Then B = 115.25
            If A = "XFÃ" Then B = 116.8
            ' The Y group has 17 codes, from 96.85 for "YFo" to 113.45 for "YFÂ".
            If A = "YFo" Then B = 96.85
            If A = "YFp" Then B = 97.4
            If A = "YFq" Then B = 98
            If A = "YFr" Then B = 98.7
            If A = "YFs" Then B = 99.4
            If A = "YFt" Then B = 100.2
            If A = "YFu" Then B = 101.05
            If A = "YFv" Then B = 101.95
            If A = "YFw" Then B = 102.95
            If A = "YFx" Then B = 104
            If A = "YFy" Then B = 105.15
            If A = "YFz" Then B = 106.35
            If A = "YFž" Then B = 107.65
            If A = "YFŸ" Then B = 109
            If A = "YFÀ" Then B = 110.4
            If A = "YFÁ" Then B = 111.9
            If A = "YFÂ" Then B = 113.45
            ' The Z group holds the smallest value in the table, 94.35 for "ZFo". It has only 16
            ' codes, ending at "ZFÁ", so "ZFÂ" matches nothing.
            If A = "ZFo" Then B = 94.35
            If A = "ZFp" Then B = 94.95
            If A = "ZFq" Then B = 95.55
            If A = "ZFr" Then B = 96.25
            If A = "ZFs" Then B = 97.05
            If A = "ZFt" Then B = 97.85
            If A = "ZFu" Then B = 98.75
            If A = "ZFv" Then B = 99.75
            If A = "ZFw" Then B = 100.8
            If A = "ZFx" Then B = 101.9
            If A = "ZFy" Then B = 103.1
            If A = "ZFz" Then B = 104.4
            If A = "ZFž" Then B = 105.75
            If A = "ZFŸ" Then B = 107.15
            If A = "ZFÀ" Then B = 108.65
            ' This is the last table line. "ZFÁ" gives 110.2, which is below the first K value of
            ' 160.4.
            If A = "ZFÁ" Then B = 110.2
            ' Because no branch exits early, this is the only return and is reached after all
            ' comparisons. Values such as 160.85 are held as the nearest binary Double rather than
            ' as exact decimals, so arithmetic on the result can show small rounding differences.
            Return B
        End Function
    End Class
End Module
