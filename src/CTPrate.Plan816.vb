' Maps a three-character code to a fixed Double by testing it against every entry of a literal
' table. Each match is written into B, which is not declared in this function and so holds state
' outside it, and the function then returns B. The codes fall into three groups by first letter
' (J, M and P), each followed by B and a final character. Within each group the value rises as
' that final character moves down the table. Nothing here is computed, so a change means editing
' the literal lines.
Partial Friend Module CTPrate
    Partial Friend NotInheritable Class CTPRateTables
        ''' <summary>
        ''' Every If line runs on each call, with no early exit, so if two lines matched the same
        ''' input the later one would win. The comparison uses VB's string =, so the project's
        ''' Option Compare setting decides whether "JBp" and "JBP" are separate keys. Under Binary
        ''' they are separate. Under Text, input "JBP" would match both and the later "JBp" line
        ''' would set 776.75. A Nothing argument compares like an empty string and matches no line
        ''' here.
        ''' </summary>
        Public Shared Function Plan816(ByVal A As String) As Double
            ' The J group has 52 entries, running from 767.95 up to 841.1. The gaps between
            ' neighbours widen along the way, from 0.15 between JBP and JBQ to 4.25 between JBÌ
            ' and JBÍ.
            If A = "JBP" Then B = 767.95
            If A = "JBQ" Then B = 768.1
            If A = "JBR" Then B = 768.25
            If A = "JBS" Then B = 768.4
            If A = "JBT" Then B = 768.5
            If A = "JBU" Then B = 768.55
            If A = "JBV" Then B = 768.65
            If A = "JBW" Then B = 768.7
            If A = "JBX" Then B = 768.8
            If A = "JBY" Then B = 768.85
            If A = "JBZ" Then B = 768.95
            ' Lower-case final characters follow the upper-case ones, so "JBa" gives 769.05, just
            ' above "JBZ" at 768.95.
            If A = "JBa" Then B = 769.05
            If A = "JBb" Then B = 769.15
            If A = "JBc" Then B = 769.35
            If A = "JBd" Then B = 769.55
            If A = "JBe" Then B = 769.75
            If A = "JBf" Then B = 770.05
            If A = "JBg" Then B = 770.35
            If A = "JBh" Then B = 770.75
            If A = "JBi" Then B = 771.2
            If A = "JBj" Then B = 771.7
            If A = "JBk" Then B = 772.25
            If A = "JBl" Then B = 772.95
            If A = "JBm" Then B = 773.7
            If A = "JBn" Then B = 774.6
            If A = "JBo" Then B = 775.6
            If A = "JBp" Then B = 776.75
            If A = "JBq" Then B = 778.0
            If A = "JBr" Then B = 779.45
            If A = "JBs" Then B = 780.95
            If A = "JBt" Then B = 782.65
            If A = "JBu" Then B = 784.4
            If A = "JBv" Then B = 786.3
            If A = "JBw" Then B = 788.25
            If A = "JBx" Then B = 790.3
            If A = "JBy" Then B = 792.4
            If A = "JBz" Then B = 794.55
            ' Matching is exact on these accented characters. Input that encodes them differently,
            ' for example as a base letter plus a separate combining mark, matches no line.
            If A = "JBž" Then B = 796.75
            If A = "JBŸ" Then B = 799.0
            If A = "JBÀ" Then B = 801.35
            If A = "JBÁ" Then B = 803.8
            If A = "JBÂ" Then B = 806.35
            If A = "JBÃ" Then B = 809.05
            If A = "JBÄ" Then B = 811.9
            If A = "JBÅ" Then B = 814.9
            If A = "JBÇ" Then B = 818.1
            If A = "JBÈ" Then B = 821.5
            If A = "JBÉ" Then B = 825.05
            If A = "JBÊ" Then B = 828.8
            If A = "JBË" Then B = 832.75
            If A = "JBÌ" Then B = 836.85
            If A = "JBÍ" Then B = 841.1
            ' The M group has 49 entries and ends at MBÊ, three final characters before the J
            ' group ends. At the same final character it starts above J: "MBc" matches only this
            ' group's line and gives 772.5, against 769.35 for "JBc".
            If A = "MBP" Then B = 771.0
            If A = "MBQ" Then B = 771.15
            If A = "MBR" Then B = 771.25
            If A = "MBS" Then B = 771.35
            If A = "MBT" Then B = 771.45
            If A = "MBU" Then B = 771.55
            If A = "MBV" Then B = 771.6
            If A = "MBW" Then B = 771.7
            If A = "MBX" Then B = 771.8
            If A = "MBY" Then B = 771.9
            If A = "MBZ" Then B = 772.0
            If A = "MBa" Then B = 772.15
            If A = "MBb" Then B = 772.3
            If A = "MBc" Then B = 772.5
            If A = "MBd" Then B = 772.75
            If A = "MBe" Then B = 773.05
            If A = "MBf" Then B = 773.4
            If A = "MBg" Then B = 773.8
            If A = "MBh" Then B = 774.25
            If A = "MBi" Then B = 774.75
            If A = "MBj" Then B = 775.35
            If A = "MBk" Then B = 776.05
            If A = "MBl" Then B = 776.85
            If A = "MBm" Then B = 777.75
            If A = "MBn" Then B = 778.75
            If A = "MBo" Then B = 779.85
            If A = "MBp" Then B = 781.1
            If A = "MBq" Then B = 782.45
            If A = "MBr" Then B = 783.9
            If A = "MBs" Then B = 785.5
            If A = "MBt" Then B = 787.15
            If A = "MBu" Then B = 788.9
            If A = "MBv" Then B = 790.7
            If A = "MBw" Then B = 792.6
            If A = "MBx" Then B = 794.6
            If A = "MBy" Then B = 796.65
            If A = "MBz" Then B = 798.75
            If A = "MBž" Then B = 800.95
            If A = "MBŸ" Then B = 803.2
            If A = "MBÀ" Then B = 805.6
            If A = "MBÁ" Then B = 808.1
            If A = "MBÂ" Then B = 810.7
            If A = "MBÃ" Then B = 813.5
            If A = "MBÄ" Then B = 816.4
            If A = "MBÅ" Then B = 819.5
            If A = "MBÇ" Then B = 822.75
            If A = "MBÈ" Then B = 826.15
            If A = "MBÉ" Then B = 829.7
            If A = "MBÊ" Then B = 833.4
            ' The P group has 46 entries and ends at PBÇ with 825.7. It starts slightly above M:
            ' "PBP" gives 771.55, against 771.0 for "MBP".
            If A = "PBP" Then B = 771.55
            If A = "PBQ" Then B = 771.65
            If A = "PBR" Then B = 771.8
            If A = "PBS" Then B = 771.9
            If A = "PBT" Then B = 771.95
            If A = "PBU" Then B = 772.05
            If A = "PBV" Then B = 772.15
            If A = "PBW" Then B = 772.25
            If A = "PBX" Then B = 772.4
            If A = "PBY" Then B = 772.5
            If A = "PBZ" Then B = 772.7
            If A = "PBa" Then B = 772.85
            If A = "PBb" Then B = 773.1
            If A = "PBc" Then B = 773.35
            If A = "PBd" Then B = 773.65
            If A = "PBe" Then B = 774.0
            If A = "PBf" Then B = 774.4
            If A = "PBg" Then B = 774.9
            If A = "PBh" Then B = 775.45
            If A = "PBi" Then B = 776.05
            If A = "PBj" Then B = 776.8
            If A = "PBk" Then B = 777.6
            If A = "PBl" Then B = 778.5
            If A = "PBm" Then B = 779.5
            If A = "PBn" Then B = 780.65
            If A = "PBo" Then B = 781.85
            If A = "PBp" Then B = 783.15
            If A = "PBq" Then B = 784.55
            If A = "PBr" Then B = 786.0
            If A = "PBs" Then B = 787.6
            If A = "PBt" Then B = 789.25
            If A = "PBu" Then B = 791.0
            If A = "PBv" Then B = 792.8
            If A = "PBw" Then B = 794.75
            If A = "PBx" Then B = 796.75
            If A = "PBy" Then B = 798.8
            If A = "PBz" Then B = 800.95
            If A = "PBž" Then B = 803.25
            If A = "PBŸ" Then B = 805.6
            If A = "PBÀ" Then B = 808.1
            If A = "PBÁ" Then B = 810.7
            If A = "PBÂ" Then B = 813.4
            If A = "PBÃ" Then B = 816.25
            If A = "PBÄ" Then B = 819.25
            If A = "PBÅ" Then B = 822.4
            If A = "PBÇ" Then B = 825.7
            ' When no line matched, B is left unassigned here. The function then returns whatever
            ' B held before the call, such as the value from the previous lookup.
            Return B
        End Function
    End Class
End Module
