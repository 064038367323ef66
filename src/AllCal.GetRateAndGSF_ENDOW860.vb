' Builds a year-by-year benefit illustration for an endowment plan and writes it as rows into a
' DataGridView. GSF_ENDOW860 first loads plan data through GetGSVF, GetLaonRate and GetBonusRate.
' It then loops once per policy year to compute premiums, tax relief, benefits and surrender
' figures, calling GetRate each year, which reads factors through GetGSVF_G. After the loop it
' appends a pension-conversion row, settlement-option rows or one closing row. The database
' helpers open a new SQLite connection per query, swallow every exception and fall back to "0".
Imports System.Data.SQLite

Partial Public Class AllCal
    ''' <summary>
    ''' Returns {factor value, factor value × LoanRate}, both rounded to integers. Example for plan
    ''' 860 with Year 20, PPT 15, Premium 10000, GA 0.3, BonusRate 50, SA 100000, GS 0.2: Gsv1 =
    ''' 15×10000×0.3 = 45000, Gsv2 = 20×50×100×0.2 = 20000, GsvFact = 65000, and with LoanRate 0.9
    ''' the surrender value is 58500.
    ''' </summary>
    Public Shared Function GetRate(ByVal BonusRate As String, ByVal LoanRate As String, ByVal Year As String, ByVal Mode As String, ByVal Premium As String, ByVal SA As String, ByVal Term As String, ByVal PPT As String, ByVal Plan As String) As Integer()
        If Plan = "860" Then
            Dim GsvFact As Double = 0
            Dim SurrenderValue As Double = 0
            ' Any parse or lookup failure is swallowed. If it happens after GsvFact is set, such
            ' as an unparsable LoanRate, the result is {GsvFact, 0}. If it happens earlier, both
            ' values stay 0.
            Try
                Dim gsv_gs As String() = GetGSVF_G(Year, Mode, Plan, Term)
                Dim GA As String = gsv_gs(0)
                Dim GS As String = gsv_gs(1)
                Dim year1 As String = Year
                ' Premiums stop after PPT years, so the premium part counts at most PPT years.
                ' Year 20 with PPT 15 uses 15.
                If Convert.ToDouble(Year) > Convert.ToDouble(PPT) Then
                    year1 = PPT
                End If
                Dim Gsv1 As Double = Convert.ToDouble(year1) * Convert.ToDouble(Premium) * Convert.ToDouble(GA)
                Dim Gsv2 As Double = Convert.ToDouble(Year) * Convert.ToDouble(BonusRate) * (Convert.ToDouble(SA) / 1000) * Convert.ToDouble(GS)
                GsvFact = Gsv1 + Gsv2
                SurrenderValue = GsvFact * Convert.ToDouble(LoanRate)
            Catch ex As Exception
            End Try

            ' Math.Round defaults to round-half-to-even, so 2.5 becomes 2, and the Truncate has no
            ' further effect. CInt is outside the Try, so a value beyond the Int32 range throws
            ' OverflowException to the caller.
            Return {CInt(Math.Truncate(Math.Round(GsvFact))), CInt(Math.Truncate(Math.Round(SurrenderValue)))}
        Else
            Dim GsvFact As Double = 0
            Dim SurrenderValue As Double = 0
            Try
                ' In the two-argument lookup, element 0 scales the premium part and element 1
                ' scales the bonus part.
                Dim gsv_gs As String() = GetGSVF_G(Year, Mode)
                Dim GS As String = gsv_gs(0)
                Dim GA As String = gsv_gs(1)
                Dim Gsv1 As Double = Convert.ToDouble(Year) * Convert.ToDouble(Premium) * Convert.ToDouble(GS)
                Dim Gsv2 As Double = Convert.ToDouble(Year) * Convert.ToDouble(BonusRate) * (Convert.ToDouble(SA) / 1000) * Convert.ToDouble(GA)
                GsvFact = Gsv1 + Gsv2
                SurrenderValue = GsvFact * Convert.ToDouble(LoanRate)
            Catch ex As Exception
            End Try

            Return {CInt(Math.Truncate(Math.Round(GsvFact))), CInt(Math.Truncate(Math.Round(SurrenderValue)))}
        End If

    End Function

    ''' <summary>
    ''' Same computation as the non-860 branch of the nine-argument overload: a Year × Premium ×
    ''' factor part plus a Year × BonusRate × SA/1000 × factor part, then scaled by LoanRate.
    ''' Failures give zeros.
    ''' </summary>
    Public Shared Function GetRate(ByVal BonusRate As String, ByVal LoanRate As String, ByVal Year As String, ByVal Mode As String, ByVal Premium As String, ByVal SA As String, ByVal Term As String, ByVal PPT As String) As Integer()
            Dim GsvFact As Double = 0
            Dim SurrenderValue As Double = 0
            Try
                Dim gsv_gs As String() = GetGSVF_G(Year, Mode)
                Dim GS As String = gsv_gs(0)
                Dim GA As String = gsv_gs(1)
                Dim Gsv1 As Double = Convert.ToDouble(Year) * Convert.ToDouble(Premium) * Convert.ToDouble(GS)
                Dim Gsv2 As Double = Convert.ToDouble(Year) * Convert.ToDouble(BonusRate) * (Convert.ToDouble(SA) / 1000) * Convert.ToDouble(GA)
                GsvFact = Gsv1 + Gsv2
                SurrenderValue = GsvFact * Convert.ToDouble(LoanRate)
            Catch ex As Exception
            End Try

            Return {CInt(Math.Truncate(Math.Round(GsvFact))), CInt(Math.Truncate(Math.Round(SurrenderValue)))}
    End Function

    ''' <summary>
    ''' Scans every row of X.GSVFact without stopping, so the last matching row wins. If no row
    ''' matches, the result is {"0","0"}.
    ''' </summary>
    Public Shared Function GetGSVF_G(ByVal Year As String, ByVal Mode As String) As String()
        Dim GS As String = "0"
        Dim GA As String = "0"
        For A As Integer = 0 To X.GSVFact.Count - 1
            Dim Gsv As String() = X.GSVFact(A)
            Dim CYear As String = Gsv(0)
            Dim CMode As String = Gsv(1)
            Dim GS1 As String = Gsv(2)
            Dim GA1 As String = Gsv(3)
            ' Year must equal column 0 exactly as a string, so "5" does not match "05". Mode only
            ' has to occur inside column 1, so "Q" matches a row whose mode column is "YHQM", and
            ' an empty Mode matches every row.
            If Year.Equals(CYear) AndAlso CMode.Contains(Mode) Then
                GS = GS1
                GA = GA1
                If GS.Equals("") Then
                    GS = "0"
                End If
                If GA.Equals("") Then
                    GA = "0"
                End If
            End If
        Next
        Return {GS, GA}
    End Function

    ''' <summary>
    ''' Looks up the factor for the plan whose StarPoliTerm–EndPoliTerm range, inclusive at both
    ''' ends, contains Term. If several rows qualify, the last one read wins. If none do, or the
    ''' query fails, the result is "0".
    ''' </summary>
    Public Shared Function GetLaonRate(ByVal Plan As String, ByVal Term As String) As String
        Dim FactInForce As String = "0"
        Try
            Dim m_dbConnection As New SQLiteConnection(X.DBConnection)
            m_dbConnection.Open()
            Dim command As SQLiteCommand = m_dbConnection.CreateCommand()
            command.CommandText = "Select FactInforce FROM PS_LoanFact where PlanNumb =@Plan and @Term >= StarPoliTerm and @Term <= EndPoliTerm ;"
            command.Parameters.AddWithValue("@Plan", Plan)
            command.Parameters.AddWithValue("@Term", Term)
            Dim reader As SQLiteDataReader = command.ExecuteReader()
            While reader.Read()
                FactInForce = GetVal(reader, 0)
            End While
            m_dbConnection.Close()
        Catch ex As Exception
        End Try
        Return FactInForce
    End Function

    ''' <summary>
    ''' Two chained lookups. The plan gives a bonus code, and that code plus the Term and PPT ranges
    ''' gives the rate. If the first query fails or finds nothing, the second one searches with code
    ''' "0".
    ''' </summary>
    Public Shared Function GetBonusRate(ByVal Plan As String, ByVal Term As String, ByVal PPT As String) As String
        Dim YlyBonuCode As String = "0"
        Try
            Dim m_dbConnection As New SQLiteConnection(X.DBConnection)
            m_dbConnection.Open()
            Dim command As SQLiteCommand = m_dbConnection.CreateCommand()
            command.CommandText = "Select YlyBonuCode FROM PS_PlanMast where PlanNumb =@Plan;"
            command.Parameters.AddWithValue("@Plan", Plan)
            Dim reader As SQLiteDataReader = command.ExecuteReader()
            While reader.Read()
                YlyBonuCode = GetVal(reader, 0)
            End While
            m_dbConnection.Close()
        Catch ex As Exception
        End Try
        Dim BonuRate As String = "0"
        Try
            Dim m_dbConnection As New SQLiteConnection(X.DBConnection)
            m_dbConnection.Open()
            Dim command As SQLiteCommand = m_dbConnection.CreateCommand()
            ' Both ranges are inclusive, and when several rows match, the last row read wins.
            command.CommandText = "Select BonuRate FROM PS_YlyBonuRate where YlyBonuCode =@Code and @Term >= StarTerm and @Term <= EndTerm and @PPT  >= StarPremTerm and @PPT  <= EndPremTerm;"
            command.Parameters.AddWithValue("@Code", YlyBonuCode)
            command.Parameters.AddWithValue("@Term", Term)
            command.Parameters.AddWithValue("@PPT", PPT)
            Dim reader As SQLiteDataReader = command.ExecuteReader()
            While reader.Read()
                BonuRate = GetVal(reader, 0)
            End While
            m_dbConnection.Close()
        Catch ex As Exception
        End Try

        Return BonuRate
    End Function

    ''' <summary>
    ''' Appends ten values per row to DGV: calendar year, age, TotalBenefit, MaturityValue,
    ''' TotalPremiumcompletedyear, Biller, BPremium, the GetRate factor value, the GetRate loan-rate
    ''' value, and a last column that stays 0 in the yearly rows. Mode is ByVal, so the rewriting
    ''' inside the loop does not reach the caller.
    ''' </summary>
    Public Shared Sub GSF_ENDOW860(ByVal Plan As Integer, ByVal Age As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal DOC As String, ByVal SO As Integer, ByVal SA As Integer, ByVal Premium As Double, ByVal DAB As Double, ByVal DABYesNo As String, ByVal TAX As Double, ByVal Bonus As Double, ByVal BonusChange As String, ByVal Mode As String, ByVal TRYes As String, ByVal CIRYes As String, ByRef DGV As DataGridView)
        GetGSVF(System.Convert.ToString(Plan), System.Convert.ToString(Term))
        Dim LoanRate As String = GetLaonRate(System.Convert.ToString(Plan), System.Convert.ToString(Term))
        Dim BonusRate As String = GetBonusRate(System.Convert.ToString(Plan), System.Convert.ToString(Term), System.Convert.ToString(PPT))
        ' The "Yes" comparison is case-sensitive. The same flag also replaces BonusFact inside the
        ' loop.
        If BonusChange.Equals("Yes") Then
            BonusRate = System.Convert.ToString(Bonus)
        End If
        Dim YearlyPremiumExcludingETP As Double = 0
        Dim TRYt As Double = 0
        Dim TotalREVPremium As Double = 0
        Dim YearCount As Integer = 0
        Dim IncO As String = Nothing
        Dim DOFC As Integer = 0
        Dim GSVFactor As Double = 0
        Dim BonusFact As Double = 0
        Dim RBR_SA1 As Double = 0
        Dim FAB2010 As Double = 0
        Dim FabValue As Double = 0
        Dim LoanValue As Double = 0
        Dim CashLoanBalance As Double = 0
        Dim DAB1981 As Double = 0
        Dim TotalPremiumcompletedyear As Double = 0
        Dim AdditionalAV1816 As Double = 0
        Dim ContSV As Double = 0
        Dim AdditionalAV As Double = 0
        Dim TotalBenefit As Double = 0
        Dim MaturityValue As Double = 0
        Dim Biller As Double = 0
        Dim BPremium As Double = 0
        Dim AgeC As String = Nothing
        Dim BasePremum As Double = 0
        Dim ModeOf As String = Nothing
        Dim Accrued As Double = 0
        Dim PremiumAtCalculationOfBV As Double = 0
        Dim SVPBVIF As Double = 0
        Dim FAB As Double = 0
        Dim MTL As Double = 0
        Dim CIR As Double() = {0, 0, 0, 0, 0}
        Dim CIRSO As Double = 0
        Dim CIRD As Double = 0
        Dim CIRM As Double = 0
        Dim CIRQ As Double = 0
        Dim TR As Double() = {0, 0, 0, 0, 0}
        Dim TRSO As Double = 0
        Dim TRD As Double = 0
        Dim TRM As Double = 0
        Dim TRQ As Double = 0
        ' Riders are included only when the flag is exactly "YES". Elements 1 to 4 are per-mode
        ' premiums. The term rider's element 0 is kept as TRYt and added to each year's benefit
        ' through Accrued.
        If CIRYes = "YES" Then
            CIR = Common.CIRPremium(Plan, Term, PPT, Age, SA)
            CIRSO = CIR(1)
            CIRD = CIR(2)
            CIRM = CIR(3)
            CIRQ = CIR(4)
        End If
        If TRYes = "YES" Then
            TR = Common.TermRiderPremium(Plan, Term, PPT, Age, SA)
            TRYt = TR(0)
            TRSO = TR(1)
            TRD = TR(2)
            TRM = TR(3)
            TRQ = TR(4)
        End If
        Dim TotalYP As Double = TRSO + CIRSO
        Dim TotalHP As Double = TRD + CIRD
        ' The index-3 rider premiums feed the Q branch (×4), and the index-4 premiums feed the M
        ' and E branches (×12).
        Dim TotalQP As Double = TRM + CIRM
        Dim TotalMP As Double = TRQ + CIRQ
        Dim ModalPremium As Double = 0
        ' Runs Term times, with YearCount going from 1 to Term. A Term of 0 or less adds no yearly
        ' rows.
        While YearCount < Term
            IncO = "Y"
            YearCount = YearCount + 1
            AgeC = System.Convert.ToString(Age + YearCount - 1)
            ' DOC must hold a four-digit year at positions 6–9, as in "15/08/2010", which gives
            ' 2010 for year 1 and 2012 for year 3. A shorter string throws here, and nothing
            ' catches it.
            DOFC = System.Convert.ToInt32(DOC.Substring(6, 4)) + YearCount - 1
            BasePremum = SA
            GSVFactor = 1
            BonusFact = m.Bonus2013(Term, Plan)
            If BonusChange.Equals("Yes") Then
                BonusFact = Bonus
            End If
            ' Bonus accrued to date. With BonusFact 45, SA 100000 and year 10, it is
            ' 45×100000×10/1000 = 45000.
            RBR_SA1 = BonusFact * BasePremum * YearCount / 1000
            RBR_SA1 = System.Math.Round(RBR_SA1)
            ' FAB stays at its initial 0 until year 15. From then on it is looked up every year.
            If YearCount >= 15 Then
                FAB = m.Fab2007(CInt(Fix(BasePremum)), YearCount)
            Else
                FAB2010 = 0
            End If
            If IncO.Equals("N") Then
                FAB = 0
            End If
            FAB2010 = FAB
            FabValue = System.Math.Round((BasePremum * FAB) / 1000)

            LoanValue = 0
            CashLoanBalance = 0
            Accrued = TRYt
            PremiumAtCalculationOfBV = TotalREVPremium
            ModeOf = Mode
            Dim GttZero As Integer = 0
            ' Maps the mode letter to instalments per year and annualises the rider premium. Mode
            ' is rewritten at the end of each iteration, so from year 2 onward ModeOf holds that
            ' single letter. A mode starting with "S" arrives here as "O", matches no branch and
            ' leaves GttZero at 0.
            If ModeOf.Substring(0, 1).Equals("Y") OrElse ModeOf.Substring(0, 1).Equals("S") Then
                GttZero = 1
                ModalPremium = TotalYP
            ElseIf ModeOf.Substring(0, 1).Equals("H") Then
                GttZero = 2
                ModalPremium = TotalHP * 2
            ElseIf ModeOf.Substring(0, 1).Equals("Q") Then
                GttZero = 4
                ModalPremium = TotalQP * 4
            ElseIf ModeOf.Substring(0, 1).Equals("M") Then
                GttZero = 12
                ModalPremium = TotalMP * 12
            ElseIf ModeOf.Substring(0, 1).Equals("E") Then
                GttZero = 12
                ModalPremium = TotalMP * 12
            End If
            ' Uses DAB1981 from the previous year because it is reassigned just below. In year 1
            ' it is 0.
            Dim ED As Double = DAB1981 / 1000 / GttZero
            If System.Convert.ToInt32(AgeC) <= 70 Then
                DAB1981 = DAB
            Else
                DAB1981 = 0
            End If

            Dim TotalCost As Double = Premium
            Dim TPR As Double = 0
            YearlyPremiumExcludingETP = Premium
            Dim AddOnPremium As Double = 0
            ' Above age 75 the age branch takes precedence, so TPR stays 0, AddOnPremium stays 0
            ' and MTL keeps its previous value. The premium computed below then becomes 0.
            If System.Convert.ToInt32(AgeC) > 75 Then
                YearlyPremiumExcludingETP = YearlyPremiumExcludingETP - ED
                TotalPremiumcompletedyear = System.Math.Round(YearlyPremiumExcludingETP * GttZero)
            ElseIf ModeOf.Substring(0, 1).Equals("Y") Then
                TotalPremiumcompletedyear = YearlyPremiumExcludingETP
                ' The accident-cover charge is 1 per 1000 of DAB per instalment. For DAB 100000 in
                ' M mode, Round(8.33) gives 8.
                MTL = System.Math.Round(DAB * 0.001)
                MTL = MTL * 1
                AddOnPremium = Premium
                TPR = 1

            ElseIf ModeOf.Substring(0, 1).Equals("H") Then
                TotalPremiumcompletedyear = YearlyPremiumExcludingETP * 2
                MTL = System.Math.Round(DAB * 0.001 / 2)
                AddOnPremium = Premium * 2
                TPR = 2

            ElseIf ModeOf.Substring(0, 1).Equals("Q") Then
                TotalPremiumcompletedyear = YearlyPremiumExcludingETP * 4
                MTL = System.Math.Round(DAB * 0.001 / 4)
                AddOnPremium = Premium * 4
                TPR = 4
            ElseIf ModeOf.Substring(0, 1).Equals("M") Then
                TotalPremiumcompletedyear = YearlyPremiumExcludingETP * 12
                MTL = System.Math.Round(DAB * 0.001 / 12)
                AddOnPremium = Premium * 12
                TPR = 12
            ElseIf ModeOf.Substring(0, 1).Equals("E") Then
                TotalPremiumcompletedyear = YearlyPremiumExcludingETP * 12
                MTL = System.Math.Round(DAB * 0.001 / 12)
                AddOnPremium = Premium * 12
                TPR = 12
            End If
            Dim ADT As Double = 0
            ' Applies only for terms over 9 and from year 3. Example with Term 20, year 5, SA
            ' 100000 and BonusFact 45: 4/20×100000 = 20000, plus 45×100000×4/1000 = 18000, gives
            ' 38000. A factor of 30 then yields 11400.
            If Term > 9 Then
                If Not (YearCount = 1 OrElse YearCount = 2) Then
                    ADT = ((YearCount - 1) / Term) * BasePremum
                    ADT = ADT + (BonusFact * BasePremum * (YearCount - 1) / 1000)
                    AdditionalAV = ADT
                    SVPBVIF = FindSVFactorEND((YearCount - 1), Term)
                    AdditionalAV1816 = System.Math.Round(ADT * SVPBVIF / 100)
                Else
                    AdditionalAV1816 = 0
                End If
            End If
            ' A second surrender estimate from percentage factors on premiums paid and on accrued
            ' bonus. The larger of the two estimates is kept.
            Dim SPremiumFactor As Double = SVofPrms814(YearCount, Term)
            Dim ABenefitFactor As Double = SVofBonuses814(YearCount, Term)
            Dim YTRVadd As Double = System.Math.Round((AddOnPremium * YearCount * SPremiumFactor / 100) + (RBR_SA1 * ABenefitFactor / 100))
            If YTRVadd > AdditionalAV1816 Then
                AdditionalAV1816 = YTRVadd
            End If
            ' Adds 50 per 1000 of SA for each year. For SA 100000 in year 10 that is 50000, so
            ' TotalBenefit becomes 100000 + 50000 + Accrued.
            Dim PensionPayableForm818 As Double = (BasePremum / 1000) * 50 * YearCount
            TotalBenefit = System.Math.Round((BasePremum * GSVFactor) + PensionPayableForm818) + Accrued
            MaturityValue = DAB1981 + TotalBenefit
            ' Under 18, the DAB amount is left out of the maturity value.
            If System.Convert.ToInt32(AgeC) < 18 Then
                MaturityValue = TotalBenefit
            End If
            If DABYesNo.Equals("No") Then
                MTL = 0
            End If

            ' TotalCost restarts from Premium each year. The value set on the next line only
            ' decides whether the tax-factor step runs. The result is Round(TotalCost × tax
            ' factor) × TPR, so monthly mode with a TotalCost of 1008 gives Round(1008 × factor) ×
            ' 12.
            TotalCost = TotalCost + MTL + ModalPremium
            TotalPremiumcompletedyear = TotalCost + MTL + ModalPremium
            If YearCount > 1 Then
                If TotalPremiumcompletedyear > 0 Then
                    TotalPremiumcompletedyear = System.Math.Round(TotalCost * Common.RestYear_Tax) * TPR
                End If
            Else
                If TotalPremiumcompletedyear > 0 Then
                    TotalPremiumcompletedyear = System.Math.Round(TotalCost * Common.FirstYear_Tax) * TPR
                End If
            End If

            Dim TaxRate As Double = TAX
            Dim GSVT As Double = 0
            ' Tax relief is computed on at most 100000. A premium of 150000 with TAX 30 gives
            ' Biller 30000 and BPremium 120000.
            If TotalPremiumcompletedyear <= 100000 Then
                GSVT = TotalPremiumcompletedyear
            Else
                GSVT = 100000
            End If
            Biller = System.Math.Round(GSVT * TaxRate / 100)
            BPremium = TotalPremiumcompletedyear - Biller
            ' Normalises Mode for the factor lookup: any mode containing "SS" or "NACH" becomes
            ' "M", only the first letter is kept, and "S" becomes "O". The change persists into
            ' later iterations.
            If Mode.Contains("SS") OrElse Mode.Contains("NACH") Then
                Mode = "M"
            End If
            Mode = Mode.Substring(0, 1)
            If Mode.Equals("S") Then
                Mode = "O"
            End If
            ' Passes the literal strings "50" and "0.9" as the bonus and loan rates, with SA as
            ' the sum assured. A plan of 860 selects GetRate's plan-specific branch. The two
            ' results replace ContSV and AdditionalAV1816 for this row.
            Dim BR As Integer() = GetRate("50", "0.9", System.Convert.ToString(YearCount), Mode, System.Convert.ToString(Premium), System.Convert.ToString(BasePremum), System.Convert.ToString(Term), System.Convert.ToString(PPT), System.Convert.ToString(Plan))
            Dim CashValue As Integer = BR(0)
            Dim GSVValue As Integer = BR(1)
            ContSV = GSVValue
            AdditionalAV1816 = CashValue
            ' After the premium-paying term, all three premium columns show 0.
            If YearCount > PPT Then
                TotalPremiumcompletedyear = 0
                BPremium = 0
                Biller = 0
            End If
            ' CInt(Fix(x)) truncates toward zero, so the outer Math.Round does nothing further. A
            ' value beyond the Int32 range throws here.
            DGV.Rows.Add(DOFC, System.Convert.ToInt32(AgeC), System.Math.Round(CInt(Fix(TotalBenefit))), System.Math.Round(CInt(Fix(MaturityValue))), System.Math.Round(CInt(Fix(TotalPremiumcompletedyear))), System.Math.Round(CInt(Fix(Biller))), System.Math.Round(CInt(Fix(BPremium))), System.Math.Round(CInt(Fix(AdditionalAV1816))), System.Math.Round(CInt(Fix(ContSV))), System.Math.Round(0))
        End While
        ' AgeC, DOFC and YearCount still hold the last loop year, so each closing row is dated the
        ' following year. The amount is 50 per 1000 of SA over all Term years.
        If X.ConvertToPension.Equals("YES") Then
            AgeC = System.Convert.ToString(System.Convert.ToInt32(AgeC) + 1)
            DOFC = DOFC + 1
            AdditionalAV = (BasePremum / 1000) * 50 * YearCount
            Dim PensionPayableForm818b As Integer = 0
            ' Retains PensionRet818 percent of the amount and shows it in the last column. The
            ' remainder divided by FirstYear_Tax189 is handed to PensionFlow2, which adds the rows
            ' that follow.
            Dim TotalYP1b As Integer = CInt(System.Math.Round(AdditionalAV * Common.PensionRet818 / 100))
            PensionPayableForm818b = CInt(System.Math.Round((AdditionalAV - TotalYP1b) / Common.FirstYear_Tax189))
            DGV.Rows.Add(DOFC, System.Convert.ToInt32(AgeC), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(Fix(TotalYP1b)))
            PensionFlow2(PensionPayableForm818b, AgeC, DOFC, Common.pensionNo, DGV)
        Else
            ' Adds SO rows, one per option step, each one year later than the previous row. Both
            ' rates are per 1000 of the amount. With an amount of 100000 and RateCash 250, the
            ' cash is 25000, shown in both benefit columns.
            If (SO) > 1 Then
                Dim RatePension As Double = 0
                Dim RateCash As Double = 0
                For ModeL As Integer = 1 To SO
                    Dim PM As Double() = SettlementOption(SO, ModeL)
                    RatePension = PM(0)
                    RateCash = PM(1)
                    AgeC = System.Convert.ToString(System.Convert.ToInt32(AgeC) + 1)
                    DOFC = DOFC + 1
                    AdditionalAV = (BasePremum / 1000) * 50 * YearCount
                    Dim PensionASettlementOption As Double = System.Math.Round(RatePension * AdditionalAV / 1000)
                    Dim CashASettlementOption As Double = System.Math.Round((AdditionalAV * RateCash / 1000))
                    DGV.Rows.Add(DOFC, System.Convert.ToInt32(AgeC), System.Math.Round(CInt(Fix(CashASettlementOption))), System.Math.Round(CInt(Fix(CashASettlementOption))), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(PensionASettlementOption))))
                Next
            Else
                ' With no multi-step settlement, one row shows the whole amount in the last
                ' column. For SA 100000 and Term 20 that is 100000/1000×50×20 = 100000.
                AgeC = System.Convert.ToString(System.Convert.ToInt32(AgeC) + 1)
                DOFC = DOFC + 1
                AdditionalAV = (BasePremum / 1000) * 50 * YearCount
                DGV.Rows.Add(DOFC, System.Convert.ToInt32(AgeC), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(0), System.Math.Round(CInt(Fix(AdditionalAV))))
            End If
        End If
    End Sub
End Class
