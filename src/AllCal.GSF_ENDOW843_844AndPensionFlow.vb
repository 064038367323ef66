' Builds a year-by-year policy benefit table in a DataGridView and supplies the rate lookups used
' with it. GSF_ENDOW843_844 walks each policy year, working out the annualised premium, the
' guaranteed additions, a capped tax amount and a pension figure from premiums paid so far, and
' adds one ten-column row per year. After the loop it adds one maturity row. That row shows either
' the sum assured plus additions, or the commuted amount when pension conversion is chosen, in
' which case the rest goes to PensionFlow2. PensionFlow returns the first four values of
' ABC_189_New.R189, and ddd truncates a maturity amount to whole thousands before
' plan810rateadditions maps it and a mode letter to a rate.
Partial Public Class AllCal

    ''' <summary>
    ''' DOC needs at least ten characters with a year at index 6, Mode must be non-empty, and DGV
    ''' needs at least ten columns. The method adds Term rows plus one maturity row, and
    ''' PensionFlow2 may add more.
    ''' </summary>
    Public Shared Sub GSF_ENDOW843_844(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByRef DGV As DataGridView, ByVal Loyal As Double, ByVal LoyalChange As String)

        Dim CV, PA As Double
        Dim PlanFlg As String = Nothing
        Dim duration As Integer = 0
        Dim FMB, Guaranteed, TOT_BA, Bon_int As Double
        Dim p1 As String = Nothing
        ' SuBe is declared outside the loop, so in a year where no mode branch sets it, it keeps
        ' the previous year's value.
        Dim TaxedSold, NSA, Int, CV1, SuBe, LifeAssurance, RateOfBonus, GA1, GA, TERM_B, Pension1 As Double
        Dim Prem As Double = 0
        Dim PayMode As String = Nothing
        Dim Tot_BA1, SB, OR1, NSA1, LP, GATD As Double
        Dim bb As Integer = 0
        Dim CapGains_After As Double
        Dim CapGains_Tax As Double = 0

        duration = 0
        Int = 0.0
        RateOfBonus = 0.0
        PA = 0.0

        While duration < Term

            PlanFlg = "Y"
            duration = duration + 1
            ' Age at the start of the current policy year. Age 35 in year 1 gives "35", in year 3
            ' gives "37".
            p1 = System.Convert.ToString(Age + duration - 1)
            ' Calendar year of the row: the four characters from index 6 of DOC, plus duration
            ' minus one.
            bb = System.Convert.ToInt32(DOC.Substring(6, 4)) + duration - 1
            SB = SA
            OR1 = 1.0#

            If PlanFlg.Equals("N") Then
                PA = 0.0#
            End If
            RateOfBonus = PA
            LifeAssurance = System.Math.Round(SB * PA / 1000.0#)
            TERM_B = 0.0#
            GA = 0.0#
            GATD = Guaranteed
            CV1 = CV
            PayMode = Mode
            Dim f As Integer = 0
            ' Maps the first letter of the mode to payments per year. Y or S gives 1, H gives 2, Q
            ' gives 4, M or E gives 12. Any other letter leaves f at 0.
            If (PayMode.Substring(0, 1).Equals("Y") OrElse PayMode.Substring(0, 1).Equals("S")) Then
                f = 1
            Else
                If (PayMode.Substring(0, 1).Equals("H")) Then
                    f = 2
                Else
                    If (PayMode.Substring(0, 1).Equals("Q")) Then
                        f = 4
                    Else
                        If (PayMode.Substring(0, 1).Equals("M")) Then
                            f = 12
                        Else
                            If (PayMode.Substring(0, 1).Equals("E")) Then
                                f = 12
                            End If
                        End If
                    End If
                End If
            End If

            ' Computed before Bon_int is reassigned below, so it uses last year's Bon_int, which
            ' is zero on the first pass.
            Dim Rate_Bonus As Double = Bon_int / 1000.0# / f

            ' The DAB amount counts only while the age is 70 or less.
            If (System.Convert.ToInt32(p1) <= 70) Then
                Bon_int = DAB
            Else
                Bon_int = 0.0#
            End If

            Dim PrevAnnualPremium As Double = Premium
            Dim AS1 As Double = 0.0#
            Prem = Premium
            Dim [AS] As Double = 0.0#

            ' Over age 70, and for mode S, no branch sets AS or AS1, so both stay zero. That makes
            ' Pension and the later taxed premium zero for those rows.
            If (System.Convert.ToInt32(p1) > 70) Then
                Prem = Prem - Rate_Bonus
                TaxedSold = System.Math.Round(Prem * f)
            Else
                ' Each branch annualises the premium by frequency and spreads a 0.05% DAB charge
                ' across the installments. DAB 100000 paid monthly gives round(50 / 12) = 4.
                If (PayMode.Substring(0, 1).Equals("Y")) Then
                    TaxedSold = Prem
                    SuBe = System.Math.Round(DAB * 0.0005)
                    [AS] = Premium
                    AS1 = 1

                Else

                    If (PayMode.Substring(0, 1).Equals("H")) Then
                        TaxedSold = Prem * 2
                        SuBe = System.Math.Round(DAB * 0.0005 / 2)
                        [AS] = Premium * 2
                        AS1 = 2

                    Else
                        If (PayMode.Substring(0, 1).Equals("Q")) Then
                            TaxedSold = Prem * 4
                            SuBe = System.Math.Round(DAB * 0.0005 / 4)
                            [AS] = Premium * 4
                            AS1 = 4

                        Else
                            If (PayMode.Substring(0, 1).Equals("M")) Then
                                TaxedSold = Prem * 12
                                SuBe = System.Math.Round(DAB * 0.0005 / 12)
                                [AS] = Premium * 12
                                AS1 = 12

                            Else
                                If (PayMode.Substring(0, 1).Equals("E")) Then
                                    TaxedSold = Prem * 12
                                    SuBe = System.Math.Round(DAB * 0.0005 / 12)
                                    [AS] = Premium * 12
                                    AS1 = 12

                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Total premium paid to date. An annual 12000 at duration 5 gives 60000.
            [AS] = [AS] * duration
            Dim SFD As Double = SVof827(duration, Term)

            ' SFD is used as a percentage of the premiums paid to date.
            Dim Pension As Double = System.Math.Round([AS] * SFD / 100.0#)
            LP = Pension
            Pension1 = System.Math.Round(LP * 0.7)
            ' Keeps 70% of LP, rounded down to a multiple of 250. LP 10100 gives 7070, then 7000.
            Pension1 = Pension1 - Pension1 Mod 250

            ' The pension columns show zero for the first three policy years.
            If (duration < 4) Then
                GA1 = 0.0#
                Pension1 = 0.0#
                LP = 0.0#
            End If

            ' From year 6 onward, adds 25 × Term per thousand of sum assured for terms 10 to 20.
            ' Other terms give no addition unless the Loyal override applies. SA 100000 with Term
            ' 15 gives GA 37500 and Tot_BA1 137500.
            If (duration > 5) Then
                If (Term = 10) Then
                    TERM_B = 250
                End If
                If (Term = 11) Then
                    TERM_B = 275
                End If
                If (Term = 12) Then
                    TERM_B = 300
                End If
                If (Term = 13) Then
                    TERM_B = 325
                End If
                If (Term = 14) Then
                    TERM_B = 350
                End If
                If (Term = 15) Then
                    TERM_B = 375
                End If
                If (Term = 16) Then
                    TERM_B = 400
                End If
                If (Term = 17) Then
                    TERM_B = 425
                End If
                If (Term = 18) Then
                    TERM_B = 450
                End If
                If (Term = 19) Then
                    TERM_B = 475
                End If
                If (Term = 20) Then
                    TERM_B = 500
                End If
                If (LoyalChange.Equals("Yes")) Then
                    TERM_B = Loyal
                End If
                GA = System.Math.Round(SB / 1000.0# * TERM_B)
                Tot_BA1 = SB + GA
            Else
                Tot_BA1 = SB
            End If

            ' Adds the DAB amount on top of the basic benefit for ages up to 70.
            TOT_BA = Bon_int + Tot_BA1

            'Calculate Tax
            Dim y As Double = TAX

            ' The tax rate is zeroed for mode S, for terms under 10, or when the sum assured is
            ' under ten times the annualised premium. SA 100000 against 12000 is 8.33, so y
            ' becomes 0. A zero TaxedSold gives an infinite ratio, so the rate is kept.
            If (PayMode.Substring(0, 1).Equals("S")) Then
                y = 0
            Else
                If Term < 10 Then
                    y = 0
                Else
                    If SB / TaxedSold < 10.0 Then
                        y = 0
                    End If
                End If
            End If

            If DABYesNo.Equals("No") Then
                SuBe = 0
            End If

            ' PrevAnnualPremium adds the DAB charge once. The TaxedSold sum adds it twice, but
            ' that sum only feeds the positive check before it is replaced.
            PrevAnnualPremium = PrevAnnualPremium + SuBe
            TaxedSold = PrevAnnualPremium + SuBe

            ' The premium is scaled by the first-year factor in year 1 and the later-year factor
            ' after that, then annualised by AS1.
            If (duration > 1) Then
                If (TaxedSold > 0.0#) Then
                    TaxedSold = System.Math.Round(PrevAnnualPremium * Common.RestYear_Tax) * AS1
                End If
            Else
                If (TaxedSold > 0.0#) Then
                    TaxedSold = System.Math.Round(PrevAnnualPremium * Common.FirstYear_Tax) * AS1
                End If
            End If

            Dim CapGains_Base As Double
            CapGains_Base = 0.0
            ' Tax applies to at most 100000. TaxedSold 120000 at y = 10 gives tax 10000 and 110000
            ' after tax.
            If TaxedSold <= 100000.0 Then
                CapGains_Base = TaxedSold
            Else
                CapGains_Base = 100000.0
            End If
            CapGains_Tax = System.Math.Round(CapGains_Base * y / 100)
            ' The row lists year, age, Tot_BA1, TOT_BA, TaxedSold, the tax, the after-tax amount,
            ' LP, Pension1 and a zero last column. Fix and CInt truncate each amount, so values
            ' outside the Integer range throw OverflowException.
            CapGains_After = TaxedSold - CapGains_Tax

            'Print Result
            DGV.Rows.Add(bb,
                System.Convert.ToInt32(p1),
                System.Math.Round(New Decimal(CInt(Fix(Tot_BA1)))),
                System.Math.Round(New Decimal(CInt(Fix(TOT_BA)))),
                System.Math.Round(New Decimal(CInt(Fix(TaxedSold)))),
                System.Math.Round(New Decimal(CInt(Fix(CapGains_Tax)))),
                System.Math.Round(New Decimal(CInt(Fix(CapGains_After)))),
                System.Math.Round(New Decimal(CInt(Fix(LP)))),
                System.Math.Round(New Decimal(CInt(Fix(Pension1)))),
                System.Math.Round(Decimal.Zero))

        End While

        ' p1 and bb still hold the last policy year, so adding one gives the maturity age Age +
        ' Term and the year after the last row.
        If X.ConvertToPension.Equals("YES") Then
            p1 = System.Convert.ToString(System.Convert.ToInt32(p1) + 1)
            bb = bb + 1
            ' Unlike in the loop, the addition is applied regardless of duration, so the maturity
            ' amount always includes it.
            If (Term = 10) Then
                TERM_B = 250
            End If
            If (Term = 11) Then
                TERM_B = 275
            End If
            If (Term = 12) Then
                TERM_B = 300
            End If
            If (Term = 13) Then
                TERM_B = 325
            End If
            If (Term = 14) Then
                TERM_B = 350
            End If
            If (Term = 15) Then
                TERM_B = 375
            End If
            If (Term = 16) Then
                TERM_B = 400
            End If
            If (Term = 17) Then
                TERM_B = 425
            End If
            If (Term = 18) Then
                TERM_B = 450
            End If
            If (Term = 19) Then
                TERM_B = 475
            End If
            If (Term = 20) Then
                TERM_B = 500
            End If
            If (LoyalChange.Equals("Yes")) Then
                TERM_B = Loyal
            End If
            GA = System.Math.Round(SB / 1000.0# * TERM_B)
            NSA1 = SB + GA
            Dim PensionAmt As Integer = 0
            ' A percentage of the maturity amount is commuted. With NSA1 137500 and 30%,
            ' Commutation is 41250, and the remaining 96250 is divided by Common.FirstYear_Tax189
            ' to give PensionAmt.
            Dim Commutation As Integer = CInt(System.Math.Round(NSA1 * Common.PensionRet818 / 100.0#))
            PensionAmt = CInt(System.Math.Round((NSA1 - Commutation) / Common.FirstYear_Tax189))

            DGV.Rows.Add(bb,
                System.Convert.ToInt32(p1),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(New Decimal(Fix(Commutation))))

            ' Receives the already advanced age and year, so any rows it adds follow on from the
            ' maturity row.
            PensionFlow2(PensionAmt, p1, bb, Common.pensionNo, DGV)
        Else
            ' Without pension conversion, the maturity row just reports the sum assured plus the
            ' guaranteed addition.
            p1 = System.Convert.ToString(System.Convert.ToInt32(p1) + 1)
            bb = bb + 1
            If (Term = 10) Then
                TERM_B = 250
            End If
            If (Term = 11) Then
                TERM_B = 275
            End If
            If (Term = 12) Then
                TERM_B = 300
            End If
            If (Term = 13) Then
                TERM_B = 325
            End If
            If (Term = 14) Then
                TERM_B = 350
            End If
            If (Term = 15) Then
                TERM_B = 375
            End If
            If (Term = 16) Then
                TERM_B = 400
            End If
            If (Term = 17) Then
                TERM_B = 425
            End If
            If (Term = 18) Then
                TERM_B = 450
            End If
            If (Term = 19) Then
                TERM_B = 475
            End If
            If (Term = 20) Then
                TERM_B = 500
            End If
            If (LoyalChange.Equals("Yes")) Then
                TERM_B = Loyal
            End If
            GA = System.Math.Round(SB / 1000.0# * TERM_B)
            ' NSA1 is truncated into the last column, and the other amounts show zero.
            NSA1 = SB + GA

            DGV.Rows.Add(bb,
                System.Convert.ToInt32(p1),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(Decimal.Zero),
                System.Math.Round(New Decimal(CInt(Fix(NSA1)))))
        End If

    End Sub

    ''' <summary>
    ''' Returns a new four-element array built from elements 0 to 3 of ABC_189_New.R189. Any later
    ''' elements are dropped, and a shorter result throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function PensionFlow(ByVal Age As Integer, ByVal PT As Integer, ByVal MT As Integer) As Double()
        Dim PaymentDue, LongServiceno, LongServiceyes, LoyaltyAdditionRate As Double
        Dim array() As Double = Nothing
        array = ABC_189_New.R189(Age, PT, MT)
        PaymentDue = array(0)
        LongServiceno = array(1)
        LongServiceyes = array(2)
        LoyaltyAdditionRate = array(3)
        Return {PaymentDue, LongServiceno, LongServiceyes, LoyaltyAdditionRate}
    End Function

    Public Shared Function ddd(ByVal Maturity As Integer, ByVal modes As String) As Double

        Dim LAMultiple As Double = 0.0
        Dim mode As String = modes
        ' Truncates to whole thousands before the lookup. 487650 becomes 487000.
        Maturity = Maturity - (Maturity Mod 1000)

        LAMultiple = plan810rateadditions(Maturity, modes)

        Return LAMultiple
    End Function

    ''' <summary>
    ''' Looks up a rate by maturity band and exact mode string "Y", "H", "Q" or "M". Rates rise with
    ''' the band and fall from Y to H to Q to M.
    ''' </summary>
    Public Shared Function plan810rateadditions(ByVal MT As Integer, ByVal M As String) As Double
        Dim LoyaltyAdditionRate As Double = 0.0

        ' The bands do not overlap, so at most one condition matches. ddd(487650, "H") falls in
        ' 250000–499999 and returns 3.45.
        If (MT >= 250000 AndAlso MT <= 499999 AndAlso M.Equals("Y")) Then
            LoyaltyAdditionRate = 3.75
        End If
        If (MT >= 500000 AndAlso MT <= 749999 AndAlso M.Equals("Y")) Then
            LoyaltyAdditionRate = 4.0
        End If

        If (MT >= 750000 AndAlso MT <= 999999 AndAlso M.Equals("Y")) Then
            LoyaltyAdditionRate = 4.3
        End If

        If (MT >= 1000000 AndAlso MT <= 999999999 AndAlso M.Equals("Y")) Then
            LoyaltyAdditionRate = 4.35
        End If

        If (MT >= 250000 AndAlso MT <= 499999 AndAlso M.Equals("H")) Then
            LoyaltyAdditionRate = 3.45
        End If

        If (MT >= 500000 AndAlso MT <= 749999 AndAlso M.Equals("H")) Then
            LoyaltyAdditionRate = 3.7
        End If

        If (MT >= 750000 AndAlso MT <= 999999 AndAlso M.Equals("H")) Then
            LoyaltyAdditionRate = 4.0
        End If

        If (MT >= 1000000 AndAlso MT <= 999999999 AndAlso M.Equals("H")) Then
            LoyaltyAdditionRate = 4.05
        End If

        If (MT >= 250000 AndAlso MT <= 499999 AndAlso M.Equals("Q")) Then
            LoyaltyAdditionRate = 3.35
        End If
        If (MT >= 500000 AndAlso MT <= 749999 AndAlso M.Equals("Q")) Then
            LoyaltyAdditionRate = 3.6
        End If

        If (MT >= 750000 AndAlso MT <= 999999 AndAlso M.Equals("Q")) Then
            LoyaltyAdditionRate = 3.9
        End If

        If (MT >= 1000000 AndAlso MT <= 999999999 AndAlso M.Equals("Q")) Then
            LoyaltyAdditionRate = 3.95
        End If

        If (MT >= 250000 AndAlso MT <= 499999 AndAlso M.Equals("M")) Then
            LoyaltyAdditionRate = 2.9
        End If
        If (MT >= 500000 AndAlso MT <= 749999 AndAlso M.Equals("M")) Then
            LoyaltyAdditionRate = 3.5
        End If

        If (MT >= 750000 AndAlso MT <= 999999 AndAlso M.Equals("M")) Then
            LoyaltyAdditionRate = 3.8
        End If

        If (MT >= 1000000 AndAlso MT <= 999999999 AndAlso M.Equals("M")) Then
            LoyaltyAdditionRate = 3.9
        End If
        ' Amounts under 250000 or over 999999999, or any other mode string, return 0.
        Return LoyaltyAdditionRate
    End Function

End Class
