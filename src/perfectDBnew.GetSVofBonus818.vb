' Maps two Integer arguments, Y and T, to a Double by testing a fixed table of literal pairs;
' nothing is read from a database, file or shared field, so the result depends only on the two
' arguments. For T from 21 to 35 and Y from 1 up to T, the value depends only on the gap T minus
' Y: gap 0 gives 35, gap 1 gives 30, gap 2 gives 27.06, and larger gaps walk down one shared
' sequence to 1 at gap 34. Any pair not in the table returns 0, including Y above T, T outside 21
' to 35, and Y below 1. The method is Shared and keeps no state, so calls can be made in any
' order.
Imports System.Data.SQLite
Partial Module perfectDBnew

    
#Region "818 Get Bonus Data"


    Partial Class PlanDB
        ''' <summary>
        ''' All 525 If statements below run on every call, with no ElseIf and no early Return, so SV
        ''' ends with the value of the last matching row. No (Y, T) pair appears twice, so at most
        ''' one row matches and reordering the blocks does not change any result. If a duplicate
        ''' pair is ever added, the row further down wins. And evaluates both comparisons, which
        ''' costs nothing beyond the extra Integer test. The values come only from literals, so
        ''' changing a result means editing the matching row.
        ''' </summary>
        Public Shared Function GetSVofBonus818(ByVal Y As Integer, ByVal T As Integer) As Double
            ' SV starts at 0, as every Double local does, and that default is returned for any
            ' pair no row matches, such as T = 20, Y = 0 or a negative Y.
            Dim SV As Double

            ' T = 21 rows: values rise from 15.55 at Y = 1 to 35 at Y = 21. Y = 1 here is gap 20,
            ' and gap 20 gives 15.55 in every block; for example, Y = 5 with T = 25 also returns
            ' 15.55.
            If Y = 1 And T = 21 Then
                SV = 15.55
            End If
            If Y = 2 And T = 21 Then
                SV = 15.72
            End If
            If Y = 3 And T = 21 Then
                SV = 15.93
            End If
            If Y = 4 And T = 21 Then
                SV = 16.22
            End If
            If Y = 5 And T = 21 Then
                SV = 16.58
            End If
            If Y = 6 And T = 21 Then
                SV = 17.03
            End If
            ' Gaps 14 and 13 both give 17.58, so two consecutive Y values return the same number.
            ' Every T block has this plateau; here it falls on Y = 7 and Y = 8, and it moves one Y
            ' to the right for each step up in T.
            If Y = 7 And T = 21 Then
                SV = 17.58
            End If
            If Y = 8 And T = 21 Then
                SV = 17.58
            End If
            If Y = 9 And T = 21 Then
                SV = 17.66
            End If
            ' Y = 10 is gap 11 and returns 17.85. Any row in this block can be checked by
            ' computing 21 - Y and reading that gap's value from the sequence shared by all
            ' blocks.
            If Y = 10 And T = 21 Then
                SV = 17.85
            End If
            If Y = 11 And T = 21 Then
                SV = 18.16
            End If
            If Y = 12 And T = 21 Then
                SV = 18.6
            End If
            If Y = 13 And T = 21 Then
                SV = 19.18
            End If
            If Y = 14 And T = 21 Then
                SV = 19.93
            End If
            ' Y = 15 is gap 6 and returns 20.85. From gap 6 down to gap 0 the steps grow each time
            ' (1.14, 1.39, 1.67, 2.01, 2.94, 5), so the last rows of every block change fastest.
            If Y = 15 And T = 21 Then
                SV = 20.85
            End If
            If Y = 16 And T = 21 Then
                SV = 21.99
            End If
            If Y = 17 And T = 21 Then
                SV = 23.38
            End If
            If Y = 18 And T = 21 Then
                SV = 25.05
            End If
            If Y = 19 And T = 21 Then
                SV = 27.06
            End If
            ' Y = T - 1 gives 30 and Y = T gives 35 in every block from 21 to 35; these are the
            ' two largest values the method can return.
            If Y = 20 And T = 21 Then
                SV = 30
            End If
            If Y = 21 And T = 21 Then
                SV = 35
            End If

            ' This block tests T = 0, not T = 21, and assigns only 0, which equals SV's starting
            ' value. Every call with T = 0 therefore returns 0. A call with T = 21 and Y from 22
            ' to 35 also returns 0, because no row matches it and SV keeps its default.
            If Y = 22 And T = 0 Then
                SV = 0
            End If
            If Y = 23 And T = 0 Then
                SV = 0
            End If
            If Y = 24 And T = 0 Then
                SV = 0
            End If
            If Y = 25 And T = 0 Then
                SV = 0
            End If
            If Y = 26 And T = 0 Then
                SV = 0
            End If
            If Y = 27 And T = 0 Then
                SV = 0
            End If
            If Y = 28 And T = 0 Then
                SV = 0
            End If
            If Y = 29 And T = 0 Then
                SV = 0
            End If
            If Y = 30 And T = 0 Then
                SV = 0
            End If
            If Y = 31 And T = 0 Then
                SV = 0
            End If
            If Y = 32 And T = 0 Then
                SV = 0
            End If
            If Y = 33 And T = 0 Then
                SV = 0
            End If
            If Y = 34 And T = 0 Then
                SV = 0
            End If
            If Y = 35 And T = 0 Then
                SV = 0
            End If

            ' T = 22 shifts the T = 21 sequence one step to the right: the value at Y here equals
            ' the T = 21 value at Y - 1, and the new gap-21 entry, 15.42, fills Y = 1. For
            ' example, Y = 10 is gap 12 and gives 17.66, the same as T = 21 at Y = 9.
            If Y = 1 And T = 22 Then
                SV = 15.42
            End If
            If Y = 2 And T = 22 Then
                SV = 15.55
            End If
            If Y = 3 And T = 22 Then
                SV = 15.72
            End If
            If Y = 4 And T = 22 Then
                SV = 15.93
            End If
            If Y = 5 And T = 22 Then
                SV = 16.22
            End If
            If Y = 6 And T = 22 Then
                SV = 16.58
            End If
            If Y = 7 And T = 22 Then
                SV = 17.03
            End If
            ' Y = 8 is gap 14 and gives 17.58, and the next row, Y = 9 at gap 13, gives 17.58
            ' again: the T = 21 plateau moved one Y later.
            If Y = 8 And T = 22 Then
                SV = 17.58
            End If
            If Y = 9 And T = 22 Then
                SV = 17.58
            End If
            If Y = 10 And T = 22 Then
                SV = 17.66
            End If
            If Y = 11 And T = 22 Then
                SV = 17.85
            End If
            If Y = 12 And T = 22 Then
                SV = 18.16
            End If
            If Y = 13 And T = 22 Then
                SV = 18.6
            End If
            If Y = 14 And T = 22 Then
                SV = 19.18
            End If
            If Y = 15 And T = 22 Then
                SV = 19.93
            End If
            If Y = 16 And T = 22 Then
                SV = 20.85
            End If
            If Y = 17 And T = 22 Then
                SV = 21.99
            End If
            If Y = 18 And T = 22 Then
                SV = 23.38
            End If
            If Y = 19 And T = 22 Then
                SV = 25.05
            End If
            If Y = 20 And T = 22 Then
                SV = 27.06
            End If
            If Y = 21 And T = 22 Then
                SV = 30
            End If
            ' Y = 22 is gap 0 and the last non-zero row for T = 22. The rows for Y = 23 to 35 set
            ' 0 explicitly, which matches what an unmatched pair returns, so the result for Y
            ' above T is 0 either way.
            If Y = 22 And T = 22 Then
                SV = 35
            End If
            If Y = 23 And T = 22 Then
                SV = 0
            End If
            If Y = 24 And T = 22 Then
                SV = 0
            End If
            If Y = 25 And T = 22 Then
                SV = 0
            End If
            If Y = 26 And T = 22 Then
                SV = 0
            End If
            If Y = 27 And T = 22 Then
                SV = 0
            End If
            If Y = 28 And T = 22 Then
                SV = 0
            End If
            If Y = 29 And T = 22 Then
                SV = 0
            End If
            If Y = 30 And T = 22 Then
                SV = 0
            End If
            If Y = 31 And T = 22 Then
                SV = 0
            End If
            If Y = 32 And T = 22 Then
                SV = 0
            End If
            If Y = 33 And T = 22 Then
                SV = 0
            End If
            If Y = 34 And T = 22 Then
                SV = 0
            End If
            If Y = 35 And T = 22 Then
                SV = 0
            End If

            ' T = 23 starts with gap 22, which gives 15.28 at Y = 1. Trace Y = 12: the gap is 11
            ' and the result is 17.85, the same number found at Y = 11 with T = 22 and at Y = 10
            ' with T = 21.
            If Y = 1 And T = 23 Then
                SV = 15.28
            End If
            If Y = 2 And T = 23 Then
                SV = 15.42
            End If
            If Y = 3 And T = 23 Then
                SV = 15.55
            End If
            If Y = 4 And T = 23 Then
                SV = 15.72
            End If
            If Y = 5 And T = 23 Then
                SV = 15.93
            End If
            If Y = 6 And T = 23 Then
                SV = 16.22
            End If
            If Y = 7 And T = 23 Then
                SV = 16.58
            End If
            If Y = 8 And T = 23 Then
                SV = 17.03
            End If
            If Y = 9 And T = 23 Then
                SV = 17.58
            End If
            If Y = 10 And T = 23 Then
                SV = 17.58
            End If
            If Y = 11 And T = 23 Then
                SV = 17.66
            End If
            If Y = 12 And T = 23 Then
                SV = 17.85
            End If
            If Y = 13 And T = 23 Then
                SV = 18.16
            End If
            If Y = 14 And T = 23 Then
                SV = 18.6
            End If
            ' Y = 15 is gap 8 and returns 19.18; the same gap gives 19.18 at Y = 13 with T = 21.
            If Y = 15 And T = 23 Then
                SV = 19.18
            End If
            If Y = 16 And T = 23 Then
                SV = 19.93
            End If
            If Y = 17 And T = 23 Then
                SV = 20.85
            End If
            If Y = 18 And T = 23 Then
                SV = 21.99
            End If
            If Y = 19 And T = 23 Then
                SV = 23.38
            End If
            If Y = 20 And T = 23 Then
                SV = 25.05
            End If
            If Y = 21 And T = 23 Then
                SV = 27.06
            End If
            If Y = 22 And T = 23 Then
                SV = 30
            End If
            ' Y = 23 is gap 0 and returns 35. No row in any block tests Y above 35, so such calls
            ' fall through to the default 0 whatever T is.
            If Y = 23 And T = 23 Then
                SV = 35
            End If
            If Y = 24 And T = 23 Then
                SV = 0
            End If
            If Y = 25 And T = 23 Then
                SV = 0
            End If
            If Y = 26 And T = 23 Then
                SV = 0
            End If
            If Y = 27 And T = 23 Then
                SV = 0
            End If
            If Y = 28 And T = 23 Then
                SV = 0
            End If
            If Y = 29 And T = 23 Then
                SV = 0
            End If
            If Y = 30 And T = 23 Then
                SV = 0
            End If
            If Y = 31 And T = 23 Then
                SV = 0
            End If
            If Y = 32 And T = 23 Then
                SV = 0
            End If
            If Y = 33 And T = 23 Then
                SV = 0
            End If
            If Y = 34 And T = 23 Then
                SV = 0
            End If
            If Y = 35 And T = 23 Then
                SV = 0
            End If

            ' T = 24 starts with gap 23, which gives 15.13 at Y = 1. Y = 20 is gap 4 and returns
            ' 23.38. Gaps 0 to 13 give 35, 30, 27.06, 25.05, 23.38, 21.99, 20.85, 19.93, 19.18,
            ' 18.6, 18.16, 17.85, 17.66, 17.58.
            If Y = 1 And T = 24 Then
                SV = 15.13
            End If
            If Y = 2 And T = 24 Then
                SV = 15.28
            End If
            If Y = 3 And T = 24 Then
                SV = 15.42
            End If
            If Y = 4 And T = 24 Then
                SV = 15.55
            End If
            If Y = 5 And T = 24 Then
                SV = 15.72
            End If
            If Y = 6 And T = 24 Then
                SV = 15.93
            End If
            If Y = 7 And T = 24 Then
                SV = 16.22
            End If
            If Y = 8 And T = 24 Then
                SV = 16.58
            End If
            If Y = 9 And T = 24 Then
                SV = 17.03
            End If
            If Y = 10 And T = 24 Then
                SV = 17.58
            End If
            If Y = 11 And T = 24 Then
                SV = 17.58
            End If
            If Y = 12 And T = 24 Then
                SV = 17.66
            End If
            If Y = 13 And T = 24 Then
                SV = 17.85
            End If
            If Y = 14 And T = 24 Then
                SV = 18.16
            End If
            If Y = 15 And T = 24 Then
                SV = 18.6
            End If
            If Y = 16 And T = 24 Then
                SV = 19.18
            End If
            If Y = 17 And T = 24 Then
                SV = 19.93
            End If
            If Y = 18 And T = 24 Then
                SV = 20.85
            End If
            If Y = 19 And T = 24 Then
                SV = 21.99
            End If
            If Y = 20 And T = 24 Then
                SV = 23.38
            End If
            If Y = 21 And T = 24 Then
                SV = 25.05
            End If
            If Y = 22 And T = 24 Then
                SV = 27.06
            End If
            If Y = 23 And T = 24 Then
                SV = 30
            End If
            ' Y = 24 is gap 0 and returns 35. The eleven rows from Y = 25 to 35 that follow all
            ' set 0.
            If Y = 24 And T = 24 Then
                SV = 35
            End If
            If Y = 25 And T = 24 Then
                SV = 0
            End If
            If Y = 26 And T = 24 Then
                SV = 0
            End If
            If Y = 27 And T = 24 Then
                SV = 0
            End If
            If Y = 28 And T = 24 Then
                SV = 0
            End If
            If Y = 29 And T = 24 Then
                SV = 0
            End If
            If Y = 30 And T = 24 Then
                SV = 0
            End If
            If Y = 31 And T = 24 Then
                SV = 0
            End If
            If Y = 32 And T = 24 Then
                SV = 0
            End If
            If Y = 33 And T = 24 Then
                SV = 0
            End If
            If Y = 34 And T = 24 Then
                SV = 0
            End If
            If Y = 35 And T = 24 Then
                SV = 0
            End If

            ' T = 25 starts with gap 24, which gives 14.94 at Y = 1. Each later block adds a
            ' smaller value at Y = 1: 14.13, 13.2, 12.06, 10.61, 6.01, 6.01, 3.06, 2, 1.5 and 1
            ' for T = 26 through 35.
            If Y = 1 And T = 25 Then
                SV = 14.94
            End If
            If Y = 2 And T = 25 Then
                SV = 15.13
            End If
            If Y = 3 And T = 25 Then
                SV = 15.28
            End If
            If Y = 4 And T = 25 Then
                SV = 15.42
            End If
            If Y = 5 And T = 25 Then
                SV = 15.55
            End If
            If Y = 6 And T = 25 Then
                SV = 15.72
            End If
            If Y = 7 And T = 25 Then
                SV = 15.93
            End If
            If Y = 8 And T = 25 Then
                SV = 16.22
            End If
            If Y = 9 And T = 25 Then
                SV = 16.58
            End If
            If Y = 10 And T = 25 Then
                SV = 17.03
            End If
            If Y = 11 And T = 25 Then
                SV = 17.58
            End If
            If Y = 12 And T = 25 Then
                SV = 17.58
            End If
            If Y = 13 And T = 25 Then
                SV = 17.66
            End If
            If Y = 14 And T = 25 Then
                SV = 17.85
            End If
            If Y = 15 And T = 25 Then
                SV = 18.16
            End If
            If Y = 16 And T = 25 Then
                SV = 18.6
            End If
            If Y = 17 And T = 25 Then
                SV = 19.18
            End If
            If Y = 18 And T = 25 Then
                SV = 19.93
            End If
            If Y = 19 And T = 25 Then
                SV = 20.85
            End If
            If Y = 20 And T = 25 Then
                SV = 21.99
            End If
            If Y = 21 And T = 25 Then
                SV = 23.38
            End If
            If Y = 22 And T = 25 Then
                SV = 25.05
            End If
            If Y = 23 And T = 25 Then
                SV = 27.06
            End If
            If Y = 24 And T = 25 Then
                SV = 30
            End If
            ' Y = 25 returns 35 and the row before it, Y = 24, returns 30, the gap 0 and gap 1
            ' pattern that holds in every block.
            If Y = 25 And T = 25 Then
                SV = 35
            End If
            If Y = 26 And T = 25 Then
                SV = 0
            End If
            If Y = 27 And T = 25 Then
                SV = 0
            End If
            If Y = 28 And T = 25 Then
                SV = 0
            End If
            If Y = 29 And T = 25 Then
                SV = 0
            End If
            If Y = 30 And T = 25 Then
                SV = 0
            End If
            If Y = 31 And T = 25 Then
                SV = 0
            End If
            If Y = 32 And T = 25 Then
                SV = 0
            End If
            If Y = 33 And T = 25 Then
                SV = 0
            End If
            If Y = 34 And T = 25 Then
                SV = 0
            End If
            If Y = 35 And T = 25 Then
                SV = 0
            End If

            ' T = 26 starts with gap 25, which gives 14.13 at Y = 1. Trace Y = 13: the gap is 13
            ' and the result is 17.58, and Y = 12 (gap 14) also returns 17.58, the plateau for
            ' this block.
            If Y = 1 And T = 26 Then
                SV = 14.13
            End If
            If Y = 2 And T = 26 Then
                SV = 14.94
            End If
            If Y = 3 And T = 26 Then
                SV = 15.13
            End If
            If Y = 4 And T = 26 Then
                SV = 15.28
            End If
            If Y = 5 And T = 26 Then
                SV = 15.42
            End If
            If Y = 6 And T = 26 Then
                SV = 15.55
            End If
            If Y = 7 And T = 26 Then
                SV = 15.72
            End If
            If Y = 8 And T = 26 Then
                SV = 15.93
            End If
            If Y = 9 And T = 26 Then
                SV = 16.22
            End If
            If Y = 10 And T = 26 Then
                SV = 16.58
            End If
            If Y = 11 And T = 26 Then
                SV = 17.03
            End If
            If Y = 12 And T = 26 Then
                SV = 17.58
            End If
            If Y = 13 And T = 26 Then
                SV = 17.58
            End If
            If Y = 14 And T = 26 Then
                SV = 17.66
            End If
            If Y = 15 And T = 26 Then
                SV = 17.85
            End If
            If Y = 16 And T = 26 Then
                SV = 18.16
            End If
            If Y = 17 And T = 26 Then
                SV = 18.6
            End If
            If Y = 18 And T = 26 Then
                SV = 19.18
            End If
            If Y = 19 And T = 26 Then
                SV = 19.93
            End If
            ' Y = 20 is gap 6 and returns 20.85, the same as Y = 15 with T = 21.
            If Y = 20 And T = 26 Then
                SV = 20.85
            End If
            If Y = 21 And T = 26 Then
                SV = 21.99
            End If
            If Y = 22 And T = 26 Then
                SV = 23.38
            End If
            If Y = 23 And T = 26 Then
                SV = 25.05
            End If
            If Y = 24 And T = 26 Then
                SV = 27.06
            End If
            If Y = 25 And T = 26 Then
                SV = 30
            End If
            If Y = 26 And T = 26 Then
                SV = 35
            End If
            If Y = 27 And T = 26 Then
                SV = 0
            End If
            If Y = 28 And T = 26 Then
                SV = 0
            End If
            If Y = 29 And T = 26 Then
                SV = 0
            End If
            If Y = 30 And T = 26 Then
                SV = 0
            End If
            If Y = 31 And T = 26 Then
                SV = 0
            End If
            If Y = 32 And T = 26 Then
                SV = 0
            End If
            If Y = 33 And T = 26 Then
                SV = 0
            End If
            If Y = 34 And T = 26 Then
                SV = 0
            End If
            If Y = 35 And T = 26 Then
                SV = 0
            End If

            ' T = 27 starts with gap 26, which gives 13.2 at Y = 1. A caller looping Y from 1 to
            ' 35 with T = 27 sees the value climb to 35 at Y = 27 and then drop straight to 0 from
            ' Y = 28.
            If Y = 1 And T = 27 Then
                SV = 13.2
            End If
            If Y = 2 And T = 27 Then
                SV = 14.13
            End If
            If Y = 3 And T = 27 Then
                SV = 14.94
            End If
            If Y = 4 And T = 27 Then
                SV = 15.13
            End If
            If Y = 5 And T = 27 Then
                SV = 15.28
            End If
            If Y = 6 And T = 27 Then
                SV = 15.42
            End If
            If Y = 7 And T = 27 Then
                SV = 15.55
            End If
            If Y = 8 And T = 27 Then
                SV = 15.72
            End If
            If Y = 9 And T = 27 Then
                SV = 15.93
            End If
            If Y = 10 And T = 27 Then
                SV = 16.22
            End If
            If Y = 11 And T = 27 Then
                SV = 16.58
            End If
            If Y = 12 And T = 27 Then
                SV = 17.03
            End If
            If Y = 13 And T = 27 Then
                SV = 17.58
            End If
            If Y = 14 And T = 27 Then
                SV = 17.58
            End If
            If Y = 15 And T = 27 Then
                SV = 17.66
            End If
            If Y = 16 And T = 27 Then
                SV = 17.85
            End If
            If Y = 17 And T = 27 Then
                SV = 18.16
            End If
            If Y = 18 And T = 27 Then
                SV = 18.6
            End If
            If Y = 19 And T = 27 Then
                SV = 19.18
            End If
            ' Y = 20 is gap 7 and returns 19.93.
            If Y = 20 And T = 27 Then
                SV = 19.93
            End If
            If Y = 21 And T = 27 Then
                SV = 20.85
            End If
            If Y = 22 And T = 27 Then
                SV = 21.99
            End If
            If Y = 23 And T = 27 Then
                SV = 23.38
            End If
            If Y = 24 And T = 27 Then
                SV = 25.05
            End If
            If Y = 25 And T = 27 Then
                SV = 27.06
            End If
            If Y = 26 And T = 27 Then
                SV = 30
            End If
            If Y = 27 And T = 27 Then
                SV = 35
            End If
            If Y = 28 And T = 27 Then
                SV = 0
            End If
            If Y = 29 And T = 27 Then
                SV = 0
            End If
            If Y = 30 And T = 27 Then
                SV = 0
            End If
            If Y = 31 And T = 27 Then
                SV = 0
            End If
            If Y = 32 And T = 27 Then
                SV = 0
            End If
            If Y = 33 And T = 27 Then
                SV = 0
            End If
            If Y = 34 And T = 27 Then
                SV = 0
            End If
            If Y = 35 And T = 27 Then
                SV = 0
            End If

            ' T = 28 starts with gap 27, which gives 12.06 at Y = 1. Y = 16 is gap 12 and returns
            ' 17.66.
            If Y = 1 And T = 28 Then
                SV = 12.06
            End If
            If Y = 2 And T = 28 Then
                SV = 13.2
            End If
            If Y = 3 And T = 28 Then
                SV = 14.13
            End If
            If Y = 4 And T = 28 Then
                SV = 14.94
            End If
            If Y = 5 And T = 28 Then
                SV = 15.13
            End If
            If Y = 6 And T = 28 Then
                SV = 15.28
            End If
            If Y = 7 And T = 28 Then
                SV = 15.42
            End If
            If Y = 8 And T = 28 Then
                SV = 15.55
            End If
            If Y = 9 And T = 28 Then
                SV = 15.72
            End If
            If Y = 10 And T = 28 Then
                SV = 15.93
            End If
            If Y = 11 And T = 28 Then
                SV = 16.22
            End If
            If Y = 12 And T = 28 Then
                SV = 16.58
            End If
            If Y = 13 And T = 28 Then
                SV = 17.03
            End If
            If Y = 14 And T = 28 Then
                SV = 17.58
            End If
            If Y = 15 And T = 28 Then
                SV = 17.58
            End If
            If Y = 16 And T = 28 Then
                SV = 17.66
            End If
            If Y = 17 And T = 28 Then
                SV = 17.85
            End If
            If Y = 18 And T = 28 Then
                SV = 18.16
            End If
            If Y = 19 And T = 28 Then
                SV = 18.6
            End If
            If Y = 20 And T = 28 Then
                SV = 19.18
            End If
            If Y = 21 And T = 28 Then
                SV = 19.93
            End If
            If Y = 22 And T = 28 Then
                SV = 20.85
            End If
            If Y = 23 And T = 28 Then
                SV = 21.99
            End If
            If Y = 24 And T = 28 Then
                SV = 23.38
            End If
            If Y = 25 And T = 28 Then
                SV = 25.05
            End If
            If Y = 26 And T = 28 Then
                SV = 27.06
            End If
            If Y = 27 And T = 28 Then
                SV = 30
            End If
            ' Y = 28 is gap 0 and returns 35; Y = 29 to 35 return 0.
            If Y = 28 And T = 28 Then
                SV = 35
            End If
            If Y = 29 And T = 28 Then
                SV = 0
            End If
            If Y = 30 And T = 28 Then
                SV = 0
            End If
            If Y = 31 And T = 28 Then
                SV = 0
            End If
            If Y = 32 And T = 28 Then
                SV = 0
            End If
            If Y = 33 And T = 28 Then
                SV = 0
            End If
            If Y = 34 And T = 28 Then
                SV = 0
            End If
            If Y = 35 And T = 28 Then
                SV = 0
            End If

            ' T = 29 starts with gap 28, which gives 10.61 at Y = 1. Y = 25 is gap 4 and returns
            ' 23.38, the same as Y = 20 with T = 24.
            If Y = 1 And T = 29 Then
                SV = 10.61
            End If
            If Y = 2 And T = 29 Then
                SV = 12.06
            End If
            If Y = 3 And T = 29 Then
                SV = 13.2
            End If
            If Y = 4 And T = 29 Then
                SV = 14.13
            End If
            If Y = 5 And T = 29 Then
                SV = 14.94
            End If
            If Y = 6 And T = 29 Then
                SV = 15.13
            End If
            If Y = 7 And T = 29 Then
                SV = 15.28
            End If
            If Y = 8 And T = 29 Then
                SV = 15.42
            End If
            If Y = 9 And T = 29 Then
                SV = 15.55
            End If
            If Y = 10 And T = 29 Then
                SV = 15.72
            End If
            If Y = 11 And T = 29 Then
                SV = 15.93
            End If
            If Y = 12 And T = 29 Then
                SV = 16.22
            End If
            If Y = 13 And T = 29 Then
                SV = 16.58
            End If
            If Y = 14 And T = 29 Then
                SV = 17.03
            End If
            If Y = 15 And T = 29 Then
                SV = 17.58
            End If
            If Y = 16 And T = 29 Then
                SV = 17.58
            End If
            If Y = 17 And T = 29 Then
                SV = 17.66
            End If
            If Y = 18 And T = 29 Then
                SV = 17.85
            End If
            If Y = 19 And T = 29 Then
                SV = 18.16
            End If
            If Y = 20 And T = 29 Then
                SV = 18.6
            End If
            If Y = 21 And T = 29 Then
                SV = 19.18
            End If
            If Y = 22 And T = 29 Then
                SV = 19.93
            End If
            If Y = 23 And T = 29 Then
                SV = 20.85
            End If
            If Y = 24 And T = 29 Then
                SV = 21.99
            End If
            If Y = 25 And T = 29 Then
                SV = 23.38
            End If
            If Y = 26 And T = 29 Then
                SV = 25.05
            End If
            If Y = 27 And T = 29 Then
                SV = 27.06
            End If
            If Y = 28 And T = 29 Then
                SV = 30
            End If
            ' Y = 29 returns 35; the six rows from Y = 30 to 35 set 0.
            If Y = 29 And T = 29 Then
                SV = 35
            End If
            If Y = 30 And T = 29 Then
                SV = 0
            End If
            If Y = 31 And T = 29 Then
                SV = 0
            End If
            If Y = 32 And T = 29 Then
                SV = 0
            End If
            If Y = 33 And T = 29 Then
                SV = 0
            End If
            If Y = 34 And T = 29 Then
                SV = 0
            End If
            If Y = 35 And T = 29 Then
                SV = 0
            End If

            ' T = 30 starts with gap 29, which gives 6.01 at Y = 1, a sharp step down from 10.61
            ' at Y = 2 (gap 28). This is the largest single step between neighbouring gaps away
            ' from the end of a block.
            If Y = 1 And T = 30 Then
                SV = 6.01
            End If
            If Y = 2 And T = 30 Then
                SV = 10.61
            End If
            If Y = 3 And T = 30 Then
                SV = 12.06
            End If
            If Y = 4 And T = 30 Then
                SV = 13.2
            End If
            If Y = 5 And T = 30 Then
                SV = 14.13
            End If
            If Y = 6 And T = 30 Then
                SV = 14.94
            End If
            If Y = 7 And T = 30 Then
                SV = 15.13
            End If
            If Y = 8 And T = 30 Then
                SV = 15.28
            End If
            If Y = 9 And T = 30 Then
                SV = 15.42
            End If
            If Y = 10 And T = 30 Then
                SV = 15.55
            End If
            If Y = 11 And T = 30 Then
                SV = 15.72
            End If
            If Y = 12 And T = 30 Then
                SV = 15.93
            End If
            If Y = 13 And T = 30 Then
                SV = 16.22
            End If
            If Y = 14 And T = 30 Then
                SV = 16.58
            End If
            If Y = 15 And T = 30 Then
                SV = 17.03
            End If
            If Y = 16 And T = 30 Then
                SV = 17.58
            End If
            If Y = 17 And T = 30 Then
                SV = 17.58
            End If
            If Y = 18 And T = 30 Then
                SV = 17.66
            End If
            If Y = 19 And T = 30 Then
                SV = 17.85
            End If
            If Y = 20 And T = 30 Then
                SV = 18.16
            End If
            If Y = 21 And T = 30 Then
                SV = 18.6
            End If
            If Y = 22 And T = 30 Then
                SV = 19.18
            End If
            If Y = 23 And T = 30 Then
                SV = 19.93
            End If
            If Y = 24 And T = 30 Then
                SV = 20.85
            End If
            If Y = 25 And T = 30 Then
                SV = 21.99
            End If
            If Y = 26 And T = 30 Then
                SV = 23.38
            End If
            If Y = 27 And T = 30 Then
                SV = 25.05
            End If
            If Y = 28 And T = 30 Then
                SV = 27.06
            End If
            ' Y = 29 (gap 1) returns 30 and Y = 30 (gap 0) returns 35.
            If Y = 29 And T = 30 Then
                SV = 30
            End If
            If Y = 30 And T = 30 Then
                SV = 35
            End If
            If Y = 31 And T = 30 Then
                SV = 0
            End If
            If Y = 32 And T = 30 Then
                SV = 0
            End If
            If Y = 33 And T = 30 Then
                SV = 0
            End If
            If Y = 34 And T = 30 Then
                SV = 0
            End If
            If Y = 35 And T = 30 Then
                SV = 0
            End If

            ' Gaps 30 and 29 both give 6.01, so Y = 1 and Y = 2 return the same value here. This
            ' second plateau shows up only when T is 31 or more, because smaller T values never
            ' reach gap 30.
            If Y = 1 And T = 31 Then
                SV = 6.01
            End If
            If Y = 2 And T = 31 Then
                SV = 6.01
            End If
            If Y = 3 And T = 31 Then
                SV = 10.61
            End If
            If Y = 4 And T = 31 Then
                SV = 12.06
            End If
            If Y = 5 And T = 31 Then
                SV = 13.2
            End If
            If Y = 6 And T = 31 Then
                SV = 14.13
            End If
            If Y = 7 And T = 31 Then
                SV = 14.94
            End If
            If Y = 8 And T = 31 Then
                SV = 15.13
            End If
            If Y = 9 And T = 31 Then
                SV = 15.28
            End If
            If Y = 10 And T = 31 Then
                SV = 15.42
            End If
            If Y = 11 And T = 31 Then
                SV = 15.55
            End If
            If Y = 12 And T = 31 Then
                SV = 15.72
            End If
            If Y = 13 And T = 31 Then
                SV = 15.93
            End If
            If Y = 14 And T = 31 Then
                SV = 16.22
            End If
            If Y = 15 And T = 31 Then
                SV = 16.58
            End If
            If Y = 16 And T = 31 Then
                SV = 17.03
            End If
            If Y = 17 And T = 31 Then
                SV = 17.58
            End If
            If Y = 18 And T = 31 Then
                SV = 17.58
            End If
            If Y = 19 And T = 31 Then
                SV = 17.66
            End If
            If Y = 20 And T = 31 Then
                SV = 17.85
            End If
            ' Y = 21 is gap 10 and returns 18.16; gap 10 gives 18.16 in each of the later blocks
            ' too, for example at Y = 25 with T = 35.
            If Y = 21 And T = 31 Then
                SV = 18.16
            End If
            If Y = 22 And T = 31 Then
                SV = 18.6
            End If
            If Y = 23 And T = 31 Then
                SV = 19.18
            End If
            If Y = 24 And T = 31 Then
                SV = 19.93
            End If
            If Y = 25 And T = 31 Then
                SV = 20.85
            End If
            If Y = 26 And T = 31 Then
                SV = 21.99
            End If
            If Y = 27 And T = 31 Then
                SV = 23.38
            End If
            If Y = 28 And T = 31 Then
                SV = 25.05
            End If
            If Y = 29 And T = 31 Then
                SV = 27.06
            End If
            If Y = 30 And T = 31 Then
                SV = 30
            End If
            ' Y = 31 returns 35; only Y = 32 to 35 remain as zero rows for T = 31.
            If Y = 31 And T = 31 Then
                SV = 35
            End If
            If Y = 32 And T = 31 Then
                SV = 0
            End If
            If Y = 33 And T = 31 Then
                SV = 0
            End If
            If Y = 34 And T = 31 Then
                SV = 0
            End If
            If Y = 35 And T = 31 Then
                SV = 0
            End If

            ' T = 32 starts with gap 31, which gives 3.06 at Y = 1, so the first rows return 3.06,
            ' 6.01 and 6.01 before 10.61 at Y = 4.
            If Y = 1 And T = 32 Then
                SV = 3.06
            End If
            If Y = 2 And T = 32 Then
                SV = 6.01
            End If
            If Y = 3 And T = 32 Then
                SV = 6.01
            End If
            If Y = 4 And T = 32 Then
                SV = 10.61
            End If
            If Y = 5 And T = 32 Then
                SV = 12.06
            End If
            If Y = 6 And T = 32 Then
                SV = 13.2
            End If
            If Y = 7 And T = 32 Then
                SV = 14.13
            End If
            If Y = 8 And T = 32 Then
                SV = 14.94
            End If
            If Y = 9 And T = 32 Then
                SV = 15.13
            End If
            If Y = 10 And T = 32 Then
                SV = 15.28
            End If
            If Y = 11 And T = 32 Then
                SV = 15.42
            End If
            If Y = 12 And T = 32 Then
                SV = 15.55
            End If
            If Y = 13 And T = 32 Then
                SV = 15.72
            End If
            If Y = 14 And T = 32 Then
                SV = 15.93
            End If
            If Y = 15 And T = 32 Then
                SV = 16.22
            End If
            If Y = 16 And T = 32 Then
                SV = 16.58
            End If
            If Y = 17 And T = 32 Then
                SV = 17.03
            End If
            If Y = 18 And T = 32 Then
                SV = 17.58
            End If
            If Y = 19 And T = 32 Then
                SV = 17.58
            End If
            If Y = 20 And T = 32 Then
                SV = 17.66
            End If
            If Y = 21 And T = 32 Then
                SV = 17.85
            End If
            ' Y = 22 is gap 10 and returns 18.16, the value just below the steeper rise at the end
            ' of the block.
            If Y = 22 And T = 32 Then
                SV = 18.16
            End If
            If Y = 23 And T = 32 Then
                SV = 18.6
            End If
            If Y = 24 And T = 32 Then
                SV = 19.18
            End If
            If Y = 25 And T = 32 Then
                SV = 19.93
            End If
            If Y = 26 And T = 32 Then
                SV = 20.85
            End If
            If Y = 27 And T = 32 Then
                SV = 21.99
            End If
            If Y = 28 And T = 32 Then
                SV = 23.38
            End If
            If Y = 29 And T = 32 Then
                SV = 25.05
            End If
            If Y = 30 And T = 32 Then
                SV = 27.06
            End If
            If Y = 31 And T = 32 Then
                SV = 30
            End If
            If Y = 32 And T = 32 Then
                SV = 35
            End If
            If Y = 33 And T = 32 Then
                SV = 0
            End If
            If Y = 34 And T = 32 Then
                SV = 0
            End If
            If Y = 35 And T = 32 Then
                SV = 0
            End If

            ' T = 33 starts with gap 32, which gives 2 at Y = 1. Trace Y = 10: the gap is 23 and
            ' the result is 15.13, which is also the Y = 1 value for T = 24.
            If Y = 1 And T = 33 Then
                SV = 2
            End If
            If Y = 2 And T = 33 Then
                SV = 3.06
            End If
            If Y = 3 And T = 33 Then
                SV = 6.01
            End If
            If Y = 4 And T = 33 Then
                SV = 6.01
            End If
            If Y = 5 And T = 33 Then
                SV = 10.61
            End If
            If Y = 6 And T = 33 Then
                SV = 12.06
            End If
            If Y = 7 And T = 33 Then
                SV = 13.2
            End If
            If Y = 8 And T = 33 Then
                SV = 14.13
            End If
            If Y = 9 And T = 33 Then
                SV = 14.94
            End If
            If Y = 10 And T = 33 Then
                SV = 15.13
            End If
            If Y = 11 And T = 33 Then
                SV = 15.28
            End If
            If Y = 12 And T = 33 Then
                SV = 15.42
            End If
            If Y = 13 And T = 33 Then
                SV = 15.55
            End If
            If Y = 14 And T = 33 Then
                SV = 15.72
            End If
            If Y = 15 And T = 33 Then
                SV = 15.93
            End If
            If Y = 16 And T = 33 Then
                SV = 16.22
            End If
            If Y = 17 And T = 33 Then
                SV = 16.58
            End If
            If Y = 18 And T = 33 Then
                SV = 17.03
            End If
            If Y = 19 And T = 33 Then
                SV = 17.58
            End If
            If Y = 20 And T = 33 Then
                SV = 17.58
            End If
            If Y = 21 And T = 33 Then
                SV = 17.66
            End If
            If Y = 22 And T = 33 Then
                SV = 17.85
            End If
            If Y = 23 And T = 33 Then
                SV = 18.16
            End If
            If Y = 24 And T = 33 Then
                SV = 18.6
            End If
            If Y = 25 And T = 33 Then
                SV = 19.18
            End If
            If Y = 26 And T = 33 Then
                SV = 19.93
            End If
            If Y = 27 And T = 33 Then
                SV = 20.85
            End If
            If Y = 28 And T = 33 Then
                SV = 21.99
            End If
            If Y = 29 And T = 33 Then
                SV = 23.38
            End If
            If Y = 30 And T = 33 Then
                SV = 25.05
            End If
            If Y = 31 And T = 33 Then
                SV = 27.06
            End If
            If Y = 32 And T = 33 Then
                SV = 30
            End If
            ' Y = 33 returns 35; Y = 34 and 35 return 0.
            If Y = 33 And T = 33 Then
                SV = 35
            End If
            If Y = 34 And T = 33 Then
                SV = 0
            End If
            If Y = 35 And T = 33 Then
                SV = 0
            End If

            ' T = 34 starts with gap 33, which gives 1.5 at Y = 1. Y = 35 is the only zero row
            ' left in this block.
            If Y = 1 And T = 34 Then
                SV = 1.5
            End If
            If Y = 2 And T = 34 Then
                SV = 2
            End If
            If Y = 3 And T = 34 Then
                SV = 3.06
            End If
            If Y = 4 And T = 34 Then
                SV = 6.01
            End If
            If Y = 5 And T = 34 Then
                SV = 6.01
            End If
            If Y = 6 And T = 34 Then
                SV = 10.61
            End If
            If Y = 7 And T = 34 Then
                SV = 12.06
            End If
            If Y = 8 And T = 34 Then
                SV = 13.2
            End If
            If Y = 9 And T = 34 Then
                SV = 14.13
            End If
            If Y = 10 And T = 34 Then
                SV = 14.94
            End If
            If Y = 11 And T = 34 Then
                SV = 15.13
            End If
            If Y = 12 And T = 34 Then
                SV = 15.28
            End If
            If Y = 13 And T = 34 Then
                SV = 15.42
            End If
            If Y = 14 And T = 34 Then
                SV = 15.55
            End If
            If Y = 15 And T = 34 Then
                SV = 15.72
            End If
            If Y = 16 And T = 34 Then
                SV = 15.93
            End If
            If Y = 17 And T = 34 Then
                SV = 16.22
            End If
            If Y = 18 And T = 34 Then
                SV = 16.58
            End If
            If Y = 19 And T = 34 Then
                SV = 17.03
            End If
            If Y = 20 And T = 34 Then
                SV = 17.58
            End If
            If Y = 21 And T = 34 Then
                SV = 17.58
            End If
            If Y = 22 And T = 34 Then
                SV = 17.66
            End If
            If Y = 23 And T = 34 Then
                SV = 17.85
            End If
            If Y = 24 And T = 34 Then
                SV = 18.16
            End If
            If Y = 25 And T = 34 Then
                SV = 18.6
            End If
            If Y = 26 And T = 34 Then
                SV = 19.18
            End If
            If Y = 27 And T = 34 Then
                SV = 19.93
            End If
            If Y = 28 And T = 34 Then
                SV = 20.85
            End If
            If Y = 29 And T = 34 Then
                SV = 21.99
            End If
            If Y = 30 And T = 34 Then
                SV = 23.38
            End If
            If Y = 31 And T = 34 Then
                SV = 25.05
            End If
            If Y = 32 And T = 34 Then
                SV = 27.06
            End If
            If Y = 33 And T = 34 Then
                SV = 30
            End If
            ' Y = 34 is gap 0 and returns 35.
            If Y = 34 And T = 34 Then
                SV = 35
            End If
            ' Y = 35 is one above T, so it returns 0, as every explicit row past the gap-0 row
            ' does.
            If Y = 35 And T = 34 Then
                SV = 0
            End If

            ' T = 35 has no zero rows, because no row tests Y above 35. Gap 34 gives 1 at Y = 1,
            ' the smallest non-zero value the method returns. Trace Y = 30: the gap is 5 and the
            ' result is 21.99.
            If Y = 1 And T = 35 Then
                SV = 1
            End If
            If Y = 2 And T = 35 Then
                SV = 1.5
            End If
            If Y = 3 And T = 35 Then
                SV = 2
            End If
            If Y = 4 And T = 35 Then
                SV = 3.06
            End If
            If Y = 5 And T = 35 Then
                SV = 6.01
            End If
            If Y = 6 And T = 35 Then
                SV = 6.01
            End If
            If Y = 7 And T = 35 Then
                SV = 10.61
            End If
            If Y = 8 And T = 35 Then
                SV = 12.06
            End If
            If Y = 9 And T = 35 Then
                SV = 13.2
            End If
            If Y = 10 And T = 35 Then
                SV = 14.13
            End If
            If Y = 11 And T = 35 Then
                SV = 14.94
            End If
            If Y = 12 And T = 35 Then
                SV = 15.13
            End If
            If Y = 13 And T = 35 Then
                SV = 15.28
            End If
            If Y = 14 And T = 35 Then
                SV = 15.42
            End If
            If Y = 15 And T = 35 Then
                SV = 15.55
            End If
            If Y = 16 And T = 35 Then
                SV = 15.72
            End If
            If Y = 17 And T = 35 Then
                SV = 15.93
            End If
            If Y = 18 And T = 35 Then
                SV = 16.22
            End If
            If Y = 19 And T = 35 Then
                SV = 16.58
            End If
            If Y = 20 And T = 35 Then
                SV = 17.03
            End If
            If Y = 21 And T = 35 Then
                SV = 17.58
            End If
            If Y = 22 And T = 35 Then
                SV = 17.58
            End If
            If Y = 23 And T = 35 Then
                SV = 17.66
            End If
            If Y = 24 And T = 35 Then
                SV = 17.85
            End If
            ' Y = 25 is gap 10 and returns 18.16, matching Y = 21 with T = 31.
            If Y = 25 And T = 35 Then
                SV = 18.16
            End If
            If Y = 26 And T = 35 Then
                SV = 18.6
            End If
            If Y = 27 And T = 35 Then
                SV = 19.18
            End If
            If Y = 28 And T = 35 Then
                SV = 19.93
            End If
            If Y = 29 And T = 35 Then
                SV = 20.85
            End If
            If Y = 30 And T = 35 Then
                SV = 21.99
            End If
            If Y = 31 And T = 35 Then
                SV = 23.38
            End If
            If Y = 32 And T = 35 Then
                SV = 25.05
            End If
            If Y = 33 And T = 35 Then
                SV = 27.06
            End If
            If Y = 34 And T = 35 Then
                SV = 30
            End If
            ' Y = 35 with T = 35 is the largest pair the table covers. Raising either limit means
            ' adding rows by hand, because no formula produces these values.
            If Y = 35 And T = 35 Then
                SV = 35
            End If
            ' Returns the value of the last matching row, or 0 when nothing matched. A caller
            ' cannot tell a pair outside the table from a row that sets 0 explicitly, such as Y =
            ' 30 with T = 22.
            Return SV
        End Function
    End Class
#End Region


End Module
