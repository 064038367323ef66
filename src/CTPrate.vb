' Produces a Double value by turning term, PPT and age strings into one character each and looking
' the joined three-character key up in a table function. CriRateNew picks that table by the first
' letter of the gender, and TPratesNew picks it by the plan number and, for some plans, by
' TP_Option. Both entry points run NumCode on Term, then PPT, then Age, and join the codes in that
' order. The shared fields keep the inputs and result of the latest call, so each call replaces
' what the previous one left. A part that NumCode does not recognise becomes empty, which shortens
' the key.
Imports System.Math
Imports Perfect_Agent_Plus.X

Partial Module CTPrate
    Partial Friend NotInheritable Class CTPRateTables
        ''' <summary>
        ''' Shared fields are overwritten by each call. CriRateNew and TPratesNew zero B and ResultRate
        ''' first, so a gender or key that matches nothing gives 0, not the previous call's value.
        ''' </summary>
        Public Shared B As Double = 0
        ''' <summary>
        ''' Holds the value the latest CriRateNew or TPratesNew call returned, and stays readable
        ''' after the call until the next call zeroes it.
        ''' </summary>
        Public Shared ResultRate As Double = 0
        ''' <summary>
        ''' Set from Val(Plan) by both entry points; TPratesNew compares it with each plan number
        ''' below.
        ''' </summary>
        Public Shared PlanNo As Integer = 0
        Public Shared O As Double = 0
        Public Shared P As Double = 0
        ''' <summary>
        ''' Working value of NumCode; after an entry point runs it holds the code of the last part
        ''' converted, which is Age's.
        ''' </summary>
        Public Shared CodeChar As String = ""
        ''' <summary>
        ''' TermCode, PPTCode and AgeCode keep the one-character codes of the latest call, in the
        ''' order they are joined into the key.
        ''' </summary>
        Public Shared TermCode As String = ""
        Public Shared PPTCode As String = ""
        Public Shared AgeCode As String = ""

        ''' <summary>
        ''' Gen must hold at least one character, since Substring(0, 1) throws on an empty string.
        ''' Only the first character counts and the match is case-sensitive, so "Male" selects
        ''' CrNewM while "m" selects neither table and the result stays 0.
        ''' </summary>
        Public Shared Function CriRateNew(ByVal Plan As String, ByVal Term As String, ByVal PPT As String, ByVal Age As String, ByVal Gen As String) As Double
            B = 0
            ResultRate = 0
            ' PlanNo is not read by the gender branches.
            PlanNo = Val(Plan)
            ' Each part becomes one character: Term "20", PPT "15" and Age "35" give "U", "P" and
            ' "j", which are joined below into the key "UPj".
            TermCode = NumCode(Term)
            PPTCode = NumCode(PPT)
            AgeCode = NumCode(Age)

            ' String + concatenates here, so the key order is term, PPT, age, and swapping two
            ' parts would look up a different entry.
            If Gen.Substring(0, 1) = "M" Then ResultRate = CrNewM(TermCode + PPTCode + AgeCode)
            ' This line does not depend on the one above, but a first character cannot be both "M"
            ' and "F", so at most one table is consulted.
            If Gen.Substring(0, 1) = "F" Then ResultRate = CrNewF(TermCode + PPTCode + AgeCode)
            Return ResultRate
        End Function

        ''' <summary>
        ''' Val reads leading digits, so "914" and "914 x" both select plan 914. The result is
        ''' rounded into the Integer PlanNo.
        ''' </summary>
        Public Shared Function TPratesNew(ByVal Plan As String, ByVal Term As String, ByVal PPT As String, ByVal Age As String) As Double
            B = 0
            ResultRate = 0
            ' Val returns a Double, and assigning it to the Integer PlanNo rounds it, so "914.6"
            ' becomes 915 and selects that plan's table.
            PlanNo = Val(Plan)
            TermCode = NumCode(Term)
            PPTCode = NumCode(PPT)
            AgeCode = NumCode(Age)

            ' Plan numbers 914 and up map to table functions whose names are 100 lower. Only one
            ' branch can match PlanNo, so the order of these lines does not matter.
            If PlanNo = 914 Then ResultRate = Plan814(TermCode + PPTCode + AgeCode)
            If PlanNo = 915 Then ResultRate = Plan815(TermCode + PPTCode + AgeCode)
            If PlanNo = 916 Then ResultRate = Plan816(TermCode + PPTCode + AgeCode)
            If PlanNo = 917 Then ResultRate = Plan817(TermCode + PPTCode + AgeCode)
            If PlanNo = 918 Then ResultRate = Plan818(TermCode + PPTCode + AgeCode)
            If PlanNo = 920 Then ResultRate = Plan820(TermCode + PPTCode + AgeCode)
            If PlanNo = 921 Then ResultRate = Plan821(TermCode + PPTCode + AgeCode)
            If PlanNo = 922 Then ResultRate = Plan822(TermCode + PPTCode + AgeCode)
            If PlanNo = 923 Then ResultRate = Plan823(TermCode + PPTCode + AgeCode)
            If PlanNo = 926 Then ResultRate = Plan826(TermCode + PPTCode + AgeCode)
            If PlanNo = 927 Then ResultRate = Plan827(TermCode + PPTCode + AgeCode)
            If PlanNo = 930 Then ResultRate = Plan830(TermCode + PPTCode + AgeCode)
            If PlanNo = 932 Then ResultRate = Plan832(TermCode + PPTCode + AgeCode)
            If PlanNo = 931 Then ResultRate = Plan831(TermCode + PPTCode + AgeCode)
            If PlanNo = 933 Then ResultRate = Plan833(TermCode + PPTCode + AgeCode)
            If PlanNo = 934 Then ResultRate = Plan834(TermCode + PPTCode + AgeCode)
            ' Plan 935 has no table here and returns 0 explicitly, the same value an unlisted plan
            ' number gives.
            If PlanNo = 935 Then ResultRate = 0.0
            If PlanNo = 936 Then ResultRate = Plan836(TermCode + PPTCode + AgeCode)
            If PlanNo = 937 Then ResultRate = Plan837(TermCode + PPTCode + AgeCode)
            If PlanNo = 938 Then ResultRate = Plan838(TermCode + PPTCode + AgeCode)
            If PlanNo = 941 Then ResultRate = Plan841(TermCode + PPTCode + AgeCode)
            If PlanNo = 943 Then ResultRate = Plan843(TermCode + PPTCode + AgeCode)
            If PlanNo = 944 Then ResultRate = Plan844(TermCode + PPTCode + AgeCode)
            If PlanNo = 945 Then ResultRate = Plan845(TermCode + PPTCode + AgeCode)
            If PlanNo = 946 Then ResultRate = Plan846(TermCode + PPTCode + AgeCode)
            If PlanNo = 947 Then ResultRate = Plan847(TermCode + PPTCode + AgeCode)
            If PlanNo = 948 Then ResultRate = Plan848(TermCode + PPTCode + AgeCode)

            ' Plan 905 uses options 1 to 4. Any other TP_Option leaves ResultRate at zero.
            If TP_Option = 1 Then
                If PlanNo = 905 Then ResultRate = Plan905_1(TermCode + PPTCode + AgeCode)
            End If
            If TP_Option = 2 Then
                If PlanNo = 905 Then ResultRate = Plan905_2(TermCode + PPTCode + AgeCode)
            End If
            If TP_Option = 3 Then
                If PlanNo = 905 Then ResultRate = Plan905_3(TermCode + PPTCode + AgeCode)
            End If
            If TP_Option = 4 Then
                If PlanNo = 905 Then ResultRate = Plan905_4(TermCode + PPTCode + AgeCode)
            End If

            'ERP

            If TP_Option = 0 Then
                ' Plan 853 takes options 0 to 2, while 905 and 861 start at 1. TP_Option is read
                ' here but never set by this class.
                If PlanNo = 853 Then ResultRate = TP853_0(TermCode + PPTCode + AgeCode)
            End If
            If TP_Option = 1 Then
                If PlanNo = 853 Then ResultRate = TP853_1(TermCode + PPTCode + AgeCode)
            End If
            If TP_Option = 2 Then
                If PlanNo = 853 Then ResultRate = TP853_2(TermCode + PPTCode + AgeCode)
            End If

            'New Plan

            If PlanNo = 860 Then ResultRate = Plan860(TermCode + PPTCode + AgeCode)

            ' Plan 861 takes TP_Option 1 to 4 like 905, while plan 860 above ignores the option.
            If TP_Option = 1 Then
                If PlanNo = 861 Then ResultRate = Plan861_1(TermCode + PPTCode + AgeCode)
            End If
            If TP_Option = 2 Then
                If PlanNo = 861 Then ResultRate = Plan861_2(TermCode + PPTCode + AgeCode)
            End If
            If TP_Option = 3 Then
                If PlanNo = 861 Then ResultRate = Plan861_3(TermCode + PPTCode + AgeCode)
            End If
            If TP_Option = 4 Then
                If PlanNo = 861 Then ResultRate = Plan861_4(TermCode + PPTCode + AgeCode)
            End If

            ' A plan number that no branch names, such as 919, returns 0 because ResultRate was
            ' zeroed at the start. So does 905, 853 or 861 with an option outside its range.
            Return ResultRate

        End Function




        ''' <summary>
        ''' Maps "0" to "100" to a single character, so each key part is exactly one character long.
        ''' 0 to 25 give "A" to "Z", 26 to 51 give "a" to "z", and 52 to 100 give the characters
        ''' listed below. Matching is by exact string, so "05", " 5" or "101" set nothing and return
        ''' an empty string.
        ''' </summary>
        Public Shared Function NumCode(ByVal A As String) As String
            ' CodeChar is reset first because it is shared; without this, an unmatched input would
            ' return the code left by the previous call.
            CodeChar = ""
            ' Every comparison runs even after a match. The literals are all different, so at most
            ' one assignment happens and the order of the lines does not change the result.
            If A = "0" Then CodeChar = "A"
            If A = "1" Then CodeChar = "B"
            If A = "2" Then CodeChar = "C"
            If A = "3" Then CodeChar = "D"
            If A = "4" Then CodeChar = "E"
            If A = "5" Then CodeChar = "F"
            If A = "6" Then CodeChar = "G"
            If A = "7" Then CodeChar = "H"
            If A = "8" Then CodeChar = "I"
            If A = "9" Then CodeChar = "J"

            If A = "10" Then CodeChar = "K"
            If A = "11" Then CodeChar = "L"
            If A = "12" Then CodeChar = "M"
            If A = "13" Then CodeChar = "N"
            If A = "14" Then CodeChar = "O"
            If A = "15" Then CodeChar = "P"
            If A = "16" Then CodeChar = "Q"
            If A = "17" Then CodeChar = "R"
            If A = "18" Then CodeChar = "S"
            If A = "19" Then CodeChar = "T"

            If A = "20" Then CodeChar = "U"
            If A = "21" Then CodeChar = "V"
            If A = "22" Then CodeChar = "W"
            If A = "23" Then CodeChar = "X"
            If A = "24" Then CodeChar = "Y"
            If A = "25" Then CodeChar = "Z"
            ' After "Z" the codes switch to lower case, so keys are case-sensitive: "25" gives "Z"
            ' and "51" gives "z".
            If A = "26" Then CodeChar = "a"
            If A = "27" Then CodeChar = "b"
            If A = "28" Then CodeChar = "c"
            If A = "29" Then CodeChar = "d"

            If A = "30" Then CodeChar = "e"
            If A = "31" Then CodeChar = "f"
            If A = "32" Then CodeChar = "g"
            If A = "33" Then CodeChar = "h"
            If A = "34" Then CodeChar = "i"
            If A = "35" Then CodeChar = "j"
            If A = "36" Then CodeChar = "k"
            If A = "37" Then CodeChar = "l"
            If A = "38" Then CodeChar = "m"
            If A = "39" Then CodeChar = "n"

            If A = "40" Then CodeChar = "o"
            If A = "41" Then CodeChar = "p"
            If A = "42" Then CodeChar = "q"
            If A = "43" Then CodeChar = "r"
            If A = "44" Then CodeChar = "s"
            If A = "45" Then CodeChar = "t"
            If A = "46" Then CodeChar = "u"
            If A = "47" Then CodeChar = "v"
            If A = "48" Then CodeChar = "w"
            If A = "49" Then CodeChar = "x"

            If A = "50" Then CodeChar = "y"
            If A = "51" Then CodeChar = "z"
            ' From 52 on the codes are characters outside ASCII, so Age "60" with Term "20" and
            ' PPT "15" yields the key "UPÇ".
            If A = "52" Then CodeChar = "ž"
            If A = "53" Then CodeChar = "Ÿ"
            If A = "54" Then CodeChar = "À"
            If A = "55" Then CodeChar = "Á"
            If A = "56" Then CodeChar = "Â"
            If A = "57" Then CodeChar = "Ã"
            If A = "58" Then CodeChar = "Ä"
            If A = "59" Then CodeChar = "Å"

            If A = "60" Then CodeChar = "Ç"
            If A = "61" Then CodeChar = "È"
            If A = "62" Then CodeChar = "É"
            If A = "63" Then CodeChar = "Ê"
            If A = "64" Then CodeChar = "Ë"
            If A = "65" Then CodeChar = "Ì"
            If A = "66" Then CodeChar = "Í"
            If A = "67" Then CodeChar = "Î"
            If A = "68" Then CodeChar = "Ï"
            If A = "69" Then CodeChar = "Ò"

            If A = "70" Then CodeChar = "Ó"
            If A = "71" Then CodeChar = "Ô"
            If A = "72" Then CodeChar = "Õ"
            If A = "73" Then CodeChar = "Ö"
            If A = "74" Then CodeChar = "Ù"
            If A = "75" Then CodeChar = "Ú"
            If A = "76" Then CodeChar = "Û"
            If A = "77" Then CodeChar = "Ü"
            If A = "78" Then CodeChar = "à"
            If A = "79" Then CodeChar = "á"

            If A = "80" Then CodeChar = "â"
            If A = "81" Then CodeChar = "ã"
            If A = "82" Then CodeChar = "ä"
            If A = "83" Then CodeChar = "å"
            If A = "84" Then CodeChar = "è"
            If A = "85" Then CodeChar = "é"
            If A = "86" Then CodeChar = "ê"
            If A = "87" Then CodeChar = "ë"
            If A = "88" Then CodeChar = "ì"
            If A = "89" Then CodeChar = "í"

            If A = "90" Then CodeChar = "î"
            If A = "91" Then CodeChar = "ï"
            If A = "92" Then CodeChar = "ò"
            If A = "93" Then CodeChar = "ó"
            If A = "94" Then CodeChar = "ô"
            If A = "95" Then CodeChar = "õ"
            If A = "96" Then CodeChar = "ö"
            If A = "97" Then CodeChar = "ù"
            If A = "98" Then CodeChar = "ú"
            If A = "99" Then CodeChar = "û"

            ' 100 is the highest value mapped; "101" and above, negatives, and decimals such as
            ' "35.5" return an empty string.
            If A = "100" Then CodeChar = "ü"

            ' Callers join this result without checking it, so an empty return shortens the key by
            ' one character: Age "101" with Term "20" and PPT "15" gives "UP".
            Return CodeChar
        End Function
    End Class
End Module
