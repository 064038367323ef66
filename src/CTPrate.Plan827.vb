Partial Module CTPrate
    Partial Class CTPRateTables

        ''' <summary>
        ''' Every If runs on each call, because none uses ElseIf or exits early, so a lookup makes
        ''' all of the comparisons even when the first one matches. No key string appears twice, so
        ''' under binary comparison at most one assignment happens. The key must match exactly: a
        ''' mixed row pair such as "KLI", an extra space, or a row and column that are not listed
        ''' assigns nothing. For example, Plan827("PPK") sets B to 51.7 and returns 51.7.
        ''' </summary>
        Public Shared Function Plan827(ByVal A As String) As Double
            If A = "KKI" Then B = 85.9
            If A = "LLI" Then B = 76.2
            If A = "MMI" Then B = 68.2
            If A = "NNI" Then B = 61.55
            If A = "OOI" Then B = 55.9
            If A = "PPI" Then B = 51.7
            If A = "QQI" Then B = 47.45
            If A = "RRI" Then B = 43.75
            If A = "SSI" Then B = 40.5
            If A = "TTI" Then B = 37.7
            If A = "UUI" Then B = 35.15


            If A = "KKJ" Then B = 85.9
            If A = "LLJ" Then B = 76.2
            If A = "MMJ" Then B = 68.2
            If A = "NNJ" Then B = 61.55
            If A = "OOJ" Then B = 55.9
            If A = "PPJ" Then B = 51.7
            If A = "QQJ" Then B = 47.45
            If A = "RRJ" Then B = 43.75
            If A = "SSJ" Then B = 40.55
            If A = "TTJ" Then B = 37.7
            If A = "UUJ" Then B = 35.15


            ' Against column J, only rows M, O, R and U rise, each by 0.05, to 68.25, 55.95, 43.8
            ' and 35.2. Every other row keeps the same value, which shows that two columns can
            ' share most of their entries.
            If A = "KKK" Then B = 85.9
            If A = "LLK" Then B = 76.2
            If A = "MMK" Then B = 68.25
            If A = "NNK" Then B = 61.55
            If A = "OOK" Then B = 55.95
            If A = "PPK" Then B = 51.7
            If A = "QQK" Then B = 47.45
            If A = "RRK" Then B = 43.8
            If A = "SSK" Then B = 40.55
            If A = "TTK" Then B = 37.7
            If A = "UUK" Then B = 35.2


            ' Each row here is at most 0.05 above column K. Rows M, O and R stay equal, and the
            ' rest step up by 0.05; for example, Plan827("NNL") returns 61.6 where "NNK" returns
            ' 61.55.
            If A = "KKL" Then B = 85.95
            If A = "LLL" Then B = 76.25
            If A = "MML" Then B = 68.25
            If A = "NNL" Then B = 61.6
            If A = "OOL" Then B = 55.95
            If A = "PPL" Then B = 51.75
            If A = "QQL" Then B = 47.5
            If A = "RRL" Then B = 43.8
            If A = "SSL" Then B = 40.6
            If A = "TTL" Then B = 37.75
            If A = "UUL" Then B = 35.25

            If A = "KKM" Then B = 85.95
            If A = "LLM" Then B = 76.3
            If A = "MMM" Then B = 68.3
            If A = "NNM" Then B = 61.65
            If A = "OOM" Then B = 56.0
            If A = "PPM" Then B = 51.8
            If A = "QQM" Then B = 47.55
            If A = "RRM" Then B = 43.85
            If A = "SSM" Then B = 40.65
            If A = "TTM" Then B = 37.8
            If A = "UUM" Then B = 35.25


            If A = "KKN" Then B = 86.0
            If A = "LLN" Then B = 76.3
            If A = "MMN" Then B = 68.35
            If A = "NNN" Then B = 61.7
            If A = "OON" Then B = 56.05
            If A = "PPN" Then B = 51.8
            If A = "QQN" Then B = 47.6
            If A = "RRN" Then B = 43.9
            If A = "SSN" Then B = 40.65
            If A = "TTN" Then B = 37.85
            If A = "UUN" Then B = 35.3


            ' All values in this grid are multiples of 0.05. Moving one column along, as here from
            ' N to O, raises a row by 0 or 0.05 in the early uppercase columns. Row K goes 86.0,
            ' then 86.05, and row U goes 35.3, then 35.35.
            If A = "KKO" Then B = 86.05
            If A = "LLO" Then B = 76.35
            If A = "MMO" Then B = 68.4
            If A = "NNO" Then B = 61.75
            If A = "OOO" Then B = 56.1
            If A = "PPO" Then B = 51.85
            If A = "QQO" Then B = 47.65
            If A = "RRO" Then B = 43.95
            If A = "SSO" Then B = 40.7
            If A = "TTO" Then B = 37.85
            If A = "UUO" Then B = 35.35


            If A = "KKP" Then B = 86.1
            If A = "LLP" Then B = 76.4
            If A = "MMP" Then B = 68.45
            If A = "NNP" Then B = 61.75
            If A = "OOP" Then B = 56.15
            If A = "PPP" Then B = 51.9
            If A = "QQP" Then B = 47.65
            If A = "RRP" Then B = 44.0
            If A = "SSP" Then B = 40.75
            If A = "TTP" Then B = 37.9
            If A = "UUP" Then B = 35.4


            If A = "KKQ" Then B = 86.15
            If A = "LLQ" Then B = 76.45
            If A = "MMQ" Then B = 68.5
            If A = "NNQ" Then B = 61.8
            If A = "OOQ" Then B = 56.15
            If A = "PPQ" Then B = 51.95
            If A = "QQQ" Then B = 47.7
            If A = "RRQ" Then B = 44.0
            If A = "SSQ" Then B = 40.8
            If A = "TTQ" Then B = 37.95
            If A = "UUQ" Then B = 35.45


            ' In column R, row K reaches 86.2 and row U stays at 35.45, the same as "UUQ". A flat
            ' step in one row does not mean the whole column is flat.
            If A = "KKR" Then B = 86.2
            If A = "LLR" Then B = 76.5
            If A = "MMR" Then B = 68.5
            If A = "NNR" Then B = 61.85
            If A = "OOR" Then B = 56.2
            If A = "PPR" Then B = 52.0
            If A = "QQR" Then B = 47.75
            If A = "RRR" Then B = 44.05
            If A = "SSR" Then B = 40.85
            If A = "TTR" Then B = 38.0
            If A = "UUR" Then B = 35.45


            If A = "KKS" Then B = 86.2
            If A = "LLS" Then B = 76.5
            If A = "MMS" Then B = 68.55
            If A = "NNS" Then B = 61.85
            If A = "OOS" Then B = 56.25
            If A = "PPS" Then B = 52.0
            If A = "QQS" Then B = 47.75
            If A = "RRS" Then B = 44.1
            If A = "SSS" Then B = 40.85
            If A = "TTS" Then B = 38.0
            If A = "UUS" Then B = 35.5


            If A = "KKT" Then B = 86.25
            If A = "LLT" Then B = 76.55
            If A = "MMT" Then B = 68.55
            If A = "NNT" Then B = 61.9
            If A = "OOT" Then B = 56.25
            If A = "PPT" Then B = 52.05
            If A = "QQT" Then B = 47.8
            If A = "RRT" Then B = 44.1
            If A = "SST" Then B = 40.9
            If A = "TTT" Then B = 38.05
            If A = "UUT" Then B = 35.5

            ' Row K holds 86.25 in columns T, U and V, so different keys can return the same
            ' number. A caller cannot recover the key from the returned value.
            If A = "KKU" Then B = 86.25
            If A = "LLU" Then B = 76.55
            If A = "MMU" Then B = 68.6
            If A = "NNU" Then B = 61.9
            If A = "OOU" Then B = 56.25
            If A = "PPU" Then B = 52.05
            If A = "QQU" Then B = 47.8
            If A = "RRU" Then B = 44.15
            If A = "SSU" Then B = 40.9
            If A = "TTU" Then B = 38.05
            If A = "UUU" Then B = 35.55

            If A = "KKV" Then B = 86.25
            If A = "LLV" Then B = 76.55
            If A = "MMV" Then B = 68.6
            If A = "NNV" Then B = 61.95
            If A = "OOV" Then B = 56.3
            If A = "PPV" Then B = 52.05
            If A = "QQV" Then B = 47.85
            If A = "RRV" Then B = 44.15
            If A = "SSV" Then B = 40.9
            If A = "TTV" Then B = 38.1
            If A = "UUV" Then B = 35.55

            If A = "KKW" Then B = 86.3
            If A = "LLW" Then B = 76.6
            If A = "MMW" Then B = 68.6
            If A = "NNW" Then B = 61.95
            If A = "OOW" Then B = 56.3
            If A = "PPW" Then B = 52.1
            If A = "QQW" Then B = 47.85
            If A = "RRW" Then B = 44.15
            If A = "SSW" Then B = 40.95
            If A = "TTW" Then B = 38.1
            If A = "UUW" Then B = 35.6

            If A = "KKX" Then B = 86.3
            If A = "LLX" Then B = 76.6
            If A = "MMX" Then B = 68.6
            If A = "NNX" Then B = 61.95
            If A = "OOX" Then B = 56.3
            If A = "PPX" Then B = 52.1
            If A = "QQX" Then B = 47.85
            If A = "RRX" Then B = 44.2
            If A = "SSX" Then B = 40.95
            If A = "TTX" Then B = 38.1
            If A = "UUX" Then B = 35.6

            If A = "KKY" Then B = 86.3
            If A = "LLY" Then B = 76.6
            If A = "MMY" Then B = 68.65
            If A = "NNY" Then B = 61.95
            If A = "OOY" Then B = 56.35
            If A = "PPY" Then B = 52.1
            If A = "QQY" Then B = 47.9
            If A = "RRY" Then B = 44.2
            If A = "SSY" Then B = 41.0
            If A = "TTY" Then B = 38.15
            If A = "UUY" Then B = 35.65

            If A = "KKZ" Then B = 86.3
            If A = "LLZ" Then B = 76.6
            If A = "MMZ" Then B = 68.65
            If A = "NNZ" Then B = 62.0
            If A = "OOZ" Then B = 56.35
            If A = "PPZ" Then B = 52.15
            If A = "QQZ" Then B = 47.9
            If A = "RRZ" Then B = 44.25
            If A = "SSZ" Then B = 41.0
            If A = "TTZ" Then B = 38.2
            If A = "UUZ" Then B = 35.65


            ' The lowercase columns are separate keys from the uppercase ones only under binary
            ' string comparison, which is the Visual Basic default. Under Option Compare Text,
            ' "KKI" would also match the later "KKi" line, and that later assignment would win,
            ' returning 86.65 instead of 85.9.
            If A = "KKa" Then B = 86.35
            If A = "LLa" Then B = 76.65
            If A = "MMa" Then B = 68.65
            If A = "NNa" Then B = 62.0
            If A = "OOa" Then B = 56.4
            If A = "PPa" Then B = 52.15
            If A = "QQa" Then B = 47.95
            If A = "RRa" Then B = 44.25
            If A = "SSa" Then B = 41.05
            If A = "TTa" Then B = 38.2
            If A = "UUa" Then B = 35.7

            If A = "KKb" Then B = 86.35
            If A = "LLb" Then B = 76.65
            If A = "MMb" Then B = 68.7
            If A = "NNb" Then B = 62.05
            If A = "OOb" Then B = 56.4
            If A = "PPb" Then B = 52.2
            If A = "QQb" Then B = 47.95
            If A = "RRb" Then B = 44.3
            If A = "SSb" Then B = 41.1
            If A = "TTb" Then B = 38.25
            If A = "UUb" Then B = 35.75


            If A = "KKc" Then B = 86.35
            If A = "LLc" Then B = 76.7
            If A = "MMc" Then B = 68.7
            If A = "NNc" Then B = 62.05
            If A = "OOc" Then B = 56.45
            If A = "PPc" Then B = 52.25
            If A = "QQc" Then B = 48.0
            If A = "RRc" Then B = 44.35
            If A = "SSc" Then B = 41.15
            If A = "TTc" Then B = 38.3
            If A = "UUc" Then B = 35.8


            ' Around here the steps along a row start to exceed 0.05. Row U goes from 35.8 in
            ' column c to 35.9 in column d, and row O goes from 56.45 to 56.5.
            If A = "KKd" Then B = 86.4
            If A = "LLd" Then B = 76.7
            If A = "MMd" Then B = 68.75
            If A = "NNd" Then B = 62.1
            If A = "OOd" Then B = 56.5
            If A = "PPd" Then B = 52.3
            If A = "QQd" Then B = 48.05
            If A = "RRd" Then B = 44.4
            If A = "SSd" Then B = 41.2
            If A = "TTd" Then B = 38.35
            If A = "UUd" Then B = 35.9

            If A = "KKe" Then B = 86.45
            If A = "LLe" Then B = 76.75
            If A = "MMe" Then B = 68.8
            If A = "NNe" Then B = 62.15
            If A = "OOe" Then B = 56.5
            If A = "PPe" Then B = 52.35
            If A = "QQe" Then B = 48.1
            If A = "RRe" Then B = 44.45
            If A = "SSe" Then B = 41.25
            If A = "TTe" Then B = 38.45
            If A = "UUe" Then B = 35.95

            If A = "KKf" Then B = 86.45
            If A = "LLf" Then B = 76.8
            If A = "MMf" Then B = 68.85
            If A = "NNf" Then B = 62.2
            If A = "OOf" Then B = 56.6
            If A = "PPf" Then B = 52.4
            If A = "QQf" Then B = 48.2
            If A = "RRf" Then B = 44.55
            If A = "SSf" Then B = 41.35
            If A = "TTf" Then B = 38.55
            If A = "UUf" Then B = 36.05

            If A = "KKg" Then B = 86.5
            If A = "LLg" Then B = 76.85
            If A = "MMg" Then B = 68.9
            If A = "NNg" Then B = 62.25
            If A = "OOg" Then B = 56.65
            If A = "PPg" Then B = 52.45
            If A = "QQg" Then B = 48.25
            If A = "RRg" Then B = 44.6
            If A = "SSg" Then B = 41.45
            If A = "TTg" Then B = 38.65
            If A = "UUg" Then B = 36.15


            ' The steps keep widening. "UUg" is 36.15 and "UUh" is 36.3, a rise of 0.15, while row
            ' K rises 0.1, from 86.5 to 86.6.
            If A = "KKh" Then B = 86.6
            If A = "LLh" Then B = 76.9
            If A = "MMh" Then B = 68.95
            If A = "NNh" Then B = 62.35
            If A = "OOh" Then B = 56.75
            If A = "PPh" Then B = 52.55
            If A = "QQh" Then B = 48.35
            If A = "RRh" Then B = 44.7
            If A = "SSh" Then B = 41.55
            If A = "TTh" Then B = 38.75
            If A = "UUh" Then B = 36.3

            If A = "KKi" Then B = 86.65
            If A = "LLi" Then B = 77.0
            If A = "MMi" Then B = 69.05
            If A = "NNi" Then B = 62.4
            If A = "OOi" Then B = 56.8
            If A = "PPi" Then B = 52.65
            If A = "QQi" Then B = 48.45
            If A = "RRi" Then B = 44.85
            If A = "SSi" Then B = 41.65
            If A = "TTi" Then B = 38.9
            If A = "UUi" Then B = 36.45


            If A = "KKj" Then B = 86.75
            If A = "LLj" Then B = 77.05
            If A = "MMj" Then B = 69.15
            If A = "NNj" Then B = 62.5
            If A = "OOj" Then B = 56.95
            If A = "PPj" Then B = 52.75
            If A = "QQj" Then B = 48.6
            If A = "RRj" Then B = 44.95
            If A = "SSj" Then B = 41.8
            If A = "TTj" Then B = 39.05
            If A = "UUj" Then B = 36.6


            If A = "KKk" Then B = 86.8
            If A = "LLk" Then B = 77.15
            If A = "MMk" Then B = 69.25
            If A = "NNk" Then B = 62.65
            If A = "OOk" Then B = 57.05
            If A = "PPk" Then B = 52.9
            If A = "QQk" Then B = 48.75
            If A = "RRk" Then B = 45.1
            If A = "SSk" Then B = 41.95
            If A = "TTk" Then B = 39.2
            If A = "UUk" Then B = 36.8

            If A = "KKl" Then B = 86.95
            If A = "LLl" Then B = 77.3
            If A = "MMl" Then B = 69.35
            If A = "NNl" Then B = 62.75
            If A = "OOl" Then B = 57.2
            If A = "PPl" Then B = 53.05
            If A = "QQl" Then B = 48.9
            If A = "RRl" Then B = 45.3
            If A = "SSl" Then B = 42.15
            If A = "TTl" Then B = 39.4
            If A = "UUl" Then B = 37.0


            ' By column m, row K has reached 87.05 and row U 37.2. The top-to-bottom spread has
            ' narrowed to 49.85, compared with 50.75 in column I.
            If A = "KKm" Then B = 87.05
            If A = "LLm" Then B = 77.4
            If A = "MMm" Then B = 69.5
            If A = "NNm" Then B = 62.9
            If A = "OOm" Then B = 57.35
            If A = "PPm" Then B = 53.25
            If A = "QQm" Then B = 49.1
            If A = "RRm" Then B = 45.5
            If A = "SSm" Then B = 42.35
            If A = "TTm" Then B = 39.65
            If A = "UUm" Then B = 37.2


            If A = "KKn" Then B = 87.2
            If A = "LLn" Then B = 77.55
            If A = "MMn" Then B = 69.7
            If A = "NNn" Then B = 63.1
            If A = "OOn" Then B = 57.55
            If A = "PPn" Then B = 53.45
            If A = "QQn" Then B = 49.3
            If A = "RRn" Then B = 45.75
            If A = "SSn" Then B = 42.6
            If A = "TTn" Then B = 39.9
            If A = "UUn" Then B = 37.5


            If A = "KKo" Then B = 87.35
            If A = "LLo" Then B = 77.75
            If A = "MMo" Then B = 69.85
            If A = "NNo" Then B = 63.3
            If A = "OOo" Then B = 57.75
            If A = "PPo" Then B = 53.7
            If A = "QQo" Then B = 49.55
            If A = "RRo" Then B = 46.0
            If A = "SSo" Then B = 42.9
            If A = "TTo" Then B = 40.15
            If A = "UUo" Then B = 37.8

            ' The rises per column are now about 0.2 to 0.3 in every row. "KKo" to "KKp" goes from
            ' 87.35 to 87.55, and "UUo" to "UUp" goes from 37.8 to 38.1.
            If A = "KKp" Then B = 87.55
            If A = "LLp" Then B = 77.95
            If A = "MMp" Then B = 70.1
            If A = "NNp" Then B = 63.55
            If A = "OOp" Then B = 58.0
            If A = "PPp" Then B = 53.95
            If A = "QQp" Then B = 49.85
            If A = "RRp" Then B = 46.3
            If A = "SSp" Then B = 43.2
            If A = "TTp" Then B = 40.5
            If A = "UUp" Then B = 38.1

            If A = "KKq" Then B = 87.75
            If A = "LLq" Then B = 78.2
            If A = "MMq" Then B = 70.35
            If A = "NNq" Then B = 63.8
            If A = "OOq" Then B = 58.3
            If A = "PPq" Then B = 54.25
            If A = "QQq" Then B = 50.15
            If A = "RRq" Then B = 46.6
            If A = "SSq" Then B = 43.5
            If A = "TTq" Then B = 40.85
            If A = "UUq" Then B = 38.45


            If A = "KKr" Then B = 88.0
            If A = "LLr" Then B = 78.45
            If A = "MMr" Then B = 70.6
            If A = "NNr" Then B = 64.1
            If A = "OOr" Then B = 58.6
            If A = "PPr" Then B = 54.55
            If A = "QQr" Then B = 50.5
            If A = "RRr" Then B = 46.95
            If A = "SSr" Then B = 43.9
            If A = "TTr" Then B = 41.2
            If A = "UUr" Then B = 38.85

            If A = "KKs" Then B = 88.3
            If A = "LLs" Then B = 78.75
            If A = "MMs" Then B = 70.9
            If A = "NNs" Then B = 64.4
            If A = "OOs" Then B = 58.95
            If A = "PPs" Then B = 54.9
            If A = "QQs" Then B = 50.85
            If A = "RRs" Then B = 47.35
            If A = "SSs" Then B = 44.3
            If A = "TTs" Then B = 41.65
            If A = "UUs" Then B = 39.3


            ' In column t, the spread from row K to row U is 88.6 − 39.75 = 48.85. The lower rows
            ' keep climbing faster than the upper rows.
            If A = "KKt" Then B = 88.6
            If A = "LLt" Then B = 79.1
            If A = "MMt" Then B = 71.25
            If A = "NNt" Then B = 64.75
            If A = "OOt" Then B = 59.3
            If A = "PPt" Then B = 55.3
            If A = "QQt" Then B = 51.25
            If A = "RRt" Then B = 47.75
            If A = "SSt" Then B = 44.75
            If A = "TTt" Then B = 42.1
            If A = "UUt" Then B = 39.75


            If A = "KKu" Then B = 88.95
            If A = "LLu" Then B = 79.45
            If A = "MMu" Then B = 71.65
            If A = "NNu" Then B = 65.15
            If A = "OOu" Then B = 59.7
            If A = "PPu" Then B = 55.75
            If A = "QQu" Then B = 51.7
            If A = "RRu" Then B = 48.25
            If A = "SSu" Then B = 45.2
            If A = "TTu" Then B = 42.6
            If A = "UUu" Then B = 40.25

            If A = "KKv" Then B = 89.35
            If A = "LLv" Then B = 79.85
            If A = "MMv" Then B = 72.05
            If A = "NNv" Then B = 65.6
            If A = "OOv" Then B = 60.15
            If A = "PPv" Then B = 56.2
            If A = "QQv" Then B = 52.2
            If A = "RRv" Then B = 48.75
            If A = "SSv" Then B = 45.7
            If A = "TTv" Then B = 43.1
            If A = "UUv" Then B = 40.8

            If A = "KKw" Then B = 89.75
            If A = "LLw" Then B = 80.25
            If A = "MMw" Then B = 72.5
            If A = "NNw" Then B = 66.05
            If A = "OOw" Then B = 60.65
            If A = "PPw" Then B = 56.7
            If A = "QQw" Then B = 52.7
            If A = "RRw" Then B = 49.25
            If A = "SSw" Then B = 46.3
            If A = "TTw" Then B = 43.7
            If A = "UUw" Then B = 41.4


            ' Row U now moves fastest. "UUw" is 41.4 and "UUx" is 42.05, a rise of 0.65, while row
            ' K rises 0.45, from 89.75 to 90.2.
            If A = "KKx" Then B = 90.2
            If A = "LLx" Then B = 80.7
            If A = "MMx" Then B = 73.0
            If A = "NNx" Then B = 66.55
            If A = "OOx" Then B = 61.15
            If A = "PPx" Then B = 57.25
            If A = "QQx" Then B = 53.25
            If A = "RRx" Then B = 49.85
            If A = "SSx" Then B = 46.85
            If A = "TTx" Then B = 44.3
            If A = "UUx" Then B = 42.05

            If A = "KKy" Then B = 90.65
            If A = "LLy" Then B = 81.2
            If A = "MMy" Then B = 73.5
            If A = "NNy" Then B = 67.05
            If A = "OOy" Then B = 61.7
            If A = "PPy" Then B = 57.8
            If A = "QQy" Then B = 53.85
            If A = "RRy" Then B = 50.45
            If A = "SSy" Then B = 47.5
            If A = "TTy" Then B = 44.95
            If A = "UUy" Then B = 42.7


            ' From this column on, the grid loses rows at the bottom. There is no "UUz" line, so
            ' "UUz" assigns nothing, and the function returns whatever B held before this call.
            If A = "KKz" Then B = 91.15
            If A = "LLz" Then B = 81.7
            If A = "MMz" Then B = 74.0
            If A = "NNz" Then B = 67.6
            If A = "OOz" Then B = 62.25
            If A = "PPz" Then B = 58.4
            If A = "QQz" Then B = 54.45
            If A = "RRz" Then B = 51.1
            If A = "SSz" Then B = 48.15
            If A = "TTz" Then B = 45.65

            ' The key characters from here to the end are non-ASCII. A caller must pass the
            ' identical Unicode characters; a look-alike letter or a base letter followed by a
            ' separate combining accent will not be equal under binary comparison. This column
            ' stops at row S, so "TTž" and "UUž" are not matched.
            If A = "KKž" Then B = 91.65
            If A = "LLž" Then B = 82.25
            If A = "MMž" Then B = 74.55
            If A = "NNž" Then B = 68.2
            If A = "OOž" Then B = 62.85
            If A = "PPž" Then B = 59.05
            If A = "QQž" Then B = 55.15
            If A = "RRž" Then B = 51.75
            If A = "SSž" Then B = 48.85


            ' This column stops at row R, so only eight keys match here. Row K climbs from 91.65
            ' in the column before to 92.2.
            If A = "KKŸ" Then B = 92.2
            If A = "LLŸ" Then B = 82.8
            If A = "MMŸ" Then B = 75.15
            If A = "NNŸ" Then B = 68.8
            If A = "OOŸ" Then B = 63.5
            If A = "PPŸ" Then B = 59.7
            If A = "QQŸ" Then B = 55.85
            If A = "RRŸ" Then B = 52.5


            ' This column stops at row Q, so only seven keys match. "QQÀ" returns 56.55.
            If A = "KKÀ" Then B = 92.75
            If A = "LLÀ" Then B = 83.4
            If A = "MMÀ" Then B = 75.75
            If A = "NNÀ" Then B = 69.45
            If A = "OOÀ" Then B = 64.15
            If A = "PPÀ" Then B = 60.45
            If A = "QQÀ" Then B = 56.55


            If A = "KKÁ" Then B = 93.35
            If A = "LLÁ" Then B = 84.0
            If A = "MMÁ" Then B = 76.4
            If A = "NNÁ" Then B = 70.1
            If A = "OOÁ" Then B = 64.85
            If A = "PPÁ" Then B = 61.2

            ' Returns the last value written to B. When no key matched in this call, no line above
            ' changed B, so the result is whatever B held on entry.
            Return B

        End Function

    End Class
End Module
