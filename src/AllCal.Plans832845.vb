Partial Public Class AllCal

    ''' <summary>
    ''' New Children's Money Back (832), in the call shape of GSF_ENDOW834. One row per policy year
    ''' to Term (year, age, death benefit, death benefit with DAB, premium, tax saved, net premium,
    ''' surrender value, loan value, money back): 20% of SA is paid back in the years the child
    ''' turns 18, 20 and 22, and 40% of SA with bonus and FAB at maturity. PWB adds the proposer's
    ''' premium-waiver rate of m.PWB832 to each instalment.
    ''' </summary>
    Public Shared Sub GSF_ENDOW832(ByVal Plan As Integer, ByVal PAge As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByVal PWBYes As String, ByRef DGV As DataGridView)
        Dim PWBRate As Double = 0
        If PWBYes = "YES" Then PWBRate = m.PWB832(PAge, Term)
        Dim MoneyBack As Double
        For PolYear As Integer = 1 To Term
            Dim AttAge As Integer = Age + PolYear - 1
            MoneyBack = 0
            If AttAge = 18 Or AttAge = 20 Or AttAge = 22 Then MoneyBack = SA * 0.2
            AddPlanYearRow(Plan, Age, Term, PPT, DOC, SA, Premium + Math.Round(Premium * PWBRate / 100), 0, "No", TAX, Bonus, BonusChange, Mode, TRYes, CIRYes, 1, PolYear, MoneyBack, True, DGV)
        Next
        PlanMaturityRow(Plan, Age, Term, DOC, SA, SA * 0.4, Bonus, BonusChange, True, DGV)
    End Sub

    ''' <summary>
    ''' Jeevan Umang (845), in the call shape of GSF_ENDOW815: whole-life cover to age 100 with
    ''' premiums for PPT years, then a yearly survival benefit of 8% of SA from the end of the
    ''' premium term, and SA with bonus and FAB at the end of the term. The rows have the layout of
    ''' GSF_ENDOW815.
    ''' </summary>
    Public Shared Sub GSF_ENDOW845(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView)
        Dim Survival As Double
        For PolYear As Integer = 1 To Term
            Survival = 0
            If PolYear > PPT Then Survival = Math.Round(SA * 0.08)
            AddPlanYearRow(Plan, Age, Term, PPT, DOC, SA, Premium, DAB, DABYesNo, TAX, Bonus, BonusChange, Mode, TRYes, CIRYes, 1.25, PolYear, Survival, False, DGV)
        Next
        PlanMaturityRow(Plan, Age, Term, DOC, SA, SA, Bonus, BonusChange, False, DGV)
    End Sub

    ''' <summary>
    ''' Writes the row of one policy year for GSF_ENDOW832/845: bonus accrued to date, FAB from
    ''' year 15, the year's premium with riders and tax (Common.FirstYear_Tax / RestYear_Tax) for
    ''' the premium-paying years, tax saved on up to 100000 of it, and the surrender and loan
    ''' values of GetRate from perfect.db.
    ''' </summary>
    Private Shared Sub AddPlanYearRow(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByVal DeathMultiple As Double, ByVal PolYear As Integer, ByVal Benefit As Double, ByVal MoneyBackFAB As Boolean, ByRef DGV As DataGridView)
        If PolYear = 1 Then GetGSVF(Plan, Term)
        Dim LoanRate As String = GetLaonRate(Plan, Term)
        Dim BonusRate As String = GetBonusRate(Plan, Term, PPT)
        If BonusChange.Equals("Yes") Then BonusRate = Convert.ToString(Bonus)
        Dim CalYear As Integer = Convert.ToInt32(DOC.Substring(6, 4)) + PolYear - 1
        Dim AttAge As Integer = Age + PolYear - 1

        Dim CurrentBonus As Double = m.Bonus2013(Term, Plan)
        If BonusChange.Equals("Yes") Then CurrentBonus = Bonus
        Dim AccruedBonus As Double = Math.Round(CurrentBonus * SA * PolYear / 1000)
        Dim FabBena As Double = 0
        If PolYear >= 15 Then
            If MoneyBackFAB Then FabBena = Math.Round(SA * m.FabMoneyBack(SA, PolYear) / 1000) Else FabBena = Math.Round(SA * m.Fab2007(SA, PolYear) / 1000)
        End If

        ' Instalments a year and the rider premium of one instalment (riders: SA, Yly, Hly, Qly, ECS).
        Dim ModeLetter As String = Mode.Substring(0, 1)
        If Mode.Contains("SS") Or Mode.Contains("NACH") Then ModeLetter = "M"
        Dim Times As Integer = 1
        Dim RiderIndex As Integer = 1
        If ModeLetter = "H" Then Times = 2 : RiderIndex = 2
        If ModeLetter = "Q" Then Times = 4 : RiderIndex = 3
        If ModeLetter = "M" Or ModeLetter = "E" Then Times = 12 : RiderIndex = 4
        Dim Rider As Double = 0
        If TRYes = "YES" Then Rider = Rider + Common.TermRiderPremium(Plan, Term, PPT, Age, SA)(RiderIndex)
        If CIRYes = "YES" Then Rider = Rider + Common.CIRPremium(Plan, Term, PPT, Age, SA)(RiderIndex)
        ' DAB cover runs to age 70 at 1 per thousand a year.
        Dim DABSum As Double = 0
        If AttAge <= 70 Then DABSum = DAB
        Dim DABPrem As Double = 0
        If DABYesNo <> "No" Then DABPrem = Math.Round(DABSum * 0.001 / Times)

        Dim AmountPayable As Double = 0
        If PolYear <= PPT Then
            If PolYear > 1 Then
                AmountPayable = Math.Round((Premium + DABPrem + Rider) * Common.RestYear_Tax) * Times
            Else
                AmountPayable = Math.Round((Premium + DABPrem + Rider) * Common.FirstYear_Tax) * Times
            End If
        End If
        Dim TaxRate As Double = TAX
        If ModeLetter = "S" Or PPT < 10 Then TaxRate = 0
        If AmountPayable > 0 AndAlso SA / AmountPayable < 10 Then TaxRate = 0
        Dim Taxamount As Double = Math.Round(Math.Min(AmountPayable, 100000) * TaxRate / 100)

        If ModeLetter = "S" Then ModeLetter = "O"
        Dim SVLoan() As Integer = GetRate(BonusRate, LoanRate, Convert.ToString(PolYear), ModeLetter, Convert.ToString(Premium), Convert.ToString(SA), Convert.ToString(Term), Convert.ToString(PPT))
        Dim DeathBenefit As Double = SA * DeathMultiple + AccruedBonus + FabBena
        DGV.Rows.Add(CalYear, AttAge, Math.Round(DeathBenefit), Math.Round(DeathBenefit + DABSum), Math.Round(AmountPayable), Math.Round(Taxamount), Math.Round(AmountPayable - Taxamount), SVLoan(0), SVLoan(1), Math.Round(Benefit))
    End Sub

    ''' <summary>
    ''' The maturity row after the last policy year: Payout (the share of SA still due) with the
    ''' bonus and FAB of the whole term.
    ''' </summary>
    Private Shared Sub PlanMaturityRow(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal DOC As String, ByVal SA As Integer, ByVal Payout As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal MoneyBackFAB As Boolean, ByRef DGV As DataGridView)
        Dim CurrentBonus As Double = m.Bonus2013(Term, Plan)
        If BonusChange.Equals("Yes") Then CurrentBonus = Bonus
        Dim AccruedBonus As Double = Math.Round(CurrentBonus * SA * Term / 1000)
        Dim FabBena As Double = 0
        If Term >= 15 Then
            If MoneyBackFAB Then FabBena = Math.Round(SA * m.FabMoneyBack(SA, Term) / 1000) Else FabBena = Math.Round(SA * m.Fab2007(SA, Term) / 1000)
        End If
        DGV.Rows.Add(Convert.ToInt32(DOC.Substring(6, 4)) + Term, Age + Term, 0, 0, 0, 0, 0, 0, 0, Math.Round(Payout + AccruedBonus + FabBena))
    End Sub

End Class
