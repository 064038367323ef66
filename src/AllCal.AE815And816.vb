' Two shared functions look up a Double factor from an integer age A and term T using hard-coded
' tables, written as flat runs of If statements. Each function starts from a default of 1.5, and
' any pair that no line matches, including ages or terms outside the tables, returns that default
' unchanged. AE815 covers ages 36 to 50 with terms 15 to 35. AE816 covers ages 15 to 66 with only
' terms 9, 12 and 15, and gives 0.0 where age plus term exceeds 75. Neither function reads or
' writes shared state, so they can be called in any order.
Partial Public Class AllCal

    ''' <summary>
    ''' المدة بالعام
    ''' </summary>
    ''' <param name="A">العمر</param>
    ''' <param name="T">المدة</param>
    ''' <returns> معامل قيمة الدفعات  </returns>  
    Public Shared Function AE815(ByVal A As Integer, _
                                 ByVal T As Integer) As Double

        ' The result is 1.5 unless a later line matches both A and T exactly. Every If runs on
        ' every call, because none uses ElseIf or returns early. Each listed pair appears only
        ' once, so line order does not change the result, but a pair added twice would take the
        ' value of the later line. Every listed pair has A + T of at most 75, for example 40 and
        ' 35 or 50 and 25. A pair beyond that, such as A = 41 with T = 35, falls through to 1.5.
        Dim AA As Double = 1.5

        ' The assignments in this group set the same 1.5 as the default, so removing or reordering
        ' them leaves every result unchanged. These pairs all get the lowest factor in the table,
        ' reached only by ages 36 to 40.
        If A = 40 And T = 25 Then AA = 1.5
        If A = 40 And T = 21 Then AA = 1.5
        If A = 39 And T = 31 Then AA = 1.5
        If A = 36 And T = 15 Then AA = 1.5
        If A = 40 And T = 24 Then AA = 1.5
        If A = 40 And T = 22 Then AA = 1.5
        If A = 38 And T = 17 Then AA = 1.5
        If A = 40 And T = 27 Then AA = 1.5
        If A = 39 And T = 19 Then AA = 1.5
        If A = 38 And T = 35 Then AA = 1.5
        If A = 38 And T = 34 Then AA = 1.5
        If A = 39 And T = 18 Then AA = 1.5
        If A = 40 And T = 23 Then AA = 1.5
        If A = 37 And T = 16 Then AA = 1.5
        If A = 39 And T = 30 Then AA = 1.5
        If A = 40 And T = 26 Then AA = 1.5

        ' Groups are ordered by rising factor in steps of 0.05, not by age or term, so finding a
        ' pair's value means searching the whole method. For example, A = 37 with T = 15 is found
        ' here and returns 1.55, although A = 37 with T = 16 sits in the 1.5 group above.
        If A = 39 And T = 17 Then AA = 1.55
        If A = 39 And T = 32 Then AA = 1.55
        If A = 40 And T = 29 Then AA = 1.55
        If A = 40 And T = 19 Then AA = 1.55
        If A = 40 And T = 20 Then AA = 1.55
        If A = 40 And T = 28 Then AA = 1.55
        If A = 39 And T = 33 Then AA = 1.55
        If A = 38 And T = 16 Then AA = 1.55
        If A = 37 And T = 15 Then AA = 1.55

        ' For a fixed age the factor is lowest at middle terms and rises toward both ends. At A =
        ' 41, terms 20 to 27 give 1.6, while T = 16 gives 1.75 and T = 34 gives 1.85.
        If A = 41 And T = 23 Then AA = 1.6
        If A = 38 And T = 15 Then AA = 1.6
        If A = 39 And T = 16 Then AA = 1.6
        If A = 41 And T = 26 Then AA = 1.6
        If A = 40 And T = 18 Then AA = 1.6
        If A = 41 And T = 20 Then AA = 1.6
        If A = 41 And T = 27 Then AA = 1.6
        If A = 40 And T = 30 Then AA = 1.6
        If A = 39 And T = 35 Then AA = 1.6
        If A = 41 And T = 22 Then AA = 1.6
        If A = 41 And T = 24 Then AA = 1.6
        If A = 41 And T = 25 Then AA = 1.6
        If A = 41 And T = 21 Then AA = 1.6
        If A = 40 And T = 31 Then AA = 1.6
        If A = 39 And T = 34 Then AA = 1.6

        If A = 40 And T = 33 Then AA = 1.65
        If A = 40 And T = 17 Then AA = 1.65
        If A = 40 And T = 32 Then AA = 1.65
        If A = 41 And T = 28 Then AA = 1.65
        If A = 41 And T = 29 Then AA = 1.65
        If A = 41 And T = 19 Then AA = 1.65

        ' Older ages reach higher factors at the same term. T = 24 gives 1.5 at A = 40, 1.6 at A =
        ' 41, 1.7 at A = 42, 1.8 at A = 43 and 1.9 at A = 44.
        If A = 42 And T = 24 Then AA = 1.7
        If A = 41 And T = 18 Then AA = 1.7
        If A = 41 And T = 31 Then AA = 1.7
        If A = 39 And T = 15 Then AA = 1.7
        If A = 40 And T = 34 Then AA = 1.7
        If A = 41 And T = 17 Then AA = 1.7
        If A = 42 And T = 22 Then AA = 1.7
        If A = 42 And T = 26 Then AA = 1.7
        If A = 42 And T = 23 Then AA = 1.7
        If A = 42 And T = 25 Then AA = 1.7
        If A = 40 And T = 16 Then AA = 1.7
        If A = 42 And T = 21 Then AA = 1.7
        If A = 41 And T = 30 Then AA = 1.7
        If A = 42 And T = 20 Then AA = 1.7

        If A = 42 And T = 19 Then AA = 1.75
        If A = 42 And T = 28 Then AA = 1.75
        If A = 41 And T = 32 Then AA = 1.75
        If A = 40 And T = 35 Then AA = 1.75
        If A = 42 And T = 27 Then AA = 1.75
        If A = 42 And T = 18 Then AA = 1.75
        If A = 40 And T = 15 Then AA = 1.75
        If A = 41 And T = 16 Then AA = 1.75


        If A = 41 And T = 33 Then AA = 1.8
        If A = 43 And T = 24 Then AA = 1.8
        If A = 42 And T = 29 Then AA = 1.8
        If A = 42 And T = 30 Then AA = 1.8
        If A = 43 And T = 21 Then AA = 1.8
        If A = 43 And T = 25 Then AA = 1.8
        If A = 43 And T = 22 Then AA = 1.8
        If A = 43 And T = 23 Then AA = 1.8
        If A = 43 And T = 20 Then AA = 1.8
        If A = 42 And T = 17 Then AA = 1.8

        If A = 43 And T = 19 Then AA = 1.85
        If A = 43 And T = 28 Then AA = 1.85
        If A = 43 And T = 18 Then AA = 1.85
        If A = 42 And T = 16 Then AA = 1.85
        If A = 41 And T = 15 Then AA = 1.85
        If A = 42 And T = 31 Then AA = 1.85
        If A = 43 And T = 27 Then AA = 1.85
        If A = 43 And T = 26 Then AA = 1.85
        If A = 41 And T = 34 Then AA = 1.85

        If A = 42 And T = 33 Then AA = 1.9
        If A = 44 And T = 23 Then AA = 1.9
        If A = 44 And T = 21 Then AA = 1.9
        If A = 42 And T = 32 Then AA = 1.9
        If A = 43 And T = 29 Then AA = 1.9
        If A = 44 And T = 24 Then AA = 1.9
        If A = 44 And T = 20 Then AA = 1.9
        If A = 42 And T = 15 Then AA = 1.9
        If A = 43 And T = 17 Then AA = 1.9
        If A = 44 And T = 22 Then AA = 1.9

        If A = 43 And T = 16 Then AA = 1.95
        If A = 44 And T = 26 Then AA = 1.95
        If A = 44 And T = 25 Then AA = 1.95
        If A = 44 And T = 18 Then AA = 1.95
        If A = 43 And T = 30 Then AA = 1.95
        If A = 44 And T = 19 Then AA = 1.95

        ' Whole-number factors such as 2 are written without a decimal point but are widened to
        ' Double on assignment, so A = 45 with T = 20 returns 2.0.
        If A = 43 And T = 15 Then AA = 2
        If A = 43 And T = 32 Then AA = 2
        If A = 45 And T = 22 Then AA = 2
        If A = 45 And T = 21 Then AA = 2
        If A = 44 And T = 27 Then AA = 2
        If A = 44 And T = 17 Then AA = 2
        If A = 44 And T = 28 Then AA = 2
        If A = 45 And T = 20 Then AA = 2
        If A = 43 And T = 31 Then AA = 2

        If A = 45 And T = 19 Then AA = 2.05
        If A = 44 And T = 16 Then AA = 2.05
        If A = 44 And T = 29 Then AA = 2.05
        If A = 45 And T = 23 Then AA = 2.05
        If A = 45 And T = 25 Then AA = 2.05
        If A = 45 And T = 24 Then AA = 2.05
        If A = 45 And T = 18 Then AA = 2.05

        If A = 45 And T = 17 Then AA = 2.1
        If A = 44 And T = 30 Then AA = 2.1
        If A = 45 And T = 26 Then AA = 2.1
        If A = 45 And T = 27 Then AA = 2.1
        If A = 44 And T = 15 Then AA = 2.1

        If A = 46 And T = 21 Then AA = 2.15
        If A = 45 And T = 28 Then AA = 2.15
        If A = 45 And T = 16 Then AA = 2.15
        If A = 46 And T = 23 Then AA = 2.15
        If A = 46 And T = 22 Then AA = 2.15
        If A = 44 And T = 31 Then AA = 2.15
        If A = 46 And T = 20 Then AA = 2.15
        If A = 46 And T = 19 Then AA = 2.15

        If A = 46 And T = 17 Then AA = 2.2
        If A = 46 And T = 18 Then AA = 2.2
        If A = 46 And T = 24 Then AA = 2.2
        If A = 46 And T = 25 Then AA = 2.2
        If A = 45 And T = 15 Then AA = 2.2
        If A = 45 And T = 29 Then AA = 2.2

        If A = 46 And T = 26 Then AA = 2.25
        If A = 46 And T = 27 Then AA = 2.25
        If A = 47 And T = 21 Then AA = 2.25
        If A = 45 And T = 30 Then AA = 2.25
        If A = 47 And T = 20 Then AA = 2.25
        If A = 46 And T = 16 Then AA = 2.25

        If A = 47 And T = 19 Then AA = 2.3
        If A = 47 And T = 24 Then AA = 2.3
        If A = 47 And T = 23 Then AA = 2.3
        If A = 47 And T = 18 Then AA = 2.3
        If A = 47 And T = 22 Then AA = 2.3
        If A = 46 And T = 15 Then AA = 2.3
        If A = 46 And T = 28 Then AA = 2.3

        If A = 47 And T = 17 Then AA = 2.35
        If A = 47 And T = 25 Then AA = 2.35
        If A = 46 And T = 29 Then AA = 2.35
        If A = 47 And T = 16 Then AA = 2.35

        ' Rows for older ages cover fewer terms. At A = 48 only T = 15 to 27 appear, so A = 48
        ' with T = 28 matches nothing and returns the default 1.5, not a value near the 2.6 given
        ' for T = 27.
        If A = 48 And T = 21 Then AA = 2.4
        If A = 48 And T = 19 Then AA = 2.4
        If A = 48 And T = 20 Then AA = 2.4
        If A = 47 And T = 26 Then AA = 2.4

        If A = 48 And T = 17 Then AA = 2.45
        If A = 48 And T = 18 Then AA = 2.45
        If A = 48 And T = 22 Then AA = 2.45
        If A = 48 And T = 23 Then AA = 2.45
        If A = 47 And T = 15 Then AA = 2.45
        If A = 47 And T = 27 Then AA = 2.45

        If A = 48 And T = 25 Then AA = 2.5
        If A = 48 And T = 24 Then AA = 2.5
        If A = 48 And T = 16 Then AA = 2.5
        If A = 47 And T = 28 Then AA = 2.5

        If A = 49 And T = 21 Then AA = 2.55
        If A = 48 And T = 15 Then AA = 2.55
        If A = 48 And T = 26 Then AA = 2.55
        If A = 49 And T = 19 Then AA = 2.55
        If A = 49 And T = 20 Then AA = 2.55
        If A = 49 And T = 18 Then AA = 2.55

        If A = 49 And T = 23 Then AA = 2.6
        If A = 49 And T = 17 Then AA = 2.6
        If A = 48 And T = 27 Then AA = 2.6
        If A = 49 And T = 22 Then AA = 2.6

        If A = 49 And T = 24 Then AA = 2.65
        If A = 49 And T = 16 Then AA = 2.65

        If A = 49 And T = 25 Then AA = 2.7
        If A = 50 And T = 20 Then AA = 2.7
        If A = 49 And T = 15 Then AA = 2.7
        If A = 50 And T = 19 Then AA = 2.7
        If A = 50 And T = 18 Then AA = 2.7

        If A = 50 And T = 17 Then AA = 2.75
        If A = 50 And T = 22 Then AA = 2.75
        If A = 50 And T = 21 Then AA = 2.75
        If A = 50 And T = 16 Then AA = 2.75
        If A = 49 And T = 26 Then AA = 2.75

        If A = 50 And T = 23 Then AA = 2.8
        If A = 50 And T = 15 Then AA = 2.8

        ' A = 50 with T = 25 gives 2.9, the largest factor this method can return. No age above 50
        ' is listed, so A = 51 with any term returns 1.5.
        If A = 50 And T = 24 Then AA = 2.85
        If A = 50 And T = 25 Then AA = 2.9

        ' AA is returned without rounding or range checks. Callers therefore receive either a
        ' listed factor or the 1.5 default, and cannot tell an unlisted pair from a listed pair
        ' whose factor is 1.5.
        Return AA

    End Function

    ''' <summary>
    ''' المدة بالعام 
    ''' </summary>
    ''' <param name="A">العمر</param>
    ''' <param name="T">المدة</param>
    ''' <returns>معامل الدفعات شهرياًً    </returns>    
    Public Shared Function AE816(ByVal A As Integer, _
                                 ByVal T As Integer) As Double


        ' Only T = 9, 12 and 15 are listed, so any other term, such as T = 10, returns 1.5
        ' regardless of age. Ages below 15 or above 66 also return 1.5. As in AE815, every If
        ' runs, each pair is assigned once, and line order does not affect the result. The default
        ' equals the listed factor for A = 31, so a 1.5 result alone does not show whether the
        ' pair was in the table.
        Dim AA As Double = 1.5  ' The Dafult Value


        ' These nine pairs return 0.0, and they are the only zeros in the table. Each has A + T
        ' above 75, for example 61 + 15 = 76 or 64 + 12 = 76. The largest sums among nonzero pairs
        ' are exactly 75, such as 60 + 15, 63 + 12 and 66 + 9. An unlisted pair with a larger sum,
        ' such as A = 67 with T = 15, still returns 1.5, not 0.0.
        If A = 66 And T = 15 Then AA = 0.0
        If A = 65 And T = 15 Then AA = 0.0
        If A = 64 And T = 15 Then AA = 0.0
        If A = 63 And T = 15 Then AA = 0.0
        If A = 62 And T = 15 Then AA = 0.0
        If A = 61 And T = 15 Then AA = 0.0
        If A = 64 And T = 12 Then AA = 0.0
        If A = 65 And T = 12 Then AA = 0.0
        If A = 66 And T = 12 Then AA = 0.0

        ' From here factors rise with age, in small steps at young ages and larger ones later. At
        ' the same age, a shorter term never gives a smaller factor than a longer one. For
        ' example, A = 15 yields 0.9 for T = 9 and 0.85 for both T = 12 and T = 15.
        If A = 15 And T = 12 Then AA = 0.85
        If A = 15 And T = 15 Then AA = 0.85
        If A = 16 And T = 15 Then AA = 0.85

        If A = 17 And T = 12 Then AA = 0.9
        If A = 17 And T = 15 Then AA = 0.9
        If A = 16 And T = 12 Then AA = 0.9
        If A = 18 And T = 15 Then AA = 0.9
        If A = 16 And T = 9 Then AA = 0.9
        If A = 15 And T = 9 Then AA = 0.9

        If A = 19 And T = 12 Then AA = 0.95
        If A = 19 And T = 15 Then AA = 0.95
        If A = 20 And T = 15 Then AA = 0.95
        If A = 18 And T = 12 Then AA = 0.95
        If A = 17 And T = 9 Then AA = 0.95

        ' Ages 21 and 22 share the same factors, 1.0 for T = 12 and 15 and 1.05 for T = 9, so
        ' neighbouring ages can map to identical results.
        If A = 21 And T = 12 Then AA = 1
        If A = 22 And T = 12 Then AA = 1
        If A = 19 And T = 9 Then AA = 1
        If A = 18 And T = 9 Then AA = 1
        If A = 21 And T = 15 Then AA = 1
        If A = 22 And T = 15 Then AA = 1
        If A = 20 And T = 12 Then AA = 1

        If A = 23 And T = 15 Then AA = 1.05
        If A = 24 And T = 15 Then AA = 1.05
        If A = 23 And T = 12 Then AA = 1.05
        If A = 24 And T = 12 Then AA = 1.05
        If A = 20 And T = 9 Then AA = 1.05
        If A = 21 And T = 9 Then AA = 1.05
        If A = 22 And T = 9 Then AA = 1.05

        If A = 25 And T = 15 Then AA = 1.1
        If A = 25 And T = 9 Then AA = 1.1
        If A = 24 And T = 9 Then AA = 1.1
        If A = 26 And T = 15 Then AA = 1.1
        If A = 23 And T = 9 Then AA = 1.1
        If A = 25 And T = 12 Then AA = 1.1

        ' Groups are keyed by factor, so one age's three terms can sit in different groups. A = 26
        ' gets 1.1 for T = 15 above, 1.15 for T = 12 here, and 1.2 for T = 9 below.
        If A = 26 And T = 12 Then AA = 1.15

        If A = 26 And T = 9 Then AA = 1.2
        If A = 27 And T = 12 Then AA = 1.2
        If A = 27 And T = 15 Then AA = 1.2

        If A = 28 And T = 15 Then AA = 1.25
        If A = 27 And T = 9 Then AA = 1.25
        If A = 28 And T = 12 Then AA = 1.25

        If A = 29 And T = 12 Then AA = 1.3
        If A = 29 And T = 15 Then AA = 1.3
        If A = 28 And T = 9 Then AA = 1.3

        If A = 29 And T = 9 Then AA = 1.35

        If A = 30 And T = 12 Then AA = 1.4
        If A = 30 And T = 15 Then AA = 1.4
        If A = 30 And T = 9 Then AA = 1.45

        ' A = 31 maps to 1.5 for every listed term, the same value as the default, so these three
        ' lines leave the result as it would be without them.
        If A = 31 And T = 9 Then AA = 1.5
        If A = 31 And T = 12 Then AA = 1.5
        If A = 31 And T = 15 Then AA = 1.5

        If A = 32 And T = 12 Then AA = 1.6
        If A = 32 And T = 15 Then AA = 1.6
        If A = 32 And T = 9 Then AA = 1.65

        If A = 33 And T = 12 Then AA = 1.7
        If A = 33 And T = 15 Then AA = 1.7
        If A = 33 And T = 9 Then AA = 1.75

        If A = 34 And T = 15 Then AA = 1.85
        If A = 34 And T = 9 Then AA = 1.85
        If A = 34 And T = 12 Then AA = 1.85

        If A = 35 And T = 12 Then AA = 2
        If A = 35 And T = 15 Then AA = 2
        If A = 35 And T = 9 Then AA = 2.1

        If A = 36 And T = 12 Then AA = 2.15
        If A = 36 And T = 15 Then AA = 2.15
        If A = 36 And T = 9 Then AA = 2.2

        If A = 37 And T = 15 Then AA = 2.35
        If A = 37 And T = 9 Then AA = 2.35
        If A = 37 And T = 12 Then AA = 2.35

        If A = 38 And T = 15 Then AA = 2.55
        If A = 38 And T = 12 Then AA = 2.55
        If A = 38 And T = 9 Then AA = 2.6

        If A = 39 And T = 15 Then AA = 2.75
        If A = 39 And T = 12 Then AA = 2.75
        If A = 39 And T = 9 Then AA = 2.8

        ' At A = 40 the factor is 3.0 for T = 15, 3.05 for T = 12 and 3.1 for T = 9, about double
        ' the 1.5 given at age 31.
        If A = 40 And T = 15 Then AA = 3
        If A = 40 And T = 12 Then AA = 3.05
        If A = 40 And T = 9 Then AA = 3.1

        If A = 41 And T = 12 Then AA = 3.25
        If A = 41 And T = 15 Then AA = 3.25
        If A = 41 And T = 9 Then AA = 3.3

        If A = 42 And T = 12 Then AA = 3.5
        If A = 42 And T = 9 Then AA = 3.5
        If A = 42 And T = 15 Then AA = 3.5

        If A = 43 And T = 15 Then AA = 3.75
        If A = 43 And T = 12 Then AA = 3.8
        If A = 43 And T = 9 Then AA = 3.8

        If A = 44 And T = 9 Then AA = 4
        If A = 44 And T = 15 Then AA = 4
        If A = 44 And T = 12 Then AA = 4

        ' The step between ages grows here. A = 44 gives 4.0 for every term, while A = 45 jumps to
        ' 4.3 for T = 15 and 4.4 for T = 12 and 9.
        If A = 45 And T = 15 Then AA = 4.3
        If A = 45 And T = 12 Then AA = 4.4
        If A = 45 And T = 9 Then AA = 4.4

        If A = 46 And T = 12 Then AA = 4.55
        If A = 46 And T = 15 Then AA = 4.55
        If A = 46 And T = 9 Then AA = 4.6

        If A = 47 And T = 15 Then AA = 4.8
        If A = 47 And T = 12 Then AA = 4.8
        If A = 47 And T = 9 Then AA = 4.9

        If A = 48 And T = 12 Then AA = 5.1
        If A = 48 And T = 15 Then AA = 5.1
        If A = 48 And T = 9 Then AA = 5.1

        If A = 49 And T = 12 Then AA = 5.35
        If A = 49 And T = 15 Then AA = 5.35
        If A = 49 And T = 9 Then AA = 5.4

        If A = 50 And T = 15 Then AA = 5.65
        If A = 50 And T = 9 Then AA = 5.7
        If A = 50 And T = 12 Then AA = 5.7

        If A = 51 And T = 12 Then AA = 5.9
        If A = 51 And T = 15 Then AA = 5.9
        If A = 51 And T = 9 Then AA = 6

        If A = 52 And T = 15 Then AA = 6.15
        If A = 52 And T = 12 Then AA = 6.15
        If A = 52 And T = 9 Then AA = 6.2

        If A = 53 And T = 12 Then AA = 6.4
        If A = 53 And T = 15 Then AA = 6.4
        If A = 53 And T = 9 Then AA = 6.45

        If A = 54 And T = 12 Then AA = 6.65
        If A = 54 And T = 15 Then AA = 6.65
        If A = 54 And T = 9 Then AA = 6.7

        If A = 55 And T = 15 Then AA = 6.85
        If A = 55 And T = 12 Then AA = 6.9
        If A = 55 And T = 9 Then AA = 7

        If A = 56 And T = 15 Then AA = 7.1
        If A = 56 And T = 12 Then AA = 7.15
        If A = 56 And T = 9 Then AA = 7.25

        ' Near the top of the range, groups mix consecutive ages. The 7.5 factor belongs to A = 58
        ' with T = 15 but sits among age-57 lines, and later lines interleave ages 59 to 66, so a
        ' pair must be found by both numbers rather than by position.
        If A = 57 And T = 15 Then AA = 7.3
        If A = 57 And T = 12 Then AA = 7.4
        If A = 58 And T = 15 Then AA = 7.5
        If A = 57 And T = 9 Then AA = 7.55

        If A = 59 And T = 15 Then AA = 7.65
        If A = 58 And T = 12 Then AA = 7.65
        If A = 58 And T = 9 Then AA = 7.8

        If A = 60 And T = 15 Then AA = 7.85
        If A = 59 And T = 12 Then AA = 7.85
        If A = 60 And T = 12 Then AA = 8.05
        If A = 59 And T = 9 Then AA = 8.1
        If A = 61 And T = 12 Then AA = 8.25
        If A = 60 And T = 9 Then AA = 8.35
        If A = 62 And T = 12 Then AA = 8.45

        ' A = 63 with T = 12 and A = 61 with T = 9 share 8.6, so equal factors can come from
        ' different ages and terms.
        If A = 63 And T = 12 Then AA = 8.6
        If A = 61 And T = 9 Then AA = 8.6
        If A = 62 And T = 9 Then AA = 8.8
        If A = 63 And T = 9 Then AA = 9
        If A = 64 And T = 9 Then AA = 9.2
        If A = 65 And T = 9 Then AA = 9.35
        ' A = 66 with T = 9 gives 9.5, the largest factor either function returns. The same age
        ' with T = 12 or T = 15 got 0.0 in the first block.
        If A = 66 And T = 9 Then AA = 9.5

        ' The value is returned as is: 0.0 for the nine pairs in the first block, the listed
        ' factor for other listed pairs, and 1.5 for everything else.
        Return AA

    End Function

End Class
