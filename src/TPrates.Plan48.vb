' Maps a three-character code to a fixed Double through one long lookup, Plan48, which does no
' arithmetic of its own. Plan48 tests its argument against 806 literal keys in separate If blocks,
' copies the value of the matching key into B, and then returns B. B is not declared inside the
' method, so its value outlives each call. A code that matches nothing therefore returns whatever
' B held when the call began, which makes that result depend on earlier calls. The keys fall into
' 21 groups that share their first two characters, and within a group the third character steps
' through one fixed order.
Partial Module TPrates
    Partial Class TPRateTables

        ''' <summary>
        ''' Takes the code in A and returns the value stored for it. Control passes through every If
        ''' block from top to bottom, with no ElseIf and no early exit, so all 806 comparisons run
        ''' on each call even after a match. Each key here is written once, so at most one block
        ''' assigns B. If a key were written twice, the later block would win because it runs last.
        ''' A Select Case rewrite would make the first match win instead; that only changes results
        ''' when a key repeats.
        ''' </summary>
        Public Shared Function Plan48(ByVal A As String) As Double
            ' Group FB holds 54 keys, as KB and KF also do, and its values, 967.25 to 983.7, are
            ' the highest in the table. Its third characters run M to Z, then a to z, then ž, Ÿ,
            ' À, Á, Â, Ã, Ä, Å, Ç, È, É, Ê, Ë, Ì. Every group takes its third characters from this
            ' same order, and all groups except ÁB start at M.
            If A = "FBM" Then
                ' Trace for "FBM": it is the very first test, so B is set to 967.25 at once. The
                ' other 805 tests still run, none of them match, and 967.25 is returned.
                B = 967.25
            End If
            ' The first 14 FB keys, FBM through FBZ, all give 967.25, so for these codes a caller
            ' cannot tell one key from another by its result. The same holds for equal values
            ' anywhere else in the table.
            If A = "FBN" Then
                B = 967.25
            End If
            If A = "FBO" Then
                B = 967.25
            End If
            If A = "FBP" Then
                B = 967.25
            End If
            If A = "FBQ" Then
                B = 967.25
            End If
            If A = "FBR" Then
                B = 967.25
            End If
            If A = "FBS" Then
                B = 967.25
            End If
            If A = "FBT" Then
                B = 967.25
            End If
            If A = "FBU" Then
                B = 967.25
            End If
            If A = "FBV" Then
                B = 967.25
            End If
            If A = "FBW" Then
                B = 967.25
            End If
            If A = "FBX" Then
                B = 967.25
            End If
            If A = "FBY" Then
                B = 967.25
            End If
            If A = "FBZ" Then
                B = 967.25
            End If
            ' The FB value begins to rise at FBa: FBa and FBb give 967.3, and the steps widen
            ' toward the end of the group. The step is 0.05 here, but 1.35 from FBË (982.35) to
            ' FBÌ (983.7).
            If A = "FBa" Then
                B = 967.3
            End If
            If A = "FBb" Then
                B = 967.3
            End If
            If A = "FBc" Then
                B = 967.35
            End If
            If A = "FBd" Then
                B = 967.35
            End If
            If A = "FBe" Then
                B = 967.4
            End If
            If A = "FBf" Then
                B = 967.45
            End If
            If A = "FBg" Then
                B = 967.5
            End If
            If A = "FBh" Then
                B = 967.6
            End If
            If A = "FBi" Then
                B = 967.65
            End If
            If A = "FBj" Then
                B = 967.75
            End If
            If A = "FBk" Then
                B = 967.85
            End If
            If A = "FBl" Then
                B = 967.95
            End If
            ' FBm is a different key from FBM only because the comparison is case-sensitive, which
            ' holds under VB's default Option Compare Binary. Under Option Compare Text, both
            ' blocks would match "FBM", and the later one would overwrite 967.25 with 968.1.
            If A = "FBm" Then
                B = 968.1
            End If
            If A = "FBn" Then
                B = 968.2
            End If
            If A = "FBo" Then
                B = 968.4
            End If
            If A = "FBp" Then
                B = 968.55
            End If
            If A = "FBq" Then
                B = 968.75
            End If
            If A = "FBr" Then
                B = 968.95
            End If
            If A = "FBs" Then
                B = 969.2
            End If
            If A = "FBt" Then
                B = 969.45
            End If
            If A = "FBu" Then
                B = 969.75
            End If
            ' FBv gives an even 970.0. Every literal in this table is written with at most two
            ' decimals ending in 0 or 5, so a result can be shown to two decimals without dropping
            ' digits.
            If A = "FBv" Then
                B = 970.0
            End If
            If A = "FBw" Then
                B = 970.4
            End If
            If A = "FBx" Then
                B = 970.75
            End If
            If A = "FBy" Then
                B = 971.15
            End If
            If A = "FBz" Then
                B = 971.6
            End If
            ' Keys from here to the end of each group end in characters outside ASCII, such as ž
            ' and Ÿ. They match only when the source is read in the encoding it was saved in and
            ' the caller builds the same Unicode characters. Re-saving the file in another
            ' encoding would turn these keys into strings that no caller sends.
            If A = "FBž" Then
                B = 972.6
            End If
            If A = "FBŸ" Then
                B = 972.6
            End If
            If A = "FBÀ" Then
                B = 973.2
            End If
            If A = "FBÁ" Then
                B = 973.8
            End If
            If A = "FBÂ" Then
                B = 974.45
            End If
            If A = "FBÃ" Then
                B = 975.2
            End If
            If A = "FBÄ" Then
                B = 976.0
            End If
            If A = "FBÅ" Then
                B = 976.9
            End If
            If A = "FBÇ" Then
                B = 977.8
            End If
            If A = "FBÈ" Then
                B = 978.8
            End If
            If A = "FBÉ" Then
                B = 979.9
            End If
            If A = "FBÊ" Then
                B = 981.05
            End If
            If A = "FBË" Then
                B = 982.35
            End If
            ' FBÌ is the last FB key and gives 983.7. Any other code starting with FB matches
            ' nothing and falls through to the returned B unchanged.
            If A = "FBÌ" Then
                B = 983.7
            End If
            ' Group KB has 54 keys on the same third-character run as FB, from KBM to KBÌ, with
            ' values from 831.35 to 895.7. Eleven keys, KBM through KBW, share 831.35 before the
            ' first change.
            If A = "KBM" Then
                B = 831.35
            End If
            If A = "KBN" Then
                B = 831.35
            End If
            If A = "KBO" Then
                B = 831.35
            End If
            If A = "KBP" Then
                B = 831.35
            End If
            If A = "KBQ" Then
                B = 831.35
            End If
            If A = "KBR" Then
                B = 831.35
            End If
            If A = "KBS" Then
                B = 831.35
            End If
            If A = "KBT" Then
                B = 831.35
            End If
            If A = "KBU" Then
                B = 831.35
            End If
            If A = "KBV" Then
                B = 831.35
            End If
            If A = "KBW" Then
                B = 831.35
            End If
            ' Trace for "KBX": the 54 FB tests and the 11 earlier KB tests all fail, so this block
            ' sets B to 831.4. No later block matches, and 831.4 is returned.
            If A = "KBX" Then
                B = 831.4
            End If
            If A = "KBY" Then
                B = 831.4
            End If
            If A = "KBZ" Then
                B = 831.5
            End If
            If A = "KBa" Then
                B = 831.6
            End If
            If A = "KBb" Then
                B = 831.7
            End If
            If A = "KBc" Then
                B = 831.85
            End If
            If A = "KBd" Then
                B = 832.0
            End If
            If A = "KBe" Then
                B = 832.2
            End If
            If A = "KBf" Then
                B = 832.4
            End If
            If A = "KBg" Then
                B = 832.7
            End If
            If A = "KBh" Then
                B = 833.05
            End If
            If A = "KBi" Then
                B = 833.35
            End If
            If A = "KBj" Then
                B = 833.8
            End If
            If A = "KBk" Then
                B = 834.2
            End If
            If A = "KBl" Then
                B = 834.7
            End If
            ' Halfway through the lowercase run, KBm gives 835.3, which is 3.95 above KBM's
            ' 831.35. In FB, the same two positions differ by only 0.85 (968.1 against 967.25).
            If A = "KBm" Then
                B = 835.3
            End If
            If A = "KBn" Then
                B = 835.9
            End If
            If A = "KBo" Then
                B = 836.6
            End If
            If A = "KBp" Then
                B = 837.3
            End If
            If A = "KBq" Then
                B = 838.15
            End If
            If A = "KBr" Then
                B = 839.05
            End If
            If A = "KBs" Then
                B = 840.05
            End If
            If A = "KBt" Then
                B = 841.15
            End If
            If A = "KBu" Then
                B = 842.35
            End If
            If A = "KBv" Then
                B = 843.6
            End If
            If A = "KBw" Then
                B = 845.05
            End If
            If A = "KBx" Then
                B = 846.55
            End If
            If A = "KBy" Then
                B = 848.25
            End If
            If A = "KBz" Then
                B = 850.0
            End If
            If A = "KBž" Then
                B = 850.0
            End If
            If A = "KBŸ" Then
                B = 854.05
            End If
            If A = "KBÀ" Then
                B = 856.35
            End If
            If A = "KBÁ" Then
                B = 858.85
            End If
            If A = "KBÂ" Then
                B = 861.45
            End If
            If A = "KBÃ" Then
                B = 864.35
            End If
            If A = "KBÄ" Then
                B = 867.45
            End If
            If A = "KBÅ" Then
                B = 870.75
            End If
            If A = "KBÇ" Then
                B = 874.2
            End If
            If A = "KBÈ" Then
                B = 878.0
            End If
            If A = "KBÉ" Then
                B = 882.05
            End If
            If A = "KBÊ" Then
                B = 886.3
            End If
            If A = "KBË" Then
                B = 890.85
            End If
            ' KBÌ, the last KB key, gives 895.7. That is 64.35 above KBM's 831.35, so the rise
            ' across KB is almost four times FB's rise of 16.45.
            If A = "KBÌ" Then
                B = 895.7
            End If
            ' Group KF shares its first character and its 54-key run, KFM to KFÌ, with KB, but its
            ' values are far lower: 186.65 to 218.2. The opening value 186.65 holds for 13 keys,
            ' KFM through KFY, two more than KB's opening run.
            If A = "KFM" Then
                B = 186.65
            End If
            If A = "KFN" Then
                B = 186.65
            End If
            If A = "KFO" Then
                B = 186.65
            End If
            If A = "KFP" Then
                B = 186.65
            End If
            If A = "KFQ" Then
                B = 186.65
            End If
            If A = "KFR" Then
                B = 186.65
            End If
            If A = "KFS" Then
                B = 186.65
            End If
            If A = "KFT" Then
                B = 186.65
            End If
            If A = "KFU" Then
                B = 186.65
            End If
            If A = "KFV" Then
                B = 186.65
            End If
            If A = "KFW" Then
                B = 186.65
            End If
            If A = "KFX" Then
                B = 186.65
            End If
            If A = "KFY" Then
                B = 186.65
            End If
            If A = "KFZ" Then
                B = 186.7
            End If
            If A = "KFa" Then
                B = 186.75
            End If
            If A = "KFb" Then
                B = 186.75
            End If
            If A = "KFc" Then
                B = 186.85
            End If
            If A = "KFd" Then
                B = 186.9
            End If
            If A = "KFe" Then
                B = 187.0
            End If
            If A = "KFf" Then
                B = 187.1
            End If
            If A = "KFg" Then
                B = 187.2
            End If
            If A = "KFh" Then
                B = 187.35
            End If
            ' Trace for "KFi": only this test succeeds, B becomes 187.5, and 187.5 is returned.
            ' Because the match is exact, "kfi" or "KFI" would not reach this block.
            If A = "KFi" Then
                B = 187.5
            End If
            If A = "KFj" Then
                B = 187.65
            End If
            If A = "KFk" Then
                B = 187.85
            End If
            If A = "KFl" Then
                B = 188.05
            End If
            ' KFm returns 188.3, while "KFM" returns 186.65. The case of the third character alone
            ' selects a different entry.
            If A = "KFm" Then
                B = 188.3
            End If
            If A = "KFn" Then
                B = 188.55
            End If
            If A = "KFo" Then
                B = 188.85
            End If
            If A = "KFp" Then
                B = 189.2
            End If
            If A = "KFq" Then
                B = 189.55
            End If
            If A = "KFr" Then
                B = 189.95
            End If
            If A = "KFs" Then
                B = 190.4
            End If
            If A = "KFt" Then
                B = 190.9
            End If
            If A = "KFu" Then
                B = 191.45
            End If
            If A = "KFv" Then
                B = 192.0
            End If
            If A = "KFw" Then
                B = 192.65
            End If
            If A = "KFx" Then
                B = 193.35
            End If
            If A = "KFy" Then
                B = 194.1
            End If
            If A = "KFz" Then
                B = 194.95
            End If
            If A = "KFž" Then
                B = 195.85
            End If
            If A = "KFŸ" Then
                B = 196.85
            End If
            If A = "KFÀ" Then
                B = 197.95
            End If
            If A = "KFÁ" Then
                B = 199.1
            End If
            If A = "KFÂ" Then
                B = 200.4
            End If
            If A = "KFÃ" Then
                B = 201.8
            End If
            If A = "KFÄ" Then
                B = 203.35
            End If
            If A = "KFÅ" Then
                B = 205.0
            End If
            If A = "KFÇ" Then
                B = 206.75
            End If
            If A = "KFÈ" Then
                B = 208.7
            End If
            If A = "KFÉ" Then
                B = 210.8
            End If
            If A = "KFÊ" Then
                B = 213.1
            End If
            If A = "KFË" Then
                B = 215.55
            End If
            ' KFÌ closes the K groups at 218.2, a rise of 31.55 over KFM. The next block starts
            ' the P groups.
            If A = "KFÌ" Then
                B = 218.2
            End If
            ' Group PB has 49 keys, PBM to PBÇ. Like PF and PK, it stops at Ç instead of running
            ' on to Ì as the F and K groups do. Its values run from 714.75 to 811.55, and the
            ' first seven keys, PBM through PBS, share 714.75.
            If A = "PBM" Then
                B = 714.75
            End If
            If A = "PBN" Then
                B = 714.75
            End If
            If A = "PBO" Then
                B = 714.75
            End If
            If A = "PBP" Then
                B = 714.75
            End If
            If A = "PBQ" Then
                B = 714.75
            End If
            If A = "PBR" Then
                B = 714.75
            End If
            If A = "PBS" Then
                B = 714.75
            End If
            ' From PBT onward, each key raises the value. Starting at PBS's 714.75, the gaps to
            ' PBT, PBU, PBV and PBW are 0.05, 0.05, 0.1 and 0.15, giving 715.1 at PBW.
            If A = "PBT" Then
                B = 714.8
            End If
            If A = "PBU" Then
                B = 714.85
            End If
            If A = "PBV" Then
                B = 714.95
            End If
            If A = "PBW" Then
                B = 715.1
            End If
            If A = "PBX" Then
                B = 715.2
            End If
            If A = "PBY" Then
                B = 715.35
            End If
            If A = "PBZ" Then
                B = 715.55
            End If
            If A = "PBa" Then
                B = 715.9
            End If
            If A = "PBb" Then
                B = 716.2
            End If
            If A = "PBc" Then
                B = 716.65
            End If
            If A = "PBd" Then
                B = 717.1
            End If
            If A = "PBe" Then
                B = 717.65
            End If
            If A = "PBf" Then
                B = 718.25
            End If
            If A = "PBg" Then
                B = 719.05
            End If
            If A = "PBh" Then
                B = 719.85
            End If
            If A = "PBi" Then
                B = 720.75
            End If
            If A = "PBj" Then
                B = 721.75
            End If
            If A = "PBk" Then
                B = 722.85
            End If
            If A = "PBl" Then
                B = 724.05
            End If
            ' PBm returns 725.45, which is 10.7 above the group's starting 714.75. The rise from
            ' PBm to the last key, PBÇ, is far larger at 86.1.
            If A = "PBm" Then
                B = 725.45
            End If
            If A = "PBn" Then
                B = 726.95
            End If
            If A = "PBo" Then
                B = 728.6
            End If
            If A = "PBp" Then
                B = 730.35
            End If
            If A = "PBq" Then
                B = 732.35
            End If
            If A = "PBr" Then
                B = 734.55
            End If
            If A = "PBs" Then
                B = 736.9
            End If
            If A = "PBt" Then
                B = 739.4
            End If
            If A = "PBu" Then
                B = 742.15
            End If
            If A = "PBv" Then
                B = 745.2
            End If
            If A = "PBw" Then
                B = 748.45
            End If
            If A = "PBx" Then
                B = 751.9
            End If
            If A = "PBy" Then
                B = 755.7
            End If
            If A = "PBz" Then
                B = 759.75
            End If
            If A = "PBž" Then
                B = 759.75
            End If
            If A = "PBŸ" Then
                B = 768.85
            End If
            If A = "PBÀ" Then
                B = 773.8
            End If
            If A = "PBÁ" Then
                B = 779.25
            End If
            If A = "PBÂ" Then
                B = 784.95
            End If
            If A = "PBÃ" Then
                B = 791.0
            End If
            If A = "PBÄ" Then
                B = 797.5
            End If
            If A = "PBÅ" Then
                B = 804.3
            End If
            ' PBÇ closes the group at 811.55. A PB code ending in any character after Ç has no
            ' block, so it is treated like any unknown code and returns B's earlier value.
            If A = "PBÇ" Then
                B = 811.55
            End If
            ' Group PF follows PB's 49-key run, PFM to PFÇ, with values from 160.5 to 191.95. Ten
            ' keys, PFM through PFV, share 160.5.
            If A = "PFM" Then
                B = 160.5
            End If
            If A = "PFN" Then
                B = 160.5
            End If
            If A = "PFO" Then
                B = 160.5
            End If
            If A = "PFP" Then
                B = 160.5
            End If
            If A = "PFQ" Then
                B = 160.5
            End If
            If A = "PFR" Then
                B = 160.5
            End If
            If A = "PFS" Then
                B = 160.5
            End If
            If A = "PFT" Then
                B = 160.5
            End If
            If A = "PFU" Then
                B = 160.5
            End If
            If A = "PFV" Then
                B = 160.5
            End If
            If A = "PFW" Then
                B = 160.55
            End If
            If A = "PFX" Then
                B = 160.6
            End If
            If A = "PFY" Then
                B = 160.6
            End If
            If A = "PFZ" Then
                B = 160.65
            End If
            If A = "PFa" Then
                B = 160.75
            End If
            If A = "PFb" Then
                B = 160.85
            End If
            If A = "PFc" Then
                B = 160.95
            End If
            If A = "PFd" Then
                B = 161.1
            End If
            If A = "PFe" Then
                B = 161.25
            End If
            If A = "PFf" Then
                B = 161.4
            End If
            If A = "PFg" Then
                B = 161.65
            End If
            If A = "PFh" Then
                B = 161.85
            End If
            If A = "PFi" Then
                B = 162.15
            End If
            If A = "PFj" Then
                B = 162.45
            End If
            If A = "PFk" Then
                B = 162.75
            End If
            If A = "PFl" Then
                B = 163.1
            End If
            ' PFm gives 163.55. From PFM to PFm the value rises by 3.05, and the keys from PFm to
            ' PFÇ add a further 28.4.
            If A = "PFm" Then
                B = 163.55
            End If
            If A = "PFn" Then
                B = 164.0
            End If
            If A = "PFo" Then
                B = 164.5
            End If
            If A = "PFp" Then
                B = 165.05
            End If
            If A = "PFq" Then
                B = 165.65
            End If
            If A = "PFr" Then
                B = 166.3
            End If
            If A = "PFs" Then
                B = 167.0
            End If
            If A = "PFt" Then
                B = 167.8
            End If
            If A = "PFu" Then
                B = 168.65
            End If
            If A = "PFv" Then
                B = 169.6
            End If
            If A = "PFw" Then
                B = 170.65
            End If
            If A = "PFx" Then
                B = 171.75
            End If
            If A = "PFy" Then
                B = 172.95
            End If
            If A = "PFz" Then
                B = 174.25
            End If
            If A = "PFž" Then
                B = 175.7
            End If
            If A = "PFŸ" Then
                B = 177.2
            End If
            If A = "PFÀ" Then
                B = 178.85
            End If
            If A = "PFÁ" Then
                B = 180.65
            End If
            If A = "PFÂ" Then
                B = 182.6
            End If
            If A = "PFÃ" Then
                B = 184.7
            End If
            ' The last steps of PF show how fast the values grow near the end of the run. PFÃ is
            ' 184.7, PFÄ is 186.95, PFÅ is 189.35 and PFÇ is 191.95, so the gaps are 2.25, 2.4 and
            ' 2.6.
            If A = "PFÄ" Then
                B = 186.95
            End If
            If A = "PFÅ" Then
                B = 189.35
            End If
            If A = "PFÇ" Then
                B = 191.95
            End If
            ' Group PK, the third P group, has 49 keys, PKM to PKÇ, and the lowest P values, 92.1
            ' to 118.7. Nine keys, PKM through PKU, give 92.1.
            If A = "PKM" Then
                B = 92.1
            End If
            If A = "PKN" Then
                B = 92.1
            End If
            If A = "PKO" Then
                B = 92.1
            End If
            If A = "PKP" Then
                B = 92.1
            End If
            If A = "PKQ" Then
                B = 92.1
            End If
            If A = "PKR" Then
                B = 92.1
            End If
            If A = "PKS" Then
                B = 92.1
            End If
            If A = "PKT" Then
                B = 92.1
            End If
            If A = "PKU" Then
                B = 92.1
            End If
            If A = "PKV" Then
                B = 92.15
            End If
            If A = "PKW" Then
                B = 92.15
            End If
            If A = "PKX" Then
                B = 92.2
            End If
            If A = "PKY" Then
                B = 92.2
            End If
            If A = "PKZ" Then
                B = 92.25
            End If
            If A = "PKa" Then
                B = 92.3
            End If
            If A = "PKb" Then
                B = 92.4
            End If
            If A = "PKc" Then
                B = 92.5
            End If
            If A = "PKd" Then
                B = 92.6
            End If
            If A = "PKe" Then
                B = 92.7
            End If
            If A = "PKf" Then
                B = 92.85
            End If
            If A = "PKg" Then
                B = 93.05
            End If
            If A = "PKh" Then
                B = 93.2
            End If
            ' Trace for "PKi": 282 blocks have already failed (three K-or-F groups of 54, PB and
            ' PF with 49 each, and PKM to PKh). This block sets B to 93.45, and that value is
            ' returned once the remaining blocks have also failed.
            If A = "PKi" Then
                B = 93.45
            End If
            If A = "PKj" Then
                B = 93.65
            End If
            If A = "PKk" Then
                B = 93.9
            End If
            If A = "PKl" Then
                B = 94.2
            End If
            ' PKm gives 94.55. A P code's value depends on both the second and third characters:
            ' PBm is 725.45, PFm is 163.55 and PKm is 94.55.
            If A = "PKm" Then
                B = 94.55
            End If
            If A = "PKn" Then
                B = 94.9
            End If
            If A = "PKo" Then
                B = 95.3
            End If
            If A = "PKp" Then
                B = 95.75
            End If
            If A = "PKq" Then
                B = 96.25
            End If
            If A = "PKr" Then
                B = 96.75
            End If
            If A = "PKs" Then
                B = 97.35
            End If
            If A = "PKt" Then
                B = 98.0
            End If
            If A = "PKu" Then
                B = 98.7
            End If
            If A = "PKv" Then
                B = 99.45
            End If
            If A = "PKw" Then
                B = 100.3
            End If
            If A = "PKx" Then
                B = 101.2
            End If
            If A = "PKy" Then
                B = 102.2
            End If
            If A = "PKz" Then
                B = 103.3
            End If
            If A = "PKž" Then
                B = 104.5
            End If
            If A = "PKŸ" Then
                B = 105.8
            End If
            If A = "PKÀ" Then
                B = 107.2
            End If
            If A = "PKÁ" Then
                B = 108.75
            End If
            If A = "PKÂ" Then
                B = 110.45
            End If
            If A = "PKÃ" Then
                B = 112.25
            End If
            If A = "PKÄ" Then
                B = 114.25
            End If
            If A = "PKÅ" Then
                B = 116.4
            End If
            If A = "PKÇ" Then
                B = 118.7
            End If
            ' Group UB starts the four U groups. All of them end at Á, so each holds 44 keys. UB
            ' runs from 606.95 at UBM to 719.15 at UBÁ, and its first five keys, M to Q, give
            ' 606.95.
            If A = "UBM" Then
                B = 606.95
            End If
            If A = "UBN" Then
                B = 606.95
            End If
            If A = "UBO" Then
                B = 606.95
            End If
            If A = "UBP" Then
                B = 606.95
            End If
            If A = "UBQ" Then
                B = 606.95
            End If
            ' UBR and UBS both give 607.1. Equal neighbouring values occur in many groups, so a
            ' looked-up value cannot be mapped back to a single key.
            If A = "UBR" Then
                B = 607.1
            End If
            If A = "UBS" Then
                B = 607.1
            End If
            If A = "UBT" Then
                B = 607.25
            End If
            If A = "UBU" Then
                B = 607.45
            End If
            If A = "UBV" Then
                B = 607.7
            End If
            If A = "UBW" Then
                B = 608.05
            End If
            If A = "UBX" Then
                B = 608.3
            End If
            If A = "UBY" Then
                B = 608.85
            End If
            If A = "UBZ" Then
                B = 609.3
            End If
            If A = "UBa" Then
                B = 609.9
            End If
            If A = "UBb" Then
                B = 610.65
            End If
            If A = "UBc" Then
                B = 611.5
            End If
            If A = "UBd" Then
                B = 612.5
            End If
            If A = "UBe" Then
                B = 613.55
            End If
            If A = "UBf" Then
                B = 614.85
            End If
            If A = "UBg" Then
                B = 616.2
            End If
            If A = "UBh" Then
                B = 617.75
            End If
            If A = "UBi" Then
                B = 619.5
            End If
            If A = "UBj" Then
                B = 621.5
            End If
            If A = "UBk" Then
                B = 623.5
            End If
            If A = "UBl" Then
                B = 625.8
            End If
            ' UBm gives 628.35. The rise across the whole UB group, from 606.95 to 719.15, is
            ' 112.2, the largest spread of any group here; ZB's spread comes next at 111.8.
            If A = "UBm" Then
                B = 628.35
            End If
            If A = "UBn" Then
                B = 631.1
            End If
            If A = "UBo" Then
                B = 634.1
            End If
            If A = "UBp" Then
                B = 637.3
            End If
            If A = "UBq" Then
                B = 640.85
            End If
            If A = "UBr" Then
                B = 644.75
            End If
            If A = "UBs" Then
                B = 648.9
            End If
            If A = "UBt" Then
                B = 653.35
            End If
            If A = "UBu" Then
                B = 658.15
            End If
            If A = "UBv" Then
                B = 663.35
            End If
            If A = "UBw" Then
                B = 668.9
            End If
            If A = "UBx" Then
                B = 674.85
            End If
            If A = "UBy" Then
                B = 681.2
            End If
            If A = "UBz" Then
                B = 687.9
            End If
            If A = "UBž" Then
                B = 695.1
            End If
            If A = "UBŸ" Then
                B = 702.7
            End If
            If A = "UBÀ" Then
                B = 710.7
            End If
            If A = "UBÁ" Then
                B = 719.15
            End If
            ' Group UF has 44 keys, UFM to UFÁ, with values from 136.25 to 166.75. The first five
            ' keys share 136.25.
            If A = "UFM" Then
                B = 136.25
            End If
            If A = "UFN" Then
                B = 136.25
            End If
            If A = "UFO" Then
                B = 136.25
            End If
            If A = "UFP" Then
                B = 136.25
            End If
            If A = "UFQ" Then
                B = 136.25
            End If
            If A = "UFR" Then
                B = 136.3
            End If
            If A = "UFS" Then
                B = 136.3
            End If
            If A = "UFT" Then
                B = 136.35
            End If
            If A = "UFU" Then
                B = 136.4
            End If
            If A = "UFV" Then
                B = 136.45
            End If
            If A = "UFW" Then
                B = 136.5
            End If
            If A = "UFX" Then
                B = 136.6
            End If
            If A = "UFY" Then
                B = 136.7
            End If
            If A = "UFZ" Then
                B = 136.8
            End If
            If A = "UFa" Then
                B = 136.95
            End If
            If A = "UFb" Then
                B = 137.15
            End If
            If A = "UFc" Then
                B = 137.35
            End If
            If A = "UFd" Then
                B = 137.6
            End If
            If A = "UFe" Then
                B = 137.85
            End If
            If A = "UFf" Then
                B = 138.2
            End If
            If A = "UFg" Then
                B = 138.55
            End If
            If A = "UFh" Then
                B = 138.9
            End If
            If A = "UFi" Then
                B = 139.35
            End If
            If A = "UFj" Then
                B = 139.85
            End If
            If A = "UFk" Then
                B = 140.4
            End If
            If A = "UFl" Then
                B = 141.0
            End If
            ' UFm gives 141.65. Adding a new code means adding another If block that assigns B.
            ' Its position among the blocks only matters if the same key already has a block,
            ' because the later assignment wins.
            If A = "UFm" Then
                B = 141.65
            End If
            If A = "UFn" Then
                B = 142.35
            End If
            If A = "UFo" Then
                B = 143.15
            End If
            If A = "UFp" Then
                B = 144.0
            End If
            If A = "UFq" Then
                B = 144.95
            End If
            If A = "UFr" Then
                B = 146.0
            End If
            If A = "UFs" Then
                B = 147.1
            End If
            If A = "UFt" Then
                B = 148.3
            End If
            If A = "UFu" Then
                B = 149.55
            End If
            If A = "UFv" Then
                B = 151.0
            End If
            If A = "UFw" Then
                B = 152.5
            End If
            If A = "UFx" Then
                B = 154.15
            End If
            If A = "UFy" Then
                B = 155.9
            End If
            If A = "UFz" Then
                B = 157.8
            End If
            If A = "UFž" Then
                B = 159.8
            End If
            If A = "UFŸ" Then
                B = 161.95
            End If
            If A = "UFÀ" Then
                B = 164.3
            End If
            If A = "UFÁ" Then
                B = 166.75
            End If
            ' Group UK has 44 keys, UKM to UKÁ, with values from 78.2 to 100.4. UKM to UKQ give
            ' 78.2.
            If A = "UKM" Then
                B = 78.2
            End If
            If A = "UKN" Then
                B = 78.2
            End If
            If A = "UKO" Then
                B = 78.2
            End If
            If A = "UKP" Then
                B = 78.2
            End If
            If A = "UKQ" Then
                B = 78.2
            End If
            If A = "UKR" Then
                B = 78.25
            End If
            If A = "UKS" Then
                B = 78.25
            End If
            If A = "UKT" Then
                B = 78.25
            End If
            If A = "UKU" Then
                B = 78.3
            End If
            If A = "UKV" Then
                B = 78.3
            End If
            If A = "UKW" Then
                B = 78.35
            End If
            If A = "UKX" Then
                B = 78.4
            End If
            If A = "UKY" Then
                B = 78.5
            End If
            If A = "UKZ" Then
                B = 78.55
            End If
            If A = "UKa" Then
                B = 78.65
            End If
            If A = "UKb" Then
                B = 78.8
            End If
            If A = "UKc" Then
                B = 78.9
            End If
            If A = "UKd" Then
                B = 79.1
            End If
            If A = "UKe" Then
                B = 79.25
            End If
            If A = "UKf" Then
                B = 79.5
            End If
            If A = "UKg" Then
                B = 79.75
            End If
            If A = "UKh" Then
                B = 80.0
            End If
            If A = "UKi" Then
                B = 80.3
            End If
            If A = "UKj" Then
                B = 80.65
            End If
            If A = "UKk" Then
                B = 81.0
            End If
            If A = "UKl" Then
                B = 81.45
            End If
            ' UKm gives 81.9. Deleting any block here raises no error for that code. The call then
            ' simply returns whatever B held before it.
            If A = "UKm" Then
                B = 81.9
            End If
            If A = "UKn" Then
                B = 82.4
            End If
            If A = "UKo" Then
                B = 82.95
            End If
            If A = "UKp" Then
                B = 83.55
            End If
            If A = "UKq" Then
                B = 84.2
            End If
            If A = "UKr" Then
                B = 84.95
            End If
            If A = "UKs" Then
                B = 85.75
            End If
            If A = "UKt" Then
                B = 86.6
            End If
            If A = "UKu" Then
                B = 87.5
            End If
            If A = "UKv" Then
                B = 88.55
            End If
            If A = "UKw" Then
                B = 89.65
            End If
            If A = "UKx" Then
                B = 90.85
            End If
            If A = "UKy" Then
                B = 92.15
            End If
            If A = "UKz" Then
                B = 93.55
            End If
            If A = "UKž" Then
                B = 95.05
            End If
            If A = "UKŸ" Then
                B = 96.7
            End If
            If A = "UKÀ" Then
                B = 98.5
            End If
            If A = "UKÁ" Then
                B = 100.4
            End If
            ' Group UP, the last U group, has 44 keys, UPM to UPÁ, with values from 59.4 to 80.6.
            ' At third character a, the U groups give UBa 609.9, UFa 136.95, UKa 78.65 and UPa
            ' 59.85.
            If A = "UPM" Then
                B = 59.4
            End If
            If A = "UPN" Then
                B = 59.4
            End If
            If A = "UPO" Then
                B = 59.4
            End If
            If A = "UPP" Then
                B = 59.4
            End If
            If A = "UPQ" Then
                B = 59.4
            End If
            If A = "UPR" Then
                B = 59.45
            End If
            If A = "UPS" Then
                B = 59.45
            End If
            If A = "UPT" Then
                B = 59.45
            End If
            If A = "UPU" Then
                B = 59.5
            End If
            If A = "UPV" Then
                B = 59.5
            End If
            If A = "UPW" Then
                B = 59.55
            End If
            If A = "UPX" Then
                B = 59.6
            End If
            If A = "UPY" Then
                B = 59.7
            End If
            If A = "UPZ" Then
                B = 59.75
            End If
            If A = "UPa" Then
                B = 59.85
            End If
            If A = "UPb" Then
                B = 59.95
            End If
            ' UPc gives 60.0. Literals such as this and 59.95 are stored as the nearest binary
            ' Double, so sums of looked-up values can carry tiny rounding residue when compared
            ' for exact equality.
            If A = "UPc" Then
                B = 60.0
            End If
            If A = "UPd" Then
                B = 60.25
            End If
            If A = "UPe" Then
                B = 60.4
            End If
            If A = "UPf" Then
                B = 60.6
            End If
            If A = "UPg" Then
                B = 60.85
            End If
            If A = "UPh" Then
                B = 61.1
            End If
            If A = "UPi" Then
                B = 61.35
            End If
            If A = "UPj" Then
                B = 61.7
            End If
            If A = "UPk" Then
                B = 62.05
            End If
            If A = "UPl" Then
                B = 62.4
            End If
            ' UPm gives 62.85. A later call with a code that has no block, such as "xyz", would
            ' also return 62.85, because this assignment is the last one made to B.
            If A = "UPm" Then
                B = 62.85
            End If
            If A = "UPn" Then
                B = 63.3
            End If
            If A = "UPo" Then
                B = 63.8
            End If
            If A = "UPp" Then
                B = 64.4
            End If
            If A = "UPq" Then
                B = 65.0
            End If
            If A = "UPr" Then
                B = 65.7
            End If
            If A = "UPs" Then
                B = 66.45
            End If
            If A = "UPt" Then
                B = 67.25
            End If
            If A = "UPu" Then
                B = 68.1
            End If
            If A = "UPv" Then
                B = 69.1
            End If
            If A = "UPw" Then
                B = 70.15
            End If
            If A = "UPx" Then
                B = 71.3
            End If
            If A = "UPy" Then
                B = 72.55
            End If
            If A = "UPz" Then
                B = 73.9
            End If
            If A = "UPž" Then
                B = 75.35
            End If
            If A = "UPŸ" Then
                B = 76.95
            End If
            If A = "UPÀ" Then
                B = 78.7
            End If
            If A = "UPÁ" Then
                B = 80.6
            End If
            ' Group ZB starts the five Z groups, ZB, ZF, ZK, ZP and ZU. All of them stop at y, so
            ' each holds 39 keys. ZB runs from 528.5 at ZBM to 640.3 at ZBy, and only four keys, M
            ' to P, share the starting value.
            If A = "ZBM" Then
                B = 528.5
            End If
            If A = "ZBN" Then
                B = 528.5
            End If
            If A = "ZBO" Then
                B = 528.5
            End If
            If A = "ZBP" Then
                B = 528.5
            End If
            If A = "ZBQ" Then
                B = 528.65
            End If
            If A = "ZBR" Then
                B = 528.9
            End If
            If A = "ZBS" Then
                B = 529.1
            End If
            If A = "ZBT" Then
                B = 529.55
            End If
            If A = "ZBU" Then
                B = 529.95
            End If
            If A = "ZBV" Then
                B = 530.4
            End If
            If A = "ZBW" Then
                B = 531.05
            End If
            If A = "ZBX" Then
                B = 531.6
            End If
            If A = "ZBY" Then
                B = 532.5
            End If
            If A = "ZBZ" Then
                B = 533.4
            End If
            ' At third character a, the Z groups give ZBa 534.6, ZFa 120.05, ZKa 68.95, ZPa 52.45
            ' and ZUa 44.65. Values fall in that order of the second character.
            If A = "ZBa" Then
                B = 534.6
            End If
            If A = "ZBb" Then
                B = 535.8
            End If
            If A = "ZBc" Then
                B = 537.25
            End If
            If A = "ZBd" Then
                B = 538.95
            End If
            If A = "ZBe" Then
                B = 540.75
            End If
            If A = "ZBf" Then
                B = 542.75
            End If
            If A = "ZBg" Then
                B = 544.95
            End If
            If A = "ZBh" Then
                B = 547.5
            End If
            If A = "ZBi" Then
                B = 550.15
            End If
            If A = "ZBj" Then
                B = 553.15
            End If
            If A = "ZBk" Then
                B = 556.45
            End If
            If A = "ZBl" Then
                B = 560.0
            End If
            ' ZBm gives 563.85. The last steps of ZB are much wider: ZBx to ZBy adds 8.75, against
            ' 0.15 from ZBP to ZBQ.
            If A = "ZBm" Then
                B = 563.85
            End If
            If A = "ZBn" Then
                B = 568.1
            End If
            If A = "ZBo" Then
                B = 572.6
            End If
            If A = "ZBp" Then
                B = 577.55
            End If
            If A = "ZBq" Then
                B = 582.8
            End If
            If A = "ZBr" Then
                B = 588.5
            End If
            If A = "ZBs" Then
                B = 594.65
            End If
            If A = "ZBt" Then
                B = 601.1
            End If
            If A = "ZBu" Then
                B = 608.05
            End If
            If A = "ZBv" Then
                B = 615.4
            End If
            If A = "ZBw" Then
                B = 623.25
            End If
            If A = "ZBx" Then
                B = 631.55
            End If
            ' ZBy is the last ZB key. Like the other Z groups, ZB has no block for z or for any
            ' character after it.
            If A = "ZBy" Then
                B = 640.3
            End If
            ' Group ZF has 39 keys, from ZFM at 118.65 to ZFy at 146.55. ZFM to ZFP share 118.65.
            If A = "ZFM" Then
                B = 118.65
            End If
            If A = "ZFN" Then
                B = 118.65
            End If
            If A = "ZFO" Then
                B = 118.65
            End If
            If A = "ZFP" Then
                B = 118.65
            End If
            If A = "ZFQ" Then
                B = 118.7
            End If
            If A = "ZFR" Then
                B = 118.75
            End If
            If A = "ZFS" Then
                B = 118.8
            End If
            If A = "ZFT" Then
                B = 118.9
            End If
            If A = "ZFU" Then
                B = 119.0
            End If
            If A = "ZFV" Then
                B = 119.1
            End If
            If A = "ZFW" Then
                B = 119.25
            End If
            If A = "ZFX" Then
                B = 119.35
            End If
            If A = "ZFY" Then
                B = 119.55
            End If
            If A = "ZFZ" Then
                B = 119.75
            End If
            If A = "ZFa" Then
                B = 120.05
            End If
            If A = "ZFb" Then
                B = 120.35
            End If
            If A = "ZFc" Then
                B = 120.65
            End If
            If A = "ZFd" Then
                B = 121.05
            End If
            If A = "ZFe" Then
                B = 121.5
            End If
            If A = "ZFf" Then
                B = 122.0
            End If
            If A = "ZFg" Then
                B = 122.5
            End If
            If A = "ZFh" Then
                B = 123.1
            End If
            If A = "ZFi" Then
                B = 123.75
            End If
            If A = "ZFj" Then
                B = 124.5
            End If
            If A = "ZFk" Then
                B = 125.3
            End If
            If A = "ZFl" Then
                B = 126.15
            End If
            ' ZFm gives 127.1, which is 8.45 above ZFM's 118.65. The last key, ZFy, adds a further
            ' 19.45.
            If A = "ZFm" Then
                B = 127.1
            End If
            If A = "ZFn" Then
                B = 128.15
            End If
            If A = "ZFo" Then
                B = 129.3
            End If
            If A = "ZFp" Then
                B = 130.5
            End If
            If A = "ZFq" Then
                B = 131.8
            End If
            If A = "ZFr" Then
                B = 133.25
            End If
            If A = "ZFs" Then
                B = 134.8
            End If
            If A = "ZFt" Then
                B = 136.4
            End If
            If A = "ZFu" Then
                B = 138.2
            End If
            If A = "ZFv" Then
                B = 140.1
            End If
            If A = "ZFw" Then
                B = 142.1
            End If
            If A = "ZFx" Then
                B = 144.25
            End If
            If A = "ZFy" Then
                B = 146.55
            End If
            ' Group ZK has 39 keys, from ZKM at 68.1 to ZKy at 86.6. ZKM to ZKP share 68.1, and
            ' ZKQ and ZKR both give 68.15.
            If A = "ZKM" Then
                B = 68.1
            End If
            If A = "ZKN" Then
                B = 68.1
            End If
            If A = "ZKO" Then
                B = 68.1
            End If
            If A = "ZKP" Then
                B = 68.1
            End If
            If A = "ZKQ" Then
                B = 68.15
            End If
            If A = "ZKR" Then
                B = 68.15
            End If
            If A = "ZKS" Then
                B = 68.2
            End If
            If A = "ZKT" Then
                B = 68.25
            End If
            If A = "ZKU" Then
                B = 68.3
            End If
            If A = "ZKV" Then
                B = 68.35
            End If
            If A = "ZKW" Then
                B = 68.45
            End If
            If A = "ZKX" Then
                B = 68.5
            End If
            If A = "ZKY" Then
                B = 68.65
            End If
            If A = "ZKZ" Then
                B = 68.75
            End If
            If A = "ZKa" Then
                B = 68.95
            End If
            If A = "ZKb" Then
                B = 69.1
            End If
            If A = "ZKc" Then
                B = 69.35
            End If
            If A = "ZKd" Then
                B = 69.6
            End If
            If A = "ZKe" Then
                B = 69.85
            End If
            If A = "ZKf" Then
                B = 70.15
            End If
            If A = "ZKg" Then
                B = 70.5
            End If
            If A = "ZKh" Then
                B = 70.9
            End If
            If A = "ZKi" Then
                B = 71.3
            End If
            If A = "ZKj" Then
                B = 71.8
            End If
            If A = "ZKk" Then
                B = 72.3
            End If
            If A = "ZKl" Then
                B = 72.85
            End If
            ' ZKm gives 73.5. Every call still runs every comparison that follows, so looking up a
            ' key near the top costs the same as one near the bottom.
            If A = "ZKm" Then
                B = 73.5
            End If
            If A = "ZKn" Then
                B = 74.15
            End If
            If A = "ZKo" Then
                B = 74.9
            End If
            If A = "ZKp" Then
                B = 75.7
            End If
            If A = "ZKq" Then
                B = 76.6
            End If
            If A = "ZKr" Then
                B = 77.55
            End If
            If A = "ZKs" Then
                B = 78.55
            End If
            If A = "ZKt" Then
                B = 79.65
            End If
            If A = "ZKu" Then
                B = 80.85
            End If
            If A = "ZKv" Then
                B = 82.15
            End If
            If A = "ZKw" Then
                B = 83.55
            End If
            If A = "ZKx" Then
                B = 85.0
            End If
            If A = "ZKy" Then
                B = 86.6
            End If
            ' Group ZP has 39 keys. Its values run from 51.75, shared by the five keys ZPM to ZPQ,
            ' up to 68.2 at ZPy.
            If A = "ZPM" Then
                B = 51.75
            End If
            If A = "ZPN" Then
                B = 51.75
            End If
            If A = "ZPO" Then
                B = 51.75
            End If
            If A = "ZPP" Then
                B = 51.75
            End If
            If A = "ZPQ" Then
                B = 51.75
            End If
            If A = "ZPR" Then
                B = 51.8
            End If
            If A = "ZPS" Then
                B = 51.8
            End If
            If A = "ZPT" Then
                B = 51.85
            End If
            If A = "ZPU" Then
                B = 51.9
            End If
            If A = "ZPV" Then
                B = 51.95
            End If
            If A = "ZPW" Then
                B = 52.05
            End If
            If A = "ZPX" Then
                B = 52.1
            End If
            If A = "ZPY" Then
                B = 52.2
            End If
            If A = "ZPZ" Then
                B = 52.3
            End If
            If A = "ZPa" Then
                B = 52.45
            End If
            If A = "ZPb" Then
                B = 52.6
            End If
            If A = "ZPc" Then
                B = 52.8
            End If
            If A = "ZPd" Then
                B = 53.0
            End If
            If A = "ZPe" Then
                B = 53.25
            End If
            If A = "ZPf" Then
                B = 53.5
            End If
            If A = "ZPg" Then
                B = 53.8
            End If
            If A = "ZPh" Then
                B = 54.15
            End If
            If A = "ZPi" Then
                B = 54.5
            End If
            If A = "ZPj" Then
                B = 54.9
            End If
            If A = "ZPk" Then
                B = 55.35
            End If
            If A = "ZPl" Then
                B = 55.85
            End If
            ' ZPm gives 56.4. Across ZP the value rises by 16.45, the same spread as FB, although
            ' ZP's values are about one eighteenth of FB's.
            If A = "ZPm" Then
                B = 56.4
            End If
            If A = "ZPn" Then
                B = 57.0
            End If
            If A = "ZPo" Then
                B = 57.65
            End If
            If A = "ZPp" Then
                B = 58.35
            End If
            If A = "ZPq" Then
                B = 59.1
            End If
            If A = "ZPr" Then
                B = 59.95
            End If
            If A = "ZPs" Then
                B = 60.85
            End If
            If A = "ZPt" Then
                B = 61.85
            End If
            If A = "ZPu" Then
                B = 62.95
            End If
            If A = "ZPv" Then
                B = 64.1
            End If
            If A = "ZPw" Then
                B = 65.35
            End If
            If A = "ZPx" Then
                B = 66.7
            End If
            If A = "ZPy" Then
                B = 68.2
            End If
            ' Group ZU has 39 keys and holds the smallest values in the table. ZUM through ZUQ
            ' give 43.9, and the values rise to 60.25 at ZUy.
            If A = "ZUM" Then
                B = 43.9
            End If
            If A = "ZUN" Then
                B = 43.9
            End If
            If A = "ZUO" Then
                B = 43.9
            End If
            If A = "ZUP" Then
                B = 43.9
            End If
            If A = "ZUQ" Then
                B = 43.9
            End If
            If A = "ZUR" Then
                B = 43.95
            End If
            If A = "ZUS" Then
                B = 44.0
            End If
            If A = "ZUT" Then
                B = 44.05
            End If
            If A = "ZUU" Then
                B = 44.1
            End If
            If A = "ZUV" Then
                B = 44.15
            End If
            If A = "ZUW" Then
                B = 44.2
            End If
            If A = "ZUX" Then
                B = 44.3
            End If
            If A = "ZUY" Then
                B = 44.4
            End If
            If A = "ZUZ" Then
                B = 44.5
            End If
            If A = "ZUa" Then
                B = 44.65
            End If
            If A = "ZUb" Then
                B = 44.8
            End If
            If A = "ZUc" Then
                B = 44.95
            End If
            If A = "ZUd" Then
                B = 45.2
            End If
            If A = "ZUe" Then
                B = 45.4
            End If
            If A = "ZUf" Then
                B = 45.65
            End If
            If A = "ZUg" Then
                B = 45.95
            End If
            If A = "ZUh" Then
                B = 46.3
            End If
            If A = "ZUi" Then
                B = 46.65
            End If
            If A = "ZUj" Then
                B = 47.05
            End If
            If A = "ZUk" Then
                B = 47.45
            End If
            If A = "ZUl" Then
                B = 47.95
            End If
            ' ZUm gives 48.5. The largest single ZU step comes at the end of the group: ZUx at
            ' 58.8 to ZUy at 60.25 adds 1.45.
            If A = "ZUm" Then
                B = 48.5
            End If
            If A = "ZUn" Then
                B = 49.05
            End If
            If A = "ZUo" Then
                B = 49.7
            End If
            If A = "ZUp" Then
                B = 50.4
            End If
            If A = "ZUq" Then
                B = 51.15
            End If
            If A = "ZUr" Then
                B = 52.0
            End If
            If A = "ZUs" Then
                B = 52.9
            End If
            If A = "ZUt" Then
                B = 53.9
            End If
            If A = "ZUu" Then
                B = 54.95
            End If
            If A = "ZUv" Then
                B = 56.15
            End If
            If A = "ZUw" Then
                B = 57.4
            End If
            If A = "ZUx" Then
                B = 58.8
            End If
            If A = "ZUy" Then
                B = 60.25
            End If
            ' From here on, every group has B as its second character. eB holds 34 keys, jB 29, oB
            ' 24, tB 15, yB 10 and ÁB 14. eB runs from eBM to eBt, with values from 463.25 to
            ' 568.1, and eBM to eBP give 463.25.
            If A = "eBM" Then
                B = 463.25
            End If
            If A = "eBN" Then
                B = 463.25
            End If
            If A = "eBO" Then
                B = 463.25
            End If
            If A = "eBP" Then
                B = 463.25
            End If
            ' eB climbs quickly once its opening run ends. eBQ adds 0.4 to 463.65, and eBR adds a
            ' further 0.45 to 464.1.
            If A = "eBQ" Then
                B = 463.65
            End If
            If A = "eBR" Then
                B = 464.1
            End If
            If A = "eBS" Then
                B = 464.7
            End If
            If A = "eBT" Then
                B = 465.35
            End If
            If A = "eBU" Then
                B = 466.05
            End If
            If A = "eBV" Then
                B = 467.0
            End If
            If A = "eBW" Then
                B = 468.0
            End If
            If A = "eBX" Then
                B = 469.2
            End If
            If A = "eBY" Then
                B = 470.55
            End If
            If A = "eBZ" Then
                B = 472.25
            End If
            If A = "eBa" Then
                B = 473.95
            End If
            If A = "eBb" Then
                B = 476.05
            End If
            If A = "eBc" Then
                B = 478.25
            End If
            If A = "eBd" Then
                B = 480.75
            End If
            If A = "eBe" Then
                B = 483.55
            End If
            If A = "eBf" Then
                B = 486.6
            End If
            If A = "eBg" Then
                B = 490.0
            End If
            If A = "eBh" Then
                B = 493.7
            End If
            If A = "eBi" Then
                B = 497.65
            End If
            If A = "eBj" Then
                B = 502.0
            End If
            If A = "eBk" Then
                B = 506.75
            End If
            If A = "eBl" Then
                B = 511.9
            End If
            ' eBm gives 517.35. At third character M, the B groups fall in order from FBM's 967.25
            ' to yBM's 324.25, and eBM's 463.25 lies between ZBM's 528.5 and jBM's 416.2.
            If A = "eBm" Then
                B = 517.35
            End If
            If A = "eBn" Then
                B = 523.35
            End If
            If A = "eBo" Then
                B = 529.6
            End If
            If A = "eBp" Then
                B = 536.45
            End If
            If A = "eBq" Then
                B = 543.65
            End If
            If A = "eBr" Then
                B = 551.35
            End If
            If A = "eBs" Then
                B = 559.5
            End If
            If A = "eBt" Then
                B = 568.1
            End If
            ' Group jB has 29 keys, jBM to jBo, with values from 416.2 to 505.85. jBM to jBP give
            ' 416.2.
            If A = "jBM" Then
                B = 416.2
            End If
            If A = "jBN" Then
                B = 416.2
            End If
            If A = "jBO" Then
                B = 416.2
            End If
            If A = "jBP" Then
                B = 416.2
            End If
            If A = "jBQ" Then
                B = 416.95
            End If
            If A = "jBR" Then
                B = 417.95
            End If
            If A = "jBS" Then
                B = 418.6
            End If
            If A = "jBT" Then
                B = 419.8
            End If
            If A = "jBU" Then
                B = 420.85
            End If
            If A = "jBV" Then
                B = 422.35
            End If
            If A = "jBW" Then
                B = 424.0
            End If
            If A = "jBX" Then
                B = 425.7
            End If
            If A = "jBY" Then
                B = 427.85
            End If
            If A = "jBZ" Then
                B = 430.05
            End If
            If A = "jBa" Then
                B = 432.65
            End If
            If A = "jBb" Then
                B = 435.55
            End If
            If A = "jBc" Then
                B = 438.7
            End If
            If A = "jBd" Then
                B = 442.1
            End If
            If A = "jBe" Then
                B = 445.95
            End If
            If A = "jBf" Then
                B = 450.05
            End If
            If A = "jBg" Then
                B = 454.6
            End If
            If A = "jBh" Then
                B = 459.6
            End If
            If A = "jBi" Then
                B = 464.95
            End If
            If A = "jBj" Then
                B = 470.7
            End If
            If A = "jBk" Then
                B = 476.8
            End If
            If A = "jBl" Then
                B = 483.4
            End If
            ' jBm gives 490.4. The group's last key, jBo, is only two steps further on at 505.85.
            If A = "jBm" Then
                B = 490.4
            End If
            If A = "jBn" Then
                B = 497.9
            End If
            If A = "jBo" Then
                B = 505.85
            End If
            ' Group oB has 24 keys, oBM to oBj, with values from 377.7 to 450.55. oBM to oBP give
            ' 377.7, and oBQ and oBR both give 378.85.
            If A = "oBM" Then
                B = 377.7
            End If
            If A = "oBN" Then
                B = 377.7
            End If
            If A = "oBO" Then
                B = 377.7
            End If
            If A = "oBP" Then
                B = 377.7
            End If
            If A = "oBQ" Then
                B = 378.85
            End If
            If A = "oBR" Then
                B = 378.85
            End If
            If A = "oBS" Then
                B = 381.6
            End If
            If A = "oBT" Then
                B = 383.15
            End If
            If A = "oBU" Then
                B = 385.05
            End If
            If A = "oBV" Then
                B = 387.05
            End If
            If A = "oBW" Then
                B = 389.4
            End If
            If A = "oBX" Then
                B = 391.9
            End If
            If A = "oBY" Then
                B = 394.9
            End If
            If A = "oBZ" Then
                B = 398.05
            End If
            If A = "oBa" Then
                B = 401.6
            End If
            If A = "oBb" Then
                B = 405.45
            End If
            If A = "oBc" Then
                B = 409.65
            End If
            If A = "oBd" Then
                B = 414.25
            End If
            If A = "oBe" Then
                B = 419.4
            End If
            If A = "oBf" Then
                B = 424.7
            End If
            If A = "oBg" Then
                B = 430.55
            End If
            ' oBh gives 436.8. oBj, two keys later, ends the group at 450.55, a rise of 72.85 over
            ' oBM.
            If A = "oBh" Then
                B = 436.8
            End If
            If A = "oBi" Then
                B = 443.45
            End If
            If A = "oBj" Then
                B = 450.55
            End If
            ' Group tB has 15 keys: the fourteen from tBM to tBZ, then tBe. tBa to tBd have no
            ' block, so those codes return whatever B already held. The values start at 347.25 for
            ' tBM to tBP and end at 402.35 for tBe.
            If A = "tBM" Then
                B = 347.25
            End If
            If A = "tBN" Then
                B = 347.25
            End If
            If A = "tBO" Then
                B = 347.25
            End If
            If A = "tBP" Then
                B = 347.25
            End If
            If A = "tBQ" Then
                B = 348.95
            End If
            If A = "tBR" Then
                B = 348.75
            End If
            If A = "tBS" Then
                B = 352.95
            End If
            If A = "tBT" Then
                B = 355.2
            End If
            If A = "tBU" Then
                B = 357.85
            End If
            If A = "tBV" Then
                B = 360.65
            End If
            If A = "tBW" Then
                B = 364.0
            End If
            If A = "tBX" Then
                B = 367.5
            End If
            If A = "tBY" Then
                B = 371.35
            End If
            If A = "tBZ" Then
                B = 375.45
            End If
            ' tBe is the only lowercase key in tB. A call with "tBe" sets B to 402.35 here, and
            ' that value is returned after the remaining blocks fail.
            If A = "tBe" Then
                B = 402.35
            End If
            ' Group yB has 10 keys, yBM to yBU and then yBZ, with values from 324.25 to 361.25.
            ' yBV to yBY and all lowercase endings have no block.
            If A = "yBM" Then
                B = 324.25
            End If
            If A = "yBN" Then
                B = 324.25
            End If
            If A = "yBO" Then
                B = 324.25
            End If
            If A = "yBP" Then
                B = 324.25
            End If
            If A = "yBQ" Then
                B = 326.7
            End If
            If A = "yBR" Then
                B = 329.25
            End If
            If A = "yBS" Then
                B = 332.15
            End If
            If A = "yBT" Then
                B = 335.3
            End If
            If A = "yBU" Then
                B = 338.8
            End If
            ' yBZ gives 361.25, which is 22.45 more than yBU's 338.8.
            If A = "yBZ" Then
                B = 361.25
            End If
            ' Group ÁB is the only group whose first character lies outside ASCII, and the only
            ' one that starts at P instead of M. Its 14 keys are ÁBP to ÁBY and ÁBa to ÁBd, with
            ' values from 308.4 to 396.2. As with the other non-ASCII keys, a caller must pass the
            ' same Unicode Á for any of these blocks to match.
            If A = "ÁBP" Then
                B = 308.4
            End If
            If A = "ÁBQ" Then
                B = 311.5
            End If
            If A = "ÁBR" Then
                B = 314.9
            End If
            If A = "ÁBS" Then
                B = 318.6
            End If
            If A = "ÁBT" Then
                B = 322.6
            End If
            If A = "ÁBU" Then
                B = 326.9
            End If
            ' ÁBV gives 342.6, which is 15.7 above ÁBU's 326.9. The earlier steps in this group
            ' were between 3.1 and 4.3.
            If A = "ÁBV" Then
                B = 342.6
            End If
            If A = "ÁBW" Then
                B = 346.75
            End If
            If A = "ÁBX" Then
                B = 351.2
            End If
            If A = "ÁBY" Then
                B = 356.0
            End If
            ' ÁBa to ÁBd close the table. There is no ÁBZ block, so after ÁBY the next key with a
            ' value is ÁBa at 380.05.
            If A = "ÁBa" Then
                B = 380.05
            End If
            If A = "ÁBb" Then
                B = 385.05
            End If
            If A = "ÁBc" Then
                B = 390.4
            End If
            If A = "ÁBd" Then
                B = 396.2
            End If
            ' Returns B as it stands after all 806 tests. That is the matched value or, when
            ' nothing matched, B's value from before the call. For example, a call with "UKa"
            ' returns 78.65 and leaves 78.65 in B, so a following call with "XYZ" also returns
            ' 78.65.
            Return B


        End Function


    End Class


End Module
