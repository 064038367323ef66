' Turns a short code string into a fixed Double value by comparing it against a long, flat run of
' string literals inside one shared function, Plan822, of the partial class CTPRateTables. The
' codes fall into groups whose first two letters are a doubled letter. Inside each group the third
' character steps through S to Z, then a to z, then ž, Ÿ, À and Á, and the stored value rises at
' every step. Every comparison runs on every call, and a match assigns B, whose value is returned
' at the end. A code listed twice would let the later assignment win, so each code appears once.
Partial Module CTPrate
    Partial Class CTPRateTables

        ''' <summary>
        ''' Looks up A among the literal codes below and returns the value stored for it. Each If is
        ''' independent, with no ElseIf and no early exit, so every comparison runs on every call,
        ''' even after a match. Because no code is listed twice, at most one assignment to B
        ''' happens, and the order of the blocks does not change the result. Under VB string
        ''' equality a Nothing argument compares equal to an empty string, and no code is empty, so
        ''' Nothing matches no block. Matched codes yield values from 2.02 up to 13.6.
        ''' </summary>
        Public Shared Function Plan822(ByVal A As String) As Double
            ' A must equal a code exactly, character for character. No trimming or padding is
            ' applied, so "PPq " with a trailing space, or the two-letter "PP", finds no match.
            ' Equality follows the project's Option Compare setting. Under the default Binary mode
            ' letter case matters, which is what keeps codes with an uppercase third character
            ' apart from those with a lowercase one.
            If A = "PPq" Then
                ' PP codes are spread over two runs. This one holds q through y, and the run that
                ' opens with "PPS" further down holds S through p. Read together they form one
                ' rising sequence: "PPp" gives 5.5 and "PPq" here gives 5.96. An edit to either
                ' run should keep that join in order.
                B = 5.96
            End If
            If A = "PPr" Then
                ' Steps between neighbouring PP codes widen toward the top of the range. "PPq" to
                ' "PPr" adds 0.51, while "PPx" to "PPy" adds 0.82.
                B = 6.47
            End If
            If A = "PPs" Then
                B = 7.02
            End If
            If A = "PPt" Then
                B = 7.6
            End If
            If A = "PPu" Then
                ' Every value here is a Double literal. A decimal such as 8.23 has no exact binary
                ' form, so it is held as the nearest Double, and sums or differences of these
                ' values can show tiny rounding digits.
                B = 8.23
            End If
            If A = "PPv" Then
                B = 8.91
            End If
            If A = "PPw" Then
                B = 9.63
            End If
            If A = "PPx" Then
                B = 10.39
            End If
            If A = "PPy" Then
                ' "PPy" at 11.21 is the last PP code anywhere in the method. "PPz", and any third
                ' character after it, finds no match.
                B = 11.21
            End If

            '-------Next Group-------

            If A = "QQS" Then
                ' QQ through ZZ each start at third character S, and each stops one step before
                ' the previous group: QQ ends at x, RR at w, and so on down to ZZ at o. As a
                ' result QQ holds 32 codes and ZZ holds 23.
                B = 2.03
            End If
            If A = "QQT" Then
                B = 2.07
            End If
            If A = "QQU" Then
                ' The value 2.1 written here is returned as the Double nearest to 2.1. A caller
                ' that compares results with = matches it only against the same literal, not
                ' against a value computed by arithmetic.
                B = 2.1
            End If
            If A = "QQV" Then
                B = 2.13
            End If
            If A = "QQW" Then
                B = 2.16
            End If
            If A = "QQX" Then
                ' "QQX" at 2.2 is still one of the small early steps of three to four hundredths.
                ' The increments grow steadily after that and reach 0.79 between "QQw" (9.91) and
                ' "QQx" (10.7).
                B = 2.2
            End If
            If A = "QQY" Then
                B = 2.24
            End If
            If A = "QQZ" Then
                B = 2.29
            End If
            If A = "QQa" Then
                ' After uppercase Z the third character carries on with lowercase a, so "QQZ"
                ' (2.29) is followed by "QQa" (2.35). The same hand-over from Z to a appears in
                ' every group of the method.
                B = 2.35
            End If
            If A = "QQb" Then
                B = 2.42
            End If
            If A = "QQc" Then
                B = 2.5
            End If
            If A = "QQd" Then
                B = 2.59
            End If
            If A = "QQe" Then
                B = 2.71
            End If
            If A = "QQf" Then
                B = 2.84
            End If
            If A = "QQg" Then
                B = 2.99
            End If
            If A = "QQh" Then
                B = 3.17
            End If
            If A = "QQi" Then
                B = 3.37
            End If
            If A = "QQj" Then
                B = 3.6
            End If
            If A = "QQk" Then
                ' Halfway through QQ the step size has grown to 0.27, from 3.6 for "QQj" to 3.87
                ' here. Values roughly double between "QQS" and "QQk".
                B = 3.87
            End If
            If A = "QQl" Then
                B = 4.16
            End If
            If A = "QQm" Then
                B = 4.49
            End If
            If A = "QQn" Then
                B = 4.86
            End If
            If A = "QQo" Then
                B = 5.26
            End If
            If A = "QQp" Then
                B = 5.7
            End If
            If A = "QQq" Then
                B = 6.17
            End If
            If A = "QQr" Then
                B = 6.69
            End If
            ' Under Option Compare Binary, "QQs" and "QQS" are separate codes. Under Option
            ' Compare Text, an input of "QQS" would first set B to 2.03 and then, at this test, to
            ' 7.25, and the later value would be returned. The same holds for every uppercase code
            ' in a group that also lists the lowercase form of that letter.
            If A = "QQs" Then
                B = 7.25
            End If
            If A = "QQt" Then
                B = 7.85
            End If
            If A = "QQu" Then
                B = 8.49
            End If
            If A = "QQv" Then
                B = 9.18
            End If
            If A = "QQw" Then
                B = 9.91
            End If
            If A = "QQx" Then
                ' "QQx" at 10.7 closes the QQ run. "QQy" and "QQz" are not listed, so they match
                ' nothing.
                B = 10.7
            End If

            '-------Next Group-------

            If A = "RRS" Then
                ' RR opens a hundredth above QQ, at 2.04, but ends one step sooner, at w with
                ' 10.21. Down to ZZ, each group starts a little higher and ends lower than the one
                ' before: the opening values climb from 2.03 to 2.2, while the closing values fall
                ' from 10.7 to 7.05.
                B = 2.04
            End If
            If A = "RRT" Then
                B = 2.08
            End If
            If A = "RRU" Then
                B = 2.11
            End If
            If A = "RRV" Then
                B = 2.14
            End If
            If A = "RRW" Then
                B = 2.18
            End If
            If A = "RRX" Then
                B = 2.22
            End If
            If A = "RRY" Then
                B = 2.26
            End If
            If A = "RRZ" Then
                ' At the same third character, the value grows from group to group. At Z, for
                ' example, QQ holds 2.29, RR 2.32 and SS 2.35.
                B = 2.32
            End If
            If A = "RRa" Then
                B = 2.38
            End If
            If A = "RRb" Then
                B = 2.46
            End If
            If A = "RRc" Then
                B = 2.55
            End If
            If A = "RRd" Then
                B = 2.65
            End If
            If A = "RRe" Then
                B = 2.77
            End If
            If A = "RRf" Then
                B = 2.92
            End If
            If A = "RRg" Then
                B = 3.08
            End If
            If A = "RRh" Then
                B = 3.27
            End If
            If A = "RRi" Then
                B = 3.49
            End If
            If A = "RRj" Then
                B = 3.73
            End If
            If A = "RRk" Then
                B = 4.01
            End If
            If A = "RRl" Then
                B = 4.32
            End If
            If A = "RRm" Then
                B = 4.66
            End If
            If A = "RRn" Then
                B = 5.04
            End If
            If A = "RRo" Then
                B = 5.45
            End If
            If A = "RRp" Then
                B = 5.9
            End If
            If A = "RRq" Then
                B = 6.38
            End If
            If A = "RRr" Then
                B = 6.91
            End If
            If A = "RRs" Then
                B = 7.48
            End If
            If A = "RRt" Then
                B = 8.09
            End If
            If A = "RRu" Then
                B = 8.75
            End If
            If A = "RRv" Then
                B = 9.46
            End If
            If A = "RRw" Then
                ' "RRw" at 10.21 is the last RR entry. "RRx" matches nothing, even though "QQx"
                ' exists.
                B = 10.21
            End If

            '-------Next Group-------

            If A = "SSS" Then
                ' SS has the same shape as QQ and RR: it starts at 2.06 and runs to v, 30 codes in
                ' all.
                B = 2.06
            End If
            If A = "SST" Then
                B = 2.09
            End If
            If A = "SSU" Then
                B = 2.12
            End If
            If A = "SSV" Then
                B = 2.16
            End If
            If A = "SSW" Then
                B = 2.2
            End If
            If A = "SSX" Then
                B = 2.24
            End If
            If A = "SSY" Then
                B = 2.29
            End If
            If A = "SSZ" Then
                B = 2.35
            End If
            If A = "SSa" Then
                B = 2.42
            End If
            If A = "SSb" Then
                B = 2.51
            End If
            If A = "SSc" Then
                B = 2.6
            End If
            If A = "SSd" Then
                B = 2.72
            End If
            If A = "SSe" Then
                B = 2.85
            End If
            If A = "SSf" Then
                ' This value is written as the whole number 3 rather than 3.0. Like the whole
                ' numbers 5, 10 and 4 elsewhere, it sits in its sequence like any decimal, between
                ' 2.85 for "SSe" and 3.18 for "SSg".
                B = 3
            End If
            If A = "SSg" Then
                B = 3.18
            End If
            If A = "SSh" Then
                B = 3.38
            End If
            If A = "SSi" Then
                B = 3.61
            End If
            If A = "SSj" Then
                B = 3.87
            End If
            If A = "SSk" Then
                B = 4.16
            End If
            If A = "SSl" Then
                B = 4.48
            End If
            If A = "SSm" Then
                B = 4.83
            End If
            If A = "SSn" Then
                B = 5.22
            End If
            If A = "SSo" Then
                B = 5.64
            End If
            If A = "SSp" Then
                B = 6.1
            End If
            If A = "SSq" Then
                B = 6.6
            End If
            If A = "SSr" Then
                B = 7.14
            End If
            If A = "SSs" Then
                B = 7.72
            End If
            If A = "SSt" Then
                B = 8.34
            End If
            If A = "SSu" Then
                B = 9.02
            End If
            If A = "SSv" Then
                ' "SSv" at 9.74 ends the SS run. SS has no entries for w through z.
                B = 9.74
            End If

            '-------Next Group-------

            If A = "TTS" Then
                ' TT starts at 2.07 and stops at u, giving 29 codes.
                B = 2.07
            End If
            If A = "TTT" Then
                B = 2.11
            End If
            If A = "TTU" Then
                B = 2.14
            End If
            If A = "TTV" Then
                B = 2.18
            End If
            If A = "TTW" Then
                B = 2.23
            End If
            If A = "TTX" Then
                B = 2.27
            End If
            If A = "TTY" Then
                B = 2.33
            End If
            If A = "TTZ" Then
                B = 2.39
            End If
            If A = "TTa" Then
                B = 2.47
            End If
            If A = "TTb" Then
                B = 2.56
            End If
            If A = "TTc" Then
                B = 2.67
            End If
            If A = "TTd" Then
                B = 2.79
            End If
            If A = "TTe" Then
                B = 2.93
            End If
            If A = "TTf" Then
                B = 3.09
            End If
            If A = "TTg" Then
                B = 3.28
            End If
            If A = "TTh" Then
                B = 3.5
            End If
            If A = "TTi" Then
                B = 3.74
            End If
            If A = "TTj" Then
                B = 4.01
            End If
            If A = "TTk" Then
                B = 4.31
            End If
            If A = "TTl" Then
                B = 4.64
            End If
            If A = "TTm" Then
                ' "TTm" is written as the whole number 5 and is returned as 5.0, between 4.64 for
                ' "TTl" and 5.4 for "TTn".
                B = 5
            End If
            If A = "TTn" Then
                B = 5.4
            End If
            If A = "TTo" Then
                B = 5.84
            End If
            If A = "TTp" Then
                B = 6.31
            End If
            If A = "TTq" Then
                B = 6.81
            End If
            If A = "TTr" Then
                B = 7.37
            End If
            If A = "TTs" Then
                B = 7.96
            End If
            If A = "TTt" Then
                B = 8.6
            End If
            If A = "TTu" Then
                ' "TTu" at 9.29 is the top of the TT run.
                B = 9.29
            End If

            '-------Next Group-------

            If A = "UUS" Then
                ' UU starts at 2.09 and stops at t, with 28 codes. Near its top the increments
                ' pass 0.5, as in the steps from 7.03 to 7.6 to 8.21.
                B = 2.09
            End If
            If A = "UUT" Then
                B = 2.13
            End If
            If A = "UUU" Then
                B = 2.16
            End If
            If A = "UUV" Then
                B = 2.21
            End If
            If A = "UUW" Then
                B = 2.25
            End If
            If A = "UUX" Then
                B = 2.31
            End If
            If A = "UUY" Then
                B = 2.37
            End If
            If A = "UUZ" Then
                B = 2.44
            End If
            If A = "UUa" Then
                B = 2.52
            End If
            If A = "UUb" Then
                B = 2.62
            End If
            If A = "UUc" Then
                B = 2.73
            End If
            If A = "UUd" Then
                B = 2.87
            End If
            If A = "UUe" Then
                B = 3.02
            End If
            If A = "UUf" Then
                B = 3.19
            End If
            If A = "UUg" Then
                B = 3.39
            End If
            If A = "UUh" Then
                B = 3.62
            End If
            If A = "UUi" Then
                B = 3.87
            End If
            If A = "UUj" Then
                B = 4.15
            End If
            If A = "UUk" Then
                B = 4.47
            End If
            If A = "UUl" Then
                B = 4.81
            End If
            If A = "UUm" Then
                B = 5.18
            End If
            If A = "UUn" Then
                B = 5.59
            End If
            If A = "UUo" Then
                B = 6.03
            End If
            If A = "UUp" Then
                B = 6.51
            End If
            If A = "UUq" Then
                B = 7.03
            End If
            If A = "UUr" Then
                B = 7.6
            End If
            If A = "UUs" Then
                B = 8.21
            End If
            If A = "UUt" Then
                ' "UUt" at 8.86 closes UU.
                B = 8.86
            End If

            '-------Next Group-------

            If A = "VVS" Then
                ' VV starts at 2.11 and ends at s, after 27 codes.
                B = 2.11
            End If
            If A = "VVT" Then
                B = 2.15
            End If
            If A = "VVU" Then
                B = 2.19
            End If
            If A = "VVV" Then
                B = 2.23
            End If
            If A = "VVW" Then
                B = 2.29
            End If
            If A = "VVX" Then
                B = 2.34
            End If
            If A = "VVY" Then
                B = 2.41
            End If
            If A = "VVZ" Then
                B = 2.49
            End If
            If A = "VVa" Then
                B = 2.58
            End If
            If A = "VVb" Then
                B = 2.68
            End If
            If A = "VVc" Then
                B = 2.81
            End If
            If A = "VVd" Then
                B = 2.95
            End If
            If A = "VVe" Then
                B = 3.11
            End If
            If A = "VVf" Then
                B = 3.3
            End If
            If A = "VVg" Then
                B = 3.51
            End If
            If A = "VVh" Then
                B = 3.75
            End If
            If A = "VVi" Then
                B = 4.01
            End If
            If A = "VVj" Then
                B = 4.3
            End If
            If A = "VVk" Then
                B = 4.62
            End If
            If A = "VVl" Then
                B = 4.97
            End If
            If A = "VVm" Then
                B = 5.36
            End If
            If A = "VVn" Then
                B = 5.78
            End If
            If A = "VVo" Then
                B = 6.23
            End If
            If A = "VVp" Then
                B = 6.72
            End If
            If A = "VVq" Then
                B = 7.26
            End If
            If A = "VVr" Then
                B = 7.83
            End If
            If A = "VVs" Then
                ' "VVs" at 8.46 is the last VV code.
                B = 8.46
            End If

            '-------Next Group-------

            If A = "WWS" Then
                ' WW starts at 2.13 and ends at r, with 26 codes.
                B = 2.13
            End If
            If A = "WWT" Then
                B = 2.17
            End If
            If A = "WWU" Then
                B = 2.22
            End If
            If A = "WWV" Then
                B = 2.27
            End If
            If A = "WWW" Then
                B = 2.32
            End If
            If A = "WWX" Then
                B = 2.38
            End If
            If A = "WWY" Then
                B = 2.46
            End If
            If A = "WWZ" Then
                B = 2.54
            End If
            If A = "WWa" Then
                B = 2.64
            End If
            If A = "WWb" Then
                B = 2.75
            End If
            If A = "WWc" Then
                B = 2.89
            End If
            If A = "WWd" Then
                B = 3.04
            End If
            If A = "WWe" Then
                B = 3.21
            End If
            If A = "WWf" Then
                B = 3.41
            End If
            If A = "WWg" Then
                B = 3.63
            End If
            If A = "WWh" Then
                B = 3.88
            End If
            If A = "WWi" Then
                B = 4.15
            End If
            If A = "WWj" Then
                B = 4.45
            End If
            If A = "WWk" Then
                B = 4.78
            End If
            If A = "WWl" Then
                B = 5.14
            End If
            If A = "WWm" Then
                B = 5.54
            End If
            If A = "WWn" Then
                B = 5.97
            End If
            If A = "WWo" Then
                B = 6.43
            End If
            If A = "WWp" Then
                B = 6.94
            End If
            If A = "WWq" Then
                B = 7.48
            End If
            If A = "WWr" Then
                ' "WWr" at 8.07 closes WW. The closing values of these groups keep falling by
                ' roughly 0.4 each time, from 8.46 for VV to 8.07 here.
                B = 8.07
            End If

            '-------Next Group-------

            If A = "XXS" Then
                ' XX starts at 2.15 and ends at q, with 25 codes.
                B = 2.15
            End If
            If A = "XXT" Then
                B = 2.2
            End If
            If A = "XXU" Then
                B = 2.25
            End If
            If A = "XXV" Then
                B = 2.3
            End If
            If A = "XXW" Then
                B = 2.36
            End If
            If A = "XXX" Then
                B = 2.43
            End If
            If A = "XXY" Then
                B = 2.51
            End If
            If A = "XXZ" Then
                B = 2.6
            End If
            If A = "XXa" Then
                B = 2.71
            End If
            If A = "XXb" Then
                B = 2.83
            End If
            If A = "XXc" Then
                B = 2.97
            End If
            If A = "XXd" Then
                B = 3.13
            End If
            If A = "XXe" Then
                B = 3.32
            End If
            If A = "XXf" Then
                B = 3.52
            End If
            If A = "XXg" Then
                B = 3.75
            End If
            If A = "XXh" Then
                B = 4.01
            End If
            If A = "XXi" Then
                B = 4.29
            End If
            If A = "XXj" Then
                B = 4.6
            End If
            If A = "XXk" Then
                B = 4.94
            End If
            If A = "XXl" Then
                B = 5.31
            End If
            If A = "XXm" Then
                B = 5.72
            End If
            If A = "XXn" Then
                B = 6.16
            End If
            If A = "XXo" Then
                B = 6.63
            End If
            If A = "XXp" Then
                B = 7.15
            End If
            If A = "XXq" Then
                ' "XXq" at 7.71 ends XX.
                B = 7.71
            End If

            '-------Next Group-------

            If A = "YYS" Then
                ' YY starts at 2.17 and ends at p, with 24 codes.
                B = 2.17
            End If
            If A = "YYT" Then
                B = 2.22
            End If
            If A = "YYU" Then
                B = 2.28
            End If
            If A = "YYV" Then
                B = 2.34
            End If
            If A = "YYW" Then
                B = 2.4
            End If
            If A = "YYX" Then
                B = 2.48
            End If
            If A = "YYY" Then
                B = 2.56
            End If
            If A = "YYZ" Then
                B = 2.66
            End If
            If A = "YYa" Then
                B = 2.78
            End If
            If A = "YYb" Then
                B = 2.91
            End If
            If A = "YYc" Then
                B = 3.06
            End If
            If A = "YYd" Then
                B = 3.23
            End If
            If A = "YYe" Then
                B = 3.43
            End If
            If A = "YYf" Then
                B = 3.64
            End If
            If A = "YYg" Then
                B = 3.88
            End If
            If A = "YYh" Then
                B = 4.15
            End If
            If A = "YYi" Then
                B = 4.44
            End If
            If A = "YYj" Then
                B = 4.76
            End If
            If A = "YYk" Then
                B = 5.11
            End If
            If A = "YYl" Then
                B = 5.49
            End If
            If A = "YYm" Then
                B = 5.9
            End If
            If A = "YYn" Then
                B = 6.35
            End If
            If A = "YYo" Then
                B = 6.84
            End If
            If A = "YYp" Then
                ' "YYp" at 7.37 closes YY.
                B = 7.37
            End If

            '-------Next Group-------

            If A = "ZZS" Then
                ' Of the groups QQ through ZZ, ZZ has the highest opening value, 2.2, and the
                ' shortest run, S to o.
                B = 2.2
            End If
            If A = "ZZT" Then
                B = 2.26
            End If
            If A = "ZZU" Then
                B = 2.31
            End If
            If A = "ZZV" Then
                B = 2.38
            End If
            If A = "ZZW" Then
                B = 2.45
            End If
            If A = "ZZX" Then
                B = 2.53
            End If
            If A = "ZZY" Then
                B = 2.62
            End If
            If A = "ZZZ" Then
                B = 2.73
            End If
            If A = "ZZa" Then
                B = 2.85
            End If
            If A = "ZZb" Then
                B = 2.99
            End If
            If A = "ZZc" Then
                B = 3.15
            End If
            If A = "ZZd" Then
                B = 3.33
            End If
            If A = "ZZe" Then
                B = 3.54
            End If
            If A = "ZZf" Then
                B = 3.76
            End If
            If A = "ZZg" Then
                B = 4.01
            End If
            If A = "ZZh" Then
                B = 4.28
            End If
            If A = "ZZi" Then
                B = 4.58
            End If
            If A = "ZZj" Then
                B = 4.91
            End If
            If A = "ZZk" Then
                B = 5.27
            End If
            If A = "ZZl" Then
                B = 5.66
            End If
            If A = "ZZm" Then
                B = 6.09
            End If
            If A = "ZZn" Then
                B = 6.55
            End If
            If A = "ZZo" Then
                ' "ZZo" at 7.05 is the lowest closing value among QQ through ZZ. ZZ holds 23
                ' codes.
                B = 7.05
            End If

            '-------Next Group-------

            If A = "JJi" Then
                ' This JJ run begins at i and is the upper part of the JJ sequence. The lower
                ' part, S through h, is the last group in the method. "JJh" there returns 2.54 and
                ' "JJi" here returns 2.66, so the two runs read as one rising series of 38 codes.
                B = 2.66
            End If
            If A = "JJj" Then
                B = 2.8
            End If
            If A = "JJk" Then
                B = 2.95
            End If
            If A = "JJl" Then
                B = 3.13
            End If
            If A = "JJm" Then
                B = 3.34
            End If
            If A = "JJn" Then
                B = 3.58
            End If
            If A = "JJo" Then
                B = 3.86
            End If
            If A = "JJp" Then
                B = 4.17
            End If
            If A = "JJq" Then
                B = 4.53
            End If
            If A = "JJr" Then
                B = 4.93
            End If
            If A = "JJs" Then
                B = 5.38
            End If
            If A = "JJt" Then
                B = 5.87
            End If
            If A = "JJu" Then
                B = 6.4
            End If
            If A = "JJv" Then
                B = 6.98
            End If
            If A = "JJw" Then
                B = 7.59
            End If
            If A = "JJx" Then
                B = 8.23
            End If
            If A = "JJy" Then
                B = 8.91
            End If
            If A = "JJz" Then
                B = 9.62
            End If
            ' From here the third character is not plain ASCII: after z come ž, Ÿ, À and Á, with
            ' values rising in that order. These literals match only if the source file is read
            ' with the encoding it was saved in and the caller passes exactly the same characters.
            ' A re-encoded file, or an input that spells À as A plus a combining accent, stops
            ' these codes from matching.
            If A = "JJž" Then
                B = 10.37
            End If
            If A = "JJŸ" Then
                B = 11.15
            End If
            If A = "JJÀ" Then
                B = 11.98
            End If
            If A = "JJÁ" Then
                ' "JJÁ" at 12.86 is the top of the JJ sequence. Á is the last third character used
                ' anywhere in the method.
                B = 12.86
            End If


            '-------Next Group-------

            If A = "KKS" Then
                ' KK is the longest group, running S through Á with 38 codes, and it starts a
                ' staircase through the remaining groups. LL ends at À, MM at Ÿ, NN at ž, OO at z
                ' and PP at y, and from QQ onward each group is one step shorter again.
                B = 2.02
            End If
            If A = "KKT" Then
                B = 2.06
            End If
            If A = "KKU" Then
                B = 2.09
            End If
            If A = "KKV" Then
                B = 2.11
            End If
            If A = "KKW" Then
                B = 2.13
            End If
            If A = "KKX" Then
                B = 2.14
            End If
            If A = "KKY" Then
                B = 2.16
            End If
            If A = "KKZ" Then
                B = 2.17
            End If
            If A = "KKa" Then
                B = 2.19
            End If
            If A = "KKb" Then
                B = 2.21
            End If
            If A = "KKc" Then
                ' KK shares its first ten values, 2.02 through 2.21, with FF and departs here:
                ' "KKc" is 2.25 where "FFc" is 2.23.
                B = 2.25
            End If
            If A = "KKd" Then
                B = 2.3
            End If
            If A = "KKe" Then
                B = 2.37
            End If
            If A = "KKf" Then
                B = 2.45
            End If
            If A = "KKg" Then
                B = 2.55
            End If
            If A = "KKh" Then
                B = 2.66
            End If
            If A = "KKi" Then
                B = 2.79
            End If
            If A = "KKj" Then
                B = 2.94
            End If
            If A = "KKk" Then
                B = 3.11
            End If
            If A = "KKl" Then
                B = 3.31
            End If
            If A = "KKm" Then
                B = 3.54
            End If
            If A = "KKn" Then
                B = 3.8
            End If
            If A = "KKo" Then
                B = 4.1
            End If
            If A = "KKp" Then
                B = 4.45
            End If
            If A = "KKq" Then
                B = 4.83
            End If
            If A = "KKr" Then
                B = 5.26
            End If
            If A = "KKs" Then
                B = 5.74
            End If
            If A = "KKt" Then
                B = 6.25
            End If
            If A = "KKu" Then
                B = 6.81
            End If
            If A = "KKv" Then
                B = 7.41
            End If
            If A = "KKw" Then
                B = 8.05
            End If
            If A = "KKx" Then
                B = 8.73
            End If
            If A = "KKy" Then
                B = 9.44
            End If
            If A = "KKz" Then
                B = 10.18
            End If
            If A = "KKž" Then
                B = 10.96
            End If
            If A = "KKŸ" Then
                B = 11.79
            End If
            If A = "KKÀ" Then
                B = 12.67
            End If
            If A = "KKÁ" Then
                ' "KKÁ" at 13.6 is the largest value the method returns.
                B = 13.6
            End If

            '-------Next Group-------

            If A = "LLS" Then
                ' LL repeats KK's first ten values, from 2.02 up to 2.21 at b, and then rises
                ' faster.
                B = 2.02
            End If
            If A = "LLT" Then
                B = 2.06
            End If
            If A = "LLU" Then
                B = 2.09
            End If
            If A = "LLV" Then
                B = 2.11
            End If
            If A = "LLW" Then
                B = 2.13
            End If
            If A = "LLX" Then
                B = 2.14
            End If
            If A = "LLY" Then
                B = 2.16
            End If
            If A = "LLZ" Then
                B = 2.17
            End If
            If A = "LLa" Then
                B = 2.19
            End If
            If A = "LLb" Then
                B = 2.21
            End If
            If A = "LLc" Then
                ' "LLc" at 2.27 is where LL parts from KK, whose c entry is 2.25.
                B = 2.27
            End If
            If A = "LLd" Then
                B = 2.33
            End If
            If A = "LLe" Then
                B = 2.4
            End If
            If A = "LLf" Then
                B = 2.49
            End If
            If A = "LLg" Then
                B = 2.59
            End If
            If A = "LLh" Then
                B = 2.71
            End If
            If A = "LLi" Then
                B = 2.85
            End If
            If A = "LLj" Then
                B = 3.01
            End If
            If A = "LLk" Then
                B = 3.19
            End If
            If A = "LLl" Then
                B = 3.41
            End If
            If A = "LLm" Then
                B = 3.65
            End If
            If A = "LLn" Then
                B = 3.94
            End If
            If A = "LLo" Then
                B = 4.26
            End If
            If A = "LLp" Then
                B = 4.62
            End If
            If A = "LLq" Then
                B = 5.02
            End If
            If A = "LLr" Then
                B = 5.46
            End If
            If A = "LLs" Then
                B = 5.95
            End If
            If A = "LLt" Then
                B = 6.48
            End If
            If A = "LLu" Then
                B = 7.05
            End If
            If A = "LLv" Then
                B = 7.66
            End If
            If A = "LLw" Then
                B = 8.31
            End If
            If A = "LLx" Then
                B = 8.99
            End If
            If A = "LLy" Then
                B = 9.71
            End If
            If A = "LLz" Then
                B = 10.47
            End If
            If A = "LLž" Then
                B = 11.28
            End If
            If A = "LLŸ" Then
                B = 12.13
            End If
            If A = "LLÀ" Then
                ' "LLÀ" at 13.03 ends LL, one step short of KK's Á.
                B = 13.03
            End If

            '-------Next Group-------

            If A = "MMS" Then
                ' MM shares its first nine values, S to a ending at 2.19, with KK and LL, then
                ' moves ahead with 2.23 at b.
                B = 2.02
            End If
            If A = "MMT" Then
                B = 2.06
            End If
            If A = "MMU" Then
                B = 2.09
            End If
            If A = "MMV" Then
                B = 2.11
            End If
            If A = "MMW" Then
                B = 2.13
            End If
            If A = "MMX" Then
                B = 2.14
            End If
            If A = "MMY" Then
                B = 2.16
            End If
            If A = "MMZ" Then
                B = 2.17
            End If
            If A = "MMa" Then
                B = 2.19
            End If
            If A = "MMb" Then
                B = 2.23
            End If
            If A = "MMc" Then
                B = 2.29
            End If
            If A = "MMd" Then
                B = 2.36
            End If
            If A = "MMe" Then
                B = 2.44
            End If
            If A = "MMf" Then
                B = 2.53
            End If
            If A = "MMg" Then
                B = 2.64
            End If
            If A = "MMh" Then
                B = 2.77
            End If
            If A = "MMi" Then
                B = 2.92
            End If
            If A = "MMj" Then
                B = 3.09
            End If
            If A = "MMk" Then
                B = 3.29
            End If
            If A = "MMl" Then
                B = 3.52
            End If
            If A = "MMm" Then
                B = 3.78
            End If
            If A = "MMn" Then
                B = 4.08
            End If
            If A = "MMo" Then
                B = 4.42
            End If
            If A = "MMp" Then
                B = 4.79
            End If
            If A = "MMq" Then
                B = 5.21
            End If
            If A = "MMr" Then
                B = 5.67
            End If
            If A = "MMs" Then
                B = 6.17
            End If
            If A = "MMt" Then
                B = 6.71
            End If
            If A = "MMu" Then
                B = 7.29
            End If
            If A = "MMv" Then
                B = 7.91
            End If
            If A = "MMw" Then
                B = 8.57
            End If
            If A = "MMx" Then
                B = 9.27
            End If
            If A = "MMy" Then
                ' "MMy" is written as the whole number 10 and falls between 9.27 for "MMx" and
                ' 10.78 for "MMz".
                B = 10
            End If
            If A = "MMz" Then
                B = 10.78
            End If
            If A = "MMž" Then
                B = 11.61
            End If
            If A = "MMŸ" Then
                ' "MMŸ" at 12.48 closes MM, which stops before À and Á.
                B = 12.48
            End If

            '-------Next Group-------

            If A = "NNS" Then
                ' NN keeps the common S-to-Z values and departs at a with 2.21, one position
                ' earlier than MM does.
                B = 2.02
            End If
            If A = "NNT" Then
                B = 2.06
            End If
            If A = "NNU" Then
                B = 2.09
            End If
            If A = "NNV" Then
                B = 2.11
            End If
            If A = "NNW" Then
                B = 2.13
            End If
            If A = "NNX" Then
                B = 2.14
            End If
            If A = "NNY" Then
                B = 2.16
            End If
            If A = "NNZ" Then
                B = 2.17
            End If
            If A = "NNa" Then
                B = 2.21
            End If
            If A = "NNb" Then
                B = 2.26
            End If
            If A = "NNc" Then
                B = 2.32
            End If
            If A = "NNd" Then
                B = 2.39
            End If
            If A = "NNe" Then
                B = 2.48
            End If
            If A = "NNf" Then
                B = 2.58
            End If
            If A = "NNg" Then
                B = 2.7
            End If
            If A = "NNh" Then
                B = 2.84
            End If
            If A = "NNi" Then
                ' This value is written as 3 and falls between 2.84 for "NNh" and 3.19 for "NNj".
                B = 3
            End If
            If A = "NNj" Then
                B = 3.19
            End If
            If A = "NNk" Then
                B = 3.4
            End If
            If A = "NNl" Then
                B = 3.64
            End If
            If A = "NNm" Then
                B = 3.92
            End If
            If A = "NNn" Then
                B = 4.24
            End If
            If A = "NNo" Then
                B = 4.59
            End If
            If A = "NNp" Then
                B = 4.98
            End If
            If A = "NNq" Then
                B = 5.41
            End If
            If A = "NNr" Then
                B = 5.88
            End If
            If A = "NNs" Then
                B = 6.39
            End If
            If A = "NNt" Then
                B = 6.95
            End If
            If A = "NNu" Then
                B = 7.54
            End If
            If A = "NNv" Then
                B = 8.17
            End If
            If A = "NNw" Then
                B = 8.84
            End If
            If A = "NNx" Then
                B = 9.55
            End If
            If A = "NNy" Then
                B = 10.3
            End If
            If A = "NNz" Then
                B = 11.1
            End If
            If A = "NNž" Then
                ' "NNž" at 11.95 is the last NN code. NN has no Ÿ, À or Á entries.
                B = 11.95
            End If


            '-------Next Group-------

            If A = "OOS" Then
                ' OO opens with the same 2.02 as the groups FF through NN and runs to z, with 34
                ' codes.
                B = 2.02
            End If
            If A = "OOT" Then
                B = 2.06
            End If
            If A = "OOU" Then
                B = 2.09
            End If
            If A = "OOV" Then
                B = 2.11
            End If
            If A = "OOW" Then
                B = 2.13
            End If
            If A = "OOX" Then
                B = 2.14
            End If
            If A = "OOY" Then
                B = 2.16
            End If
            If A = "OOZ" Then
                ' "OOZ" is 2.18, where FF through NN all store 2.17, so OO leaves the shared
                ' opening one position earlier than NN did.
                B = 2.18
            End If
            If A = "OOa" Then
                B = 2.23
            End If
            If A = "OOb" Then
                B = 2.29
            End If
            If A = "OOc" Then
                B = 2.36
            End If
            If A = "OOd" Then
                B = 2.44
            End If
            If A = "OOe" Then
                B = 2.53
            End If
            If A = "OOf" Then
                B = 2.64
            End If
            If A = "OOg" Then
                B = 2.77
            End If
            If A = "OOh" Then
                B = 2.92
            End If
            If A = "OOi" Then
                B = 3.09
            End If
            If A = "OOj" Then
                B = 3.29
            End If
            If A = "OOk" Then
                B = 3.52
            End If
            If A = "OOl" Then
                B = 3.78
            End If
            If A = "OOm" Then
                B = 4.07
            End If
            If A = "OOn" Then
                B = 4.4
            End If
            If A = "OOo" Then
                B = 4.77
            End If
            If A = "OOp" Then
                B = 5.17
            End If
            If A = "OOq" Then
                B = 5.62
            End If
            If A = "OOr" Then
                B = 6.1
            End If
            If A = "OOs" Then
                B = 6.62
            End If
            If A = "OOt" Then
                B = 7.18
            End If
            If A = "OOu" Then
                B = 7.79
            End If
            If A = "OOv" Then
                B = 8.43
            End If
            If A = "OOw" Then
                B = 9.11
            End If
            If A = "OOx" Then
                B = 9.84
            End If
            If A = "OOy" Then
                B = 10.62
            End If
            If A = "OOz" Then
                ' "OOz" at 11.44 ends OO, the first group in this staircase that has none of the
                ' ž-to-Á codes.
                B = 11.44
            End If

            '-------Next Group-------

            If A = "PPS" Then
                ' PP here covers S through p and opens at 2.03, the only group from FF to PP that
                ' does not open at 2.02. The run at the top of the method continues it from q.
                B = 2.03
            End If
            If A = "PPT" Then
                B = 2.06
            End If
            If A = "PPU" Then
                B = 2.09
            End If
            If A = "PPV" Then
                B = 2.11
            End If
            If A = "PPW" Then
                B = 2.14
            End If
            If A = "PPX" Then
                B = 2.18
            End If
            If A = "PPY" Then
                B = 2.21
            End If
            If A = "PPZ" Then
                B = 2.26
            End If
            If A = "PPa" Then
                B = 2.31
            End If
            If A = "PPb" Then
                B = 2.38
            End If
            If A = "PPc" Then
                B = 2.45
            End If
            If A = "PPd" Then
                B = 2.54
            End If
            If A = "PPe" Then
                B = 2.65
            End If
            If A = "PPf" Then
                B = 2.77
            End If
            If A = "PPg" Then
                B = 2.91
            End If
            If A = "PPh" Then
                B = 3.07
            End If
            If A = "PPi" Then
                B = 3.27
            End If
            If A = "PPj" Then
                B = 3.48
            End If
            If A = "PPk" Then
                B = 3.73
            End If
            If A = "PPl" Then
                B = 4.01
            End If
            If A = "PPm" Then
                B = 4.33
            End If
            If A = "PPn" Then
                B = 4.68
            End If
            If A = "PPo" Then
                B = 5.07
            End If
            If A = "PPp" Then
                ' "PPp" at 5.5 is the last code of this run. The next step, "PPq" at 5.96, is
                ' tested at the start of the method.
                B = 5.5
            End If

            '-------Next Group-------

            If A = "FFS" Then
                ' FF through JJ each run the full S-to-Á range of 38 codes and share the opening
                ' values 2.02, 2.06, 2.09, 2.11, 2.13, 2.14, 2.16 and 2.17. Each of them leaves
                ' FF's values at a different third character.
                B = 2.02
            End If
            If A = "FFT" Then
                B = 2.06
            End If
            If A = "FFU" Then
                B = 2.09
            End If
            If A = "FFV" Then
                B = 2.11
            End If
            If A = "FFW" Then
                B = 2.13
            End If
            If A = "FFX" Then
                B = 2.14
            End If
            If A = "FFY" Then
                B = 2.16
            End If
            If A = "FFZ" Then
                B = 2.17
            End If
            If A = "FFa" Then
                B = 2.19
            End If
            If A = "FFb" Then
                B = 2.21
            End If
            If A = "FFc" Then
                B = 2.23
            End If
            If A = "FFd" Then
                B = 2.26
            End If
            If A = "FFe" Then
                B = 2.31
            End If
            If A = "FFf" Then
                B = 2.36
            End If
            If A = "FFg" Then
                B = 2.42
            End If
            If A = "FFh" Then
                B = 2.49
            End If
            If A = "FFi" Then
                B = 2.58
            End If
            If A = "FFj" Then
                B = 2.68
            End If
            If A = "FFk" Then
                B = 2.8
            End If
            If A = "FFl" Then
                B = 2.93
            End If
            If A = "FFm" Then
                B = 3.09
            End If
            If A = "FFn" Then
                B = 3.27
            End If
            If A = "FFo" Then
                B = 3.48
            End If
            If A = "FFp" Then
                B = 3.72
            End If
            If A = "FFq" Then
                ' "FFq" is written as the whole number 4, between 3.72 for "FFp" and 4.32 for
                ' "FFr".
                B = 4
            End If
            If A = "FFr" Then
                B = 4.32
            End If
            If A = "FFs" Then
                B = 4.69
            End If
            If A = "FFt" Then
                B = 5.11
            End If
            If A = "FFu" Then
                B = 5.58
            End If
            If A = "FFv" Then
                B = 6.1
            End If
            If A = "FFw" Then
                B = 6.67
            End If
            If A = "FFx" Then
                B = 7.27
            End If
            If A = "FFy" Then
                B = 7.91
            End If
            If A = "FFz" Then
                B = 8.59
            End If
            If A = "FFž" Then
                B = 9.29
            End If
            If A = "FFŸ" Then
                B = 10.01
            End If
            If A = "FFÀ" Then
                B = 10.77
            End If
            If A = "FFÁ" Then
                ' "FFÁ" at 11.55 is the lowest closing value among the groups that reach Á.
                B = 11.55
            End If

            '-------Next Group-------

            If A = "GGS" Then
                ' GG matches FF value for value through k, at 2.8.
                B = 2.02
            End If
            If A = "GGT" Then
                B = 2.06
            End If
            If A = "GGU" Then
                B = 2.09
            End If
            If A = "GGV" Then
                B = 2.11
            End If
            If A = "GGW" Then
                B = 2.13
            End If
            If A = "GGX" Then
                B = 2.14
            End If
            If A = "GGY" Then
                B = 2.16
            End If
            If A = "GGZ" Then
                B = 2.17
            End If
            If A = "GGa" Then
                B = 2.19
            End If
            If A = "GGb" Then
                B = 2.21
            End If
            If A = "GGc" Then
                B = 2.23
            End If
            If A = "GGd" Then
                B = 2.26
            End If
            If A = "GGe" Then
                B = 2.31
            End If
            If A = "GGf" Then
                B = 2.36
            End If
            If A = "GGg" Then
                B = 2.42
            End If
            If A = "GGh" Then
                B = 2.49
            End If
            If A = "GGi" Then
                B = 2.58
            End If
            If A = "GGj" Then
                B = 2.68
            End If
            If A = "GGk" Then
                B = 2.8
            End If
            If A = "GGl" Then
                ' "GGl" at 2.95 is the first GG value that differs from FF, whose l entry is 2.93.
                B = 2.95
            End If
            If A = "GGm" Then
                B = 3.12
            End If
            If A = "GGn" Then
                B = 3.31
            End If
            If A = "GGo" Then
                B = 3.54
            End If
            If A = "GGp" Then
                B = 3.8
            End If
            If A = "GGq" Then
                B = 4.09
            End If
            If A = "GGr" Then
                B = 4.44
            End If
            If A = "GGs" Then
                B = 4.83
            End If
            If A = "GGt" Then
                B = 5.27
            End If
            If A = "GGu" Then
                B = 5.75
            End If
            If A = "GGv" Then
                B = 6.29
            End If
            If A = "GGw" Then
                B = 6.87
            End If
            If A = "GGx" Then
                B = 7.48
            End If
            If A = "GGy" Then
                B = 8.13
            End If
            If A = "GGz" Then
                B = 8.81
            End If
            If A = "GGž" Then
                B = 9.52
            End If
            If A = "GGŸ" Then
                B = 10.26
            End If
            If A = "GGÀ" Then
                B = 11.02
            End If
            If A = "GGÁ" Then
                ' "GGÁ" at 11.83 ends GG.
                B = 11.83
            End If

            '-------Next Group-------

            If A = "HHS" Then
                ' HH follows FF exactly through h, at 2.49.
                B = 2.02
            End If
            If A = "HHT" Then
                B = 2.06
            End If
            If A = "HHU" Then
                B = 2.09
            End If
            If A = "HHV" Then
                B = 2.11
            End If
            If A = "HHW" Then
                B = 2.13
            End If
            If A = "HHX" Then
                B = 2.14
            End If
            If A = "HHY" Then
                B = 2.16
            End If
            If A = "HHZ" Then
                B = 2.17
            End If
            If A = "HHa" Then
                B = 2.19
            End If
            If A = "HHb" Then
                B = 2.21
            End If
            If A = "HHc" Then
                B = 2.23
            End If
            If A = "HHd" Then
                B = 2.26
            End If
            If A = "HHe" Then
                B = 2.31
            End If
            If A = "HHf" Then
                B = 2.36
            End If
            If A = "HHg" Then
                B = 2.42
            End If
            If A = "HHh" Then
                B = 2.49
            End If
            If A = "HHi" Then
                ' "HHi" at 2.59 is where HH leaves FF's 2.58 and starts climbing faster, ending at
                ' 12.14.
                B = 2.59
            End If
            If A = "HHj" Then
                B = 2.7
            End If
            If A = "HHk" Then
                B = 2.84
            End If
            If A = "HHl" Then
                B = 2.99
            End If
            If A = "HHm" Then
                B = 3.17
            End If
            If A = "HHn" Then
                B = 3.38
            End If
            If A = "HHo" Then
                B = 3.62
            End If
            If A = "HHp" Then
                B = 3.9
            End If
            If A = "HHq" Then
                B = 4.22
            End If
            If A = "HHr" Then
                B = 4.58
            End If
            If A = "HHs" Then
                B = 4.99
            End If
            If A = "HHt" Then
                B = 5.45
            End If
            If A = "HHu" Then
                B = 5.95
            End If
            If A = "HHv" Then
                B = 6.5
            End If
            If A = "HHw" Then
                B = 7.09
            End If
            If A = "HHx" Then
                B = 7.72
            End If
            If A = "HHy" Then
                B = 8.38
            End If
            If A = "HHz" Then
                B = 9.07
            End If
            If A = "HHž" Then
                B = 9.78
            End If
            If A = "HHŸ" Then
                B = 10.53
            End If
            If A = "HHÀ" Then
                B = 11.32
            End If
            If A = "HHÁ" Then
                ' "HHÁ" at 12.14 closes HH.
                B = 12.14
            End If

            '-------Next Group-------

            If A = "IIS" Then
                ' II follows FF exactly through g, at 2.42.
                B = 2.02
            End If
            If A = "IIT" Then
                B = 2.06
            End If
            If A = "IIU" Then
                B = 2.09
            End If
            If A = "IIV" Then
                B = 2.11
            End If
            If A = "IIW" Then
                B = 2.13
            End If
            If A = "IIX" Then
                B = 2.14
            End If
            If A = "IIY" Then
                B = 2.16
            End If
            If A = "IIZ" Then
                B = 2.17
            End If
            If A = "IIa" Then
                B = 2.19
            End If
            If A = "IIb" Then
                B = 2.21
            End If
            If A = "IIc" Then
                B = 2.23
            End If
            If A = "IId" Then
                B = 2.26
            End If
            If A = "IIe" Then
                B = 2.31
            End If
            If A = "IIf" Then
                B = 2.36
            End If
            If A = "IIg" Then
                B = 2.42
            End If
            If A = "IIh" Then
                ' "IIh" at 2.51 is II's first departure from FF, which has 2.49 at h.
                B = 2.51
            End If
            If A = "IIi" Then
                B = 2.62
            End If
            If A = "IIj" Then
                B = 2.74
            End If
            If A = "IIk" Then
                B = 2.89
            End If
            If A = "IIl" Then
                B = 3.05
            End If
            If A = "IIm" Then
                B = 3.25
            End If
            If A = "IIn" Then
                B = 3.47
            End If
            If A = "IIo" Then
                B = 3.73
            End If
            If A = "IIp" Then
                B = 4.03
            End If
            If A = "IIq" Then
                B = 4.37
            End If
            If A = "IIr" Then
                B = 4.75
            End If
            If A = "IIs" Then
                B = 5.18
            End If
            If A = "IIt" Then
                B = 5.65
            End If
            If A = "IIu" Then
                B = 6.17
            End If
            If A = "IIv" Then
                B = 6.73
            End If
            If A = "IIw" Then
                B = 7.34
            End If
            If A = "IIx" Then
                B = 7.97
            End If
            If A = "IIy" Then
                B = 8.64
            End If
            If A = "IIz" Then
                B = 9.34
            End If
            If A = "IIž" Then
                B = 10.07
            End If
            If A = "IIŸ" Then
                B = 10.83
            End If
            If A = "IIÀ" Then
                B = 11.63
            End If
            If A = "IIÁ" Then
                ' "IIÁ" at 12.49 ends II.
                B = 12.49
            End If

            '-------Next Group-------

            If A = "JJS" Then
                ' These JJ codes, S through h, are the lower part of the JJ sequence, whose upper
                ' part, i through Á, sits earlier in the method. Both parts need to be read
                ' together when checking order or adding codes.
                B = 2.02
            End If
            If A = "JJT" Then
                B = 2.06
            End If
            If A = "JJU" Then
                B = 2.09
            End If
            If A = "JJV" Then
                B = 2.11
            End If
            If A = "JJW" Then
                B = 2.13
            End If
            If A = "JJX" Then
                B = 2.14
            End If
            If A = "JJY" Then
                B = 2.16
            End If
            If A = "JJZ" Then
                B = 2.17
            End If
            If A = "JJa" Then
                B = 2.19
            End If
            If A = "JJb" Then
                B = 2.21
            End If
            If A = "JJc" Then
                B = 2.23
            End If
            If A = "JJd" Then
                B = 2.26
            End If
            If A = "JJe" Then
                B = 2.31
            End If
            If A = "JJf" Then
                B = 2.36
            End If
            If A = "JJg" Then
                ' "JJg" at 2.44 is JJ's first departure from FF's 2.42, one position earlier than
                ' II left it.
                B = 2.44
            End If
            If A = "JJh" Then
                ' "JJh" at 2.54 is the last code before the JJ sequence resumes at "JJi" with
                ' 2.66.
                B = 2.54
            End If


            ' Returns whatever B holds once all the tests have run. For a matched code that is the
            ' listed value, for example 5 for "TTm" or 13.6 for "KKÁ". For a code that matched
            ' nothing, this method has not assigned B, and it gives no signal of its own that the
            ' code was unknown.
            Return B

        End Function

    End Class
End Module
