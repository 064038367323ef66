Imports System.Math
Imports Perfect_Agent_Plus.X

Partial Module CTPrate
    Partial Friend NotInheritable Class l
        ''' <summary>
        ''' Shared fields are overwritten by each call. CriRateNew keeps the last D, so a call
        ''' whose gender matches no branch returns the previous call's value.
        ''' </summary>
        Public Shared B As Double = 0
        Public Shared D As Double = 0
        Public Shared E As Integer = 0
        Public Shared O As Double = 0
        Public Shared P As Double = 0
        Public Shared C As String = ""
        Public Shared X As String = ""
        Public Shared Y As String = ""
        Public Shared Z As String = ""

        ''' <summary>
        ''' Builds the same three-character key as TPratesNew and picks the table by the first
        ''' letter of Gen only. The comparison is case-sensitive, and an empty Gen throws
        ''' ArgumentOutOfRangeException.
        ''' </summary>
        Public Shared Function CriRateNew(ByVal Plan As String, ByVal Term As String, ByVal PPT As String, ByVal Age As String, ByVal Gen As String) As Double
            ' E is not read by the gender branches.
            E = Val(Plan)
            X = NumCode(Term)
            Y = NumCode(PPT)
            Z = NumCode(Age)

            ' A key from term 20, PPT 15 and age 35 is "U" + "P" + "j" = "UPj".
            If Gen.Substring(0, 1) = "M" Then D = CrNewM(X + Y + Z)
            If Gen.Substring(0, 1) = "F" Then D = CrNewF(X + Y + Z)
            Return D
        End Function

        ''' <summary>
        ''' Val reads leading digits, so "914" and "914 x" both select plan 914. The result is
        ''' rounded into the Integer E.
        ''' </summary>
        Public Shared Function TPratesNew(ByVal Plan As String, ByVal Term As String, ByVal PPT As String, ByVal Age As String) As Double
            B = 0
            D = 0
            E = Val(Plan)
            X = NumCode(Term)
            Y = NumCode(PPT)
            Z = NumCode(Age)

            ' Plan numbers 914 and up map to table functions whose names are 100 lower. Only one
            ' branch can match E, so the order of these lines does not matter.
            If E = 914 Then D = Plan814(X + Y + Z)
            If E = 915 Then D = Plan815(X + Y + Z)
            If E = 916 Then D = Plan816(X + Y + Z)
            If E = 917 Then D = Plan817(X + Y + Z)
            If E = 918 Then D = Plan818(X + Y + Z)
            If E = 920 Then D = Plan820(X + Y + Z)
            If E = 921 Then D = Plan821(X + Y + Z)
            If E = 922 Then D = Plan822(X + Y + Z)
            If E = 923 Then D = Plan823(X + Y + Z)
            If E = 926 Then D = Plan826(X + Y + Z)
            If E = 927 Then D = Plan827(X + Y + Z)
            If E = 930 Then D = Plan830(X + Y + Z)
            If E = 932 Then D = Plan832(X + Y + Z)
            If E = 931 Then D = Plan831(X + Y + Z)
            If E = 933 Then D = Plan833(X + Y + Z)
            If E = 934 Then D = Plan834(X + Y + Z)
            ' Plan 935 always returns zero and does not use the key.
            If E = 935 Then D = 0.0
            If E = 936 Then D = Plan836(X + Y + Z)
            If E = 937 Then D = Plan837(X + Y + Z)
            If E = 938 Then D = Plan838(X + Y + Z)
            If E = 941 Then D = Plan841(X + Y + Z)
            If E = 943 Then D = Plan843(X + Y + Z)
            If E = 944 Then D = Plan844(X + Y + Z)
            If E = 945 Then D = Plan845(X + Y + Z)
            If E = 946 Then D = Plan846(X + Y + Z)
            If E = 947 Then D = Plan847(X + Y + Z)
            If E = 948 Then D = Plan848(X + Y + Z)

            ' Plan 905 uses options 1 to 4. Any other TP_Option leaves D at zero.
            If TP_Option = 1 Then
                If E = 905 Then D = Plan905_1(X + Y + Z)
            End If
            If TP_Option = 2 Then
                If E = 905 Then D = Plan905_2(X + Y + Z)
            End If
            If TP_Option = 3 Then
                If E = 905 Then D = Plan905_3(X + Y + Z)
            End If
            If TP_Option = 4 Then
                If E = 905 Then D = Plan905_4(X + Y + Z)
            End If

            'ERP

            If TP_Option = 0 Then
                ' Plan 853 uses options 0 to 2, unlike 905 and 861.
                If E = 853 Then D = TP853_0(X + Y + Z)
            End If
            If TP_Option = 1 Then
                If E = 853 Then D = TP853_1(X + Y + Z)
            End If
            If TP_Option = 2 Then
                If E = 853 Then D = TP853_2(X + Y + Z)
            End If

            'New Plan

            If E = 860 Then D = Plan860(X + Y + Z)

            ' Plan 861 uses options 1 to 4. Plan 860 above ignores TP_Option.
            If TP_Option = 1 Then
                If E = 861 Then D = Plan861_1(X + Y + Z)
            End If
            If TP_Option = 2 Then
                If E = 861 Then D = Plan861_2(X + Y + Z)
            End If
            If TP_Option = 3 Then
                If E = 861 Then D = Plan861_3(X + Y + Z)
            End If
            If TP_Option = 4 Then
                If E = 861 Then D = Plan861_4(X + Y + Z)
            End If

            Return D

        End Function




        ''' <summary>
        ''' Maps "0" to "100" to a single character, so each key part is exactly one character long.
        ''' 0 to 25 give "A" to "Z", 26 to 51 give "a" to "z", and 52 to 100 give the characters
        ''' listed below. Matching is by exact string, so "05", " 5" or "101" set nothing and return
        ''' an empty string.
        ''' </summary>
        Public Shared Function NumCode(ByVal A As String) As String
            C = ""
            If A = "0" Then C = "A"
            If A = "1" Then C = "B"
            If A = "2" Then C = "C"
            If A = "3" Then C = "D"
            If A = "4" Then C = "E"
            If A = "5" Then C = "F"
            If A = "6" Then C = "G"
            If A = "7" Then C = "H"
            If A = "8" Then C = "I"
            If A = "9" Then C = "J"

            If A = "10" Then C = "K"
            If A = "11" Then C = "L"
            If A = "12" Then C = "M"
            If A = "13" Then C = "N"
            If A = "14" Then C = "O"
            If A = "15" Then C = "P"
            If A = "16" Then C = "Q"
            If A = "17" Then C = "R"
            If A = "18" Then C = "S"
            If A = "19" Then C = "T"

            If A = "20" Then C = "U"
            If A = "21" Then C = "V"
            If A = "22" Then C = "W"
            If A = "23" Then C = "X"
            If A = "24" Then C = "Y"
            If A = "25" Then C = "Z"
            If A = "26" Then C = "a"
            If A = "27" Then C = "b"
            If A = "28" Then C = "c"
            If A = "29" Then C = "d"

            If A = "30" Then C = "e"
            If A = "31" Then C = "f"
            If A = "32" Then C = "g"
            If A = "33" Then C = "h"
            If A = "34" Then C = "i"
            If A = "35" Then C = "j"
            If A = "36" Then C = "k"
            If A = "37" Then C = "l"
            If A = "38" Then C = "m"
            If A = "39" Then C = "n"

            If A = "40" Then C = "o"
            If A = "41" Then C = "p"
            If A = "42" Then C = "q"
            If A = "43" Then C = "r"
            If A = "44" Then C = "s"
            If A = "45" Then C = "t"
            If A = "46" Then C = "u"
            If A = "47" Then C = "v"
            If A = "48" Then C = "w"
            If A = "49" Then C = "x"

            If A = "50" Then C = "y"
            If A = "51" Then C = "z"
            If A = "52" Then C = "ž"
            If A = "53" Then C = "Ÿ"
            If A = "54" Then C = "À"
            If A = "55" Then C = "Á"
            If A = "56" Then C = "Â"
            If A = "57" Then C = "Ã"
            If A = "58" Then C = "Ä"
            If A = "59" Then C = "Å"

            If A = "60" Then C = "Ç"
            If A = "61" Then C = "È"
            If A = "62" Then C = "É"
            If A = "63" Then C = "Ê"
            If A = "64" Then C = "Ë"
            If A = "65" Then C = "Ì"
            If A = "66" Then C = "Í"
            If A = "67" Then C = "Î"
            If A = "68" Then C = "Ï"
            If A = "69" Then C = "Ò"

            If A = "70" Then C = "Ó"
            If A = "71" Then C = "Ô"
            If A = "72" Then C = "Õ"
            If A = "73" Then C = "Ö"
            If A = "74" Then C = "Ù"
            If A = "75" Then C = "Ú"
            If A = "76" Then C = "Û"
            If A = "77" Then C = "Ü"
            If A = "78" Then C = "à"
            If A = "79" Then C = "á"

            If A = "80" Then C = "â"
            If A = "81" Then C = "ã"
            If A = "82" Then C = "ä"
            If A = "83" Then C = "å"
            If A = "84" Then C = "è"
            If A = "85" Then C = "é"
            If A = "86" Then C = "ê"
            If A = "87" Then C = "ë"
            If A = "88" Then C = "ì"
            If A = "89" Then C = "í"

            If A = "90" Then C = "î"
            If A = "91" Then C = "ï"
            If A = "92" Then C = "ò"
            If A = "93" Then C = "ó"
            If A = "94" Then C = "ô"
            If A = "95" Then C = "õ"
            If A = "96" Then C = "ö"
            If A = "97" Then C = "ù"
            If A = "98" Then C = "ú"
            If A = "99" Then C = "û"

            If A = "100" Then C = "ü"

            Return C
        End Function
    End Class
End Module
