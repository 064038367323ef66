' Builds a year-by-year illustration for three plans. Each method adds one DataGridView row per
' policy year and then a closing row one year past the term. Each loops Year from 1 to Term,
' taking the calendar year from DOC and the age from Age, and works out that year's benefit,
' premium with tax, tax rebate, net premium and surrender figures in a fixed ten-column order.
' After the loop, X.ConvertToPension decides the closing row: either the maturity amount is split
' into a pension row plus a call to PensionFlow2, or it is written as one amount. Rates come from
' Common and other helper methods, and every result goes into the grid passed ByRef.
Partial Public Class AllCal

    ''' <summary>
    ''' Shows SA as the benefit, SA plus DAB cover while age is at most 70, the premium including
    ''' the DAB rider, the rebate, the net premium and two surrender values, then a maturity row of
    ''' SA plus an addition that depends on the term. Premium is treated as one instalment and is
    ''' scaled by the number of instalments per year that the first letter of Mode sets.
    ''' </summary>
    Public Shared Sub GSF_ENDOW827(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByRef DGV As DataGridView, ByVal Loyal As Double, ByVal LoyalChange As String)
        Dim PremQ As Double = 0.0
        Dim PremTotal As Double = 0.0
        Dim PremTotal12 As Double = 0.0
        Dim PremQ12 As Double = 0.0

        Dim Year As Integer = 0
        Dim FirstTime As String = Nothing

        Dim Age_1 As String = Nothing

        Dim FAB As Double = 0.0
        Dim DBP As Double = 0.0

        Dim FAB1 As Double = 0.0 'DAB
        Dim BasicS As Double = 0.0
        Dim TotalP As Double = 0.0
        Dim DeathSuPo As Double = 0.0
        Dim CIR As Double = 0.0
        Dim FAB2 As Double = 0.0
        Dim FAB3 As Double = 0.0
        Dim FABBon As Double = 0.0
        Dim DBPPA As Double = 0.0

        Dim BONUSBase As Double = 0.0
        Dim YOP1 As Integer = 0

        Dim Bonus1 As Double = 0.0
        Dim SV As Double = 0.0
        Dim sv1 As Double = 0.0

        Dim SVFactor As Double = 0.0

        While Year < Term
            FirstTime = "Y"
            Year = Year + 1
            ' Age_1 is the age in this policy year: the entry age in year 1, then one more each
            ' year.
            Age_1 = Convert.ToString(Age + Year - 1)
            ' Reads a four-digit year from index 6 to 9 of DOC, as in a dd/mm/yyyy date; if DOC is
            ' shorter than 10 characters or has non-digits there, Substring or Convert.ToInt32
            ' throws. Example: a DOC ending in 2020 with Year 3 gives 2022.
            YOP1 = Convert.ToInt32((DOC.Substring(6, 4))) + Year - 1
            BONUSBase = SA
            Bonus1 = 1.0

            If (FirstTime.Equals("N")) Then
                FABBon = 0
            End If
            FAB2 = FABBon
            FAB = System.Math.Round(BONUSBase * FABBon / 1000)

            DBP = 0.0
            SV = 0.0
            DeathSuPo = (TotalP)
            CIR = (BasicS)

            Dim BMode As String = Mode

            Dim BModeNo As Integer = 0

            ' Sets instalments per year from the first letter of Mode, with S counted as one; any
            ' other letter leaves BModeNo at 0, so the Double divisions by it give Infinity or NaN
            ' rather than an exception.
            If (BMode.Substring(0, 1).Equals("Y") OrElse BMode.Substring(0, 1).Equals("S")) Then
                BModeNo = 1
            ElseIf (BMode.Substring(0, 1).Equals("H")) Then
                BModeNo = 2
            ElseIf (BMode.Substring(0, 1).Equals("Q")) Then
                BModeNo = 4
            ElseIf (BMode.Substring(0, 1).Equals("M")) Then
                BModeNo = 12
            ElseIf (BMode.Substring(0, 1).Equals("E")) Then
                BModeNo = 12
            End If

            ' Uses FAB1 as the previous year left it, because FAB1 is set from DAB only on the
            ' next step; in year 1 FAB1 is 0, so the fee is 0.
            Dim POLICY_FEE_D As Double = FAB1 / 1000 / BModeNo

            ' DAB cover applies only up to age 70; it feeds DBPPA and next year's POLICY_FEE_D.
            If (Convert.ToInt32(Age_1)) <= 70 Then
                FAB1 = DAB
            Else
                FAB1 = 0
            End If

            Dim TotalPrem1 As Double = Premium
            Dim DPD As Double = 0
            PremTotal = Premium
            Dim DPD1 As Double = 0.0

            ' Past age 70, and for mode S, no branch sets DPD, so it stays 0. Otherwise each mode
            ' sets DPD to its instalment count, DPD1 to the yearly premium and FAB3 to the DAB
            ' rider instalment at 0.5 per thousand of DAB. Example: DAB 100000 paid quarterly
            ' gives 50 / 4 = 12.5, which Math.Round takes to 12 (half to even).
            If ((Convert.ToInt32(Age_1)) > 70) Then

                PremTotal = PremTotal - POLICY_FEE_D
                PremQ = System.Math.Round(PremTotal * BModeNo)

            Else
                If (BMode.Substring(0, 1).Equals("Y")) Then
                    PremQ = PremTotal

                    FAB3 = System.Math.Round(DAB * 0.0005)
                    DPD1 = Premium
                    DPD = 1

                ElseIf (BMode.Substring(0, 1).Equals("H")) Then
                    PremQ = PremTotal * 2
                    FAB3 = System.Math.Round(DAB * 0.0005 / 2)
                    DPD1 = Premium * 2
                    DPD = 2

                ElseIf (BMode.Substring(0, 1).Equals("Q")) Then
                    PremQ = PremTotal * 4
                    FAB3 = System.Math.Round(DAB * 0.0005 / 4)
                    DPD1 = Premium * 4
                    DPD = 4

                ElseIf (BMode.Substring(0, 1).Equals("M")) Then
                    PremQ = PremTotal * 12
                    FAB3 = System.Math.Round(DAB * 0.0005 / 12)
                    DPD1 = Premium * 12
                    DPD = 12

                ElseIf (BMode.Substring(0, 1).Equals("E")) Then
                    PremQ = PremTotal * 12
                    FAB3 = System.Math.Round(DAB * 0.0005 / 12)
                    DPD1 = Premium * 12
                    DPD = 12
                End If

            End If


            ' DPD1 becomes the premium paid to date, the yearly premium times years completed; for
            ' example 24000 × 5 = 120000 in year 5.
            DPD1 = DPD1 * Year

            Dim CPV As Double = 0.0

            ' SVof827 gives a percentage for this year and term, and CPV applies it to premiums
            ' paid. sv1 takes 70% of that, rounded, then drops to a multiple of 250: SV 10500
            ' gives 7350, less 100, so 7250.
            SVFactor = SVof827(Year, Term)

            CPV = System.Math.Round(DPD1 * SVFactor / 100)
            SV = CPV
            sv1 = System.Math.Round(SV * 0.7)
            sv1 = sv1 - (sv1 Mod 250.0)

            ' No surrender value is shown in years 1 to 3.
            If (Year < 4) Then
                CPV = 0
                sv1 = 0
                SV = 0
            End If

            If (Year > 5) Then
                DBP = BONUSBase
            Else
                DBP = BONUSBase
            End If

            ' DBPPA is SA plus DAB while age is at most 70, and SA alone after that.
            DBPPA = FAB1 + DBP

            ' The rebate stays only if the mode is not S, Term is at least 10 and SA is at least
            ' ten times PremQ, which here still holds the yearly premium from the mode step.
            ' Example: SA 500000 against 60000 a year is 8.3 times, so ansTax becomes 0.
            Dim ansTax As Double = TAX

            If (BMode.Substring(0, 1).Equals("S")) Then
                ansTax = 0
            Else
                If (Term < 10) Then
                    ansTax = 0
                Else
                    If ((BONUSBase / PremQ) < 10) Then
                        ansTax = 0
                    End If
                End If
            End If

            ' Without the DAB option, the rider instalment is dropped before it joins the premium.
            If (DABYesNo.Equals("No")) Then
                FAB3 = 0
            End If

            ' TotalPrem1 is one instalment of base premium plus DAB rider. PremQ is set here only
            ' to test its sign: if positive, it becomes that instalment times Common.FirstYear_Tax
            ' in year 1 or Common.RestYear_Tax later, rounded, then times DPD, so it is 0 whenever
            ' DPD is 0.
            TotalPrem1 = TotalPrem1 + FAB3
            PremQ = TotalPrem1 + FAB3

            If (Year > 1) Then
                If (PremQ > 0) Then
                    PremQ = (System.Math.Round(TotalPrem1 * Common.RestYear_Tax)) * DPD
                End If
            Else
                If (PremQ > 0) Then
                    PremQ = (System.Math.Round(TotalPrem1 * Common.FirstYear_Tax)) * DPD
                End If
            End If


            Dim TaxPP1 As Double = 0.0
            ' The rebate is worked out on at most 100000 of premium. Example: PremQ 120000 at 15
            ' gives 15000, so PremQ12 is 105000.
            TaxPP1 = If(PremQ <= 100000, PremQ, 100000)
            PremTotal12 = System.Math.Round(TaxPP1 * ansTax / 100)
            PremQ12 = PremQ - PremTotal12


            ' Columns in order are calendar year, age, DBP, DBPPA, PremQ, PremTotal12, PremQ12,
            ' SV, sv1, and 0 in the last column, which only the closing row fills. CInt(Fix(..))
            ' truncates toward zero and throws OverflowException outside the Int32 range.
            DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(CInt(Fix(DBP))), System.Math.Round(CInt(Fix(DBPPA))), System.Math.Round(CInt(Fix(PremQ))), System.Math.Round(CInt(Fix(PremTotal12))), System.Math.Round(CInt(Fix(PremQ12))), System.Math.Round(CInt(Fix(SV))), System.Math.Round(CInt(Fix(sv1))), System.Math.Round(0))

        End While

        ' The closing row sits one year past the last policy year. If Term is 0 or less the loop
        ' never runs, Age_1 is still Nothing, and Convert.ToInt32 reads it as 0.
        If X.ConvertToPension.Equals("YES") Then
            Age_1 = Convert.ToString(Convert.ToInt32(Age_1) + 1)
            YOP1 = YOP1 + 1
            Dim endow As Double = 0.0
            Dim GSF19PADB As Double = 0.0


            ' endow is 25 per thousand for each year of term from 10 to 20, so Term 15 gives 375;
            ' any other term gets 0 unless LoyalChange is Yes, in which case Loyal replaces it.
            If Term = 10 Then
                endow = 250
            End If
            If Term = 11 Then
                endow = 275
            End If
            If Term = 12 Then
                endow = 300
            End If
            If Term = 13 Then
                endow = 325
            End If
            If Term = 14 Then
                endow = 350
            End If
            If Term = 15 Then
                endow = 375
            End If
            If Term = 16 Then
                endow = 400
            End If
            If Term = 17 Then
                endow = 425
            End If
            If Term = 18 Then
                endow = 450
            End If
            If Term = 19 Then
                endow = 475
            End If
            If Term = 20 Then
                endow = 500
            End If

            If LoyalChange.Equals("Yes") Then
                endow = Loyal
            End If
            ' Example: SA 200000 and Term 15 give 200 × 375 = 75000, so GSF19RTNF19 is 275000.
            GSF19PADB = System.Math.Round(((BONUSBase / 1000) * endow))

            Dim GSF19RTNF19 As Double = 0.0

            GSF19RTNF19 = (BONUSBase + GSF19PADB)

            Dim naMATPENA5 As Integer
            Dim naMATABNA3 As Integer = 0

            'Pension
            naMATPENA5 = System.Math.Round((GSF19RTNF19 * Common.PensionRet818) / 100)
            ' Common.PensionRet818 is the percent of the maturity amount placed in the last
            ' column; assigning Math.Round's Double to an Integer rounds half to even. The
            ' remainder, divided by Common.FirstYear_Tax189, goes to PensionFlow2 together with
            ' the age, the year, Common.pensionNo and the grid.
            naMATABNA3 = System.Math.Round((GSF19RTNF19 - naMATPENA5) / Common.FirstYear_Tax189)

            DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(Fix(naMATPENA5)))
            PensionFlow2(naMATABNA3, Age_1, YOP1, Common.pensionNo, DGV)

        Else

            ' Without pension conversion, the same SA-plus-addition amount is written as one row,
            ' in the last column.
            Age_1 = Convert.ToString(Convert.ToInt32(Age_1) + 1)
            YOP1 = YOP1 + 1
            Dim endow As Double = 0.0
            Dim GSF19PADB As Double = 0.0

            If Term = 10 Then
                endow = 250
            End If
            If Term = 11 Then
                endow = 275
            End If
            If Term = 12 Then
                endow = 300
            End If
            If Term = 13 Then
                endow = 325
            End If
            If Term = 14 Then
                endow = 350
            End If
            If Term = 15 Then
                endow = 375
            End If
            If Term = 16 Then
                endow = 400
            End If
            If Term = 17 Then
                endow = 425
            End If
            If Term = 18 Then
                endow = 450
            End If
            If Term = 19 Then
                endow = 475
            End If
            If Term = 20 Then
                endow = 500
            End If

            If LoyalChange.Equals("Yes") Then
                endow = Loyal
            End If

            GSF19PADB = System.Math.Round(((BONUSBase / 1000) * endow))

            Dim GSF19RTNF19 As Double = 0.0

            GSF19RTNF19 = (BONUSBase + GSF19PADB)
            DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(GSF19RTNF19))))
        End If
    End Sub

    ''' <summary>
    ''' Grows SA by a yearly simple bonus and, from year 15, an extra bonus. Premiums add DAB,
    ''' term-rider and CI-rider costs, and surrender values come from a paid-up value. At maturity
    ''' the amount is either split for pension, spread over SO settlement rows, or paid in one row.
    ''' </summary>
    Public Shared Sub GSF_ENDOW830(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView)

        Dim PremQ As Double = 0.0
        Dim PremTotal As Double = 0
        Dim PremTotal2, PremTotal12, PremQ12 As Double

        Dim Year As Integer = 0
        Dim FirstTime As String = Nothing

        Dim Age_1 As String = Nothing

        Dim DBP As Double = 0.0

        Dim TERMRIDER_SINGLE As Double = 0.0
        Dim CIRider_SINGLE As Double = 0.0

        Dim FAB1 As Double = 0.0
        Dim DeathSuPo As Double = 0.0
        Dim CIR As Double = 0.0
        Dim FAB2 As Double = 0.0
        Dim FABBON As Double = 0.0
        Dim FAB0 As Double = 0.0

        Dim BONUSBase As Double = 0.0
        Dim BONUSAmt As Double = 0.0
        Dim bsic2014 As Double = 0.0
        Dim YOP1 As Integer = 0
        Dim BMode As String = Nothing

        Dim Bonus1 As Double = 0.0
        Dim SV As Double = 0.0
        Dim sv1 As Double = 0.0
        Dim SVRate As Double = 0.0
        Dim CPV As Double = 0.0
        Dim DPD1scv As Double = 0.0
        Dim DPO1 As Double = 0.0
        Dim TBASIC1 As Double = 0.0
        Dim TotalGuaranteeAddBonus As Double = 0.0

        PremTotal2 = 0.0
        PremTotal12 = 0.0
        PremQ12 = 0.0

        ' calDAB returns DAB instalments in slots; slots 0, 1, 2 and 4 serve modes Y, H, Q and M/E
        ' below, and slot 3 is not read.
        Dim PremA2013 As Double() = calDAB(Plan, Age, Term, PPT, SA)
        Dim PremAY As Double = PremA2013(0)
        Dim PremAHY As Double = PremA2013(1)
        Dim PremAQ As Double = PremA2013(2)
        Dim PremAM As Double = PremA2013(4)

        ' The rider arrays start at zero, so a rider that is not chosen adds nothing to
        ' Prem11–Prem14.
        Dim CIS2014(4), CIS_SP2014, CIS_Y2014, CIS_Q2014, CIS_M2014 As Double
        CIS2014(0) = 0
        CIS2014(1) = 0
        CIS2014(2) = 0
        CIS2014(3) = 0
        CIS2014(4) = 0
        CIS_SP2014 = 0.0
        CIS_Y2014 = 0.0
        CIS_Q2014 = 0.0
        CIS_M2014 = 0.0

        Dim TERMRIDER2014(4), TERMRIDER_SP2014, TERMRIDER_Y2014, TERMRIDER_Q2014, TERMRIDER_M2014 As Double
        TERMRIDER2014(0) = 0
        TERMRIDER2014(1) = 0
        TERMRIDER2014(2) = 0
        TERMRIDER2014(3) = 0
        TERMRIDER2014(4) = 0
        TERMRIDER_SP2014 = 0.0
        TERMRIDER_Y2014 = 0.0
        TERMRIDER_Q2014 = 0.0
        TERMRIDER_M2014 = 0.0

        If CIRYes = "YES" Then
            CIS2014 = Common.CIRPremium(Plan, Term, PPT, Age, SA)
            CIS_SP2014 = CIS2014(1)
            CIS_Y2014 = CIS2014(2)
            CIS_Q2014 = CIS2014(3)
            CIS_M2014 = CIS2014(4)

        End If

        If TRYes = "YES" Then
            TERMRIDER2014 = Common.TermRiderPremium(Plan, Term, PPT, Age, SA)
            TERMRIDER_SINGLE = TERMRIDER2014(0)
            TERMRIDER_SP2014 = TERMRIDER2014(1)
            TERMRIDER_Y2014 = TERMRIDER2014(2)
            TERMRIDER_Q2014 = TERMRIDER2014(3)
            TERMRIDER_M2014 = TERMRIDER2014(4)
        End If

        ' Prem11–Prem14 add the two riders slot by slot. The mode branch takes slot 1 as it is for
        ' Y or S, and multiplies slot 2 by 2, slot 3 by 4 and slot 4 by 12, so FOR2014 is the
        ' yearly rider cost.
        Dim Prem11 As Double = TERMRIDER_SP2014 + CIS_SP2014
        Dim Prem12 As Double = TERMRIDER_Y2014 + CIS_Y2014
        Dim Prem13 As Double = TERMRIDER_Q2014 + CIS_Q2014
        Dim Prem14 As Double = TERMRIDER_M2014 + CIS_M2014

        Dim FOR2014 As Double = 0.0

        While Year < Term
            FirstTime = "Y"
            Year = Year + 1
            Age_1 = Convert.ToString(Age + Year - 1)
            YOP1 = Convert.ToInt32((DOC.Substring(6, 4))) + Year - 1

            BONUSBase = SA
            Bonus1 = 1.0
            ' The rate from m.Bonus2013 is replaced by Bonus when BonusChange is Yes; it is
            ' applied per thousand of SA.
            bsic2014 = m.Bonus2013(Term, Plan)

            If BonusChange.Equals("Yes") Then
                bsic2014 = Bonus
            End If

            ' Simple bonus accrued to date is rate × SA × years / 1000; for example 40 × 100000 ×
            ' 5 / 1000 = 20000 in year 5.
            BONUSAmt = System.Math.Round(bsic2014 * BONUSBase * (Year) / 1000)

            ' From year 15, the rate from m.Fab2007 for SA and Year sets FAB1 at that rate per
            ' thousand of SA; before year 15, FABBON keeps its initial 0.
            If (Year >= 15) Then
                FABBON = m.Fab2007(CInt(Fix(BONUSBase)), Year)
            Else
                FAB2 = 0
            End If

            If (FirstTime.Equals("N")) Then

                FABBON = 0

            End If

            FAB2 = FABBON
            FAB1 = System.Math.Round(BONUSBase * FABBON / 1000)

            DBP = 0.0
            SV = 0.0
            DeathSuPo = (TERMRIDER_SINGLE)
            CIR = (CIRider_SINGLE)

            BMode = Mode

            Dim BModeNo As Integer = 0

            If (BMode.Substring(0, 1).Equals("Y") OrElse BMode.Substring(0, 1).Equals("S")) Then
                BModeNo = 1
                FOR2014 = Prem11
            ElseIf (BMode.Substring(0, 1).Equals("H")) Then
                BModeNo = 2
                FOR2014 = Prem12 * 2
            ElseIf (BMode.Substring(0, 1).Equals("Q")) Then
                BModeNo = 4
                FOR2014 = Prem13 * 4
            ElseIf (BMode.Substring(0, 1).Equals("M")) Then
                BModeNo = 12
                FOR2014 = Prem14 * 12
            ElseIf (BMode.Substring(0, 1).Equals("E")) Then
                BModeNo = 12
                FOR2014 = Prem14 * 12
            End If

            ' As with FAB1 in GSF_ENDOW827, this fee uses last year's PremTotal2 (the DAB cover),
            ' which is reassigned right after.
            Dim POLICY_FEE_D As Double = PremTotal2 / 1000 / BModeNo

            If (Convert.ToInt32(Age_1)) <= 70 Then
                PremTotal2 = DAB
            Else
                PremTotal2 = 0
            End If

            Dim TotalPrem1 As Double = Premium
            Dim DPD As Double = 0
            'Premium
            PremTotal = Premium
            Dim DPD1 As Double = 0.0


            ' Past age 75, or with mode S, no branch sets DPD, so the premium below works out to
            ' 0. Otherwise FAB0 becomes the yearly DAB rider cost: the rounded calDAB instalment
            ' times the instalments per year.
            If ((Convert.ToInt32(Age_1)) > 75) Then
                PremTotal = PremTotal - POLICY_FEE_D
                PremQ = System.Math.Round(PremTotal * BModeNo)

            Else
                If (BMode.Substring(0, 1).Equals("Y")) Then
                    PremQ = PremTotal
                    FAB0 = System.Math.Round(PremAY)
                    FAB0 = FAB0 * 1
                    DPD1 = Premium
                    DPD = 1
                ElseIf (BMode.Substring(0, 1).Equals("H")) Then
                    PremQ = PremTotal * 2
                    FAB0 = System.Math.Round(PremAHY)
                    FAB0 = FAB0 * 2
                    DPD1 = Premium * 2
                    DPD = 2
                ElseIf (BMode.Substring(0, 1).Equals("Q")) Then
                    PremQ = PremTotal * 4
                    FAB0 = System.Math.Round(PremAQ)
                    FAB0 = FAB0 * 4
                    DPD1 = Premium * 4
                    DPD = 4
                ElseIf (BMode.Substring(0, 1).Equals("M")) Then
                    PremQ = PremTotal * 12
                    FAB0 = System.Math.Round(PremAM)
                    FAB0 = FAB0 * 12
                    DPD1 = Premium * 12
                    DPD = 12
                ElseIf (BMode.Substring(0, 1).Equals("E")) Then
                    PremQ = PremTotal * 12
                    FAB0 = System.Math.Round(PremAM)
                    FAB0 = FAB0 * 12
                    DPD1 = Premium * 12
                    DPD = 12
                End If
            End If

            ' DPD2 is a paid-up value at the end of the previous year: the share of SA for
            ' completed years plus the bonus accrued by then. Example: Term 20, Year 6, SA 100000
            ' and rate 40 give 25000 + 20000 = 45000, and FindSVFactorEND(5, 20) supplies the
            ' percent taken. VB's / always divides as Double, so (Year - 1) / Term does not
            ' truncate. With Term 3 or less, DPD1scv stays 0.
            Dim DPD2 As Double = 0.0

            If Term > 3 Then
                If Year <> 1 AndAlso Year <> 2 Then
                    DPD2 = ((Year - 1) / Term) * BONUSBase
                    DPD2 = DPD2 + bsic2014 * BONUSBase * (Year - 1) / 1000
                    DPO1 = DPD2
                    SVRate = FindSVFactorEND(Year - 1, Term)
                    DPD1scv = System.Math.Round(DPD2 * SVRate / 100)
                Else
                    DPD1scv = 0
                End If
            End If

            CPV = DPD1scv

            If (Year < 4) Then
                CPV = 0
            End If


            ' Years 1 to 3 show no surrender values. Later, every term band applies the same 0.9,
            ' so sv1 is 90% of CPV, then brought down to a multiple of 250.
            If Year <= 3 Then
                DPD1scv = 0
                sv1 = 0
            Else


                If Term < 24 Then
                    sv1 = CPV * 0.9
                Else

                    If Term > 23 AndAlso Term < 28 Then
                        sv1 = CPV * 0.9

                    Else
                        If Term > 27 AndAlso Term < 32 Then
                            sv1 = CPV * 0.9

                        Else
                            If Term > 31 Then
                                sv1 = CPV * 0.9
                            End If
                        End If
                    End If
                End If

            End If
            sv1 = sv1 - (sv1 Mod 250.0)

            ' TBASIC1 pays 125% of SA plus the bonuses to date. TotalGuaranteeAddBonus adds the
            ' DAB cover (present while age is at most 70), except under age 18, where DAB is left
            ' out.
            TBASIC1 = BONUSBase * 1.25 + BONUSAmt + FAB1
            TotalGuaranteeAddBonus = PremTotal2 + TBASIC1
            TotalGuaranteeAddBonus = PremTotal2 + TBASIC1


            If (Convert.ToInt32(Age_1) < 18) Then
                TotalGuaranteeAddBonus = TBASIC1
            End If


            If (DABYesNo.Equals("No")) Then
                FAB0 = 0
            End If

            ' Adds one instalment's share of the yearly DAB and rider costs to Premium; with
            ' BModeNo 0 nothing is added. PremQ then follows the same tax-multiplier rule as in
            ' GSF_ENDOW827, and it becomes 0 once Year passes PPT.
            TotalPrem1 = TotalPrem1 + If(BModeNo > 0, (FAB0 + FOR2014) / BModeNo, 0)
            PremQ = TotalPrem1 + FAB0 + FOR2014
            If (Year > 1) Then
                If (PremQ > 0) Then
                    PremQ = (System.Math.Round(TotalPrem1 * Common.RestYear_Tax)) * DPD
                End If
            Else
                If (PremQ > 0) Then
                    PremQ = (System.Math.Round(TotalPrem1 * Common.FirstYear_Tax)) * DPD
                End If
            End If

            If (Year > PPT) Then
                PremQ = 0
            End If

            ' Unlike GSF_ENDOW827, TAX is applied here without the mode, term or ratio checks,
            ' again on at most 100000 of premium.
            Dim ansTax As Double = TAX
            Dim TaxPP1 As Double = 0.0
            TaxPP1 = If(PremQ <= 100000, PremQ, 100000)
            PremTotal12 = System.Math.Round(TaxPP1 * ansTax / 100)
            PremQ12 = PremQ - PremTotal12

            ' Columns in order are year, age, TBASIC1, TotalGuaranteeAddBonus, PremQ, PremTotal12,
            ' PremQ12, DPD1scv, sv1, and 0 in the last column.
            DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(CInt(Fix(TBASIC1))), System.Math.Round(CInt(Fix(TotalGuaranteeAddBonus))), System.Math.Round(CInt(Fix(PremQ))), System.Math.Round(CInt(Fix(PremTotal12))), System.Math.Round(CInt(Fix(PremQ12))), System.Math.Round(CInt(Fix(DPD1scv))), System.Math.Round(CInt(Fix(sv1))), System.Math.Round(0))
        End While

        'Pension
        If X.ConvertToPension.Equals("YES") Then
            Age_1 = Convert.ToString(Convert.ToInt32(Age_1) + 1)
            YOP1 = YOP1 + 1

            Dim GSF19RTNF19 As Double = 0.0

            ' The maturity amount is SA plus the final year's bonus and extra bonus, without the
            ' 125% used for TBASIC1; the pension split then works as in GSF_ENDOW827.
            GSF19RTNF19 = (BONUSBase + BONUSAmt + FAB1)

            Dim naMATPENA5 As Integer
            Dim naMATABNA3 As Integer = 0

            naMATPENA5 = System.Math.Round((GSF19RTNF19 * Common.PensionRet818) / 100)
            naMATABNA3 = System.Math.Round((GSF19RTNF19 - naMATPENA5) / Common.FirstYear_Tax189)

            DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(Fix(naMATPENA5)))
            PensionFlow2(naMATABNA3, Age_1, YOP1, Common.pensionNo, DGV)

        Else

            ' When SO is above 1, each of the SO settlement rows takes two per-thousand factors
            ' from SettlementOption and moves year and age on by one. Columns 3 and 4 both get the
            ' amount from the second factor, and the last column gets the amount from the first.
            If SO > 1 Then
                Dim GSFPAYMENT1 As Double = 0.0
                Dim GSFPAYMENT2 As Double = 0.0

                For SONo = 1 To SO
                    Dim settlement As Double() = SettlementOption(SO, SONo)

                    GSFPAYMENT1 = settlement(0)
                    GSFPAYMENT2 = settlement(1)

                    Age_1 = Convert.ToString(Convert.ToInt32(Age_1) + 1)
                    YOP1 = YOP1 + 1
                    Dim GSF19RTNF19 As Double = 0.0

                    GSF19RTNF19 = (BONUSBase + BONUSAmt + FAB1)
                    Dim FINALMATURITY As Double = 0.0
                    Dim FINALPENSION As Double = 0.0

                    FINALMATURITY = System.Math.Round(GSFPAYMENT1 * GSF19RTNF19 / 1000)
                    FINALPENSION = System.Math.Round(GSF19RTNF19 * GSFPAYMENT2 / 1000)

                    DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(CInt(Fix(FINALPENSION))), System.Math.Round(CInt(Fix(FINALPENSION))), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(FINALMATURITY))))
                Next
            Else
                ' When SO is 1 or less, the whole maturity amount is paid in a single row.
                Age_1 = Convert.ToString(Convert.ToInt32(Age_1) + 1)
                YOP1 = YOP1 + 1
                Dim GSF19RTNF19 As Double = 0.0

                GSF19RTNF19 = (BONUSBase + BONUSAmt + FAB1)
                DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(GSF19RTNF19))))

            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows EEB only in year 1, derives CIBasic and BasicSTReduction from fixed percentages of
    ''' Premium by year, and ends with a row paying SA plus a loyalty addition. Loyal, per thousand,
    ''' replaces the default 150 when LoyalChange is Yes.
    ''' </summary>
    Public Shared Sub GSF_MB831(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByRef DGV As DataGridView, ByVal Loyal As Double, ByVal LoyalChange As String)
        Dim Year As Integer = 0
        Dim FirstTime As String = Nothing

        Dim Age_1 As String = Nothing

        Dim FAB As Double = 0.0
        Dim FAB1 As Double = 0.0
        Dim BasicS As Double = 0.0
        Dim BASIC As Double = 0.0
        Dim BasicC As Double = 0.0

        Dim BONUSBase As Double = 0.0
        Dim YOP1 As Integer = 0

        Dim CasePayout As Double = 0.0

        Dim Bonus1 As Double = 0.0
        Dim EEB As Double = 0.0
        Dim EEB1 As Double = 0.0
        Dim FABMortChg As Double = 0.0

        Dim BasicSTReduction As Double = 0.0

        Dim Loyal1 As Double = 0.0

        While Year < Term
            FirstTime = "Y"
            Year = Year + 1
            Age_1 = Convert.ToString(Age + Year - 1)
            YOP1 = Convert.ToInt32((DOC.Substring(6, 4))) + Year - 1

            BONUSBase = SA
            Bonus1 = 1.0
            If LoyalChange.Equals("Yes") Then
                Loyal1 = Loyal
            Else
                Loyal1 = 150.0
            End If
            ' The loyalty addition is a rate per thousand of SA; for example 300000 / 1000 × 150 =
            ' 45000. It joins BasicC from year 7 and is part of the final payout.
            Loyal1 = System.Math.Round(BONUSBase / 1000 * Loyal1)
            Dim BMOD As String = Mode

            Dim BMODE As Integer = 0
            Dim Prem As Double = Premium
            Dim CIBasic As Double = 0.0

            CIBasic = System.Math.Round(0) 'Year 1
            ' CIBasic is 0 in year 1, 70% of Premium in year 2 and 90% from year 3; it is not
            ' cumulative.
            If Year = 1 Then
                CIBasic = System.Math.Round(0)
            ElseIf Year = 2 Then
                CIBasic = System.Math.Round(Prem * 0.7)
            Else
                CIBasic = System.Math.Round(Prem * 0.9)
            End If


            ' BasicSTReduction takes 50%, 60%, 70% and 90% of CIBasic in years 3–4, 5–7, 8–10 and
            ' 11–12, floored to a multiple of 250. Example: Premium 20000 in year 5 gives 18000,
            ' then 10800, then 10750. It is declared outside the loop, so years 1–2 show 0 and
            ' years after 12 repeat year 12's figure.
            If Year >= 3 AndAlso Year <= 4 Then
                BasicSTReduction = System.Math.Round(CIBasic * 0.5)
                BasicSTReduction = BasicSTReduction - (BasicSTReduction Mod 250.0)

            End If
            If Year >= 5 AndAlso Year <= 7 Then
                BasicSTReduction = System.Math.Round(CIBasic * 0.6)
                BasicSTReduction = BasicSTReduction - (BasicSTReduction Mod 250.0)

            End If
            If Year >= 8 AndAlso Year <= 10 Then
                BasicSTReduction = System.Math.Round(CIBasic * 0.7)
                BasicSTReduction = BasicSTReduction - (BasicSTReduction Mod 250.0)

            End If
            If Year >= 11 AndAlso Year <= 12 Then
                BasicSTReduction = System.Math.Round(CIBasic * 0.9)
                BasicSTReduction = BasicSTReduction - (BasicSTReduction Mod 250.0)

            End If
            ' BasicC is ten times Premium, plus the loyalty amount from year 7 on.
            If Year < 7 Then
                BasicS = Bonus1
                BasicC = Prem * 10
                BASIC = FAB1 + BasicC

            Else
                BasicS = Bonus1
                BasicC = Prem * 10 + Loyal1
                BASIC = FAB1 + BasicC

            End If


            ' EEB and EEB1 hold Premium scaled by Common.FirstYear_Tax in year 1 only; later years
            ' show 0.
            If Year > 1 Then
                FAB = 0
                EEB = 0
                EEB1 = 0
                FABMortChg = 0
            Else
                FAB = 0
                EEB = System.Math.Round(Prem * Common.FirstYear_Tax)
                EEB1 = System.Math.Round(Prem * Common.FirstYear_Tax)
                FABMortChg = 0
            End If


            ' CasePayout is still 0 here, because it is set only for the closing row.
            DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(CInt(Fix(BasicC))), System.Math.Round(CInt(Fix(BASIC))), System.Math.Round(CInt(Fix(EEB))), System.Math.Round(CInt(Fix(FABMortChg))), System.Math.Round(CInt(Fix(EEB1))), System.Math.Round(CInt(Fix(CIBasic))), System.Math.Round(CInt(Fix(BasicSTReduction))), System.Math.Round(CInt(Fix(CasePayout))))
        End While

        If X.ConvertToPension.Equals("YES") Then
            Age_1 = Convert.ToString(Convert.ToInt32(Age_1) + 1)
            YOP1 = YOP1 + 1

            ' The closing amount is SA plus loyalty, for example 300000 + 45000 = 345000, then
            ' split as in GSF_ENDOW827 when pension conversion is YES.
            CasePayout = System.Math.Round(BONUSBase + Loyal1)

            Dim naMATPENA5 As Integer
            Dim naMATABNA3 As Integer = 0

            'Pension
            naMATPENA5 = System.Math.Round((CasePayout * Common.PensionRet818) / 100)
            naMATABNA3 = System.Math.Round((CasePayout - naMATPENA5) / Common.FirstYear_Tax189)

            DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(Fix(naMATPENA5)))
            PensionFlow2(naMATABNA3, Age_1, YOP1, Common.pensionNo, DGV)

        Else

            Age_1 = Convert.ToString(Convert.ToInt32(Age_1) + 1)
            YOP1 = YOP1 + 1

            CasePayout = System.Math.Round(BONUSBase + Loyal1)
            DGV.Rows.Add(YOP1, Convert.ToInt32(Age_1), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(CasePayout))))
        End If
    End Sub

End Class
