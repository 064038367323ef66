' Maps a policy term and a plan code to an integer bonus rate, returns it as a Double and also
' leaves it in the public BonusRate field. The function is a flat run of independent If
' statements: each one tests a term range and a plan code, and every one is evaluated, so when
' ranges overlap the last matching line wins. Any combination that no rule covers leaves the rate
' at 0. Rules for the first group of plan codes (945 through 938) also build a key string in
' PlancodeCur. When that key is set, the function then scans the rows of Main.DVbonus, comparing
' each row's first cell against it.
Partial Module m
        ''' <summary>
        ''' Module-level and public, so every caller shares it. It holds the rate from the most
        ''' recent call and is reset at the start of each call, so an unmatched call leaves 0 here
        ''' rather than the previous rate.
        ''' </summary>
        Public BonusRate As Integer
        ''' <summary>
        ''' No rule uses ElseIf or exits early, so every comparison runs on every call. The order of
        ''' the lines decides the result only where two rules for the same plan code overlap in
        ''' term.
        ''' </summary>
        Public Function Bonus2013(ByVal polterm As Integer, ByVal Plancode As Integer) As Double
            ' The reset is what makes 0 the result for any term and plan pair that none of the
            ' rules below match.
            BonusRate = 0
            ' Only the first block of rules assigns this key. The test before the row scan checks
            ' whether it still holds this initial value.
            Dim PlancodeCur As String = ""
            ' Plan 945 matches only the exact terms 15, 20, 25 and 30, all at rate 50. A term such
            ' as 16 leaves the rate at 0 and sets no key.
            If polterm = 15 And Plancode = 945 Then BonusRate = 50 : PlancodeCur = "15845"
            If polterm = 20 And Plancode = 945 Then BonusRate = 50 : PlancodeCur = "20845"
            If polterm = 25 And Plancode = 945 Then BonusRate = 50 : PlancodeCur = "25845"
            If polterm = 30 And Plancode = 945 Then BonusRate = 50 : PlancodeCur = "30845"
            ' Plan 914 uses four adjacent bands: 5 to 10 gives 34, 11 to 15 gives 38, 16 to 20
            ' gives 42, and 21 to 99 gives 48. For example, term 12 matches only the second band,
            ' so the rate is 38 and the key is "1115814". Terms below 5 or above 99 give 0.
            If polterm >= 5 And polterm <= 10 And Plancode = 914 Then BonusRate = 34 : PlancodeCur = "0510814"
            If polterm >= 11 And polterm <= 15 And Plancode = 914 Then BonusRate = 38 : PlancodeCur = "1115814"
            If polterm >= 16 And polterm <= 20 And Plancode = 914 Then BonusRate = 42 : PlancodeCur = "1620814"
            If polterm >= 21 And polterm <= 99 And Plancode = 914 Then BonusRate = 48 : PlancodeCur = "2199814"

            ' Plan 915 follows the same banding with rates 37, 41, 45 and 49, but its top band
            ' stops at 57, so term 58 gives 0.
            If polterm >= 5 And polterm <= 10 And Plancode = 915 Then BonusRate = 37 : PlancodeCur = "0510815"
            If polterm >= 11 And polterm <= 15 And Plancode = 915 Then BonusRate = 41 : PlancodeCur = "1115815"
            If polterm >= 16 And polterm <= 20 And Plancode = 915 Then BonusRate = 45 : PlancodeCur = "1620815"
            If polterm >= 21 And polterm <= 57 And Plancode = 915 Then BonusRate = 49 : PlancodeCur = "2157815"

            ' Plan 917 tops out at term 25 (rate 51). Plan 818 follows on the next lines, with
            ' bands up to 40 at rates 34 to 40.
            If polterm >= 5 And polterm <= 10 And Plancode = 917 Then BonusRate = 38 : PlancodeCur = "0510817"
            If polterm >= 11 And polterm <= 15 And Plancode = 917 Then BonusRate = 41 : PlancodeCur = "1115817"
            If polterm >= 16 And polterm <= 20 And Plancode = 917 Then BonusRate = 46 : PlancodeCur = "1620817"
            If polterm >= 21 And polterm <= 25 And Plancode = 917 Then BonusRate = 51 : PlancodeCur = "2125817"
            If polterm >= 5 And polterm <= 10 And Plancode = 818 Then BonusRate = 34 : PlancodeCur = "0510818"
            If polterm >= 11 And polterm <= 15 And Plancode = 818 Then BonusRate = 36 : PlancodeCur = "1115818"
            If polterm >= 16 And polterm <= 20 And Plancode = 818 Then BonusRate = 38 : PlancodeCur = "1620818"
            If polterm >= 21 And polterm <= 40 And Plancode = 818 Then BonusRate = 40 : PlancodeCur = "2140818"
            ' Written as ">= 20 And <= 20", the range is an exact match. Plan 920 therefore covers
            ' 12 to 15, exactly 20 and exactly 25, so terms 16 to 19 and 21 to 24 give 0.
            If polterm >= 12 And polterm <= 15 And Plancode = 920 Then BonusRate = 32 : PlancodeCur = "1215820"
            If polterm >= 20 And polterm <= 20 And Plancode = 920 Then BonusRate = 39 : PlancodeCur = "2020820"
            If polterm >= 25 And polterm <= 25 And Plancode = 920 Then BonusRate = 44 : PlancodeCur = "2525820"

            ' Plan 921 repeats the rates and term coverage of plan 920.
            If polterm >= 12 And polterm <= 15 And Plancode = 921 Then BonusRate = 32 : PlancodeCur = "1215821"
            If polterm >= 20 And polterm <= 20 And Plancode = 921 Then BonusRate = 39 : PlancodeCur = "2020821"
            If polterm >= 25 And polterm <= 25 And Plancode = 921 Then BonusRate = 44 : PlancodeCur = "2525821"
            ' Plan 830 starts at term 11, so terms 5 to 10 give 0. Its bands run to 99 with rates
            ' 40, 45 and 50.
            If polterm >= 11 And polterm <= 15 And Plancode = 830 Then BonusRate = 40 : PlancodeCur = "1115830"
            If polterm >= 16 And polterm <= 20 And Plancode = 830 Then BonusRate = 45 : PlancodeCur = "1620830"
            If polterm >= 21 And polterm <= 99 And Plancode = 830 Then BonusRate = 50 : PlancodeCur = "2199830"
            ' Plans 932, 933 and 934 share the bands 11 to 15, 16 to 20 and 21 to 99. Only the
            ' rates differ: 38/42/49, 41/45/49 and 38/42/48.
            If polterm >= 11 And polterm <= 15 And Plancode = 932 Then BonusRate = 38 : PlancodeCur = "1115832"
            If polterm >= 16 And polterm <= 20 And Plancode = 932 Then BonusRate = 42 : PlancodeCur = "1620832"
            If polterm >= 21 And polterm <= 99 And Plancode = 932 Then BonusRate = 49 : PlancodeCur = "2199832"
            If polterm >= 11 And polterm <= 15 And Plancode = 933 Then BonusRate = 41 : PlancodeCur = "1115833"
            If polterm >= 16 And polterm <= 20 And Plancode = 933 Then BonusRate = 45 : PlancodeCur = "1620833"
            If polterm >= 21 And polterm <= 99 And Plancode = 933 Then BonusRate = 49 : PlancodeCur = "2199833"
            If polterm >= 11 And polterm <= 15 And Plancode = 934 Then BonusRate = 38 : PlancodeCur = "1115834"
            If polterm >= 16 And polterm <= 20 And Plancode = 934 Then BonusRate = 42 : PlancodeCur = "1620834"
            If polterm >= 21 And polterm <= 99 And Plancode = 934 Then BonusRate = 48 : PlancodeCur = "2199834"

            ' Plan 936 matches only the exact terms 16, 21 and 25, at rates 45, 50 and 50.
            If polterm = 16 And Plancode = 936 Then BonusRate = 45 : PlancodeCur = "0510814"
            If polterm = 21 And Plancode = 936 Then BonusRate = 50 : PlancodeCur = "1115814"
            If polterm = 25 And Plancode = 936 Then BonusRate = 50 : PlancodeCur = "1620814"

            ' Plan 938 has no band above 20, so a term of 21 or more gives 0.
            If polterm >= 11 And polterm <= 15 And Plancode = 938 Then BonusRate = 38 : PlancodeCur = "1115838"
            If polterm >= 16 And polterm <= 20 And Plancode = 938 Then BonusRate = 42 : PlancodeCur = "1620838"

            ' The key stays empty for every plan code outside the block above, so the row scan
            ' runs only after one of those rules matched.
            If PlancodeCur <> "" Then

                ' The loop walks the rows by index from 0 to Count - 1. With no rows, the upper
                ' bound is -1 and the body never runs.
                For i As Integer = 0 To Main.DVbonus.Rows.Count - 1 Step +1

                    If Main.DVbonus.Rows(i).Cells(0).Value = PlancodeCur Then
                    End If
                Next
            End If


            ' No rule from here down sets PlancodeCur. None of these plan codes appears in the
            ' block above, so a rate set there is never overwritten. This group returns a flat 70
            ' for any term from 5 to 100.
            If polterm >= 5 And polterm <= 100 And Plancode = 2 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 5 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 6 Then BonusRate = 70
            ' Plan 8 stops at 99 instead of 100, so term 100 gives 0 for this plan while its
            ' neighbours give 70.
            If polterm >= 5 And polterm <= 99 And Plancode = 8 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 28 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 35 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 36 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 37 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 38 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 49 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 85 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 86 Then BonusRate = 70

            ' Twenty-four plan codes share the rate 34 for terms 5 to 10. The next three groups
            ' repeat the list without plan 87, whose higher terms are handled near the end of the
            ' function.
            If polterm >= 5 And polterm <= 10 And Plancode = 14 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 17 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 34 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 39 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 40 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 41 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 42 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 50 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 54 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 79 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 80 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 81 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 84 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 87 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 90 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 91 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 92 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 95 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 101 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 102 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 103 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 109 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 110 Then BonusRate = 34
            If polterm >= 5 And polterm <= 10 And Plancode = 121 Then BonusRate = 34

            ' Terms 11 to 15 for the same list, minus plan 87, give 38.
            If polterm >= 11 And polterm <= 15 And Plancode = 14 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 17 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 34 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 39 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 40 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 41 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 42 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 50 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 54 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 79 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 80 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 81 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 84 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 90 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 91 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 92 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 95 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 101 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 102 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 103 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 109 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 110 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 121 Then BonusRate = 38

            ' Terms 16 to 20 give 42 for the same 23 plan codes.
            If polterm >= 16 And polterm <= 20 And Plancode = 14 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 17 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 34 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 39 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 40 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 41 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 42 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 50 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 54 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 79 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 80 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 81 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 84 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 90 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 91 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 92 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 95 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 101 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 102 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 103 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 109 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 110 Then BonusRate = 42
            If polterm >= 16 And polterm <= 20 And Plancode = 121 Then BonusRate = 42

            ' Terms 21 to 99 give 48. Term 100 matches no band for these plans and returns 0.
            If polterm >= 21 And polterm <= 99 And Plancode = 14 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 17 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 34 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 39 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 40 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 41 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 42 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 50 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 54 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 79 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 80 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 81 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 84 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 90 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 91 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 92 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 95 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 101 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 102 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 103 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 109 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 110 Then BonusRate = 48
            If polterm >= 21 And polterm <= 99 And Plancode = 121 Then BonusRate = 48

            ' Plans 24, 25, 26, 73, 74 and 75 get 32 for terms 12 to 15. Plan 75's exact-term
            ' rules follow at once, while the other five get theirs a few lines further down.
            If polterm >= 12 And polterm <= 15 And Plancode = 24 Then BonusRate = 32
            If polterm >= 12 And polterm <= 15 And Plancode = 25 Then BonusRate = 32
            If polterm >= 12 And polterm <= 15 And Plancode = 26 Then BonusRate = 32
            If polterm >= 12 And polterm <= 15 And Plancode = 73 Then BonusRate = 32
            If polterm >= 12 And polterm <= 15 And Plancode = 74 Then BonusRate = 32
            If polterm >= 12 And polterm <= 15 And Plancode = 75 Then BonusRate = 32
            If polterm >= 20 And polterm <= 20 And Plancode = 75 Then BonusRate = 39
            If polterm >= 25 And polterm <= 25 And Plancode = 75 Then BonusRate = 44

            ' Plan 93 has the same three tiers as plan 75: 12 to 15 gives 32, exactly 20 gives 39,
            ' and exactly 25 gives 44.
            If polterm >= 12 And polterm <= 15 And Plancode = 93 Then BonusRate = 32
            If polterm >= 20 And polterm <= 20 And Plancode = 93 Then BonusRate = 39
            If polterm >= 25 And polterm <= 25 And Plancode = 93 Then BonusRate = 44

            ' Plan 76 joins the group here. The following rules give exactly term 20 a rate of 39
            ' and exactly term 25 a rate of 44. For example, plan 73 with term 25 matches only its
            ' exact-25 line, giving 44, while plan 73 with term 18 matches nothing and gives 0.
            If polterm >= 12 And polterm <= 15 And Plancode = 76 Then BonusRate = 32
            If polterm >= 20 And polterm <= 20 And Plancode = 24 Then BonusRate = 39
            If polterm >= 20 And polterm <= 20 And Plancode = 25 Then BonusRate = 39
            If polterm >= 20 And polterm <= 20 And Plancode = 26 Then BonusRate = 39
            If polterm >= 20 And polterm <= 20 And Plancode = 73 Then BonusRate = 39
            If polterm >= 20 And polterm <= 20 And Plancode = 74 Then BonusRate = 39
            If polterm >= 20 And polterm <= 20 And Plancode = 76 Then BonusRate = 39
            If polterm >= 25 And polterm <= 25 And Plancode = 24 Then BonusRate = 44
            If polterm >= 25 And polterm <= 25 And Plancode = 25 Then BonusRate = 44
            If polterm >= 25 And polterm <= 25 And Plancode = 26 Then BonusRate = 44
            If polterm >= 25 And polterm <= 25 And Plancode = 73 Then BonusRate = 44
            If polterm >= 25 And polterm <= 25 And Plancode = 74 Then BonusRate = 44
            If polterm >= 25 And polterm <= 25 And Plancode = 76 Then BonusRate = 44
            ' Plans 106, 107 and 108 each match a single term: 106 at 15 gives 34, 107 at 20 gives
            ' 41, and 108 at 25 gives 50.
            If polterm >= 15 And polterm <= 15 And Plancode = 106 Then BonusRate = 34
            If polterm >= 20 And polterm <= 20 And Plancode = 107 Then BonusRate = 41
            If polterm >= 25 And polterm <= 25 And Plancode = 108 Then BonusRate = 50

            ' Plans 88, 89 and 48 share identical bands: 5 to 15 gives 40, 16 to 20 gives 44, and
            ' 21 to 50 gives 48.
            If polterm >= 5 And polterm <= 15 And Plancode = 88 Then BonusRate = 40
            If polterm >= 16 And polterm <= 20 And Plancode = 88 Then BonusRate = 44
            If polterm >= 21 And polterm <= 50 And Plancode = 88 Then BonusRate = 48

            If polterm >= 5 And polterm <= 15 And Plancode = 89 Then BonusRate = 40
            If polterm >= 16 And polterm <= 20 And Plancode = 89 Then BonusRate = 44
            If polterm >= 21 And polterm <= 50 And Plancode = 89 Then BonusRate = 48

            If polterm >= 5 And polterm <= 15 And Plancode = 48 Then BonusRate = 40
            If polterm >= 16 And polterm <= 20 And Plancode = 48 Then BonusRate = 44
            If polterm >= 21 And polterm <= 50 And Plancode = 48 Then BonusRate = 48

            ' Plan 133 uses the same term bands as plans 88, 89 and 48, but with rates 40, 45 and
            ' 50.
            If polterm >= 5 And polterm <= 15 And Plancode = 133 Then BonusRate = 40
            If polterm >= 16 And polterm <= 20 And Plancode = 133 Then BonusRate = 45
            If polterm >= 21 And polterm <= 50 And Plancode = 133 Then BonusRate = 50

            ' For plan 147, term 15 falls in both the 11-to-15 band and the 15-to-50 band. The
            ' later line runs last, so term 15 yields 35, and the rate of 31 is what terms 11 to
            ' 14 receive.
            If polterm >= 5 And polterm <= 5 And Plancode = 147 Then BonusRate = 21
            If polterm >= 6 And polterm <= 10 And Plancode = 147 Then BonusRate = 27
            If polterm >= 11 And polterm <= 15 And Plancode = 147 Then BonusRate = 31
            If polterm >= 15 And polterm <= 50 And Plancode = 147 Then BonusRate = 35

            ' Plan 148's bands do not overlap: exactly 5 gives 20, 6 to 10 gives 25, 11 to 15
            ' gives 28, and 16 to 50 gives 32.
            If polterm >= 5 And polterm <= 5 And Plancode = 148 Then BonusRate = 20
            If polterm >= 6 And polterm <= 10 And Plancode = 148 Then BonusRate = 25
            If polterm >= 11 And polterm <= 15 And Plancode = 148 Then BonusRate = 28
            If polterm >= 16 And polterm <= 50 And Plancode = 148 Then BonusRate = 32

            ' Plan 149 runs to term 57, with rates rising from 37 to 48.
            If polterm >= 5 And polterm <= 10 And Plancode = 149 Then BonusRate = 37
            If polterm >= 11 And polterm <= 15 And Plancode = 149 Then BonusRate = 40
            If polterm >= 16 And polterm <= 20 And Plancode = 149 Then BonusRate = 44
            If polterm >= 21 And polterm <= 57 And Plancode = 149 Then BonusRate = 48

            ' Plan 152's rates fall as the term grows: 5 to 10 gives 49, 11 to 15 gives 44, 16 to
            ' 20 gives 40, and 21 to 50 gives 34.
            If polterm >= 5 And polterm <= 10 And Plancode = 152 Then BonusRate = 49
            If polterm >= 11 And polterm <= 15 And Plancode = 152 Then BonusRate = 44
            If polterm >= 16 And polterm <= 20 And Plancode = 152 Then BonusRate = 40
            If polterm >= 21 And polterm <= 50 And Plancode = 152 Then BonusRate = 34

            ' Plan 160 matches only the exact terms 15 (38) and 20 (40).
            If polterm >= 15 And polterm <= 15 And Plancode = 160 Then BonusRate = 38
            If polterm >= 20 And polterm <= 20 And Plancode = 160 Then BonusRate = 40

            ' Plan 162 matches exactly 10, 20 and 25 here. Its term-15 rate of 44 is set near the
            ' end of the function.
            If polterm >= 10 And polterm <= 10 And Plancode = 162 Then BonusRate = 43
            If polterm >= 20 And polterm <= 20 And Plancode = 162 Then BonusRate = 47
            If polterm >= 25 And polterm <= 25 And Plancode = 162 Then BonusRate = 51

            ' Plan 168 runs to term 100, with rates 38, 40, 42 and 44.
            If polterm >= 5 And polterm <= 10 And Plancode = 168 Then BonusRate = 38
            If polterm >= 11 And polterm <= 15 And Plancode = 168 Then BonusRate = 40
            If polterm >= 16 And polterm <= 20 And Plancode = 168 Then BonusRate = 42
            If polterm >= 21 And polterm <= 100 And Plancode = 168 Then BonusRate = 44

            ' Plan 178 matches only the exact terms 10, 15 and 20, at 47, 48 and 49.
            If polterm >= 10 And polterm <= 10 And Plancode = 178 Then BonusRate = 47
            If polterm >= 15 And polterm <= 15 And Plancode = 178 Then BonusRate = 48
            If polterm >= 20 And polterm <= 20 And Plancode = 178 Then BonusRate = 49

            ' Plans 184 and 185 both start at term 11 and run to 100, so terms 5 to 10 give 0 for
            ' either plan.
            If polterm >= 11 And polterm <= 15 And Plancode = 184 Then BonusRate = 34
            If polterm >= 16 And polterm <= 20 And Plancode = 184 Then BonusRate = 38
            If polterm >= 21 And polterm <= 100 And Plancode = 184 Then BonusRate = 40

            If polterm >= 11 And polterm <= 15 And Plancode = 185 Then BonusRate = 38
            If polterm >= 16 And polterm <= 20 And Plancode = 185 Then BonusRate = 42
            If polterm >= 21 And polterm <= 100 And Plancode = 185 Then BonusRate = 44

            ' All three bands for plan 186 give 30, so any term from 10 to 30 returns 30.
            If polterm >= 10 And polterm <= 15 And Plancode = 186 Then BonusRate = 30
            If polterm >= 16 And polterm <= 20 And Plancode = 186 Then BonusRate = 30
            If polterm >= 21 And polterm <= 30 And Plancode = 186 Then BonusRate = 30

            ' Plan 192 matches only the exact terms 15 (29) and 20 (31).
            If polterm >= 15 And polterm <= 15 And Plancode = 192 Then BonusRate = 29
            If polterm >= 20 And polterm <= 20 And Plancode = 192 Then BonusRate = 31

            ' Plan 167 matches exactly 10, then 16 to 20 and 21 to 25. Its term 15 is set to 46
            ' near the end, which leaves terms 11 to 14 at 0.
            If polterm >= 10 And polterm <= 10 And Plancode = 167 Then BonusRate = 45
            If polterm >= 16 And polterm <= 20 And Plancode = 167 Then BonusRate = 49
            If polterm >= 21 And polterm <= 25 And Plancode = 167 Then BonusRate = 53

            ' Plan 169 runs to term 55, with rates 34, 36, 38 and 40.
            If polterm >= 5 And polterm <= 10 And Plancode = 169 Then BonusRate = 34
            If polterm >= 11 And polterm <= 15 And Plancode = 169 Then BonusRate = 36
            If polterm >= 16 And polterm <= 20 And Plancode = 169 Then BonusRate = 38
            If polterm >= 21 And polterm <= 55 And Plancode = 169 Then BonusRate = 40

            ' Plans 10, 77 and 78 get the same flat 70 for terms 5 to 100 as the group near the
            ' top of this section.
            If polterm >= 5 And polterm <= 100 And Plancode = 10 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 77 Then BonusRate = 70
            If polterm >= 5 And polterm <= 100 And Plancode = 78 Then BonusRate = 70

            ' These rules extend plan 87 beyond the 5-to-10 rate of 34 set in the large group
            ' above. It ends up with the same four-band rates as plan 14.
            If polterm >= 11 And polterm <= 15 And Plancode = 87 Then BonusRate = 38
            If polterm >= 16 And polterm <= 20 And Plancode = 87 Then BonusRate = 42
            If polterm >= 21 And polterm <= 99 And Plancode = 87 Then BonusRate = 48

            ' Plan 182 has rules only up to term 15, so terms of 16 and above give 0.
            If polterm >= 5 And polterm <= 10 And Plancode = 182 Then BonusRate = 21
            If polterm >= 11 And polterm <= 15 And Plancode = 182 Then BonusRate = 26

            ' No other rule for plan 162 or plan 167 covers term 15, so these two lines fill that
            ' gap without overriding anything, whatever their position.
            If polterm >= 15 And polterm <= 15 And Plancode = 162 Then BonusRate = 44
            If polterm >= 15 And polterm <= 15 And Plancode = 167 Then BonusRate = 46

            ' The Integer field is widened to Double on return, so a rate of 48 comes back as
            ' 48.0. BonusRate keeps the same value after the call.
            Return BonusRate
        End Function
End Module
