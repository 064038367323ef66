' Works out premiums for a group of plan numbers from a per-thousand rate, and builds a
' year-by-year benefit table for a policy. PC takes a sum assured and lifts it to the plan's
' minimum, or caps it for 822. It then applies a rebate band chosen by the sum and returns
' premiums for every mode plus the sum it used. PCfromPR runs the same arithmetic the other way:
' it raises the sum step by step until the chosen mode's premium reaches the target, and hands
' over to PC when the sum it finds is outside the plan's limits. GSF_ENDOW814 fills a DataGridView
' with one row per policy year, then adds rows for settlement or maturity payout.
Partial Module perfectDBnew
    Partial Friend NotInheritable Class PlanDB
        ''' <summary>
        ''' Returns the same seven-element array as PC. The rate from TPratesNew gives a first guess
        ''' at the sum, which is floored to the plan's step and then raised one step at a time. Each
        ''' pass recomputes the rebate band and the premiums. The result is the smallest stepped sum
        ''' above the floored guess whose premium for mode M is at least PR.
        ''' </summary>
        Public Shared Function PCfromPR(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal PR As Integer, ByVal M As String) As Double()
            Dim PremiumFound As Double
            Dim PTbonusM As Double = 0
            Dim PTbonusH As Double = 0
            Dim PTbonusQ As Double = 0
            Dim PTbonusY As Double = 0
            Dim PTbonusE As Double = 0
            Dim AF As Double = 0
            Dim PTbonusS As Double = 0
            Dim Pbonus As Double = 0
            Dim Result() As Double
            Pbonus = TPrates.TPRateTables.TPratesNew(PN, T, P, A)
            ' Example: PR 5000 and a rate of 50 give 100000. After flooring, the first pass tries
            ' 105000, so the floored guess itself is never priced.
            Dim S As Double = (PR / Pbonus * 1000)
            ' Plans 822 and 823 move in steps of 100000 and all others in steps of 5000; the loop
            ' uses the same step.
            If PN = 822 Or PN = 823 Then S = S - (S Mod 100000) Else S = S - (S Mod 5000)
            ' PremiumFound starts at zero, so for any positive PR at least one step is taken.
            Do While PremiumFound < PR
                If PN = 822 Or PN = 823 Then S = S + 100000 Else S = S + 5000
                ' Here AF is a rebate per thousand of sum assured, chosen by band. Because S is
                ' always a multiple of the step, band edges such as 195000 and 200000 leave no sum
                ' without a band.
                If PN = 814 Or PN = 820 Or PN = 821 Then
                    If S <= 195000 Then AF = 0
                    If S >= 200000 And S <= 495000 Then AF = 2
                    If S >= 500000 Then AF = 3
                End If
                If PN = 815 Then
                    If S <= 195000 Then AF = 0
                    If S >= 200000 And S <= 495000 Then AF = 1.5
                    If S >= 500000 And S <= 995000 Then AF = 2.5
                    If S >= 1000000 Then AF = 3
                End If
                If PN = 818 Then
                    If S <= 295000 Then AF = 0
                    If S >= 300000 Then AF = 2
                End If
                If PN = 816 Then
                    If T = 9 Then
                        If S < 75000 Then AF = 0
                        If S >= 75000 And S < 150000 Then AF = 6
                        If S >= 150000 Then AF = 8
                    End If
                    If T = 12 Then
                        If S < 75000 Then AF = 0
                        If S >= 75000 And S < 150000 Then AF = 4
                        If S >= 150000 Then AF = 6
                    End If
                    If T = 15 Then
                        If S < 150000 Then AF = 0
                        If S >= 150000 And S < 300000 Then AF = 3
                        If S >= 300000 Then AF = 5
                    End If
                End If
                If PN = 817 Then
                    ' For 817, AF is a total amount rather than a per-thousand rate: S \ 1000
                    ' times a band figure. A sum of 150000 gives 150 * 18 = 2700, which is later
                    ' taken off the whole single premium.
                    If S >= 50000 And S <= 95000 Then AF = (S \ 1000 * 0)
                    If S >= 100000 And S <= 195000 Then AF = (S \ 1000 * 18)
                    If S >= 200000 And S <= 295000 Then AF = (S \ 1000 * 25)
                    If S >= 300000 And S <= 999999500 Then AF = (S \ 1000 * 30)
                End If
                ' Mode premiums: PTbonusM takes 2% off the rate, PTbonusH takes 1% off and halves,
                ' PTbonusQ quarters, PTbonusY adds 5% and divides by 12, and PTbonusE divides by
                ' 12 unchanged. AF comes off per thousand after the adjustment. With rate 50, AF 0
                ' and S 100000 these give 4900, 2475, 1250, 438 and 417; Math.Round sends 437.5 to
                ' the even 438.
                If PN = 814 Or PN = 815 Or PN = 820 Or PN = 821 Or PN = 818 Then
                    PTbonusM = Math.Round(((Pbonus - (Pbonus * 2) / 100 - AF) * S / 1000) / 1)
                    PTbonusH = Math.Round(((Pbonus - (Pbonus * 1) / 100 - AF) * S / 1000) / 2)
                    PTbonusQ = Math.Round(((Pbonus - (Pbonus * 0) / 100 - AF) * S / 1000) / 4)
                    PTbonusY = Math.Round(((Pbonus - (Pbonus * -5) / 100 - AF) * S / 1000) / 12)
                    PTbonusE = Math.Round(((Pbonus - (Pbonus * 0) / 100 - AF) * S / 1000) / 12)
                End If
                ' For single premium (paying term 1), AF is re-banded and taken off the rate per
                ' thousand, as PC does. With Pbonus 1000 and AF 5, 995 is charged per thousand.
                If PN = 818 And P = 1 Then
                    ' The mode premiums above were already computed with the 0 or 2 band, so this
                    ' rebanding changes only PTbonusS.
                    If S <= 295000 Then AF = 0
                    If S >= 300000 Then AF = 5
                    PTbonusS = Math.Round(((Pbonus - Pbonus * 0 / 100 - AF) * S / 1000) / 1)
                End If
                ' For 816, AF is a percentage discount on the rate. With T 9 and S 100000, AF is
                ' 6, so a rate of 1000 becomes 940 and the single premium is 94000.
                If PN = 816 Then PTbonusS = Math.Round(((Pbonus - Pbonus * AF / 100) * S / 1000))
                ' For 817 the band amount is taken off the whole premium once, not per thousand.
                If PN = 817 Then PTbonusS = Math.Round((Pbonus * (S / 1000)) - AF)
                ' No band sets AF for 822 or 823, so AF stays 0 here. The yearly figure is the
                ' plain rate, and the half-yearly figure carries a 2% loading before halving.
                If PN = 822 Or PN = 823 Then
                    PTbonusM = Math.Round(((Pbonus - Pbonus * 0 / 100 - AF) * S / 1000) / 1)
                    PTbonusH = Math.Round(((Pbonus - Pbonus * -2 / 100 - AF) * S / 1000) / 2)
                End If
                ' The letter picks the figure compared with PR: Y uses PTbonusM (the annual
                ' figure), M uses PTbonusY (a twelfth), and S uses the single premium.
                If M = "Y" Then PremiumFound = PTbonusM
                If M = "H" Then PremiumFound = PTbonusH
                If M = "Q" Then PremiumFound = PTbonusQ
                If M = "M" Then PremiumFound = PTbonusY
                If M = "E" Then PremiumFound = PTbonusE
                If M = "S" Then PremiumFound = PTbonusS
            Loop
            ' Positions 0 to 5 hold PTbonusM, PTbonusH, PTbonusQ, PTbonusY, PTbonusE and PTbonusS,
            ' and position 6 holds the sum S. This is the same layout PC returns.
            Result = {PTbonusM, PTbonusH, PTbonusQ, PTbonusY, PTbonusE, PTbonusS, S}
            PCfromPR = Result
            ' When the sum found is below the plan's minimum, or above 2400000 for 822, PC's
            ' result replaces it; PC clamps S to that limit and recomputes. Each condition here
            ' has a matching clamp in PC. S is a Double here and is narrowed to PC's Integer
            ' parameter.
            If (PN = 814 And S < 100000) Or (PN = 815 And S < 100000) Or (PN = 820 And S < 100000) Or (PN = 821 And S < 100000) Or (PN = 817 And S < 50000) Or (PN = 822 And S < 600000) Or (PN = 822 And S > 2400000) Or (PN = 823 And S < 2500000) Or (PN = 816 And T = 9 And S < 35000) Or (PN = 816 And T = 12 And S < 50000) Or (PN = 816 And T = 15 And S < 70000) Or (PN = 818 And T = 1 And S < 150000) Or (PN = 818 And T <> 1 And S < 100000) Then PCfromPR = PC(PN, A, T, P, S)
        End Function

        ''' <summary>
        ''' Gives premiums for sum assured S. S is first forced into the plan's allowed range, and
        ''' index 6 of the result returns the clamped value, so the caller sees the sum actually
        ''' priced. Sums that fall between bands, and plans with no branch below, leave AF and the
        ''' related premiums at their initial 0.
        ''' </summary>
        Public Shared Function PC(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal S As Integer) As Double()
            Dim Result(), AF As Double
            Dim PTbonusM, PTbonusH, PTbonusQ, PTbonusY, PTbonusE, PTbonusS As Double
            Dim Pbonus As Double = 0
            PTbonusM = 0 : PTbonusH = 0 : PTbonusQ = 0 : PTbonusY = 0 : PTbonusE = 0 : PTbonusS = 0 : AF = 0
            If (PN = 814 And S < 100000) Or (PN = 815 And S < 100000) Or (PN = 820 And S < 100000) Or (PN = 821 And S < 100000) Then S = 100000
            If (PN = 817 And S < 50000) Then S = 50000
            If (PN = 822 And S < 600000) Then S = 600000
            If (PN = 822 And S > 2400000) Then S = 2400000
            If (PN = 823 And S < 2500000) Then S = 2500000
            If PN = 818 Then
                If T = 1 And S < 150000 Then S = 150000
                If T <> 1 And S < 100000 Then S = 100000
            End If
            If PN = 816 Then
                If T = 9 And S < 35000 Then S = 35000
                If T = 12 And S < 50000 Then S = 50000
                If T = 15 And S < 70000 Then S = 70000
            End If
            ' The rate lookup takes no sum, so clamping S first changes only the multiplier.
            Pbonus = TPrates.TPRateTables.TPratesNew(PN, T, P, A)
            If PN = 814 Or PN = 820 Or PN = 821 Then
                If S <= 195000 Then AF = 0
                If S >= 200000 And S <= 495000 Then AF = 2
                If S >= 500000 Then AF = 3
            End If
            If PN = 815 Then
                If S <= 195000 Then AF = 0
                If S >= 200000 And S <= 495000 Then AF = 1.5
                If S >= 500000 And S <= 995000 Then AF = 2.5
                If S >= 1000000 Then AF = 3
            End If
            If PN = 818 Then
                If S <= 295000 Then AF = 0
                If S >= 300000 Then AF = 2
            End If
            If PN = 816 Then
                If T = 9 Then
                    If S < 75000 Then AF = 0
                    If S >= 75000 And S < 150000 Then AF = 6
                    If S >= 150000 Then AF = 8
                End If
                If T = 12 Then
                    If S < 75000 Then AF = 0
                    If S >= 75000 And S < 150000 Then AF = 4
                    If S >= 150000 Then AF = 6
                End If
                If T = 15 Then
                    If S < 150000 Then AF = 0
                    If S >= 150000 And S < 300000 Then AF = 3
                    If S >= 300000 Then AF = 5
                End If
            End If
            If PN = 817 Then
                If S >= 50000 And S <= 95000 Then AF = (S \ 1000 * 0)
                If S >= 100000 And S <= 195000 Then AF = (S \ 1000 * 18)
                If S >= 200000 And S <= 295000 Then AF = (S \ 1000 * 25)
                If S >= 300000 And S <= 999999500 Then AF = (S \ 1000 * 30)
            End If
            ' Uses the same mode arithmetic as PCfromPR, so both functions agree on any sum
            ' PCfromPR settles on.
            If PN = 814 Or PN = 815 Or PN = 820 Or PN = 821 Or PN = 818 Then
                PTbonusM = Math.Round(((Pbonus - (Pbonus * 2) / 100 - AF) * S / 1000) / 1)
                PTbonusH = Math.Round(((Pbonus - (Pbonus * 1) / 100 - AF) * S / 1000) / 2)
                PTbonusQ = Math.Round(((Pbonus - (Pbonus * 0) / 100 - AF) * S / 1000) / 4)
                PTbonusY = Math.Round(((Pbonus - (Pbonus * -5) / 100 - AF) * S / 1000) / 12)
                PTbonusE = Math.Round(((Pbonus - (Pbonus * 0) / 100 - AF) * S / 1000) / 12)
            End If
            If PN = 818 And P = 1 Then
                If S <= 295000 Then AF = 0
                If S >= 300000 Then AF = 5
                PTbonusS = Math.Round(((Pbonus - Pbonus * 0 / 100 - AF) * S / 1000) / 1)
            End If
            If PN = 816 Then PTbonusS = Math.Round(((Pbonus - Pbonus * AF / 100) * S / 1000))
            If PN = 817 Then PTbonusS = Math.Round((Pbonus * (S / 1000)) - AF)
            If PN = 822 Or PN = 823 Then
                PTbonusM = Math.Round(((Pbonus - Pbonus * 0 / 100 - AF) * S / 1000) / 1)
                PTbonusH = Math.Round(((Pbonus - Pbonus * -2 / 100 - AF) * S / 1000) / 2)
            End If

            ' S is widened back to Double so it can sit in the array with the premiums.
            Result = {PTbonusM, PTbonusH, PTbonusQ, PTbonusY, PTbonusE, PTbonusS, S}
            PC = Result
        End Function
        ''' <summary>
        ''' Builds the benefit table. For each policy year up to Term it appends a row with:
        ''' calendar year, age, SA plus accrued additions, that figure plus the accident benefit,
        ''' gross yearly premium, tax amount, net premium, the running maximum of the surrender
        ''' figure, a reduced share of it, and 0. It then adds SO settlement rows, or a single
        ''' maturity row when SO is 1 or less. Rows are added to whatever DG already holds.
        ''' </summary>
        Public Shared Sub GSF_ENDOW814(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Mode As String, ByVal Bonus As Double, ByVal BonusChange As String, ByRef DG As DataGridView)
            Dim Interest_on21st_01, Interest_on21st_02, Interest_on21st_03, Interest_on21st_04, Interest_on21st_05, Interest_on21st_06, Interest_on21st_08, Interest_on21st_09, Interest_on21st_10, Interest_on21st_13, Interest_on21st_14, Interest_on21st_15, Interest_on21st_16, Interest_on21st_17, Interest_on21st_18, Interest_on21st_20, Interest_on21st_21, Interest_on21st_25, Interest_on21st_26, Interest_on21st_99 As Double
            Dim Interest_on21st, AccumulatedGSB, GSV, exci As Double
            Dim TaxRate, TaxablePremium, TaxAmount As Double
            Dim NetPremium As Object
            Dim Avbl_FV, PayMode, basic As String
            Dim TSVpaid, Reduced_PB As Double
            Dim Old_DOC As Integer
            Dim PaidUpTerm As Integer
            Reduced_PB = 0
            PaidUpTerm = 0
            Dim TotalPB As Double
            TotalPB = 0
            TSVpaid = 0
            Interest_on21st_01 = 0
            Interest_on21st_03 = 0
            Interest_on21st_99 = 0
            Interest_on21st_09 = 0
            exci = 0
            GSV = 0
            Interest_on21st_15 = 0
            ' PaidUpTerm counts policy years from 1 to Term. Variables declared outside the loop
            ' keep the last year's values, and the payout rows after the loop use them.
            Do While PaidUpTerm < Term
                Avbl_FV = "Y"
                PaidUpTerm = PaidUpTerm + 1


                ' basic is a String holding this year's age; it is converted back to a number in
                ' each comparison and addition below.
                basic = Val(Age) + PaidUpTerm - 1
                ' Characters 7 to 10 of DOC are read as the starting year, so DOC must carry a
                ' four-digit year at that position. Each later row advances it by one.
                Old_DOC = Val(Mid(DOC, 7, 4)) + PaidUpTerm - 1
                Interest_on21st = SA
                'PREVIOUS BONUS ASSURANCE
                'PREVIOUS BONUS ASSURANCE
                Dim SAfactor As Double = 1

                ' Bonus rate per thousand of SA for one year, taken from m.Bonus2013 for this term
                ' and plan. When BonusChange is "Yes", the Bonus argument replaces it in every
                ' year.
                Interest_on21st_01 = m.Bonus2013(Term, Plan)
                'PREVIOUS BONUS ASSURANCE

                'PREVIOUS BONUS ASSURANCE
                If BonusChange = "Yes" Then Interest_on21st_01 = Bonus
                ' Bonuses accrue simply: rate times SA times years, per thousand. Rate 40, SA
                ' 100000 and year 5 give 20000.
                Interest_on21st_02 = Math.Round((Interest_on21st_01 * Interest_on21st * PaidUpTerm) / 1000)
                ' From year 15 a further rate from m.Fab2007 applies. Before that, exci keeps its
                ' initial 0, so Interest_on21st_04 is 0.
                If PaidUpTerm >= 15 Then
                    exci = m.Fab2007(Interest_on21st, PaidUpTerm)
                Else
                    Interest_on21st_03 = 0
                End If
                If Avbl_FV = "N" Then exci = 0
                Interest_on21st_03 = exci
                Interest_on21st_04 = Math.Round(Interest_on21st * exci / 1000)
                Interest_on21st_25 = 0
                Interest_on21st_26 = 0
                Interest_on21st_05 = TSVpaid
                Interest_on21st_06 = Reduced_PB
                PayMode = Mode
                Dim n As Integer
                n = 0
                ' Instalments per year: 1 for Y or S, 2 for H, 4 for Q and 12 for M or E. Only the
                ' first letter of Mode is checked.
                If Mid(PayMode, 1, 1) = "Y" Or Mid(PayMode, 1, 1) = "S" Then n = 1 Else If Mid(PayMode, 1, 1) = "H" Then n = 2 Else If Mid(PayMode, 1, 1) = "Q" Then n = 4 Else If Mid(PayMode, 1, 1) = "M" Then n = 12 Else If Mid(PayMode, 1, 1) = "E" Then n = 12
                ' This runs before Interest_on21st_10 is set for the year. It therefore uses the
                ' previous year's accident benefit amount (0 in year 1), taken per thousand and
                ' per instalment.
                Interest_on21st_08 = ((Interest_on21st_10 / 1000) / n)


                ' The accident benefit counts only while the age is at most 70.
                If basic <= 70 Then Interest_on21st_10 = DAB Else Interest_on21st_10 = 0
                TotalPB = Premium
                Interest_on21st_13 = 0
                ' Above age 75 the premium is reduced by Interest_on21st_08 and annualized.
                ' Interest_on21st_13 stays 0, so the premium share of the surrender figure is 0 in
                ' those years.
                If basic > 75 Then
                    TotalPB = TotalPB - Interest_on21st_08
                    Interest_on21st_14 = Math.Round(TotalPB * n)
                ElseIf Mid(PayMode, 1, 1) = "Y" Then

                    Interest_on21st_14 = TotalPB
                    ' Accident rider premium is 1 per thousand of DAB a year, rounded per
                    ' instalment and multiplied back, so the yearly total can differ from DAB /
                    ' 1000. DAB 100000 gives 100 yearly, 100 quarterly (25 x 4) but 96 monthly (8
                    ' x 12).
                    Interest_on21st_15 = Math.Round(Val(DAB * 0.001))
                    Interest_on21st_15 = Interest_on21st_15 * 1

                    Interest_on21st_13 = Premium

                ElseIf Mid(PayMode, 1, 1) = "H" Then
                    Interest_on21st_14 = TotalPB * 2
                    Interest_on21st_15 = Math.Round(Val(DAB * 0.001) / 2)
                    Interest_on21st_15 = Interest_on21st_15 * 2

                    Interest_on21st_13 = Premium * 2
                ElseIf Mid(PayMode, 1, 1) = "Q" Then
                    Interest_on21st_14 = TotalPB * 4
                    Interest_on21st_15 = Math.Round(Val(DAB * 0.001) / 4)
                    Interest_on21st_15 = Interest_on21st_15 * 4

                    Interest_on21st_13 = Premium * 4
                ElseIf Mid(PayMode, 1, 1) = "M" Then
                    Interest_on21st_14 = TotalPB * 12
                    Interest_on21st_15 = Math.Round(Val(DAB * 0.001) / 12)
                    Interest_on21st_15 = Interest_on21st_15 * 12

                    Interest_on21st_13 = Premium * 12
                ElseIf (Mid(PayMode, 1, 1) = "E") Then
                    Interest_on21st_14 = TotalPB * 12
                    Interest_on21st_15 = Math.Round(Val(DAB * 0.001) / 12)
                    Interest_on21st_15 = Interest_on21st_15 * 12

                    Interest_on21st_13 = Premium * 12
                End If

                Interest_on21st_21 = 0


                'Future Value Calculation
                'Future Value Calculation
                Interest_on21st_17 = SVofPrms814(PaidUpTerm, Term)
                Interest_on21st_18 = SVofBonuses814(PaidUpTerm, Term)
                Interest_on21st_16 = Math.Round(((Interest_on21st_13 * PaidUpTerm * Interest_on21st_17 / 100) + (Interest_on21st_02 * Interest_on21st_18 / 100)))
                ' AccumulatedGSB only rises; a year with a lower figure repeats the earlier
                ' maximum.
                If Interest_on21st_16 > AccumulatedGSB Then AccumulatedGSB = Interest_on21st_16
                GSV = AccumulatedGSB
                ' The figure is 0 in the first three years, and the running maximum is reset so it
                ' starts fresh from year 4.
                If PaidUpTerm < 4 Then GSV = 0
                If PaidUpTerm <= 3 Then
                    AccumulatedGSB = 0
                    Interest_on21st_20 = 0
                Else
                    ' The reduced figure is a share of GSV set by term: 90% under 24, 80% for 24
                    ' to 27, and 70% from 28 up.
                    If Term < 24 Then
                        Interest_on21st_20 = GSV * 0.9
                    ElseIf Term > 23 And Term < 28 Then
                        Interest_on21st_20 = GSV * 0.8
                    ElseIf Term > 27 And Term < 32 Then
                        Interest_on21st_20 = GSV * 0.7
                    ElseIf Term > 31 Then
                        Interest_on21st_20 = GSV * 0.7
                    End If
                End If
                ' Rounded down to a multiple of 250. GSV 12345 at term 20 gives 11110.5; taking
                ' off 110.5 leaves 11000.
                Interest_on21st_20 = (Interest_on21st_20 - (Interest_on21st_20 Mod 250))
                'Future Value Calculation
                'Future Value Calculation
                Interest_on21st_99 = Interest_on21st * SAfactor + Interest_on21st_05 + Interest_on21st_02 + Interest_on21st_04
                Interest_on21st_09 = Interest_on21st_10 + Interest_on21st_99
                ' Below age 18 the accident benefit is left out of the second figure.
                If basic < 18 Then Interest_on21st_09 = Interest_on21st_99

                ' When the rider is declined, its premium is dropped before it is added to the
                ' yearly premium.
                If DABYesNo = "No" Then Interest_on21st_15 = 0

                Interest_on21st_14 = Interest_on21st_14 + Interest_on21st_15

                ' The gross yearly premium is loaded by 3.625% in year 1 and 1.8125% in later
                ' years, using Math.Round's round-half-to-even. 10000 becomes 10362 in year 1
                ' (10362.5 goes to the even 10362) and 10181 afterwards.
                If PaidUpTerm > 1 Then
                    If Interest_on21st_14 > 0 Then Interest_on21st_14 = Math.Round(Interest_on21st_14 * 1.018125)
                Else
                    If Interest_on21st_14 > 0 Then Interest_on21st_14 = Math.Round(Interest_on21st_14 * 1.03625)
                End If

                TaxRate = TAX
                TaxablePremium = 0

                ' Only the first 100000 of premium counts for tax. A premium of 150000 with TAX 10
                ' gives a tax amount of 10000 and a net premium of 140000.
                If Interest_on21st_14 <= 100000 Then TaxablePremium = Interest_on21st_14 Else TaxablePremium = 100000

                TaxAmount = Math.Round(TaxablePremium * TaxRate / 100)

                NetPremium = Interest_on21st_14 - TaxAmount
                ' Ten cells in the grid's column order; the last is 0 during premium years.
                Dim DGrow(9) As Object
                DGrow(0) = Old_DOC
                DGrow(1) = basic
                DGrow(2) = Interest_on21st_99
                DGrow(3) = Interest_on21st_09
                DGrow(4) = Interest_on21st_14
                DGrow(5) = TaxAmount
                DGrow(6) = NetPremium
                DGrow(7) = AccumulatedGSB
                DGrow(8) = Interest_on21st_20
                DGrow(9) = 0
                DG.Rows.Add(DGrow)
            Loop
            Dim fv As Double
            ' With more than one settlement instalment, SettlementOption returns two per-thousand
            ' figures for each instalment j. Both are applied to fv: RO fills the two amount
            ' columns and Hbna the last one.
            If SO > 1 Then
                Dim OPBP, OPBY As Double
                OPBY = 0
                OPBP = 0
                Dim s() As Double
                Dim j As Integer
                For j = 1 To SO
                    s = SettlementOption(SO, j)
                    OPBY = s(0)
                    OPBP = s(1)
                    basic = basic + 1
                    Old_DOC = Old_DOC + 1
                    ' fv is the final year's SA plus accrued bonus and year-15 addition.
                    fv = Interest_on21st + Interest_on21st_02 + Interest_on21st_04
                    Dim Hbna As Double
                    Dim RO As Double
                    ' Example: fv 200000 and a figure of 250 give 50000.
                    Hbna = Math.Round((OPBY * fv) / 1000)
                    RO = Math.Round(fv * OPBP / 1000)
                    Dim DGrow(9) As Object
                    DGrow(0) = Old_DOC
                    DGrow(1) = basic
                    DGrow(2) = RO
                    DGrow(3) = RO
                    DGrow(4) = 0
                    DGrow(5) = 0
                    DGrow(6) = 0
                    DGrow(7) = 0
                    DGrow(8) = 0
                    DGrow(9) = Hbna
                    DG.Rows.Add(DGrow)
                Next j
            Else
                'payable optins 
                basic = basic + 1
                Old_DOC = Old_DOC + 1

                fv = Interest_on21st + Interest_on21st_02 + Interest_on21st_04
                ' A single row, one year after the last premium year, carries the whole of fv in
                ' the last column.
                DG.Rows.Add(Old_DOC, basic, 0, 0, 0, 0, 0, 0, 0, fv)
            End If
        End Sub


    End Class
End Module
