' Looks up a fixed rate from a two-key table. The first argument is placed into one of seven
' inclusive bands (18–25, 26–30, 31–35, 36–40, 41–45, 46–50, 51–55), and the second must equal a
' whole number from 5 to 25. The table is written as a flat run of If statements with no shared
' state, so each call stands alone and needs no setup. Any pair outside those bands or that range
' fails every test and yields 0.
Imports System.Data.SQLite
Imports System.Net.Http
Imports System.Drawing.Image
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports System.Management

Partial Module m
    ''' <summary>
    ''' There is no As clause, so the function returns Object wrapping the Double held in R, not a
    ''' typed Double.
    ''' </summary>
    Public Function PWB832(ByVal A As Integer, ByVal T As Integer)
        ' R starts at 0 and is overwritten only by a matching row, so 0 marks an unlisted pair. No
        ' row stores 0, so a 0 result never means a real rate.
        Dim R As Double = 0
        ' All 147 tests run on every call, because And does not short-circuit and nothing returns
        ' early. The bands are disjoint and each group tests one value of T, so at most one line
        ' can match, and line order inside a group never changes the result. For example, A=43
        ' with T=12 matches only the 41–45 line of the T=12 group and returns 4.25.
        If A >= 41 And A <= 45 And T = 10 Then R = 3.6
        ' Literals such as 1.85 are stored as binary Doubles, so results are close approximations
        ' of the written decimals.
        If A >= 18 And A <= 25 And T = 10 Then R = 1.85
        If A >= 51 And A <= 55 And T = 10 Then R = 7.6
        If A >= 46 And A <= 50 And T = 10 Then R = 5.2
        If A >= 36 And A <= 40 And T = 10 Then R = 2.65
        If A >= 26 And A <= 30 And T = 10 Then R = 1.9
        If A >= 31 And A <= 35 And T = 10 Then R = 2.15

        ' Rows are grouped by T, seven per value, with the bands in no fixed order. A band that
        ' overlapped another would let whichever line comes later win, since each match overwrites
        ' R.
        If A >= 51 And A <= 55 And T = 11 Then R = 8.45
        If A >= 36 And A <= 40 And T = 11 Then R = 2.85
        If A >= 26 And A <= 30 And T = 11 Then R = 2.0
        If A >= 31 And A <= 35 And T = 11 Then R = 2.3
        If A >= 46 And A <= 50 And T = 11 Then R = 5.75
        If A >= 18 And A <= 25 And T = 11 Then R = 1.9
        If A >= 41 And A <= 45 And T = 11 Then R = 3.9

        If A >= 36 And A <= 40 And T = 12 Then R = 3.05
        If A >= 41 And A <= 45 And T = 12 Then R = 4.25
        If A >= 46 And A <= 50 And T = 12 Then R = 6.3
        If A >= 31 And A <= 35 And T = 12 Then R = 2.4
        If A >= 26 And A <= 30 And T = 12 Then R = 2.05
        If A >= 18 And A <= 25 And T = 12 Then R = 1.95
        If A >= 51 And A <= 55 And T = 12 Then R = 9.3

        If A >= 41 And A <= 45 And T = 13 Then R = 4.6
        If A >= 18 And A <= 25 And T = 13 Then R = 2.05
        If A >= 46 And A <= 50 And T = 13 Then R = 6.85
        If A >= 31 And A <= 35 And T = 13 Then R = 2.55
        If A >= 26 And A <= 30 And T = 13 Then R = 2.15
        If A >= 36 And A <= 40 And T = 13 Then R = 3.3
        If A >= 51 And A <= 55 And T = 13 Then R = 10.2

        If A >= 51 And A <= 55 And T = 14 Then R = 11.15
        If A >= 46 And A <= 50 And T = 14 Then R = 7.45
        If A >= 31 And A <= 35 And T = 14 Then R = 2.65
        If A >= 18 And A <= 25 And T = 14 Then R = 2.1
        If A >= 26 And A <= 30 And T = 14 Then R = 2.25
        If A >= 36 And A <= 40 And T = 14 Then R = 3.5
        If A >= 41 And A <= 45 And T = 14 Then R = 5

        If A >= 26 And A <= 30 And T = 15 Then R = 2.35
        If A >= 31 And A <= 35 And T = 15 Then R = 2.85
        If A >= 18 And A <= 25 And T = 15 Then R = 2.2
        If A >= 41 And A <= 45 And T = 15 Then R = 5.45
        If A >= 36 And A <= 40 And T = 15 Then R = 3.8
        If A >= 51 And A <= 55 And T = 15 Then R = 12.35
        If A >= 46 And A <= 50 And T = 15 Then R = 8.2

        ' 3! is a Single literal. 3 is exact in Single, so after widening R holds exactly 3.0, the
        ' same as writing 3.
        If A >= 31 And A <= 35 And T = 16 Then R = 3!
        If A >= 18 And A <= 25 And T = 16 Then R = 2.25
        If A >= 51 And A <= 55 And T = 16 Then R = 13.4
        If A >= 26 And A <= 30 And T = 16 Then R = 2.45
        If A >= 36 And A <= 40 And T = 16 Then R = 4.05
        If A >= 41 And A <= 45 And T = 16 Then R = 5.85
        If A >= 46 And A <= 50 And T = 16 Then R = 8.8

        If A >= 18 And A <= 25 And T = 17 Then R = 2.35
        If A >= 51 And A <= 55 And T = 17 Then R = 14.45
        If A >= 26 And A <= 30 And T = 17 Then R = 2.55
        If A >= 31 And A <= 35 And T = 17 Then R = 3.15
        If A >= 36 And A <= 40 And T = 17 Then R = 4.3
        If A >= 46 And A <= 50 And T = 17 Then R = 9.5
        If A >= 41 And A <= 45 And T = 17 Then R = 6.25

        If A >= 41 And A <= 45 And T = 18 Then R = 6.7
        If A >= 51 And A <= 55 And T = 18 Then R = 15.6
        If A >= 26 And A <= 30 And T = 18 Then R = 2.65
        If A >= 18 And A <= 25 And T = 18 Then R = 2.4
        If A >= 31 And A <= 35 And T = 18 Then R = 3.35
        If A >= 46 And A <= 50 And T = 18 Then R = 10.2
        If A >= 36 And A <= 40 And T = 18 Then R = 4.6

        If A >= 18 And A <= 25 And T = 19 Then R = 2.45
        If A >= 51 And A <= 55 And T = 19 Then R = 16.8
        If A >= 26 And A <= 30 And T = 19 Then R = 2.75
        If A >= 41 And A <= 45 And T = 19 Then R = 7.15
        If A >= 31 And A <= 35 And T = 19 Then R = 3.5
        If A >= 46 And A <= 50 And T = 19 Then R = 10.9
        If A >= 36 And A <= 40 And T = 19 Then R = 4.85

        If A >= 51 And A <= 55 And T = 20 Then R = 18
        If A >= 36 And A <= 40 And T = 20 Then R = 5.15
        If A >= 31 And A <= 35 And T = 20 Then R = 3.7
        If A >= 18 And A <= 25 And T = 20 Then R = 2.55
        If A >= 26 And A <= 30 And T = 20 Then R = 2.9
        If A >= 46 And A <= 50 And T = 20 Then R = 11.65
        If A >= 41 And A <= 45 And T = 20 Then R = 7.6

        If A >= 26 And A <= 30 And T = 21 Then R = 3.0
        If A >= 31 And A <= 35 And T = 21 Then R = 3.85
        If A >= 46 And A <= 50 And T = 21 Then R = 12.4
        If A >= 51 And A <= 55 And T = 21 Then R = 19.3
        If A >= 18 And A <= 25 And T = 21 Then R = 2.6
        If A >= 36 And A <= 40 And T = 21 Then R = 5.45
        If A >= 41 And A <= 45 And T = 21 Then R = 8.1

        If A >= 41 And A <= 45 And T = 22 Then R = 8.6
        If A >= 18 And A <= 25 And T = 22 Then R = 2.7
        If A >= 26 And A <= 30 And T = 22 Then R = 3.1
        If A >= 51 And A <= 55 And T = 22 Then R = 20.6
        If A >= 46 And A <= 50 And T = 22 Then R = 13.2
        If A >= 36 And A <= 40 And T = 22 Then R = 5.75
        If A >= 31 And A <= 35 And T = 22 Then R = 4.05

        If A >= 26 And A <= 30 And T = 23 Then R = 3.25
        If A >= 31 And A <= 35 And T = 23 Then R = 4.25
        If A >= 18 And A <= 25 And T = 23 Then R = 2.8
        If A >= 41 And A <= 45 And T = 23 Then R = 9.1
        If A >= 36 And A <= 40 And T = 23 Then R = 6.1
        If A >= 51 And A <= 55 And T = 23 Then R = 21.95
        If A >= 46 And A <= 50 And T = 23 Then R = 14.05

        If A >= 18 And A <= 25 And T = 24 Then R = 2.85
        If A >= 41 And A <= 45 And T = 24 Then R = 9.65
        If A >= 51 And A <= 55 And T = 24 Then R = 23.35
        If A >= 26 And A <= 30 And T = 24 Then R = 3.4
        If A >= 36 And A <= 40 And T = 24 Then R = 6.45
        If A >= 31 And A <= 35 And T = 24 Then R = 4.5
        If A >= 46 And A <= 50 And T = 24 Then R = 14.9

        If A >= 46 And A <= 50 And T = 25 Then R = 15.8
        If A >= 26 And A <= 30 And T = 25 Then R = 3.5
        If A >= 41 And A <= 45 And T = 25 Then R = 10.2
        If A >= 31 And A <= 35 And T = 25 Then R = 4.7
        ' Band edges are inclusive on both ends. At T=25, A=25 falls in 18–25 and gets 2.95, while
        ' A=26 falls in 26–30 and gets 3.5.
        If A >= 18 And A <= 25 And T = 25 Then R = 2.95
        If A >= 51 And A <= 55 And T = 25 Then R = 24.75
        If A >= 36 And A <= 40 And T = 25 Then R = 6.8


        ' The groups for 5 through 9 come after those for 10 through 25. Because only one line can
        ' match, a group's position has no effect on the result.
        If A >= 26 And A <= 30 And T = 5 Then R = 1.45
        If A >= 46 And A <= 50 And T = 5 Then R = 2.7
        If A >= 41 And A <= 45 And T = 5 Then R = 2.05
        ' At T=5 the 18–25 and 26–30 bands share 1.45, so moving from A=25 to A=26 does not change
        ' the result here. At T=6 the same move goes from 1.5 to 1.55.
        If A >= 18 And A <= 25 And T = 5 Then R = 1.45
        If A >= 36 And A <= 40 And T = 5 Then R = 1.75
        If A >= 51 And A <= 55 And T = 5 Then R = 3.65
        If A >= 31 And A <= 35 And T = 5 Then R = 1.55

        If A >= 18 And A <= 25 And T = 6 Then R = 1.5
        If A >= 46 And A <= 50 And T = 6 Then R = 3.1
        If A >= 51 And A <= 55 And T = 6 Then R = 4.35
        If A >= 36 And A <= 40 And T = 6 Then R = 1.9
        If A >= 26 And A <= 30 And T = 6 Then R = 1.55
        If A >= 31 And A <= 35 And T = 6 Then R = 1.65
        If A >= 41 And A <= 45 And T = 6 Then R = 2.3

        If A >= 36 And A <= 40 And T = 7 Then R = 2.05
        If A >= 26 And A <= 30 And T = 7 Then R = 1.6
        If A >= 46 And A <= 50 And T = 7 Then R = 3.55
        If A >= 18 And A <= 25 And T = 7 Then R = 1.6
        If A >= 41 And A <= 45 And T = 7 Then R = 2.55
        If A >= 51 And A <= 55 And T = 7 Then R = 5.05
        If A >= 31 And A <= 35 And T = 7 Then R = 1.75

        If A >= 18 And A <= 25 And T = 8 Then R = 1.65
        If A >= 26 And A <= 30 And T = 8 Then R = 1.7
        If A >= 51 And A <= 55 And T = 8 Then R = 5.75
        If A >= 31 And A <= 35 And T = 8 Then R = 1.85
        If A >= 36 And A <= 40 And T = 8 Then R = 2.2
        If A >= 41 And A <= 45 And T = 8 Then R = 2.85
        If A >= 46 And A <= 50 And T = 8 Then R = 4.05

        If A >= 26 And A <= 30 And T = 9 Then R = 1.75
        If A >= 51 And A <= 55 And T = 9 Then R = 6.5
        If A >= 46 And A <= 50 And T = 9 Then R = 4.5
        If A >= 36 And A <= 40 And T = 9 Then R = 2.4
        If A >= 18 And A <= 25 And T = 9 Then R = 1.7
        If A >= 41 And A <= 45 And T = 9 Then R = 3.15
        ' Within a band, values rise with T. The 18–25 band runs from 1.45 at T=5 to 2.95 at T=25,
        ' and the 51–55 band from 3.65 to 24.75.
        If A >= 31 And A <= 35 And T = 9 Then R = 1.95
        ' Inputs such as A=17, A=56, T=4 or T=26 match no line and reach this point with R still
        ' 0.
        Return R
    End Function
End Module
