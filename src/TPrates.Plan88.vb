' Maps a three-character code to a fixed Double through a flat chain of 473 string equality tests.
' On a match, each test writes its constant into B, and the single Return at the end hands B back.
' The codes form 16 groups. Each group is keyed by a doubled pair of characters, PP through ZZ and
' then aa through ee, plus a third character that runs from S through Z and on into lowercase
' letters. Within every group the constants climb as the third character advances, while later
' groups start lower and hold fewer codes, falling from 33 to 23. B's value from before the call
' only reaches the caller when the code matches nothing.
Partial Module TPrates
    Friend NotInheritable Partial Class TPRateTables
        ''' <summary>
        ''' Plan88 is Shared, so callers reach it through TPRateTables without an instance, and its
        ''' only input is the code A. None of the tests below uses ElseIf or exits early, so every
        ''' If runs on every call, and a code that matches the first test still pays for all 473
        ''' comparisons. The 473 codes are pairwise distinct, so at most one assignment fires and
        ''' the order of the blocks does not change the result. Example: Plan88("QQc") fails all 33
        ''' PP tests, matches the eleventh QQ test and returns 68.15.
        ''' </summary>
        Public Shared Function Plan88(A As String) As Double
            ' Each test uses the VB = operator on strings, which follows the file's Option Compare
            ' setting. Under the default binary comparison a match is exact and case-sensitive,
            ' and the table relies on that: "PPS" and "PPs" differ only in case yet carry
            ' different constants, 71.4 and 86.9. "pps", "PPS " with a trailing space, or a longer
            ' string all match nothing. A Nothing argument compares like an empty string, so it
            ' also matches nothing.
            If A = "PPS" Then
                ' The constant goes into B instead of being returned at once, so control falls
                ' through every remaining test to the single Return at the end. Because no other
                ' test shares this code, nothing later overwrites the value just written.
                B = 71.4
            End If
            ' The third character steps through each group in ordinal character order: S, T, U, V,
            ' W, X, Y, Z, then a onward. Uppercase letters sort before lowercase ones, and read in
            ' that order each group's constants form a single rising sequence.
            If A = "PPT" Then
                ' Every constant is written to two decimals on a 0.05 grid. As Double literals,
                ' most of them, such as 71.45, are stored as the nearest binary value, so an exact
                ' equality test on the returned result only holds against the same literal or an
                ' identical Double.
                B = 71.45
            End If
            If A = "PPU" Then
                B = 71.5
            End If
            If A = "PPV" Then
                B = 71.55
            End If
            If A = "PPW" Then
                B = 71.65
            End If
            If A = "PPX" Then
                B = 71.8
            End If
            If A = "PPY" Then
                B = 71.9
            End If
            If A = "PPZ" Then
                B = 72.1
            End If
            ' Here the third character switches to lowercase. "PPa" follows "PPZ" and its 72.3
            ' continues the rise from 72.1, so the case change is the next step of one sequence
            ' and not the start of a separate range.
            If A = "PPa" Then
                B = 72.3
            End If
            If A = "PPb" Then
                B = 72.55
            End If
            If A = "PPc" Then
                B = 72.85
            End If
            If A = "PPd" Then
                B = 73.2
            End If
            If A = "PPe" Then
                B = 73.6
            End If
            If A = "PPf" Then
                B = 74.05
            End If
            If A = "PPg" Then
                B = 74.55
            End If
            If A = "PPh" Then
                B = 75.1
            End If
            If A = "PPi" Then
                B = 75.7
            End If
            If A = "PPj" Then
                B = 76.4
            End If
            ' The gaps between neighbouring constants widen along the group. "PPS" to "PPT" rises
            ' by 0.05, "PPj" to "PPk" by 0.75, and "PPx" to "PPy" by 2.75. The values therefore do
            ' not change by a fixed step, and no single linear rule on the third character's
            ' position reproduces them.
            If A = "PPk" Then
                B = 77.15
            End If
            If A = "PPl" Then
                B = 78.0
            End If
            If A = "PPm" Then
                B = 78.95
            End If
            If A = "PPn" Then
                B = 80.0
            End If
            If A = "PPo" Then
                B = 81.15
            End If
            If A = "PPp" Then
                B = 82.4
            End If
            If A = "PPq" Then
                B = 83.75
            End If
            If A = "PPr" Then
                B = 85.25
            End If
            If A = "PPs" Then
                B = 86.9
            End If
            If A = "PPt" Then
                B = 88.7
            End If
            If A = "PPu" Then
                B = 90.65
            End If
            If A = "PPv" Then
                B = 92.8
            End If
            If A = "PPw" Then
                B = 95.1
            End If
            If A = "PPx" Then
                B = 97.65
            End If
            ' "PPy" is the last PP code, and its 100.4 is the highest constant in the whole table.
            ' No code ends in 'z', so "PPz" falls through every test and the function returns B
            ' untouched.
            If A = "PPy" Then
                B = 100.4
            End If

            ' The QQ group uses the same 33 third characters as PP, S through y, but every
            ' constant sits lower at the same position. "QQS" is 66.55 against 71.4 for "PPS", and
            ' "QQy" is 96.8 against 100.4 for "PPy".
            If A = "QQS" Then
                B = 66.55
            End If
            If A = "QQT" Then
                B = 66.6
            End If
            If A = "QQU" Then
                B = 66.65
            End If
            If A = "QQV" Then
                B = 66.7
            End If
            If A = "QQW" Then
                B = 66.85
            End If
            If A = "QQX" Then
                B = 66.95
            End If
            If A = "QQY" Then
                B = 67.1
            End If
            If A = "QQZ" Then
                B = 67.3
            End If
            If A = "QQa" Then
                B = 67.55
            End If
            If A = "QQb" Then
                B = 67.8
            End If
            If A = "QQc" Then
                B = 68.15
            End If
            If A = "QQd" Then
                B = 68.5
            End If
            If A = "QQe" Then
                B = 68.9
            End If
            If A = "QQf" Then
                B = 69.35
            End If
            If A = "QQg" Then
                B = 69.9
            End If
            If A = "QQh" Then
                B = 70.45
            End If
            If A = "QQi" Then
                ' QQ values overlap the PP range. "QQi" gives 71.15, below "PPS" at 71.4, while
                ' "QQj" gives 71.85, between "PPX" at 71.8 and "PPY" at 71.9. So a value alone
                ' does not tell which group produced it.
                B = 71.15
            End If
            If A = "QQj" Then
                B = 71.85
            End If
            If A = "QQk" Then
                B = 72.65
            End If
            If A = "QQl" Then
                B = 73.55
            End If
            If A = "QQm" Then
                B = 74.55
            End If
            If A = "QQn" Then
                B = 75.6
            End If
            If A = "QQo" Then
                B = 76.8
            End If
            If A = "QQp" Then
                B = 78.1
            End If
            If A = "QQq" Then
                B = 79.5
            End If
            If A = "QQr" Then
                B = 81.1
            End If
            If A = "QQs" Then
                B = 82.8
            End If
            If A = "QQt" Then
                B = 84.65
            End If
            If A = "QQu" Then
                B = 86.7
            End If
            If A = "QQv" Then
                B = 88.9
            End If
            If A = "QQw" Then
                B = 91.3
            End If
            If A = "QQx" Then
                B = 93.95
            End If
            If A = "QQy" Then
                B = 96.8
            End If

            ' The RR group again has 33 codes, S through y, running from 62.25 up to 93.75. Its
            ' first constant is 4.3 below "QQS". The drop from PP to QQ at the first code was
            ' 4.85, so the step between group starting values is already shrinking.
            If A = "RRS" Then
                B = 62.25
            End If
            ' Constants are not unique across groups: "RRT" here and "SSg" further down both give
            ' 62.3. A returned value therefore cannot be turned back into one code.
            If A = "RRT" Then
                B = 62.3
            End If
            If A = "RRU" Then
                B = 62.4
            End If
            If A = "RRV" Then
                B = 62.45
            End If
            If A = "RRW" Then
                B = 62.6
            End If
            If A = "RRX" Then
                B = 62.75
            End If
            If A = "RRY" Then
                B = 62.9
            End If
            If A = "RRZ" Then
                B = 63.1
            End If
            If A = "RRa" Then
                B = 63.35
            End If
            If A = "RRb" Then
                B = 63.65
            End If
            If A = "RRc" Then
                B = 64.0
            End If
            If A = "RRd" Then
                B = 64.35
            End If
            If A = "RRe" Then
                B = 64.8
            End If
            If A = "RRf" Then
                B = 65.3
            End If
            If A = "RRg" Then
                B = 65.85
            End If
            If A = "RRh" Then
                B = 66.45
            End If
            If A = "RRi" Then
                B = 67.15
            End If
            If A = "RRj" Then
                B = 67.9
            End If
            If A = "RRk" Then
                B = 68.75
            End If
            If A = "RRl" Then
                B = 69.65
            End If
            If A = "RRm" Then
                B = 70.7
            End If
            If A = "RRn" Then
                B = 71.8
            End If
            If A = "RRo" Then
                B = 73.05
            End If
            If A = "RRp" Then
                B = 74.4
            End If
            If A = "RRq" Then
                B = 75.9
            End If
            If A = "RRr" Then
                B = 77.5
            End If
            If A = "RRs" Then
                B = 79.3
            End If
            If A = "RRt" Then
                B = 81.25
            End If
            If A = "RRu" Then
                B = 83.35
            End If
            If A = "RRv" Then
                B = 85.6
            End If
            If A = "RRw" Then
                B = 88.1
            End If
            If A = "RRx" Then
                B = 90.8
            End If
            If A = "RRy" Then
                B = 93.75
            End If

            ' The SS group holds 33 codes from 58.45 to 91.25. "SSS" sits 3.8 below "RRS",
            ' continuing the narrowing drop between the first codes of consecutive groups: 4.85,
            ' 4.3, then 3.8.
            If A = "SSS" Then
                B = 58.45
            End If
            If A = "SST" Then
                B = 58.5
            End If
            If A = "SSU" Then
                B = 58.6
            End If
            If A = "SSV" Then
                B = 58.7
            End If
            If A = "SSW" Then
                B = 58.85
            End If
            If A = "SSX" Then
                B = 59.0
            End If
            If A = "SSY" Then
                B = 59.2
            End If
            If A = "SSZ" Then
                B = 59.4
            End If
            If A = "SSa" Then
                B = 59.65
            End If
            If A = "SSb" Then
                B = 59.95
            End If
            If A = "SSc" Then
                B = 60.35
            End If
            If A = "SSd" Then
                B = 60.75
            End If
            If A = "SSe" Then
                B = 61.2
            End If
            If A = "SSf" Then
                B = 61.7
            End If
            If A = "SSg" Then
                B = 62.3
            End If
            If A = "SSh" Then
                B = 62.95
            End If
            If A = "SSi" Then
                B = 63.65
            End If
            If A = "SSj" Then
                B = 64.45
            End If
            If A = "SSk" Then
                B = 65.35
            End If
            If A = "SSl" Then
                B = 66.3
            End If
            If A = "SSm" Then
                B = 67.35
            End If
            If A = "SSn" Then
                B = 68.55
            End If
            If A = "SSo" Then
                ' At a fixed third character the constants fall from group to group. For 'o' they
                ' run 81.15 in PP, 76.8 in QQ, 73.05 in RR and 69.85 here in SS, and keep falling
                ' down to 53.35 in ee.
                B = 69.85
            End If
            If A = "SSp" Then
                B = 71.25
            End If
            If A = "SSq" Then
                B = 72.8
            End If
            If A = "SSr" Then
                B = 74.45
            End If
            If A = "SSs" Then
                B = 76.3
            End If
            If A = "SSt" Then
                B = 78.3
            End If
            If A = "SSu" Then
                B = 80.5
            End If
            If A = "SSv" Then
                B = 82.85
            End If
            If A = "SSw" Then
                B = 85.45
            End If
            If A = "SSx" Then
                B = 88.2
            End If
            If A = "SSy" Then
                B = 91.25
            End If

            ' The TT group keeps the full 33 codes, S through y, from 55.05 to 89.15. "TTS" is 3.4
            ' below "SSS". The three-letter code "TTT" is simply the second entry of this group
            ' and gets no special handling.
            If A = "TTS" Then
                B = 55.05
            End If
            If A = "TTT" Then
                B = 55.15
            End If
            If A = "TTU" Then
                B = 55.25
            End If
            If A = "TTV" Then
                B = 55.35
            End If
            If A = "TTW" Then
                B = 55.5
            End If
            If A = "TTX" Then
                B = 55.65
            End If
            If A = "TTY" Then
                B = 55.85
            End If
            If A = "TTZ" Then
                B = 56.1
            End If
            If A = "TTa" Then
                B = 56.4
            End If
            If A = "TTb" Then
                B = 56.7
            End If
            If A = "TTc" Then
                B = 57.1
            End If
            If A = "TTd" Then
                B = 57.5
            End If
            If A = "TTe" Then
                B = 58.0
            End If
            If A = "TTf" Then
                B = 58.55
            End If
            If A = "TTg" Then
                B = 59.15
            End If
            If A = "TTh" Then
                B = 59.85
            End If
            If A = "TTi" Then
                B = 60.6
            End If
            If A = "TTj" Then
                B = 61.4
            End If
            If A = "TTk" Then
                B = 62.35
            End If
            If A = "TTl" Then
                B = 63.35
            End If
            If A = "TTm" Then
                B = 64.45
            End If
            If A = "TTn" Then
                B = 65.7
            End If
            If A = "TTo" Then
                B = 67.0
            End If
            If A = "TTp" Then
                B = 68.5
            End If
            If A = "TTq" Then
                B = 70.1
            End If
            If A = "TTr" Then
                B = 71.85
            End If
            If A = "TTs" Then
                B = 73.75
            End If
            If A = "TTt" Then
                B = 75.8
            End If
            If A = "TTu" Then
                B = 78.05
            End If
            If A = "TTv" Then
                B = 80.5
            End If
            If A = "TTw" Then
                B = 83.15
            End If
            If A = "TTx" Then
                B = 86.05
            End If
            If A = "TTy" Then
                B = 89.15
            End If

            ' UU is the last group with all 33 third characters: it runs from 52.05 at "UUS" to
            ' 87.45 at "UUy". Every group after it stops one letter earlier than the one before.
            If A = "UUS" Then
                B = 52.05
            End If
            If A = "UUT" Then
                B = 52.1
            End If
            If A = "UUU" Then
                B = 52.2
            End If
            If A = "UUV" Then
                B = 52.35
            End If
            If A = "UUW" Then
                B = 52.5
            End If
            If A = "UUX" Then
                B = 52.7
            End If
            If A = "UUY" Then
                B = 52.9
            End If
            If A = "UUZ" Then
                B = 53.15
            End If
            If A = "UUa" Then
                B = 53.45
            End If
            If A = "UUb" Then
                B = 53.8
            End If
            If A = "UUc" Then
                B = 54.2
            End If
            If A = "UUd" Then
                B = 54.65
            End If
            If A = "UUe" Then
                B = 55.2
            End If
            If A = "UUf" Then
                B = 55.75
            End If
            If A = "UUg" Then
                B = 56.4
            End If
            If A = "UUh" Then
                B = 57.1
            End If
            If A = "UUi" Then
                B = 57.9
            End If
            If A = "UUj" Then
                B = 58.75
            End If
            If A = "UUk" Then
                B = 59.7
            End If
            If A = "UUl" Then
                B = 60.75
            End If
            If A = "UUm" Then
                B = 61.9
            End If
            If A = "UUn" Then
                B = 63.2
            End If
            If A = "UUo" Then
                B = 64.6
            End If
            If A = "UUp" Then
                B = 66.1
            End If
            If A = "UUq" Then
                B = 67.75
            End If
            If A = "UUr" Then
                B = 69.55
            End If
            If A = "UUs" Then
                B = 71.55
            End If
            If A = "UUt" Then
                B = 73.7
            End If
            If A = "UUu" Then
                B = 76.0
            End If
            If A = "UUv" Then
                B = 78.55
            End If
            If A = "UUw" Then
                B = 81.3
            End If
            If A = "UUx" Then
                B = 84.25
            End If
            If A = "UUy" Then
                B = 87.45
            End If

            ' The VV group has 32 codes and ends at "VVx" with 82.85. "VVy" is a well-formed code
            ' that is not in the table, so it matches nothing and the function returns B
            ' unchanged. "VVS" starts at 49.45, which is 2.6 below "UUS".
            If A = "VVS" Then
                B = 49.45
            End If
            If A = "VVT" Then
                B = 49.55
            End If
            If A = "VVU" Then
                B = 49.7
            End If
            If A = "VVV" Then
                B = 49.85
            End If
            If A = "VVW" Then
                ' "VVW" here, "ZZj" and "aak" all produce exactly 50.0, so three different codes
                ' in three groups return the same result.
                B = 50.0
            End If
            If A = "VVX" Then
                B = 50.2
            End If
            If A = "VVY" Then
                B = 50.45
            End If
            If A = "VVZ" Then
                B = 50.7
            End If
            If A = "VVa" Then
                B = 51.05
            End If
            If A = "VVb" Then
                B = 51.4
            End If
            If A = "VVc" Then
                B = 51.8
            End If
            If A = "VVd" Then
                B = 52.3
            End If
            If A = "VVe" Then
                B = 52.85
            End If
            If A = "VVf" Then
                B = 53.45
            End If
            If A = "VVg" Then
                B = 54.1
            End If
            If A = "VVh" Then
                B = 54.85
            End If
            If A = "VVi" Then
                B = 55.65
            End If
            If A = "VVj" Then
                B = 56.55
            End If
            If A = "VVk" Then
                B = 57.55
            End If
            If A = "VVl" Then
                B = 58.65
            End If
            If A = "VVm" Then
                B = 59.85
            End If
            If A = "VVn" Then
                B = 61.2
            End If
            If A = "VVo" Then
                B = 62.6
            End If
            If A = "VVp" Then
                B = 64.2
            End If
            If A = "VVq" Then
                B = 65.9
            End If
            If A = "VVr" Then
                B = 67.8
            End If
            If A = "VVs" Then
                B = 69.8
            End If
            If A = "VVt" Then
                B = 72.0
            End If
            If A = "VVu" Then
                B = 74.4
            End If
            If A = "VVv" Then
                B = 77.0
            End If
            If A = "VVw" Then
                B = 79.85
            End If
            If A = "VVx" Then
                B = 82.85
            End If

            ' The WW group has 31 codes, S through w, from 47.15 to 78.6. "WWx" and "WWy" are
            ' absent and fall through to the final Return.
            If A = "WWS" Then
                B = 47.15
            End If
            If A = "WWT" Then
                B = 47.25
            End If
            If A = "WWU" Then
                B = 47.4
            End If
            If A = "WWV" Then
                B = 47.55
            End If
            If A = "WWW" Then
                B = 47.75
            End If
            If A = "WWX" Then
                B = 47.95
            End If
            If A = "WWY" Then
                B = 48.2
            End If
            If A = "WWZ" Then
                B = 48.5
            End If
            If A = "WWa" Then
                B = 48.85
            End If
            If A = "WWb" Then
                B = 49.2
            End If
            If A = "WWc" Then
                B = 49.65
            End If
            If A = "WWd" Then
                B = 50.15
            End If
            If A = "WWe" Then
                B = 50.7
            End If
            If A = "WWf" Then
                B = 51.35
            End If
            If A = "WWg" Then
                B = 52.05
            End If
            If A = "WWh" Then
                B = 52.8
            End If
            If A = "WWi" Then
                B = 53.65
            End If
            If A = "WWj" Then
                B = 54.6
            End If
            If A = "WWk" Then
                B = 55.65
            End If
            If A = "WWl" Then
                B = 56.8
            End If
            If A = "WWm" Then
                B = 58.05
            End If
            If A = "WWn" Then
                B = 59.4
            End If
            If A = "WWo" Then
                B = 60.9
            End If
            If A = "WWp" Then
                B = 62.55
            End If
            If A = "WWq" Then
                B = 64.3
            End If
            If A = "WWr" Then
                B = 66.25
            End If
            If A = "WWs" Then
                B = 68.35
            End If
            If A = "WWt" Then
                B = 70.6
            End If
            If A = "WWu" Then
                B = 73.05
            End If
            If A = "WWv" Then
                B = 75.75
            End If
            If A = "WWw" Then
                B = 78.6
            End If

            ' The XX group has 30 codes, S through v, from 45.05 to 74.65. "XXS" is 2.1 below
            ' "WWS", so the drop between group starts keeps narrowing.
            If A = "XXS" Then
                B = 45.05
            End If
            If A = "XXT" Then
                B = 45.15
            End If
            If A = "XXU" Then
                B = 45.3
            End If
            If A = "XXV" Then
                B = 45.45
            End If
            If A = "XXW" Then
                B = 45.65
            End If
            If A = "XXX" Then
                B = 45.9
            End If
            If A = "XXY" Then
                B = 46.15
            End If
            If A = "XXZ" Then
                B = 46.5
            End If
            If A = "XXa" Then
                B = 46.85
            End If
            If A = "XXb" Then
                B = 47.25
            End If
            If A = "XXc" Then
                B = 47.7
            End If
            If A = "XXd" Then
                B = 48.25
            End If
            If A = "XXe" Then
                B = 48.85
            End If
            If A = "XXf" Then
                B = 49.5
            End If
            If A = "XXg" Then
                B = 50.2
            End If
            If A = "XXh" Then
                B = 51.0
            End If
            If A = "XXi" Then
                B = 51.9
            End If
            If A = "XXj" Then
                B = 52.9
            End If
            If A = "XXk" Then
                B = 53.95
            End If
            If A = "XXl" Then
                B = 55.15
            End If
            If A = "XXm" Then
                B = 56.45
            End If
            If A = "XXn" Then
                B = 57.85
            End If
            If A = "XXo" Then
                B = 59.4
            End If
            If A = "XXp" Then
                B = 61.1
            End If
            If A = "XXq" Then
                B = 62.9
            End If
            If A = "XXr" Then
                B = 64.9
            End If
            If A = "XXs" Then
                B = 67.05
            End If
            If A = "XXt" Then
                B = 69.4
            End If
            If A = "XXu" Then
                B = 71.95
            End If
            If A = "XXv" Then
                B = 74.65
            End If

            ' The YY group has 29 codes, S through u, from 43.1 to 71.0. Its last constant is
            ' below many mid-group values of PP, so the ranges of far-apart groups overlap.
            If A = "YYS" Then
                B = 43.1
            End If
            If A = "YYT" Then
                B = 43.25
            End If
            If A = "YYU" Then
                B = 43.4
            End If
            If A = "YYV" Then
                B = 43.55
            End If
            If A = "YYW" Then
                B = 43.8
            End If
            If A = "YYX" Then
                B = 44.05
            End If
            If A = "YYY" Then
                B = 44.3
            End If
            If A = "YYZ" Then
                B = 44.65
            End If
            If A = "YYa" Then
                B = 45.05
            End If
            If A = "YYb" Then
                B = 45.45
            End If
            If A = "YYc" Then
                B = 45.95
            End If
            If A = "YYd" Then
                B = 46.5
            End If
            If A = "YYe" Then
                B = 47.15
            End If
            If A = "YYf" Then
                B = 47.8
            End If
            If A = "YYg" Then
                B = 48.55
            End If
            If A = "YYh" Then
                B = 49.4
            End If
            If A = "YYi" Then
                B = 50.35
            End If
            If A = "YYj" Then
                B = 51.35
            End If
            If A = "YYk" Then
                B = 52.5
            End If
            If A = "YYl" Then
                B = 53.7
            End If
            If A = "YYm" Then
                B = 55.05
            End If
            If A = "YYn" Then
                B = 56.5
            End If
            If A = "YYo" Then
                B = 58.1
            End If
            If A = "YYp" Then
                B = 59.85
            End If
            If A = "YYq" Then
                B = 61.75
            End If
            If A = "YYr" Then
                B = 63.8
            End If
            If A = "YYs" Then
                B = 66.0
            End If
            If A = "YYt" Then
                B = 68.4
            End If
            If A = "YYu" Then
                B = 71.0
            End If

            ' The ZZ group has 28 codes, S through t, from 41.35 to 67.55. It is the last group
            ' with an uppercase prefix. The next group, aa, continues in ordinal order past Z,
            ' just as the third character does.
            If A = "ZZS" Then
                B = 41.35
            End If
            If A = "ZZT" Then
                B = 41.5
            End If
            If A = "ZZU" Then
                B = 41.65
            End If
            If A = "ZZV" Then
                B = 41.85
            End If
            If A = "ZZW" Then
                B = 42.05
            End If
            If A = "ZZX" Then
                B = 42.35
            End If
            If A = "ZZY" Then
                B = 42.65
            End If
            If A = "ZZZ" Then
                B = 43.0
            End If
            If A = "ZZa" Then
                B = 43.4
            End If
            If A = "ZZb" Then
                B = 43.85
            End If
            If A = "ZZc" Then
                B = 44.35
            End If
            If A = "ZZd" Then
                B = 44.95
            End If
            If A = "ZZe" Then
                B = 45.6
            End If
            If A = "ZZf" Then
                B = 46.3
            End If
            If A = "ZZg" Then
                B = 47.1
            End If
            If A = "ZZh" Then
                B = 48.0
            End If
            If A = "ZZi" Then
                B = 48.95
            End If
            If A = "ZZj" Then
                B = 50.0
            End If
            If A = "ZZk" Then
                B = 51.15
            End If
            If A = "ZZl" Then
                B = 52.45
            End If
            If A = "ZZm" Then
                B = 53.8
            End If
            If A = "ZZn" Then
                B = 55.35
            End If
            If A = "ZZo" Then
                B = 57.0
            End If
            If A = "ZZp" Then
                B = 58.75
            End If
            If A = "ZZq" Then
                B = 60.7
            End If
            If A = "ZZr" Then
                B = 62.8
            End If
            If A = "ZZs" Then
                B = 65.1
            End If
            If A = "ZZt" Then
                B = 67.55
            End If

            ' From here the doubled prefix is lowercase. The aa group has 27 codes, S through s,
            ' from 39.7 to 64.35. Under case-sensitive comparison "AAS" is not a code and matches
            ' nothing. "aaa" is an ordinary entry, the ninth of the group, worth 41.9.
            If A = "aaS" Then
                B = 39.7
            End If
            If A = "aaT" Then
                B = 39.85
            End If
            If A = "aaU" Then
                B = 40.05
            End If
            If A = "aaV" Then
                B = 40.25
            End If
            If A = "aaW" Then
                B = 40.5
            End If
            If A = "aaX" Then
                B = 40.8
            End If
            If A = "aaY" Then
                B = 41.1
            End If
            If A = "aaZ" Then
                B = 41.5
            End If
            If A = "aaa" Then
                B = 41.9
            End If
            If A = "aab" Then
                B = 42.4
            End If
            If A = "aac" Then
                B = 42.95
            End If
            If A = "aad" Then
                B = 43.55
            End If
            If A = "aae" Then
                B = 44.2
            End If
            If A = "aaf" Then
                B = 44.95
            End If
            If A = "aag" Then
                B = 45.8
            End If
            If A = "aah" Then
                B = 46.7
            End If
            If A = "aai" Then
                B = 47.7
            End If
            If A = "aaj" Then
                B = 48.8
            End If
            If A = "aak" Then
                B = 50.0
            End If
            If A = "aal" Then
                B = 51.3
            End If
            If A = "aam" Then
                B = 52.75
            End If
            If A = "aan" Then
                B = 54.3
            End If
            If A = "aao" Then
                B = 56.0
            End If
            If A = "aap" Then
                B = 57.85
            End If
            If A = "aaq" Then
                B = 59.85
            End If
            If A = "aar" Then
                B = 62.0
            End If
            If A = "aas" Then
                B = 64.35
            End If

            ' The bb group has 26 codes, S through r, from 38.25 to 61.35. "bbS" is 1.45 below
            ' "aaS". Example: Plan88("bbk") fails every test above, matches here at the nineteenth
            ' bb code and returns 49.0.
            If A = "bbS" Then
                B = 38.25
            End If
            If A = "bbT" Then
                B = 38.4
            End If
            If A = "bbU" Then
                B = 38.6
            End If
            If A = "bbV" Then
                B = 38.8
            End If
            If A = "bbW" Then
                B = 39.05
            End If
            If A = "bbX" Then
                B = 39.35
            End If
            If A = "bbY" Then
                B = 39.7
            End If
            If A = "bbZ" Then
                B = 40.1
            End If
            If A = "bba" Then
                B = 40.55
            End If
            If A = "bbb" Then
                B = 41.05
            End If
            If A = "bbc" Then
                B = 41.65
            End If
            If A = "bbd" Then
                B = 42.25
            End If
            If A = "bbe" Then
                B = 42.95
            End If
            If A = "bbf" Then
                B = 43.75
            End If
            If A = "bbg" Then
                B = 44.6
            End If
            If A = "bbh" Then
                B = 45.55
            End If
            If A = "bbi" Then
                B = 46.6
            End If
            If A = "bbj" Then
                B = 47.75
            End If
            If A = "bbk" Then
                B = 49.0
            End If
            If A = "bbl" Then
                B = 50.35
            End If
            If A = "bbm" Then
                B = 51.8
            End If
            If A = "bbn" Then
                B = 53.45
            End If
            If A = "bbo" Then
                B = 55.2
            End If
            If A = "bbp" Then
                B = 57.05
            End If
            If A = "bbq" Then
                B = 59.1
            End If
            If A = "bbr" Then
                B = 61.35
            End If

            ' The cc group has 25 codes, S through q, from 36.85 to 58.5. Its first constant is
            ' 1.4 below "bbS", and "ccq" is the last code in this group.
            If A = "ccS" Then
                B = 36.85
            End If
            If A = "ccT" Then
                B = 37.05
            End If
            If A = "ccU" Then
                B = 37.25
            End If
            If A = "ccV" Then
                B = 37.5
            End If
            If A = "ccW" Then
                B = 37.75
            End If
            If A = "ccX" Then
                B = 38.1
            End If
            If A = "ccY" Then
                B = 38.45
            End If
            If A = "ccZ" Then
                B = 38.85
            End If
            If A = "cca" Then
                B = 39.35
            End If
            If A = "ccb" Then
                B = 39.85
            End If
            If A = "ccc" Then
                B = 40.45
            End If
            If A = "ccd" Then
                B = 41.1
            End If
            If A = "cce" Then
                B = 41.85
            End If
            If A = "ccf" Then
                B = 42.65
            End If
            If A = "ccg" Then
                B = 43.55
            End If
            If A = "cch" Then
                B = 44.55
            End If
            If A = "cci" Then
                B = 45.6
            End If
            If A = "ccj" Then
                B = 46.8
            End If
            If A = "cck" Then
                B = 48.1
            End If
            If A = "ccl" Then
                B = 49.5
            End If
            If A = "ccm" Then
                B = 51.0
            End If
            If A = "ccn" Then
                B = 52.65
            End If
            If A = "cco" Then
                B = 54.45
            End If
            If A = "ccp" Then
                B = 56.4
            End If
            If A = "ccq" Then
                B = 58.5
            End If

            ' The dd group has 24 codes, S through p, from 35.6 to 55.85. "ddq" and later third
            ' characters are not codes and fall through.
            If A = "ddS" Then
                B = 35.6
            End If
            If A = "ddT" Then
                B = 35.8
            End If
            If A = "ddU" Then
                B = 36.0
            End If
            If A = "ddV" Then
                B = 36.25
            End If
            If A = "ddW" Then
                B = 36.55
            End If
            If A = "ddX" Then
                B = 36.9
            End If
            If A = "ddY" Then
                B = 37.3
            End If
            If A = "ddZ" Then
                B = 37.7
            End If
            If A = "dda" Then
                B = 38.2
            End If
            If A = "ddb" Then
                B = 38.75
            End If
            If A = "ddc" Then
                B = 39.4
            End If
            If A = "ddd" Then
                B = 40.1
            End If
            If A = "dde" Then
                B = 40.85
            End If
            If A = "ddf" Then
                B = 41.7
            End If
            If A = "ddg" Then
                B = 42.6
            End If
            If A = "ddh" Then
                B = 43.65
            End If
            If A = "ddi" Then
                B = 44.75
            End If
            If A = "ddj" Then
                B = 45.95
            End If
            If A = "ddk" Then
                B = 47.3
            End If
            If A = "ddl" Then
                B = 48.75
            End If
            If A = "ddm" Then
                B = 50.3
            End If
            If A = "ddn" Then
                B = 52.0
            End If
            If A = "ddo" Then
                B = 53.85
            End If
            If A = "ddp" Then
                B = 55.85
            End If

            ' The ee group is the shortest, with 23 codes from S through o. "eeS" at 34.4 is the
            ' lowest constant in the table and sits 1.2 below "ddS". "eeo" at 53.35 ends the
            ' group.
            If A = "eeS" Then
                B = 34.4
            End If
            If A = "eeT" Then
                B = 34.65
            End If
            If A = "eeU" Then
                B = 34.85
            End If
            If A = "eeV" Then
                B = 35.15
            End If
            If A = "eeW" Then
                B = 35.45
            End If
            If A = "eeX" Then
                B = 35.8
            End If
            If A = "eeY" Then
                B = 36.2
            End If
            If A = "eeZ" Then
                B = 36.7
            End If
            If A = "eea" Then
                B = 37.2
            End If
            If A = "eeb" Then
                B = 37.8
            End If
            If A = "eec" Then
                B = 38.45
            End If
            If A = "eed" Then
                B = 39.15
            End If
            If A = "eee" Then
                B = 39.95
            End If
            If A = "eef" Then
                B = 40.8
            End If
            If A = "eeg" Then
                B = 41.8
            End If
            If A = "eeh" Then
                B = 42.85
            End If
            If A = "eei" Then
                B = 44.0
            End If
            If A = "eej" Then
                B = 45.25
            End If
            If A = "eek" Then
                B = 46.6
            End If
            If A = "eel" Then
                B = 48.1
            End If
            If A = "eem" Then
                B = 49.75
            End If
            If A = "een" Then
                B = 51.5
            End If
            ' This is the last test. Once it has run, B holds either the single matching constant
            ' or whatever it held before the call, and no later statement changes it.
            If A = "eeo" Then
                B = 53.35
            End If

            ' The only exit from Plan88. A matched code returns its constant. An unmatched code,
            ' such as "PPz", "VVy" or a lowercase "pps", returns B as it stood before the call.
            Return (B)
        End Function
    End Class
End Module
