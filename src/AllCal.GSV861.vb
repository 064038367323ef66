' Maps a pair of integers T and Y to a fraction between 0 and 0.9 by looking it up in a fixed
' table. The table is written as a series of independent If tests. Rows exist for T from 10 to 25,
' and each row has entries for Y from 1 to T-1. Y equal to T is first moved down to T-1, so it
' reads the row's last entry. Any pair without an entry returns 0. The method is Shared, keeps no
' state and reads only its arguments, so calls may come in any order.
Partial Public Class AllCal
	''' <summary>
	''' T selects a row of the table and Y a position within it. Both are passed ByVal, so the
	''' change made to Y below stays inside this call. The result is read directly and never
	''' calculated, so changing a value means editing the matching If block.
	''' </summary>
	Public Shared Function GSV861(ByVal T As Integer, ByVal Y As Integer) As Double
		' Holds the answer for the whole method. Starting it at 0 is what gives every unmatched
		' pair a result of 0: T below 10 or above 25, Y of zero or less, or Y greater than T.
		Dim GSV86 As Double
		GSV86 = 0
		'==================================


		If Y = T Then
			Y = Y - 1
		End If

		' Every row shares the same shape. Y of 1 gives 0, Y of 2 gives 0.35, and Y of 3 through 6
		' gives 0.5. The last two positions, T-2 and T-1, give 0.9. Only the entries from Y = 7 to
		' Y = T-3 differ between rows. For T = 10 that middle span is the single entry Y = 7.
		If Y = 1 And T = 10 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 10 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 10 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 10 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 10 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 10 Then
			GSV86 = 0.5
		End If
		' This is the whole middle span of the T = 10 row: one value of 0.65, between the 0.5
		' plateau and the 0.9 tail that starts at Y = 8.
		If Y = 7 And T = 10 Then
			GSV86 = 0.65
		End If
		If Y = 8 And T = 10 Then
			GSV86 = 0.9
		End If
		If Y = 9 And T = 10 Then
			GSV86 = 0.9
		End If
		' Each condition pairs one Y with one T, and no two blocks test the same pair. So at most
		' one assignment runs per call, and the order of the blocks does not change the result.
		' Every test is still evaluated, because And does not short-circuit and the method has no
		' early exit.
		If Y = 1 And T = 11 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 11 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 11 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 11 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 11 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 11 Then
			GSV86 = 0.5
		End If
		' For T = 11 the middle span is Y = 7 and 8, giving 0.6 and 0.7. The 0.9 tail moves up to
		' Y = 9 and 10, following T-2 and T-1.
		If Y = 7 And T = 11 Then
			GSV86 = 0.6
		End If
		If Y = 8 And T = 11 Then
			GSV86 = 0.7
		End If
		If Y = 9 And T = 11 Then
			GSV86 = 0.9
		End If
		If Y = 10 And T = 11 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 12 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 12 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 12 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 12 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 12 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 12 Then
			GSV86 = 0.5
		End If
		' For T = 12 the middle entries are 0.58, 0.65 and 0.73, rising from just above 0.5 toward
		' the tail. In longer rows the same climb is spread over more positions, so each step gets
		' smaller: about 0.02 per Y in the T = 25 row.
		If Y = 7 And T = 12 Then
			GSV86 = 0.58
		End If
		If Y = 8 And T = 12 Then
			GSV86 = 0.65
		End If
		If Y = 9 And T = 12 Then
			GSV86 = 0.73
		End If
		If Y = 10 And T = 12 Then
			GSV86 = 0.9
		End If
		If Y = 11 And T = 12 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 13 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 13 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 13 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 13 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 13 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 13 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 13 Then
			GSV86 = 0.56
		End If
		If Y = 8 And T = 13 Then
			GSV86 = 0.62
		End If
		If Y = 9 And T = 13 Then
			GSV86 = 0.68
		End If
		If Y = 10 And T = 13 Then
			GSV86 = 0.74
		End If
		If Y = 11 And T = 13 Then
			GSV86 = 0.9
		End If
		If Y = 12 And T = 13 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 14 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 14 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 14 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 14 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 14 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 14 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 14 Then
			GSV86 = 0.55
		End If
		If Y = 8 And T = 14 Then
			GSV86 = 0.6
		End If
		If Y = 9 And T = 14 Then
			GSV86 = 0.65
		End If
		If Y = 10 And T = 14 Then
			GSV86 = 0.7
		End If
		If Y = 11 And T = 14 Then
			GSV86 = 0.75
		End If
		If Y = 12 And T = 14 Then
			GSV86 = 0.9
		End If
		If Y = 13 And T = 14 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 15 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 15 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 15 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 15 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 15 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 15 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 15 Then
			GSV86 = 0.54
		End If
		If Y = 8 And T = 15 Then
			GSV86 = 0.59
		End If
		' Worked case: T = 15 and Y = 9. Y differs from T, so it is not shifted. No block before
		' this one matches, so this block sets 0.63, and no later block matches either.
		If Y = 9 And T = 15 Then
			GSV86 = 0.63
		End If
		If Y = 10 And T = 15 Then
			GSV86 = 0.67
		End If
		If Y = 11 And T = 15 Then
			GSV86 = 0.71
		End If
		If Y = 12 And T = 15 Then
			GSV86 = 0.76
		End If
		If Y = 13 And T = 15 Then
			GSV86 = 0.9
		End If
		If Y = 14 And T = 15 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 16 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 16 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 16 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 16 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 16 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 16 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 16 Then
			GSV86 = 0.54
		End If
		If Y = 8 And T = 16 Then
			GSV86 = 0.58
		End If
		If Y = 9 And T = 16 Then
			GSV86 = 0.61
		End If
		If Y = 10 And T = 16 Then
			GSV86 = 0.65
		End If
		If Y = 11 And T = 16 Then
			GSV86 = 0.69
		End If
		If Y = 12 And T = 16 Then
			GSV86 = 0.73
		End If
		' From T = 15 onward, the last middle entry at Y = T-3 sits between 0.76 and 0.78 before
		' the jump to 0.9. Here T = 16 with Y = 13 gives 0.76.
		If Y = 13 And T = 16 Then
			GSV86 = 0.76
		End If
		If Y = 14 And T = 16 Then
			GSV86 = 0.9
		End If
		If Y = 15 And T = 16 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 17 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 17 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 17 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 17 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 17 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 17 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 17 Then
			GSV86 = 0.54
		End If
		If Y = 8 And T = 17 Then
			GSV86 = 0.57
		End If
		If Y = 9 And T = 17 Then
			GSV86 = 0.6
		End If
		If Y = 10 And T = 17 Then
			GSV86 = 0.63
		End If
		If Y = 11 And T = 17 Then
			GSV86 = 0.67
		End If
		If Y = 12 And T = 17 Then
			GSV86 = 0.7
		End If
		If Y = 13 And T = 17 Then
			GSV86 = 0.73
		End If
		If Y = 14 And T = 17 Then
			GSV86 = 0.77
		End If
		If Y = 15 And T = 17 Then
			GSV86 = 0.9
		End If
		If Y = 16 And T = 17 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 18 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 18 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 18 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 18 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 18 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 18 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 18 Then
			GSV86 = 0.53
		End If
		If Y = 8 And T = 18 Then
			GSV86 = 0.56
		End If
		If Y = 9 And T = 18 Then
			GSV86 = 0.59
		End If
		If Y = 10 And T = 18 Then
			GSV86 = 0.62
		End If
		If Y = 11 And T = 18 Then
			GSV86 = 0.65
		End If
		If Y = 12 And T = 18 Then
			GSV86 = 0.68
		End If
		If Y = 13 And T = 18 Then
			GSV86 = 0.71
		End If
		If Y = 14 And T = 18 Then
			GSV86 = 0.74
		End If
		If Y = 15 And T = 18 Then
			GSV86 = 0.77
		End If
		If Y = 16 And T = 18 Then
			GSV86 = 0.9
		End If
		If Y = 17 And T = 18 Then
			GSV86 = 0.9
		End If
		' The T = 19 row has an 11-position middle span, Y = 7 through 17. A new row for another T
		' would need blocks for each Y from 1 to T-1 to keep the same coverage.
		If Y = 1 And T = 19 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 19 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 19 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 19 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 19 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 19 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 19 Then
			GSV86 = 0.53
		End If
		If Y = 8 And T = 19 Then
			GSV86 = 0.55
		End If
		If Y = 9 And T = 19 Then
			GSV86 = 0.58
		End If
		If Y = 10 And T = 19 Then
			GSV86 = 0.61
		End If
		If Y = 11 And T = 19 Then
			GSV86 = 0.64
		End If
		If Y = 12 And T = 19 Then
			GSV86 = 0.66
		End If
		If Y = 13 And T = 19 Then
			GSV86 = 0.69
		End If
		If Y = 14 And T = 19 Then
			GSV86 = 0.72
		End If
		If Y = 15 And T = 19 Then
			GSV86 = 0.75
		End If
		If Y = 16 And T = 19 Then
			GSV86 = 0.77
		End If
		If Y = 17 And T = 19 Then
			GSV86 = 0.9
		End If
		If Y = 18 And T = 19 Then
			GSV86 = 0.9
		End If
		' Worked case for T = 20: Y = 10 matches the block that sets 0.6. Y = 20 is first shifted
		' to 19 and returns 0.9 from this row's tail.
		If Y = 1 And T = 20 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 20 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 20 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 20 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 20 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 20 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 20 Then
			GSV86 = 0.53
		End If
		If Y = 8 And T = 20 Then
			GSV86 = 0.55
		End If
		If Y = 9 And T = 20 Then
			GSV86 = 0.58
		End If
		If Y = 10 And T = 20 Then
			GSV86 = 0.6
		End If
		If Y = 11 And T = 20 Then
			GSV86 = 0.63
		End If
		If Y = 12 And T = 20 Then
			GSV86 = 0.65
		End If
		If Y = 13 And T = 20 Then
			GSV86 = 0.68
		End If
		If Y = 14 And T = 20 Then
			GSV86 = 0.7
		End If
		If Y = 15 And T = 20 Then
			GSV86 = 0.73
		End If
		If Y = 16 And T = 20 Then
			GSV86 = 0.75
		End If
		If Y = 17 And T = 20 Then
			GSV86 = 0.78
		End If
		If Y = 18 And T = 20 Then
			GSV86 = 0.9
		End If
		If Y = 19 And T = 20 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 21 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 21 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 21 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 21 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 21 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 21 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 21 Then
			GSV86 = 0.52
		End If
		If Y = 8 And T = 21 Then
			GSV86 = 0.55
		End If
		If Y = 9 And T = 21 Then
			GSV86 = 0.57
		End If
		If Y = 10 And T = 21 Then
			GSV86 = 0.59
		End If
		If Y = 11 And T = 21 Then
			GSV86 = 0.62
		End If
		If Y = 12 And T = 21 Then
			GSV86 = 0.64
		End If
		If Y = 13 And T = 21 Then
			GSV86 = 0.66
		End If
		If Y = 14 And T = 21 Then
			GSV86 = 0.68
		End If
		If Y = 15 And T = 21 Then
			GSV86 = 0.71
		End If
		If Y = 16 And T = 21 Then
			GSV86 = 0.73
		End If
		If Y = 17 And T = 21 Then
			GSV86 = 0.75
		End If
		If Y = 18 And T = 21 Then
			GSV86 = 0.78
		End If
		If Y = 19 And T = 21 Then
			GSV86 = 0.9
		End If
		If Y = 20 And T = 21 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 22 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 22 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 22 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 22 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 22 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 22 Then
			GSV86 = 0.5
		End If
		' From T = 21 on, the first middle entry, Y = 7, is 0.52, just above the 0.5 plateau. The
		' values then rise in steps of about 0.02 to 0.03 up to Y = T-3.
		If Y = 7 And T = 22 Then
			GSV86 = 0.52
		End If
		If Y = 8 And T = 22 Then
			GSV86 = 0.54
		End If
		If Y = 9 And T = 22 Then
			GSV86 = 0.56
		End If
		If Y = 10 And T = 22 Then
			GSV86 = 0.59
		End If
		If Y = 11 And T = 22 Then
			GSV86 = 0.61
		End If
		If Y = 12 And T = 22 Then
			GSV86 = 0.63
		End If
		If Y = 13 And T = 22 Then
			GSV86 = 0.65
		End If
		If Y = 14 And T = 22 Then
			GSV86 = 0.67
		End If
		If Y = 15 And T = 22 Then
			GSV86 = 0.69
		End If
		If Y = 16 And T = 22 Then
			GSV86 = 0.71
		End If
		If Y = 17 And T = 22 Then
			GSV86 = 0.74
		End If
		If Y = 18 And T = 22 Then
			GSV86 = 0.76
		End If
		If Y = 19 And T = 22 Then
			GSV86 = 0.78
		End If
		If Y = 20 And T = 22 Then
			GSV86 = 0.9
		End If
		If Y = 21 And T = 22 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 23 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 23 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 23 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 23 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 23 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 23 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 23 Then
			GSV86 = 0.52
		End If
		If Y = 8 And T = 23 Then
			GSV86 = 0.54
		End If
		If Y = 9 And T = 23 Then
			GSV86 = 0.56
		End If
		If Y = 10 And T = 23 Then
			GSV86 = 0.58
		End If
		If Y = 11 And T = 23 Then
			GSV86 = 0.6
		End If
		If Y = 12 And T = 23 Then
			GSV86 = 0.62
		End If
		If Y = 13 And T = 23 Then
			GSV86 = 0.64
		End If
		If Y = 14 And T = 23 Then
			GSV86 = 0.66
		End If
		If Y = 15 And T = 23 Then
			GSV86 = 0.68
		End If
		If Y = 16 And T = 23 Then
			GSV86 = 0.7
		End If
		If Y = 17 And T = 23 Then
			GSV86 = 0.72
		End If
		If Y = 18 And T = 23 Then
			GSV86 = 0.74
		End If
		If Y = 19 And T = 23 Then
			GSV86 = 0.76
		End If
		If Y = 20 And T = 23 Then
			GSV86 = 0.78
		End If
		If Y = 21 And T = 23 Then
			GSV86 = 0.9
		End If
		If Y = 22 And T = 23 Then
			GSV86 = 0.9
		End If
		If Y = 1 And T = 24 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 24 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 24 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 24 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 24 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 24 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 24 Then
			GSV86 = 0.52
		End If
		If Y = 8 And T = 24 Then
			GSV86 = 0.54
		End If
		If Y = 9 And T = 24 Then
			GSV86 = 0.56
		End If
		If Y = 10 And T = 24 Then
			GSV86 = 0.58
		End If
		' The values are rounded to two decimals, so steps within a row are uneven. For example, Y
		' = 10 gives 0.58 and Y = 11 gives 0.59, while most neighbouring entries in this row
		' differ by 0.02.
		If Y = 11 And T = 24 Then
			GSV86 = 0.59
		End If
		If Y = 12 And T = 24 Then
			GSV86 = 0.61
		End If
		If Y = 13 And T = 24 Then
			GSV86 = 0.63
		End If
		If Y = 14 And T = 24 Then
			GSV86 = 0.65
		End If
		If Y = 15 And T = 24 Then
			GSV86 = 0.67
		End If
		If Y = 16 And T = 24 Then
			GSV86 = 0.69
		End If
		If Y = 17 And T = 24 Then
			GSV86 = 0.71
		End If
		If Y = 18 And T = 24 Then
			GSV86 = 0.73
		End If
		If Y = 19 And T = 24 Then
			GSV86 = 0.74
		End If
		If Y = 20 And T = 24 Then
			GSV86 = 0.76
		End If
		If Y = 21 And T = 24 Then
			GSV86 = 0.78
		End If
		If Y = 22 And T = 24 Then
			GSV86 = 0.9
		End If
		If Y = 23 And T = 24 Then
			GSV86 = 0.9
		End If
		' T = 25 is the largest row in the table. T of 26 or more finds no block and returns 0 for
		' any Y, including Y equal to T after the shift.
		If Y = 1 And T = 25 Then
			GSV86 = 0
		End If
		If Y = 2 And T = 25 Then
			GSV86 = 0.35
		End If
		If Y = 3 And T = 25 Then
			GSV86 = 0.5
		End If
		If Y = 4 And T = 25 Then
			GSV86 = 0.5
		End If
		If Y = 5 And T = 25 Then
			GSV86 = 0.5
		End If
		If Y = 6 And T = 25 Then
			GSV86 = 0.5
		End If
		If Y = 7 And T = 25 Then
			GSV86 = 0.52
		End If
		If Y = 8 And T = 25 Then
			GSV86 = 0.54
		End If
		If Y = 9 And T = 25 Then
			GSV86 = 0.55
		End If
		If Y = 10 And T = 25 Then
			GSV86 = 0.57
		End If
		If Y = 11 And T = 25 Then
			GSV86 = 0.59
		End If
		If Y = 12 And T = 25 Then
			GSV86 = 0.61
		End If
		If Y = 13 And T = 25 Then
			GSV86 = 0.62
		End If
		If Y = 14 And T = 25 Then
			GSV86 = 0.64
		End If
		If Y = 15 And T = 25 Then
			GSV86 = 0.66
		End If
		If Y = 16 And T = 25 Then
			GSV86 = 0.68
		End If
		If Y = 17 And T = 25 Then
			GSV86 = 0.69
		End If
		If Y = 18 And T = 25 Then
			GSV86 = 0.71
		End If
		If Y = 19 And T = 25 Then
			GSV86 = 0.73
		End If
		If Y = 20 And T = 25 Then
			GSV86 = 0.75
		End If
		If Y = 21 And T = 25 Then
			GSV86 = 0.76
		End If
		If Y = 22 And T = 25 Then
			GSV86 = 0.78
		End If
		' Y = 23 and 24 are T-2 and T-1 for this row. Y = 25 also lands on the 24 entry through
		' the shift at the top, so it too returns 0.9.
		If Y = 23 And T = 25 Then
			GSV86 = 0.9
		End If
		If Y = 24 And T = 25 Then
			GSV86 = 0.9
		End If
		'==================================
		GSV861 = GSV86
	End Function
End Class
