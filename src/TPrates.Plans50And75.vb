' Maps short text codes to fixed Double rates through two shared lookup functions, Plan50 and
' Plan75, on a class nested in a partial module. Each function compares its argument against a
' hard-coded list of codes with a chain of independent If statements, writes the matching rate
' into B, and returns B. The two functions do not call each other and can be called in any order.
Partial Module TPrates
    Partial Class TPRateTables
        ''' <summary>
        ''' Looks up a Plan50 rate for the code A. Codes come in groups that share a doubled first
        ''' pair, and within each group the rate rises with the third letter, for example VVE 31.25,
        ''' VVJ 36.2 and VVO 42.0.
        ''' </summary>
        Public Shared Function Plan50(ByVal A As String) As Double
            ' Every If is evaluated on each call, with no early exit. The codes in this list are
            ' distinct, so at most one assignment fires and the order of the lines does not change
            ' the result.
            If A = "LLO" Then B = 82.5
            If A = "MMN" Then B = 73.2
            If A = "NNM" Then B = 65.4
            If A = "OOL" Then B = 58.8
            If A = "PPK" Then B = 53.1
            If A = "QQJ" Then B = 48.2
            If A = "QQO" Then B = 56.25
            If A = "RRI" Then B = 43.95
            If A = "RRN" Then B = 51.2
            If A = "SSH" Then B = 40.2
            If A = "SSM" Then B = 46.75
            If A = "TTG" Then B = 36.85
            If A = "TTL" Then B = 42.8
            If A = "UUF" Then B = 33.9
            If A = "UUK" Then B = 39.3
            If A = "VVE" Then B = 31.25
            If A = "VVJ" Then B = 36.2
            ' The # suffix types the literal as Double, so 42.0# and 42.0 give the same value
            ' here.
            If A = "VVO" Then B = 42.0#
            If A = "WWD" Then B = 28.9
            If A = "WWI" Then B = 33.4
            If A = "WWN" Then B = 38.75
            If A = "XXC" Then B = 26.75
            If A = "XXH" Then B = 30.9
            If A = "XXM" Then B = 35.8
            If A = "YYB" Then B = 24.8
            If A = "YYG" Then B = 28.65
            If A = "YYL" Then B = 33.1
            If A = "ZZA" Then B = 23.0#
            If A = "ZZF" Then B = 26.6
            If A = "ZZK" Then B = 30.7
            ' Lowercase codes continue the list after the ZZ group. They differ from the uppercase
            ' codes by more than case, so even under Option Compare Text no argument can match two
            ' of them.
            If A = "aaE" Then B = 24.7
            If A = "aaJ" Then B = 28.5
            If A = "aaO" Then B = 33.05
            If A = "bbD" Then B = 23.0#
            If A = "bbI" Then B = 26.5
            If A = "bbN" Then B = 30.7
            If A = "ccC" Then B = 21.45
            If A = "ccH" Then B = 24.7
            If A = "ccM" Then B = 28.55
            If A = "ddB" Then B = 20.0#
            If A = "ddG" Then B = 23.0#
            If A = "ddL" Then B = 26.6
            If A = "eeA" Then B = 18.7
            If A = "eeF" Then B = 21.5
            If A = "eeK" Then B = 24.8
            If A = "ffE" Then B = 20.05
            If A = "ffJ" Then B = 23.15
            If A = "ffO" Then B = 26.9
            If A = "ggD" Then B = 18.75
            If A = "ggI" Then B = 21.65
            If A = "ggN" Then B = 25.15
            If A = "hhC" Then B = 17.55
            If A = "hhH" Then B = 20.25
            If A = "hhM" Then B = 23.5
            If A = "iiB" Then B = 16.45
            If A = "iiG" Then B = 18.95
            If A = "iiL" Then B = 21.95
            If A = "jjA" Then B = 15.45
            If A = "jjF" Then B = 17.75
            If A = "jjK" Then B = 20.55
            If A = "kkE" Then B = 16.65
            If A = "kkJ" Then B = 19.25
            If A = "kkO" Then B = 22.55
            If A = "llD" Then B = 15.6
            If A = "llI" Then B = 18.05
            If A = "llN" Then B = 21.15
            If A = "mmC" Then B = 14.65
            If A = "mmH" Then B = 16.95
            If A = "mmM" Then B = 19.8
            If A = "nnB" Then B = 13.75
            If A = "nnG" Then B = 15.9
            If A = "nnL" Then B = 18.6
            If A = "ooA" Then B = 12.95
            If A = "ooF" Then B = 14.95
            If A = "ooK" Then B = 17.45
            If A = "ppE" Then B = 14.05
            If A = "ppJ" Then B = 16.35
            If A = "ppO" Then B = 19.4
            If A = "qqD" Then B = 13.2
            If A = "qqI" Then B = 15.4
            If A = "qqN" Then B = 18.25
            If A = "rrC" Then B = 12.4
            If A = "rrH" Then B = 14.45
            If A = "rrM" Then B = 17.1
            If A = "ssB" Then B = 11.7
            If A = "ssG" Then B = 13.6
            If A = "ssL" Then B = 16.1
            If A = "ttA" Then B = 11.0#
            If A = "ttF" Then B = 12.8
            If A = "ttK" Then B = 15.1
            If A = "uuE" Then B = 12.05
            If A = "uuJ" Then B = 14.2
            If A = "uuO" Then B = 17.15
            If A = "vvD" Then B = 11.35
            If A = "vvI" Then B = 13.4
            If A = "vvN" Then B = 16.15
            If A = "wwC" Then B = 10.7
            If A = "wwH" Then B = 12.6
            If A = "wwM" Then B = 15.15
            If A = "xxB" Then B = 10.1
            If A = "xxG" Then B = 11.85
            If A = "xxL" Then B = 14.3
            ' The last group holds the lowest rates in the list: Plan50("yyA") returns 9.5,
            ' against 82.5 for "LLO" at the top.
            If A = "yyA" Then B = 9.5
            If A = "yyF" Then B = 11.2
            If A = "yyK" Then B = 13.45

            ' B is assigned only when A equals one of the codes above, and this function sets no
            ' fallback value for any other input.
            Return B
        End Function

        ''' <summary>
        ''' Looks up a Plan75 rate for the code A. Every code starts with UU, and the rate never
        ''' falls as the third character moves from N through Z and then from a through y, running
        ''' from 64.95 up to 83.9.
        ''' </summary>
        Public Shared Function Plan75(ByVal A As String) As Double
            ' UUN, UUO and UUP all give 64.95, and UUQ and UUR both give 65.0, so these codes
            ' cannot be told apart by the result alone.
            If A = "UUN" Then B = 64.95
            If A = "UUO" Then B = 64.95
            If A = "UUP" Then B = 64.95
            If A = "UUQ" Then B = 65.0#
            If A = "UUR" Then B = 65.0#
            If A = "UUS" Then B = 65.05
            If A = "UUT" Then B = 65.1
            If A = "UUU" Then B = 65.15
            If A = "UUV" Then B = 65.25
            If A = "UUW" Then B = 65.35
            If A = "UUX" Then B = 65.45
            If A = "UUY" Then B = 65.55
            If A = "UUZ" Then B = 65.7
            ' From here on the third character is lowercase. Under the default Option Compare
            ' Binary, "UUn" and "UUN" are different keys. Under Option Compare Text, the = test
            ' would match both lines and the later one would win, so Plan75("UUN") would return
            ' 71.1 instead of 64.95.
            If A = "UUa" Then B = 65.85
            If A = "UUb" Then B = 66.05
            If A = "UUc" Then B = 66.25
            If A = "UUd" Then B = 66.5
            If A = "UUe" Then B = 66.8
            If A = "UUf" Then B = 67.1
            If A = "UUg" Then B = 67.45
            If A = "UUh" Then B = 67.85
            If A = "UUi" Then B = 68.25
            If A = "UUj" Then B = 68.7
            If A = "UUk" Then B = 69.25
            If A = "UUl" Then B = 69.8
            If A = "UUm" Then B = 70.45
            If A = "UUn" Then B = 71.1
            If A = "UUo" Then B = 71.85
            If A = "UUp" Then B = 72.65
            If A = "UUq" Then B = 73.55
            If A = "UUr" Then B = 74.5
            If A = "UUs" Then B = 75.55
            If A = "UUt" Then B = 76.7
            If A = "UUu" Then B = 77.9
            If A = "UUv" Then B = 79.25
            If A = "UUw" Then B = 80.7
            If A = "UUx" Then B = 82.25
            If A = "UUy" Then B = 83.9
            ' As in Plan50, B takes a value from this list only if A matched one of the codes
            ' above.
            Return B
        End Function
    End Class
End Module
