Imports System.Data.SQLite
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports PdfSharp

Partial Public Class AgeExtra

    ''' <summary>
    ''' Returns the extra premium rate for entry age A and policy term T, looked up in a fixed grid
    ''' of terms 13 to 25 and ages from 18 upward. There is no As clause, so the return type is
    ''' Object: callers get a boxed Double and must convert it themselves. Every If below runs on
    ''' each call, with no early exit. No two conditions test the same A and T, so at most one
    ''' assignment fires and the order of the blocks has no effect. If a duplicate pair were added,
    ''' the one written later would win, because the last matching assignment is what gets returned.
    ''' </summary>
    Public Shared Function AE833(ByVal A As Integer, ByVal T As Integer)
        ' Any pair missing from the grid keeps this 1.5. The lookup does not clamp to the nearest
        ' age or term and does not interpolate. This default covers ages under 18, terms under 13
        ' or over 25, zero or negative inputs, and ages past the last row of a term's block. For
        ' example, A = 30, T = 26 gives 1.5, while A = 30, T = 25 gives 1.2.
        Dim DVALu As Double = 1.5
        ' Term 13 covers ages 18 to 50, so its highest age plus term is 63. Each condition uses
        ' And, which evaluates both comparisons rather than short-circuiting; on plain Integer
        ' tests this only costs an extra compare. Within every term block the rate stays level or
        ' rises as age rises, and never falls. For example, term 13 runs from 0.4 at age 18 to 2.9
        ' at age 50.
        If A = 18 And T = 13 Then
            ' Ages 18 to 21 share 0.4 under term 13. It is the smallest rate in the grid, and only
            ' one other pair, A = 18 with T = 14, returns it, so a result of 0.4 comes from one of
            ' those five pairs.
            DVALu = 0.4
        End If
        ' The grid holds 374 pairs: 33 for each of terms 13, 14 and 15, then one fewer per term,
        ' down to 23 for term 25. Every If is tested and And evaluates both sides, so each call
        ' makes 748 integer comparisons, whatever A and T are.
        If A = 19 And T = 13 Then
            DVALu = 0.4
        End If
        ' The function is Shared and reads and writes only its local DVALu. It needs no instance
        ' and keeps no state between calls. The same A and T give the same result in any call
        ' order, including from concurrent threads.
        If A = 20 And T = 13 Then
            DVALu = 0.4
        End If
        If A = 21 And T = 13 Then
            DVALu = 0.4
        End If
        If A = 22 And T = 13 Then
            ' Every rate here is a multiple of 0.05, and the rates at two consecutive ages are
            ' either equal or at least 0.05 apart. At age 22, term 13 moves from 0.4 to 0.45 and
            ' holds that value through age 27.
            DVALu = 0.45
        End If
        If A = 23 And T = 13 Then
            ' Literals such as 0.45 and 0.55 have no exact binary Double form. The returned value
            ' equals the same literal written elsewhere, but a decimal reached by arithmetic can
            ' differ in its last bits, so an = comparison against it may not match.
            DVALu = 0.45
        End If
        If A = 24 And T = 13 Then
            DVALu = 0.45
        End If
        If A = 25 And T = 13 Then
            DVALu = 0.45
        End If
        If A = 26 And T = 13 Then
            DVALu = 0.45
        End If
        If A = 27 And T = 13 Then
            DVALu = 0.45
        End If
        If A = 28 And T = 13 Then
            DVALu = 0.5
        End If
        If A = 29 And T = 13 Then
            DVALu = 0.5
        End If
        ' A and T are Integer, so a fractional value converted on the way in is rounded first
        ' using VB's round-half-to-even rule. For example, 29.5 arrives as 30 and looks up 0.55
        ' here, and 30.5 also arrives as 30.
        If A = 30 And T = 13 Then
            DVALu = 0.55
        End If
        If A = 31 And T = 13 Then
            DVALu = 0.55
        End If
        If A = 32 And T = 13 Then
            DVALu = 0.6
        End If
        If A = 33 And T = 13 Then
            DVALu = 0.6
        End If
        If A = 34 And T = 13 Then
            DVALu = 0.65
        End If
        If A = 35 And T = 13 Then
            DVALu = 0.7
        End If
        If A = 36 And T = 13 Then
            DVALu = 0.75
        End If
        If A = 37 And T = 13 Then
            DVALu = 0.85
        End If
        If A = 38 And T = 13 Then
            DVALu = 0.9
        End If
        If A = 39 And T = 13 Then
            ' Term 13 first reaches 1.0 at age 39. In every block, the first age with a rate of
            ' 1.0 satisfies A + T = 52: 39 + 13 here, 38 + 14 in the next block, and so on down to
            ' 27 + 25. In each block, the rate just before that age is below 1.0.
            DVALu = 1.0
        End If
        If A = 40 And T = 13 Then
            DVALu = 1.1
        End If
        If A = 41 And T = 13 Then
            DVALu = 1.2
        End If
        If A = 42 And T = 13 Then
            ' Term 13 rises by 0.1 a year from age 38 to 41. From age 42 the yearly steps run
            ' between 0.1 and 0.25, ending with 2.65 at age 49 and 2.9 at age 50.
            DVALu = 1.35
        End If
        If A = 43 And T = 13 Then
            DVALu = 1.45
        End If
        If A = 44 And T = 13 Then
            DVALu = 1.65
        End If
        If A = 45 And T = 13 Then
            DVALu = 1.8
        End If
        If A = 46 And T = 13 Then
            DVALu = 2.0
        End If
        If A = 47 And T = 13 Then
            DVALu = 2.2
        End If
        If A = 48 And T = 13 Then
            DVALu = 2.4
        End If
        If A = 49 And T = 13 Then
            DVALu = 2.65
        End If
        If A = 50 And T = 13 Then
            ' Age 50 is the last row for term 13. A = 51 with T = 13 matches nothing and returns
            ' the 1.5 default, which is lower than the 2.9 given one year earlier.
            DVALu = 2.9
        End If

        ' Term 14 also stops at age 50, giving a highest age plus term of 64. Ages 18 to 50 are
        ' all present, so for this term only ages outside that span get the default.
        If A = 18 And T = 14 Then
            ' Term 14 starts at the same 0.4 as term 13 but leaves it sooner, moving to 0.45 at
            ' age 19 rather than at age 22.
            DVALu = 0.4
        End If
        If A = 19 And T = 14 Then
            DVALu = 0.45
        End If
        If A = 20 And T = 14 Then
            DVALu = 0.45
        End If
        If A = 21 And T = 14 Then
            DVALu = 0.45
        End If
        If A = 22 And T = 14 Then
            DVALu = 0.45
        End If
        If A = 23 And T = 14 Then
            DVALu = 0.45
        End If
        If A = 24 And T = 14 Then
            DVALu = 0.45
        End If
        If A = 25 And T = 14 Then
            ' Term 14 holds 0.5 from age 25 to 28, while term 13 reaches 0.5 only at age 28. At
            ' age 25, for example, term 13 gives 0.45 and term 14 gives 0.5.
            DVALu = 0.5
        End If
        If A = 26 And T = 14 Then
            DVALu = 0.5
        End If
        If A = 27 And T = 14 Then
            DVALu = 0.5
        End If
        If A = 28 And T = 14 Then
            DVALu = 0.5
        End If
        If A = 29 And T = 14 Then
            DVALu = 0.55
        End If
        If A = 30 And T = 14 Then
            DVALu = 0.55
        End If
        If A = 31 And T = 14 Then
            DVALu = 0.6
        End If
        If A = 32 And T = 14 Then
            DVALu = 0.65
        End If
        If A = 33 And T = 14 Then
            DVALu = 0.65
        End If
        If A = 34 And T = 14 Then
            DVALu = 0.7
        End If
        If A = 35 And T = 14 Then
            DVALu = 0.75
        End If
        If A = 36 And T = 14 Then
            DVALu = 0.85
        End If
        If A = 37 And T = 14 Then
            DVALu = 0.9
        End If
        If A = 38 And T = 14 Then
            ' Here 38 + 14 = 52, the same age-plus-term point at which term 13 reached 1.0. From
            ' here the term 14 rate climbs by 0.1 or more each year.
            DVALu = 1.0
        End If
        If A = 39 And T = 14 Then
            DVALu = 1.1
        End If
        If A = 40 And T = 14 Then
            DVALu = 1.2
        End If
        If A = 41 And T = 14 Then
            DVALu = 1.3
        End If
        If A = 42 And T = 14 Then
            DVALu = 1.45
        End If
        If A = 43 And T = 14 Then
            DVALu = 1.6
        End If
        If A = 44 And T = 14 Then
            DVALu = 1.75
        End If
        If A = 45 And T = 14 Then
            DVALu = 1.95
        End If
        If A = 46 And T = 14 Then
            DVALu = 2.15
        End If
        If A = 47 And T = 14 Then
            DVALu = 2.35
        End If
        If A = 48 And T = 14 Then
            DVALu = 2.6
        End If
        If A = 49 And T = 14 Then
            DVALu = 2.85
        End If
        If A = 50 And T = 14 Then
            ' For A = 50 the grid gives 2.9, 3.1 and 3.35 for terms 13, 14 and 15. Terms 16 and up
            ' have no entry for age 50 and return 1.5.
            DVALu = 3.1
        End If

        ' From term 15 onward, each block ends where age plus term reaches 65. Term 15 runs to age
        ' 50 (50 + 15 = 65), and its top rate of 3.35 is the largest value in the grid. Every
        ' covered pair from here on satisfies A >= 18 and A + T <= 65.
        If A = 18 And T = 15 Then
            ' Term 15 holds 0.45 for ages 18 to 21. That is the same four-age run as term 13's
            ' 0.4, set one 0.05 step higher.
            DVALu = 0.45
        End If
        If A = 19 And T = 15 Then
            DVALu = 0.45
        End If
        If A = 20 And T = 15 Then
            DVALu = 0.45
        End If
        If A = 21 And T = 15 Then
            DVALu = 0.45
        End If
        If A = 22 And T = 15 Then
            DVALu = 0.5
        End If
        If A = 23 And T = 15 Then
            DVALu = 0.5
        End If
        If A = 24 And T = 15 Then
            DVALu = 0.5
        End If
        If A = 25 And T = 15 Then
            DVALu = 0.5
        End If
        If A = 26 And T = 15 Then
            DVALu = 0.55
        End If
        If A = 27 And T = 15 Then
            DVALu = 0.55
        End If
        If A = 28 And T = 15 Then
            DVALu = 0.55
        End If
        If A = 29 And T = 15 Then
            DVALu = 0.6
        End If
        If A = 30 And T = 15 Then
            DVALu = 0.6
        End If
        If A = 31 And T = 15 Then
            DVALu = 0.65
        End If
        If A = 32 And T = 15 Then
            DVALu = 0.7
        End If
        If A = 33 And T = 15 Then
            DVALu = 0.75
        End If
        If A = 34 And T = 15 Then
            DVALu = 0.8
        End If
        If A = 35 And T = 15 Then
            DVALu = 0.85
        End If
        If A = 36 And T = 15 Then
            DVALu = 0.9
        End If
        If A = 37 And T = 15 Then
            ' Term 15 reaches 1.0 at age 37, because 37 + 15 = 52. From there each year adds 0.1,
            ' up to 1.3 at age 40.
            DVALu = 1.0
        End If
        If A = 38 And T = 15 Then
            DVALu = 1.1
        End If
        If A = 39 And T = 15 Then
            DVALu = 1.2
        End If
        If A = 40 And T = 15 Then
            DVALu = 1.3
        End If
        If A = 41 And T = 15 Then
            DVALu = 1.45
        End If
        If A = 42 And T = 15 Then
            DVALu = 1.55
        End If
        If A = 43 And T = 15 Then
            DVALu = 1.75
        End If
        If A = 44 And T = 15 Then
            DVALu = 1.9
        End If
        If A = 45 And T = 15 Then
            DVALu = 2.1
        End If
        If A = 46 And T = 15 Then
            DVALu = 2.3
        End If
        If A = 47 And T = 15 Then
            DVALu = 2.55
        End If
        If A = 48 And T = 15 Then
            DVALu = 2.8
        End If
        If A = 49 And T = 15 Then
            ' Near the top of term 15 the yearly steps are 0.25, going 2.55, 2.8, 3.05, and then
            ' 0.3 up to 3.35 at age 50.
            DVALu = 3.05
        End If
        If A = 50 And T = 15 Then
            DVALu = 3.35
        End If

        ' Term 16 ends at age 49 (49 + 16 = 65), so A = 49, T = 16 gives 3.3, while A = 50, T = 16
        ' gets the 1.5 default.
        If A = 18 And T = 16 Then
            ' Term 16 gives 0.45 only at age 18, then 0.5 for ages 19 to 23. At the same ages,
            ' term 15 gives 0.45 up to age 21.
            DVALu = 0.45
        End If
        If A = 19 And T = 16 Then
            DVALu = 0.5
        End If
        If A = 20 And T = 16 Then
            DVALu = 0.5
        End If
        If A = 21 And T = 16 Then
            DVALu = 0.5
        End If
        If A = 22 And T = 16 Then
            DVALu = 0.5
        End If
        If A = 23 And T = 16 Then
            DVALu = 0.5
        End If
        If A = 24 And T = 16 Then
            DVALu = 0.55
        End If
        If A = 25 And T = 16 Then
            DVALu = 0.55
        End If
        If A = 26 And T = 16 Then
            DVALu = 0.55
        End If
        If A = 27 And T = 16 Then
            DVALu = 0.6
        End If
        If A = 28 And T = 16 Then
            DVALu = 0.6
        End If
        If A = 29 And T = 16 Then
            DVALu = 0.6
        End If
        If A = 30 And T = 16 Then
            DVALu = 0.65
        End If
        If A = 31 And T = 16 Then
            DVALu = 0.7
        End If
        If A = 32 And T = 16 Then
            DVALu = 0.75
        End If
        If A = 33 And T = 16 Then
            DVALu = 0.8
        End If
        If A = 34 And T = 16 Then
            DVALu = 0.85
        End If
        If A = 35 And T = 16 Then
            DVALu = 0.9
        End If
        If A = 36 And T = 16 Then
            ' Term 16 reaches 1.0 at age 36, again where A + T = 52. After that it moves in
            ' single-year steps of 0.05 to 0.15 up to age 42.
            DVALu = 1.0
        End If
        If A = 37 And T = 16 Then
            DVALu = 1.05
        End If
        If A = 38 And T = 16 Then
            DVALu = 1.15
        End If
        If A = 39 And T = 16 Then
            DVALu = 1.3
        End If
        If A = 40 And T = 16 Then
            DVALu = 1.4
        End If
        If A = 41 And T = 16 Then
            DVALu = 1.55
        End If
        If A = 42 And T = 16 Then
            DVALu = 1.7
        End If
        If A = 43 And T = 16 Then
            DVALu = 1.85
        End If
        If A = 44 And T = 16 Then
            DVALu = 2.05
        End If
        If A = 45 And T = 16 Then
            DVALu = 2.25
        End If
        If A = 46 And T = 16 Then
            DVALu = 2.5
        End If
        If A = 47 And T = 16 Then
            DVALu = 2.75
        End If
        If A = 48 And T = 16 Then
            ' Term 16 ends with 3.0 at age 48 and 3.3 at age 49. A = 50 with this term gets 1.5,
            ' less than half of the previous year's rate.
            DVALu = 3.0
        End If
        If A = 49 And T = 16 Then
            DVALu = 3.3
        End If

        ' Term 17 ends at age 48 (48 + 17 = 65). Ages 49 and 50 with this term return the default.
        If A = 18 And T = 17 Then
            ' Term 17 holds 0.5 for ages 18 to 20, 0.55 for 21 to 24, 0.6 for 25 to 27 and 0.65
            ' for 28 and 29. From age 30 onward every age has its own rate.
            DVALu = 0.5
        End If
        If A = 19 And T = 17 Then
            DVALu = 0.5
        End If
        If A = 20 And T = 17 Then
            DVALu = 0.5
        End If
        If A = 21 And T = 17 Then
            DVALu = 0.55
        End If
        If A = 22 And T = 17 Then
            DVALu = 0.55
        End If
        If A = 23 And T = 17 Then
            DVALu = 0.55
        End If
        If A = 24 And T = 17 Then
            DVALu = 0.55
        End If
        If A = 25 And T = 17 Then
            DVALu = 0.6
        End If
        If A = 26 And T = 17 Then
            DVALu = 0.6
        End If
        If A = 27 And T = 17 Then
            DVALu = 0.6
        End If
        If A = 28 And T = 17 Then
            DVALu = 0.65
        End If
        If A = 29 And T = 17 Then
            DVALu = 0.65
        End If
        If A = 30 And T = 17 Then
            DVALu = 0.7
        End If
        If A = 31 And T = 17 Then
            DVALu = 0.75
        End If
        If A = 32 And T = 17 Then
            DVALu = 0.8
        End If
        If A = 33 And T = 17 Then
            DVALu = 0.85
        End If
        If A = 34 And T = 17 Then
            DVALu = 0.9
        End If
        If A = 35 And T = 17 Then
            ' Term 17 reaches 1.0 at age 35, where 35 + 17 = 52, coming from 0.9 at age 34.
            DVALu = 1.0
        End If
        If A = 36 And T = 17 Then
            DVALu = 1.05
        End If
        If A = 37 And T = 17 Then
            DVALu = 1.15
        End If
        If A = 38 And T = 17 Then
            DVALu = 1.25
        End If
        If A = 39 And T = 17 Then
            DVALu = 1.4
        End If
        If A = 40 And T = 17 Then
            ' A = 40 with T = 17 returns 1.5, the same value as the default, so the result alone
            ' does not show whether the pair was in the grid. The same holds for (39, 18), (38,
            ' 19), (35, 23) and (34, 24). A caller that must tell the cases apart has to test the
            ' pair itself.
            DVALu = 1.5
        End If
        If A = 41 And T = 17 Then
            DVALu = 1.65
        End If
        If A = 42 And T = 17 Then
            DVALu = 1.85
        End If
        If A = 43 And T = 17 Then
            DVALu = 2.0
        End If
        If A = 44 And T = 17 Then
            DVALu = 2.2
        End If
        If A = 45 And T = 17 Then
            DVALu = 2.45
        End If
        If A = 46 And T = 17 Then
            DVALu = 2.7
        End If
        If A = 47 And T = 17 Then
            DVALu = 2.95
        End If
        If A = 48 And T = 17 Then
            ' At A = 48 the rate rises by 0.2 per term: 2.4, 2.6, 2.8, 3.0 and 3.2 for terms 13 to
            ' 17. Terms 18 and longer have no age-48 row and give 1.5.
            DVALu = 3.2
        End If

        ' Term 18 ends at age 47 (47 + 18 = 65). For example, A = 47, T = 18 gives 3.15.
        If A = 18 And T = 18 Then
            ' Term 18 gives 0.5 for age 18 alone, then holds 0.55 from age 19 to 22 and 0.6 from
            ' 23 to 25.
            DVALu = 0.5
        End If
        If A = 19 And T = 18 Then
            DVALu = 0.55
        End If
        If A = 20 And T = 18 Then
            DVALu = 0.55
        End If
        If A = 21 And T = 18 Then
            DVALu = 0.55
        End If
        If A = 22 And T = 18 Then
            DVALu = 0.55
        End If
        If A = 23 And T = 18 Then
            DVALu = 0.6
        End If
        If A = 24 And T = 18 Then
            DVALu = 0.6
        End If
        If A = 25 And T = 18 Then
            DVALu = 0.6
        End If
        If A = 26 And T = 18 Then
            DVALu = 0.65
        End If
        If A = 27 And T = 18 Then
            DVALu = 0.65
        End If
        If A = 28 And T = 18 Then
            DVALu = 0.7
        End If
        If A = 29 And T = 18 Then
            DVALu = 0.7
        End If
        If A = 30 And T = 18 Then
            DVALu = 0.75
        End If
        If A = 31 And T = 18 Then
            DVALu = 0.8
        End If
        If A = 32 And T = 18 Then
            DVALu = 0.85
        End If
        If A = 33 And T = 18 Then
            DVALu = 0.9
        End If
        If A = 34 And T = 18 Then
            ' Term 18 reaches 1.0 at age 34, where 34 + 18 = 52, rising from 0.9 at age 33.
            DVALu = 1.0
        End If
        If A = 35 And T = 18 Then
            DVALu = 1.05
        End If
        If A = 36 And T = 18 Then
            DVALu = 1.15
        End If
        If A = 37 And T = 18 Then
            DVALu = 1.25
        End If
        If A = 38 And T = 18 Then
            DVALu = 1.35
        End If
        If A = 39 And T = 18 Then
            ' A = 39 with T = 18 is a grid entry, yet its 1.5 matches the default. The rates on
            ' either side are 1.35 at age 38 and 1.65 at age 40.
            DVALu = 1.5
        End If
        If A = 40 And T = 18 Then
            DVALu = 1.65
        End If
        If A = 41 And T = 18 Then
            DVALu = 1.8
        End If
        If A = 42 And T = 18 Then
            DVALu = 2.0
        End If
        If A = 43 And T = 18 Then
            DVALu = 2.15
        End If
        If A = 44 And T = 18 Then
            DVALu = 2.4
        End If
        If A = 45 And T = 18 Then
            DVALu = 2.6
        End If
        If A = 46 And T = 18 Then
            DVALu = 2.85
        End If
        If A = 47 And T = 18 Then
            DVALu = 3.15
        End If

        ' Term 19 ends at age 46 (46 + 19 = 65). For example, A = 33, T = 19 gives 1.0.
        If A = 18 And T = 19 Then
            ' Term 19 starts at 0.55, as term 20 does. From here the age-18 rate rises by 0.05
            ' every one or two terms, up to 0.7 at terms 24 and 25.
            DVALu = 0.55
        End If
        If A = 19 And T = 19 Then
            DVALu = 0.55
        End If
        If A = 20 And T = 19 Then
            DVALu = 0.6
        End If
        If A = 21 And T = 19 Then
            DVALu = 0.6
        End If
        If A = 22 And T = 19 Then
            DVALu = 0.6
        End If
        If A = 23 And T = 19 Then
            DVALu = 0.6
        End If
        If A = 24 And T = 19 Then
            DVALu = 0.65
        End If
        If A = 25 And T = 19 Then
            DVALu = 0.65
        End If
        If A = 26 And T = 19 Then
            DVALu = 0.65
        End If
        If A = 27 And T = 19 Then
            DVALu = 0.7
        End If
        If A = 28 And T = 19 Then
            DVALu = 0.75
        End If
        If A = 29 And T = 19 Then
            DVALu = 0.75
        End If
        If A = 30 And T = 19 Then
            DVALu = 0.8
        End If
        If A = 31 And T = 19 Then
            DVALu = 0.85
        End If
        If A = 32 And T = 19 Then
            DVALu = 0.9
        End If
        If A = 33 And T = 19 Then
            DVALu = 1.0
        End If
        If A = 34 And T = 19 Then
            DVALu = 1.05
        End If
        If A = 35 And T = 19 Then
            DVALu = 1.15
        End If
        If A = 36 And T = 19 Then
            DVALu = 1.25
        End If
        If A = 37 And T = 19 Then
            DVALu = 1.35
        End If
        If A = 38 And T = 19 Then
            ' A = 38 with T = 19 is another grid entry whose value, 1.5, equals the default. It
            ' sits between 1.35 at age 37 and 1.6 at age 39.
            DVALu = 1.5
        End If
        If A = 39 And T = 19 Then
            DVALu = 1.6
        End If
        If A = 40 And T = 19 Then
            DVALu = 1.75
        End If
        If A = 41 And T = 19 Then
            DVALu = 1.95
        End If
        If A = 42 And T = 19 Then
            DVALu = 2.1
        End If
        If A = 43 And T = 19 Then
            DVALu = 2.3
        End If
        If A = 44 And T = 19 Then
            DVALu = 2.55
        End If
        If A = 45 And T = 19 Then
            DVALu = 2.8
        End If
        If A = 46 And T = 19 Then
            ' Age 46 closes term 19 at 3.05. A = 47 with T = 19 falls outside the grid and gets
            ' 1.5.
            DVALu = 3.05
        End If

        ' Term 20 ends at age 45 (45 + 20 = 65). For example, A = 30, T = 20 gives 0.85 and A =
        ' 45, T = 20 gives 2.95.
        If A = 18 And T = 20 Then
            ' Coverage for the whole grid reduces to one test: 13 <= T <= 25 and 18 <= A <=
            ' Min(50, 65 - T). For T = 20 that allows ages 18 to 45. For T = 14 the cap of 50
            ' applies, because 65 - 14 = 51.
            DVALu = 0.55
        End If
        If A = 19 And T = 20 Then
            DVALu = 0.6
        End If
        If A = 20 And T = 20 Then
            DVALu = 0.6
        End If
        If A = 21 And T = 20 Then
            DVALu = 0.6
        End If
        If A = 22 And T = 20 Then
            DVALu = 0.65
        End If
        If A = 23 And T = 20 Then
            DVALu = 0.65
        End If
        If A = 24 And T = 20 Then
            DVALu = 0.65
        End If
        If A = 25 And T = 20 Then
            DVALu = 0.7
        End If
        If A = 26 And T = 20 Then
            DVALu = 0.7
        End If
        If A = 27 And T = 20 Then
            DVALu = 0.75
        End If
        If A = 28 And T = 20 Then
            DVALu = 0.8
        End If
        If A = 29 And T = 20 Then
            DVALu = 0.8
        End If
        If A = 30 And T = 20 Then
            DVALu = 0.85
        End If
        If A = 31 And T = 20 Then
            DVALu = 0.9
        End If
        If A = 32 And T = 20 Then
            DVALu = 1.0
        End If
        If A = 33 And T = 20 Then
            DVALu = 1.05
        End If
        If A = 34 And T = 20 Then
            DVALu = 1.15
        End If
        If A = 35 And T = 20 Then
            DVALu = 1.25
        End If
        If A = 36 And T = 20 Then
            DVALu = 1.35
        End If
        If A = 37 And T = 20 Then
            DVALu = 1.45
        End If
        If A = 38 And T = 20 Then
            ' Term 20 goes from 1.45 at age 37 to 1.6 here and never holds 1.5. For this term, a
            ' result of 1.5 can only mean the pair was not found.
            DVALu = 1.6
        End If
        If A = 39 And T = 20 Then
            DVALu = 1.75
        End If
        If A = 40 And T = 20 Then
            DVALu = 1.9
        End If
        If A = 41 And T = 20 Then
            DVALu = 2.05
        End If
        If A = 42 And T = 20 Then
            DVALu = 2.25
        End If
        If A = 43 And T = 20 Then
            DVALu = 2.5
        End If
        If A = 44 And T = 20 Then
            DVALu = 2.7
        End If
        If A = 45 And T = 20 Then
            DVALu = 2.95
        End If
        ' Term 21 ends at age 44 (44 + 21 = 65). For example, A = 31, T = 21 gives 1.0.
        If A = 18 And T = 21 Then
            ' Term 21 holds 0.6 for ages 18 and 19, then 0.65 for ages 20 to 22, and 0.7 for 23
            ' and 24.
            DVALu = 0.6
        End If
        If A = 19 And T = 21 Then
            DVALu = 0.6
        End If
        If A = 20 And T = 21 Then
            DVALu = 0.65
        End If
        If A = 21 And T = 21 Then
            DVALu = 0.65
        End If
        If A = 22 And T = 21 Then
            DVALu = 0.65
        End If
        If A = 23 And T = 21 Then
            DVALu = 0.7
        End If
        If A = 24 And T = 21 Then
            DVALu = 0.7
        End If
        If A = 25 And T = 21 Then
            DVALu = 0.75
        End If
        If A = 26 And T = 21 Then
            DVALu = 0.75
        End If
        If A = 27 And T = 21 Then
            DVALu = 0.8
        End If
        If A = 28 And T = 21 Then
            DVALu = 0.8
        End If
        If A = 29 And T = 21 Then
            DVALu = 0.85
        End If
        If A = 30 And T = 21 Then
            DVALu = 0.9
        End If
        If A = 31 And T = 21 Then
            DVALu = 1.0
        End If
        If A = 32 And T = 21 Then
            DVALu = 1.05
        End If
        If A = 33 And T = 21 Then
            DVALu = 1.15
        End If
        If A = 34 And T = 21 Then
            DVALu = 1.2
        End If
        If A = 35 And T = 21 Then
            DVALu = 1.3
        End If
        If A = 36 And T = 21 Then
            ' Term 21 passes from 1.45 here to 1.55 at age 37, so it has no 1.5 entry either.
            ' Terms 13 to 16 and 20 to 22 likewise skip 1.5.
            DVALu = 1.45
        End If
        If A = 37 And T = 21 Then
            DVALu = 1.55
        End If
        If A = 38 And T = 21 Then
            DVALu = 1.7
        End If
        If A = 39 And T = 21 Then
            DVALu = 1.85
        End If
        If A = 40 And T = 21 Then
            DVALu = 2.0
        End If
        If A = 41 And T = 21 Then
            DVALu = 2.2
        End If
        If A = 42 And T = 21 Then
            DVALu = 2.4
        End If
        If A = 43 And T = 21 Then
            DVALu = 2.65
        End If
        If A = 44 And T = 21 Then
            DVALu = 2.9
        End If

        ' Term 22 ends at age 43 (43 + 22 = 65). For example, A = 30, T = 22 gives 1.0.
        If A = 18 And T = 22 Then
            DVALu = 0.65
        End If
        If A = 19 And T = 22 Then
            DVALu = 0.65
        End If
        If A = 20 And T = 22 Then
            DVALu = 0.65
        End If
        If A = 21 And T = 22 Then
            DVALu = 0.7
        End If
        If A = 22 And T = 22 Then
            DVALu = 0.7
        End If
        If A = 23 And T = 22 Then
            DVALu = 0.7
        End If
        If A = 24 And T = 22 Then
            DVALu = 0.75
        End If
        If A = 25 And T = 22 Then
            DVALu = 0.75
        End If
        If A = 26 And T = 22 Then
            DVALu = 0.8
        End If
        If A = 27 And T = 22 Then
            DVALu = 0.85
        End If
        If A = 28 And T = 22 Then
            DVALu = 0.9
        End If
        If A = 29 And T = 22 Then
            ' The value 0.95 first appears under term 22. From age 26 to 32 this block rises by
            ' exactly 0.05 each year, going from 0.8 to 1.1.
            DVALu = 0.95
        End If
        If A = 30 And T = 22 Then
            DVALu = 1.0
        End If
        If A = 31 And T = 22 Then
            DVALu = 1.05
        End If
        If A = 32 And T = 22 Then
            DVALu = 1.1
        End If
        If A = 33 And T = 22 Then
            DVALu = 1.2
        End If
        If A = 34 And T = 22 Then
            DVALu = 1.3
        End If
        If A = 35 And T = 22 Then
            DVALu = 1.4
        End If
        If A = 36 And T = 22 Then
            DVALu = 1.55
        End If
        If A = 37 And T = 22 Then
            DVALu = 1.65
        End If
        If A = 38 And T = 22 Then
            DVALu = 1.8
        End If
        If A = 39 And T = 22 Then
            DVALu = 2.0
        End If
        If A = 40 And T = 22 Then
            DVALu = 2.15
        End If
        If A = 41 And T = 22 Then
            DVALu = 2.35
        End If
        If A = 42 And T = 22 Then
            DVALu = 2.55
        End If
        If A = 43 And T = 22 Then
            DVALu = 2.8
        End If

        ' Term 23 ends at age 42 (42 + 23 = 65). For example, A = 29, T = 23 gives 1.0.
        If A = 18 And T = 23 Then
            ' Term 23 gives 0.65 only at age 18, then 0.7 for ages 19 to 21 and 0.75 for 22 and
            ' 23.
            DVALu = 0.65
        End If
        If A = 19 And T = 23 Then
            DVALu = 0.7
        End If
        If A = 20 And T = 23 Then
            DVALu = 0.7
        End If
        If A = 21 And T = 23 Then
            DVALu = 0.7
        End If
        If A = 22 And T = 23 Then
            DVALu = 0.75
        End If
        If A = 23 And T = 23 Then
            DVALu = 0.75
        End If
        If A = 24 And T = 23 Then
            DVALu = 0.8
        End If
        If A = 25 And T = 23 Then
            DVALu = 0.8
        End If
        If A = 26 And T = 23 Then
            DVALu = 0.85
        End If
        If A = 27 And T = 23 Then
            DVALu = 0.9
        End If
        If A = 28 And T = 23 Then
            DVALu = 0.95
        End If
        If A = 29 And T = 23 Then
            DVALu = 1.0
        End If
        If A = 30 And T = 23 Then
            DVALu = 1.05
        End If
        If A = 31 And T = 23 Then
            DVALu = 1.1
        End If
        If A = 32 And T = 23 Then
            DVALu = 1.2
        End If
        If A = 33 And T = 23 Then
            DVALu = 1.3
        End If
        If A = 34 And T = 23 Then
            DVALu = 1.4
        End If
        If A = 35 And T = 23 Then
            ' A = 35 with T = 23 yields 1.5, the same as the default, between 1.4 at age 34 and
            ' 1.65 at age 36.
            DVALu = 1.5
        End If
        If A = 36 And T = 23 Then
            DVALu = 1.65
        End If
        If A = 37 And T = 23 Then
            DVALu = 1.8
        End If
        If A = 38 And T = 23 Then
            DVALu = 1.95
        End If
        If A = 39 And T = 23 Then
            DVALu = 2.1
        End If
        If A = 40 And T = 23 Then
            DVALu = 2.3
        End If
        If A = 41 And T = 23 Then
            DVALu = 2.5
        End If
        If A = 42 And T = 23 Then
            DVALu = 2.7
        End If

        ' Term 24 ends at age 41 (41 + 24 = 65). For example, A = 28, T = 24 gives 1.0.
        If A = 18 And T = 24 Then
            ' Term 24 holds 0.7 for ages 18 and 19 and 0.75 for ages 20 to 22, reaching 1.0 at age
            ' 28.
            DVALu = 0.7
        End If
        If A = 19 And T = 24 Then
            DVALu = 0.7
        End If
        If A = 20 And T = 24 Then
            DVALu = 0.75
        End If
        If A = 21 And T = 24 Then
            DVALu = 0.75
        End If
        If A = 22 And T = 24 Then
            DVALu = 0.75
        End If
        If A = 23 And T = 24 Then
            DVALu = 0.8
        End If
        If A = 24 And T = 24 Then
            DVALu = 0.8
        End If
        If A = 25 And T = 24 Then
            DVALu = 0.85
        End If
        If A = 26 And T = 24 Then
            DVALu = 0.9
        End If
        If A = 27 And T = 24 Then
            DVALu = 0.95
        End If
        If A = 28 And T = 24 Then
            DVALu = 1.0
        End If
        If A = 29 And T = 24 Then
            DVALu = 1.05
        End If
        If A = 30 And T = 24 Then
            DVALu = 1.1
        End If
        If A = 31 And T = 24 Then
            DVALu = 1.2
        End If
        If A = 32 And T = 24 Then
            DVALu = 1.3
        End If
        If A = 33 And T = 24 Then
            DVALu = 1.4
        End If
        If A = 34 And T = 24 Then
            ' A = 34 with T = 24 is the last grid entry whose value equals the 1.5 default. It is
            ' preceded by 1.4 at age 33 and followed by 1.6 at age 35.
            DVALu = 1.5
        End If
        If A = 35 And T = 24 Then
            DVALu = 1.6
        End If
        If A = 36 And T = 24 Then
            DVALu = 1.75
        End If
        If A = 37 And T = 24 Then
            DVALu = 1.9
        End If
        If A = 38 And T = 24 Then
            DVALu = 2.05
        End If
        If A = 39 And T = 24 Then
            DVALu = 2.25
        End If
        If A = 40 And T = 24 Then
            DVALu = 2.45
        End If
        If A = 41 And T = 24 Then
            ' At A = 41 terms 13 to 24 give 1.2, 1.3, 1.45, 1.55, 1.65, 1.8, 1.95, 2.05, 2.2,
            ' 2.35, 2.5 and 2.65. Term 25 has no age-41 entry and yields 1.5.
            DVALu = 2.65
        End If

        ' Term 25 is the longest term in the grid and ends at age 40 (40 + 25 = 65). Any term
        ' above 25 has no block and always gets the default. At age 40 the rate rises with term,
        ' from 1.1 at term 13 to 2.55 here.
        If A = 18 And T = 25 Then
            ' Term 25 starts at 0.7 for age 18 alone, the same starting rate as term 24, and rises
            ' to 0.75 at age 19.
            DVALu = 0.7
        End If
        If A = 19 And T = 25 Then
            DVALu = 0.75
        End If
        If A = 20 And T = 25 Then
            DVALu = 0.75
        End If
        If A = 21 And T = 25 Then
            DVALu = 0.8
        End If
        If A = 22 And T = 25 Then
            DVALu = 0.8
        End If
        If A = 23 And T = 25 Then
            DVALu = 0.85
        End If
        If A = 24 And T = 25 Then
            DVALu = 0.85
        End If
        If A = 25 And T = 25 Then
            DVALu = 0.9
        End If
        If A = 26 And T = 25 Then
            DVALu = 0.95
        End If
        If A = 27 And T = 25 Then
            ' Age 27 under term 25 is the youngest age anywhere in the grid with a rate of 1.0,
            ' since 27 + 25 = 52.
            DVALu = 1.0
        End If
        If A = 28 And T = 25 Then
            DVALu = 1.05
        End If
        If A = 29 And T = 25 Then
            DVALu = 1.1
        End If
        If A = 30 And T = 25 Then
            DVALu = 1.2
        End If
        If A = 31 And T = 25 Then
            DVALu = 1.25
        End If
        If A = 32 And T = 25 Then
            DVALu = 1.35
        End If
        If A = 33 And T = 25 Then
            DVALu = 1.45
        End If
        If A = 34 And T = 25 Then
            DVALu = 1.6
        End If
        If A = 35 And T = 25 Then
            DVALu = 1.7
        End If
        If A = 36 And T = 25 Then
            DVALu = 1.85
        End If
        If A = 37 And T = 25 Then
            DVALu = 2.0
        End If
        If A = 38 And T = 25 Then
            DVALu = 2.2
        End If
        If A = 39 And T = 25 Then
            DVALu = 2.35
        End If
        If A = 40 And T = 25 Then
            ' Age 40 is the last row for term 25. A = 41 with T = 25 returns 1.5, which is lower
            ' than this 2.55.
            DVALu = 2.55
        End If
        ' The result is the grid entry for a matching pair, otherwise 1.5. Every value in the grid
        ' and the default lie between 0.4 and 3.35, so the result is never zero or negative.
        Return DVALu
    End Function

End Class
