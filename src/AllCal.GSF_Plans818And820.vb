' Builds year-by-year benefit illustration tables for two plans and appends the rows to Windows
' Forms grids. GSF_SGL818 works out, for each policy year, the death benefit, the premium payable
' with its tax, and the surrender value. After the last year it adds either settlement-option rows
' or one maturity row, followed by pension rows in DGVPEN up to age 100. GSF_MB820 follows the
' same per-year pattern with money-back deductions, a loan value and GetRate lookups, then ends
' with one closing row or a pension conversion through PensionFlow2. Both read DOC characters 6–9
' as the start year, so DOC needs at least ten characters, and both use the Common factors and m
' rate helpers.
Partial Public Class AllCal


#Region "GLOBAL SURRENDER FLAG"

    ''' <summary>
    ''' Writes one DGV row per policy year, then closing rows whose kind depends on SO and on the
    ''' size of the maturity remainder. The first letter of Mode selects the frequency: Y, S, H, Q,
    ''' M or E. Any other letter matches no branch, so the frequency-dependent values keep whatever
    ''' they held before.
    ''' </summary>
    Public Shared Sub GSF_SGL818(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal PenType As Integer, ByVal PenMode As String, ByVal atMatReturn As Integer, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As System.Windows.Forms.DataGridView, ByRef DGVPEN As System.Windows.Forms.DataGridView)
        Dim CIRPrem(), TRIDPrem(), SettlementOptionData(), LastVal() As Double
        Dim CIRPremYR, CirPremHY, CirPremQT, CirPremMT, TotCirPrem As Double
        Dim TRIdPremSA, TRIdPremYR, TRIdPremHY, TRIdPremQT, TRIdPremMT As Double
        Dim TotBaseCIRPremYR, TotBaseCIRPremHY, TotBaseCIRPremQT, TotBaseCIRPremMT As Double
        Dim PolYear, DabVal, PremCounter, OptionNo As Integer
        Dim InForce, GivenDate, PremFreq, Str As String
        Dim SumAssured, PremDed, bonusRate, DED_BonusVal, bonus_val, ExpenseAlllocationRate, ExpenseAlllocation, GSV_FormulaValue As Double
        Dim GSV_Formula, LoyaltyAdditionBon, LoyaltyAdditionRate, LoyaltyAddition, temp_deathSet1, PremPRM As Double
        Dim Taxyaer, Dabpayment, ActualAnnualPremium, PaymentYearSurrValuePrem, ATDDeath, PremWithoutTax, DabRider, PaymentYearSurrValue As Double
        Dim PensionUpto2006, SVEND, TotalMaturity, SVFactor, GSV, GSVPremRate, GSVBonusRate, AccruedFab, FabSurr, SVendEND As Double
        Dim TotBasProPremPaid, DATE_DAY, Surr_Total, TaxRate, PaymentyearBonus, Taxamount, Taxrebate As Double
        Dim SettlementGSVRate, SettlementPayRate, SOBonus, SettlementGSV, SettlementAmount As Double
        Dim Sure, MatBonus, REturnValue As Double
        Dim PenYearly, PenHalfYearly, PenQuarterly, PenMonthly, PenAnnual, PurchasePrice, DeathBenefit As Double
        Dim X1, X2, X3, X4, X5, X6, X7, X8 As Double

        PremWithoutTax = 0
        TRIdPremSA = 0
        GSV_Formula = 0
        PolYear = 0
        InForce = Nothing
        DabVal = 0
        PremDed = 0
        bonusRate = 0
        bonus_val = 0
        ExpenseAlllocation = 0
        GSV_FormulaValue = 0
        LoyaltyAdditionBon = 0
        LoyaltyAdditionRate = 0
        Dabpayment = 0
        PaymentYearSurrValue = 0
        GSV = 0
        TotBasProPremPaid = 0
        TotalMaturity = 0
        DATE_DAY = 0
        Surr_Total = 0
        Taxamount = 0
        Taxrebate = 0
        GivenDate = Nothing
        SumAssured = 0
        PremFreq = Nothing
        LoyaltyAddition = 0
        temp_deathSet1 = 0
        SVFactor = 0
        ExpenseAlllocationRate = 0
        SVendEND = 0
        DabRider = 0
        Str = System.Convert.ToString(0)
        ' The zero arrays keep every rider premium at 0 when a rider is not chosen. For the term
        ' rider, index 0 is its sum assured; for both riders, indexes 1–4 are the yearly,
        ' half-yearly, quarterly and monthly premiums.
        CIRPrem = New Double() {0, 0, 0, 0, 0}
        CIRPremYR = 0
        CirPremHY = 0
        CirPremQT = 0
        CirPremMT = 0
        TRIDPrem = New Double() {0, 0, 0, 0, 0}
        TotCirPrem = 0
        TRIdPremYR = 0
        TRIdPremHY = 0
        TRIdPremQT = 0
        TRIdPremMT = 0
        ' Only the exact upper-case text "YES" adds the rider.
        If CIRYes = "YES" Then
            CIRPrem = Common.CIRPremium(Plan, Term, PPT, Age, SA)
            CIRPremYR = CIRPrem(1)
            CirPremHY = CIRPrem(2)
            CirPremQT = CIRPrem(3)
            CirPremMT = CIRPrem(4)
        End If
        If TRYes = "YES" Then
            TRIDPrem = Common.TermRiderPremium(Plan, Term, PPT, Age, SA)
            TRIdPremSA = TRIDPrem(0)
            TRIdPremYR = TRIDPrem(1)
            TRIdPremHY = TRIDPrem(2)
            TRIdPremQT = TRIDPrem(3)
            TRIdPremMT = TRIDPrem(4)
        End If
        ' These combined rider premiums for each frequency are annualised into PremPRM inside the
        ' loop.
        TotBaseCIRPremYR = TRIdPremYR + CIRPremYR
        TotBaseCIRPremHY = TRIdPremHY + CirPremHY
        TotBaseCIRPremQT = TRIdPremQT + CirPremQT
        TotBaseCIRPremMT = TRIdPremMT + CirPremMT
        PremPRM = 0
        ' Runs once for each PolYear from 1 to Term. After the loop, GivenDate, DabVal, bonusRate
        ' and GSV_FormulaValue hold the final year's values, and the closing rows depend on them.
        While PolYear < Term

            InForce = "Y"
            PolYear = PolYear + 1
            ' Gives the age at the start of the policy year as text, e.g. Age 30 in PolYear 3
            ' gives "32".
            GivenDate = System.Convert.ToString(Age + PolYear - 1)
            ' Takes four characters from index 6 as the start year, e.g. "15/04/2020" gives 2020
            ' for year 1 and 2021 for year 2.
            DabVal = System.Convert.ToInt32(DOC.Substring(6, 4)) + PolYear - 1
            SumAssured = SA
            PremDed = 1
            bonusRate = 50

            DED_BonusVal = 0
            bonusRate = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                bonusRate = Bonus
            End If
            ' In years 1–5 the amount is 50 per thousand for each year: SA 100000 in year 3 gives
            ' 15000. Later years apply bonusRate to all years and add one 50-per-thousand amount:
            ' rate 40 in year 8 gives 32000 + 5000 = 37000.
            If PolYear <= 5 Then
                DED_BonusVal = System.Math.Round((50 * SumAssured / 1000) * PolYear)
            Else
                DED_BonusVal = System.Math.Round((bonusRate * SA * PolYear / 1000) + (50 * SumAssured / 1000))
            End If
            bonus_val = System.Math.Round(DED_BonusVal)
            ' The rate comes from m.Fab2007 only from year 15 onward. Before that it keeps its
            ' initial 0, so GSV_FormulaValue is also 0.
            If PolYear >= 15 Then
                ExpenseAlllocationRate = m.Fab2007(CInt(Fix(SumAssured)), PolYear)
            Else
                ExpenseAlllocation = 0
            End If
            If InForce.Equals("N") Then
                ExpenseAlllocationRate = 0
            End If
            ExpenseAlllocation = ExpenseAlllocationRate
            GSV_FormulaValue = System.Math.Round(SumAssured * ExpenseAlllocationRate / 1000)
            LoyaltyAdditionBon = 0
            LoyaltyAdditionRate = 0
            ' The term rider's sum assured is carried into the death benefit at DATE_DAY. It is 0
            ' when the term rider is not chosen.
            LoyaltyAddition = TRIdPremSA
            temp_deathSet1 = GSV_Formula
            PremFreq = Mode
            PremCounter = 0
            ' Y and S both count as one payment a year. For each mode, PremPRM is the rider
            ' premium for a full year, e.g. a quarterly rider premium of 300 gives 1200.
            If PremFreq.Substring(0, 1).Equals("Y") Or PremFreq.Substring(0, 1).Equals("S") Then
                PremCounter = 1
                PremPRM = TotBaseCIRPremYR

            ElseIf PremFreq.Substring(0, 1).Equals("H") Then
                PremCounter = 2
                PremPRM = (TotBaseCIRPremHY * 2)
            ElseIf PremFreq.Substring(0, 1).Equals("Q") Then
                PremCounter = 4
                PremPRM = (TotBaseCIRPremQT * 4)

            ElseIf PremFreq.Substring(0, 1).Equals("M") Then
                PremCounter = 12
                PremPRM = (TotBaseCIRPremMT * 12)
            ElseIf PremFreq.Substring(0, 1).Equals("E") Then
                PremCounter = 12
                PremPRM = (TotBaseCIRPremMT * 12)

            End If

            Taxyaer = 0
            Dabpayment = DAB
            ActualAnnualPremium = 0
            PaymentYearSurrValuePrem = Premium
            ATDDeath = 0
            PremWithoutTax = Premium
            If Not PremFreq.Substring(0, 1).Equals("S") Then

                '2ND PAYMENT ONWARDS WITHOUT DAAMLMT
                If System.Convert.ToInt32(GivenDate) > 70 Then
                    PremWithoutTax = PremWithoutTax - PremCounter
                    PaymentYearSurrValue = System.Math.Round(PremWithoutTax * PremCounter)
                ElseIf PremFreq.Substring(0, 1).Equals("Y") Then
                    PaymentYearSurrValue = PremWithoutTax
                    ' Gives the DAB charge for one installment, e.g. DAB 100000 gives 100 yearly,
                    ' 50 half-yearly, 25 quarterly or round(8.33) = 8 monthly.
                    DabRider = System.Math.Round((DAB * 0.001))
                    ActualAnnualPremium = Premium
                    ATDDeath = (1)
                ElseIf PremFreq.Substring(0, 1).Equals("H") Then
                    PaymentYearSurrValue = PremWithoutTax * 2
                    DabRider = System.Math.Round((DAB * 0.001) / 2)
                    ActualAnnualPremium = Premium * 2
                    ATDDeath = 2
                ElseIf PremFreq.Substring(0, 1).Equals("Q") Then
                    PaymentYearSurrValue = PremWithoutTax * 4
                    DabRider = System.Math.Round((DAB * 0.001) / 4)
                    ActualAnnualPremium = Premium * 4
                    ATDDeath = 4
                ElseIf PremFreq.Substring(0, 1).Equals("M") Then
                    PaymentYearSurrValue = PremWithoutTax * 12
                    DabRider = System.Math.Round((DAB * 0.001) / 12)
                    ActualAnnualPremium = Premium * 12
                    ATDDeath = 12
                ElseIf PremFreq.Substring(0, 1).Equals("E") Then
                    PaymentYearSurrValue = PremWithoutTax * 12
                    DabRider = System.Math.Round((DAB * 0.001) / 12)
                    ActualAnnualPremium = Premium * 12
                    ATDDeath = 12

                End If
                Str = System.Convert.ToString(PaymentYearSurrValue)
            Else
                ' For a single premium the annual premium is simply Premium. ATDDeath stays 0, but
                ' that value is only used on the non-single path.
                PremWithoutTax = PremWithoutTax * 1
                ActualAnnualPremium = Premium * 1
                PaymentYearSurrValue = PremWithoutTax
            End If
            PensionUpto2006 = 0
            SVEND = 0
            If Not PremFreq.Substring(0, 1).Equals("S") Then
                PensionUpto2006 = ((PolYear - 1) / Term) * SumAssured
                PensionUpto2006 = PensionUpto2006 + (bonusRate * SumAssured * (PolYear - 1) / 1000)
                TotalMaturity = PensionUpto2006
                ' The factor is looked up for the completed years (PolYear − 1). GSV is forced to
                ' 0 in the first two years.
                SVFactor = FindSVFactorEND(PolYear - 1, Term)
                GSV = System.Math.Round(PolYear * SVFactor / 100)
                If PolYear < 3 Then
                    GSV = 0
                End If
                GSVPremRate = GetSVofPremiums818(PolYear, Term)
                GSVBonusRate = GetSVofBonus818(PolYear, Term)
                ' Example: annual premium 10000, year 5, premium rate 50 and bonus rate 20 on a
                ' bonus of 25000 give 25000 + 5000 = 30000.
                SVEND = System.Math.Round((ActualAnnualPremium * PolYear * GSVPremRate / 100) + (bonus_val * GSVBonusRate / 100))
                ' Terms under 10 suppress this value in years 1–2; longer terms suppress it in
                ' years 1–3.
                If Term < 10 Then
                    If PolYear < 3 Then
                        SVEND = 0
                    End If
                Else
                    If PolYear < 4 Then
                        SVEND = 0
                    End If
                End If

            Else
                ' On the single-premium path this value is 70% of the premium in every year (both
                ' branches assign the same amount), plus a surrendered share of the accrued
                ' amount.
                PensionUpto2006 = SumAssured
                PensionUpto2006 = PensionUpto2006 + (bonusRate * SumAssured * (PolYear - 1) / 1000)
                TotalMaturity = PolYear
                SVFactor = FindSVFactorEND(PolYear - 1, Term)
                GSV = System.Math.Round(PolYear * SVFactor / 100)
                If PolYear < 3 Then
                    GSV = 0
                End If
                If PolYear >= 4 Then
                    SVEND = ActualAnnualPremium * 0.7
                Else
                    SVEND = ActualAnnualPremium * 0.7
                End If
                ' The accrued amount is 50 per thousand for each completed year, e.g. SA 100000 in
                ' year 4 gives 15000, and a factor of 30 makes FabSurr 4500.
                AccruedFab = 50 * SumAssured * (PolYear - 1) / 1000
                SVFactor = FindSVFactorEND(PolYear - 1, Term)
                FabSurr = AccruedFab * SVFactor / 100
                SVEND = System.Math.Round(SVEND + FabSurr)
            End If
            ' The surrender value shown is the larger of the factor-based GSV and SVEND.
            If SVEND > GSV Then
                GSV = SVEND
            End If
            SVendEND = GSV
            TotBasProPremPaid = 0
            ' The death benefit is the sum assured plus the term rider's sum assured, the bonus
            ' and the FAB amount. Surr_Total adds the DAB amount except when the age is below 18.
            DATE_DAY = SumAssured * PremDed + LoyaltyAddition + bonus_val + GSV_FormulaValue
            Surr_Total = Dabpayment + DATE_DAY

            If System.Convert.ToInt32(GivenDate) < 18 Then
                Surr_Total = DATE_DAY
            End If

            TaxRate = TAX
            PaymentyearBonus = 0
            If DABYesNo.Equals("No") Then
                DabRider = 0
            End If
            ' A single premium carries no tax rate, and its payment appears only in year 1, scaled
            ' by Common.FirstYear_Tax.
            If PremFreq.Substring(0, 1).Equals("S") Then

                TaxRate = 0
                If PolYear > 1 Then
                    PaymentYearSurrValue = 0
                Else
                    PaymentYearSurrValue = System.Math.Round(PaymentYearSurrValue * Common.FirstYear_Tax)
                End If
            Else
                ' PaymentYearSurrValuePrem was reset to Premium at the top of this pass, so the
                ' DAB charge and the annual rider premium are added to one installment per year,
                ' not cumulatively. The value set on the next line is then replaced.
                PaymentYearSurrValuePrem = PaymentYearSurrValuePrem + DabRider + PremPRM
                PaymentYearSurrValue = PaymentYearSurrValuePrem + DabRider + PremPRM
                If PolYear > 1 Then
                    ' The installment including riders is scaled by the first-year or later-year
                    ' factor, rounded, then multiplied by the installments per year held in
                    ' ATDDeath.
                    PaymentYearSurrValue = (System.Math.Round(PaymentYearSurrValuePrem * Common.RestYear_Tax)) * ATDDeath
                Else
                    PaymentYearSurrValue = (System.Math.Round(PaymentYearSurrValuePrem * Common.FirstYear_Tax)) * ATDDeath
                End If
            End If

            ' Tax is charged on at most 100000 of the payment: a payment of 150000 at a 10% rate
            ' gives a tax of 10000.
            If PaymentYearSurrValue <= 100000 Then
                PaymentyearBonus = PaymentYearSurrValue
            Else
                PaymentyearBonus = 100000
            End If
            Taxamount = System.Math.Round(PaymentyearBonus * TaxRate / 100)
            Taxrebate = PaymentYearSurrValue - Taxamount
            ' Row columns are: calendar year, age, death benefit, death benefit with DAB, payment,
            ' tax, net payment, surrender value, and two zeros.
            DGV.Rows.Add(DabVal, System.Convert.ToInt32(GivenDate), System.Math.Round(CInt(Fix(DATE_DAY))), System.Math.Round(CInt(Fix(Surr_Total))), System.Math.Round(CInt(Fix(PaymentYearSurrValue))), System.Math.Round(CInt(Fix(Taxamount))), System.Math.Round(CInt(Fix(Taxrebate))), System.Math.Round(CInt(Fix(GSV))), System.Math.Round(CInt(Fix(TotBasProPremPaid))), System.Math.Round(0))


        End While



        ' More than one settlement option gives one row per option. Otherwise a maturity row is
        ' written, and pension rows may follow.
        If SO > 1 Then

            SettlementGSVRate = 0
            SettlementPayRate = 0
            For OptionNo = 1 To SO
                ' The first element is used as the GSV rate and the second as the payment rate,
                ' both applied per thousand of TotalMaturity.
                SettlementOptionData = SettlementOption(SO, OptionNo)
                SettlementGSVRate = SettlementOptionData(0)
                SettlementPayRate = SettlementOptionData(1)
                ' The bonus is five years at 50 per thousand plus bonusRate for the remaining
                ' years. SA 100000, Term 20 and rate 40 give 25000 + 60000 = 85000.
                SOBonus = System.Math.Round(50 * SumAssured / 1000 * 5 + (bonusRate * SumAssured / 1000 * (Term - 5)))
                ' Each option row moves the age and the calendar year on by one from the previous
                ' row.
                GivenDate = System.Convert.ToString(System.Convert.ToInt32(GivenDate) + 1)
                DabVal = DabVal + 1
                TotalMaturity = SumAssured + GSV_FormulaValue + SOBonus
                SettlementGSV = System.Math.Round(SettlementGSVRate * TotalMaturity / 1000)
                SettlementAmount = System.Math.Round(TotalMaturity * SettlementPayRate / 1000)

                DGV.Rows.Add(DabVal, System.Convert.ToInt32(GivenDate), System.Math.Round(CInt(Fix(SettlementAmount))), System.Math.Round(CInt(Fix(SettlementAmount))), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(SettlementGSV))))
            Next

        Else

            MatBonus = System.Math.Round(50 * SumAssured / 1000 * 5 + (bonusRate * SumAssured / 1000 * (Term - 5)))
            GivenDate = System.Convert.ToString(System.Convert.ToInt32(GivenDate) + 1)
            DabVal = DabVal + 1
            TotalMaturity = SumAssured + GSV_FormulaValue + MatBonus
            Sure = 0
            ' atMatReturn is the percentage shown as cash, and the rest (Sure) is what can go to
            ' the pension. For example, 200000 at 40 gives 80000 returned and 120000 remaining.
            REturnValue = TotalMaturity * atMatReturn / 100

            Sure = TotalMaturity - REturnValue
            DGV.Rows.Add(DabVal, System.Convert.ToInt32(GivenDate), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(REturnValue))))
            ' Pension rows are produced only when the remainder is above 100000.
            If Sure > 100000 Then
                LastVal = Nothing
                PenAnnual = 0
                ' PensionFlow is given the age after the maturity row. Its four results are used
                ' as the yearly, half-yearly, quarterly and monthly amounts.
                LastVal = PensionFlow(CInt(CDbl(GivenDate) + 1), PenType, CInt(Sure))
                PenYearly = LastVal(0)
                PenHalfYearly = LastVal(1)
                PenQuarterly = LastVal(2)
                PenMonthly = LastVal(3)
                PurchasePrice = 0
                DeathBenefit = 0
                ' PenAnnual is the yearly total for the chosen pension mode. Only TotalMaturity
                ' takes it below; the rows show all four amounts instead.
                If Mid(PenMode, 1, 1) = "Y" Then
                    PenAnnual = PenYearly * 1
                End If
                If Mid(PenMode, 1, 1) = "H" Then
                    PenAnnual = PenHalfYearly * 2
                End If
                If Mid(PenMode, 1, 1) = "Q" Then
                    PenAnnual = PenQuarterly * 4
                End If
                If Mid(PenMode, 1, 1) = "M" Then
                    PenAnnual = PenMonthly * 12
                End If
                X1 = 0
                X2 = 0
                X3 = 0
                X4 = 0
                X5 = 0
                X6 = 0
                X7 = 0
                X8 = 0

                ' The age is advanced before each row is written, so rows continue through age
                ' 100.
                While CDbl(GivenDate) < 100

                    GivenDate = System.Convert.ToString(System.Convert.ToInt32(GivenDate) + 1)
                    DabVal = DabVal + 1

                    ' PenType 7 raises every amount by 3% per year, rounded. The increase happens
                    ' before the row is written, so the first pension row already shows it, e.g.
                    ' 10000 becomes 10300.
                    If PenType = 7 Then
                        X1 = PenYearly
                        X2 = PenYearly * 0.03
                        PenYearly = System.Math.Round(X1 + X2)

                        X3 = PenHalfYearly
                        X4 = PenHalfYearly * 0.03
                        PenHalfYearly = System.Math.Round(X3 + X4)

                        X5 = PenQuarterly
                        X6 = PenQuarterly * 0.03
                        PenQuarterly = System.Math.Round(X5 + X6)

                        X7 = PenMonthly
                        X8 = PenMonthly * 0.03
                        PenMonthly = System.Math.Round(X7 + X8)

                    End If
                    ' Purchase price and death benefit are both the remainder Sure on every
                    ' pension row, whatever the type.
                    If PenType = 10 Then
                        PurchasePrice = Sure
                        DeathBenefit = Sure
                    Else
                        PurchasePrice = Sure
                        DeathBenefit = Sure

                    End If

                    TotalMaturity = PenAnnual
                    DGVPEN.Rows.Add(DabVal, System.Convert.ToInt32(GivenDate), System.Math.Round(CInt(PurchasePrice)), System.Math.Round(CInt(DeathBenefit)), System.Math.Round(0), System.Math.Round(0), PenMonthly, PenQuarterly, PenHalfYearly, PenYearly)

                End While

            End If

        End If

    End Sub

#End Region


    ''' <summary>
    ''' Writes one DGV row per policy year, then one closing row. When the pension flag is set,
    ''' PensionFlow2 appends further rows. Mode is shortened during the loop, and later passes read
    ''' the shortened value.
    ''' </summary>
    Public Shared Sub GSF_MB820(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByRef DGV As System.Windows.Forms.DataGridView)

        ' Called with the plan and term as text before the rate lookups; no result is kept.
        GetGSVF(System.Convert.ToString(Plan), System.Convert.ToString(Term))
        Dim BonusRate As String
        ' LoanRate and BonusRate are kept as text and are only passed to GetRate each year.
        Dim LoanRate As String = GetLaonRate(System.Convert.ToString(Plan), System.Convert.ToString(Term))
        BonusRate = GetBonusRate(System.Convert.ToString(Plan), System.Convert.ToString(Term), System.Convert.ToString(PPT))
        Dim PolYear, CalYear, PremiumCounter, PolyearRate, PreDab, PostDab, pensionNo, PensionReturn As Integer
        Dim GivenDate, InForce, PremFrequeny As String
        Dim SumAssured, DeathMultiple, CurrentBonus, AccruedBonus, FABmaturity, FabEend, FabBena As Double
        Dim PremHistory, RiderHistory, LoyaltyAdditionBon, LoyaltyAddition, InTerimBonusRate, InterimBonus, BonusRateUsed As Double
        Dim Premiumm, DABrate, DABValue, DABSum, DABHistory, PaymentyearPremium, InstallmentPremium, AmountPayable, TotalPremiumPaid As Double
        Dim GSV1, GSV2, SvEND, PaidUpValue, PrevBonus, FABmat, GSVRate, FabSurr, SurrenderValue, LoanValue, SurrValueBonPrem As Double
        Dim TotalSurrValue, TotalDeathBenefit, TaxRate, TaxableAmount, Taxamount, Taxrebate As Double
        Dim RateValues() As Integer

        ' Equals is case-sensitive. The same "Yes" replaces the string rate passed to GetRate here
        ' and CurrentBonus in the loop below.
        If BonusChange.Equals("Yes") Then
            BonusRate = System.Convert.ToString(Bonus)
        End If


        InstallmentPremium = 0
        LoyaltyAdditionBon = 0
        InTerimBonusRate = 0
        PolYear = 0
        InForce = Nothing
        CalYear = 0
        DeathMultiple = 0
        CurrentBonus = 0
        AccruedBonus = 0
        FabEend = 0
        FabBena = 0
        PremHistory = 0
        RiderHistory = 0
        DABSum = 0
        AmountPayable = 0
        FabSurr = 0
        LoanValue = 0
        SurrValueBonPrem = 0
        TotalSurrValue = 0
        TotalDeathBenefit = 0
        Taxamount = 0
        Taxrebate = 0
        GivenDate = Nothing
        SumAssured = 0
        PremFrequeny = Nothing
        LoyaltyAddition = 0
        InterimBonus = 0
        GSVRate = 0
        FABmaturity = 0
        SurrenderValue = 0
        DABHistory = 0
        TotalPremiumPaid = 0
        BonusRateUsed = 0
        While PolYear < Term


            InForce = "Y"
            PolYear += 1
            GivenDate = System.Convert.ToString(Age + PolYear - 1)
            CalYear = System.Convert.ToInt32(DOC.Substring(6, 4)) + PolYear - 1
            SumAssured = SA
            ' The death benefit uses 125% of the sum assured.
            DeathMultiple = 1.25
            CurrentBonus = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                CurrentBonus = Bonus
            End If

            ' The bonus includes the current year, e.g. rate 40, SA 100000 in year 3 gives 12000.
            AccruedBonus = System.Math.Round((CurrentBonus * SumAssured * PolYear) / 1000)
            ' The FAB rate from m.FabMoneyBack applies from year 15 and stays at its initial 0
            ' before then. FabBena applies it per thousand of the sum assured.
            If PolYear >= 15 Then

                FABmaturity = m.FabMoneyBack(CInt(Fix(SumAssured)), PolYear)
            Else
                FabEend = 0
            End If
            If InForce.Equals("N") Then
                FABmaturity = 0
            End If
            FabEend = FABmaturity
            FabBena = System.Math.Round(SumAssured * FABmaturity / 1000)

            PremHistory = 0

            RiderHistory = 0
            LoyaltyAddition = LoyaltyAdditionBon
            InterimBonus = InTerimBonusRate

            PremFrequeny = Mode
            PremiumCounter = 0
            Premiumm = Premium
            DABrate = 0

            ' Y and S count as one payment a year. Any other first letter leaves PremiumCounter at
            ' 0.
            If PremFrequeny.Substring(0, 1).Equals("Y") Or PremFrequeny.Substring(0, 1).Equals("S") Then
                PremiumCounter = 1
            ElseIf PremFrequeny.Substring(0, 1).Equals("H") Then
                PremiumCounter = 2
            ElseIf PremFrequeny.Substring(0, 1).Equals("Q") Then
                PremiumCounter = 4

            ElseIf PremFrequeny.Substring(0, 1).Equals("M") Then
                PremiumCounter = 12

            ElseIf PremFrequeny.Substring(0, 1).Equals("E") Then
                PremiumCounter = 12

            End If

            ' This reads DABSum before it is set for the current year, so it uses last year's
            ' value, which is 0 in year 1.
            DABValue = DABSum / 1000 / PremiumCounter
            PaymentyearPremium = 0
            ' DAB cover is counted only up to age 70.
            If System.Convert.ToInt32(GivenDate) <= 70 Then

                DABSum = DAB
            Else
                DABSum = 0
            End If
            If PolYear > Term Then

                InstallmentPremium = 0
                AmountPayable = 0
                If PremFrequeny.Substring(0, 1).Equals("Y") Then

                    PaymentyearPremium = Premium
                ElseIf PremFrequeny.Substring(0, 1).Equals("H") Then

                    PaymentyearPremium = Premium * 2
                ElseIf PremFrequeny.Substring(0, 1).Equals("Q") Then

                    PaymentyearPremium = Premium * 4
                ElseIf PremFrequeny.Substring(0, 1).Equals("M") Then

                    PaymentyearPremium = Premium * 12
                ElseIf PremFrequeny.Substring(0, 1).Equals("E") Then

                    PaymentyearPremium = Premium * 12

                End If
            Else
                ' Above 70 only the installment and AmountPayable change. DABrate stays 0, so the
                ' tax-factored AmountPayable below becomes 0.
                If System.Convert.ToInt32(GivenDate) > 70 Then

                    InstallmentPremium = InstallmentPremium - DABValue
                    AmountPayable = System.Math.Round(InstallmentPremium * PremiumCounter)
                ElseIf PremFrequeny.Substring(0, 1).Equals("Y") Then

                    InstallmentPremium = Premium
                    AmountPayable = InstallmentPremium
                    TotalPremiumPaid = Premium
                    PaymentyearPremium = Premium
                    ' Gives the DAB charge per installment at 1.2 per thousand, e.g. DAB 100000
                    ' gives 120 yearly, 60, 30 or 10 monthly.
                    DABHistory = System.Math.Round(DAB * 0.0012 / 1)
                    DABrate = 1
                ElseIf PremFrequeny.Substring(0, 1).Equals("H") Then

                    InstallmentPremium = Premium
                    AmountPayable = InstallmentPremium * 2
                    TotalPremiumPaid = Premium * 2
                    PaymentyearPremium = Premium * 2
                    DABHistory = System.Math.Round((DAB * 0.0012) / 2)
                    DABrate = 2

                ElseIf PremFrequeny.Substring(0, 1).Equals("Q") Then

                    InstallmentPremium = Premium
                    AmountPayable = InstallmentPremium * 4
                    TotalPremiumPaid = Premium * 4
                    PaymentyearPremium = Premium * 4
                    DABHistory = System.Math.Round((DAB * 0.0012) / 4)
                    DABrate = 4

                ElseIf PremFrequeny.Substring(0, 1).Equals("M") Then

                    InstallmentPremium = Premium
                    AmountPayable = InstallmentPremium * 12
                    TotalPremiumPaid = Premium * 12
                    PaymentyearPremium = Premium * 12
                    DABHistory = System.Math.Round((DAB * 0.0012) / 12)
                    DABrate = 12

                ElseIf PremFrequeny.Substring(0, 1).Equals("E") Then

                    InstallmentPremium = Premium
                    AmountPayable = InstallmentPremium * 12
                    TotalPremiumPaid = Premium * 12
                    PaymentyearPremium = Premium * 12
                    DABHistory = System.Math.Round((DAB * 0.0012) / 12)
                    DABrate = 12

                End If

            End If


            GSV1 = GSVofPrmsPlan820(PolYear)
            GSV2 = GSVofBonusesPlan820(PolYear)
            ' TotalPremiumPaid holds one year's premium at this point, so it becomes the total
            ' paid so far, capped at 15 years, e.g. 12000 a year in year 10 gives 120000.
            If PolYear <= 15 Then
                TotalPremiumPaid = TotalPremiumPaid * PolYear
            Else
                TotalPremiumPaid = PaymentyearPremium * 15
            End If

            ' The guaranteed value is a percentage of the premiums paid plus a percentage of the
            ' accrued bonus.
            SvEND = System.Math.Round((TotalPremiumPaid * GSV1 / 100) + (AccruedBonus * GSV2 / 100))
            PolyearRate = PolYear - 1

            PaidUpValue = 0
            PrevBonus = System.Math.Round(CurrentBonus * SumAssured * PolyearRate / 1000)

            FABmat = 0
            ' The remaining sum assured shrinks by band, and SvEND is reduced to match: years 6–10
            ' deduct 20% of SA, years 11–15 40%, and later years 60%. For SA 100000 in year 12,
            ' SvEND drops by 40000.
            If PolYear < 6 Then
                FABmat = SumAssured
            ElseIf PolYear > 5 And PolYear < 11 Then
                FABmat = SumAssured * 0.8
                SvEND = SvEND - (SumAssured * 0.2)
            ElseIf PolYear > 10 And PolYear < 16 Then
                FABmat = SumAssured * 0.6
                SvEND = SvEND - (SumAssured * 0.4)
            ElseIf PolYear > 15 Then
                FABmat = SumAssured * 0.4
                SvEND = SvEND - (SumAssured * 0.6)
            End If

            ' Before year 15 the paid-up amount is (PolYear − 1)/15 of FABmat, e.g. year 6 with SA
            ' 100000 gives 80000 × 5 / 15 ≈ 26667. The bonus for completed years is then added.
            If PolYear < 15 Then
                PaidUpValue = (FABmat * (PolYear - 1)) / 15
            Else
                PaidUpValue = FABmat
            End If
            PaidUpValue = PaidUpValue + PrevBonus
            GSVRate = FindSVFactorEND((PolYear - 1), Term)
            FabSurr = System.Math.Round(PaidUpValue * GSVRate / 100)
            SurrenderValue = 0
            ' The surrender value is the larger of the factor-based FabSurr and SvEND.
            If FabSurr <= SvEND Then
                SurrenderValue = SvEND
            Else
                SurrenderValue = FabSurr
            End If
            ' The loan is 90% of the surrender value rounded down to a multiple of 250, e.g. 30100
            ' gives 27090, then 27000.
            LoanValue = SurrenderValue * 0.9
            LoanValue = LoanValue - (LoanValue Mod 250)


            ' The first three years show no surrender or loan value.
            If PolYear < 4 Then
                SurrenderValue = 0
                FabSurr = 0
                LoanValue = 0
            End If
            ' Only years 6, 11 and 16 show 20% of the sum assured in this column.
            If PolYear = 6 Or PolYear = 11 Or PolYear = 16 Then
                SurrValueBonPrem = SumAssured * 0.2
            Else
                SurrValueBonPrem = 0
            End If
            BonusRateUsed = DeathMultiple
            TotalSurrValue = SumAssured * DeathMultiple + LoyaltyAddition + AccruedBonus + FabBena
            TotalDeathBenefit = DABSum + TotalSurrValue
            TaxRate = TAX
            ' The tax rate drops to 0 for single premium, for terms under 10, or when the sum
            ' assured is less than ten times the payable amount. SA 100000 against 12000 gives
            ' 8.33, so no tax is charged.
            If PremFrequeny.Substring(0, 1).Equals("S") Then
                TaxRate = 0
            ElseIf Term < 10 Then
                TaxRate = 0
            ElseIf SumAssured / AmountPayable < 10 Then
                TaxRate = 0
            End If

            TaxableAmount = 0
            If DABYesNo.Equals("No") Then
                DABHistory = 0
            End If
            ' Premiumm was reset to Premium at the top of this pass. It is scaled by the
            ' first-year or later-year factor and multiplied by DABrate, the installments per
            ' year.
            Premiumm = Premiumm + DABHistory
            AmountPayable = Premiumm + DABHistory
            If PolYear > 1 Then
                If AmountPayable > 0 Then
                    AmountPayable = System.Math.Round(Premiumm * Common.RestYear_Tax) * DABrate
                End If
            Else
                If AmountPayable > 0 Then
                    AmountPayable = System.Math.Round(Premiumm * Common.FirstYear_Tax) * DABrate
                End If
            End If
            ' After year 15 the row shows no payment, tax or net amount.
            If PolYear > 15 Then
                AmountPayable = 0
                Taxrebate = 0
                Taxamount = 0
            End If
            ' Tax is charged on at most 100000 of the payable amount.
            If AmountPayable <= 100000 Then
                TaxableAmount = AmountPayable
            Else
                TaxableAmount = 100000
            End If
            Taxamount = System.Math.Round(TaxableAmount * TaxRate / 100)
            Taxrebate = AmountPayable - Taxamount

            ' Because Mode itself is reassigned, later passes read this one-letter code at
            ' PremFrequeny = Mode. A single premium becomes "O" from year 2, which matches none of
            ' the frequency branches above.
            If Mode.Contains("SS") Or Mode.Contains("NACH") Then
                Mode = "M"
            End If
            Mode = Mode.Substring(0, 1)
            If Mode.Equals("S") Then
                Mode = "O"
            End If

            ' GetRate returns two integers. They replace FabSurr and the loan value, so the loan
            ' column shows the looked-up PostDab, not the computed 90% value.
            RateValues = GetRate(BonusRate, LoanRate, System.Convert.ToString(PolYear), Mode, System.Convert.ToString(Premium), System.Convert.ToString(SumAssured), System.Convert.ToString(Term), System.Convert.ToString(PPT))
            PreDab = RateValues(0)
            PostDab = RateValues(1)
            LoanValue = PostDab
            FabSurr = PreDab
            ' Row columns are: calendar year, age, death benefit, death benefit with DAB, payment,
            ' tax, net payment, surrender value, loan value, and the money-back column.
            DGV.Rows.Add(CalYear, System.Convert.ToInt32(GivenDate), System.Math.Round(CInt(Fix(TotalSurrValue))), System.Math.Round(CInt(Fix(TotalDeathBenefit))), System.Math.Round(CInt(Fix(AmountPayable))), System.Math.Round(CInt(Fix(Taxamount))), System.Math.Round(CInt(Fix(Taxrebate))), System.Math.Round(CInt(Fix(SurrenderValue))), System.Math.Round(CInt(Fix(LoanValue))), System.Math.Round(CInt(Fix(SurrValueBonPrem))))

        End While

        ' Only the exact text "YES" in X.ConvertToPension routes the final amount to pension rows.
        If X.ConvertToPension.Equals("YES") Then

            GivenDate = System.Convert.ToString(System.Convert.ToInt32(GivenDate) + 1)
            CalYear = CalYear + 1
            ' The final amount is 40% of the sum assured plus the last year's bonus and FAB, e.g.
            ' SA 100000 with bonus 80000 gives 120000.
            SurrValueBonPrem = SumAssured + AccruedBonus + FabBena - (SumAssured * 0.6)

            pensionNo = 0
            ' PensionRet818 percent is shown as cash. The rest is divided by
            ' Common.FirstYear_Tax189 and passed to PensionFlow2, which appends its rows after
            ' this one.
            PensionReturn = CInt(System.Math.Round(SurrValueBonPrem * Common.PensionRet818 / 100))
            pensionNo = CInt(System.Math.Round((SurrValueBonPrem - PensionReturn) / Common.FirstYear_Tax189))

            DGV.Rows.Add(CalYear, System.Convert.ToInt32(GivenDate), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(Fix(PensionReturn)))
            PensionFlow2(pensionNo, GivenDate, CalYear, Common.pensionNo, DGV)
        Else

            GivenDate = System.Convert.ToString(System.Convert.ToInt32(GivenDate) + 1)
            CalYear = CalYear + 1
            SurrValueBonPrem = SumAssured + AccruedBonus + FabBena - (SumAssured * 0.6)

            ' Without pension conversion, a single closing row shows the whole final amount.
            DGV.Rows.Add(CalYear, System.Convert.ToInt32(GivenDate), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(SurrValueBonPrem))))
        End If

    End Sub

End Class
