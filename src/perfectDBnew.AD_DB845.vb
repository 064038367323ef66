' Looks up a Double multiplier for a pair of an age and a PPT value in a fixed table, written as a
' long run of If statements inside the PlanDB class of the perfectDBnew module. The age is first
' turned into NAge, its distance below 70. Every If then tests NAge and PPT together and assigns
' one literal, and since no pair appears twice, at most one assignment fires per call. The table
' covers PPT 5 through 30, each PPT in its own block that starts at NAge equal to PPT with a
' factor of 1.0 and never decreases as NAge grows. Any pair outside the table leaves the result at
' its starting value of 0. The method is Shared, keeps no state between calls and needs no call
' order, so the same arguments always return the same number.
Imports System.Data.SQLite
Partial Module  perfectDBnew
    Partial Friend NotInheritable Class PlanDB

        ''' <summary>
        ''' The body reads only the two Integer arguments and literal values, so the result depends
        ''' on Age and PPT alone. Age matters only through the subtraction from 70: Age 60 is looked
        ''' up as NAge 10 and Age 30 as NAge 40. Callers have to read a return of 0 as "no entry",
        ''' because that is what comes back for any combination the table lacks, such as PPT 4 or
        ''' PPT 31 with any age.
        ''' </summary>
        Public Shared Function AD_DB845(ByVal Age As Integer, ByVal PPT As Integer) As Double
            ' None of the If statements below has an Else, so this starting value survives
            ' whenever nothing matches. For example, Age 66 with PPT 5 gives NAge 4, no test
            ' accepts it, and 0 is returned instead of an exception. A factor of 0 therefore never
            ' comes from the table itself, whose smallest value is 1.0.
            Dim factor As Double = 0
            Dim iAge As Integer
            ' The copy in iAge is what the subtraction reads, so the Age parameter itself is left
            ' as passed.
            iAge = Age

            '{PPT:[AGE:FACTOR]}
            Dim NAge As Integer = 70 - iAge
            ' For Age above 70, NAge is negative and no test matches it, so the result is 0. Each
            ' condition joins its two compares with And, which in VB evaluates both sides; both
            ' are plain Integer comparisons with no side effects. The tests are not chained with
            ' ElseIf, so every one runs on every call. Because each (NAge, PPT) pair occurs once,
            ' their order does not affect the result. If a duplicate pair were added, the last
            ' matching assignment in the file would win.
            If NAge = 5 And PPT = 5 Then
                ' This is the first entry of the PPT 5 block: NAge 5 means Age 65. Every block
                ' begins the same way, with NAge equal to PPT and a factor of exactly 1.0. As a
                ' result, a match needs Age plus PPT to be at most 70. Age 66 with PPT 5 falls one
                ' step short and returns 0.
                factor = 1.0
            End If
            ' Worked case: Age 64 with PPT 5 gives 70 − 64 = 6, which selects this test and yields
            ' 1.2. One year younger, Age 63, moves to NAge 7 and 1.35. In this block a younger age
            ' means a larger NAge and a factor that is the same or higher.
            If NAge = 6 And PPT = 5 Then
                factor = 1.2
            End If
            If NAge = 7 And PPT = 5 Then
                factor = 1.35
            End If
            If NAge = 8 And PPT = 5 Then
                factor = 1.5
            End If
            If NAge = 9 And PPT = 5 Then
                factor = 1.65
            End If
            ' Worked case: Age 60 with PPT 5 gives NAge 10 and a factor of 1.8. The same NAge
            ' under PPT 6 gives 1.55, under PPT 7 gives 1.35, and under PPT 10 gives 1.0. At this
            ' NAge, a larger PPT selects a smaller factor.
            If NAge = 10 And PPT = 5 Then
                factor = 1.8
            End If
            If NAge = 11 And PPT = 5 Then
                factor = 1.9
            End If
            If NAge = 12 And PPT = 5 Then
                factor = 2.05
            End If
            If NAge = 13 And PPT = 5 Then
                factor = 2.15
            End If
            If NAge = 14 And PPT = 5 Then
                factor = 2.25
            End If
            If NAge = 15 And PPT = 5 Then
                factor = 2.35
            End If
            If NAge = 16 And PPT = 5 Then
                factor = 2.45
            End If
            If NAge = 17 And PPT = 5 Then
                factor = 2.55
            End If
            If NAge = 18 And PPT = 5 Then
                factor = 2.65
            End If
            If NAge = 19 And PPT = 5 Then
                factor = 2.75
            End If
            If NAge = 20 And PPT = 5 Then
                factor = 2.8
            End If
            If NAge = 21 And PPT = 5 Then
                factor = 2.9
            End If
            If NAge = 22 And PPT = 5 Then
                factor = 2.95
            End If
            If NAge = 23 And PPT = 5 Then
                factor = 3.05
            End If
            If NAge = 24 And PPT = 5 Then
                factor = 3.1
            End If
            If NAge = 25 And PPT = 5 Then
                factor = 3.15
            End If
            If NAge = 26 And PPT = 5 Then
                factor = 3.2
            End If
            If NAge = 27 And PPT = 5 Then
                factor = 3.25
            End If
            If NAge = 28 And PPT = 5 Then
                factor = 3.35
            End If
            If NAge = 29 And PPT = 5 Then
                factor = 3.4
            End If
            ' NAge 29 and NAge 30 both give 3.4 here, and again at 34/35, 37/38, 40/41 and 42–44.
            ' The factor can stay level across neighbouring ages, so code built on this table must
            ' not assume each extra year of NAge raises the value. The same flat runs appear in
            ' every later block, and grow longer as PPT rises.
            If NAge = 30 And PPT = 5 Then
                factor = 3.4
            End If
            If NAge = 31 And PPT = 5 Then
                factor = 3.45
            End If
            If NAge = 32 And PPT = 5 Then
                factor = 3.5
            End If
            If NAge = 33 And PPT = 5 Then
                factor = 3.55
            End If
            If NAge = 34 And PPT = 5 Then
                factor = 3.6
            End If
            If NAge = 35 And PPT = 5 Then
                factor = 3.6
            End If
            If NAge = 36 And PPT = 5 Then
                factor = 3.65
            End If
            If NAge = 37 And PPT = 5 Then
                factor = 3.7
            End If
            If NAge = 38 And PPT = 5 Then
                factor = 3.7
            End If
            If NAge = 39 And PPT = 5 Then
                factor = 3.75
            End If
            If NAge = 40 And PPT = 5 Then
                factor = 3.8
            End If
            If NAge = 41 And PPT = 5 Then
                factor = 3.8
            End If
            If NAge = 42 And PPT = 5 Then
                factor = 3.85
            End If
            If NAge = 43 And PPT = 5 Then
                factor = 3.85
            End If
            If NAge = 44 And PPT = 5 Then
                factor = 3.85
            End If
            ' This is the last PPT 5 entry: NAge 45, meaning Age 25, with factor 3.9. Age 24 gives
            ' NAge 46, which has no PPT 5 test and returns 0, even though the PPT 6 block does
            ' cover NAge 46. The usable ages for PPT 5 are therefore 25 to 65 inclusive, 41
            ' entries in all.
            If NAge = 45 And PPT = 5 Then
                factor = 3.9
            End If

            ' The PPT 6 block runs from NAge 6 to 46, which is Age 64 down to Age 24. Like the PPT
            ' 5 block, it spans 41 consecutive NAge values and starts at 1.0. Age 65 with PPT 6
            ' gives NAge 5, below the block's first entry, so it returns 0.
            If NAge = 6 And PPT = 6 Then
                factor = 1.0
            End If
            If NAge = 7 And PPT = 6 Then
                factor = 1.15
            End If
            If NAge = 8 And PPT = 6 Then
                factor = 1.3
            End If
            If NAge = 9 And PPT = 6 Then
                factor = 1.4
            End If
            ' Worked case: Age 60 with PPT 6 gives NAge 10 and a factor of 1.55. That is below the
            ' 1.8 the same age gets with PPT 5. The steps between adjacent NAge values here run
            ' 0.15, 0.15, 0.1, 0.15, 0.1 from the start, already smaller than the 0.2 first step
            ' in the PPT 5 block.
            If NAge = 10 And PPT = 6 Then
                factor = 1.55
            End If
            If NAge = 11 And PPT = 6 Then
                factor = 1.65
            End If
            If NAge = 12 And PPT = 6 Then
                factor = 1.75
            End If
            If NAge = 13 And PPT = 6 Then
                factor = 1.85
            End If
            If NAge = 14 And PPT = 6 Then
                factor = 1.95
            End If
            If NAge = 15 And PPT = 6 Then
                factor = 2.05
            End If
            If NAge = 16 And PPT = 6 Then
                factor = 2.1
            End If
            If NAge = 17 And PPT = 6 Then
                factor = 2.2
            End If
            If NAge = 18 And PPT = 6 Then
                factor = 2.25
            End If
            If NAge = 19 And PPT = 6 Then
                factor = 2.35
            End If
            If NAge = 20 And PPT = 6 Then
                factor = 2.4
            End If
            If NAge = 21 And PPT = 6 Then
                factor = 2.5
            End If
            If NAge = 22 And PPT = 6 Then
                factor = 2.55
            End If
            If NAge = 23 And PPT = 6 Then
                factor = 2.6
            End If
            If NAge = 24 And PPT = 6 Then
                factor = 2.65
            End If
            If NAge = 25 And PPT = 6 Then
                factor = 2.7
            End If
            If NAge = 26 And PPT = 6 Then
                factor = 2.75
            End If
            If NAge = 27 And PPT = 6 Then
                factor = 2.8
            End If
            If NAge = 28 And PPT = 6 Then
                factor = 2.85
            End If
            If NAge = 29 And PPT = 6 Then
                factor = 2.9
            End If
            If NAge = 30 And PPT = 6 Then
                factor = 2.95
            End If
            If NAge = 31 And PPT = 6 Then
                factor = 2.95
            End If
            If NAge = 32 And PPT = 6 Then
                factor = 3.0
            End If
            If NAge = 33 And PPT = 6 Then
                factor = 3.05
            End If
            If NAge = 34 And PPT = 6 Then
                factor = 3.05
            End If
            If NAge = 35 And PPT = 6 Then
                factor = 3.1
            End If
            If NAge = 36 And PPT = 6 Then
                factor = 3.15
            End If
            If NAge = 37 And PPT = 6 Then
                factor = 3.15
            End If
            If NAge = 38 And PPT = 6 Then
                factor = 3.2
            End If
            If NAge = 39 And PPT = 6 Then
                factor = 3.2
            End If
            If NAge = 40 And PPT = 6 Then
                factor = 3.25
            End If
            If NAge = 41 And PPT = 6 Then
                factor = 3.25
            End If
            If NAge = 42 And PPT = 6 Then
                factor = 3.3
            End If
            If NAge = 43 And PPT = 6 Then
                factor = 3.3
            End If
            If NAge = 44 And PPT = 6 Then
                factor = 3.3
            End If
            If NAge = 45 And PPT = 6 Then
                factor = 3.35
            End If
            ' This is the last PPT 6 entry: NAge 46, which is Age 24, with factor 3.35, the same
            ' as NAge 45. Age 23 gives NAge 47, which only the PPT 7 block covers, so PPT 6
            ' returns 0 for it.
            If NAge = 46 And PPT = 6 Then
                factor = 3.35
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 7 And PPT = 7 Then
                ' The PPT 7 block covers NAge 7 through 47, which is Age 63 down to Age 23. Its
                ' upper end is one higher than the PPT 6 block's. Through PPT 11, each block's
                ' last NAge is PPT plus 40, so each block keeps 41 entries.
                factor = 1.0
            End If
            If NAge = 8 And PPT = 7 Then
                factor = 1.15
            End If
            If NAge = 9 And PPT = 7 Then
                factor = 1.25
            End If
            If NAge = 10 And PPT = 7 Then
                factor = 1.35
            End If
            If NAge = 11 And PPT = 7 Then
                factor = 1.45
            End If
            If NAge = 12 And PPT = 7 Then
                factor = 1.55
            End If
            If NAge = 13 And PPT = 7 Then
                factor = 1.6
            End If
            If NAge = 14 And PPT = 7 Then
                factor = 1.7
            End If
            If NAge = 15 And PPT = 7 Then
                factor = 1.8
            End If
            If NAge = 16 And PPT = 7 Then
                factor = 1.85
            End If
            If NAge = 17 And PPT = 7 Then
                factor = 1.95
            End If
            If NAge = 18 And PPT = 7 Then
                factor = 2.0
            End If
            If NAge = 19 And PPT = 7 Then
                factor = 2.05
            End If
            ' Worked case: Age 50 with PPT 7 gives NAge 20 and a factor of 2.1. The neighbours are
            ' 2.05 at NAge 19 and 2.2 at NAge 21, so a one-year change in age moves the result by
            ' 0.05 or 0.1 at this point in the block.
            If NAge = 20 And PPT = 7 Then
                factor = 2.1
            End If
            If NAge = 21 And PPT = 7 Then
                factor = 2.2
            End If
            If NAge = 22 And PPT = 7 Then
                factor = 2.25
            End If
            If NAge = 23 And PPT = 7 Then
                factor = 2.3
            End If
            If NAge = 24 And PPT = 7 Then
                factor = 2.35
            End If
            If NAge = 25 And PPT = 7 Then
                factor = 2.4
            End If
            If NAge = 26 And PPT = 7 Then
                factor = 2.4
            End If
            If NAge = 27 And PPT = 7 Then
                factor = 2.45
            End If
            If NAge = 28 And PPT = 7 Then
                factor = 2.5
            End If
            If NAge = 29 And PPT = 7 Then
                factor = 2.55
            End If
            If NAge = 30 And PPT = 7 Then
                factor = 2.6
            End If
            If NAge = 31 And PPT = 7 Then
                factor = 2.6
            End If
            If NAge = 32 And PPT = 7 Then
                factor = 2.65
            End If
            If NAge = 33 And PPT = 7 Then
                factor = 2.65
            End If
            If NAge = 34 And PPT = 7 Then
                factor = 2.7
            End If
            If NAge = 35 And PPT = 7 Then
                factor = 2.75
            End If
            If NAge = 36 And PPT = 7 Then
                factor = 2.75
            End If
            If NAge = 37 And PPT = 7 Then
                factor = 2.8
            End If
            If NAge = 38 And PPT = 7 Then
                factor = 2.8
            End If
            If NAge = 39 And PPT = 7 Then
                factor = 2.8
            End If
            If NAge = 40 And PPT = 7 Then
                factor = 2.85
            End If
            If NAge = 41 And PPT = 7 Then
                factor = 2.85
            End If
            If NAge = 42 And PPT = 7 Then
                factor = 2.9
            End If
            If NAge = 43 And PPT = 7 Then
                factor = 2.9
            End If
            If NAge = 44 And PPT = 7 Then
                factor = 2.9
            End If
            If NAge = 45 And PPT = 7 Then
                factor = 2.95
            End If
            If NAge = 46 And PPT = 7 Then
                factor = 2.95
            End If
            ' This is the last PPT 7 entry: NAge 47, which is Age 23, with factor 2.95. NAge 45,
            ' 46 and 47 all give 2.95, so Ages 25, 24 and 23 get the same factor under PPT 7. Age
            ' 22 returns 0 for this PPT.
            If NAge = 47 And PPT = 7 Then
                factor = 2.95
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 8 And PPT = 8 Then
                ' The PPT 8 block covers NAge 8 through 48, which is Age 62 down to Age 22. It
                ' starts at 1.0, and its first step is only 0.1, compared with 0.2 for PPT 5 and
                ' 0.15 for PPT 6 and 7.
                factor = 1.0
            End If
            If NAge = 9 And PPT = 8 Then
                factor = 1.1
            End If
            If NAge = 10 And PPT = 8 Then
                factor = 1.2
            End If
            If NAge = 11 And PPT = 8 Then
                factor = 1.3
            End If
            If NAge = 12 And PPT = 8 Then
                factor = 1.4
            End If
            If NAge = 13 And PPT = 8 Then
                factor = 1.45
            End If
            If NAge = 14 And PPT = 8 Then
                factor = 1.55
            End If
            If NAge = 15 And PPT = 8 Then
                factor = 1.6
            End If
            If NAge = 16 And PPT = 8 Then
                factor = 1.65
            End If
            If NAge = 17 And PPT = 8 Then
                factor = 1.75
            End If
            If NAge = 18 And PPT = 8 Then
                factor = 1.8
            End If
            If NAge = 19 And PPT = 8 Then
                factor = 1.85
            End If
            If NAge = 20 And PPT = 8 Then
                factor = 1.9
            End If
            If NAge = 21 And PPT = 8 Then
                factor = 1.95
            End If
            If NAge = 22 And PPT = 8 Then
                factor = 2.0
            End If
            If NAge = 23 And PPT = 8 Then
                factor = 2.05
            End If
            If NAge = 24 And PPT = 8 Then
                factor = 2.1
            End If
            If NAge = 25 And PPT = 8 Then
                factor = 2.15
            End If
            If NAge = 26 And PPT = 8 Then
                factor = 2.2
            End If
            If NAge = 27 And PPT = 8 Then
                factor = 2.2
            End If
            If NAge = 28 And PPT = 8 Then
                factor = 2.25
            End If
            If NAge = 29 And PPT = 8 Then
                factor = 2.3
            End If
            ' Worked case: Age 40 with PPT 8 gives NAge 30 and a factor of 2.3, the same value as
            ' NAge 29. A caller that interpolated between entries would gain nothing here. The
            ' table holds whole NAge steps only, and any non-integer age has already been reduced
            ' to an Integer by the parameter type.
            If NAge = 30 And PPT = 8 Then
                factor = 2.3
            End If
            If NAge = 31 And PPT = 8 Then
                factor = 2.35
            End If
            If NAge = 32 And PPT = 8 Then
                factor = 2.35
            End If
            If NAge = 33 And PPT = 8 Then
                factor = 2.4
            End If
            If NAge = 34 And PPT = 8 Then
                factor = 2.45
            End If
            If NAge = 35 And PPT = 8 Then
                factor = 2.45
            End If
            If NAge = 36 And PPT = 8 Then
                factor = 2.45
            End If
            If NAge = 37 And PPT = 8 Then
                factor = 2.5
            End If
            If NAge = 38 And PPT = 8 Then
                factor = 2.5
            End If
            If NAge = 39 And PPT = 8 Then
                factor = 2.55
            End If
            If NAge = 40 And PPT = 8 Then
                factor = 2.55
            End If
            If NAge = 41 And PPT = 8 Then
                factor = 2.55
            End If
            If NAge = 42 And PPT = 8 Then
                factor = 2.6
            End If
            If NAge = 43 And PPT = 8 Then
                factor = 2.6
            End If
            If NAge = 44 And PPT = 8 Then
                factor = 2.6
            End If
            If NAge = 45 And PPT = 8 Then
                factor = 2.65
            End If
            If NAge = 46 And PPT = 8 Then
                factor = 2.65
            End If
            If NAge = 47 And PPT = 8 Then
                factor = 2.65
            End If
            ' This is the last PPT 8 entry: NAge 48, which is Age 22, with factor 2.65. The value
            ' has held at 2.65 since NAge 45, so Ages 25 through 22 share it. Age 21 gives NAge
            ' 49, which PPT 8 does not cover, so it returns 0.
            If NAge = 48 And PPT = 8 Then
                factor = 2.65
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 9 And PPT = 9 Then
                ' The PPT 9 block covers NAge 9 through 49, which is Age 61 down to Age 21. The
                ' smallest accepted age, 21, is one less than for PPT 8. Through PPT 12, the
                ' youngest accepted age falls by one for each step up in PPT.
                factor = 1.0
            End If
            If NAge = 10 And PPT = 9 Then
                factor = 1.1
            End If
            If NAge = 11 And PPT = 9 Then
                factor = 1.2
            End If
            If NAge = 12 And PPT = 9 Then
                factor = 1.25
            End If
            If NAge = 13 And PPT = 9 Then
                factor = 1.35
            End If
            If NAge = 14 And PPT = 9 Then
                factor = 1.4
            End If
            If NAge = 15 And PPT = 9 Then
                factor = 1.45
            End If
            If NAge = 16 And PPT = 9 Then
                factor = 1.5
            End If
            If NAge = 17 And PPT = 9 Then
                factor = 1.6
            End If
            If NAge = 18 And PPT = 9 Then
                factor = 1.65
            End If
            If NAge = 19 And PPT = 9 Then
                factor = 1.7
            End If
            If NAge = 20 And PPT = 9 Then
                factor = 1.75
            End If
            If NAge = 21 And PPT = 9 Then
                factor = 1.8
            End If
            If NAge = 22 And PPT = 9 Then
                factor = 1.85
            End If
            If NAge = 23 And PPT = 9 Then
                factor = 1.85
            End If
            If NAge = 24 And PPT = 9 Then
                factor = 1.9
            End If
            ' Worked case: Age 45 with PPT 9 gives NAge 25 and a factor of 1.95. For comparison,
            ' the same NAge 25 gives 3.15 under PPT 5 and 2.15 under PPT 8.
            If NAge = 25 And PPT = 9 Then
                factor = 1.95
            End If
            If NAge = 26 And PPT = 9 Then
                factor = 2.0
            End If
            If NAge = 27 And PPT = 9 Then
                factor = 2.0
            End If
            If NAge = 28 And PPT = 9 Then
                factor = 2.05
            End If
            If NAge = 29 And PPT = 9 Then
                factor = 2.1
            End If
            If NAge = 30 And PPT = 9 Then
                factor = 2.1
            End If
            If NAge = 31 And PPT = 9 Then
                factor = 2.15
            End If
            If NAge = 32 And PPT = 9 Then
                factor = 2.15
            End If
            If NAge = 33 And PPT = 9 Then
                factor = 2.2
            End If
            If NAge = 34 And PPT = 9 Then
                factor = 2.2
            End If
            If NAge = 35 And PPT = 9 Then
                factor = 2.25
            End If
            If NAge = 36 And PPT = 9 Then
                factor = 2.25
            End If
            If NAge = 37 And PPT = 9 Then
                factor = 2.25
            End If
            If NAge = 38 And PPT = 9 Then
                factor = 2.3
            End If
            If NAge = 39 And PPT = 9 Then
                factor = 2.3
            End If
            If NAge = 40 And PPT = 9 Then
                factor = 2.35
            End If
            If NAge = 41 And PPT = 9 Then
                factor = 2.35
            End If
            If NAge = 42 And PPT = 9 Then
                factor = 2.35
            End If
            If NAge = 43 And PPT = 9 Then
                factor = 2.35
            End If
            If NAge = 44 And PPT = 9 Then
                factor = 2.4
            End If
            If NAge = 45 And PPT = 9 Then
                factor = 2.4
            End If
            If NAge = 46 And PPT = 9 Then
                factor = 2.4
            End If
            If NAge = 47 And PPT = 9 Then
                factor = 2.4
            End If
            If NAge = 48 And PPT = 9 Then
                factor = 2.45
            End If
            ' This is the last PPT 9 entry: NAge 49, which is Age 21, with factor 2.45, the same
            ' as NAge 48. Age 20 with PPT 9 returns 0.
            If NAge = 49 And PPT = 9 Then
                factor = 2.45
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 10 And PPT = 10 Then
                ' The PPT 10 block covers NAge 10 through 50, which is Age 60 down to Age 20. Age
                ' 61 with PPT 10 gives NAge 9, one short of the block's first entry, so it returns
                ' 0. PPT 9 does cover that age.
                factor = 1.0
            End If
            If NAge = 11 And PPT = 10 Then
                factor = 1.1
            End If
            If NAge = 12 And PPT = 10 Then
                factor = 1.15
            End If
            If NAge = 13 And PPT = 10 Then
                factor = 1.25
            End If
            If NAge = 14 And PPT = 10 Then
                factor = 1.3
            End If
            If NAge = 15 And PPT = 10 Then
                factor = 1.35
            End If
            If NAge = 16 And PPT = 10 Then
                factor = 1.4
            End If
            If NAge = 17 And PPT = 10 Then
                factor = 1.45
            End If
            If NAge = 18 And PPT = 10 Then
                factor = 1.5
            End If
            If NAge = 19 And PPT = 10 Then
                factor = 1.55
            End If
            If NAge = 20 And PPT = 10 Then
                factor = 1.6
            End If
            If NAge = 21 And PPT = 10 Then
                factor = 1.65
            End If
            If NAge = 22 And PPT = 10 Then
                factor = 1.7
            End If
            If NAge = 23 And PPT = 10 Then
                factor = 1.75
            End If
            If NAge = 24 And PPT = 10 Then
                factor = 1.75
            End If
            If NAge = 25 And PPT = 10 Then
                factor = 1.8
            End If
            If NAge = 26 And PPT = 10 Then
                factor = 1.85
            End If
            If NAge = 27 And PPT = 10 Then
                factor = 1.85
            End If
            If NAge = 28 And PPT = 10 Then
                factor = 1.9
            End If
            If NAge = 29 And PPT = 10 Then
                factor = 1.9
            End If
            If NAge = 30 And PPT = 10 Then
                factor = 1.95
            End If
            If NAge = 31 And PPT = 10 Then
                factor = 1.95
            End If
            If NAge = 32 And PPT = 10 Then
                factor = 2.0
            End If
            If NAge = 33 And PPT = 10 Then
                factor = 2.0
            End If
            If NAge = 34 And PPT = 10 Then
                factor = 2.05
            End If
            ' Worked case: Age 35 with PPT 10 gives NAge 35 and a factor of 2.05, shared with NAge
            ' 34. From here to the end of the block the factor climbs only from 2.05 to 2.25 over
            ' fifteen more NAge values.
            If NAge = 35 And PPT = 10 Then
                factor = 2.05
            End If
            If NAge = 36 And PPT = 10 Then
                factor = 2.1
            End If
            If NAge = 37 And PPT = 10 Then
                factor = 2.1
            End If
            If NAge = 38 And PPT = 10 Then
                factor = 2.1
            End If
            If NAge = 39 And PPT = 10 Then
                factor = 2.15
            End If
            If NAge = 40 And PPT = 10 Then
                factor = 2.15
            End If
            If NAge = 41 And PPT = 10 Then
                factor = 2.15
            End If
            If NAge = 42 And PPT = 10 Then
                factor = 2.2
            End If
            If NAge = 43 And PPT = 10 Then
                factor = 2.2
            End If
            If NAge = 44 And PPT = 10 Then
                factor = 2.2
            End If
            If NAge = 45 And PPT = 10 Then
                factor = 2.2
            End If
            If NAge = 46 And PPT = 10 Then
                factor = 2.25
            End If
            If NAge = 47 And PPT = 10 Then
                factor = 2.25
            End If
            If NAge = 48 And PPT = 10 Then
                factor = 2.25
            End If
            If NAge = 49 And PPT = 10 Then
                factor = 2.25
            End If
            ' This is the last PPT 10 entry: NAge 50, which is Age 20, with factor 2.25. The value
            ' is unchanged from NAge 46 onward, so Ages 24 through 20 share it. Age 19 with PPT 10
            ' returns 0.
            If NAge = 50 And PPT = 10 Then
                factor = 2.25
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 11 And PPT = 11 Then
                ' The PPT 11 block covers NAge 11 through 51, which is Age 59 down to Age 19. It
                ' is the last block whose top NAge is PPT plus 40. From the next block on, the top
                ' is fixed at 52 instead.
                factor = 1.0
            End If
            If NAge = 12 And PPT = 11 Then
                factor = 1.1
            End If
            If NAge = 13 And PPT = 11 Then
                factor = 1.15
            End If
            If NAge = 14 And PPT = 11 Then
                factor = 1.2
            End If
            If NAge = 15 And PPT = 11 Then
                factor = 1.25
            End If
            If NAge = 16 And PPT = 11 Then
                factor = 1.3
            End If
            If NAge = 17 And PPT = 11 Then
                factor = 1.35
            End If
            If NAge = 18 And PPT = 11 Then
                factor = 1.4
            End If
            If NAge = 19 And PPT = 11 Then
                factor = 1.45
            End If
            If NAge = 20 And PPT = 11 Then
                factor = 1.5
            End If
            If NAge = 21 And PPT = 11 Then
                factor = 1.55
            End If
            If NAge = 22 And PPT = 11 Then
                factor = 1.55
            End If
            If NAge = 23 And PPT = 11 Then
                factor = 1.6
            End If
            If NAge = 24 And PPT = 11 Then
                factor = 1.65
            End If
            If NAge = 25 And PPT = 11 Then
                factor = 1.7
            End If
            If NAge = 26 And PPT = 11 Then
                factor = 1.7
            End If
            If NAge = 27 And PPT = 11 Then
                factor = 1.75
            End If
            If NAge = 28 And PPT = 11 Then
                factor = 1.75
            End If
            If NAge = 29 And PPT = 11 Then
                factor = 1.8
            End If
            If NAge = 30 And PPT = 11 Then
                factor = 1.8
            End If
            If NAge = 31 And PPT = 11 Then
                factor = 1.85
            End If
            If NAge = 32 And PPT = 11 Then
                factor = 1.85
            End If
            If NAge = 33 And PPT = 11 Then
                factor = 1.9
            End If
            If NAge = 34 And PPT = 11 Then
                factor = 1.9
            End If
            If NAge = 35 And PPT = 11 Then
                factor = 1.9
            End If
            If NAge = 36 And PPT = 11 Then
                factor = 1.95
            End If
            If NAge = 37 And PPT = 11 Then
                factor = 1.95
            End If
            If NAge = 38 And PPT = 11 Then
                factor = 1.95
            End If
            If NAge = 39 And PPT = 11 Then
                factor = 2.0
            End If
            ' Worked case: Age 30 with PPT 11 gives NAge 40 and a factor of 2.0. NAge 39, 40 and
            ' 41 all give 2.0, so Ages 31, 30 and 29 cannot be told apart by this result.
            If NAge = 40 And PPT = 11 Then
                factor = 2.0
            End If
            If NAge = 41 And PPT = 11 Then
                factor = 2.0
            End If
            If NAge = 42 And PPT = 11 Then
                factor = 2.05
            End If
            If NAge = 43 And PPT = 11 Then
                factor = 2.05
            End If
            If NAge = 44 And PPT = 11 Then
                factor = 2.05
            End If
            If NAge = 45 And PPT = 11 Then
                factor = 2.05
            End If
            If NAge = 46 And PPT = 11 Then
                factor = 2.1
            End If
            If NAge = 47 And PPT = 11 Then
                factor = 2.1
            End If
            If NAge = 48 And PPT = 11 Then
                factor = 2.1
            End If
            If NAge = 49 And PPT = 11 Then
                factor = 2.1
            End If
            If NAge = 50 And PPT = 11 Then
                factor = 2.1
            End If
            ' This is the last PPT 11 entry: NAge 51, which is Age 19, with factor 2.1. The value
            ' is level across NAge 46 through 51. Age 18 with PPT 11 returns 0, even though every
            ' block from PPT 12 to PPT 30 accepts NAge 52.
            If NAge = 51 And PPT = 11 Then
                factor = 2.1
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 12 And PPT = 12 Then
                ' The PPT 12 block covers NAge 12 through 52, which is Age 58 down to Age 18.
                ' Every later block also stops at 52, so for PPT 12 and above, Age 17 or younger
                ' (NAge 53 or more) returns 0. Blocks shrink from here: PPT 12 has 41 entries,
                ' while PPT 30 has 52 − 30 + 1 = 23.
                factor = 1.0
            End If
            If NAge = 13 And PPT = 12 Then
                factor = 1.1
            End If
            If NAge = 14 And PPT = 12 Then
                factor = 1.15
            End If
            If NAge = 15 And PPT = 12 Then
                factor = 1.2
            End If
            If NAge = 16 And PPT = 12 Then
                factor = 1.25
            End If
            If NAge = 17 And PPT = 12 Then
                factor = 1.3
            End If
            If NAge = 18 And PPT = 12 Then
                factor = 1.3
            End If
            If NAge = 19 And PPT = 12 Then
                factor = 1.35
            End If
            ' Worked case: Age 50 with PPT 12 gives NAge 20 and a factor of 1.4. Under PPT 11 the
            ' same age gives 1.5, and under PPT 13 it gives 1.35.
            If NAge = 20 And PPT = 12 Then
                factor = 1.4
            End If
            If NAge = 21 And PPT = 12 Then
                factor = 1.45
            End If
            If NAge = 22 And PPT = 12 Then
                factor = 1.5
            End If
            If NAge = 23 And PPT = 12 Then
                factor = 1.5
            End If
            If NAge = 24 And PPT = 12 Then
                factor = 1.55
            End If
            If NAge = 25 And PPT = 12 Then
                factor = 1.6
            End If
            If NAge = 26 And PPT = 12 Then
                factor = 1.6
            End If
            If NAge = 27 And PPT = 12 Then
                factor = 1.65
            End If
            If NAge = 28 And PPT = 12 Then
                factor = 1.65
            End If
            If NAge = 29 And PPT = 12 Then
                factor = 1.7
            End If
            If NAge = 30 And PPT = 12 Then
                factor = 1.7
            End If
            If NAge = 31 And PPT = 12 Then
                factor = 1.75
            End If
            If NAge = 32 And PPT = 12 Then
                factor = 1.75
            End If
            If NAge = 33 And PPT = 12 Then
                factor = 1.75
            End If
            If NAge = 34 And PPT = 12 Then
                factor = 1.8
            End If
            If NAge = 35 And PPT = 12 Then
                factor = 1.8
            End If
            If NAge = 36 And PPT = 12 Then
                factor = 1.8
            End If
            If NAge = 37 And PPT = 12 Then
                factor = 1.85
            End If
            If NAge = 38 And PPT = 12 Then
                factor = 1.85
            End If
            If NAge = 39 And PPT = 12 Then
                factor = 1.85
            End If
            If NAge = 40 And PPT = 12 Then
                factor = 1.9
            End If
            If NAge = 41 And PPT = 12 Then
                factor = 1.9
            End If
            If NAge = 42 And PPT = 12 Then
                factor = 1.9
            End If
            If NAge = 43 And PPT = 12 Then
                factor = 1.9
            End If
            If NAge = 44 And PPT = 12 Then
                factor = 1.95
            End If
            If NAge = 45 And PPT = 12 Then
                factor = 1.95
            End If
            If NAge = 46 And PPT = 12 Then
                factor = 1.95
            End If
            If NAge = 47 And PPT = 12 Then
                factor = 1.95
            End If
            If NAge = 48 And PPT = 12 Then
                factor = 1.95
            End If
            If NAge = 49 And PPT = 12 Then
                factor = 2.0
            End If
            If NAge = 50 And PPT = 12 Then
                factor = 2.0
            End If
            If NAge = 51 And PPT = 12 Then
                factor = 2.0
            End If
            ' This is the last PPT 12 entry: NAge 52, which is Age 18, with factor 2.0, level
            ' since NAge 49. For Age 18 the factor falls as PPT rises from here. It is 2.0 at PPT
            ' 12, 1.9 at 13, 1.8 at 14, 1.7 at 15, and reaches 1.2 at PPT 29 and 30.
            If NAge = 52 And PPT = 12 Then
                factor = 2.0
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 13 And PPT = 13 Then
                ' The PPT 13 block covers NAge 13 through 52, which is Age 57 down to Age 18, 40
                ' entries. This is the first block cut short by the shared ceiling of 52 rather
                ' than by PPT plus 40, which would be 53. The first step is 0.05, the smallest
                ' first step so far.
                factor = 1.0
            End If
            If NAge = 14 And PPT = 13 Then
                factor = 1.05
            End If
            If NAge = 15 And PPT = 13 Then
                factor = 1.1
            End If
            If NAge = 16 And PPT = 13 Then
                factor = 1.15
            End If
            If NAge = 17 And PPT = 13 Then
                factor = 1.2
            End If
            If NAge = 18 And PPT = 13 Then
                factor = 1.25
            End If
            If NAge = 19 And PPT = 13 Then
                factor = 1.3
            End If
            If NAge = 20 And PPT = 13 Then
                factor = 1.35
            End If
            If NAge = 21 And PPT = 13 Then
                factor = 1.35
            End If
            If NAge = 22 And PPT = 13 Then
                factor = 1.4
            End If
            If NAge = 23 And PPT = 13 Then
                factor = 1.45
            End If
            If NAge = 24 And PPT = 13 Then
                factor = 1.45
            End If
            If NAge = 25 And PPT = 13 Then
                factor = 1.5
            End If
            If NAge = 26 And PPT = 13 Then
                factor = 1.5
            End If
            If NAge = 27 And PPT = 13 Then
                factor = 1.55
            End If
            If NAge = 28 And PPT = 13 Then
                factor = 1.55
            End If
            If NAge = 29 And PPT = 13 Then
                factor = 1.6
            End If
            If NAge = 30 And PPT = 13 Then
                factor = 1.6
            End If
            If NAge = 31 And PPT = 13 Then
                factor = 1.65
            End If
            If NAge = 32 And PPT = 13 Then
                factor = 1.65
            End If
            If NAge = 33 And PPT = 13 Then
                factor = 1.65
            End If
            If NAge = 34 And PPT = 13 Then
                factor = 1.7
            End If
            If NAge = 35 And PPT = 13 Then
                factor = 1.7
            End If
            If NAge = 36 And PPT = 13 Then
                factor = 1.7
            End If
            If NAge = 37 And PPT = 13 Then
                factor = 1.75
            End If
            If NAge = 38 And PPT = 13 Then
                factor = 1.75
            End If
            If NAge = 39 And PPT = 13 Then
                factor = 1.75
            End If
            If NAge = 40 And PPT = 13 Then
                factor = 1.8
            End If
            If NAge = 41 And PPT = 13 Then
                factor = 1.8
            End If
            If NAge = 42 And PPT = 13 Then
                factor = 1.8
            End If
            If NAge = 43 And PPT = 13 Then
                factor = 1.8
            End If
            If NAge = 44 And PPT = 13 Then
                factor = 1.85
            End If
            If NAge = 45 And PPT = 13 Then
                factor = 1.85
            End If
            If NAge = 46 And PPT = 13 Then
                factor = 1.85
            End If
            If NAge = 47 And PPT = 13 Then
                factor = 1.85
            End If
            If NAge = 48 And PPT = 13 Then
                factor = 1.85
            End If
            If NAge = 49 And PPT = 13 Then
                factor = 1.85
            End If
            ' Worked case: Age 20 with PPT 13 gives NAge 50 and a factor of 1.9. NAge 44 to 49 sit
            ' one notch lower at 1.85, so Age 21 gets 1.85 while Age 20 gets 1.9.
            If NAge = 50 And PPT = 13 Then
                factor = 1.9
            End If
            If NAge = 51 And PPT = 13 Then
                factor = 1.9
            End If
            ' This is the last PPT 13 entry: NAge 52, which is Age 18, with factor 1.9. NAge 50,
            ' 51 and 52 are all 1.9. Age 17 with PPT 13 returns 0.
            If NAge = 52 And PPT = 13 Then
                factor = 1.9
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 14 And PPT = 14 Then
                ' The PPT 14 block covers NAge 14 through 52, which is Age 56 down to Age 18, 39
                ' entries. Age 57 with PPT 14 gives NAge 13, below the block's first entry, so it
                ' returns 0. PPT 13 does accept Age 57.
                factor = 1.0
            End If
            If NAge = 15 And PPT = 14 Then
                factor = 1.05
            End If
            If NAge = 16 And PPT = 14 Then
                factor = 1.1
            End If
            If NAge = 17 And PPT = 14 Then
                factor = 1.15
            End If
            If NAge = 18 And PPT = 14 Then
                factor = 1.2
            End If
            If NAge = 19 And PPT = 14 Then
                factor = 1.25
            End If
            If NAge = 20 And PPT = 14 Then
                factor = 1.25
            End If
            If NAge = 21 And PPT = 14 Then
                factor = 1.3
            End If
            If NAge = 22 And PPT = 14 Then
                factor = 1.35
            End If
            If NAge = 23 And PPT = 14 Then
                factor = 1.35
            End If
            If NAge = 24 And PPT = 14 Then
                factor = 1.4
            End If
            If NAge = 25 And PPT = 14 Then
                factor = 1.4
            End If
            If NAge = 26 And PPT = 14 Then
                factor = 1.45
            End If
            If NAge = 27 And PPT = 14 Then
                factor = 1.45
            End If
            If NAge = 28 And PPT = 14 Then
                factor = 1.5
            End If
            If NAge = 29 And PPT = 14 Then
                factor = 1.5
            End If
            ' Worked case: Age 40 with PPT 14 gives NAge 30 and a factor of 1.55. NAge 31 and 32
            ' give the same value, so Ages 40, 39 and 38 share it.
            If NAge = 30 And PPT = 14 Then
                factor = 1.55
            End If
            If NAge = 31 And PPT = 14 Then
                factor = 1.55
            End If
            If NAge = 32 And PPT = 14 Then
                factor = 1.55
            End If
            If NAge = 33 And PPT = 14 Then
                factor = 1.6
            End If
            If NAge = 34 And PPT = 14 Then
                factor = 1.6
            End If
            If NAge = 35 And PPT = 14 Then
                factor = 1.6
            End If
            If NAge = 36 And PPT = 14 Then
                factor = 1.65
            End If
            If NAge = 37 And PPT = 14 Then
                factor = 1.65
            End If
            If NAge = 38 And PPT = 14 Then
                factor = 1.65
            End If
            If NAge = 39 And PPT = 14 Then
                factor = 1.7
            End If
            If NAge = 40 And PPT = 14 Then
                factor = 1.7
            End If
            If NAge = 41 And PPT = 14 Then
                factor = 1.7
            End If
            If NAge = 42 And PPT = 14 Then
                factor = 1.7
            End If
            If NAge = 43 And PPT = 14 Then
                factor = 1.75
            End If
            If NAge = 44 And PPT = 14 Then
                factor = 1.75
            End If
            If NAge = 45 And PPT = 14 Then
                factor = 1.75
            End If
            If NAge = 46 And PPT = 14 Then
                factor = 1.75
            End If
            If NAge = 47 And PPT = 14 Then
                factor = 1.75
            End If
            If NAge = 48 And PPT = 14 Then
                factor = 1.75
            End If
            If NAge = 49 And PPT = 14 Then
                factor = 1.8
            End If
            If NAge = 50 And PPT = 14 Then
                factor = 1.8
            End If
            If NAge = 51 And PPT = 14 Then
                factor = 1.8
            End If
            ' This is the last PPT 14 entry: NAge 52, which is Age 18, with factor 1.8. The factor
            ' is 1.8 from NAge 49 onward, so Ages 21 through 18 all return 1.8 under PPT 14.
            If NAge = 52 And PPT = 14 Then
                factor = 1.8
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 15 And PPT = 15 Then
                ' The PPT 15 block covers NAge 15 through 52, which is Age 55 down to Age 18, 38
                ' entries. It starts at 1.0 and rises in 0.05 steps, often holding each value for
                ' two or more NAge values.
                factor = 1.0
            End If
            If NAge = 16 And PPT = 15 Then
                factor = 1.05
            End If
            If NAge = 17 And PPT = 15 Then
                factor = 1.1
            End If
            If NAge = 18 And PPT = 15 Then
                factor = 1.15
            End If
            If NAge = 19 And PPT = 15 Then
                factor = 1.2
            End If
            If NAge = 20 And PPT = 15 Then
                factor = 1.2
            End If
            If NAge = 21 And PPT = 15 Then
                factor = 1.25
            End If
            If NAge = 22 And PPT = 15 Then
                factor = 1.25
            End If
            If NAge = 23 And PPT = 15 Then
                factor = 1.3
            End If
            If NAge = 24 And PPT = 15 Then
                factor = 1.35
            End If
            ' Worked case: Age 45 with PPT 15 gives NAge 25 and a factor of 1.35, the same as NAge
            ' 24. NAge 26 moves up to 1.4.
            If NAge = 25 And PPT = 15 Then
                factor = 1.35
            End If
            If NAge = 26 And PPT = 15 Then
                factor = 1.4
            End If
            If NAge = 27 And PPT = 15 Then
                factor = 1.4
            End If
            If NAge = 28 And PPT = 15 Then
                factor = 1.45
            End If
            If NAge = 29 And PPT = 15 Then
                factor = 1.45
            End If
            If NAge = 30 And PPT = 15 Then
                factor = 1.45
            End If
            If NAge = 31 And PPT = 15 Then
                factor = 1.5
            End If
            If NAge = 32 And PPT = 15 Then
                factor = 1.5
            End If
            If NAge = 33 And PPT = 15 Then
                factor = 1.5
            End If
            If NAge = 34 And PPT = 15 Then
                factor = 1.55
            End If
            If NAge = 35 And PPT = 15 Then
                factor = 1.55
            End If
            If NAge = 36 And PPT = 15 Then
                factor = 1.55
            End If
            If NAge = 37 And PPT = 15 Then
                factor = 1.6
            End If
            If NAge = 38 And PPT = 15 Then
                factor = 1.6
            End If
            If NAge = 39 And PPT = 15 Then
                factor = 1.6
            End If
            If NAge = 40 And PPT = 15 Then
                factor = 1.6
            End If
            If NAge = 41 And PPT = 15 Then
                factor = 1.65
            End If
            If NAge = 42 And PPT = 15 Then
                factor = 1.65
            End If
            If NAge = 43 And PPT = 15 Then
                factor = 1.65
            End If
            If NAge = 44 And PPT = 15 Then
                factor = 1.65
            End If
            If NAge = 45 And PPT = 15 Then
                factor = 1.65
            End If
            If NAge = 46 And PPT = 15 Then
                factor = 1.7
            End If
            If NAge = 47 And PPT = 15 Then
                factor = 1.7
            End If
            If NAge = 48 And PPT = 15 Then
                factor = 1.7
            End If
            If NAge = 49 And PPT = 15 Then
                factor = 1.7
            End If
            If NAge = 50 And PPT = 15 Then
                factor = 1.7
            End If
            If NAge = 51 And PPT = 15 Then
                factor = 1.7
            End If
            ' This is the last PPT 15 entry: NAge 52, which is Age 18, with factor 1.7. The value
            ' has been 1.7 since NAge 46, so seven consecutive ages, 24 through 18, share it.
            If NAge = 52 And PPT = 15 Then
                factor = 1.7
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 16 And PPT = 16 Then
                ' The PPT 16 block covers NAge 16 through 52, which is Age 54 down to Age 18, 37
                ' entries. Age 55 with PPT 16 gives NAge 15, below the block's first entry, and
                ' returns 0.
                factor = 1.0
            End If
            If NAge = 17 And PPT = 16 Then
                factor = 1.05
            End If
            If NAge = 18 And PPT = 16 Then
                factor = 1.1
            End If
            If NAge = 19 And PPT = 16 Then
                factor = 1.15
            End If

            If NAge = 20 And PPT = 16 Then
                factor = 1.15
            End If
            If NAge = 21 And PPT = 16 Then
                factor = 1.2
            End If
            If NAge = 22 And PPT = 16 Then
                factor = 1.2
            End If
            ' Worked case: Age 47 with PPT 16 gives NAge 23 and a factor of 1.25. The neighbours
            ' are 1.2 at NAge 22 and 1.3 at NAge 24.
            If NAge = 23 And PPT = 16 Then
                factor = 1.25
            End If
            If NAge = 24 And PPT = 16 Then
                factor = 1.3
            End If
            If NAge = 25 And PPT = 16 Then
                factor = 1.3
            End If
            If NAge = 26 And PPT = 16 Then
                factor = 1.35
            End If
            If NAge = 27 And PPT = 16 Then
                factor = 1.35
            End If
            If NAge = 28 And PPT = 16 Then
                factor = 1.35
            End If
            If NAge = 29 And PPT = 16 Then
                factor = 1.4
            End If
            If NAge = 30 And PPT = 16 Then
                factor = 1.4
            End If
            If NAge = 31 And PPT = 16 Then
                factor = 1.45
            End If
            If NAge = 32 And PPT = 16 Then
                factor = 1.45
            End If
            If NAge = 33 And PPT = 16 Then
                factor = 1.45
            End If
            If NAge = 34 And PPT = 16 Then
                factor = 1.5
            End If
            If NAge = 35 And PPT = 16 Then
                factor = 1.5
            End If
            If NAge = 36 And PPT = 16 Then
                factor = 1.5
            End If
            If NAge = 37 And PPT = 16 Then
                factor = 1.5
            End If
            If NAge = 38 And PPT = 16 Then
                factor = 1.55
            End If
            If NAge = 39 And PPT = 16 Then
                factor = 1.55
            End If
            If NAge = 40 And PPT = 16 Then
                factor = 1.55
            End If
            If NAge = 41 And PPT = 16 Then
                factor = 1.55
            End If
            If NAge = 42 And PPT = 16 Then
                factor = 1.55
            End If
            If NAge = 43 And PPT = 16 Then
                factor = 1.6
            End If
            If NAge = 44 And PPT = 16 Then
                factor = 1.6
            End If
            If NAge = 45 And PPT = 16 Then
                factor = 1.6
            End If
            If NAge = 46 And PPT = 16 Then
                factor = 1.6
            End If
            If NAge = 47 And PPT = 16 Then
                factor = 1.6
            End If
            If NAge = 48 And PPT = 16 Then
                factor = 1.6
            End If
            If NAge = 49 And PPT = 16 Then
                factor = 1.65
            End If
            If NAge = 50 And PPT = 16 Then
                factor = 1.65
            End If
            If NAge = 51 And PPT = 16 Then
                factor = 1.65
            End If
            ' This is the last PPT 16 entry: NAge 52, which is Age 18, with factor 1.65. NAge 49
            ' through 52 all give 1.65.
            If NAge = 52 And PPT = 16 Then
                factor = 1.65
            End If

            '{PPT:[AGE:FACTOR]}
            If NAge = 17 And PPT = 17 Then
                ' The PPT 17 block covers NAge 17 through 52, which is Age 53 down to Age 18, 36
                ' entries. It starts at 1.0 and ends at 1.6.
                factor = 1.0
            End If
            If NAge = 18 And PPT = 17 Then
                factor = 1.05
            End If
            If NAge = 19 And PPT = 17 Then
                factor = 1.1
            End If
            If NAge = 20 And PPT = 17 Then
                factor = 1.1
            End If
            If NAge = 21 And PPT = 17 Then
                factor = 1.15
            End If
            If NAge = 22 And PPT = 17 Then
                factor = 1.2
            End If
            If NAge = 23 And PPT = 17 Then
                factor = 1.2
            End If
            If NAge = 24 And PPT = 17 Then
                factor = 1.25
            End If
            If NAge = 25 And PPT = 17 Then
                factor = 1.25
            End If
            If NAge = 26 And PPT = 17 Then
                factor = 1.3
            End If
            If NAge = 27 And PPT = 17 Then
                factor = 1.3
            End If
            If NAge = 28 And PPT = 17 Then
                factor = 1.3
            End If
            If NAge = 29 And PPT = 17 Then
                factor = 1.35
            End If
            If NAge = 30 And PPT = 17 Then
                factor = 1.35
            End If
            ' Worked case: Age 39 with PPT 17 gives NAge 31 and a factor of 1.4. NAge 31 through
            ' 34 all hold 1.4, so Ages 39 to 36 return the same value.
            If NAge = 31 And PPT = 17 Then
                factor = 1.4
            End If
            If NAge = 32 And PPT = 17 Then
                factor = 1.4
            End If
            If NAge = 33 And PPT = 17 Then
                factor = 1.4
            End If
            If NAge = 34 And PPT = 17 Then
                factor = 1.4
            End If
            If NAge = 35 And PPT = 17 Then
                factor = 1.45
            End If
            If NAge = 36 And PPT = 17 Then
                factor = 1.45
            End If
            If NAge = 37 And PPT = 17 Then
                factor = 1.45
            End If
            If NAge = 38 And PPT = 17 Then
                factor = 1.45
            End If
            If NAge = 39 And PPT = 17 Then
                factor = 1.5
            End If
            If NAge = 40 And PPT = 17 Then
                factor = 1.5
            End If
            If NAge = 41 And PPT = 17 Then
                factor = 1.5
            End If
            If NAge = 42 And PPT = 17 Then
                factor = 1.5
            End If
            If NAge = 43 And PPT = 17 Then
                factor = 1.55
            End If
            If NAge = 44 And PPT = 17 Then
                factor = 1.55
            End If
            If NAge = 45 And PPT = 17 Then
                factor = 1.55
            End If
            If NAge = 46 And PPT = 17 Then
                factor = 1.55
            End If
            If NAge = 47 And PPT = 17 Then
                factor = 1.55
            End If
            If NAge = 48 And PPT = 17 Then
                factor = 1.55
            End If
            If NAge = 49 And PPT = 17 Then
                factor = 1.55
            End If
            If NAge = 50 And PPT = 17 Then
                factor = 1.6
            End If
            If NAge = 51 And PPT = 17 Then
                factor = 1.6
            End If
            ' This is the last PPT 17 entry: NAge 52, which is Age 18, with factor 1.6, level from
            ' NAge 50. Age 17 with PPT 17 gives NAge 53 and returns 0.
            If NAge = 52 And PPT = 17 Then
                factor = 1.6
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 18 And PPT = 18 Then
                ' The PPT 18 block covers NAge 18 through 52, which is Age 52 down to Age 18, 35
                ' entries. The first entry here is Age 52, while the first PPT 5 entry is Age 65.
                ' The oldest accepted age is always 70 minus PPT.
                factor = 1.0
            End If
            If NAge = 19 And PPT = 18 Then
                factor = 1.05
            End If
            If NAge = 20 And PPT = 18 Then
                factor = 1.1
            End If
            If NAge = 21 And PPT = 18 Then
                factor = 1.1
            End If
            If NAge = 22 And PPT = 18 Then
                factor = 1.15
            End If
            If NAge = 23 And PPT = 18 Then
                factor = 1.15
            End If
            If NAge = 24 And PPT = 18 Then
                factor = 1.2
            End If
            If NAge = 25 And PPT = 18 Then
                factor = 1.2
            End If
            If NAge = 26 And PPT = 18 Then
                factor = 1.25
            End If
            If NAge = 27 And PPT = 18 Then
                factor = 1.25
            End If
            If NAge = 28 And PPT = 18 Then
                factor = 1.3
            End If
            If NAge = 29 And PPT = 18 Then
                factor = 1.3
            End If
            If NAge = 30 And PPT = 18 Then
                factor = 1.3
            End If
            If NAge = 31 And PPT = 18 Then
                factor = 1.35
            End If
            If NAge = 32 And PPT = 18 Then
                factor = 1.35
            End If
            If NAge = 33 And PPT = 18 Then
                factor = 1.35
            End If
            If NAge = 34 And PPT = 18 Then
                factor = 1.35
            End If
            If NAge = 35 And PPT = 18 Then
                factor = 1.4
            End If
            If NAge = 36 And PPT = 18 Then
                factor = 1.4
            End If
            If NAge = 37 And PPT = 18 Then
                factor = 1.4
            End If
            If NAge = 38 And PPT = 18 Then
                factor = 1.45
            End If
            If NAge = 39 And PPT = 18 Then
                factor = 1.45
            End If
            ' Worked case: Age 30 with PPT 18 gives NAge 40 and a factor of 1.45. The value is
            ' 1.45 across NAge 38 through 43, a run of six ages.
            If NAge = 40 And PPT = 18 Then
                factor = 1.45
            End If
            If NAge = 41 And PPT = 18 Then
                factor = 1.45
            End If
            If NAge = 42 And PPT = 18 Then
                factor = 1.45
            End If
            If NAge = 43 And PPT = 18 Then
                factor = 1.45
            End If
            If NAge = 44 And PPT = 18 Then
                factor = 1.5
            End If
            If NAge = 45 And PPT = 18 Then
                factor = 1.5
            End If
            If NAge = 46 And PPT = 18 Then
                factor = 1.5
            End If
            If NAge = 47 And PPT = 18 Then
                factor = 1.5
            End If
            If NAge = 48 And PPT = 18 Then
                factor = 1.5
            End If
            If NAge = 49 And PPT = 18 Then
                factor = 1.5
            End If
            If NAge = 50 And PPT = 18 Then
                factor = 1.55
            End If
            If NAge = 51 And PPT = 18 Then
                factor = 1.55
            End If
            ' This is the last PPT 18 entry: NAge 52, which is Age 18, with factor 1.55. NAge 50,
            ' 51 and 52 share it.
            If NAge = 52 And PPT = 18 Then
                factor = 1.55
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 19 And PPT = 19 Then
                ' The PPT 19 block covers NAge 19 through 52, which is Age 51 down to Age 18, 34
                ' entries. It starts at 1.0 and rises only to 1.5 by its end.
                factor = 1.0
            End If
            If NAge = 20 And PPT = 19 Then
                factor = 1.05
            End If
            If NAge = 21 And PPT = 19 Then
                factor = 1.1
            End If
            If NAge = 22 And PPT = 19 Then
                factor = 1.1
            End If
            If NAge = 23 And PPT = 19 Then
                factor = 1.15
            End If
            If NAge = 24 And PPT = 19 Then
                factor = 1.15
            End If
            If NAge = 25 And PPT = 19 Then
                factor = 1.2
            End If
            If NAge = 26 And PPT = 19 Then
                factor = 1.2
            End If
            If NAge = 27 And PPT = 19 Then
                factor = 1.2
            End If
            If NAge = 28 And PPT = 19 Then
                factor = 1.25
            End If
            If NAge = 29 And PPT = 19 Then
                factor = 1.25
            End If
            If NAge = 30 And PPT = 19 Then
                factor = 1.25
            End If
            If NAge = 31 And PPT = 19 Then
                factor = 1.3
            End If
            If NAge = 32 And PPT = 19 Then
                factor = 1.3
            End If
            If NAge = 33 And PPT = 19 Then
                factor = 1.3
            End If
            ' Worked case: Age 36 with PPT 19 gives NAge 34 and a factor of 1.35. The value holds
            ' through NAge 37 and rises to 1.4 at NAge 38.
            If NAge = 34 And PPT = 19 Then
                factor = 1.35
            End If
            If NAge = 35 And PPT = 19 Then
                factor = 1.35
            End If
            If NAge = 36 And PPT = 19 Then
                factor = 1.35
            End If
            If NAge = 37 And PPT = 19 Then
                factor = 1.35
            End If
            If NAge = 38 And PPT = 19 Then
                factor = 1.4
            End If
            If NAge = 39 And PPT = 19 Then
                factor = 1.4
            End If
            If NAge = 40 And PPT = 19 Then
                factor = 1.4
            End If
            If NAge = 41 And PPT = 19 Then
                factor = 1.4
            End If
            If NAge = 42 And PPT = 19 Then
                factor = 1.4
            End If
            If NAge = 43 And PPT = 19 Then
                factor = 1.45
            End If
            If NAge = 44 And PPT = 19 Then
                factor = 1.45
            End If
            If NAge = 45 And PPT = 19 Then
                factor = 1.45
            End If
            If NAge = 46 And PPT = 19 Then
                factor = 1.45
            End If
            If NAge = 47 And PPT = 19 Then
                factor = 1.45
            End If
            If NAge = 48 And PPT = 19 Then
                factor = 1.45
            End If
            If NAge = 49 And PPT = 19 Then
                factor = 1.45
            End If
            If NAge = 50 And PPT = 19 Then
                factor = 1.5
            End If
            If NAge = 51 And PPT = 19 Then
                factor = 1.5
            End If
            ' This is the last PPT 19 entry: NAge 52, which is Age 18, with factor 1.5. NAge 43
            ' through 49 sit at 1.45, and NAge 50 through 52 sit at 1.5.
            If NAge = 52 And PPT = 19 Then
                factor = 1.5
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 20 And PPT = 20 Then
                ' The PPT 20 block covers NAge 20 through 52, which is Age 50 down to Age 18, 33
                ' entries. Age 51 with PPT 20 gives NAge 19, below the block's first entry, and
                ' returns 0.
                factor = 1.0
            End If
            If NAge = 21 And PPT = 20 Then
                factor = 1.05
            End If
            ' Worked case: Age 48 with PPT 20 gives NAge 22 and a factor of 1.05, the same as NAge
            ' 21. This is the first block whose second and third entries are equal.
            If NAge = 22 And PPT = 20 Then
                factor = 1.05
            End If
            If NAge = 23 And PPT = 20 Then
                factor = 1.1
            End If
            If NAge = 24 And PPT = 20 Then
                factor = 1.1
            End If
            If NAge = 25 And PPT = 20 Then
                factor = 1.15
            End If
            If NAge = 26 And PPT = 20 Then
                factor = 1.15
            End If
            If NAge = 27 And PPT = 20 Then
                factor = 1.2
            End If
            If NAge = 28 And PPT = 20 Then
                factor = 1.2
            End If
            If NAge = 29 And PPT = 20 Then
                factor = 1.2
            End If
            If NAge = 30 And PPT = 20 Then
                factor = 1.25
            End If
            If NAge = 31 And PPT = 20 Then
                factor = 1.25
            End If
            If NAge = 32 And PPT = 20 Then
                factor = 1.25
            End If
            If NAge = 33 And PPT = 20 Then
                factor = 1.3
            End If
            If NAge = 34 And PPT = 20 Then
                factor = 1.3
            End If
            If NAge = 35 And PPT = 20 Then
                factor = 1.3
            End If
            If NAge = 36 And PPT = 20 Then
                factor = 1.3
            End If
            If NAge = 37 And PPT = 20 Then
                factor = 1.35
            End If
            If NAge = 38 And PPT = 20 Then
                factor = 1.35
            End If
            If NAge = 39 And PPT = 20 Then
                factor = 1.35
            End If
            If NAge = 40 And PPT = 20 Then
                factor = 1.35
            End If
            If NAge = 41 And PPT = 20 Then
                factor = 1.35
            End If
            If NAge = 42 And PPT = 20 Then
                factor = 1.4
            End If
            If NAge = 43 And PPT = 20 Then
                factor = 1.4
            End If
            If NAge = 44 And PPT = 20 Then
                factor = 1.4
            End If
            If NAge = 45 And PPT = 20 Then
                factor = 1.4
            End If
            If NAge = 46 And PPT = 20 Then
                factor = 1.4
            End If
            If NAge = 47 And PPT = 20 Then
                factor = 1.4
            End If
            If NAge = 48 And PPT = 20 Then
                factor = 1.4
            End If
            If NAge = 49 And PPT = 20 Then
                factor = 1.45
            End If
            If NAge = 50 And PPT = 20 Then
                factor = 1.45
            End If
            If NAge = 51 And PPT = 20 Then
                factor = 1.45
            End If
            ' This is the last PPT 20 entry: NAge 52, which is Age 18, with factor 1.45. NAge 49
            ' through 52 share it.
            If NAge = 52 And PPT = 20 Then
                factor = 1.45
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 21 And PPT = 21 Then
                ' The PPT 21 block covers NAge 21 through 52, which is Age 49 down to Age 18, 32
                ' entries. Across the whole block the factor only spans 1.0 to 1.4.
                factor = 1.0
            End If
            If NAge = 22 And PPT = 21 Then
                factor = 1.05
            End If
            If NAge = 23 And PPT = 21 Then
                factor = 1.05
            End If
            If NAge = 24 And PPT = 21 Then
                factor = 1.1
            End If
            If NAge = 25 And PPT = 21 Then
                factor = 1.1
            End If
            If NAge = 26 And PPT = 21 Then
                factor = 1.15
            End If
            If NAge = 27 And PPT = 21 Then
                factor = 1.15
            End If
            If NAge = 28 And PPT = 21 Then
                factor = 1.15
            End If
            If NAge = 29 And PPT = 21 Then
                factor = 1.2
            End If
            If NAge = 30 And PPT = 21 Then
                factor = 1.2
            End If
            If NAge = 31 And PPT = 21 Then
                factor = 1.2
            End If
            If NAge = 32 And PPT = 21 Then
                factor = 1.25
            End If
            If NAge = 33 And PPT = 21 Then
                factor = 1.25
            End If
            If NAge = 34 And PPT = 21 Then
                factor = 1.25
            End If
            If NAge = 35 And PPT = 21 Then
                factor = 1.25
            End If
            If NAge = 36 And PPT = 21 Then
                factor = 1.3
            End If
            If NAge = 37 And PPT = 21 Then
                factor = 1.3
            End If
            If NAge = 38 And PPT = 21 Then
                factor = 1.3
            End If
            If NAge = 39 And PPT = 21 Then
                factor = 1.3
            End If
            ' Worked case: Age 30 with PPT 21 gives NAge 40 and a factor of 1.35. That value lasts
            ' through NAge 46, seven consecutive entries, before 1.4 begins at NAge 47.
            If NAge = 40 And PPT = 21 Then
                factor = 1.35
            End If
            If NAge = 41 And PPT = 21 Then
                factor = 1.35
            End If
            If NAge = 42 And PPT = 21 Then
                factor = 1.35
            End If
            If NAge = 43 And PPT = 21 Then
                factor = 1.35
            End If
            If NAge = 44 And PPT = 21 Then
                factor = 1.35
            End If
            If NAge = 45 And PPT = 21 Then
                factor = 1.35
            End If
            If NAge = 46 And PPT = 21 Then
                factor = 1.35
            End If
            If NAge = 47 And PPT = 21 Then
                factor = 1.4
            End If
            If NAge = 48 And PPT = 21 Then
                factor = 1.4
            End If
            If NAge = 49 And PPT = 21 Then
                factor = 1.4
            End If
            If NAge = 50 And PPT = 21 Then
                factor = 1.4
            End If
            If NAge = 51 And PPT = 21 Then
                factor = 1.4
            End If
            ' This is the last PPT 21 entry: NAge 52, which is Age 18, with factor 1.4. NAge 47
            ' through 52 all give 1.4.
            If NAge = 52 And PPT = 21 Then
                factor = 1.4
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 22 And PPT = 22 Then
                ' The PPT 22 block covers NAge 22 through 52, which is Age 48 down to Age 18, 31
                ' entries. Age 49 with PPT 22 gives NAge 21 and returns 0.
                factor = 1.0
            End If
            If NAge = 23 And PPT = 22 Then
                factor = 1.05
            End If
            If NAge = 24 And PPT = 22 Then
                factor = 1.05
            End If
            If NAge = 25 And PPT = 22 Then
                factor = 1.1
            End If
            If NAge = 26 And PPT = 22 Then
                factor = 1.1
            End If
            If NAge = 27 And PPT = 22 Then
                factor = 1.1
            End If
            If NAge = 28 And PPT = 22 Then
                factor = 1.15
            End If
            If NAge = 29 And PPT = 22 Then
                factor = 1.15
            End If
            If NAge = 30 And PPT = 22 Then
                factor = 1.2
            End If
            If NAge = 31 And PPT = 22 Then
                factor = 1.2
            End If
            If NAge = 32 And PPT = 22 Then
                factor = 1.2
            End If
            If NAge = 33 And PPT = 22 Then
                factor = 1.2
            End If
            If NAge = 34 And PPT = 22 Then
                factor = 1.25
            End If
            If NAge = 35 And PPT = 22 Then
                factor = 1.25
            End If
            If NAge = 36 And PPT = 22 Then
                factor = 1.25
            End If
            If NAge = 37 And PPT = 22 Then
                factor = 1.25
            End If
            If NAge = 38 And PPT = 22 Then
                factor = 1.3
            End If
            If NAge = 39 And PPT = 22 Then
                factor = 1.3
            End If
            If NAge = 40 And PPT = 22 Then
                factor = 1.3
            End If
            If NAge = 41 And PPT = 22 Then
                factor = 1.3
            End If
            If NAge = 42 And PPT = 22 Then
                factor = 1.3
            End If
            If NAge = 43 And PPT = 22 Then
                factor = 1.3
            End If
            If NAge = 44 And PPT = 22 Then
                factor = 1.35
            End If
            ' Worked case: Age 25 with PPT 22 gives NAge 45 and a factor of 1.35. NAge 44 through
            ' 51 all give 1.35, eight consecutive entries.
            If NAge = 45 And PPT = 22 Then
                factor = 1.35
            End If
            If NAge = 46 And PPT = 22 Then
                factor = 1.35
            End If
            If NAge = 47 And PPT = 22 Then
                factor = 1.35
            End If
            If NAge = 48 And PPT = 22 Then
                factor = 1.35
            End If
            If NAge = 49 And PPT = 22 Then
                factor = 1.35
            End If
            If NAge = 50 And PPT = 22 Then
                factor = 1.35
            End If
            If NAge = 51 And PPT = 22 Then
                factor = 1.35
            End If
            ' This is the last PPT 22 entry: NAge 52, which is Age 18, with factor 1.4. It is the
            ' only entry in the block above 1.35, so among PPT 22 ages only Age 18 gets 1.4. That
            ' matches the Age 18 value for PPT 21.
            If NAge = 52 And PPT = 22 Then
                factor = 1.4
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 23 And PPT = 23 Then
                ' The PPT 23 block covers NAge 23 through 52, which is Age 47 down to Age 18, 30
                ' entries. It starts at 1.0 and ends at 1.35.
                factor = 1.0
            End If
            If NAge = 24 And PPT = 23 Then
                factor = 1.05
            End If
            If NAge = 25 And PPT = 23 Then
                factor = 1.05
            End If
            If NAge = 26 And PPT = 23 Then
                factor = 1.1
            End If
            If NAge = 27 And PPT = 23 Then
                factor = 1.1
            End If
            If NAge = 28 And PPT = 23 Then
                factor = 1.1
            End If
            If NAge = 29 And PPT = 23 Then
                factor = 1.15
            End If
            If NAge = 30 And PPT = 23 Then
                factor = 1.15
            End If
            If NAge = 31 And PPT = 23 Then
                factor = 1.15
            End If
            If NAge = 32 And PPT = 23 Then
                factor = 1.2
            End If
            If NAge = 33 And PPT = 23 Then
                factor = 1.2
            End If
            If NAge = 34 And PPT = 23 Then
                factor = 1.2
            End If
            ' Worked case: Age 35 with PPT 23 gives NAge 35 and a factor of 1.2. The value has
            ' held since NAge 32 and moves to 1.25 at NAge 36.
            If NAge = 35 And PPT = 23 Then
                factor = 1.2
            End If
            If NAge = 36 And PPT = 23 Then
                factor = 1.25
            End If
            If NAge = 37 And PPT = 23 Then
                factor = 1.25
            End If
            If NAge = 38 And PPT = 23 Then
                factor = 1.25
            End If
            If NAge = 39 And PPT = 23 Then
                factor = 1.25
            End If
            If NAge = 40 And PPT = 23 Then
                factor = 1.25
            End If
            If NAge = 41 And PPT = 23 Then
                factor = 1.25
            End If
            If NAge = 42 And PPT = 23 Then
                factor = 1.3
            End If
            If NAge = 43 And PPT = 23 Then
                factor = 1.3
            End If
            If NAge = 44 And PPT = 23 Then
                factor = 1.3
            End If
            If NAge = 45 And PPT = 23 Then
                factor = 1.3
            End If
            If NAge = 46 And PPT = 23 Then
                factor = 1.3
            End If
            If NAge = 47 And PPT = 23 Then
                factor = 1.3
            End If
            If NAge = 48 And PPT = 23 Then
                factor = 1.3
            End If
            If NAge = 49 And PPT = 23 Then
                factor = 1.35
            End If
            If NAge = 50 And PPT = 23 Then
                factor = 1.35
            End If
            If NAge = 51 And PPT = 23 Then
                factor = 1.35
            End If
            ' This is the last PPT 23 entry: NAge 52, which is Age 18, with factor 1.35, level
            ' from NAge 49. Age 17 with PPT 23 returns 0.
            If NAge = 52 And PPT = 23 Then
                factor = 1.35
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 24 And PPT = 24 Then
                ' The PPT 24 block covers NAge 24 through 52, which is Age 46 down to Age 18, 29
                ' entries. Age 47 with PPT 24 gives NAge 23, below the block's first entry, and
                ' returns 0.
                factor = 1.0
            End If
            If NAge = 25 And PPT = 24 Then
                factor = 1.05
            End If
            If NAge = 26 And PPT = 24 Then
                factor = 1.05
            End If
            If NAge = 27 And PPT = 24 Then
                factor = 1.1
            End If
            If NAge = 28 And PPT = 24 Then
                factor = 1.1
            End If
            If NAge = 29 And PPT = 24 Then
                factor = 1.1
            End If
            ' Worked case: Age 40 with PPT 24 gives NAge 30 and a factor of 1.15. NAge 30 through
            ' 33 share that value.
            If NAge = 30 And PPT = 24 Then
                factor = 1.15
            End If
            If NAge = 31 And PPT = 24 Then
                factor = 1.15
            End If
            If NAge = 32 And PPT = 24 Then
                factor = 1.15
            End If
            If NAge = 33 And PPT = 24 Then
                factor = 1.15
            End If
            If NAge = 34 And PPT = 24 Then
                factor = 1.2
            End If
            If NAge = 35 And PPT = 24 Then
                factor = 1.2
            End If
            If NAge = 36 And PPT = 24 Then
                factor = 1.2
            End If
            If NAge = 37 And PPT = 24 Then
                factor = 1.2
            End If
            If NAge = 38 And PPT = 24 Then
                factor = 1.2
            End If
            If NAge = 39 And PPT = 24 Then
                factor = 1.25
            End If
            If NAge = 40 And PPT = 24 Then
                factor = 1.25
            End If
            If NAge = 41 And PPT = 24 Then
                factor = 1.25
            End If
            If NAge = 42 And PPT = 24 Then
                factor = 1.25
            End If
            If NAge = 43 And PPT = 24 Then
                factor = 1.25
            End If
            If NAge = 44 And PPT = 24 Then
                factor = 1.25
            End If
            If NAge = 45 And PPT = 24 Then
                factor = 1.3
            End If
            If NAge = 46 And PPT = 24 Then
                factor = 1.3
            End If
            If NAge = 47 And PPT = 24 Then
                factor = 1.3
            End If
            If NAge = 48 And PPT = 24 Then
                factor = 1.3
            End If
            If NAge = 49 And PPT = 24 Then
                factor = 1.3
            End If
            If NAge = 50 And PPT = 24 Then
                factor = 1.3
            End If
            If NAge = 51 And PPT = 24 Then
                factor = 1.3
            End If
            ' This is the last PPT 24 entry: NAge 52, which is Age 18, with factor 1.3. The value
            ' is level from NAge 45, so Ages 25 through 18, eight ages, all return 1.3 for PPT 24.
            If NAge = 52 And PPT = 24 Then
                factor = 1.3
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 25 And PPT = 25 Then
                ' The PPT 25 block covers NAge 25 through 52, which is Age 45 down to Age 18, 28
                ' entries. Its second through fourth entries all equal 1.05.
                factor = 1.0
            End If
            If NAge = 26 And PPT = 25 Then
                factor = 1.05
            End If
            If NAge = 27 And PPT = 25 Then
                factor = 1.05
            End If
            If NAge = 28 And PPT = 25 Then
                factor = 1.05
            End If
            If NAge = 29 And PPT = 25 Then
                factor = 1.1
            End If
            If NAge = 30 And PPT = 25 Then
                factor = 1.1
            End If
            If NAge = 31 And PPT = 25 Then
                factor = 1.1
            End If
            ' Worked case: Age 38 with PPT 25 gives NAge 32 and a factor of 1.15. The value lasts
            ' through NAge 35, and 1.2 starts at NAge 36.
            If NAge = 32 And PPT = 25 Then
                factor = 1.15
            End If
            If NAge = 33 And PPT = 25 Then
                factor = 1.15
            End If
            If NAge = 34 And PPT = 25 Then
                factor = 1.15
            End If
            If NAge = 35 And PPT = 25 Then
                factor = 1.15
            End If
            If NAge = 36 And PPT = 25 Then
                factor = 1.2
            End If
            If NAge = 37 And PPT = 25 Then
                factor = 1.2
            End If
            If NAge = 38 And PPT = 25 Then
                factor = 1.2
            End If
            If NAge = 39 And PPT = 25 Then
                factor = 1.2
            End If
            If NAge = 40 And PPT = 25 Then
                factor = 1.2
            End If
            If NAge = 41 And PPT = 25 Then
                factor = 1.2
            End If
            If NAge = 42 And PPT = 25 Then
                factor = 1.25
            End If
            If NAge = 43 And PPT = 25 Then
                factor = 1.25
            End If
            If NAge = 44 And PPT = 25 Then
                factor = 1.25
            End If
            If NAge = 45 And PPT = 25 Then
                factor = 1.25
            End If
            If NAge = 46 And PPT = 25 Then
                factor = 1.25
            End If
            If NAge = 47 And PPT = 25 Then
                factor = 1.25
            End If
            If NAge = 48 And PPT = 25 Then
                factor = 1.25
            End If
            If NAge = 49 And PPT = 25 Then
                factor = 1.3
            End If
            If NAge = 50 And PPT = 25 Then
                factor = 1.3
            End If
            If NAge = 51 And PPT = 25 Then
                factor = 1.3
            End If
            ' This is the last PPT 25 entry: NAge 52, which is Age 18, with factor 1.3. NAge 49
            ' through 52 share it. Age 18 gets the same 1.3 under PPT 24.
            If NAge = 52 And PPT = 25 Then
                factor = 1.3
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 26 And PPT = 26 Then
                ' The PPT 26 block covers NAge 26 through 52, which is Age 44 down to Age 18, 27
                ' entries. The factor never goes above 1.25 in this block.
                factor = 1.0
            End If
            If NAge = 27 And PPT = 26 Then
                factor = 1.05
            End If
            If NAge = 28 And PPT = 26 Then
                factor = 1.05
            End If
            If NAge = 29 And PPT = 26 Then
                factor = 1.05
            End If
            If NAge = 30 And PPT = 26 Then
                factor = 1.1
            End If
            If NAge = 31 And PPT = 26 Then
                factor = 1.1
            End If
            If NAge = 32 And PPT = 26 Then
                factor = 1.1
            End If
            If NAge = 33 And PPT = 26 Then
                factor = 1.1
            End If
            If NAge = 34 And PPT = 26 Then
                factor = 1.15
            End If
            If NAge = 35 And PPT = 26 Then
                factor = 1.15
            End If
            If NAge = 36 And PPT = 26 Then
                factor = 1.15
            End If
            If NAge = 37 And PPT = 26 Then
                factor = 1.15
            End If
            If NAge = 38 And PPT = 26 Then
                factor = 1.2
            End If
            If NAge = 39 And PPT = 26 Then
                factor = 1.2
            End If
            If NAge = 40 And PPT = 26 Then
                factor = 1.2
            End If
            If NAge = 41 And PPT = 26 Then
                factor = 1.2
            End If
            If NAge = 42 And PPT = 26 Then
                factor = 1.2
            End If
            If NAge = 43 And PPT = 26 Then
                factor = 1.2
            End If
            If NAge = 44 And PPT = 26 Then
                factor = 1.2
            End If
            ' Worked case: Age 25 with PPT 26 gives NAge 45 and a factor of 1.25. That is already
            ' the block's highest value, and it holds to NAge 52, so every age from 25 down to 18
            ' returns 1.25.
            If NAge = 45 And PPT = 26 Then
                factor = 1.25
            End If
            If NAge = 46 And PPT = 26 Then
                factor = 1.25
            End If
            If NAge = 47 And PPT = 26 Then
                factor = 1.25
            End If
            If NAge = 48 And PPT = 26 Then
                factor = 1.25
            End If
            If NAge = 49 And PPT = 26 Then
                factor = 1.25
            End If
            If NAge = 50 And PPT = 26 Then
                factor = 1.25
            End If
            If NAge = 51 And PPT = 26 Then
                factor = 1.25
            End If
            ' This is the last PPT 26 entry: NAge 52, which is Age 18, with factor 1.25. Age 17
            ' with PPT 26 returns 0.
            If NAge = 52 And PPT = 26 Then
                factor = 1.25
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 27 And PPT = 27 Then
                ' The PPT 27 block covers NAge 27 through 52, which is Age 43 down to Age 18, 26
                ' entries. Age 44 with PPT 27 gives NAge 26 and returns 0.
                factor = 1.0
            End If
            If NAge = 28 And PPT = 27 Then
                factor = 1.05
            End If
            If NAge = 29 And PPT = 27 Then
                factor = 1.05
            End If
            If NAge = 30 And PPT = 27 Then
                factor = 1.05
            End If
            If NAge = 31 And PPT = 27 Then
                factor = 1.1
            End If
            If NAge = 32 And PPT = 27 Then
                factor = 1.1
            End If
            If NAge = 33 And PPT = 27 Then
                factor = 1.1
            End If
            If NAge = 34 And PPT = 27 Then
                factor = 1.1
            End If
            If NAge = 35 And PPT = 27 Then
                factor = 1.15
            End If
            If NAge = 36 And PPT = 27 Then
                factor = 1.15
            End If
            If NAge = 37 And PPT = 27 Then
                factor = 1.15
            End If
            If NAge = 38 And PPT = 27 Then
                factor = 1.15
            End If
            If NAge = 39 And PPT = 27 Then
                factor = 1.15
            End If
            If NAge = 40 And PPT = 27 Then
                factor = 1.15
            End If
            ' Worked case: Age 29 with PPT 27 gives NAge 41 and a factor of 1.2. The value holds
            ' through NAge 47, seven entries, before 1.25 starts at NAge 48.
            If NAge = 41 And PPT = 27 Then
                factor = 1.2
            End If
            If NAge = 42 And PPT = 27 Then
                factor = 1.2
            End If
            If NAge = 43 And PPT = 27 Then
                factor = 1.2
            End If
            If NAge = 44 And PPT = 27 Then
                factor = 1.2
            End If
            If NAge = 45 And PPT = 27 Then
                factor = 1.2
            End If
            If NAge = 46 And PPT = 27 Then
                factor = 1.2
            End If
            If NAge = 47 And PPT = 27 Then
                factor = 1.2
            End If
            If NAge = 48 And PPT = 27 Then
                factor = 1.25
            End If
            If NAge = 49 And PPT = 27 Then
                factor = 1.25
            End If
            If NAge = 50 And PPT = 27 Then
                factor = 1.25
            End If
            If NAge = 51 And PPT = 27 Then
                factor = 1.25
            End If
            ' This is the last PPT 27 entry: NAge 52, which is Age 18, with factor 1.25, level
            ' from NAge 48.
            If NAge = 52 And PPT = 27 Then
                factor = 1.25
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 28 And PPT = 28 Then
                ' The PPT 28 block covers NAge 28 through 52, which is Age 42 down to Age 18, 25
                ' entries. It starts at 1.0 and ends at 1.25.
                factor = 1.0
            End If
            If NAge = 29 And PPT = 28 Then
                factor = 1.05
            End If
            If NAge = 30 And PPT = 28 Then
                factor = 1.05
            End If
            If NAge = 31 And PPT = 28 Then
                factor = 1.05
            End If
            If NAge = 32 And PPT = 28 Then
                factor = 1.1
            End If
            If NAge = 33 And PPT = 28 Then
                factor = 1.1
            End If
            If NAge = 34 And PPT = 28 Then
                factor = 1.1
            End If
            If NAge = 35 And PPT = 28 Then
                factor = 1.1
            End If
            If NAge = 36 And PPT = 28 Then
                factor = 1.1
            End If
            If NAge = 37 And PPT = 28 Then
                factor = 1.15
            End If
            If NAge = 38 And PPT = 28 Then
                factor = 1.15
            End If
            If NAge = 39 And PPT = 28 Then
                factor = 1.15
            End If
            If NAge = 40 And PPT = 28 Then
                factor = 1.15
            End If
            If NAge = 41 And PPT = 28 Then
                factor = 1.15
            End If
            If NAge = 42 And PPT = 28 Then
                factor = 1.15
            End If
            ' Worked case: Age 27 with PPT 28 gives NAge 43 and a factor of 1.2. That value runs
            ' on to NAge 51, nine consecutive entries.
            If NAge = 43 And PPT = 28 Then
                factor = 1.2
            End If
            If NAge = 44 And PPT = 28 Then
                factor = 1.2
            End If
            If NAge = 45 And PPT = 28 Then
                factor = 1.2
            End If
            If NAge = 46 And PPT = 28 Then
                factor = 1.2
            End If
            If NAge = 47 And PPT = 28 Then
                factor = 1.2
            End If
            If NAge = 48 And PPT = 28 Then
                factor = 1.2
            End If
            If NAge = 49 And PPT = 28 Then
                factor = 1.2
            End If
            If NAge = 50 And PPT = 28 Then
                factor = 1.2
            End If
            If NAge = 51 And PPT = 28 Then
                factor = 1.2
            End If
            ' This is the last PPT 28 entry: NAge 52, which is Age 18, with factor 1.25. Only this
            ' entry in the block reaches 1.25, so Age 19 gets 1.2 while Age 18 gets 1.25.
            If NAge = 52 And PPT = 28 Then
                factor = 1.25
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 29 And PPT = 29 Then
                ' The PPT 29 block covers NAge 29 through 52, which is Age 41 down to Age 18, 24
                ' entries. Its second through fifth entries all equal 1.05.
                factor = 1.0
            End If
            If NAge = 30 And PPT = 29 Then
                factor = 1.05
            End If
            If NAge = 31 And PPT = 29 Then
                factor = 1.05
            End If
            If NAge = 32 And PPT = 29 Then
                factor = 1.05
            End If
            If NAge = 33 And PPT = 29 Then
                factor = 1.05
            End If
            If NAge = 34 And PPT = 29 Then
                factor = 1.1
            End If
            If NAge = 35 And PPT = 29 Then
                factor = 1.1
            End If
            If NAge = 36 And PPT = 29 Then
                factor = 1.1
            End If
            If NAge = 37 And PPT = 29 Then
                factor = 1.1
            End If
            If NAge = 38 And PPT = 29 Then
                factor = 1.1
            End If
            If NAge = 39 And PPT = 29 Then
                factor = 1.15
            End If
            ' Worked case: Age 30 with PPT 29 gives NAge 40 and a factor of 1.15. That value
            ' covers NAge 39 through 45, and 1.2 takes over from NAge 46.
            If NAge = 40 And PPT = 29 Then
                factor = 1.15
            End If
            If NAge = 41 And PPT = 29 Then
                factor = 1.15
            End If
            If NAge = 42 And PPT = 29 Then
                factor = 1.15
            End If
            If NAge = 43 And PPT = 29 Then
                factor = 1.15
            End If
            If NAge = 44 And PPT = 29 Then
                factor = 1.15
            End If
            If NAge = 45 And PPT = 29 Then
                factor = 1.15
            End If
            If NAge = 46 And PPT = 29 Then
                factor = 1.2
            End If
            If NAge = 47 And PPT = 29 Then
                factor = 1.2
            End If
            If NAge = 48 And PPT = 29 Then
                factor = 1.2
            End If
            If NAge = 49 And PPT = 29 Then
                factor = 1.2
            End If
            If NAge = 50 And PPT = 29 Then
                factor = 1.2
            End If
            If NAge = 51 And PPT = 29 Then
                factor = 1.2
            End If
            ' This is the last PPT 29 entry: NAge 52, which is Age 18, with factor 1.2. NAge 46
            ' through 52 share it.
            If NAge = 52 And PPT = 29 Then
                factor = 1.2
            End If
            '{PPT:[AGE:FACTOR]}
            If NAge = 30 And PPT = 30 Then
                ' The PPT 30 block covers NAge 30 through 52, which is Age 40 down to Age 18, 23
                ' entries. It is the last block, so any PPT of 31 or more matches no test and
                ' returns 0. Age 41 with PPT 30 gives NAge 29, also 0.
                factor = 1.0
            End If
            If NAge = 31 And PPT = 30 Then
                factor = 1.05
            End If
            If NAge = 32 And PPT = 30 Then
                factor = 1.05
            End If
            If NAge = 33 And PPT = 30 Then
                factor = 1.05
            End If
            If NAge = 34 And PPT = 30 Then
                factor = 1.05
            End If
            If NAge = 35 And PPT = 30 Then
                factor = 1.1
            End If
            If NAge = 36 And PPT = 30 Then
                factor = 1.1
            End If
            If NAge = 37 And PPT = 30 Then
                factor = 1.1
            End If
            If NAge = 38 And PPT = 30 Then
                factor = 1.1
            End If
            If NAge = 39 And PPT = 30 Then
                factor = 1.1
            End If
            If NAge = 40 And PPT = 30 Then
                factor = 1.1
            End If
            If NAge = 41 And PPT = 30 Then
                factor = 1.15
            End If
            If NAge = 42 And PPT = 30 Then
                factor = 1.15
            End If
            If NAge = 43 And PPT = 30 Then
                factor = 1.15
            End If
            If NAge = 44 And PPT = 30 Then
                factor = 1.15
            End If
            If NAge = 45 And PPT = 30 Then
                factor = 1.15
            End If
            If NAge = 46 And PPT = 30 Then
                factor = 1.15
            End If
            If NAge = 47 And PPT = 30 Then
                factor = 1.15
            End If
            ' Worked case: Age 22 with PPT 30 gives NAge 48 and a factor of 1.2. NAge 41 through
            ' 47 give 1.15, so Age 23 returns 1.15 while Age 22 returns 1.2.
            If NAge = 48 And PPT = 30 Then
                factor = 1.2
            End If
            If NAge = 49 And PPT = 30 Then
                factor = 1.2
            End If
            If NAge = 50 And PPT = 30 Then
                factor = 1.2
            End If
            If NAge = 51 And PPT = 30 Then
                factor = 1.2
            End If
            ' This is the last entry of the whole table: NAge 52 with PPT 30, which is Age 18,
            ' with factor 1.2. PPT 29 gives Age 18 the same 1.2. Age 17 with any PPT gives NAge
            ' 53, which no block reaches, so it returns 0.
            If NAge = 52 And PPT = 30 Then
                factor = 1.2
            End If
            ' The value returned is whichever single literal matched, or the starting 0 when none
            ' did, with no rounding or scaling. The table literals such as 1.35 or 2.65 are not
            ' exact in binary floating point. Callers that compare the result with = against a
            ' written constant rely on both sides coming from the same literal.
            Return factor
        End Function
    End Class


End Module
