Partial Public Class AllCal
    ''' <summary>
    ''' Returns the rate for entry age A and term T, in years. The table covers ages 18 to 50 and
    ''' terms 13 to 25, but only where A + T is 65 or less. From term 16 on, each term block ends at
    ''' age 65 - T. Terms 13 and 14 stop at age 50 instead. Example: AE833(30, 20) returns 0.85.
    ''' AE833(50, 16) returns 1.5 because 50 + 16 = 66 is past the table.
    ''' </summary>
    Public Shared Function AE833(ByVal A As Integer, ByVal T As Integer) As Double
        ' This default is what any pair missing from the table gets, including ages under 18,
        ' negative values and zero. A result of 1.5 does not prove the pair was missing. Several
        ' real entries are 1.5 as well, such as age 40 at term 17, age 39 at term 18 and age 34 at
        ' term 24. A caller that must reject pairs outside the table has to check A and T itself.
        Dim i As Double = 1.5
        ' Each pair below is tested with its own If, with no ElseIf and no early Return. Every
        ' call runs through all comparisons, and block order has no effect while each (A, T) pair
        ' appears once. If a pair were entered twice, the later assignment would win. VB's And
        ' evaluates both sides, which is harmless here since both sides are plain integer
        ' comparisons. Term 13 covers ages 18 to 50. Within every term block, the rate never falls
        ' as age rises. Within each age, the rate never falls as the term grows. Keep both orders
        ' when editing values so the table stays consistent.
        If A = 18 And T = 13 Then
            ' With no early exit, every call runs all 374 If statements whatever the pair. For
            ' AE833(18, 13) this is the only one that matches: i drops from the 1.5 default to
            ' 0.4, the smallest value anywhere in the table, and the 373 later tests all fail, so
            ' 0.4 is returned.
            i = 0.4
        End If
        If A = 19 And T = 13 Then
            i = 0.4
        End If
        If A = 20 And T = 13 Then
            i = 0.4
        End If
        If A = 21 And T = 13 Then
            i = 0.4
        End If
        If A = 22 And T = 13 Then
            ' Ages 18 to 21 share 0.4 in this block, and age 22 opens a run of 0.45 that lasts
            ' through age 27. Equal neighbours are fine. When editing, a new value only needs to
            ' be no lower than the age before it and no higher than the age after it.
            i = 0.45
        End If
        If A = 23 And T = 13 Then
            i = 0.45
        End If
        If A = 24 And T = 13 Then
            i = 0.45
        End If
        If A = 25 And T = 13 Then
            i = 0.45
        End If
        If A = 26 And T = 13 Then
            i = 0.45
        End If
        If A = 27 And T = 13 Then
            i = 0.45
        End If
        If A = 28 And T = 13 Then
            i = 0.5
        End If
        If A = 29 And T = 13 Then
            i = 0.5
        End If
        If A = 30 And T = 13 Then
            i = 0.55
        End If
        If A = 31 And T = 13 Then
            i = 0.55
        End If
        If A = 32 And T = 13 Then
            ' Literals such as 0.6 or 0.55 have no exact Double form, so the returned value is the
            ' nearest binary number. A caller that compares the result with = against a value
            ' computed by arithmetic, rather than against the same literal, may see a mismatch.
            i = 0.6
        End If
        If A = 33 And T = 13 Then
            i = 0.6
        End If
        If A = 34 And T = 13 Then
            i = 0.65
        End If
        If A = 35 And T = 13 Then
            i = 0.7
        End If
        If A = 36 And T = 13 Then
            i = 0.75
        End If
        If A = 37 And T = 13 Then
            ' Up to age 36 this block climbs in steps of 0.05 at most. Here 0.75 at age 36 becomes
            ' 0.85, the first step of 0.1. Later steps in term 13 reach 0.25, from 2.4 at age 48
            ' to 2.65 at 49 and then 2.9 at 50.
            i = 0.85
        End If
        If A = 38 And T = 13 Then
            i = 0.9
        End If
        If A = 39 And T = 13 Then
            i = 1
        End If
        If A = 40 And T = 13 Then
            i = 1.1
        End If
        If A = 41 And T = 13 Then
            i = 1.2
        End If
        If A = 42 And T = 13 Then
            i = 1.35
        End If
        If A = 43 And T = 13 Then
            i = 1.45
        End If
        If A = 44 And T = 13 Then
            i = 1.65
        End If
        If A = 45 And T = 13 Then
            i = 1.8
        End If
        If A = 46 And T = 13 Then
            i = 2
        End If
        If A = 47 And T = 13 Then
            i = 2.2
        End If
        If A = 48 And T = 13 Then
            i = 2.4
        End If
        If A = 49 And T = 13 Then
            i = 2.65
        End If
        ' Age 50 is the top of the age range. For terms 13 to 15, the table ends here rather than
        ' at age 65 - T.
        If A = 50 And T = 13 Then
            ' AE833(50, 13) returns 2.9. Age 51 has no If at any term and falls back to 1.5, a
            ' figure lower than every age-50 value. A caller therefore cannot treat a lower result
            ' as meaning a younger or shorter pair.
            i = 2.9
        End If
        ' Term 14 also runs from age 18 to 50. The pair (50, 14) gives 3.1, with 50 + 14 = 64.
        If A = 18 And T = 14 Then
            ' (18, 14) keeps the 0.4 of (18, 13), while (19, 14) already reads 0.45 against 0.4 at
            ' (19, 13). One more year of term can leave a value unchanged or raise it by a step,
            ' depending on the age.
            i = 0.4
        End If
        If A = 19 And T = 14 Then
            i = 0.45
        End If
        If A = 20 And T = 14 Then
            i = 0.45
        End If
        If A = 21 And T = 14 Then
            i = 0.45
        End If
        If A = 22 And T = 14 Then
            i = 0.45
        End If
        If A = 23 And T = 14 Then
            i = 0.45
        End If
        If A = 24 And T = 14 Then
            i = 0.45
        End If
        If A = 25 And T = 14 Then
            i = 0.5
        End If
        If A = 26 And T = 14 Then
            i = 0.5
        End If
        If A = 27 And T = 14 Then
            i = 0.5
        End If
        If A = 28 And T = 14 Then
            i = 0.5
        End If
        If A = 29 And T = 14 Then
            i = 0.55
        End If
        If A = 30 And T = 14 Then
            i = 0.55
        End If
        If A = 31 And T = 14 Then
            i = 0.6
        End If
        If A = 32 And T = 14 Then
            i = 0.65
        End If
        If A = 33 And T = 14 Then
            i = 0.65
        End If
        If A = 34 And T = 14 Then
            i = 0.7
        End If
        If A = 35 And T = 14 Then
            i = 0.75
        End If
        If A = 36 And T = 14 Then
            i = 0.85
        End If
        If A = 37 And T = 14 Then
            i = 0.9
        End If
        If A = 38 And T = 14 Then
            i = 1
        End If
        If A = 39 And T = 14 Then
            i = 1.1
        End If
        If A = 40 And T = 14 Then
            ' Age 40 reads 1.1 at term 13 and 1.2 here. Down terms 13 to 25 the age-40 values are
            ' 1.1, 1.2, 1.3, 1.4, 1.5, 1.65, 1.75, 1.9, 2, 2.15, 2.3, 2.45 and 2.55. That row is a
            ' quick cross-check when any block is edited.
            i = 1.2
        End If
        If A = 41 And T = 14 Then
            i = 1.3
        End If
        If A = 42 And T = 14 Then
            i = 1.45
        End If
        If A = 43 And T = 14 Then
            i = 1.6
        End If
        If A = 44 And T = 14 Then
            i = 1.75
        End If
        If A = 45 And T = 14 Then
            i = 1.95
        End If
        If A = 46 And T = 14 Then
            i = 2.15
        End If
        If A = 47 And T = 14 Then
            i = 2.35
        End If
        If A = 48 And T = 14 Then
            i = 2.6
        End If
        If A = 49 And T = 14 Then
            i = 2.85
        End If
        If A = 50 And T = 14 Then
            ' Age 50 has an If only in terms 13, 14 and 15, giving 2.9, 3.1 and then 3.35. Any
            ' other term at age 50 returns 1.5.
            i = 3.1
        End If
        ' Term 15 runs from age 18 to 50. Here the age cap and the A + T <= 65 limit meet, since
        ' 50 + 15 = 65.
        If A = 18 And T = 15 Then
            ' Term 15 opens at 0.45 for age 18, one step above the 0.4 that terms 13 and 14 give
            ' the same age. It holds that value through age 21.
            i = 0.45
        End If
        If A = 19 And T = 15 Then
            i = 0.45
        End If
        If A = 20 And T = 15 Then
            i = 0.45
        End If
        If A = 21 And T = 15 Then
            i = 0.45
        End If
        If A = 22 And T = 15 Then
            i = 0.5
        End If
        If A = 23 And T = 15 Then
            i = 0.5
        End If
        If A = 24 And T = 15 Then
            i = 0.5
        End If
        If A = 25 And T = 15 Then
            i = 0.5
        End If
        If A = 26 And T = 15 Then
            i = 0.55
        End If
        If A = 27 And T = 15 Then
            i = 0.55
        End If
        If A = 28 And T = 15 Then
            i = 0.55
        End If
        If A = 29 And T = 15 Then
            i = 0.6
        End If
        If A = 30 And T = 15 Then
            ' AE833(30, 15) matches here and returns 0.6. The same age gives 0.55 at terms 13 and
            ' 14, so term 15 is where age 30 first rises.
            i = 0.6
        End If
        If A = 31 And T = 15 Then
            i = 0.65
        End If
        If A = 32 And T = 15 Then
            i = 0.7
        End If
        If A = 33 And T = 15 Then
            i = 0.75
        End If
        If A = 34 And T = 15 Then
            i = 0.8
        End If
        If A = 35 And T = 15 Then
            i = 0.85
        End If
        If A = 36 And T = 15 Then
            i = 0.9
        End If
        If A = 37 And T = 15 Then
            i = 1
        End If
        If A = 38 And T = 15 Then
            i = 1.1
        End If
        If A = 39 And T = 15 Then
            i = 1.2
        End If
        If A = 40 And T = 15 Then
            i = 1.3
        End If
        If A = 41 And T = 15 Then
            i = 1.45
        End If
        If A = 42 And T = 15 Then
            i = 1.55
        End If
        If A = 43 And T = 15 Then
            i = 1.75
        End If
        If A = 44 And T = 15 Then
            i = 1.9
        End If
        If A = 45 And T = 15 Then
            i = 2.1
        End If
        If A = 46 And T = 15 Then
            i = 2.3
        End If
        If A = 47 And T = 15 Then
            i = 2.55
        End If
        If A = 48 And T = 15 Then
            i = 2.8
        End If
        If A = 49 And T = 15 Then
            i = 3.05
        End If
        If A = 50 And T = 15 Then
            ' (50, 15) yields 3.35, the largest value any call can return. The top value of each
            ' later block is lower than the one before: 3.3 for term 16, then 3.2, 3.15, 3.05,
            ' 2.95, 2.9, 2.8, 2.7, 2.65, and 2.55 for term 25.
            i = 3.35
        End If
        ' Term 16 stops at age 49, since 49 + 16 = 65. Age 50 at term 16 falls through to the 1.5
        ' default.
        If A = 18 And T = 16 Then
            ' Terms 13 to 15 hold 33 pairs each. This block holds 32 because its top age is 49,
            ' and each later block loses one more age, down to 23 pairs for term 25. Together that
            ' makes 374 pairs.
            i = 0.45
        End If
        If A = 19 And T = 16 Then
            i = 0.5
        End If
        If A = 20 And T = 16 Then
            i = 0.5
        End If
        If A = 21 And T = 16 Then
            i = 0.5
        End If
        If A = 22 And T = 16 Then
            i = 0.5
        End If
        If A = 23 And T = 16 Then
            i = 0.5
        End If
        If A = 24 And T = 16 Then
            i = 0.55
        End If
        If A = 25 And T = 16 Then
            i = 0.55
        End If
        If A = 26 And T = 16 Then
            i = 0.55
        End If
        If A = 27 And T = 16 Then
            i = 0.6
        End If
        If A = 28 And T = 16 Then
            i = 0.6
        End If
        If A = 29 And T = 16 Then
            i = 0.6
        End If
        If A = 30 And T = 16 Then
            i = 0.65
        End If
        If A = 31 And T = 16 Then
            i = 0.7
        End If
        If A = 32 And T = 16 Then
            i = 0.75
        End If
        If A = 33 And T = 16 Then
            i = 0.8
        End If
        If A = 34 And T = 16 Then
            i = 0.85
        End If
        If A = 35 And T = 16 Then
            i = 0.9
        End If
        If A = 36 And T = 16 Then
            ' Age 36 reaches 1 at term 16. In term 15 the same value appears one age later, at 37,
            ' and in term 17 one age earlier, at 35.
            i = 1
        End If
        If A = 37 And T = 16 Then
            i = 1.05
        End If
        If A = 38 And T = 16 Then
            i = 1.15
        End If
        If A = 39 And T = 16 Then
            i = 1.3
        End If
        If A = 40 And T = 16 Then
            i = 1.4
        End If
        If A = 41 And T = 16 Then
            i = 1.55
        End If
        If A = 42 And T = 16 Then
            i = 1.7
        End If
        If A = 43 And T = 16 Then
            i = 1.85
        End If
        If A = 44 And T = 16 Then
            i = 2.05
        End If
        If A = 45 And T = 16 Then
            i = 2.25
        End If
        If A = 46 And T = 16 Then
            i = 2.5
        End If
        If A = 47 And T = 16 Then
            i = 2.75
        End If
        If A = 48 And T = 16 Then
            ' From 2.75 at age 47 to 3 here and then 3.3 at 49, steps of 0.25 and 0.3. A step of
            ' 0.3 is the widest single-age step in the whole table. It occurs only here, from 3.05
            ' to 3.35 at ages 49 to 50 of term 15, and from 2.85 to 3.15 at ages 46 to 47 of term
            ' 18.
            i = 3
        End If
        If A = 49 And T = 16 Then
            ' AE833(49, 16) returns 3.3 from this line. AE833(49, 17) matches no If, since 49 + 17
            ' = 66, and gets 1.5. That is a fall of 1.8 between neighbouring terms at the same
            ' age, caused only by the range limit.
            i = 3.3
        End If
        ' Term 17 stops at age 48, since 48 + 17 = 65.
        If A = 18 And T = 17 Then
            i = 0.5
        End If
        If A = 19 And T = 17 Then
            i = 0.5
        End If
        If A = 20 And T = 17 Then
            i = 0.5
        End If
        If A = 21 And T = 17 Then
            i = 0.55
        End If
        If A = 22 And T = 17 Then
            i = 0.55
        End If
        If A = 23 And T = 17 Then
            i = 0.55
        End If
        If A = 24 And T = 17 Then
            i = 0.55
        End If
        If A = 25 And T = 17 Then
            i = 0.6
        End If
        If A = 26 And T = 17 Then
            i = 0.6
        End If
        If A = 27 And T = 17 Then
            i = 0.6
        End If
        If A = 28 And T = 17 Then
            i = 0.65
        End If
        If A = 29 And T = 17 Then
            i = 0.65
        End If
        If A = 30 And T = 17 Then
            i = 0.7
        End If
        If A = 31 And T = 17 Then
            i = 0.75
        End If
        If A = 32 And T = 17 Then
            i = 0.8
        End If
        If A = 33 And T = 17 Then
            i = 0.85
        End If
        If A = 34 And T = 17 Then
            i = 0.9
        End If
        If A = 35 And T = 17 Then
            ' Age 35 reaches 1 at term 17, one age earlier than in term 16. As the term grows, the
            ' age at which the value first reaches 1 moves down.
            i = 1
        End If
        If A = 36 And T = 17 Then
            i = 1.05
        End If
        If A = 37 And T = 17 Then
            i = 1.15
        End If
        If A = 38 And T = 17 Then
            i = 1.25
        End If
        If A = 39 And T = 17 Then
            i = 1.4
        End If
        If A = 40 And T = 17 Then
            i = 1.5
        End If
        If A = 41 And T = 17 Then
            i = 1.65
        End If
        If A = 42 And T = 17 Then
            i = 1.85
        End If
        If A = 43 And T = 17 Then
            i = 2
        End If
        If A = 44 And T = 17 Then
            i = 2.2
        End If
        If A = 45 And T = 17 Then
            i = 2.45
        End If
        If A = 46 And T = 17 Then
            i = 2.7
        End If
        If A = 47 And T = 17 Then
            i = 2.95
        End If
        If A = 48 And T = 17 Then
            ' AE833(48, 17) returns 3.2 here. The pair (48, 18) has no If because 48 + 18 = 66, so
            ' it returns 1.5.
            i = 3.2
        End If
        ' Term 18 stops at age 47, since 47 + 18 = 65.
        If A = 18 And T = 18 Then
            i = 0.5
        End If
        If A = 19 And T = 18 Then
            i = 0.55
        End If
        If A = 20 And T = 18 Then
            i = 0.55
        End If
        If A = 21 And T = 18 Then
            i = 0.55
        End If
        If A = 22 And T = 18 Then
            i = 0.55
        End If
        If A = 23 And T = 18 Then
            i = 0.6
        End If
        If A = 24 And T = 18 Then
            i = 0.6
        End If
        If A = 25 And T = 18 Then
            i = 0.6
        End If
        If A = 26 And T = 18 Then
            i = 0.65
        End If
        If A = 27 And T = 18 Then
            i = 0.65
        End If
        If A = 28 And T = 18 Then
            i = 0.7
        End If
        If A = 29 And T = 18 Then
            i = 0.7
        End If
        If A = 30 And T = 18 Then
            ' (30, 18) gives 0.75. Along age 30 the value rises by 0.05 per term from term 15 to
            ' term 21: 0.6, 0.65, 0.7, 0.75, 0.8, 0.85, 0.9.
            i = 0.75
        End If
        If A = 31 And T = 18 Then
            i = 0.8
        End If
        If A = 32 And T = 18 Then
            i = 0.85
        End If
        If A = 33 And T = 18 Then
            i = 0.9
        End If
        If A = 34 And T = 18 Then
            i = 1
        End If
        If A = 35 And T = 18 Then
            i = 1.05
        End If
        If A = 36 And T = 18 Then
            i = 1.15
        End If
        If A = 37 And T = 18 Then
            i = 1.25
        End If
        If A = 38 And T = 18 Then
            i = 1.35
        End If
        If A = 39 And T = 18 Then
            i = 1.5
        End If
        If A = 40 And T = 18 Then
            i = 1.65
        End If
        If A = 41 And T = 18 Then
            i = 1.8
        End If
        If A = 42 And T = 18 Then
            i = 2
        End If
        If A = 43 And T = 18 Then
            i = 2.15
        End If
        If A = 44 And T = 18 Then
            i = 2.4
        End If
        If A = 45 And T = 18 Then
            i = 2.6
        End If
        If A = 46 And T = 18 Then
            i = 2.85
        End If
        If A = 47 And T = 18 Then
            ' AE833(47, 18) returns 3.15, reached from 2.85 at age 46 by one of the three 0.3
            ' steps. AE833(48, 18) returns 1.5 because it is past the range.
            i = 3.15
        End If
        ' Term 19 stops at age 46, since 46 + 19 = 65.
        If A = 18 And T = 19 Then
            i = 0.55
        End If
        If A = 19 And T = 19 Then
            i = 0.55
        End If
        If A = 20 And T = 19 Then
            i = 0.6
        End If
        If A = 21 And T = 19 Then
            i = 0.6
        End If
        If A = 22 And T = 19 Then
            i = 0.6
        End If
        If A = 23 And T = 19 Then
            i = 0.6
        End If
        If A = 24 And T = 19 Then
            i = 0.65
        End If
        If A = 25 And T = 19 Then
            i = 0.65
        End If
        If A = 26 And T = 19 Then
            i = 0.65
        End If
        If A = 27 And T = 19 Then
            i = 0.7
        End If
        If A = 28 And T = 19 Then
            i = 0.75
        End If
        If A = 29 And T = 19 Then
            i = 0.75
        End If
        If A = 30 And T = 19 Then
            i = 0.8
        End If
        If A = 31 And T = 19 Then
            i = 0.85
        End If
        If A = 32 And T = 19 Then
            i = 0.9
        End If
        If A = 33 And T = 19 Then
            i = 1
        End If
        If A = 34 And T = 19 Then
            i = 1.05
        End If
        If A = 35 And T = 19 Then
            i = 1.15
        End If
        If A = 36 And T = 19 Then
            i = 1.25
        End If
        If A = 37 And T = 19 Then
            i = 1.35
        End If
        If A = 38 And T = 19 Then
            ' (38, 19) also returns exactly 1.5, between 1.35 at age 37 and 1.6 at age 39. (35,
            ' 23) does the same further down. Counting these two, five in-range pairs give the
            ' same value as the default.
            i = 1.5
        End If
        If A = 39 And T = 19 Then
            i = 1.6
        End If
        If A = 40 And T = 19 Then
            i = 1.75
        End If
        If A = 41 And T = 19 Then
            i = 1.95
        End If
        If A = 42 And T = 19 Then
            i = 2.1
        End If
        If A = 43 And T = 19 Then
            i = 2.3
        End If
        If A = 44 And T = 19 Then
            i = 2.55
        End If
        If A = 45 And T = 19 Then
            i = 2.8
        End If
        If A = 46 And T = 19 Then
            ' AE833(46, 19) returns 3.05, the last entry of term 19. The step into it from 2.8 at
            ' age 45 is 0.25.
            i = 3.05
        End If
        ' Term 20 stops at age 45, since 45 + 20 = 65. Example: age 30 at term 20 gives 0.85.
        If A = 18 And T = 20 Then
            i = 0.55
        End If
        If A = 19 And T = 20 Then
            i = 0.6
        End If
        If A = 20 And T = 20 Then
            i = 0.6
        End If
        If A = 21 And T = 20 Then
            i = 0.6
        End If
        If A = 22 And T = 20 Then
            i = 0.65
        End If
        If A = 23 And T = 20 Then
            i = 0.65
        End If
        If A = 24 And T = 20 Then
            i = 0.65
        End If
        If A = 25 And T = 20 Then
            i = 0.7
        End If
        If A = 26 And T = 20 Then
            i = 0.7
        End If
        If A = 27 And T = 20 Then
            i = 0.75
        End If
        If A = 28 And T = 20 Then
            i = 0.8
        End If
        If A = 29 And T = 20 Then
            i = 0.8
        End If
        If A = 30 And T = 20 Then
            i = 0.85
        End If
        If A = 31 And T = 20 Then
            i = 0.9
        End If
        If A = 32 And T = 20 Then
            i = 1
        End If
        If A = 33 And T = 20 Then
            i = 1.05
        End If
        If A = 34 And T = 20 Then
            i = 1.15
        End If
        If A = 35 And T = 20 Then
            i = 1.25
        End If
        If A = 36 And T = 20 Then
            i = 1.35
        End If
        If A = 37 And T = 20 Then
            i = 1.45
        End If
        If A = 38 And T = 20 Then
            i = 1.6
        End If
        If A = 39 And T = 20 Then
            i = 1.75
        End If
        If A = 40 And T = 20 Then
            i = 1.9
        End If
        If A = 41 And T = 20 Then
            i = 2.05
        End If
        If A = 42 And T = 20 Then
            i = 2.25
        End If
        If A = 43 And T = 20 Then
            i = 2.5
        End If
        If A = 44 And T = 20 Then
            i = 2.7
        End If
        If A = 45 And T = 20 Then
            ' Term 20 ends at 2.95 for age 45, a step of 0.25 from 2.7 at age 44. AE833(46, 20)
            ' gets 1.5.
            i = 2.95
        End If
        ' Term 21 stops at age 44, since 44 + 21 = 65.
        If A = 18 And T = 21 Then
            i = 0.6
        End If
        If A = 19 And T = 21 Then
            i = 0.6
        End If
        If A = 20 And T = 21 Then
            i = 0.65
        End If
        If A = 21 And T = 21 Then
            i = 0.65
        End If
        If A = 22 And T = 21 Then
            i = 0.65
        End If
        If A = 23 And T = 21 Then
            i = 0.7
        End If
        If A = 24 And T = 21 Then
            i = 0.7
        End If
        If A = 25 And T = 21 Then
            i = 0.75
        End If
        If A = 26 And T = 21 Then
            i = 0.75
        End If
        If A = 27 And T = 21 Then
            i = 0.8
        End If
        If A = 28 And T = 21 Then
            i = 0.8
        End If
        If A = 29 And T = 21 Then
            i = 0.85
        End If
        If A = 30 And T = 21 Then
            ' AE833(30, 21) returns 0.9. Over terms 13 to 25, age 30 reads 0.55, 0.55, 0.6, 0.65,
            ' 0.7, 0.75, 0.8, 0.85, 0.9, 1, 1.05, 1.1 and 1.2.
            i = 0.9
        End If
        If A = 31 And T = 21 Then
            i = 1
        End If
        If A = 32 And T = 21 Then
            i = 1.05
        End If
        If A = 33 And T = 21 Then
            i = 1.15
        End If
        If A = 34 And T = 21 Then
            i = 1.2
        End If
        If A = 35 And T = 21 Then
            i = 1.3
        End If
        If A = 36 And T = 21 Then
            i = 1.45
        End If
        If A = 37 And T = 21 Then
            i = 1.55
        End If
        If A = 38 And T = 21 Then
            i = 1.7
        End If
        If A = 39 And T = 21 Then
            i = 1.85
        End If
        If A = 40 And T = 21 Then
            i = 2
        End If
        If A = 41 And T = 21 Then
            i = 2.2
        End If
        If A = 42 And T = 21 Then
            i = 2.4
        End If
        If A = 43 And T = 21 Then
            i = 2.65
        End If
        If A = 44 And T = 21 Then
            ' AE833(44, 21) returns 2.9, the same figure as (50, 13). Equal values at different
            ' pairs are expected here, since the ordering rules only compare neighbours within a
            ' row or within a column.
            i = 2.9
        End If
        ' Term 22 stops at age 43, since 43 + 22 = 65.
        If A = 18 And T = 22 Then
            i = 0.65
        End If
        If A = 19 And T = 22 Then
            i = 0.65
        End If
        If A = 20 And T = 22 Then
            i = 0.65
        End If
        If A = 21 And T = 22 Then
            i = 0.7
        End If
        If A = 22 And T = 22 Then
            i = 0.7
        End If
        If A = 23 And T = 22 Then
            i = 0.7
        End If
        If A = 24 And T = 22 Then
            i = 0.75
        End If
        If A = 25 And T = 22 Then
            i = 0.75
        End If
        If A = 26 And T = 22 Then
            i = 0.8
        End If
        If A = 27 And T = 22 Then
            i = 0.85
        End If
        If A = 28 And T = 22 Then
            i = 0.9
        End If
        If A = 29 And T = 22 Then
            i = 0.95
        End If
        If A = 30 And T = 22 Then
            ' (30, 22) gives 1, a step of 0.1 from the 0.9 of (30, 21). Along age 30 the only
            ' other step of 0.1 is from term 24 to term 25, where 1.1 becomes 1.2.
            i = 1
        End If
        If A = 31 And T = 22 Then
            i = 1.05
        End If
        If A = 32 And T = 22 Then
            i = 1.1
        End If
        If A = 33 And T = 22 Then
            i = 1.2
        End If
        If A = 34 And T = 22 Then
            i = 1.3
        End If
        If A = 35 And T = 22 Then
            i = 1.4
        End If
        If A = 36 And T = 22 Then
            i = 1.55
        End If
        If A = 37 And T = 22 Then
            i = 1.65
        End If
        If A = 38 And T = 22 Then
            i = 1.8
        End If
        If A = 39 And T = 22 Then
            i = 2
        End If
        If A = 40 And T = 22 Then
            i = 2.15
        End If
        If A = 41 And T = 22 Then
            i = 2.35
        End If
        If A = 42 And T = 22 Then
            i = 2.55
        End If
        If A = 43 And T = 22 Then
            ' AE833(43, 22) returns 2.8 from this last entry of term 22. Age 43 at term 23 falls
            ' outside the range, since 43 + 23 = 66.
            i = 2.8
        End If
        ' Term 23 stops at age 42, since 42 + 23 = 65.
        If A = 18 And T = 23 Then
            i = 0.65
        End If
        If A = 19 And T = 23 Then
            i = 0.7
        End If
        If A = 20 And T = 23 Then
            i = 0.7
        End If
        If A = 21 And T = 23 Then
            i = 0.7
        End If
        If A = 22 And T = 23 Then
            i = 0.75
        End If
        If A = 23 And T = 23 Then
            i = 0.75
        End If
        If A = 24 And T = 23 Then
            i = 0.8
        End If
        If A = 25 And T = 23 Then
            i = 0.8
        End If
        If A = 26 And T = 23 Then
            i = 0.85
        End If
        If A = 27 And T = 23 Then
            i = 0.9
        End If
        If A = 28 And T = 23 Then
            i = 0.95
        End If
        If A = 29 And T = 23 Then
            i = 1
        End If
        If A = 30 And T = 23 Then
            i = 1.05
        End If
        If A = 31 And T = 23 Then
            i = 1.1
        End If
        If A = 32 And T = 23 Then
            i = 1.2
        End If
        If A = 33 And T = 23 Then
            i = 1.3
        End If
        If A = 34 And T = 23 Then
            i = 1.4
        End If
        If A = 35 And T = 23 Then
            ' (35, 23) is a real entry of exactly 1.5, one of the five in-range pairs that share
            ' the default's value.
            i = 1.5
        End If
        If A = 36 And T = 23 Then
            i = 1.65
        End If
        If A = 37 And T = 23 Then
            i = 1.8
        End If
        If A = 38 And T = 23 Then
            i = 1.95
        End If
        If A = 39 And T = 23 Then
            i = 2.1
        End If
        If A = 40 And T = 23 Then
            i = 2.3
        End If
        If A = 41 And T = 23 Then
            i = 2.5
        End If
        If A = 42 And T = 23 Then
            ' Term 23 ends at 2.7 for age 42. Its final steps, 2.3 then 2.5 then 2.7, are 0.2
            ' each, narrower than the 0.25 and 0.3 steps at the tops of terms 13 to 22.
            i = 2.7
        End If
        ' Term 24 stops at age 41, since 41 + 24 = 65.
        If A = 18 And T = 24 Then
            i = 0.7
        End If
        If A = 19 And T = 24 Then
            i = 0.7
        End If
        If A = 20 And T = 24 Then
            i = 0.75
        End If
        If A = 21 And T = 24 Then
            i = 0.75
        End If
        If A = 22 And T = 24 Then
            i = 0.75
        End If
        If A = 23 And T = 24 Then
            i = 0.8
        End If
        If A = 24 And T = 24 Then
            i = 0.8
        End If
        If A = 25 And T = 24 Then
            i = 0.85
        End If
        If A = 26 And T = 24 Then
            i = 0.9
        End If
        If A = 27 And T = 24 Then
            i = 0.95
        End If
        If A = 28 And T = 24 Then
            ' Age 28 reaches 1 at term 24, matching age 27 at term 25 and age 29 at term 23. Each
            ' extra year of term moves that point one age younger here.
            i = 1
        End If
        If A = 29 And T = 24 Then
            i = 1.05
        End If
        If A = 30 And T = 24 Then
            i = 1.1
        End If
        If A = 31 And T = 24 Then
            i = 1.2
        End If
        If A = 32 And T = 24 Then
            i = 1.3
        End If
        If A = 33 And T = 24 Then
            i = 1.4
        End If
        If A = 34 And T = 24 Then
            i = 1.5
        End If
        If A = 35 And T = 24 Then
            i = 1.6
        End If
        If A = 36 And T = 24 Then
            i = 1.75
        End If
        If A = 37 And T = 24 Then
            i = 1.9
        End If
        If A = 38 And T = 24 Then
            i = 2.05
        End If
        If A = 39 And T = 24 Then
            i = 2.25
        End If
        If A = 40 And T = 24 Then
            i = 2.45
        End If
        If A = 41 And T = 24 Then
            ' AE833(41, 24) returns 2.65. At term 25 the same age has no If, since 41 + 25 = 66,
            ' and returns 1.5.
            i = 2.65
        End If
        ' Term 25 is the longest term and stops at age 40, since 40 + 25 = 65. Terms above 25 or
        ' below 13 match no block and get 1.5.
        If A = 18 And T = 25 Then
            ' (18, 25) gives 0.7, the same as (18, 24), so age 18 does not rise between the last
            ' two terms. Age 19 does rise, from 0.7 at term 24 to 0.75 here.
            i = 0.7
        End If
        If A = 19 And T = 25 Then
            i = 0.75
        End If
        If A = 20 And T = 25 Then
            i = 0.75
        End If
        If A = 21 And T = 25 Then
            i = 0.8
        End If
        If A = 22 And T = 25 Then
            i = 0.8
        End If
        If A = 23 And T = 25 Then
            i = 0.85
        End If
        If A = 24 And T = 25 Then
            i = 0.85
        End If
        If A = 25 And T = 25 Then
            i = 0.9
        End If
        If A = 26 And T = 25 Then
            i = 0.95
        End If
        If A = 27 And T = 25 Then
            i = 1
        End If
        If A = 28 And T = 25 Then
            i = 1.05
        End If
        If A = 29 And T = 25 Then
            i = 1.1
        End If
        If A = 30 And T = 25 Then
            i = 1.2
        End If
        If A = 31 And T = 25 Then
            i = 1.25
        End If
        If A = 32 And T = 25 Then
            i = 1.35
        End If
        If A = 33 And T = 25 Then
            i = 1.45
        End If
        If A = 34 And T = 25 Then
            i = 1.6
        End If
        If A = 35 And T = 25 Then
            i = 1.7
        End If
        If A = 36 And T = 25 Then
            i = 1.85
        End If
        If A = 37 And T = 25 Then
            i = 2
        End If
        If A = 38 And T = 25 Then
            i = 2.2
        End If
        If A = 39 And T = 25 Then
            i = 2.35
        End If
        If A = 40 And T = 25 Then
            ' This is the last If; AE833(40, 25) returns 2.55. Any new pair, such as a longer term
            ' or an age past the current end of a block, needs its own If. A pair left out is not
            ' reported and simply returns 1.5.
            i = 2.55
        End If
        ' At most one branch above matched, so i holds either that pair's rate or the 1.5 default.
        Return i
    End Function
End Class
