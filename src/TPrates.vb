' Looks up a premium rate from a plan number, a term, a premium-paying term and an age. Each of
' the three numbers becomes one character, and the three characters are joined into a key that is
' matched against a table for that plan. TPratesNew is the entry point: it encodes the inputs with
' NumCode, clears the shared result fields and calls the table method for the plan number. That
' method writes the matching rate into the shared field B and returns it. Plans from 814 upward go
' to CTPRateTables instead. All working values are Shared fields, so a table method called on its
' own returns whatever B the previous lookup left.
Imports System.Data.SQLite
Partial Module TPrates
    Partial Class TPRateTables
        ''' <summary>
        ''' B holds the rate the last table lookup found. A table method writes it only when the key
        ''' matches; TPratesNew sets B and ResultRate to 0 first, so a key this class's tables do not list, or
        ''' a plan TPratesNew does not list, gives 0, as on a fresh start.
        ''' </summary>
        Public Shared B As Double = 0
        Public Shared ResultRate As Double = 0
        ''' <summary>
        ''' CodeChar is shared the same way. NumCode returns an empty string when its input is not exactly
        ''' one of "0" to "100".
        ''' </summary>
        Public Shared CodeChar As String = ""
        ''' <summary>
        ''' PlanNo holds the plan number TPratesNew parsed on its latest call and keeps it until the
        ''' next call.
        ''' </summary>
        Public Shared PlanNo As Integer = 0
        ''' <summary>
        ''' TermCode, PPTCode and AgeCode hold the term, premium-paying term and age codes of the latest lookup. These
        ''' fields are shared, so two lookups running at once overwrite each other's key and result.
        ''' </summary>
        Public Shared TermCode As String = ""
        Public Shared PPTCode As String = ""
        Public Shared AgeCode As String = ""
        Public Shared O As Double = 0
        Public Shared P As Double = 0



        ''' <summary>
        ''' The rate comes from three steps: encode, reset, then dispatch on the plan number. For
        ''' example, Plan "2", Term "0", PPT "0" and Age "20" give the codes "A", "A" and "U". The
        ''' key is "AAU", and Plan2 sets B to 20.15, which is returned through ResultRate.
        ''' </summary>
        Public Shared Function TPratesNew(ByVal Plan As String, ByVal Term As String, ByVal PPT As String, ByVal Age As String) As Double
            ' Val reads the leading numeric part of the text, skipping spaces, so "2x" gives 2.
            ' Text with no leading number gives 0, which no branch matches. The Double then
            ' converts to Integer by rounding to the nearest value, with halves going to the even
            ' number, so "5.6" becomes 6 and "2.5" becomes 2.
            PlanNo = Val(Plan)
            ' An input NumCode does not recognise gives "", which shortens the key to two
            ' characters, so it cannot equal any three-character row. For example, Age "101" with
            ' term and PPT "0" gives "AA", and the result stays 0.
            TermCode = NumCode(Term)
            PPTCode = NumCode(PPT)
            AgeCode = NumCode(Age)
            B = 0
            ' CTPRateTables keeps its own B field, so it is cleared here as well, alongside this
            ' class's B, before any plan from 814 upward is looked up there.
            CTPrate.CTPRateTables.B = 0
            ResultRate = 0
            ' Each check is a separate If, so every line is tested. A plan number not listed here
            ' leaves ResultRate at 0.
            If (PlanNo = 2) Then ResultRate = Plan2(TermCode + PPTCode + AgeCode)
            If (PlanNo = 5) Then ResultRate = Plan5(TermCode + PPTCode + AgeCode)
            If (PlanNo = 8) Then ResultRate = Plan8(TermCode + PPTCode + AgeCode)
            If (PlanNo = 14) Then ResultRate = Plan14(TermCode + PPTCode + AgeCode)
            If (PlanNo = 41) Then ResultRate = Plan41(TermCode + PPTCode + AgeCode)
            If (PlanNo = 43) Then ResultRate = Plan43(TermCode + PPTCode + AgeCode)
            If (PlanNo = 48) Then ResultRate = Plan48(TermCode + PPTCode + AgeCode)
            If (PlanNo = 50) Then ResultRate = Plan50(TermCode + PPTCode + AgeCode)
            If (PlanNo = 75) Then ResultRate = Plan75(TermCode + PPTCode + AgeCode)
            If (PlanNo = 88) Then ResultRate = Plan88(TermCode + PPTCode + AgeCode)
            If (PlanNo = 89) Then ResultRate = Plan89(TermCode + PPTCode + AgeCode)
            If (PlanNo = 90) Then ResultRate = Plan90(TermCode + PPTCode + AgeCode)
            If (PlanNo = 91) Then ResultRate = Plan91(TermCode + PPTCode + AgeCode)
            If (PlanNo = 93) Then ResultRate = Plan93(TermCode + PPTCode + AgeCode)
            If (PlanNo = 102) Then ResultRate = Plan102(TermCode + PPTCode + AgeCode)
            If (PlanNo = 103) Then ResultRate = Plan103(TermCode + PPTCode + AgeCode)
            If (PlanNo = 106) Then ResultRate = Plan106(TermCode + PPTCode + AgeCode)
            If (PlanNo = 107) Then ResultRate = Plan107(TermCode + PPTCode + AgeCode)
            If (PlanNo = 108) Then ResultRate = Plan108(TermCode + PPTCode + AgeCode)
            If (PlanNo = 133) Then ResultRate = Plan133(TermCode + PPTCode + AgeCode)
            If (PlanNo = 136) Then ResultRate = Plan136(TermCode + PPTCode + AgeCode)
            If (PlanNo = 149) Then ResultRate = Plan149(TermCode + PPTCode + AgeCode)
            If (PlanNo = 159) Then ResultRate = Plan159(TermCode + PPTCode + AgeCode)
            If (PlanNo = 162) Then ResultRate = Plan162(TermCode + PPTCode + AgeCode)
            If (PlanNo = 164) Then ResultRate = Plan164(TermCode + PPTCode + AgeCode)
            If (PlanNo = 165) Then ResultRate = Plan165(TermCode + PPTCode + AgeCode)
            If (PlanNo = 166) Then ResultRate = Plan166(TermCode + PPTCode + AgeCode)
            If (PlanNo = 167) Then ResultRate = Plan167(TermCode + PPTCode + AgeCode)
            If (PlanNo = 168) Then ResultRate = Plan168(TermCode + PPTCode + AgeCode)
            If (PlanNo = 171) Then ResultRate = Plan171(TermCode + PPTCode + AgeCode)
            If (PlanNo = 175) Then ResultRate = Plan175(TermCode + PPTCode + AgeCode)
            If (PlanNo = 178) Then ResultRate = Plan178(TermCode + PPTCode + AgeCode)
            If (PlanNo = 179) Then ResultRate = Plan179(TermCode + PPTCode + AgeCode)
            If (PlanNo = 184) Then ResultRate = Plan184(TermCode + PPTCode + AgeCode)
            If (PlanNo = 185) Then ResultRate = Plan185(TermCode + PPTCode + AgeCode)
            If (PlanNo = 190) Then ResultRate = Plan190(TermCode + PPTCode + AgeCode)
            If (PlanNo = 179) Then ResultRate = Plan179(TermCode + PPTCode + AgeCode)
            If (PlanNo = 114) Then ResultRate = Plan114(TermCode + PPTCode + AgeCode)
            If (PlanNo = 812) Then ResultRate = Plan812(TermCode + PPTCode + AgeCode)
            If (PlanNo = 807) Then ResultRate = Plan807(TermCode + PPTCode + AgeCode)
            If (PlanNo = 192) Then ResultRate = Plan192(TermCode + PPTCode + AgeCode)
            ' Plans from 814 upward read their rates from tables in CTPRateTables rather than from
            ' this class.
            If (PlanNo = 814) Then ResultRate = CTPrate.CTPRateTables.Plan814(TermCode + PPTCode + AgeCode)
            If (PlanNo = 815) Then ResultRate = CTPrate.CTPRateTables.Plan815(TermCode + PPTCode + AgeCode)
            If (PlanNo = 816) Then ResultRate = CTPrate.CTPRateTables.Plan816(TermCode + PPTCode + AgeCode)
            If (PlanNo = 817) Then ResultRate = CTPrate.CTPRateTables.Plan817(TermCode + PPTCode + AgeCode)
            If (PlanNo = 818) Then ResultRate = CTPrate.CTPRateTables.Plan818(TermCode + PPTCode + AgeCode)
            If (PlanNo = 820) Then ResultRate = CTPrate.CTPRateTables.Plan820(TermCode + PPTCode + AgeCode)
            If (PlanNo = 821) Then ResultRate = CTPrate.CTPRateTables.Plan821(TermCode + PPTCode + AgeCode)
            If (PlanNo = 822) Then ResultRate = CTPrate.CTPRateTables.Plan822(TermCode + PPTCode + AgeCode)
            If (PlanNo = 823) Then ResultRate = CTPrate.CTPRateTables.Plan823(TermCode + PPTCode + AgeCode)
            If (PlanNo = 826) Then ResultRate = CTPrate.CTPRateTables.Plan826(TermCode + PPTCode + AgeCode)
            If (PlanNo = 827) Then ResultRate = CTPrate.CTPRateTables.Plan827(TermCode + PPTCode + AgeCode)
            ' After the return, both ResultRate and B still hold the rate found, and other code
            ' can read them until the next lookup.
            Return ResultRate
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
        ''' <summary>
        ''' TPratesNew has no branch for plan 186; this table is reached through TPratesNew186.
        ''' </summary>
        Public Shared Function Plan186(A As String) As Double
            Return B
        End Function
        Public Shared Function Plan190(A As String) As Double
            Return B
        End Function

        ''' <summary>
        ''' Builds the key for plan 186 the same way TPratesNew does and returns the rate as text.
        ''' It sets TermCode, PPTCode and AgeCode but not PlanNo. It also does not set B to 0 first,
        ''' so the text is B as the previous lookup left it. For example, after a Plan2 lookup that
        ''' found 20.15, it returns "20.15", and on a fresh start it returns "0".
        ''' </summary>
        Public Shared Function TPratesNew186(ByVal Term As String, ByVal PPT As String, ByVal Age As String) As String
            Dim A As String = ""
            TermCode = NumCode(Term)
            PPTCode = NumCode(PPT)
            AgeCode = NumCode(Age)
            ' Plan186 returns a Double, and assigning it to the String variable converts the
            ' number to its text form.
            A = Plan186(TermCode + PPTCode + AgeCode)
            Return A
        End Function


        ''' <summary>
        ''' Maps the exact strings "0" to "100" to one character each. "0" to "25" give "A" to "Z",
        ''' "26" to "51" give "a" to "z", and "52" to "100" give a run of accented or symbol
        ''' characters, from "ž" up to "ü". Matching is by whole-string equality with no trimming or
        ''' parsing, so "05", " 5" and "5.0" all give "". Because every valid input yields exactly
        ''' one character, three valid inputs always make a three-character key.
        ''' </summary>
        Public Shared Function NumCode(ByVal A As String) As String
            ' Clearing CodeChar first means an unmatched input returns "" rather than the code
            ' from the previous call, since CodeChar is shared.
            CodeChar = ""
            ' The tests are independent Ifs with distinct literals, so at most one assigns
            ' CodeChar and their order does not change the result. All 101 comparisons run on
            ' every call.
            If A = "0" Then
                CodeChar = "A"

            End If
            If A = "1" Then
                CodeChar = "B"

            End If
            If A = "2" Then
                CodeChar = "C"

            End If
            If A = "3" Then
                CodeChar = "D"

            End If
            If A = "4" Then
                CodeChar = "E"

            End If
            If A = "5" Then
                CodeChar = "F"

            End If
            If A = "6" Then
                CodeChar = "G"

            End If
            If A = "7" Then
                CodeChar = "H"

            End If
            If A = "8" Then
                CodeChar = "I"

            End If
            If A = "9" Then
                CodeChar = "J"

            End If
            If A = "10" Then
                CodeChar = "K"

            End If
            If A = "11" Then
                CodeChar = "L"

            End If
            If A = "12" Then
                CodeChar = "M"

            End If
            If A = "13" Then
                CodeChar = "N"

            End If
            If A = "14" Then
                CodeChar = "O"

            End If
            If A = "15" Then
                CodeChar = "P"

            End If
            If A = "16" Then
                CodeChar = "Q"

            End If
            If A = "17" Then
                CodeChar = "R"

            End If
            If A = "18" Then
                CodeChar = "S"

            End If
            If A = "19" Then
                CodeChar = "T"

            End If
            If A = "20" Then
                CodeChar = "U"

            End If
            If A = "21" Then
                CodeChar = "V"

            End If
            If A = "22" Then
                CodeChar = "W"

            End If
            If A = "23" Then
                CodeChar = "X"

            End If
            If A = "24" Then
                CodeChar = "Y"

            End If
            If A = "25" Then
                CodeChar = "Z"

            End If
            ' From 26 onward the codes are lower-case letters. The table keys rely on the string
            ' comparison telling "a" apart from "A", so age 26 ("a") and age 0 ("A") stay separate
            ' rows.
            If A = "26" Then
                CodeChar = "a"

            End If
            If A = "27" Then
                CodeChar = "b"

            End If
            If A = "28" Then
                CodeChar = "c"

            End If
            If A = "29" Then
                CodeChar = "d"

            End If
            If A = "30" Then
                CodeChar = "e"

            End If
            If A = "31" Then
                CodeChar = "f"

            End If
            If A = "32" Then
                CodeChar = "g"

            End If
            If A = "33" Then
                CodeChar = "h"

            End If
            If A = "34" Then
                CodeChar = "i"

            End If
            If A = "35" Then
                CodeChar = "j"

            End If
            If A = "36" Then
                CodeChar = "k"

            End If
            If A = "37" Then
                CodeChar = "l"

            End If
            If A = "38" Then
                CodeChar = "m"

            End If
            If A = "39" Then
                CodeChar = "n"

            End If
            If A = "40" Then
                CodeChar = "o"

            End If
            If A = "41" Then
                CodeChar = "p"

            End If
            If A = "42" Then
                CodeChar = "q"

            End If
            If A = "43" Then
                CodeChar = "r"

            End If
            If A = "44" Then
                CodeChar = "s"

            End If
            If A = "45" Then
                CodeChar = "t"

            End If
            If A = "46" Then
                CodeChar = "u"

            End If
            If A = "47" Then
                CodeChar = "v"

            End If
            If A = "48" Then
                CodeChar = "w"

            End If
            If A = "49" Then
                CodeChar = "x"

            End If
            If A = "50" Then
                CodeChar = "y"

            End If
            If A = "51" Then
                CodeChar = "z"

            End If
            ' From 52 onward the codes are non-ASCII characters. The table keys in this and the
            ' other rate methods use the same characters, so the file must keep an encoding that
            ' preserves them, or keys and codes would stop matching.
            If A = "52" Then
                CodeChar = "ž"

            End If
            If A = "53" Then
                CodeChar = "Ÿ"

            End If
            If A = "54" Then
                CodeChar = "À"

            End If
            If A = "55" Then
                CodeChar = "Á"

            End If
            If A = "56" Then
                CodeChar = "Â"

            End If
            If A = "57" Then
                CodeChar = "Ã"

            End If
            If A = "58" Then
                CodeChar = "Ä"

            End If
            If A = "59" Then
                CodeChar = "Å"

            End If
            If A = "60" Then
                CodeChar = "Ç"

            End If
            If A = "61" Then
                CodeChar = "È"

            End If
            If A = "62" Then
                CodeChar = "É"

            End If
            If A = "63" Then
                CodeChar = "Ê"

            End If
            If A = "64" Then
                CodeChar = "Ë"

            End If
            If A = "65" Then
                CodeChar = "Ì"

            End If
            If A = "66" Then
                CodeChar = "Í"

            End If
            If A = "67" Then
                CodeChar = "Î"

            End If
            If A = "68" Then
                CodeChar = "Ï"

            End If
            If A = "69" Then
                CodeChar = "Ò"

            End If
            If A = "70" Then
                CodeChar = "Ó"

            End If
            If A = "71" Then
                CodeChar = "Ô"

            End If
            If A = "72" Then
                CodeChar = "Õ"

            End If
            If A = "73" Then
                CodeChar = "Ö"

            End If
            If A = "74" Then
                CodeChar = "Ù"

            End If
            If A = "75" Then
                CodeChar = "Ú"

            End If
            If A = "76" Then
                CodeChar = "Û"

            End If
            If A = "77" Then
                CodeChar = "Ü"

            End If
            If A = "78" Then
                CodeChar = "à"

            End If
            If A = "79" Then
                CodeChar = "á"

            End If
            If A = "80" Then
                CodeChar = "â"

            End If
            If A = "81" Then
                CodeChar = "ã"

            End If
            If A = "82" Then
                CodeChar = "ä"

            End If
            If A = "83" Then
                CodeChar = "å"

            End If
            If A = "84" Then
                CodeChar = "è"

            End If
            If A = "85" Then
                CodeChar = "é"

            End If
            If A = "86" Then
                CodeChar = "ê"

            End If
            If A = "87" Then
                CodeChar = "ë"

            End If
            If A = "88" Then
                CodeChar = "ì"

            End If
            If A = "89" Then
                CodeChar = "í"

            End If
            If A = "90" Then
                CodeChar = "î"

            End If
            If A = "91" Then
                CodeChar = "ï"

            End If
            If A = "92" Then
                CodeChar = "ò"

            End If
            If A = "93" Then
                CodeChar = "ó"

            End If
            If A = "94" Then
                CodeChar = "ô"

            End If
            If A = "95" Then
                CodeChar = "õ"

            End If
            If A = "96" Then
                CodeChar = "ö"

            End If
            If A = "97" Then
                CodeChar = "ù"

            End If
            If A = "98" Then
                CodeChar = "ú"

            End If
            If A = "99" Then
                CodeChar = "û"

            End If
            If A = "100" Then
                CodeChar = "ü"

            End If
            ' The result is a one-character string for a recognised input and "" otherwise. The
            ' same value stays in CodeChar until the next call.
            Return CodeChar
        End Function

        ''' <summary>
        ''' Rate table for plan 2. Every key starts with "AA", so it only has rows for term "0" and
        ''' PPT "0"; any other term or PPT leaves B unchanged. The third character covers ages 15
        ''' ("P") to 60 ("Ç"), and the rate rises with age from 17.95 to 82.85. For example, age 30
        ''' encodes to "e", the key "AAe" matches, and B becomes 26.5.
        ''' </summary>
        Public Shared Function Plan2(ByVal A As String) As Double
            ' Each key is a separate If with a distinct literal, so at most one row matches and B
            ' is written only on that match; the rest of the tests still run.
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
                ' Age 30 lands here, the example traced above; ages just below and above it step
                ' by about 0.8 per year at this point in the table.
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
            ' From age 52 the third character is non-ASCII. For example, age 52 encodes to "ž",
            ' making the key "AAž" and the rate 58.5.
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
            ' Age 60 is the last row; age 61 encodes to "È", no key here matches it, and B keeps
            ' its earlier value.
            If A = "AAÇ" Then
                B = 82.85
            End If

            ' B is returned whether or not a row matched. After TPratesNew's reset an unmatched
            ' key returns 0, but a direct call that skips TPratesNew returns whatever rate the
            ' last lookup stored.
            Return B
        End Function

       
    End Class

End Module
