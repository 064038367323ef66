' Looks up a pair of rates for a policy year and a term. GetGSVF_G runs a fixed grid of
' independent If tests, one for each Year from "1" to "20" within each Term from "15" to "20".
' Each test also requires Mode to start with Y, H, Q, M or S. Every test needs an exact Year and
' an exact Term, so at most one block matches and no later block overwrites it. The matched block
' sets GSV (marked guaranteed by its comments) and SVF (marked non-guaranteed); when nothing
' matches, both keep their starting "0". Both values come back as strings in a two-element array,
' GSV first.
Partial Public Class AllCal

#Region "計算"


    ''' <summary>
    ''' Year and Term are compared as exact, case-sensitive strings, so "01", " 1" or "15.0" match
    ''' nothing and give "0" for both values. Year must not be null, because every test calls
    ''' Year.Equals first. Mode.Substring(0, 1) runs only after Year has matched, so a null or empty
    ''' Mode throws only when Year is one of "1" to "20".
    ''' </summary>
    Public Shared Function GetGSVF_G(ByVal Year As String, ByVal Mode As String, ByVal Plan As String, ByVal Term As String) As String()
        ' Both results start as "0". The caller gets that for any input no block covers, for
        ' example Term "21", Year "25" or a Mode beginning with another letter.
        Dim GSV As String
        GSV = "0"
        Dim SVF As String
        SVF = "0"

        ' Term "15" group; the number in each trailing comment equals Term − 15, so this group is
        ' numbered 0. AndAlso stops at the first false test, so Mode is inspected only after Year
        ' has matched. Only Mode's first character counts, so "Y" and "Yabc" both pass but
        ' lowercase "y" does not.
        If Year.Equals("1") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第1年第0繳費期滿
            ' Integer and Double literals go into these String variables by implicit conversion,
            ' so 0 is stored as "0" and 0.3 as "0.3". Code like this compiles only with Option
            ' Strict off.
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        ' In every Term group, Year "1" gives 0/0 and Year "2" gives GSV 0.3 with SVF 0. SVF
        ' becomes non-zero only from Year "3".
        If Year.Equals("2") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第2年第0繳費期滿
            GSV = 0.3 '保證
            SVF = 0 '非保證
        End If


        ' In every Term group, Year "3" gives GSV 0.35 and Years "4" to "7" give 0.5. The
        ' Term-dependent rise in GSV starts at Year "8".
        If Year.Equals("3") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第3年第0繳費期滿
            GSV = 0.35 '保證
            SVF = 0.1766 '非保證
        End If


        If Year.Equals("4") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第4年第0繳費期滿
            GSV = 0.5 '保證
            ' From Year 3 up to the Term, SVF equals the Term "20" value at Year + (20 − Term).
            ' Here Term 15, Year 4 maps to Term 20, Year 9, and both hold 0.1785. Every cell is a
            ' separate literal, so changing one group leaves the shifted values in the other
            ' groups as they were.
            SVF = 0.1785 '非保證
        End If


        If Year.Equals("5") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第5年第0繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1816 '非保證
        End If


        If Year.Equals("6") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第6年第0繳費期滿
            GSV = 0.5 '保證
            SVF = 0.186 '非保證
        End If


        If Year.Equals("7") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第7年第0繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1918 '非保證
        End If


        If Year.Equals("8") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第8年第0繳費期滿
            ' From Year 8 to Term − 2, GSV equals 0.5 + (Year − 7) × 0.3 / (Term − 8), rounded to
            ' four places. For Term 15 the step is 0.3 / 7 ≈ 0.042857, so Year 8 is 0.5429 and
            ' Year 13 is 0.5 + 6 × 0.042857 ≈ 0.7571.
            GSV = 0.5429 '保證
            SVF = 0.1993 '非保證
        End If


        If Year.Equals("9") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第9年第0繳費期滿
            GSV = 0.5857 '保證
            SVF = 0.2085 '非保證
        End If


        If Year.Equals("10") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第10年第0繳費期滿
            GSV = 0.6286 '保證
            SVF = 0.2199 '非保證
        End If


        If Year.Equals("11") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第11年第0繳費期滿
            GSV = 0.6714 '保證
            SVF = 0.2338 '非保證
        End If


        If Year.Equals("12") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第12年第0繳費期滿
            GSV = 0.7143 '保證
            SVF = 0.2505 '非保證
        End If


        If Year.Equals("13") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第13年第0繳費期滿
            GSV = 0.7571 '保證
            SVF = 0.2706 '非保證
        End If


        If Year.Equals("14") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第14年第0繳費期滿
            ' The last two years of each term, Term − 1 and Term, do not follow the linear rise.
            ' GSV jumps to 0.9 in both, and SVF is 0.3 and then 0.35. Here those are Years 14 and
            ' 15.
            GSV = 0.9 '保證
            SVF = 0.3 '非保證
        End If


        If Year.Equals("15") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第15年第0繳費期滿
            GSV = 0.9 '保證
            SVF = 0.35 '非保證
        End If


        ' Years after the Term (16 to 20 here) are set to 0/0 explicitly, which matches the "0"
        ' default. A Year above "20" falls through to that same default.
        If Year.Equals("16") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第16年第0繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("17") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第17年第0繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("18") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第18年第0繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("19") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第19年第0繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("20") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("15") Then '第20年第0繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If

        ' Term "16" group, numbered 1. The schedule is one year longer, so each SVF value sits one
        ' Year later than in the Term "15" group: Term 15 Year 3 and Term 16 Year 4 both hold
        ' 0.1766.
        If Year.Equals("1") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第1年第1繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("2") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第2年第1繳費期滿
            GSV = 0.3 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("3") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第3年第1繳費期滿
            ' Shift check: Term 16, Year 3 maps to Term 20, Year 7, and both hold 0.1758.
            GSV = 0.35 '保證
            SVF = 0.1758 '非保證
        End If


        If Year.Equals("4") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第4年第1繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1766 '非保證
        End If


        If Year.Equals("5") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第5年第1繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1785 '非保證
        End If


        If Year.Equals("6") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第6年第1繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1816 '非保證
        End If


        If Year.Equals("7") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第7年第1繳費期滿
            GSV = 0.5 '保證
            SVF = 0.186 '非保證
        End If


        If Year.Equals("8") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第8年第1繳費期滿
            ' For Term 16 the GSV step is 0.3 / 8 = 0.0375. Year 8 is 0.5 + 0.0375 = 0.5375, and
            ' Year 14 is 0.5 + 7 × 0.0375 = 0.7625.
            GSV = 0.5375 '保證
            SVF = 0.1918 '非保證
        End If


        If Year.Equals("9") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第9年第1繳費期滿
            GSV = 0.575 '保證
            SVF = 0.1993 '非保證
        End If


        If Year.Equals("10") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第10年第1繳費期滿
            GSV = 0.6125 '保證
            SVF = 0.2085 '非保證
        End If


        If Year.Equals("11") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第11年第1繳費期滿
            GSV = 0.65 '保證
            SVF = 0.2199 '非保證
        End If


        If Year.Equals("12") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第12年第1繳費期滿
            GSV = 0.6875 '保證
            SVF = 0.2338 '非保證
        End If


        If Year.Equals("13") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第13年第1繳費期滿
            GSV = 0.725 '保證
            SVF = 0.2505 '非保證
        End If


        If Year.Equals("14") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第14年第1繳費期滿
            GSV = 0.7625 '保證
            SVF = 0.2706 '非保證
        End If


        ' For Term 16 the 0.9 plateau falls on Years 15 and 16.
        If Year.Equals("15") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第15年第1繳費期滿
            GSV = 0.9 '保證
            SVF = 0.3 '非保證
        End If


        If Year.Equals("16") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第16年第1繳費期滿
            GSV = 0.9 '保證
            SVF = 0.35 '非保證
        End If


        If Year.Equals("17") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第17年第1繳費期滿
            ' Year 17 onward lies past the 16-year term and returns 0/0.
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("18") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第18年第1繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("19") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第19年第1繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("20") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("16") Then '第20年第1繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If

        ' Term "17" group. Years 3 and 4 both give SVF 0.1758 because the Term 20 sequence holds
        ' 0.1758 at both its Years 6 and 7.
        If Year.Equals("1") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第1年第2繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("2") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第2年第2繳費期滿
            GSV = 0.3 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("3") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第3年第2繳費期滿
            GSV = 0.35 '保證
            SVF = 0.1758 '非保證
        End If


        If Year.Equals("4") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第4年第2繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1758 '非保證
        End If


        If Year.Equals("5") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第5年第2繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1766 '非保證
        End If


        If Year.Equals("6") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第6年第2繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1785 '非保證
        End If


        If Year.Equals("7") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第7年第2繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1816 '非保證
        End If


        If Year.Equals("8") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第8年第2繳費期滿
            ' For Term 17 the GSV step is 0.3 / 9 ≈ 0.033333. Year 8 is 0.5333 and Year 9 is
            ' 0.5667 after rounding to four places.
            GSV = 0.5333 '保證
            SVF = 0.186 '非保證
        End If


        If Year.Equals("9") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第9年第2繳費期滿
            GSV = 0.5667 '保證
            SVF = 0.1918 '非保證
        End If


        If Year.Equals("10") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第10年第2繳費期滿
            GSV = 0.6 '保證
            SVF = 0.1993 '非保證
        End If


        If Year.Equals("11") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第11年第2繳費期滿
            GSV = 0.6333 '保證
            SVF = 0.2085 '非保證
        End If


        If Year.Equals("12") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第12年第2繳費期滿
            GSV = 0.6667 '保證
            SVF = 0.2199 '非保證
        End If


        If Year.Equals("13") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第13年第2繳費期滿
            GSV = 0.7 '保證
            SVF = 0.2338 '非保證
        End If


        If Year.Equals("14") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第14年第2繳費期滿
            GSV = 0.7333 '保證
            SVF = 0.2505 '非保證
        End If


        If Year.Equals("15") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第15年第2繳費期滿
            GSV = 0.7667 '保證
            SVF = 0.2706 '非保證
        End If


        If Year.Equals("16") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第16年第2繳費期滿
            ' For Term 17 the 0.9 plateau falls on Years 16 and 17. Only Years 18 to 20 lie past
            ' the term.
            GSV = 0.9 '保證
            SVF = 0.3 '非保證
        End If


        If Year.Equals("17") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第17年第2繳費期滿
            GSV = 0.9 '保證
            SVF = 0.35 '非保證
        End If


        If Year.Equals("18") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第18年第2繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("19") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第19年第2繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("20") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("17") Then '第20年第2繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If

        ' Term "18" group. Its Year 3 SVF of 0.1703 matches Term 20, Year 5.
        If Year.Equals("1") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第1年第3繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("2") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第2年第3繳費期滿
            GSV = 0.3 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("3") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第3年第3繳費期滿
            GSV = 0.35 '保證
            SVF = 0.1703 '非保證
        End If


        If Year.Equals("4") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第4年第3繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1758 '非保證
        End If


        If Year.Equals("5") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第5年第3繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1758 '非保證
        End If


        If Year.Equals("6") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第6年第3繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1766 '非保證
        End If


        If Year.Equals("7") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第7年第3繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1785 '非保證
        End If


        If Year.Equals("8") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第8年第3繳費期滿
            ' For Term 18 the GSV step is 0.3 / 10 = 0.03, so the values are exact to two places:
            ' 0.53, 0.56 and so on, up to 0.77 at Year 16.
            GSV = 0.53 '保證
            SVF = 0.1816 '非保證
        End If


        If Year.Equals("9") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第9年第3繳費期滿
            GSV = 0.56 '保證
            SVF = 0.186 '非保證
        End If


        If Year.Equals("10") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第10年第3繳費期滿
            GSV = 0.59 '保證
            SVF = 0.1918 '非保證
        End If


        If Year.Equals("11") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第11年第3繳費期滿
            GSV = 0.62 '保證
            SVF = 0.1993 '非保證
        End If


        If Year.Equals("12") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第12年第3繳費期滿
            GSV = 0.65 '保證
            SVF = 0.2085 '非保證
        End If


        If Year.Equals("13") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第13年第3繳費期滿
            GSV = 0.68 '保證
            SVF = 0.2199 '非保證
        End If


        If Year.Equals("14") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第14年第3繳費期滿
            GSV = 0.71 '保證
            SVF = 0.2338 '非保證
        End If


        If Year.Equals("15") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第15年第3繳費期滿
            GSV = 0.74 '保證
            SVF = 0.2505 '非保證
        End If


        If Year.Equals("16") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第16年第3繳費期滿
            GSV = 0.77 '保證
            SVF = 0.2706 '非保證
        End If


        If Year.Equals("17") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第17年第3繳費期滿
            ' For Term 18 the 0.9 plateau falls on Years 17 and 18. Years 19 and 20 return 0/0.
            GSV = 0.9 '保證
            SVF = 0.3 '非保證
        End If


        If Year.Equals("18") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第18年第3繳費期滿
            GSV = 0.9 '保證
            SVF = 0.35 '非保證
        End If


        If Year.Equals("19") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第19年第3繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("20") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("18") Then '第20年第3繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If

        ' Term "19" group. Its Year 3 SVF of 0.1658 matches Term 20, Year 4, and only Year 20 lies
        ' past this term.
        If Year.Equals("1") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第1年第4繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("2") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第2年第4繳費期滿
            GSV = 0.3 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("3") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第3年第4繳費期滿
            GSV = 0.35 '保證
            SVF = 0.1658 '非保證
        End If


        If Year.Equals("4") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第4年第4繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1703 '非保證
        End If


        If Year.Equals("5") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第5年第4繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1758 '非保證
        End If


        If Year.Equals("6") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第6年第4繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1758 '非保證
        End If


        If Year.Equals("7") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第7年第4繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1766 '非保證
        End If


        If Year.Equals("8") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第8年第4繳費期滿
            ' For Term 19 the GSV step is 0.3 / 11 ≈ 0.027273. Year 8 is 0.5273, and Year 11 is
            ' 0.5 + 4 × 0.027273 ≈ 0.6091.
            GSV = 0.5273 '保證
            SVF = 0.1785 '非保證
        End If


        If Year.Equals("9") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第9年第4繳費期滿
            GSV = 0.5545 '保證
            SVF = 0.1816 '非保證
        End If


        If Year.Equals("10") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第10年第4繳費期滿
            GSV = 0.5818 '保證
            SVF = 0.186 '非保證
        End If


        If Year.Equals("11") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第11年第4繳費期滿
            GSV = 0.6091 '保證
            SVF = 0.1918 '非保證
        End If


        If Year.Equals("12") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第12年第4繳費期滿
            GSV = 0.6364 '保證
            SVF = 0.1993 '非保證
        End If


        If Year.Equals("13") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第13年第4繳費期滿
            GSV = 0.6636 '保證
            SVF = 0.2085 '非保證
        End If


        If Year.Equals("14") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第14年第4繳費期滿
            GSV = 0.6909 '保證
            SVF = 0.2199 '非保證
        End If


        If Year.Equals("15") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第15年第4繳費期滿
            GSV = 0.7182 '保證
            SVF = 0.2338 '非保證
        End If


        If Year.Equals("16") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第16年第4繳費期滿
            GSV = 0.7455 '保證
            SVF = 0.2505 '非保證
        End If


        If Year.Equals("17") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第17年第4繳費期滿
            GSV = 0.7727 '保證
            SVF = 0.2706 '非保證
        End If


        If Year.Equals("18") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第18年第4繳費期滿
            GSV = 0.9 '保證
            SVF = 0.3 '非保證
        End If


        If Year.Equals("19") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第19年第4繳費期滿
            ' For Term 19 the 0.9 plateau falls on Years 18 and 19.
            GSV = 0.9 '保證
            SVF = 0.35 '非保證
        End If


        ' Year 20 is the one year past a 19-year term, so it returns 0/0.
        If Year.Equals("20") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("19") Then '第20年第4繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If

        ' Term "20" group, the one the other groups' SVF values are shifted from. Its SVF sequence
        ' is the longest, starting at 0.1622 for Year 3, and no Year from 1 to 20 lies beyond this
        ' term.
        If Year.Equals("1") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第1年第5繳費期滿
            GSV = 0 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("2") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第2年第5繳費期滿
            GSV = 0.3 '保證
            SVF = 0 '非保證
        End If


        If Year.Equals("3") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第3年第5繳費期滿
            GSV = 0.35 '保證
            ' 0.1622 appears only here, because no shorter term maps any Year onto Term 20, Year
            ' 3.
            SVF = 0.1622 '非保證
        End If


        If Year.Equals("4") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第4年第5繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1658 '非保證
        End If


        If Year.Equals("5") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第5年第5繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1703 '非保證
        End If


        If Year.Equals("6") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第6年第5繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1758 '非保證
        End If


        If Year.Equals("7") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第7年第5繳費期滿
            GSV = 0.5 '保證
            SVF = 0.1758 '非保證
        End If


        If Year.Equals("8") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第8年第5繳費期滿
            ' For Term 20 the GSV step is 0.3 / 12 = 0.025. Year 8 is 0.525, and Year 18 is 0.5 +
            ' 11 × 0.025 = 0.775.
            GSV = 0.525 '保證
            SVF = 0.1766 '非保證
        End If


        If Year.Equals("9") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第9年第5繳費期滿
            GSV = 0.55 '保證
            SVF = 0.1785 '非保證
        End If


        If Year.Equals("10") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第10年第5繳費期滿
            GSV = 0.575 '保證
            SVF = 0.1816 '非保證
        End If


        If Year.Equals("11") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第11年第5繳費期滿
            GSV = 0.6 '保證
            SVF = 0.186 '非保證
        End If


        If Year.Equals("12") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第12年第5繳費期滿
            GSV = 0.625 '保證
            SVF = 0.1918 '非保證
        End If


        If Year.Equals("13") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第13年第5繳費期滿
            GSV = 0.65 '保證
            SVF = 0.1993 '非保證
        End If


        If Year.Equals("14") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第14年第5繳費期滿
            GSV = 0.675 '保證
            SVF = 0.2085 '非保證
        End If


        If Year.Equals("15") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第15年第5繳費期滿
            GSV = 0.7 '保證
            SVF = 0.2199 '非保證
        End If


        If Year.Equals("16") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第16年第5繳費期滿
            GSV = 0.725 '保證
            SVF = 0.2338 '非保證
        End If


        If Year.Equals("17") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第17年第5繳費期滿
            GSV = 0.75 '保證
            SVF = 0.2505 '非保證
        End If


        If Year.Equals("18") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第18年第5繳費期滿
            GSV = 0.775 '保證
            SVF = 0.2706 '非保證
        End If


        If Year.Equals("19") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第19年第5繳費期滿
            ' Years 19 and 20 form the 0.9 plateau for Term 20. These are the last lookup blocks,
            ' so whatever GSV and SVF hold after them is what gets returned.
            GSV = 0.9 '保證
            SVF = 0.3 '非保證
        End If


        If Year.Equals("20") AndAlso {"Y", "H", "Q", "M", "S"}.Contains(Mode.Substring(0, 1)) AndAlso Term.Equals("20") Then '第20年第5繳費期滿
            GSV = 0.9 '保證
            SVF = 0.35 '非保證
        End If


        ' Any empty string is replaced with "0", so both returned slots always carry text.
        If GSV.Equals("") Then GSV = "0"
        If SVF.Equals("") Then SVF = "0"
        ' New String(1) gives the upper bound, not the length, so the array has two slots, indexes
        ' 0 and 1.
        Dim GSVF_G As String() = New String(1) {}
        ' Slot 0 holds the guaranteed value and slot 1 the non-guaranteed one. Callers can only
        ' tell them apart by position, so this order has to stay.
        GSVF_G(0) = GSV
        GSVF_G(1) = SVF
        ' Example: Year "10", Mode "M", Term "16" returns {"0.6125", "0.2085"}, while Year "10",
        ' Mode "X", Term "16" returns {"0", "0"}.
        Return GSVF_G
    End Function
#End Region
End Class
