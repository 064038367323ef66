' Maps a three-character key to a Double by comparing it with fixed literal keys and returning the
' value left in B. The keys fall into four blocks, told apart by their middle character (P, U, Z,
' e). Within each block the value stays flat for the earlier keys and then climbs toward the
' block's last key. B is not declared in Plan845, so its value outlives each call and is shared
' with any other code in CTPRateTables that uses it.
Partial Module CTPrate

    Partial Class CTPRateTables
        ''' <summary>
        ''' Every If is tested in turn with no early exit, so a call does the same number of
        ''' comparisons for any key. The keys are all distinct, so at most one assignment fires per
        ''' call. When A matches none of them, B is left untouched and the value it already held is
        ''' what gets returned.
        ''' </summary>
        Public Shared Function Plan845(ByVal A As String) As Double
            ' P block: keys from éPP through yPy all give 80.3.
            If A = "éPP" Then
                B = 80.3
            End If
            If A = "èPQ" Then B = 80.3
            If A = "åPR" Then B = 80.3
            If A = "äPS" Then B = 80.3
            If A = "ãPT" Then B = 80.3
            If A = "âPU" Then B = 80.3
            If A = "áPV" Then B = 80.3
            If A = "àPW" Then B = 80.3
            If A = "ÜPX" Then B = 80.3
            If A = "ÛPY" Then B = 80.3
            If A = "ÚPZ" Then B = 80.3
            If A = "ÙPa" Then B = 80.3
            If A = "ÖPb" Then B = 80.3
            If A = "ÕPc" Then B = 80.3
            If A = "ÔPd" Then B = 80.3
            If A = "ÓPe" Then B = 80.3
            If A = "ÒPf" Then B = 80.3
            If A = "ÏPg" Then B = 80.3
            If A = "ÎPh" Then B = 80.3
            If A = "ÍPi" Then B = 80.3
            If A = "ÌPj" Then B = 80.3
            If A = "ËPk" Then B = 80.3
            If A = "ÊPl" Then B = 80.3
            If A = "ÉPm" Then B = 80.3
            If A = "ÈPn" Then B = 80.3
            If A = "ÇPo" Then B = 80.3
            If A = "ÅPp" Then B = 80.3
            If A = "ÄPq" Then B = 80.3
            If A = "ÃPr" Then B = 80.3
            If A = "ÂPs" Then B = 80.3
            If A = "ÁPt" Then B = 80.3
            If A = "ÀPu" Then B = 80.3
            If A = "ŸPv" Then B = 80.3
            If A = "žPw" Then B = 80.3
            If A = "zPx" Then B = 80.3
            If A = "yPy" Then B = 80.3
            ' The last five P keys rise in widening steps of 0.3, 0.45, 0.45, 0.5 and 0.6. For
            ' example, A = "xPz" sets B to 80.6, and "tPÁ" sets it to 82.6.
            If A = "xPz" Then B = 80.6
            If A = "wPž" Then B = 81.05
            If A = "vPŸ" Then B = 81.5
            If A = "uPÀ" Then B = 82
            If A = "tPÁ" Then B = 82.6


            ' U block: flat at 54.55 through ÉUm, then climbing from 54.6 to 58.9.
            If A = "îUK" Then B = 54.55
            If A = "íUL" Then B = 54.55
            If A = "ìUM" Then B = 54.55
            If A = "ëUN" Then B = 54.55
            If A = "êUO" Then B = 54.55
            If A = "éUP" Then B = 54.55
            If A = "èUQ" Then B = 54.55
            If A = "åUR" Then B = 54.55
            If A = "äUS" Then B = 54.55
            If A = "ãUT" Then B = 54.55
            If A = "âUU" Then B = 54.55
            If A = "áUV" Then B = 54.55
            If A = "àUW" Then B = 54.55
            If A = "ÜUX" Then B = 54.55
            If A = "ÛUY" Then B = 54.55
            If A = "ÚUZ" Then B = 54.55
            If A = "ÙUa" Then B = 54.55
            If A = "ÖUb" Then B = 54.55
            If A = "ÕUc" Then B = 54.55
            If A = "ÔUd" Then B = 54.55
            If A = "ÓUe" Then B = 54.55
            If A = "ÒUf" Then B = 54.55
            If A = "ÏUg" Then B = 54.55
            If A = "ÎUh" Then B = 54.55
            If A = "ÍUi" Then B = 54.55
            If A = "ÌUj" Then B = 54.55
            If A = "ËUk" Then B = 54.55
            If A = "ÊUl" Then B = 54.55
            If A = "ÉUm" Then B = 54.55
            ' From here the U increments widen from 0.05 up to 0.6, the step between zUx (58.3)
            ' and yUy (58.9).
            If A = "ÈUn" Then B = 54.6
            If A = "ÇUo" Then B = 54.8
            If A = "ÅUp" Then B = 55.05
            If A = "ÄUq" Then B = 55.3
            If A = "ÃUr" Then B = 55.6
            If A = "ÂUs" Then B = 55.95
            If A = "ÁUt" Then B = 56.35
            If A = "ÀUu" Then B = 56.8
            If A = "ŸUv" Then B = 57.25
            If A = "žUw" Then B = 57.75
            If A = "zUx" Then B = 58.3
            If A = "yUy" Then B = 58.9

            ' Z block: starts at 39.85 and creeps up in 0.05 steps, with several keys sharing each
            ' value.
            If A = "õZF" Then B = 39.85
            If A = "ôZG" Then B = 39.85
            If A = "óZH" Then B = 39.85
            If A = "òZI" Then B = 39.9
            If A = "ïZJ" Then B = 39.9
            If A = "îZK" Then B = 39.9
            If A = "íZL" Then B = 39.9
            If A = "ìZM" Then B = 39.9
            If A = "ëZN" Then B = 39.9
            If A = "êZO" Then B = 39.9
            If A = "éZP" Then B = 39.9
            If A = "èZQ" Then B = 39.95
            If A = "åZR" Then B = 39.95
            If A = "äZS" Then B = 39.95
            If A = "ãZT" Then B = 39.95
            If A = "âZU" Then B = 39.95
            If A = "áZV" Then B = 39.95
            If A = "àZW" Then B = 39.95
            If A = "ÜZX" Then B = 39.95
            If A = "ÛZY" Then B = 39.95
            If A = "ÚZZ" Then B = 39.95
            If A = "ÙZa" Then B = 40
            If A = "ÖZb" Then B = 40
            ' The Z steps grow from 0.05 to 0.55, ending at 44.6 for ÁZt, the highest value in
            ' this block.
            If A = "ÕZc" Then B = 40.05
            If A = "ÔZd" Then B = 40.15
            If A = "ÓZe" Then B = 40.2
            If A = "ÒZf" Then B = 40.3
            If A = "ÏZg" Then B = 40.45
            If A = "ÎZh" Then B = 40.55
            If A = "ÍZi" Then B = 40.75
            If A = "ÌZj" Then B = 40.9
            If A = "ËZk" Then B = 41.15
            If A = "ÊZl" Then B = 41.35
            If A = "ÉZm" Then B = 41.65
            If A = "ÈZn" Then B = 41.95
            If A = "ÇZo" Then B = 42.3
            If A = "ÅZp" Then B = 42.65
            If A = "ÄZq" Then B = 43.05
            If A = "ÃZr" Then B = 43.55
            If A = "ÂZs" Then B = 44.05
            If A = "ÁZt" Then B = 44.6

            ' e block holds the lowest values: 31.15 for each of the first 21 keys, üeA through
            ' âeU.
            If A = "üeA" Then B = 31.15
            If A = "ûeB" Then B = 31.15
            If A = "úeC" Then B = 31.15
            If A = "ùeD" Then B = 31.15
            If A = "öeE" Then B = 31.15
            If A = "õeF" Then B = 31.15
            If A = "ôeG" Then B = 31.15
            If A = "óeH" Then B = 31.15
            If A = "òeI" Then B = 31.15
            If A = "ïeJ" Then B = 31.15
            If A = "îeK" Then B = 31.15
            If A = "íeL" Then B = 31.15
            If A = "ìeM" Then B = 31.15
            If A = "ëeN" Then B = 31.15
            If A = "êeO" Then B = 31.15
            If A = "éeP" Then B = 31.15
            If A = "èeQ" Then B = 31.15
            If A = "åeR" Then B = 31.15
            If A = "äeS" Then B = 31.15
            If A = "ãeT" Then B = 31.15
            If A = "âeU" Then B = 31.15
            ' From áeV the e values rise steadily, for example 31.2, 31.25, 31.3, reaching 35.1 at
            ' Çeo.
            If A = "áeV" Then B = 31.2
            If A = "àeW" Then B = 31.25
            If A = "ÜeX" Then B = 31.3
            If A = "ÛeY" Then B = 31.35
            If A = "ÚeZ" Then B = 31.45
            If A = "Ùea" Then B = 31.55
            If A = "Öeb" Then B = 31.65
            If A = "Õec" Then B = 31.75
            If A = "Ôed" Then B = 31.9
            If A = "Óee" Then B = 32.05
            If A = "Òef" Then B = 32.25
            If A = "Ïeg" Then B = 32.45
            If A = "Îeh" Then B = 32.7
            If A = "Íei" Then B = 32.95
            If A = "Ìej" Then B = 33.2
            If A = "Ëek" Then B = 33.5
            If A = "Êel" Then B = 33.85
            If A = "Éem" Then B = 34.25
            If A = "Èen" Then B = 34.65
            If A = "Çeo" Then B = 35.1

            ' B is returned whether or not a key matched. A caller therefore cannot tell an
            ' unmatched key from a match whose value happens to equal what B held before the call.
            Return B
        End Function

    End Class

End Module
