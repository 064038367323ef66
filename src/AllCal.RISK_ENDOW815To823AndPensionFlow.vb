' Fills a DataGridView with year-by-year benefit rows for a set of endowment plans, and for two
' pension variants with yearly pension rows up to age 100. Each RISK_ENDOW routine loops once per
' policy year from 1 to Term. It derives attained age and calendar year from Age and DOC, accrues
' bonus from a per-thousand rate and appends a ten-value row. The PensionFlow routines take a
' maturity balance, get starting instalments from ABC_189_New.R189 and append one row per year of
' age. They change their ByRef age, year and sum arguments in the caller. Apart from the Common
' pension fields set before R189 is called, every routine keeps its working values in locals, so
' the calls can run in any order.
Partial Public Class AllCal
    ''' <summary>
    ''' Builds one grid row per policy year for plan 815. The death benefit is 1.25 times sum
    ''' assured plus accrued bonus and any final additional bonus, and the accident benefit is added
    ''' while the life is aged 70 or under.
    ''' </summary>
    Public Shared Sub RISK_ENDOW815(ByVal Plan As Integer, ByVal Age As Integer,
                              ByVal Term As Integer, ByVal PPT As Integer,
                              ByVal DOC As String, ByVal SO As Integer,
                              ByVal SA As Integer, ByVal Premium As Double,
                              ByVal DAB As Double, ByVal DABYesNo As String,
                              ByVal TAX As Double, ByVal Bonus As Double,
                              ByVal BonusChange As String, ByVal Mode As String,
                              ByRef DGV As DataGridView)
        Dim BasicSA As Double = 0
        Dim GSP As Double = 0
        Dim BonusC As Double = 0
        Dim PremiumDue As Integer = 0
        Dim Premium_Paying As String = Nothing
        Dim Pol_Yr As Integer = 0
        Dim Area As Double = 0
        Dim Bonus1 As Double = 0
        Dim GMB As Double = 0
        Dim MoneyBack As Double = 0
        Dim GAb1 As Double = 0
        Dim CheckGp1Gmb As Double = 0
        Dim PayGMB As Double = 0
        Dim DAB1 As Double = 0
        ' Penultimate is declared outside the loop, so each year's tax test reads the value left
        ' by the year before; in year 1 it is still 0.
        Dim Penultimate As Double = 0
        Dim GBMBonus As Double = 0
        Dim AddBD As Double = 0
        Dim TotalGP1 As Double = 0
        Dim TotalGP As Double = 0
        Dim BalPremium As Double = 0
        Dim hb As Double = 0
        Dim afterhb As Double = 0
        Dim Attained_Age As String = Nothing
        Dim Basic_Sum_Assured As Double = 0
        Dim PayMode As String = Nothing
        Dim Policy_Year As Double = 0
        Dim PayGP1 As Double = 0
        Dim BenefitAmount As Double = 0
        Dim FAB As Double = 0
        Dim Commadab As Double = 0
        Dim GA As Double = 0

        ' PremiumDue runs 1, 2, ..., Term, one row each; a Term of 0 or less adds no rows.
        While PremiumDue < Term
            Premium_Paying = "Y"
            PremiumDue += 1
            ' Attained age is entry age plus completed years, so Age 35 gives 35 in year 1 and 44
            ' in year 10. It is held as a string and converted back for the age test and the grid.
            Attained_Age = Convert.ToString(Age + PremiumDue - 1)
            ' The four characters at index 6 of DOC are parsed as the start year, so DOC needs at
            ' least ten characters with digits there or Substring/ToInt32 throws. With start year
            ' Y, year 3 is shown as Y + 2.
            Pol_Yr = Convert.ToInt32(DOC.Substring(6, 4)) + PremiumDue - 1
            Basic_Sum_Assured = SA
            Area = 1

            ' The table rate from m.Bonus2013 is replaced by the caller's Bonus only when
            ' BonusChange is exactly "Yes"; the comparison is case-sensitive.
            Bonus1 = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                Bonus1 = Bonus
            End If
            ' Bonus is a per-thousand rate accrued for each year in force. Rate 45, SA 100000 and
            ' year 3 give 45 × 100000 × 3 / 1000 = 13500.
            GMB = Math.Round(Bonus1 * Basic_Sum_Assured * PremiumDue / 1000)

            ' The final additional bonus rate is looked up only from year 15 on. Until then FAB
            ' keeps its starting value of 0, and after that it is refreshed each year.
            If PremiumDue >= 15 Then
                FAB = m.Fab2007(Fix(Basic_Sum_Assured), PremiumDue)
            Else
                MoneyBack = 0
            End If

            If Premium_Paying.Equals("N") Then
                FAB = 0
            End If

            MoneyBack = FAB
            ' The final bonus is FAB per thousand of sum assured, e.g. FAB 20 on SA 100000 gives
            ' 2000.
            GAb1 = Math.Round(Basic_Sum_Assured * FAB / 1000)

            CheckGp1Gmb = 0
            PayGMB = 0
            Policy_Year = GSP
            PayGP1 = BonusC

            PayMode = Mode

            Dim n As Integer = 0
            Dim r As Double

            r = DAB1 / 1000 / n
            ' Accident benefit counts only up to attained age 70; after that DAB1 is 0 and drops
            ' out of BalPremium.
            If Convert.ToInt32(Attained_Age) <= 70 Then
                DAB1 = DAB
            Else
                DAB1 = 0
            End If

            Dim TotalADBPrem As Double = Premium
            Dim PenultimateDiff As Double = 0
            BasicSA = Premium

            Dim TotalM As Double = 0
            TotalM = TotalM * PremiumDue
            ' Death benefit example: SA 100000, GMB 13500 and GAb1 0 give 125000 + 13500 = 138500.
            ' With DAB 100000 at age 40, BalPremium is 238500.
            TotalGP = (Basic_Sum_Assured * 1.25 + GMB + GAb1)
            BalPremium = DAB1 + TotalGP

            ' The tax rate is set to 0 for modes whose first letter is "S", for terms under 10, or
            ' when sum assured is less than ten times the previous year's Penultimate.
            Dim NewServiceTax As Double = TAX
            If PayMode.Substring(0, 1).Equals("S") Then
                NewServiceTax = 0
            Else
                If Term < 10 Then
                    NewServiceTax = 0
                Else
                    If Basic_Sum_Assured / Penultimate < 10 Then
                        NewServiceTax = 0
                    End If
                End If
            End If

            If DABYesNo.Equals("No") Then
                Commadab = 0
            End If

            TotalADBPrem = TotalADBPrem + Commadab
            Penultimate = TotalADBPrem + Commadab

            ' Year 1 loads the premium by 1.03625 and later years by 1.018125. Each is rounded
            ' before being multiplied by PenultimateDiff.
            If PremiumDue > 1 Then
                If Penultimate > 0 Then
                    Penultimate = Math.Round(TotalADBPrem * 1.018125) * PenultimateDiff
                End If
            Else
                If Penultimate > 0 Then
                    Penultimate = Math.Round(TotalADBPrem * 1.03625) * PenultimateDiff
                End If
            End If

            Dim phb As Double = 0
            ' The taxed amount is capped at 100000. A Penultimate of 150000 at rate 18 gives hb =
            ' 18000 and afterhb = 132000.
            phb = If(Penultimate <= 100000, Penultimate, 100000)
            hb = Math.Round(phb * NewServiceTax / 100)
            afterhb = Penultimate - hb

            ' Columns: calendar year, age, sum assured, the literal multiplier, accident benefit,
            ' bonus, final bonus, PayGMB (0 here), death benefit, and death benefit plus accident
            ' cover. The grid needs at least ten columns or Rows.Add throws.
            DGV.Rows.Add(Pol_Yr, Convert.ToInt32(Attained_Age),
                         Math.Round(Basic_Sum_Assured), "1.25", Math.Round(DAB1), Math.Round(GMB), Math.Round(GAb1), Math.Round(PayGMB), Math.Round(TotalGP), Math.Round(BalPremium))
        End While

    End Sub

    ''' <summary>
    ''' Builds the yearly rows for plan 817 with the mode forced to "Single" and accident benefit
    ''' shown as 0. For lives aged 7 or under, the death benefit is the premium instead of sum
    ''' assured plus bonus.
    ''' </summary>
    Public Shared Sub RISK_ENDOW817(ByVal Plan As Integer, ByVal Age As Integer,
                              ByVal Term As Integer, ByVal PPT As Integer,
                              ByVal DOC As String, ByVal SO As Integer,
                              ByVal SA As Integer, ByVal Premium As Double,
                              ByVal DAB As Double, ByVal DABYesNo As String,
                              ByVal TAX As Double, ByVal Bonus As Double,
                              ByVal BonusChange As String, ByVal Mode As String,
                              ByRef DGV As DataGridView)
        Dim CashPayNew As Double = 0
        Dim GSP As Double = 0
        Dim BonusC As Double = 0
        Dim PremiumDue As Integer = 0
        Dim Premium_Paying As String = Nothing
        Dim Pol_Yr As Integer = 0
        Dim Area As Double = 0
        Dim Bonus1 As Double = 0
        Dim GMB As Double = 0
        Dim MoneyBack As Double = 0
        Dim GAb1 As Double = 0
        Dim CheckGp1Gmb As Double = 0
        Dim PayGMB As Double = 0
        Dim DAB1 As Double = 0
        Dim TotalPremium As Double = 0
        Dim CashPayNew1 As Double = 0
        Dim GBMBonus As Double = 0
        Dim TotalGP1 As Double = 0
        Dim TotalGP As Double = 0
        Dim BalPremium As Double = 0
        Dim NewFirstPrem As Double = 0
        Dim GAFFirstYear As Double = 0
        Dim Attained_Age As String = Nothing
        Dim Basic_Sum_Assured As Double = 0
        Dim PayMode As String = Nothing
        Dim Policy_Year As Double = 0
        Dim PayGP1 As Double = 0
        Dim SVFactor As Double = 0
        Dim FAB As Double = 0
        Dim CashPay As Double = 0
        Dim Commadab As Double = 0
        Dim BenefitAmount As Double = 0
        ' PremiumAmount stays at the premium passed in and is the base for the first-year total
        ' and the cash-payment floor.
        Dim PremiumAmount As Double = Premium

        While PremiumDue < Term
            Premium_Paying = "Y"
            PremiumDue += 1
            Attained_Age = Convert.ToString(Age + PremiumDue - 1)
            Pol_Yr = Convert.ToInt32(DOC.Substring(6, 4)) + PremiumDue - 1
            Basic_Sum_Assured = SA
            Area = 1

            Bonus1 = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                Bonus1 = Bonus
            End If
            GMB = Math.Round(Bonus1 * Basic_Sum_Assured * PremiumDue / 1000)

            If PremiumDue >= 15 Then
                FAB = m.Fab2007(Fix(Basic_Sum_Assured), PremiumDue)
            Else
                MoneyBack = 0
            End If

            If Premium_Paying.Equals("N") Then
                FAB = 0
            End If

            MoneyBack = FAB
            GAb1 = Math.Round(Basic_Sum_Assured * FAB / 1000)

            CheckGp1Gmb = 0
            PayGMB = 0
            Policy_Year = GSP
            PayGP1 = BonusC

            ' Forcing "Single" sends the tax test below into its first branch every year, so
            ' NewServiceTax is always 0 here.
            PayMode = "Single"

            Dim r As Double

            r = DAB1 / 1000 / 1
            DAB1 = 0

            BenefitAmount = PremiumAmount
            ' Only year 1 carries the premium loaded by 1.03625, e.g. 100000 becomes 103625; later
            ' years set TotalPremium to 0.
            If PremiumDue > 1 Then
                CashPayNew = 0
                TotalPremium = 0

            Else

                TotalPremium = Math.Round(PremiumAmount * 1.03625)

            End If

            ' The cash-payment floor is 70% of the premium in year 1 and 90% afterwards: 100000
            ' gives 70000, then 90000. The bonus share from SVtable817 is added next.
            If PremiumDue <> 1 Then
                CashPayNew1 = Math.Round(PremiumAmount * 90 / 100)
            Else
                CashPayNew1 = Math.Round(PremiumAmount * 70 / 100)
            End If

            Dim Factor As Double
            Dim Factor1 As Double
            Factor1 = SVtable817(PremiumDue, Term)
            Factor = Math.Round(Factor1 * GMB / 100)
            CashPayNew1 = CashPayNew1 + Factor
            Dim SumWithGMB As Double = Basic_Sum_Assured + GMB
            ' The guaranteed value applies the factor for completed years (PremiumDue − 1) to sum
            ' assured plus accrued bonus, e.g. 113500 at factor 30 gives 34050.
            SVFactor = FindSVFactorEND(PremiumDue - 1, Term)
            Dim GSV As Double = Math.Round(SumWithGMB * SVFactor / 100)

            ' CashPay is the larger of the guaranteed value and the floor; a tie takes the floor.
            If GSV <= CashPayNew1 Then
                CashPay = CashPayNew1
            Else
                CashPay = GSV
            End If

            ' Under the age test the row's sum assured becomes the premium and bonus shows 0.
            ' Basic_Sum_Assured is reset from SA at the top of every year, so the swap does not
            ' carry into later rows.
            If Convert.ToInt32(Attained_Age) <= 7 Then
                Basic_Sum_Assured = PremiumAmount
                GMB = 0
                TotalGP = Basic_Sum_Assured
                BalPremium = TotalGP
            Else
                ' Area is 1 here, so TotalGP is sum assured plus bonus plus final bonus, and
                ' BalPremium equals it because DAB1 is 0.
                TotalGP = Basic_Sum_Assured * Area + GMB + GAb1
                BalPremium = TotalGP
            End If

            Dim NewServiceTax As Double = TAX

            If DABYesNo.Equals("No") Then
                Commadab = 0
            End If

            If PayMode.Substring(0, 1).Equals("S") Then
                NewServiceTax = 0
            Else
                If Term < 10 Then
                    NewServiceTax = 0
                Else
                    If Basic_Sum_Assured / TotalPremium < 10 Then
                        NewServiceTax = 0
                    End If
                End If
            End If

            DGV.Rows.Add(Pol_Yr, Convert.ToInt32(Attained_Age), Math.Round(Basic_Sum_Assured), "1", Math.Round(DAB1), Math.Round(GMB), Math.Round(GAb1), Math.Round(PayGMB), Math.Round(TotalGP), Math.Round(BalPremium))
        End While

    End Sub

    ''' <summary>
    ''' Builds the yearly rows for plan 818. Its bonus column holds 50 per thousand a year for the
    ''' first five years, then the table or override rate plus one 50-per-thousand amount. Paid-up
    ''' and cash values are worked out differently for single and other modes.
    ''' </summary>
    Public Shared Sub RISK_ENDOW818(ByVal Plan As Integer, ByVal Age As Integer,
                              ByVal Term As Integer, ByVal PPT As Integer,
                              ByVal DOC As String, ByVal SO As Integer,
                              ByVal SA As Integer, ByVal Premium As Double,
                              ByVal DAB As Double, ByVal DABYesNo As String,
                              ByVal TAX As Double, ByVal Bonus As Double,
                              ByVal BonusChange As String, ByVal Mode As String,
                              ByRef DGV As DataGridView)
        Dim FirstYrADB As Double = 0
        Dim GSP As Double = 0
        Dim BonusC As Double = 0
        Dim PremiumDue As Integer = 0
        Dim Premium_Paying As String = Nothing
        Dim Pol_Yr As Integer = 0
        Dim Area As Double = 0
        Dim Bonus1 As Double = 0
        Dim GMB As Double = 0
        Dim MoneyBack As Double = 0
        Dim GAb1 As Double = 0
        Dim CheckGp1Gmb As Double = 0
        Dim PayGMB As Double = 0
        Dim DAB1 As Double = 0
        Dim GBMBonus As Double = 0
        Dim CashPay As Double = 0
        Dim CashPayNew As Double = 0
        Dim CreditWaived As Double = 0
        Dim TotalPremium As Double = 0
        Dim Total As Double = 0
        Dim GAFFirstYear As Double = 0
        Dim PolYr7th As Double = 0
        Dim Attained_Age As String = Nothing
        Dim Basic_Sum_Assured As Double = 0
        Dim PayMode As String = Nothing
        Dim changebasicSA As Double = 0
        Dim PayGP1 As Double = 0
        Dim FullQtrlYr As Double = 0
        Dim FAB As Double = 0
        Dim CashPayNew1 As Double = 0
        Dim Commadab As Double = 0
        Dim MonthYear As String = Convert.ToString(0)

        While PremiumDue < Term
            Premium_Paying = "Y"
            PremiumDue += 1
            Attained_Age = Convert.ToString(Age + PremiumDue - 1)
            Pol_Yr = Convert.ToInt32(DOC.Substring(6, 4)) + PremiumDue - 1
            Basic_Sum_Assured = SA
            Area = 1
            Bonus1 = 50
            Dim GAF As Double = 0


            Bonus1 = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                Bonus1 = Bonus
            End If

            ' Years 1 to 5 accrue 50 per thousand a year: SA 100000 in year 3 gives 15000. From
            ' year 6, rate 40 gives 40 × 100000 × 6 / 1000 + 5000 = 29000.
            If PremiumDue <= 5 Then
                GAF = Math.Round(((50 * Basic_Sum_Assured / 1000) * PremiumDue))
            Else
                GAF = Math.Round((Bonus1 * SA * PremiumDue / 1000) + (50 * Basic_Sum_Assured / 1000))
            End If
            GMB = Math.Round(GAF)

            If PremiumDue >= 15 Then
                FAB = m.Fab2007(Fix(Basic_Sum_Assured), PremiumDue)
            Else
                MoneyBack = 0
            End If

            If Premium_Paying.Equals("N") Then
                FAB = 0
            End If

            MoneyBack = FAB
            GAb1 = Math.Round(Basic_Sum_Assured * FAB / 1000)

            CheckGp1Gmb = 0
            PayGMB = 0
            changebasicSA = GSP
            PayGP1 = BonusC

            PayMode = Mode
            Dim Modal As Integer = 0
            Dim PensionVal As Double = 0
            ' Unlike plans 815, 820 and 821, the accident benefit here has no age-70 cut-off.
            DAB1 = DAB
            Dim DABPrem As Double = 0
            Dim PremiumAmount As Double = Premium
            Dim TotalADB As Double = 0
            FirstYrADB = Premium
            Dim PaidUp As Double = 0
            Dim SumReversionQuerterly As Double = 0

            ' In non-single modes, the paid-up value is the completed share of term times sum
            ' assured, plus bonus for completed years. Term 20, year 5, SA 100000 and rate 40 give
            ' 20000 + 16000 = 36000. Term is at least 1 inside the loop, so the division is
            ' defined.
            If Not PayMode.Substring(0, 1).Equals("S") Then

                PaidUp = (PremiumDue - 1) / Term * Basic_Sum_Assured

                PaidUp = PaidUp + (Bonus1 * Basic_Sum_Assured * (PremiumDue - 1) / 1000)
                CreditWaived = PaidUp

                FullQtrlYr = FindSVFactorEND(PremiumDue - 1, Term)
                ' CashPay scales the factor for completed years by PremiumDue and is forced to 0
                ' in years 1 and 2.
                CashPay = Math.Round(PremiumDue * FullQtrlYr / 100)

                If PremiumDue < 3 Then
                    CashPay = 0
                End If

            Else
                ' In single mode, the paid-up value is the full sum assured plus accrued bonus,
                ' and CreditWaived holds the year count instead.
                PaidUp = Basic_Sum_Assured
                PaidUp = PaidUp + (Bonus1 * Basic_Sum_Assured * (PremiumDue - 1) / 1000)
                CreditWaived = PremiumDue
                FullQtrlYr = FindSVFactorEND(PremiumDue - 1, Term)
                CashPay = Math.Round(PremiumDue * FullQtrlYr / 100)
                If PremiumDue < 3 Then
                    CashPay = 0
                End If
                SumReversionQuerterly = If(PremiumDue >= 4, DABPrem * 0.7, DABPrem * 0.7)
                Dim Rev As Double
                Dim Rev1 As Double


                ' Rev is 50 per thousand for each completed year: SA 100000 in year 5 gives 20000.
                ' At factor 40, Rev1 is 8000, which becomes SumReversionQuerterly because DABPrem
                ' is 0.
                Rev = 50 * Basic_Sum_Assured * (PremiumDue - 1) / 1000
                FullQtrlYr = FindSVFactorEND(PremiumDue - 1, Term)
                Rev1 = Rev * FullQtrlYr / 100
                SumReversionQuerterly = Math.Round(SumReversionQuerterly + Rev1)


            End If
            ' In single mode, CashPay is raised to SumReversionQuerterly when that is larger. In
            ' other modes SumReversionQuerterly stays 0 and CashPay is unchanged.
            If SumReversionQuerterly > CashPay Then
                CashPay = SumReversionQuerterly
            End If

            CashPayNew1 = CashPay


            CashPayNew = 0


            ' changebasicSA comes from GSP, which stays 0, so the death benefit is sum assured
            ' plus bonus plus final bonus.
            TotalPremium = Basic_Sum_Assured * Area + changebasicSA + GMB + GAb1
            Total = DAB1 + TotalPremium


            ' Under age 18 the accident benefit is left out of Total, while the DAB1 column still
            ' shows it. With SA 100000 and bonus 15000, Total is 115000 at age 12 and 215000 at
            ' age 30 with DAB 100000.
            If Convert.ToInt32(Attained_Age) < 18 Then
                Total = TotalPremium
            End If

            Dim NewServiceTaxTrue As Double = TAX
            Dim NewServiceTaxTrue1 As Double = 0

            If DABYesNo.Equals("No") Then
                Commadab = 0
            End If

            DGV.Rows.Add(Pol_Yr, Convert.ToInt32(Attained_Age), Math.Round(Basic_Sum_Assured), "1", Math.Round(DAB1), Math.Round(GMB), Math.Round(GAb1), Math.Round(PayGMB), Math.Round(TotalPremium), Math.Round(Total))
        End While

    End Sub

    ''' <summary>
    ''' Builds the yearly rows for plan 820. The death benefit is 1.25 times sum assured plus bonus
    ''' plus a final bonus from m.FabMoneyBack, and the accident benefit is added while the life is
    ''' 70 or under.
    ''' </summary>
    Public Shared Sub RISK_ENDOW820(ByVal Plan As Integer, ByVal Age As Integer,
                                 ByVal Term As Integer, ByVal PPT As Integer,
                                 ByVal DOC As String, ByVal SO As Integer,
                                 ByVal SA As Integer, ByVal Premium As Double,
                                 ByVal DAB As Double, ByVal DABYesNo As String,
                                 ByVal TAX As Double, ByVal Bonus As Double,
                                 ByVal BonusChange As String, ByVal Mode As String,
                                 ByRef DGV As DataGridView)
        Dim CashPayNew As Double = 0
        Dim GSP As Double = 0
        Dim BonusC As Double = 0
        Dim PremiumDue As Integer = 0
        Dim Premium_Paying As String = Nothing
        Dim Pol_Yr As Integer = 0
        Dim Area As Double = 0
        Dim Bonus1 As Double = 0
        Dim GMB As Double = 0
        Dim MoneyBack As Double = 0
        Dim GAb1 As Double = 0
        Dim CheckGp1Gmb As Double = 0
        Dim PayGMB As Double = 0
        Dim DAB1 As Double = 0
        Dim Penultimate As Double = 0
        Dim GSV As Double = 0
        Dim NewServiceTaxTrue As Double = 0
        Dim TotalGAB As Double = 0
        Dim TotalADBPrem As Double = 0
        Dim BalPremium As Double = 0
        Dim GBMBonus As Double = 0
        Dim TotalGP1 As Double = 0
        Dim Attained_Age As String = Nothing
        Dim Basic_Sum_Assured As Double = 0
        Dim PayMode As String = Nothing
        Dim changebasicSA As Double = 0
        Dim PayGP1 As Double = 0
        Dim Factor As Double = 0
        Dim FAB As Double = 0
        Dim GMBGSV As Double = 0
        Dim Commadab As Double = 0
        Dim BenefitAmount As Double = 0
        Dim TotalGP As Double = 0

        While PremiumDue < Term
            Premium_Paying = "Y"
            PremiumDue += 1
            Attained_Age = Convert.ToString(Age + PremiumDue - 1)
            Pol_Yr = Convert.ToInt32(DOC.Substring(6, 4)) + PremiumDue - 1

            Basic_Sum_Assured = SA

            Area = 1.25
            Bonus1 = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                Bonus1 = Bonus
            End If

            GMB = Math.Round(Bonus1 * Basic_Sum_Assured * PremiumDue / 1000)

            If PremiumDue >= 15 Then
                ' The final bonus rate comes from FabMoneyBack rather than Fab2007, still only
                ' from year 15 on.
                FAB = m.FabMoneyBack(Fix(Basic_Sum_Assured), PremiumDue)
            Else
                MoneyBack = 0
            End If

            If Premium_Paying.Equals("N") Then
                FAB = 0
            End If

            MoneyBack = FAB
            GAb1 = Math.Round(Basic_Sum_Assured * FAB / 1000)

            CheckGp1Gmb = 0
            PayGMB = 0
            changebasicSA = GSP
            PayGP1 = BonusC

            PayMode = Mode
            Dim Modal As Integer = 0
            Dim PremiumAmount As Double = Premium
            Dim PenultimateDiff As Double = 0

            Dim r As Double

            r = DAB1 / 1000 / Modal
            Dim TotalM As Double = 0

            If Convert.ToInt32(Attained_Age) <= 70 Then
                DAB1 = DAB

            Else
                DAB1 = 0
            End If

            Dim PrevYear As Integer = PremiumDue - 1
            Dim Diff As Double = 0
            ' Diff1 is bonus accrued to the end of the previous year. Because DiffBase is 0, Diff
            ' ends equal to Diff1, e.g. rate 40, SA 100000 and year 6 give 20000.
            Dim Diff1 As Double = Math.Round(Bonus1 * Basic_Sum_Assured * PrevYear / 1000)
            Dim DiffBase As Double = 0

            If PremiumDue < 15 Then
                Diff = (DiffBase * (PremiumDue - 1)) / 15
            Else
                Diff = DiffBase
            End If
            Diff = Diff + Diff1

            ' GSV applies the factor for completed years to Diff: 20000 at factor 35 gives 7000.
            Factor = FindSVFactorEND(PremiumDue - 1, Term)
            GSV = Math.Round((Diff * Factor / 100))
            GMBGSV = 0

            TotalGP = Area

            ' With Area 1.25, SA 100000, GMB 24000 and no final bonus give 149000; BalPremium then
            ' adds DAB1.
            TotalADBPrem = Basic_Sum_Assured * Area + changebasicSA + GMB + GAb1

            BalPremium = DAB1 + TotalADBPrem

            Dim NewServiceTax As Double = TAX
            ' Same tax rule as plan 815, again reading the Penultimate left by the previous year.
            If PayMode.Substring(0, 1).Equals("S") Then
                NewServiceTax = 0
            Else
                If Term < 10 Then
                    NewServiceTax = 0
                Else
                    If Basic_Sum_Assured / Penultimate < 10 Then
                        NewServiceTax = 0
                    End If
                End If
            End If

            Dim BenefitBasedTax1 As Double = 0
            If DABYesNo.Equals("No") Then
                Commadab = 0
            End If

            PremiumAmount = PremiumAmount + Commadab
            Penultimate = PremiumAmount + Commadab

            ' The loading is 1.03625 in year 1 and 1.018125 afterwards. It applies to the premium
            ' plus Commadab, which is 0 when DABYesNo is "No".
            If PremiumDue > 1 Then
                If Penultimate > 0 Then
                    Penultimate = Math.Round(PremiumAmount * 1.018125) * PenultimateDiff
                End If
            Else
                If Penultimate > 0 Then
                    Penultimate = Math.Round(PremiumAmount * 1.03625) * PenultimateDiff
                End If
            End If

            DGV.Rows.Add(Pol_Yr, Convert.ToInt32(Attained_Age), Math.Round(Basic_Sum_Assured), "1", Math.Round(DAB1), Math.Round(GMB), Math.Round(GAb1), Math.Round(PayGMB), Math.Round(TotalADBPrem), Math.Round(BalPremium))
        End While

    End Sub


    ''' <summary>
    ''' Builds the yearly rows for plan 821, a money-back variant. It works out the sum assured left
    ''' after survival payouts, a surrender value from it, and 15% payouts in years 6, 11, 16 and
    ''' 21. The grid gets the same death-benefit columns as plan 820.
    ''' </summary>
    Public Shared Sub RISK_ENDOW821(ByVal Plan As Integer, ByVal Age As Integer,
                                     ByVal Term As Integer, ByVal PPT As Integer,
                                     ByVal DOC As String, ByVal SO As Integer,
                                     ByVal SA As Integer, ByVal Premium As Double,
                                     ByVal DAB As Double, ByVal DABYesNo As String,
                                     ByVal TAX As Double, ByVal Bonus As Double,
                                     ByVal BonusChange As String, ByVal Mode As String,
                                     ByRef DGV As DataGridView)
        Dim CashPayNew As Double = 0
        Dim GSP As Double = 0
        Dim BonusC As Double = 0
        Dim PremiumDue As Integer = 0
        Dim Premium_Paying As String = Nothing
        Dim Pol_Yr As Integer = 0
        Dim Area As Double = 0
        Dim Bonus1 As Double = 0
        Dim GMB As Double = 0
        Dim MoneyBack As Double = 0
        Dim GAb1 As Double = 0
        Dim CheckGp1Gmb As Double = 0
        Dim PayGMB As Double = 0
        Dim DAB1 As Double = 0
        Dim Penultimate As Double = 0
        Dim GSV As Double = 0
        Dim NewServiceTaxTrue As Double = 0
        Dim MoneyBackPay As Double = 0
        Dim TotalADBPrem As Double = 0
        Dim BalPremium As Double = 0
        Dim GBMBonus As Double = 0
        Dim TotalGP1 As Double = 0
        Dim Attained_Age As String = Nothing
        Dim Basic_Sum_Assured As Double = 0
        Dim PayMode As String = Nothing
        Dim changebasicSA As Double = 0
        Dim PayGP1 As Double = 0
        Dim Factor As Double = 0
        Dim FAB As Double = 0
        Dim GAFFirstYear As Double = 0
        Dim Commadab As Double = 0
        Dim BenefitAmount As Double = 0
        Dim TotalGP As Double = 0

        While PremiumDue < Term
            Premium_Paying = "Y"
            PremiumDue += 1
            Attained_Age = Convert.ToString(Age + PremiumDue - 1)
            Pol_Yr = Convert.ToInt32(DOC.Substring(6, 4)) + PremiumDue - 1

            Basic_Sum_Assured = SA

            Area = 1.25

            Bonus1 = m.Bonus2013(Term, Plan)
            Dim PremiumAmount As Double = Premium
            Dim PenultimateDiff As Double = 0
            If BonusChange.Equals("Yes") Then
                Bonus1 = Bonus
            End If
            GMB = Math.Round(Bonus1 * Basic_Sum_Assured * PremiumDue / 1000)

            If PremiumDue >= 15 Then
                FAB = m.FabMoneyBack(Fix(Basic_Sum_Assured), PremiumDue)
            Else
                MoneyBack = 0
            End If

            If Premium_Paying.Equals("N") Then
                FAB = 0
            End If

            MoneyBack = FAB
            GAb1 = Math.Round(Basic_Sum_Assured * FAB / 1000)

            CheckGp1Gmb = 0
            PayGMB = 0

            changebasicSA = GSP
            PayGP1 = BonusC

            PayMode = Mode
            Dim n As Integer = 0
            Dim r As Double

            r = DAB1 / 1000 / n
            Dim TotalM As Double = 0
            If Convert.ToInt32(Attained_Age) <= 70 Then
                DAB1 = DAB

            Else
                DAB1 = 0
            End If

            Dim Diff As Double = 0
            Dim PrevYear As Integer = PremiumDue - 1
            Dim FirstYrADB As Double = 0
            Dim Diff1 As Double = Math.Round(Bonus1 * Basic_Sum_Assured * PrevYear / 1000)
            Dim AreaAmount As Double = 0

            ' Sum assured left after money-back payouts: 100% in years 1–5, 85% in 6–9, 70% in
            ' 10–14, 55% in 15–19 and 40% from year 20, with Diff reduced by the share paid out.
            ' When the innermost test is reached PremiumDue is at least 15, so only its >= 20 side
            ' can be true.
            If PremiumDue < 6 Then
                AreaAmount = Basic_Sum_Assured
            Else
                If PremiumDue > 5 AndAlso PremiumDue < 10 Then
                    Diff = Diff - Basic_Sum_Assured * 0.15
                    AreaAmount = Basic_Sum_Assured * 0.85
                Else
                    If PremiumDue >= 10 AndAlso PremiumDue < 15 Then
                        AreaAmount = Basic_Sum_Assured * 0.7
                        Diff = Diff - Basic_Sum_Assured * 0.3
                    Else
                        If PremiumDue < 15 OrElse PremiumDue >= 20 Then
                            AreaAmount = Basic_Sum_Assured * 0.4
                            Diff = Diff - Basic_Sum_Assured * 0.6
                        Else
                            AreaAmount = Basic_Sum_Assured * 0.55
                            Diff = Diff - Basic_Sum_Assured * 0.45
                        End If
                    End If
                End If
            End If


            ' The remaining share is spread over 20 years until year 20. Year 8 with SA 100000
            ' gives 85000 × 7 / 20 = 29750; adding bonus for completed years at rate 40 (28000)
            ' gives 57750.
            If PremiumDue < 20 Then
                FirstYrADB = (AreaAmount * (PremiumDue - 1)) / 20
            Else
                FirstYrADB = AreaAmount
            End If

            FirstYrADB = FirstYrADB + Diff1

            Factor = FindSVFactorEND(PremiumDue - 1, Term)
            ' At factor 30, the 57750 above gives GSV 17325.
            GSV = Math.Round(FirstYrADB * Factor / 100)

            GAFFirstYear = 0


            ' GAFFirstYear is the larger of GSV and Diff, and a tie takes Diff. Diff is 0 or
            ' negative, so GSV wins whenever it is positive.
            If GSV <= Diff Then
                GAFFirstYear = Diff
            Else
                GAFFirstYear = GSV
            End If

            ' Takes 90% and rounds it down to a multiple of 250 with Mod: 17325 gives 15592.5,
            ' less 92.5, so 15500.
            NewServiceTaxTrue = GAFFirstYear * 0.9
            NewServiceTaxTrue = NewServiceTaxTrue - (NewServiceTaxTrue Mod 250)
            ' Years 1 to 3 carry no surrender value.
            If PremiumDue < 4 Then
                GAFFirstYear = 0
                GSV = 0
                NewServiceTaxTrue = 0
            End If

            Dim NotPayYear As Integer
            ' Years 6, 11, 16 and 21 pay 15% of sum assured (15000 on 100000); every other year
            ' pays 0.
            Select Case PremiumDue
                Case 6, 11, 16, 21
                    NotPayYear = 0
                Case Else
                    NotPayYear = 1
            End Select
            If NotPayYear <> 0 Then
                MoneyBackPay = 0
            Else
                MoneyBackPay = Basic_Sum_Assured * 0.15
            End If

            TotalGP = Area

            ' The death benefit uses the full sum assured times 1.25, as in plan 820, not the
            ' reduced AreaAmount.
            TotalADBPrem = Basic_Sum_Assured * Area + changebasicSA + GMB + GAb1

            BalPremium = DAB1 + TotalADBPrem

            Dim NewServiceTax As Double = TAX
            Dim BenefitBasedTax1 As Double = 0
            If DABYesNo.Equals("No") Then
                Commadab = 0
            End If

            DGV.Rows.Add(Pol_Yr, Convert.ToInt32(Attained_Age), Math.Round(Basic_Sum_Assured), "1", Math.Round(DAB1), Math.Round(GMB), Math.Round(GAb1), Math.Round(PayGMB), Math.Round(TotalADBPrem), Math.Round(BalPremium))
        End While

    End Sub

    ''' <summary>
    ''' Writes a flat schedule for plan 822. Every year shows the sum assured in both death-benefit
    ''' columns, with the accident, bonus, final bonus and PayGMB columns set to 0.
    ''' </summary>
    Public Shared Sub RISK_ENDOW822(ByVal Plan As Integer, ByVal Age As Integer,
                                     ByVal Term As Integer, ByVal PPT As Integer,
                                     ByVal DOC As String, ByVal SO As Integer,
                                     ByVal SA As Integer, ByVal Premium As Double,
                                     ByVal DAB As Double, ByVal DABYesNo As String,
                                     ByVal TAX As Double, ByVal Bonus As Double,
                                     ByVal BonusChange As String, ByVal Mode As String,
                                     ByRef DGV As DataGridView)

        Dim ModeMAS As Double = 0
        Dim PremiumDue As Integer = 0
        Dim Pol_Yr As Integer = 0
        Dim Area As Double = 0
        Dim AP As Double = 0
        Dim PremiumCash As Double = 0
        Dim PremiumCash1 As Double = 0
        Dim changebasicSA As Double = 0
        Dim GSP As Double = 0
        Dim Attained_Age As String = Nothing
        Dim Basic_Sum_Assured As Double = 0
        Dim PayMode As String = Nothing

        While PremiumDue < Term
            PremiumDue += 1

            PayMode = Mode

            Attained_Age = Convert.ToString(Age + PremiumDue - 1)
            Pol_Yr = Convert.ToInt32(DOC.Substring(6, 4)) + PremiumDue - 1

            Basic_Sum_Assured = SA

            Area = 1
            Dim Modal As Integer = 0

            ' PremiumCash and PremiumCash1 both hold the sum assured and fill the last two
            ' columns.
            PremiumCash = Basic_Sum_Assured
            PremiumCash1 = PremiumCash
            Dim NewServiceTaxTrue As Double = TAX

            ' The tax rate is 0 for modes starting with "S", for terms under 10, or when sum
            ' assured is less than ten times AP.
            If PayMode.Substring(0, 1).Equals("S") Then
                NewServiceTaxTrue = 0
            Else
                If Term < 10 Then
                    NewServiceTaxTrue = 0
                Else
                    If Basic_Sum_Assured / AP < 10 Then
                        NewServiceTaxTrue = 0
                    End If
                End If
            End If

            DGV.Rows.Add(Pol_Yr, Convert.ToInt32(Attained_Age), Math.Round(Basic_Sum_Assured), "1", Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(PremiumCash), Math.Round(PremiumCash1))
        End While

    End Sub

    ''' <summary>
    ''' Same flat schedule as plan 822 without the tax rule, counting years with PolicyCounter.
    ''' </summary>
    Public Shared Sub RISK_ENDOW823(ByVal Plan As Integer, ByVal Age As Integer,
                                    ByVal Term As Integer, ByVal PPT As Integer,
                                    ByVal DOC As String, ByVal SO As Integer,
                                    ByVal SA As Integer, ByVal Premium As Double,
                                    ByVal DAB As Double, ByVal DABYesNo As String,
                                    ByVal TAX As Double, ByVal Bonus As Double,
                                    ByVal BonusChange As String, ByVal Mode As String,
                                    ByRef DGV As DataGridView)
        Dim ModeMAS As Double = 0
        Dim PolicyCounter As Integer = 0
        Dim Pol_Yr As Integer = 0
        Dim Area As Double = 0
        Dim BasicSA As Double = 0
        Dim PremiumCash As Double = 0
        Dim PremiumCash1 As Double = 0
        Dim changebasicSA As Double = 0
        Dim GSV As Double = 0
        Dim Attained_Age As String = Nothing
        Dim Basic_Sum_Assured As Double = 0
        Dim PayMode As String = Nothing

        While PolicyCounter < Term
            PolicyCounter += 1
            PayMode = Mode
            Attained_Age = Convert.ToString(Age + PolicyCounter - 1)
            ' DOC needs the same ten-character form as in the other plans, with the start year at
            ' index 6.
            Pol_Yr = Convert.ToInt32(DOC.Substring(6, 4)) + PolicyCounter - 1
            Basic_Sum_Assured = SA
            Area = 1
            Dim Modal As Integer = 0

            PremiumCash = Basic_Sum_Assured
            PremiumCash1 = PremiumCash

            DGV.Rows.Add(Pol_Yr, Convert.ToInt32(Attained_Age), Math.Round(Basic_Sum_Assured), "1", Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(PremiumCash), Math.Round(PremiumCash1))
        End While

    End Sub

    ''' <summary>
    ''' Extends the grid with yearly pension rows up to age 100 when the balance is at least 100000
    ''' and the starting age at least 30; otherwise it adds nothing.
    ''' </summary>
    Public Shared Sub PensionFlow815(ByRef balanceMat As Integer, ByRef xAge As String,
                                     ByRef xYear As Integer, ByRef PenType As Integer,
                                     ByRef xSA As Integer, ByRef DGV As DataGridView)
        ' And evaluates both sides, so xAge is converted even when balanceMat is below 100000 and
        ' must hold an integer.
        If balanceMat >= 100000 And Convert.ToInt32(xAge) >= 30 Then
            Dim x As Double() = Nothing
            Dim PenMonth As Double
            Dim PenQrtl As Double
            Dim PenHalfYr As Double
            Dim PenYr As Double
            ' The pension amount, age and type are recorded on Common before R189 is called.
            Common.PenAmount = balanceMat
            Common.PenAge = Convert.ToInt32(xAge)
            Common.PenNo = PenType

            x = ABC_189_New.R189(Convert.ToInt32(xAge), PenType, balanceMat)

            ' R189's array is read as monthly, half-yearly, quarterly and yearly instalments in
            ' that index order, so it must have at least four elements.
            PenMonth = x(0)
            PenHalfYr = x(1)
            PenQrtl = x(2)
            PenYr = x(3)

            Dim SensibleSurr As Double = 0
            Dim PenYr3 As Double = 0
            Dim PenMonth2 As Double = 0
            Dim MOP As Double = 0
            Dim PenHalfYr2 As Double = 0
            Dim MOP1 As Double = 0
            Dim PenQrtl2 As Double = 0
            Dim MOP3 As Double = 0
            Dim PenYr2 As Double = 0
            Dim MOP2 As Double = 0

            Dim FAb As Double
            Dim premium As Double
            Dim NAP As Double
            Dim EAP As Double

            ' Each pass first moves xAge and xYear on by one, so a start at age 60 gives 40 rows
            ' for ages 61 to 100. Both are ByRef, so the caller sees xAge as 100 and xYear
            ' advanced by the row count.
            While Convert.ToInt32(xAge) < 100

                xAge = Convert.ToString(Convert.ToInt32(xAge) + 1)
                xYear += 1

                ' Type 7 raises every instalment by 3% a year, rounding each time: 10000 becomes
                ' 10300, then 10609.
                If PenType = 7 Then
                    PenMonth2 = PenMonth
                    MOP = PenMonth * 0.03
                    PenMonth = Math.Round(PenMonth2 + MOP)

                    PenHalfYr2 = PenHalfYr
                    MOP1 = PenHalfYr * 0.03
                    PenHalfYr = Math.Round(PenHalfYr2 + MOP1)

                    PenQrtl2 = PenQrtl
                    MOP3 = PenQrtl * 0.03
                    PenQrtl = Math.Round(PenQrtl2 + MOP3)

                    PenYr2 = PenYr
                    MOP2 = PenYr * 0.03
                    PenYr = Math.Round(PenYr2 + MOP2)

                End If


                SensibleSurr = balanceMat
                PenYr3 = balanceMat

                SensibleSurr = balanceMat
                PenYr3 = balanceMat
                ' The factor comes from sv2atable at index 6 and the previous age, and premium is
                ' that percentage of xSA: factor 85 on 200000 gives 170000.
                FAb = sv2atable(6, Convert.ToInt32(xAge) - 1)
                premium = Math.Round(FAb * xSA / 100)
                NAP = premium * 0.9
                ' 90% rounded down to a multiple of 250: 170000 gives 153000.
                NAP = NAP - (NAP Mod 250)
                EAP = xSA

                If Convert.ToInt32(xAge) > 70 Then
                    EAP = xSA
                End If

                ' At age 100, type 6 first adds the balance to xSA. Because xSA is ByRef, the
                ' caller's value changes as well. The row then puts monthly instalment plus xSA in
                ' the last column.
                If Convert.ToInt32(xAge) = 100 Then

                    If PenType = 6 And Convert.ToInt32(xAge) = 100 Then
                        xSA = CInt(Math.Round(xSA + SensibleSurr))
                    End If

                    DGV.Rows.Add(xYear, Convert.ToInt32(xAge), Math.Round(SensibleSurr), Math.Round(PenYr3), "0", "0", "0", "0", "0", Math.Round(PenMonth + xSA))

                Else

                    ' Rows before age 100 show balance plus xSA in the third and fourth columns,
                    ' the surrender value in the eighth and the monthly instalment last.
                    DGV.Rows.Add(xYear, Convert.ToInt32(xAge), Math.Round(SensibleSurr + xSA), Math.Round(PenYr3 + EAP), "0", "0", "0", Math.Round(premium), "0", Math.Round(PenMonth))

                End If

            End While

        End If

    End Sub

    ''' <summary>
    ''' Same pension schedule as PensionFlow815 without the sum-assured or surrender figures. The
    ''' balance fills the third and fourth columns and the monthly instalment the last.
    ''' </summary>
    Public Shared Sub PensionFlow2(ByRef balanceMat As Integer, ByRef xAge As String,
                                 ByRef xYear As Integer, ByRef PenType As Integer,
                                 ByRef DGV As DataGridView)
        ' Same entry conditions as PensionFlow815, with both sides of And always evaluated.
        If balanceMat >= 100000 And Convert.ToInt32(xAge) >= 30 Then
            Dim x As Double() = Nothing
            Dim PenMonth As Double
            Dim PenQrtl As Double
            Dim PenHalfYr As Double
            Dim PenYr As Double
            Common.PenAmount = balanceMat
            Common.PenAge = Convert.ToInt32(xAge)
            Common.PenNo = PenType

            x = ABC_189_New.R189(Convert.ToInt32(xAge), PenType, balanceMat)

            PenMonth = x(0)
            PenHalfYr = x(1)
            PenQrtl = x(2)
            PenYr = x(3)

            Dim PenMonth3 As Double = 0
            Dim PenYr3 As Double = 0
            Dim PenMonth2 As Double = 0
            Dim MOP As Double = 0
            Dim PenHalfYr2 As Double = 0
            Dim MOP1 As Double = 0
            Dim PenQrtl2 As Double = 0
            Dim MOP3 As Double = 0
            Dim PenYr2 As Double = 0
            Dim MOP2 As Double = 0

            While Convert.ToInt32(xAge) < 100

                xAge = Convert.ToString(Convert.ToInt32(xAge) + 1)
                xYear += 1

                If PenType = 7 Then
                    PenMonth2 = PenMonth
                    MOP = PenMonth * 0.03
                    PenMonth = Math.Round(PenMonth2 + MOP)

                    PenHalfYr2 = PenHalfYr
                    MOP1 = PenHalfYr * 0.03
                    PenHalfYr = Math.Round(PenHalfYr2 + MOP1)

                    PenQrtl2 = PenQrtl
                    MOP3 = PenQrtl * 0.03
                    PenQrtl = Math.Round(PenQrtl2 + MOP3)

                    PenYr2 = PenYr
                    MOP2 = PenYr * 0.03
                    PenYr = Math.Round(PenYr2 + MOP2)
                End If

                PenMonth3 = balanceMat
                PenYr3 = balanceMat

                ' For type 6, the age-100 row adds the balance to the monthly instalment, e.g.
                ' 5000 + 500000 = 505000; other rows show only the instalment.
                If PenType = 6 And Convert.ToInt32(xAge) = 100 Then
                    DGV.Rows.Add(xYear, Convert.ToInt32(xAge), Math.Round(PenMonth3), Math.Round(PenYr3), "0", "0", "0", "0", "0", Math.Round(PenMonth + PenMonth3))

                Else
                    DGV.Rows.Add(xYear, Convert.ToInt32(xAge), Math.Round(PenMonth3), Math.Round(PenYr3), "0", "0", "0", "0", "0", Math.Round(PenMonth))

                End If
            End While

        End If

    End Sub

End Class
