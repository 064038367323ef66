Partial Module CTPrate

    Partial Friend Class CTPRateTables
        ''' <summary>
        ''' Takes the key in A and tests it in 513 separate If blocks, not an ElseIf chain or Select
        ''' Case, so every comparison runs on every call, even after a match. With distinct keys
        ''' under case-sensitive comparison, at most one block fires, so the order of the blocks
        ''' does not change the result. A Nothing argument compares like an empty string in Visual
        ''' Basic, matches no key and leaves B untouched. Only a whole-string match counts, so "KKI
        ''' " with a trailing space or a two-character "KK" falls through unmatched.
        ''' </summary>
        Public Shared Function Plan843(ByVal A As String) As Double
            ' The K group has 48 keys, from KKI to KKÁ, and holds the highest values here: 89.1 up
            ' to 96.9, a spread of 7.8. The first four keys, KKI through KKL, all give 89.1. Steps
            ' between neighbours grow along the group: 0.05 near the start, 0.1 from KKi to KKj
            ' and 0.6 from KKÀ to KKÁ. For example, an input of KKM matches only its own block and
            ' returns 89.15.
            If A = "KKI" Then
                B = 89.1
            End If
            If A = "KKJ" Then
                B = 89.1
            End If
            If A = "KKK" Then
                B = 89.1
            End If
            If A = "KKL" Then
                B = 89.1
            End If
            If A = "KKM" Then
                B = 89.15
            End If
            If A = "KKN" Then
                B = 89.2
            End If
            If A = "KKO" Then
                B = 89.25
            End If
            If A = "KKP" Then
                B = 89.3
            End If
            If A = "KKQ" Then
                B = 89.35
            End If
            If A = "KKR" Then
                B = 89.4
            End If
            If A = "KKS" Then
                B = 89.4
            End If
            If A = "KKT" Then
                B = 89.45
            End If
            If A = "KKU" Then
                B = 89.45
            End If
            ' KKV through KKY form a second flat run of four keys, all at 89.5. A result of 89.5
            ' therefore cannot tell which of these four keys was passed. The same holds for every
            ' run of equal values in the later groups.
            If A = "KKV" Then
                B = 89.5
            End If
            If A = "KKW" Then
                B = 89.5
            End If
            If A = "KKX" Then
                B = 89.5
            End If
            If A = "KKY" Then
                B = 89.5
            End If
            If A = "KKZ" Then
                B = 89.55
            End If
            ' Uppercase third characters end at Z and lowercase ones start here. Under the default
            ' binary Option Compare, which compares character codes, KKa and KKA are different
            ' strings. KKA is not in the table, so it matches nothing. Values rise with this
            ' written sequence rather than jumping at the case change: KKZ, KKa and KKb all give
            ' 89.55.
            If A = "KKa" Then
                B = 89.55
            End If
            If A = "KKb" Then
                B = 89.55
            End If
            If A = "KKc" Then
                B = 89.6
            End If
            If A = "KKd" Then
                B = 89.6
            End If
            If A = "KKe" Then
                B = 89.65
            End If
            If A = "KKf" Then
                B = 89.7
            End If
            If A = "KKg" Then
                B = 89.75
            End If
            If A = "KKh" Then
                B = 89.8
            End If
            ' If the project sets Option Compare Text, the = tests ignore case. An input of KKI
            ' would then match both the KKI block (89.1) and this KKi block (89.85). Because the
            ' blocks are not exclusive, the later assignment wins and the call returns 89.85.
            ' Under binary comparison each input matches at most one block. Every group mixes
            ' upper and lowercase third characters, so that option affects results in all of them.
            If A = "KKi" Then
                B = 89.85
            End If
            If A = "KKj" Then
                B = 89.95
            End If
            If A = "KKk" Then
                B = 90.05
            End If
            If A = "KKl" Then
                B = 90.15
            End If
            If A = "KKm" Then
                B = 90.3
            End If
            If A = "KKn" Then
                B = 90.45
            End If
            If A = "KKo" Then
                B = 90.6
            End If
            If A = "KKp" Then
                B = 90.8
            End If
            If A = "KKq" Then
                B = 91.05
            End If
            If A = "KKr" Then
                B = 91.3
            End If
            If A = "KKs" Then
                B = 91.6
            End If
            If A = "KKt" Then
                B = 91.95
            End If
            If A = "KKu" Then
                B = 92.3
            End If
            If A = "KKv" Then
                B = 92.7
            End If
            If A = "KKw" Then
                B = 93.15
            End If
            If A = "KKx" Then
                B = 93.6
            End If
            If A = "KKy" Then
                B = 94.1
            End If
            If A = "KKz" Then
                B = 94.6
            End If
            ' The last four keys of this group use ž, Ÿ, À and Á as their third character,
            ' continuing after z. The characters must arrive exactly as written: KKz gives 94.6
            ' while KKž gives 95.15. Under binary comparison, an À written as A plus a separate
            ' combining accent makes a four-character string that matches no block. These literals
            ' only work if the source text keeps these characters intact when saved or converted.
            If A = "KKž" Then
                B = 95.15
            End If
            If A = "KKŸ" Then
                B = 95.7
            End If
            If A = "KKÀ" Then
                B = 96.3
            End If
            If A = "KKÁ" Then
                B = 96.9
            End If
            ' The L group uses the same 48 third characters as K, but every L value is lower than
            ' every K value: its maximum, 87.1, is below the K minimum of 89.1. For the same third
            ' character, LLI gives 78.95 against 89.1 for KKI, and LLÁ gives 87.1 against 96.9 for
            ' KKÁ. Its spread is also wider, 8.15 from first to last against 7.8 for K.
            If A = "LLI" Then
                B = 78.95
            End If
            If A = "LLJ" Then
                B = 78.95
            End If
            If A = "LLK" Then
                B = 78.95
            End If
            ' LLL and LLM both give 79, written as whole-number literals. Visual Basic still
            ' converts them to Double through the Double return, so 79 and 79.0 are the same
            ' result.
            If A = "LLL" Then
                B = 79
            End If
            If A = "LLM" Then
                B = 79
            End If
            If A = "LLN" Then
                B = 79.05
            End If
            If A = "LLO" Then
                B = 79.1
            End If
            If A = "LLP" Then
                B = 79.15
            End If
            If A = "LLQ" Then
                B = 79.2
            End If
            If A = "LLR" Then
                B = 79.25
            End If
            If A = "LLS" Then
                B = 79.25
            End If
            If A = "LLT" Then
                B = 79.3
            End If
            If A = "LLU" Then
                B = 79.3
            End If
            If A = "LLV" Then
                B = 79.3
            End If
            If A = "LLW" Then
                B = 79.35
            End If
            If A = "LLX" Then
                B = 79.35
            End If
            If A = "LLY" Then
                B = 79.35
            End If
            If A = "LLZ" Then
                B = 79.4
            End If
            If A = "LLa" Then
                B = 79.4
            End If
            If A = "LLb" Then
                B = 79.4
            End If
            If A = "LLc" Then
                B = 79.45
            End If
            If A = "LLd" Then
                B = 79.45
            End If
            If A = "LLe" Then
                B = 79.5
            End If
            If A = "LLf" Then
                B = 79.55
            End If
            If A = "LLg" Then
                B = 79.6
            End If
            If A = "LLh" Then
                B = 79.7
            End If
            If A = "LLi" Then
                B = 79.75
            End If
            If A = "LLj" Then
                B = 79.85
            End If
            If A = "LLk" Then
                B = 79.95
            End If
            ' From here L values pass 80, and the steps widen toward the end. LLj to LLk adds 0.1,
            ' LLv to LLw adds 0.45 and LLÀ to LLÁ adds 0.65. The last eight steps, from LLv at
            ' 82.75 to LLÁ at 87.1, cover 4.35 of the group's 8.15 range.
            If A = "LLl" Then
                B = 80.05
            End If
            If A = "LLm" Then
                B = 80.2
            End If
            If A = "LLn" Then
                B = 80.35
            End If
            If A = "LLo" Then
                B = 80.55
            End If
            If A = "LLp" Then
                B = 80.75
            End If
            If A = "LLq" Then
                B = 81
            End If
            If A = "LLr" Then
                B = 81.3
            End If
            If A = "LLs" Then
                B = 81.6
            End If
            If A = "LLt" Then
                B = 81.95
            End If
            If A = "LLu" Then
                B = 82.3
            End If
            If A = "LLv" Then
                B = 82.75
            End If
            If A = "LLw" Then
                B = 83.2
            End If
            If A = "LLx" Then
                B = 83.65
            End If
            If A = "LLy" Then
                B = 84.15
            End If
            If A = "LLz" Then
                B = 84.7
            End If
            If A = "LLž" Then
                B = 85.25
            End If
            If A = "LLŸ" Then
                B = 85.85
            End If
            If A = "LLÀ" Then
                B = 86.45
            End If
            If A = "LLÁ" Then
                B = 87.1
            End If
            ' The M group again has 48 keys, from 70.6 at MMI to 79.15 at MMÁ, a spread of 8.55.
            ' Its top value equals LLP's 79.15, so two keys in different groups can yield the same
            ' number, and a result does not identify its key. Runs of three equal values recur
            ' here: MMI to MMK at 70.6, MMS to MMU at 70.95, MMV to MMX at 71, and MMY, MMZ and
            ' MMa at 71.05.
            If A = "MMI" Then
                B = 70.6
            End If
            If A = "MMJ" Then
                B = 70.6
            End If
            If A = "MMK" Then
                B = 70.6
            End If
            If A = "MML" Then
                B = 70.65
            End If
            If A = "MMM" Then
                B = 70.7
            End If
            If A = "MMN" Then
                B = 70.75
            End If
            If A = "MMO" Then
                B = 70.8
            End If
            If A = "MMP" Then
                B = 70.85
            End If
            If A = "MMQ" Then
                B = 70.85
            End If
            If A = "MMR" Then
                B = 70.9
            End If
            If A = "MMS" Then
                B = 70.95
            End If
            If A = "MMT" Then
                B = 70.95
            End If
            If A = "MMU" Then
                B = 70.95
            End If
            If A = "MMV" Then
                B = 71
            End If
            If A = "MMW" Then
                B = 71
            End If
            If A = "MMX" Then
                B = 71
            End If
            If A = "MMY" Then
                B = 71.05
            End If
            If A = "MMZ" Then
                B = 71.05
            End If
            If A = "MMa" Then
                B = 71.05
            End If
            If A = "MMb" Then
                B = 71.1
            End If
            If A = "MMc" Then
                B = 71.1
            End If
            If A = "MMd" Then
                B = 71.15
            End If
            If A = "MMe" Then
                B = 71.2
            End If
            If A = "MMf" Then
                B = 71.25
            End If
            If A = "MMg" Then
                B = 71.3
            End If
            If A = "MMh" Then
                B = 71.4
            End If
            If A = "MMi" Then
                B = 71.45
            End If
            If A = "MMj" Then
                B = 71.55
            End If
            If A = "MMk" Then
                B = 71.65
            End If
            If A = "MMl" Then
                B = 71.8
            End If
            ' From MMm on, every step is at least 0.15, rising to 0.7 between MMÀ at 78.45 and MMÁ
            ' at 79.15. The last fourteen keys therefore carry most of the group's growth: MMl at
            ' 71.8 to MMÁ at 79.15 is 7.35 of the 8.55 total.
            If A = "MMm" Then
                B = 71.95
            End If
            If A = "MMn" Then
                B = 72.1
            End If
            If A = "MMo" Then
                B = 72.3
            End If
            If A = "MMp" Then
                B = 72.55
            End If
            If A = "MMq" Then
                B = 72.8
            End If
            If A = "MMr" Then
                B = 73.1
            End If
            If A = "MMs" Then
                B = 73.4
            End If
            If A = "MMt" Then
                B = 73.8
            End If
            If A = "MMu" Then
                B = 74.15
            End If
            If A = "MMv" Then
                B = 74.6
            End If
            If A = "MMw" Then
                B = 75.05
            End If
            If A = "MMx" Then
                B = 75.55
            End If
            If A = "MMy" Then
                B = 76.1
            End If
            If A = "MMz" Then
                B = 76.65
            End If
            If A = "MMž" Then
                B = 77.2
            End If
            If A = "MMŸ" Then
                B = 77.8
            End If
            If A = "MMÀ" Then
                B = 78.45
            End If
            If A = "MMÁ" Then
                B = 79.15
            End If
            ' The N group has 48 keys, from 63.65 at NNI to 72.6 at NNÁ, a spread of 8.95. Its top
            ' value, 72.6, lies inside the M range, between MMo at 72.3 and MMp at 72.55 on one
            ' side and MMq at 72.8 on the other. So the groups overlap rather than sit in separate
            ' bands.
            If A = "NNI" Then
                B = 63.65
            End If
            If A = "NNJ" Then
                B = 63.65
            End If
            If A = "NNK" Then
                B = 63.65
            End If
            If A = "NNL" Then
                B = 63.7
            End If
            If A = "NNM" Then
                B = 63.75
            End If
            If A = "NNN" Then
                B = 63.8
            End If
            If A = "NNO" Then
                B = 63.85
            End If
            If A = "NNP" Then
                B = 63.9
            End If
            If A = "NNQ" Then
                B = 63.9
            End If
            If A = "NNR" Then
                B = 63.95
            End If
            If A = "NNS" Then
                B = 64
            End If
            If A = "NNT" Then
                B = 64
            End If
            If A = "NNU" Then
                B = 64.05
            End If
            ' NNU through NNX all give 64.05. This is the longest flat run in the N group; NNI to
            ' NNK and NNY to NNa hold three equal values each.
            If A = "NNV" Then
                B = 64.05
            End If
            If A = "NNW" Then
                B = 64.05
            End If
            If A = "NNX" Then
                B = 64.05
            End If
            If A = "NNY" Then
                B = 64.1
            End If
            If A = "NNZ" Then
                B = 64.1
            End If
            If A = "NNa" Then
                B = 64.1
            End If
            If A = "NNb" Then
                B = 64.15
            End If
            If A = "NNc" Then
                B = 64.2
            End If
            If A = "NNd" Then
                B = 64.2
            End If
            If A = "NNe" Then
                B = 64.25
            End If
            If A = "NNf" Then
                B = 64.3
            End If
            If A = "NNg" Then
                B = 64.4
            End If
            If A = "NNh" Then
                B = 64.45
            End If
            If A = "NNi" Then
                B = 64.55
            End If
            If A = "NNj" Then
                B = 64.65
            End If
            If A = "NNk" Then
                B = 64.8
            End If
            If A = "NNl" Then
                B = 64.9
            End If
            If A = "NNm" Then
                B = 65.05
            End If
            If A = "NNn" Then
                B = 65.25
            End If
            If A = "NNo" Then
                B = 65.45
            End If
            If A = "NNp" Then
                B = 65.7
            End If
            If A = "NNq" Then
                B = 66
            End If
            If A = "NNr" Then
                B = 66.3
            End If
            If A = "NNs" Then
                B = 66.65
            End If
            If A = "NNt" Then
                B = 67
            End If
            If A = "NNu" Then
                B = 67.4
            End If
            If A = "NNv" Then
                B = 67.85
            End If
            ' Near the end of N, each step is at least 0.5. NNw is 68.35, NNx 68.85, NNy 69.4, NNz
            ' 69.95, NNž 70.55, NNŸ 71.2, NNÀ 71.85 and NNÁ 72.6. The final step, 0.75, is the
            ' largest in the group.
            If A = "NNw" Then
                B = 68.35
            End If
            If A = "NNx" Then
                B = 68.85
            End If
            If A = "NNy" Then
                B = 69.4
            End If
            If A = "NNz" Then
                B = 69.95
            End If
            If A = "NNž" Then
                B = 70.55
            End If
            If A = "NNŸ" Then
                B = 71.2
            End If
            If A = "NNÀ" Then
                B = 71.85
            End If
            If A = "NNÁ" Then
                B = 72.6
            End If
            ' The O group has 48 keys, from 57.8 at OOI to 67.1 at OOÁ, a spread of 9.3. Its upper
            ' part reaches into the N range: OOy gives 63.8, the same as NNN, and OOž gives 65.
            ' Three runs of three equal values appear early: OOI to OOK at 57.8, OOT to OOV at
            ' 58.15 and OOW to OOY at 58.2.
            If A = "OOI" Then
                B = 57.8
            End If
            If A = "OOJ" Then
                B = 57.8
            End If
            If A = "OOK" Then
                B = 57.8
            End If
            If A = "OOL" Then
                B = 57.85
            End If
            If A = "OOM" Then
                B = 57.9
            End If
            If A = "OON" Then
                B = 57.9
            End If
            If A = "OOO" Then
                B = 57.95
            End If
            If A = "OOP" Then
                B = 58
            End If
            If A = "OOQ" Then
                B = 58.05
            End If
            If A = "OOR" Then
                B = 58.1
            End If
            If A = "OOS" Then
                B = 58.1
            End If
            If A = "OOT" Then
                B = 58.15
            End If
            If A = "OOU" Then
                B = 58.15
            End If
            If A = "OOV" Then
                B = 58.15
            End If
            If A = "OOW" Then
                B = 58.2
            End If
            If A = "OOX" Then
                B = 58.2
            End If
            If A = "OOY" Then
                B = 58.2
            End If
            If A = "OOZ" Then
                B = 58.25
            End If
            If A = "OOa" Then
                B = 58.25
            End If
            If A = "OOb" Then
                B = 58.3
            End If
            If A = "OOc" Then
                B = 58.3
            End If
            If A = "OOd" Then
                B = 58.35
            End If
            If A = "OOe" Then
                B = 58.4
            End If
            If A = "OOf" Then
                B = 58.45
            End If
            If A = "OOg" Then
                B = 58.55
            End If
            If A = "OOh" Then
                B = 58.65
            End If
            If A = "OOi" Then
                B = 58.7
            End If
            If A = "OOj" Then
                B = 58.85
            End If
            If A = "OOk" Then
                B = 58.95
            End If
            If A = "OOl" Then
                B = 59.1
            End If
            If A = "OOm" Then
                B = 59.3
            End If
            If A = "OOn" Then
                B = 59.5
            End If
            If A = "OOo" Then
                B = 59.7
            End If
            If A = "OOp" Then
                B = 59.95
            End If
            If A = "OOq" Then
                B = 60.25
            End If
            If A = "OOr" Then
                B = 60.55
            End If
            If A = "OOs" Then
                B = 60.9
            End If
            If A = "OOt" Then
                B = 61.3
            End If
            If A = "OOu" Then
                B = 61.75
            End If
            If A = "OOv" Then
                B = 62.2
            End If
            If A = "OOw" Then
                B = 62.7
            End If
            If A = "OOx" Then
                B = 63.2
            End If
            If A = "OOy" Then
                B = 63.8
            End If
            If A = "OOz" Then
                B = 64.35
            End If
            If A = "OOž" Then
                B = 65
            End If
            If A = "OOŸ" Then
                B = 65.65
            End If
            If A = "OOÀ" Then
                B = 66.35
            End If
            If A = "OOÁ" Then
                B = 67.1
            End If
            ' The P group has 48 keys, from 53.55 at PPI to 63.55 at PPÁ, a decimal spread of 10,
            ' the widest so far. Unlike the groups above it, PPI stands alone, because PPJ already
            ' rises to 53.6. P is the last group that runs all the way to Á. Each later group
            ' stops one third character earlier than the one before it.
            If A = "PPI" Then
                B = 53.55
            End If
            If A = "PPJ" Then
                B = 53.6
            End If
            If A = "PPK" Then
                B = 53.6
            End If
            If A = "PPL" Then
                B = 53.65
            End If
            If A = "PPM" Then
                B = 53.7
            End If
            If A = "PPN" Then
                B = 53.7
            End If
            If A = "PPO" Then
                B = 53.75
            End If
            If A = "PPP" Then
                B = 53.8
            End If
            If A = "PPQ" Then
                B = 53.85
            End If
            If A = "PPR" Then
                B = 53.9
            End If
            If A = "PPS" Then
                B = 53.9
            End If
            If A = "PPT" Then
                B = 53.95
            End If
            If A = "PPU" Then
                B = 53.95
            End If
            If A = "PPV" Then
                B = 54
            End If
            If A = "PPW" Then
                B = 54
            End If
            If A = "PPX" Then
                B = 54
            End If
            If A = "PPY" Then
                B = 54.05
            End If
            If A = "PPZ" Then
                B = 54.05
            End If
            If A = "PPa" Then
                B = 54.1
            End If
            If A = "PPb" Then
                B = 54.1
            End If
            If A = "PPc" Then
                B = 54.15
            End If
            If A = "PPd" Then
                B = 54.2
            End If
            If A = "PPe" Then
                B = 54.25
            End If
            If A = "PPf" Then
                B = 54.3
            End If
            If A = "PPg" Then
                B = 54.4
            End If
            If A = "PPh" Then
                B = 54.5
            End If
            If A = "PPi" Then
                B = 54.6
            End If
            If A = "PPj" Then
                B = 54.7
            End If
            If A = "PPk" Then
                B = 54.85
            End If
            If A = "PPl" Then
                B = 55
            End If
            If A = "PPm" Then
                B = 55.2
            End If
            If A = "PPn" Then
                B = 55.4
            End If
            If A = "PPo" Then
                B = 55.65
            End If
            If A = "PPp" Then
                B = 55.95
            End If
            If A = "PPq" Then
                B = 56.25
            End If
            If A = "PPr" Then
                B = 56.6
            End If
            If A = "PPs" Then
                B = 56.95
            End If
            If A = "PPt" Then
                B = 57.4
            End If
            If A = "PPu" Then
                B = 57.85
            End If
            If A = "PPv" Then
                B = 58.3
            End If
            If A = "PPw" Then
                B = 58.85
            End If
            If A = "PPx" Then
                B = 59.4
            End If
            If A = "PPy" Then
                B = 60
            End If
            If A = "PPz" Then
                B = 60.6
            End If
            If A = "PPž" Then
                B = 61.3
            End If
            If A = "PPŸ" Then
                B = 62
            End If
            If A = "PPÀ" Then
                B = 62.75
            End If
            If A = "PPÁ" Then
                B = 63.55
            End If
            ' The Q group has 47 keys, from 49.15 at QQI to 58.7 at QQÀ. There is no QQÁ block, so
            ' an input of QQÁ assigns nothing. The call then returns B as it stood on entry, not a
            ' Q value.
            If A = "QQI" Then
                B = 49.15
            End If
            If A = "QQJ" Then
                B = 49.15
            End If
            If A = "QQK" Then
                B = 49.2
            End If
            If A = "QQL" Then
                B = 49.2
            End If
            If A = "QQM" Then
                B = 49.25
            End If
            If A = "QQN" Then
                B = 49.3
            End If
            If A = "QQO" Then
                B = 49.35
            End If
            If A = "QQP" Then
                B = 49.4
            End If
            If A = "QQQ" Then
                B = 49.45
            End If
            If A = "QQR" Then
                B = 49.45
            End If
            If A = "QQS" Then
                B = 49.5
            End If
            If A = "QQT" Then
                B = 49.5
            End If
            If A = "QQU" Then
                B = 49.55
            End If
            If A = "QQV" Then
                B = 49.55
            End If
            If A = "QQW" Then
                B = 49.55
            End If
            If A = "QQX" Then
                B = 49.6
            End If
            If A = "QQY" Then
                B = 49.6
            End If
            If A = "QQZ" Then
                B = 49.65
            End If
            If A = "QQa" Then
                B = 49.65
            End If
            If A = "QQb" Then
                B = 49.7
            End If
            If A = "QQc" Then
                B = 49.75
            End If
            If A = "QQd" Then
                B = 49.8
            End If
            If A = "QQe" Then
                B = 49.85
            End If
            If A = "QQf" Then
                B = 49.9
            End If
            ' QQg is the first Q key to reach 50. Before it, neighbours differ by 0 or 0.05; from
            ' QQf at 49.9 the steps become 0.1 and then grow. The group ends with 0.8 between QQŸ
            ' at 57.9 and QQÀ at 58.7.
            If A = "QQg" Then
                B = 50
            End If
            If A = "QQh" Then
                B = 50.1
            End If
            If A = "QQi" Then
                B = 50.2
            End If
            If A = "QQj" Then
                B = 50.35
            End If
            If A = "QQk" Then
                B = 50.5
            End If
            If A = "QQl" Then
                B = 50.7
            End If
            If A = "QQm" Then
                B = 50.85
            End If
            If A = "QQn" Then
                B = 51.1
            End If
            If A = "QQo" Then
                B = 51.35
            End If
            If A = "QQp" Then
                B = 51.65
            End If
            If A = "QQq" Then
                B = 51.95
            End If
            If A = "QQr" Then
                B = 52.3
            End If
            If A = "QQs" Then
                B = 52.7
            End If
            If A = "QQt" Then
                B = 53.15
            End If
            If A = "QQu" Then
                B = 53.6
            End If
            If A = "QQv" Then
                B = 54.1
            End If
            If A = "QQw" Then
                B = 54.65
            End If
            If A = "QQx" Then
                B = 55.25
            End If
            If A = "QQy" Then
                B = 55.85
            End If
            If A = "QQz" Then
                B = 56.5
            End If
            If A = "QQž" Then
                B = 57.15
            End If
            If A = "QQŸ" Then
                B = 57.9
            End If
            If A = "QQÀ" Then
                B = 58.7
            End If
            ' The R group has 46 keys, from 45.3 at RRI to 54.4 at RRŸ. RRÀ and RRÁ have no block
            ' and fall through unmatched, like QQÁ above. RRI and RRJ share 45.3, and RRT to RRV
            ' share 45.7.
            If A = "RRI" Then
                B = 45.3
            End If
            If A = "RRJ" Then
                B = 45.3
            End If
            If A = "RRK" Then
                B = 45.35
            End If
            If A = "RRL" Then
                B = 45.4
            End If
            If A = "RRM" Then
                B = 45.4
            End If
            If A = "RRN" Then
                B = 45.45
            End If
            If A = "RRO" Then
                B = 45.5
            End If
            If A = "RRP" Then
                B = 45.55
            End If
            If A = "RRQ" Then
                B = 45.6
            End If
            If A = "RRR" Then
                B = 45.6
            End If
            If A = "RRS" Then
                B = 45.65
            End If
            If A = "RRT" Then
                B = 45.7
            End If
            If A = "RRU" Then
                B = 45.7
            End If
            If A = "RRV" Then
                B = 45.7
            End If
            If A = "RRW" Then
                B = 45.75
            End If
            If A = "RRX" Then
                B = 45.75
            End If
            If A = "RRY" Then
                B = 45.8
            End If
            If A = "RRZ" Then
                B = 45.8
            End If
            If A = "RRa" Then
                B = 45.85
            End If
            If A = "RRb" Then
                B = 45.9
            End If
            If A = "RRc" Then
                B = 45.9
            End If
            If A = "RRd" Then
                B = 46
            End If
            If A = "RRe" Then
                B = 46.05
            End If
            If A = "RRf" Then
                B = 46.1
            End If
            If A = "RRg" Then
                B = 46.2
            End If
            If A = "RRh" Then
                B = 46.3
            End If
            If A = "RRi" Then
                B = 46.45
            End If
            If A = "RRj" Then
                B = 46.55
            End If
            If A = "RRk" Then
                B = 46.75
            End If
            If A = "RRl" Then
                B = 46.9
            End If
            If A = "RRm" Then
                B = 47.15
            End If
            If A = "RRn" Then
                B = 47.35
            End If
            If A = "RRo" Then
                B = 47.65
            End If
            If A = "RRp" Then
                B = 47.95
            End If
            If A = "RRq" Then
                B = 48.25
            End If
            If A = "RRr" Then
                B = 48.65
            End If
            If A = "RRs" Then
                B = 49.05
            End If
            ' RRt gives 49.5, the same value as QQS and QQT, though those keys sit in another
            ' group. From here to RRŸ the steps run 0.45 to 0.75, ending with 53.65 at RRž and
            ' 54.4 at RRŸ.
            If A = "RRt" Then
                B = 49.5
            End If
            If A = "RRu" Then
                B = 49.95
            End If
            If A = "RRv" Then
                B = 50.5
            End If
            If A = "RRw" Then
                B = 51.05
            End If
            If A = "RRx" Then
                B = 51.65
            End If
            If A = "RRy" Then
                B = 52.3
            End If
            If A = "RRz" Then
                B = 52.95
            End If
            If A = "RRž" Then
                B = 53.65
            End If
            If A = "RRŸ" Then
                B = 54.4
            End If
            ' The S group has 45 keys, from 41.95 at SSI to 50.65 at SSž, which is its last key.
            ' SSŸ, SSÀ and SSÁ match no block. Early values come in pairs of equal neighbours,
            ' such as SSI and SSJ at 41.95, SSK and SSL at 42, and SSQ and SSR at 42.25.
            If A = "SSI" Then
                B = 41.95
            End If
            If A = "SSJ" Then
                B = 41.95
            End If
            If A = "SSK" Then
                B = 42
            End If
            If A = "SSL" Then
                B = 42
            End If
            If A = "SSM" Then
                B = 42.05
            End If
            If A = "SSN" Then
                B = 42.1
            End If
            If A = "SSO" Then
                B = 42.15
            End If
            If A = "SSP" Then
                B = 42.2
            End If
            If A = "SSQ" Then
                B = 42.25
            End If
            If A = "SSR" Then
                B = 42.25
            End If
            If A = "SSS" Then
                B = 42.3
            End If
            If A = "SST" Then
                B = 42.3
            End If
            If A = "SSU" Then
                B = 42.35
            End If
            If A = "SSV" Then
                B = 42.35
            End If
            If A = "SSW" Then
                B = 42.4
            End If
            If A = "SSX" Then
                B = 42.4
            End If
            If A = "SSY" Then
                B = 42.45
            End If
            If A = "SSZ" Then
                B = 42.45
            End If
            If A = "SSa" Then
                B = 42.5
            End If
            If A = "SSb" Then
                B = 42.55
            End If
            If A = "SSc" Then
                B = 42.6
            End If
            If A = "SSd" Then
                B = 42.65
            End If
            If A = "SSe" Then
                B = 42.7
            End If
            If A = "SSf" Then
                B = 42.8
            End If
            If A = "SSg" Then
                B = 42.9
            End If
            If A = "SSh" Then
                B = 43
            End If
            If A = "SSi" Then
                B = 43.15
            End If
            If A = "SSj" Then
                B = 43.3
            End If
            If A = "SSk" Then
                B = 43.45
            End If
            If A = "SSl" Then
                B = 43.65
            End If
            If A = "SSm" Then
                B = 43.85
            End If
            If A = "SSn" Then
                B = 44.1
            End If
            If A = "SSo" Then
                B = 44.4
            End If
            If A = "SSp" Then
                B = 44.7
            End If
            If A = "SSq" Then
                B = 45.05
            End If
            If A = "SSr" Then
                B = 45.45
            End If
            If A = "SSs" Then
                B = 45.85
            End If
            If A = "SSt" Then
                B = 46.35
            End If
            If A = "SSu" Then
                B = 46.8
            End If
            If A = "SSv" Then
                B = 47.35
            End If
            If A = "SSw" Then
                B = 47.95
            End If
            If A = "SSx" Then
                B = 48.55
            End If
            If A = "SSy" Then
                B = 49.2
            End If
            If A = "SSz" Then
                B = 49.9
            End If
            If A = "SSž" Then
                B = 50.65
            End If
            ' The T group has 44 keys, from 39 at TTI to 47.25 at TTz. Every extended third
            ' character, from TTž to TTÁ, is absent and falls through. TTg gives exactly 40, and
            ' the steps grow from there to 0.7 between TTx at 45.85 and TTy at 46.55.
            If A = "TTI" Then
                B = 39
            End If
            If A = "TTJ" Then
                B = 39
            End If
            If A = "TTK" Then
                B = 39.05
            End If
            If A = "TTL" Then
                B = 39.05
            End If
            If A = "TTM" Then
                B = 39.1
            End If
            If A = "TTN" Then
                B = 39.15
            End If
            If A = "TTO" Then
                B = 39.2
            End If
            If A = "TTP" Then
                B = 39.25
            End If
            If A = "TTQ" Then
                B = 39.25
            End If
            If A = "TTR" Then
                B = 39.3
            End If
            If A = "TTS" Then
                B = 39.35
            End If
            If A = "TTT" Then
                B = 39.35
            End If
            If A = "TTU" Then
                B = 39.4
            End If
            If A = "TTV" Then
                B = 39.4
            End If
            If A = "TTW" Then
                B = 39.45
            End If
            If A = "TTX" Then
                B = 39.45
            End If
            If A = "TTY" Then
                B = 39.5
            End If
            If A = "TTZ" Then
                B = 39.5
            End If
            If A = "TTa" Then
                B = 39.55
            End If
            If A = "TTb" Then
                B = 39.6
            End If
            If A = "TTc" Then
                B = 39.65
            End If
            If A = "TTd" Then
                B = 39.7
            End If
            If A = "TTe" Then
                B = 39.8
            End If
            If A = "TTf" Then
                B = 39.9
            End If
            If A = "TTg" Then
                B = 40
            End If
            If A = "TTh" Then
                B = 40.1
            End If
            If A = "TTi" Then
                B = 40.25
            End If
            If A = "TTj" Then
                B = 40.4
            End If
            If A = "TTk" Then
                B = 40.6
            End If
            If A = "TTl" Then
                B = 40.8
            End If
            If A = "TTm" Then
                B = 41
            End If
            If A = "TTn" Then
                B = 41.3
            End If
            If A = "TTo" Then
                B = 41.6
            End If
            If A = "TTp" Then
                B = 41.9
            End If
            If A = "TTq" Then
                B = 42.25
            End If
            If A = "TTr" Then
                B = 42.65
            End If
            If A = "TTs" Then
                B = 43.1
            End If
            If A = "TTt" Then
                B = 43.55
            End If
            If A = "TTu" Then
                B = 44.1
            End If
            If A = "TTv" Then
                B = 44.65
            End If
            If A = "TTw" Then
                B = 45.25
            End If
            If A = "TTx" Then
                B = 45.85
            End If
            If A = "TTy" Then
                B = 46.55
            End If
            If A = "TTz" Then
                B = 47.25
            End If
            ' The U group has 43 keys, from 36.35 at UUI to 44.2 at UUy. It stops before z, so UUz
            ' and the four extended keys assign nothing. UUI is the only single value at the
            ' start; UUJ and UUK share 36.4.
            If A = "UUI" Then
                B = 36.35
            End If
            If A = "UUJ" Then
                B = 36.4
            End If
            If A = "UUK" Then
                B = 36.4
            End If
            If A = "UUL" Then
                B = 36.45
            End If
            If A = "UUM" Then
                B = 36.5
            End If
            If A = "UUN" Then
                B = 36.55
            End If
            If A = "UUO" Then
                B = 36.6
            End If
            If A = "UUP" Then
                B = 36.6
            End If
            If A = "UUQ" Then
                B = 36.65
            End If
            If A = "UUR" Then
                B = 36.7
            End If
            If A = "UUS" Then
                B = 36.7
            End If
            If A = "UUT" Then
                B = 36.75
            End If
            If A = "UUU" Then
                B = 36.75
            End If
            If A = "UUV" Then
                B = 36.8
            End If
            If A = "UUW" Then
                B = 36.8
            End If
            If A = "UUX" Then
                B = 36.85
            End If
            If A = "UUY" Then
                B = 36.85
            End If
            If A = "UUZ" Then
                B = 36.9
            End If
            If A = "UUa" Then
                B = 36.95
            End If
            If A = "UUb" Then
                B = 37
            End If
            If A = "UUc" Then
                B = 37.05
            End If
            If A = "UUd" Then
                B = 37.15
            End If
            If A = "UUe" Then
                B = 37.2
            End If
            If A = "UUf" Then
                B = 37.3
            End If
            If A = "UUg" Then
                B = 37.4
            End If
            If A = "UUh" Then
                B = 37.55
            End If
            If A = "UUi" Then
                B = 37.7
            End If
            If A = "UUj" Then
                B = 37.85
            End If
            If A = "UUk" Then
                B = 38.05
            End If
            If A = "UUl" Then
                B = 38.25
            End If
            If A = "UUm" Then
                B = 38.5
            End If
            If A = "UUn" Then
                B = 38.8
            End If
            If A = "UUo" Then
                B = 39.1
            End If
            If A = "UUp" Then
                B = 39.45
            End If
            If A = "UUq" Then
                B = 39.8
            End If
            If A = "UUr" Then
                B = 40.2
            End If
            If A = "UUs" Then
                B = 40.65
            End If
            If A = "UUt" Then
                B = 41.15
            End If
            If A = "UUu" Then
                B = 41.7
            End If
            If A = "UUv" Then
                B = 42.25
            End If
            If A = "UUw" Then
                B = 42.85
            End If
            If A = "UUx" Then
                B = 43.5
            End If
            ' UUy is the last key tested. After it, the largest value reachable in U is 44.2, and
            ' the smallest value in the whole table is UUI's 36.35.
            If A = "UUy" Then
                B = 44.2
            End If
            ' Returns B after all 513 tests. A matched key yields its literal; for example, RRm
            ' gives 47.15. An unmatched key yields whatever B held on entry, because no block in
            ' this function resets it. That covers Nothing, an empty string, mixed letters such as
            ' KLI, and any key past a group's last character. The literals are decimal numbers
            ' held as Double, so 47.15 is stored as the nearest binary value. Exact equality tests
            ' against computed sums may therefore disagree.
            Return B
        End Function

    End Class

End Module
