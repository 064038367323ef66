Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Data.SQLite
Imports System.Math
Partial Public Class AllCal
    ''' <summary>
    ''' Returns the factor for policy year Y reached and policy term T. For years 3 to T the value
    ''' depends only on the years left, T - Y. With 0 years left it is 35, with 1 left 30, with 2
    ''' left 27.06, and so on down to 2 at 32 years left. Within each term block the values never
    ''' fall as Y rises. Years 1 and 2 give 0 for every term.
    ''' </summary>
    Public Shared Function GSVofBonus815(ByVal Y As Integer, ByVal T As Integer) As Double
        ' The If blocks have no Else and no exit, so every test runs on every call. No two tests
        ' share a (Y, T) pair, so at most one assignment happens and the order of the blocks does
        ' not change the result. And evaluates both comparisons, which has no side effect here
        ' because both are plain integer tests.
        If Y = 1 And T = 35 Then
            ' Each value has at most two decimals, so rounding to two places returns it as
            ' written. A value added with more decimals would come back rounded to two places.
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' When no branch assigns a value, the result is still the Double default of 0 that the
        ' function name holds on entry. So a pair with no branch returns the same 0 as a real year
        ' 1 or 2 cell, and the caller cannot tell the two apart from the result.
        If Y = 2 And T = 35 Then
            ' Year 2 is 0 in every block, like year 1. The first nonzero factor is always at year
            ' 3.
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The blocks cover terms 15 to 35, which is 21 blocks with T branches each and 525 in all.
        ' Every call evaluates all 525 tests whatever Y and T are. The 35-year block is the only
        ' one whose 33 nonzero cells cover every years-left count from 32 down to 0.
        If Y = 3 And T = 35 Then
            ' At year 3 of the 35-year term, 32 years are left. That gives 2, the smallest nonzero
            ' value in the table, and the only one reached with more than 31 years left.
            GSVofBonus815 = Math.Round(2, 2)
        End If
        ' Worked trace: T = 35, Y = 4 leaves 35 - 4 = 31 years, and 31 years left maps to 3.06.
        ' That is 1.06 above the 2 at year 3.
        If Y = 4 And T = 35 Then
            ' With no mode given, Math.Round sends a midpoint to the even digit. Every literal
            ' here already has at most two decimals, so no value in this table is affected.
            GSVofBonus815 = Math.Round(3.06, 2)
        End If
        If Y = 5 And T = 35 Then
            ' Years 5 and 6 here (30 and 29 years left) both give 6.01. This flat step sits on the
            ' same years-left positions in the 34-, 33- and 32-year blocks, so a change to one of
            ' these cells must be made in all four.
            GSVofBonus815 = Math.Round(6.01, 2)
        End If
        ' 35 - 6 = 29 years left still gives 6.01, so the factor does not move between years 5 and
        ' 6 even though a year of term is used up.
        If Y = 6 And T = 35 Then
            GSVofBonus815 = Math.Round(6.01, 2)
        End If
        ' 35 - 7 = 28 years left gives 10.61. That is a jump of 4.6 over the 6.01 plateau, the
        ' largest step between neighbouring years except the rise of 5 from 30 to 35 at the end of
        ' every block.
        If Y = 7 And T = 35 Then
            GSVofBonus815 = Math.Round(10.61, 2)
        End If
        ' 35 - 8 = 27 years left gives 12.06, a step of 1.45. The 30-year block opens at this
        ' value in year 3, because 30 - 3 is also 27.
        If Y = 8 And T = 35 Then
            GSVofBonus815 = Math.Round(12.06, 2)
        End If
        ' 35 - 9 = 26 years left gives 13.2, a step of 1.14. The 29-year block starts its nonzero
        ' years at this value.
        If Y = 9 And T = 35 Then
            GSVofBonus815 = Math.Round(13.2, 2)
        End If
        If Y = 10 And T = 35 Then
            ' Worked example: T = 35, Y = 10 leaves 25 years, giving 14.13. The 28-year block
            ' gives the same 14.13 at year 3, which also has 25 years left.
            GSVofBonus815 = Math.Round(14.13, 2)
        End If
        ' 35 - 11 = 24 years left gives 14.94, 0.81 above year 10. The next steps narrow to 0.19,
        ' 0.15, 0.14 and 0.13, then widen again from year 16.
        If Y = 11 And T = 35 Then
            GSVofBonus815 = Math.Round(14.94, 2)
        End If
        If Y = 12 And T = 35 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        ' 35 - 13 = 22 years left gives 15.28. The 25-year block opens at the same value in year
        ' 3, since 25 - 3 is also 22.
        If Y = 13 And T = 35 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        If Y = 14 And T = 35 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        If Y = 15 And T = 35 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        ' 35 - 16 = 19 years left gives 15.72. The steps then widen every year, 0.21, 0.29, 0.36,
        ' 0.45 and 0.55, until the plateau at year 21.
        If Y = 16 And T = 35 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 17 And T = 35 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        ' 35 - 18 = 17 years left gives 16.22, 0.29 above year 17. The 20-year block opens with
        ' this value.
        If Y = 18 And T = 35 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 19 And T = 35 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        ' 35 - 20 = 15 years left gives 17.03. One more year adds 0.55 and reaches the 17.58
        ' plateau.
        If Y = 20 And T = 35 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        If Y = 21 And T = 35 Then
            ' Years 21 and 22 here (14 and 13 years left) both give 17.58. This is the second flat
            ' step. It repeats at the same years-left positions in every block down to the 17-year
            ' term.
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        ' The plateau cell with 13 years left lands on year 3 or later in 20 blocks, terms 16 to
        ' 35. The cell with 14 years left lands there in only 19 blocks, terms 17 to 35.
        If Y = 22 And T = 35 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        ' 35 - 23 = 12 years left gives 17.66. That is only 0.08 above the plateau, the smallest
        ' nonzero step between neighbouring years anywhere in the function.
        If Y = 23 And T = 35 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        ' From the plateau to the end of the term, each yearly step is larger than the one before.
        ' The steps run 0.08, 0.19, 0.31, 0.44, 0.58, 0.75, 0.92, 1.14, 1.39, 1.67, 2.01, 2.94 and
        ' 5.
        If Y = 24 And T = 35 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        ' 35 - 25 = 10 years left gives 18.16. Every value with 12 or fewer years left appears in
        ' all 21 blocks, because T - 12 is at least 3 whenever T is at least 15.
        If Y = 25 And T = 35 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 26 And T = 35 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        ' 35 - 27 = 8 years left gives 19.18, which is 0.58 above year 26.
        If Y = 27 And T = 35 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 28 And T = 35 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        ' 35 - 29 = 6 years left gives 20.85, 0.92 above year 28.
        If Y = 29 And T = 35 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 30 And T = 35 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        ' 35 - 31 = 4 years left gives 23.38. The last four steps add 1.67, 2.01, 2.94 and 5, a
        ' total of 11.62, to reach 35.
        If Y = 31 And T = 35 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 32 And T = 35 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 33 And T = 35 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        If Y = 34 And T = 35 Then
            ' One year before the end of the term gives 30 in every block.
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 35 And T = 35 Then
            ' Y equal to T is the last cell of each block and always gives 35, the largest value.
            ' Y one past the term matches no branch and returns 0, not 35.
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 34. Each cell equals the 35-year cell one year later, because both have the same
        ' years left. For example, year 3 here and year 4 there both have 31 left and give 3.06.
        ' Changing a factor for a given number of years left means changing it on that diagonal in
        ' every block.
        If Y = 1 And T = 34 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 34-year block has 34 branches: two zeros, then 32 nonzero cells running from 31
        ' years left down to 0.
        If Y = 2 And T = 34 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' Worked trace: 34 - 3 = 31 years left gives 3.06. For year 3 the factor is 2 at term 35,
        ' 3.06 at term 34 and 6.01 at term 33. For any fixed year from 3 up, a shorter term
        ' between 15 and 35 never gives a smaller factor.
        If Y = 3 And T = 34 Then
            GSVofBonus815 = Math.Round(3.06, 2)
        End If
        ' 34 - 4 = 30 years left gives 6.01. Year 5, with 29 left, gives the same value, so this
        ' block holds the plateau at years 4 and 5.
        If Y = 4 And T = 34 Then
            GSVofBonus815 = Math.Round(6.01, 2)
        End If
        If Y = 5 And T = 34 Then
            GSVofBonus815 = Math.Round(6.01, 2)
        End If
        ' 34 - 6 = 28 years left gives 10.61, the 4.6 jump off the 6.01 plateau one year earlier
        ' than in the 35-year block.
        If Y = 6 And T = 34 Then
            GSVofBonus815 = Math.Round(10.61, 2)
        End If
        If Y = 7 And T = 34 Then
            GSVofBonus815 = Math.Round(12.06, 2)
        End If
        If Y = 8 And T = 34 Then
            GSVofBonus815 = Math.Round(13.2, 2)
        End If
        ' 34 - 9 = 25 years left gives 14.13. That value sits only in the 8 blocks for terms 28 to
        ' 35, the ones where year T - 25 is at least 3.
        If Y = 9 And T = 34 Then
            GSVofBonus815 = Math.Round(14.13, 2)
        End If
        If Y = 10 And T = 34 Then
            GSVofBonus815 = Math.Round(14.94, 2)
        End If
        If Y = 11 And T = 34 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        If Y = 12 And T = 34 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        If Y = 13 And T = 34 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        ' 34 - 14 = 20 years left gives 15.55, 0.13 above year 13.
        If Y = 14 And T = 34 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 15 And T = 34 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 16 And T = 34 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 17 And T = 34 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 18 And T = 34 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        ' 34 - 19 = 15 years left gives 17.03. Years 20 and 21 then hold 17.58.
        If Y = 19 And T = 34 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        If Y = 20 And T = 34 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 21 And T = 34 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        ' 34 - 22 = 12 years left gives 17.66, the 0.08 step off the plateau.
        If Y = 22 And T = 34 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 23 And T = 34 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 24 And T = 34 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 25 And T = 34 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        ' 34 - 26 = 8 years left gives 19.18.
        If Y = 26 And T = 34 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 27 And T = 34 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 28 And T = 34 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 29 And T = 34 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        ' 34 - 30 = 4 years left gives 23.38.
        If Y = 30 And T = 34 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 31 And T = 34 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 32 And T = 34 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 34 - 33 = 1 year left gives 30.
        If Y = 33 And T = 34 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        ' This is the last cell of the block. A call with T = 34 and Y = 35 matches no branch and
        ' returns 0.
        If Y = 34 And T = 34 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 33. Year 3 has 30 years left and year 4 has 29, so both give 6.01. Year 5, with 28
        ' left, jumps to 10.61.
        If Y = 1 And T = 33 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 33-year block has 33 branches: two zeros and 31 nonzero cells for 30 down to 0 years
        ' left.
        If Y = 2 And T = 33 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 33 Then
            GSVofBonus815 = Math.Round(6.01, 2)
        End If
        ' 33 - 4 = 29 years left gives 6.01, the second plateau cell in this block.
        If Y = 4 And T = 33 Then
            GSVofBonus815 = Math.Round(6.01, 2)
        End If
        If Y = 5 And T = 33 Then
            GSVofBonus815 = Math.Round(10.61, 2)
        End If
        If Y = 6 And T = 33 Then
            GSVofBonus815 = Math.Round(12.06, 2)
        End If
        ' 33 - 7 = 26 years left gives 13.2, 1.14 above year 6.
        If Y = 7 And T = 33 Then
            GSVofBonus815 = Math.Round(13.2, 2)
        End If
        If Y = 8 And T = 33 Then
            GSVofBonus815 = Math.Round(14.13, 2)
        End If
        If Y = 9 And T = 33 Then
            GSVofBonus815 = Math.Round(14.94, 2)
        End If
        ' 33 - 10 = 23 years left gives 15.13.
        If Y = 10 And T = 33 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        If Y = 11 And T = 33 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        If Y = 12 And T = 33 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        If Y = 13 And T = 33 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 14 And T = 33 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        ' 33 - 15 = 18 years left gives 15.93.
        If Y = 15 And T = 33 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 16 And T = 33 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 17 And T = 33 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 18 And T = 33 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 33 - 19 = 14 years left gives 17.58. Year 20, with 13 left, repeats it.
        If Y = 19 And T = 33 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 20 And T = 33 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 21 And T = 33 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        ' 33 - 22 = 11 years left gives 17.85.
        If Y = 22 And T = 33 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 23 And T = 33 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 24 And T = 33 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 25 And T = 33 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        ' 33 - 26 = 7 years left gives 19.93.
        If Y = 26 And T = 33 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 27 And T = 33 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 28 And T = 33 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 29 And T = 33 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        ' 33 - 30 = 3 years left gives 25.05. It is followed by 27.06, 30 and 35.
        If Y = 30 And T = 33 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 31 And T = 33 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        If Y = 32 And T = 33 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 33 And T = 33 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 32. Year 3 has 29 years left and gives 6.01. Year 4, with 28 left, gives 10.61.
        ' This is the last block in which 6.01 appears.
        If Y = 1 And T = 32 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' Worked trace for this block: T = 32 with Y = 10 leaves 22 years and gives 15.28, the
        ' same as the 35-year block at year 13.
        If Y = 2 And T = 32 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 32 Then
            GSVofBonus815 = Math.Round(6.01, 2)
        End If
        ' 32 - 4 = 28 years left gives 10.61, a rise of 4.6 over the 6.01 at year 3.
        If Y = 4 And T = 32 Then
            GSVofBonus815 = Math.Round(10.61, 2)
        End If
        If Y = 5 And T = 32 Then
            GSVofBonus815 = Math.Round(12.06, 2)
        End If
        If Y = 6 And T = 32 Then
            GSVofBonus815 = Math.Round(13.2, 2)
        End If
        ' 32 - 7 = 25 years left gives 14.13.
        If Y = 7 And T = 32 Then
            GSVofBonus815 = Math.Round(14.13, 2)
        End If
        If Y = 8 And T = 32 Then
            GSVofBonus815 = Math.Round(14.94, 2)
        End If
        If Y = 9 And T = 32 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        If Y = 10 And T = 32 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        ' 32 - 11 = 21 years left gives 15.42.
        If Y = 11 And T = 32 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        If Y = 12 And T = 32 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 13 And T = 32 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 14 And T = 32 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 15 And T = 32 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 16 And T = 32 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 17 And T = 32 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 32 - 18 = 14 and 32 - 19 = 13 years left both give 17.58.
        If Y = 18 And T = 32 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 19 And T = 32 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 20 And T = 32 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 21 And T = 32 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        ' 32 - 22 = 10 years left gives 18.16.
        If Y = 22 And T = 32 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 23 And T = 32 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 24 And T = 32 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 25 And T = 32 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 26 And T = 32 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 27 And T = 32 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        ' 32 - 28 = 4 years left gives 23.38.
        If Y = 28 And T = 32 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 29 And T = 32 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 30 And T = 32 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 32 - 31 = 1 year left gives 30.
        If Y = 31 And T = 32 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 32 And T = 32 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 31. Year 3 already has only 28 years left and gives 10.61, so 2, 3.06 and 6.01 do
        ' not occur for terms of 31 or less.
        If Y = 1 And T = 31 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 31-year block has 31 branches. Its 29 nonzero cells run from 28 years left down to
        ' 0, so the step from year 2 to year 3 is 0 to 10.61.
        If Y = 2 And T = 31 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 31 Then
            GSVofBonus815 = Math.Round(10.61, 2)
        End If
        ' 31 - 4 = 27 years left gives 12.06, 1.45 above year 3.
        If Y = 4 And T = 31 Then
            GSVofBonus815 = Math.Round(12.06, 2)
        End If
        If Y = 5 And T = 31 Then
            GSVofBonus815 = Math.Round(13.2, 2)
        End If
        If Y = 6 And T = 31 Then
            GSVofBonus815 = Math.Round(14.13, 2)
        End If
        ' 31 - 7 = 24 years left gives 14.94.
        If Y = 7 And T = 31 Then
            GSVofBonus815 = Math.Round(14.94, 2)
        End If
        If Y = 8 And T = 31 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        If Y = 9 And T = 31 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        If Y = 10 And T = 31 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        If Y = 11 And T = 31 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 12 And T = 31 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        ' 31 - 13 = 18 years left gives 15.93.
        If Y = 13 And T = 31 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 14 And T = 31 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 15 And T = 31 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 16 And T = 31 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 31 - 17 = 14 years left gives 17.58, and year 18 repeats it.
        If Y = 17 And T = 31 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 18 And T = 31 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 19 And T = 31 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 20 And T = 31 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        ' 31 - 21 = 10 years left gives 18.16.
        If Y = 21 And T = 31 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 22 And T = 31 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 23 And T = 31 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 24 And T = 31 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 25 And T = 31 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        ' 31 - 26 = 5 years left gives 21.99.
        If Y = 26 And T = 31 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 27 And T = 31 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 28 And T = 31 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 29 And T = 31 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 31 - 30 = 1 year left gives 30. Year 31 then ends the block at 35.
        If Y = 30 And T = 31 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 31 And T = 31 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 30. Year 3 has 27 years left and gives 12.06. Years 16 and 17 (14 and 13 left) both
        ' give 17.58.
        If Y = 1 And T = 30 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' Worked trace for this block: T = 30 with Y = 20 leaves 10 years and gives 18.16. This
        ' block holds 30 branches, 28 of them nonzero.
        If Y = 2 And T = 30 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 30 Then
            GSVofBonus815 = Math.Round(12.06, 2)
        End If
        If Y = 4 And T = 30 Then
            GSVofBonus815 = Math.Round(13.2, 2)
        End If
        ' 30 - 5 = 25 years left gives 14.13, 0.93 above year 4.
        If Y = 5 And T = 30 Then
            GSVofBonus815 = Math.Round(14.13, 2)
        End If
        If Y = 6 And T = 30 Then
            GSVofBonus815 = Math.Round(14.94, 2)
        End If
        If Y = 7 And T = 30 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        If Y = 8 And T = 30 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        If Y = 9 And T = 30 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        ' 30 - 10 = 20 years left gives 15.55.
        If Y = 10 And T = 30 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 11 And T = 30 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 12 And T = 30 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 13 And T = 30 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 14 And T = 30 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        ' 30 - 15 = 15 years left gives 17.03, the last value before the plateau.
        If Y = 15 And T = 30 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        If Y = 16 And T = 30 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 17 And T = 30 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 18 And T = 30 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        ' 30 - 19 = 11 years left gives 17.85.
        If Y = 19 And T = 30 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 20 And T = 30 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 21 And T = 30 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 22 And T = 30 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 23 And T = 30 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        ' 30 - 24 = 6 years left gives 20.85.
        If Y = 24 And T = 30 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 25 And T = 30 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 26 And T = 30 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 27 And T = 30 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        ' 30 - 28 = 2 years left gives 27.06.
        If Y = 28 And T = 30 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        If Y = 29 And T = 30 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 30 And T = 30 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 29. Year 3 has 26 years left and gives 13.2. Year 20, with 9 left, gives 18.6.
        If Y = 1 And T = 29 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 29-year block has 29 branches, and its 27 nonzero cells run from 26 years left down
        ' to 0.
        If Y = 2 And T = 29 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 29 Then
            GSVofBonus815 = Math.Round(13.2, 2)
        End If
        ' 29 - 4 = 25 years left gives 14.13, 0.93 above year 3.
        If Y = 4 And T = 29 Then
            GSVofBonus815 = Math.Round(14.13, 2)
        End If
        If Y = 5 And T = 29 Then
            GSVofBonus815 = Math.Round(14.94, 2)
        End If
        If Y = 6 And T = 29 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        If Y = 7 And T = 29 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        ' 29 - 8 = 21 years left gives 15.42.
        If Y = 8 And T = 29 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        If Y = 9 And T = 29 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 10 And T = 29 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 11 And T = 29 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 12 And T = 29 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 13 And T = 29 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 14 And T = 29 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 29 - 15 = 14 and 29 - 16 = 13 years left both give 17.58.
        If Y = 15 And T = 29 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 16 And T = 29 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 17 And T = 29 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 18 And T = 29 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        ' 29 - 19 = 10 years left gives 18.16.
        If Y = 19 And T = 29 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 20 And T = 29 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 21 And T = 29 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 22 And T = 29 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 23 And T = 29 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        ' 29 - 24 = 5 years left gives 21.99.
        If Y = 24 And T = 29 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 25 And T = 29 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 26 And T = 29 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 27 And T = 29 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 29 - 28 = 1 year left gives 30.
        If Y = 28 And T = 29 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 29 And T = 29 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 28. Year 3 has 25 years left and gives 14.13, the same cell value as T = 35, Y =
        ' 10.
        If Y = 1 And T = 28 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' Worked trace for this block: T = 28 with Y = 20 leaves 8 years and gives 19.18. The 26
        ' nonzero cells cover 25 down to 0 years left.
        If Y = 2 And T = 28 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 28 Then
            GSVofBonus815 = Math.Round(14.13, 2)
        End If
        ' 28 - 4 = 24 years left gives 14.94, 0.81 above year 3.
        If Y = 4 And T = 28 Then
            GSVofBonus815 = Math.Round(14.94, 2)
        End If
        If Y = 5 And T = 28 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        If Y = 6 And T = 28 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        If Y = 7 And T = 28 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        If Y = 8 And T = 28 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        ' 28 - 9 = 19 years left gives 15.72.
        If Y = 9 And T = 28 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 10 And T = 28 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 11 And T = 28 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 12 And T = 28 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 13 And T = 28 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 28 - 14 = 14 and 28 - 15 = 13 years left both give 17.58.
        If Y = 14 And T = 28 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 15 And T = 28 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 16 And T = 28 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 17 And T = 28 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 18 And T = 28 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        ' 28 - 19 = 9 years left gives 18.6.
        If Y = 19 And T = 28 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 20 And T = 28 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 21 And T = 28 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 22 And T = 28 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 23 And T = 28 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        ' 28 - 24 = 4 years left gives 23.38.
        If Y = 24 And T = 28 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 25 And T = 28 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 26 And T = 28 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        If Y = 27 And T = 28 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        ' 28 - 28 = 0 years left gives 35. Any Y above 28 with this term returns 0.
        If Y = 28 And T = 28 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 27. Year 3 has 24 years left and gives 14.94. Year 26 gives 30 and year 27 gives
        ' 35.
        If Y = 1 And T = 27 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' From this block down to term 15, each year 3 or later gives at least 14.94, because the
        ' most years left any such cell has is 27 - 3 = 24.
        If Y = 2 And T = 27 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 27 Then
            GSVofBonus815 = Math.Round(14.94, 2)
        End If
        ' 27 - 4 = 23 years left gives 15.13, only 0.19 above year 3.
        If Y = 4 And T = 27 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        If Y = 5 And T = 27 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        If Y = 6 And T = 27 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        If Y = 7 And T = 27 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 8 And T = 27 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 9 And T = 27 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        ' 27 - 10 = 17 years left gives 16.22.
        If Y = 10 And T = 27 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 11 And T = 27 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 12 And T = 27 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 27 - 13 = 14 and 27 - 14 = 13 years left both give 17.58.
        If Y = 13 And T = 27 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 14 And T = 27 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 15 And T = 27 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 16 And T = 27 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 17 And T = 27 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 18 And T = 27 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        ' 27 - 19 = 8 years left gives 19.18.
        If Y = 19 And T = 27 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 20 And T = 27 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 21 And T = 27 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 22 And T = 27 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 23 And T = 27 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        ' 27 - 24 = 3 years left gives 25.05.
        If Y = 24 And T = 27 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 25 And T = 27 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        If Y = 26 And T = 27 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 27 And T = 27 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 26. Year 3 has 23 years left and gives 15.13. Year 10, with 16 left, gives 16.58.
        If Y = 1 And T = 26 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 26-year block has 26 branches, and its 24 nonzero cells run from 23 years left down
        ' to 0.
        If Y = 2 And T = 26 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 26 Then
            GSVofBonus815 = Math.Round(15.13, 2)
        End If
        If Y = 4 And T = 26 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        ' 26 - 5 = 21 years left gives 15.42.
        If Y = 5 And T = 26 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        If Y = 6 And T = 26 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 7 And T = 26 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 8 And T = 26 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 9 And T = 26 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 10 And T = 26 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 11 And T = 26 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 26 - 12 = 14 and 26 - 13 = 13 years left both give 17.58.
        If Y = 12 And T = 26 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 13 And T = 26 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 14 And T = 26 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 15 And T = 26 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 16 And T = 26 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        ' 26 - 17 = 9 years left gives 18.6.
        If Y = 17 And T = 26 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 18 And T = 26 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 19 And T = 26 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 20 And T = 26 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 21 And T = 26 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        ' 26 - 22 = 4 years left gives 23.38.
        If Y = 22 And T = 26 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 23 And T = 26 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 24 And T = 26 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 26 - 25 = 1 year left gives 30.
        If Y = 25 And T = 26 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 26 And T = 26 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 25. Year 3 has 22 years left and gives 15.28. Years 11 and 12 (14 and 13 left) both
        ' give 17.58.
        If Y = 1 And T = 25 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' Worked trace for this block: T = 25 with Y = 16 leaves 9 years and gives 18.6. There are
        ' 23 nonzero cells, from 22 years left down to 0.
        If Y = 2 And T = 25 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 25 Then
            GSVofBonus815 = Math.Round(15.28, 2)
        End If
        If Y = 4 And T = 25 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        ' 25 - 5 = 20 years left gives 15.55.
        If Y = 5 And T = 25 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 6 And T = 25 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 7 And T = 25 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 8 And T = 25 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        ' 25 - 9 = 16 years left gives 16.58.
        If Y = 9 And T = 25 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 10 And T = 25 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        If Y = 11 And T = 25 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 12 And T = 25 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 13 And T = 25 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        ' 25 - 14 = 11 years left gives 17.85.
        If Y = 14 And T = 25 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 15 And T = 25 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 16 And T = 25 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 17 And T = 25 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 18 And T = 25 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        ' 25 - 19 = 6 years left gives 20.85.
        If Y = 19 And T = 25 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 20 And T = 25 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 21 And T = 25 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 22 And T = 25 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 23 And T = 25 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 25 - 24 = 1 year left gives 30.
        If Y = 24 And T = 25 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 25 And T = 25 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 24. Year 3 has 21 years left and gives 15.42. Year 14, with 10 left, gives 18.16.
        If Y = 1 And T = 24 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 24-year block has 24 branches, and its 22 nonzero cells run from 21 years left down
        ' to 0.
        If Y = 2 And T = 24 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 24 Then
            GSVofBonus815 = Math.Round(15.42, 2)
        End If
        If Y = 4 And T = 24 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        ' 24 - 5 = 19 years left gives 15.72.
        If Y = 5 And T = 24 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 6 And T = 24 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 7 And T = 24 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 8 And T = 24 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 9 And T = 24 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 24 - 10 = 14 and 24 - 11 = 13 years left both give 17.58.
        If Y = 10 And T = 24 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 11 And T = 24 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 12 And T = 24 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 13 And T = 24 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 14 And T = 24 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 15 And T = 24 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        ' 24 - 16 = 8 years left gives 19.18.
        If Y = 16 And T = 24 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 17 And T = 24 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 18 And T = 24 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 19 And T = 24 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 20 And T = 24 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        ' 24 - 21 = 3 years left gives 25.05.
        If Y = 21 And T = 24 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 22 And T = 24 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        If Y = 23 And T = 24 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 24 And T = 24 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 23. Year 3 has 20 years left and gives 15.55. Year 20, with 3 left, gives 25.05.
        If Y = 1 And T = 23 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' Worked trace for this block: T = 23 with Y = 13 leaves 10 years and gives 18.16. There
        ' are 21 nonzero cells, from 20 years left down to 0.
        If Y = 2 And T = 23 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 23 Then
            GSVofBonus815 = Math.Round(15.55, 2)
        End If
        If Y = 4 And T = 23 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        ' 23 - 5 = 18 years left gives 15.93.
        If Y = 5 And T = 23 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 6 And T = 23 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 7 And T = 23 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 8 And T = 23 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 23 - 9 = 14 and 23 - 10 = 13 years left both give 17.58.
        If Y = 9 And T = 23 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 10 And T = 23 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 11 And T = 23 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 12 And T = 23 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 13 And T = 23 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 14 And T = 23 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 15 And T = 23 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 16 And T = 23 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        ' 23 - 17 = 6 years left gives 20.85.
        If Y = 17 And T = 23 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 18 And T = 23 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 19 And T = 23 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 20 And T = 23 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 21 And T = 23 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 23 - 22 = 1 year left gives 30.
        If Y = 22 And T = 23 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 23 And T = 23 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 22. Year 3 has 19 years left and gives 15.72. Years 8 and 9 (14 and 13 left) both
        ' give 17.58.
        If Y = 1 And T = 22 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 22-year block has 22 branches, and its 20 nonzero cells run from 19 years left down
        ' to 0.
        If Y = 2 And T = 22 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 22 Then
            GSVofBonus815 = Math.Round(15.72, 2)
        End If
        If Y = 4 And T = 22 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        ' 22 - 5 = 17 years left gives 16.22.
        If Y = 5 And T = 22 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 6 And T = 22 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 7 And T = 22 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        If Y = 8 And T = 22 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 9 And T = 22 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 10 And T = 22 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 11 And T = 22 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        ' 22 - 12 = 10 years left gives 18.16.
        If Y = 12 And T = 22 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 13 And T = 22 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 14 And T = 22 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 15 And T = 22 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 16 And T = 22 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        ' 22 - 17 = 5 years left gives 21.99.
        If Y = 17 And T = 22 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 18 And T = 22 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 19 And T = 22 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 20 And T = 22 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 22 - 21 = 1 year left gives 30.
        If Y = 21 And T = 22 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 22 And T = 22 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 21. Year 3 has 18 years left and gives 15.93. Year 11, with 10 left, gives 18.16.
        If Y = 1 And T = 21 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' Worked trace for this block: T = 21 with Y = 15 leaves 6 years and gives 20.85. There
        ' are 19 nonzero cells, from 18 years left down to 0.
        If Y = 2 And T = 21 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 21 Then
            GSVofBonus815 = Math.Round(15.93, 2)
        End If
        If Y = 4 And T = 21 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        ' 21 - 5 = 16 years left gives 16.58.
        If Y = 5 And T = 21 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        If Y = 6 And T = 21 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 21 - 7 = 14 and 21 - 8 = 13 years left both give 17.58.
        If Y = 7 And T = 21 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 8 And T = 21 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 9 And T = 21 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 10 And T = 21 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 11 And T = 21 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 12 And T = 21 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        ' 21 - 13 = 8 years left gives 19.18.
        If Y = 13 And T = 21 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 14 And T = 21 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 15 And T = 21 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 16 And T = 21 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 17 And T = 21 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 18 And T = 21 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        ' 21 - 19 = 2 years left gives 27.06.
        If Y = 19 And T = 21 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        If Y = 20 And T = 21 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 21 And T = 21 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 20. Year 3 has 17 years left and gives 16.22. Year 10, with 10 left, gives 18.16,
        ' the same as T = 21, Y = 11 and T = 24, Y = 14.
        If Y = 1 And T = 20 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 20-year block has 20 branches, and its 18 nonzero cells run from 17 years left down
        ' to 0.
        If Y = 2 And T = 20 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 20 Then
            GSVofBonus815 = Math.Round(16.22, 2)
        End If
        If Y = 4 And T = 20 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        ' 20 - 5 = 15 years left gives 17.03. The next step of 0.55 reaches the plateau.
        If Y = 5 And T = 20 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        ' 20 - 6 = 14 and 20 - 7 = 13 years left both give 17.58.
        If Y = 6 And T = 20 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 7 And T = 20 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 8 And T = 20 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 9 And T = 20 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 10 And T = 20 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 11 And T = 20 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 12 And T = 20 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        ' 20 - 13 = 7 years left gives 19.93.
        If Y = 13 And T = 20 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 14 And T = 20 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 15 And T = 20 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 16 And T = 20 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 17 And T = 20 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 18 And T = 20 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 20 - 19 = 1 year left gives 30.
        If Y = 19 And T = 20 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 20 And T = 20 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 19. Year 3 has 16 years left and gives 16.58. Years 5 and 6 (14 and 13 left) both
        ' give 17.58.
        If Y = 1 And T = 19 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' Worked trace for this block: T = 19 with Y = 12 leaves 7 years and gives 19.93. There
        ' are 17 nonzero cells, from 16 years left down to 0.
        If Y = 2 And T = 19 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 19 Then
            GSVofBonus815 = Math.Round(16.58, 2)
        End If
        ' 19 - 4 = 15 years left gives 17.03, 0.45 above year 3.
        If Y = 4 And T = 19 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        If Y = 5 And T = 19 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 6 And T = 19 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 7 And T = 19 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        ' 19 - 8 = 11 years left gives 17.85.
        If Y = 8 And T = 19 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 9 And T = 19 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 10 And T = 19 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 11 And T = 19 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 12 And T = 19 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        ' 19 - 13 = 6 years left gives 20.85.
        If Y = 13 And T = 19 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 14 And T = 19 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 15 And T = 19 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 16 And T = 19 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 17 And T = 19 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 19 - 18 = 1 year left gives 30.
        If Y = 18 And T = 19 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 19 And T = 19 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 18. Year 3 has 15 years left and gives 17.03. Years 4 and 5 (14 and 13 left) both
        ' give 17.58.
        If Y = 1 And T = 18 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 18-year block has 18 branches, and its 16 nonzero cells run from 15 years left down
        ' to 0.
        If Y = 2 And T = 18 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 18 Then
            GSVofBonus815 = Math.Round(17.03, 2)
        End If
        If Y = 4 And T = 18 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 5 And T = 18 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        ' 18 - 6 = 12 years left gives 17.66, the 0.08 step off the plateau.
        If Y = 6 And T = 18 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 7 And T = 18 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 8 And T = 18 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 9 And T = 18 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        ' 18 - 10 = 8 years left gives 19.18.
        If Y = 10 And T = 18 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 11 And T = 18 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 12 And T = 18 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 13 And T = 18 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 14 And T = 18 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        ' 18 - 15 = 3 years left gives 25.05.
        If Y = 15 And T = 18 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 16 And T = 18 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        If Y = 17 And T = 18 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 18 And T = 18 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 17. Year 3 has 14 years left and year 4 has 13, so the 17.58 flat step starts at
        ' the first nonzero year.
        If Y = 1 And T = 17 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 17-year block is the shortest term that holds both plateau cells. Its 15 nonzero
        ' cells run from 14 years left down to 0.
        If Y = 2 And T = 17 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 17 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        If Y = 4 And T = 17 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        ' 17 - 5 = 12 years left gives 17.66, 0.08 above year 4.
        If Y = 5 And T = 17 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 6 And T = 17 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 7 And T = 17 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 8 And T = 17 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 9 And T = 17 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        ' 17 - 10 = 7 years left gives 19.93.
        If Y = 10 And T = 17 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 11 And T = 17 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 12 And T = 17 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 13 And T = 17 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 14 And T = 17 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        ' 17 - 15 = 2 years left gives 27.06.
        If Y = 15 And T = 17 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        If Y = 16 And T = 17 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 17 And T = 17 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 16. Year 3 has 13 years left and gives 17.58. The cell with 14 years left falls on
        ' year 2, which is held at 0, so 17.58 appears only once here.
        If Y = 1 And T = 16 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' The 16-year block has 16 branches, and its 14 nonzero cells run from 13 years left down
        ' to 0.
        If Y = 2 And T = 16 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        If Y = 3 And T = 16 Then
            GSVofBonus815 = Math.Round(17.58, 2)
        End If
        ' 16 - 4 = 12 years left gives 17.66.
        If Y = 4 And T = 16 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 5 And T = 16 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 6 And T = 16 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 7 And T = 16 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 8 And T = 16 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        If Y = 9 And T = 16 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        ' 16 - 10 = 6 years left gives 20.85.
        If Y = 10 And T = 16 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 11 And T = 16 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 12 And T = 16 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        If Y = 13 And T = 16 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 14 And T = 16 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 16 - 15 = 1 year left gives 30.
        If Y = 15 And T = 16 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 16 And T = 16 Then
            GSVofBonus815 = Math.Round(35, 2)
        End If

        ' Term 15, the shortest term with branches. Year 3 has 12 years left and gives 17.66. Both
        ' 17.58 positions (13 and 14 years left) fall on years 2 and 1, so 17.58 does not occur.
        ' Any T of 14 or less matches nothing and returns 0.
        If Y = 1 And T = 15 Then
            ' By years left alone this cell would be 17.58, but years 1 and 2 are set to 0 in
            ' every block. That zero rule takes precedence over the years-left pattern.
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' In this block the factor goes from 0 at year 2 to 17.66 at year 3, the largest jump from
        ' year 2 to year 3 of any block. At term 35 the same jump is only from 0 to 2.
        If Y = 2 And T = 15 Then
            GSVofBonus815 = Math.Round(0, 2)
        End If
        ' 15 - 3 = 12 years left gives 17.66. The 13 nonzero cells here cover 12 down to 0 years
        ' left.
        If Y = 3 And T = 15 Then
            GSVofBonus815 = Math.Round(17.66, 2)
        End If
        If Y = 4 And T = 15 Then
            GSVofBonus815 = Math.Round(17.85, 2)
        End If
        If Y = 5 And T = 15 Then
            GSVofBonus815 = Math.Round(18.16, 2)
        End If
        If Y = 6 And T = 15 Then
            GSVofBonus815 = Math.Round(18.6, 2)
        End If
        If Y = 7 And T = 15 Then
            GSVofBonus815 = Math.Round(19.18, 2)
        End If
        ' 15 - 8 = 7 years left gives 19.93.
        If Y = 8 And T = 15 Then
            GSVofBonus815 = Math.Round(19.93, 2)
        End If
        If Y = 9 And T = 15 Then
            GSVofBonus815 = Math.Round(20.85, 2)
        End If
        If Y = 10 And T = 15 Then
            GSVofBonus815 = Math.Round(21.99, 2)
        End If
        If Y = 11 And T = 15 Then
            GSVofBonus815 = Math.Round(23.38, 2)
        End If
        ' 15 - 12 = 3 years left gives 25.05.
        If Y = 12 And T = 15 Then
            GSVofBonus815 = Math.Round(25.05, 2)
        End If
        If Y = 13 And T = 15 Then
            GSVofBonus815 = Math.Round(27.06, 2)
        End If
        ' 15 - 14 = 1 year left gives 30.
        If Y = 14 And T = 15 Then
            GSVofBonus815 = Math.Round(30, 2)
        End If
        If Y = 15 And T = 15 Then
            ' Last branch of the table. With T = 15, a Y of 16 or more, or of 0 or less, falls
            ' through and returns 0.
            GSVofBonus815 = Math.Round(35, 2)
        End If

    End Function

End Class
