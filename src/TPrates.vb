Imports System.Data.SQLite
Partial Module TPrates
    Partial Class ah
        ''' <summary>
        ''' B holds the rate the last table lookup found. A table method writes it only when the key
        ''' matches; TPratesNew sets B and D to 0 first, so a key this class's tables do not list, or
        ''' a plan TPratesNew does not list, gives 0, as on a fresh start.
        ''' </summary>
        Public Shared B As Double = 0
        Public Shared D As Double = 0
        ''' <summary>
        ''' C is shared the same way. NumCode returns an empty string when its input is not exactly
        ''' one of "0" to "100".
        ''' </summary>
        Public Shared C As String = ""
        Public Shared E As Integer = 0
        ''' <summary>
        ''' X, Y and Z hold the term, premium-paying term and age codes of the latest lookup. These
        ''' fields are shared, so two lookups running at once overwrite each other's key and result.
        ''' </summary>
        Public Shared X As String = ""
        Public Shared Y As String = ""
        Public Shared Z As String = ""
        Public Shared O As Double = 0
        Public Shared P As Double = 0



        ''' <summary>
        ''' Builds a three-character key from the term, premium-paying term and age, in that order,
        ''' then reads the rate from the plan's table. For example, Plan "2", Term "0", PPT "0" and
        ''' Age "15" give the key "AAP" and the rate 17.95.
        ''' </summary>
        Public Shared Function TPratesNew(ByVal Plan As String, ByVal Term As String, ByVal PPT As String, ByVal Age As String) As Double
            ' Val reads only the leading digits, so "2 " or "2x" select plan 2. Non-numeric text
            ' gives 0, which matches no plan.
            E = Val(Plan)
            X = NumCode(Term)
            Y = NumCode(PPT)
            Z = NumCode(Age)
            B = 0
            CTPrate.CTPRateTables.B = 0
            D = 0
            ' Each check is a separate If, so every line is tested. A plan number not listed here
            ' leaves D at 0.
            If (E = 2) Then D = Plan2(X + Y + Z)
            If (E = 5) Then D = Plan5(X + Y + Z)
            If (E = 8) Then D = Plan8(X + Y + Z)
            If (E = 14) Then D = Plan14(X + Y + Z)
            If (E = 41) Then D = Plan41(X + Y + Z)
            If (E = 43) Then D = Plan43(X + Y + Z)
            If (E = 48) Then D = Plan48(X + Y + Z)
            If (E = 50) Then D = Plan50(X + Y + Z)
            If (E = 75) Then D = Plan75(X + Y + Z)
            If (E = 88) Then D = Plan88(X + Y + Z)
            If (E = 89) Then D = Plan89(X + Y + Z)
            If (E = 90) Then D = Plan90(X + Y + Z)
            If (E = 91) Then D = Plan91(X + Y + Z)
            If (E = 93) Then D = Plan93(X + Y + Z)
            If (E = 102) Then D = Plan102(X + Y + Z)
            If (E = 103) Then D = Plan103(X + Y + Z)
            If (E = 106) Then D = Plan106(X + Y + Z)
            If (E = 107) Then D = Plan107(X + Y + Z)
            If (E = 108) Then D = Plan108(X + Y + Z)
            If (E = 133) Then D = Plan133(X + Y + Z)
            If (E = 136) Then D = Plan136(X + Y + Z)
            If (E = 149) Then D = Plan149(X + Y + Z)
            If (E = 159) Then D = Plan159(X + Y + Z)
            If (E = 162) Then D = Plan162(X + Y + Z)
            If (E = 164) Then D = Plan164(X + Y + Z)
            If (E = 165) Then D = Plan165(X + Y + Z)
            If (E = 166) Then D = Plan166(X + Y + Z)
            If (E = 167) Then D = Plan167(X + Y + Z)
            If (E = 168) Then D = Plan168(X + Y + Z)
            If (E = 171) Then D = Plan171(X + Y + Z)
            If (E = 175) Then D = Plan175(X + Y + Z)
            If (E = 178) Then D = Plan178(X + Y + Z)
            If (E = 179) Then D = Plan179(X + Y + Z)
            If (E = 184) Then D = Plan184(X + Y + Z)
            If (E = 185) Then D = Plan185(X + Y + Z)
            If (E = 190) Then D = Plan190(X + Y + Z)
            If (E = 179) Then D = Plan179(X + Y + Z)
            If (E = 114) Then D = Plan114(X + Y + Z)
            If (E = 812) Then D = Plan812(X + Y + Z)
            If (E = 807) Then D = Plan807(X + Y + Z)
            If (E = 192) Then D = Plan192(X + Y + Z)
            ' Plans from 814 upward read their rates from tables in CTPRateTables rather than from
            ' this class.
            If (E = 814) Then D = CTPrate.CTPRateTables.Plan814(X + Y + Z)
            If (E = 815) Then D = CTPrate.CTPRateTables.Plan815(X + Y + Z)
            If (E = 816) Then D = CTPrate.CTPRateTables.Plan816(X + Y + Z)
            If (E = 817) Then D = CTPrate.CTPRateTables.Plan817(X + Y + Z)
            If (E = 818) Then D = CTPrate.CTPRateTables.Plan818(X + Y + Z)
            If (E = 820) Then D = CTPrate.CTPRateTables.Plan820(X + Y + Z)
            If (E = 821) Then D = CTPrate.CTPRateTables.Plan821(X + Y + Z)
            If (E = 822) Then D = CTPrate.CTPRateTables.Plan822(X + Y + Z)
            If (E = 823) Then D = CTPrate.CTPRateTables.Plan823(X + Y + Z)
            If (E = 826) Then D = CTPrate.CTPRateTables.Plan826(X + Y + Z)
            If (E = 827) Then D = CTPrate.CTPRateTables.Plan827(X + Y + Z)
            Return D
        End Function

        ' The rate rows of plans 14, 136, 165, 168, 186 and 190 are not in the source: their tables are empty
        ' and, like the other tables on a code they do not list, leave B as it was (0 from TPratesNew).
        Public Shared Function Plan14(A As String) As Double
            Return B
        End Function
        Public Shared Function Plan136(A As String) As Double
            Return B
        End Function
        Public Shared Function Plan165(A As String) As Double
            Return B
        End Function
        Public Shared Function Plan168(A As String) As Double
            Return B
        End Function
        Public Shared Function Plan186(A As String) As Double
            Return B
        End Function
        Public Shared Function Plan190(A As String) As Double
            Return B
        End Function

        ''' <summary>
        ''' Uses the same key layout as TPratesNew, but returns the plan 186 result as a String.
        ''' </summary>
        Public Shared Function TPratesNew186(ByVal Term As String, ByVal PPT As String, ByVal Age As String) As String
            Dim A As String = ""
            X = NumCode(Term)
            Y = NumCode(PPT)
            Z = NumCode(Age)
            A = Plan186(X + Y + Z)
            Return A
        End Function


        ''' <summary>
        ''' Maps a whole number written as "0" to "100" to one character: 0 to 25 become "A" to "Z",
        ''' 26 to 51 become "a" to "z", and 52 to 100 become accented letters. Matching is on exact
        ''' text, so "05", " 5" or "5.0" find no code.
        ''' </summary>
        Public Shared Function NumCode(ByVal A As String) As String
            C = ""
            ' The codes from 26 onward differ from those for 0 to 25 only by case, so lookups
            ' depend on case-sensitive string comparison. "AAa" (age 26) and "AAA" (age 0) must
            ' stay different keys.
            If A = "0" Then
                C = "A"

            End If
            If A = "1" Then
                C = "B"

            End If
            If A = "2" Then
                C = "C"

            End If
            If A = "3" Then
                C = "D"

            End If
            If A = "4" Then
                C = "E"

            End If
            If A = "5" Then
                C = "F"

            End If
            If A = "6" Then
                C = "G"

            End If
            If A = "7" Then
                C = "H"

            End If
            If A = "8" Then
                C = "I"

            End If
            If A = "9" Then
                C = "J"

            End If
            If A = "10" Then
                C = "K"

            End If
            If A = "11" Then
                C = "L"

            End If
            If A = "12" Then
                C = "M"

            End If
            If A = "13" Then
                C = "N"

            End If
            If A = "14" Then
                C = "O"

            End If
            If A = "15" Then
                C = "P"

            End If
            If A = "16" Then
                C = "Q"

            End If
            If A = "17" Then
                C = "R"

            End If
            If A = "18" Then
                C = "S"

            End If
            If A = "19" Then
                C = "T"

            End If
            If A = "20" Then
                C = "U"

            End If
            If A = "21" Then
                C = "V"

            End If
            If A = "22" Then
                C = "W"

            End If
            If A = "23" Then
                C = "X"

            End If
            If A = "24" Then
                C = "Y"

            End If
            If A = "25" Then
                C = "Z"

            End If
            If A = "26" Then
                C = "a"

            End If
            If A = "27" Then
                C = "b"

            End If
            If A = "28" Then
                C = "c"

            End If
            If A = "29" Then
                C = "d"

            End If
            If A = "30" Then
                C = "e"

            End If
            If A = "31" Then
                C = "f"

            End If
            If A = "32" Then
                C = "g"

            End If
            If A = "33" Then
                C = "h"

            End If
            If A = "34" Then
                C = "i"

            End If
            If A = "35" Then
                C = "j"

            End If
            If A = "36" Then
                C = "k"

            End If
            If A = "37" Then
                C = "l"

            End If
            If A = "38" Then
                C = "m"

            End If
            If A = "39" Then
                C = "n"

            End If
            If A = "40" Then
                C = "o"

            End If
            If A = "41" Then
                C = "p"

            End If
            If A = "42" Then
                C = "q"

            End If
            If A = "43" Then
                C = "r"

            End If
            If A = "44" Then
                C = "s"

            End If
            If A = "45" Then
                C = "t"

            End If
            If A = "46" Then
                C = "u"

            End If
            If A = "47" Then
                C = "v"

            End If
            If A = "48" Then
                C = "w"

            End If
            If A = "49" Then
                C = "x"

            End If
            If A = "50" Then
                C = "y"

            End If
            If A = "51" Then
                C = "z"

            End If
            ' Codes from here on are non-ASCII characters. The file must keep an encoding that
            ' preserves them, or keys built here will no longer match the table entries.
            If A = "52" Then
                C = "ž"

            End If
            If A = "53" Then
                C = "Ÿ"

            End If
            If A = "54" Then
                C = "À"

            End If
            If A = "55" Then
                C = "Á"

            End If
            If A = "56" Then
                C = "Â"

            End If
            If A = "57" Then
                C = "Ã"

            End If
            If A = "58" Then
                C = "Ä"

            End If
            If A = "59" Then
                C = "Å"

            End If
            If A = "60" Then
                C = "Ç"

            End If
            If A = "61" Then
                C = "È"

            End If
            If A = "62" Then
                C = "É"

            End If
            If A = "63" Then
                C = "Ê"

            End If
            If A = "64" Then
                C = "Ë"

            End If
            If A = "65" Then
                C = "Ì"

            End If
            If A = "66" Then
                C = "Í"

            End If
            If A = "67" Then
                C = "Î"

            End If
            If A = "68" Then
                C = "Ï"

            End If
            If A = "69" Then
                C = "Ò"

            End If
            If A = "70" Then
                C = "Ó"

            End If
            If A = "71" Then
                C = "Ô"

            End If
            If A = "72" Then
                C = "Õ"

            End If
            If A = "73" Then
                C = "Ö"

            End If
            If A = "74" Then
                C = "Ù"

            End If
            If A = "75" Then
                C = "Ú"

            End If
            If A = "76" Then
                C = "Û"

            End If
            If A = "77" Then
                C = "Ü"

            End If
            If A = "78" Then
                C = "à"

            End If
            If A = "79" Then
                C = "á"

            End If
            If A = "80" Then
                C = "â"

            End If
            If A = "81" Then
                C = "ã"

            End If
            If A = "82" Then
                C = "ä"

            End If
            If A = "83" Then
                C = "å"

            End If
            If A = "84" Then
                C = "è"

            End If
            If A = "85" Then
                C = "é"

            End If
            If A = "86" Then
                C = "ê"

            End If
            If A = "87" Then
                C = "ë"

            End If
            If A = "88" Then
                C = "ì"

            End If
            If A = "89" Then
                C = "í"

            End If
            If A = "90" Then
                C = "î"

            End If
            If A = "91" Then
                C = "ï"

            End If
            If A = "92" Then
                C = "ò"

            End If
            If A = "93" Then
                C = "ó"

            End If
            If A = "94" Then
                C = "ô"

            End If
            If A = "95" Then
                C = "õ"

            End If
            If A = "96" Then
                C = "ö"

            End If
            If A = "97" Then
                C = "ù"

            End If
            If A = "98" Then
                C = "ú"

            End If
            If A = "99" Then
                C = "û"

            End If
            If A = "100" Then
                C = "ü"

            End If
            Return C
        End Function

        ''' <summary>
        ''' Rates for plan 2. Only term "0" with premium-paying term "0" appears, covering ages 15
        ''' ("AAP") to 60 ("AAÇ"). Any other key returns the previous B.
        ''' </summary>
        Public Shared Function Plan2(ByVal A As String) As Double
            If A = "AAP" Then
                B = 17.95
            End If
            If A = "AAQ" Then
                B = 18.35
            End If
            If A = "AAR" Then
                B = 18.8
            End If
            If A = "AAS" Then
                B = 19.2
            End If
            If A = "AAT" Then
                B = 19.65
            End If
            If A = "AAU" Then
                B = 20.15
            End If
            If A = "AAV" Then
                B = 20.65
            End If
            If A = "AAW" Then
                B = 21.15
            End If
            If A = "AAX" Then
                B = 21.75
            End If
            If A = "AAY" Then
                B = 22.3
            End If
            If A = "AAZ" Then
                B = 22.9
            End If
            If A = "AAa" Then
                B = 23.55
            End If
            If A = "AAb" Then
                B = 24.25
            End If
            If A = "AAc" Then
                B = 24.95
            End If
            If A = "AAd" Then
                B = 25.7
            End If
            If A = "AAe" Then
                B = 26.5
            End If
            If A = "AAf" Then
                B = 27.35
            End If
            If A = "AAg" Then
                B = 28.2
            End If
            If A = "AAh" Then
                B = 29.1
            End If
            If A = "AAi" Then
                B = 30.05
            End If
            If A = "AAj" Then
                B = 31.1
            End If
            If A = "AAk" Then
                B = 32.15
            End If
            If A = "AAl" Then
                B = 33.25
            End If
            If A = "AAm" Then
                B = 34.45
            End If
            If A = "AAn" Then
                B = 35.7
            End If
            If A = "AAo" Then
                B = 37
            End If
            If A = "AAp" Then
                B = 38.35
            End If
            If A = "AAq" Then
                B = 39.8
            End If
            If A = "AAr" Then
                B = 41.3
            End If
            If A = "AAs" Then
                B = 42.9
            End If
            If A = "AAt" Then
                B = 44.6
            End If
            If A = "AAu" Then
                B = 46.3
            End If
            If A = "AAv" Then
                B = 48.05
            End If
            If A = "AAw" Then
                B = 49.9
            End If
            If A = "AAx" Then
                B = 51.85
            End If
            If A = "AAy" Then
                B = 53.95
            End If
            If A = "AAz" Then
                B = 56.15
            End If
            ' "ž" is the code for age 52 and follows "z" for 51.
            If A = "AAž" Then
                B = 58.5
            End If
            If A = "AAŸ" Then
                B = 60.95
            End If
            If A = "AAÀ" Then
                B = 63.6
            End If
            If A = "AAÁ" Then
                B = 66.35
            End If
            If A = "AAÂ" Then
                B = 69.3
            End If
            If A = "AAÃ" Then
                B = 72.4
            End If
            If A = "AAÄ" Then
                B = 75.7
            End If
            If A = "AAÅ" Then
                B = 79.15
            End If
            If A = "AAÇ" Then
                B = 82.85
            End If

            Return B
        End Function

       
    End Class

End Module
