' Holds fixed lookup tables inside the PlanDB class that map small integer keys to hard-coded
' Double values through chains of independent If tests. One method returns a two-element array for
' a pair of keys, and the others return a single value for one key or for a pair of keys. No
' method reads shared state or calls another, so they can be called in any order without setup. A
' key that matches no branch falls through to a zero result, because the locals start at 0 and
' nothing raises an error. Several tables repeat the same sequence of figures. SVtable817 depends
' only on T minus D, and each bonus table reproduces one SVtable817 column from key 3 upward.
Partial Module perfectDBnew

    Partial Class PlanDB

        ''' <summary>
        ''' Looks up a pair of figures for So_Yrs from 2 through 10 and So_row from 1 through
        ''' So_Yrs, and returns them in a new two-element array. Index 0 holds the figure stored in
        ''' AnnuityDent and index 1 the figure stored in RefundDent. Within one So_Yrs the first
        ''' figure is the same on every row. The second figure falls as So_row grows and reaches 0
        ''' when So_row equals So_Yrs. Any other pair, such as So_Yrs 1, So_Yrs 11 or So_row 0,
        ''' matches no branch and yields {0, 0}.
        ''' </summary>
        Public Shared Function SettlementOption(So_Yrs As Integer, So_row As Integer) As Double()

            ' Both figures start at 0, so a key pair with no matching branch returns zeros instead
            ' of failing. A matched pair never has a first figure of 0, so a caller can tell an
            ' unmatched pair from a last row by checking index 0.
            Dim AnnuityDent As Double = 0
            Dim RefundDent As Double = 0

            ' The upper bound is 1, so the array has exactly two slots, indexes 0 and 1. A fresh
            ' array is built on every call, so a caller that changes the returned values does not
            ' affect later calls.
            Dim SettlementValues(1) As Double
            SettlementValues(0) = 0
            SettlementValues(1) = 0

            ' Each test uses And, which in Visual Basic evaluates both comparisons, and no branch
            ' uses ElseIf, so every test runs on every call. No two branches match the same pair,
            ' so their order does not change the result. Example: So_Yrs 2 and So_row 1 gives
            ' {514.56, 485.43}, and the two parts add to 999.99.
            If So_Yrs = 2 And So_row = 1 Then
                AnnuityDent = 514.56
                RefundDent = 485.43
            End If

            ' The last row of each So_Yrs group sets the second figure to 0. Here So_Yrs 2 with
            ' So_row 2 returns {514.56, 0}.
            If So_Yrs = 2 And So_row = 2 Then
                AnnuityDent = 514.56
                RefundDent = 0
            End If

            ' Each So_Yrs group has exactly So_Yrs rows, so So_Yrs 3 has rows 1 to 3. A row beyond
            ' that, such as So_Yrs 3 with So_row 4, is not listed and returns {0, 0}.
            If So_Yrs = 3 And So_row = 1 Then
                AnnuityDent = 352.93
                RefundDent = 647.06
            End If

            ' Worked case: So_Yrs 3 with So_row 2 fails every other test and leaves AnnuityDent at
            ' 352.93 and RefundDent at 332.95. The two assignments just before the Return copy
            ' these into the result.
            If So_Yrs = 3 And So_row = 2 Then
                AnnuityDent = 352.93
                RefundDent = 332.95
            End If

            If So_Yrs = 3 And So_row = 3 Then
                AnnuityDent = 352.93
                RefundDent = 0
            End If

            ' The first-row pair for So_Yrs 4 adds to 1000.02 (272.26 plus 727.76), while the pair
            ' for So_Yrs 5 adds to exactly 1000 (223.96 plus 776.04). Each figure is therefore a
            ' separate literal and is not derived from the other.
            If So_Yrs = 4 And So_row = 1 Then
                AnnuityDent = 272.26
                RefundDent = 727.76
            End If

            If So_Yrs = 4 And So_row = 2 Then
                AnnuityDent = 272.26
                RefundDent = 499.16
            End If

            If So_Yrs = 4 And So_row = 3 Then
                AnnuityDent = 272.26
                RefundDent = 256.85
            End If

            If So_Yrs = 4 And So_row = 4 Then
                AnnuityDent = 272.26
                RefundDent = 0
            End If

            ' The shared first figure shrinks as So_Yrs grows: 514.56 for 2, 352.93 for 3, 272.26
            ' for 4, 223.96 for 5, and down to 128.18 for 10.
            If So_Yrs = 5 And So_row = 1 Then
                AnnuityDent = 223.96
                RefundDent = 776.04
            End If

            If So_Yrs = 5 And So_row = 2 Then
                AnnuityDent = 223.96
                RefundDent = 598.64
            End If

            If So_Yrs = 5 And So_row = 3 Then
                AnnuityDent = 223.96
                RefundDent = 410.6
            End If

            If So_Yrs = 5 And So_row = 4 Then
                AnnuityDent = 223.96
                RefundDent = 211.28
            End If

            If So_Yrs = 5 And So_row = 5 Then
                AnnuityDent = 223.96
                RefundDent = 0
            End If

            ' The So_Yrs 6 group follows the same pattern: the first figure is 191.85 on all six
            ' rows, and the second falls from 808.14 at row 1 to 180.99 at row 5, then 0 at row 6.
            If So_Yrs = 6 And So_row = 1 Then
                AnnuityDent = 191.85
                RefundDent = 808.14
            End If

            If So_Yrs = 6 And So_row = 2 Then
                AnnuityDent = 191.85
                RefundDent = 664.78
            End If

            If So_Yrs = 6 And So_row = 3 Then
                AnnuityDent = 191.85
                RefundDent = 512.82
            End If

            If So_Yrs = 6 And So_row = 4 Then
                AnnuityDent = 191.85
                RefundDent = 351.74
            End If

            If So_Yrs = 6 And So_row = 5 Then
                AnnuityDent = 191.85
                RefundDent = 180.99
            End If

            If So_Yrs = 6 And So_row = 6 Then
                AnnuityDent = 191.85
                RefundDent = 0
            End If

            ' The literal 169 is an Integer and widens implicitly to the Double 169.0 when
            ' assigned, so it behaves like the other figures.
            If So_Yrs = 7 And So_row = 1 Then
                AnnuityDent = 169
                RefundDent = 831.05
            End If

            If So_Yrs = 7 And So_row = 2 Then
                AnnuityDent = 169
                RefundDent = 711.91
            End If

            If So_Yrs = 7 And So_row = 3 Then
                AnnuityDent = 169
                RefundDent = 585.62
            End If

            If So_Yrs = 7 And So_row = 4 Then
                AnnuityDent = 169
                RefundDent = 451.75
            End If

            If So_Yrs = 7 And So_row = 5 Then
                AnnuityDent = 169
                RefundDent = 309.85
            End If

            If So_Yrs = 7 And So_row = 6 Then
                AnnuityDent = 169
                RefundDent = 159.44
            End If

            If So_Yrs = 7 And So_row = 7 Then
                AnnuityDent = 169
                RefundDent = 0
            End If

            ' So_Yrs 8 has eight rows. The second figure falls 848.07, 747.03, 639.93 and onward
            ' to 143.32 at row 7, then 0 at row 8.
            If So_Yrs = 8 And So_row = 1 Then
                AnnuityDent = 151.92
                RefundDent = 848.07
            End If

            If So_Yrs = 8 And So_row = 2 Then
                AnnuityDent = 151.92
                RefundDent = 747.03
            End If

            If So_Yrs = 8 And So_row = 3 Then
                AnnuityDent = 151.92
                RefundDent = 639.93
            End If

            If So_Yrs = 8 And So_row = 4 Then
                AnnuityDent = 151.92
                RefundDent = 526.41
            End If

            If So_Yrs = 8 And So_row = 5 Then
                AnnuityDent = 151.92
                RefundDent = 406.08
            End If

            If So_Yrs = 8 And So_row = 6 Then
                AnnuityDent = 151.92
                RefundDent = 278.53
            End If

            If So_Yrs = 8 And So_row = 7 Then
                AnnuityDent = 151.92
                RefundDent = 143.32
            End If

            If So_Yrs = 8 And So_row = 8 Then
                AnnuityDent = 151.92
                RefundDent = 0
            End If

            ' For So_Yrs 9 the drop between neighbouring rows grows from 87.02 (861.29 to 774.27)
            ' to 130.85 at the final step to 0, so the second figure does not fall linearly.
            If So_Yrs = 9 And So_row = 1 Then
                AnnuityDent = 138.7
                RefundDent = 861.29
            End If

            If So_Yrs = 9 And So_row = 2 Then
                AnnuityDent = 138.7
                RefundDent = 774.27
            End If

            If So_Yrs = 9 And So_row = 3 Then
                AnnuityDent = 138.7
                RefundDent = 682.03
            End If

            If So_Yrs = 9 And So_row = 4 Then
                AnnuityDent = 138.7
                RefundDent = 584.25
            End If

            If So_Yrs = 9 And So_row = 5 Then
                AnnuityDent = 138.7
                RefundDent = 480.61
            End If

            If So_Yrs = 9 And So_row = 6 Then
                AnnuityDent = 138.7
                RefundDent = 370.75
            End If

            If So_Yrs = 9 And So_row = 7 Then
                AnnuityDent = 138.7
                RefundDent = 254.29
            End If

            If So_Yrs = 9 And So_row = 8 Then
                AnnuityDent = 138.7
                RefundDent = 130.85
            End If

            If So_Yrs = 9 And So_row = 9 Then
                AnnuityDent = 138.7
                RefundDent = 0
            End If

            ' So_Yrs 10 is the largest group. Any So_Yrs above 10 matches no test and returns {0,
            ' 0}.
            If So_Yrs = 10 And So_row = 1 Then
                AnnuityDent = 128.18
                RefundDent = 871.85
            End If

            If So_Yrs = 10 And So_row = 2 Then
                AnnuityDent = 128.18
                RefundDent = 795.98
            End If

            If So_Yrs = 10 And So_row = 3 Then
                AnnuityDent = 128.18
                RefundDent = 715.56
            End If

            If So_Yrs = 10 And So_row = 4 Then
                AnnuityDent = 128.18
                RefundDent = 630.31
            End If

            If So_Yrs = 10 And So_row = 5 Then
                AnnuityDent = 128.18
                RefundDent = 539.95
            End If

            If So_Yrs = 10 And So_row = 6 Then
                AnnuityDent = 128.18
                RefundDent = 444.16
            End If

            If So_Yrs = 10 And So_row = 7 Then
                AnnuityDent = 128.18
                RefundDent = 342.63
            End If

            If So_Yrs = 10 And So_row = 8 Then
                AnnuityDent = 128.18
                RefundDent = 235.01
            End If

            If So_Yrs = 10 And So_row = 9 Then
                AnnuityDent = 128.18
                RefundDent = 120.93
            End If

            ' Row 10 of So_Yrs 10 is the last branch. As in every group, So_row equal to So_Yrs
            ' gives a second figure of 0.
            If So_Yrs = 10 And So_row = 10 Then
                AnnuityDent = 128.18
                RefundDent = 0
            End If

            ' The locals are copied into the array only after every test has run, so if two
            ' branches ever matched the same pair, the later one would win. As written, exactly
            ' one branch matches or none does.
            SettlementValues(0) = AnnuityDent
            SettlementValues(1) = RefundDent

            ' The caller receives the two figures by position, first figure at index 0 and second
            ' at index 1.
            Return SettlementValues

        End Function

        ''' <summary>
        ''' Maps Y from 1 through 25 to a single Double. Y 1 and 2 give 0, Y 3 gives 30, and Y 4 to
        ''' 7 give 50. From Y 8 the value climbs in equal steps of about 1.76 (30 spread over 17
        ''' steps) until it reaches 80 at Y 24, and it stays at 80 for Y 25. Any Y outside 1 to 25
        ''' matches no branch and returns 0.
        ''' </summary>
        Public Shared Function GSVofPRmsPlan821(Y As Integer) As Double

            ' This local has no initializer, so it holds the Double default of 0, and that default
            ' is what an unmatched Y returns.
            Dim GSVofPRms As Double

            ' Y 1 and Y 2 set the value to 0 explicitly, which is the same result as an unmatched
            ' Y, so a result of 0 alone does not show that Y was in range.
            If Y = 1 Then
                GSVofPRms = 0
            End If

            If Y = 2 Then
                GSVofPRms = 0
            End If

            ' Y 3 is the first non-zero entry and sits between the zeros of Y 1 and 2 and the flat
            ' run of 50 for Y 4 to 7.
            If Y = 3 Then
                GSVofPRms = 30
            End If

            If Y = 4 Then
                GSVofPRms = 50
            End If

            If Y = 5 Then
                GSVofPRms = 50
            End If

            If Y = 6 Then
                GSVofPRms = 50
            End If

            If Y = 7 Then
                GSVofPRms = 50
            End If

            ' Worked step: 50 plus 30 times (8 minus 7) divided by 17 is 51.7647, which is stored
            ' rounded as 51.76. Y 23 gives 50 plus 30 times 16 over 17, about 78.24.
            If Y = 8 Then
                GSVofPRms = 51.76
            End If

            If Y = 9 Then
                GSVofPRms = 53.53
            End If

            If Y = 10 Then
                GSVofPRms = 55.29
            End If

            If Y = 11 Then
                GSVofPRms = 57.06
            End If

            If Y = 12 Then
                GSVofPRms = 58.82
            End If

            If Y = 13 Then
                GSVofPRms = 60.59
            End If

            If Y = 14 Then
                GSVofPRms = 62.35
            End If

            If Y = 15 Then
                GSVofPRms = 64.12
            End If

            If Y = 16 Then
                GSVofPRms = 65.88
            End If

            If Y = 17 Then
                GSVofPRms = 67.65
            End If

            If Y = 18 Then
                GSVofPRms = 69.41
            End If

            If Y = 19 Then
                GSVofPRms = 71.18
            End If

            If Y = 20 Then
                GSVofPRms = 72.94
            End If

            If Y = 21 Then
                GSVofPRms = 74.71
            End If

            If Y = 22 Then
                GSVofPRms = 76.47
            End If

            If Y = 23 Then
                GSVofPRms = 78.24
            End If

            ' Y 24 reaches the cap of 80 and Y 25 repeats it. The table has no entries above 25.
            If Y = 24 Then
                GSVofPRms = 80
            End If

            If Y = 25 Then
                GSVofPRms = 80
            End If

            ' Returns the value set by the single matching test, or 0 when none matched.
            Return GSVofPRms

        End Function


        ''' <summary>
        ''' Has the same shape as GSVofPRmsPlan821 but covers Y 1 through 20. It gives 0 for Y 1 and
        ''' 2, 30 for Y 3 and 50 for Y 4 to 7. It then rises in steps of exactly 2.5 from 52.5 at Y
        ''' 8 to 80 at Y 19, and holds 80 for Y 20. Any Y above 20 returns 0 here, while the Plan821
        ''' table has entries up to 25, so the two give different results for large Y.
        ''' </summary>
        Public Shared Function GSVofPrmsPlan820(Y As Integer) As Double

            ' This local has no initializer, so it holds the Double default of 0, which an
            ' unmatched Y returns.
            Dim GSVofPRms As Double

            If Y = 1 Then
                GSVofPRms = 0
            End If

            If Y = 2 Then
                GSVofPRms = 0
            End If

            If Y = 3 Then
                GSVofPRms = 30
            End If

            If Y = 4 Then
                GSVofPRms = 50
            End If

            If Y = 5 Then
                GSVofPRms = 50
            End If

            If Y = 6 Then
                GSVofPRms = 50
            End If

            If Y = 7 Then
                GSVofPRms = 50
            End If

            ' Worked step: 50 plus 2.5 times (Y minus 7) gives 52.5 for Y 8 and 77.5 for Y 18. Y
            ' 19 lands on 80, where the table stops climbing.
            If Y = 8 Then
                GSVofPRms = 52.5
            End If

            If Y = 9 Then
                GSVofPRms = 55
            End If

            If Y = 10 Then
                GSVofPRms = 57.5
            End If

            If Y = 11 Then
                GSVofPRms = 60
            End If

            If Y = 12 Then
                GSVofPRms = 62.5
            End If

            If Y = 13 Then
                GSVofPRms = 65
            End If

            If Y = 14 Then
                GSVofPRms = 67.5
            End If

            If Y = 15 Then
                GSVofPRms = 70
            End If

            If Y = 16 Then
                GSVofPRms = 72.5
            End If

            If Y = 17 Then
                GSVofPRms = 75
            End If

            If Y = 18 Then
                GSVofPRms = 77.5
            End If

            If Y = 19 Then
                GSVofPRms = 80
            End If

            ' Y 20 repeats 80, the same cap as the Plan821 table, but that table reaches it five
            ' keys later.
            If Y = 20 Then
                GSVofPRms = 80
            End If

            ' Returns the matched value, or 0 for Y below 1 or above 20.
            Return GSVofPRms

        End Function


        ''' <summary>
        ''' Maps Y from 1 through 25 to a value that rises from 15.28 at Y 3 to 35 at Y 25, with 0
        ''' for Y 1 and 2 and for any Y not listed. From Y 3 upward every entry equals SVtable817
        ''' with T 25 and D equal to Y; for example, Y 10 gives 17.03 in both. Changing one table
        ''' without the other breaks that match.
        ''' </summary>
        Public Shared Function GSVofBonusesPlan821(Y As Integer) As Double
            ' This local defaults to 0, which covers Y 1, Y 2 and any unlisted Y.
            Dim GSVofBonuses As Double
            If Y = 1 Then
                GSVofBonuses = 0
            End If
            If Y = 2 Then
                GSVofBonuses = 0
            End If
            ' The first non-zero key, Y 3, gives 15.28, the same figure SVtable817 returns for D 3
            ' and T 25.
            If Y = 3 Then
                GSVofBonuses = 15.28
            End If
            If Y = 4 Then
                GSVofBonuses = 15.42
            End If
            If Y = 5 Then
                GSVofBonuses = 15.55
            End If
            If Y = 6 Then
                GSVofBonuses = 15.72
            End If
            If Y = 7 Then
                GSVofBonuses = 15.93
            End If
            If Y = 8 Then
                GSVofBonuses = 16.22
            End If
            If Y = 9 Then
                GSVofBonuses = 16.58
            End If
            If Y = 10 Then
                GSVofBonuses = 17.03
            End If
            ' Y 11 and Y 12 both give 17.58. The same repeat appears in every SVtable817 column,
            ' where gaps of 13 and 14 between T and D both give 17.58.
            If Y = 11 Then
                GSVofBonuses = 17.58
            End If
            If Y = 12 Then
                GSVofBonuses = 17.58
            End If
            If Y = 13 Then
                GSVofBonuses = 17.66
            End If
            If Y = 14 Then
                GSVofBonuses = 17.85
            End If
            If Y = 15 Then
                GSVofBonuses = 18.16
            End If
            If Y = 16 Then
                GSVofBonuses = 18.6
            End If
            If Y = 17 Then
                GSVofBonuses = 19.18
            End If
            If Y = 18 Then
                GSVofBonuses = 19.93
            End If
            If Y = 19 Then
                GSVofBonuses = 20.85
            End If
            If Y = 20 Then
                GSVofBonuses = 21.99
            End If
            If Y = 21 Then
                GSVofBonuses = 23.38
            End If
            If Y = 22 Then
                GSVofBonuses = 25.05
            End If
            If Y = 23 Then
                GSVofBonuses = 27.06
            End If
            ' The last two keys jump to 30 and then 35, the largest steps in the table.
            If Y = 24 Then
                GSVofBonuses = 30
            End If
            If Y = 25 Then
                GSVofBonuses = 35
            End If
            ' Returns the matched value, or 0 for Y below 3 or above 25.
            Return GSVofBonuses
        End Function

        ''' <summary>
        ''' Maps Y from 1 through 20, with 0 for Y 1, Y 2 and any unlisted Y. From Y 3 every value
        ''' equals SVtable817 with T 20 and D equal to Y, so Y 3 gives 16.22 and Y 20 gives 35. This
        ''' run ends five keys earlier than in GSVofBonusesPlan821, so each shared figure appears
        ''' five Y values sooner: 30 comes at Y 19 here and at Y 24 there.
        ''' </summary>
        Public Shared Function GSVofBonusesPlan820(Y As Integer) As Double
            ' This local defaults to 0, which is returned when no test matches.
            Dim GSVofBonuses As Double
            If Y = 1 Then
                GSVofBonuses = 0
            End If
            If Y = 2 Then
                GSVofBonuses = 0
            End If
            ' Y 3 starts at 16.22 rather than 15.28 because this table starts further along the
            ' shared sequence: 16.22 is the SVtable817 entry whose T minus D is 17.
            If Y = 3 Then
                GSVofBonuses = 16.22
            End If
            If Y = 4 Then
                GSVofBonuses = 16.58
            End If
            If Y = 5 Then
                GSVofBonuses = 17.03
            End If
            If Y = 6 Then
                GSVofBonuses = 17.58
            End If
            ' Y 6 and Y 7 both give 17.58, the same repeated pair seen in the other bonus table
            ' and in SVtable817.
            If Y = 7 Then
                GSVofBonuses = 17.58
            End If
            If Y = 8 Then
                GSVofBonuses = 17.66
            End If
            If Y = 9 Then
                GSVofBonuses = 17.85
            End If
            If Y = 10 Then
                GSVofBonuses = 18.16
            End If
            If Y = 11 Then
                GSVofBonuses = 18.6
            End If
            If Y = 12 Then
                GSVofBonuses = 19.18
            End If
            If Y = 13 Then
                GSVofBonuses = 19.93
            End If
            If Y = 14 Then
                GSVofBonuses = 20.85
            End If
            If Y = 15 Then
                GSVofBonuses = 21.99
            End If
            If Y = 16 Then
                GSVofBonuses = 23.38
            End If
            If Y = 17 Then
                GSVofBonuses = 25.05
            End If
            If Y = 18 Then
                GSVofBonuses = 27.06
            End If
            ' Y 19 gives 30 and Y 20 gives 35, matching the two largest SVtable817 entries, where
            ' D is one below T or equal to T.
            If Y = 19 Then
                GSVofBonuses = 30
            End If
            If Y = 20 Then
                GSVofBonuses = 35
            End If
            ' Returns the matched value, or 0 for Y outside 3 to 20.
            Return GSVofBonuses
        End Function

        ''' <summary>
        ''' Looks up a value for T from 10 through 25 and D from 1 through T. Any other pair,
        ''' including D greater than T, D below 1, or T outside 10 to 25, returns 0. The value
        ''' depends only on T minus D: a gap of 0 gives 35, 1 gives 30, 2 gives 27.06 and 3 gives
        ''' 25.05, and larger gaps give smaller values down to 14.94 at a gap of 24. Each T column
        ''' is therefore the previous column shifted down by one D, with one new smallest entry at D
        ''' 1.
        ''' </summary>
        Public Shared Function SVtable817(D As Integer, T As Integer) As Double
            ' This local has no initializer, so it holds the Double default of 0, and that default
            ' is what any pair outside the table returns.
            Dim SvValue As Double

            ' Worked case: D 1 with T 10 is a gap of 9 and gives 18.6. D 2 with T 11 has the same
            ' gap and also gives 18.6.
            If D = 1 And T = 10 Then
                SvValue = 18.6
            End If
            If D = 2 And T = 10 Then
                SvValue = 19.18
            End If

            If D = 3 And T = 10 Then
                SvValue = 19.93
            End If
            If D = 4 And T = 10 Then
                SvValue = 20.85
            End If
            If D = 5 And T = 10 Then
                SvValue = 21.99
            End If
            If D = 6 And T = 10 Then
                SvValue = 23.38
            End If
            If D = 7 And T = 10 Then
                SvValue = 25.05
            End If
            If D = 8 And T = 10 Then
                SvValue = 27.06
            End If
            If D = 9 And T = 10 Then
                SvValue = 30
            End If
            ' D equal to T always gives 35, and D one below T always gives 30, in every column
            ' from T 10 to T 25.
            If D = 10 And T = 10 Then
                SvValue = 35
            End If

            ' Column T 11 adds 18.16 at D 1, the value for a gap of 10. Its other entries repeat
            ' column T 10 moved down by one D.
            If D = 1 And T = 11 Then
                SvValue = 18.16
            End If
            If D = 2 And T = 11 Then
                SvValue = 18.6
            End If

            If D = 3 And T = 11 Then
                SvValue = 19.18
            End If
            If D = 4 And T = 11 Then
                SvValue = 19.93
            End If
            If D = 5 And T = 11 Then
                SvValue = 20.85
            End If
            If D = 6 And T = 11 Then
                SvValue = 21.99
            End If
            If D = 7 And T = 11 Then
                SvValue = 23.38
            End If
            If D = 8 And T = 11 Then
                SvValue = 25.05
            End If
            If D = 9 And T = 11 Then
                SvValue = 27.06
            End If
            If D = 10 And T = 11 Then
                SvValue = 30
            End If
            If D = 11 And T = 11 Then
                SvValue = 35
            End If

            ' Column T 12 adds 17.85 at D 1 for a gap of 11. D 12 with T 12 still gives 35.
            If D = 1 And T = 12 Then
                SvValue = 17.85
            End If
            If D = 2 And T = 12 Then
                SvValue = 18.16
            End If

            If D = 3 And T = 12 Then
                SvValue = 18.6
            End If
            If D = 4 And T = 12 Then
                SvValue = 19.18
            End If
            If D = 5 And T = 12 Then
                SvValue = 19.93
            End If
            If D = 6 And T = 12 Then
                SvValue = 20.85
            End If
            If D = 7 And T = 12 Then
                SvValue = 21.99
            End If
            If D = 8 And T = 12 Then
                SvValue = 23.38
            End If
            If D = 9 And T = 12 Then
                SvValue = 25.05
            End If
            If D = 10 And T = 12 Then
                SvValue = 27.06
            End If
            If D = 11 And T = 12 Then
                SvValue = 30
            End If
            If D = 12 And T = 12 Then
                SvValue = 35
            End If

            ' Column T 13 adds 17.66 at D 1 for a gap of 12.
            If D = 1 And T = 13 Then
                SvValue = 17.66
            End If
            If D = 2 And T = 13 Then
                SvValue = 17.85
            End If

            If D = 3 And T = 13 Then
                SvValue = 18.16
            End If
            If D = 4 And T = 13 Then
                SvValue = 18.6
            End If
            If D = 5 And T = 13 Then
                SvValue = 19.18
            End If
            If D = 6 And T = 13 Then
                SvValue = 19.93
            End If
            If D = 7 And T = 13 Then
                SvValue = 20.85
            End If
            If D = 8 And T = 13 Then
                SvValue = 21.99
            End If
            If D = 9 And T = 13 Then
                SvValue = 23.38
            End If
            If D = 10 And T = 13 Then
                SvValue = 25.05
            End If
            If D = 11 And T = 13 Then
                SvValue = 27.06
            End If
            If D = 12 And T = 13 Then
                SvValue = 30
            End If
            If D = 13 And T = 13 Then
                SvValue = 35
            End If

            ' Column T 14 adds 17.58 at D 1 for a gap of 13.
            If D = 1 And T = 14 Then
                SvValue = 17.58
            End If
            If D = 2 And T = 14 Then
                SvValue = 17.66
            End If

            If D = 3 And T = 14 Then
                SvValue = 17.85
            End If
            If D = 4 And T = 14 Then
                SvValue = 18.16
            End If
            If D = 5 And T = 14 Then
                SvValue = 18.6
            End If
            If D = 6 And T = 14 Then
                SvValue = 19.18
            End If
            If D = 7 And T = 14 Then
                SvValue = 19.93
            End If
            If D = 8 And T = 14 Then
                SvValue = 20.85
            End If
            If D = 9 And T = 14 Then
                SvValue = 21.99
            End If
            If D = 10 And T = 14 Then
                SvValue = 23.38
            End If
            If D = 11 And T = 14 Then
                SvValue = 25.05
            End If
            If D = 12 And T = 14 Then
                SvValue = 27.06
            End If
            If D = 13 And T = 14 Then
                SvValue = 30
            End If
            If D = 14 And T = 14 Then
                SvValue = 35
            End If

            ' At T 15 both D 1 and D 2 give 17.58, because gaps 14 and 13 share that value. This
            ' is the only repeated value in the gap sequence.
            If D = 1 And T = 15 Then
                SvValue = 17.58
            End If
            If D = 2 And T = 15 Then
                SvValue = 17.58
            End If

            If D = 3 And T = 15 Then
                SvValue = 17.66
            End If
            If D = 4 And T = 15 Then
                SvValue = 17.85
            End If
            If D = 5 And T = 15 Then
                SvValue = 18.16
            End If
            If D = 6 And T = 15 Then
                SvValue = 18.6
            End If
            If D = 7 And T = 15 Then
                SvValue = 19.18
            End If
            If D = 8 And T = 15 Then
                SvValue = 19.93
            End If
            If D = 9 And T = 15 Then
                SvValue = 20.85
            End If
            If D = 10 And T = 15 Then
                SvValue = 21.99
            End If
            If D = 11 And T = 15 Then
                SvValue = 23.38
            End If
            If D = 12 And T = 15 Then
                SvValue = 25.05
            End If
            If D = 13 And T = 15 Then
                SvValue = 27.06
            End If
            If D = 14 And T = 15 Then
                SvValue = 30
            End If
            If D = 15 And T = 15 Then
                SvValue = 35
            End If

            ' At T 16 the smallest entry drops to 17.03 for a gap of 15. From here on, larger gaps
            ' keep giving smaller values.
            If D = 1 And T = 16 Then
                SvValue = 17.03
            End If
            If D = 2 And T = 16 Then
                SvValue = 17.58
            End If
            If D = 3 And T = 16 Then

                SvValue = 17.58
            End If
            If D = 4 And T = 16 Then
                SvValue = 17.66
            End If
            If D = 5 And T = 16 Then
                SvValue = 17.85
            End If
            If D = 6 And T = 16 Then
                SvValue = 18.16
            End If
            If D = 7 And T = 16 Then
                SvValue = 18.6
            End If
            If D = 8 And T = 16 Then
                SvValue = 19.18
            End If
            If D = 9 And T = 16 Then
                SvValue = 19.93
            End If
            If D = 10 And T = 16 Then
                SvValue = 20.85
            End If
            If D = 11 And T = 16 Then
                SvValue = 21.99
            End If
            If D = 12 And T = 16 Then
                SvValue = 23.38
            End If
            If D = 13 And T = 16 Then
                SvValue = 25.05
            End If
            If D = 14 And T = 16 Then
                SvValue = 27.06
            End If
            If D = 15 And T = 16 Then
                SvValue = 30
            End If
            If D = 16 And T = 16 Then
                SvValue = 35
            End If

            ' Column T 17 adds 16.58 at D 1 for a gap of 16. Worked case: D 5 with T 17 is a gap
            ' of 12 and gives 17.66, the same as D 1 with T 13.
            If D = 1 And T = 17 Then
                SvValue = 16.58
            End If
            If D = 2 And T = 17 Then
                SvValue = 17.03
            End If
            If D = 3 And T = 17 Then
                SvValue = 17.58
            End If
            If D = 4 And T = 17 Then
                SvValue = 17.58
            End If
            If D = 5 And T = 17 Then
                SvValue = 17.66
            End If
            If D = 6 And T = 17 Then
                SvValue = 17.85
            End If
            If D = 7 And T = 17 Then
                SvValue = 18.16
            End If
            If D = 8 And T = 17 Then
                SvValue = 18.6
            End If
            If D = 9 And T = 17 Then
                SvValue = 19.18
            End If
            If D = 10 And T = 17 Then
                SvValue = 19.93
            End If
            If D = 11 And T = 17 Then
                SvValue = 20.85
            End If
            If D = 12 And T = 17 Then
                SvValue = 21.99
            End If
            If D = 13 And T = 17 Then
                SvValue = 23.38
            End If
            If D = 14 And T = 17 Then
                SvValue = 25.05
            End If
            If D = 15 And T = 17 Then
                SvValue = 27.06
            End If
            If D = 16 And T = 17 Then
                SvValue = 30
            End If
            If D = 17 And T = 17 Then
                SvValue = 35
            End If

            ' Column T 18 adds 16.22 at D 1 for a gap of 17.
            If D = 1 And T = 18 Then
                SvValue = 16.22
            End If
            If D = 2 And T = 18 Then
                SvValue = 16.58
            End If
            If D = 3 And T = 18 Then
                SvValue = 17.03
            End If
            If D = 4 And T = 18 Then
                SvValue = 17.58
            End If
            If D = 5 And T = 18 Then
                SvValue = 17.58
            End If
            If D = 6 And T = 18 Then
                SvValue = 17.66
            End If
            If D = 7 And T = 18 Then
                SvValue = 17.85
            End If
            If D = 8 And T = 18 Then
                SvValue = 18.16
            End If
            If D = 9 And T = 18 Then
                SvValue = 18.6
            End If
            If D = 10 And T = 18 Then
                SvValue = 19.18
            End If
            If D = 11 And T = 18 Then
                SvValue = 19.93
            End If
            If D = 12 And T = 18 Then
                SvValue = 20.85
            End If
            If D = 13 And T = 18 Then
                SvValue = 21.99
            End If
            If D = 14 And T = 18 Then
                SvValue = 23.38
            End If
            If D = 15 And T = 18 Then
                SvValue = 25.05
            End If
            If D = 16 And T = 18 Then
                SvValue = 27.06
            End If
            If D = 17 And T = 18 Then
                SvValue = 30
            End If
            If D = 18 And T = 18 Then
                SvValue = 35
            End If

            ' Column T 19 adds 15.93 at D 1 for a gap of 18.
            If D = 1 And T = 19 Then
                SvValue = 15.93
            End If
            If D = 2 And T = 19 Then
                SvValue = 16.22
            End If
            If D = 3 And T = 19 Then
                SvValue = 16.58
            End If
            If D = 4 And T = 19 Then
                SvValue = 17.03
            End If
            If D = 5 And T = 19 Then
                SvValue = 17.58
            End If
            If D = 6 And T = 19 Then
                SvValue = 17.58
            End If
            If D = 7 And T = 19 Then
                SvValue = 17.66
            End If
            If D = 8 And T = 19 Then
                SvValue = 17.85
            End If
            If D = 9 And T = 19 Then
                SvValue = 18.16
            End If
            If D = 10 And T = 19 Then
                SvValue = 18.6
            End If
            If D = 11 And T = 19 Then
                SvValue = 19.18
            End If
            If D = 12 And T = 19 Then
                SvValue = 19.93
            End If
            If D = 13 And T = 19 Then
                SvValue = 20.85
            End If
            If D = 14 And T = 19 Then
                SvValue = 21.99
            End If
            If D = 15 And T = 19 Then
                SvValue = 23.38
            End If
            If D = 16 And T = 19 Then
                SvValue = 25.05
            End If
            If D = 17 And T = 19 Then
                SvValue = 27.06
            End If
            If D = 18 And T = 19 Then
                SvValue = 30
            End If
            If D = 19 And T = 19 Then
                SvValue = 35
            End If

            ' Column T 20 adds 15.72 at D 1 for a gap of 19. From D 3 onward this column matches
            ' GSVofBonusesPlan820 key for key. That table gives 0 for Y 1 and 2 instead of 15.72
            ' and 15.93.
            If D = 1 And T = 20 Then
                SvValue = 15.72
            End If
            If D = 2 And T = 20 Then
                SvValue = 15.93
            End If
            If D = 3 And T = 20 Then
                SvValue = 16.22
            End If
            If D = 4 And T = 20 Then
                SvValue = 16.58
            End If
            If D = 5 And T = 20 Then
                SvValue = 17.03
            End If
            If D = 6 And T = 20 Then
                SvValue = 17.58
            End If
            If D = 7 And T = 20 Then
                SvValue = 17.58
            End If
            If D = 8 And T = 20 Then
                SvValue = 17.66
            End If
            If D = 9 And T = 20 Then
                SvValue = 17.85
            End If
            If D = 10 And T = 20 Then
                SvValue = 18.16
            End If
            If D = 11 And T = 20 Then
                SvValue = 18.6
            End If
            If D = 12 And T = 20 Then
                SvValue = 19.18
            End If
            If D = 13 And T = 20 Then
                SvValue = 19.93
            End If
            If D = 14 And T = 20 Then
                SvValue = 20.85
            End If
            If D = 15 And T = 20 Then
                SvValue = 21.99
            End If
            If D = 16 And T = 20 Then
                SvValue = 23.38
            End If
            If D = 17 And T = 20 Then
                SvValue = 25.05
            End If
            If D = 18 And T = 20 Then
                SvValue = 27.06
            End If
            If D = 19 And T = 20 Then
                SvValue = 30
            End If
            If D = 20 And T = 20 Then
                SvValue = 35
            End If
            ' Column T 21 adds 15.55 at D 1 for a gap of 20.
            If D = 1 And T = 21 Then
                SvValue = 15.55
            End If
            If D = 2 And T = 21 Then
                SvValue = 15.72
            End If

            If D = 3 And T = 21 Then
                SvValue = 15.93
            End If
            If D = 4 And T = 21 Then
                SvValue = 16.22
            End If
            If D = 5 And T = 21 Then
                SvValue = 16.58
            End If
            If D = 6 And T = 21 Then
                SvValue = 17.03
            End If
            If D = 7 And T = 21 Then
                SvValue = 17.58
            End If
            If D = 8 And T = 21 Then
                SvValue = 17.58
            End If
            If D = 9 And T = 21 Then
                SvValue = 17.66
            End If
            If D = 10 And T = 21 Then
                SvValue = 17.85
            End If
            If D = 11 And T = 21 Then
                SvValue = 18.16
            End If
            If D = 12 And T = 21 Then
                SvValue = 18.6
            End If
            If D = 13 And T = 21 Then
                SvValue = 19.18
            End If
            If D = 14 And T = 21 Then
                SvValue = 19.93
            End If
            If D = 15 And T = 21 Then
                SvValue = 20.85
            End If
            If D = 16 And T = 21 Then
                SvValue = 21.99
            End If
            If D = 17 And T = 21 Then
                SvValue = 23.38
            End If
            If D = 18 And T = 21 Then
                SvValue = 25.05
            End If
            If D = 19 And T = 21 Then
                SvValue = 27.06
            End If
            If D = 20 And T = 21 Then
                SvValue = 30
            End If
            If D = 21 And T = 21 Then
                SvValue = 35
            End If

            ' Column T 22 adds 15.42 at D 1 for a gap of 21.
            If D = 1 And T = 22 Then
                SvValue = 15.42
            End If
            If D = 2 And T = 22 Then
                SvValue = 15.55
            End If
            If D = 3 And T = 22 Then
                SvValue = 15.72
            End If
            If D = 4 And T = 22 Then
                SvValue = 15.93
            End If
            If D = 5 And T = 22 Then
                SvValue = 16.22
            End If
            If D = 6 And T = 22 Then
                SvValue = 16.58
            End If
            If D = 7 And T = 22 Then
                SvValue = 17.03
            End If
            If D = 8 And T = 22 Then
                SvValue = 17.58
            End If
            If D = 9 And T = 22 Then
                SvValue = 17.58
            End If
            If D = 10 And T = 22 Then
                SvValue = 17.66
            End If
            If D = 11 And T = 22 Then
                SvValue = 17.85
            End If
            If D = 12 And T = 22 Then
                SvValue = 18.16
            End If
            If D = 13 And T = 22 Then
                SvValue = 18.6
            End If
            If D = 14 And T = 22 Then
                SvValue = 19.18
            End If
            If D = 15 And T = 22 Then
                SvValue = 19.93
            End If
            If D = 16 And T = 22 Then
                SvValue = 20.85
            End If
            If D = 17 And T = 22 Then
                SvValue = 21.99
            End If
            If D = 18 And T = 22 Then
                SvValue = 23.38
            End If
            If D = 19 And T = 22 Then
                SvValue = 25.05
            End If
            If D = 20 And T = 22 Then
                SvValue = 27.06
            End If
            If D = 21 And T = 22 Then
                SvValue = 30
            End If
            If D = 22 And T = 22 Then
                SvValue = 35
            End If

            ' Column T 23 adds 15.28 at D 1 for a gap of 22.
            If D = 1 And T = 23 Then
                SvValue = 15.28
            End If

            If D = 2 And T = 23 Then
                SvValue = 15.42
            End If

            If D = 3 And T = 23 Then
                SvValue = 15.55
            End If
            If D = 4 And T = 23 Then
                SvValue = 15.72
            End If
            If D = 5 And T = 23 Then
                SvValue = 15.93
            End If
            If D = 6 And T = 23 Then
                SvValue = 16.22
            End If
            If D = 7 And T = 23 Then
                SvValue = 16.58
            End If
            If D = 8 And T = 23 Then
                SvValue = 17.03
            End If
            If D = 9 And T = 23 Then
                SvValue = 17.58
            End If
            If D = 10 And T = 23 Then
                SvValue = 17.58
            End If
            If D = 11 And T = 23 Then
                SvValue = 17.66
            End If
            If D = 12 And T = 23 Then
                SvValue = 17.85
            End If
            If D = 13 And T = 23 Then
                SvValue = 18.16
            End If
            If D = 14 And T = 23 Then
                SvValue = 18.6
            End If
            If D = 15 And T = 23 Then
                SvValue = 19.18
            End If
            If D = 16 And T = 23 Then
                SvValue = 19.93
            End If
            If D = 17 And T = 23 Then
                SvValue = 20.85
            End If
            If D = 18 And T = 23 Then
                SvValue = 21.99
            End If
            If D = 19 And T = 23 Then
                SvValue = 23.38
            End If
            If D = 20 And T = 23 Then
                SvValue = 25.05
            End If
            If D = 21 And T = 23 Then
                SvValue = 27.06
            End If
            If D = 22 And T = 23 Then
                SvValue = 30
            End If
            If D = 23 And T = 23 Then
                SvValue = 35
            End If

            ' Column T 24 adds 15.13 at D 1 for a gap of 23.
            If D = 1 And T = 24 Then
                SvValue = 15.13
            End If
            If D = 2 And T = 24 Then
                SvValue = 15.28
            End If
            If D = 3 And T = 24 Then
                SvValue = 15.42
            End If
            If D = 4 And T = 24 Then
                SvValue = 15.55
            End If
            If D = 5 And T = 24 Then
                SvValue = 15.72
            End If
            If D = 6 And T = 24 Then
                SvValue = 15.93
            End If
            If D = 7 And T = 24 Then
                SvValue = 16.22
            End If
            If D = 8 And T = 24 Then
                SvValue = 16.58
            End If
            If D = 9 And T = 24 Then
                SvValue = 17.03
            End If
            If D = 10 And T = 24 Then
                SvValue = 17.58
            End If
            If D = 11 And T = 24 Then
                SvValue = 17.58
            End If
            If D = 12 And T = 24 Then
                SvValue = 17.66
            End If
            If D = 13 And T = 24 Then
                SvValue = 17.85
            End If
            If D = 14 And T = 24 Then
                SvValue = 18.16
            End If
            If D = 15 And T = 24 Then
                SvValue = 18.6
            End If
            If D = 16 And T = 24 Then
                SvValue = 19.18
            End If
            If D = 17 And T = 24 Then
                SvValue = 19.93
            End If
            If D = 18 And T = 24 Then
                SvValue = 20.85
            End If
            If D = 19 And T = 24 Then
                SvValue = 21.99
            End If
            If D = 20 And T = 24 Then
                SvValue = 23.38
            End If
            If D = 21 And T = 24 Then
                SvValue = 25.05
            End If
            If D = 22 And T = 24 Then
                SvValue = 27.06
            End If
            If D = 23 And T = 24 Then
                SvValue = 30
            End If
            If D = 24 And T = 24 Then
                SvValue = 35
            End If

            ' T 25 is the widest column, with 25 entries from 14.94 at D 1 to 35 at D 25. From D 3
            ' onward it matches GSVofBonusesPlan821 key for key.
            If D = 1 And T = 25 Then
                SvValue = 14.94
            End If
            If D = 2 And T = 25 Then
                SvValue = 15.13
            End If
            If D = 3 And T = 25 Then
                SvValue = 15.28
            End If
            If D = 4 And T = 25 Then
                SvValue = 15.42
            End If
            If D = 5 And T = 25 Then
                SvValue = 15.55
            End If
            If D = 6 And T = 25 Then
                SvValue = 15.72
            End If
            If D = 7 And T = 25 Then
                SvValue = 15.93
            End If
            If D = 8 And T = 25 Then
                SvValue = 16.22
            End If
            If D = 9 And T = 25 Then
                SvValue = 16.58
            End If
            If D = 10 And T = 25 Then
                SvValue = 17.03
            End If
            If D = 11 And T = 25 Then
                SvValue = 17.58
            End If
            If D = 12 And T = 25 Then
                SvValue = 17.58
            End If
            If D = 13 And T = 25 Then
                SvValue = 17.66
            End If
            If D = 14 And T = 25 Then
                SvValue = 17.85
            End If
            If D = 15 And T = 25 Then
                SvValue = 18.16
            End If
            If D = 16 And T = 25 Then
                SvValue = 18.6
            End If
            If D = 17 And T = 25 Then
                SvValue = 19.18
            End If
            If D = 18 And T = 25 Then
                SvValue = 19.93
            End If
            If D = 19 And T = 25 Then
                SvValue = 20.85
            End If
            If D = 20 And T = 25 Then
                SvValue = 21.99
            End If
            If D = 21 And T = 25 Then
                SvValue = 23.38
            End If
            If D = 22 And T = 25 Then
                SvValue = 25.05
            End If
            If D = 23 And T = 25 Then
                SvValue = 27.06
            End If
            If D = 24 And T = 25 Then
                SvValue = 30
            End If
            If D = 25 And T = 25 Then
                SvValue = 35
            End If

            ' Returns the last value assigned. No two tests match the same pair, so at most one
            ' assignment runs, and if none does the Double default of 0 is returned.
            Return SvValue

        End Function


    End Class


End Module
