' Maps short three-character codes to fixed Double rates through two shared lookup functions, one
' per plan table. Each function compares its argument A against a run of string literals using
' independent If statements. It writes the matching rate into B and returns B only after every
' test has run. Neither function needs a call order, but both write to the same B, so a call whose
' code matches nothing returns whatever value B held before the call.
Partial Friend Module TPrates
    Partial Friend NotInheritable Class TPRateTables
#Region "موقت"
        ''' <summary>
        ''' Recognizes just two codes: KBA gives 976 and FBA gives 995, with the integer literals
        ''' returned as Double. Any other A leaves B untouched.
        ''' </summary>
        Public Shared Function Plan171(ByVal A As String) As Double
            If A = "KBA" Then B = 976
            If A = "FBA" Then B = 995
            Return B
        End Function
        ''' <summary>
        ''' Holds three families of rates keyed by a first letter of J, M or P, with B fixed as the
        ''' middle letter and the third character acting as a step. Within each family the rate only
        ''' rises as the third character moves through the listed order: P to Z, then a to z, then
        ''' the accented letters. For example, JBP gives 716.4, JBQ 716.6 and JBR 716.8. Every If
        ''' runs even after a match, but no literal repeats, so at most one assignment fires.
        ''' </summary>
        Public Shared Function Plan175(ByVal A As String) As Double
            ' The 52 J codes span 716.4 to 823.15, and the gap between neighbours widens along the
            ' steps, from 0.2 at JBP to JBQ up to 6.9 at JBÌ to JBÍ.
            If A = "JBP" Then B = 716.4
            If A = "JBQ" Then B = 716.6
            If A = "JBR" Then B = 716.8
            If A = "JBS" Then B = 716.95
            If A = "JBT" Then B = 717.05
            If A = "JBU" Then B = 717.2
            If A = "JBV" Then B = 717.3
            If A = "JBW" Then B = 717.35
            If A = "JBX" Then B = 717.4
            If A = "JBY" Then B = 717.5
            If A = "JBZ" Then B = 717.55
            If A = "JBa" Then B = 717.65
            If A = "JBb" Then B = 717.75
            If A = "JBc" Then B = 717.95
            If A = "JBd" Then B = 718.15
            If A = "JBe" Then B = 718.45
            If A = "JBf" Then B = 718.8
            If A = "JBg" Then B = 719.25
            If A = "JBh" Then B = 719.75
            If A = "JBi" Then B = 720.4
            If A = "JBj" Then B = 721.05
            If A = "JBk" Then B = 721.8
            If A = "JBl" Then B = 722.65
            If A = "JBm" Then B = 723.6
            If A = "JBn" Then B = 724.65
            If A = "JBo" Then B = 725.8
            ' JBp and JBP carry different rates (727.15 against 716.4). Upper- and lower-case
            ' third letters are therefore separate keys, and the lookup depends on the comparison
            ' telling case apart.
            If A = "JBp" Then B = 727.15
            If A = "JBq" Then B = 728.6
            If A = "JBr" Then B = 730.25
            If A = "JBs" Then B = 732.1
            If A = "JBt" Then B = 734.1
            If A = "JBu" Then B = 736.3
            If A = "JBv" Then B = 738.65
            If A = "JBw" Then B = 741.2
            If A = "JBx" Then B = 743.85
            If A = "JBy" Then B = 746.6
            If A = "JBz" Then B = 749.45
            If A = "JBž" Then B = 752.4
            If A = "JBŸ" Then B = 755.6
            If A = "JBÀ" Then B = 759
            If A = "JBÁ" Then B = 762.65
            If A = "JBÂ" Then B = 766.65
            If A = "JBÃ" Then B = 770.85
            If A = "JBÄ" Then B = 775.1
            If A = "JBÅ" Then B = 779.75
            If A = "JBÇ" Then B = 784.8
            If A = "JBÈ" Then B = 790.5
            If A = "JBÉ" Then B = 796.45
            If A = "JBÊ" Then B = 802.7
            If A = "JBË" Then B = 809.4
            If A = "JBÌ" Then B = 816.25
            If A = "JBÍ" Then B = 823.15

            ' The 49 M codes run from 771.35 to 846.15 and stop at MBÊ, so a code such as MBË
            ' matches nothing here.
            If A = "MBP" Then B = 771.35
            If A = "MBQ" Then B = 771.5
            If A = "MBR" Then B = 771.6
            If A = "MBS" Then B = 771.7
            If A = "MBT" Then B = 771.8
            If A = "MBU" Then B = 771.85
            If A = "MBV" Then B = 771.95
            If A = "MBW" Then B = 772
            If A = "MBX" Then B = 772.05
            If A = "MBY" Then B = 772.15
            If A = "MBZ" Then B = 772.25
            If A = "MBa" Then B = 772.4
            If A = "MBb" Then B = 772.55
            If A = "MBc" Then B = 772.75
            If A = "MBd" Then B = 773
            If A = "MBe" Then B = 773.35
            If A = "MBf" Then B = 773.7
            If A = "MBg" Then B = 774.1
            If A = "MBh" Then B = 774.6
            If A = "MBi" Then B = 775.15
            If A = "MBj" Then B = 775.75
            If A = "MBk" Then B = 776.45
            If A = "MBl" Then B = 777.25
            If A = "MBm" Then B = 778.15
            If A = "MBn" Then B = 779.15
            If A = "MBo" Then B = 780.25
            If A = "MBp" Then B = 781.5
            If A = "MBq" Then B = 782.8
            If A = "MBr" Then B = 784.25
            If A = "MBs" Then B = 785.9
            If A = "MBt" Then B = 787.6
            If A = "MBu" Then B = 789.45
            If A = "MBv" Then B = 791.4
            If A = "MBw" Then B = 793.45
            If A = "MBx" Then B = 795.6
            If A = "MBy" Then B = 797.9
            If A = "MBz" Then B = 800.4
            If A = "MBž" Then B = 803
            If A = "MBŸ" Then B = 805.85
            If A = "MBÀ" Then B = 808.9
            If A = "MBÁ" Then B = 811.95
            If A = "MBÂ" Then B = 815.2
            If A = "MBÃ" Then B = 818.75
            If A = "MBÄ" Then B = 822.65
            If A = "MBÅ" Then B = 826.85
            If A = "MBÇ" Then B = 831.3
            If A = "MBÈ" Then B = 836.15
            If A = "MBÉ" Then B = 841.1
            If A = "MBÊ" Then B = 846.15

            ' The 46 P codes run from 804 to 859.35 and stop at PBÇ, three steps before the M
            ' family ends.
            If A = "PBP" Then B = 804
            If A = "PBQ" Then B = 804.1
            If A = "PBR" Then B = 804.2
            If A = "PBS" Then B = 804.25
            If A = "PBT" Then B = 804.35
            If A = "PBU" Then B = 804.4
            If A = "PBV" Then B = 804.5
            If A = "PBW" Then B = 804.55
            If A = "PBX" Then B = 804.65
            If A = "PBY" Then B = 804.8
            If A = "PBZ" Then B = 804.95
            If A = "PBa" Then B = 805.1
            If A = "PBb" Then B = 805.3
            If A = "PBc" Then B = 805.55
            If A = "PBd" Then B = 805.8
            If A = "PBe" Then B = 806.1
            If A = "PBf" Then B = 806.45
            If A = "PBg" Then B = 806.9
            If A = "PBh" Then B = 807.4
            If A = "PBi" Then B = 807.95
            If A = "PBj" Then B = 808.55
            If A = "PBk" Then B = 809.25
            If A = "PBl" Then B = 810.05
            If A = "PBm" Then B = 810.95
            If A = "PBn" Then B = 811.9
            If A = "PBo" Then B = 812.95
            If A = "PBp" Then B = 814.1
            If A = "PBq" Then B = 815.35
            If A = "PBr" Then B = 816.65
            If A = "PBs" Then B = 818.1
            If A = "PBt" Then B = 819.6
            If A = "PBu" Then B = 821.2
            If A = "PBv" Then B = 822.95
            If A = "PBw" Then B = 824.8
            If A = "PBx" Then B = 826.8
            If A = "PBy" Then B = 828.95
            If A = "PBz" Then B = 831.25
            If A = "PBž" Then B = 833.6
            If A = "PBŸ" Then B = 836.1
            If A = "PBÀ" Then B = 838.8
            If A = "PBÁ" Then B = 841.75
            If A = "PBÂ" Then B = 844.9
            If A = "PBÃ" Then B = 848.2
            If A = "PBÄ" Then B = 851.75
            If A = "PBÅ" Then B = 855.5
            If A = "PBÇ" Then B = 859.35

            ' The result comes back through B rather than directly from each test. A match such as
            ' MBW, giving 772, is therefore returned only after the remaining P tests have also
            ' been checked and failed.
            Return B
        End Function
#End Region

    End Class
End Module
