' Hard-coded rate tables, exposed as Shared functions on PlanDB, each turn a few integer inputs
' into a Double by exact matching against literal values. TR_Rate841 keys on Age and Term,
' TR_Rate845 on Age and PPT, fnDAB860 on its first argument, and fnDAB861 on PPT and Term. The
' functions share no state and call nothing else, so they can be called in any order. Every
' tabulated value is positive and each function returns 0 when its inputs fall outside its table,
' so a caller can read 0 as "no rate for this combination".
Partial Module perfectDBnew
    Partial Class PlanDB

#Region "Fn-Riders"
        ''' <summary>
        ''' Looks up a rate from three Age bands, one for each Term value: 16, 20 or 24. Each If
        ''' tests an exact Age and Term pair and no pair repeats, so at most one assignment fires.
        ''' The checks are not chained with ElseIf, so every line is evaluated before returning.
        ''' There is no interpolation: Term 18 gets 0, not a value between the 16 and 20 columns.
        ''' </summary>
        Public Shared Function TR_Rate841(Age As Integer, Term As Integer, PPT As Integer) As Double
            Dim Rate As Double
            ' Default for any pair not listed below. It survives to the Return whenever no If
            ' matches, e.g. Age 17 or Term 15.
            Rate = 0

            ' Term 16 covers ages 18 to 50 inclusive, the widest band here. Rates rise with every
            ' year of age, from 2.02 at 18 to 15.14 at 50.
            If Age = 18 And Term = 16 Then Rate = 2.02
            If Age = 19 And Term = 16 Then Rate = 2.07
            If Age = 20 And Term = 16 Then Rate = 2.11
            If Age = 21 And Term = 16 Then Rate = 2.15
            If Age = 22 And Term = 16 Then Rate = 2.2
            If Age = 23 And Term = 16 Then Rate = 2.25
            If Age = 24 And Term = 16 Then Rate = 2.31
            If Age = 25 And Term = 16 Then Rate = 2.38
            If Age = 26 And Term = 16 Then Rate = 2.46
            If Age = 27 And Term = 16 Then Rate = 2.56
            If Age = 28 And Term = 16 Then Rate = 2.68
            If Age = 29 And Term = 16 Then Rate = 2.81
            If Age = 30 And Term = 16 Then Rate = 2.97
            If Age = 31 And Term = 16 Then Rate = 3.16
            If Age = 32 And Term = 16 Then Rate = 3.37
            If Age = 33 And Term = 16 Then Rate = 3.62
            If Age = 34 And Term = 16 Then Rate = 3.91
            If Age = 35 And Term = 16 Then Rate = 4.23
            If Age = 36 And Term = 16 Then Rate = 4.6
            If Age = 37 And Term = 16 Then Rate = 5.02
            If Age = 38 And Term = 16 Then Rate = 5.48
            If Age = 39 And Term = 16 Then Rate = 5.98
            If Age = 40 And Term = 16 Then Rate = 6.54
            If Age = 41 And Term = 16 Then Rate = 7.15
            If Age = 42 And Term = 16 Then Rate = 7.81
            If Age = 43 And Term = 16 Then Rate = 8.52
            If Age = 44 And Term = 16 Then Rate = 9.29
            If Age = 45 And Term = 16 Then Rate = 10.12
            If Age = 46 And Term = 16 Then Rate = 11
            If Age = 47 And Term = 16 Then Rate = 11.94
            If Age = 48 And Term = 16 Then Rate = 12.95
            If Age = 49 And Term = 16 Then Rate = 14.01
            If Age = 50 And Term = 16 Then Rate = 15.14

            ' Term 20 stops at age 45, so Age 46 with Term 20 falls through to 0 while Age 46 with
            ' Term 16 returns 11. Worked case: Age 30 with Term 20 matches only in this block and
            ' yields 3.37.
            If Age = 18 And Term = 20 Then Rate = 2.06
            If Age = 19 And Term = 20 Then Rate = 2.11
            If Age = 20 And Term = 20 Then Rate = 2.17
            If Age = 21 And Term = 20 Then Rate = 2.23
            If Age = 22 And Term = 20 Then Rate = 2.29
            If Age = 23 And Term = 20 Then Rate = 2.37
            If Age = 24 And Term = 20 Then Rate = 2.45
            If Age = 25 And Term = 20 Then Rate = 2.55
            If Age = 26 And Term = 20 Then Rate = 2.67
            If Age = 27 And Term = 20 Then Rate = 2.81
            If Age = 28 And Term = 20 Then Rate = 2.97
            If Age = 29 And Term = 20 Then Rate = 3.15
            If Age = 30 And Term = 20 Then Rate = 3.37
            If Age = 31 And Term = 20 Then Rate = 3.61
            If Age = 32 And Term = 20 Then Rate = 3.89
            If Age = 33 And Term = 20 Then Rate = 4.21
            If Age = 34 And Term = 20 Then Rate = 4.56
            If Age = 35 And Term = 20 Then Rate = 4.95
            If Age = 36 And Term = 20 Then Rate = 5.38
            If Age = 37 And Term = 20 Then Rate = 5.86
            If Age = 38 And Term = 20 Then Rate = 6.37
            If Age = 39 And Term = 20 Then Rate = 6.94
            If Age = 40 And Term = 20 Then Rate = 7.55
            If Age = 41 And Term = 20 Then Rate = 8.21
            If Age = 42 And Term = 20 Then Rate = 8.92
            If Age = 43 And Term = 20 Then Rate = 9.69
            If Age = 44 And Term = 20 Then Rate = 10.51
            If Age = 45 And Term = 20 Then Rate = 11.4

            ' Term 24 stops at age 41, the narrowest band. At age 18 this column gives 2.05, below
            ' the 2.06 of Term 20, so rates do not always grow with Term; they grow with Age only
            ' within one column.
            If Age = 18 And Term = 24 Then Rate = 2.05
            If Age = 19 And Term = 24 Then Rate = 2.12
            If Age = 20 And Term = 24 Then Rate = 2.19
            If Age = 21 And Term = 24 Then Rate = 2.27
            If Age = 22 And Term = 24 Then Rate = 2.36
            If Age = 23 And Term = 24 Then Rate = 2.46
            If Age = 24 And Term = 24 Then Rate = 2.57
            If Age = 25 And Term = 24 Then Rate = 2.71
            If Age = 26 And Term = 24 Then Rate = 2.86
            If Age = 27 And Term = 24 Then Rate = 3.04
            If Age = 28 And Term = 24 Then Rate = 3.24
            If Age = 29 And Term = 24 Then Rate = 3.47
            If Age = 30 And Term = 24 Then Rate = 3.73
            If Age = 31 And Term = 24 Then Rate = 4.02
            If Age = 32 And Term = 24 Then Rate = 4.34
            If Age = 33 And Term = 24 Then Rate = 4.69
            If Age = 34 And Term = 24 Then Rate = 5.08
            If Age = 35 And Term = 24 Then Rate = 5.5
            If Age = 36 And Term = 24 Then Rate = 5.96
            If Age = 37 And Term = 24 Then Rate = 6.46
            If Age = 38 And Term = 24 Then Rate = 7
            If Age = 39 And Term = 24 Then Rate = 7.59
            If Age = 40 And Term = 24 Then Rate = 8.23
            If Age = 41 And Term = 24 Then Rate = 8.92


            ' The single matched literal, or the 0 default, is returned as stored, with no
            ' rounding or scaling.
            Return Rate '(Available Upto A/c to PPT Rates)


        End Function
        ''' <summary>
        ''' Same exact-match pattern as TR_Rate841 but keyed on Age and PPT, with four PPT columns:
        ''' 15, 20, 25 and 30. The top age shrinks as PPT grows (55, 50, 45, 40), and a PPT outside
        ''' these four, such as 10 or 18, returns 0 for every Age.
        ''' </summary>
        Public Shared Function TR_Rate845(Age As Integer, PPT As Integer) As Double
            Dim Rate As Double
            Rate = 0

            ' At each shared age PPT 15 carries the highest rate of the four columns, e.g. Age 30
            ' gives 6.3 here against 5.26, 4.68 and 4.33 for PPT 20, 25 and 30.
            If Age = 18 And PPT = 15 Then Rate = 3.02
            If Age = 19 And PPT = 15 Then Rate = 3.19
            If Age = 20 And PPT = 15 Then Rate = 3.36
            If Age = 21 And PPT = 15 Then Rate = 3.55
            If Age = 22 And PPT = 15 Then Rate = 3.76
            If Age = 23 And PPT = 15 Then Rate = 3.99
            If Age = 24 And PPT = 15 Then Rate = 4.24
            If Age = 25 And PPT = 15 Then Rate = 4.51
            If Age = 26 And PPT = 15 Then Rate = 4.8
            If Age = 27 And PPT = 15 Then Rate = 5.13
            If Age = 28 And PPT = 15 Then Rate = 5.48
            If Age = 29 And PPT = 15 Then Rate = 5.87
            If Age = 30 And PPT = 15 Then Rate = 6.3
            If Age = 31 And PPT = 15 Then Rate = 6.76
            If Age = 32 And PPT = 15 Then Rate = 7.26
            If Age = 33 And PPT = 15 Then Rate = 7.81
            If Age = 34 And PPT = 15 Then Rate = 8.4
            If Age = 35 And PPT = 15 Then Rate = 9.04
            If Age = 36 And PPT = 15 Then Rate = 9.73
            If Age = 37 And PPT = 15 Then Rate = 10.48
            If Age = 38 And PPT = 15 Then Rate = 11.28
            If Age = 39 And PPT = 15 Then Rate = 12.14
            If Age = 40 And PPT = 15 Then Rate = 13.07
            ' From age 41 the yearly step narrows: 40 to 41 adds 0.52, whereas 39 to 40 added
            ' 0.93. The PPT 20 column breaks the same way (0.79, then 0.45), so a change near age
            ' 40 should be checked against both slopes.
            If Age = 41 And PPT = 15 Then Rate = 13.59
            If Age = 42 And PPT = 15 Then Rate = 14.14
            If Age = 43 And PPT = 15 Then Rate = 14.69
            If Age = 44 And PPT = 15 Then Rate = 15.27
            If Age = 45 And PPT = 15 Then Rate = 15.85
            If Age = 46 And PPT = 15 Then Rate = 16.45
            If Age = 47 And PPT = 15 Then Rate = 17.05
            If Age = 48 And PPT = 15 Then Rate = 17.65
            If Age = 49 And PPT = 15 Then Rate = 18.25
            If Age = 50 And PPT = 15 Then Rate = 18.85
            If Age = 51 And PPT = 15 Then Rate = 19.43
            If Age = 52 And PPT = 15 Then Rate = 19.99
            If Age = 53 And PPT = 15 Then Rate = 20.53
            If Age = 54 And PPT = 15 Then Rate = 21.05
            If Age = 55 And PPT = 15 Then Rate = 21.54

            ' PPT 20 runs from 18 to 50. Ages 51 to 55 exist only under PPT 15, so Age 52 with PPT
            ' 20 returns 0 while Age 52 with PPT 15 returns 19.99.
            If Age = 18 And PPT = 20 Then Rate = 2.52
            If Age = 19 And PPT = 20 Then Rate = 2.66
            If Age = 20 And PPT = 20 Then Rate = 2.8
            If Age = 21 And PPT = 20 Then Rate = 2.96
            If Age = 22 And PPT = 20 Then Rate = 3.14
            If Age = 23 And PPT = 20 Then Rate = 3.33
            If Age = 24 And PPT = 20 Then Rate = 3.53
            If Age = 25 And PPT = 20 Then Rate = 3.76
            If Age = 26 And PPT = 20 Then Rate = 4.01
            If Age = 27 And PPT = 20 Then Rate = 4.28
            If Age = 28 And PPT = 20 Then Rate = 4.58
            If Age = 29 And PPT = 20 Then Rate = 4.9
            If Age = 30 And PPT = 20 Then Rate = 5.26
            If Age = 31 And PPT = 20 Then Rate = 5.65
            If Age = 32 And PPT = 20 Then Rate = 6.07
            If Age = 33 And PPT = 20 Then Rate = 6.53
            If Age = 34 And PPT = 20 Then Rate = 7.03
            If Age = 35 And PPT = 20 Then Rate = 7.57
            If Age = 36 And PPT = 20 Then Rate = 8.15
            If Age = 37 And PPT = 20 Then Rate = 8.79
            If Age = 38 And PPT = 20 Then Rate = 9.47
            If Age = 39 And PPT = 20 Then Rate = 10.2
            If Age = 40 And PPT = 20 Then Rate = 10.99
            If Age = 41 And PPT = 20 Then Rate = 11.44
            If Age = 42 And PPT = 20 Then Rate = 11.91
            If Age = 43 And PPT = 20 Then Rate = 12.39
            If Age = 44 And PPT = 20 Then Rate = 12.89
            If Age = 45 And PPT = 20 Then Rate = 13.4
            If Age = 46 And PPT = 20 Then Rate = 13.92
            If Age = 47 And PPT = 20 Then Rate = 14.45
            If Age = 48 And PPT = 20 Then Rate = 14.99
            If Age = 49 And PPT = 20 Then Rate = 15.52
            If Age = 50 And PPT = 20 Then Rate = 16.05

            ' PPT 25 ends at 45. Its step also narrows after 40: 9.14 to 9.86 adds 0.72, then 9.86
            ' to 10.27 adds only 0.41.
            If Age = 18 And PPT = 25 Then Rate = 2.24
            If Age = 19 And PPT = 25 Then Rate = 2.36
            If Age = 20 And PPT = 25 Then Rate = 2.49
            If Age = 21 And PPT = 25 Then Rate = 2.63
            If Age = 22 And PPT = 25 Then Rate = 2.79
            If Age = 23 And PPT = 25 Then Rate = 2.96
            If Age = 24 And PPT = 25 Then Rate = 3.14
            If Age = 25 And PPT = 25 Then Rate = 3.34
            If Age = 26 And PPT = 25 Then Rate = 3.56
            If Age = 27 And PPT = 25 Then Rate = 3.81
            If Age = 28 And PPT = 25 Then Rate = 4.07
            If Age = 29 And PPT = 25 Then Rate = 4.37
            If Age = 30 And PPT = 25 Then Rate = 4.68
            If Age = 31 And PPT = 25 Then Rate = 5.03
            If Age = 32 And PPT = 25 Then Rate = 5.41
            If Age = 33 And PPT = 25 Then Rate = 5.82
            If Age = 34 And PPT = 25 Then Rate = 6.27
            If Age = 35 And PPT = 25 Then Rate = 6.76
            If Age = 36 And PPT = 25 Then Rate = 7.29
            If Age = 37 And PPT = 25 Then Rate = 7.86
            If Age = 38 And PPT = 25 Then Rate = 8.48
            If Age = 39 And PPT = 25 Then Rate = 9.14
            If Age = 40 And PPT = 25 Then Rate = 9.86
            If Age = 41 And PPT = 25 Then Rate = 10.27
            If Age = 42 And PPT = 25 Then Rate = 10.7
            If Age = 43 And PPT = 25 Then Rate = 11.15
            If Age = 44 And PPT = 25 Then Rate = 11.62
            If Age = 45 And PPT = 25 Then Rate = 12.09

            ' PPT 30 ends at 40, so no row past the age-40 break appears in this column.
            If Age = 18 And PPT = 30 Then Rate = 2.06
            If Age = 19 And PPT = 30 Then Rate = 2.18
            If Age = 20 And PPT = 30 Then Rate = 2.3
            If Age = 21 And PPT = 30 Then Rate = 2.43
            If Age = 22 And PPT = 30 Then Rate = 2.57
            If Age = 23 And PPT = 30 Then Rate = 2.73
            If Age = 24 And PPT = 30 Then Rate = 2.9
            If Age = 25 And PPT = 30 Then Rate = 3.09
            If Age = 26 And PPT = 30 Then Rate = 3.29
            If Age = 27 And PPT = 30 Then Rate = 3.52
            If Age = 28 And PPT = 30 Then Rate = 3.77
            If Age = 29 And PPT = 30 Then Rate = 4.04
            If Age = 30 And PPT = 30 Then Rate = 4.33
            If Age = 31 And PPT = 30 Then Rate = 4.66
            If Age = 32 And PPT = 30 Then Rate = 5.01
            If Age = 33 And PPT = 30 Then Rate = 5.4
            If Age = 34 And PPT = 30 Then Rate = 5.82
            If Age = 35 And PPT = 30 Then Rate = 6.28
            If Age = 36 And PPT = 30 Then Rate = 6.77
            If Age = 37 And PPT = 30 Then Rate = 7.31
            If Age = 38 And PPT = 30 Then Rate = 7.89
            If Age = 39 And PPT = 30 Then Rate = 8.52
            If Age = 40 And PPT = 30 Then Rate = 9.19

            Return Rate '(Available Upto A/c to PPT Rates)


        End Function
        ''' <summary>
        ''' Maps its first argument to a fixed rate through a Select Case in which every branch
        ''' returns, so the function always exits from inside the Select. The value drops by 0.05
        ''' about every two steps: 15 gives 1.35, 16 and 17 give 1.3, 18 and 19 give 1.25, and 20
        ''' gives 1.2. Anything below 15 or above 20, including 0 and negatives, reaches Case Else
        ''' and yields 0.
        ''' </summary>
        Public Shared Function fnDAB860(ByVal i As Integer, ByVal i2 As Integer) As Double

            '------------------------Get Cost Range-------------
            Dim CostRange As Double
            CostRange = 0
            ' Cases are exact integer matches with no ranges, so 21 does not inherit the 1.2 of 20
            ' but returns 0.
            Select Case i
                Case 15 : Return 1.35
                Case 16 : Return 1.3
                Case 17 : Return 1.3
                Case 18 : Return 1.25
                Case 19 : Return 1.25
                Case 20 : Return 1.2

                Case Else : Return 0
            End Select
            '----------------------------------------------

        End Function

        ''' <summary>
        ''' Two Term tables, one for PPT 1 and one for PPT 5, each covering Term 5 to 25. Each block
        ''' returns from its Select, so PPT 1 never reaches the PPT 5 check, and any other PPT skips
        ''' both and reaches the final Return 0. Worked case: PPT 1 with Term 10 gives 7.95, PPT 5
        ''' with Term 10 gives 1.8, and PPT 3 with Term 10 gives 0.
        ''' </summary>
        Public Shared Function fnDAB861(PPT As Integer, Term As Integer) As Double
            Dim Rate As Double
            Rate = 0

            If PPT = 1 Then
                Select Case Term
                    ' Under PPT 1 the rate climbs with Term in shrinking steps, 0.75 from 5 to 6
                    ' but 0.25 from 24 to 25, so no straight-line formula reproduces the table.
                    Case 5 : Return 4.55
                    Case 6 : Return 5.3
                    Case 7 : Return 6
                    Case 8 : Return 6.7
                    Case 9 : Return 7.35
                    Case 10 : Return 7.95
                    Case 11 : Return 8.55
                    Case 12 : Return 9.1
                    Case 13 : Return 9.65
                    Case 14 : Return 10.15
                    Case 15 : Return 10.6
                    Case 16 : Return 11.05
                    Case 17 : Return 11.5
                    Case 18 : Return 11.9
                    Case 19 : Return 12.25
                    Case 20 : Return 12.65
                    Case 21 : Return 12.95
                    Case 22 : Return 13.3
                    Case 23 : Return 13.6
                    Case 24 : Return 13.9
                    Case 25 : Return 14.15

                    ' A Term outside 5 to 25 under PPT 1 returns 0 here at once and never falls
                    ' through to the PPT 5 block.
                    Case Else : Return 0
                End Select
            End If

            ' PPT 5 values are far below the PPT 1 values at the same Term, e.g. 3.15 against
            ' 14.15 at Term 25, and rise in steps of 0.05 to 0.2.
            If PPT = 5 Then
                Select Case Term
                    Case 5 : Return 1
                    Case 6 : Return 1.2
                    Case 7 : Return 1.35
                    Case 8 : Return 1.5
                    Case 9 : Return 1.65
                    Case 10 : Return 1.8
                    Case 11 : Return 1.9
                    Case 12 : Return 2.05
                    Case 13 : Return 2.15
                    Case 14 : Return 2.25
                    Case 15 : Return 2.35
                    Case 16 : Return 2.45
                    Case 17 : Return 2.55
                    Case 18 : Return 2.65
                    Case 19 : Return 2.75
                    Case 20 : Return 2.8
                    Case 21 : Return 2.9
                    Case 22 : Return 2.95
                    Case 23 : Return 3.05
                    Case 24 : Return 3.1
                    Case 25 : Return 3.15

                    Case Else : Return 0
                End Select
            End If
            ' Reached only when PPT is neither 1 nor 5, e.g. 0, 2 or 10. It returns the same 0 as
            ' the out-of-range Term cases above.
            Return 0
            '(Available Upto A/c to PPT Rates)

        End Function

#End Region

    End Class
End Module
