' Holds TP853_2, a fixed lookup table that maps three-character string codes to rate values
' through a chain of exact string comparisons. Each code is a capital letter from K through S,
' then "F", then a third character taken from one shared ordered sequence. The first letter picks
' a block and the third character picks a position within that block. No state is kept between
' calls: each call starts from 0, tests the argument against every code in turn, and returns the
' value of the code it matched, or 0 if none matched.
Partial Module CTPrate
    Partial Class CTPRateTables

        ''' <summary>
        ''' Returns the table value for code A, or 0 when A matches no code. The test is
        ''' String.Equals(String), which is ordinal and case-sensitive, so "kFt" or "KFt " (with a
        ''' trailing space) returns 0 rather than 151.8. A must not be Nothing, because the first
        ''' A.Equals call would then throw NullReferenceException. Worked case: "MFx" fails every
        ''' test except the MFx block, which sets item to 139.15, and that value is returned.
        ''' </summary>
        Public Shared Function TP853_2(ByVal A As String) As Double
            ' Starting at 0 rather than Nothing makes an unmatched code yield 0. It also means the
            ' final CDbl always gets a nullable that has a value. Every value in the table is
            ' above 100, so a result of 0 can only mean the code was not found.
            Dim item As Double? = 0
            ' These are separate If blocks, not ElseIf, so all 183 comparisons run on every call,
            ' even after a match. Because each code appears once, at most one block assigns item.
            ' If a code were ever added twice, the later assignment would win.
            If A.Equals("KFt") Then
                item = 151.8
            End If

            If A.Equals("KFu") Then
                item = 152.2
            End If

            If A.Equals("KFv") Then
                item = 152.65
            End If

            If A.Equals("KFw") Then
                item = 153.15
            End If

            ' Within a block the gaps between neighbours widen towards the end. In K the step from
            ' "KFt" to "KFu" is 0.4, while the step from "KFË" to "KFÌ" is 2.8.
            If A.Equals("KFx") Then
                item = 153.7
            End If

            If A.Equals("KFy") Then
                item = 154.3
            End If

            If A.Equals("KFz") Then
                item = 154.9
            End If

            If A.Equals("KFž") Then
                item = 155.6
            End If

            If A.Equals("KFŸ") Then
                item = 156.3
            End If

            If A.Equals("KFÀ") Then
                item = 157.05
            End If

            If A.Equals("KFÁ") Then
                item = 157.85
            End If

            If A.Equals("KFÂ") Then
                item = 158.75
            End If

            If A.Equals("KFÃ") Then
                item = 159.75
            End If

            If A.Equals("KFÄ") Then
                item = 160.8
            End If

            If A.Equals("KFÅ") Then
                item = 162.0
            End If

            If A.Equals("KFÇ") Then
                item = 163.4
            End If

            If A.Equals("KFÈ") Then
                item = 164.95
            End If

            If A.Equals("KFÉ") Then
                item = 166.75
            End If

            If A.Equals("KFÊ") Then
                item = 168.85
            End If

            If A.Equals("KFË") Then
                item = 171.25
            End If

            ' "KFÌ" ends the K block with 174.05, the largest value in the table. K has 21
            ' entries, running from "KFt" at 151.8 up to this one.
            If A.Equals("KFÌ") Then
                item = 174.05
            End If

            ' The L block uses the same 21 third characters as K. Each L value is lower than the K
            ' value at the same position, running from 144.15 at "LFt" to 166.45 at "LFÌ".
            If A.Equals("LFt") Then
                item = 144.15
            End If

            If A.Equals("LFu") Then
                item = 144.5
            End If

            If A.Equals("LFv") Then
                item = 144.95
            End If

            If A.Equals("LFw") Then
                item = 145.45
            End If

            If A.Equals("LFx") Then
                item = 145.95
            End If

            If A.Equals("LFy") Then
                item = 146.55
            End If

            If A.Equals("LFz") Then
                item = 147.15
            End If

            If A.Equals("LFž") Then
                item = 147.8
            End If

            If A.Equals("LFŸ") Then
                item = 148.5
            End If

            If A.Equals("LFÀ") Then
                item = 149.25
            End If

            If A.Equals("LFÁ") Then
                item = 150.05
            End If

            If A.Equals("LFÂ") Then
                item = 150.95
            End If

            If A.Equals("LFÃ") Then
                item = 151.9
            End If

            If A.Equals("LFÄ") Then
                item = 153.0
            End If

            If A.Equals("LFÅ") Then
                item = 154.2
            End If

            If A.Equals("LFÇ") Then
                item = 155.6
            End If

            If A.Equals("LFÈ") Then
                item = 157.15
            End If

            If A.Equals("LFÉ") Then
                item = 159.0
            End If

            If A.Equals("LFÊ") Then
                item = 161.1
            End If

            If A.Equals("LFË") Then
                item = 163.55
            End If

            If A.Equals("LFÌ") Then
                item = 166.45
            End If

            ' The M block has 21 entries, from 137.35 at "MFt" to 159.1 at "MFÌ", each below the
            ' matching L value. For example, "LFx" gives 145.95 and "MFx" gives 139.15.
            If A.Equals("MFt") Then
                item = 137.35
            End If

            If A.Equals("MFu") Then
                item = 137.75
            End If

            If A.Equals("MFv") Then
                item = 138.15
            End If

            If A.Equals("MFw") Then
                item = 138.65
            End If

            If A.Equals("MFx") Then
                item = 139.15
            End If

            If A.Equals("MFy") Then
                item = 139.65
            End If

            If A.Equals("MFz") Then
                item = 140.2
            End If

            If A.Equals("MFž") Then
                item = 140.8
            End If

            If A.Equals("MFŸ") Then
                item = 141.4
            End If

            If A.Equals("MFÀ") Then
                item = 142.0
            End If

            If A.Equals("MFÁ") Then
                item = 142.7
            End If

            If A.Equals("MFÂ") Then
                item = 143.5
            End If

            If A.Equals("MFÃ") Then
                item = 144.45
            End If

            If A.Equals("MFÄ") Then
                item = 145.5
            End If

            If A.Equals("MFÅ") Then
                item = 146.7
            End If

            If A.Equals("MFÇ") Then
                item = 148.1
            End If

            If A.Equals("MFÈ") Then
                item = 149.65
            End If

            If A.Equals("MFÉ") Then
                item = 151.5
            End If

            If A.Equals("MFÊ") Then
                item = 153.65
            End If

            If A.Equals("MFË") Then
                item = 156.15
            End If

            If A.Equals("MFÌ") Then
                item = 159.1
            End If

            ' The N block has 21 entries, from 131.15 at "NFt" to 152.0 at "NFÌ". Its last few
            ' steps are the widest: 142.6, 144.3, 146.45, 149.0, 152.0.
            If A.Equals("NFt") Then
                item = 131.15
            End If

            If A.Equals("NFu") Then
                item = 131.55
            End If

            If A.Equals("NFv") Then
                item = 132.05
            End If

            If A.Equals("NFw") Then
                item = 132.55
            End If

            If A.Equals("NFx") Then
                item = 133.1
            End If

            If A.Equals("NFy") Then
                item = 133.65
            End If

            If A.Equals("NFz") Then
                item = 134.25
            End If

            If A.Equals("NFž") Then
                item = 134.9
            End If

            If A.Equals("NFŸ") Then
                item = 135.55
            End If

            If A.Equals("NFÀ") Then
                item = 136.25
            End If

            If A.Equals("NFÁ") Then
                item = 136.95
            End If

            If A.Equals("NFÂ") Then
                item = 137.75
            End If

            If A.Equals("NFÃ") Then
                item = 138.55
            End If

            If A.Equals("NFÄ") Then
                item = 139.45
            End If

            If A.Equals("NFÅ") Then
                item = 140.4
            End If

            If A.Equals("NFÇ") Then
                item = 141.45
            End If

            If A.Equals("NFÈ") Then
                item = 142.6
            End If

            If A.Equals("NFÉ") Then
                item = 144.3
            End If

            If A.Equals("NFÊ") Then
                item = 146.45
            End If

            If A.Equals("NFË") Then
                item = 149.0
            End If

            If A.Equals("NFÌ") Then
                item = 152.0
            End If

            ' The O block has 21 entries, from 125.4 at "OFt" to 145.1 at "OFÌ".
            If A.Equals("OFt") Then
                item = 125.4
            End If

            If A.Equals("OFu") Then
                item = 125.85
            End If

            If A.Equals("OFv") Then
                item = 126.35
            End If

            If A.Equals("OFw") Then
                item = 126.9
            End If

            If A.Equals("OFx") Then
                item = 127.5
            End If

            If A.Equals("OFy") Then
                item = 128.15
            End If

            If A.Equals("OFz") Then
                item = 128.8
            End If

            If A.Equals("OFž") Then
                item = 129.45
            End If

            If A.Equals("OFŸ") Then
                item = 130.2
            End If

            If A.Equals("OFÀ") Then
                item = 130.95
            End If

            If A.Equals("OFÁ") Then
                item = 131.75
            End If

            If A.Equals("OFÂ") Then
                item = 132.55
            End If

            If A.Equals("OFÃ") Then
                item = 133.45
            End If

            If A.Equals("OFÄ") Then
                item = 134.45
            End If

            If A.Equals("OFÅ") Then
                item = 135.5
            End If

            If A.Equals("OFÇ") Then
                item = 136.65
            End If

            If A.Equals("OFÈ") Then
                item = 137.9
            End If

            If A.Equals("OFÉ") Then
                item = 139.25
            End If

            If A.Equals("OFÊ") Then
                item = 140.75
            End If

            If A.Equals("OFË") Then
                item = 142.4
            End If

            If A.Equals("OFÌ") Then
                item = 145.1
            End If

            ' The P block has 21 entries, from 120.05 at "PFt" to 140.45 at "PFÌ". It is the last
            ' block that reaches the final third character.
            If A.Equals("PFt") Then
                item = 120.05
            End If

            If A.Equals("PFu") Then
                item = 120.55
            End If

            If A.Equals("PFv") Then
                item = 121.1
            End If

            If A.Equals("PFw") Then
                item = 121.7
            End If

            If A.Equals("PFx") Then
                item = 122.35
            End If

            If A.Equals("PFy") Then
                item = 123.0
            End If

            If A.Equals("PFz") Then
                item = 123.75
            End If

            If A.Equals("PFž") Then
                item = 124.45
            End If

            If A.Equals("PFŸ") Then
                item = 125.25
            End If

            If A.Equals("PFÀ") Then
                item = 126.05
            End If

            If A.Equals("PFÁ") Then
                item = 126.95
            End If

            If A.Equals("PFÂ") Then
                item = 127.85
            End If

            If A.Equals("PFÃ") Then
                item = 128.85
            End If

            If A.Equals("PFÄ") Then
                item = 129.9
            End If

            If A.Equals("PFÅ") Then
                item = 131.05
            End If

            If A.Equals("PFÇ") Then
                item = 132.3
            End If

            If A.Equals("PFÈ") Then
                item = 133.65
            End If

            If A.Equals("PFÉ") Then
                item = 135.15
            End If

            If A.Equals("PFÊ") Then
                item = 136.8
            End If

            If A.Equals("PFË") Then
                item = 138.55
            End If

            If A.Equals("PFÌ") Then
                item = 140.45
            End If

            ' The Q block is one entry shorter: it has 20 entries, from 115.1 at "QFt" to 135.15
            ' at "QFË". No test exists for "QFÌ", so that code returns 0.
            If A.Equals("QFt") Then
                item = 115.1
            End If

            If A.Equals("QFu") Then
                item = 115.65
            End If

            If A.Equals("QFv") Then
                item = 116.25
            End If

            If A.Equals("QFw") Then
                item = 116.9
            End If

            If A.Equals("QFx") Then
                item = 117.6
            End If

            If A.Equals("QFy") Then
                item = 118.35
            End If

            If A.Equals("QFz") Then
                item = 119.1
            End If

            If A.Equals("QFž") Then
                item = 119.9
            End If

            If A.Equals("QFŸ") Then
                item = 120.75
            End If

            If A.Equals("QFÀ") Then
                item = 121.65
            End If

            If A.Equals("QFÁ") Then
                item = 122.55
            End If

            If A.Equals("QFÂ") Then
                item = 123.55
            End If

            If A.Equals("QFÃ") Then
                item = 124.65
            End If

            If A.Equals("QFÄ") Then
                item = 125.8
            End If

            If A.Equals("QFÅ") Then
                item = 127.05
            End If

            If A.Equals("QFÇ") Then
                item = 128.4
            End If

            If A.Equals("QFÈ") Then
                item = 129.9
            End If

            If A.Equals("QFÉ") Then
                item = 131.5
            End If

            If A.Equals("QFÊ") Then
                item = 133.25
            End If

            ' "QFË" is the last Q entry. Any Q code past this position falls through every test
            ' and keeps the starting 0.
            If A.Equals("QFË") Then
                item = 135.15
            End If

            ' The R block has 19 entries, from 110.55 at "RFt" to 130.1 at "RFÊ". "RFË" and "RFÌ"
            ' have no test and return 0.
            If A.Equals("RFt") Then
                item = 110.55
            End If

            If A.Equals("RFu") Then
                item = 111.15
            End If

            If A.Equals("RFv") Then
                item = 111.8
            End If

            If A.Equals("RFw") Then
                item = 112.5
            End If

            If A.Equals("RFx") Then
                item = 113.25
            End If

            If A.Equals("RFy") Then
                item = 114.0
            End If

            If A.Equals("RFz") Then
                item = 114.85
            End If

            If A.Equals("RFž") Then
                item = 115.7
            End If

            If A.Equals("RFŸ") Then
                item = 116.6
            End If

            If A.Equals("RFÀ") Then
                item = 117.6
            End If

            If A.Equals("RFÁ") Then
                item = 118.6
            End If

            If A.Equals("RFÂ") Then
                item = 119.7
            End If

            If A.Equals("RFÃ") Then
                item = 120.85
            End If

            If A.Equals("RFÄ") Then
                item = 122.1
            End If

            If A.Equals("RFÅ") Then
                item = 123.45
            End If

            If A.Equals("RFÇ") Then
                item = 124.9
            End If

            If A.Equals("RFÈ") Then
                item = 126.5
            End If

            If A.Equals("RFÉ") Then
                item = 128.25
            End If

            ' "RFÊ" closes the R block. Each later block in the table ends one position earlier
            ' than the block before it.
            If A.Equals("RFÊ") Then
                item = 130.1
            End If

            ' The S block has 18 entries, starting at 106.35, which is the smallest value in the
            ' table. It ends at "SFÉ" with 125.35, so "SFÊ", "SFË" and "SFÌ" return 0.
            If A.Equals("SFt") Then
                item = 106.35
            End If

            If A.Equals("SFu") Then
                item = 107.0
            End If

            If A.Equals("SFv") Then
                item = 107.7
            End If

            If A.Equals("SFw") Then
                item = 108.4
            End If

            If A.Equals("SFx") Then
                item = 109.2
            End If

            If A.Equals("SFy") Then
                item = 110.05
            End If

            If A.Equals("SFz") Then
                item = 110.95
            End If

            If A.Equals("SFž") Then
                item = 111.85
            End If

            If A.Equals("SFŸ") Then
                item = 112.85
            End If

            If A.Equals("SFÀ") Then
                item = 113.9
            End If

            If A.Equals("SFÁ") Then
                item = 115.0
            End If

            If A.Equals("SFÂ") Then
                item = 116.15
            End If

            If A.Equals("SFÃ") Then
                item = 117.4
            End If

            If A.Equals("SFÄ") Then
                item = 118.75
            End If

            If A.Equals("SFÅ") Then
                item = 120.2
            End If

            If A.Equals("SFÇ") Then
                item = 121.8
            End If

            If A.Equals("SFÈ") Then
                item = 123.5
            End If

            ' This is the final test. Any code with a first letter outside K through S, such as
            ' "TFt", or with a second character other than "F", reaches the return line still
            ' holding 0.
            If A.Equals("SFÉ") Then
                item = 125.35
            End If
            ' item always holds a value here, since it starts at 0 and is only ever assigned
            ' literals, so CDbl converts it without throwing.
            Return CDbl(item)
        End Function

    End Class

End Module
