' Three lookup functions turn two integer inputs into a number read from tables written as chains
' of If statements. FabMoneyBack and Fab2007 both place sa into one of four ranges and pick a
' value for polterm. PWB834 folds an age A into one of seven bands, shifts the term T down by five
' and picks a decimal rate. The functions share no state and do not call one another, so they can
' be called in any order, and any input that matches no row comes back as zero.
Partial Module m
    ''' <summary>
    ''' sa picks one of four ranges: 5000–25000, 25001–50000, 50001–199999 and 200000–999999999.
    ''' polterm picks a row from 1 to 25 within that range. The ranges do not overlap and each row
    ''' tests one exact polterm, so at most one If can assign and the order of the statements does
    ''' not change the result. Example: sa = 30000 with polterm = 25 falls in the second range and
    ''' returns 150.
    ''' </summary>
    Public Function FabMoneyBack(ByVal sa As Integer, ByVal polterm As Integer) As Double
        ' Assigning to the function name sets the return value without leaving the function. It
        ' stays 0 when sa is below 5000 or above 999999999, or when polterm is outside 1 to 25;
        ' for example, sa = 4000 returns 0 for any term.
        FabMoneyBack = 0

        ' In the lowest range every polterm from 1 to 20 yields 0. These rows set the value the
        ' result already holds, so they add no new outcome.
        If sa >= 5000 And sa <= 25000 And polterm = 1 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 2 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 3 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 4 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 5 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 6 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 7 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 8 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 9 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 10 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 11 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 12 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 13 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 14 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 15 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 16 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 17 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 18 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 19 Then FabMoneyBack = 0
        If sa >= 5000 And sa <= 25000 And polterm = 20 Then FabMoneyBack = 0

        ' Terms 21 to 24 in this range all give 10, and the top term 25 jumps to 40; for example,
        ' sa = 10000 with polterm = 22 returns 10.
        If sa >= 5000 And sa <= 25000 And polterm = 21 Then FabMoneyBack = 10
        If sa >= 5000 And sa <= 25000 And polterm = 22 Then FabMoneyBack = 10
        If sa >= 5000 And sa <= 25000 And polterm = 23 Then FabMoneyBack = 10
        If sa >= 5000 And sa <= 25000 And polterm = 24 Then FabMoneyBack = 10
        If sa >= 5000 And sa <= 25000 And polterm = 25 Then FabMoneyBack = 40
        '=========================================================================================================================================================

        If sa >= 25001 And sa <= 50000 And polterm = 1 Then FabMoneyBack = 0
        ' The second range starts at 25001, so exactly 25000 stays in the first range. Terms 1 to
        ' 19 give 0 here, one term fewer than in the range below.
        If sa >= 25001 And sa <= 50000 And polterm = 2 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 3 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 4 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 5 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 6 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 7 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 8 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 9 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 10 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 11 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 12 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 13 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 14 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 15 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 16 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 17 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 18 Then FabMoneyBack = 0
        If sa >= 25001 And sa <= 50000 And polterm = 19 Then FabMoneyBack = 0

        ' Nonzero values begin at term 20 in this range (10), then 20 for terms 21 to 24 and 150
        ' for term 25.
        If sa >= 25001 And sa <= 50000 And polterm = 20 Then FabMoneyBack = 10
        If sa >= 25001 And sa <= 50000 And polterm = 21 Then FabMoneyBack = 20
        If sa >= 25001 And sa <= 50000 And polterm = 22 Then FabMoneyBack = 20
        If sa >= 25001 And sa <= 50000 And polterm = 23 Then FabMoneyBack = 20
        If sa >= 25001 And sa <= 50000 And polterm = 24 Then FabMoneyBack = 20
        If sa >= 25001 And sa <= 50000 And polterm = 25 Then FabMoneyBack = 150
        '===================================================================================================

        If sa >= 50001 And sa <= 199999 And polterm = 1 Then FabMoneyBack = 0
        ' The third range ends at 199999, so 200000 belongs only to the top range. Zeros now run
        ' only through term 14.
        If sa >= 50001 And sa <= 199999 And polterm = 2 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 3 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 4 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 5 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 6 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 7 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 8 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 9 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 10 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 11 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 12 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 13 Then FabMoneyBack = 0
        If sa >= 50001 And sa <= 199999 And polterm = 14 Then FabMoneyBack = 0

        ' Terms 15 to 19 give 15 and terms 20 to 24 give 30, a two-step pattern the top range
        ' repeats with 20 and 40.
        If sa >= 50001 And sa <= 199999 And polterm = 15 Then FabMoneyBack = 15
        If sa >= 50001 And sa <= 199999 And polterm = 16 Then FabMoneyBack = 15
        If sa >= 50001 And sa <= 199999 And polterm = 17 Then FabMoneyBack = 15
        If sa >= 50001 And sa <= 199999 And polterm = 18 Then FabMoneyBack = 15
        If sa >= 50001 And sa <= 199999 And polterm = 19 Then FabMoneyBack = 15
        If sa >= 50001 And sa <= 199999 And polterm = 20 Then FabMoneyBack = 30
        If sa >= 50001 And sa <= 199999 And polterm = 21 Then FabMoneyBack = 30
        If sa >= 50001 And sa <= 199999 And polterm = 22 Then FabMoneyBack = 30
        If sa >= 50001 And sa <= 199999 And polterm = 23 Then FabMoneyBack = 30
        If sa >= 50001 And sa <= 199999 And polterm = 24 Then FabMoneyBack = 30
        ' Example: sa = 100000 with polterm = 25 returns 175, while polterm = 26 matches no row
        ' and returns 0.
        If sa >= 50001 And sa <= 199999 And polterm = 25 Then FabMoneyBack = 175
        '=========================================================================================================================================================

        If sa >= 200000 And sa <= 999999999 And polterm = 1 Then FabMoneyBack = 0
        ' The top range is capped at 999999999, ten times the cap Fab2007 uses, so an sa of
        ' 150000000 earns a value here but 0 in Fab2007.
        If sa >= 200000 And sa <= 999999999 And polterm = 2 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 3 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 4 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 5 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 6 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 7 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 8 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 9 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 10 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 11 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 12 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 13 Then FabMoneyBack = 0
        If sa >= 200000 And sa <= 999999999 And polterm = 14 Then FabMoneyBack = 0

        If sa >= 200000 And sa <= 999999999 And polterm = 15 Then FabMoneyBack = 20
        If sa >= 200000 And sa <= 999999999 And polterm = 16 Then FabMoneyBack = 20
        If sa >= 200000 And sa <= 999999999 And polterm = 17 Then FabMoneyBack = 20
        If sa >= 200000 And sa <= 999999999 And polterm = 18 Then FabMoneyBack = 20
        If sa >= 200000 And sa <= 999999999 And polterm = 19 Then FabMoneyBack = 20
        ' Terms 20 to 24 give 40 and term 25 gives 225; for example, sa = 500000 with polterm = 20
        ' returns 40.
        If sa >= 200000 And sa <= 999999999 And polterm = 20 Then FabMoneyBack = 40
        If sa >= 200000 And sa <= 999999999 And polterm = 21 Then FabMoneyBack = 40
        If sa >= 200000 And sa <= 999999999 And polterm = 22 Then FabMoneyBack = 40
        If sa >= 200000 And sa <= 999999999 And polterm = 23 Then FabMoneyBack = 40
        If sa >= 200000 And sa <= 999999999 And polterm = 24 Then FabMoneyBack = 40
        ' Term 25 is the last row. This function has no catch-all for longer terms, unlike the
        ' polterm >= 40 rows at the end of Fab2007.
        If sa >= 200000 And sa <= 999999999 And polterm = 25 Then FabMoneyBack = 225

    End Function
    ''' <summary>
    ''' The table is arranged term by term, with four sa ranges per term: 0–25000, 25001–50000,
    ''' 50001–199999 and 200000–99999999. Terms below 15 match no row and return 0, terms 15 to 39
    ''' are matched exactly, and any term of 40 or more uses the final group. Within every group the
    ''' value never falls from one sa range to the next, and within a range it never falls as the
    ''' term grows. Example: sa = 60000 with polterm = 22 returns 80.
    ''' </summary>
    Public Function Fab2007(ByVal sa As Integer, ByVal polterm As Integer) As Double
        ' This default covers negative sa, sa above 99999999 and polterm below 15, since none of
        ' those reach any row below.
        Fab2007 = 0

        ' Unlike FabMoneyBack, the lowest range here starts at 0 rather than 5000. A small sa such
        ' as 1000 can therefore still earn a value once the term is long enough, for example 10 at
        ' term 18.
        If sa >= 0 And sa <= 25000 And polterm = 15 Then Fab2007 = 0
        If sa >= 25001 And sa <= 50000 And polterm = 15 Then Fab2007 = 0
        If sa >= 50001 And sa <= 199999 And polterm = 15 Then Fab2007 = 10
        ' The top range here ends at 99999999, so an sa of 100000000 or more falls through every
        ' row of this function and returns 0.
        If sa >= 200000 And sa <= 99999999 And polterm = 15 Then Fab2007 = 20

        If sa >= 0 And sa <= 25000 And polterm = 16 Then Fab2007 = 0
        If sa >= 25001 And sa <= 50000 And polterm = 16 Then Fab2007 = 0
        If sa >= 50001 And sa <= 199999 And polterm = 16 Then Fab2007 = 15
        If sa >= 200000 And sa <= 99999999 And polterm = 16 Then Fab2007 = 25

        If sa >= 0 And sa <= 25000 And polterm = 17 Then Fab2007 = 0
        If sa >= 25001 And sa <= 50000 And polterm = 17 Then Fab2007 = 10
        If sa >= 50001 And sa <= 199999 And polterm = 17 Then Fab2007 = 20
        If sa >= 200000 And sa <= 99999999 And polterm = 17 Then Fab2007 = 30

        ' Term 18 is the first term at which every sa range, the lowest included, gets a nonzero
        ' value.
        If sa >= 0 And sa <= 25000 And polterm = 18 Then Fab2007 = 10
        If sa >= 25001 And sa <= 50000 And polterm = 18 Then Fab2007 = 15
        If sa >= 50001 And sa <= 199999 And polterm = 18 Then Fab2007 = 25
        If sa >= 200000 And sa <= 99999999 And polterm = 18 Then Fab2007 = 35

        If sa >= 0 And sa <= 25000 And polterm = 19 Then Fab2007 = 15
        If sa >= 25001 And sa <= 50000 And polterm = 19 Then Fab2007 = 20
        If sa >= 50001 And sa <= 199999 And polterm = 19 Then Fab2007 = 30
        If sa >= 200000 And sa <= 99999999 And polterm = 19 Then Fab2007 = 50

        If sa >= 0 And sa <= 25000 And polterm = 20 Then Fab2007 = 20
        If sa >= 25001 And sa <= 50000 And polterm = 20 Then Fab2007 = 25
        If sa >= 50001 And sa <= 199999 And polterm = 20 Then Fab2007 = 40
        If sa >= 200000 And sa <= 99999999 And polterm = 20 Then Fab2007 = 70

        If sa >= 0 And sa <= 25000 And polterm = 21 Then Fab2007 = 25
        If sa >= 25001 And sa <= 50000 And polterm = 21 Then Fab2007 = 30
        If sa >= 50001 And sa <= 199999 And polterm = 21 Then Fab2007 = 50
        If sa >= 200000 And sa <= 99999999 And polterm = 21 Then Fab2007 = 100

        If sa >= 0 And sa <= 25000 And polterm = 22 Then Fab2007 = 30
        If sa >= 25001 And sa <= 50000 And polterm = 22 Then Fab2007 = 50
        If sa >= 50001 And sa <= 199999 And polterm = 22 Then Fab2007 = 80
        If sa >= 200000 And sa <= 99999999 And polterm = 22 Then Fab2007 = 150

        If sa >= 0 And sa <= 25000 And polterm = 23 Then Fab2007 = 35
        If sa >= 25001 And sa <= 50000 And polterm = 23 Then Fab2007 = 100
        If sa >= 50001 And sa <= 199999 And polterm = 23 Then Fab2007 = 150
        If sa >= 200000 And sa <= 99999999 And polterm = 23 Then Fab2007 = 250

        If sa >= 0 And sa <= 25000 And polterm = 24 Then Fab2007 = 70
        If sa >= 25001 And sa <= 50000 And polterm = 24 Then Fab2007 = 150
        If sa >= 50001 And sa <= 199999 And polterm = 24 Then Fab2007 = 230
        If sa >= 200000 And sa <= 99999999 And polterm = 24 Then Fab2007 = 350

        ' From term 25 through term 30 the lowest range rises by exactly 100 per term: 170, 270,
        ' 370, 470, 570, 670.
        If sa >= 0 And sa <= 25000 And polterm = 25 Then Fab2007 = 170
        If sa >= 25001 And sa <= 50000 And polterm = 25 Then Fab2007 = 250
        If sa >= 50001 And sa <= 199999 And polterm = 25 Then Fab2007 = 330
        If sa >= 200000 And sa <= 99999999 And polterm = 25 Then Fab2007 = 450

        If sa >= 0 And sa <= 25000 And polterm = 26 Then Fab2007 = 270
        If sa >= 25001 And sa <= 50000 And polterm = 26 Then Fab2007 = 350
        If sa >= 50001 And sa <= 199999 And polterm = 26 Then Fab2007 = 430
        If sa >= 200000 And sa <= 99999999 And polterm = 26 Then Fab2007 = 550

        If sa >= 0 And sa <= 25000 And polterm = 27 Then Fab2007 = 370
        If sa >= 25001 And sa <= 50000 And polterm = 27 Then Fab2007 = 450
        If sa >= 50001 And sa <= 199999 And polterm = 27 Then Fab2007 = 540
        If sa >= 200000 And sa <= 99999999 And polterm = 27 Then Fab2007 = 670

        If sa >= 0 And sa <= 25000 And polterm = 28 Then Fab2007 = 470
        If sa >= 25001 And sa <= 50000 And polterm = 28 Then Fab2007 = 550
        If sa >= 50001 And sa <= 199999 And polterm = 28 Then Fab2007 = 650
        If sa >= 200000 And sa <= 99999999 And polterm = 28 Then Fab2007 = 790

        If sa >= 0 And sa <= 25000 And polterm = 29 Then Fab2007 = 570
        If sa >= 25001 And sa <= 50000 And polterm = 29 Then Fab2007 = 650
        If sa >= 50001 And sa <= 199999 And polterm = 29 Then Fab2007 = 760
        If sa >= 200000 And sa <= 99999999 And polterm = 29 Then Fab2007 = 910

        If sa >= 0 And sa <= 25000 And polterm = 30 Then Fab2007 = 670
        If sa >= 25001 And sa <= 50000 And polterm = 30 Then Fab2007 = 750
        If sa >= 50001 And sa <= 199999 And polterm = 30 Then Fab2007 = 900
        If sa >= 200000 And sa <= 99999999 And polterm = 30 Then Fab2007 = 1100

        ' From term 31 the step between terms exceeds 100 in every range. For example, the lowest
        ' range goes 670 to 800 and the top range 1100 to 1300 between terms 30 and 31.
        If sa >= 0 And sa <= 25000 And polterm = 31 Then Fab2007 = 800
        If sa >= 25001 And sa <= 50000 And polterm = 31 Then Fab2007 = 900
        If sa >= 50001 And sa <= 199999 And polterm = 31 Then Fab2007 = 1100
        If sa >= 200000 And sa <= 99999999 And polterm = 31 Then Fab2007 = 1300

        If sa >= 0 And sa <= 25000 And polterm = 32 Then Fab2007 = 950
        If sa >= 25001 And sa <= 50000 And polterm = 32 Then Fab2007 = 1050
        If sa >= 50001 And sa <= 199999 And polterm = 32 Then Fab2007 = 1300
        If sa >= 200000 And sa <= 99999999 And polterm = 32 Then Fab2007 = 1550

        If sa >= 0 And sa <= 25000 And polterm = 33 Then Fab2007 = 1100
        If sa >= 25001 And sa <= 50000 And polterm = 33 Then Fab2007 = 1200
        If sa >= 50001 And sa <= 199999 And polterm = 33 Then Fab2007 = 1550
        If sa >= 200000 And sa <= 99999999 And polterm = 33 Then Fab2007 = 1800

        If sa >= 0 And sa <= 25000 And polterm = 34 Then Fab2007 = 1250
        If sa >= 25001 And sa <= 50000 And polterm = 34 Then Fab2007 = 1350
        If sa >= 50001 And sa <= 199999 And polterm = 34 Then Fab2007 = 1700
        If sa >= 200000 And sa <= 99999999 And polterm = 34 Then Fab2007 = 2050

        If sa >= 0 And sa <= 25000 And polterm = 35 Then Fab2007 = 1400
        If sa >= 25001 And sa <= 50000 And polterm = 35 Then Fab2007 = 1500
        If sa >= 50001 And sa <= 199999 And polterm = 35 Then Fab2007 = 1850
        If sa >= 200000 And sa <= 99999999 And polterm = 35 Then Fab2007 = 2300

        If sa >= 0 And sa <= 25000 And polterm = 36 Then Fab2007 = 1550
        If sa >= 25001 And sa <= 50000 And polterm = 36 Then Fab2007 = 1650
        If sa >= 50001 And sa <= 199999 And polterm = 36 Then Fab2007 = 2050
        If sa >= 200000 And sa <= 99999999 And polterm = 36 Then Fab2007 = 2550

        If sa >= 0 And sa <= 25000 And polterm = 37 Then Fab2007 = 1700
        If sa >= 25001 And sa <= 50000 And polterm = 37 Then Fab2007 = 1800
        If sa >= 50001 And sa <= 199999 And polterm = 37 Then Fab2007 = 2250
        If sa >= 200000 And sa <= 99999999 And polterm = 37 Then Fab2007 = 2800

        If sa >= 0 And sa <= 25000 And polterm = 38 Then Fab2007 = 1850
        If sa >= 25001 And sa <= 50000 And polterm = 38 Then Fab2007 = 1950
        If sa >= 50001 And sa <= 199999 And polterm = 38 Then Fab2007 = 2500
        If sa >= 200000 And sa <= 99999999 And polterm = 38 Then Fab2007 = 3050

        If sa >= 0 And sa <= 25000 And polterm = 39 Then Fab2007 = 2000
        If sa >= 25001 And sa <= 50000 And polterm = 39 Then Fab2007 = 2100
        If sa >= 50001 And sa <= 199999 And polterm = 39 Then Fab2007 = 2750
        If sa >= 200000 And sa <= 99999999 And polterm = 39 Then Fab2007 = 3300

        ' The >= 40 test makes these four rows a ceiling: every term of 40 or more returns the
        ' same value, so sa = 30000 with polterm = 45 or 60 both return 2500. The exact-term rows
        ' above stop at 39, so no term is matched twice.
        If sa >= 0 And sa <= 25000 And polterm >= 40 Then Fab2007 = 2150
        If sa >= 25001 And sa <= 50000 And polterm >= 40 Then Fab2007 = 2500
        If sa >= 50001 And sa <= 199999 And polterm >= 40 Then Fab2007 = 3000
        If sa >= 200000 And sa <= 99999999 And polterm >= 40 Then Fab2007 = 3550

    End Function
    ''' <summary>
    ''' Returns a decimal rate for an age band and a term. No return type is declared, so the Double
    ''' held in PWBre reaches callers as an Object. A and T are passed ByVal, so reassigning them
    ''' below changes only local copies and never the caller's variables.
    ''' </summary>
    Public Function PWB834(ByVal A As Integer, ByVal T As Integer)
        ' Stays 0 when A ends up outside 1 to 7 or the shifted T falls outside 5 to 20.
        Dim PWBre As Double = 0

        ' Ages 18 to 55 are folded into band numbers 1 to 7; the first band is eight years wide
        ' and the rest are five. Every band number is below 18, so once A is remapped no later
        ' range test can match it again. An A already between 1 and 7 is left alone and used as a
        ' band directly. Other ages under 18, and all ages over 55, stay as they are and match no
        ' row.
        If A >= 18 And A <= 25 Then
            A = 1
        End If

        If A >= 26 And A <= 30 Then
            A = 2
        End If

        If A >= 31 And A <= 35 Then
            A = 3
        End If

        If A >= 36 And A <= 40 Then
            A = 4
        End If

        If A >= 41 And A <= 45 Then
            A = 5
        End If

        If A >= 46 And A <= 50 Then
            A = 6
        End If

        ' Example: A = 52 becomes band 7, and A = 56 is left unchanged and later returns 0.
        If A >= 51 And A <= 55 Then
            A = 7
        End If
        ' Shifting by five lets the rows use keys 5 to 20, so the caller's T must be 10 to 25 to
        ' find a rate. T = 15 becomes 10, while T = 9 becomes 4 and returns 0.
        T = T - 5
        ' Rows are grouped by band, one row per shifted term, and each row pairs one band with one
        ' term, so at most one can match. Example: A = 22 with T = 20 gives band 1 and shifted
        ' term 15, returning 2.2.
        If A = 1 And T = 5 Then PWBre = 1.45
        If A = 1 And T = 6 Then PWBre = 1.5
        If A = 1 And T = 7 Then PWBre = 1.6
        If A = 1 And T = 8 Then PWBre = 1.65
        If A = 1 And T = 9 Then PWBre = 1.7
        If A = 1 And T = 10 Then PWBre = 1.85
        If A = 1 And T = 11 Then PWBre = 1.9
        If A = 1 And T = 12 Then PWBre = 1.95
        If A = 1 And T = 13 Then PWBre = 2.05
        If A = 1 And T = 14 Then PWBre = 2.1
        If A = 1 And T = 15 Then PWBre = 2.2
        If A = 1 And T = 16 Then PWBre = 2.25
        If A = 1 And T = 17 Then PWBre = 2.35
        If A = 1 And T = 18 Then PWBre = 2.4
        If A = 1 And T = 19 Then PWBre = 2.45
        If A = 1 And T = 20 Then PWBre = 2.55

        '=====================================================================
        If A = 2 And T = 5 Then PWBre = 1.45
        ' Band 2 (ages 26–30) starts at the same 1.45 as band 1 but is higher from shifted term 6
        ' onward.
        If A = 2 And T = 6 Then PWBre = 1.55
        If A = 2 And T = 7 Then PWBre = 1.6
        If A = 2 And T = 8 Then PWBre = 1.7
        If A = 2 And T = 9 Then PWBre = 1.75
        If A = 2 And T = 10 Then PWBre = 1.9
        If A = 2 And T = 11 Then PWBre = 2.0
        If A = 2 And T = 12 Then PWBre = 2.05
        If A = 2 And T = 13 Then PWBre = 2.15
        If A = 2 And T = 14 Then PWBre = 2.25
        If A = 2 And T = 15 Then PWBre = 2.35
        If A = 2 And T = 16 Then PWBre = 2.45
        If A = 2 And T = 17 Then PWBre = 2.55
        If A = 2 And T = 18 Then PWBre = 2.65
        If A = 2 And T = 19 Then PWBre = 2.75
        If A = 2 And T = 20 Then PWBre = 2.9
        '=====================================================================
        If A = 3 And T = 5 Then PWBre = 1.55
        ' Example: A = 33 with T = 20 maps to band 3 and shifted term 15, returning 2.85.
        If A = 3 And T = 6 Then PWBre = 1.65
        If A = 3 And T = 7 Then PWBre = 1.75
        If A = 3 And T = 8 Then PWBre = 1.85
        If A = 3 And T = 9 Then PWBre = 1.95
        If A = 3 And T = 10 Then PWBre = 2.15
        If A = 3 And T = 11 Then PWBre = 2.3
        If A = 3 And T = 12 Then PWBre = 2.4
        If A = 3 And T = 13 Then PWBre = 2.55
        If A = 3 And T = 14 Then PWBre = 2.65
        If A = 3 And T = 15 Then PWBre = 2.85
        If A = 3 And T = 16 Then PWBre = 3.0
        If A = 3 And T = 17 Then PWBre = 3.15
        If A = 3 And T = 18 Then PWBre = 3.35
        If A = 3 And T = 19 Then PWBre = 3.5
        If A = 3 And T = 20 Then PWBre = 3.7
        '=====================================================================
        If A = 4 And T = 5 Then PWBre = 1.75
        ' Band 4 (ages 36–40) climbs from 1.75 at shifted term 5 to 5.15 at shifted term 20.
        If A = 4 And T = 6 Then PWBre = 1.9
        If A = 4 And T = 7 Then PWBre = 2.05
        If A = 4 And T = 8 Then PWBre = 2.2
        If A = 4 And T = 9 Then PWBre = 2.4
        If A = 4 And T = 10 Then PWBre = 2.65
        If A = 4 And T = 11 Then PWBre = 2.85
        If A = 4 And T = 12 Then PWBre = 3.05
        If A = 4 And T = 13 Then PWBre = 3.3
        If A = 4 And T = 14 Then PWBre = 3.5
        If A = 4 And T = 15 Then PWBre = 3.8
        If A = 4 And T = 16 Then PWBre = 4.05
        If A = 4 And T = 17 Then PWBre = 4.3
        If A = 4 And T = 18 Then PWBre = 4.6
        If A = 4 And T = 19 Then PWBre = 4.85
        If A = 4 And T = 20 Then PWBre = 5.15
        '=====================================================================
        If A = 5 And T = 5 Then PWBre = 2.05
        If A = 5 And T = 6 Then PWBre = 2.3
        If A = 5 And T = 7 Then PWBre = 2.55
        If A = 5 And T = 8 Then PWBre = 2.85
        If A = 5 And T = 9 Then PWBre = 3.15
        If A = 5 And T = 10 Then PWBre = 3.6
        If A = 5 And T = 11 Then PWBre = 3.9
        If A = 5 And T = 12 Then PWBre = 4.25
        If A = 5 And T = 13 Then PWBre = 4.6
        If A = 5 And T = 14 Then PWBre = 5.0
        If A = 5 And T = 15 Then PWBre = 5.45
        If A = 5 And T = 16 Then PWBre = 5.85
        If A = 5 And T = 17 Then PWBre = 6.25
        If A = 5 And T = 18 Then PWBre = 6.7
        If A = 5 And T = 19 Then PWBre = 7.15
        If A = 5 And T = 20 Then PWBre = 7.6
        '=====================================================================
        If A = 6 And T = 5 Then PWBre = 2.7
        ' Band 6 (ages 46–50) runs from 2.7 at shifted term 5 to 11.65 at shifted term 20, over
        ' four times the spread of band 1.
        If A = 6 And T = 6 Then PWBre = 3.1
        If A = 6 And T = 7 Then PWBre = 3.55
        If A = 6 And T = 8 Then PWBre = 4.05
        If A = 6 And T = 9 Then PWBre = 4.5
        If A = 6 And T = 10 Then PWBre = 5.2
        If A = 6 And T = 11 Then PWBre = 5.75
        If A = 6 And T = 12 Then PWBre = 6.3
        If A = 6 And T = 13 Then PWBre = 6.85
        If A = 6 And T = 14 Then PWBre = 7.45
        If A = 6 And T = 15 Then PWBre = 8.2
        If A = 6 And T = 16 Then PWBre = 8.8
        If A = 6 And T = 17 Then PWBre = 9.5
        If A = 6 And T = 18 Then PWBre = 10.2
        If A = 6 And T = 19 Then PWBre = 10.9
        If A = 6 And T = 20 Then PWBre = 11.65
        '=====================================================================
        If A = 7 And T = 5 Then PWBre = 3.65
        ' Band 7 (ages 51–55) holds the largest rates for shifted terms 5 to 19; for example, A =
        ' 53 with T = 24 maps to shifted term 19 and returns 16.8.
        If A = 7 And T = 6 Then PWBre = 4.35
        If A = 7 And T = 7 Then PWBre = 5.05
        If A = 7 And T = 8 Then PWBre = 5.75
        If A = 7 And T = 9 Then PWBre = 6.5
        If A = 7 And T = 10 Then PWBre = 7.6
        If A = 7 And T = 11 Then PWBre = 8.45
        If A = 7 And T = 12 Then PWBre = 9.3
        If A = 7 And T = 13 Then PWBre = 10.2
        If A = 7 And T = 14 Then PWBre = 11.15
        If A = 7 And T = 15 Then PWBre = 12.35
        If A = 7 And T = 16 Then PWBre = 13.4
        If A = 7 And T = 17 Then PWBre = 14.45
        If A = 7 And T = 18 Then PWBre = 15.6
        If A = 7 And T = 19 Then PWBre = 16.8
        If A = 7 And T = 20 Then PWBre = 0.0

        ' The Double is returned boxed as an Object, so callers that need a number must convert
        ' it.
        Return PWBre
    End Function

End Module
