' Computes one commission amount from an Integer premium. A long run of independent If lines picks
' three percentage rates for the code in P, using the range PT (or, for a few codes, PPT) falls
' into. The whole-month gap between the date strings DOC and FUP then chooses the first-year,
' second-year or later rate, and rate × premium / 100 is rounded to an Integer. Everything lives
' in local variables of one function, so calls share no state and need no order. Any P and PT pair
' that no line matches, and any gap of zero or fewer months, gives 0.
Partial Module m
        ''' <summary>
        ''' Returns the rounded commission for a single premium. DOC and FUP are read only at
        ''' characters 4-5 (month) and 7-10 (year), as in "15/03/2020"; day text and separators are
        ''' never looked at. P is compared against fixed numbers, PT against ranges, and PPT only
        ''' for codes 818, 836, 918 and 936. Premium is the amount the chosen percentage is applied
        ''' to.
        ''' </summary>
        Public Function Commissions(ByVal P As Integer, ByVal PT As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal FUP As String, ByVal Premium As Integer) As Integer
            ' Starts at 0 and is returned unchanged when the month gap is not positive, so an FUP
            ' month at or before the DOC month always yields 0.
            Dim AGRCOMM As Integer = 0


            ' CommYr1, CommYr2 and CommYr3 hold percentages, divided by 100 at the end, for gaps
            ' of 1-11 months, 12-23 months and 24 months or more. As local Doubles they start at
            ' 0, so a rate that no table line sets stays 0 and gives a zero commission for that
            ' period.
            Dim CommYr1 As Double
            Dim COMM1 As Double
            Dim CommYr2 As Double
            Dim CommYr3 As Double
            ' Starts at 0 and receives one addition per call, so it always ends equal to CommNum
            ' before rounding.
            Dim CommTotal As Double
            ' DOCMonth, DOCYear, FUPMonth and FUPYear get the month and year parts of DOC and FUP
            ' through implicit String-to-Integer conversion of Mid's result. Non-numeric text at
            ' those positions makes the conversion throw instead of returning a value.
            Dim DOCMonth As Integer
            Dim DOCYear As Integer
            Dim FUPMonth As Integer
            Dim FUPYear As Integer
            Dim PolicyTerm As Integer

            ' Copy of Premium. It is the only amount the chosen rate is multiplied by.
            Dim OverridePremium As Integer
            Dim PolicyNumber As Integer
            ' Signed count of calendar months from the DOC month to the FUP month. It drives both
            ' the zero-result guard and the choice among the three rates.
            Dim CommMonths As Integer
            ' Unrounded rate × premium / 100 as a Double. It stays 0 when the positive-gap branch
            ' is not entered.
            Dim CommNum As Double
            Dim TempPremiumAmountMoney As Double
            ' The one percentage actually applied. It is copied from CommYr1, CommYr2 or CommYr3
            ' according to CommMonths.
            Dim CommRate As Double


            ' Rate table. Each line is a separate If, not ElseIf, so every line is tested, and a
            ' later line whose test holds overwrites whatever an earlier one set. For most codes
            ' the PT ranges 15-99, 10-14, 5-9 and 2-4 do not overlap, so at most one line per code
            ' matches, and a PT of 1 or less, or above 99, matches none of them. This block gives
            ' the 15-99 tier 25% first year, 7.5% second and 5% thereafter.
            If P = 1 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 2 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 3 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 4 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 5 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 8 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 11 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 14 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 16 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 17 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 18 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 19 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 20 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 22 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 23 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 24 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 25 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 26 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 27 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 28 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 33 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 34 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 46 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 48 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 83 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 84 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 87 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 88 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 89 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0

            ' The same 15-99 schedule continues for the higher-numbered codes of the main list.
            If P = 90 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 91 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 104 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 105 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 110 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 121 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 133 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 149 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 168 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0

            ' Same codes, PT 10-14: the first-year rate drops to 20%, and the second and later
            ' rates stay 7.5% and 5%. Example: P = 3, PT = 12 matches only the P = 3 line here, so
            ' a 5-month gap on a premium of 1000 gives 20 × 1000 / 100 = 200.
            If P = 1 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 2 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 3 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 4 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 5 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 8 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 11 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 14 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 16 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 17 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 18 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 19 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 20 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 22 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 23 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 24 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 25 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 26 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 27 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 28 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 33 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 34 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 46 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 48 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 83 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 84 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 87 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 88 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 89 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 90 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 91 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 104 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 105 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 110 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 121 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 133 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 149 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 168 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0

            ' Same codes, PT 5-9: 10% first year, then 5% and 5%.
            If P = 1 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 2 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 3 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 4 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 5 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 8 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 11 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 14 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 16 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 17 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 18 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 19 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 20 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 22 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 23 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 24 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 25 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 26 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 27 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 28 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 33 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 34 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 46 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 48 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 83 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 84 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 87 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 88 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 89 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 90 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 91 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 104 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 105 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 110 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 121 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 133 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 149 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 168 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0

            ' Same codes, PT 2-4: 5% first year, then 2.25%. For every code of this main list, a
            ' PT of 1, 0, a negative value or above 99 leaves all three rates at 0, so the
            ' function returns 0 whatever the dates and premium.
            If P = 1 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 2 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 3 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 4 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 5 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 8 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 11 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 14 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 16 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 17 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 18 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 19 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 20 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 22 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 23 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 24 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 25 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 26 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 27 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 28 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 33 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 34 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 46 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 48 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 83 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 84 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 87 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 88 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 89 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 90 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 91 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 104 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 105 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 110 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 121 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 133 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 149 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 168 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0

            ' Codes 112, 151 and 162 follow the same four-tier schedule as the main list (25%,
            ' 20%, 10% and 5% first year), written grouped by tier across the three codes.
            If P = 112 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 151 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 162 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 112 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 151 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 162 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 112 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 151 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 162 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 112 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 151 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 162 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0

            ' For codes 21, 45, 52, 96 and 116, the 15-99 tier and the 5-9 tier share 7.5% / 2% /
            ' 2%, while their 10-14 tier uses 20% / 7.5% / 5%. So for these codes a PT of 14 gives
            ' a higher first-year rate than a PT of 15.
            If P = 21 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 45 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 52 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 96 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 116 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            ' PT 10-14 for the same five codes, with the main list's 20% / 7.5% / 5%.
            If P = 21 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 45 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 52 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 96 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 116 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            ' PT 5-9 for the same five codes, back to 7.5% / 2% / 2%.
            If P = 21 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 45 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 52 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 96 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 116 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            ' PT 2-4 for the same five codes: 5% first year and 2% afterwards.
            If P = 21 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 45 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 52 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 96 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 116 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0

            ' These codes get 15% / 10% / 6% only when PT is 15-99. They have no other tier, so a
            ' shorter PT leaves their rates at 0.
            If P = 74 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 75 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 76 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 78 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 79 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 85 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 86 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 93 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 103 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 106 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 107 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 108 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 111 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0

            ' More codes with the same 15-99-only 15% / 10% / 6% schedule.
            If P = 124 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 125 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 126 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 128 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 131 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 150 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0

            ' Codes 41, 50, 92, 80, 81 and 101 get 10% / 5% / 5% for PT 15-99, and the same rates
            ' again for PT 10-14 in the next block.
            If P = 41 And PT >= 15 And PT <= 99 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 50 And PT >= 15 And PT <= 99 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 92 And PT >= 15 And PT <= 99 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 80 And PT >= 15 And PT <= 99 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 81 And PT >= 15 And PT <= 99 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 101 And PT >= 15 And PT <= 99 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0

            ' PT 10-14 repeats the 15-99 rates for these six codes, so PT anywhere from 10 to 99
            ' gives the same result.
            If P = 41 And PT >= 10 And PT <= 14 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 50 And PT >= 10 And PT <= 14 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 92 And PT >= 10 And PT <= 14 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 80 And PT >= 10 And PT <= 14 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 81 And PT >= 10 And PT <= 14 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 101 And PT >= 10 And PT <= 14 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0

            ' PT 5-9 lowers only the first-year rate, to 7.5%.
            If P = 41 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 50 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 92 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 80 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 81 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 101 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0

            ' PT 2-4 gives 5% first year and 2% afterwards for the same six codes.
            If P = 41 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 50 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 92 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 80 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 81 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 101 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0

            ' 58 is matched only for PT 5-9. 94 gets the same 7.5% / 3% / 3% for every PT from 5
            ' to 99 but has no 2-4 tier.
            If P = 58 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 3.0 : CommYr3 = 3.0 : COMM1 = 40.0
            If P = 94 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 3.0 : CommYr3 = 3.0 : COMM1 = 40.0
            If P = 94 And PT >= 10 And PT <= 14 Then CommYr1 = 7.5 : CommYr2 = 3.0 : CommYr3 = 3.0 : COMM1 = 40.0
            If P = 94 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 3.0 : CommYr3 = 3.0 : COMM1 = 40.0
            ' 95, 102 and 109 each have only a 15-99 tier, so any PT below 15 yields 0 for them.
            If P = 95 And PT >= 15 And PT <= 99 Then CommYr1 = 10.0 : CommYr2 = 6.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 102 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 109 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0

            ' For 114 and 136 only the second-year rate depends on the tier: 10% for PT 15-99 and
            ' 8% for PT 10-14. The first-year rate stays 15% and the later rate 6%, and PT below
            ' 10 gives 0.
            If P = 114 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 136 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 114 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 8.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 136 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 8.0 : CommYr3 = 6.0 : COMM1 = 40.0

            ' 117: PT 10-99 shares 15% / 5% / 5%, PT 5-9 drops to 10% / 3% / 3%, and PT below 5
            ' gets no rate.
            If P = 117 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 117 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 117 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 3.0 : CommYr3 = 3.0 : COMM1 = 40.0

            ' 122 and 172 use 7.5% / 2% / 2% in every tier from 2 to 99. For them the result
            ' depends only on whether PT lies inside 2-99.
            If P = 122 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 172 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 122 And PT >= 10 And PT <= 14 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 172 And PT >= 10 And PT <= 14 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 122 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 172 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 122 And PT >= 2 And PT <= 4 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 172 And PT >= 2 And PT <= 4 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0


            ' 147, 148 and 169 get 7.5% / 2% / 2% for PT 5-99, with the first-year rate cut to 5%
            ' for PT 2-4.
            If P = 147 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 148 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 169 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 147 And PT >= 10 And PT <= 14 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 148 And PT >= 10 And PT <= 14 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 169 And PT >= 10 And PT <= 14 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 147 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 148 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 169 And PT >= 5 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 147 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 148 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 169 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0

            ' 113 matches 114 and 136 in the two upper tiers and adds a 5-9 tier of 10% / 5% / 5%.
            If P = 113 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 113 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 8.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 113 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0

            ' 152 differs from 113 only in the 10-14 first-year rate: 10% instead of 15%.
            If P = 152 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 10.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 152 And PT >= 10 And PT <= 14 Then CommYr1 = 10.0 : CommYr2 = 8.0 : CommYr3 = 6.0 : COMM1 = 40.0
            If P = 152 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0

            ' 154 through 157 share 15% / 7.5% / 5% for PT 10-99 and have no tier below 10.
            If P = 154 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 155 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 156 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 157 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 154 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 155 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 156 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 157 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0

            ' 159 uses the main list's 25% / 20% / 10% first-year steps but stops at PT 5, with no
            ' 2-4 tier.
            If P = 159 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 159 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 159 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0

            ' Single-code schedules. 160 is matched only for PT 15-99. 164 drops to 15% first year
            ' for PT 10-14, while 165 keeps 20% there. 167 has only the short tiers 5-9 and 2-4.
            ' 173 has 10% / 4% / 2% for PT 15-99 alone. Writing 25.00 rather than 25.0 stores the
            ' same Double.
            If P = 160 And PT >= 15 And PT <= 99 Then CommYr1 = 25.00 : CommYr2 = 7.50 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 164 And PT >= 15 And PT <= 99 Then CommYr1 = 25.00 : CommYr2 = 7.50 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 164 And PT >= 10 And PT <= 14 Then CommYr1 = 15.00 : CommYr2 = 7.50 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 164 And PT >= 5 And PT <= 9 Then CommYr1 = 10.00 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 165 And PT >= 15 And PT <= 99 Then CommYr1 = 25.00 : CommYr2 = 7.50 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 165 And PT >= 10 And PT <= 14 Then CommYr1 = 20.00 : CommYr2 = 7.50 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 167 And PT >= 5 And PT <= 9 Then CommYr1 = 10.00 : CommYr2 = 5.00 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 167 And PT >= 2 And PT <= 4 Then CommYr1 = 5.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0
            If P = 173 And PT >= 15 And PT <= 99 Then CommYr1 = 10.00 : CommYr2 = 4.00 : CommYr3 = 2.0 : COMM1 = 40.0

            ' 174 and 179 share the 154-157 schedule: 15% / 7.5% / 5% for PT 10-99.
            If P = 174 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 179 And PT >= 15 And PT <= 99 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 174 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 179 And PT >= 10 And PT <= 14 Then CommYr1 = 15.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0

            ' 178 has only the two upper tiers, at 25% and 20% first year.
            If P = 178 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 178 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0

            ' 184 and 185 start their lowest tier at PT 6, not 5. So PT = 5 leaves them at 0,
            ' while PT = 6 gives 10% / 5% / 5%.
            If P = 184 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 184 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 184 And PT >= 6 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 185 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 185 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 185 And PT >= 6 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            ' 186 has tiers 6-9 and 2-4 only, so a PT of 5 or of 10 and above gives 0.
            If P = 186 And PT >= 6 And PT <= 9 Then CommYr1 = 7.5 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 186 And PT >= 2 And PT <= 4 Then CommYr1 = 4.0 : CommYr2 = 2.25 : CommYr3 = 2.25 : COMM1 = 40.0

            ' 187 (6% / 2% / 2%) and 193 (10% / 4% / 2%) apply only for PT 15-99. 190 follows the
            ' main list's 25% / 20% / 10% schedule, and 191 has 7.5% / 2% / 2% for PT 10-99.
            If P = 187 And PT >= 15 And PT <= 99 Then CommYr1 = 6.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 190 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 190 And PT >= 10 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 190 And PT >= 5 And PT <= 9 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 191 And PT >= 15 And PT <= 99 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 191 And PT >= 10 And PT <= 14 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 193 And PT >= 15 And PT <= 99 Then CommYr1 = 10.0 : CommYr2 = 4.0 : CommYr3 = 2.0 : COMM1 = 40.0
            ' 188 is matched on PT 3-5, a range that crosses the 2-4 / 5-9 boundary used by most
            ' other codes.
            If P = 188 And PT >= 3 And PT <= 5 Then CommYr1 = 10.0 : CommYr2 = 3.0 : CommYr3 = 3.0 : COMM1 = 40.0

            ' The codes in the 800s and 900s start here. Each has its own PT condition, and any PT
            ' outside it leaves the rates at 0.
            If P = 805 And PT >= 15 And PT <= 99 Then CommYr1 = 10.0 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40.0
            If P = 806 And PT >= 15 And PT <= 99 Then CommYr1 = 12.0 : CommYr2 = 4.0 : CommYr3 = 2.5 : COMM1 = 40.0
            ' 807 covers PT 5-99 with a single 25% / 7.5% / 5% set. 901, 902, 194 and 197 apply
            ' for PT 15-99 only.
            If P = 807 And PT >= 5 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 802 And PT >= 15 And PT <= 99 Then CommYr1 = 6.5 : CommYr2 = 2.5 : CommYr3 = 2.5 : COMM1 = 40.0
            If P = 901 And PT >= 15 And PT <= 99 Then CommYr1 = 10 : CommYr2 = 5 : CommYr3 = 5 : COMM1 = 40
            If P = 902 And PT >= 15 And PT <= 99 Then CommYr1 = 10 : CommYr2 = 5 : CommYr3 = 5 : COMM1 = 40
            If P = 194 And PT >= 15 And PT <= 99 Then CommYr1 = 12 : CommYr2 = 4 : CommYr3 = 2 : COMM1 = 40
            If P = 197 And PT >= 15 And PT <= 99 Then CommYr1 = 12 : CommYr2 = 4 : CommYr3 = 2 : COMM1 = 40
            ' 189 is set again further down with no PT test, so this PT = 1 condition does not
            ' limit it. For any PT, 189 ends with 2% in the first 11 months and 0 afterwards,
            ' because CommYr2 and CommYr3 are either set to 0 here or keep their initial 0.
            If P = 189 And PT >= 1 And PT <= 1 Then CommYr1 = 2 : CommYr2 = 0 : CommYr3 = 0 : COMM1 = 0
            ' 814 and 815 use the 20% and 25% first-year steps, but 814's lower tier starts at PT
            ' 12 rather than 10, so PT 10 or 11 gives 0 for it.
            If P = 814 And PT >= 12 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 814 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 815 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0

            ' 816 and 817 are matched on P alone, so PT and PPT are ignored. They pay 2% only for
            ' gaps of 1-11 months and nothing afterwards. Later lines set the same first-year rate
            ' again, which leaves the result unchanged.
            If P = 816 Then CommYr1 = 2.0 : CommYr2 = 0.0 : CommYr3 = 0.0 : COMM1 = 0.0
            If P = 817 Then CommYr1 = 2.0 : CommYr2 = 0.0 : CommYr3 = 0.0 : COMM1 = 0.0
            ' 818 is keyed on PPT, not PT. PPT = 1 gives 2% / 0 / 0, PPT above 1 gives 7.5% / 2% /
            ' 2%, and PPT of 0 or less matches neither line, leaving 0.
            If P = 818 And PPT = 1 Then CommYr1 = 2.0 : CommYr2 = 0.0 : CommYr3 = 0.0 : COMM1 = 0.0
            If P = 818 And PPT > 1 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40
            ' 820 covers PT 15-20 and 821 covers PT 20-25. A PT of 20 falls in both ranges, but
            ' only the line whose P also matches applies.
            If P = 820 And PT >= 15 And PT <= 20 Then CommYr1 = 20 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 821 And PT >= 20 And PT <= 25 Then CommYr1 = 20 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            ' 822 and 823 share the 5-9 and 15-99 tiers and differ only in the 10-14 first-year
            ' rate, 15% against 20%. PT below 5 gives 0.
            If P = 822 And PT >= 5 And PT <= 9 Then CommYr1 = 10 : CommYr2 = 5 : CommYr3 = 5 : COMM1 = 40
            If P = 822 And PT >= 10 And PT <= 14 Then CommYr1 = 15 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 822 And PT >= 15 And PT <= 99 Then CommYr1 = 25 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 823 And PT >= 5 And PT <= 9 Then CommYr1 = 10 : CommYr2 = 5 : CommYr3 = 5 : COMM1 = 40
            If P = 823 And PT >= 10 And PT <= 14 Then CommYr1 = 20 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 823 And PT >= 15 And PT <= 99 Then CommYr1 = 25 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            ' 830 has one rate set for every PT. 832 and 833 split only at PT 15 with no lower
            ' bound, so even a PT of 0 or a negative PT receives the 20% set.
            If P = 830 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 832 And PT < 15 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 832 And PT >= 15 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 833 And PT < 15 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 833 And PT >= 15 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            ' These lines set only CommYr1, so for 831, 826 and 837 the second-year and later
            ' rates keep their initial 0. Example: P = 826, premium 5000 and a 3-month gap give 2
            ' × 5000 / 100 = 100, while a 12-month gap gives 0.
            If P = 831 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 816 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 826 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 817 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 189 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 837 Then CommYr1 = 2.0 : COMM1 = 0.0
            ' 827 splits at PT 15 like 832: 15% or 18.75% first year, then 5.5% and 3.75%.
            ' Example: PT 20, premium 1000 and a 5-month gap give 18.75 × 1000 / 100 = 187.5,
            ' which Math.Round turns into 188.
            If P = 827 And PT < 15 Then CommYr1 = 15.0 : CommYr2 = 5.5 : CommYr3 = 3.75 : COMM1 = 40.0
            If P = 827 And PT >= 15 Then CommYr1 = 18.75 : CommYr2 = 5.5 : CommYr3 = 3.75 : COMM1 = 40.0
            ' 836 is keyed on PPT. Exactly 10 gives 20% first year, above 10 gives 25%, and below
            ' 10 matches neither line, so the result is 0.
            If P = 836 And PPT = 10 Then CommYr1 = 20 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 836 And PPT > 10 Then CommYr1 = 25 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40

            ' 838 has the same two tiers as 814: PT 12-14 and 15-99.
            If P = 838 And PT >= 12 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 838 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 914 And PT >= 12 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 914 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 915 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            ' The 900-series lines copy the conditions and rates of the 800-series codes ending in
            ' the same two digits. 914 matches 814, 916 and 917 match 816 and 817, 922 matches
            ' 822, and so on.
            If P = 916 Then CommYr1 = 2.0 : CommYr2 = 0.0 : CommYr3 = 0.0 : COMM1 = 0.0
            If P = 917 Then CommYr1 = 2.0 : CommYr2 = 0.0 : CommYr3 = 0.0 : COMM1 = 0.0
            ' 918 is keyed on PPT exactly as 818 is: PPT = 1 gives 2% / 0 / 0, and PPT above 1
            ' gives 7.5% / 2% / 2%.
            If P = 918 And PPT = 1 Then CommYr1 = 2.0 : CommYr2 = 0.0 : CommYr3 = 0.0 : COMM1 = 0.0
            If P = 918 And PPT > 1 Then CommYr1 = 7.5 : CommYr2 = 2.0 : CommYr3 = 2.0 : COMM1 = 40
            If P = 920 And PT >= 15 And PT <= 20 Then CommYr1 = 20 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 921 And PT >= 20 And PT <= 25 Then CommYr1 = 20 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 922 And PT >= 5 And PT <= 9 Then CommYr1 = 10 : CommYr2 = 5 : CommYr3 = 5 : COMM1 = 40
            If P = 922 And PT >= 10 And PT <= 14 Then CommYr1 = 15 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 922 And PT >= 15 And PT <= 99 Then CommYr1 = 25 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 923 And PT >= 5 And PT <= 9 Then CommYr1 = 10 : CommYr2 = 5 : CommYr3 = 5 : COMM1 = 40
            If P = 923 And PT >= 10 And PT <= 14 Then CommYr1 = 20 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 923 And PT >= 15 And PT <= 99 Then CommYr1 = 25 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 930 Then CommYr1 = 10.0 : CommYr2 = 5.0 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 932 And PT < 15 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 932 And PT >= 15 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 933 And PT < 15 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 933 And PT >= 15 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            ' As in the 800 block, these lines set only CommYr1, so 931, 926 and 937 pay nothing
            ' after the first 11 months. 189 appears here once more with the same rate.
            If P = 931 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 916 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 926 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 917 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 189 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 937 Then CommYr1 = 2.0 : COMM1 = 0.0
            If P = 927 And PT < 15 Then CommYr1 = 15.0 : CommYr2 = 5.5 : CommYr3 = 3.75 : COMM1 = 40.0
            If P = 927 And PT >= 15 Then CommYr1 = 18.75 : CommYr2 = 5.5 : CommYr3 = 3.75 : COMM1 = 40.0
            If P = 936 And PPT = 10 Then CommYr1 = 20 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 936 And PPT > 10 Then CommYr1 = 25 : CommYr2 = 7.5 : CommYr3 = 5 : COMM1 = 40
            If P = 938 And PT >= 12 And PT <= 14 Then CommYr1 = 20.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            If P = 938 And PT >= 15 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0
            ' 904 accepts any PT from 1 to 99 with one 25% / 7.5% / 5% set. PT 0 or above 99 gives
            ' 0.
            If P = 904 And PT >= 1 And PT <= 99 Then CommYr1 = 25.0 : CommYr2 = 7.5 : CommYr3 = 5.0 : COMM1 = 40.0

            ' Clearing the rate and total here keeps the non-positive-gap path at 0, whatever the
            ' table chose.
            CommRate = 0.0
            CommTotal = 0.0
            ' Mid counts from 1, so characters 4-5 become the month and 7-10 the year.
            ' "15/03/2020" gives month 3 and year 2020, and a date written without two-digit day
            ' and month fields puts other characters at those positions.
            DOCMonth = Mid(DOC, 4, 2)
            DOCYear = Mid(DOC, 7, 4)
            ' FUP is sliced at the same fixed positions as DOC, so the two strings must share one
            ' layout.
            FUPMonth = Mid(FUP, 4, 2)
            FUPYear = Mid(FUP, 7, 4)
            PolicyTerm = PT
            OverridePremium = Premium
            PolicyNumber = P
            ' Turns each date into a month count (year × 12 + month) and subtracts, ignoring days.
            ' Example: DOC "15/03/2020" and FUP "10/05/2021" give 24257 − 24243 = 14. Val yields
            ' Doubles and Math.Round returns a Double that is narrowed to Integer; the difference
            ' is already whole, so the rounding changes nothing.
            CommMonths = Math.Round(Val(FUPYear) * 12 + Val(FUPMonth) - (Val(DOCYear) * 12 + Val(DOCMonth)))
            CommNum = 0

            ' A gap of 0 (same month) or a negative gap (FUP month before DOC month) skips the
            ' calculation, so the function returns 0.
            If CommMonths > 0 Then
                ' 1-11 months picks CommYr1, 12-23 picks CommYr2, and 24 or more picks CommYr3.
                ' Because the outer test already ensures a positive gap, exactly one branch runs,
                ' and the 14-month example above selects CommYr2.
                If CommMonths < 12 Then
                    CommRate = CommYr1
                ElseIf CommMonths >= 12 And CommMonths <= 23 Then
                    CommRate = CommYr2
                ElseIf CommMonths >= 24 Then
                    CommRate = CommYr3
                End If

                TempPremiumAmountMoney = 0
                TempPremiumAmountMoney = CommRate
                ' Rates are percentages, hence the division by 100. Example: rate 7.5 and premium
                ' 20000 give 7.5 × 20000 / 100 = 1500. A rate of 0, from an unmatched code or an
                ' unset later-year rate, gives 0.
                CommNum = TempPremiumAmountMoney * Val(OverridePremium) / 100


                CommTotal = CommTotal + CommNum
                ' Math.Round with no mode argument rounds half to even. So a value ending in
                ' exactly .5 goes to the nearest even whole number: a 2.25 rate on a premium of
                ' 1000 gives 22.5, returned as 22, while 187.5 becomes 188. The Double result is
                ' then narrowed implicitly to Integer.
                AGRCOMM = Math.Round(CommTotal)

            End If
            ' The result is the rounded commission, or 0 when no rate was matched, the selected
            ' rate was 0, or the month gap was not positive.
            Return AGRCOMM

        End Function
End Module
