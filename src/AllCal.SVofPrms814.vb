Partial Public Class AllCal


    ''' <summary>
    ''' Returns the guaranteed surrender value for policy year Y of a policy with term T, as a
    ''' percentage of premiums paid. The table covers T from 12 to 35 and Y from 1 to T. Every other
    ''' pair returns 0, including Y above T, zero or negative years, and terms outside 12 to 35.
    ''' Years 1 and 2 of every term are also 0, so a result of 0 alone does not show whether the
    ''' pair was in the table. Callers that need to tell these apart have to check the ranges
    ''' themselves.
    ''' </summary>
    Public Shared Function SVofPrms814(ByVal Y As Integer, ByVal T As Integer) As Double
        ' Amt starts at 0 and stays 0 unless one of the blocks below matches, which is what gives
        ' every pair outside the table its zero result. There is no early return. Every block is
        ' tested on every call, and VB's And evaluates both sides. Each (Y, T) pair therefore has
        ' to appear at most once: if a pair were listed twice, the later block would silently
        ' override the earlier one.
        Dim Amt As Double = 0


        ' Every term block has the same shape. Years 1 and 2 give 0, year 3 gives 30, and years 4
        ' to 7 give 50. Years 8 to T − 1 rise in equal steps from 50 to 80, and year T gives 80.
        ' The rising part is 50 + 30 × (Y − 7) / (T − 8), rounded to two decimals. For a fixed
        ' term the value never decreases from one year to the next. For T = 12 the step is 30 / 4
        ' = 7.5, giving 57.5, 65, 72.5 and 80 for years 8 to 11.
        If Y = 1 And T = 12 Then
            ' Year 1 yields the same 0 that Amt starts with. A call with Y = 1 therefore returns 0
            ' for any T, listed or not. Y = 1 with T = 12 and Y = 1 with T = 40 both come back as
            ' 0: the first passes through this block, the second through no block at all.
            Amt = 0
        End If
        If Y = 2 And T = 12 Then
            ' Both conditions must match. Y = 2 with T = 11 finds no block for term 11 and returns
            ' the default 0, while this block also yields 0, so the two paths give the same return
            ' value.
            Amt = 0
        End If
        ' Year 3 is the first year with a nonzero value, and it is 30 for every term.
        If Y = 3 And T = 12 Then
            ' The step from 0 in year 2 to 30 in year 3 is the largest one-year rise in any term.
            ' The rise from year 3 to year 4 is 20, and the widest ramp step is 7.5, at term 12.
            Amt = 30
        End If
        ' Years 4 to 7 stay flat at 50 for every term. The ramp toward 80 only begins in year 8,
        ' so two terms give the same value for any year up to 7.
        If Y = 4 And T = 12 Then
            ' This 50 is the base of the ramp formula, so the ramp starts from the plateau value
            ' rather than from year 3's 30.
            Amt = 50
        End If
        If Y = 5 And T = 12 Then
            Amt = 50
        End If
        If Y = 6 And T = 12 Then
            Amt = 50
        End If
        If Y = 7 And T = 12 Then
            ' Year 7 is the last plateau year. Putting Y = 7 into 50 + 30 × (Y − 7) / (T − 8)
            ' gives 50 + 0 = 50, so the plateau joins the ramp with no jump in any term.
            Amt = 50
        End If
        ' This is the first year of the ramp. (Y − 7) / (T − 8) is 1 / 4 here, so the value is 50
        ' + 7.5 = 57.5. The denominator T − 8 counts the years from 8 to T − 1, so the ramp
        ' reaches exactly 80 one year before the term ends.
        If Y = 8 And T = 12 Then
            Amt = 57.5
        End If
        If Y = 9 And T = 12 Then
            ' (9 − 7) / 4 = 1/2, so year 9 sits halfway up the ramp at 65. Only terms with an even
            ' T − 8, which means an even T, have a year that lands on exactly 65: year 7 + (T − 8)
            ' / 2, such as year 10 at term 14 and year 20 at term 34.
            Amt = 65
        End If
        If Y = 10 And T = 12 Then
            ' 72.5 = 50 + 3 × 7.5. Ramp years Y and T + 6 − Y form a mirrored pair whose values
            ' sum to 130, because their distances above 50 add up to the full 30-point rise. Here
            ' years 8 and 10 give 57.5 + 72.5 = 130.
            Amt = 72.5
        End If
        ' Year T − 1 is where the ramp reaches 80. The final year repeats 80 rather than rising
        ' further, so the last two years of every term share the same value.
        If Y = 11 And T = 12 Then
            Amt = 80
        End If
        ' Year 12 is the last year listed for term 12. A call with Y = 13 and T = 12 matches no
        ' block, since the year-13 blocks need T of 13 or more. The result therefore drops from 80
        ' to 0 once the year passes the term.
        If Y = 12 And T = 12 Then
            Amt = 80
        End If

        ' This block has the same shape with T − 8 = 5 steps of 6 points each: 56, 62, 68, 74 and
        ' 80 for years 8 to 12. Each longer term spreads the same 30-point rise over one more
        ' year. So for a fixed year from 8 up to T − 1, the value falls as the term grows. Year 8,
        ' for example, gives 57.5 at term 12, 56 at term 13 and 51.11 at term 35.
        If Y = 1 And T = 13 Then
            Amt = 0
        End If
        If Y = 2 And T = 13 Then
            Amt = 0
        End If
        If Y = 3 And T = 13 Then
            Amt = 30
        End If
        If Y = 4 And T = 13 Then
            Amt = 50
        End If
        If Y = 5 And T = 13 Then
            Amt = 50
        End If
        If Y = 6 And T = 13 Then
            Amt = 50
        End If
        If Y = 7 And T = 13 Then
            Amt = 50
        End If
        If Y = 8 And T = 13 Then
            ' 56 = 50 + 1 × 6. Equal fractions (Y − 7) / (T − 8) give equal values. This same 56
            ' appears at term 18 year 9, term 23 year 10 and term 33 year 12, where the fraction
            ' is 1/5 as it is here.
            Amt = 56
        End If
        If Y = 9 And T = 13 Then
            Amt = 62
        End If
        If Y = 10 And T = 13 Then
            ' With an odd T − 8 of 5, no year lands on 65. Years 9 and 10 give 62 and 68, three
            ' points on either side of it, and they sum to 130 like every mirrored pair.
            Amt = 68
        End If
        If Y = 11 And T = 13 Then
            Amt = 74
        End If
        If Y = 12 And T = 13 Then
            Amt = 80
        End If
        If Y = 13 And T = 13 Then
            ' For T = 13 the blocks run up to year 13, while term 12 stops at year 12. The same
            ' year 13 therefore returns 80 here but 0 for a term one year shorter.
            Amt = 80
        End If

        ' Term 14 has T − 8 = 6 steps of 30 / 6 = 5, giving 55, 60, 65, 70 and 75 for years 8 to
        ' 12 and 80 in year 13. A ramp is all whole numbers only where T − 8 divides 30, which
        ' within this table means terms 13, 14, 18 and 23.
        If Y = 1 And T = 14 Then
            Amt = 0
        End If
        If Y = 2 And T = 14 Then
            Amt = 0
        End If
        If Y = 3 And T = 14 Then
            Amt = 30
        End If
        If Y = 4 And T = 14 Then
            Amt = 50
        End If
        If Y = 5 And T = 14 Then
            Amt = 50
        End If
        If Y = 6 And T = 14 Then
            Amt = 50
        End If
        If Y = 7 And T = 14 Then
            Amt = 50
        End If
        If Y = 8 And T = 14 Then
            Amt = 55
        End If
        If Y = 9 And T = 14 Then
            Amt = 60
        End If
        If Y = 10 And T = 14 Then
            ' Year 10 is 7 + 6 / 2, the midpoint year for this term, so it holds exactly 65.
            Amt = 65
        End If
        If Y = 11 And T = 14 Then
            Amt = 70
        End If
        If Y = 12 And T = 14 Then
            Amt = 75
        End If
        If Y = 13 And T = 14 Then
            ' Year 13 is T − 1, and 75 + 5 brings it to 80. The last ramp step is therefore the
            ' same size as the others, with no catch-up jump.
            Amt = 80
        End If
        If Y = 14 And T = 14 Then
            Amt = 80
        End If

        If Y = 1 And T = 15 Then
            Amt = 0
        End If
        If Y = 2 And T = 15 Then
            Amt = 0
        End If
        If Y = 3 And T = 15 Then
            Amt = 30
        End If
        If Y = 4 And T = 15 Then
            Amt = 50
        End If
        If Y = 5 And T = 15 Then
            Amt = 50
        End If
        If Y = 6 And T = 15 Then
            Amt = 50
        End If
        If Y = 7 And T = 15 Then
            Amt = 50
        End If
        If Y = 8 And T = 15 Then
            ' Sevenths do not divide evenly. 30 / 7 ≈ 4.2857, so year 8 is 50 + 4.2857 = 54.2857,
            ' stored as 54.29. Each entry is rounded from the exact fraction on its own, not built
            ' by adding a rounded step. Adding 4.29 twice to 50 would give 58.58, while the table
            ' holds 58.57 for year 9, so the gaps between years wobble between 4.28 and 4.29.
            Amt = 54.29
        End If
        If Y = 9 And T = 15 Then
            ' 58.57 rounds 50 + 2 × 30 / 7 = 58.5714. Term 29 year 13 holds the same 58.57, since
            ' (13 − 7) / 21 is also 2/7. A change to one of these entries leaves the two out of
            ' step unless both are changed.
            Amt = 58.57
        End If
        If Y = 10 And T = 15 Then
            Amt = 62.86
        End If
        If Y = 11 And T = 15 Then
            Amt = 67.14
        End If
        If Y = 12 And T = 15 Then
            Amt = 71.43
        End If
        If Y = 13 And T = 15 Then
            ' 75.71 is 80 − 4.29, the mirror of year 8's 54.29 = 50 + 4.29. Rounding the exact
            ' 54.2857 and 75.7143 in opposite directions keeps years 8 and 13 summing to 130.
            Amt = 75.71
        End If
        If Y = 14 And T = 15 Then
            Amt = 80
        End If
        If Y = 15 And T = 15 Then
            Amt = 80
        End If

        ' Term 16 has 8 steps of 30 / 8 = 3.75, which needs only two decimals. Every entry is
        ' therefore exact, running 53.75, 57.5, 61.25 and so on up to 76.25 in year 14.
        If Y = 1 And T = 16 Then
            Amt = 0
        End If
        If Y = 2 And T = 16 Then
            Amt = 0
        End If
        If Y = 3 And T = 16 Then
            Amt = 30
        End If
        If Y = 4 And T = 16 Then
            Amt = 50
        End If
        If Y = 5 And T = 16 Then
            Amt = 50
        End If
        If Y = 6 And T = 16 Then
            Amt = 50
        End If
        If Y = 7 And T = 16 Then
            Amt = 50
        End If
        If Y = 8 And T = 16 Then
            Amt = 53.75
        End If
        If Y = 9 And T = 16 Then
            ' Year 9's 57.5 equals term 12's year 8 because (9 − 7) / 8 and (8 − 7) / 4 are both
            ' 1/4. The same 57.5 recurs at term 20 year 10, term 24 year 11, term 28 year 12 and
            ' term 32 year 13.
            Amt = 57.5
        End If
        If Y = 10 And T = 16 Then
            Amt = 61.25
        End If
        If Y = 11 And T = 16 Then
            ' 65 sits at year 11 = 7 + 8 / 2, the midpoint of this term's ramp.
            Amt = 65
        End If
        If Y = 12 And T = 16 Then
            Amt = 68.75
        End If
        If Y = 13 And T = 16 Then
            Amt = 72.5
        End If
        If Y = 14 And T = 16 Then
            Amt = 76.25
        End If
        If Y = 15 And T = 16 Then
            Amt = 80
        End If
        If Y = 16 And T = 16 Then
            Amt = 80
        End If

        ' Term 17 has 9 steps of 30 / 9 ≈ 3.333. Every third ramp year lands on a whole number: 60
        ' in year 10, 70 in year 13 and 80 in year 16. The years between end in .33 or .67, so the
        ' gaps between years read 3.33 or 3.34.
        If Y = 1 And T = 17 Then
            Amt = 0
        End If
        If Y = 2 And T = 17 Then
            Amt = 0
        End If
        If Y = 3 And T = 17 Then
            Amt = 30
        End If
        If Y = 4 And T = 17 Then
            Amt = 50
        End If
        If Y = 5 And T = 17 Then
            Amt = 50
        End If
        If Y = 6 And T = 17 Then
            Amt = 50
        End If
        If Y = 7 And T = 17 Then
            Amt = 50
        End If
        If Y = 8 And T = 17 Then
            ' 53.33 is 53.3333 rounded down, and its mirror, year 15, rounds 76.6667 up to 76.67.
            ' The pair therefore still sums to 130, as do year 9's 56.67 and year 14's 73.33.
            Amt = 53.33
        End If
        If Y = 9 And T = 17 Then
            Amt = 56.67
        End If
        If Y = 10 And T = 17 Then
            Amt = 60
        End If
        If Y = 11 And T = 17 Then
            Amt = 63.33
        End If
        If Y = 12 And T = 17 Then
            Amt = 66.67
        End If
        If Y = 13 And T = 17 Then
            Amt = 70
        End If
        If Y = 14 And T = 17 Then
            Amt = 73.33
        End If
        If Y = 15 And T = 17 Then
            Amt = 76.67
        End If
        If Y = 16 And T = 17 Then
            Amt = 80
        End If
        If Y = 17 And T = 17 Then
            Amt = 80
        End If

        ' Here T − 8 = 10 and the step is 3, so every entry is a whole number, from 53 in year 8
        ' to 80 in year 17.
        If Y = 1 And T = 18 Then
            Amt = 0
        End If
        If Y = 2 And T = 18 Then
            Amt = 0
        End If
        If Y = 3 And T = 18 Then
            Amt = 30
        End If
        If Y = 4 And T = 18 Then
            Amt = 50
        End If
        If Y = 5 And T = 18 Then
            Amt = 50
        End If
        If Y = 6 And T = 18 Then
            Amt = 50
        End If
        If Y = 7 And T = 18 Then
            Amt = 50
        End If
        If Y = 8 And T = 18 Then
            Amt = 53
        End If
        If Y = 9 And T = 18 Then
            Amt = 56
        End If
        If Y = 10 And T = 18 Then
            Amt = 59
        End If
        If Y = 11 And T = 18 Then
            Amt = 62
        End If
        If Y = 12 And T = 18 Then
            ' Year 12 is 7 + 10 / 2, the midpoint year of term 18, so it holds exactly 65.
            Amt = 65
        End If
        If Y = 13 And T = 18 Then
            Amt = 68
        End If
        If Y = 14 And T = 18 Then
            Amt = 71
        End If
        If Y = 15 And T = 18 Then
            Amt = 74
        End If
        If Y = 16 And T = 18 Then
            Amt = 77
        End If
        If Y = 17 And T = 18 Then
            Amt = 80
        End If
        If Y = 18 And T = 18 Then
            Amt = 80
        End If

        If Y = 1 And T = 19 Then
            Amt = 0
        End If
        If Y = 2 And T = 19 Then
            Amt = 0
        End If
        If Y = 3 And T = 19 Then
            Amt = 30
        End If
        If Y = 4 And T = 19 Then
            Amt = 50
        End If
        If Y = 5 And T = 19 Then
            Amt = 50
        End If
        If Y = 6 And T = 19 Then
            Amt = 50
        End If
        If Y = 7 And T = 19 Then
            Amt = 50
        End If
        If Y = 8 And T = 19 Then
            ' 52.73 rounds 50 + 30 / 11 = 52.7273. Term 30 year 9 holds the same 52.73, since (9 −
            ' 7) / 22 is also 1/11.
            Amt = 52.73
        End If
        If Y = 9 And T = 19 Then
            ' 55.4545 rounds down to 55.45 because its third decimal is 4. The mirror year, 16,
            ' holds 74.5455, which rounds up to 74.55, so the pair stays at 130.
            Amt = 55.45
        End If
        If Y = 10 And T = 19 Then
            Amt = 58.18
        End If
        If Y = 11 And T = 19 Then
            Amt = 60.91
        End If
        If Y = 12 And T = 19 Then
            Amt = 63.64
        End If
        If Y = 13 And T = 19 Then
            Amt = 66.36
        End If
        If Y = 14 And T = 19 Then
            Amt = 69.09
        End If
        If Y = 15 And T = 19 Then
            Amt = 71.82
        End If
        If Y = 16 And T = 19 Then
            Amt = 74.55
        End If
        If Y = 17 And T = 19 Then
            Amt = 77.27
        End If
        If Y = 18 And T = 19 Then
            Amt = 80
        End If
        If Y = 19 And T = 19 Then
            Amt = 80
        End If

        ' Here T − 8 = 12 and the step is 2.5, so every entry is exact with no rounding. Year 10,
        ' for example, is 50 + 3 × 2.5 = 57.5.
        If Y = 1 And T = 20 Then
            Amt = 0
        End If
        If Y = 2 And T = 20 Then
            Amt = 0
        End If
        If Y = 3 And T = 20 Then
            Amt = 30
        End If
        If Y = 4 And T = 20 Then
            Amt = 50
        End If
        If Y = 5 And T = 20 Then
            Amt = 50
        End If
        If Y = 6 And T = 20 Then
            Amt = 50
        End If
        If Y = 7 And T = 20 Then
            Amt = 50
        End If
        If Y = 8 And T = 20 Then
            Amt = 52.5
        End If
        If Y = 9 And T = 20 Then
            Amt = 55
        End If
        If Y = 10 And T = 20 Then
            Amt = 57.5
        End If
        If Y = 11 And T = 20 Then
            Amt = 60
        End If
        If Y = 12 And T = 20 Then
            Amt = 62.5
        End If
        If Y = 13 And T = 20 Then
            Amt = 65
        End If
        If Y = 14 And T = 20 Then
            Amt = 67.5
        End If
        If Y = 15 And T = 20 Then
            Amt = 70
        End If
        If Y = 16 And T = 20 Then
            ' Year 16's 72.5 equals term 12's year 10, since (16 − 7) / 12 and (10 − 7) / 4 are
            ' both 3/4.
            Amt = 72.5
        End If
        If Y = 17 And T = 20 Then
            Amt = 75
        End If
        If Y = 18 And T = 20 Then
            Amt = 77.5
        End If
        If Y = 19 And T = 20 Then
            Amt = 80
        End If
        If Y = 20 And T = 20 Then
            Amt = 80
        End If

        ' Term 21 has 13 steps of 30 / 13 ≈ 2.3077. 30 × k / 13 is a whole number only when k is
        ' 13, so between year 7's 50 and year 20's 80 no entry is whole.
        If Y = 1 And T = 21 Then
            Amt = 0
        End If
        If Y = 2 And T = 21 Then
            Amt = 0
        End If
        If Y = 3 And T = 21 Then
            Amt = 30
        End If
        If Y = 4 And T = 21 Then
            Amt = 50
        End If
        If Y = 5 And T = 21 Then
            Amt = 50
        End If
        If Y = 6 And T = 21 Then
            Amt = 50
        End If
        If Y = 7 And T = 21 Then
            Amt = 50
        End If
        If Y = 8 And T = 21 Then
            Amt = 52.31
        End If
        If Y = 9 And T = 21 Then
            Amt = 54.62
        End If
        If Y = 10 And T = 21 Then
            Amt = 56.92
        End If
        If Y = 11 And T = 21 Then
            Amt = 59.23
        End If
        If Y = 12 And T = 21 Then
            ' 61.54 is 50 + 5 × 2.3077 = 61.5385 rounded. Term 34 has 26 steps, each half as wide
            ' as here, and gives the same 61.54 at year 17, with two steps for each one here.
            Amt = 61.54
        End If
        If Y = 13 And T = 21 Then
            Amt = 63.85
        End If
        If Y = 14 And T = 21 Then
            Amt = 66.15
        End If
        If Y = 15 And T = 21 Then
            Amt = 68.46
        End If
        If Y = 16 And T = 21 Then
            Amt = 70.77
        End If
        If Y = 17 And T = 21 Then
            Amt = 73.08
        End If
        If Y = 18 And T = 21 Then
            Amt = 75.38
        End If
        If Y = 19 And T = 21 Then
            Amt = 77.69
        End If
        If Y = 20 And T = 21 Then
            Amt = 80
        End If
        If Y = 21 And T = 21 Then
            Amt = 80
        End If

        ' Term 22 has 14 steps of 30 / 14 ≈ 2.1429, half of term 15's 30 / 7. Every second year
        ' here repeats a term-15 value: year 9 gives 54.29 like term 15's year 8, and year 11
        ' gives 58.57 like term 15's year 9.
        If Y = 1 And T = 22 Then
            Amt = 0
        End If
        If Y = 2 And T = 22 Then
            Amt = 0
        End If
        If Y = 3 And T = 22 Then
            Amt = 30
        End If
        If Y = 4 And T = 22 Then
            Amt = 50
        End If
        If Y = 5 And T = 22 Then
            Amt = 50
        End If
        If Y = 6 And T = 22 Then
            Amt = 50
        End If
        If Y = 7 And T = 22 Then
            Amt = 50
        End If
        If Y = 8 And T = 22 Then
            Amt = 52.14
        End If
        If Y = 9 And T = 22 Then
            Amt = 54.29
        End If
        If Y = 10 And T = 22 Then
            Amt = 56.43
        End If
        If Y = 11 And T = 22 Then
            Amt = 58.57
        End If
        If Y = 12 And T = 22 Then
            Amt = 60.71
        End If
        If Y = 13 And T = 22 Then
            Amt = 62.86
        End If
        If Y = 14 And T = 22 Then
            ' Year 14 is 7 + 14 / 2, the midpoint year, and holds exactly 65.
            Amt = 65
        End If
        If Y = 15 And T = 22 Then
            Amt = 67.14
        End If
        If Y = 16 And T = 22 Then
            Amt = 69.29
        End If
        If Y = 17 And T = 22 Then
            Amt = 71.43
        End If
        If Y = 18 And T = 22 Then
            Amt = 73.57
        End If
        If Y = 19 And T = 22 Then
            Amt = 75.71
        End If
        If Y = 20 And T = 22 Then
            Amt = 77.86
        End If
        If Y = 21 And T = 22 Then
            Amt = 80
        End If
        If Y = 22 And T = 22 Then
            Amt = 80
        End If

        ' Term 23 has 15 steps of exactly 2. The ramp counts 52, 54 and so on up to 78 for years 8
        ' to 21 and needs no rounding.
        If Y = 1 And T = 23 Then
            Amt = 0
        End If
        If Y = 2 And T = 23 Then
            Amt = 0
        End If
        If Y = 3 And T = 23 Then
            Amt = 30
        End If
        If Y = 4 And T = 23 Then
            Amt = 50
        End If
        If Y = 5 And T = 23 Then
            Amt = 50
        End If
        If Y = 6 And T = 23 Then
            Amt = 50
        End If
        If Y = 7 And T = 23 Then
            Amt = 50
        End If
        If Y = 8 And T = 23 Then
            Amt = 52
        End If
        If Y = 9 And T = 23 Then
            Amt = 54
        End If
        If Y = 10 And T = 23 Then
            Amt = 56
        End If
        If Y = 11 And T = 23 Then
            Amt = 58
        End If
        If Y = 12 And T = 23 Then
            Amt = 60
        End If
        If Y = 13 And T = 23 Then
            Amt = 62
        End If
        If Y = 14 And T = 23 Then
            Amt = 64
        End If
        If Y = 15 And T = 23 Then
            Amt = 66
        End If
        If Y = 16 And T = 23 Then
            Amt = 68
        End If
        If Y = 17 And T = 23 Then
            Amt = 70
        End If
        If Y = 18 And T = 23 Then
            Amt = 72
        End If
        If Y = 19 And T = 23 Then
            Amt = 74
        End If
        If Y = 20 And T = 23 Then
            Amt = 76
        End If
        If Y = 21 And T = 23 Then
            Amt = 78
        End If
        If Y = 22 And T = 23 Then
            Amt = 80
        End If
        If Y = 23 And T = 23 Then
            Amt = 80
        End If

        If Y = 1 And T = 24 Then
            Amt = 0
        End If
        If Y = 2 And T = 24 Then
            Amt = 0
        End If
        If Y = 3 And T = 24 Then
            Amt = 30
        End If
        If Y = 4 And T = 24 Then
            Amt = 50
        End If
        If Y = 5 And T = 24 Then
            Amt = 50
        End If
        If Y = 6 And T = 24 Then
            Amt = 50
        End If
        If Y = 7 And T = 24 Then
            Amt = 50
        End If
        If Y = 8 And T = 24 Then
            ' Here the third decimal is exactly 5 and rounds up. The step is 30 / 16 = 1.875, so
            ' year 8 is exactly 51.875 and is stored as 51.88, and year 10's 55.625 is stored as
            ' 55.63. Entries recomputed with .NET's default Math.Round, which rounds halves to
            ' even, would not all match: it gives 51.88 but 55.62, since both values are exact in
            ' binary.
            Amt = 51.88
        End If
        If Y = 9 And T = 24 Then
            Amt = 53.75
        End If
        If Y = 10 And T = 24 Then
            Amt = 55.63
        End If
        If Y = 11 And T = 24 Then
            Amt = 57.5
        End If
        If Y = 12 And T = 24 Then
            Amt = 59.38
        End If
        If Y = 13 And T = 24 Then
            Amt = 61.25
        End If
        If Y = 14 And T = 24 Then
            Amt = 63.13
        End If
        If Y = 15 And T = 24 Then
            ' Year 15 is 7 + 16 / 2, the midpoint year. It holds exactly 65 even though its
            ' neighbors carry rounded halves.
            Amt = 65
        End If
        If Y = 16 And T = 24 Then
            Amt = 66.88
        End If
        If Y = 17 And T = 24 Then
            Amt = 68.75
        End If
        If Y = 18 And T = 24 Then
            Amt = 70.63
        End If
        If Y = 19 And T = 24 Then
            Amt = 72.5
        End If
        If Y = 20 And T = 24 Then
            Amt = 74.38
        End If
        If Y = 21 And T = 24 Then
            Amt = 76.25
        End If
        If Y = 22 And T = 24 Then
            ' 78.125 rounds up to 78.13. Its mirror, year 8's 51.875, also rounds up to 51.88, so
            ' this pair sums to 130.01 instead of 130. Every pair of odd-numbered steps in this
            ' term does the same, so a check of mirrored pairs here has to allow 0.01.
            Amt = 78.13
        End If
        If Y = 23 And T = 24 Then
            Amt = 80
        End If
        If Y = 24 And T = 24 Then
            Amt = 80
        End If

        ' Term 25 has 17 steps of 30 / 17 ≈ 1.7647. As with term 21, the step count does not
        ' divide 30 or any multiple of it below 17 × 30, so no entry from year 8 to year 23 is a
        ' whole number.
        If Y = 1 And T = 25 Then
            Amt = 0
        End If
        If Y = 2 And T = 25 Then
            Amt = 0
        End If
        If Y = 3 And T = 25 Then
            Amt = 30
        End If
        If Y = 4 And T = 25 Then
            Amt = 50
        End If
        If Y = 5 And T = 25 Then
            Amt = 50
        End If
        If Y = 6 And T = 25 Then
            Amt = 50
        End If
        If Y = 7 And T = 25 Then
            Amt = 50
        End If
        If Y = 8 And T = 25 Then
            ' 51.76 is 51.7647 rounded down. The mirror year, 23, holds 78.2353, rounded up to
            ' 78.24, and the two sum to 130.
            Amt = 51.76
        End If
        If Y = 9 And T = 25 Then
            Amt = 53.53
        End If
        If Y = 10 And T = 25 Then
            Amt = 55.29
        End If
        If Y = 11 And T = 25 Then
            Amt = 57.06
        End If
        If Y = 12 And T = 25 Then
            Amt = 58.82
        End If
        If Y = 13 And T = 25 Then
            Amt = 60.59
        End If
        If Y = 14 And T = 25 Then
            Amt = 62.35
        End If
        If Y = 15 And T = 25 Then
            Amt = 64.12
        End If
        If Y = 16 And T = 25 Then
            ' An odd T − 8 of 17 means no year lands on 65. Years 15 and 16 give 64.12 and 65.88,
            ' 0.88 below and above it, from the exact 64.1176 and 65.8824.
            Amt = 65.88
        End If
        If Y = 17 And T = 25 Then
            Amt = 67.65
        End If
        If Y = 18 And T = 25 Then
            Amt = 69.41
        End If
        If Y = 19 And T = 25 Then
            Amt = 71.18
        End If
        If Y = 20 And T = 25 Then
            Amt = 72.94
        End If
        If Y = 21 And T = 25 Then
            Amt = 74.71
        End If
        If Y = 22 And T = 25 Then
            Amt = 76.47
        End If
        If Y = 23 And T = 25 Then
            Amt = 78.24
        End If
        If Y = 24 And T = 25 Then
            Amt = 80
        End If
        If Y = 25 And T = 25 Then
            Amt = 80
        End If

        ' Term 26 has 18 steps of 30 / 18 = 5/3 ≈ 1.667, so every third ramp year is whole: 55,
        ' 60, 65, 70, 75 and 80 in years 10, 13, 16, 19, 22 and 25. The years between end in .33
        ' or .67.
        If Y = 1 And T = 26 Then
            Amt = 0
        End If
        If Y = 2 And T = 26 Then
            Amt = 0
        End If
        If Y = 3 And T = 26 Then
            Amt = 30
        End If
        If Y = 4 And T = 26 Then
            Amt = 50
        End If
        If Y = 5 And T = 26 Then
            Amt = 50
        End If
        If Y = 6 And T = 26 Then
            Amt = 50
        End If
        If Y = 7 And T = 26 Then
            Amt = 50
        End If
        If Y = 8 And T = 26 Then
            Amt = 51.67
        End If
        If Y = 9 And T = 26 Then
            Amt = 53.33
        End If
        If Y = 10 And T = 26 Then
            Amt = 55
        End If
        If Y = 11 And T = 26 Then
            Amt = 56.67
        End If
        If Y = 12 And T = 26 Then
            Amt = 58.33
        End If
        If Y = 13 And T = 26 Then
            Amt = 60
        End If
        If Y = 14 And T = 26 Then
            Amt = 61.67
        End If
        If Y = 15 And T = 26 Then
            Amt = 63.33
        End If
        If Y = 16 And T = 26 Then
            Amt = 65
        End If
        If Y = 17 And T = 26 Then
            Amt = 66.67
        End If
        If Y = 18 And T = 26 Then
            Amt = 68.33
        End If
        If Y = 19 And T = 26 Then
            Amt = 70
        End If
        If Y = 20 And T = 26 Then
            Amt = 71.67
        End If
        If Y = 21 And T = 26 Then
            Amt = 73.33
        End If
        If Y = 22 And T = 26 Then
            Amt = 75
        End If
        If Y = 23 And T = 26 Then
            Amt = 76.67
        End If
        If Y = 24 And T = 26 Then
            Amt = 78.33
        End If
        If Y = 25 And T = 26 Then
            Amt = 80
        End If
        If Y = 26 And T = 26 Then
            Amt = 80
        End If

        ' Term 27 has 19 steps of 30 / 19 ≈ 1.5789. 30 × k / 19 is whole only when k is 19, so no
        ' entry from year 8 to year 25 is a whole number.
        If Y = 1 And T = 27 Then
            Amt = 0
        End If
        If Y = 2 And T = 27 Then
            Amt = 0
        End If
        If Y = 3 And T = 27 Then
            Amt = 30
        End If
        If Y = 4 And T = 27 Then
            Amt = 50
        End If
        If Y = 5 And T = 27 Then
            Amt = 50
        End If
        If Y = 6 And T = 27 Then
            Amt = 50
        End If
        If Y = 7 And T = 27 Then
            Amt = 50
        End If
        If Y = 8 And T = 27 Then
            Amt = 51.58
        End If
        If Y = 9 And T = 27 Then
            Amt = 53.16
        End If
        If Y = 10 And T = 27 Then
            Amt = 54.74
        End If
        If Y = 11 And T = 27 Then
            Amt = 56.32
        End If
        If Y = 12 And T = 27 Then
            ' 57.89 is 50 + 5 × 1.5789 = 57.8947 rounded up. Because each entry is rounded on its
            ' own, the gaps between years read 1.58 or 1.57; from year 11's 56.32 to here the gap
            ' is 1.57.
            Amt = 57.89
        End If
        If Y = 13 And T = 27 Then
            Amt = 59.47
        End If
        If Y = 14 And T = 27 Then
            Amt = 61.05
        End If
        If Y = 15 And T = 27 Then
            Amt = 62.63
        End If
        If Y = 16 And T = 27 Then
            Amt = 64.21
        End If
        If Y = 17 And T = 27 Then
            Amt = 65.79
        End If
        If Y = 18 And T = 27 Then
            Amt = 67.37
        End If
        If Y = 19 And T = 27 Then
            Amt = 68.95
        End If
        If Y = 20 And T = 27 Then
            Amt = 70.53
        End If
        If Y = 21 And T = 27 Then
            Amt = 72.11
        End If
        If Y = 22 And T = 27 Then
            Amt = 73.68
        End If
        If Y = 23 And T = 27 Then
            Amt = 75.26
        End If
        If Y = 24 And T = 27 Then
            Amt = 76.84
        End If
        If Y = 25 And T = 27 Then
            Amt = 78.42
        End If
        If Y = 26 And T = 27 Then
            Amt = 80
        End If
        If Y = 27 And T = 27 Then
            Amt = 80
        End If

        ' Term 28 has 20 steps of exactly 1.5. Every entry needs at most one decimal, and every
        ' second ramp year is whole: 53 in year 9, 56 in year 11 and so on up to 80 in year 27.
        If Y = 1 And T = 28 Then
            Amt = 0
        End If
        If Y = 2 And T = 28 Then
            Amt = 0
        End If
        If Y = 3 And T = 28 Then
            Amt = 30
        End If
        If Y = 4 And T = 28 Then
            Amt = 50
        End If
        If Y = 5 And T = 28 Then
            Amt = 50
        End If
        If Y = 6 And T = 28 Then
            Amt = 50
        End If
        If Y = 7 And T = 28 Then
            Amt = 50
        End If
        If Y = 8 And T = 28 Then
            Amt = 51.5
        End If
        If Y = 9 And T = 28 Then
            Amt = 53
        End If
        If Y = 10 And T = 28 Then
            Amt = 54.5
        End If
        If Y = 11 And T = 28 Then
            Amt = 56
        End If
        If Y = 12 And T = 28 Then
            Amt = 57.5
        End If
        If Y = 13 And T = 28 Then
            Amt = 59
        End If
        If Y = 14 And T = 28 Then
            Amt = 60.5
        End If
        If Y = 15 And T = 28 Then
            Amt = 62
        End If
        If Y = 16 And T = 28 Then
            Amt = 63.5
        End If
        If Y = 17 And T = 28 Then
            ' Year 17 is 7 + 20 / 2, the midpoint year, and holds exactly 65.
            Amt = 65
        End If
        If Y = 18 And T = 28 Then
            Amt = 66.5
        End If
        If Y = 19 And T = 28 Then
            Amt = 68
        End If
        If Y = 20 And T = 28 Then
            Amt = 69.5
        End If
        If Y = 21 And T = 28 Then
            Amt = 71
        End If
        If Y = 22 And T = 28 Then
            Amt = 72.5
        End If
        If Y = 23 And T = 28 Then
            Amt = 74
        End If
        If Y = 24 And T = 28 Then
            Amt = 75.5
        End If
        If Y = 25 And T = 28 Then
            Amt = 77
        End If
        If Y = 26 And T = 28 Then
            Amt = 78.5
        End If
        If Y = 27 And T = 28 Then
            Amt = 80
        End If
        If Y = 28 And T = 28 Then
            Amt = 80
        End If

        ' Term 29 has 21 steps of 30 / 21 = 10/7 ≈ 1.4286, so every seventh ramp year is whole: 60
        ' in year 14, 70 in year 21 and 80 in year 28. The other entries repeat term 15's
        ' sevenths, such as 58.57 in year 13.
        If Y = 1 And T = 29 Then
            Amt = 0
        End If
        If Y = 2 And T = 29 Then
            Amt = 0
        End If
        If Y = 3 And T = 29 Then
            Amt = 30
        End If
        If Y = 4 And T = 29 Then
            Amt = 50
        End If
        If Y = 5 And T = 29 Then
            Amt = 50
        End If
        If Y = 6 And T = 29 Then
            Amt = 50
        End If
        If Y = 7 And T = 29 Then
            Amt = 50
        End If
        If Y = 8 And T = 29 Then
            Amt = 51.43
        End If
        If Y = 9 And T = 29 Then
            Amt = 52.86
        End If
        If Y = 10 And T = 29 Then
            Amt = 54.29
        End If
        If Y = 11 And T = 29 Then
            Amt = 55.71
        End If
        If Y = 12 And T = 29 Then
            Amt = 57.14
        End If
        If Y = 13 And T = 29 Then
            Amt = 58.57
        End If
        If Y = 14 And T = 29 Then
            Amt = 60
        End If
        If Y = 15 And T = 29 Then
            Amt = 61.43
        End If
        If Y = 16 And T = 29 Then
            Amt = 62.86
        End If
        If Y = 17 And T = 29 Then
            Amt = 64.29
        End If
        If Y = 18 And T = 29 Then
            Amt = 65.71
        End If
        If Y = 19 And T = 29 Then
            Amt = 67.14
        End If
        If Y = 20 And T = 29 Then
            Amt = 68.57
        End If
        If Y = 21 And T = 29 Then
            Amt = 70
        End If
        If Y = 22 And T = 29 Then
            Amt = 71.43
        End If
        If Y = 23 And T = 29 Then
            Amt = 72.86
        End If
        If Y = 24 And T = 29 Then
            Amt = 74.29
        End If
        If Y = 25 And T = 29 Then
            Amt = 75.71
        End If
        If Y = 26 And T = 29 Then
            Amt = 77.14
        End If
        If Y = 27 And T = 29 Then
            Amt = 78.57
        End If
        ' Year 28 is T − 1 for this term. 50 + 30 × 21 / 21 = 80, so the ramp lands exactly on 80
        ' despite the rounded entries before it.
        If Y = 28 And T = 29 Then
            Amt = 80
        End If
        If Y = 29 And T = 29 Then
            Amt = 80
        End If

        ' Term 30 has 22 steps of 30 / 22 = 15/11 ≈ 1.3636. Every second year repeats a term-19
        ' value, for example 55.45 in year 11, and year 18 = 7 + 22 / 2 holds exactly 65.
        If Y = 1 And T = 30 Then
            Amt = 0
        End If
        If Y = 2 And T = 30 Then
            Amt = 0
        End If
        If Y = 3 And T = 30 Then
            Amt = 30
        End If
        If Y = 4 And T = 30 Then
            Amt = 50
        End If
        If Y = 5 And T = 30 Then
            Amt = 50
        End If
        If Y = 6 And T = 30 Then
            Amt = 50
        End If
        If Y = 7 And T = 30 Then
            Amt = 50
        End If
        If Y = 8 And T = 30 Then
            Amt = 51.36
        End If
        If Y = 9 And T = 30 Then
            Amt = 52.73
        End If
        If Y = 10 And T = 30 Then
            Amt = 54.09
        End If
        If Y = 11 And T = 30 Then
            Amt = 55.45
        End If
        If Y = 12 And T = 30 Then
            Amt = 56.82
        End If
        If Y = 13 And T = 30 Then
            Amt = 58.18
        End If
        If Y = 14 And T = 30 Then
            Amt = 59.55
        End If
        If Y = 15 And T = 30 Then
            Amt = 60.91
        End If
        If Y = 16 And T = 30 Then
            Amt = 62.27
        End If
        If Y = 17 And T = 30 Then
            Amt = 63.64
        End If
        If Y = 18 And T = 30 Then
            Amt = 65
        End If
        If Y = 19 And T = 30 Then
            Amt = 66.36
        End If
        If Y = 20 And T = 30 Then
            Amt = 67.73
        End If
        If Y = 21 And T = 30 Then
            Amt = 69.09
        End If
        If Y = 22 And T = 30 Then
            Amt = 70.45
        End If
        If Y = 23 And T = 30 Then
            Amt = 71.82
        End If
        If Y = 24 And T = 30 Then
            Amt = 73.18
        End If
        If Y = 25 And T = 30 Then
            Amt = 74.55
        End If
        If Y = 26 And T = 30 Then
            Amt = 75.91
        End If
        If Y = 27 And T = 30 Then
            Amt = 77.27
        End If
        If Y = 28 And T = 30 Then
            ' 78.64 rounds 50 + 21 × 1.3636 = 78.6364. It mirrors year 8's 51.3636, stored as
            ' 51.36, and the two sum to 130.
            Amt = 78.64
        End If
        If Y = 29 And T = 30 Then
            Amt = 80
        End If
        If Y = 30 And T = 30 Then
            Amt = 80
        End If

        ' Term 31 has 23 steps of 30 / 23. 30 × k / 23 is whole only when k is 23, so no entry
        ' from year 8 to year 29 is a whole number.
        If Y = 1 And T = 31 Then
            Amt = 0
        End If
        If Y = 2 And T = 31 Then
            Amt = 0
        End If
        If Y = 3 And T = 31 Then
            Amt = 30
        End If
        If Y = 4 And T = 31 Then
            Amt = 50
        End If
        If Y = 5 And T = 31 Then
            Amt = 50
        End If
        If Y = 6 And T = 31 Then
            Amt = 50
        End If
        If Y = 7 And T = 31 Then
            Amt = 50
        End If
        ' Here 30 / 23 ≈ 1.3043, so year 8 is 51.3043 rounded to 51.30. It is written as 51.3,
        ' which is the same Double value.
        If Y = 8 And T = 31 Then
            Amt = 51.3
        End If
        If Y = 9 And T = 31 Then
            Amt = 52.61
        End If
        If Y = 10 And T = 31 Then
            Amt = 53.91
        End If
        If Y = 11 And T = 31 Then
            Amt = 55.22
        End If
        If Y = 12 And T = 31 Then
            Amt = 56.52
        End If
        If Y = 13 And T = 31 Then
            Amt = 57.83
        End If
        If Y = 14 And T = 31 Then
            Amt = 59.13
        End If
        If Y = 15 And T = 31 Then
            Amt = 60.43
        End If
        If Y = 16 And T = 31 Then
            Amt = 61.74
        End If
        If Y = 17 And T = 31 Then
            Amt = 63.04
        End If
        If Y = 18 And T = 31 Then
            Amt = 64.35
        End If
        If Y = 19 And T = 31 Then
            Amt = 65.65
        End If
        If Y = 20 And T = 31 Then
            Amt = 66.96
        End If
        If Y = 21 And T = 31 Then
            Amt = 68.26
        End If
        If Y = 22 And T = 31 Then
            Amt = 69.57
        End If
        If Y = 23 And T = 31 Then
            Amt = 70.87
        End If
        If Y = 24 And T = 31 Then
            Amt = 72.17
        End If
        If Y = 25 And T = 31 Then
            Amt = 73.48
        End If
        If Y = 26 And T = 31 Then
            Amt = 74.78
        End If
        If Y = 27 And T = 31 Then
            Amt = 76.09
        End If
        If Y = 28 And T = 31 Then
            Amt = 77.39
        End If
        If Y = 29 And T = 31 Then
            ' 78.7 is 50 + 22 × 30 / 23 = 78.6957 rounded to 78.70 and written with one decimal.
            ' It mirrors year 8, and 51.3 + 78.7 = 130.
            Amt = 78.7
        End If
        If Y = 30 And T = 31 Then
            Amt = 80
        End If
        If Y = 31 And T = 31 Then
            Amt = 80
        End If

        ' Term 32 has 24 steps of exactly 1.25, so no entry is rounded. Every fourth ramp year is
        ' whole: 55, 60, 65, 70 and 75 in years 11, 15, 19, 23 and 27.
        If Y = 1 And T = 32 Then
            Amt = 0
        End If
        If Y = 2 And T = 32 Then
            Amt = 0
        End If
        If Y = 3 And T = 32 Then
            Amt = 30
        End If
        If Y = 4 And T = 32 Then
            Amt = 50
        End If
        If Y = 5 And T = 32 Then
            Amt = 50
        End If
        If Y = 6 And T = 32 Then
            Amt = 50
        End If
        If Y = 7 And T = 32 Then
            Amt = 50
        End If
        If Y = 8 And T = 32 Then
            Amt = 51.25
        End If
        If Y = 9 And T = 32 Then
            Amt = 52.5
        End If
        If Y = 10 And T = 32 Then
            Amt = 53.75
        End If
        If Y = 11 And T = 32 Then
            Amt = 55
        End If
        If Y = 12 And T = 32 Then
            Amt = 56.25
        End If
        If Y = 13 And T = 32 Then
            Amt = 57.5
        End If
        If Y = 14 And T = 32 Then
            Amt = 58.75
        End If
        If Y = 15 And T = 32 Then
            Amt = 60
        End If
        If Y = 16 And T = 32 Then
            Amt = 61.25
        End If
        If Y = 17 And T = 32 Then
            Amt = 62.5
        End If
        If Y = 18 And T = 32 Then
            Amt = 63.75
        End If
        If Y = 19 And T = 32 Then
            Amt = 65
        End If
        If Y = 20 And T = 32 Then
            Amt = 66.25
        End If
        If Y = 21 And T = 32 Then
            Amt = 67.5
        End If
        If Y = 22 And T = 32 Then
            Amt = 68.75
        End If
        If Y = 23 And T = 32 Then
            Amt = 70
        End If
        If Y = 24 And T = 32 Then
            Amt = 71.25
        End If
        If Y = 25 And T = 32 Then
            Amt = 72.5
        End If
        If Y = 26 And T = 32 Then
            Amt = 73.75
        End If
        If Y = 27 And T = 32 Then
            Amt = 75
        End If
        If Y = 28 And T = 32 Then
            Amt = 76.25
        End If
        If Y = 29 And T = 32 Then
            Amt = 77.5
        End If
        If Y = 30 And T = 32 Then
            Amt = 78.75
        End If
        If Y = 31 And T = 32 Then
            Amt = 80
        End If
        If Y = 32 And T = 32 Then
            Amt = 80
        End If

        ' Term 33 has 25 steps of exactly 1.2, so every entry needs at most one decimal. Every
        ' fifth ramp year is whole: 56, 62, 68 and 74 in years 12, 17, 22 and 27, then 80 in year
        ' 32.
        If Y = 1 And T = 33 Then
            Amt = 0
        End If
        If Y = 2 And T = 33 Then
            Amt = 0
        End If
        If Y = 3 And T = 33 Then
            Amt = 30
        End If
        If Y = 4 And T = 33 Then
            Amt = 50
        End If
        If Y = 5 And T = 33 Then
            Amt = 50
        End If
        If Y = 6 And T = 33 Then
            Amt = 50
        End If
        If Y = 7 And T = 33 Then
            Amt = 50
        End If
        If Y = 8 And T = 33 Then
            Amt = 51.2
        End If
        If Y = 9 And T = 33 Then
            Amt = 52.4
        End If
        If Y = 10 And T = 33 Then
            Amt = 53.6
        End If
        If Y = 11 And T = 33 Then
            Amt = 54.8
        End If
        If Y = 12 And T = 33 Then
            Amt = 56
        End If
        If Y = 13 And T = 33 Then
            Amt = 57.2
        End If
        If Y = 14 And T = 33 Then
            Amt = 58.4
        End If
        If Y = 15 And T = 33 Then
            Amt = 59.6
        End If
        If Y = 16 And T = 33 Then
            Amt = 60.8
        End If
        If Y = 17 And T = 33 Then
            Amt = 62
        End If
        If Y = 18 And T = 33 Then
            Amt = 63.2
        End If
        If Y = 19 And T = 33 Then
            ' An odd T − 8 of 25 means no year lands on 65. Years 19 and 20 give 64.4 and 65.6,
            ' 0.6 on either side of it, and they sum to 130.
            Amt = 64.4
        End If
        If Y = 20 And T = 33 Then
            Amt = 65.6
        End If
        If Y = 21 And T = 33 Then
            Amt = 66.8
        End If
        If Y = 22 And T = 33 Then
            Amt = 68
        End If
        If Y = 23 And T = 33 Then
            Amt = 69.2
        End If
        If Y = 24 And T = 33 Then
            Amt = 70.4
        End If
        If Y = 25 And T = 33 Then
            Amt = 71.6
        End If
        If Y = 26 And T = 33 Then
            Amt = 72.8
        End If
        If Y = 27 And T = 33 Then
            Amt = 74
        End If
        If Y = 28 And T = 33 Then
            Amt = 75.2
        End If
        If Y = 29 And T = 33 Then
            Amt = 76.4
        End If
        If Y = 30 And T = 33 Then
            Amt = 77.6
        End If
        If Y = 31 And T = 33 Then
            Amt = 78.8
        End If
        If Y = 32 And T = 33 Then
            Amt = 80
        End If
        If Y = 33 And T = 33 Then
            Amt = 80
        End If

        ' Term 34 has 26 steps of 30 / 26 = 15/13 ≈ 1.1538, half of term 21's step. Every second
        ' ramp year repeats a term-21 value: year 9's 52.31 equals term 21's year 8. The only
        ' whole entries on the ramp are 65 in year 20 and 80 in year 33.
        If Y = 1 And T = 34 Then
            Amt = 0
        End If
        If Y = 2 And T = 34 Then
            Amt = 0
        End If
        If Y = 3 And T = 34 Then
            Amt = 30
        End If
        If Y = 4 And T = 34 Then
            Amt = 50
        End If
        If Y = 5 And T = 34 Then
            Amt = 50
        End If
        If Y = 6 And T = 34 Then
            Amt = 50
        End If
        If Y = 7 And T = 34 Then
            Amt = 50
        End If
        If Y = 8 And T = 34 Then
            Amt = 51.15
        End If
        If Y = 9 And T = 34 Then
            Amt = 52.31
        End If
        If Y = 10 And T = 34 Then
            Amt = 53.46
        End If
        If Y = 11 And T = 34 Then
            Amt = 54.62
        End If
        If Y = 12 And T = 34 Then
            Amt = 55.77
        End If
        If Y = 13 And T = 34 Then
            Amt = 56.92
        End If
        If Y = 14 And T = 34 Then
            ' 58.08 is 50 + 7 × 1.1538 = 58.0769 rounded up. The mirror year, 27, holds 73.0769,
            ' rounded to 73.08 so that the pair still sums to 130.
            Amt = 58.08
        End If
        If Y = 15 And T = 34 Then
            Amt = 59.23
        End If
        If Y = 16 And T = 34 Then
            Amt = 60.38
        End If
        If Y = 17 And T = 34 Then
            Amt = 61.54
        End If
        If Y = 18 And T = 34 Then
            Amt = 62.69
        End If
        If Y = 19 And T = 34 Then
            Amt = 63.85
        End If
        If Y = 20 And T = 34 Then
            Amt = 65
        End If
        If Y = 21 And T = 34 Then
            Amt = 66.15
        End If
        If Y = 22 And T = 34 Then
            Amt = 67.31
        End If
        If Y = 23 And T = 34 Then
            Amt = 68.46
        End If
        If Y = 24 And T = 34 Then
            Amt = 69.62
        End If
        If Y = 25 And T = 34 Then
            Amt = 70.77
        End If
        If Y = 26 And T = 34 Then
            Amt = 71.92
        End If
        If Y = 27 And T = 34 Then
            Amt = 73.08
        End If
        If Y = 28 And T = 34 Then
            Amt = 74.23
        End If
        If Y = 29 And T = 34 Then
            Amt = 75.38
        End If
        If Y = 30 And T = 34 Then
            Amt = 76.54
        End If
        If Y = 31 And T = 34 Then
            Amt = 77.69
        End If
        If Y = 32 And T = 34 Then
            Amt = 78.85
        End If
        If Y = 33 And T = 34 Then
            Amt = 80
        End If
        If Y = 34 And T = 34 Then
            Amt = 80
        End If

        ' This is the longest term in the table. T − 8 = 27 and the step is 30 / 27 ≈ 1.111, so
        ' year 8 is 51.11 and year 16 is exactly 60. Terms above 35 have no block and return 0 for
        ' every year.
        If Y = 1 And T = 35 Then
            Amt = 0
        End If
        If Y = 2 And T = 35 Then
            Amt = 0
        End If
        If Y = 3 And T = 35 Then
            Amt = 30
        End If
        If Y = 4 And T = 35 Then
            Amt = 50
        End If
        If Y = 5 And T = 35 Then
            Amt = 50
        End If
        If Y = 6 And T = 35 Then
            Amt = 50
        End If
        If Y = 7 And T = 35 Then
            Amt = 50
        End If
        If Y = 8 And T = 35 Then
            ' 51.11 is 51.1111 rounded down. The mirror year, 33, holds 78.8889, rounded up to
            ' 78.89, and the two sum to 130.
            Amt = 51.11
        End If
        If Y = 9 And T = 35 Then
            Amt = 52.22
        End If
        If Y = 10 And T = 35 Then
            Amt = 53.33
        End If
        If Y = 11 And T = 35 Then
            Amt = 54.44
        End If
        If Y = 12 And T = 35 Then
            ' 55.56 is 55.5556 rounded up, while year 11's 54.4444 rounds down to 54.44. The gap
            ' between years 11 and 12 is therefore 1.12, where most gaps in this term are 1.11.
            Amt = 55.56
        End If
        If Y = 13 And T = 35 Then
            Amt = 56.67
        End If
        If Y = 14 And T = 35 Then
            Amt = 57.78
        End If
        If Y = 15 And T = 35 Then
            Amt = 58.89
        End If
        If Y = 16 And T = 35 Then
            Amt = 60
        End If
        If Y = 17 And T = 35 Then
            Amt = 61.11
        End If
        If Y = 18 And T = 35 Then
            Amt = 62.22
        End If
        If Y = 19 And T = 35 Then
            Amt = 63.33
        End If
        If Y = 20 And T = 35 Then
            Amt = 64.44
        End If
        If Y = 21 And T = 35 Then
            Amt = 65.56
        End If
        If Y = 22 And T = 35 Then
            Amt = 66.67
        End If
        If Y = 23 And T = 35 Then
            Amt = 67.78
        End If
        If Y = 24 And T = 35 Then
            Amt = 68.89
        End If
        If Y = 25 And T = 35 Then
            ' Year 25 is 18 steps of 10/9 above 50, which is exactly 20, so it holds 70. Every
            ' ninth ramp year in this term is whole, ending at 80 in year 34.
            Amt = 70
        End If
        If Y = 26 And T = 35 Then
            Amt = 71.11
        End If
        If Y = 27 And T = 35 Then
            Amt = 72.22
        End If
        If Y = 28 And T = 35 Then
            Amt = 73.33
        End If
        If Y = 29 And T = 35 Then
            Amt = 74.44
        End If
        If Y = 30 And T = 35 Then
            Amt = 75.56
        End If
        If Y = 31 And T = 35 Then
            Amt = 76.67
        End If
        If Y = 32 And T = 35 Then
            Amt = 77.78
        End If
        If Y = 33 And T = 35 Then
            Amt = 78.89
        End If
        If Y = 34 And T = 35 Then
            Amt = 80
        End If
        ' This is the last block. A term added after it needs one block for each year from 1 to T,
        ' each testing both Y and T. The entries here pass a set of checks: year 3 is 30, years 4
        ' to 7 are 50, mirrored ramp years sum to 130 (to within 0.01, which only term 24 needs),
        ' and the last two years are 80.
        If Y = 35 And T = 35 Then
            Amt = 80
        End If

        ' The result is a percentage, not a fraction of 1. For example, 57.5 means 57.5 % of
        ' premiums paid, so an amount is premiums × result / 100. Because Amt is a Double, entries
        ' such as 54.29 hold the nearest binary value rather than the exact decimal. Results
        ' should therefore be compared with a tolerance rather than with =.
        Return Amt
    End Function


End Class
