' Builds a year-by-year benefit illustration for two endowment plans and writes it into a
' DataGridView. Each routine starts with plan and term lookups: loan and bonus rates, rider
' premiums and (for 833) DAB premiums. It then walks policy years 1 to Term and adds one
' ten-column row per year. Each row holds the year, the attained age, benefit sums, a taxed
' premium, its split around a capped percentage, and two values returned by GetRate. After the
' loop, the last year's sum assured, bonus and After10 give a maturity amount. That amount is
' shown as a pension conversion, a set of settlement-option rows, or one lump-sum row.
Imports Perfect_Agent_Plus.Common
Partial Public Class AllCal

#Region "Individual Calculations"

#Region "GSF-ENDOW-833"

    ''' <summary>
    ''' Adds Term yearly rows and then the maturity rows to DGV. Premium is a per-installment
    ''' amount, and Mode's first letter decides the installments per year. DOC must be at least ten
    ''' characters long, with digits in characters 7 to 10, because those four are parsed on every
    ''' pass.
    ''' </summary>
    Public Shared Sub GSF_ENDOW833(ByVal Plan As Integer, ByVal PAge As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByVal PWBYes As String, ByRef DGV As DataGridView)


        GetGSVF(Plan, Term)

        Dim OLaonRate, OBonusRate As String
        OLaonRate = GetLaonRate(Plan, Term)


        OBonusRate = GetBonusRate(Plan, Term, PPT)
        ' The comparison is case-sensitive, so only "Yes" replaces the table rate. The Double
        ' Bonus is stored through implicit conversion into the String OBonusRate, which GetRate
        ' receives as text.
        If BonusChange.Equals("Yes") Then OBonusRate = Bonus

        Dim C_Premium As Double = 0.0
        Dim TR_ForAllBen_AfterTR As Double = 0.0
        Dim DABYesNo_PR As Double = 0.0
        Dim Counter As Integer = 0
        Dim Flag As String = vbNullString
        Dim Duration As Integer = 0
        Dim TotalPaid As Double = 0.0
        Dim BonusRate2013 As Double = 0.0
        Dim BonusRider2013 As Double = 0.0
        Dim Assured_Death_Benefit As Double = 0.0
        Dim After10 As Double = 0.0
        Dim Rest As Double = 0.0
        Dim LHPaid As Double = 0.0
        Dim DABPremiumWise As Double = 0.0
        Dim TotalPremium As Double = 0.0
        Dim LHTotalPaid As Double = 0.0
        Dim Temp_TotalPremium As Double = 0.0
        Dim Maturity As Double = 0.0
        Dim YearlyBonusFFEX As Double = 0.0
        Dim AllBenefit As Double = 0.0
        Dim Security As Double = 0.0
        Dim SecurityForMaturity As Double = 0.0
        Dim YearCount As String = vbNullString
        Dim SA_Accured_Bonus As Double = 0.0
        Dim ModeType As String = vbNullString
        Dim TR As Double = 0.0
        Dim DABYesNo_Value As Double = 0.0
        Dim BSV As Double = 0.0
        Dim FAB As Double = 0.0
        Dim B_Sur_Val As Double = 0.0
        Dim FFEX As Double = 0.0


        Dim DISABILITY2040() As Double
        ' The yearly routine reads elements 0, 1, 2 and 4 of calDAB's array as annual,
        ' half-yearly, quarterly and monthly DAB figures. Element 3 is not read here.
        DISABILITY2040 = calDAB(Plan, Age, Term, PPT, SA)
        Dim Annual_Based_DAB As Double = DISABILITY2040(0)
        Dim Half_Yearly_Based_DAB As Double = DISABILITY2040(1)
        Dim Quatery_Based_DAB As Double = DISABILITY2040(2)
        Dim Monthly_Based_DAB As Double = DISABILITY2040(4)


        Dim CIRRiderYesNo_PR() As Double = {0, 0, 0, 0, 0}

        Dim CIR_Annual_Premium As Double = 0.0

        Dim CIR_Half_Yearly_Premium As Double = 0.0

        Dim CIR_Quarterly_Premium As Double = 0.0

        Dim CIR_Monthly_Premium As Double = 0.0

        Dim TRRiderYesNo_Pr() As Double = {0, 0, 0, 0, 0}

        Dim TR_AllBenefit As Double = 0.0

        Dim TR_Annual_Premium As Double = 0.0

        Dim TR_Half_Yearly_Premium As Double = 0.0

        Dim TR_Quarterly_Premium As Double = 0.0

        Dim TR_Monthly_Premium As Double = 0.0

        Dim Assured_And_Bonus_AfterCIR As Double = 0.0


        ' Rider flags are matched against upper-case "YES", while DABYesNo and BonusChange use
        ' "No" and "Yes". Any other spelling leaves the rider figures at 0.
        If CIRYes = "YES" Then
            CIRRiderYesNo_PR = CIRPremium(Plan, Term, PPT, Age, SA)
            CIR_Annual_Premium = CIRRiderYesNo_PR(1)
            CIR_Half_Yearly_Premium = CIRRiderYesNo_PR(2)
            CIR_Quarterly_Premium = CIRRiderYesNo_PR(3)
            CIR_Monthly_Premium = CIRRiderYesNo_PR(4)
        End If


        If TRYes = "YES" Then
            ' Elements 1 to 4 are the modal rider premiums. Element 0 goes into
            ' TR_ForAllBen_AfterTR instead.
            TRRiderYesNo_Pr = TermRiderPremium(Plan, Term, PPT, Age, SA)
            TR_ForAllBen_AfterTR = TRRiderYesNo_Pr(0)
            TR_Annual_Premium = TRRiderYesNo_Pr(1)
            TR_Half_Yearly_Premium = TRRiderYesNo_Pr(2)
            TR_Quarterly_Premium = TRRiderYesNo_Pr(3)
            TR_Monthly_Premium = TRRiderYesNo_Pr(4)
        End If


        If TRYes = "YES" Then
            TRRiderYesNo_Pr = TermRiderPremium(Plan, Term, PPT, Age, SA)
            TR_Annual_Premium = TRRiderYesNo_Pr(1)
            TR_Half_Yearly_Premium = TRRiderYesNo_Pr(2)
            TR_Quarterly_Premium = TRRiderYesNo_Pr(3)
            TR_Monthly_Premium = TRRiderYesNo_Pr(4)
        End If

        ' These per-mode sums combine the term and CIR rider premiums. When neither rider is
        ' chosen, all four are 0 and add nothing to the yearly premium.
        Dim Assured_And_Bonus_AfterTR As Double = TR_Annual_Premium + CIR_Annual_Premium + Assured_And_Bonus_AfterCIR
        Dim Half_Yearly_Assured_And_Bonus_AfterTR As Double = TR_Half_Yearly_Premium + CIR_Half_Yearly_Premium + Assured_And_Bonus_AfterCIR
        Dim Quatery_Assured_And_Bonus_AfterTR As Double = TR_Quarterly_Premium + CIR_Quarterly_Premium + Assured_And_Bonus_AfterCIR
        Dim Monthly_Assured_And_Bonus_AfterTR As Double = TR_Monthly_Premium + CIR_Monthly_Premium + Assured_And_Bonus_AfterCIR


        Dim RiderPremium As Double = 0.0

        Dim ModeYearWise As Integer
        Dim MonthlyAmount, First10YearsDabPremium, Flag_First, Return_Of_Premium, RestYear, TotalPaidOfLoan, BalanceToPay As Double
        Dim Pension_Rider_ABR, Pension_Rider_VR As Integer
        Dim Endowment_ABR, Endowment_VR, Endowment_CR, Endowment_FR As Double

        Do While Counter < Term

            Flag = "Y"
            Counter = Counter + 1
            ' Attained age held as a string and converted with CInt where compared. For example,
            ' Age 30 at Counter 1 gives "30", and at Counter 5 gives "34".
            YearCount = Age + Counter - 1

            ' The four characters from index 6 give the starting year, and the counter offsets it.
            ' A shorter DOC throws ArgumentOutOfRangeException, and non-digits make CInt throw.
            Duration = CInt(DOC.Substring(6, 4)) + Counter - 1

            SA_Accured_Bonus = SA

            TotalPaid = 1

            BonusRate2013 = m.Bonus2013(Term, Plan)

            If BonusChange.Equals("Yes") Then BonusRate2013 = Bonus


            ' Simple reversionary bonus accrued to this year, per thousand of sum assured. With a
            ' rate of 40, SA 100000 and Counter 5: 40 × 100000 × 5 / 1000 = 20000.
            BonusRider2013 = System.Math.Round(BonusRate2013 * SA_Accured_Bonus * Counter / 1000)

            ' FAB is looked up only from year 15 on. For years 1 to 14 it keeps its initial 0, so
            ' After10 is 0 in those years.
            If Counter >= 15 Then
                FAB = m.Fab2007(CInt(Fix(SA_Accured_Bonus)), Counter)
            Else
                Assured_Death_Benefit = 0
            End If

            If Flag.Equals("N") Then FAB = 0

            Assured_Death_Benefit = FAB

            ' Per-thousand additional bonus. SA 100000 with an FAB of 50 gives round(100000 × 50 /
            ' 1000) = 5000.
            After10 = System.Math.Round(SA_Accured_Bonus * FAB / 1000)

            Rest = 0
            LHPaid = 0

            TR = TR_ForAllBen_AfterTR
            DABYesNo_Value = DABYesNo_PR

            ModeType = Mode

            ModeYearWise = 0

            ' Maps the mode's first letter to installments per year: Y or S gives 1, H gives 2, Q
            ' gives 4, and M or E gives 12. The modal rider premium is multiplied up to a yearly
            ' total. Any other letter leaves ModeYearWise at 0 and RiderPremium at its value from
            ' the previous year.
            If (ModeType.Substring(0, 1).Equals("Y")) OrElse (ModeType.Substring(0, 1).Equals("S")) Then
                ModeYearWise = 1
                RiderPremium = Assured_And_Bonus_AfterTR
            ElseIf (ModeType.Substring(0, 1).Equals("H")) Then
                ModeYearWise = 2
                RiderPremium = Half_Yearly_Assured_And_Bonus_AfterTR * 2
            ElseIf (ModeType.Substring(0, 1).Equals("Q")) Then
                ModeYearWise = 4
                RiderPremium = Quatery_Assured_And_Bonus_AfterTR * 4
            ElseIf (ModeType.Substring(0, 1).Equals("M")) Then
                ModeYearWise = 12
                RiderPremium = Monthly_Assured_And_Bonus_AfterTR * 12
            ElseIf (ModeType.Substring(0, 1).Equals("E")) Then
                ModeYearWise = 12
                RiderPremium = Monthly_Assured_And_Bonus_AfterTR * 12

            End If

            ' This reads DABPremiumWise before the age test below sets it, so it uses the previous
            ' year's value (0 in year 1). With ModeYearWise 0 the Double division does not throw;
            ' it yields NaN or infinity.
            MonthlyAmount = DABPremiumWise / 1000 / ModeYearWise

            ' The DAB amount counts toward the benefit only while the attained age is 70 or less.
            If CInt(YearCount) <= 70 Then
                DABPremiumWise = DAB
            Else
                DABPremiumWise = 0
            End If

            First10YearsDabPremium = Premium
            Flag_First = 0

            C_Premium = Premium
            Return_Of_Premium = 0


            ' Above age 75 no mode branch runs, so Flag_First stays 0. The taxed premium computed
            ' later is therefore multiplied by 0, and FFEX keeps its value from the last year it
            ' was set.
            If CInt(YearCount) > 75 Then
                C_Premium = C_Premium - MonthlyAmount
                TotalPremium = System.Math.Round(C_Premium * ModeYearWise)

            Else


                ' Each mode annualises the rounded modal DAB premium into FFEX and records the
                ' installment count in Flag_First. Only Y is matched here, so a mode starting with
                ' S leaves Flag_First at 0.
                If (ModeType.Substring(0, 1).Equals("Y")) Then
                    TotalPremium = C_Premium
                    FFEX = System.Math.Round(Annual_Based_DAB)
                    FFEX = FFEX * 1
                    Return_Of_Premium = Premium
                    Flag_First = 1

                ElseIf (ModeType.Substring(0, 1).Equals("H")) Then
                    TotalPremium = C_Premium * 2
                    FFEX = System.Math.Round(Half_Yearly_Based_DAB)
                    FFEX = FFEX * 2
                    Return_Of_Premium = Premium * 2
                    Flag_First = 2
                ElseIf (ModeType.Substring(0, 1).Equals("Q")) Then
                    TotalPremium = C_Premium * 4
                    FFEX = System.Math.Round(Quatery_Based_DAB)
                    FFEX = FFEX * 4
                    Return_Of_Premium = Premium * 4
                    Flag_First = 4
                ElseIf (ModeType.Substring(0, 1).Equals("M")) Then
                    TotalPremium = C_Premium * 12
                    FFEX = System.Math.Round(Monthly_Based_DAB)
                    FFEX = FFEX * 12
                    Return_Of_Premium = Premium * 12
                    Flag_First = 12
                ElseIf (ModeType.Substring(0, 1).Equals("E")) Then
                    TotalPremium = C_Premium * 12
                    FFEX = System.Math.Round(Monthly_Based_DAB)
                    FFEX = FFEX * 12
                    Return_Of_Premium = Premium * 12
                    Flag_First = 12

                End If


            End If


            RestYear = 0

            ' Surrender-value base, computed only when Term is over 3 and from year 3 on. For
            ' years 1 and 2 the loan figure is zeroed. When Term is 3 or less, LHTotalPaid keeps
            ' its earlier value.
            If Term > 3 Then
                If Counter = 1 OrElse Counter = 2 Then
                    LHTotalPaid = 0
                Else
                    ' Paid-up share of sum assured plus bonus accrued to the previous year. The
                    ' Integer / Integer division here is floating-point. For example, Term 20,
                    ' Counter 5, SA 100000 and rate 40 give 4/20 × 100000 = 20000, plus 16000, so
                    ' RestYear is 36000.
                    RestYear = (Counter - 1) / Term * SA_Accured_Bonus
                    RestYear = RestYear + (BonusRate2013 * SA_Accured_Bonus * (Counter - 1) / 1000)
                    Maturity = RestYear


                    BSV = FindSVFactorEND(Counter - 1, Term)

                    ' The SV factor is a percentage. With a factor of 30, 36000 gives round(36000
                    ' × 30 / 100) = 10800.
                    LHTotalPaid = System.Math.Round(RestYear * BSV / 100)

                End If
            End If

            B_Sur_Val = LHTotalPaid

            ' No surrender value is shown before year 4.
            If Counter < 4 Then B_Sur_Val = 0


            ' Every term band applies the same 90%, so from year 4 on the loan figure is 0.9 of
            ' the surrender value, whatever the term.
            If Counter <= 3 Then
                LHTotalPaid = 0
                Temp_TotalPremium = 0
            ElseIf Term < 24 Then
                Temp_TotalPremium = B_Sur_Val * 0.9
            ElseIf (Term > 23) AndAlso (Term < 28) Then
                Temp_TotalPremium = B_Sur_Val * 0.9
            ElseIf (Term > 27) AndAlso (Term < 32) Then
                Temp_TotalPremium = B_Sur_Val * 0.9
            ElseIf Term > 31 Then
                Temp_TotalPremium = B_Sur_Val * 0.9

            End If
            ' Rounds down to a multiple of 250. For example, 10800 × 0.9 = 9720, and 9720 − 220 =
            ' 9500.
            Temp_TotalPremium = Temp_TotalPremium - (Temp_TotalPremium Mod 250)

            ' Yearly benefit is 110% of sum assured plus accrued bonus plus After10. At year 5 in
            ' the example above: 110000 + 20000 + 0 = 130000.
            YearlyBonusFFEX = SA_Accured_Bonus * 1.1 + BonusRider2013 + After10

            AllBenefit = DABPremiumWise + YearlyBonusFFEX
            AllBenefit = DABPremiumWise + YearlyBonusFFEX


            ' DAB is left out of AllBenefit up to age 18 inclusive. The 836 routine uses strictly
            ' under 18.
            If CInt(YearCount) <= 18 Then
                AllBenefit = YearlyBonusFFEX
            End If

            ' The case-sensitive "No" drops the DAB premium from the year's premium; the DAB
            ' amount itself stays in AllBenefit.
            If DABYesNo.Equals("No") Then

                FFEX = 0

            End If

            ' One installment plus the yearly DAB and rider premiums. TotalPremium on the next
            ' line is used only to test for a positive total before the tax factor is applied.
            First10YearsDabPremium = First10YearsDabPremium + FFEX + RiderPremium

            TotalPremium = First10YearsDabPremium + FFEX + RiderPremium
            ' Year 1 uses FirstYear_Tax and later years use RestYear_Tax. The product is rounded
            ' (midpoint to even) and then multiplied by the installment count. For example, 5100 ×
            ' 1.05 = 5355, and for Y mode 5355 × 1 = 5355.
            If Counter > 1 Then
                If TotalPremium > 0 Then
                    TotalPremium = System.Math.Round(First10YearsDabPremium * RestYear_Tax) * Flag_First
                End If
            Else

                If TotalPremium > 0 Then
                    TotalPremium = System.Math.Round(First10YearsDabPremium * FirstYear_Tax) * Flag_First
                End If
            End If

            ' No premium is shown after the premium-paying term.
            If Counter > PPT Then TotalPremium = 0

            TotalPaidOfLoan = TAX

            BalanceToPay = 0

            ' Only the first 100000 of the premium is used for the TAX percentage. For example, a
            ' premium of 150000 with TAX 30 gives a Security of 30000 and leaves 120000.
            BalanceToPay = If(TotalPremium <= 100000, TotalPremium, 100000)
            Security = System.Math.Round((BalanceToPay * TotalPaidOfLoan) / 100)
            SecurityForMaturity = TotalPremium - Security


            ' Mode is a ByVal copy, but it is rewritten here and read again at the top of the next
            ' year, so years 2 onward see the shortened code. SS or NACH modes become M, and a
            ' code starting with S becomes O, which matches none of the branches above.
            If Mode.Contains("SS") OrElse Mode.Contains("NACH") Then Mode = "M"

            Mode = Mode.Substring(0, 1)
            If Mode.Equals("S") Then Mode = "O"

            ' GetRate takes every argument as text and returns at least two integers. The first is
            ' shown in the eighth grid column and the second in the ninth.
            Dim r As Integer()

            'GET RATE
            r = GetRate(OBonusRate, OLaonRate, CStr(Counter), Mode, CStr(Premium), CStr(SA_Accured_Bonus), CStr(Term), CStr(PPT))

            Dim Rate1 As Integer = r(0)
            Dim Rate2 As Integer = r(1)

            ' These replace the surrender and loan values computed earlier in the year before the
            ' row is added.
            Temp_TotalPremium = Rate2
            LHTotalPaid = Rate1


            ' Each value is truncated with Fix and converted with CInt before Math.Round. A value
            ' outside the Integer range makes CInt throw OverflowException. The last column is 0
            ' for every policy year.
            DGV.Rows.Add(Duration, CInt(YearCount), System.Math.Round(CInt(Fix(YearlyBonusFFEX))), System.Math.Round(CInt(Fix(AllBenefit))),
                         System.Math.Round(CInt(Fix(TotalPremium))), System.Math.Round(CInt(Fix(Security))), System.Math.Round(CInt(Fix(SecurityForMaturity))),
                         System.Math.Round(CInt(Fix(LHTotalPaid))), System.Math.Round(CInt(Fix(Temp_TotalPremium))), System.Math.Round(0))
        Loop


        ' Maturity is taken from the final loop year's sum assured, bonus and After10. The
        ' branches below depend on that loop having run at least once.
        If X.ConvertToPension.Equals("YES") Then
            YearCount = CInt(YearCount) + 1
            Duration = Duration + 1
            Maturity = SA_Accured_Bonus + BonusRider2013 + After10
            Pension_Rider_VR = 0
            ' A PensionRet818 percentage of maturity is paid at once. If it were 25, a maturity of
            ' 200000 would give 50000 in the last column. The remaining 150000 is divided by
            ' FirstYear_Tax189 to give the yearly figure passed on.
            Pension_Rider_ABR = CInt(System.Math.Round(Maturity * PensionRet818 / 100))
            Pension_Rider_VR = CInt(System.Math.Round((Maturity - Pension_Rider_ABR) / FirstYear_Tax189))
            DGV.Rows.Add(Duration, CInt(YearCount), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(Fix(Pension_Rider_ABR)))
            ' PensionFlow2 receives the yearly figure together with the year and age reached so
            ' far, and continues adding rows to the same grid.
            Call PensionFlow2(Pension_Rider_VR, YearCount, Duration, pensionNo, DGV)
        ElseIf SO > 1 Then
            Endowment_ABR = 0
            Endowment_VR = 0
            For i As Integer = 1 To SO

                ' The two factors from SettlementOption are per thousand of maturity. Maturity is
                ' the same in every iteration, so only the factors change the row amounts.
                Dim ChetMaxVariable() As Double = SettlementOption(SO, i)
                Endowment_ABR = ChetMaxVariable(0)
                Endowment_VR = ChetMaxVariable(1)

                YearCount = CInt(YearCount) + 1
                Duration = Duration + 1
                Maturity = SA_Accured_Bonus + BonusRider2013 + After10

                ' For example, factor 250 on a maturity of 200000 gives 50000. The FR value fills
                ' both benefit columns, and CR fills the last column.
                Endowment_CR = System.Math.Round((Endowment_ABR * Maturity) / 1000)
                Endowment_FR = System.Math.Round((Maturity * Endowment_VR) / 1000)
                DGV.Rows.Add(Duration, CInt(YearCount), System.Math.Round(CInt(Fix(Endowment_FR))), System.Math.Round(CInt(Fix(Endowment_FR))), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(Endowment_CR))))
            Next
        Else
            ' Default case: one extra year whose last column holds the whole maturity amount.
            YearCount = CInt(YearCount) + 1
            Duration = Duration + 1
            Maturity = SA_Accured_Bonus + BonusRider2013 + After10
            DGV.Rows.Add(Duration, CInt(YearCount), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(Maturity))))

        End If

    End Sub
#End Region


#Region "GSF-ENDOW-836"

    ''' <summary>
    ''' Same yearly layout as GSF_ENDOW833, with four differences: the DAB premium comes from a
    ''' term-based factor on DAB, surrender and loan use separate premium and bonus SV factors, the
    ''' yearly benefit adds the term rider's element 0 instead of After10, and the bonus counted
    ''' includes the current year.
    ''' </summary>
    Public Shared Sub GSF_ENDOW836(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView)

        GetGSVF(Plan, Term)

        Dim OLaonRate, OBonusRate As String
        OLaonRate = GetLaonRate(Plan, Term)
        OBonusRate = GetBonusRate(Plan, Term, PPT)
        ' The match is case-sensitive, and the Double becomes the String passed to GetRate.
        If BonusChange.Equals("Yes") Then OBonusRate = Bonus


        Dim C_Premium As Double = 0.0
        Dim TR_ForAllBen_AfterTR As Double = 0.0
        Dim DABYesNo_PR As Double = 0.0
        Dim Counter As Integer = 0
        Dim Flag As String = vbNullString
        Dim Duration As Integer = 0
        Dim TotalPaid As Double = 0.0
        Dim BonusRate2013 As Double = 0.0
        Dim BonusRider2013 As Double = 0.0
        Dim Assured_Death_Benefit As Double = 0.0
        Dim After10 As Double = 0.0
        Dim Rest As Double = 0.0
        Dim LHPaid As Double = 0.0
        Dim DABPremiumWise As Double = 0.0
        Dim TotalPremium As Double = 0.0
        Dim Temp_TotalPremium As Double = 0.0
        Dim LHTotalPaid As Double = 0.0
        Dim Maturity As Double = 0.0
        Dim YearlyBonusFFEX As Double = 0.0
        Dim AllBenefit As Double = 0.0
        Dim Security As Double = 0.0
        Dim SecurityForMaturity As Double = 0.0
        Dim YearCount As String = vbNullString
        Dim SA_Accured_Bonus As Double = 0.0
        Dim ModeType As String = vbNullString
        Dim TR As Double = 0.0
        Dim DABYesNo_Value As Double = 0.0
        Dim BSV As Double = 0.0
        Dim FAB As Double = 0.0
        Dim B_Sur_Val As Double = 0.0
        Dim FFEX As Double = 0.0


        Dim CIRRiderYesNo_PR() As Double = {0, 0, 0, 0, 0}

        Dim CIR_Annual_Premium As Double = 0.0

        Dim CIR_Half_Yearly_Premium As Double = 0.0

        Dim CIR_Quarterly_Premium As Double = 0.0

        Dim CIR_Monthly_Premium As Double = 0.0

        Dim TRRiderYesNo_Pr() As Double = {0, 0, 0, 0, 0}

        Dim TR_AllBenefit As Double = 0.0

        Dim TR_Annual_Premium As Double = 0.0

        Dim TR_Half_Yearly_Premium As Double = 0.0

        Dim TR_Quarterly_Premium As Double = 0.0

        Dim TR_Monthly_Premium As Double = 0.0


        If CIRYes = "YES" Then
            CIRRiderYesNo_PR = CIRPremium(Plan, Term, PPT, Age, SA)
            CIR_Annual_Premium = CIRRiderYesNo_PR(1)
            CIR_Half_Yearly_Premium = CIRRiderYesNo_PR(2)
            CIR_Quarterly_Premium = CIRRiderYesNo_PR(3)
            CIR_Monthly_Premium = CIRRiderYesNo_PR(4)
        End If


        If TRYes = "YES" Then
            TRRiderYesNo_Pr = TermRiderPremium(Plan, Term, PPT, Age, SA)
            TR_ForAllBen_AfterTR = TRRiderYesNo_Pr(0)
            TR_Annual_Premium = TRRiderYesNo_Pr(1)
            TR_Half_Yearly_Premium = TRRiderYesNo_Pr(2)
            TR_Quarterly_Premium = TRRiderYesNo_Pr(3)
            TR_Monthly_Premium = TRRiderYesNo_Pr(4)
        End If

        ' These are rider premiums only: term plus CIR per mode, or 0 when neither is chosen.
        Dim Assured_And_Bonus_AfterTR As Double = TR_Annual_Premium + CIR_Annual_Premium
        Dim Half_Yearly_Assured_And_Bonus_AfterTR As Double = TR_Half_Yearly_Premium + CIR_Half_Yearly_Premium
        Dim Quatery_Assured_And_Bonus_AfterTR As Double = TR_Quarterly_Premium + CIR_Quarterly_Premium
        Dim Monthly_Assured_And_Bonus_AfterTR As Double = TR_Monthly_Premium + CIR_Monthly_Premium


        Dim RiderPremium As Double = 0.0

        Dim ModeYearWise As Integer
        Dim MonthlyAmount, First10YearsDabPremium, Flag_First, Return_Of_Premium, TotalPaidOfLoan, BalanceToPay As Double
        Dim Pension_Rider_ABR, Pension_Rider_VR As Integer
        Dim Endowment_ABR, Endowment_VR, Endowment_CR, Endowment_FR As Double

        Do While Counter < Term

            Flag = "Y"
            Counter = Counter + 1
            YearCount = Age + Counter - 1

            Duration = CInt(DOC.Substring(6, 4)) + Counter - 1

            SA_Accured_Bonus = SA

            TotalPaid = 1

            BonusRate2013 = m.Bonus2013(Term, Plan)

            If BonusChange.Equals("Yes") Then BonusRate2013 = Bonus


            BonusRider2013 = System.Math.Round(BonusRate2013 * SA_Accured_Bonus * Counter / 1000)

            If Counter >= 15 Then
                FAB = m.Fab2007(CInt(Fix(SA_Accured_Bonus)), Counter)
            Else
                Assured_Death_Benefit = 0
            End If

            If Flag.Equals("N") Then FAB = 0

            Assured_Death_Benefit = FAB

            After10 = System.Math.Round(SA_Accured_Bonus * FAB / 1000)

            Rest = 0
            LHPaid = 0

            TR = TR_ForAllBen_AfterTR
            DABYesNo_Value = DABYesNo_PR

            ModeType = Mode

            ModeYearWise = 0

            If (ModeType.Substring(0, 1).Equals("Y")) OrElse (ModeType.Substring(0, 1).Equals("S")) Then
                ModeYearWise = 1
                RiderPremium = Assured_And_Bonus_AfterTR
            ElseIf (ModeType.Substring(0, 1).Equals("H")) Then
                ModeYearWise = 2
                RiderPremium = Half_Yearly_Assured_And_Bonus_AfterTR * 2
            ElseIf (ModeType.Substring(0, 1).Equals("Q")) Then
                ModeYearWise = 4
                RiderPremium = Quatery_Assured_And_Bonus_AfterTR * 4
            ElseIf (ModeType.Substring(0, 1).Equals("M")) Then
                ModeYearWise = 12
                RiderPremium = Monthly_Assured_And_Bonus_AfterTR * 12
            ElseIf (ModeType.Substring(0, 1).Equals("E")) Then
                ModeYearWise = 12
                RiderPremium = Monthly_Assured_And_Bonus_AfterTR * 12
            End If

            MonthlyAmount = DABPremiumWise / 1000 / ModeYearWise

            If CInt(YearCount) <= 70 Then
                DABPremiumWise = DAB
            Else
                DABPremiumWise = 0
            End If


            First10YearsDabPremium = Premium
            Flag_First = 0

            C_Premium = Premium
            Return_Of_Premium = 0


            ' Per-unit DAB rate: 0.0014 by default, 0.00125 for a 21-year term and 0.0013 for a
            ' 25-year term.
            Dim DABFactor As Double = 0.0014

            If Term = 21 Then DABFactor = 0.00125
            If Term = 25 Then DABFactor = 0.0013

            If CInt(YearCount) > 75 Then
                C_Premium = C_Premium - MonthlyAmount
                TotalPremium = System.Math.Round(C_Premium * ModeYearWise)

            Else


                If (ModeType.Substring(0, 1).Equals("Y")) Then
                    TotalPremium = C_Premium
                    ' For example, DAB 100000 at 0.0014 gives 140 for yearly mode.
                    FFEX = System.Math.Round(DAB * DABFactor)
                    FFEX = FFEX * 1
                    Return_Of_Premium = Premium
                    Flag_First = 1

                ElseIf (ModeType.Substring(0, 1).Equals("H")) Then
                    TotalPremium = C_Premium * 2
                    ' Non-yearly modes divide before rounding and are not multiplied back up. For
                    ' example, DAB 100000 in H mode gives round(70) = 70, and in M mode gives
                    ' round(11.67) = 12.
                    FFEX = System.Math.Round(DAB * DABFactor / 2)
                    Return_Of_Premium = Premium * 2
                    Flag_First = 2
                ElseIf (ModeType.Substring(0, 1).Equals("Q")) Then
                    TotalPremium = C_Premium * 4
                    FFEX = System.Math.Round(DAB * DABFactor / 4)
                    Return_Of_Premium = Premium * 4
                    Flag_First = 4
                ElseIf (ModeType.Substring(0, 1).Equals("M")) Then
                    TotalPremium = C_Premium * 12
                    FFEX = System.Math.Round(DAB * DABFactor / 12)
                    Return_Of_Premium = Premium * 12
                    Flag_First = 12
                ElseIf (ModeType.Substring(0, 1).Equals("E")) Then
                    TotalPremium = C_Premium * 12
                    FFEX = System.Math.Round(DAB * DABFactor / 12)
                    Return_Of_Premium = Premium * 12
                    Flag_First = 12

                End If

            End If


            ' Both SV factors are percentages looked up for completed years (Counter − 1).
            Dim SVondue_of_Prms836 As Double = SVofPrms836(Counter - 1, Term)
            Dim SVondue_of_Bnses836 As Double = SVofBonuses836(Counter - 1, Term)
            Dim Tot_Bnses836 As Double = System.Math.Round(SA_Accured_Bonus / 1000 * BonusRate2013 * (Counter - 1))
            Dim Tot_Bnses_D836 As Double = System.Math.Round(SA_Accured_Bonus / 1000 * BonusRate2013 * Counter)
            ' Premiums counted stop at PPT. Counter 5 with PPT 10 counts 4 premiums, and Counter
            ' 15 counts 10.
            Dim Using_loop_Yr_pd_in_y836 As Integer = Counter
            If Using_loop_Yr_pd_in_y836 > PPT Then
                Using_loop_Yr_pd_in_y836 = PPT + 1
            End If
            ' For example, Premium 5000 with 4 years paid gives 20000.
            Dim Premium_paid_in_y836 As Double = System.Math.Round(Premium * (Using_loop_Yr_pd_in_y836 - 1))
            Dim FirstYearBonusRider As Double = System.Math.Round(Tot_Bnses836 * SVondue_of_Bnses836 / 100)
            Dim Premiums836 As Double = System.Math.Round(Premium_paid_in_y836 * SVondue_of_Prms836 / 100)
            ' The bonus term uses completed years. With SA 100000, rate 40 and Counter 5, bonus is
            ' 16000; at 20% that adds 3200. Premiums of 20000 at 30% add 6000, so the total is
            ' 9200.
            Temp_TotalPremium = System.Math.Round(FirstYearBonusRider + Premiums836)
            LHTotalPaid = Temp_TotalPremium * 0.9
            ' 90% of the surrender value, rounded down to a multiple of 250. For example, 9200 ×
            ' 0.9 = 8280, which becomes 8250.
            LHTotalPaid = LHTotalPaid - (LHTotalPaid Mod 250)

            ' No surrender or loan value is shown in the first three years.
            If Counter <= 3 Then
                Temp_TotalPremium = 0
                LHTotalPaid = 0
            End If

            ' TotalPaid is 1 here, so this is SA plus the term rider's element 0 (0 without that
            ' rider) plus bonus accrued through the current year.
            YearlyBonusFFEX = SA_Accured_Bonus * TotalPaid + TR + Tot_Bnses_D836

            AllBenefit = DABPremiumWise + YearlyBonusFFEX

            ' DAB is excluded only below age 18.
            If CInt(YearCount) < 18 Then
                AllBenefit = YearlyBonusFFEX
            End If

            If DABYesNo.Equals("No") Then FFEX = 0

            First10YearsDabPremium = First10YearsDabPremium + FFEX + RiderPremium


            ' Same tax step as the 833 routine: FirstYear_Tax in year 1, RestYear_Tax after, each
            ' multiplied by Flag_First. Ages above 75 leave Flag_First 0.
            TotalPremium = First10YearsDabPremium + FFEX + RiderPremium
            If Counter > 1 Then
                If TotalPremium > 0 Then
                    TotalPremium = System.Math.Round(First10YearsDabPremium * RestYear_Tax) * Flag_First
                End If
            Else

                If TotalPremium > 0 Then
                    TotalPremium = System.Math.Round(First10YearsDabPremium * FirstYear_Tax) * Flag_First
                End If
            End If

            If Counter > PPT Then TotalPremium = 0

            TotalPaidOfLoan = TAX

            BalanceToPay = 0

            ' The TAX percentage applies to at most 100000 of the premium.
            BalanceToPay = If(TotalPremium <= 100000, TotalPremium, 100000)
            Security = System.Math.Round((BalanceToPay * TotalPaidOfLoan) / 100)
            SecurityForMaturity = TotalPremium - Security


            ' The rewritten Mode carries into the next year's ModeType, so later years use the
            ' shortened code.
            If Mode.Contains("SS") OrElse Mode.Contains("NACH") Then Mode = "M"

            Mode = Mode.Substring(0, 1)
            If Mode.Equals("S") Then Mode = "O"

            Dim r As Integer()

            'GET RATE
            r = GetRate(OBonusRate, OLaonRate, CStr(Counter), Mode, CStr(Premium), CStr(SA_Accured_Bonus), CStr(Term), CStr(PPT))

            Dim Rate1 As Integer = r(0)
            Dim Rate2 As Integer = r(1)

            ' The GetRate values replace the locally computed surrender and loan figures. Rate1
            ' lands in the eighth column and Rate2 in the ninth, matching the 833 routine.
            LHTotalPaid = Rate2
            Temp_TotalPremium = Rate1
            DGV.Rows.Add(Duration, CInt(YearCount), System.Math.Round(CInt(Fix(YearlyBonusFFEX))), System.Math.Round(CInt(Fix(AllBenefit))), System.Math.Round(CInt(Fix(TotalPremium))), System.Math.Round(CInt(Fix(Security))), System.Math.Round(CInt(Fix(SecurityForMaturity))), System.Math.Round(CInt(Fix(Temp_TotalPremium))), System.Math.Round(CInt(Fix(LHTotalPaid))), System.Math.Round(0))
        Loop

        ' Maturity uses BonusRider2013 and After10, both left at 0 by this routine's loop.
        ' Maturity here therefore equals SA.
        If X.ConvertToPension.Equals("YES") Then
            YearCount = CInt(YearCount) + 1
            Duration = Duration + 1
            Maturity = SA_Accured_Bonus + BonusRider2013 + After10
            Pension_Rider_VR = 0
            Pension_Rider_ABR = CInt(System.Math.Round(Maturity * PensionRet818 / 100))
            Pension_Rider_VR = CInt(System.Math.Round((Maturity - Pension_Rider_ABR) / FirstYear_Tax189))
            DGV.Rows.Add(Duration, CInt(YearCount), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(Fix(Pension_Rider_ABR)))
            Call PensionFlow2(Pension_Rider_VR, YearCount, Duration, pensionNo, DGV)
        ElseIf SO > 1 Then
            Endowment_ABR = 0
            Endowment_VR = 0
            ' One row per settlement year, each using the factor pair SettlementOption returns for
            ' that position.
            For i As Integer = 1 To SO

                Dim ChetMaxVariable() As Double = SettlementOption(SO, i)
                Endowment_ABR = ChetMaxVariable(0)
                Endowment_VR = ChetMaxVariable(1)

                YearCount = CInt(YearCount) + 1
                Duration = Duration + 1
                Maturity = SA_Accured_Bonus + BonusRider2013 + After10

                Endowment_CR = System.Math.Round((Endowment_ABR * Maturity) / 1000)
                Endowment_FR = System.Math.Round((Maturity * Endowment_VR) / 1000)
                DGV.Rows.Add(Duration, CInt(YearCount), System.Math.Round(CInt(Fix(Endowment_FR))), System.Math.Round(CInt(Fix(Endowment_FR))), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(Endowment_CR))))
            Next
        Else
            ' One closing row holding the maturity amount in the last column.
            YearCount = CInt(YearCount) + 1
            Duration = Duration + 1
            Maturity = SA_Accured_Bonus + BonusRider2013 + After10
            DGV.Rows.Add(Duration, CInt(YearCount), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(Maturity))))
        End If

    End Sub
#End Region


#End Region


End Class
