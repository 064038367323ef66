' Maps a year Y within a term T to a fixed Double held in a hard-coded table inside the shared
' function GSVofBonus815 of the partial class PlanDB. The table covers terms 15 to 35, and each
' term lists years 1 to T. Years 1 and 2 always give 0. From year 3 on, the value depends only on
' how many years remain, T minus Y, and is read from one common rising sequence that ends at 35
' when Y equals T. A pair outside the table matches no test and returns 0, the default of Double.
' The function keeps no state and uses only its two arguments, so calls can come in any order.
Imports System.Data.SQLite

Partial Module perfectDBnew

    Partial Friend NotInheritable Class PlanDB


        ''' <summary>
        ''' The result is set by assigning to the function name. The body runs all 525 If statements
        ''' in turn, one per (Y, T) pair with T from 15 to 35 and Y from 1 to T. No pair appears
        ''' twice, so at most one assignment fires and the order of the blocks does not matter.
        ''' There is no Exit Function, so every test runs on each call. If nothing matches, as for T
        ''' = 14, T = 36, Y = 0 or Y greater than T, the function returns the Double default 0 with
        ''' no error, so a caller cannot tell an unlisted pair from a listed zero.
        ''' </summary>
        Public Shared Function GSVofBonus815(ByVal Y As Integer, ByVal T As Integer) As Double

            'TERM 35
            If (Y = 1) And (T = 35) Then : GSVofBonus815 = 0 : End If
            ' Years 1 and 2 are 0 in every term block below, so the first two years of any term
            ' never carry a nonzero value. A new or edited block must keep both zero rows to match
            ' the rest.
            If (Y = 2) And (T = 35) Then : GSVofBonus815 = 0 : End If
            ' From year 3 on, each value in every block equals S(T − Y), where S is one shared
            ' sequence indexed by years remaining: S(0) = 35, S(1) = 30, S(2) = 27.06, S(3) =
            ' 25.05, and so on up to S(32) = 2. Here Y = 3 and T = 35 give 35 − 3 = 32, hence 2.
            ' This is the smallest nonzero value in the table, and only term 35 reaches it,
            ' because T − Y = 32 with Y of at least 3 needs T of at least 35.
            If (Y = 3) And (T = 35) Then : GSVofBonus815 = 2 : End If
            ' T − Y = 31 gives 3.06. Term 34 returns the same value one year earlier, at Y = 3,
            ' because its remaining-years count there is also 31.
            If (Y = 4) And (T = 35) Then : GSVofBonus815 = 3.06 : End If
            ' S(30) and S(29) are both 6.01, so years 5 and 6 of term 35 return equal values. The
            ' same equal pair appears, shifted, in terms 34, 33 and 32, so editing only one of
            ' these rows would break the shift pattern the blocks share.
            If (Y = 5) And (T = 35) Then : GSVofBonus815 = 6.01 : End If
            If (Y = 6) And (T = 35) Then : GSVofBonus815 = 6.01 : End If
            ' Between S(29) and S(28) the value rises from 6.01 to 10.61. That step of 4.6 is the
            ' second largest in the whole sequence, after the final rise from 30 to 35.
            If (Y = 7) And (T = 35) Then : GSVofBonus815 = 10.61 : End If
            If (Y = 8) And (T = 35) Then : GSVofBonus815 = 12.06 : End If
            ' The early steps shrink quickly after the jump: 10.61 to 12.06 is 1.45, 12.06 to 13.2
            ' is 1.14, and 13.2 to 14.13 is 0.93.
            If (Y = 9) And (T = 35) Then : GSVofBonus815 = 13.2 : End If
            If (Y = 10) And (T = 35) Then : GSVofBonus815 = 14.13 : End If
            ' Through the middle of the term the sequence rises in small steps of between 0.13 and
            ' 0.45. It runs from S(24) = 14.94 at year 11 to S(15) = 17.03 at year 20 of this
            ' term.
            If (Y = 11) And (T = 35) Then : GSVofBonus815 = 14.94 : End If
            If (Y = 12) And (T = 35) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 13) And (T = 35) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 14) And (T = 35) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 15) And (T = 35) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 16) And (T = 35) Then : GSVofBonus815 = 15.72 : End If
            ' Y = 17 gives 35 − 17 = 18, so S(18) = 15.93. Term 21 returns the same value at its
            ' year 3, where 21 − 3 is also 18.
            If (Y = 17) And (T = 35) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 18) And (T = 35) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 19) And (T = 35) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 20) And (T = 35) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 21) And (T = 35) Then : GSVofBonus815 = 17.58 : End If
            ' S(14) and S(13) are both 17.58, the second tie in the sequence. It shows up at years
            ' 21 and 22 here and, shifted, in every term from 17 to 35. Term 16 holds only one of
            ' the two rows, because its S(14) would land on year 2.
            If (Y = 22) And (T = 35) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 23) And (T = 35) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 24) And (T = 35) Then : GSVofBonus815 = 17.85 : End If
            ' Each S value is written once in every term long enough to reach it. Changing one,
            ' such as S(10) = 18.16 at this row, means editing the row with T − Y = 10 in all 21
            ' blocks, since every term from 15 up has a year 3 or later with ten years remaining.
            If (Y = 25) And (T = 35) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 26) And (T = 35) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 27) And (T = 35) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 28) And (T = 35) Then : GSVofBonus815 = 19.93 : End If
            ' After the second tie the steps grow again toward the end: 17.58, 17.66, 17.85,
            ' 18.16, 18.6, 19.18, 19.93, 20.85, 21.99, 23.38, 25.05, 27.06, 30, 35.
            If (Y = 29) And (T = 35) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 30) And (T = 35) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 31) And (T = 35) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 32) And (T = 35) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 33) And (T = 35) Then : GSVofBonus815 = 27.06 : End If
            ' One year before the end, where T − Y = 1, every term block returns 30. The last
            ' three rows of every block are 27.06, 30 and 35.
            If (Y = 34) And (T = 35) Then : GSVofBonus815 = 30 : End If
            ' Y = T gives 35, the largest value in the table and the last year the table covers
            ' for this term. Y = 36 with T = 35 matches nothing and falls back to 0, so a caller
            ' stepping past the term sees the value drop from 35 to 0.
            If (Y = 35) And (T = 35) Then : GSVofBonus815 = 35 : End If


            'TERM 34
            If (Y = 1) And (T = 34) Then : GSVofBonus815 = 0 : End If
            ' Term 34 repeats the term 35 sequence shifted one year earlier: for Y of 3 or more,
            ' each Y here gives what term 35 gives at Y + 1. For example, Y = 10 gives 34 − 10 =
            ' 24, so S(24) = 14.94, the same as term 35 at Y = 11.
            If (Y = 2) And (T = 34) Then : GSVofBonus815 = 0 : End If
            ' Term 34 starts at 3.06 rather than 2, because its largest remaining-years count from
            ' year 3 on is 31.
            If (Y = 3) And (T = 34) Then : GSVofBonus815 = 3.06 : End If
            If (Y = 4) And (T = 34) Then : GSVofBonus815 = 6.01 : End If
            If (Y = 5) And (T = 34) Then : GSVofBonus815 = 6.01 : End If
            ' The jump from 6.01 to 10.61 falls between years 5 and 6 here, one year earlier than
            ' in term 35.
            If (Y = 6) And (T = 34) Then : GSVofBonus815 = 10.61 : End If
            If (Y = 7) And (T = 34) Then : GSVofBonus815 = 12.06 : End If
            If (Y = 8) And (T = 34) Then : GSVofBonus815 = 13.2 : End If
            If (Y = 9) And (T = 34) Then : GSVofBonus815 = 14.13 : End If
            If (Y = 10) And (T = 34) Then : GSVofBonus815 = 14.94 : End If
            If (Y = 11) And (T = 34) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 12) And (T = 34) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 13) And (T = 34) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 14) And (T = 34) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 15) And (T = 34) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 16) And (T = 34) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 17) And (T = 34) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 18) And (T = 34) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 19) And (T = 34) Then : GSVofBonus815 = 17.03 : End If
            ' Y = 20 gives 34 − 20 = 14, so the first of the two 17.58 rows, followed by the
            ' second at Y = 21.
            If (Y = 20) And (T = 34) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 21) And (T = 34) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 22) And (T = 34) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 23) And (T = 34) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 24) And (T = 34) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 25) And (T = 34) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 26) And (T = 34) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 27) And (T = 34) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 28) And (T = 34) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 29) And (T = 34) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 30) And (T = 34) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 31) And (T = 34) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 32) And (T = 34) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 33) And (T = 34) Then : GSVofBonus815 = 30 : End If
            ' Y = T gives 35 as in every block. Each block lists exactly T rows, two zeros and
            ' then S(T − 3) down to S(0). A term above 35 would also need S values beyond S(32),
            ' which the table does not hold.
            If (Y = 34) And (T = 34) Then : GSVofBonus815 = 35 : End If


            'TERM 33
            If (Y = 1) And (T = 33) Then : GSVofBonus815 = 0 : End If
            ' Term 33 starts at S(30) = 6.01, so both 6.01 rows sit at years 3 and 4. The values 2
            ' and 3.06 do not occur in this block or any shorter term, because they need T − Y of
            ' 31 or more with Y at least 3.
            If (Y = 2) And (T = 33) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 33) Then : GSVofBonus815 = 6.01 : End If
            If (Y = 4) And (T = 33) Then : GSVofBonus815 = 6.01 : End If
            ' Y = 5 gives 33 − 5 = 28, so 10.61.
            If (Y = 5) And (T = 33) Then : GSVofBonus815 = 10.61 : End If
            If (Y = 6) And (T = 33) Then : GSVofBonus815 = 12.06 : End If
            If (Y = 7) And (T = 33) Then : GSVofBonus815 = 13.2 : End If
            If (Y = 8) And (T = 33) Then : GSVofBonus815 = 14.13 : End If
            If (Y = 9) And (T = 33) Then : GSVofBonus815 = 14.94 : End If
            If (Y = 10) And (T = 33) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 11) And (T = 33) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 12) And (T = 33) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 13) And (T = 33) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 14) And (T = 33) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 15) And (T = 33) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 16) And (T = 33) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 17) And (T = 33) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 18) And (T = 33) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 19) And (T = 33) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 20) And (T = 33) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 21) And (T = 33) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 22) And (T = 33) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 23) And (T = 33) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 24) And (T = 33) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 25) And (T = 33) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 26) And (T = 33) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 27) And (T = 33) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 28) And (T = 33) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 29) And (T = 33) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 30) And (T = 33) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 31) And (T = 33) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 32) And (T = 33) Then : GSVofBonus815 = 30 : End If
            If (Y = 33) And (T = 33) Then : GSVofBonus815 = 35 : End If


            'TERM 32
            If (Y = 1) And (T = 32) Then : GSVofBonus815 = 0 : End If
            ' Term 32 starts at S(29) = 6.01 and holds only one 6.01 row, because S(30) would need
            ' Y = 2, which is 0 instead.
            If (Y = 2) And (T = 32) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 32) Then : GSVofBonus815 = 6.01 : End If
            ' Y = 4 gives 32 − 4 = 28, so 10.61, two years earlier than term 34 reaches the same
            ' value.
            If (Y = 4) And (T = 32) Then : GSVofBonus815 = 10.61 : End If
            If (Y = 5) And (T = 32) Then : GSVofBonus815 = 12.06 : End If
            If (Y = 6) And (T = 32) Then : GSVofBonus815 = 13.2 : End If
            If (Y = 7) And (T = 32) Then : GSVofBonus815 = 14.13 : End If
            If (Y = 8) And (T = 32) Then : GSVofBonus815 = 14.94 : End If
            If (Y = 9) And (T = 32) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 10) And (T = 32) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 11) And (T = 32) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 12) And (T = 32) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 13) And (T = 32) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 14) And (T = 32) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 15) And (T = 32) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 16) And (T = 32) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 17) And (T = 32) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 18) And (T = 32) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 19) And (T = 32) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 20) And (T = 32) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 21) And (T = 32) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 22) And (T = 32) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 23) And (T = 32) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 24) And (T = 32) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 25) And (T = 32) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 26) And (T = 32) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 27) And (T = 32) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 28) And (T = 32) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 29) And (T = 32) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 30) And (T = 32) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 31) And (T = 32) Then : GSVofBonus815 = 30 : End If
            If (Y = 32) And (T = 32) Then : GSVofBonus815 = 35 : End If


            'TERM 31
            If (Y = 1) And (T = 31) Then : GSVofBonus815 = 0 : End If
            ' Term 31 starts at S(28) = 10.61 and is the longest term with no 6.01 row. From here
            ' down, each block begins one step further along the sequence than the block above it.
            If (Y = 2) And (T = 31) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 31) Then : GSVofBonus815 = 10.61 : End If
            If (Y = 4) And (T = 31) Then : GSVofBonus815 = 12.06 : End If
            If (Y = 5) And (T = 31) Then : GSVofBonus815 = 13.2 : End If
            If (Y = 6) And (T = 31) Then : GSVofBonus815 = 14.13 : End If
            If (Y = 7) And (T = 31) Then : GSVofBonus815 = 14.94 : End If
            If (Y = 8) And (T = 31) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 9) And (T = 31) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 10) And (T = 31) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 11) And (T = 31) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 12) And (T = 31) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 13) And (T = 31) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 14) And (T = 31) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 15) And (T = 31) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 16) And (T = 31) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 17) And (T = 31) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 18) And (T = 31) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 19) And (T = 31) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 20) And (T = 31) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 21) And (T = 31) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 22) And (T = 31) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 23) And (T = 31) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 24) And (T = 31) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 25) And (T = 31) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 26) And (T = 31) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 27) And (T = 31) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 28) And (T = 31) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 29) And (T = 31) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 30) And (T = 31) Then : GSVofBonus815 = 30 : End If
            If (Y = 31) And (T = 31) Then : GSVofBonus815 = 35 : End If


            'TERM 30
            If (Y = 1) And (T = 30) Then : GSVofBonus815 = 0 : End If
            ' Term 30 starts at S(27) = 12.06. Worked case: Y = 16 gives 30 − 16 = 14, so S(14) =
            ' 17.58, and Y = 15 gives S(15) = 17.03.
            If (Y = 2) And (T = 30) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 30) Then : GSVofBonus815 = 12.06 : End If
            If (Y = 4) And (T = 30) Then : GSVofBonus815 = 13.2 : End If
            If (Y = 5) And (T = 30) Then : GSVofBonus815 = 14.13 : End If
            If (Y = 6) And (T = 30) Then : GSVofBonus815 = 14.94 : End If
            If (Y = 7) And (T = 30) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 8) And (T = 30) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 9) And (T = 30) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 10) And (T = 30) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 11) And (T = 30) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 12) And (T = 30) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 13) And (T = 30) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 14) And (T = 30) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 15) And (T = 30) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 16) And (T = 30) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 17) And (T = 30) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 18) And (T = 30) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 19) And (T = 30) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 20) And (T = 30) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 21) And (T = 30) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 22) And (T = 30) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 23) And (T = 30) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 24) And (T = 30) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 25) And (T = 30) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 26) And (T = 30) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 27) And (T = 30) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 28) And (T = 30) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 29) And (T = 30) Then : GSVofBonus815 = 30 : End If
            If (Y = 30) And (T = 30) Then : GSVofBonus815 = 35 : End If


            'TERM 29
            If (Y = 1) And (T = 29) Then : GSVofBonus815 = 0 : End If
            ' Term 29 starts at S(26) = 13.2. For Y from 3 to 29, the value equals that of term 30
            ' at Y + 1. For example, Y = 10 gives 15.72, as term 30 does at Y = 11.
            If (Y = 2) And (T = 29) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 29) Then : GSVofBonus815 = 13.2 : End If
            If (Y = 4) And (T = 29) Then : GSVofBonus815 = 14.13 : End If
            If (Y = 5) And (T = 29) Then : GSVofBonus815 = 14.94 : End If
            If (Y = 6) And (T = 29) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 7) And (T = 29) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 8) And (T = 29) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 9) And (T = 29) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 10) And (T = 29) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 11) And (T = 29) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 12) And (T = 29) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 13) And (T = 29) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 14) And (T = 29) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 15) And (T = 29) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 16) And (T = 29) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 17) And (T = 29) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 18) And (T = 29) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 19) And (T = 29) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 20) And (T = 29) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 21) And (T = 29) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 22) And (T = 29) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 23) And (T = 29) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 24) And (T = 29) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 25) And (T = 29) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 26) And (T = 29) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 27) And (T = 29) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 28) And (T = 29) Then : GSVofBonus815 = 30 : End If
            If (Y = 29) And (T = 29) Then : GSVofBonus815 = 35 : End If


            'TERM 28
            If (Y = 1) And (T = 28) Then : GSVofBonus815 = 0 : End If
            ' Term 28 starts at S(25) = 14.13. Worked case: Y = 20 gives 28 − 20 = 8, so S(8) =
            ' 19.18.
            If (Y = 2) And (T = 28) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 28) Then : GSVofBonus815 = 14.13 : End If
            If (Y = 4) And (T = 28) Then : GSVofBonus815 = 14.94 : End If
            If (Y = 5) And (T = 28) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 6) And (T = 28) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 7) And (T = 28) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 8) And (T = 28) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 9) And (T = 28) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 10) And (T = 28) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 11) And (T = 28) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 12) And (T = 28) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 13) And (T = 28) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 14) And (T = 28) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 15) And (T = 28) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 16) And (T = 28) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 17) And (T = 28) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 18) And (T = 28) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 19) And (T = 28) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 20) And (T = 28) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 21) And (T = 28) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 22) And (T = 28) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 23) And (T = 28) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 24) And (T = 28) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 25) And (T = 28) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 26) And (T = 28) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 27) And (T = 28) Then : GSVofBonus815 = 30 : End If
            If (Y = 28) And (T = 28) Then : GSVofBonus815 = 35 : End If


            'TERM 27
            If (Y = 1) And (T = 27) Then : GSVofBonus815 = 0 : End If
            ' Term 27 starts at S(24) = 14.94. Worked case: Y = 13 gives 27 − 13 = 14, so 17.58,
            ' and Y = 14 gives S(13), again 17.58.
            If (Y = 2) And (T = 27) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 27) Then : GSVofBonus815 = 14.94 : End If
            If (Y = 4) And (T = 27) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 5) And (T = 27) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 6) And (T = 27) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 7) And (T = 27) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 8) And (T = 27) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 9) And (T = 27) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 10) And (T = 27) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 11) And (T = 27) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 12) And (T = 27) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 13) And (T = 27) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 14) And (T = 27) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 15) And (T = 27) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 16) And (T = 27) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 17) And (T = 27) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 18) And (T = 27) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 19) And (T = 27) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 20) And (T = 27) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 21) And (T = 27) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 22) And (T = 27) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 23) And (T = 27) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 24) And (T = 27) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 25) And (T = 27) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 26) And (T = 27) Then : GSVofBonus815 = 30 : End If
            If (Y = 27) And (T = 27) Then : GSVofBonus815 = 35 : End If


            'TERM 26
            If (Y = 1) And (T = 26) Then : GSVofBonus815 = 0 : End If
            ' Term 26 starts at S(23) = 15.13. Worked case: Y = 21 gives 26 − 21 = 5, so S(5) =
            ' 21.99.
            If (Y = 2) And (T = 26) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 26) Then : GSVofBonus815 = 15.13 : End If
            If (Y = 4) And (T = 26) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 5) And (T = 26) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 6) And (T = 26) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 7) And (T = 26) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 8) And (T = 26) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 9) And (T = 26) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 10) And (T = 26) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 11) And (T = 26) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 12) And (T = 26) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 13) And (T = 26) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 14) And (T = 26) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 15) And (T = 26) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 16) And (T = 26) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 17) And (T = 26) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 18) And (T = 26) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 19) And (T = 26) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 20) And (T = 26) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 21) And (T = 26) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 22) And (T = 26) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 23) And (T = 26) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 24) And (T = 26) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 25) And (T = 26) Then : GSVofBonus815 = 30 : End If
            If (Y = 26) And (T = 26) Then : GSVofBonus815 = 35 : End If


            'TERM 25
            If (Y = 1) And (T = 25) Then : GSVofBonus815 = 0 : End If
            ' Term 25 starts at S(22) = 15.28. Worked case: Y = 13 gives 25 − 13 = 12, so S(12) =
            ' 17.66.
            If (Y = 2) And (T = 25) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 25) Then : GSVofBonus815 = 15.28 : End If
            If (Y = 4) And (T = 25) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 5) And (T = 25) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 6) And (T = 25) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 7) And (T = 25) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 8) And (T = 25) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 9) And (T = 25) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 10) And (T = 25) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 11) And (T = 25) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 12) And (T = 25) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 13) And (T = 25) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 14) And (T = 25) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 15) And (T = 25) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 16) And (T = 25) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 17) And (T = 25) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 18) And (T = 25) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 19) And (T = 25) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 20) And (T = 25) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 21) And (T = 25) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 22) And (T = 25) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 23) And (T = 25) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 24) And (T = 25) Then : GSVofBonus815 = 30 : End If
            If (Y = 25) And (T = 25) Then : GSVofBonus815 = 35 : End If


            'TERM 24
            If (Y = 1) And (T = 24) Then : GSVofBonus815 = 0 : End If
            ' Term 24 starts at S(21) = 15.42. Worked case: Y = 22 gives 24 − 22 = 2, so S(2) =
            ' 27.06.
            If (Y = 2) And (T = 24) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 24) Then : GSVofBonus815 = 15.42 : End If
            If (Y = 4) And (T = 24) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 5) And (T = 24) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 6) And (T = 24) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 7) And (T = 24) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 8) And (T = 24) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 9) And (T = 24) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 10) And (T = 24) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 11) And (T = 24) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 12) And (T = 24) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 13) And (T = 24) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 14) And (T = 24) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 15) And (T = 24) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 16) And (T = 24) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 17) And (T = 24) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 18) And (T = 24) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 19) And (T = 24) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 20) And (T = 24) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 21) And (T = 24) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 22) And (T = 24) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 23) And (T = 24) Then : GSVofBonus815 = 30 : End If
            If (Y = 24) And (T = 24) Then : GSVofBonus815 = 35 : End If


            'TERM 23
            If (Y = 1) And (T = 23) Then : GSVofBonus815 = 0 : End If
            ' Term 23 starts at S(20) = 15.55. Worked case: Y = 9 gives 23 − 9 = 14, so S(14) =
            ' 17.58, and Y = 10 gives S(13), again 17.58.
            If (Y = 2) And (T = 23) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 23) Then : GSVofBonus815 = 15.55 : End If
            If (Y = 4) And (T = 23) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 5) And (T = 23) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 6) And (T = 23) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 7) And (T = 23) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 8) And (T = 23) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 9) And (T = 23) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 10) And (T = 23) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 11) And (T = 23) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 12) And (T = 23) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 13) And (T = 23) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 14) And (T = 23) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 15) And (T = 23) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 16) And (T = 23) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 17) And (T = 23) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 18) And (T = 23) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 19) And (T = 23) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 20) And (T = 23) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 21) And (T = 23) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 22) And (T = 23) Then : GSVofBonus815 = 30 : End If
            If (Y = 23) And (T = 23) Then : GSVofBonus815 = 35 : End If


            'TERM 22
            If (Y = 1) And (T = 22) Then : GSVofBonus815 = 0 : End If
            ' Term 22 starts at S(19) = 15.72. Worked case: Y = 18 gives 22 − 18 = 4, so S(4) =
            ' 23.38.
            If (Y = 2) And (T = 22) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 22) Then : GSVofBonus815 = 15.72 : End If
            If (Y = 4) And (T = 22) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 5) And (T = 22) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 6) And (T = 22) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 7) And (T = 22) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 8) And (T = 22) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 9) And (T = 22) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 10) And (T = 22) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 11) And (T = 22) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 12) And (T = 22) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 13) And (T = 22) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 14) And (T = 22) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 15) And (T = 22) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 16) And (T = 22) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 17) And (T = 22) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 18) And (T = 22) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 19) And (T = 22) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 20) And (T = 22) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 21) And (T = 22) Then : GSVofBonus815 = 30 : End If
            If (Y = 22) And (T = 22) Then : GSVofBonus815 = 35 : End If


            'TERM 21
            If (Y = 1) And (T = 21) Then : GSVofBonus815 = 0 : End If
            ' Term 21 starts at S(18) = 15.93. Worked case: Y = 11 gives 21 − 11 = 10, so S(10) =
            ' 18.16.
            If (Y = 2) And (T = 21) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 21) Then : GSVofBonus815 = 15.93 : End If
            If (Y = 4) And (T = 21) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 5) And (T = 21) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 6) And (T = 21) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 7) And (T = 21) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 8) And (T = 21) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 9) And (T = 21) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 10) And (T = 21) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 11) And (T = 21) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 12) And (T = 21) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 13) And (T = 21) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 14) And (T = 21) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 15) And (T = 21) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 16) And (T = 21) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 17) And (T = 21) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 18) And (T = 21) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 19) And (T = 21) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 20) And (T = 21) Then : GSVofBonus815 = 30 : End If
            If (Y = 21) And (T = 21) Then : GSVofBonus815 = 35 : End If


            'TERM 20
            If (Y = 1) And (T = 20) Then : GSVofBonus815 = 0 : End If
            ' Term 20 starts at S(17) = 16.22. Worked case: Y = 10 gives 20 − 10 = 10, so S(10) =
            ' 18.16, the same as term 21 at Y = 11.
            If (Y = 2) And (T = 20) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 20) Then : GSVofBonus815 = 16.22 : End If
            If (Y = 4) And (T = 20) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 5) And (T = 20) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 6) And (T = 20) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 7) And (T = 20) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 8) And (T = 20) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 9) And (T = 20) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 10) And (T = 20) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 11) And (T = 20) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 12) And (T = 20) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 13) And (T = 20) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 14) And (T = 20) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 15) And (T = 20) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 16) And (T = 20) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 17) And (T = 20) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 18) And (T = 20) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 19) And (T = 20) Then : GSVofBonus815 = 30 : End If
            If (Y = 20) And (T = 20) Then : GSVofBonus815 = 35 : End If


            'TERM 19
            If (Y = 1) And (T = 19) Then : GSVofBonus815 = 0 : End If
            ' Term 19 starts at S(16) = 16.58. Worked case: Y = 12 gives 19 − 12 = 7, so S(7) =
            ' 19.93.
            If (Y = 2) And (T = 19) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 19) Then : GSVofBonus815 = 16.58 : End If
            If (Y = 4) And (T = 19) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 5) And (T = 19) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 6) And (T = 19) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 7) And (T = 19) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 8) And (T = 19) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 9) And (T = 19) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 10) And (T = 19) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 11) And (T = 19) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 12) And (T = 19) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 13) And (T = 19) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 14) And (T = 19) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 15) And (T = 19) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 16) And (T = 19) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 17) And (T = 19) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 18) And (T = 19) Then : GSVofBonus815 = 30 : End If
            If (Y = 19) And (T = 19) Then : GSVofBonus815 = 35 : End If


            'TERM 18
            If (Y = 1) And (T = 18) Then : GSVofBonus815 = 0 : End If
            ' Term 18 starts at S(15) = 17.03, so the 17.58 tie sits at years 4 and 5.
            If (Y = 2) And (T = 18) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 18) Then : GSVofBonus815 = 17.03 : End If
            If (Y = 4) And (T = 18) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 5) And (T = 18) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 6) And (T = 18) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 7) And (T = 18) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 8) And (T = 18) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 9) And (T = 18) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 10) And (T = 18) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 11) And (T = 18) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 12) And (T = 18) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 13) And (T = 18) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 14) And (T = 18) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 15) And (T = 18) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 16) And (T = 18) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 17) And (T = 18) Then : GSVofBonus815 = 30 : End If
            If (Y = 18) And (T = 18) Then : GSVofBonus815 = 35 : End If


            'TERM 17
            If (Y = 1) And (T = 17) Then : GSVofBonus815 = 0 : End If
            ' Term 17 starts at S(14) = 17.58, so both tied rows come first, at years 3 and 4. It
            ' is the shortest term that still holds both of them.
            If (Y = 2) And (T = 17) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 17) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 4) And (T = 17) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 5) And (T = 17) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 6) And (T = 17) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 7) And (T = 17) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 8) And (T = 17) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 9) And (T = 17) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 10) And (T = 17) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 11) And (T = 17) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 12) And (T = 17) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 13) And (T = 17) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 14) And (T = 17) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 15) And (T = 17) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 16) And (T = 17) Then : GSVofBonus815 = 30 : End If
            If (Y = 17) And (T = 17) Then : GSVofBonus815 = 35 : End If


            'TERM 16
            If (Y = 1) And (T = 16) Then : GSVofBonus815 = 0 : End If
            ' Term 16 starts at S(13) = 17.58 and holds only one 17.58 row, because S(14) would
            ' fall on year 2, which is 0.
            If (Y = 2) And (T = 16) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 16) Then : GSVofBonus815 = 17.58 : End If
            If (Y = 4) And (T = 16) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 5) And (T = 16) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 6) And (T = 16) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 7) And (T = 16) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 8) And (T = 16) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 9) And (T = 16) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 10) And (T = 16) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 11) And (T = 16) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 12) And (T = 16) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 13) And (T = 16) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 14) And (T = 16) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 15) And (T = 16) Then : GSVofBonus815 = 30 : End If
            If (Y = 16) And (T = 16) Then : GSVofBonus815 = 35 : End If


            'TERM 15
            If (Y = 1) And (T = 15) Then : GSVofBonus815 = 0 : End If
            ' Term 15, the shortest term in the table, starts at S(12) = 17.66. Any T below 15
            ' matches no block and returns 0 for every Y.
            If (Y = 2) And (T = 15) Then : GSVofBonus815 = 0 : End If
            If (Y = 3) And (T = 15) Then : GSVofBonus815 = 17.66 : End If
            If (Y = 4) And (T = 15) Then : GSVofBonus815 = 17.85 : End If
            If (Y = 5) And (T = 15) Then : GSVofBonus815 = 18.16 : End If
            If (Y = 6) And (T = 15) Then : GSVofBonus815 = 18.6 : End If
            If (Y = 7) And (T = 15) Then : GSVofBonus815 = 19.18 : End If
            If (Y = 8) And (T = 15) Then : GSVofBonus815 = 19.93 : End If
            If (Y = 9) And (T = 15) Then : GSVofBonus815 = 20.85 : End If
            If (Y = 10) And (T = 15) Then : GSVofBonus815 = 21.99 : End If
            If (Y = 11) And (T = 15) Then : GSVofBonus815 = 23.38 : End If
            If (Y = 12) And (T = 15) Then : GSVofBonus815 = 25.05 : End If
            If (Y = 13) And (T = 15) Then : GSVofBonus815 = 27.06 : End If
            If (Y = 14) And (T = 15) Then : GSVofBonus815 = 30 : End If
            ' Y = 15 gives 35 and is the last test in the function. After it, the function returns
            ' the single value that matched, or 0 if none did.
            If (Y = 15) And (T = 15) Then : GSVofBonus815 = 35 : End If

        End Function


    End Class


End Module
