' Builds year-by-year policy illustrations by appending rows to the caller's DataGridView: each
' routine loops once per policy year up to Term, works out that year's benefit, premium, tax and
' surrender figures, and adds a ten-value row, then adds one or more closing rows after the term.
' In every row the first value is a calendar year taken from characters 6 to 9 of DOC plus the
' year count, and the second is Age plus the year count minus one. Rates come from Common, X,
' PremiumFigures and table functions, so the grid's columns must accept the ten values in this
' order. Mode is read by its first letter and must not be empty.
Partial Public Class AllCal

#Region "GSF_ENDOW846"

    ''' <summary>
    ''' Per-year rows here are driven by Premium, not SA. A tax factor applies only in the first
    ''' year. After the loop one of three closing paths runs: a pension path when X.ConvertToPension
    ''' is "YES", one row per settlement installment when SO is above 1, or else a single lump-sum
    ''' row.
    ''' </summary>
    Public Shared Sub GSF_ENDOW846(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, _
                                    ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, _
                                    ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, _
                                    ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByRef DGV As DataGridView, ByVal Loyal As Double, _
                                    ByVal LoyalChange As String)
        Dim FAB_Enh As Double = 0
        Dim Freq, RP, yearBonus, FAB_Stnd, Tot_FAB, Tot_FAB_Paid, Loyal_Bonus As Double : yearBonus = 0 : Tot_FAB = 0
        Dim Year_Cnt As Integer
        Dim Pol_Year, FABend As String : Year_Cnt = 0 : FABend = Nothing
        Dim FlowDate As Integer = 0
        Dim Cash_Flow, Fin_N_Mat_Pen_Amt As Double : Cash_Flow = 0
        Dim Maturity_Amt, DB_Amt, Yearly_Premium, Rev_Unit_Price, ReturnAmt As Double
        Dim Interest_Prem As Double : RP = 0 : Interest_Prem = 0 : DB_Amt = 0 : Fin_N_Mat_Pen_Amt = 0 : Rev_Unit_Price = 0 : Yearly_Premium = 0 : ReturnAmt = 0
        Dim tempMortGurnt, FAD, FAB, TTD_SA, YearlySA As Double : FAB_Stnd = 0 : FAB = 0
        Dim Tax_Out As Double = 0
        FAD = 0 : Pol_Year = Nothing : YearlySA = 0
        Dim BenefitPremium As String = Nothing
        Dim ttamount, inamount As Double : ttamount = 0 : inamount = 0 : Maturity_Amt = 0 : Tot_FAB_Paid = 0 : Loyal_Bonus = 0
        Dim FAD_Loyal As Double : FAD_Loyal = 0 : Freq = 0
        ' TTD_SA holds the premium, and every per-year amount below is scaled from it.
        TTD_SA = Premium
        ' The default of 150 per thousand of SA feeds only the closing ReturnAmt. Loyal replaces
        ' it only when LoyalChange is exactly "Yes", since the comparison is case-sensitive.
        Dim LoyalAmt As Double = 150
        Dim PensionReturn, PensionRet As Integer
        Dim MortC, MortD As Double
        Dim Notional_Mortality_chrges_per_1000_of_risk_cover, Risk_Premium_Rate_per_1000_of_risk_cover As Double
        Dim f() As Double

        If LoyalChange.Equals("Yes") = True Then
            LoyalAmt = Loyal
        End If

        While Year_Cnt < Term

            FABend = "Y"
            Year_Cnt = Year_Cnt + 1
            Pol_Year = Convert.ToString(Age + Year_Cnt - 1)
            ' If DOC starts in year Y, the first row shows Y and the last row shows Y + Term - 1.
            FlowDate = (((Convert.ToInt32(DOC.Substring(6, 4))) + Year_Cnt) - 1)

            YearlySA = SA
            Cash_Flow = 1
            RP = 0
            Interest_Prem = 0
            DB_Amt = DAB
            ttamount = yearBonus
            inamount = Tot_FAB
            BenefitPremium = "Single"

            Freq = TTD_SA

            FAD_Loyal = Math.Round(DAB * 0.0091)

            ' Only the first year gets a nonzero amount. For example, Premium 10000 and DAB 100000
            ' give FAD_Loyal 910 and an amount of Round(10910 * Common.FirstYear_Tax).
            If Year_Cnt > 1 Then
                FAB_Enh = 0
                Fin_N_Mat_Pen_Amt = 0
            Else
                Fin_N_Mat_Pen_Amt = Math.Round((TTD_SA + FAD_Loyal) * Common.FirstYear_Tax)
            End If

            ' The first year takes 70% of the premium and later years take 90%, and Yearly_Premium
            ' is 90% of that. With Premium 10000 this gives 7000/6300 in year 1 and 9000/8100
            ' afterwards.
            If Year_Cnt <> 1 Then
                Rev_Unit_Price = (Math.Round((TTD_SA * 90) / 100))
                Yearly_Premium = (Math.Round((Rev_Unit_Price * 90) / 100))
            Else
                Rev_Unit_Price = (Math.Round((TTD_SA * 70) / 100))
                Yearly_Premium = (Math.Round((Rev_Unit_Price * 90) / 100))
            End If

            ' Pol_Year holds the attained age as a string. Above age 7 the standard figure is ten
            ' times the premium, otherwise it is the premium itself, and DAB is added on top in
            ' both cases.
            If Convert.ToInt32(Pol_Year) > 7 Then
                FAB_Stnd = TTD_SA * 10
                FAB = FAB_Stnd + DB_Amt
            Else
                FAB_Stnd = Freq
                FAB = FAB_Stnd + DB_Amt
            End If

            tempMortGurnt = 0
            tempMortGurnt = If(Fin_N_Mat_Pen_Amt <= 100000, Fin_N_Mat_Pen_Amt, 100000)

            Tax_Out = 0
            ' Tax_Out is fixed at zero in this routine, so FAD equals the first-year amount.
            FAD = Fin_N_Mat_Pen_Amt - Tax_Out

            ' Fix truncates toward zero before CInt, so a value beyond the Int32 range raises an
            ' OverflowException here. The outer Math.Round has nothing left to round.
            DGV.Rows.Add(FlowDate, Convert.ToInt32(Pol_Year), Math.Round(CInt(Fix(FAB_Stnd))), Math.Round(CInt(Fix(FAB))), Math.Round(CInt(Fix(Fin_N_Mat_Pen_Amt))), Math.Round(CInt(Fix(Tax_Out))), Math.Round(CInt(Fix(FAD))), Math.Round(CInt(Fix(Rev_Unit_Price))), Math.Round(CInt(Fix(Yearly_Premium))), Math.Round(0))
        End While

        If X.ConvertToPension.Equals("YES") Then
            Pol_Year = Convert.ToString(Convert.ToInt32(Pol_Year) + 1)
            FlowDate = FlowDate + 1

            ' With SA 100000 and LoyalAmt 150, ReturnAmt = 100000 + 100 * 150 = 115000.
            ReturnAmt = Math.Round(YearlySA + YearlySA / 1000 * LoyalAmt)

            PensionReturn = 0
            ' Math.Round rounds midpoints to even before the Integer assignment. The
            ' Common.PensionRet818 percent share is shown in this row, and the remainder divided
            ' by Common.FirstYear_Tax189 goes to PensionFlow2, which writes into the same grid.
            PensionRet = Math.Round(ReturnAmt * Common.PensionRet818 / 100)
            PensionReturn = Math.Round((ReturnAmt - PensionRet) / Common.FirstYear_Tax189)

            DGV.Rows.Add(FlowDate, Convert.ToInt32(Pol_Year), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(Fix(PensionRet)))
            PensionFlow2(PensionReturn, Pol_Year, FlowDate, Common.pensionNo, DGV)

        Else

            If SO > 1 Then
                MortC = 0
                MortD = 0

                ' SettlementOption(SO, i) returns an array, and its first two values are used as
                ' per-thousand rates on ReturnAmt for installment i.
                For i = 1 To SO
                    f = SettlementOption(SO, i)
                    MortC = f(0)
                    MortD = f(1)

                    Pol_Year = Convert.ToString(Convert.ToInt32(Pol_Year) + 1)
                    FlowDate = FlowDate + 1

                    ReturnAmt = Math.Round(YearlySA + YearlySA / 1000 * LoyalAmt)
                    ' For example, ReturnAmt 115000 with MortC 250 gives 28750.
                    Notional_Mortality_chrges_per_1000_of_risk_cover = Math.Round(MortC * ReturnAmt / 1000)
                    Risk_Premium_Rate_per_1000_of_risk_cover = Math.Round((ReturnAmt * MortD) / 1000)

                    ' The MortD-based amount fills both the third and fourth values, and the
                    ' MortC-based amount goes in the last value.
                    DGV.Rows.Add(FlowDate, Convert.ToInt32(Pol_Year), Math.Round(CInt(Fix(Risk_Premium_Rate_per_1000_of_risk_cover))), Math.Round(CInt(Fix(Risk_Premium_Rate_per_1000_of_risk_cover))), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(Notional_Mortality_chrges_per_1000_of_risk_cover))))

                Next
            Else
                ' With SO of 1 or less, the whole ReturnAmt is shown in a single row one year
                ' after the term.
                Pol_Year = Convert.ToString(Convert.ToInt32(Pol_Year) + 1)
                FlowDate = FlowDate + 1

                ReturnAmt = Math.Round(YearlySA + YearlySA / 1000 * LoyalAmt)

                DGV.Rows.Add(FlowDate, Convert.ToInt32(Pol_Year), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(ReturnAmt))))

            End If
        End If

    End Sub

#End Region

#Region "GSF_ENDOW847"

    ''' <summary>
    ''' Each year combines the base premium with accident, term-rider and CIR loadings, applies
    ''' first-year or later-year tax factors, works out a surrender value from the three GSV tables,
    ''' and shows survival payouts for terms 14, 16, 18 and 20. The closing row adds a reduced SA,
    ''' the loyalty amount and the full accumulated bonus.
    ''' </summary>
    Public Shared Sub GSF_ENDOW847(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, _
                                    ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, _
                                    ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, _
                                    ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView, ByVal Loyal As Double, _
                                    ByVal LoyalChange As String)
        Dim BasicPrem_Post_AD As Double = 0
        Dim TR1, Tot_FAB, RP, yearBonus As Double : TR1 = 0 : Tot_FAB = 0
        Dim Year_Cnt As Integer
        Dim FABend, Pol_Year, Frequen As String : Year_Cnt = 0 : FABend = Nothing
        Dim FlowDate As Integer = 0
        Dim Cash_Flow, Bonus1, ReversionaryBonus, FAD_Loyal, DB_Amt, FAB, Loyal_Bonus, AD_DB, Rev_Unit_Price As Double
        Dim Total_Mortality_charges, Maturity_Amt, FaceValue, TotBonusSA, Benefit_paypremium_fund As Double
        Cash_Flow = 0 : Bonus1 = 0 : ReversionaryBonus = 0 : FAD_Loyal = 0 : DB_Amt = 0 : FAB = 0 : Loyal_Bonus = 0 : AD_DB = 0 : Rev_Unit_Price = 0
        Total_Mortality_charges = 0 : Maturity_Amt = 0 : FaceValue = 0 : TotBonusSA = 0 : Benefit_paypremium_fund = 0
        Dim Tax_Out As Double = 0
        Dim TotOutgoing, YearlySA, OtherRider, Interest_Prem, TerminalBonus, RiskPremium_Ad, LifestyleBenefit, AccBonus As Double
        TotOutgoing = 0 : Pol_Year = Nothing : YearlySA = 0 : Frequen = Nothing : OtherRider = 0 : Interest_Prem = 0 : RP = 0
        TerminalBonus = 0 : yearBonus = 0 : RiskPremium_Ad = 0 : LifestyleBenefit = 0 : AccBonus = 0
        Dim mode_freq As Integer
        Dim CoreTCoverAmount, CoreTCoverAmountN As Double
        Dim SVofprems, SVofspl, SVofsAV As Double
        Dim Tot_Rider, Premium_Post_Ad, FinalOut, TaxRate, RiskPremium_Post_Stamp, AD_Premium_Total As Double

        Dim CIR1, CIR2, CIR3, CIR4 As Double
        Dim CIRPremium() As Double = {0, 0, 0, 0, 0}
        CIR1 = 0 : CIR2 = 0 : CIR3 = 0 : CIR4 = 0
        Dim TR2, TR3, TR4, TR5, TR6 As Double
        Dim TerRidPremium() As Double = {0, 0, 0, 0, 0}
        TR6 = 0 : TR2 = 0 : TR3 = 0 : TR4 = 0 : TR5 = 0

        If CIRYes = "YES" Then
            ' When CIRYes is "YES", elements 1 to 4 of the returned array are used and element 0
            ' is ignored. Otherwise every CIR rate stays zero.
            CIRPremium = Common.CIRPremium(Plan, Term, PPT, Age, SA)
            CIR1 = CIRPremium(1)
            CIR2 = CIRPremium(2)
            CIR3 = CIRPremium(3)
            CIR4 = CIRPremium(4)
        End If

        If TRYes = "YES" Then
            ' Element 0 becomes OtherRider, which is added to the benefit figures. Elements 1 to 4
            ' are the per-installment rider rates that Comb1 to Comb4 pair up by mode.
            TerRidPremium = Common.TermRiderPremium(Plan, Term, PPT, Age, SA)
            TR1 = TerRidPremium(0)
            TR2 = TerRidPremium(1)
            TR3 = TerRidPremium(2)
            TR4 = TerRidPremium(3)
            TR5 = TerRidPremium(4)
        End If

        Dim Comb1, Comb2, Comb3, Comb4 As Double
        Comb1 = TR2 + CIR1
        Comb2 = TR3 + CIR2
        Comb3 = TR4 + CIR3
        Comb4 = TR5 + CIR4

        Dim TotTRPrem, LoyalAmount, LoyalAmt As Double
        TotTRPrem = 0
        ' Both amounts start at 200 per thousand of SA. LoyalAmt is replaced by Loyal only when
        ' LoyalChange is exactly "Yes".
        LoyalAmount = 200
        LoyalAmt = 200
        If LoyalChange.Equals("Yes") = True Then
            LoyalAmt = Loyal
        End If

        While Year_Cnt < Term

            FABend = "Y"
            Year_Cnt = Year_Cnt + 1
            Pol_Year = Convert.ToString(Age + Year_Cnt - 1)
            FlowDate = (((Convert.ToInt32(DOC.Substring(6, 4))) + Year_Cnt) - 1)

            YearlySA = SA
            Cash_Flow = 1
            Bonus1 = m.Bonus2013(PPT, Plan)
            If BonusChange.Equals("Yes") = True Then
                Bonus1 = Bonus
            End If

            If Year_Cnt <= PPT Then
                ReversionaryBonus = Math.Round(Bonus1 * (YearlySA) * Year_Cnt / 1000)
            Else
                ReversionaryBonus = Math.Round(Bonus1 * (YearlySA) * Year_Cnt / 1000)
            End If

            ' From year 15 on, TerminalBonus comes from m.Fab2007 on the truncated SA. It is not
            ' reset afterwards, so it carries into later years.
            If Year_Cnt >= 15 Then
                TerminalBonus = m.Fab2007(Fix(YearlySA), Year_Cnt)
            Else
                FAD_Loyal = 0
            End If

            If FABend.Equals("N") Then
                TerminalBonus = 0
            End If

            FAD_Loyal = TerminalBonus
            DB_Amt = Math.Round(YearlySA * TerminalBonus / 1000)
            FAB = 0
            Loyal_Bonus = 0
            OtherRider = TR1
            Interest_Prem = Tot_FAB

            Frequen = Mode : mode_freq = 0
            ' mode_freq is the number of installments a year, and TotTRPrem annualises the
            ' matching combined rider rate. For example, mode Q with Comb3 = 50 gives 200.
            If Frequen.Substring(0, 1).Equals("Y") OrElse Frequen.Substring(0, 1).Equals("S") Then
                mode_freq = 1
                TotTRPrem = Comb1
            ElseIf Frequen.Substring(0, 1).Equals("H") Then
                mode_freq = 2
                TotTRPrem = Comb2 * 2
            ElseIf Frequen.Substring(0, 1).Equals("Q") Then
                mode_freq = 4
                TotTRPrem = Comb3 * 4
            ElseIf (Frequen.Substring(0, 1).Equals("M")) Then
                mode_freq = 12
                TotTRPrem = Comb4 * 12
            ElseIf (Frequen.Substring(0, 1).Equals("E")) Then
                mode_freq = 12
                TotTRPrem = Comb4 * 12
            End If

            ' AD_DB is assigned after this line, so this step uses the value from the previous
            ' year, which is zero on the first pass.
            Tot_Rider = (AD_DB / 1000) / mode_freq

            ' The accident benefit DAB counts only up to attained age 70.
            If Convert.ToInt32(Pol_Year) <= 70 Then
                AD_DB = DAB
            Else
                AD_DB = 0
            End If

            AD_Premium_Total = Premium
            RiskPremium_Post_Stamp = 0
            BasicPrem_Post_AD = Premium
            Premium_Post_Ad = 0

            ' Above age 75 the premium is reduced by the rider share and annualised by mode_freq.
            ' Otherwise each mode code sets the annualised basic premium and splits the accident
            ' rate of DAB * 0.0005 across installments (DAB 200000 gives 100 a year, or 25 under
            ' Q). RiskPremium_Post_Stamp keeps the installment count, which is used as a
            ' multiplier further down.
            If Convert.ToInt32(Pol_Year) > 75 Then
                BasicPrem_Post_AD = BasicPrem_Post_AD - Tot_Rider
                Rev_Unit_Price = Math.Round(BasicPrem_Post_AD * mode_freq)
                Premium_Post_Ad = BasicPrem_Post_AD
            Else

                If Frequen.Substring(0, 1).Equals("Y") Then
                    Rev_Unit_Price = BasicPrem_Post_AD
                    RiskPremium_Ad = Math.Round(DAB * 0.0005)
                    RiskPremium_Ad = RiskPremium_Ad * 1
                    LifestyleBenefit = Math.Round(X.AD_DB_SA_845 * X.AD_DB_845)
                    Premium_Post_Ad = Premium
                    RiskPremium_Post_Stamp = 1
                ElseIf Frequen.Substring(0, 1).Equals("H") Then
                    Rev_Unit_Price = (BasicPrem_Post_AD * 2)
                    RiskPremium_Ad = Math.Round((DAB * 0.0005) / 2)
                    LifestyleBenefit = Math.Round((X.AD_DB_SA_845 * X.AD_DB_845) / 2)
                    Premium_Post_Ad = (Premium * 2)
                    RiskPremium_Post_Stamp = 2
                ElseIf Frequen.Substring(0, 1).Equals("Q") Then
                    Rev_Unit_Price = (BasicPrem_Post_AD * 4)
                    RiskPremium_Ad = Math.Round((DAB * 0.0005) / 4)
                    LifestyleBenefit = Math.Round((X.AD_DB_SA_845 * X.AD_DB_845) / 4)
                    Premium_Post_Ad = (Premium * 4)
                    RiskPremium_Post_Stamp = 4
                ElseIf Frequen.Substring(0, 1).Equals("M") Then
                    Rev_Unit_Price = (BasicPrem_Post_AD * 12)
                    RiskPremium_Ad = Math.Round((DAB * 0.0005) / 12)
                    LifestyleBenefit = Math.Round((X.AD_DB_SA_845 * X.AD_DB_845) / 12)
                    Premium_Post_Ad = (Premium * 12)
                    RiskPremium_Post_Stamp = 12
                ElseIf Frequen.Substring(0, 1).Equals("E") Then
                    Rev_Unit_Price = (BasicPrem_Post_AD * 12)
                    RiskPremium_Ad = Math.Round((DAB * 0.0005) / 12)
                    LifestyleBenefit = Math.Round((X.AD_DB_SA_845 * X.AD_DB_845) / 12)
                    Premium_Post_Ad = (Premium * 12)
                    RiskPremium_Post_Stamp = 12
                End If
            End If

            ' The three table lookups return percentages for this year and term. Two of them drive
            ' the surrender value below.
            SVofprems = GSVofPrms847(Year_Cnt, Term)
            SVofspl = GSVofSpecial847(Year_Cnt, Term)
            SVofsAV = GSVofSSV847(Year_Cnt, Term)

            ' The accumulated bonus builds at 50 per thousand for each of the first five years and
            ' 55 per thousand after that. For SA 100000 in year 7 this is 25000 + 11000 = 36000.
            If Year_Cnt <= 5 Then
                AccBonus = (YearlySA / 1000 * 50 * Year_Cnt)
            Else
                AccBonus = (YearlySA / 1000 * 50 * 5) + (YearlySA / 1000 * 55 * (Year_Cnt - 5))
            End If

            ' This line must run before Rev_Unit_Price is rebuilt below, because it uses the
            ' annualised basic premium from the mode branch, multiplied by the years paid and the
            ' premium percentage.
            CoreTCoverAmount = Math.Round(((Rev_Unit_Price * Year_Cnt) * SVofprems / 100))
            CoreTCoverAmountN = Math.Round((AccBonus * SVofspl / 100))

            Total_Mortality_charges = CoreTCoverAmount + CoreTCoverAmountN
            If Year_Cnt < 4 Then Total_Mortality_charges = 0

            Maturity_Amt = Total_Mortality_charges * 0.9

            ' The surrender value is 90% of the total, rounded down to a multiple of 250. For
            ' example, 12345 * 0.9 = 11110.5, and subtracting 110.5 leaves 11000. Years 1 to 3 are
            ' forced to zero.
            Maturity_Amt = Maturity_Amt - (Maturity_Amt Mod 250)
            If Year_Cnt <= 3 Then
                Total_Mortality_charges = 0
                Maturity_Amt = 0
            End If

            ' Loyalty starts in year 5, at SA/1000 * LoyalAmt. For example, 100000 with a rate of
            ' 200 gives 20000.
            If Year_Cnt <= 4 Then
                LoyalAmount = 0
            Else
                LoyalAmount = Math.Round((YearlySA / 1000) * LoyalAmt)
            End If

            ' The benefit is 125% of SA plus loyalty, the term-rider element and the accumulated
            ' bonus. Below attained age 18 the accident benefit is left out.
            TotBonusSA = (YearlySA * 1.25) + LoyalAmount + OtherRider + AccBonus
            Benefit_paypremium_fund = AD_DB + TotBonusSA

            If Convert.ToInt32(Pol_Year) < 18 Then Benefit_paypremium_fund = TotBonusSA

            If DABYesNo.Equals("No") Then RiskPremium_Ad = 0

            ' The shown premium is rebuilt from the base premium plus the accident, rider and
            ' lifestyle loadings. It is taxed with the first-year or later-year factor and
            ' multiplied by the installment count.
            Rev_Unit_Price = AD_Premium_Total + RiskPremium_Ad + TotTRPrem + LifestyleBenefit

            If Year_Cnt > 1 Then
                If Rev_Unit_Price > 0 Then
                    Rev_Unit_Price = (Math.Round(Rev_Unit_Price * Common.RestYear_Tax)) * RiskPremium_Post_Stamp
                End If
            Else
                If Rev_Unit_Price > 0 Then
                    Rev_Unit_Price = (Math.Round(Rev_Unit_Price * Common.FirstYear_Tax)) * RiskPremium_Post_Stamp
                End If
            End If

            TaxRate = TAX
            FinalOut = 0

            Dim YYY As Integer = 0
            Dim XXX As Double = 0

            ' Survival payouts fall in two fixed years for each term: 45%, 40%, 35% or 30% of SA
            ' for terms 20, 18, 16 and 14. For example, term 20 with SA 100000 pays 45000 in years
            ' 17 and 19, and any other term pays nothing.
            If Term = 20 Then
                If Year_Cnt = 17 Or Year_Cnt = 19 Then
                    YYY = Math.Round(YearlySA * 45 / 100)
                End If
            ElseIf Term = 18 Then
                If Year_Cnt = 15 Or Year_Cnt = 17 Then
                    YYY = Math.Round(YearlySA * 40 / 100)
                End If
            ElseIf Term = 16 Then
                If Year_Cnt = 13 Or Year_Cnt = 15 Then
                    YYY = Math.Round(YearlySA * 35 / 100)
                End If
            ElseIf Term = 14 Then
                If Year_Cnt = 11 Or Year_Cnt = 13 Then
                    YYY = Math.Round(YearlySA * 30 / 100)
                End If
            End If

            ' YYY is zero outside the two payout years, so XXX is nonzero only in those years. It
            ' equals one payout in the first year and two in the second (45000 and then 90000 in
            ' the example), and it is deducted from both surrender figures.
            If Term = 20 Then
                If Year_Cnt >= 17 Then
                    XXX = YYY
                End If
                If Year_Cnt >= 19 Then
                    XXX = YYY * 2
                End If
            ElseIf Term = 18 Then
                If Year_Cnt >= 15 Then
                    XXX = YYY
                End If
                If Year_Cnt >= 17 Then
                    XXX = YYY * 2
                End If
            ElseIf Term = 16 Then
                If Year_Cnt >= 13 Then
                    XXX = YYY
                End If
                If Year_Cnt >= 15 Then
                    XXX = YYY * 2
                End If
            ElseIf Term = 14 Then
                If Year_Cnt >= 11 Then
                    XXX = YYY
                End If
                If Year_Cnt >= 13 Then
                    XXX = YYY * 2
                End If
            End If

            Total_Mortality_charges = Total_Mortality_charges - XXX
            Maturity_Amt = Maturity_Amt - XXX
            ' No premium is shown after the paying term.
            If Year_Cnt > PPT Then Rev_Unit_Price = 0

            TotBonusSA = TotBonusSA + OtherRider
            Benefit_paypremium_fund = Benefit_paypremium_fund + OtherRider
            ' Tax is charged only on the first 100000 of premium. For example, premium 150000 at
            ' TAX 30 gives a tax of 30000 and an outgoing of 120000.
            FinalOut = If(Rev_Unit_Price <= 100000, Rev_Unit_Price, 100000)
            Tax_Out = Math.Round(FinalOut * TaxRate / 100)
            TotOutgoing = Rev_Unit_Price - Tax_Out

            DGV.Rows.Add(FlowDate, Convert.ToInt32(Pol_Year), Math.Round(CInt(Fix(TotBonusSA))), Math.Round(CInt(Fix(Benefit_paypremium_fund))), Math.Round(CInt(Fix(Rev_Unit_Price))), Math.Round(CInt(Fix(Tax_Out))), Math.Round(CInt(Fix(TotOutgoing))), Math.Round(CInt(Fix(Total_Mortality_charges))), Math.Round(CInt(Fix(Maturity_Amt))), Math.Round(YYY))
        End While

        Pol_Year = Convert.ToString(Convert.ToInt32(Pol_Year) + 1)
        FlowDate = FlowDate + 1

        ' Loyalty is computed here, before YearlySA is reduced below, so it stays based on the
        ' full SA.
        LoyalAmount = Math.Round((YearlySA / 1000) * LoyalAmt)

        ' AccBonus must be computed before YearlySA is cut, because it uses the full SA over all
        ' Term years. For term 20 with SA 100000 this gives 25000 + 82500 = 107500, with YearlySA
        ' falling to 10000 and the face value to 137500 once loyalty of 20000 is added. Other
        ' terms keep the last loop values.
        If Term = 20 Then
            AccBonus = (YearlySA / 1000 * 50 * 5) + (YearlySA / 1000 * 55 * 15)
            YearlySA = Math.Round(YearlySA * 10 / 100)
        End If
        If Term = 18 Then
            AccBonus = (YearlySA / 1000 * 50 * 5) + (YearlySA / 1000 * 55 * 13)
            YearlySA = Math.Round(YearlySA * 20 / 100)
        End If
        If Term = 16 Then
            AccBonus = (YearlySA / 1000 * 50 * 5) + (YearlySA / 1000 * 55 * 11)
            YearlySA = Math.Round(YearlySA * 30 / 100)
        End If
        If Term = 14 Then
            AccBonus = (YearlySA / 1000 * 50 * 5) + (YearlySA / 1000 * 55 * 9)
            YearlySA = Math.Round(YearlySA * 40 / 100)
        End If

        FaceValue = YearlySA + LoyalAmount + AccBonus

        DGV.Rows.Add(FlowDate, Convert.ToInt32(Pol_Year), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(FaceValue))))

    End Sub

#End Region

#Region "GSF_ENDOW853"

    ''' <summary>
    ''' One first-year premium from ABC_Call.CTP is chosen by mode and sets the protection amount.
    ''' PremiumFigures.AnnualisedPremium supplies the premium shown each year, and surrender figures
    ''' come from Bonusrate2013.SVof827. The closing row is SA plus the full loyalty amount.
    ''' </summary>
    Public Shared Sub GSF_ENDOW853(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, _
                                    ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, _
                                    ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, _
                                    ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView, ByVal Loyal As Double, _
                                    ByVal LoyalChange As String)
        Dim Bonus_Rate_Per_1000_PPT As Double = 0
        Dim TR1, Tot_FAB As Double : TR1 = 0 : Tot_FAB = 0
        Dim Year_Cnt As Integer
        Dim FABend As String : Year_Cnt = 0 : FABend = Nothing
        Dim FlowDate As Integer = 0
        Dim Cash_Flow, Fin_N_Mat_Pen_Amt, Maturity_Amt, DB_Amt, Loyal_Bonus, LoyalBonusAccu, Yearly_Premium, total_Premium, Rev_Unit_Price, Interest_Prem, FAD, AD_DB, TTD_SA As Double
        Dim MultipleSA, lCRate, YrLoyalBonusAmt1, Alpha, AnnyP, YearlyOtherRider, ExpiringBonusCost, FaceValue, Beta, TotLifeProtRider As Double
        MultipleSA = 0 : Cash_Flow = 0 : Fin_N_Mat_Pen_Amt = 0 : Maturity_Amt = 0 : DB_Amt = 0 : lCRate = 0 : YrLoyalBonusAmt1 = 0 : Alpha = 0 : AnnyP = 0
        YearlyOtherRider = 0 : ExpiringBonusCost = 0 : FaceValue = 0 : Beta = 0 : TotLifeProtRider = 0
        Dim Tax_Out As Double = 0
        Dim TotOutgoing, YearlySA As Double
        Dim Pol_Year, Frequen As String
        TotOutgoing = 0 : Pol_Year = Nothing : YearlySA = 0 : Frequen = Nothing
        Loyal_Bonus = 0 : LoyalBonusAccu = 0 : Yearly_Premium = 0 : total_Premium = 0 : Rev_Unit_Price = 0 : Interest_Prem = 0 : FAD = 0 : AD_DB = 0 : TTD_SA = 0
        Dim FinalOut, TaxRate As Double

        Dim CIR1, CIR2, CIR3, CIR4 As Double
        Dim CIRPremium() As Double = {0, 0, 0, 0, 0}
        CIR1 = 0 : CIR2 = 0 : CIR3 = 0 : CIR4 = 0
        Dim TR2, TR3, TR4, TR5, TR6 As Double
        Dim TerRidPremium() As Double = {0, 0, 0, 0, 0}
        TR6 = 0 : TR2 = 0 : TR3 = 0 : TR4 = 0 : TR5 = 0

        Dim Comb1, Comb2, Comb3, Comb4 As Double
        Comb1 = TR2 + CIR1
        Comb2 = TR3 + CIR2
        Comb3 = TR4 + CIR3
        Comb4 = TR5 + CIR4

        Dim TotTRPrem, LoyalAmount, LoyalAmt As Double
        TotTRPrem = 0
        LoyalAmount = 200
        LoyalAmt = 200

        If LoyalChange.Equals("Yes") = True Then
            LoyalAmt = Loyal
        End If

        Dim f() As Double
        ' The six returned values are indexed by mode code in the order Y, H, Q, M, E, S. A Mode
        ' starting with any other letter leaves AnnyualisedCTP at 0.
        f = ABC_Call.CTP(853, Term, PPT, Age, SA, 0)
        Dim FirstYrCTPA As Double = f(0)
        Dim FirstYrCTPH As Double = f(1)
        Dim FirstYrCTPQ As Double = f(2)
        Dim FirstYrCTPM As Double = f(3)
        Dim FirstYrCTPE As Double = f(4)
        Dim FirstYrCTPS As Double = f(5)

        Dim AnnyualisedCTP As Double
        AnnyualisedCTP = 0

        Dim ModeCode As String = Mode.Substring(0, 1)
        If ModeCode.Equals("Y") Then AnnyualisedCTP = FirstYrCTPA
        If ModeCode.Equals("H") Then AnnyualisedCTP = FirstYrCTPH
        If ModeCode.Equals("Q") Then AnnyualisedCTP = FirstYrCTPQ
        If ModeCode.Equals("M") Then AnnyualisedCTP = FirstYrCTPM
        If ModeCode.Equals("E") Then AnnyualisedCTP = FirstYrCTPE
        If ModeCode.Equals("S") Then AnnyualisedCTP = FirstYrCTPS

        While Year_Cnt < Term

            FABend = "Y"
            Year_Cnt = Year_Cnt + 1
            Pol_Year = Convert.ToString(Age + Year_Cnt - 1)
            FlowDate = (((Convert.ToInt32(DOC.Substring(6, 4))) + Year_Cnt) - 1)

            YearlySA = SA
            MultipleSA = 1

            ' The loyalty rate depends only on Term (70 for term 10 up to 225 for term 18). Other
            ' terms leave lCRate unchanged. Loyal replaces it only when LoyalChange is exactly
            ' "YES".
            If Term = 10 Then lCRate = 70
            If Term = 11 Then lCRate = 85
            If Term = 12 Then lCRate = 100
            If Term = 13 Then lCRate = 115
            If Term = 14 Then lCRate = 135
            If Term = 15 Then lCRate = 155
            If Term = 16 Then lCRate = 175
            If Term = 17 Then lCRate = 200
            If Term = 18 Then lCRate = 225

            If LoyalChange.Equals("YES") Then lCRate = Loyal

            ' With SA 200000 and term 15, the amount is 200 * 155 = 31000. Before year 5 it is
            ' shown as zero.
            YrLoyalBonusAmt1 = Math.Round((YearlySA / 1000) * lCRate)

            If Year_Cnt < 5 Then YrLoyalBonusAmt1 = 0

            'Get an annualised premium to be used for the rate..
            Dim AnnyPrem() As Double = PremiumFigures.AnnualisedPremium(Mode, Plan, Term, PPT, Year_Cnt)
            ' Element 0 is the premium shown in year 1 and element 1 the premium shown in later
            ' years. Element 2 drives the single-pay surrender figure, and element 3 drives the
            ' regular-pay one.
            Dim ModeFreq As Double = AnnyPrem(0)
            Dim AnnyRate As Double = AnnyPrem(1)
            Dim AnnyPremium As Double = AnnyPrem(2)
            Dim AnnRateText As Double = AnnyPrem(3)

            ' MultipleSA is reset to 1 at the top of each year, so years past 20 fall back to 1
            ' times SA.
            If Year_Cnt <= 5 Then MultipleSA = 1
            If Year_Cnt >= 6 AndAlso Year_Cnt <= 10 Then MultipleSA = 1.25
            If Year_Cnt >= 11 AndAlso Year_Cnt <= 15 Then MultipleSA = 1.5
            If Year_Cnt >= 16 AndAlso Year_Cnt <= 20 Then MultipleSA = 2

            Beta = YearlySA * MultipleSA
            TotLifeProtRider = Alpha + Beta

            If Convert.ToInt32(Pol_Year) < 18 Then TotLifeProtRider = Beta

            'Grab the annualised premium
            If Year_Cnt > 1 Then
                AnnyP = AnnyRate
            Else
                AnnyP = ModeFreq
            End If

            ' For single pay the protection is 10 times the chosen CTP plus loyalty and
            ' PremiumFigures.AD_SA. The surrender value is 70% of AnnyPremium in year 1 and 90%
            ' afterwards, with the last value at 80% of that. For example, 50000 gives 35000 and
            ' 28000.
            If PPT = 1 Then

                Beta = Math.Round(10 * AnnyualisedCTP) + YrLoyalBonusAmt1
                TotLifeProtRider = Math.Round(Beta + PremiumFigures.AD_SA)

                If Year_Cnt = 1 Then
                    YearlyOtherRider = Math.Round((0.7 * AnnyPremium))
                    ExpiringBonusCost = Math.Round((0.8 * YearlyOtherRider))
                Else
                    YearlyOtherRider = Math.Round((0.9 * AnnyPremium))
                    ExpiringBonusCost = Math.Round((0.8 * YearlyOtherRider))
                End If

            Else

                ' Options 1 and 2 use 10 times and 7 times the CTP, never less than SA. Any other
                ' option keeps SA * MultipleSA.
                If X.TP_Option = 1 Then
                    Beta = Math.Round(10 * AnnyualisedCTP) + YrLoyalBonusAmt1
                    If Beta < SA Then Beta = SA
                    TotLifeProtRider = Math.Round(Beta + PremiumFigures.AD_SA)
                End If

                If X.TP_Option = 2 Then
                    Beta = Math.Round(7 * AnnyualisedCTP) + YrLoyalBonusAmt1
                    If Beta < SA Then Beta = SA
                    TotLifeProtRider = Math.Round(Beta + PremiumFigures.AD_SA)
                End If

                ' There is no surrender value in years 1 and 2. After that the table percentage is
                ' applied to AnnRateText times the years paid, capped at 5, so year 7 uses 5 times
                ' the rate.
                Select Case Year_Cnt
                    Case 1, 2

                        YearlyOtherRider = 0
                        ExpiringBonusCost = Math.Round((0.8 * YearlyOtherRider))
                    Case Else

                        Dim TilYearBonus As Double

                        If Year_Cnt > 5 Then
                            TilYearBonus = 5
                        Else
                            TilYearBonus = Year_Cnt
                        End If

                        YearlyOtherRider = Math.Round(Bonusrate2013.SVof827(Year_Cnt, Term) * (AnnRateText * TilYearBonus) / 100)
                        ExpiringBonusCost = Math.Round((0.8 * YearlyOtherRider))

                End Select

            End If

            If Convert.ToInt32(Pol_Year) < 18 Then
                TotLifeProtRider = Beta
            End If

            TaxRate = TAX
            FinalOut = 0
            ' The tax here applies to the whole premium, without the 100000 cap used in
            ' GSF_ENDOW847.
            FinalOut = AnnyP
            Tax_Out = Math.Round((FinalOut * TaxRate / 100))
            TotOutgoing = AnnyP - Tax_Out

            DGV.Rows.Add(FlowDate, Convert.ToInt32(Pol_Year), Math.Round(CInt(Fix(Beta))), Math.Round(CInt(Fix(TotLifeProtRider))), Math.Round(CInt(Fix(AnnyP))), Math.Round(CInt(Fix(Tax_Out))), Math.Round(CInt(Fix(TotOutgoing))), Math.Round(CInt(Fix(YearlyOtherRider))), Math.Round(CInt(Fix(ExpiringBonusCost))), Math.Round(0))

        End While

        Pol_Year = Convert.ToString(Convert.ToInt32(Pol_Year) + 1)
        FlowDate = FlowDate + 1

        If Term = 10 Then lCRate = 70
        If Term = 11 Then lCRate = 85
        If Term = 12 Then lCRate = 100
        If Term = 13 Then lCRate = 115
        If Term = 14 Then lCRate = 135
        If Term = 15 Then lCRate = 155
        If Term = 16 Then lCRate = 175
        If Term = 17 Then lCRate = 200
        If Term = 18 Then lCRate = 225
        If LoyalChange.Equals("YES") Then lCRate = Loyal
        ' The closing loyalty amount has no year-5 condition, so the face value always includes
        ' SA/1000 * lCRate.
        YrLoyalBonusAmt1 = Math.Round((YearlySA / 1000) * lCRate)

        FaceValue = YearlySA + YrLoyalBonusAmt1

        DGV.Rows.Add(FlowDate, Convert.ToInt32(Pol_Year), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(0), Math.Round(CInt(Fix(FaceValue))))

    End Sub

#End Region

End Class
