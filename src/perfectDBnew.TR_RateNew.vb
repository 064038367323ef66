' Looks up a single Double rate from a fixed table keyed by three inputs. TR_RateNew passes Age,
' Term and PPT, in that order, through NumCode and joins the three results into one key. It
' compares that key against a long run of literal keys, and the value paired with the matching
' literal becomes the result. No state is shared and nothing is cached, so each call repeats every
' comparison. A key that matches no literal yields 0, which is returned unchanged to the caller.
Imports Perfect_Agent_Plus.perfectDBnew
Imports Perfect_Agent_Plus.perfectID
Imports Perfect_Agent_Plus.perfectNewBI

Partial Module perfectDBnew
    Partial Class PlanDB
        ''' <summary>
        ''' Returns the table value for one Age, Term and PPT combination, or 0 when the combination
        ''' has no row. The three arguments are not checked or clamped here; their only use is as
        ''' input to NumCode, so a number whose code appears in no row simply produces a key that
        ''' nothing matches. Argument order matters: swapping Term and PPT changes the key only when
        ''' their codes differ, which affects just the 'UP' and 'ZU' rows near the end.
        ''' </summary>
        Public Shared Function TR_RateNew(ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer) As Double
            ' B carries the result across the whole comparison chain. Each If that matches
            ' overwrites it, and no If is followed by Else or an early exit, so the last matching
            ' line would win. With each key listed once, at most one line assigns.
            Dim B As Double
            ' S is the lookup key built from the three codes. Every literal key in the table is
            ' exactly three characters, so a match requires the joined codes to total three
            ' characters.
            Dim S As String
            ' This 0.0 default is what the function returns whenever S matches none of the
            ' literals, so a zero result means the combination is absent from the table rather
            ' than a real rate; the '#' suffix types the literal as Double.
            B = 0.0#

            ' Builds the key in the fixed order Age, Term, PPT, so the first character selects a
            ' block below and the last two select the entry within it. The '=' tests that follow
            ' depend on case-sensitive comparison, the Visual Basic default (Option Compare
            ' Binary): 'SSS' and 'sSS' are different rows. Under Option Compare Text a key of
            ' 'SSS' would match both lines, and the later one would overwrite 1.54 with 7.26.
            S = NumCode(Age) + NumCode(Term) + NumCode(PPT)

            ' Rows with first character 'S'. In these blocks the second and third characters are
            ' the same, so the rows apply only when NumCode gives Term and PPT the same code;
            ' unequal pairs are covered solely by the 'UP' and 'ZU' rows near the end. Here the
            ' value is a flat 1.54 for every pair from 'FF' through 'XX', so a key of 'SKK'
            ' returns 1.54, the same as 'SFF'.
            If S = "SFF" Then B = 1.54
            If S = "SGG" Then B = 1.54
            If S = "SHH" Then B = 1.54
            If S = "SII" Then B = 1.54
            If S = "SJJ" Then B = 1.54
            If S = "SKK" Then B = 1.54
            If S = "SLL" Then B = 1.54
            If S = "SMM" Then B = 1.54
            If S = "SNN" Then B = 1.54
            If S = "SOO" Then B = 1.54
            If S = "SPP" Then B = 1.54
            If S = "SQQ" Then B = 1.54
            If S = "SRR" Then B = 1.54
            If S = "SSS" Then B = 1.54
            If S = "STT" Then B = 1.54
            If S = "SUU" Then B = 1.54
            If S = "SVV" Then B = 1.54
            If S = "SWW" Then B = 1.54
            If S = "SXX" Then B = 1.54
            ' From 'YY' onward the 'S' block rises step by step. Pairs run uppercase 'FF' to 'ZZ'
            ' and then lowercase 'aa' to 'jj', climbing from 1.55 at 'SYY' to 1.95 at 'Sjj', the
            ' last pair listed. A key such as 'Skk' matches no row and returns 0.
            If S = "SYY" Then B = 1.55
            If S = "SZZ" Then B = 1.57
            If S = "Saa" Then B = 1.6
            If S = "Sbb" Then B = 1.62
            If S = "Scc" Then B = 1.65
            If S = "Sdd" Then B = 1.69
            If S = "See" Then B = 1.72
            If S = "Sff" Then B = 1.76
            If S = "Sgg" Then B = 1.8
            If S = "Shh" Then B = 1.85
            If S = "Sii" Then B = 1.9
            If S = "Sjj" Then B = 1.95

            ' 'T' block: the same shape as 'S' one level higher, flat at 1.58 from 'FF' through
            ' 'XX', then rising from 1.6 at 'TYY' to 2.06 at 'Tjj'. Comparing equal pairs across
            ' blocks, 'SFF' gives 1.54 and 'TFF' gives 1.58, while 'Sjj' gives 1.95 against 2.06
            ' for 'Tjj'.
            If S = "TFF" Then B = 1.58
            If S = "TGG" Then B = 1.58
            If S = "THH" Then B = 1.58
            If S = "TII" Then B = 1.58
            If S = "TJJ" Then B = 1.58
            If S = "TKK" Then B = 1.58
            If S = "TLL" Then B = 1.58
            If S = "TMM" Then B = 1.58
            If S = "TNN" Then B = 1.58
            If S = "TOO" Then B = 1.58
            If S = "TPP" Then B = 1.58
            If S = "TQQ" Then B = 1.58
            If S = "TRR" Then B = 1.58
            If S = "TSS" Then B = 1.58
            If S = "TTT" Then B = 1.58
            If S = "TUU" Then B = 1.58
            If S = "TVV" Then B = 1.58
            If S = "TWW" Then B = 1.58
            If S = "TXX" Then B = 1.58
            If S = "TYY" Then B = 1.6
            If S = "TZZ" Then B = 1.63
            If S = "Taa" Then B = 1.65
            If S = "Tbb" Then B = 1.69
            If S = "Tcc" Then B = 1.72
            If S = "Tdd" Then B = 1.76
            If S = "Tee" Then B = 1.8
            If S = "Tff" Then B = 1.85
            If S = "Tgg" Then B = 1.89
            If S = "Thh" Then B = 1.95
            If S = "Tii" Then B = 2
            If S = "Tjj" Then B = 2.06

            ' 'U' block: flat at 1.61 from 'FF' through 'WW', one pair shorter than the flat run
            ' in 'T', since 'UXX' already steps up to 1.63. The block ends at 'Ujj' with 2.17.
            If S = "UFF" Then B = 1.61
            If S = "UGG" Then B = 1.61
            If S = "UHH" Then B = 1.61
            If S = "UII" Then B = 1.61
            If S = "UJJ" Then B = 1.61
            If S = "UKK" Then B = 1.61
            If S = "ULL" Then B = 1.61
            If S = "UMM" Then B = 1.61
            If S = "UNN" Then B = 1.61
            If S = "UOO" Then B = 1.61
            If S = "UPP" Then B = 1.61
            If S = "UQQ" Then B = 1.61
            If S = "URR" Then B = 1.61
            If S = "USS" Then B = 1.61
            If S = "UTT" Then B = 1.61
            If S = "UUU" Then B = 1.61
            If S = "UVV" Then B = 1.61
            If S = "UWW" Then B = 1.61
            If S = "UXX" Then B = 1.63
            If S = "UYY" Then B = 1.66
            If S = "UZZ" Then B = 1.68
            If S = "Uaa" Then B = 1.72
            If S = "Ubb" Then B = 1.75
            If S = "Ucc" Then B = 1.79
            If S = "Udd" Then B = 1.84
            If S = "Uee" Then B = 1.89
            If S = "Uff" Then B = 1.94
            If S = "Ugg" Then B = 1.99
            If S = "Uhh" Then B = 2.05
            If S = "Uii" Then B = 2.11
            If S = "Ujj" Then B = 2.17


            ' 'V' block: flat at 1.64 from 'FF' through 'VV', stepping up at 'VWW' to 1.66 and
            ' reaching 2.3 at 'Vjj'. 'VVV' is an ordinary entry in this block, not a special case.
            If S = "VFF" Then B = 1.64
            If S = "VGG" Then B = 1.64
            If S = "VHH" Then B = 1.64
            If S = "VII" Then B = 1.64
            If S = "VJJ" Then B = 1.64
            If S = "VKK" Then B = 1.64
            If S = "VLL" Then B = 1.64
            If S = "VMM" Then B = 1.64
            If S = "VNN" Then B = 1.64
            If S = "VOO" Then B = 1.64
            If S = "VPP" Then B = 1.64
            If S = "VQQ" Then B = 1.64
            If S = "VRR" Then B = 1.64
            If S = "VSS" Then B = 1.64
            If S = "VTT" Then B = 1.64
            If S = "VUU" Then B = 1.64
            If S = "VVV" Then B = 1.64
            If S = "VWW" Then B = 1.66
            If S = "VXX" Then B = 1.68
            If S = "VYY" Then B = 1.71
            If S = "VZZ" Then B = 1.75
            If S = "Vaa" Then B = 1.79
            If S = "Vbb" Then B = 1.83
            If S = "Vcc" Then B = 1.88
            If S = "Vdd" Then B = 1.93
            If S = "Vee" Then B = 1.98
            If S = "Vff" Then B = 2.04
            If S = "Vgg" Then B = 2.1
            If S = "Vhh" Then B = 2.16
            If S = "Vii" Then B = 2.23
            If S = "Vjj" Then B = 2.3

            ' 'W' block: 1.66 from 'FF' through 'UU', then rising from 1.68 at 'WVV' to 2.43 at
            ' 'Wjj'. The flat run at the start of a block keeps getting shorter as the first
            ' character advances.
            If S = "WFF" Then B = 1.66
            If S = "WGG" Then B = 1.66
            If S = "WHH" Then B = 1.66
            If S = "WII" Then B = 1.66
            If S = "WJJ" Then B = 1.66
            If S = "WKK" Then B = 1.66
            If S = "WLL" Then B = 1.66
            If S = "WMM" Then B = 1.66
            If S = "WNN" Then B = 1.66
            If S = "WOO" Then B = 1.66
            If S = "WPP" Then B = 1.66
            If S = "WQQ" Then B = 1.66
            If S = "WRR" Then B = 1.66
            If S = "WSS" Then B = 1.66
            If S = "WTT" Then B = 1.66
            If S = "WUU" Then B = 1.66
            If S = "WVV" Then B = 1.68
            If S = "WWW" Then B = 1.71
            If S = "WXX" Then B = 1.75
            If S = "WYY" Then B = 1.78
            If S = "WZZ" Then B = 1.82
            If S = "Waa" Then B = 1.87
            If S = "Wbb" Then B = 1.92
            If S = "Wcc" Then B = 1.97
            If S = "Wdd" Then B = 2.03
            If S = "Wee" Then B = 2.09
            If S = "Wff" Then B = 2.15
            If S = "Wgg" Then B = 2.22
            If S = "Whh" Then B = 2.29
            If S = "Wii" Then B = 2.33
            If S = "Wjj" Then B = 2.43


            ' 'X' block: 1.67 from 'FF' through 'SS', 1.68 at 'XTT', then rising to 2.58 at 'Xjj'.
            ' For instance a key of 'XUU' returns 1.71 while 'WUU' returns 1.66.
            If S = "XFF" Then B = 1.67
            If S = "XGG" Then B = 1.67
            If S = "XHH" Then B = 1.67
            If S = "XII" Then B = 1.67
            If S = "XJJ" Then B = 1.67
            If S = "XKK" Then B = 1.67
            If S = "XLL" Then B = 1.67
            If S = "XMM" Then B = 1.67
            If S = "XNN" Then B = 1.67
            If S = "XOO" Then B = 1.67
            If S = "XPP" Then B = 1.67
            If S = "XQQ" Then B = 1.67
            If S = "XRR" Then B = 1.67
            If S = "XSS" Then B = 1.67
            If S = "XTT" Then B = 1.68
            If S = "XUU" Then B = 1.71
            If S = "XVV" Then B = 1.74
            If S = "XWW" Then B = 1.78
            If S = "XXX" Then B = 1.82
            If S = "XYY" Then B = 1.88
            If S = "XZZ" Then B = 1.91
            If S = "Xaa" Then B = 1.96
            If S = "Xbb" Then B = 2.01
            If S = "Xcc" Then B = 2.07
            If S = "Xdd" Then B = 2.14
            If S = "Xee" Then B = 2.21
            If S = "Xff" Then B = 2.28
            If S = "Xgg" Then B = 2.35
            If S = "Xhh" Then B = 2.43
            If S = "Xii" Then B = 2.5
            If S = "Xjj" Then B = 2.58

            ' 'Y' block: 1.68 from 'FF' through 'QQ', with the climb starting at 'YRR' (1.69) and
            ' ending at 2.74 for 'Yjj'.
            If S = "YFF" Then B = 1.68
            If S = "YGG" Then B = 1.68
            If S = "YHH" Then B = 1.68
            If S = "YII" Then B = 1.68
            If S = "YJJ" Then B = 1.68
            If S = "YKK" Then B = 1.68
            If S = "YLL" Then B = 1.68
            If S = "YMM" Then B = 1.68
            If S = "YNN" Then B = 1.68
            If S = "YOO" Then B = 1.68
            If S = "YPP" Then B = 1.68
            If S = "YQQ" Then B = 1.68
            If S = "YRR" Then B = 1.69
            If S = "YSS" Then B = 1.71
            If S = "YTT" Then B = 1.74
            If S = "YUU" Then B = 1.77
            If S = "YVV" Then B = 1.81
            If S = "YWW" Then B = 1.85
            If S = "YXX" Then B = 1.9
            If S = "YYY" Then B = 1.95
            If S = "YZZ" Then B = 2
            If S = "Yaa" Then B = 2.06
            If S = "Ybb" Then B = 2.12
            If S = "Ycc" Then B = 2.19
            If S = "Ydd" Then B = 2.26
            If S = "Yee" Then B = 2.34
            If S = "Yff" Then B = 2.42
            If S = "Ygg" Then B = 2.5
            If S = "Yhh" Then B = 2.58
            If S = "Yii" Then B = 2.66
            If S = "Yjj" Then B = 2.74

            ' 'Z' block, the last block whose first character is an uppercase ASCII letter: 1.7
            ' from 'FF' through 'PP', then rising from 1.72 at 'ZQQ' to 2.92 at 'Zjj'.
            If S = "ZFF" Then B = 1.7
            If S = "ZGG" Then B = 1.7
            If S = "ZHH" Then B = 1.7
            If S = "ZII" Then B = 1.7
            If S = "ZJJ" Then B = 1.7
            If S = "ZKK" Then B = 1.7
            If S = "ZLL" Then B = 1.7
            If S = "ZMM" Then B = 1.7
            If S = "ZNN" Then B = 1.7
            If S = "ZOO" Then B = 1.7
            If S = "ZPP" Then B = 1.7
            If S = "ZQQ" Then B = 1.72
            If S = "ZRR" Then B = 1.74
            If S = "ZSS" Then B = 1.77
            If S = "ZTT" Then B = 1.81
            If S = "ZUU" Then B = 1.85
            If S = "ZVV" Then B = 1.89
            If S = "ZWW" Then B = 1.94
            If S = "ZXX" Then B = 1.99
            If S = "ZYY" Then B = 2.05
            If S = "ZZZ" Then B = 2.11
            If S = "Zaa" Then B = 2.18
            If S = "Zbb" Then B = 2.25
            If S = "Zcc" Then B = 2.33
            If S = "Zdd" Then B = 2.41
            If S = "Zee" Then B = 2.49
            If S = "Zff" Then B = 2.57
            If S = "Zgg" Then B = 2.66
            If S = "Zhh" Then B = 2.74
            If S = "Zii" Then B = 2.83
            If S = "Zjj" Then B = 2.92

            ' Blocks now continue with lowercase first characters, from 'a' onward. These keys are
            ' separate from any uppercase ones, so 'aFF' (1.71) is unrelated to a key beginning
            ' 'A', which has no rows and would return 0. The 'a' block is flat at 1.71 only
            ' through 'OO' and rises from 1.75 at 'aPP' to 3.12 at 'ajj'.
            If S = "aFF" Then B = 1.71
            If S = "aGG" Then B = 1.71
            If S = "aHH" Then B = 1.71
            If S = "aII" Then B = 1.71
            If S = "aJJ" Then B = 1.71
            If S = "aKK" Then B = 1.71
            If S = "aLL" Then B = 1.71
            If S = "aMM" Then B = 1.71
            If S = "aNN" Then B = 1.71
            If S = "aOO" Then B = 1.71
            If S = "aPP" Then B = 1.75
            If S = "aQQ" Then B = 1.78
            If S = "aRR" Then B = 1.81
            If S = "aSS" Then B = 1.84
            If S = "aTT" Then B = 1.88
            If S = "aUU" Then B = 1.93
            If S = "aVV" Then B = 1.98
            If S = "aWW" Then B = 2.04
            If S = "aXX" Then B = 2.1
            If S = "aYY" Then B = 2.17
            If S = "aZZ" Then B = 2.24
            If S = "aaa" Then B = 2.31
            If S = "abb" Then B = 2.39
            If S = "acc" Then B = 2.48
            If S = "add" Then B = 2.56
            If S = "aee" Then B = 2.65
            If S = "aff" Then B = 2.74
            If S = "agg" Then B = 2.84
            If S = "ahh" Then B = 2.93
            If S = "aii" Then B = 3.02
            If S = "ajj" Then B = 3.12

            ' 'b' block: 1.73 through 'MM', then 1.74 at 'bNN' and upward to 3.33 at 'bjj'. The
            ' spread between the first and last pair widens from block to block, here 1.73 against
            ' 3.33.
            If S = "bFF" Then B = 1.73
            If S = "bGG" Then B = 1.73
            If S = "bHH" Then B = 1.73
            If S = "bII" Then B = 1.73
            If S = "bJJ" Then B = 1.73
            If S = "bKK" Then B = 1.73
            If S = "bLL" Then B = 1.73
            If S = "bMM" Then B = 1.73
            If S = "bNN" Then B = 1.74
            If S = "bOO" Then B = 1.76
            If S = "bPP" Then B = 1.81
            If S = "bQQ" Then B = 1.85
            If S = "bRR" Then B = 1.88
            If S = "bSS" Then B = 1.93
            If S = "bTT" Then B = 1.98
            If S = "bUU" Then B = 2.03
            If S = "bVV" Then B = 2.09
            If S = "bWW" Then B = 2.15
            If S = "bXX" Then B = 2.22
            If S = "bYY" Then B = 2.3
            If S = "bZZ" Then B = 2.38
            If S = "baa" Then B = 2.47
            If S = "bbb" Then B = 2.56
            If S = "bcc" Then B = 2.65
            If S = "bdd" Then B = 2.74
            If S = "bee" Then B = 2.84
            If S = "bff" Then B = 2.93
            If S = "bgg" Then B = 3.03
            If S = "bhh" Then B = 3.13
            If S = "bii" Then B = 3.23
            If S = "bjj" Then B = 3.33

            ' 'c' block: 1.76 from 'FF' through 'LL', then rising from 1.78 at 'cMM' to 3.57 at
            ' 'cjj'.
            If S = "cFF" Then B = 1.76
            If S = "cGG" Then B = 1.76
            If S = "cHH" Then B = 1.76
            If S = "cII" Then B = 1.76
            If S = "cJJ" Then B = 1.76
            If S = "cKK" Then B = 1.76
            If S = "cLL" Then B = 1.76
            If S = "cMM" Then B = 1.78
            If S = "cNN" Then B = 1.8
            If S = "cOO" Then B = 1.83
            If S = "cPP" Then B = 1.89
            If S = "cQQ" Then B = 1.93
            If S = "cRR" Then B = 1.98
            If S = "cSS" Then B = 2.03
            If S = "cTT" Then B = 2.08
            If S = "cUU" Then B = 2.15
            If S = "cVV" Then B = 2.21
            If S = "cWW" Then B = 2.29
            If S = "cXX" Then B = 2.37
            If S = "cYY" Then B = 2.46
            If S = "cZZ" Then B = 2.55
            If S = "caa" Then B = 2.64
            If S = "cbb" Then B = 2.74
            If S = "ccc" Then B = 2.84
            If S = "cdd" Then B = 2.94
            If S = "cee" Then B = 3.04
            If S = "cff" Then B = 3.14
            If S = "cgg" Then B = 3.25
            If S = "chh" Then B = 3.35
            If S = "cii" Then B = 3.46
            If S = "cjj" Then B = 3.57

            ' 'd' block: 1.79 from 'FF' through 'JJ', stepping to 1.81 at 'dKK'; the top value at
            ' 'djj' is 3.83.
            If S = "dFF" Then B = 1.79
            If S = "dGG" Then B = 1.79
            If S = "dHH" Then B = 1.79
            If S = "dII" Then B = 1.79
            If S = "dJJ" Then B = 1.79
            If S = "dKK" Then B = 1.81
            If S = "dLL" Then B = 1.82
            If S = "dMM" Then B = 1.85
            If S = "dNN" Then B = 1.87
            If S = "dOO" Then B = 1.91
            If S = "dPP" Then B = 1.98
            If S = "dQQ" Then B = 2.03
            If S = "dRR" Then B = 2.08
            If S = "dSS" Then B = 2.14
            If S = "dTT" Then B = 2.21
            If S = "dUU" Then B = 2.28
            If S = "dVV" Then B = 2.36
            If S = "dWW" Then B = 2.45
            If S = "dXX" Then B = 2.54
            If S = "dYY" Then B = 2.63
            If S = "dZZ" Then B = 2.73
            If S = "daa" Then B = 2.83
            If S = "dbb" Then B = 2.94
            If S = "dcc" Then B = 3.04
            If S = "ddd" Then B = 3.15
            If S = "dee" Then B = 3.26
            If S = "dff" Then B = 3.37
            If S = "dgg" Then B = 3.49
            If S = "dhh" Then B = 3.6
            If S = "dii" Then B = 3.71
            If S = "djj" Then B = 3.83

            ' 'e' block: 1.84 through 'JJ', then a larger step to 1.88 at 'eKK' and on to 4.11 at
            ' 'ejj'. From here on, the step from 'JJ' to 'KK' in each block is larger than the
            ' step from 'KK' to 'LL'.
            If S = "eFF" Then B = 1.84
            If S = "eGG" Then B = 1.84
            If S = "eHH" Then B = 1.84
            If S = "eII" Then B = 1.84
            If S = "eJJ" Then B = 1.84
            If S = "eKK" Then B = 1.88
            If S = "eLL" Then B = 1.9
            If S = "eMM" Then B = 1.93
            If S = "eNN" Then B = 1.96
            If S = "eOO" Then B = 2.01
            If S = "ePP" Then B = 2.09
            If S = "eQQ" Then B = 2.14
            If S = "eRR" Then B = 2.21
            If S = "eSS" Then B = 2.28
            If S = "eTT" Then B = 2.35
            If S = "eUU" Then B = 2.44
            If S = "eVV" Then B = 2.53
            If S = "eWW" Then B = 2.62
            If S = "eXX" Then B = 2.72
            If S = "eYY" Then B = 2.83
            If S = "eZZ" Then B = 2.94
            If S = "eaa" Then B = 3.05
            If S = "ebb" Then B = 3.16
            If S = "ecc" Then B = 3.28
            If S = "edd" Then B = 3.39
            If S = "eee" Then B = 3.51
            If S = "eff" Then B = 3.63
            If S = "egg" Then B = 3.75
            If S = "ehh" Then B = 3.87
            If S = "eii" Then B = 3.99
            If S = "ejj" Then B = 4.11

            ' 'f' block: 1.89 through 'JJ', then 1.96 at 'fKK'. As a worked case, 'fKK' gives 1.96
            ' while 'fJJ' gives 1.89, a jump of 0.07 against 0.03 between 'fKK' and 'fLL'. The
            ' block ends at 4.42 for 'fjj'.
            If S = "fFF" Then B = 1.89
            If S = "fGG" Then B = 1.89
            If S = "fHH" Then B = 1.89
            If S = "fII" Then B = 1.89
            If S = "fJJ" Then B = 1.89
            If S = "fKK" Then B = 1.96
            If S = "fLL" Then B = 1.99
            If S = "fMM" Then B = 2.02
            If S = "fNN" Then B = 2.07
            If S = "fOO" Then B = 2.12
            If S = "fPP" Then B = 2.21
            If S = "fQQ" Then B = 2.28
            If S = "fRR" Then B = 2.35
            If S = "fSS" Then B = 2.43
            If S = "fTT" Then B = 2.52
            If S = "fUU" Then B = 2.62
            If S = "fVV" Then B = 2.72
            If S = "fWW" Then B = 2.82
            If S = "fXX" Then B = 2.94
            If S = "fYY" Then B = 3.05
            If S = "fZZ" Then B = 3.17
            If S = "faa" Then B = 3.29
            If S = "fbb" Then B = 3.41
            If S = "fcc" Then B = 3.53
            If S = "fdd" Then B = 3.65
            If S = "fee" Then B = 3.78
            If S = "fff" Then B = 3.9
            If S = "fgg" Then B = 4.03
            If S = "fhh" Then B = 4.16
            If S = "fii" Then B = 4.29
            If S = "fjj" Then B = 4.42

            ' 'g' block: 1.95 through 'JJ', then 2.06 at 'gKK', ending at 4.76 for 'gjj'.
            If S = "gFF" Then B = 1.95
            If S = "gGG" Then B = 1.95
            If S = "gHH" Then B = 1.95
            If S = "gII" Then B = 1.95
            If S = "gJJ" Then B = 1.95
            If S = "gKK" Then B = 2.06
            If S = "gLL" Then B = 2.09
            If S = "gMM" Then B = 2.14
            If S = "gNN" Then B = 2.19
            If S = "gOO" Then B = 2.25
            If S = "gPP" Then B = 2.36
            If S = "gQQ" Then B = 2.44
            If S = "gRR" Then B = 2.52
            If S = "gSS" Then B = 2.61
            If S = "gTT" Then B = 2.72
            If S = "gUU" Then B = 2.82
            If S = "gVV" Then B = 2.93
            If S = "gWW" Then B = 3.05
            If S = "gXX" Then B = 3.17
            If S = "gYY" Then B = 3.3
            If S = "gZZ" Then B = 3.42
            If S = "gaa" Then B = 3.55
            If S = "gbb" Then B = 3.68
            If S = "gcc" Then B = 3.81
            If S = "gdd" Then B = 3.94
            If S = "gee" Then B = 4.07
            If S = "gff" Then B = 4.21
            If S = "ggg" Then B = 4.34
            If S = "ghh" Then B = 4.48
            If S = "gii" Then B = 4.62
            If S = "gjj" Then B = 4.76

            ' 'h' block: flat at 2.03 only through 'II'; 'hJJ' already rises to 2.05. The last
            ' entry, 'hjj', is 5.13.
            If S = "hFF" Then B = 2.03
            If S = "hGG" Then B = 2.03
            If S = "hHH" Then B = 2.03
            If S = "hII" Then B = 2.03
            If S = "hJJ" Then B = 2.05
            If S = "hKK" Then B = 2.17
            If S = "hLL" Then B = 2.22
            If S = "hMM" Then B = 2.27
            If S = "hNN" Then B = 2.34
            If S = "hOO" Then B = 2.41
            If S = "hPP" Then B = 2.53
            If S = "hQQ" Then B = 2.62
            If S = "hRR" Then B = 2.72
            If S = "hSS" Then B = 2.82
            If S = "hTT" Then B = 2.93
            If S = "hUU" Then B = 3.05
            If S = "hVV" Then B = 3.18
            If S = "hWW" Then B = 3.3
            If S = "hXX" Then B = 3.43
            If S = "hYY" Then B = 3.57
            If S = "hZZ" Then B = 3.7
            If S = "haa" Then B = 3.84
            If S = "hbb" Then B = 3.97
            If S = "hcc" Then B = 4.11
            If S = "hdd" Then B = 4.25
            If S = "hee" Then B = 4.4
            If S = "hff" Then B = 4.54
            If S = "hgg" Then B = 4.68
            If S = "hhh" Then B = 4.83
            If S = "hii" Then B = 4.98
            If S = "hjj" Then B = 5.13

            ' 'i' block: 2.12 for 'FF' through 'HH', then 2.13 at 'iII', climbing to 5.54 at
            ' 'ijj'. 'iii' is a normal row here with value 5.38.
            If S = "iFF" Then B = 2.12
            If S = "iGG" Then B = 2.12
            If S = "iHH" Then B = 2.12
            If S = "iII" Then B = 2.13
            If S = "iJJ" Then B = 2.17
            If S = "iKK" Then B = 2.3
            If S = "iLL" Then B = 2.36
            If S = "iMM" Then B = 2.43
            If S = "iNN" Then B = 2.5
            If S = "iOO" Then B = 2.59
            If S = "iPP" Then B = 2.72
            If S = "iQQ" Then B = 2.83
            If S = "iRR" Then B = 2.94
            If S = "iSS" Then B = 3.06
            If S = "iTT" Then B = 3.18
            If S = "iUU" Then B = 3.31
            If S = "iVV" Then B = 3.45
            If S = "iWW" Then B = 3.58
            If S = "iXX" Then B = 3.72
            If S = "iYY" Then B = 3.87
            If S = "iZZ" Then B = 4.01
            If S = "iaa" Then B = 4.15
            If S = "ibb" Then B = 4.3
            If S = "icc" Then B = 4.45
            If S = "idd" Then B = 4.6
            If S = "iee" Then B = 4.75
            If S = "iff" Then B = 4.9
            If S = "igg" Then B = 5.06
            If S = "ihh" Then B = 5.21
            If S = "iii" Then B = 5.38
            If S = "ijj" Then B = 5.54

            ' 'j' block: 2.22 for 'FF' and 'GG' only, then rising from 2.23 at 'jHH' to 5.98 at
            ' 'jjj'. That is the final entry because this block, like those before it, stops at
            ' the 'jj' pair.
            If S = "jFF" Then B = 2.22
            If S = "jGG" Then B = 2.22
            If S = "jHH" Then B = 2.23
            If S = "jII" Then B = 2.26
            If S = "jJJ" Then B = 2.31
            If S = "jKK" Then B = 2.46
            If S = "jLL" Then B = 2.53
            If S = "jMM" Then B = 2.6
            If S = "jNN" Then B = 2.69
            If S = "jOO" Then B = 2.79
            If S = "jPP" Then B = 2.95
            If S = "jQQ" Then B = 3.06
            If S = "jRR" Then B = 3.19
            If S = "jSS" Then B = 3.22
            If S = "jTT" Then B = 3.46
            If S = "jUU" Then B = 3.6
            If S = "jVV" Then B = 3.74
            If S = "jWW" Then B = 3.89
            If S = "jXX" Then B = 4.04
            If S = "jYY" Then B = 4.19
            If S = "jZZ" Then B = 4.34
            If S = "jaa" Then B = 4.5
            If S = "jbb" Then B = 4.65
            If S = "jcc" Then B = 4.81
            If S = "jdd" Then B = 4.97
            If S = "jee" Then B = 5.13
            If S = "jff" Then B = 5.3
            If S = "jgg" Then B = 5.46
            If S = "jhh" Then B = 5.63
            If S = "jii" Then B = 5.8
            If S = "jjj" Then B = 5.98

            ' 'k' block: 2.34 for 'FF' and 'GG', then rising from 2.37 at 'kHH'. This is the first
            ' block whose last value, 6.45 at 'kjj', exceeds 6.
            If S = "kFF" Then B = 2.34
            If S = "kGG" Then B = 2.34
            If S = "kHH" Then B = 2.37
            If S = "kII" Then B = 2.41
            If S = "kJJ" Then B = 2.47
            If S = "kKK" Then B = 2.64
            If S = "kLL" Then B = 2.72
            If S = "kMM" Then B = 2.81
            If S = "kNN" Then B = 2.91
            If S = "kOO" Then B = 3.03
            If S = "kPP" Then B = 3.2
            If S = "kQQ" Then B = 3.33
            If S = "kRR" Then B = 3.47
            If S = "kSS" Then B = 3.62
            If S = "kTT" Then B = 3.76
            If S = "kUU" Then B = 3.92
            If S = "kVV" Then B = 4.07
            If S = "kWW" Then B = 4.23
            If S = "kXX" Then B = 4.39
            If S = "kYY" Then B = 4.55
            If S = "kZZ" Then B = 4.71
            If S = "kaa" Then B = 4.87
            If S = "kbb" Then B = 5.04
            If S = "kcc" Then B = 5.21
            If S = "kdd" Then B = 5.38
            If S = "kee" Then B = 5.55
            If S = "kff" Then B = 5.73
            If S = "kgg" Then B = 5.9
            If S = "khh" Then B = 6.09
            If S = "kii" Then B = 6.27
            If S = "kjj" Then B = 6.45

            ' 'l' block: no flat run remains. 'lFF' is 2.48 and 'lGG' 2.49, and each later pair in
            ' the block is higher, up to 6.97 at 'ljj'.
            If S = "lFF" Then B = 2.48
            If S = "lGG" Then B = 2.49
            If S = "lHH" Then B = 2.52
            If S = "lII" Then B = 2.58
            If S = "lJJ" Then B = 2.65
            If S = "lKK" Then B = 2.84
            If S = "lLL" Then B = 2.94
            If S = "lMM" Then B = 3.05
            If S = "lNN" Then B = 3.17
            If S = "lOO" Then B = 3.3
            If S = "lPP" Then B = 3.49
            If S = "lQQ" Then B = 3.63
            If S = "lRR" Then B = 3.79
            If S = "lSS" Then B = 3.94
            If S = "lTT" Then B = 4.1
            If S = "lUU" Then B = 4.27
            If S = "lVV" Then B = 4.43
            If S = "lWW" Then B = 4.6
            If S = "lXX" Then B = 4.77
            If S = "lYY" Then B = 4.94
            If S = "lZZ" Then B = 5.11
            If S = "laa" Then B = 5.28
            If S = "lbb" Then B = 5.46
            If S = "lcc" Then B = 5.64
            If S = "ldd" Then B = 5.82
            If S = "lee" Then B = 6.01
            If S = "lff" Then B = 6.19
            If S = "lgg" Then B = 6.38
            If S = "lhh" Then B = 6.58
            If S = "lii" Then B = 6.77
            If S = "ljj" Then B = 6.97

            ' 'm' block: from 2.64 at 'mFF' to 7.53 at 'mjj', with the 'JJ' to 'KK' step going
            ' from 2.87 to 3.08.
            If S = "mFF" Then B = 2.64
            If S = "mGG" Then B = 2.66
            If S = "mHH" Then B = 2.71
            If S = "mII" Then B = 2.78
            If S = "mJJ" Then B = 2.87
            If S = "mKK" Then B = 3.08
            If S = "mLL" Then B = 3.19
            If S = "mMM" Then B = 3.32
            If S = "mNN" Then B = 3.45
            If S = "mOO" Then B = 3.6
            If S = "mPP" Then B = 3.81
            If S = "mQQ" Then B = 3.97
            If S = "mRR" Then B = 4.13
            If S = "mSS" Then B = 4.3
            If S = "mTT" Then B = 4.45
            If S = "mUU" Then B = 4.65
            If S = "mVV" Then B = 4.82
            If S = "mWW" Then B = 5
            If S = "mXX" Then B = 5.18
            If S = "mYY" Then B = 5.36
            If S = "mZZ" Then B = 5.54
            If S = "maa" Then B = 5.73
            If S = "mbb" Then B = 5.92
            If S = "mcc" Then B = 6.11
            If S = "mdd" Then B = 6.3
            If S = "mee" Then B = 6.5
            If S = "mff" Then B = 6.7
            If S = "mgg" Then B = 6.91
            If S = "mhh" Then B = 7.11
            If S = "mii" Then B = 7.32
            If S = "mjj" Then B = 7.53

            ' 'n' block: from 2.82 at 'nFF' to 8.14 at 'njj'. The same pair keeps climbing across
            ' blocks, for example 'mFF' 2.64, 'nFF' 2.82, 'oFF' 3.04.
            If S = "nFF" Then B = 2.82
            If S = "nGG" Then B = 2.86
            If S = "nHH" Then B = 2.92
            If S = "nII" Then B = 3.01
            If S = "nJJ" Then B = 3.11
            If S = "nKK" Then B = 3.35
            If S = "nLL" Then B = 3.48
            If S = "nMM" Then B = 3.63
            If S = "nNN" Then B = 3.78
            If S = "nOO" Then B = 3.94
            If S = "nPP" Then B = 4.17
            If S = "nQQ" Then B = 4.34
            If S = "nRR" Then B = 4.52
            If S = "nSS" Then B = 4.7
            If S = "nTT" Then B = 4.88
            If S = "nUU" Then B = 5.07
            If S = "nVV" Then B = 5.25
            If S = "nWW" Then B = 5.44
            If S = "nXX" Then B = 5.63
            If S = "nYY" Then B = 5.82
            If S = "nZZ" Then B = 6.02
            If S = "naa" Then B = 6.21
            If S = "nbb" Then B = 6.42
            If S = "ncc" Then B = 6.62
            If S = "ndd" Then B = 6.83
            If S = "nee" Then B = 7.04
            If S = "nff" Then B = 7.26
            If S = "ngg" Then B = 7.47
            If S = "nhh" Then B = 7.69
            If S = "nii" Then B = 7.92
            If S = "njj" Then B = 8.14

            ' 'o' block: 3.04 at 'oFF' up to 8.79 at 'ojj'. It is the last block that still
            ' reaches the 'jj' pair.
            If S = "oFF" Then B = 3.04
            If S = "oGG" Then B = 3.09
            If S = "oHH" Then B = 3.17
            If S = "oII" Then B = 3.27
            If S = "oJJ" Then B = 3.39
            If S = "oKK" Then B = 3.67
            If S = "oLL" Then B = 3.81
            If S = "oMM" Then B = 3.97
            If S = "oNN" Then B = 4.14
            If S = "oOO" Then B = 4.32
            If S = "oPP" Then B = 4.57
            If S = "oQQ" Then B = 4.75
            If S = "oRR" Then B = 4.94
            If S = "oSS" Then B = 5.13
            If S = "oTT" Then B = 5.32
            If S = "oUU" Then B = 5.52
            If S = "oVV" Then B = 5.72
            If S = "oWW" Then B = 5.91
            If S = "oXX" Then B = 6.12
            If S = "oYY" Then B = 6.32
            If S = "oZZ" Then B = 6.53
            If S = "oaa" Then B = 6.74
            If S = "obb" Then B = 6.96
            If S = "occ" Then B = 7.18
            If S = "odd" Then B = 7.4
            If S = "oee" Then B = 7.63
            If S = "off" Then B = 7.86
            If S = "ogg" Then B = 8.09
            If S = "ohh" Then B = 8.32
            If S = "oii" Then B = 8.58
            If S = "ojj" Then B = 8.79

            ' 'p' block: the first block cut short, ending at 'pii' with 9.25. A key of 'pjj'
            ' therefore matches nothing, and the function returns 0 rather than a rate. From here
            ' each block ends one pair earlier than the one before.
            If S = "pFF" Then B = 3.28
            If S = "pGG" Then B = 3.35
            If S = "pHH" Then B = 3.45
            If S = "pII" Then B = 3.57
            If S = "pJJ" Then B = 3.72
            If S = "pKK" Then B = 4.02
            If S = "pLL" Then B = 4.19
            If S = "pMM" Then B = 4.36
            If S = "pNN" Then B = 4.54
            If S = "pOO" Then B = 4.73
            If S = "pPP" Then B = 5
            If S = "pQQ" Then B = 5.2
            If S = "pRR" Then B = 5.4
            If S = "pSS" Then B = 5.6
            If S = "pTT" Then B = 5.8
            If S = "pUU" Then B = 6.01
            If S = "pVV" Then B = 6.22
            If S = "pWW" Then B = 6.43
            If S = "pXX" Then B = 6.65
            If S = "pYY" Then B = 6.86
            If S = "pZZ" Then B = 7.09
            If S = "paa" Then B = 7.31
            If S = "pbb" Then B = 7.54
            If S = "pcc" Then B = 7.78
            If S = "pdd" Then B = 8.02
            If S = "pee" Then B = 8.26
            If S = "pff" Then B = 8.5
            If S = "pgg" Then B = 8.75
            If S = "phh" Then B = 9
            If S = "pii" Then B = 9.25

            ' 'q' block: 3.57 at 'qFF' to 9.73 at 'qhh', its last pair; 'qii' and later pairs
            ' return 0.
            If S = "qFF" Then B = 3.57
            If S = "qGG" Then B = 3.66
            If S = "qHH" Then B = 3.78
            If S = "qII" Then B = 3.92
            If S = "qJJ" Then B = 4.08
            If S = "qKK" Then B = 4.42
            If S = "qLL" Then B = 4.6
            If S = "qMM" Then B = 4.79
            If S = "qNN" Then B = 4.99
            If S = "qOO" Then B = 5.19
            If S = "qPP" Then B = 5.48
            If S = "qQQ" Then B = 5.69
            If S = "qRR" Then B = 5.9
            If S = "qSS" Then B = 6.11
            If S = "qTT" Then B = 6.33
            If S = "qUU" Then B = 6.54
            If S = "qVV" Then B = 6.76
            If S = "qWW" Then B = 6.99
            If S = "qXX" Then B = 7.22
            If S = "qYY" Then B = 7.45
            If S = "qZZ" Then B = 7.69
            If S = "qaa" Then B = 7.93
            If S = "qbb" Then B = 8.18
            If S = "qcc" Then B = 8.43
            If S = "qdd" Then B = 8.69
            If S = "qee" Then B = 8.95
            If S = "qff" Then B = 9.21
            If S = "qgg" Then B = 9.47
            If S = "qhh" Then B = 9.73

            ' 'r' block: ends at 'rgg' with 10.24, the first value above 10 in file order.
            If S = "rFF" Then B = 3.9
            If S = "rGG" Then B = 4.01
            If S = "rHH" Then B = 4.15
            If S = "rII" Then B = 4.31
            If S = "rJJ" Then B = 4.49
            If S = "rKK" Then B = 4.86
            If S = "rLL" Then B = 5.06
            If S = "rMM" Then B = 5.26
            If S = "rNN" Then B = 5.47
            If S = "rOO" Then B = 5.69
            If S = "rPP" Then B = 6
            If S = "rQQ" Then B = 6.22
            If S = "rRR" Then B = 6.44
            If S = "rSS" Then B = 6.66
            If S = "rTT" Then B = 6.89
            If S = "rUU" Then B = 7.12
            If S = "rVV" Then B = 7.36
            If S = "rWW" Then B = 7.6
            If S = "rXX" Then B = 7.84
            If S = "rYY" Then B = 8.09
            If S = "rZZ" Then B = 8.35
            If S = "raa" Then B = 8.61
            If S = "rbb" Then B = 8.87
            If S = "rcc" Then B = 9.14
            If S = "rdd" Then B = 9.41
            If S = "ree" Then B = 9.69
            If S = "rff" Then B = 9.97
            If S = "rgg" Then B = 10.24

            ' 's' block: lowercase 's' rows are distinct from the uppercase 'S' block at the top,
            ' so 'sSS' returns 7.26 where 'SSS' returns 1.54. The block ends at 'sff' with 10.78.
            If S = "sFF" Then B = 4.28
            If S = "sGG" Then B = 4.41
            If S = "sHH" Then B = 4.57
            If S = "sII" Then B = 4.75
            If S = "sJJ" Then B = 4.95
            If S = "sKK" Then B = 5.35
            If S = "sLL" Then B = 5.56
            If S = "sMM" Then B = 5.78
            If S = "sNN" Then B = 6
            If S = "sOO" Then B = 6.23
            If S = "sPP" Then B = 6.55
            If S = "sQQ" Then B = 6.78
            If S = "sRR" Then B = 7.02
            If S = "sSS" Then B = 7.26
            If S = "sTT" Then B = 7.5
            If S = "sUU" Then B = 7.74
            If S = "sVV" Then B = 7.99
            If S = "sWW" Then B = 8.25
            If S = "sXX" Then B = 8.51
            If S = "sYY" Then B = 8.78
            If S = "sZZ" Then B = 9.05
            If S = "saa" Then B = 9.33
            If S = "sbb" Then B = 9.62
            If S = "scc" Then B = 9.9
            If S = "sdd" Then B = 10.19
            If S = "see" Then B = 10.49
            If S = "sff" Then B = 10.78

            ' 't' block: 4.71 at 'tFF' to 11.35 at 'tee', its last pair.
            If S = "tFF" Then B = 4.71
            If S = "tGG" Then B = 4.85
            If S = "tHH" Then B = 5.04
            If S = "tII" Then B = 5.24
            If S = "tJJ" Then B = 5.45
            If S = "tKK" Then B = 5.89
            If S = "tLL" Then B = 6.11
            If S = "tMM" Then B = 6.34
            If S = "tNN" Then B = 6.57
            If S = "tOO" Then B = 6.81
            If S = "tPP" Then B = 7.16
            If S = "tQQ" Then B = 7.4
            If S = "tRR" Then B = 7.64
            If S = "tSS" Then B = 7.9
            If S = "tTT" Then B = 8.15
            If S = "tUU" Then B = 8.41
            If S = "tVV" Then B = 8.68
            If S = "tWW" Then B = 8.96
            If S = "tXX" Then B = 9.24
            If S = "tYY" Then B = 9.53
            If S = "tZZ" Then B = 9.82
            If S = "taa" Then B = 10.12
            If S = "tbb" Then B = 10.42
            If S = "tcc" Then B = 10.73
            If S = "tdd" Then B = 11.04
            If S = "tee" Then B = 11.35

            ' 'u' block: ends at 'udd' with 11.94. For comparison, 'uUU' gives 9.14 against 1.61
            ' for 'UUU'.
            If S = "uFF" Then B = 5.19
            If S = "uGG" Then B = 5.35
            If S = "uHH" Then B = 5.55
            If S = "uII" Then B = 5.77
            If S = "uJJ" Then B = 6
            If S = "uKK" Then B = 6.47
            If S = "uLL" Then B = 6.7
            If S = "uMM" Then B = 6.94
            If S = "uNN" Then B = 7.18
            If S = "uOO" Then B = 7.43
            If S = "uPP" Then B = 7.8
            If S = "uQQ" Then B = 8.06
            If S = "uRR" Then B = 8.32
            If S = "uSS" Then B = 8.58
            If S = "uTT" Then B = 8.86
            If S = "uUU" Then B = 9.14
            If S = "uVV" Then B = 9.43
            If S = "uWW" Then B = 9.72
            If S = "uXX" Then B = 10.02
            If S = "uYY" Then B = 10.33
            If S = "uZZ" Then B = 10.65
            If S = "uaa" Then B = 10.96
            If S = "ubb" Then B = 11.29
            If S = "ucc" Then B = 11.61
            If S = "udd" Then B = 11.94

            ' 'v' block: 5.72 at 'vFF' up to 12.57 at 'vcc', its last pair.
            If S = "vFF" Then B = 5.72
            If S = "vGG" Then B = 5.9
            If S = "vHH" Then B = 6.11
            If S = "vII" Then B = 6.34
            If S = "vJJ" Then B = 6.58
            If S = "vKK" Then B = 7.09
            If S = "vLL" Then B = 7.33
            If S = "vMM" Then B = 7.58
            If S = "vNN" Then B = 7.83
            If S = "vOO" Then B = 8.09
            If S = "vPP" Then B = 8.49
            If S = "vQQ" Then B = 8.76
            If S = "vRR" Then B = 9.04
            If S = "vSS" Then B = 9.32
            If S = "vTT" Then B = 9.62
            If S = "vUU" Then B = 9.92
            If S = "vVV" Then B = 10.23
            If S = "vWW" Then B = 10.54
            If S = "vXX" Then B = 10.87
            If S = "vYY" Then B = 11.2
            If S = "vZZ" Then B = 11.53
            If S = "vaa" Then B = 11.87
            If S = "vbb" Then B = 12.22
            If S = "vcc" Then B = 12.57

            ' 'w' block: 6.29 at 'wFF', ending at 'wbb' with 13.22.
            If S = "wFF" Then B = 6.29
            If S = "wGG" Then B = 6.49
            If S = "wHH" Then B = 6.72
            If S = "wII" Then B = 6.96
            If S = "wJJ" Then B = 7.21
            If S = "wKK" Then B = 7.75
            If S = "wLL" Then B = 8
            If S = "wMM" Then B = 8.26
            If S = "wNN" Then B = 8.53
            If S = "wOO" Then B = 8.8
            If S = "wPP" Then B = 9.22
            If S = "wQQ" Then B = 9.51
            If S = "wRR" Then B = 9.81
            If S = "wSS" Then B = 10.11
            If S = "wTT" Then B = 10.43
            If S = "wUU" Then B = 10.75
            If S = "wVV" Then B = 11.08
            If S = "wWW" Then B = 11.42
            If S = "wXX" Then B = 11.77
            If S = "wYY" Then B = 12.13
            If S = "wZZ" Then B = 12.49
            If S = "waa" Then B = 12.85
            If S = "wbb" Then B = 13.22

            ' 'x' block: ends at 'xaa' with 13.89. It is the last block that reaches any lowercase
            ' pair.
            If S = "xFF" Then B = 6.91
            If S = "xGG" Then B = 7.12
            If S = "xHH" Then B = 7.36
            If S = "xII" Then B = 7.61
            If S = "xJJ" Then B = 7.87
            If S = "xKK" Then B = 8.45
            If S = "xLL" Then B = 8.71
            If S = "xMM" Then B = 8.98
            If S = "xNN" Then B = 9.26
            If S = "xOO" Then B = 9.55
            If S = "xPP" Then B = 10
            If S = "xQQ" Then B = 10.31
            If S = "xRR" Then B = 10.63
            If S = "xSS" Then B = 10.96
            If S = "xTT" Then B = 11.3
            If S = "xUU" Then B = 11.65
            If S = "xVV" Then B = 12
            If S = "xWW" Then B = 12.37
            If S = "xXX" Then B = 12.74
            If S = "xYY" Then B = 13.12
            If S = "xZZ" Then B = 13.51
            If S = "xaa" Then B = 13.89

            ' 'y' block: the first whose pairs are all uppercase, ending at 'yZZ' with 14.6; a key
            ' such as 'yaa' returns 0.
            If S = "yFF" Then B = 7.57
            If S = "yGG" Then B = 7.79
            If S = "yHH" Then B = 8.03
            If S = "yII" Then B = 8.29
            If S = "yJJ" Then B = 8.56
            If S = "yKK" Then B = 9.18
            If S = "yLL" Then B = 9.45
            If S = "yMM" Then B = 9.74
            If S = "yNN" Then B = 10.04
            If S = "yOO" Then B = 10.35
            If S = "yPP" Then B = 10.84
            If S = "yQQ" Then B = 11.17
            If S = "yRR" Then B = 11.51
            If S = "ySS" Then B = 11.86
            If S = "yTT" Then B = 12.23
            If S = "yUU" Then B = 12.61
            If S = "yVV" Then B = 12.99
            If S = "yWW" Then B = 13.38
            If S = "yXX" Then B = 13.78
            If S = "yYY" Then B = 14.19
            If S = "yZZ" Then B = 14.6

            ' 'z' block: 8.26 at 'zFF', ending at 'zYY' with 15.33.
            If S = "zFF" Then B = 8.26
            If S = "zGG" Then B = 8.48
            If S = "zHH" Then B = 8.73
            If S = "zII" Then B = 9
            If S = "zJJ" Then B = 9.28
            If S = "zKK" Then B = 9.95
            If S = "zLL" Then B = 10.24
            If S = "zMM" Then B = 10.55
            If S = "zNN" Then B = 10.86
            If S = "zOO" Then B = 11.2
            If S = "zPP" Then B = 11.72
            If S = "zQQ" Then B = 12.08
            If S = "zRR" Then B = 12.45
            If S = "zSS" Then B = 12.83
            If S = "zTT" Then B = 13.23
            If S = "zUU" Then B = 13.63
            If S = "zVV" Then B = 14.05
            If S = "zWW" Then B = 14.47
            If S = "zXX" Then B = 14.9
            If S = "zYY" Then B = 15.33

            ' From here the first character is outside plain ASCII, starting with 'ž'. These
            ' literals match only if the source file keeps these characters intact when saved and
            ' read, so the file's text encoding must be preserved. If a character were altered,
            ' its rows would silently stop matching and return 0. The 'ž' block runs from 8.97 at
            ' 'FF' to 16.09 at 'XX'.
            If S = "žFF" Then B = 8.97
            If S = "žGG" Then B = 9.2
            If S = "žHH" Then B = 9.46
            If S = "žII" Then B = 9.75
            If S = "žJJ" Then B = 10.05
            If S = "žKK" Then B = 10.76
            If S = "žLL" Then B = 11.07
            If S = "žMM" Then B = 11.4
            If S = "žNN" Then B = 11.74
            If S = "žOO" Then B = 12.1
            If S = "žPP" Then B = 12.67
            If S = "žQQ" Then B = 13.06
            If S = "žRR" Then B = 13.46
            If S = "žSS" Then B = 13.87
            If S = "žTT" Then B = 14.3
            If S = "žUU" Then B = 14.73
            If S = "žVV" Then B = 15.18
            If S = "žWW" Then B = 15.63
            If S = "žXX" Then B = 16.09

            ' 'Ÿ' block: 9.71 at 'FF' to 16.87 at 'WW', its last pair.
            If S = "ŸFF" Then B = 9.71
            If S = "ŸGG" Then B = 9.95
            If S = "ŸHH" Then B = 10.23
            If S = "ŸII" Then B = 10.53
            If S = "ŸJJ" Then B = 10.85
            If S = "ŸKK" Then B = 11.61
            If S = "ŸLL" Then B = 11.95
            If S = "ŸMM" Then B = 12.3
            If S = "ŸNN" Then B = 12.67
            If S = "ŸOO" Then B = 13.06
            If S = "ŸPP" Then B = 13.68
            If S = "ŸQQ" Then B = 14.1
            If S = "ŸRR" Then B = 14.53
            If S = "ŸSS" Then B = 14.98
            If S = "ŸTT" Then B = 15.44
            If S = "ŸUU" Then B = 15.91
            If S = "ŸVV" Then B = 16.39
            If S = "ŸWW" Then B = 16.87

            ' 'À' block: 10.48 at 'FF', ending at 'VV' with 17.69.
            If S = "ÀFF" Then B = 10.48
            If S = "ÀGG" Then B = 10.74
            If S = "ÀHH" Then B = 11.03
            If S = "ÀII" Then B = 11.35
            If S = "ÀJJ" Then B = 11.69
            If S = "ÀKK" Then B = 12.52
            If S = "ÀLL" Then B = 12.88
            If S = "ÀMM" Then B = 13.27
            If S = "ÀNN" Then B = 13.67
            If S = "ÀOO" Then B = 14.1
            If S = "ÀPP" Then B = 14.77
            If S = "ÀQQ" Then B = 15.22
            If S = "ÀRR" Then B = 15.69
            If S = "ÀSS" Then B = 16.18
            If S = "ÀTT" Then B = 16.67
            If S = "ÀUU" Then B = 17.18
            If S = "ÀVV" Then B = 17.69

            ' 'Á' block: ends at 'UU' with 18.54; a key such as 'ÁVV' returns 0.
            If S = "ÁFF" Then B = 11.29
            If S = "ÁGG" Then B = 11.56
            If S = "ÁHH" Then B = 11.88
            If S = "ÁII" Then B = 12.22
            If S = "ÁJJ" Then B = 12.59
            If S = "ÁKK" Then B = 13.49
            If S = "ÁLL" Then B = 13.89
            If S = "ÁMM" Then B = 14.31
            If S = "ÁNN" Then B = 14.75
            If S = "ÁOO" Then B = 15.21
            If S = "ÁPP" Then B = 15.94
            If S = "ÁQQ" Then B = 16.43
            If S = "ÁRR" Then B = 16.94
            If S = "ÁSS" Then B = 17.46
            If S = "ÁTT" Then B = 18
            If S = "ÁUU" Then B = 18.54

            ' 'Â' block: 12.14 at 'FF', ending at 'TT' with 19.43.
            If S = "ÂFF" Then B = 12.14
            If S = "ÂGG" Then B = 12.43
            If S = "ÂHH" Then B = 12.78
            If S = "ÂII" Then B = 13.15
            If S = "ÂJJ" Then B = 13.56
            If S = "ÂKK" Then B = 14.54
            If S = "ÂLL" Then B = 14.97
            If S = "ÂMM" Then B = 15.43
            If S = "ÂNN" Then B = 15.91
            If S = "ÂOO" Then B = 16.41
            If S = "ÂPP" Then B = 17.21
            If S = "ÂQQ" Then B = 17.74
            If S = "ÂRR" Then B = 18.29
            If S = "ÂSS" Then B = 18.85
            If S = "ÂTT" Then B = 19.43

            ' 'Ã' block: ends at 'SS' with 20.36, the first block to reach above 20.
            If S = "ÃFF" Then B = 13.04
            If S = "ÃGG" Then B = 13.37
            If S = "ÃHH" Then B = 13.74
            If S = "ÃII" Then B = 14.16
            If S = "ÃJJ" Then B = 14.6
            If S = "ÃKK" Then B = 15.67
            If S = "ÃLL" Then B = 16.14
            If S = "ÃMM" Then B = 16.64
            If S = "ÃNN" Then B = 17.17
            If S = "ÃOO" Then B = 17.72
            If S = "ÃPP" Then B = 18.58
            If S = "ÃQQ" Then B = 19.16
            If S = "ÃRR" Then B = 19.75
            If S = "ÃSS" Then B = 20.36

            ' 'Ä' block: 14.01 at 'FF', ending at 'RR' with 21.34.
            If S = "ÄFF" Then B = 14.01
            If S = "ÄGG" Then B = 14.38
            If S = "ÄHH" Then B = 14.79
            If S = "ÄII" Then B = 15.25
            If S = "ÄJJ" Then B = 15.74
            If S = "ÄKK" Then B = 16.9
            If S = "ÄLL" Then B = 17.42
            If S = "ÄMM" Then B = 17.97
            If S = "ÄNN" Then B = 18.54
            If S = "ÄOO" Then B = 19.13
            If S = "ÄPP" Then B = 20.07
            If S = "ÄQQ" Then B = 20.7
            If S = "ÄRR" Then B = 21.34

            ' 'Å' block: 15.07 at 'FF', ending at 'QQ' with 22.37.
            If S = "ÅFF" Then B = 15.07
            If S = "ÅGG" Then B = 15.47
            If S = "ÅHH" Then B = 15.93
            If S = "ÅII" Then B = 16.44
            If S = "ÅJJ" Then B = 16.97
            If S = "ÅKK" Then B = 18.24
            If S = "ÅLL" Then B = 18.81
            If S = "ÅMM" Then B = 19.41
            If S = "ÅNN" Then B = 20.04
            If S = "ÅOO" Then B = 20.68
            If S = "ÅPP" Then B = 21.7
            If S = "ÅQQ" Then B = 22.37

            ' 'Ç' block, the last block of equal pairs: eleven rows from 'FF' to 'PP'. It ends at
            ' 23.47, the largest value anywhere in the table.
            If S = "ÇFF" Then B = 16.22
            If S = "ÇGG" Then B = 16.67
            If S = "ÇHH" Then B = 17.18
            If S = "ÇII" Then B = 17.74
            If S = "ÇJJ" Then B = 18.33
            If S = "ÇKK" Then B = 19.71
            If S = "ÇLL" Then B = 20.34
            If S = "ÇMM" Then B = 20.99
            If S = "ÇNN" Then B = 21.67
            If S = "ÇOO" Then B = 22.37
            If S = "ÇPP" Then B = 23.47


            ' Rows whose second and third characters differ, fixed at 'U' then 'P', one per first
            ' character from 'S' through 'y' (33 rows). They fire only when NumCode gives Term the
            ' code 'U' and PPT the code 'P'; the reverse order 'PU' has no rows and returns 0. As
            ' a worked case, 'SUP' gives 1.78, above both 'SPP' and 'SUU' at 1.54.
            If S = "SUP" Then B = 1.78
            If S = "TUP" Then B = 1.83
            If S = "UUP" Then B = 1.88
            If S = "VUP" Then B = 1.93
            If S = "WUP" Then B = 1.99
            If S = "XUP" Then B = 2.05
            If S = "YUP" Then B = 2.12
            If S = "ZUP" Then B = 2.21
            If S = "aUP" Then B = 2.31
            If S = "bUP" Then B = 2.43
            If S = "cUP" Then B = 2.57
            If S = "dUP" Then B = 2.73
            If S = "eUP" Then B = 2.92
            If S = "fUP" Then B = 3.13
            If S = "gUP" Then B = 3.38
            If S = "hUP" Then B = 3.65
            If S = "iUP" Then B = 3.96
            If S = "jUP" Then B = 4.3
            If S = "kUP" Then B = 4.67
            If S = "lUP" Then B = 5.09
            If S = "mUP" Then B = 5.54
            If S = "nUP" Then B = 6.03
            If S = "oUP" Then B = 6.56
            If S = "pUP" Then B = 7.14
            If S = "qUP" Then B = 7.77
            If S = "rUP" Then B = 8.44
            If S = "sUP" Then B = 9.17
            If S = "tUP" Then B = 9.95
            If S = "uUP" Then B = 10.8
            If S = "vUP" Then B = 11.7
            If S = "wUP" Then B = 12.67
            If S = "xUP" Then B = 13.7
            ' 'yUP' at 14.8 is the last 'UP' row, so a key of 'zUP', or one with any accented
            ' first character, matches nothing and returns 0.
            If S = "yUP" Then B = 14.8
            ' Second set of unequal pairs, fixed at 'Z' then 'U', one per first character from 'S'
            ' through 't' (28 rows). 'SZU' gives 1.77, between 'SZZ' at 1.57 and 'SUP' at 1.78.
            ' 'tZU' at 10.88 is the last, so 'uZU' returns 0.
            If S = "SZU" Then B = 1.77
            If S = "TZU" Then B = 1.83
            If S = "UZU" Then B = 1.9
            If S = "VZU" Then B = 1.97
            If S = "WZU" Then B = 2.05
            If S = "XZU" Then B = 2.14
            If S = "YZU" Then B = 2.25
            If S = "ZZU" Then B = 2.37
            If S = "aZU" Then B = 2.52
            If S = "bZU" Then B = 2.68
            If S = "cZU" Then B = 2.86
            If S = "dZU" Then B = 3.07
            If S = "eZU" Then B = 3.3
            If S = "fZU" Then B = 3.55
            If S = "gZU" Then B = 3.84
            If S = "hZU" Then B = 4.15
            If S = "iZU" Then B = 4.49
            If S = "jZU" Then B = 4.86
            If S = "kZU" Then B = 5.27
            If S = "lZU" Then B = 5.71
            If S = "mZU" Then B = 6.19
            If S = "nZU" Then B = 6.71
            If S = "oZU" Then B = 7.28
            If S = "pZU" Then B = 7.89
            If S = "qZU" Then B = 8.56
            If S = "rZU" Then B = 9.27
            If S = "sZU" Then B = 10.05
            If S = "tZU" Then B = 10.88


            ' Assigning to the function name sets the return value. B is still 0.0 here unless one
            ' of the comparisons above matched.
            TR_RateNew = B
        End Function


    End Class


End Module
