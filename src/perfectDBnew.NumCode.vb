' Maps a number written as text, from 0 to 100, to a single character, so each value can be stored
' or shown as one symbol. The function stands alone and needs no setup or call order.
Imports System.Data.SQLite
Imports System.Management


Partial Module perfectDBnew
    Friend NotInheritable Partial Class PlanDB

        ''' <summary>
        ''' The input must be the exact decimal text, with no padding. "07", " 7" or "7.0" match
        ''' nothing and give an empty string. Each If is tested in turn, and the literals are all
        ''' distinct, so at most one assignment runs.
        ''' </summary>
        Public Shared Function NumCode(ByVal A As String) As String
            ' The empty string is the result for anything outside "0" to "100", so callers must
            ' treat "" as "no code". In Visual Basic, comparing Nothing with a string literal
            ' behaves like comparing "", so a Nothing input also returns "".
            Dim Z As String = ""
            ' Values 0 to 25 give the capitals in order. For example, "3" gives "D".
            If A = "0" Then Z = "A"
            If A = "1" Then Z = "B"
            If A = "2" Then Z = "C"
            If A = "3" Then Z = "D"
            If A = "4" Then Z = "E"
            If A = "5" Then Z = "F"
            If A = "6" Then Z = "G"
            If A = "7" Then Z = "H"
            If A = "8" Then Z = "I"
            If A = "9" Then Z = "J"
            If A = "10" Then Z = "K"
            If A = "11" Then Z = "L"
            If A = "12" Then Z = "M"
            If A = "13" Then Z = "N"
            If A = "14" Then Z = "O"
            If A = "15" Then Z = "P"
            If A = "16" Then Z = "Q"
            If A = "17" Then Z = "R"
            If A = "18" Then Z = "S"
            If A = "19" Then Z = "T"
            If A = "20" Then Z = "U"
            If A = "21" Then Z = "V"
            If A = "22" Then Z = "W"
            If A = "23" Then Z = "X"
            If A = "24" Then Z = "Y"
            If A = "25" Then Z = "Z"
            ' Values 26 to 51 give the lowercase letters, offset by 26. For example, "27" gives
            ' the second letter, "b".
            If A = "26" Then Z = "a"
            If A = "27" Then Z = "b"
            If A = "28" Then Z = "c"
            If A = "29" Then Z = "d"
            If A = "30" Then Z = "e"
            If A = "31" Then Z = "f"
            If A = "32" Then Z = "g"
            If A = "33" Then Z = "h"
            If A = "34" Then Z = "i"
            If A = "35" Then Z = "j"
            If A = "36" Then Z = "k"
            If A = "37" Then Z = "l"
            If A = "38" Then Z = "m"
            If A = "39" Then Z = "n"
            If A = "40" Then Z = "o"
            If A = "41" Then Z = "p"
            If A = "42" Then Z = "q"
            If A = "43" Then Z = "r"
            If A = "44" Then Z = "s"
            If A = "45" Then Z = "t"
            If A = "46" Then Z = "u"
            If A = "47" Then Z = "v"
            If A = "48" Then Z = "w"
            If A = "49" Then Z = "x"
            If A = "50" Then Z = "y"
            If A = "51" Then Z = "z"
            ' From 52 on, the characters are accented letters chosen one by one, and their code
            ' points do not form a contiguous run. Arithmetic on character codes would therefore
            ' not reproduce this table, so a change here must edit each line.
            If A = "52" Then Z = "ž"
            If A = "53" Then Z = "Ÿ"
            If A = "54" Then Z = "À"
            If A = "55" Then Z = "Á"
            If A = "56" Then Z = "Â"
            If A = "57" Then Z = "Ã"
            If A = "58" Then Z = "Ä"
            If A = "59" Then Z = "Å"
            If A = "60" Then Z = "Ç"
            If A = "61" Then Z = "È"
            If A = "62" Then Z = "É"
            If A = "63" Then Z = "Ê"
            If A = "64" Then Z = "Ë"
            If A = "65" Then Z = "Ì"
            If A = "66" Then Z = "Í"
            If A = "67" Then Z = "Î"
            If A = "68" Then Z = "Ï"
            If A = "69" Then Z = "Ò"
            If A = "70" Then Z = "Ó"
            If A = "71" Then Z = "Ô"
            If A = "72" Then Z = "Õ"
            If A = "73" Then Z = "Ö"
            If A = "74" Then Z = "Ù"
            If A = "75" Then Z = "Ú"
            If A = "76" Then Z = "Û"
            If A = "77" Then Z = "Ü"
            If A = "78" Then Z = "à"
            If A = "79" Then Z = "á"
            If A = "80" Then Z = "â"
            If A = "81" Then Z = "ã"
            If A = "82" Then Z = "ä"
            If A = "83" Then Z = "å"
            If A = "84" Then Z = "è"
            If A = "85" Then Z = "é"
            If A = "86" Then Z = "ê"
            If A = "87" Then Z = "ë"
            If A = "88" Then Z = "ì"
            If A = "89" Then Z = "í"
            If A = "90" Then Z = "î"
            If A = "91" Then Z = "ï"
            If A = "92" Then Z = "ò"
            If A = "93" Then Z = "ó"
            If A = "94" Then Z = "ô"
            If A = "95" Then Z = "õ"
            If A = "96" Then Z = "ö"
            If A = "97" Then Z = "ù"
            If A = "98" Then Z = "ú"
            If A = "99" Then Z = "û"
            If A = "100" Then Z = "ü"

            ' There is no reverse lookup here, so a decoder must use the same table.
            Return Z
        End Function

    End Class
End Module
