' Plan178 turns a three-character code into a Double by testing the code against a long run of
' literal strings and returning the value tied to the one that matches. The codes fall into nine
' blocks keyed by their first two characters. Inside each block the third character steps through
' uppercase letters, then lowercase letters, then, in the K and P blocks, a few accented
' characters. Within a block the value either stays flat or rises in a few small steps near the
' end. The only value the method writes is B, and no setup or call order is needed before using
' it.
Partial Module TPrates
    Partial Class TPRateTables

        ''' <summary>
        ''' Every If line runs in turn with no early exit, so the last line whose literal equals A
        ''' decides B. No literal repeats, so under the default case-sensitive Option Compare Binary
        ''' at most one line assigns. Under Option Compare Text, pairs such as KKZ and KKz would
        ''' both match one input, and the later line's value, 111.8, would win. A Nothing argument
        ''' equals none of these literals. When no line matches, this method assigns nothing to B
        ''' and the return is whatever B already held.
        ''' </summary>
        Public Shared Function Plan178(ByVal A As String) As Double


            If A = "KBI" Then B = 756
            If A = "KBJ" Then B = 756
            If A = "KBK" Then B = 756
            If A = "KBL" Then B = 756
            If A = "KBM" Then B = 756
            If A = "KBN" Then B = 756
            If A = "KBO" Then B = 756
            If A = "KBP" Then B = 756
            If A = "KBQ" Then B = 756
            If A = "KBR" Then B = 756
            If A = "KBS" Then B = 756
            If A = "KBT" Then B = 756
            If A = "KBU" Then B = 756
            If A = "KBV" Then B = 756
            If A = "KBW" Then B = 756
            If A = "KBX" Then B = 756
            If A = "KBY" Then B = 756
            If A = "KBZ" Then B = 756
            If A = "KBa" Then B = 756
            If A = "KBb" Then B = 756
            If A = "KBc" Then B = 756
            If A = "KBd" Then B = 756
            If A = "KBe" Then B = 756
            If A = "KBf" Then B = 756
            If A = "KBg" Then B = 756
            If A = "KBh" Then B = 756
            If A = "KBi" Then B = 756
            If A = "KBj" Then B = 756
            If A = "KBk" Then B = 756
            If A = "KBl" Then B = 756
            If A = "KBm" Then B = 756
            If A = "KBn" Then B = 756
            If A = "KBo" Then B = 756
            If A = "KBp" Then B = 756
            If A = "KBq" Then B = 756
            If A = "KBr" Then B = 756
            If A = "KBs" Then B = 756
            If A = "KBt" Then B = 756
            If A = "KBu" Then B = 756
            If A = "KBv" Then B = 756
            If A = "KBw" Then B = 756
            If A = "KBx" Then B = 756
            If A = "KBy" Then B = 756
            If A = "KBz" Then B = 756
            ' The accented third characters continue the sequence after lowercase z and are
            ' matched as exact characters. An input with a plain A in place of À, for example,
            ' falls through every KB line.
            If A = "KBž" Then B = 756
            If A = "KBŸ" Then B = 756
            If A = "KBÀ" Then B = 756
            If A = "KBÁ" Then B = 756
            If A = "KBÂ" Then B = 756
            If A = "KBÃ" Then B = 756
            If A = "KBÄ" Then B = 756
            If A = "KBÅ" Then B = 756
            If A = "KBÇ" Then B = 756

            If A = "KGI" Then B = 158.35
            If A = "KGJ" Then B = 158.35
            If A = "KGK" Then B = 158.35
            If A = "KGL" Then B = 158.35
            If A = "KGM" Then B = 158.35
            If A = "KGN" Then B = 158.35
            If A = "KGO" Then B = 158.35
            If A = "KGP" Then B = 158.35
            If A = "KGQ" Then B = 158.35
            If A = "KGR" Then B = 158.35
            If A = "KGS" Then B = 158.35
            If A = "KGT" Then B = 158.35
            If A = "KGU" Then B = 158.35
            If A = "KGV" Then B = 158.35
            If A = "KGW" Then B = 158.35
            If A = "KGX" Then B = 158.35
            If A = "KGY" Then B = 158.35
            If A = "KGZ" Then B = 158.35
            If A = "KGa" Then B = 158.35
            If A = "KGb" Then B = 158.35
            If A = "KGc" Then B = 158.35
            If A = "KGd" Then B = 158.35
            If A = "KGe" Then B = 158.35
            If A = "KGf" Then B = 158.35
            If A = "KGg" Then B = 158.35
            If A = "KGh" Then B = 158.35
            If A = "KGi" Then B = 158.35
            If A = "KGj" Then B = 158.35
            If A = "KGk" Then B = 158.35
            If A = "KGl" Then B = 158.35
            If A = "KGm" Then B = 158.35
            If A = "KGn" Then B = 158.35
            If A = "KGo" Then B = 158.35
            If A = "KGp" Then B = 158.35
            If A = "KGq" Then B = 158.35
            If A = "KGr" Then B = 158.35
            If A = "KGs" Then B = 158.35
            If A = "KGt" Then B = 158.35
            If A = "KGu" Then B = 158.35
            If A = "KGv" Then B = 158.35
            If A = "KGw" Then B = 158.35
            If A = "KGx" Then B = 158.35
            If A = "KGy" Then B = 158.35
            If A = "KGz" Then B = 158.35
            If A = "KGž" Then B = 158.35
            If A = "KGŸ" Then B = 158.35
            If A = "KGÀ" Then B = 158.35
            If A = "KGÁ" Then B = 158.35
            ' From Â onward KG steps up to 162.1, a rise of 3.75. KGÁ gives 158.35 while the next
            ' code, KGÂ, gives 162.1.
            If A = "KGÂ" Then B = 162.1
            If A = "KGÃ" Then B = 162.1
            If A = "KGÄ" Then B = 162.1
            If A = "KGÅ" Then B = 162.1
            If A = "KGÇ" Then B = 162.1

            If A = "KKI" Then B = 109.1
            If A = "KKJ" Then B = 109.1
            If A = "KKK" Then B = 109.1
            If A = "KKL" Then B = 109.1
            If A = "KKM" Then B = 109.1
            If A = "KKN" Then B = 109.1
            If A = "KKO" Then B = 109.1
            If A = "KKP" Then B = 109.1
            If A = "KKQ" Then B = 109.1
            If A = "KKR" Then B = 109.1
            If A = "KKS" Then B = 109.1
            If A = "KKT" Then B = 109.1
            If A = "KKU" Then B = 109.1
            If A = "KKV" Then B = 109.1
            If A = "KKW" Then B = 109.1
            If A = "KKX" Then B = 109.1
            If A = "KKY" Then B = 109.1
            If A = "KKZ" Then B = 109.1
            If A = "KKa" Then B = 109.1
            If A = "KKb" Then B = 109.1
            If A = "KKc" Then B = 109.1
            If A = "KKd" Then B = 109.1
            If A = "KKe" Then B = 109.1
            If A = "KKf" Then B = 109.1
            If A = "KKg" Then B = 109.1
            If A = "KKh" Then B = 109.1
            If A = "KKi" Then B = 109.1
            If A = "KKj" Then B = 109.1
            If A = "KKk" Then B = 109.1
            If A = "KKl" Then B = 109.1
            If A = "KKm" Then B = 109.1
            If A = "KKn" Then B = 109.1
            If A = "KKo" Then B = 109.1
            If A = "KKp" Then B = 109.1
            If A = "KKq" Then B = 109.1
            If A = "KKr" Then B = 109.1
            If A = "KKs" Then B = 109.1
            If A = "KKt" Then B = 109.1
            If A = "KKu" Then B = 109.1
            If A = "KKv" Then B = 109.1
            If A = "KKw" Then B = 109.1
            If A = "KKx" Then B = 109.1
            If A = "KKy" Then B = 109.1
            ' The first KK step falls at lowercase z rather than at an accented character. KKy
            ' gives 109.1 and KKz gives 111.8, a rise of 2.7.
            If A = "KKz" Then B = 111.8
            If A = "KKž" Then B = 111.8
            If A = "KKŸ" Then B = 111.8
            If A = "KKÀ" Then B = 111.8
            If A = "KKÁ" Then B = 111.8
            ' The second step, from 111.8 to 116.6, adds 4.8 and sits on the same Â boundary as
            ' the KG step.
            If A = "KKÂ" Then B = 116.6
            If A = "KKÃ" Then B = 116.6
            If A = "KKÄ" Then B = 116.6
            If A = "KKÅ" Then B = 116.6
            If A = "KKÇ" Then B = 116.6

            If A = "PBD" Then B = 644
            If A = "PBE" Then B = 644
            If A = "PBF" Then B = 644
            If A = "PBG" Then B = 644
            If A = "PBH" Then B = 644
            If A = "PBI" Then B = 644
            If A = "PBJ" Then B = 644
            If A = "PBK" Then B = 644
            If A = "PBL" Then B = 644
            If A = "PBM" Then B = 644
            If A = "PBN" Then B = 644
            If A = "PBO" Then B = 644
            If A = "PBP" Then B = 644
            If A = "PBQ" Then B = 644
            If A = "PBR" Then B = 644
            If A = "PBS" Then B = 644
            If A = "PBT" Then B = 644
            If A = "PBU" Then B = 644
            If A = "PBV" Then B = 644
            If A = "PBW" Then B = 644
            If A = "PBX" Then B = 644
            If A = "PBY" Then B = 644
            If A = "PBZ" Then B = 644
            If A = "PBa" Then B = 644
            If A = "PBb" Then B = 644
            If A = "PBc" Then B = 644
            If A = "PBd" Then B = 644
            If A = "PBe" Then B = 644
            If A = "PBf" Then B = 644
            If A = "PBg" Then B = 644
            If A = "PBh" Then B = 644
            If A = "PBi" Then B = 644
            If A = "PBj" Then B = 644
            If A = "PBk" Then B = 644
            If A = "PBl" Then B = 644
            If A = "PBm" Then B = 644
            If A = "PBn" Then B = 644
            If A = "PBo" Then B = 644
            If A = "PBp" Then B = 644
            If A = "PBq" Then B = 644
            If A = "PBr" Then B = 644
            If A = "PBs" Then B = 644
            If A = "PBt" Then B = 644
            If A = "PBu" Then B = 644
            If A = "PBv" Then B = 644
            If A = "PBw" Then B = 644
            If A = "PBx" Then B = 644
            If A = "PBy" Then B = 644
            If A = "PBz" Then B = 644
            If A = "PBž" Then B = 644
            If A = "PBŸ" Then B = 644
            If A = "PBÀ" Then B = 644
            If A = "PBÁ" Then B = 644

            ' PG holds 134.8 from D through lowercase y. It then rises by 3.9 to 138.7 from z to
            ' Á, the same z boundary as the first KK step.
            If A = "PGD" Then B = 134.8
            If A = "PGE" Then B = 134.8
            If A = "PGF" Then B = 134.8
            If A = "PGG" Then B = 134.8
            If A = "PGH" Then B = 134.8
            If A = "PGI" Then B = 134.8
            If A = "PGJ" Then B = 134.8
            If A = "PGK" Then B = 134.8
            If A = "PGL" Then B = 134.8
            If A = "PGM" Then B = 134.8
            If A = "PGN" Then B = 134.8
            If A = "PGO" Then B = 134.8
            If A = "PGP" Then B = 134.8
            If A = "PGQ" Then B = 134.8
            If A = "PGR" Then B = 134.8
            If A = "PGS" Then B = 134.8
            If A = "PGT" Then B = 134.8
            If A = "PGU" Then B = 134.8
            If A = "PGV" Then B = 134.8
            If A = "PGW" Then B = 134.8
            If A = "PGX" Then B = 134.8
            If A = "PGY" Then B = 134.8
            If A = "PGZ" Then B = 134.8
            If A = "PGa" Then B = 134.8
            If A = "PGb" Then B = 134.8
            If A = "PGc" Then B = 134.8
            If A = "PGd" Then B = 134.8
            If A = "PGe" Then B = 134.8
            If A = "PGf" Then B = 134.8
            If A = "PGg" Then B = 134.8
            If A = "PGh" Then B = 134.8
            If A = "PGi" Then B = 134.8
            If A = "PGj" Then B = 134.8
            If A = "PGk" Then B = 134.8
            If A = "PGl" Then B = 134.8
            If A = "PGm" Then B = 134.8
            If A = "PGn" Then B = 134.8
            If A = "PGo" Then B = 134.8
            If A = "PGp" Then B = 134.8
            If A = "PGq" Then B = 134.8
            If A = "PGr" Then B = 134.8
            If A = "PGs" Then B = 134.8
            If A = "PGt" Then B = 134.8
            If A = "PGu" Then B = 134.8
            If A = "PGv" Then B = 134.8
            If A = "PGw" Then B = 134.8
            If A = "PGx" Then B = 134.8
            If A = "PGy" Then B = 134.8
            If A = "PGz" Then B = 138.7
            If A = "PGž" Then B = 138.7
            If A = "PGŸ" Then B = 138.7
            If A = "PGÀ" Then B = 138.7
            If A = "PGÁ" Then B = 138.7

            ' PP has three tiers: 71.4 from D through t, 73.8 for u to y, and 77.9 for z to Á. The
            ' last two tiers are five codes each.
            If A = "PPD" Then B = 71.4
            If A = "PPE" Then B = 71.4
            If A = "PPF" Then B = 71.4
            If A = "PPG" Then B = 71.4
            If A = "PPH" Then B = 71.4
            If A = "PPI" Then B = 71.4
            If A = "PPJ" Then B = 71.4
            If A = "PPK" Then B = 71.4
            If A = "PPL" Then B = 71.4
            If A = "PPM" Then B = 71.4
            If A = "PPN" Then B = 71.4
            If A = "PPO" Then B = 71.4
            If A = "PPP" Then B = 71.4
            If A = "PPQ" Then B = 71.4
            If A = "PPR" Then B = 71.4
            If A = "PPS" Then B = 71.4
            If A = "PPT" Then B = 71.4
            If A = "PPU" Then B = 71.4
            If A = "PPV" Then B = 71.4
            If A = "PPW" Then B = 71.4
            If A = "PPX" Then B = 71.4
            If A = "PPY" Then B = 71.4
            If A = "PPZ" Then B = 71.4
            If A = "PPa" Then B = 71.4
            If A = "PPb" Then B = 71.4
            If A = "PPc" Then B = 71.4
            If A = "PPd" Then B = 71.4
            If A = "PPe" Then B = 71.4
            If A = "PPf" Then B = 71.4
            If A = "PPg" Then B = 71.4
            If A = "PPh" Then B = 71.4
            If A = "PPi" Then B = 71.4
            If A = "PPj" Then B = 71.4
            If A = "PPk" Then B = 71.4
            If A = "PPl" Then B = 71.4
            If A = "PPm" Then B = 71.4
            If A = "PPn" Then B = 71.4
            If A = "PPo" Then B = 71.4
            If A = "PPp" Then B = 71.4
            If A = "PPq" Then B = 71.4
            If A = "PPr" Then B = 71.4
            If A = "PPs" Then B = 71.4
            If A = "PPt" Then B = 71.4
            ' The u boundary sits five codes before z, so PPt gives 71.4 and PPu gives 73.8, a
            ' step of 2.4.
            If A = "PPu" Then B = 73.8
            If A = "PPv" Then B = 73.8
            If A = "PPw" Then B = 73.8
            If A = "PPx" Then B = 73.8
            If A = "PPy" Then B = 73.8
            ' The final PP tier adds 4.1 over the middle tier, giving 77.9 for the last five P
            ' codes.
            If A = "PPz" Then B = 77.9
            If A = "PPž" Then B = 77.9
            If A = "PPŸ" Then B = 77.9
            If A = "PPÀ" Then B = 77.9
            If A = "PPÁ" Then B = 77.9

            ' The U blocks start at A and end at lowercase y, 51 codes each, with no accented
            ' codes. UB holds 548 from A through u, then changes code by code.
            If A = "UBA" Then B = 548
            If A = "UBB" Then B = 548
            If A = "UBC" Then B = 548
            If A = "UBD" Then B = 548
            If A = "UBE" Then B = 548
            If A = "UBF" Then B = 548
            If A = "UBG" Then B = 548
            If A = "UBH" Then B = 548
            If A = "UBI" Then B = 548
            If A = "UBJ" Then B = 548
            If A = "UBK" Then B = 548
            If A = "UBL" Then B = 548
            If A = "UBM" Then B = 548
            If A = "UBN" Then B = 548
            If A = "UBO" Then B = 548
            If A = "UBP" Then B = 548
            If A = "UBQ" Then B = 548
            If A = "UBR" Then B = 548
            If A = "UBS" Then B = 548
            If A = "UBT" Then B = 548
            If A = "UBU" Then B = 548
            If A = "UBV" Then B = 548
            If A = "UBW" Then B = 548
            If A = "UBX" Then B = 548
            If A = "UBY" Then B = 548
            If A = "UBZ" Then B = 548
            If A = "UBa" Then B = 548
            If A = "UBb" Then B = 548
            If A = "UBc" Then B = 548
            If A = "UBd" Then B = 548
            If A = "UBe" Then B = 548
            If A = "UBf" Then B = 548
            If A = "UBg" Then B = 548
            If A = "UBh" Then B = 548
            If A = "UBi" Then B = 548
            If A = "UBj" Then B = 548
            If A = "UBk" Then B = 548
            If A = "UBl" Then B = 548
            If A = "UBm" Then B = 548
            If A = "UBn" Then B = 548
            If A = "UBo" Then B = 548
            If A = "UBp" Then B = 548
            If A = "UBq" Then B = 548
            If A = "UBr" Then B = 548
            If A = "UBs" Then B = 548
            If A = "UBt" Then B = 548
            If A = "UBu" Then B = 548
            ' The UB tail runs 549, 552, 555, 558: UBv is 1 above the flat 548, and each later
            ' code adds 3. UBy therefore gives 558, while a code past y, such as UBz, matches no
            ' line.
            If A = "UBv" Then B = 549
            If A = "UBw" Then B = 552
            If A = "UBx" Then B = 555
            If A = "UBy" Then B = 558

            ' UG holds 115.2 from A through lowercase t, the first 46 of its 51 codes.
            If A = "UGA" Then B = 115.2
            If A = "UGB" Then B = 115.2
            If A = "UGC" Then B = 115.2
            If A = "UGD" Then B = 115.2
            If A = "UGE" Then B = 115.2
            If A = "UGF" Then B = 115.2
            If A = "UGG" Then B = 115.2
            If A = "UGH" Then B = 115.2
            If A = "UGI" Then B = 115.2
            If A = "UGJ" Then B = 115.2
            If A = "UGK" Then B = 115.2
            If A = "UGL" Then B = 115.2
            If A = "UGM" Then B = 115.2
            If A = "UGN" Then B = 115.2
            If A = "UGO" Then B = 115.2
            If A = "UGP" Then B = 115.2
            If A = "UGQ" Then B = 115.2
            If A = "UGR" Then B = 115.2
            If A = "UGS" Then B = 115.2
            If A = "UGT" Then B = 115.2
            If A = "UGU" Then B = 115.2
            If A = "UGV" Then B = 115.2
            If A = "UGW" Then B = 115.2
            If A = "UGX" Then B = 115.2
            If A = "UGY" Then B = 115.2
            If A = "UGZ" Then B = 115.2
            If A = "UGa" Then B = 115.2
            If A = "UGb" Then B = 115.2
            If A = "UGc" Then B = 115.2
            If A = "UGd" Then B = 115.2
            If A = "UGe" Then B = 115.2
            If A = "UGf" Then B = 115.2
            If A = "UGg" Then B = 115.2
            If A = "UGh" Then B = 115.2
            If A = "UGi" Then B = 115.2
            If A = "UGj" Then B = 115.2
            If A = "UGk" Then B = 115.2
            If A = "UGl" Then B = 115.2
            If A = "UGm" Then B = 115.2
            If A = "UGn" Then B = 115.2
            If A = "UGo" Then B = 115.2
            If A = "UGp" Then B = 115.2
            If A = "UGq" Then B = 115.2
            If A = "UGr" Then B = 115.2
            If A = "UGs" Then B = 115.2
            If A = "UGt" Then B = 115.2
            ' The last five UG codes, u through y, give 119.2, which is 4.0 above the flat value.
            ' UGt gives 115.2 and UGu gives 119.2.
            If A = "UGu" Then B = 119.2
            If A = "UGv" Then B = 119.2
            If A = "UGw" Then B = 119.2
            If A = "UGx" Then B = 119.2
            If A = "UGy" Then B = 119.2

            ' UU has a three-tier layout like PP's, but its boundaries fall earlier in the
            ' alphabet: 51.5 from A through o, 53.4 for p to t, and 56.6 for u to y.
            If A = "UUA" Then B = 51.5
            If A = "UUB" Then B = 51.5
            If A = "UUC" Then B = 51.5
            If A = "UUD" Then B = 51.5
            If A = "UUE" Then B = 51.5
            If A = "UUF" Then B = 51.5
            If A = "UUG" Then B = 51.5
            If A = "UUH" Then B = 51.5
            If A = "UUI" Then B = 51.5
            If A = "UUJ" Then B = 51.5
            If A = "UUK" Then B = 51.5
            If A = "UUL" Then B = 51.5
            If A = "UUM" Then B = 51.5
            If A = "UUN" Then B = 51.5
            If A = "UUO" Then B = 51.5
            If A = "UUP" Then B = 51.5
            If A = "UUQ" Then B = 51.5
            If A = "UUR" Then B = 51.5
            If A = "UUS" Then B = 51.5
            If A = "UUT" Then B = 51.5
            If A = "UUU" Then B = 51.5
            If A = "UUV" Then B = 51.5
            If A = "UUW" Then B = 51.5
            If A = "UUX" Then B = 51.5
            If A = "UUY" Then B = 51.5
            If A = "UUZ" Then B = 51.5
            If A = "UUa" Then B = 51.5
            If A = "UUb" Then B = 51.5
            If A = "UUc" Then B = 51.5
            If A = "UUd" Then B = 51.5
            If A = "UUe" Then B = 51.5
            If A = "UUf" Then B = 51.5
            If A = "UUg" Then B = 51.5
            If A = "UUh" Then B = 51.5
            If A = "UUi" Then B = 51.5
            If A = "UUj" Then B = 51.5
            If A = "UUk" Then B = 51.5
            If A = "UUl" Then B = 51.5
            If A = "UUm" Then B = 51.5
            If A = "UUn" Then B = 51.5
            If A = "UUo" Then B = 51.5
            ' The first UU step lands at p: UUo gives 51.5 and UUp gives 53.4, a rise of 1.9.
            If A = "UUp" Then B = 53.4
            If A = "UUq" Then B = 53.4
            If A = "UUr" Then B = 53.4
            If A = "UUs" Then B = 53.4
            If A = "UUt" Then B = 53.4
            ' The last UU step adds 3.2, so UUy, the final code tested in the method, gives 56.6.
            If A = "UUu" Then B = 56.6
            If A = "UUv" Then B = 56.6
            If A = "UUw" Then B = 56.6
            If A = "UUx" Then B = 56.6
            If A = "UUy" Then B = 56.6

            ' B is handed back as the function's Double result, so a whole-number entry such as
            ' 756 or 548 comes back as 756.0 or 548.0. When none of the lines above matched A, the
            ' result is only what B held beforehand.
            Return B
        End Function


    End Class
End Module
