''' <summary>
''' Bonusrate2013 turns policy parameters into percentage rates through two shared functions, each
''' built only from a chain of If blocks over its arguments. SVof827 reads a fixed table keyed on Y
''' and T, and AgentCommission picks a commission percentage keyed on plan, term, ppt and Year. The
''' functions keep no shared state and never call each other, so they can be used in any order. Both
''' start from 0.0, and no rule anywhere assigns zero, so a returned 0 always means that no rule
''' matched the inputs.
''' </summary>
Public Class Bonusrate2013
    ''' <summary>
    ''' Looks up a percentage for the pair (Y, T) in a triangular table. The table covers T from 10
    ''' to 20 and, for each T, Y from 3 up to T. Each pair matches at most one If, so the order of
    ''' the blocks does not affect the result. The returned value is on a 0 to 100 scale, such as 30
    ''' or 57.5, not a fraction.
    ''' </summary>
    Public Shared Function SVof827(ByVal Y As Integer, ByVal T As Integer) As Double
        ' This stays 0.0 for any pair outside the table. That includes Y below 3, Y greater than
        ' T, and T outside 10 to 20. For example, SVof827(2, 15) and SVof827(16, 15) both return
        ' 0.
        Dim percentage As Double = 0.0
        ' For T = 20, Y = 8 gives 65 and Y = 9 onward is flat at 80. This is the steepest of the T
        ' groups.
        If (Y = 3 And T = 20) Then
            percentage = 30
        End If
        If (Y = 4 And T = 20) Then
            percentage = 50
        End If
        If (Y = 5 And T = 20) Then
            percentage = 50
        End If
        If (Y = 6 And T = 20) Then
            percentage = 50
        End If
        If (Y = 7 And T = 20) Then
            percentage = 50
        End If
        If (Y = 8 And T = 20) Then
            percentage = 65
        End If
        If (Y = 9 And T = 20) Then
            percentage = 80
        End If
        If (Y = 10 And T = 20) Then
            percentage = 80
        End If
        If (Y = 11 And T = 20) Then
            percentage = 80
        End If
        If (Y = 12 And T = 20) Then
            percentage = 80
        End If
        If (Y = 13 And T = 20) Then
            percentage = 80
        End If
        If (Y = 14 And T = 20) Then
            percentage = 80
        End If
        If (Y = 15 And T = 20) Then
            percentage = 80
        End If
        If (Y = 16 And T = 20) Then
            percentage = 80
        End If
        If (Y = 17 And T = 20) Then
            percentage = 80
        End If
        If (Y = 18 And T = 20) Then
            percentage = 80
        End If
        If (Y = 19 And T = 20) Then
            percentage = 80
        End If
        If (Y = 20 And T = 20) Then
            percentage = 80
        End If
        ' For T = 19 the values rise 60, 70, 80 over Y = 8 to 10 and then stay at 80 through Y =
        ' 19. So T = 19 and T = 20 both end at 80.
        If (Y = 3 And T = 19) Then
            percentage = 30
        End If
        If (Y = 4 And T = 19) Then
            percentage = 50
        End If
        If (Y = 5 And T = 19) Then
            percentage = 50
        End If
        If (Y = 6 And T = 19) Then
            percentage = 50
        End If
        If (Y = 7 And T = 19) Then
            percentage = 50
        End If
        If (Y = 8 And T = 19) Then
            percentage = 60
        End If
        If (Y = 9 And T = 19) Then
            percentage = 70
        End If
        If (Y = 10 And T = 19) Then
            percentage = 80
        End If
        If (Y = 11 And T = 19) Then
            percentage = 80
        End If
        If (Y = 12 And T = 19) Then
            percentage = 80
        End If
        If (Y = 13 And T = 19) Then
            percentage = 80
        End If
        If (Y = 14 And T = 19) Then
            percentage = 80
        End If
        If (Y = 15 And T = 19) Then
            percentage = 80
        End If
        If (Y = 16 And T = 19) Then
            percentage = 80
        End If
        If (Y = 17 And T = 19) Then
            percentage = 80
        End If
        If (Y = 18 And T = 19) Then
            percentage = 80
        End If
        If (Y = 19 And T = 19) Then
            percentage = 80
        End If
        ' For T = 18, Y = 8 to 10 rises in fixed steps of 7.5 (57.5, 65, 72.5). After that the
        ' increments shrink, reaching 77.5 at Y = 18. Several entries are stored to two decimals,
        ' such as 75.71 and 76.67.
        If (Y = 3 And T = 18) Then
            percentage = 30
        End If
        If (Y = 4 And T = 18) Then
            percentage = 50
        End If
        If (Y = 5 And T = 18) Then
            percentage = 50
        End If
        If (Y = 6 And T = 18) Then
            percentage = 50
        End If
        If (Y = 7 And T = 18) Then
            percentage = 50
        End If
        If (Y = 8 And T = 18) Then
            percentage = 57.5
        End If
        If (Y = 9 And T = 18) Then
            percentage = 65
        End If
        If (Y = 10 And T = 18) Then
            percentage = 72.5
        End If
        If (Y = 11 And T = 18) Then
            percentage = 74
        End If
        If (Y = 12 And T = 18) Then
            percentage = 75
        End If
        If (Y = 13 And T = 18) Then
            percentage = 75.71
        End If
        If (Y = 14 And T = 18) Then
            percentage = 76.25
        End If
        If (Y = 15 And T = 18) Then
            percentage = 76.67
        End If
        If (Y = 16 And T = 18) Then
            percentage = 77
        End If
        If (Y = 17 And T = 18) Then
            percentage = 77.27
        End If
        If (Y = 18 And T = 18) Then
            percentage = 77.5
        End If
        ' For T = 17, Y = 8 to 10 climbs in steps of 6 (56, 62, 68). It then tapers to 75 at Y =
        ' 17.
        If (Y = 3 And T = 17) Then
            percentage = 30
        End If
        If (Y = 4 And T = 17) Then
            percentage = 50
        End If
        If (Y = 5 And T = 17) Then
            percentage = 50
        End If
        If (Y = 6 And T = 17) Then
            percentage = 50
        End If
        If (Y = 7 And T = 17) Then
            percentage = 50
        End If
        If (Y = 8 And T = 17) Then
            percentage = 56
        End If
        If (Y = 9 And T = 17) Then
            percentage = 62
        End If
        If (Y = 10 And T = 17) Then
            percentage = 68
        End If
        If (Y = 11 And T = 17) Then
            percentage = 70
        End If
        If (Y = 12 And T = 17) Then
            percentage = 71.43
        End If
        If (Y = 13 And T = 17) Then
            percentage = 72.5
        End If
        If (Y = 14 And T = 17) Then
            percentage = 73.33
        End If
        If (Y = 15 And T = 17) Then
            percentage = 74
        End If
        If (Y = 16 And T = 17) Then
            percentage = 74.55
        End If
        If (Y = 17 And T = 17) Then
            percentage = 75
        End If
        ' For T = 16, Y = 8 to 10 climbs in steps of 5 (55, 60, 65). It ends at 72.5 at Y = 16.
        If (Y = 3 And T = 16) Then
            percentage = 30
        End If
        If (Y = 4 And T = 16) Then
            percentage = 50
        End If
        If (Y = 5 And T = 16) Then
            percentage = 50
        End If
        If (Y = 6 And T = 16) Then
            percentage = 50
        End If
        If (Y = 7 And T = 16) Then
            percentage = 50
        End If
        If (Y = 8 And T = 16) Then
            percentage = 55
        End If
        If (Y = 9 And T = 16) Then
            percentage = 60
        End If
        If (Y = 10 And T = 16) Then
            percentage = 65
        End If
        If (Y = 11 And T = 16) Then
            percentage = 67.14
        End If
        If (Y = 12 And T = 16) Then
            percentage = 68.75
        End If
        If (Y = 13 And T = 16) Then
            percentage = 70
        End If
        If (Y = 14 And T = 16) Then
            percentage = 71
        End If
        If (Y = 15 And T = 16) Then
            percentage = 71.82
        End If
        If (Y = 16 And T = 16) Then
            percentage = 72.5
        End If
		
        ' For T = 15 the Y = 8 to 10 entries are 54.29, 58.57 and 62.86, and the last entry, at Y
        ' = 15, is 70. For example, SVof827(9, 15) returns 58.57.
        If (Y = 3 And T = 15) Then
            percentage = 30
        End If
        If (Y = 4 And T = 15) Then
            percentage = 50
        End If
        If (Y = 5 And T = 15) Then
            percentage = 50
        End If
        If (Y = 6 And T = 15) Then
            percentage = 50
        End If
        If (Y = 7 And T = 15) Then
            percentage = 50
        End If
        If (Y = 8 And T = 15) Then
            percentage = 54.29
        End If
        If (Y = 9 And T = 15) Then
            percentage = 58.57
        End If
        If (Y = 10 And T = 15) Then
            percentage = 62.86
        End If
        If (Y = 11 And T = 15) Then
            percentage = 65
        End If
        If (Y = 12 And T = 15) Then
            percentage = 66.67
        End If
        If (Y = 13 And T = 15) Then
            percentage = 68
        End If
        If (Y = 14 And T = 15) Then
            percentage = 69.09
        End If
        If (Y = 15 And T = 15) Then
            percentage = 70
        End If
        ' For T = 14, Y = 8 to 10 climbs in steps of 3.75. It ends at 67.5 at Y = 14.
        If (Y = 3 And T = 14) Then
            percentage = 30
        End If
        If (Y = 4 And T = 14) Then
            percentage = 50
        End If
        If (Y = 5 And T = 14) Then
            percentage = 50
        End If
        If (Y = 6 And T = 14) Then
            percentage = 50
        End If
        If (Y = 7 And T = 14) Then
            percentage = 50
        End If
        If (Y = 8 And T = 14) Then
            percentage = 53.75
        End If
        If (Y = 9 And T = 14) Then
            percentage = 57.5
        End If
        If (Y = 10 And T = 14) Then
            percentage = 61.25
        End If
        If (Y = 11 And T = 14) Then
            percentage = 63.33
        End If
        If (Y = 12 And T = 14) Then
            percentage = 65
        End If
        If (Y = 13 And T = 14) Then
            percentage = 66.36
        End If
        If (Y = 14 And T = 14) Then
            percentage = 67.5
        End If
		
        ' For T = 13 the entries run 53.33, 56.67, 60 for Y = 8 to 10 and finish at 65 at Y = 13.
        If (Y = 3 And T = 13) Then
            percentage = 30
        End If
        If (Y = 4 And T = 13) Then
            percentage = 50
        End If
        If (Y = 5 And T = 13) Then
            percentage = 50
        End If
        If (Y = 6 And T = 13) Then
            percentage = 50
        End If
        If (Y = 7 And T = 13) Then
            percentage = 50
        End If
        If (Y = 8 And T = 13) Then
            percentage = 53.33
        End If
        If (Y = 9 And T = 13) Then
            percentage = 56.67
        End If
        If (Y = 10 And T = 13) Then
            percentage = 60
        End If
        If (Y = 11 And T = 13) Then
            percentage = 62
        End If
        If (Y = 12 And T = 13) Then
            percentage = 63.64
        End If
        If (Y = 13 And T = 13) Then
            percentage = 65
        End If
		
        ' For T = 12, Y = 8 to 10 climbs in steps of 3 (53, 56, 59). It ends at 62.5 at Y = 12.
        If (Y = 3 And T = 12) Then
            percentage = 30
        End If
        If (Y = 4 And T = 12) Then
            percentage = 50
        End If
        If (Y = 5 And T = 12) Then
            percentage = 50
        End If
        If (Y = 6 And T = 12) Then
            percentage = 50
        End If
        If (Y = 7 And T = 12) Then
            percentage = 50
        End If
        If (Y = 8 And T = 12) Then
            percentage = 53
        End If
        If (Y = 9 And T = 12) Then
            percentage = 56
        End If
        If (Y = 10 And T = 12) Then
            percentage = 59
        End If
        If (Y = 11 And T = 12) Then
            percentage = 60.91
        End If
        If (Y = 12 And T = 12) Then
            percentage = 62.5
        End If
		
        ' For T = 11 the entries are 52.73, 55.45 and 58.18, then 60 at Y = 11.
        If (Y = 3 And T = 11) Then
            percentage = 30
        End If
        If (Y = 4 And T = 11) Then
            percentage = 50
        End If
        If (Y = 5 And T = 11) Then
            percentage = 50
        End If
        If (Y = 6 And T = 11) Then
            percentage = 50
        End If
        If (Y = 7 And T = 11) Then
            percentage = 50
        End If
        If (Y = 8 And T = 11) Then
            percentage = 52.73
        End If
        If (Y = 9 And T = 11) Then
            percentage = 55.45
        End If
        If (Y = 10 And T = 11) Then
            percentage = 58.18
        End If
        If (Y = 11 And T = 11) Then
            percentage = 60
        End If
		
        ' For T = 10, the smallest T in the table, the entries rise in steps of 2.5 to 57.5 at Y =
        ' 10. Across all groups, the final entry where Y = T grows by 2.5 per step of T, from 57.5
        ' at T = 10 to 80 at T = 19, and stays 80 at T = 20.
        If (Y = 3 And T = 10) Then
            percentage = 30
        End If
        If (Y = 4 And T = 10) Then
            percentage = 50
        End If
        If (Y = 5 And T = 10) Then
            percentage = 50
        End If
        If (Y = 6 And T = 10) Then
            percentage = 50
        End If
        If (Y = 7 And T = 10) Then
            percentage = 50
        End If
        If (Y = 8 And T = 10) Then
            percentage = 52.5
        End If
        If (Y = 9 And T = 10) Then
            percentage = 55
        End If
        If (Y = 10 And T = 10) Then
            percentage = 57.5
        End If
		
        ' Across every T group, Y = 3 always gives 30 and Y = 4 to 7 always give 50. Only Y from 8
        ' upward depends on T.
        Return percentage
    End Function
    ''' <summary>
    ''' Computes a commission percentage from plan, term, ppt and Year by running every If block in
    ''' sequence. Blocks do not exit early, so when several conditions match, the last assignment in
    ''' source order wins. Year is split into three bands: at most 1, 2 to 3, and above 3. Because
    ''' the first band is Year &lt;= 1, a Year of 0 or below is treated as the first year. Any plan,
    ''' term, ppt or Year combination that no block covers returns 0.
    ''' </summary>
    Public Shared Function AgentCommission(ByVal plan As Integer, ByVal term As Integer, ByVal ppt As Integer, ByVal Year As Integer) As Double
        ' This is left at 0.0 when no rule fires. Examples are an unlisted plan, plan 814 with a
        ' term below 12, or plan 822 with a term below 5.
        Dim commPercent As Double = 0.0
        ' Plans 814 and 838 share the same schedule. Term 12 to 14 pays 20 in the first band and
        ' term 15 and above pays 25, and both then pay 7.5 and 5 in the later bands. A term below
        ' 12 matches none of these blocks.
        If (plan = 814 And term >= 12 And term <= 14 And Year <= 1) Then
            commPercent = 20
        End If
		
        If (plan = 814 And term >= 12 And term <= 14 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 814 And term >= 12 And term <= 14 And Year > 3) Then
            commPercent = 5
        End If
		
        If (plan = 838 And term >= 12 And term <= 14 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 838 And term >= 12 And term <= 14 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 838 And term >= 12 And term <= 14 And Year > 3) Then
            commPercent = 5
        End If
		
        ' These term-15-and-above rows cannot overlap the 12 to 14 rows above, so their order
        ' relative to them does not matter.
        If (plan = 814 And term >= 15 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 814 And term >= 15 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 814 And term >= 15 And Year > 3) Then
            commPercent = 5
        End If
		
        If (plan = 838 And term >= 15 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 838 And term >= 15 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 838 And term >= 15 And Year > 3) Then
            commPercent = 5
        End If
		
        ' Plans 821 and 820 ignore term and ppt. They pay 20, then 7.5, then 5 by Year band.
        If (plan = 821 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 821 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 821 And Year > 3) Then
            commPercent = 5
        End If
		
        If (plan = 820 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 820 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 820 And Year > 3) Then
            commPercent = 5
        End If

        ' Plan 830 pays 10 in the first band and 5 in both later bands, regardless of term.
        If (plan = 830 And Year <= 1) Then
            commPercent = 10
        End If
        If (plan = 830 And Year >= 2 And Year <= 3) Then
            commPercent = 5
        End If
        If (plan = 830 And Year > 3) Then
            commPercent = 5
        End If

        ' Plan 815 pays 25, 7.5 and 5 by Year band, with no term condition.
        If (plan = 815 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 815 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 815 And Year > 3) Then
            commPercent = 5
        End If

        ' For plans 832 and 833, only the first band depends on term: 20 below term 15 and 25 from
        ' term 15. Later bands pay 7.5 and 5 for any term, including terms below 15.
        If (plan = 832 And Year <= 1) Then
            If (term < 15) Then
                commPercent = 20
            Else
                commPercent = 25
            End If
        End If
        If (plan = 832 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 832 And Year > 3) Then
            commPercent = 5
        End If
        If (plan = 833 And Year <= 1) Then
            If (term < 15) Then
                commPercent = 20
            Else
                commPercent = 25
            End If
        End If
        If (plan = 833 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 833 And Year > 3) Then
            commPercent = 5
        End If
        ' These plans receive a flat 2 for every term, ppt and Year. None of them appears in a
        ' later block, so nothing overrides this value.
        If (plan = 831) Then
            commPercent = 2
        End If
        If (plan = 816) Then
            commPercent = 2
        End If
        If (plan = 826) Then
            commPercent = 2
        End If
        If (plan = 817) Then
            commPercent = 2
        End If
        If (plan = 189) Then
            commPercent = 2
        End If
        If (plan = 837) Then
            commPercent = 2
        End If
        If (plan = 846) Then
            commPercent = 2
        End If
        ' For plans 822 and 823, term 5 to 9 pays 10, then 5, then 5. A term below 5 leaves the
        ' result at 0.
        If (plan = 822 And term >= 5 And term <= 9 And Year <= 1) Then
            commPercent = 10
        End If
        If (plan = 822 And term >= 5 And term <= 9 And Year >= 2 And Year <= 3) Then
            commPercent = 5
        End If
        If (plan = 822 And term >= 5 And term <= 9 And Year > 3) Then
            commPercent = 5
        End If
        If (plan = 823 And term >= 5 And term <= 9 And Year <= 1) Then
            commPercent = 10
        End If
        If (plan = 823 And term >= 5 And term <= 9 And Year >= 2 And Year <= 3) Then
            commPercent = 5
        End If
        If (plan = 823 And term >= 5 And term <= 9 And Year > 3) Then
            commPercent = 5
        End If
        ' For term 10 to 14, the first band differs between the plans: 822 pays 15 and 823 pays
        ' 20. The later bands are 7.5 and 5 for both plans. For plan 822 those later-band rows
        ' appear further down, but the term and Year ranges do not overlap, so the scattered order
        ' does not change any result.
        If (plan = 822 And term >= 10 And term <= 14 And Year <= 1) Then
            commPercent = 15
        End If
        If (plan = 823 And term >= 10 And term <= 14 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 823 And term >= 10 And term <= 14 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 823 And term >= 10 And term <= 14 And Year > 3) Then
            commPercent = 5
        End If
        If (plan = 823 And term >= 15 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 823 And term >= 15 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 823 And term >= 15 And Year > 3) Then
            commPercent = 5
        End If
        If (plan = 822 And term >= 10 And term <= 14 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 822 And term >= 10 And term <= 14 And Year > 3) Then
            commPercent = 5
        End If
        If (plan = 822 And term >= 15 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 822 And term >= 15 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 822 And term >= 15 And Year > 3) Then
            commPercent = 5
        End If
        ' Plan 827's first band splits at term 15, paying 15 below it and 18.75 from it. Its later
        ' bands require term of at least 10 and pay 5.5 and then 3.75. So plan 827 with term 5 and
        ' Year 2 returns 0.
        If (plan = 827 And term < 15 And Year <= 1) Then
            commPercent = 15
        End If

        If (plan = 827 And term >= 15 And Year <= 1) Then
            commPercent = 18.75
        End If
		
        If (plan = 827 And term >= 10 And Year >= 2 And Year <= 3) Then
            commPercent = 5.5
        End If
        If (plan = 827 And term >= 10 And Year > 3) Then
            commPercent = 3.75
        End If
        ' Plan 904 pays 25, 7.5 and 5 by Year band, with no term condition.
        If (plan = 904 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 904 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 904 And Year > 3) Then
            commPercent = 5
        End If

        ' Plan 834 has three term tiers. Term 5 to 9 pays 10, 5, 5; term 10 to 14 pays 20, 7.5, 5;
        ' term 15 and above pays 25, 7.5, 5. A term below 5 gets 0.
        If (plan = 834 And term >= 5 And term <= 9 And Year <= 1) Then
            commPercent = 10
        End If
        If (plan = 834 And term >= 5 And term <= 9 And Year >= 2 And Year <= 3) Then
            commPercent = 5
        End If
        If (plan = 834 And term >= 5 And term <= 9 And Year > 3) Then
            commPercent = 5
        End If
        If (plan = 834 And term >= 10 And term <= 14 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 834 And term >= 10 And term <= 14 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 834 And term >= 10 And term <= 14 And Year > 3) Then
            commPercent = 5
        End If
        If (plan = 834 And term >= 15 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 834 And term >= 15 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 834 And term >= 15 And Year > 3) Then
            commPercent = 5
        End If

        ' Plan 836 needs a term of at least 16. Exactly 16 pays 20 in the first band, and any
        ' longer term pays 25. Both then pay 7.5 and 5 in the later bands, while a term below 16
        ' returns 0.
        If (plan = 836 And term = 16 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 836 And term > 16 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 836 And term >= 16 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 836 And term >= 16 And Year > 3) Then
            commPercent = 5
        End If
        ' Plan 818 is keyed on ppt, not term, and uses only two Year bands (at most 1, and above
        ' 1). A ppt of 1 pays 2 in every year. A larger ppt pays 7.5 in the first year and 2 after
        ' that. A ppt of 0 or below returns 0.
        If (plan = 818 And ppt = 1) Then
            commPercent = 2
        End If
        If (plan = 818 And ppt > 1 And Year <= 1) Then
            commPercent = 7.5
        End If
        If (plan = 818 And ppt > 1 And Year > 1) Then
            commPercent = 2
        End If
        ' Plan 853 follows the same pattern as 818 but with different rates. A ppt of 1 pays 2; a
        ' larger ppt pays 10 in the first year and 5 after that.
        If (plan = 853 And ppt = 1) Then
            commPercent = 2
        End If
        If (plan = 853 And ppt > 1 And Year <= 1) Then
            commPercent = 10
        End If
        If (plan = 853 And ppt > 1 And Year > 1) Then
            commPercent = 5
        End If
		
        ' This is plan 847's base schedule of 20, 7.5 and 5, which applies for any term.
        If (plan = 847 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 847 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 847 And Year > 3) Then
            commPercent = 5
        End If
		
        ' For plan 847 with term 20, this block runs after the base schedule and overrides the
        ' first band to 25. For example, term 20 and Year 1 first sets 20 and then 25. The
        ' later-band values here are the same as the base values.
        If (plan = 847 And term = 20 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 847 And term = 20 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 847 And term = 20 And Year > 3) Then
            commPercent = 5
        End If
		
        ' Plan 841 pays 20, 7.5, 5 for term 10 to 20 and 25, 7.5, 5 for term 21 to 30. A term
        ' below 10 or above 30 returns 0.
        If (plan = 841 And term >= 10 And term <= 20 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 841 And term >= 10 And term <= 20 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 841 And term >= 10 And term <= 20 And Year > 3) Then
            commPercent = 5
        End If
		
        If (plan = 841 And term >= 21 And term <= 30 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 841 And term >= 21 And term <= 30 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 841 And term >= 21 And term <= 30 And Year > 3) Then
            commPercent = 5
        End If
		
        ' Plans 843 and 844 use identical tiers. Term 10 to 14 pays 20, 7.5, 5, and term 15 to 20
        ' pays 25, 7.5, 5. A term outside 10 to 20 returns 0.
        If (plan = 843 And term >= 10 And term <= 14 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 843 And term >= 10 And term <= 14 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 843 And term >= 10 And term <= 14 And Year > 3) Then
            commPercent = 5
        End If

        If (plan = 843 And term >= 15 And term <= 20 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 843 And term >= 15 And term <= 20 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 843 And term >= 15 And term <= 20 And Year > 3) Then
            commPercent = 5
        End If
		
        If (plan = 844 And term >= 10 And term <= 14 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 844 And term >= 10 And term <= 14 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 844 And term >= 10 And term <= 14 And Year > 3) Then
            commPercent = 5
        End If
		
        If (plan = 844 And term >= 15 And term <= 20 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 844 And term >= 15 And term <= 20 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 844 And term >= 15 And term <= 20 And Year > 3) Then
            commPercent = 5
        End If
		
        ' Plan 845 pays 25, 7.5 and 5 by Year band, with no term condition.
        If (plan = 845 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 845 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 845 And Year > 3) Then
            commPercent = 5
        End If
		
        ' Plan 848 is keyed on ppt and accepts only 10, 12, 14 or 16; any other ppt returns 0. In
        ' the first year, 16 pays 25 and the other three pay 20, and Years 2 to 3 pay 7.5.
        If (plan = 848 And (ppt = 10 Or ppt = 12 Or ppt = 14) And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 848 And ppt = 16 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 848 And (ppt = 10 Or ppt = 12 Or ppt = 14 Or ppt = 16) And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        ' Year 4 through ppt - 1 pays 5; for example, ppt 12 covers Years 4 to 11.
        If (plan = 848 And (ppt = 10 Or ppt = 12 Or ppt = 14 Or ppt = 16) And Year >= 4 And Year <= (ppt - 1)) Then
            commPercent = 5
        End If
        ' The year equal to ppt pays 7.5 again. Past that year no rule matches, so for example
        ' plan 848 with ppt 12 returns 7.5 at Year 12 and 0 at Year 13.
        If (plan = 848 And (ppt = 10 Or ppt = 12 Or ppt = 14 Or ppt = 16) And Year = ppt) Then
            commPercent = 7.5
        End If
		
        ' Plan 905 uses the same two term tiers as 843 and 844. A term outside 10 to 20 returns 0.
        If (plan = 905 And term >= 10 And term <= 14 And Year <= 1) Then
            commPercent = 20
        End If
        If (plan = 905 And term >= 10 And term <= 14 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 905 And term >= 10 And term <= 14 And Year > 3) Then
            commPercent = 5
        End If
		
        If (plan = 905 And term >= 15 And term <= 20 And Year <= 1) Then
            commPercent = 25
        End If
        If (plan = 905 And term >= 15 And term <= 20 And Year >= 2 And Year <= 3) Then
            commPercent = 7.5
        End If
        If (plan = 905 And term >= 15 And term <= 20 And Year > 3) Then
            commPercent = 5
        End If
		
        ' Every plan in this list shares one ppt-tiered schedule; term plays no part here. A ppt
        ' of 1 or above 100 matches no tier and returns 0. Plan 112 is in this list, but it can be
        ' overridden by the term-5 block that follows.
        If (plan = 1 Or plan = 2 Or plan = 3 Or plan = 4 Or plan = 5 Or plan = 6 Or plan = 9 Or plan = 10 Or plan = 11 Or plan = 12 Or plan = 14 Or plan = 15 Or plan = 16 Or plan = 17 Or plan = 18 Or plan = 19 Or plan = 20 Or plan = 22 Or plan = 23 Or plan = 24 Or plan = 25 Or plan = 26 Or plan = 27 Or plan = 28 Or plan = 33 Or plan = 34 Or plan = 46 Or plan = 47 Or plan = 48 Or plan = 83 Or plan = 84 Or plan = 88 Or plan = 89 Or plan = 90 Or plan = 91 Or plan = 104 Or plan = 105 Or plan = 110 Or plan = 121 Or plan = 112 Or plan = 133 Or plan = 149 Or plan = 151) Then
            ' First-band rates by ppt tier are 5 for 2 to 4, 10 for 5 to 9, 20 for 10 to 14, and
            ' 25 for 15 to 100.
            If (ppt >= 2 And ppt <= 4 And Year <= 1) Then
                commPercent = 5
            End If
            If (ppt >= 5 And ppt <= 9 And Year <= 1) Then
                commPercent = 10
            End If
            If (ppt >= 10 And ppt <= 14 And Year <= 1) Then
                commPercent = 20
            End If
            If (ppt >= 15 And ppt <= 100 And Year <= 1) Then
                commPercent = 25
            End If
            ' Years 2 to 3 pay 2.25, 5, 7.5 and 7.5 across the four ppt tiers, in the same order
            ' as above.
            If (ppt >= 2 And ppt <= 4 And Year >= 2 And Year <= 3) Then
                commPercent = 2.25
            End If
            If (ppt >= 5 And ppt <= 9 And Year >= 2 And Year <= 3) Then
                commPercent = 5
            End If
            If (ppt >= 10 And ppt <= 14 And Year >= 2 And Year <= 3) Then
                commPercent = 7.5
            End If
            If (ppt >= 15 And ppt <= 100 And Year >= 2 And Year <= 3) Then
                commPercent = 7.5
            End If
            ' After Year 3, the ppt 2 to 4 tier keeps 2.25 and every other tier pays 5.
            If (ppt >= 2 And ppt <= 4 And Year > 3) Then
                commPercent = 2.25
            End If
            If (ppt >= 5 And ppt <= 9 And Year > 3) Then
                commPercent = 5
            End If
            If (ppt >= 10 And ppt <= 14 And Year > 3) Then
                commPercent = 5
            End If
            If (ppt >= 15 And ppt <= 100 And Year > 3) Then
                commPercent = 5
            End If
        End If
		
        ' This block runs after the list above, so for plan 112 with term 5 it replaces the
        ' ppt-based rate. The result is 5 in the first year and 2.25 afterwards, whatever ppt is.
        ' For example, plan 112, term 5, ppt 15 and Year 1 is first set to 25 and then overwritten
        ' with 5.
        If (plan = 112 And term = 5) Then
            If (Year <= 1) Then
                commPercent = 5
            End If
            If (Year >= 2 And Year <= 3) Then
                commPercent = 2.25
            End If
            If (Year > 3) Then
                commPercent = 2.25
            End If
        End If
		
        ' These plans pay only when ppt is exactly 12: 15 in the first band, 8 in Years 2 to 3,
        ' and 6 after that. Any other ppt leaves the result at 0. None of these plans appears in
        ' the earlier list, so no other block competes with this one.
        If (plan = 74 Or plan = 75 Or plan = 76 Or plan = 77 Or plan = 78 Or plan = 79 Or plan = 85 Or plan = 86 Or plan = 93 Or plan = 103 Or plan = 106 Or plan = 107 Or plan = 108 Or plan = 124 Or plan = 125 Or plan = 126 Or plan = 73 Or plan = 123) Then
            If (ppt = 12 And Year <= 1) Then
                commPercent = 15
            End If
            If (ppt = 12 And Year >= 2 And Year <= 3) Then
                commPercent = 8
            End If
            If (ppt = 12 And Year > 3) Then
                commPercent = 6
            End If
        End If
		
        ' The value returned here is whatever the last matching block assigned, or 0.0 if none
        ' matched.
        Return commPercent
    End Function
End Class
