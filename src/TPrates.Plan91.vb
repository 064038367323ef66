' Maps a three-character string to a fixed decimal value through one long chain of independent
' equality tests in Plan91. The keys form runs that share a doubled two-character prefix, MM
' through ZZ and then aa through ee. Within each run the third character goes S through Z and then
' a onward, and the value never drops as that character advances. The matching test writes its
' value into B, and B is returned only after the whole chain has been evaluated. B is the only
' state the method touches; it is assigned here but not declared in this method.
Partial Module TPrates
    Partial Friend NotInheritable Class TPRateTables


        ''' <summary>
        ''' Shared, so it is called on the class with no instance. A is compared against 572 literal
        ''' keys, and B is returned. Each test is a separate If block, not ElseIf or Select Case, so
        ''' every call evaluates all 572 comparisons even after an early match. No key appears
        ''' twice, so at most one branch assigns B. If A matches no key, including a Nothing or
        ''' empty A, no branch here assigns B. If a new key repeats an existing one, the later
        ''' assignment silently wins.
        ''' </summary>
        Public Shared Function Plan91(ByVal A As String) As Double
            ' First run, prefix MM, 33 keys from MMS to MMy, the highest-valued run. Values climb
            ' from 89.75 to 101.55. Early steps are 0.05 or zero: MMT, MMU, MMV and MMW all give
            ' 89.8. The last steps widen to 0.75, 0.8, 0.9, 1.0, 1.1 and 1.2. Every later run
            ' starts lower than this one, beginning with NNS at 82.4.
            If A = "MMS" Then
                B = 89.75
            End If

            If A = "MMT" Then
                B = 89.8
            End If

            If A = "MMU" Then
                B = 89.8
            End If

            If A = "MMV" Then
                B = 89.8
            End If

            If A = "MMW" Then
                B = 89.8
            End If

            If A = "MMX" Then
                B = 89.85
            End If

            If A = "MMY" Then
                B = 89.85
            End If

            If A = "MMZ" Then
                B = 89.9
            End If

            ' The third character switches here from capitals to lowercase. In ordinal character
            ' order every capital sorts before every lowercase letter, so S..Z followed by a..y is
            ' still ascending. Every run below uses the same layout and starts its lowercase
            ' section at a. What differs between runs is how far the lowercase section reaches.
            If A = "MMa" Then
                B = 90
            End If

            ' Worked lookup: for A = "MMb", the nine earlier tests (MMS through MMa) fail and this
            ' one sets B to 90.05. The remaining 562 tests still execute and all fail, so B is
            ' left alone and 90.05 is returned. A key's position in the chain never changes its
            ' result. It only sets how many comparisons come before the match, and every call pays
            ' for all of them anyway.
            If A = "MMb" Then
                B = 90.05
            End If

            If A = "MMc" Then
                B = 90.15
            End If

            If A = "MMd" Then
                B = 90.3
            End If

            If A = "MMe" Then
                B = 90.4
            End If

            If A = "MMf" Then
                B = 90.6
            End If

            If A = "MMg" Then
                B = 90.75
            End If

            If A = "MMh" Then
                B = 91
            End If

            If A = "MMi" Then
                B = 91.25
            End If

            If A = "MMj" Then
                B = 91.5
            End If

            If A = "MMk" Then
                B = 91.8
            End If

            If A = "MMl" Then
                B = 92.15
            End If

            If A = "MMm" Then
                B = 92.5
            End If

            If A = "MMn" Then
                B = 92.95
            End If

            If A = "MMo" Then
                B = 93.4
            End If

            If A = "MMp" Then
                B = 93.9
            End If

            If A = "MMq" Then
                B = 94.45
            End If

            If A = "MMr" Then
                B = 95.1
            End If

            ' Here case sensitivity matters. With the default Option Compare Binary, "MMS" and
            ' "MMs" are distinct keys (89.75 versus 95.8). Under Option Compare Text, an input of
            ' "MMS" would also match this test. Because every If still runs, this later branch
            ' would then overwrite 89.75 with 95.8. MMt, MMu, MMv, MMw, MMx and MMy would likewise
            ' override their capital twins. Any run that reaches the lowercase letters s onward
            ' has the same pairing.
            If A = "MMs" Then
                B = 95.8
            End If

            If A = "MMt" Then
                B = 96.55
            End If

            If A = "MMu" Then
                B = 97.35
            End If

            ' The steps grow as the third character advances: 97.35 to 98.25 is 0.9, and the next
            ' two are 1.0 and 1.1. Growing steps are the general shape in every run, not only this
            ' one. A new key inserted between two existing keys keeps the sequence non-decreasing
            ' only if its value lies between its neighbours.
            If A = "MMv" Then
                B = 98.25
            End If

            If A = "MMw" Then
                B = 99.25
            End If

            If A = "MMx" Then
                B = 100.35
            End If

            If A = "MMy" Then
                B = 101.55
            End If

            ' Second run, prefix NN, 33 keys from NNS to NNy, values 82.4 to 94.6. The first three
            ' keys, NNS, NNT and NNU, all give 82.4, a three-way tie. This run starts 7.35 below
            ' MMS (89.75 minus 82.4). Its top value, 94.6, is still above MMq's 94.45, so value
            ' ranges overlap between neighbouring runs.
            If A = "NNS" Then
                B = 82.4
            End If

            If A = "NNT" Then
                B = 82.4
            End If

            If A = "NNU" Then
                B = 82.4
            End If

            If A = "NNV" Then
                B = 82.45
            End If

            If A = "NNW" Then
                B = 82.45
            End If

            If A = "NNX" Then
                B = 82.5
            End If

            If A = "NNY" Then
                B = 82.5
            End If

            If A = "NNZ" Then
                B = 82.6
            End If

            If A = "NNa" Then
                B = 82.65
            End If

            If A = "NNb" Then
                B = 82.75
            End If

            If A = "NNc" Then
                B = 82.85
            End If

            If A = "NNd" Then
                B = 82.95
            End If

            If A = "NNe" Then
                B = 83.1
            End If

            If A = "NNf" Then
                B = 83.3
            End If

            If A = "NNg" Then
                B = 83.45
            End If

            If A = "NNh" Then
                B = 83.7
            End If

            If A = "NNi" Then
                B = 83.95
            End If

            If A = "NNj" Then
                B = 84.2
            End If

            If A = "NNk" Then
                B = 84.55
            End If

            If A = "NNl" Then
                B = 84.9
            End If

            If A = "NNm" Then
                B = 85.3
            End If

            If A = "NNn" Then
                B = 85.7
            End If

            If A = "NNo" Then
                B = 86.2
            End If

            If A = "NNp" Then
                B = 86.7
            End If

            If A = "NNq" Then
                B = 87.3
            End If

            If A = "NNr" Then
                B = 87.95
            End If

            If A = "NNs" Then
                B = 88.65
            End If

            If A = "NNt" Then
                B = 89.45
            End If

            If A = "NNu" Then
                B = 90.3
            End If

            If A = "NNv" Then
                B = 91.2
            End If

            If A = "NNw" Then
                B = 92.25
            End If

            If A = "NNx" Then
                B = 93.35
            End If

            If A = "NNy" Then
                B = 94.6
            End If

            ' Third run, prefix OO, 33 keys from OOS to OOy, values 76.1 to 88.75. As in NN, the
            ' first three keys tie, here at 76.1. The spread within the run is 12.65 (88.75 minus
            ' 76.1). This run starts 6.3 below NNS.
            If A = "OOS" Then
                B = 76.1
            End If

            If A = "OOT" Then
                B = 76.1
            End If

            If A = "OOU" Then
                B = 76.1
            End If

            If A = "OOV" Then
                B = 76.15
            End If

            If A = "OOW" Then
                B = 76.15
            End If

            If A = "OOX" Then
                B = 76.2
            End If

            If A = "OOY" Then
                B = 76.25
            End If

            If A = "OOZ" Then
                B = 76.3
            End If

            If A = "OOa" Then
                B = 76.35
            End If

            If A = "OOb" Then
                B = 76.45
            End If

            If A = "OOc" Then
                B = 76.55
            End If

            If A = "OOd" Then
                B = 76.7
            End If

            If A = "OOe" Then
                B = 76.85
            End If

            If A = "OOf" Then
                B = 77.05
            End If

            If A = "OOg" Then
                B = 77.25
            End If

            If A = "OOh" Then
                B = 77.45
            End If

            If A = "OOi" Then
                B = 77.75
            End If

            If A = "OOj" Then
                B = 78
            End If

            If A = "OOk" Then
                B = 78.35
            End If

            If A = "OOl" Then
                B = 78.7
            End If

            If A = "OOm" Then
                B = 79.1
            End If

            If A = "OOn" Then
                B = 79.55
            End If

            If A = "OOo" Then
                B = 80.05
            End If

            If A = "OOp" Then
                B = 80.6
            End If

            If A = "OOq" Then
                B = 81.2
            End If

            If A = "OOr" Then
                B = 81.85
            End If

            If A = "OOs" Then
                B = 82.6
            End If

            If A = "OOt" Then
                B = 83.4
            End If

            If A = "OOu" Then
                B = 84.3
            End If

            If A = "OOv" Then
                B = 85.25
            End If

            If A = "OOw" Then
                B = 86.3
            End If

            If A = "OOx" Then
                B = 87.5
            End If

            If A = "OOy" Then
                B = 88.75
            End If

            ' Fourth run, prefix PP, 33 keys from PPS to PPy, values 71.75 to 85.25, a spread of
            ' 13.5. PPT, PPU and PPV tie at 71.8, and PPW and PPX tie at 71.85. The closing steps
            ' are 1.0, 1.15, 1.25 and 1.35, for example 83.9 to 85.25 at PPy.
            If A = "PPS" Then
                B = 71.75
            End If

            If A = "PPT" Then
                B = 71.8
            End If

            If A = "PPU" Then
                B = 71.8
            End If

            If A = "PPV" Then
                B = 71.8
            End If

            If A = "PPW" Then
                B = 71.85
            End If

            If A = "PPX" Then
                B = 71.85
            End If

            If A = "PPY" Then
                B = 71.9
            End If

            If A = "PPZ" Then
                B = 72
            End If

            If A = "PPa" Then
                B = 72.05
            End If

            If A = "PPb" Then
                B = 72.15
            End If

            If A = "PPc" Then
                B = 72.3
            End If

            If A = "PPd" Then
                B = 72.45
            End If

            If A = "PPe" Then
                B = 72.6
            End If

            If A = "PPf" Then
                B = 72.8
            End If

            If A = "PPg" Then
                B = 73
            End If

            If A = "PPh" Then
                B = 73.25
            End If

            If A = "PPi" Then
                B = 73.55
            End If

            If A = "PPj" Then
                B = 73.85
            End If

            If A = "PPk" Then
                B = 74.2
            End If

            If A = "PPl" Then
                B = 74.55
            End If

            If A = "PPm" Then
                B = 75
            End If

            If A = "PPn" Then
                B = 75.5
            End If

            If A = "PPo" Then
                B = 76
            End If

            If A = "PPp" Then
                B = 76.6
            End If

            If A = "PPq" Then
                B = 77.2
            End If

            If A = "PPr" Then
                B = 77.95
            End If

            If A = "PPs" Then
                B = 78.7
            End If

            If A = "PPt" Then
                B = 79.55
            End If

            If A = "PPu" Then
                B = 80.5
            End If

            If A = "PPv" Then
                B = 81.5
            End If

            If A = "PPw" Then
                B = 82.65
            End If

            If A = "PPx" Then
                B = 83.9
            End If

            If A = "PPy" Then
                B = 85.25
            End If

            ' Fifth run, prefix QQ, 33 keys from QQS to QQy, values 66.85 to 80.85, a spread of
            ' exactly 14.0. QQT through QQV tie at 66.9. The run starts 4.9 below PPS (71.75 minus
            ' 66.85), which is a larger gap than the 4.35 between OOS and PPS. The gaps between
            ' run starts therefore do not shrink steadily.
            If A = "QQS" Then
                B = 66.85
            End If

            If A = "QQT" Then
                B = 66.9
            End If

            If A = "QQU" Then
                B = 66.9
            End If

            If A = "QQV" Then
                B = 66.9
            End If

            If A = "QQW" Then
                B = 66.95
            End If

            If A = "QQX" Then
                B = 67
            End If

            If A = "QQY" Then
                B = 67.05
            End If

            If A = "QQZ" Then
                B = 67.1
            End If

            If A = "QQa" Then
                B = 67.2
            End If

            If A = "QQb" Then
                B = 67.3
            End If

            If A = "QQc" Then
                B = 67.45
            End If

            If A = "QQd" Then
                B = 67.6
            End If

            If A = "QQe" Then
                B = 67.75
            End If

            If A = "QQf" Then
                B = 67.95
            End If

            If A = "QQg" Then
                B = 68.2
            End If

            If A = "QQh" Then
                B = 68.45
            End If

            If A = "QQi" Then
                B = 68.75
            End If

            If A = "QQj" Then
                B = 69.05
            End If

            If A = "QQk" Then
                B = 69.4
            End If

            If A = "QQl" Then
                B = 69.8
            End If

            If A = "QQm" Then
                B = 70.25
            End If

            If A = "QQn" Then
                B = 70.75
            End If

            If A = "QQo" Then
                B = 71.3
            End If

            If A = "QQp" Then
                B = 71.9
            End If

            If A = "QQq" Then
                B = 72.55
            End If

            If A = "QQr" Then
                B = 73.3
            End If

            If A = "QQs" Then
                B = 74.1
            End If

            If A = "QQt" Then
                B = 75
            End If

            If A = "QQu" Then
                B = 75.95
            End If

            If A = "QQv" Then
                B = 77
            End If

            If A = "QQw" Then
                B = 78.2
            End If

            If A = "QQx" Then
                B = 79.45
            End If

            If A = "QQy" Then
                B = 80.85
            End If

            ' Sixth run, prefix RR, 33 keys from RRS to RRy, values 62.55 to 77.1. The ties come
            ' in pairs here: RRS and RRT give 62.55, and RRU and RRV give 62.6. The spread is
            ' 14.55, continuing the pattern of each run spreading a little wider than the one
            ' before.
            If A = "RRS" Then
                B = 62.55
            End If

            If A = "RRT" Then
                B = 62.55
            End If

            If A = "RRU" Then
                B = 62.6
            End If

            If A = "RRV" Then
                B = 62.6
            End If

            If A = "RRW" Then
                B = 62.65
            End If

            If A = "RRX" Then
                B = 62.7
            End If

            If A = "RRY" Then
                B = 62.75
            End If

            If A = "RRZ" Then
                B = 62.85
            End If

            If A = "RRa" Then
                B = 62.9
            End If

            If A = "RRb" Then
                B = 63.05
            End If

            If A = "RRc" Then
                B = 63.15
            End If

            If A = "RRd" Then
                B = 63.35
            End If

            If A = "RRe" Then
                B = 63.5
            End If

            If A = "RRf" Then
                B = 63.7
            End If

            If A = "RRg" Then
                B = 63.95
            End If

            If A = "RRh" Then
                B = 64.2
            End If

            If A = "RRi" Then
                B = 64.5
            End If

            If A = "RRj" Then
                B = 64.85
            End If

            If A = "RRk" Then
                B = 65.25
            End If

            If A = "RRl" Then
                B = 65.65
            End If

            If A = "RRm" Then
                B = 66.1
            End If

            If A = "RRn" Then
                B = 66.65
            End If

            If A = "RRo" Then
                B = 67.2
            End If

            If A = "RRp" Then
                B = 67.8
            End If

            If A = "RRq" Then
                B = 68.5
            End If

            If A = "RRr" Then
                B = 69.25
            End If

            If A = "RRs" Then
                B = 70.1
            End If

            If A = "RRt" Then
                B = 71
            End If

            If A = "RRu" Then
                B = 72
            End If

            If A = "RRv" Then
                B = 73.1
            End If

            If A = "RRw" Then
                B = 74.3
            End If

            If A = "RRx" Then
                B = 75.65
            End If

            If A = "RRy" Then
                B = 77.1
            End If

            ' Seventh run, prefix SS, 33 keys. Note that SSS, with an all-capital key, is a normal
            ' member of the run at 58.7, not a special case. Values go to 73.85 at SSy, a spread
            ' of 15.15. SST and SSU tie at 58.75.
            If A = "SSS" Then
                B = 58.7
            End If

            If A = "SST" Then
                B = 58.75
            End If

            If A = "SSU" Then
                B = 58.75
            End If

            If A = "SSV" Then
                B = 58.8
            End If

            If A = "SSW" Then
                B = 58.85
            End If

            If A = "SSX" Then
                B = 58.9
            End If

            If A = "SSY" Then
                B = 58.95
            End If

            If A = "SSZ" Then
                B = 59.05
            End If

            If A = "SSa" Then
                B = 59.15
            End If

            If A = "SSb" Then
                B = 59.25
            End If

            If A = "SSc" Then
                B = 59.4
            End If

            If A = "SSd" Then
                B = 59.55
            End If

            If A = "SSe" Then
                B = 59.75
            End If

            If A = "SSf" Then
                B = 59.95
            End If

            If A = "SSg" Then
                B = 60.2
            End If

            If A = "SSh" Then
                B = 60.5
            End If

            If A = "SSi" Then
                B = 60.8
            End If

            If A = "SSj" Then
                B = 61.15
            End If

            If A = "SSk" Then
                B = 61.55
            End If

            If A = "SSl" Then
                B = 62
            End If

            If A = "SSm" Then
                B = 62.45
            End If

            If A = "SSn" Then
                B = 63
            End If

            If A = "SSo" Then
                B = 63.6
            End If

            If A = "SSp" Then
                B = 64.25
            End If

            If A = "SSq" Then
                B = 64.95
            End If

            If A = "SSr" Then
                B = 65.75
            End If

            If A = "SSs" Then
                B = 66.6
            End If

            If A = "SSt" Then
                B = 67.55
            End If

            If A = "SSu" Then
                B = 68.6
            End If

            If A = "SSv" Then
                B = 69.75
            End If

            If A = "SSw" Then
                B = 71
            End If

            If A = "SSx" Then
                B = 72.35
            End If

            If A = "SSy" Then
                B = 73.85
            End If

            ' Eighth run, prefix TT, 33 keys from TTS to TTy, values 55.3 to 71.05. TTS and TTT
            ' tie at 55.3, and TTU and TTV tie at 55.35. TTT is another all-capital key handled
            ' like any other. This run starts 3.4 below SSS.
            If A = "TTS" Then
                B = 55.3
            End If

            If A = "TTT" Then
                B = 55.3
            End If

            If A = "TTU" Then
                B = 55.35
            End If

            If A = "TTV" Then
                B = 55.35
            End If

            If A = "TTW" Then
                B = 55.4
            End If

            If A = "TTX" Then
                B = 55.45
            End If

            If A = "TTY" Then
                B = 55.55
            End If

            If A = "TTZ" Then
                B = 55.65
            End If

            If A = "TTa" Then
                B = 55.75
            End If

            If A = "TTb" Then
                B = 55.85
            End If

            If A = "TTc" Then
                B = 56
            End If

            If A = "TTd" Then
                B = 56.2
            End If

            If A = "TTe" Then
                B = 56.4
            End If

            If A = "TTf" Then
                B = 56.65
            End If

            If A = "TTg" Then
                B = 56.9
            End If

            If A = "TTh" Then
                B = 57.2
            End If

            If A = "TTi" Then
                B = 57.5
            End If

            If A = "TTj" Then
                B = 57.9
            End If

            If A = "TTk" Then
                B = 58.3
            End If

            If A = "TTl" Then
                B = 58.75
            End If

            If A = "TTm" Then
                B = 59.25
            End If

            If A = "TTn" Then
                B = 59.8
            End If

            If A = "TTo" Then
                B = 60.4
            End If

            If A = "TTp" Then
                B = 61.1
            End If

            If A = "TTq" Then
                B = 61.8
            End If

            If A = "TTr" Then
                B = 62.65
            End If

            If A = "TTs" Then
                B = 63.55
            End If

            If A = "TTt" Then
                B = 64.5
            End If

            If A = "TTu" Then
                B = 65.6
            End If

            If A = "TTv" Then
                B = 66.75
            End If

            If A = "TTw" Then
                B = 68.05
            End If

            If A = "TTx" Then
                B = 69.5
            End If

            If A = "TTy" Then
                B = 71.05
            End If

            ' Ninth run, prefix UU, 33 keys from UUS to UUy, values 52.2 to 68.6. UU is the last
            ' run to reach the third character y. From VV onward each run stops one character
            ' earlier than the one before it.
            If A = "UUS" Then
                B = 52.2
            End If

            If A = "UUT" Then
                B = 52.25
            End If

            If A = "UUU" Then
                B = 52.25
            End If

            If A = "UUV" Then
                B = 52.3
            End If

            If A = "UUW" Then
                B = 52.35
            End If

            If A = "UUX" Then
                B = 52.4
            End If

            If A = "UUY" Then
                B = 52.5
            End If

            If A = "UUZ" Then
                B = 52.6
            End If

            If A = "UUa" Then
                B = 52.7
            End If

            If A = "UUb" Then
                B = 52.85
            End If

            If A = "UUc" Then
                B = 53
            End If

            If A = "UUd" Then
                B = 53.2
            End If

            If A = "UUe" Then
                B = 53.4
            End If

            If A = "UUf" Then
                B = 53.65
            End If

            If A = "UUg" Then
                B = 53.9
            End If

            If A = "UUh" Then
                B = 54.25
            End If

            If A = "UUi" Then
                B = 54.55
            End If

            If A = "UUj" Then
                B = 54.95
            End If

            If A = "UUk" Then
                B = 55.4
            End If

            If A = "UUl" Then
                B = 55.85
            End If

            If A = "UUm" Then
                B = 56.35
            End If

            If A = "UUn" Then
                B = 56.95
            End If

            If A = "UUo" Then
                B = 57.6
            End If

            If A = "UUp" Then
                B = 58.3
            End If

            If A = "UUq" Then
                B = 59.05
            End If

            If A = "UUr" Then
                B = 59.9
            End If

            If A = "UUs" Then
                B = 60.85
            End If

            If A = "UUt" Then
                B = 61.85
            End If

            If A = "UUu" Then
                B = 62.95
            End If

            If A = "UUv" Then
                B = 64.2
            End If

            If A = "UUw" Then
                B = 65.55
            End If

            If A = "UUx" Then
                B = 67
            End If

            If A = "UUy" Then
                B = 68.6
            End If

            ' Tenth run, prefix VV, 32 keys from VVS to VVx, values 49.6 to 64.95. There is no VVy
            ' test, so an input of "VVy" matches nothing and B is not assigned by this method. VVU
            ' and VVV tie at 49.7.
            If A = "VVS" Then
                B = 49.6
            End If

            If A = "VVT" Then
                B = 49.65
            End If

            If A = "VVU" Then
                B = 49.7
            End If

            If A = "VVV" Then
                B = 49.7
            End If

            If A = "VVW" Then
                B = 49.8
            End If

            If A = "VVX" Then
                B = 49.85
            End If

            If A = "VVY" Then
                B = 49.95
            End If

            If A = "VVZ" Then
                B = 50.05
            End If

            If A = "VVa" Then
                B = 50.15
            End If

            If A = "VVb" Then
                B = 50.3
            End If

            If A = "VVc" Then
                B = 50.45
            End If

            If A = "VVd" Then
                B = 50.65
            End If

            If A = "VVe" Then
                B = 50.9
            End If

            If A = "VVf" Then
                B = 51.15
            End If

            If A = "VVg" Then
                B = 51.4
            End If

            If A = "VVh" Then
                B = 51.75
            End If

            If A = "VVi" Then
                B = 52.1
            End If

            If A = "VVj" Then
                B = 52.5
            End If

            If A = "VVk" Then
                B = 52.95
            End If

            If A = "VVl" Then
                B = 53.45
            End If

            If A = "VVm" Then
                B = 53.95
            End If

            If A = "VVn" Then
                B = 54.55
            End If

            If A = "VVo" Then
                B = 55.25
            End If

            If A = "VVp" Then
                B = 55.95
            End If

            If A = "VVq" Then
                B = 56.75
            End If

            If A = "VVr" Then
                B = 57.65
            End If

            If A = "VVs" Then
                B = 58.6
            End If

            If A = "VVt" Then
                B = 59.65
            End If

            If A = "VVu" Then
                B = 60.8
            End If

            If A = "VVv" Then
                B = 62.05
            End If

            If A = "VVw" Then
                B = 63.45
            End If

            ' Last key of the VV run. The step into it is 1.5 (63.45 to 64.95), the largest in
            ' this run. The next test starts the WW run at 47.25, so the chain's values drop
            ' sharply at each run boundary.
            If A = "VVx" Then
                B = 64.95
            End If

            ' Eleventh run, prefix WW, 31 keys from WWS to WWw, values 47.25 to 61.6. WWT and WWU
            ' tie at 47.3. "WWx" and "WWy" have no test and fall through unmatched.
            If A = "WWS" Then
                B = 47.25
            End If

            If A = "WWT" Then
                B = 47.3
            End If

            If A = "WWU" Then
                B = 47.3
            End If

            If A = "WWV" Then
                B = 47.35
            End If

            If A = "WWW" Then
                B = 47.45
            End If

            If A = "WWX" Then
                B = 47.5
            End If

            If A = "WWY" Then
                B = 47.6
            End If

            If A = "WWZ" Then
                B = 47.7
            End If

            If A = "WWa" Then
                B = 47.85
            End If

            If A = "WWb" Then
                B = 48
            End If

            If A = "WWc" Then
                B = 48.15
            End If

            If A = "WWd" Then
                B = 48.35
            End If

            If A = "WWe" Then
                B = 48.6
            End If

            If A = "WWf" Then
                B = 48.85
            End If

            If A = "WWg" Then
                B = 49.15
            End If

            If A = "WWh" Then
                B = 49.5
            End If

            If A = "WWi" Then
                B = 49.85
            End If

            If A = "WWj" Then
                B = 50.3
            End If

            If A = "WWk" Then
                B = 50.75
            End If

            If A = "WWl" Then
                B = 51.25
            End If

            If A = "WWm" Then
                B = 51.8
            End If

            If A = "WWn" Then
                B = 52.45
            End If

            If A = "WWo" Then
                B = 53.1
            End If

            If A = "WWp" Then
                B = 53.85
            End If

            If A = "WWq" Then
                B = 54.7
            End If

            If A = "WWr" Then
                B = 55.6
            End If

            If A = "WWs" Then
                B = 56.6
            End If

            If A = "WWt" Then
                B = 57.7
            End If

            If A = "WWu" Then
                B = 58.9
            End If

            If A = "WWv" Then
                B = 60.2
            End If

            If A = "WWw" Then
                B = 61.6
            End If

            ' Twelfth run, prefix XX, 30 keys from XXS to XXv, values 45.1 to 58.55. XXT and XXU
            ' tie at 45.15. Inputs from "XXw" onward are unmatched.
            If A = "XXS" Then
                B = 45.1
            End If

            If A = "XXT" Then
                B = 45.15
            End If

            If A = "XXU" Then
                B = 45.15
            End If

            If A = "XXV" Then
                B = 45.2
            End If

            If A = "XXW" Then
                B = 45.3
            End If

            If A = "XXX" Then
                B = 45.35
            End If

            If A = "XXY" Then
                B = 45.45
            End If

            If A = "XXZ" Then
                B = 45.6
            End If

            If A = "XXa" Then
                B = 45.7
            End If

            If A = "XXb" Then
                B = 45.9
            End If

            If A = "XXc" Then
                B = 46.05
            End If

            If A = "XXd" Then
                B = 46.3
            End If

            If A = "XXe" Then
                B = 46.55
            End If

            If A = "XXf" Then
                B = 46.8
            End If

            If A = "XXg" Then
                B = 47.1
            End If

            If A = "XXh" Then
                B = 47.45
            End If

            If A = "XXi" Then
                B = 47.85
            End If

            If A = "XXj" Then
                B = 48.3
            End If

            If A = "XXk" Then
                B = 48.75
            End If

            If A = "XXl" Then
                B = 49.3
            End If

            If A = "XXm" Then
                B = 49.85
            End If

            If A = "XXn" Then
                B = 50.5
            End If

            If A = "XXo" Then
                B = 51.25
            End If

            If A = "XXp" Then
                B = 52
            End If

            If A = "XXq" Then
                B = 52.85
            End If

            If A = "XXr" Then
                B = 53.8
            End If

            If A = "XXs" Then
                B = 54.85
            End If

            If A = "XXt" Then
                B = 55.95
            End If

            If A = "XXu" Then
                B = 57.2
            End If

            If A = "XXv" Then
                B = 58.55
            End If

            ' Thirteenth run, prefix YY, 29 keys from YYS to YYu, values 43.1 to 55.7. This run
            ' has no ties: every step is at least 0.05, from 43.1 to 43.15 at the start up to 1.3
            ' at YYu.
            If A = "YYS" Then
                B = 43.1
            End If

            If A = "YYT" Then
                B = 43.15
            End If

            If A = "YYU" Then
                B = 43.2
            End If

            If A = "YYV" Then
                B = 43.25
            End If

            If A = "YYW" Then
                B = 43.3
            End If

            If A = "YYX" Then
                B = 43.4
            End If

            If A = "YYY" Then
                B = 43.5
            End If

            If A = "YYZ" Then
                B = 43.65
            End If

            If A = "YYa" Then
                B = 43.8
            End If

            If A = "YYb" Then
                B = 43.95
            End If

            If A = "YYc" Then
                B = 44.15
            End If

            If A = "YYd" Then
                B = 44.4
            End If

            If A = "YYe" Then
                B = 44.65
            End If

            If A = "YYf" Then
                B = 44.9
            End If

            If A = "YYg" Then
                B = 45.25
            End If

            If A = "YYh" Then
                B = 45.6
            End If

            If A = "YYi" Then
                B = 46
            End If

            If A = "YYj" Then
                B = 46.45
            End If

            If A = "YYk" Then
                B = 46.95
            End If

            If A = "YYl" Then
                B = 47.5
            End If

            If A = "YYm" Then
                B = 48.1
            End If

            If A = "YYn" Then
                B = 48.8
            End If

            If A = "YYo" Then
                B = 49.55
            End If

            If A = "YYp" Then
                B = 50.35
            End If

            If A = "YYq" Then
                B = 51.2
            End If

            If A = "YYr" Then
                B = 52.2
            End If

            If A = "YYs" Then
                B = 53.25
            End If

            If A = "YYt" Then
                B = 54.4
            End If

            If A = "YYu" Then
                B = 55.7
            End If

            ' Fourteenth run, prefix ZZ, 28 keys from ZZS to ZZt, values 41.3 to 53.05. ZZS and
            ' ZZT tie at 41.3. This is the last run with a capital prefix.
            If A = "ZZS" Then
                B = 41.3
            End If

            If A = "ZZT" Then
                B = 41.3
            End If

            If A = "ZZU" Then
                B = 41.35
            End If

            If A = "ZZV" Then
                B = 41.45
            End If

            If A = "ZZW" Then
                B = 41.5
            End If

            If A = "ZZX" Then
                B = 41.6
            End If

            If A = "ZZY" Then
                B = 41.7
            End If

            If A = "ZZZ" Then
                B = 41.85
            End If

            If A = "ZZa" Then
                B = 42
            End If

            If A = "ZZb" Then
                B = 42.2
            End If

            If A = "ZZc" Then
                B = 42.4
            End If

            If A = "ZZd" Then
                B = 42.65
            End If

            If A = "ZZe" Then
                B = 42.9
            End If

            If A = "ZZf" Then
                B = 43.2
            End If

            If A = "ZZg" Then
                B = 43.55
            End If

            If A = "ZZh" Then
                B = 43.95
            End If

            If A = "ZZi" Then
                B = 44.35
            End If

            If A = "ZZj" Then
                B = 44.8
            End If

            If A = "ZZk" Then
                B = 45.35
            End If

            If A = "ZZl" Then
                B = 45.9
            End If

            If A = "ZZm" Then
                B = 46.55
            End If

            If A = "ZZn" Then
                B = 47.25
            End If

            If A = "ZZo" Then
                B = 48
            End If

            If A = "ZZp" Then
                B = 48.85
            End If

            If A = "ZZq" Then
                B = 49.75
            End If

            If A = "ZZr" Then
                B = 50.75
            End If

            If A = "ZZs" Then
                B = 51.85
            End If

            If A = "ZZt" Then
                B = 53.05
            End If

            ' The prefix turns lowercase from here on. Fifteenth run, aa, 27 keys from aaS to aas,
            ' values 39.6 to 50.65. Under binary comparison "aaS" and "aas" are distinct keys
            ' (39.6 versus 50.65). Under text comparison the later test would override, as
            ' described at MMs.
            If A = "aaS" Then
                B = 39.6
            End If

            If A = "aaT" Then
                B = 39.65
            End If

            If A = "aaU" Then
                B = 39.7
            End If

            If A = "aaV" Then
                B = 39.75
            End If

            If A = "aaW" Then
                B = 39.85
            End If

            If A = "aaX" Then
                B = 39.95
            End If

            If A = "aaY" Then
                B = 40.1
            End If

            If A = "aaZ" Then
                B = 40.2
            End If

            If A = "aaa" Then
                B = 40.4
            End If

            If A = "aab" Then
                B = 40.6
            End If

            If A = "aac" Then
                B = 40.8
            End If

            If A = "aad" Then
                B = 41.05
            End If

            If A = "aae" Then
                B = 41.35
            End If

            If A = "aaf" Then
                B = 41.65
            End If

            If A = "aag" Then
                B = 42
            End If

            If A = "aah" Then
                B = 42.4
            End If

            If A = "aai" Then
                B = 42.85
            End If

            If A = "aaj" Then
                B = 43.35
            End If

            If A = "aak" Then
                B = 43.85
            End If

            If A = "aal" Then
                B = 44.45
            End If

            If A = "aam" Then
                B = 45.1
            End If

            If A = "aan" Then
                B = 45.85
            End If

            If A = "aao" Then
                B = 46.65
            End If

            If A = "aap" Then
                B = 47.5
            End If

            If A = "aaq" Then
                B = 48.45
            End If

            If A = "aar" Then
                B = 49.5
            End If

            If A = "aas" Then
                B = 50.65
            End If

            ' Sixteenth run, prefix bb, 26 keys from bbS to bbr, values 38.05 to 48.35. The run
            ' stops at r, so bb has no lowercase s through y and no capital/lowercase pairs that
            ' could collide under text comparison. Every step here is at least 0.05.
            If A = "bbS" Then
                B = 38.05
            End If

            If A = "bbT" Then
                B = 38.1
            End If

            If A = "bbU" Then
                B = 38.15
            End If

            If A = "bbV" Then
                B = 38.25
            End If

            If A = "bbW" Then
                B = 38.3
            End If

            If A = "bbX" Then
                B = 38.45
            End If

            If A = "bbY" Then
                B = 38.55
            End If

            If A = "bbZ" Then
                B = 38.7
            End If

            If A = "bba" Then
                B = 38.9
            End If

            If A = "bbb" Then
                B = 39.1
            End If

            If A = "bbc" Then
                B = 39.3
            End If

            If A = "bbd" Then
                B = 39.6
            End If

            If A = "bbe" Then
                B = 39.9
            End If

            If A = "bbf" Then
                B = 40.2
            End If

            If A = "bbg" Then
                B = 40.6
            End If

            If A = "bbh" Then
                B = 41
            End If

            If A = "bbi" Then
                B = 41.45
            End If

            If A = "bbj" Then
                B = 41.95
            End If

            If A = "bbk" Then
                B = 42.55
            End If

            If A = "bbl" Then
                B = 43.15
            End If

            If A = "bbm" Then
                B = 43.85
            End If

            If A = "bbn" Then
                B = 44.6
            End If

            If A = "bbo" Then
                B = 45.4
            End If

            If A = "bbp" Then
                B = 46.3
            End If

            If A = "bbq" Then
                B = 47.3
            End If

            If A = "bbr" Then
                B = 48.35
            End If

            ' Seventeenth run, prefix cc, 25 keys from ccS to ccq, values 36.6 to 46.25. The run
            ' starts 1.45 below bbS (38.05 minus 36.6).
            If A = "ccS" Then
                B = 36.6
            End If

            If A = "ccT" Then
                B = 36.65
            End If

            If A = "ccU" Then
                B = 36.7
            End If

            If A = "ccV" Then
                B = 36.8
            End If

            If A = "ccW" Then
                B = 36.9
            End If

            If A = "ccX" Then
                B = 37
            End If

            If A = "ccY" Then
                B = 37.15
            End If

            If A = "ccZ" Then
                B = 37.3
            End If

            If A = "cca" Then
                B = 37.5
            End If

            If A = "ccb" Then
                B = 37.7
            End If

            If A = "ccc" Then
                B = 37.95
            End If

            If A = "ccd" Then
                B = 38.25
            End If

            If A = "cce" Then
                B = 38.55
            End If

            If A = "ccf" Then
                B = 38.9
            End If

            If A = "ccg" Then
                B = 39.3
            End If

            If A = "cch" Then
                B = 39.7
            End If

            If A = "cci" Then
                B = 40.2
            End If

            If A = "ccj" Then
                B = 40.75
            End If

            If A = "cck" Then
                B = 41.3
            End If

            If A = "ccl" Then
                B = 41.95
            End If

            If A = "ccm" Then
                B = 42.65
            End If

            If A = "ccn" Then
                B = 43.45
            End If

            If A = "cco" Then
                B = 44.3
            End If

            If A = "ccp" Then
                B = 45.2
            End If

            If A = "ccq" Then
                B = 46.25
            End If

            ' Eighteenth run, prefix dd, 24 keys from ddS to ddp, values 35.25 to 44.25. There are
            ' no ties. The first step is 0.05 and the last is 0.95 (43.3 to 44.25).
            If A = "ddS" Then
                B = 35.25
            End If

            If A = "ddT" Then
                B = 35.3
            End If

            If A = "ddU" Then
                B = 35.4
            End If

            If A = "ddV" Then
                B = 35.5
            End If

            If A = "ddW" Then
                B = 35.6
            End If

            If A = "ddX" Then
                B = 35.7
            End If

            If A = "ddY" Then
                B = 35.85
            End If

            If A = "ddZ" Then
                B = 36.05
            End If

            If A = "dda" Then
                B = 36.25
            End If

            If A = "ddb" Then
                B = 36.45
            End If

            If A = "ddc" Then
                B = 36.7
            End If

            If A = "ddd" Then
                B = 37
            End If

            If A = "dde" Then
                B = 37.35
            End If

            If A = "ddf" Then
                B = 37.7
            End If

            If A = "ddg" Then
                B = 38.1
            End If

            If A = "ddh" Then
                B = 38.55
            End If

            If A = "ddi" Then
                B = 39.05
            End If

            If A = "ddj" Then
                B = 39.6
            End If

            If A = "ddk" Then
                B = 40.2
            End If

            If A = "ddl" Then
                B = 40.9
            End If

            If A = "ddm" Then
                B = 41.6
            End If

            If A = "ddn" Then
                B = 42.45
            End If

            If A = "ddo" Then
                B = 43.3
            End If

            If A = "ddp" Then
                B = 44.25
            End If

            ' Final run, prefix ee, 23 keys from eeS to eeo. eeS gives 34, the smallest value any
            ' key in the chain produces. The run climbs to 42.4 at eeo. Inputs such as "eep" or
            ' "ff?" reach the end unmatched.
            If A = "eeS" Then
                B = 34
            End If

            If A = "eeT" Then
                B = 34.1
            End If

            If A = "eeU" Then
                B = 34.15
            End If

            If A = "eeV" Then
                B = 34.25
            End If

            If A = "eeW" Then
                B = 34.4
            End If

            If A = "eeX" Then
                B = 34.5
            End If

            If A = "eeY" Then
                B = 34.65
            End If

            If A = "eeZ" Then
                B = 34.85
            End If

            If A = "eea" Then
                B = 35.05
            End If

            If A = "eeb" Then
                B = 35.3
            End If

            If A = "eec" Then
                B = 35.55
            End If

            If A = "eed" Then
                B = 35.9
            End If

            If A = "eee" Then
                B = 36.2
            End If

            If A = "eef" Then
                B = 36.6
            End If

            If A = "eeg" Then
                B = 37.05
            End If

            If A = "eeh" Then
                B = 37.5
            End If

            If A = "eei" Then
                B = 38
            End If

            If A = "eej" Then
                B = 38.6
            End If

            If A = "eek" Then
                B = 39.2
            End If

            If A = "eel" Then
                B = 39.9
            End If

            If A = "eem" Then
                B = 40.7
            End If

            If A = "een" Then
                B = 41.5
            End If

            ' Last test in the chain. Reaching it does not mean A matched: every call reaches this
            ' point whether or not an earlier test succeeded.
            If A = "eeo" Then
                B = 42.4
            End If

            ' B is returned only after all 572 tests have run. For a matched key the result lies
            ' between 34 (eeS) and 101.55 (MMy). Every literal is a multiple of 0.05, but values
            ' such as 89.8 are held as the nearest Double, so an exact equality test against a
            ' computed sum may not hold. For an unmatched key, whatever B holds is returned,
            ' because no branch above assigned it.
            Return B

        End Function


    End Class
End Module
