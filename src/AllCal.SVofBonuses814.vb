Partial Public Class AllCal

    ''' <summary>
    ''' Returns the table value for the pair (Y, T) as a Double on a 0 to 100 scale, so 35.0 means
    ''' 35 percent. The table covers T from 12 to 35 and Y from 1 to T. Any other pair returns 0.0
    ''' because it matches no branch. That includes Y of zero or below, Y greater than T, and T
    ''' outside 12 to 35.
    ''' </summary>
    Public Shared Function SVofBonuses814(ByVal Y As Integer, ByVal T As Integer) As Double
        ' Nothing converts to 0.0 for a Double, so this is the result whenever no branch below
        ' matches.
        SVofBonuses814 = Nothing
        ' Every If below is tested on each call, since there is no ElseIf or early exit. Each (Y,
        ' T) pair appears exactly once, so at most one assignment runs and the order of the blocks
        ' does not change the result. A second entry for the same pair would win over the first
        ' because it runs later.
        If Y = 1 And T = 35 Then
            ' Y = 1 writes 0.0, which is already the default, so (1, 35) returns 0.0 whether or
            ' not this line runs. Every term block gives 0.0 for both Y = 1 and Y = 2. A caller
            ' therefore cannot tell these early counts from an out-of-range pair by the return
            ' value alone.
            SVofBonuses814 = 0.0#
        End If
        ' From Y = 3 on, each value depends only on the years left, T − Y. Example: (4, 35) and
        ' (3, 34) both leave 31 years and both return 3.06. Because of this, changing the value
        ' for one count of years left means changing the matching cell in every term block that
        ' reaches that count. Otherwise the blocks stop agreeing.
        If Y = 2 And T = 35 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 35) leaves 32 years, the largest count in the table, so this is the only pair that
        ' returns 2.0. No shorter term reaches 32 years left at Y = 3. The # suffix types each
        ' literal as a Double.
        If Y = 3 And T = 35 Then
            SVofBonuses814 = 2.0#
        End If
        ' 31 years left gives 3.06, which is 1.06 above the 2.0 for 32 years. This count occurs in
        ' two blocks only, here and at (3, 34).
        If Y = 4 And T = 35 Then
            SVofBonuses814 = 3.06#
        End If
        ' 30 years left gives 6.01, a rise of 2.95 over 3.06. The count occurs in three blocks:
        ' (5, 35), (4, 34) and (3, 33).
        If Y = 5 And T = 35 Then
            SVofBonuses814 = 6.01#
        End If
        ' Same 6.01 as Y = 5, because 30 and 29 years left share a value. The pair appears again
        ' in the T = 34 and T = 33 blocks.
        If Y = 6 And T = 35 Then
            SVofBonuses814 = 6.01#
        End If
        ' 28 years left gives 10.61. The rise from 6.01 is 4.6, the largest step in the table
        ' apart from the 5.0 between 30.0 and 35.0 at its end.
        If Y = 7 And T = 35 Then
            SVofBonuses814 = 10.61#
        End If
        If Y = 8 And T = 35 Then
            SVofBonuses814 = 12.06#
        End If
        ' Between 27 and 24 years left the steps shrink. 12.06 to 13.2 is 1.14, then 0.93 up to
        ' 14.13 and 0.81 up to 14.94.
        If Y = 9 And T = 35 Then
            SVofBonuses814 = 13.2#
        End If
        If Y = 10 And T = 35 Then
            SVofBonuses814 = 14.13#
        End If
        ' (11, 35) leaves 24 years and returns 14.94. From here to 15.93 at 18 years left, each
        ' step lies between 0.13 and 0.21. This is the flattest stretch before the repeated 17.58.
        If Y = 11 And T = 35 Then
            SVofBonuses814 = 14.94#
        End If
        If Y = 12 And T = 35 Then
            SVofBonuses814 = 15.13#
        End If
        If Y = 13 And T = 35 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 14 And T = 35 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 15 And T = 35 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 16 And T = 35 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 17 And T = 35 Then
            SVofBonuses814 = 15.93#
        End If
        ' (18, 35) leaves 17 years and returns 16.22. The steps then grow again, 0.36 up to 16.58,
        ' 0.45 up to 17.03 and 0.55 up to 17.58, before the value holds at 17.58 for two years.
        If Y = 18 And T = 35 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 19 And T = 35 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 20 And T = 35 Then
            SVofBonuses814 = 17.03#
        End If
        If Y = 21 And T = 35 Then
            SVofBonuses814 = 17.58#
        End If
        ' Same 17.58 as Y = 21, because 14 and 13 years left share a value. This repeats in every
        ' term of 17 or more, since only those still have both counts left at Y = 3 or later.
        If Y = 22 And T = 35 Then
            SVofBonuses814 = 17.58#
        End If
        ' (23, 35) leaves 12 years and returns 17.66. That is only 0.08 above 17.58, the smallest
        ' nonzero step in the table.
        If Y = 23 And T = 35 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 24 And T = 35 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 25 And T = 35 Then
            SVofBonuses814 = 18.16#
        End If
        ' From 17.66 the steps widen each year toward the end of the term: 0.19, 0.31, then 0.44
        ' to reach 18.6 at (26, 35). After that come 0.58, 0.75, 0.92, 1.14, 1.39, 1.67, 2.01 and
        ' 2.94, and finally 5.0.
        If Y = 26 And T = 35 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 27 And T = 35 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 28 And T = 35 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 29 And T = 35 Then
            SVofBonuses814 = 20.85#
        End If
        ' Worked case: (30, 35) leaves 5 years and returns 21.99. The same 5 years left, and the
        ' same 21.99, come from (25, 30) and (7, 12). Any count of 9 or fewer years left appears
        ' in all 24 term blocks.
        If Y = 30 And T = 35 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 31 And T = 35 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 32 And T = 35 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 33 And T = 35 Then
            SVofBonuses814 = 27.06#
        End If
        ' In every term block, Y = T − 1 gives 30.0 and Y = T gives 35.0, the two highest values
        ' in the table.
        If Y = 34 And T = 35 Then
            SVofBonuses814 = 30.0#
        End If
        ' (35, 35) is the highest Y the T = 35 block accepts. A call with T = 35 and Y of 36 or
        ' more passes every test without a match and returns 0.0.
        If Y = 35 And T = 35 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 34: Y = 3 leaves 31 years, so values start at 3.06 and end at 35.0 at Y = 34.
        If Y = 1 And T = 34 Then
            ' The T = 34 block is the T = 35 block moved up by one year. For Y of 3 or more, each
            ' of its values equals the T = 35 value at Y + 1, because both leave the same number
            ' of years.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 34 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 34 Then
            SVofBonuses814 = 3.06#
        End If
        If Y = 4 And T = 34 Then
            SVofBonuses814 = 6.01#
        End If
        ' (5, 34) leaves 29 years and (4, 34) leaves 30, so both return 6.01. The next year, (6,
        ' 34), leaves 28 and returns 10.61.
        If Y = 5 And T = 34 Then
            SVofBonuses814 = 6.01#
        End If
        If Y = 6 And T = 34 Then
            SVofBonuses814 = 10.61#
        End If
        If Y = 7 And T = 34 Then
            SVofBonuses814 = 12.06#
        End If
        If Y = 8 And T = 34 Then
            SVofBonuses814 = 13.2#
        End If
        If Y = 9 And T = 34 Then
            SVofBonuses814 = 14.13#
        End If
        If Y = 10 And T = 34 Then
            SVofBonuses814 = 14.94#
        End If
        If Y = 11 And T = 34 Then
            SVofBonuses814 = 15.13#
        End If
        If Y = 12 And T = 34 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 13 And T = 34 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 14 And T = 34 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 15 And T = 34 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 16 And T = 34 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 17 And T = 34 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 18 And T = 34 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 19 And T = 34 Then
            SVofBonuses814 = 17.03#
        End If
        ' (20, 34) leaves 14 years and returns 17.58, and so does (21, 34) with 13 left. Count 14
        ' appears in 19 blocks, T = 17 up to 35. Count 13 appears in 20 blocks, T = 16 up to 35.
        If Y = 20 And T = 34 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 21 And T = 34 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 22 And T = 34 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 23 And T = 34 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 24 And T = 34 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 25 And T = 34 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 26 And T = 34 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 27 And T = 34 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 28 And T = 34 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 29 And T = 34 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 30 And T = 34 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 31 And T = 34 Then
            SVofBonuses814 = 25.05#
        End If
        ' (32, 34) leaves 2 years and returns 27.06. This matches (33, 35), (31, 33) and every
        ' other pair with Y = T − 2.
        If Y = 32 And T = 34 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 33 And T = 34 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 34 And T = 34 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 33: Y = 3 leaves 30 years, so values start at 6.01, repeat 6.01 at Y = 4, and end at
        ' 35.0 at Y = 33.
        If Y = 1 And T = 33 Then
            ' (1, 33) and (2, 33) return 0.0 like every other Y below 3. A call such as (34, 33),
            ' with Y one past T, matches no row here, and the longer blocks test for a different
            ' T, so it falls back to 0.0.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 33 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 33 Then
            SVofBonuses814 = 6.01#
        End If
        If Y = 4 And T = 33 Then
            SVofBonuses814 = 6.01#
        End If
        ' (5, 33) leaves 28 years and returns 10.61. With only 30 years left at Y = 3, this term
        ' never reaches 2.0 or 3.06.
        If Y = 5 And T = 33 Then
            SVofBonuses814 = 10.61#
        End If
        If Y = 6 And T = 33 Then
            SVofBonuses814 = 12.06#
        End If
        If Y = 7 And T = 33 Then
            SVofBonuses814 = 13.2#
        End If
        If Y = 8 And T = 33 Then
            SVofBonuses814 = 14.13#
        End If
        If Y = 9 And T = 33 Then
            SVofBonuses814 = 14.94#
        End If
        If Y = 10 And T = 33 Then
            SVofBonuses814 = 15.13#
        End If
        If Y = 11 And T = 33 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 12 And T = 33 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 13 And T = 33 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 14 And T = 33 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 15 And T = 33 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 16 And T = 33 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 17 And T = 33 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 18 And T = 33 Then
            SVofBonuses814 = 17.03#
        End If
        ' (19, 33) leaves 14 years and returns the first of the two equal 17.58 values. (20, 33)
        ' then leaves 13 and returns 17.58 as well.
        If Y = 19 And T = 33 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 20 And T = 33 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 21 And T = 33 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 22 And T = 33 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 23 And T = 33 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 24 And T = 33 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 25 And T = 33 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 26 And T = 33 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 27 And T = 33 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 28 And T = 33 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 29 And T = 33 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 30 And T = 33 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 31 And T = 33 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 32 And T = 33 Then
            SVofBonuses814 = 30.0#
        End If
        ' (33, 33) returns 35.0. Together with the 30.0 at (32, 33), the last two years add 7.94
        ' to the 27.06 at (31, 33).
        If Y = 33 And T = 33 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 32: Y = 3 leaves 29 years, so values start at 6.01 and move to 10.61 at Y = 4, with
        ' 28 years left.
        If Y = 1 And T = 32 Then
            ' To check any cell with Y of 3 or more, take R = T − Y and read the T = 35 row at Y =
            ' 35 − R. Example: (10, 32) gives R = 22, which points to row Y = 13 of T = 35. That
            ' row holds 15.28, the same value this block holds for Y = 10.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 32 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 32 Then
            SVofBonuses814 = 6.01#
        End If
        ' (4, 32) leaves 28 years and returns 10.61, which is 4.6 above the 6.01 at (3, 32). This
        ' term has no repeated 6.01, because Y = 3 already leaves only 29 years.
        If Y = 4 And T = 32 Then
            SVofBonuses814 = 10.61#
        End If
        If Y = 5 And T = 32 Then
            SVofBonuses814 = 12.06#
        End If
        If Y = 6 And T = 32 Then
            SVofBonuses814 = 13.2#
        End If
        If Y = 7 And T = 32 Then
            SVofBonuses814 = 14.13#
        End If
        If Y = 8 And T = 32 Then
            SVofBonuses814 = 14.94#
        End If
        If Y = 9 And T = 32 Then
            SVofBonuses814 = 15.13#
        End If
        ' Worked case: (10, 32) leaves 32 − 10 = 22 years. Count 22 maps to 15.28 in every block
        ' long enough to reach it, here and at (13, 35), (12, 34) and (11, 33).
        If Y = 10 And T = 32 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 11 And T = 32 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 12 And T = 32 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 13 And T = 32 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 14 And T = 32 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 15 And T = 32 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 16 And T = 32 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 17 And T = 32 Then
            SVofBonuses814 = 17.03#
        End If
        If Y = 18 And T = 32 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 19 And T = 32 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 20 And T = 32 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 21 And T = 32 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 22 And T = 32 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 23 And T = 32 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 24 And T = 32 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 25 And T = 32 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 26 And T = 32 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 27 And T = 32 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 28 And T = 32 Then
            SVofBonuses814 = 23.38#
        End If
        ' (29, 32) leaves 3 years and returns 25.05, followed by 27.06 and 30.0. These are the
        ' same three values the T = 35 block holds at Y = 32, 33 and 34.
        If Y = 29 And T = 32 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 30 And T = 32 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 31 And T = 32 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 32 And T = 32 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 31: Y = 3 leaves 28 years, so values start at 10.61. The 6.01 and lower steps of the
        ' curve never appear for this term.
        If Y = 1 And T = 31 Then
            ' For T = 31 the longest span of years left is 28, at Y = 3. Count 28 appears in five
            ' blocks, T = 31 to 35, and gives 10.61 in each.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 31 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 31) returns 10.61 and (4, 31) returns 12.06, a rise of 1.45. So this shorter term
        ' already starts above the 6.01 that T = 32 and T = 33 return at Y = 3.
        If Y = 3 And T = 31 Then
            SVofBonuses814 = 10.61#
        End If
        If Y = 4 And T = 31 Then
            SVofBonuses814 = 12.06#
        End If
        If Y = 5 And T = 31 Then
            SVofBonuses814 = 13.2#
        End If
        If Y = 6 And T = 31 Then
            SVofBonuses814 = 14.13#
        End If
        If Y = 7 And T = 31 Then
            SVofBonuses814 = 14.94#
        End If
        If Y = 8 And T = 31 Then
            SVofBonuses814 = 15.13#
        End If
        If Y = 9 And T = 31 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 10 And T = 31 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 11 And T = 31 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 12 And T = 31 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 13 And T = 31 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 14 And T = 31 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 15 And T = 31 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 16 And T = 31 Then
            SVofBonuses814 = 17.03#
        End If
        ' (17, 31) leaves 14 years, so in this term the 17.58 pair sits at Y = 17 and Y = 18. That
        ' is one year earlier than at T = 32.
        If Y = 17 And T = 31 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 18 And T = 31 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 19 And T = 31 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 20 And T = 31 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 21 And T = 31 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 22 And T = 31 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 23 And T = 31 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 24 And T = 31 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 25 And T = 31 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 26 And T = 31 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 27 And T = 31 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 28 And T = 31 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 29 And T = 31 Then
            SVofBonuses814 = 27.06#
        End If
        ' (30, 31) leaves 1 year and returns 30.0. Over the whole term the value climbs from 10.61
        ' at Y = 3 to 35.0 at Y = 31 and never falls from one year to the next.
        If Y = 30 And T = 31 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 31 And T = 31 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 30: Y = 3 leaves 27 years, so values start at 12.06 and end at 35.0 at Y = 30.
        If Y = 1 And T = 30 Then
            ' Only T and Y select a row. No other state is read or written, so repeated calls with
            ' the same pair return the same value in any order.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 30 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 30) leaves 27 years and returns 12.06. Count 27 gives that same value in all six
        ' blocks from T = 30 to T = 35.
        If Y = 3 And T = 30 Then
            SVofBonuses814 = 12.06#
        End If
        If Y = 4 And T = 30 Then
            SVofBonuses814 = 13.2#
        End If
        If Y = 5 And T = 30 Then
            SVofBonuses814 = 14.13#
        End If
        If Y = 6 And T = 30 Then
            SVofBonuses814 = 14.94#
        End If
        If Y = 7 And T = 30 Then
            SVofBonuses814 = 15.13#
        End If
        If Y = 8 And T = 30 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 9 And T = 30 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 10 And T = 30 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 11 And T = 30 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 12 And T = 30 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 13 And T = 30 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 14 And T = 30 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 15 And T = 30 Then
            SVofBonuses814 = 17.03#
        End If
        ' (16, 30) and (17, 30) leave 14 and 13 years and both return 17.58. The value then moves
        ' to 17.66 at (18, 30).
        If Y = 16 And T = 30 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 17 And T = 30 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 18 And T = 30 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 19 And T = 30 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 20 And T = 30 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 21 And T = 30 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 22 And T = 30 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 23 And T = 30 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 24 And T = 30 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 25 And T = 30 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 26 And T = 30 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 27 And T = 30 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 28 And T = 30 Then
            SVofBonuses814 = 27.06#
        End If
        ' (29, 30) leaves 1 year and returns 30.0, which is 2.94 above the 27.06 at (28, 30).
        If Y = 29 And T = 30 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 30 And T = 30 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 29: Y = 3 leaves 26 years, so values start at 13.2.
        If Y = 1 And T = 29 Then
            ' And evaluates both comparisons even when the first is False. Both are plain Integer
            ' comparisons with no side effects, so the result is the same as AndAlso would give.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 29 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 29) leaves 26 years and returns 13.2. Count 26 returns 13.2 in the seven blocks from
        ' T = 29 to T = 35.
        If Y = 3 And T = 29 Then
            SVofBonuses814 = 13.2#
        End If
        If Y = 4 And T = 29 Then
            SVofBonuses814 = 14.13#
        End If
        If Y = 5 And T = 29 Then
            SVofBonuses814 = 14.94#
        End If
        If Y = 6 And T = 29 Then
            SVofBonuses814 = 15.13#
        End If
        If Y = 7 And T = 29 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 8 And T = 29 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 9 And T = 29 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 10 And T = 29 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 11 And T = 29 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 12 And T = 29 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 13 And T = 29 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 14 And T = 29 Then
            SVofBonuses814 = 17.03#
        End If
        ' (15, 29) leaves 14 years and returns 17.58. (16, 29) leaves 13 and repeats it.
        If Y = 15 And T = 29 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 16 And T = 29 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 17 And T = 29 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 18 And T = 29 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 19 And T = 29 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 20 And T = 29 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 21 And T = 29 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 22 And T = 29 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 23 And T = 29 Then
            SVofBonuses814 = 20.85#
        End If
        ' Worked case: (24, 29) leaves 5 years and returns 21.99, the same as (30, 35). That is
        ' 1.14 above the 20.85 at (23, 29).
        If Y = 24 And T = 29 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 25 And T = 29 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 26 And T = 29 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 27 And T = 29 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 28 And T = 29 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 29 And T = 29 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 28: Y = 3 leaves 25 years, so values start at 14.13.
        If Y = 1 And T = 28 Then
            ' Across terms 12 to 35 the function holds 564 rows, one per (Y, T) pair with Y from 1
            ' to T. Each call makes all 564 tests whatever the inputs.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 28 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 28) leaves 25 years and returns 14.13, which is 0.93 above the 13.2 that T = 29
        ' starts with.
        If Y = 3 And T = 28 Then
            SVofBonuses814 = 14.13#
        End If
        If Y = 4 And T = 28 Then
            SVofBonuses814 = 14.94#
        End If
        If Y = 5 And T = 28 Then
            SVofBonuses814 = 15.13#
        End If
        If Y = 6 And T = 28 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 7 And T = 28 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 8 And T = 28 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 9 And T = 28 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 10 And T = 28 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 11 And T = 28 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 12 And T = 28 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 13 And T = 28 Then
            SVofBonuses814 = 17.03#
        End If
        ' (14, 28) and (15, 28) leave 14 and 13 years, and both return 17.58.
        If Y = 14 And T = 28 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 15 And T = 28 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 16 And T = 28 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 17 And T = 28 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 18 And T = 28 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 19 And T = 28 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 20 And T = 28 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 21 And T = 28 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 22 And T = 28 Then
            SVofBonuses814 = 20.85#
        End If
        ' (23, 28) leaves 5 years and returns 21.99. The last five years of this term then run
        ' 23.38, 25.05, 27.06, 30.0 and 35.0.
        If Y = 23 And T = 28 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 24 And T = 28 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 25 And T = 28 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 26 And T = 28 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 27 And T = 28 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 28 And T = 28 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 27: Y = 3 leaves 24 years, so values start at 14.94.
        If Y = 1 And T = 27 Then
            ' For Y of 3 or more, the T = 27 block returns the T = 28 value at Y + 1. For example,
            ' (10, 27) and (11, 28) both give 16.22.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 27 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 27) leaves 24 years and returns 14.94. The steps after it are small: 0.19 up to
        ' 15.13, then 0.15 up to 15.28.
        If Y = 3 And T = 27 Then
            SVofBonuses814 = 14.94#
        End If
        If Y = 4 And T = 27 Then
            SVofBonuses814 = 15.13#
        End If
        If Y = 5 And T = 27 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 6 And T = 27 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 7 And T = 27 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 8 And T = 27 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 9 And T = 27 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 10 And T = 27 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 11 And T = 27 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 12 And T = 27 Then
            SVofBonuses814 = 17.03#
        End If
        ' (13, 27) leaves 14 years, so in this term the 17.58 pair falls at Y = 13 and Y = 14.
        If Y = 13 And T = 27 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 14 And T = 27 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 15 And T = 27 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 16 And T = 27 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 17 And T = 27 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 18 And T = 27 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 19 And T = 27 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 20 And T = 27 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 21 And T = 27 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 22 And T = 27 Then
            SVofBonuses814 = 21.99#
        End If
        ' (23, 27) leaves 4 years and returns 23.38, which is 1.39 above the 21.99 at (22, 27).
        If Y = 23 And T = 27 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 24 And T = 27 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 25 And T = 27 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 26 And T = 27 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 27 And T = 27 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 26: Y = 3 leaves 23 years, so values start at 15.13.
        If Y = 1 And T = 26 Then
            ' Each Y from 1 to 26 has a row here. The value at (2, 26) is 0.0, and the first
            ' nonzero one is at Y = 3.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 26 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 26) leaves 23 years and returns 15.13. Count 23 occurs in the ten blocks from T = 26
        ' to T = 35.
        If Y = 3 And T = 26 Then
            SVofBonuses814 = 15.13#
        End If
        If Y = 4 And T = 26 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 5 And T = 26 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 6 And T = 26 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 7 And T = 26 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 8 And T = 26 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 9 And T = 26 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 10 And T = 26 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 11 And T = 26 Then
            SVofBonuses814 = 17.03#
        End If
        ' (12, 26) leaves 14 years and returns 17.58. The same 17.58 follows at (13, 26), with 13
        ' years left.
        If Y = 12 And T = 26 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 13 And T = 26 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 14 And T = 26 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 15 And T = 26 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 16 And T = 26 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 17 And T = 26 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 18 And T = 26 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 19 And T = 26 Then
            SVofBonuses814 = 19.93#
        End If
        ' Worked case: (20, 26) leaves 6 years and gives 20.85. (21, 26), with 5 left, gives
        ' 21.99.
        If Y = 20 And T = 26 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 21 And T = 26 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 22 And T = 26 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 23 And T = 26 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 24 And T = 26 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 25 And T = 26 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 26 And T = 26 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 25: Y = 3 leaves 22 years, so values start at 15.28. Example: Y = 11 leaves 14
        ' years, giving 17.58.
        If Y = 1 And T = 25 Then
            ' For Y of 3 or more, values here come in the same order as in every other block, read
            ' from 22 years left down to none. So the block holds 23 nonzero values, Y = 3 to Y =
            ' 25.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 25 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 25) leaves 22 years and returns 15.28, the same value as (13, 35).
        If Y = 3 And T = 25 Then
            SVofBonuses814 = 15.28#
        End If
        If Y = 4 And T = 25 Then
            SVofBonuses814 = 15.42#
        End If
        If Y = 5 And T = 25 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 6 And T = 25 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 7 And T = 25 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 8 And T = 25 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 9 And T = 25 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 10 And T = 25 Then
            SVofBonuses814 = 17.03#
        End If
        If Y = 11 And T = 25 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 12 And T = 25 Then
            SVofBonuses814 = 17.58#
        End If
        ' (13, 25) leaves 12 years and returns 17.66, which is 0.08 above the 17.58 at (12, 25).
        If Y = 13 And T = 25 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 14 And T = 25 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 15 And T = 25 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 16 And T = 25 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 17 And T = 25 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 18 And T = 25 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 19 And T = 25 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 20 And T = 25 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 21 And T = 25 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 22 And T = 25 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 23 And T = 25 Then
            SVofBonuses814 = 27.06#
        End If
        ' (24, 25) leaves 1 year and returns 30.0. Count 1 appears in all 24 blocks, and it is
        ' 30.0 in each.
        If Y = 24 And T = 25 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 25 And T = 25 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 24: Y = 3 leaves 21 years, so values start at 15.42.
        If Y = 1 And T = 24 Then
            ' Shorter terms start higher at Y = 3: 15.42 here, against 15.28 for T = 25 and 15.55
            ' for T = 23. Each extra year of term adds one year left at Y = 3.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 24 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 24 Then
            SVofBonuses814 = 15.42#
        End If
        ' (4, 24) leaves 20 years and returns 15.55, which is 0.13 above (3, 24).
        If Y = 4 And T = 24 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 5 And T = 24 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 6 And T = 24 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 7 And T = 24 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 8 And T = 24 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 9 And T = 24 Then
            SVofBonuses814 = 17.03#
        End If
        ' (10, 24) and (11, 24) leave 14 and 13 years, and both return 17.58.
        If Y = 10 And T = 24 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 11 And T = 24 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 12 And T = 24 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 13 And T = 24 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 14 And T = 24 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 15 And T = 24 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 16 And T = 24 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 17 And T = 24 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 18 And T = 24 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 19 And T = 24 Then
            SVofBonuses814 = 21.99#
        End If
        ' (20, 24) leaves 4 years and returns 23.38. The three rows after it climb by 1.67, 2.01
        ' and 2.94, and then comes the last 5.0.
        If Y = 20 And T = 24 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 21 And T = 24 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 22 And T = 24 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 23 And T = 24 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 24 And T = 24 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 23: Y = 3 leaves 20 years, so values start at 15.55.
        If Y = 1 And T = 23 Then
            ' For T = 23, twenty-one rows, Y = 3 to Y = 23, carry nonzero values.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 23 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 23) leaves 20 years and returns 15.55. Count 20 gives that value in all 13 blocks
        ' from T = 23 to T = 35.
        If Y = 3 And T = 23 Then
            SVofBonuses814 = 15.55#
        End If
        If Y = 4 And T = 23 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 5 And T = 23 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 6 And T = 23 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 7 And T = 23 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 8 And T = 23 Then
            SVofBonuses814 = 17.03#
        End If
        ' (9, 23) leaves 14 years and (10, 23) leaves 13, and both return 17.58.
        If Y = 9 And T = 23 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 10 And T = 23 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 11 And T = 23 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 12 And T = 23 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 13 And T = 23 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 14 And T = 23 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 15 And T = 23 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 16 And T = 23 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 17 And T = 23 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 18 And T = 23 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 19 And T = 23 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 20 And T = 23 Then
            SVofBonuses814 = 25.05#
        End If
        ' (21, 23) leaves 2 years and returns 27.06, which is 2.01 above the 25.05 at (20, 23).
        If Y = 21 And T = 23 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 22 And T = 23 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 23 And T = 23 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 22: Y = 3 leaves 19 years, so values start at 15.72.
        If Y = 1 And T = 22 Then
            ' Moving from T = 23 to T = 22 shifts the whole block one Y earlier. The 17.58 pair
            ' moves from Y = 9 and 10 to Y = 8 and 9.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 22 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 22 Then
            SVofBonuses814 = 15.72#
        End If
        If Y = 4 And T = 22 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 5 And T = 22 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 6 And T = 22 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 7 And T = 22 Then
            SVofBonuses814 = 17.03#
        End If
        ' (8, 22) and (9, 22) leave 14 and 13 years, and both return 17.58.
        If Y = 8 And T = 22 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 9 And T = 22 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 10 And T = 22 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 11 And T = 22 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 12 And T = 22 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 13 And T = 22 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 14 And T = 22 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 15 And T = 22 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 16 And T = 22 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 17 And T = 22 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 18 And T = 22 Then
            SVofBonuses814 = 23.38#
        End If
        ' Worked case: (19, 22) leaves 3 years and gives 25.05, just as (32, 35) does.
        If Y = 19 And T = 22 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 20 And T = 22 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 21 And T = 22 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 22 And T = 22 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 21: Y = 3 leaves 18 years, so values start at 15.93.
        If Y = 1 And T = 21 Then
            ' For T = 21, Y = 3 leaves 18 years. Count 18 gives 15.93 in the 15 blocks from T = 21
            ' to T = 35.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 21 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 21 Then
            SVofBonuses814 = 15.93#
        End If
        If Y = 4 And T = 21 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 5 And T = 21 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 6 And T = 21 Then
            SVofBonuses814 = 17.03#
        End If
        ' (7, 21) and (8, 21) leave 14 and 13 years, and both return 17.58.
        If Y = 7 And T = 21 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 8 And T = 21 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 9 And T = 21 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 10 And T = 21 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 11 And T = 21 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 12 And T = 21 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 13 And T = 21 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 14 And T = 21 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 15 And T = 21 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 16 And T = 21 Then
            SVofBonuses814 = 21.99#
        End If
        ' (17, 21) leaves 4 years and returns 23.38, matching (20, 24) and (31, 35).
        If Y = 17 And T = 21 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 18 And T = 21 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 19 And T = 21 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 20 And T = 21 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 21 And T = 21 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 20: Y = 3 leaves 17 years, so values start at 16.22. The 17.58 pair falls at Y = 6
        ' and Y = 7.
        If Y = 1 And T = 20 Then
            ' A call with T = 20 and Y = 21 has no row in this or any other block, so it returns
            ' 0.0.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 20 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 20 Then
            SVofBonuses814 = 16.22#
        End If
        If Y = 4 And T = 20 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 5 And T = 20 Then
            SVofBonuses814 = 17.03#
        End If
        If Y = 6 And T = 20 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 7 And T = 20 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 8 And T = 20 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 9 And T = 20 Then
            SVofBonuses814 = 17.85#
        End If
        ' Worked case: (10, 20) leaves 10 years and returns 18.16. Count 10 appears in 23 blocks,
        ' T = 13 to T = 35. T = 12 is the only term that cannot reach it at Y = 3 or later.
        If Y = 10 And T = 20 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 11 And T = 20 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 12 And T = 20 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 13 And T = 20 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 14 And T = 20 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 15 And T = 20 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 16 And T = 20 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 17 And T = 20 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 18 And T = 20 Then
            SVofBonuses814 = 27.06#
        End If
        ' (19, 20) leaves 1 year and returns 30.0, which is 2.94 above the 27.06 at (18, 20).
        If Y = 19 And T = 20 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 20 And T = 20 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 19: Y = 3 leaves 16 years, so values start at 16.58.
        If Y = 1 And T = 19 Then
            ' Every row in this block tests T = 19, so it can answer only calls with that term. Y
            ' alone never selects a value.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 19 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 19 Then
            SVofBonuses814 = 16.58#
        End If
        If Y = 4 And T = 19 Then
            SVofBonuses814 = 17.03#
        End If
        If Y = 5 And T = 19 Then
            SVofBonuses814 = 17.58#
        End If
        ' (5, 19) and (6, 19) leave 14 and 13 years, and both return 17.58. (4, 19), with 15 left,
        ' returns 17.03, which is 0.55 lower.
        If Y = 6 And T = 19 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 7 And T = 19 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 8 And T = 19 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 9 And T = 19 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 10 And T = 19 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 11 And T = 19 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 12 And T = 19 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 13 And T = 19 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 14 And T = 19 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 15 And T = 19 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 16 And T = 19 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 17 And T = 19 Then
            SVofBonuses814 = 27.06#
        End If
        ' (18, 19) leaves 1 year and returns 30.0.
        If Y = 18 And T = 19 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 19 And T = 19 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 18: Y = 3 leaves 15 years, so values start at 17.03, and the 17.58 pair falls at Y =
        ' 4 and Y = 5.
        If Y = 1 And T = 18 Then
            ' For T = 18, Y = 3 leaves 15 years. Count 15 returns 17.03 in each of the 18 blocks
            ' that reach it, T = 18 up to 35.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 18 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 18 Then
            SVofBonuses814 = 17.03#
        End If
        If Y = 4 And T = 18 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 5 And T = 18 Then
            SVofBonuses814 = 17.58#
        End If
        ' (6, 18) leaves 12 years and returns 17.66, just past the repeated 17.58 at Y = 4 and 5.
        If Y = 6 And T = 18 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 7 And T = 18 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 8 And T = 18 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 9 And T = 18 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 10 And T = 18 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 11 And T = 18 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 12 And T = 18 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 13 And T = 18 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 14 And T = 18 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 15 And T = 18 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 16 And T = 18 Then
            SVofBonuses814 = 27.06#
        End If
        ' (17, 18) leaves 1 year and returns 30.0, and the next row, (18, 18), closes the block.
        If Y = 17 And T = 18 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 18 And T = 18 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 17: Y = 3 leaves 14 years, so the block opens with the 17.58 pair at Y = 3 and Y =
        ' 4.
        If Y = 1 And T = 17 Then
            ' T = 17 is the shortest term that reaches both 14 and 13 years left. So it is the
            ' shortest one to return 17.58 twice.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 17 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 17 Then
            SVofBonuses814 = 17.58#
        End If
        If Y = 4 And T = 17 Then
            SVofBonuses814 = 17.58#
        End If
        ' (5, 17) leaves 12 years and returns 17.66, which is 0.08 above the 17.58 at Y = 4.
        If Y = 5 And T = 17 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 6 And T = 17 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 7 And T = 17 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 8 And T = 17 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 9 And T = 17 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 10 And T = 17 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 11 And T = 17 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 12 And T = 17 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 13 And T = 17 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 14 And T = 17 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 15 And T = 17 Then
            SVofBonuses814 = 27.06#
        End If
        ' (16, 17) leaves 1 year and returns 30.0. The step from the 27.06 at (15, 17) is 2.94.
        If Y = 16 And T = 17 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 17 And T = 17 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 16: Y = 3 leaves 13 years, so only the second 17.58 appears before 17.66 at Y = 4.
        If Y = 1 And T = 16 Then
            ' For T = 16 the largest count of years left is 13, so 17.58 appears only once, at Y =
            ' 3.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 16 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 16 Then
            SVofBonuses814 = 17.58#
        End If
        ' (4, 16) leaves 12 years and returns 17.66. The rest of the block climbs from there to
        ' 35.0 at Y = 16.
        If Y = 4 And T = 16 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 5 And T = 16 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 6 And T = 16 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 7 And T = 16 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 8 And T = 16 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 9 And T = 16 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 10 And T = 16 Then
            SVofBonuses814 = 20.85#
        End If
        If Y = 11 And T = 16 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 12 And T = 16 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 13 And T = 16 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 14 And T = 16 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 15 And T = 16 Then
            SVofBonuses814 = 30.0#
        End If
        ' (16, 16) leaves no years and returns 35.0. A call with Y = 17 and T = 16 matches
        ' nothing.
        If Y = 16 And T = 16 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 15: Y = 3 leaves 12 years, so values start at 17.66. From here down, no term ever
        ' returns 17.58.
        If Y = 1 And T = 15 Then
            ' For T = 15, thirteen rows, Y = 3 to Y = 15, carry nonzero values, each of them at
            ' least 17.66.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 15 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 15 Then
            SVofBonuses814 = 17.66#
        End If
        If Y = 4 And T = 15 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 5 And T = 15 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 6 And T = 15 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 7 And T = 15 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 8 And T = 15 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 9 And T = 15 Then
            SVofBonuses814 = 20.85#
        End If
        ' Worked case: (10, 15) leaves 5 years and returns 21.99.
        If Y = 10 And T = 15 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 11 And T = 15 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 12 And T = 15 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 13 And T = 15 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 14 And T = 15 Then
            SVofBonuses814 = 30.0#
        End If
        ' (15, 15) returns 35.0, which is 17.34 above the 17.66 at (3, 15).
        If Y = 15 And T = 15 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 14: Y = 3 leaves 11 years, so values start at 17.85.
        If Y = 1 And T = 14 Then
            ' For T = 14, Y = 3 leaves 11 years. Count 11 gives 17.85 in all 22 blocks from T = 14
            ' to T = 35.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 14 Then
            SVofBonuses814 = 0.0#
        End If
        If Y = 3 And T = 14 Then
            SVofBonuses814 = 17.85#
        End If
        If Y = 4 And T = 14 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 5 And T = 14 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 6 And T = 14 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 7 And T = 14 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 8 And T = 14 Then
            SVofBonuses814 = 20.85#
        End If
        ' (9, 14) leaves 5 years and returns 21.99. The five rows after it give 23.38, 25.05,
        ' 27.06, 30.0 and 35.0.
        If Y = 9 And T = 14 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 10 And T = 14 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 11 And T = 14 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 12 And T = 14 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 13 And T = 14 Then
            SVofBonuses814 = 30.0#
        End If
        ' (14, 14) leaves no years and returns 35.0.
        If Y = 14 And T = 14 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 13: Y = 3 leaves 10 years, so values start at 18.16.
        If Y = 1 And T = 13 Then
            ' For T = 13, eleven rows, Y = 3 to Y = 13, carry nonzero values.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 13 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 13) leaves 10 years and returns 18.16, which is 0.31 above the 17.85 at (3, 14).
        If Y = 3 And T = 13 Then
            SVofBonuses814 = 18.16#
        End If
        If Y = 4 And T = 13 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 5 And T = 13 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 6 And T = 13 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 7 And T = 13 Then
            SVofBonuses814 = 20.85#
        End If
        ' (8, 13) leaves 5 years and returns 21.99, as (9, 14) and (10, 15) do.
        If Y = 8 And T = 13 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 9 And T = 13 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 10 And T = 13 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 11 And T = 13 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 12 And T = 13 Then
            SVofBonuses814 = 30.0#
        End If
        If Y = 13 And T = 13 Then
            SVofBonuses814 = 35.0#
        End If
        ' T = 12 is the shortest term with a block. Y = 3 leaves 9 years, so values start at 18.6.
        ' Any T below 12 matches nothing and returns 0.0.
        If Y = 1 And T = 12 Then
            ' T = 12 has ten nonzero rows, Y = 3 to Y = 12. A call with T = 11 or any smaller term
            ' runs through every test without a match.
            SVofBonuses814 = 0.0#
        End If
        If Y = 2 And T = 12 Then
            SVofBonuses814 = 0.0#
        End If
        ' (3, 12) leaves 9 years and returns 18.6, the highest value any block gives at Y = 3.
        If Y = 3 And T = 12 Then
            SVofBonuses814 = 18.6#
        End If
        If Y = 4 And T = 12 Then
            SVofBonuses814 = 19.18#
        End If
        If Y = 5 And T = 12 Then
            SVofBonuses814 = 19.93#
        End If
        If Y = 6 And T = 12 Then
            SVofBonuses814 = 20.85#
        End If
        ' Worked case: (7, 12) leaves 5 years and gives 21.99, the same as (30, 35) at the top of
        ' the function.
        If Y = 7 And T = 12 Then
            SVofBonuses814 = 21.99#
        End If
        If Y = 8 And T = 12 Then
            SVofBonuses814 = 23.38#
        End If
        If Y = 9 And T = 12 Then
            SVofBonuses814 = 25.05#
        End If
        If Y = 10 And T = 12 Then
            SVofBonuses814 = 27.06#
        End If
        If Y = 11 And T = 12 Then
            SVofBonuses814 = 30.0#
        End If
        ' (12, 12) is the last row tested. After it the function returns the value a matching row
        ' stored, or 0.0 if no row matched.
        If Y = 12 And T = 12 Then
            SVofBonuses814 = 35.0#
        End If
    End Function

End Class
